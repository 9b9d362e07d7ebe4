Imports DevExpress.XtraEditors

Namespace Infodesk.Forms
  ''' <summary>
  ''' The wait form that SplashScreenManager shows during longer work: a caption, the description the
  ''' caller sets, a running bar and, after SetRange, a progress bar over that range.
  ''' </summary>
  Public Class ProgressWaitForm
    Inherits DevExpress.XtraWaitForm.WaitForm

    ''' <summary>The commands sent through SplashScreenManager.SendCommand.</summary>
    Public Enum WaitFormCommand
      ''' <summary>Argument: the number of steps. Shows the progress bar from 0 to that number.</summary>
      SetRange
      ''' <summary>Hides the progress bar; the running bar is left.</summary>
      HideProgress
    End Enum

    Private ReadOnly lblCaption As New LabelControl With {.Text = "Bitte warten ...", .Location = New Point(12, 10)}
    Private ReadOnly lblDescription As New LabelControl With {.Text = "Wird geladen ...", .Location = New Point(12, 30)}
    Private ReadOnly marquee As New MarqueeProgressBarControl With {.Location = New Point(12, 52), .Size = New Size(276, 14)}
    Private ReadOnly progress As New ProgressBarControl With {.Location = New Point(12, 72), .Size = New Size(276, 14), .Visible = False}

    Public Sub New()
      FormBorderStyle = FormBorderStyle.FixedToolWindow
      ControlBox = False
      ShowInTaskbar = False
      ClientSize = New Size(300, 96)
      lblCaption.Font = New Font(lblCaption.Font, FontStyle.Bold)
      Controls.AddRange({lblCaption, lblDescription, marquee, progress})
    End Sub

    Public Overrides Sub SetDescription(description As String)
      lblDescription.Text = description
    End Sub

    Public Overrides Sub ProcessCommand(cmd As [Enum], arg As Object)
      If TypeOf cmd IsNot WaitFormCommand Then Return
      Select Case DirectCast(cmd, WaitFormCommand)
        Case WaitFormCommand.SetRange
          progress.Properties.Maximum = Math.Max(0, CInt(arg))
          progress.EditValue = 0
          progress.Visible = True
        Case WaitFormCommand.HideProgress
          progress.Visible = False
      End Select
    End Sub

  End Class
End Namespace
