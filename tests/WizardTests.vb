' AlroNex -i (the installation assistant StartWizardForm with its InfoControl) and -u (the user
' settings of Infodesk.Forms.FormConnector) on a fresh user profile: nothing registered in
' HKCU\Software\Outlook Infodesk. The base class gives a folder with a configuration to choose.
Imports AlroNex
Imports Infodesk.Core
Imports Infodesk.Core.Configuration
Imports Microsoft.Win32
Imports Ol = Microsoft.Office.Interop.Outlook

Public Class WizardTests
    Inherits AlroNexTest

    ''' <summary>
    ''' Registry key that Value reads. The constructor creates it with CreateSubKey, so OpenSubKey
    ''' in Value never returns Nothing on a fresh profile.
    ''' </summary>
    Private Const Key As String = "Software\Outlook Infodesk"
    ''' <summary>
    ''' Indexes into the array from Nav, where index 0 is Back (unused here), 1 is Next or Finish
    ''' and 2 is Cancel. Next is bracketed because it is a Visual Basic keyword.
    ''' </summary>
    Private Const [Next] As Integer = 1, Cancel As Integer = 2
    ''' <summary>
    ''' Folder that most tests unpack the complete installation into. installed is the configuration
    ''' file those tests then expect to find registered.
    ''' </summary>
    Private ReadOnly target As String = Path.Combine(folder, "OI")
    Private ReadOnly installed As String = Path.Combine(target, "Config\Outlook Infodesk Config.xml")
    ''' <summary>
    ''' Reports folder of the base folder's configuration. The Report helper writes the test's
    ''' report files here.
    ''' </summary>
    Private ReadOnly reports As String = Path.Combine(folder, "Config", "Reports")

    Public Sub New()
        Register(Nothing)
        ' CreateSubKey makes the key if it is missing. Passing False to DeleteValue means an
        ' absent OIDeactivate value does not throw, so each test starts activated.
        Registry.CurrentUser.CreateSubKey(Key).DeleteValue("OIDeactivate", False)
        ' Setting the variable to Nothing removes it. Only tests that set it themselves then have
        ' a folder pick available.
        Environment.SetEnvironmentVariable("OUTLOOK_PICKFOLDER", Nothing)
    End Sub

    Private Shared Function Value(name As String) As Object
        ' GetValue returns Nothing for a missing value, which the tests check with Assert.Null.
        Return Registry.CurrentUser.OpenSubKey(Key).GetValue(name)
    End Function

    ''' <summary>AlroNex -i: the wizard as Program.Main shows it.</summary>
    Private Shared Function Wizard() As StartWizardForm
        ' Show rather than ShowDialog keeps the call non-blocking, so the test can drive the
        ' buttons itself.
        Dim f As New StartWizardForm
        f.Show()
        Ui.Pump()
        Return f
    End Function

    ''' <summary>The wizard's Back, Next (Finish) and Cancel buttons, found in the control.</summary>
    Private Shared Function Nav(f As StartWizardForm) As Button()
        ' The indexes in [Next] and Cancel depend on the order of the buttons in the control's
        ' Controls collection. The array is rebuilt on every call, so it always reflects the
        ' current buttons.
        Return f.WizardControl1.Controls.OfType(Of Button)().ToArray()
    End Function

    Private Shared Sub Click(f As StartWizardForm, button As Integer)
        ' PerformClick does nothing on a disabled button. Without this check the test would carry
        ' on silently from the wrong page.
        Assert.True(Nav(f)(button).Enabled, Nav(f)(button).Text & " is off")
        Nav(f)(button).PerformClick()
        Ui.Pump()
    End Sub

    ''' <summary>Neu-Installation into path: the data are unpacked there (or an existing configuration is taken).</summary>
    Private Shared Sub Unpack(f As StartWizardForm, path As String)
        ' Choosing the complete installation on the start page is what lets the first Next move on
        ' to the path page.
        f.raComplete.Checked = True
        Click(f, [Next])
        f.txtPath.Text = path
        ' The second Next unpacks into path, or takes the configuration already there. After that
        ' the wizard is either on the Outlook page or closed.
        Click(f, [Next])
    End Sub

    ''' <summary>Neu-Installation into path, then the Outlook page with the default folders: up to the last page.</summary>
    Private Shared Sub Install(f As StartWizardForm, path As String, Optional pick As Boolean = False)
        Unpack(f, path)
        ' raFolderSelect leads to a folder pick in Outlook. raPST keeps the default folders, such
        ' as Mailbox\Contacts for addresses.
        If pick Then f.raFolderSelect.Checked = True Else f.raPST.Checked = True
        Click(f, [Next])
        Assert.True(f.WizardPageFinish.Visible)
    End Sub

    ''' <summary>
    ''' Fills title, last name, telephone and the found-via choice. With these fields filled, Finish
    ''' sends the request.
    ''' </summary>
    Private Shared Sub Fill(info As InfoControl, found As String)
        info.TitleComboBoxEdit.EditValue = "Frau"
        info.LastNameTextEdit.Text = "Muster"
        info.TelefonTextEdit.Text = "030 1234"
        info.ComboBoxEditFoundVia.EditValue = found
    End Sub

    Private Shared Function OutlookItems(kind As Ol.OlDefaultFolders) As Ol.Items
        ' Starts a new Outlook application object on each call. Items is 1-based, so (1) is the
        ' first item.
        Return New Ol.Application().Session.GetDefaultFolder(kind).Items
    End Function

    Private Function Report(name As String, text As String, time As Date) As String
        Dim f = Path.Combine(reports, name)
        File.WriteAllText(f, text)
        ' The write time is set after the write so that it is not overwritten. The tests pass
        ' tomorrow for a file the user keeps and the year 2000 for an outdated one.
        File.SetLastWriteTime(f, time)
        Return f
    End Function

    <Fact>
    Public Sub CompleteInstallationIntoAPickedOutlookFolderSendsTheRequest()
        ' The picked Outlook folder has to exist under store before the wizard looks it up.
        Directory.CreateDirectory(Path.Combine(store, "Mailbox", "Projekte"))
        Environment.SetEnvironmentVariable("OUTLOOK_PICKFOLDER", "\\Mailbox\Projekte")
        Ui.Choose(target)
        Ui.Run(
            Sub()
                Dim f = Wizard()
                ' Before an option is chosen, both Next and Cancel are off.
                Assert.False(Nav(f)([Next]).Enabled OrElse Nav(f)(Cancel).Enabled)
                f.raComplete.Checked = True
                Click(f, [Next])
                f.txtPath.Text = "C:"
                ' A bare drive such as C: keeps Next disabled. The search button then supplies the
                ' path, and the files later appear under target.
                Assert.False(Nav(f)([Next]).Enabled)
                f.cmdSearch.PerformClick()
                Click(f, [Next])
                Assert.True(f.WizardPageInstallOL.Visible)
                f.raFolderSelect.Checked = True
                Click(f, [Next])
                Fill(f.InfoControl1, "Weiterempfehlung")
                Click(f, [Next])
                ' Finish with a filled InfoControl sends the request and closes the wizard.
                Assert.True(f.IsDisposed)
            End Sub, DialogResult.OK, DialogResult.OK, DialogResult.OK)
        Assert.Contains("erfolgreich kopiert", Ui.Messages(1))
        Assert.Contains("E-Mail wurde an support@pelviren.de gesendet", Ui.Messages(2))
        Assert.True(File.Exists(Path.Combine(target, "Docs", "Liesmich.txt")))
        Assert.True(File.Exists(Path.Combine(target, "Config", "Reports", "Contact", "Kontakt.repx")))
        Assert.Equal(installed, Value("OIConfigPath"))
        Dim cfg = Config.Load(installed)
        ' MasterDataPath, TemplatePath and RootPath in the copied configuration are rewritten to
        ' point into target.
        Assert.Equal(target & "\Config\MasterData.xml", cfg.MasterDataPath)
        Assert.Equal(target & "\Vorlagen", cfg.Documents.TemplatePath)
        Assert.Equal(target & "\Docs", cfg.Documents.RootPath)
        ' The appointment folder is created below the picked Outlook folder, not among the
        ' defaults.
        Assert.Equal("Mailbox\Projekte\Infodesk Termine", cfg.Outlook.Termin.FolderPath)
        For Each name In {"Infodesk Adressen", "Infodesk Termine", "Infodesk Vorgänge"}
            Assert.True(Directory.Exists(Path.Combine(store, "Mailbox", "Projekte", name)), name)
        Next
        ' Initializations.Start has written the task view beside the configuration.
        Assert.True(File.Exists(Path.Combine(target, "Config", "Views", "Vorgang Standard.xml")))
        ' Index 1 is the first item in Sent Mail, which is the request mail from Finish.
        Dim mail As Ol.MailItem = OutlookItems(Ol.OlDefaultFolders.olFolderSentMail)(1)
        Assert.Equal("Anfrage Online-Demo Outlook Infodesk", mail.Subject)
        Assert.Contains("Nachname: Muster", mail.Body)
    End Sub

    <Fact>
    Public Sub UpdateGoesToTheLogPage()
        Ui.Run(
            Sub()
                Dim f = Wizard()
                ' The update option skips the installation pages and goes straight to the log
                ' page.
                f.raUpdate.Checked = True
                Click(f, [Next])
                Assert.True(f.WizardPageLog.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExistingConfigurationIsTestLoadedThenRegistered()
        Dim chosen = Path.Combine(folder, "Config", "Outlook Infodesk Config.xml")
        Dim other = Path.Combine(folder, "Liste.xml")
        ' Valid XML that is not a configuration. It is picked first, so the wizard must reject it
        ' before the second pick is registered.
        File.WriteAllText(other, "<Liste/>")
        Ui.Choose(other, chosen)
        Ui.Run(
            Sub()
                Dim f = Wizard()
                f.raConfig.Checked = True
                Click(f, [Next])
                Assert.True(f.WelcomeWizardPage1.Visible)
                Click(f, [Next])
                Assert.True(f.IsDisposed)
            End Sub, DialogResult.OK, DialogResult.OK, DialogResult.OK)
        ' The rejection message mentions a valid config file. The second pick, chosen, is the one
        ' that ends up in OIConfigPath.
        Assert.Contains("gültige Outlook Infodesk Config-Datei", Ui.Messages(1))
        Assert.Equal(chosen, Value("OIConfigPath"))
    End Sub

    <Fact>
    Public Sub CancelOffersToDeactivateAndTheUserSettingsActivateAgain()
        Ui.Run(
            Sub()
                Dim f = Wizard()
                f.raComplete.Checked = True
                ' The first Cancel asks a question; with No as the answer the wizard stays open.
                ' The second Cancel, answered Yes twice, closes the wizard and deactivates.
                Click(f, Cancel)
                Assert.False(f.IsDisposed)
                Click(f, Cancel)
                Assert.True(f.IsDisposed)
            End Sub, DialogResult.No, DialogResult.Yes, DialogResult.Yes)
        Assert.Contains("deaktivieren", Ui.Messages(2))
        ' The flag is stored as the string "True", not as a DWORD.
        Assert.Equal("True", Value("OIDeactivate"))

        ' AlroNex -u, where the text sends the user.
        Dim chosen = Path.Combine(folder, "Config", "Outlook Infodesk Config.xml")
        Ui.Choose(chosen)
        Ui.Run(
            Sub()
                Dim u = Infodesk.Forms.FormConnector.CreateForm()
                u.Show()
                Ui.Pump()
                ' The user settings form shows the deactivation hint and an empty path while
                ' OIDeactivate is set.
                Assert.Contains("deaktiviert", Find(Of Control)(u, "lblHinweis").Text)
                Assert.Equal("", Find(Of Control)(u, "txtConfigPath").Text)
                Find(Of Button)(u, "cmdBrowse").PerformClick()
                Find(Of Button)(u, "cmdOK").PerformClick()
                Assert.True(u.IsDisposed)
            End Sub, DialogResult.OK)
        Assert.Equal(chosen, Value("OIConfigPath"))
        ' Confirming a path in the user settings removes OIDeactivate again.
        Assert.Null(Value("OIDeactivate"))
    End Sub

    <Fact>
    Public Sub AfterInstallationAndUserSettingsAlroNexOpensTheInstalledConfiguration()
        Ui.Run(
            Sub()
                Dim f = Wizard()
                Install(f, target)
                ' Finish with an empty InfoControl asks whether to cancel the registration. With
                ' Yes as the answer, the wizard closes without sending anything.
                Click(f, [Next])
                Assert.True(f.IsDisposed)
            End Sub, DialogResult.Yes)
        Assert.Contains("Registrierung wirklich abbrechen", Ui.Messages.Single())
        Ui.Run(
            Sub()
                Dim u = Infodesk.Forms.FormConnector.CreateForm()
                u.Show()
                ' The path registered by the wizard is preloaded into the user settings form.
                Assert.Equal(installed, Find(Of Control)(u, "txtConfigPath").Text)
                Find(Of Button)(u, "cmdOK").PerformClick()
            End Sub)
        Ui.Run(Sub() Assert.True(Start().Visible), DialogResult.No)
        ' When the application starts, it only asks about new report files; declining keeps the
        ' installed configuration in use.
        Assert.All(Ui.Messages, Sub(m) Assert.Contains("neue Reportdateien", m))
        Assert.Equal(installed, Common.OIConfig.ConfigPath)
    End Sub

    ' Rules

    <Fact>
    Public Sub RequestBodyAndAppointmentStart()
        ' Three days ahead, so the appointment lies in the future.
        Dim day = Today.AddDays(3)
        Ui.Run(
            Sub()
                Dim f = Wizard()
                Install(f, target)
                Dim info = f.InfoControl1
                Fill(info, "Suchmaschine (Google, Bing, ...)")
                info.NotizMemoEdit.Text = "Bitte Demo"
                info.chkNewsletter.Checked = True
                info.DateEdit1.EditValue = day
                info.TimeEdit1.EditValue = New Date(2009, 5, 20, 14, 30, 45)
                Click(f, [Next])
            End Sub, DialogResult.OK)
        Assert.Contains("Terminanfrage wurde an support@pelviren.de gesendet", Ui.Messages.Single())
        Dim request As Ol.AppointmentItem = OutlookItems(Ol.OlDefaultFolders.olFolderCalendar)(1)
        Assert.Equal(day.AddHours(14).AddMinutes(30), request.Start)
        Assert.Equal(30, request.Duration)
        ' The body is normalized to LF line endings so the expected text can be written with vbLf
        ' only.
        Dim body = request.Body.Replace(vbCrLf, vbLf)
        Assert.StartsWith(vbLf & "Bemerkungen: " & vbLf & "Bitte Demo" & vbLf & vbLf & vbLf & "Anrede: Frau" & vbLf, body)
        ' The found-via text is cut at its bracket, so "Suchmaschine (Google, Bing, ...)" appears
        ' as "Suchmaschine".
        Assert.Contains("GefundenÜber: Suchmaschine" & vbLf & "Newsletter: E-Mail Newsletter", body)
        ' Besides the appointment, exactly one mail is sent.
        Assert.Equal(1, OutlookItems(Ol.OlDefaultFolders.olFolderSentMail).Count)
    End Sub

    <Fact>
    Public Sub OnlyTheFiveFieldsCountAsARequestAndAnIncompleteOneStays()
        Ui.Run(
            Sub()
                Dim f = Wizard()
                Install(f, target)
                f.InfoControl1.FirstNameTextEdit.Text = "Max"
                f.InfoControl1.NotizMemoEdit.Text = "Hallo"
                ' First name and a note alone do not count as a request. Next asks about
                ' cancelling, and with No as the answer the wizard stays open with Cancel still
                ' enabled.
                Click(f, [Next])
                Assert.True(Nav(f)(Cancel).Enabled)
                f.InfoControl1.chkNewsletter.Checked = True
                ' Adding the newsletter is still incomplete. This Next raises no second message
                ' and leaves the wizard open, and no mail is sent.
                Click(f, [Next])
                Assert.False(f.IsDisposed)
            End Sub, DialogResult.No)
        Assert.Contains("Registrierung wirklich abbrechen", Ui.Messages.Single())
        Assert.Equal(0, OutlookItems(Ol.OlDefaultFolders.olFolderSentMail).Count)
    End Sub

    <Fact>
    Public Sub CancelledOutlookFolderPickAsksToRetry()
        Directory.CreateDirectory(Path.Combine(store, "Mailbox", "Projekte"))
        ' The user cancels Outlook's folder dialog and declines the retry: the wizard stays on its page.
        ' Next again, the user cancels once more, then picks the folder in the retry.
        Ui.Inspect = Sub(d) If Ui.Messages.Count = 4 Then Environment.SetEnvironmentVariable("OUTLOOK_PICKFOLDER", "\\Mailbox\Projekte")
        Ui.Run(
            Sub()
                Dim f = Wizard()
                Unpack(f, target)
                f.raFolderSelect.Checked = True
                Click(f, [Next])
                Assert.True(f.WizardPageInstallOL.Visible)
                Click(f, [Next])
                Assert.True(f.WizardPageFinish.Visible)
            End Sub, DialogResult.Cancel, DialogResult.No, DialogResult.Cancel, DialogResult.Yes, DialogResult.OK)
        ' Both folder dialog cancellations each lead to a retry question. The success message
        ' comes only after the folder is picked.
        Assert.Contains("Möchten Sie den Vorgang wiederholen?", Ui.Messages(1))
        Assert.Contains("Möchten Sie den Vorgang wiederholen?", Ui.Messages(3))
        Assert.Contains("erfolgreich kopiert", Ui.Messages(4))
        ' The task folder is placed below the folder picked in the retry.
        Assert.Equal("Mailbox\Projekte\Infodesk Vorgänge", Config.Load(installed).Outlook.Vorgang.FolderPath)
    End Sub

    <Fact>
    Public Sub ConfigPathGoesToAnExistingOIConfigPathV9()
        ' Because OIConfigPathV9 already exists, the wizard writes the path there instead of
        ' creating OIConfigPath.
        Registry.CurrentUser.CreateSubKey(Key).SetValue("OIConfigPathV9", "")
        Ui.Run(Sub() Install(Wizard(), target))
        Assert.Equal(installed, Value("OIConfigPathV9"))
        Assert.Null(Value("OIConfigPath"))
        ' raPST from Install keeps the default address folder.
        Assert.Equal("Mailbox\Contacts", Config.Load(installed).Outlook.Adresse.FolderPath)

        ' A configuration already in the chosen folder is registered as it is, and the wizard closes.
        Dim existing = Path.Combine(folder, "Config")
        Ui.Run(
            Sub()
                Dim f = Wizard()
                ' The Config folder already holds a configuration, so the second Next registers it
                ' as it is and closes the wizard without unpacking.
                Unpack(f, existing)
                Assert.True(f.IsDisposed)
            End Sub)
        Assert.Equal(Path.Combine(existing, "Outlook Infodesk Config.xml"), Value("OIConfigPathV9"))
        Assert.False(Directory.Exists(Path.Combine(existing, "Docs")))
    End Sub

    <Fact>
    Public Sub ReportsAreUpdatedWhenAlroNexOpensAndFromTheToolsMenu()
        Register(configPath)
        ' Without Update.txt, the reports count as not yet updated; after the update the file
        ' holds V30.
        File.Delete(Path.Combine(reports, "Update.txt"))
        Dim mine = Report("Statusmail.repx", "meine", Date.Now.AddDays(1))
        Directory.CreateDirectory(Path.Combine(reports, "Contact"))
        Dim old = Report("Contact/Kontakt.repx", "alt", New Date(2000, 1, 1))
        Ui.Run(
            Sub()
                Dim form = Start()
                ' On start, the file dated tomorrow stays unchanged, while the file dated 2000 is
                ' replaced.
                Assert.Equal("meine", File.ReadAllText(mine))
                Assert.Contains("Kontakt", File.ReadAllText(old))
                ' The Tools menu replaces every report, including the newer one kept on start.
                ' Both questions are answered Yes, which gives the two messages.
                form.ReportdateienErsetzenToolStripMenuItem.PerformClick()
            End Sub, DialogResult.Yes, DialogResult.Yes)
        Assert.Equal(2, Ui.Messages.Count)
        Assert.Contains("Statusmail", File.ReadAllText(mine))
        Assert.Equal("V30", File.ReadAllText(Path.Combine(reports, "Update.txt")))
        ' The backup is made once, before the first replacement.
        Dim backup = Ui.TempFolder()
        ' The backup zip holds the state before the first replacement, so the old Kontakt content
        ' is still in it.
        Using zip = DevExpress.Compression.ZipArchive.Read(Path.Combine(reports, "Backup(V30).zip"))
            zip.Extract(backup, DevExpress.Compression.AllowFileOverwriteMode.Allow)
        End Using
        Assert.Equal("alt", File.ReadAllText(Path.Combine(backup, "Contact", "Kontakt.repx")))
    End Sub

    <Fact>
    Public Sub DeclinedReportsStayWithoutBackupAndAreNotAskedAgain()
        Register(configPath)
        File.Delete(Path.Combine(reports, "Update.txt"))
        Dim old = Report("Statusmail.repx", "alt", New Date(2000, 1, 1))
        ' After No, a second start asks nothing: declining is remembered, no file is replaced and
        ' no backup zip is written.
        Ui.Run(Sub() Start(), DialogResult.No)
        Assert.Contains("neue Reportdateien", Ui.Messages.Single())
        Ui.Run(Sub() Start())
        Assert.Empty(Ui.Messages)
        Assert.Equal("alt", File.ReadAllText(old))
        Assert.False(File.Exists(Path.Combine(reports, "Backup(V30).zip")))
    End Sub
End Class
