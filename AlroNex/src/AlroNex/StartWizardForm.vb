' A DevExpress wizard form that sets up an Outlook add-in for the current user. The welcome page
' offers a complete install, registering an existing configuration file, or a jump to the log
' page, and SelectedPageChanging routes each Next click to the matching work. A complete install
' runs ExtractIODaten, which unpacks embedded archives, registers the config path under HKCU and
' adjusts the config, and then InstallOL, which stores three Outlook folders in that config and
' saves it. The finish page can send a demo request before Outlook is restarted, while flagCancel,
' read in FormClosing, decides whether a close goes through. The shared CheckOIReports refreshes
' report templates from the embedded config archive after backing up the existing ones.
Imports DevExpress.Compression
Imports DevExpress.XtraWizard
Imports Infodesk.Core
Imports Infodesk.Core.Configuration
Imports Infodesk.Core.ControlExtension
Imports Microsoft.Win32
Imports Outlook = Microsoft.Office.Interop.Outlook

Namespace AlroNex
Public Class StartWizardForm
    ''' <summary>
    ''' Loaded and given its install paths by ExtractIODaten, then filled with the Outlook folder
    ''' IDs and saved by InstallOL, so InstallOL needs ExtractIODaten to have succeeded first.
    ''' </summary>
    Dim installConfig As Config
    ''' <summary>
    ''' FormClosing copies this into e.Cancel, so True keeps the form open after any Close call;
    ''' each handler sets it just before it closes or stays.
    ''' </summary>
    Private flagCancel As Boolean 'Flag Abbruch klicken
    ' Read at each use: the reports folder follows the configuration loaded or registered by then.
    Private Shared ReadOnly Property backuppathzip As String
        Get
            Return IO.Path.Combine(Common.PublicReportsPath, "Backup(V30).zip")
        End Get
    End Property

    ''' <summary>
    ''' Choosing any of the three start options enables Next and Cancel on the welcome page.
    ''' </summary>
    Private Sub CheckedChanged(sender As Object, e As EventArgs) Handles raUpdate.CheckedChanged, raConfig.CheckedChanged, raComplete.CheckedChanged
        WelcomeWizardPage1.AllowNext = True
        WelcomeWizardPage1.AllowCancel = True
    End Sub

    ''' <summary>
    ''' Only a Yes to the confirmation clears flagCancel and closes; a No leaves the wizard as it
    ''' is.
    ''' </summary>
    Private Sub WizardControl1_CancelClick(sender As Object, e As ComponentModel.CancelEventArgs) Handles WizardControl1.CancelClick
        If ShowMsgBox(Me, "Sind Sie sicher, dass Sie die Konfiguration abbrechen möchten?", vbYesNo, vbQuestion) = vbYes Then
            flagCancel = False
            Using regk As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Outlook Infodesk")
                ' No key, or an empty OIConfigPath, means no configuration is registered yet; only
                ' then is the user offered the per-user opt-out.
                If regk.IsNull OrElse TryCast(regk.GetValue("OIConfigPath", ""), String).IsEmptyOrWhiteSpace Then
                    ' The default button is the second one (No), so pressing Enter does not
                    ' deactivate.
                    Dim result As DialogResult = ShowMsgBox("Möchten Sie Outlook Infodesk für diesen Benutzer deaktivieren?" & vbNewLine & vbNewLine &
                        "Um Outlook Infodesk wieder zu aktivieren, gehen Sie über Start -> Programme -> " &
                        "Outlook Infodesk -> Benutzer-Einstellungen.", vbYesNo, vbQuestion, MessageBoxDefaultButton.Button2)
                    If result = DialogResult.Yes Then
                        ' CreateSubKey opens the key or creates it, so the opt-out flag can be
                        ' written even when the key did not exist.
                        Using optout As RegistryKey = My.Computer.Registry.CurrentUser.
                            CreateSubKey("Software\Outlook Infodesk")
                            optout.SetValue("OIDeactivate", True)
                        End Using
                    End If
                End If
            End Using
            Me.Close()
        End If
    End Sub

    Private Sub WizardControl1_FinishClick(sender As Object, e As ComponentModel.CancelEventArgs) Handles WizardControl1.FinishClick
        Dim CloseMe As Boolean

        ' An empty request text means no support request is wanted; the user confirms leaving
        ' without it or stays on the page.
        If InfoControl1.IsTextNull Then
            Dim answer As DialogResult = ShowMsgBox(Me, "Die Anfrage zur Online-Unterstützung ist freiwillig. " &
            "Bitte nutzen Sie trotzdem unseren Support, wenn es während der" & vbNewLine &
            "Testphase Fragen gibt. Eine Supportanfrage senden Sie am einfachsten über den Knopf Infodesk-Einstellungen in der Outlook-Toolbar." & vbNewLine & vbNewLine &
            "Möchten Sie die Registrierung wirklich abbrechen?", vbYesNo, vbQuestion)

            If answer = DialogResult.No Then
                ' Staying sets flagCancel so any close attempt is refused, and re-enables Cancel
                ' on the finish page.
                flagCancel = True
                WizardPageFinish.AllowCancel = True
            Else
                flagCancel = False
                CloseMe = True
            End If
        Else
            ' The result of OnSendEmail decides the outcome: True closes the wizard after the
            ' Outlook restart, False keeps the finish page open.
            If InfoControl1.OnSendEmail Then
                flagCancel = False
                CloseMe = True
            Else
                flagCancel = True
                WizardPageFinish.AllowCancel = True
            End If
        End If

        ' Outlook is restarted before closing so the new registry path and config are picked up.
        If CloseMe = True Then
            RestartOutlook()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Each branch first points e.Page back at the previous page, which keeps the wizard where it
    ''' is while the work runs; the work itself then sets e.Page to the next page or closes the
    ''' form.
    ''' </summary>
    Private Sub WizardControl1_SelectedPageChanging(sender As Object, e As WizardPageChangingEventArgs) Handles WizardControl1.SelectedPageChanging
        If e.PrevPage Is WelcomeWizardPage1 AndAlso e.Direction = Direction.Forward Then
            ' Complete install goes to the data folder page; update jumps straight to the log
            ' page.
            If raComplete.Checked Then e.Page = WizardPageInstallOIDaten
            If raConfig.Checked Then
                ' Registering an existing config never leaves the welcome page: SelectConfig
                ' closes the form on success or shows a message and leaves the user there.
                e.Page = e.PrevPage
                SelectConfig()
            End If
            If raUpdate.Checked Then e.Page = WizardPageLog
        End If

        If e.PrevPage Is WizardPageInstallOIDaten AndAlso e.Direction = Direction.Forward Then
            e.Page = e.PrevPage
            ' Next is disabled while unpacking so a second click cannot start it again;
            ' ExtractIODaten re-enables it on failure.
            WizardPageInstallOIDaten.AllowNext = False
            ExtractIODaten(e)
        End If

        ' flagFinish is set only after InstallOL has saved the config, so the Outlook folders are
        ' not created a second time, and the wizard moves to the last page only then.
        If Not flagFinish AndAlso e.PrevPage Is WizardPageInstallOL AndAlso e.Direction = Direction.Forward Then
            e.Page = e.PrevPage
            InstallOL()
            If flagFinish Then e.Page = WizardPageFinish
        End If
    End Sub

    ''' <summary>
    ''' Set to True only in InstallOL after a successful save; nothing in this form resets it.
    ''' </summary>
    Private flagFinish As Boolean

    ''' <summary>
    ''' Captures the Outlook folders the add-in will use and saves them into installConfig. Either
    ''' three new subfolders under a folder the user picks are used, or the mailbox's default
    ''' contacts, calendar and tasks folders. Each folder's path, EntryID and StoreID are stored.
    ''' The config goes to the path read back from the registry, which ExtractIODaten registered.
    ''' Any exception is shown and leaves flagFinish False, so the wizard stays on this page.
    ''' </summary>
    Sub InstallOL()
        Try
            Me.UseWaitCursor = True
            WizardPageFinish.AllowNext = False
            If raFolderSelect.Checked Then
                ' PickFolder shows Outlook's folder dialog and returns Nothing when it is
                ' cancelled.
                Dim OLCommonFolder As Outlook.Folder = Common.OutlookInstance.Session.PickFolder
                ' A cancelled dialog (Nothing) or an empty FolderPath counts as no folder chosen.
                ' Choosing to retry re-enters InstallOL recursively, which saves on its own; either
                ' way nothing more is saved here.
                If OLCommonFolder Is Nothing OrElse OLCommonFolder.FolderPath = "" Then
                    ' Brings the wizard back to the front before asking, since the Outlook dialog
                    ' was on top.
                    Me.Select()
                    If ShowMsgBox(Me, "Sie müssen einen Outlook Ordner auswählen, damit die Outlook Infodesk-Ordner kopiert werden können! Möchten Sie den Vorgang wiederholen?", vbYesNo, vbQuestion) = vbYes Then
                        InstallOL()
                    End If
                    Return
                Else
                    ' Folders.Add with a default-folder type creates a subfolder of that item
                    ' kind: contacts here, then calendar and tasks below.
                    Dim ol As Outlook.Folder = OLCommonFolder.Folders.Add("Infodesk Adressen", Outlook.OlDefaultFolders.olFolderContacts)
                    ' Removes every double backslash, such as the one Outlook puts before the
                    ' store name, so "\\Mailbox\Kontakte" is stored as "Mailbox\Kontakte".
                    installConfig.Outlook.Adresse.FolderPath = ol.FolderPath.Replace("\\", "")
                    installConfig.Outlook.Adresse.EntryID = ol.EntryID
                    installConfig.Outlook.Adresse.StoreID = ol.StoreID
                    OutlookExtension.ReleaseComObject(ol)

                    ol = OLCommonFolder.Folders.Add("Infodesk Termine", Outlook.OlDefaultFolders.olFolderCalendar)
                    installConfig.Outlook.Termin.FolderPath = ol.FolderPath.Replace("\\", "")
                    installConfig.Outlook.Termin.EntryID = ol.EntryID
                    installConfig.Outlook.Termin.StoreID = ol.StoreID
                    OutlookExtension.ReleaseComObject(ol)

                    ol = OLCommonFolder.Folders.Add("Infodesk Vorgänge", Outlook.OlDefaultFolders.olFolderTasks)
                    installConfig.Outlook.Vorgang.FolderPath = ol.FolderPath.Replace("\\", "")
                    installConfig.Outlook.Vorgang.EntryID = ol.EntryID
                    installConfig.Outlook.Vorgang.StoreID = ol.StoreID
                    OutlookExtension.ReleaseComObject(ol)

                    OutlookExtension.ReleaseComObject(OLCommonFolder)

                    ShowMsgBox(Me, "Die Outlook Infodesk-Ordner wurden erfolgreich kopiert!", vbOKOnly, vbInformation)
                End If
            Else
                Dim ol As Outlook.Folder = Common.OutlookInstance.Session.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderContacts)
                installConfig.Outlook.Adresse.FolderPath = ol.FolderPath.Replace("\\", "")
                installConfig.Outlook.Adresse.EntryID = ol.EntryID
                installConfig.Outlook.Adresse.StoreID = ol.StoreID
                OutlookExtension.ReleaseCom(ol)

                ol = Common.OutlookInstance.Session.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderCalendar)
                installConfig.Outlook.Termin.FolderPath = ol.FolderPath.Replace("\\", "")
                installConfig.Outlook.Termin.EntryID = ol.EntryID
                installConfig.Outlook.Termin.StoreID = ol.StoreID
                OutlookExtension.ReleaseCom(ol)

                ol = Common.OutlookInstance.Session.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderTasks)
                installConfig.Outlook.Vorgang.FolderPath = ol.FolderPath.Replace("\\", "")
                installConfig.Outlook.Vorgang.EntryID = ol.EntryID
                installConfig.Outlook.Vorgang.StoreID = ol.StoreID
                OutlookExtension.ReleaseCom(ol)
            End If
            ' GetConfigPath reads the value CreateRegKeyOutlookInfodesk wrote, so the save lands
            ' in the same file ExtractIODaten adjusted.
            installConfig.Save(GetConfigPath)
            flagFinish = True
            Call (New Initializations).Start()
        Catch ex As Exception
            ex.Show()
        Finally
            Me.UseWaitCursor = False
        End Try
    End Sub

    ''' <summary>
    ''' Unpacks the embedded program and config archives into the folder in txtPath and registers
    ''' the config file. It then either closes the wizard, when a config already exists there, or
    ''' rewrites the config's paths and moves on to the Outlook page. Each failure shows the error
    ''' and turns Next back on so the user can retry with the same or another folder.
    ''' </summary>
    Private Sub ExtractIODaten(e As WizardPageChangingEventArgs)
        Try
            ' The embedded archives are written to the temp folder first because ZipArchive.Read
            ' is given a file path here; an existing file there is replaced, since append is
            ' False.
            Dim pathzip As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\Infodesk.zip"
            Dim pathzipConfig As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\Config.zip"
            My.Computer.FileSystem.WriteAllBytes(pathzip, My.Resources.Infodesk, False)
            My.Computer.FileSystem.WriteAllBytes(pathzipConfig, My.Resources.Config, False)

            Dim path As String = Me.txtPath.Text
            ' The Config subfolder is created only together with a new target folder; an existing
            ' target is used as it is.
            If Not IO.Directory.Exists(path) Then
                Try
                    IO.Directory.CreateDirectory(path)
                    If Not IO.Directory.Exists(path & "\Config") Then IO.Directory.CreateDirectory(path & "\Config")
                Catch ex As Exception
                    Me.MarqueeProgressBarControl1.Visible = False
                    Common.ShowError(ex, True)
                    WizardPageInstallOIDaten.AllowNext = True
                    Exit Sub
                End Try
            End If

            Try
                Dim configFilePath As String = ""
                Dim isAlreadyUnpacked As Boolean
                ' A config file in the folder itself or in its Config subfolder marks an earlier
                ' install. Only the root case keeps its own path; the Config case falls through to
                ' the default path set below.
                If (New IO.FileInfo(IO.Path.Combine(path, "Outlook Infodesk Config.xml"))).Exists Then
                    configFilePath = IO.Path.Combine(path, "Outlook Infodesk Config.xml")
                    isAlreadyUnpacked = True
                ElseIf (New IO.FileInfo(IO.Path.Combine(path, "Config\Outlook Infodesk Config.xml"))).Exists Then
                    isAlreadyUnpacked = True
                End If
                If Not isAlreadyUnpacked Then
                    Using archive As ZipArchive = ZipArchive.Read(pathzip)
                        ' Overwriting is forbidden, so existing files in the target are not
                        ' replaced.
                        archive.Extract(path, AllowFileOverwriteMode.Forbidden)
                    End Using
                    Using archive As ZipArchive = ZipArchive.Read(pathzipConfig)
                        archive.Extract(path & "\Config", AllowFileOverwriteMode.Forbidden)
                    End Using
                End If
                If configFilePath.IsEmpty Then configFilePath = IO.Path.Combine(path, "Config\Outlook Infodesk Config.xml")

                CreateRegKeyOutlookInfodesk(configFilePath)
                ' An existing install only gets its path registered; its config is left untouched
                ' and the wizard closes.
                If isAlreadyUnpacked Then Me.Close() : Exit Sub

                installConfig = Config.Load(configFilePath)
                ' Example: for the folder D:\OI, master data becomes D:\OI\Config\MasterData.xml,
                ' templates go to D:\OI\Vorlagen, and D:\OI\Docs serves as both the task document
                ' path and the document root.
                installConfig.MasterDataPath = $"{path}\Config\MasterData.xml"
                installConfig.Documents.TemplatePath = $"{path}\Vorlagen"
                installConfig.Outlook.Vorgang.DocPath = $"{path}\Docs"
                installConfig.Documents.RootPath = installConfig.Outlook.Vorgang.DocPath
                installConfig.Documents.AllowSpaceInDocPath = True
                installConfig.Save(configFilePath)
                ' Setting e.Page here is what moves the wizard on, overriding the earlier reset to
                ' the previous page.
                e.Page = WizardPageInstallOL
            Catch ex As Exception
                Common.ShowError(ex, True)
                WizardPageInstallOIDaten.AllowNext = True
            End Try
        Catch ex As Exception
            Common.ShowError(ex, True)
            WizardPageInstallOIDaten.AllowNext = True
        End Try
    End Sub

    ''' <summary>
    ''' The V9 value name takes precedence when it already exists; otherwise the plain value is
    ''' written. GetConfigPath reads with the same precedence, so the two stay paired.
    ''' </summary>
    Private Shared Sub CreateRegKeyOutlookInfodesk(configPath As String)
        Using outlookInfodeskKey As RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Outlook Infodesk")
            If outlookInfodeskKey.GetValueNames.Contains("OIConfigPathV9") Then
                outlookInfodeskKey.SetValue("OIConfigPathV9", configPath)
            Else
                outlookInfodeskKey.SetValue("OIConfigPath", configPath)
            End If
        End Using
    End Sub

    Private Shared Function GetConfigPath() As String
        Using outlookInfodeskKey As RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Outlook Infodesk")
            If outlookInfodeskKey.GetValueNames.Contains("OIConfigPathV9") Then
                Return outlookInfodeskKey.GetValue("OIConfigPathV9").ToString
            Else
                Return outlookInfodeskKey.GetValue("OIConfigPath").ToString
            End If
        End Using
    End Function

    ''' <summary>
    ''' Refreshes the report templates in the public reports folder from the embedded config
    ''' archive. Missing files are first added without touching existing ones. A marker file then
    ''' skips the rest unless DoNotCheckUpdate is set. Otherwise each report is compared against a
    ''' fresh temp copy, and the user is asked once whether newer ones may replace theirs. Errors
    ''' are shown and end the run.
    ''' </summary>
    Public Shared Sub CheckOIReports(Optional DoNotCheckUpdate As Boolean = False)
        Try
            Dim pathzipConfig As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\Config.zip"
            My.Computer.FileSystem.WriteAllBytes(pathzipConfig, My.Resources.Config, False)
            ' Nothing (0) matches no MsgBoxResult value, so it means "not asked yet";
            ' CheckOIReport fills it at the first outdated report and later calls reuse the
            ' answer.
            Dim userChoice As MsgBoxResult = Nothing
            If IO.Directory.Exists(Common.ConfigFolderPath) Then
                IO.Directory.CreateDirectory(Common.PublicReportsPath)
                IO.Directory.CreateDirectory(Common.PublicReportsPathAppointment)
                IO.Directory.CreateDirectory(Common.PublicReportsPathContact)
                Using archive As ZipArchive = ZipArchive.Read(pathzipConfig)
                    archive.Extract(Common.ConfigFolderPath, AllowFileOverwriteMode.Forbidden)
                End Using

                If Not DoNotCheckUpdate AndAlso New IO.FileInfo(Common.PublicReportsPath & "\Update.txt").Exists Then
                    ' A marker already holding "V30" means this refresh ran before, so the
                    ' comparison is skipped unless the caller forces it.
                    If IO.File.ReadAllText(Common.PublicReportsPath & "\Update.txt") = "V30" Then Exit Sub
                End If

                Using archive As ZipArchive = ZipArchive.Read(pathzipConfig)
                    ' Extracted with overwrite allowed into the temp folder so every report there
                    ' is a fresh copy carrying the archive's timestamps for the comparison below.
                    archive.Extract(My.Computer.FileSystem.SpecialDirectories.Temp & "\Config", AllowFileOverwriteMode.Allow)
                End Using

                CheckOIReport(DoNotCheckUpdate, userChoice, "\Config\Reports\Statusmail.repx", IO.Path.Combine(Common.PublicReportsPath, "Statusmail.repx"))
                CheckOIReport(DoNotCheckUpdate, userChoice, "\Config\Reports\StatusMail-OhneIcons.repx", IO.Path.Combine(Common.PublicReportsPath, "StatusMail-OhneIcons.repx"))
                CheckOIReport(DoNotCheckUpdate, userChoice, "\Config\Reports\Appointment\Leistungsnachweis Liste-Tätigkeiten-Fahrkosten.repx", IO.Path.Combine(Common.PublicReportsPathAppointment, "Leistungsnachweis Liste-Tätigkeiten-Fahrkosten.repx"))
                CheckOIReport(DoNotCheckUpdate, userChoice, "\Config\Reports\Appointment\Leistungsnachweis pro Kunde.repx", IO.Path.Combine(Common.PublicReportsPathAppointment, "Leistungsnachweis pro Kunden.repx"))
                CheckOIReport(DoNotCheckUpdate, userChoice, "\Config\Reports\Appointment\Leistungsnachweis Summe Tätigkeiten.repx", IO.Path.Combine(Common.PublicReportsPathAppointment, "Leistungsnachweis Summe Tätigkeiten.repx"))
                CheckOIReport(DoNotCheckUpdate, userChoice, "\Config\Reports\Appointment\OI-Stundennachweis.repx", IO.Path.Combine(Common.PublicReportsPathAppointment, "OI-Stundennachweis.repx"))
                CheckOIReport(DoNotCheckUpdate, userChoice, "\Config\Reports\Appointment\Rechnung.repx", IO.Path.Combine(Common.PublicReportsPathAppointment, "Rechnung.repx"))
                CheckOIReport(DoNotCheckUpdate, userChoice, "\Config\Reports\Appointment\Rechnung pro Tätigkeit.repx", IO.Path.Combine(Common.PublicReportsPathAppointment, "OI-Rechnung pro Tätigkeit.repx"))
                CheckOIReport(DoNotCheckUpdate, userChoice, "\Config\Reports\Appointment\OI-TimeStatusMailAlsText.repx", IO.Path.Combine(Common.PublicReportsPathAppointment, "OI-TimeStatusMailAlsText.repx"))
                CheckOIReport(DoNotCheckUpdate, userChoice, "\Config\Reports\Contact\Kontakt.repx", IO.Path.Combine(Common.PublicReportsPathContact, "Kontakt.repx"))
            End If
            ' Written after the reports are checked, so later calls return at the marker check
            ' above.
            IO.File.WriteAllText(Common.PublicReportsPath & "\Update.txt", "V30")
        Catch ex As Exception
            ex.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces one report with its temp copy when forced or when the copy is newer. A missing
    ''' report file reports the earliest file time through FileInfo.LastWriteTime, so it always
    ''' counts as outdated. Before the first replacement the whole reports folder is zipped once to
    ''' the backup path, and no file is copied unless that backup exists. If the backup cannot be
    ''' made, userChoice becomes No, so the remaining reports in this run are left alone.
    ''' </summary>
    Private Shared Sub CheckOIReport(ByRef DoNotCheckUpdate As Boolean, ByRef userChoice As MsgBoxResult, additionalTempPath As String, reportFilePath As String)
        If DoNotCheckUpdate OrElse New IO.FileInfo(My.Computer.FileSystem.SpecialDirectories.Temp & additionalTempPath).LastWriteTime > New IO.FileInfo(reportFilePath).LastWriteTime Then
            If userChoice = Nothing Then
                userChoice = ShowMsgBox($"Es sind neue Reportdateien verfügbar. Möchten Sie Ihre vorhandenen Reportdateien (Statusmail, Kontakt-Export, Vorgangs-Export, Terminabrechnung-Reportdateien) überschreiben?{vbNewLine}{vbNewLine}" &
                                        "Benutzerdefinierte Änderungen an den Reportdateien sind nicht mehr verfügbar. Vorhandene Dateien werden gesichert.", vbYesNo, vbQuestion)
            End If
            If userChoice = MsgBoxResult.Yes Then
                If Not New IO.FileInfo(backuppathzip).Exists Then
                    Using archive As ZipArchive = New ZipArchive
                        archive.AddDirectory(Common.PublicReportsPath)
                        archive.Save(backuppathzip)
                    End Using
                End If
                If New IO.FileInfo(backuppathzip).Exists Then
                    IO.File.Copy(My.Computer.FileSystem.SpecialDirectories.Temp & additionalTempPath, reportFilePath, overwrite:=True)
                Else
                    ShowMsgBox("Neue Reportdateien konnten nicht ersetzt werden. Bitte wenden Sie sich an den Support.")
                    userChoice = MsgBoxResult.No
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts an existing config file only if Config.Load can read a copy of it; any exception
    ''' counts as invalid. The registry then points at the chosen file itself, not at the temp copy.
    ''' </summary>
    Private Sub SelectConfig()
        Dim IsConfig As Boolean

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Try 'Die Config-Datei testen
                Dim path As String = My.Computer.FileSystem.GetTempFileName
                ' GetTempFileName creates an empty file, which is deleted so File.Copy, which does
                ' not overwrite, can succeed.
                If New IO.FileInfo(path).Exists Then IO.File.Delete(path)
                IO.File.Copy(OpenFileDialog1.FileName, path)
                IO.File.SetAttributes(path, IO.FileAttributes.Normal) 'Read-Only zurücksetzen da Datei aus DVD kopiert wird
                Dim Test As Config = Config.Load(path)
                If Not Test Is Nothing Then IsConfig = True
            Catch ex As Exception
            End Try

            If IsConfig Then
                CreateRegKeyOutlookInfodesk(OpenFileDialog1.FileName)
                RestartOutlook()
                Me.Close()
            Else
                ShowMsgBox(Me, "Bitte wählen Sie eine gültige Outlook Infodesk Config-Datei aus!", vbOKOnly, vbInformation)
            End If
        End If
    End Sub

    Private Sub txtLog_TextChanged(sender As Object, e As EventArgs) Handles txtLog.TextChanged
        ' Moves the caret to the end of the log and scrolls there, so the newest lines stay
        ' visible.
        Me.txtLog.SelectionStart = Me.txtLog.Text.Length - 1
        Me.txtLog.ScrollToCaret()
    End Sub

    Private Sub cmdSearch_Click(sender As Object, e As EventArgs) Handles cmdSearch.Click
        Me.FolderBrowserDialog1.SelectedPath = Me.txtPath.Text
        If Me.FolderBrowserDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Me.txtPath.Text = Me.FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub txtPath_TextChanged(sender As Object, e As EventArgs) Handles txtPath.TextChanged
        ' Next on the data page needs at least three characters, e.g. "C:\" (3) enables it while
        ' "C:" (2) does not.
        If Me.txtPath.Text.Length > 2 Then
            Me.WizardPageInstallOIDaten.AllowNext = True
        Else
            Me.WizardPageInstallOIDaten.AllowNext = False
        End If
    End Sub

    ''' <summary>
    ''' Sends the demo request either as a meeting request at the chosen start or as a plain mail.
    ''' If resolving or sending fails, the item is shown in Outlook for the user to finish instead.
    ''' The form is closed in every case, including after an error.
    ''' </summary>
    Private Sub InfoControl1_SendEmail(sender As Object, e As InfoControl.SendEmailEventArgs) Handles InfoControl1.SendEmail
        Try
            Dim subject As String = "Anfrage Online-Demo Outlook Infodesk"
            Dim recipient As String = "support@pelviren.de"

            If e.SendAsAppointment Then
                Dim App As Outlook.AppointmentItem = Common.OutlookInstance.CreateItem(Outlook.OlItemType.olAppointmentItem)
                ' Making the appointment a meeting lets it be sent to the added recipient as a
                ' request; Duration is in minutes.
                App.MeetingStatus = Outlook.OlMeetingStatus.olMeeting
                App.Subject = subject
                App.Body = e.MailText
                App.Start = e.AppointmentStart
                App.Duration = 30
                App.Location = "Online"
                Try
                    App.Recipients.Add(recipient)
                    App.Recipients.ResolveAll()
                    App.Send()
                    ShowMsgBox(Me, $"Terminanfrage wurde an {recipient} gesendet!", vbOKOnly, vbInformation)
                Catch ex As Exception
                    App.Display()
                End Try
            Else
                Dim Mail As Outlook.MailItem = Common.OutlookInstance.CreateItem(Outlook.OlItemType.olMailItem)
                Mail.Subject = subject
                Mail.Body = e.MailText
                Mail.To = recipient
                Try
                    Mail.Recipients.ResolveAll()
                    Mail.Send()
                    ShowMsgBox(Me, $"E-Mail wurde an {recipient} gesendet!", vbOKOnly, vbInformation)
                Catch ex As Exception
                    Mail.Display()
                End Try
                Mail = Nothing
            End If
        Catch ex As Exception
            Common.ShowError(ex, True)
        Finally
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs only inside the installer process whose title matches, and only when Outlook runs in
    ''' the current Windows session, so other sessions' Outlook instances are not counted. After a
    ''' Yes it quits Outlook, releases the RDO session and waits 2 seconds. If Outlook is still
    ''' running, it is force-killed with its child processes before being started again. Errors are
    ''' saved rather than shown.
    ''' </summary>
    Private Sub RestartOutlook()
        Try
            If My.Application.Info.Title = "Infodesk.OI.Install" Then
                If Process.GetProcessesByName("Outlook").Any(Function(proc) Process.GetCurrentProcess().SessionId = proc.SessionId) Then
                    If ShowMsgBox(Me, "Um die Installation abzuschließen muss Outlook neu gestartet werden! Möchten Sie Outlook jetzt neu starten?", vbYesNo, vbQuestion) = DialogResult.Yes Then
                        ' The wizard is hidden first so it is not left on screen while Outlook
                        ' shuts down and restarts.
                        Me.Hide()
                        Common.OutlookInstance.Quit()
                        Common.ReleaseRDOSession(1500)
                        Threading.Thread.Sleep(2000)
                        If Process.GetProcessesByName("Outlook").Any(Function(proc) Process.GetCurrentProcess().SessionId = proc.SessionId) Then
                            Process.Start(New ProcessStartInfo("taskkill", "/F /T /IM Outlook.exe") With {.UseShellExecute = False, .CreateNoWindow = True})
                            Threading.Thread.Sleep(1000)
                        End If

                        Common.StartOutlook()
                    End If
                End If
            End If
        Catch ex As Exception
            ex.Save()
        Finally
            ' Releases the RDO session on every path, including when no restart took place.
            Common.ReleaseRDOSession(1500)
        End Try
    End Sub


    Private Sub frmStartWizard_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = flagCancel
    End Sub

    Private Sub frmStartWizard_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        Me.TopMost = False
    End Sub

    Private Sub frmStartWizard_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitRadioBtn(raComplete)
        InitRadioBtn(raConfig)
        InitRadioBtn(raFolderSelect)
        InitRadioBtn(raPST)
        InitRadioBtn(raUpdate)

        ' Switching TopMost on and off brings the wizard to the front without keeping it above
        ' other windows.
        Me.TopMost = True
        Me.TopMost = False
    End Sub

    ''' <summary>
    ''' Sets word wrap to NoWrap and then to Wrap, leaving it on; any exception is ignored so a
    ''' failing button does not stop the form from loading.
    ''' </summary>
    Private Shared Sub InitRadioBtn(raBtn As DevExpress.XtraEditors.CheckEdit)
        Try
            raBtn.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
            raBtn.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
