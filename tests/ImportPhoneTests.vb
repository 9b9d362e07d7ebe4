' MainForm's tools: the import tab (profiles of the form-mail import), the phone tab, the SharePoint
' grid and the SQL connection check.
Imports AlroNex
Imports DevExpress.XtraEditors
Imports Infodesk.Core
Imports Microsoft.Win32

''' <summary>
''' Each test adds its own data to the configuration folder and store that AlroNexTest prepares. It
''' then starts MainForm inside Ui.Run and checks the saved files afterwards. xUnit builds a new
''' instance of the class for each test, so fields such as importFile point into that test's own
''' temporary folder.
''' </summary>
Public Class ImportPhoneTests
    Inherits AlroNexTest
    Implements IDisposable

    ''' <summary>
    ''' The import profiles are kept in their own file in the Config folder beside the
    ''' configuration; the tests read it back with InfodeskImportSettings.Load.
    ''' </summary>
    Private ReadOnly importFile As String = Path.Combine(folder, "Config", "InfodeskImport.xml")

    ''' <summary>Outlook's screen state and the phone configuration's path are not left to other tests.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes the instance after each test, so the simulated selection, the
        ' folder-dialog answer and IPConfigPath never carry over into the next test.
        Environment.SetEnvironmentVariable("OUTLOOK_SELECTION", Nothing)
        Environment.SetEnvironmentVariable("OUTLOOK_PICKFOLDER", Nothing)
        SetPhonePath(Nothing)
    End Sub

    Private Shared Sub SetPhonePath(ByVal path As String)
        Using key = Registry.CurrentUser.CreateSubKey("Software\Outlook Infodesk")
            ' Passing Nothing removes the value, and the False argument keeps this from throwing
            ' when it is already absent; CreateSubKey opens the key or creates it.
            If path Is Nothing Then key.DeleteValue("IPConfigPath", False) Else key.SetValue("IPConfigPath", path)
        End Using
    End Sub

    ''' <summary>Types the names into the next profile-name prompts and keeps the names they offered.</summary>
    Private Shared Function Prompted(ByVal ParamArray names() As String) As List(Of String)
        ' The queue answers the prompts in the order they appear; once it is empty, later prompts
        ' keep their own text.
        Dim pending As New Queue(Of String)(names)
        Dim offered As New List(Of String)
        ' Ui.Inspect is replaced rather than chained, so a second call to Prompted in the same
        ' test would drop the first one's pending names.
        Ui.Inspect = Sub(f)
                         Dim box = f.Controls.OfType(Of TextBox).FirstOrDefault()
                         If box Is Nothing OrElse pending.Count = 0 Then Return
                         ' The text found before typing is the name the prompt proposed, so
                         ' offered records defaults such as "Kopie von Web".
                         offered.Add(box.Text)
                         box.Text = pending.Dequeue()
                     End Sub
        ' The list is still empty at this point and fills while the form runs, so callers read it
        ' only after Ui.Run returns.
        Return offered
    End Function

    ''' <summary>Focuses the mapping row of the property and gives back its cells.</summary>
    Private Shared Function Row(ByVal form As MainForm, ByVal prop As String) As DataGridViewCellCollection
        ' Single throws unless exactly one mapping row carries the property in its first column.
        Dim grid = Find(Of DataGridView)(form, "GridControl1")
        Dim r = grid.Rows.Cast(Of DataGridViewRow).Single(Function(x) CStr(x.Cells(0).Value) = prop)
        ' Moving the current cell is what makes the form load the shared combo editor's items for
        ' that row; the first test calls Row for AdrIndex1 only for this effect.
        grid.CurrentCell = r.Cells(0)
        Return r.Cells
    End Function

    ''' <summary>
    ''' The Cast throws if any entry is not a string, which would also fail the test.
    ''' </summary>
    Private Shared Function Items(ByVal repository As DevExpress.XtraEditors.Repository.RepositoryItemComboBox) As String()
        Return repository.Items.Cast(Of String).ToArray()
    End Function

    ''' <summary>Presses the editor's button as the mouse would.</summary>
    Private Shared Sub Press(ByVal edit As ButtonEdit)
        ' The button is taken as the first child that is not the text box.
        Dim button = edit.Controls.Cast(Of Control).First(Function(c) TypeOf c IsNot TextBox)
        ' OnMouseDown is protected, so it is reached through reflection: left button, one click,
        ' at point (1, 1), no wheel delta.
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(button, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
    End Sub

    <Fact>
    Public Sub ImportTabReadsAFormMailAndKeepsTheProfilesSettings()
        ' The current user is marked as admin beside a second user; the one Index1 value is what
        ' the AdrIndex1 row must offer.
        WriteMasterData($"<Users><User><Name>{Environment.UserName}</Name><AdminModus>true</AdminModus></User><User><Name>Anna</Name></User></Users>" &
                        "<Index1><Value><Name>Projekt A</Name></Value></Index1>")
        ' The contact folder plus one extra folder in AdresseArray give the two entries checked in
        ' cboOLFolderContact.
        config.Outlook.Adresse.FolderPath = "Mailbox\Kontakte"
        config.Outlook.AdresseArray.Add(New Configuration.Config.OutlookConfig.OLFolderConfig With {.FolderPath = "Mailbox\Kunden"})
        config.Save(configPath)
        Dim inbox = Path.Combine(store, "Mailbox", "Inbox")
        Directory.CreateDirectory(Path.Combine(store, "Mailbox", "Erledigt"))
        Directory.CreateDirectory(inbox)
        ' The body has two "label: value" lines and one line without a colon. The field list
        ' checked below holds only the two labels, after an empty entry and before the three
        ' sender fields.
        File.WriteAllText(Path.Combine(inbox, "form.xml"), "<item class=""IPM.Note""><Subject>Anmeldung</Subject><Body>Name: Muster" & vbCrLf & "Firma: ACME" & vbCrLf & "ohne Feld</Body></item>")
        Environment.SetEnvironmentVariable("OUTLOOK_SELECTION", Path.Combine(inbox, "form.xml"))
        ' The folder dialog opened by cmdDeletedItemsFolderPath answers with this path; the text
        ' box shows it without the leading backslashes.
        Environment.SetEnvironmentVariable("OUTLOOK_PICKFOLDER", "\\Mailbox\Erledigt")
        ' "Web" names the profile asked for when the empty import tab opens, and "Messe" the one
        ' made by cmdNewProfile.
        Prompted("Web", "Messe")
        ' The dialog results after the body follow the order of the dialogs. The third, Yes,
        ' answers Messages(2) and saves "Web"; the fifth, No, answers Messages(4) and leaves
        ' "Messe" unsaved, so the file ends with one profile.
        Ui.Run(
            Sub()
                Dim form = Start()
                form.TabCtrl.SelectedTab = form.pInfodeskImport
                Dim profile = Find(Of ComboBoxEdit)(form, "cboProfile")
                Assert.Equal("Web", profile.EditValue)
                Find(Of SimpleButton)(form, "cmdReadFormMail").PerformClick()
                Assert.Equal({"", "Name", "Firma", "Absender-Email-Adresse", "Absender-Email-Body", "Absender-Email-Subject"}, Items(form.RepositoryItemComboBox1))
                Assert.Equal("Anmeldung", Find(Of Control)(form, "txtSubjectFormMail").Text)
                Row(form, "LastName")(1).Value = "Name"
                Row(form, "AdrIndex1")
                Assert.Equal({"Projekt A"}, Items(form.RepositoryItemComboBox2))
                ' On the second inner tab, the same combo editor offers user names for
                ' VorgangZustaendig instead of Index1 values.
                Find(Of DevExpress.XtraTab.XtraTabControl)(form, "TabCtrlInfodeskImort").SelectedIndex = 1
                Row(form, "VorgangZustaendig")(2).Value = "Anna"
                Assert.Equal({Environment.UserName, "Anna"}, Items(form.RepositoryItemComboBox2))
                Dim contactFolder = Find(Of ComboBoxEdit)(form, "cboOLFolderContact")
                Assert.Equal({"Mailbox\Kontakte", "Mailbox\Kunden"}, contactFolder.Properties.Items.Cast(Of String))
                contactFolder.SelectedIndex = 1
                Find(Of ComboBoxEdit)(form, "cboSubjectImport").SelectedIndex = 2
                Find(Of CheckedComboBoxEdit)(form, "RunAutomaticUserCheckedComboBoxEdit").Properties.Items.Single(Function(i) CStr(i.Value) = "Anna").CheckState = CheckState.Checked
                ' Picking the deleted-items folder goes through the folder dialog answered by
                ' OUTLOOK_PICKFOLDER.
                Find(Of SimpleButton)(form, "cmdDeletedItemsFolderPath").PerformClick()
                Find(Of SimpleButton)(form, "cmdSaveSpeichern").PerformClick()
                ' A new profile asks whether to save the current one; going back asks again.
                Find(Of SimpleButton)(form, "cmdNewProfile").PerformClick()
                Assert.Equal("Messe", profile.EditValue)
                ' Going back to "Web" and then switching tabs away and back must bring back every
                ' setting made above, not the new profile's blanks.
                profile.SelectedItem = "Web"
                form.TabCtrl.SelectedTab = form.pPath
                form.TabCtrl.SelectedTab = form.pInfodeskImport
                Assert.Equal("Web", profile.EditValue)
                Assert.Equal("Anna", Row(form, "VorgangZustaendig")(2).Value)
                Assert.Equal("Mailbox\Kunden", contactFolder.EditValue)
                Assert.Equal(2, Find(Of ComboBoxEdit)(form, "cboSubjectImport").SelectedIndex)
                Assert.Equal("Anna", Find(Of Control)(form, "RunAutomaticUserCheckedComboBoxEdit").Text)
                Assert.Equal("Mailbox\Erledigt", Find(Of Control)(form, "txtDeletedItemsFolderPath").Text)
            End Sub, DialogResult.OK, DialogResult.OK, DialogResult.Yes, DialogResult.OK, DialogResult.No)
        Assert.Contains("Möchten Sie das aktuelle Profil 'Web' speichern?", Ui.Messages(2))
        Assert.Contains("Möchten Sie das aktuelle Profil 'Messe' speichern?", Ui.Messages(4))
        ' Single also proves that declining to save "Messe" kept it out of the file.
        Dim saved = InfodeskImportSettings.Load(importFile).Profiles.Single()
        Assert.Equal("Name", saved.ContactMappings.Single(Function(m) m.ItemProperty = "LastName").Field)
        ' Fields keeps the read list with the empty entry at index 0, so "Name" sits at index 1.
        Assert.Equal("Name", saved.Fields(1))
    End Sub

    <Fact>
    Public Sub ProfileCopyKeepsTheMappingsRefusesATakenNameAndDeleteFallsBackToTheFirst()
        ' The profile file holds one profile, "Web", which maps LastName to Name.
        Dim web As New InfodeskImportSettings.Profile With {.ProfileName = "Web"}
        web.ContactMappings.Add(New InfodeskImportSettings.Profile.Mapping With {.ItemProperty = "LastName", .Field = "Name"})
        Dim settings As New InfodeskImportSettings
        settings.Profiles.Add(web)
        settings.Save(importFile)
        ' The first copy accepts "Kopie von Web". The second copy, made from that copy, is given
        ' "Web", which is already taken.
        Dim offered = Prompted("Kopie von Web", "Web")
        Ui.Run(
            Sub()
                Dim form = Start()
                form.TabCtrl.SelectedTab = form.pInfodeskImport
                Dim profile = Find(Of ComboBoxEdit)(form, "cboProfile")
                Find(Of SimpleButton)(form, "cmdCopyProfile").PerformClick()
                Assert.Equal("Kopie von Web", profile.EditValue)
                Assert.Equal("Name", Row(form, "LastName")(1).Value)
                ' The second copy starts from the current profile, "Kopie von Web", so its
                ' proposed name is "Kopie von Kopie von Web".
                Find(Of SimpleButton)(form, "cmdCopyProfile").PerformClick()
                Assert.Equal({"Web", "Kopie von Web"}, profile.Properties.Items.Cast(Of String))
                ' Deleting the current copy, confirmed by the final Yes, must select the first
                ' remaining profile.
                Find(Of SimpleButton)(form, "cmdDeleteProfile").PerformClick()
                Assert.Equal({"Web"}, profile.Properties.Items.Cast(Of String))
                Assert.Equal("Web", profile.EditValue)
            End Sub, DialogResult.No, DialogResult.OK, DialogResult.No, DialogResult.OK, DialogResult.OK, DialogResult.Yes)
        Assert.Equal({"Kopie von Web", "Kopie von Kopie von Web"}, offered)
        Assert.Contains("Dieser Profilname wird schon verwendet", Ui.Messages(4))
        Assert.Contains("wirklich löschen", Ui.Messages(5))
        Assert.Equal({"Web"}, InfodeskImportSettings.Load(importFile).Profiles.Select(Function(p) p.ProfileName))
    End Sub

    <Fact>
    Public Sub PhoneTabEditsItsConfigAndSavesItWithTheConfiguration()
        ' With no IPConfigPath the phone configuration is expected beside the main configuration
        ' file.
        SetPhonePath(Nothing)
        config.LizenzName = "Kanzlei Muster"
        config.Save(configPath)
        Directory.CreateDirectory(Path.Combine(store, "Mailbox", "Anrufe"))
        Environment.SetEnvironmentVariable("OUTLOOK_PICKFOLDER", "\\Mailbox\Anrufe")
        Dim recordings = Path.Combine(folder, "Aufnahmen")
        ' The two presses of the recording-folder button receive these folders in turn. The first
        ' contains a space and triggers the message about spaces; the second is the folder the
        ' reopened form must show.
        Ui.Choose(Path.Combine(folder, "Mit Leerzeichen"), recordings)
        ' Without the registry value IPConfigPath the file lies beside the configuration.
        Dim beside = Path.Combine(folder, "Config", "Infodesk Phone Config.xml")
        Ui.Run(
            Sub()
                Dim form = Start()
                form.TabCtrl.SelectedTab = form.pPhone
                Assert.Equal("Kanzlei Muster", Find(Of Control)(form, "txtLizenzNameIP").Text)
                Find(Of Control)(form, "TKNameTextEdit").Text = "Anlage 1"
                Press(Find(Of ButtonEdit)(form, "JournalFolderFolderPathButtonEdit"))
                Assert.Equal("Mailbox\Anrufe", Find(Of Control)(form, "JournalFolderFolderPathButtonEdit").Text)
                ' Picking a journal folder is expected to switch journal creation on, which the
                ' saved file confirms at the end.
                Assert.True(Find(Of CheckEdit)(form, "CheckEditCreateJournal").Checked)
                Press(Find(Of ButtonEdit)(form, "RecordingFolderButtonEdit"))
                Press(Find(Of ButtonEdit)(form, "RecordingFolderButtonEdit"))
                ' Index 2 of the contact-index type reads back as "Outlook Infodesk & Alle
                ' Kontakte Ordner".
                Find(Of ImageComboBoxEdit)(form, "CheckEditIPContactIndexTyp").SelectedIndex = 2
                ' With an empty license code the save must not write the phone file, as the next
                ' assertion checks.
                Find(Of Control)(form, "txtLizenzCodeIP").Text = ""
                form.SpeichernToolStripMenuItem.PerformClick()
                Assert.False(File.Exists(beside))
                Find(Of Control)(form, "txtLizenzCodeIP").Text = "IP-123"
                form.SpeichernToolStripMenuItem.PerformClick()
            End Sub, DialogResult.OK, DialogResult.OK, DialogResult.OK)
        Assert.Contains("Leerzeichen im Dokumentenpfad zulassen", Ui.Messages(1))
        ' The file is moved and IPConfigPath registered, so the second start can only find the
        ' settings through the registry value.
        Dim moved = Path.Combine(folder, "Telefon.xml")
        File.Move(beside, moved)
        SetPhonePath(moved)
        Ui.Run(
            Sub()
                Dim form = Start()
                form.TabCtrl.SelectedTab = form.pPhone
                Assert.Equal("Anlage 1", Find(Of Control)(form, "TKNameTextEdit").Text)
                Assert.Equal(recordings, Find(Of Control)(form, "RecordingFolderButtonEdit").Text)
                Assert.Equal("Outlook Infodesk & Alle Kontakte Ordner", Find(Of Control)(form, "CheckEditIPContactIndexTyp").Text)
                Assert.Equal("IP-123", Find(Of Control)(form, "txtLizenzCodeIP").Text)
            End Sub)
        Dim phone = InfodeskPhone.Config.Load(moved)
        Assert.True(phone.CreateJournal)
        Assert.Equal("Mailbox\Anrufe", phone.JournalFolder.FolderPath)
    End Sub

    <Fact>
    Public Sub SharePointGridSplitsAPastedLibraryUrlAndEndsRootPathsWithABackslash()
        ' The grid is checked with the path tab selected, because a control on a hidden tab page
        ' reports Visible as False.
        Dim shown = Function(form As MainForm)
                        form.TabCtrl.SelectedTab = form.pPath
                        Return Find(Of DataGridView)(form, "DataGridViewSharepointConfigs").Visible
                    End Function
        ' Without EnablePreFeatures the SharePoint grid stays hidden.
        Ui.Run(Sub() Assert.False(shown(Start())))
        config.EnablePreFeatures = True
        config.SharePointConfigs.Add(New Configuration.Config.SharepointConfig)
        config.Save(configPath)
        Ui.Run(
            Sub()
                Dim form = Start()
                Assert.True(shown(form))
                Dim grid = Find(Of DataGridView)(form, "DataGridViewSharepointConfigs")
                ' A library address pasted with its "/Forms/AllItems.aspx" view is split on save,
                ' as the expected values below show.
                grid.Rows(0).Cells(1).Value = "https://firma.sharepoint.com/sites/Team/Shared Documents/Forms/AllItems.aspx"
                grid.Rows(0).Cells(0).Value = "D:\Daten"
                form.SpeichernToolStripMenuItem.PerformClick()
            End Sub)
        Dim saved = Me.Saved().SharePointConfigs.Single()
        ' The library path "/sites/Team/Shared Documents/" is URL-encoded with "/" as "%2f" and
        ' the space as "+". The encoded path follows "?id=" in the root and "&parent=" in the
        ' suffix.
        Assert.Equal("https://firma.sharepoint.com/sites/Team/Shared Documents/Forms/AllItems.aspx?id=%2fsites%2fTeam%2fShared+Documents%2f", saved.SharepointRoot)
        Assert.Equal("&parent=%2fsites%2fTeam%2fShared+Documents%2f", saved.SharepointSufffix)
        ' "D:\Daten" is saved as "D:\Daten\".
        Assert.Equal("D:\Daten\", saved.Root)
    End Sub

    <Fact>
    Public Sub CheckConnectionReportsTheErrorOfTheStringOrOfTheServerName()
        Ui.Run(
            Sub()
                Dim form = Start()
                ' The .invalid domain is reserved and never resolves, and the two-second timeout
                ' keeps the failing attempt short.
                Find(Of Control)(form, "SQLConnectionStringTextEdit").Text = "Data Source=sql.nirgends.invalid;Initial Catalog=Infodesk;User ID=oi;Password=x;Connect Timeout=2"
                Find(Of SimpleButton)(form, "SimpleButtonCheckConnection").PerformClick()
                Find(Of Control)(form, "SQLConnectionStringTextEdit").Text = ""
                ' The timeout rides along in the server name, since the string built from it sets none.
                Find(Of Control)(form, "SQLServerNameTextEdit").Text = "sql.nirgends.invalid;Connect Timeout=2"
                Find(Of SimpleButton)(form, "SimpleButtonCheckConnection").PerformClick()
            End Sub, DialogResult.OK, DialogResult.OK)
        ' One message for each click: the first check uses the connection string, the second the
        ' server name once the string is emptied.
        Assert.Equal(2, Ui.Messages.Count)
        Assert.All(Ui.Messages, Sub(m) Assert.Contains("Die Verbindung zum SQL Server konnte nicht hergestellt werden.", m))
    End Sub
End Class
