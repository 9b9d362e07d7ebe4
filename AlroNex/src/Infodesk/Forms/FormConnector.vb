Imports DevExpress.XtraEditors
Imports Microsoft.Win32
Imports Infodesk.Core
Imports Infodesk.Core.Configuration
Imports Infodesk.Core.Properties

Namespace Infodesk.Forms

  ''' <summary>
  ''' Opens the user settings of Outlook Infodesk ("AlroNex -u", Start -> Programme -> Outlook
  ''' Infodesk -> Benutzer-Einstellungen).
  ''' </summary>
  Public NotInheritable Class FormConnector
    Private Sub New()
    End Sub

    ''' <summary>The form showing this user's configuration file and re-activating the add-in.</summary>
    Public Shared Function CreateForm() As Form
      Return New UserSettingsForm
    End Function

    ''' <summary>
    ''' Shows the configuration file registered for this user in HKCU\Software\Outlook Infodesk and
    ''' lets the user pick another one. OK registers the path (under OIConfigPathV9 when that value
    ''' exists, else OIConfigPath, the rule of the installation wizard) and deletes OIDeactivate, which
    ''' the wizard sets when the user switches Outlook Infodesk off; Cancel changes nothing.
    ''' </summary>
    Private NotInheritable Class UserSettingsForm
      Inherits XtraForm

      Private Const DeactivateValue As String = "OIDeactivate"

      Private ReadOnly registeredPath As String = GetOIConfigPathFromRegisty()
      Private ReadOnly lblConfigPath As New LabelControl With {.Name = "lblConfigPath", .Location = New Point(12, 12),
        .Text = "Konfigurationsdatei (Outlook Infodesk Config.xml) für diesen Benutzer:"}
      Private ReadOnly txtConfigPath As New TextEdit With {.Name = "txtConfigPath", .Location = New Point(12, 32), .Width = 340}
      Private WithEvents cmdBrowse As New SimpleButton With {.Name = "cmdBrowse", .Text = "Durchsuchen...", .Location = New Point(358, 30), .Size = New Size(90, 23)}
      Private ReadOnly lblHinweis As New LabelControl With {.Name = "lblHinweis", .AutoSizeMode = LabelAutoSizeMode.None,
        .Location = New Point(12, 64), .Size = New Size(436, 54)}
      Private WithEvents cmdOK As New SimpleButton With {.Name = "cmdOK", .Text = "OK", .Location = New Point(292, 124), .Size = New Size(75, 23)}
      Private WithEvents cmdCancel As New SimpleButton With {.Name = "cmdCancel", .Text = "Abbrechen", .DialogResult = DialogResult.Cancel,
        .Location = New Point(373, 124), .Size = New Size(75, 23)}
      Private ReadOnly OpenFileDialog1 As New OpenFileDialog With {.FileName = Settings.ConfigFileName,
        .Filter = "Outlook Infodesk Config.xml|*.xml|Alle Dateien|*.*", .Title = "Bitte geben Sie den Pfad der Outlook Infodesk Config.xml an"}

      Public Sub New()
        Text = "Outlook Infodesk - Benutzer-Einstellungen"
        Name = "FormConnector"
        ClientSize = New Size(460, 159)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange({lblConfigPath, txtConfigPath, cmdBrowse, lblHinweis, cmdOK, cmdCancel})
        AcceptButton = cmdOK
        CancelButton = cmdCancel

        txtConfigPath.Text = registeredPath
        lblHinweis.Text = If(IsDeactivated(), "Outlook Infodesk ist für diesen Benutzer deaktiviert. Mit OK wird es wieder aktiviert." & vbNewLine, "") &
          "Die Änderungen gelten ab dem nächsten Start von Outlook."
      End Sub

      ''' <summary>OIDeactivate is written as True; a value that reads False counts as active.</summary>
      Private Shared Function IsDeactivated() As Boolean
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(Settings.RegistryKeyPath)
          Dim value As Object = key?.GetValue(DeactivateValue)
          Dim flag As Boolean
          Return value IsNot Nothing AndAlso (Not Boolean.TryParse(value.ToString, flag) OrElse flag)
        End Using
      End Function

      Private Sub cmdBrowse_Click(sender As Object, e As EventArgs) Handles cmdBrowse.Click
        Try
          Dim folder As String = IO.Path.GetDirectoryName(txtConfigPath.Text.Trim)
          If IO.Directory.Exists(folder) Then OpenFileDialog1.InitialDirectory = folder
        Catch ex As ArgumentException
        End Try
        If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then txtConfigPath.Text = OpenFileDialog1.FileName
      End Sub

      ''' <summary>
      ''' A changed path is registered only when it names a configuration that loads. An unchanged one
      ''' (also none at all) is left as it is, so OK alone just re-activates.
      ''' </summary>
      Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim path As String = txtConfigPath.Text.Trim
        Dim changed As Boolean = path <> registeredPath
        If changed AndAlso (Not IO.File.Exists(path) OrElse Config.Load(path) Is Nothing) Then
          Common.ShowMsgBox(Me, "Bitte wählen Sie eine gültige Outlook Infodesk Config-Datei aus!", MessageBoxButtons.OK, MessageBoxIcon.Information)
          Return
        End If
        Try
          Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(Settings.RegistryKeyPath)
            If changed Then key.SetValue(If(key.GetValueNames.Contains(Settings.ConfigPathValueV9), Settings.ConfigPathValueV9, Settings.ConfigPathValue), path)
            key.DeleteValue(DeactivateValue, throwOnMissingValue:=False)
          End Using
          DialogResult = DialogResult.OK
          Close()
        Catch ex As Exception
          ShowError(ex, True, "Die Benutzer-Einstellungen konnten nicht gespeichert werden.")
        End Try
      End Sub

      Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
      End Sub

      Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then OpenFileDialog1.Dispose()
        MyBase.Dispose(disposing)
      End Sub
    End Class
  End Class
End Namespace
