' AlroNex started without a switch: MainForm opens the configuration registered in
' HKCU\Software\Outlook Infodesk, checks the user against the master data, shows every setting and
' saves the edited settings back.
Imports AlroNex
Imports Infodesk.Core
Imports Infodesk.Core.Configuration
Imports Microsoft.Win32

Public Class MainFormTests
    Inherits AlroNexTest

    <Fact>
    Public Sub WithoutRegisteredConfigTheWizardOpensThenTheProgramEnds()
        Register(Nothing)
        Dim wizard As String = Nothing
        ' Only the first form inspected is recorded, so the assertion checks that the start wizard
        ' is the first form to open.
        Ui.Inspect = Sub(f) If wizard Is Nothing Then wizard = f.GetType().Name
        Ui.Run(Sub() Program.Main(), DialogResult.Cancel, DialogResult.OK)
        ' The shown messages are joined into the failure text, so a wrong first form reports what
        ' was displayed instead.
        Assert.True("StartWizardForm" = wizard, String.Join(vbLf, Ui.Messages))
        ' After the wizard, the program is expected to end with the message that no configuration
        ' path was found.
        Assert.Contains("Es konnte kein Pfad für die Konfiguration gefunden werden", Ui.Messages.Last())
    End Sub

    <Fact>
    Public Sub MissingOrLockedConfigEndsWithItsMessage()
        ' A registered path to a file that does not exist ends the start with the not-found
        ' message.
        Register(folder & "\Config\fehlt.xml")
        Ui.Run(Sub() Program.Main(), DialogResult.OK)
        Assert.Contains("Die Konfiguration konnte nicht gefunden werden", Ui.Messages.Single())

        Register(configPath)
        Dim file = Path.Combine(folder, "Config", "Outlook Infodesk Config.xml")
        ' The chattr +i flag makes the file immutable, so the program cannot write it and reports
        ' missing permission. The Finally clears the flag even if the run throws; otherwise the
        ' file would stay unchangeable for the following steps.
        Process.Start("chattr", $"+i ""{file}""").WaitForExit()
        Try
            Ui.Run(Sub() Program.Main(), DialogResult.OK)
        Finally
            Process.Start("chattr", $"-i ""{file}""").WaitForExit()
        End Try
        Assert.Contains("Sie keine haben Berechtigung die Datei zu ändern", Ui.Messages.Single())

        ' A configuration that can't be read ends the program too, as does any other failure of the start.
        IO.File.WriteAllText(file, "kaputt")
        ' Text that is not XML makes the configuration unreadable, and the start ends with the
        ' could-not-be-opened message.
        Ui.Run(Sub() Program.Main(), DialogResult.OK)
        Assert.Contains("konnte nicht geöffnet werden", Ui.Messages.Single())
        ' The configuration is rewritten intact before APIOI.xml is broken. This last run
        ' therefore fails on the second file, not on the configuration, and its message only has
        ' to contain "Fehler".
        config.Save(configPath)
        IO.File.WriteAllText(Path.Combine(folder, "Config", "APIOI.xml"), "kaputt")
        Ui.Run(Sub() Program.Main(), DialogResult.OK)
        Assert.Contains("Fehler", Ui.Messages.Single())
    End Sub

    <Fact>
    Public Sub UserChecksAgainstMasterDataEndTheProgram()
        ' Master data users are matched against the current Windows user name. Each case either
        ' names this user or deliberately lists only someone else.
        Dim user = Environment.UserName
        ' With a licence to check, the Load would show the licence box after a refusal.
        config.LizenzName = "Test GmbH"
        config.LizenzCodeV12 = "1234567890-12345678-1"
        config.Save(configPath)
        ' Each pair is a user list and the text of its expected refusal: the current user absent,
        ' present while another user is the admin, deactivated, or a dummy user. Each refusal ends
        ' the program with that one message.
        For Each c In {({"<User><Name>Jemand</Name></User>", "nicht in den Stammdaten"}),
                       ({$"<User><Name>{user}</Name></User><User><Name>Chef</Name><AdminModus>true</AdminModus></User>", "keine Berechtigung"}),
                       ({$"<User><Name>{user}</Name><Inactiv>true</Inactiv></User>", "wurde deaktiviert"}),
                       ({$"<User><Name>{user}</Name><DummyUser>true</DummyUser></User>", "kann nicht zum Starten genutzt werden"})}
            WriteMasterData("<Users>" & c(0) & "</Users>")
            Ui.Run(Sub() Program.Main(), DialogResult.OK)
            Assert.Contains(c(1), Ui.Messages.Single())
        Next
        ' As an admin the user passes the check and the form becomes visible. The only message
        ' left is the licence refusal for the code saved above.
        WriteMasterData($"<Users><User><Name>{user}</Name><AdminModus>true</AdminModus></User></Users>")
        Ui.Run(Sub() Assert.True(Start().Visible), DialogResult.OK)
        Assert.Contains("Lizenzcode ungültig", Ui.Messages.Single())
    End Sub

    <Fact>
    Public Sub OpensWithTheSettingsOfTheFile()
        Ui.Run(
            Sub()
                Dim form = Start()
                Assert.Equal(folder & "\Docs", form.txtDokumente.Text)
                Assert.Equal(masterData, form.txtStammdaten.Text)
                Assert.True(form.chkIndex2.Checked)
                Assert.Equal("Thema", form.txtIndex2.Text)
                Assert.False(form.chkIndex3.Checked)
                Assert.True(form.chkAdrFeld1.Checked)
                Assert.Equal("Kundennummer", form.txtAdrFeld1.Text)
                ' The search path is read from a control found by name, and it must show the
                ' configured value.
                Assert.Equal("\\srv\suche", Find(Of Control)(form, "SearchRemotePathTextEdit").Text)
                ' The combo's items, read as their displayed text, must be exactly Beratung and
                ' Schulung in that order, with the configured standard Schulung selected.
                Assert.Equal({"Beratung", "Schulung"}, form.cboInfodeskTimeStandard.Items.Cast(Of Object).Select(Function(x) form.cboInfodeskTimeStandard.GetItemText(x)))
                Assert.Equal("Schulung", form.cboInfodeskTimeStandard.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpensAConfigurationRegisteredWithSlashesOnly()
        ' Path.Combine joins with the platform separator, so this registered path holds no
        ' backslash. The start must still locate the configuration and its sibling files.
        Register(Path.Combine(folder, "Config", "Outlook Infodesk Config.xml"))
        Dim import As New InfodeskImportSettings
        import.Profiles.Add(New InfodeskImportSettings.Profile With {.ProfileName = "Web"})
        ' An import profile file is placed beside the configuration, so the import tab has a
        ' profile to show.
        import.Save(Path.Combine(folder, "Config", "InfodeskImport.xml"))
        WriteMasterData("<Users><User><Name>Jemand</Name></User></Users>")
        Ui.Run(Sub() Program.Main(), DialogResult.OK)
        ' A master data list that names only another user refuses the start.
        Assert.Contains("nicht in den Stammdaten", Ui.Messages.Single())

        ' With an empty user list the start passes with no message at all, unlike the case above
        ' where another user is listed.
        WriteMasterData("<Users/>")
        Ui.Run(
            Sub()
                Dim form = Start()
                ' The import tab is selected before reading cboProfile. The single saved profile
                ' Web is expected as its value.
                form.TabCtrl.SelectedTab = form.pInfodeskImport
                Assert.Equal("Web", Find(Of DevExpress.XtraEditors.ComboBoxEdit)(form, "cboProfile").EditValue)
            End Sub)
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub SaveWritesTheEditedSettings()
        Ui.Run(
            Sub()
                Dim form = Start()
                form.TabCtrl.SelectedTab = form.pPath
                form.chkIndex3.Checked = True
                form.txtIndex3.Text = "Jahr"
                form.txtAdrFeld1.Text = "Kunden-Nr"
                ' Combo position 2 is expected to be saved as SendVorgangChange 2, so the index is
                ' stored as it is.
                form.cboSendOptions.SelectedIndex = 2
                Find(Of Control)(form, "SearchRemotePathTextEdit").Text = "\\srv\neu"
                Dim parts = Find(Of DevExpress.XtraEditors.CheckedListBoxControl)(form, "CheckedListBoxControlFileParts")
                Dim first = parts.Items(0).Description
                parts.Items(0).CheckState = CheckState.Checked
                parts.Items(1).CheckState = CheckState.Checked
                parts.SelectedIndex = 1
                ' Items 0 and 1 are both checked and item 1 is selected. Moving up swaps the two,
                ' so the former first item ends up second.
                Find(Of DevExpress.XtraEditors.SimpleButton)(form, "SimpleButtonFilePartUp").PerformClick()
                Assert.Equal(first, parts.Items(1).Description)
                form.SpeichernToolStripMenuItem.PerformClick()
            End Sub)
        Assert.Empty(Ui.Messages)
        Dim saved = Me.Saved()
        Assert.Equal("Jahr", saved.Documents.Index(2).Name)
        Assert.Equal("Kunden-Nr", saved.AdrFeld.AdrFeldBez(0).Name)
        Assert.Equal(2, saved.SendOptions.SendVorgangChange)
        Assert.Equal("\\srv\neu", saved.SearchRemotePath)
        ' After saving, the first two file name parts, sorted by position, are expected at
        ' positions 1 and 2.
        Dim positions = New Infodesk.Core.Documents.FileNameOptions(saved.Documents.DocNameConfigValues).GetFileNamePartsSorted().Take(2).Select(Function(p) p.Position)
        Assert.Equal({1, 2}, positions)
        ' Saving also leaves a file of the same name in Common.LocalWorkingPath.
        Assert.True(File.Exists(Path.Combine(Infodesk.Core.Common.LocalWorkingPath, "Outlook Infodesk Config.xml")))
    End Sub

    <Fact>
    Public Sub BlankRequiredFieldStopsTheSaveOnItsTab()
        ' The file text is kept to prove that a refused save leaves the configuration untouched.
        Dim before = File.ReadAllText(configPath)
        Ui.Run(
            Sub()
                Dim form = Start()
                ' Required fields on three tabs are blanked, and the General tab is selected last.
                ' The save must still stop and bring back the Vorgang tab, where the subject was
                ' cleared.
                form.TabCtrl.SelectedTab = form.pVorgang
                form.txtBetreff.Text = ""
                form.TabCtrl.SelectedTab = form.pLizenz
                form.txtLizenzname.Text = ""
                form.TabCtrl.SelectedTab = form.pAllgemein
                Find(Of Control)(form, "CategoriesSplitterTextBox").Text = ""
                form.SpeichernToolStripMenuItem.PerformClick()
                Assert.Same(form.pVorgang, form.TabCtrl.SelectedTab)
            End Sub, DialogResult.OK, DialogResult.OK)
        Assert.NotEmpty(Ui.Messages)
        ' Every message shown is the same required-value text. The test fixes no count, only that
        ' at least one appears.
        Assert.All(Ui.Messages, Sub(m) Assert.Equal("AlroNex: Sie müssen einen Wert eingeben! ", m))
        Assert.Equal(before, File.ReadAllText(configPath))
    End Sub

    <Fact>
    Public Sub ClosingAsksWhetherToSave()
        ' Each call edits the subject, closes the form and passes the given answer for the save
        ' prompt. The form counts as closed if it was disposed or hidden.
        Dim closeWith = Function(answer As DialogResult) As Boolean
                            Dim closed = False
                            Ui.Run(
                                Sub()
                                    Dim form = Start()
                                    form.TabCtrl.SelectedTab = form.pVorgang
                                    form.txtBetreff.Text = "Thema " & answer.ToString()
                                    form.Close()
                                    Ui.Pump()
                                    closed = form.IsDisposed OrElse Not form.Visible
                                End Sub, answer)
                            Return closed
                        End Function
        ' Cancel keeps the form open and saves nothing, No closes without saving, and Yes closes
        ' and saves. Each subject carries the answer's name, so a save left over from an earlier
        ' case cannot satisfy a later check.
        Assert.False(closeWith(DialogResult.Cancel))
        Assert.NotEqual("Thema Cancel", Saved().Documents.Betreff)
        Assert.True(closeWith(DialogResult.No))
        Assert.NotEqual("Thema No", Saved().Documents.Betreff)
        Assert.True(closeWith(DialogResult.Yes))
        Assert.Equal("Thema Yes", Saved().Documents.Betreff)
    End Sub

    <Fact>
    Public Sub UserVariablesAreEditedSavedLoadedAndPreviewed()
        Dim editors As New List(Of String)
        ' For each inspected form, the grandchild controls whose names start with UP are recorded
        ' as name:type. This shows which editor the preview builds for each variable.
        Ui.Inspect = Sub(f) editors.AddRange(f.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control)).Where(Function(c) c.Name.StartsWith("UP")).Select(Function(c) c.Name & ":" & c.GetType().Name))
        Ui.Run(
            Sub()
                Dim form = Start()
                form.TabCtrl.SelectedTab = form.pUserPage
                ' Each tuple holds a name, a type index and combo values. The later type column
                ' shows 0 as Text, 1 as Ja/Nein and 2 as Datum. Stufe is a Text variable given the
                ' values A;B;C.
                For Each v In {("Kunde", 0, ""), ("Bezahlt", 1, ""), ("Termin", 2, ""), ("Stufe", 0, "A;B;C")}
                    form.txtUP.Text = v.Item1
                    form.cboTyp.SelectedIndex = v.Item2
                    form.txtUPCBOValues.Text = v.Item3
                    form.cmdAdd.PerformClick()
                Next
                form.lstUP.Items(3).Selected = True
                ' Stufe moves from fourth to third place, giving Kunde, Bezahlt, Stufe, Termin.
                ' Removing Kunde then leaves Bezahlt, Stufe, Termin.
                form.cmdUp.PerformClick()
                form.lstUP.Items(0).Selected = True
                form.cmdRemove.PerformClick()
                Assert.Equal({"Bezahlt", "Stufe", "Termin"}, form.lstUP.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                form.cmdVorschau.PerformClick()
                form.SpeichernToolStripMenuItem.PerformClick()
            End Sub, DialogResult.OK)
        ' Kunde was removed before the preview, so only three editors appear. Stufe gets a combo,
        ' though its type is Text, because it has values.
        Assert.Equal({"UPBezahlt:CheckEdit", "UPStufe:ComboBoxEdit", "UPTermin:DateEdit"}, editors)
        ' The saved variable names carry the UP prefix in UserProperties.xml.
        Assert.Contains("<Name>UPStufe</Name>", File.ReadAllText(Path.Combine(folder, "Config", "UserProperties.xml")))
        Ui.Run(
            Sub()
                Dim form = Start()
                Assert.Equal({"Bezahlt", "Stufe", "Termin"}, form.lstUP.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                Assert.Equal("A;B;C", form.lstUP.Items(1).ToolTipText)
                ' DSCreate builds a data set with one row per variable in list order, keeping the
                ' values in CBOValues. DSLoad refills the cleared list from that data set,
                ' restoring the type names.
                Dim ds = form.DSCreate()
                Assert.Equal(3, ds.UserProperty.Rows.Count)
                Assert.Equal("A;B;C", ds.UserProperty.Rows(1)("CBOValues"))
                form.lstUP.Items.Clear()
                form.DSLoad(ds)
                Assert.Equal({"Ja/Nein", "Text", "Datum"}, form.lstUP.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
            End Sub)
    End Sub

    <Fact>
    Public Sub LicenceTabShowsTheLicenceAndTheHintForAChangedCode()
        Ui.Run(
            Sub()
                Dim form = Start()
                Dim licence = Find(Of Infodesk.Forms.LicenceInfoControl)(form, "LicenceInfoControl1")
                ' Without a valid licence the control shows the no-licence status. Editing the
                ' code text replaces it with a hint to save the global configuration first.
                Assert.Contains(licence.Controls.Cast(Of Control), Function(c) c.Text = "Status: keine gültige Lizenz")
                form.txtLizenzcode.Text = "1234"
                Assert.Contains(licence.Controls.Cast(Of Control), Function(c) c.Text.StartsWith("Zur Anzeige die Globale Konfiguration speichern"))
            End Sub)
    End Sub

    <Fact>
    Public Sub SignaturesArePublishedIntoTheTemplates()
        ' Signatures come from the roaming Microsoft\Signatures folder, and a signature's -Dateien
        ' folder is published along with it.
        Dim signatures = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft", "Signatures")
        Directory.CreateDirectory(Path.Combine(signatures, "Gruss-Dateien"))
        File.WriteAllText(Path.Combine(signatures, "Gruss.htm"), "<p>Gruß</p>")
        File.WriteAllText(Path.Combine(signatures, "Gruss-Dateien", "logo.png"), "png")
        Dim published = Path.Combine(folder, "Vorlagen", "E-Mail-Vorlagen")
        Directory.CreateDirectory(published)
        ' The file alt.htm stands for an earlier publication. It must be gone afterwards, so
        ' publishing removes files that are not among the signatures.
        File.WriteAllText(Path.Combine(published, "alt.htm"), "alt")
        Ui.Run(Sub() Start().cmdSignatureUpload.PerformClick(), DialogResult.OK)
        Assert.Contains("Signaturen wurden veröffentlicht!", Ui.Messages.Single())
        Assert.True(File.Exists(Path.Combine(published, "Gruss.htm")))
        Assert.True(File.Exists(Path.Combine(published, "Gruss-Dateien", "logo.png")))
        Assert.False(File.Exists(Path.Combine(published, "alt.htm")))
    End Sub

    <Fact>
    Public Sub PathsFollowTheSpaceRuleAndRefuseTheConfiguration()
        Dim docs = Path.Combine(folder, "Dokumente")
        Ui.Choose(Path.Combine(folder, "Config", "Outlook Infodesk Config.xml"), Path.Combine(folder, "Mit Leerzeichen"), docs)
        Ui.Run(
            Sub()
                Dim form = Start()
                form.TabCtrl.SelectedTab = form.pPath
                form.cmdStammdaten.PerformClick()
                ' Picking the configuration file itself as the master data file is refused, and
                ' the field keeps its old value.
                Assert.Equal(masterData, form.txtStammdaten.Text)
                form.cmdDokumente.PerformClick()
                ' A documents folder with a space in its name is refused too, with a message about
                ' allowing spaces, and the old root stays. The next pick has no space and is the
                ' one that gets saved.
                Assert.Equal(folder & "\Docs", form.txtDokumente.Text)
                form.cmdDokumente.PerformClick()
                form.SpeichernToolStripMenuItem.PerformClick()
            End Sub, DialogResult.OK, DialogResult.OK, DialogResult.OK, DialogResult.OK, DialogResult.OK)
        Assert.True(Ui.Messages(1).Contains("NICHT die Outlook Infodesk Config.xml"), String.Join(vbLf, Ui.Messages))
        Assert.Contains("Leerzeichen im Dokumentenpfad zulassen", Ui.Messages(3))
        Assert.Equal(docs, Saved().Documents.RootPath)
    End Sub
End Class
