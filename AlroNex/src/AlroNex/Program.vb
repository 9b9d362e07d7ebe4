' Applies visual styles and a DevExpress skin, then runs one form chosen by command-line switch;
' any exception raised while starting or running that form is shown as a message about access to
' the global configuration.
Imports Infodesk.Core
Imports DevExpress.LookAndFeel

Namespace AlroNex
  Public Module Program
    <STAThread>
    Sub Main(ParamArray args() As String)
      Try

        InitVisualStyles()

        UserLookAndFeel.Default.SetSkinStyle("The Bezier", "Office Colorful")

        ' When both switches are given, -u takes precedence over -i; with neither switch, MainForm
        ' opens.
        If args.Any(Function(x) x.EquivalentTo("-u")) Then
          Application.Run(Infodesk.Forms.FormConnector.CreateForm)
        ElseIf args.Any(Function(x) x.EquivalentTo("-i")) Then
          Application.Run(New StartWizardForm)
        Else
          Application.Run(New MainForm)
        End If

      Catch ex As Exception
        ex.Show("Auf die Globale Konfiguration kann zurzeit nicht zugeriffen werden.{0}{0}Bitte prüfen Sie Ihre Berechtigungen und Netzwerkzugriffe!".FormatWith(vbNewLine))
      End Try
    End Sub
  End Module
End Namespace
