Namespace Infodesk.Core

  ''' <summary>A small dialog asking for one line of text.</summary>
  Public NotInheritable Class Inputbox
    ''' <summary>
    ''' Private, so no Inputbox is ever created and callers go through the shared Prompt.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>The text entered and confirmed with OK; "" on Cancel.</summary>
    Public Shared Function Prompt(text As String, title As String, Optional defaultValue As String = "", Optional owner As IWin32Window = Nothing) As String
      ' The form and its controls are disposed when Using ends, after input.Text has been read.
      ' Without an owner the dialog centres on the screen; with one, on that window.
      Using dialog As New Form With {.Text = title, .FormBorderStyle = FormBorderStyle.FixedDialog, .MinimizeBox = False, .MaximizeBox = False,
                                     .ShowInTaskbar = False, .ClientSize = New Size(400, 120),
                                     .StartPosition = If(owner Is Nothing, FormStartPosition.CenterScreen, FormStartPosition.CenterParent)}
        Dim label As New Label With {.Text = text, .Location = New Point(12, 12), .Size = New Size(376, 36)}
        Dim input As New TextBox With {.Text = defaultValue, .Location = New Point(12, 52), .Width = 376}
        ' The buttons' DialogResult closes the modal dialog with that result, so no click handlers
        ' are needed.
        Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(232, 86)}
        Dim cancel As New Button With {.Text = "Abbrechen", .DialogResult = DialogResult.Cancel, .Location = New Point(313, 86)}
        dialog.Controls.AddRange({label, input, ok, cancel})
        ' Enter confirms like OK, and Escape cancels like Abbrechen.
        dialog.AcceptButton = ok
        dialog.CancelButton = cancel
        ' Closing the window also gives "", so the caller cannot tell an empty entry from a
        ' cancel.
        Return If(dialog.ShowDialog(owner) = DialogResult.OK, input.Text, "")
      End Using
    End Function
  End Class
End Namespace
