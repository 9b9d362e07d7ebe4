' OISetup, started as MDIForm1.Main starts it: the INI named by HKLM\Software\Outlook InfoDesk\INIFilePath
' loaded into frm_setup, the form's own rules, and saving it back.
Imports Microsoft.Win32
Imports OISetup

Public Class OISetupTests
    Private ReadOnly folder As String = Ui.TempFolder()
    ''' <summary>
    ''' The INI lives in this instance's own folder, and the constructor registers exactly this
    ''' path.
    ''' </summary>
    Private ReadOnly iniPath As String = Path.Combine(folder, "Outlook Infodesk.ini")
    ''' <summary>
    ''' This reads and writes the same file the program uses, so tests can seed values before a
    ''' start and check them after a save.
    ''' </summary>
    Private ReadOnly ini As New OLXScript.IniFile With {.FilePath = iniPath}

    Public Sub New()
        ' Each test's constructor points HKLM\Software\Outlook InfoDesk\INIFilePath at this INI
        ' before any start.
        Using k = Registry.LocalMachine.CreateSubKey("Software\Outlook InfoDesk")
            k.SetValue("INIFilePath", iniPath)
        End Using
    End Sub

    ''' <summary>What MDIForm1.Main does: the main window, whose Load fills and shows frm_setup.</summary>
    Private Shared Function Start() As frm_setup
        ' DefInstance is cleared so each start builds a new main window rather than reusing one
        ' from an earlier run. The filled setup form is then read from frm_setup.DefInstance.
        MDIForm1.DefInstance = Nothing
        Dim main As New MDIForm1
        main.Show()
        Ui.Pump()
        Return frm_setup.DefInstance
    End Function

    ''' <summary>A default INI, made by the program itself on its first start.</summary>
    Private Sub CreateDefaultIni()
        Ui.Run(Sub() Start(), DialogResult.OK)
    End Sub

    ''' <summary>Fills what the default INI leaves empty and Save requires.</summary>
    Private Shared Sub FillRequired(ByVal f As frm_setup)
        f.txt_Lizensname.Text = "Test GmbH"
        f.txt_Lizenscode.Text = "1234"
        f.txt_Vorwahl.Text = "030"
    End Sub

    <Fact>
    Public Sub MissingIniIsCreatedWithDefaultsAndLoaded()
        Ui.Run(
            Sub()
                Dim f = Start()
                ' A missing INI is reported once and replaced by defaults that fill the form.
                ' Index 3 is checked, while index 4 is off with its label box disabled.
                Assert.Contains("Es wurde eine neue INI-Datei", Ui.Messages.Single())
                Assert.Equal("Adr.-Nr", f.txt_AdrFeldBez(1).Text)
                Assert.Equal("Projekt", f.txt_FeldbezeichnerVorgang(1).Text)
                Assert.Equal(CheckState.Checked, f.Check_index(3).CheckState)
                Assert.False(f.txt_FeldbezeichnerVorgang(4).Enabled)
                Assert.Equal("C:\OutlookInfodesk\Dokumente", f.txt_Root_Dokumente.Text)
                Assert.True(f.opt_TerminOrdner(1).Checked)
                Assert.Equal("Gebucht", f.cbo_WVBuchung.Text)
            End Sub, DialogResult.OK)
        Assert.Contains("[Lizenz]", File.ReadAllText(iniPath))
    End Sub

    <Fact>
    Public Sub AValueThatFailsToLoadIsReportedOnce()
        CreateDefaultIni()
        ' The INI already exists, yet the unreadable booking value leads to the new-INI notice,
        ' shown only once. The form still shows the default label Projekt.
        ini.SetValue("WiedervorlageTermine", "Buchung", "abc")
        Ui.Run(Sub() Assert.Equal("Projekt", Start().txt_FeldbezeichnerVorgang(1).Text), DialogResult.OK)
        Assert.Contains("Es wurde eine neue INI-Datei", Ui.Messages.Single())
    End Sub

    <Fact>
    Public Sub IndexBoxesAndPathPreviewFollowEachOther()
        CreateDefaultIni()
        Ui.Run(
            Sub()
                Dim f = Start()
                f.txt_Root_Dokumente.Text = "D:\Doku"
                ' The preview joins the root, the labels of the checked indexes and the document
                ' name pattern; with defaults these are Projekt, Bereich and Thema. Unchecking
                ' index 2 drops Bereich. Naming the newly enabled index 5 Jahr adds it after
                ' Thema.
                Assert.Equal("D:\Doku\Projekt\Bereich\Thema\DokuName_Firma_Name_Datum_Uhrzeit.doc bzw. xls", f.lbl_dokuPfad.Text)
                f.Check_index(2).CheckState = CheckState.Unchecked
                Assert.False(f.txt_FeldbezeichnerVorgang(2).Enabled)
                Assert.StartsWith("D:\Doku\Projekt\Thema\DokuName", f.lbl_dokuPfad.Text)
                f.Check_index(5).CheckState = CheckState.Checked
                Assert.True(f.txt_FeldbezeichnerVorgang(5).Enabled)
                f.txt_FeldbezeichnerVorgang(5).Text = "Jahr"
                Assert.StartsWith("D:\Doku\Projekt\Thema\Jahr\DokuName", f.lbl_dokuPfad.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub StampPreviewShowsTheStamp()
        CreateDefaultIni()
        Ui.Run(
            Sub()
                Dim f = Start()
                ' Only the asterisk of the design appears in the expected border, repeated twelve
                ' times.
                f.txt_StempelDesign.Text = "*-"
                f.cmd_stempelVorschau.PerformClick()
                Dim stamp = Ui.Messages.Single()
                Assert.StartsWith("Outlook AlroNex - Stempel Vorschau: " & New String("*"c, 12) & " Anfang des Eintrags: ", stamp)
                Assert.Contains(" Ende des Eintrags: ", stamp)
                ' The short form adds the user initials line to the second preview.
                f.Check_KurzForm.CheckState = CheckState.Checked
                f.cmd_stempelVorschau.PerformClick()
                Assert.Contains(" BenutzerKürzel:  Eintragung", Ui.Messages(1))
            End Sub, DialogResult.OK, DialogResult.OK)
    End Sub

    <Fact>
    Public Sub SaveValidatesThenWritesEveryKeyAndTheTemplateExtensions()
        CreateDefaultIni()
        Dim templates = Path.Combine(folder, "Vorlagen")
        Directory.CreateDirectory(Path.Combine(templates, "Excel"))
        File.WriteAllText(Path.Combine(templates, "Brief.DOCX"), "")
        File.WriteAllText(Path.Combine(templates, "Excel", "Liste.xlsx"), "")
        Ui.Run(
            Sub()
                Dim f = Start()
                Dim menu = MDIForm1.DefInstance
                menu.mnuSetupSave.PerformClick()
                ' The area code is checked before the other required fields, so it is the first
                ' refusal.
                Assert.Equal("Outlook AlroNex: Bitte geben Sie Ihre Vorwahl ein!", Ui.Messages.Last())
                f.txt_Vorwahl.Text = "030"
                menu.mnuSetupSave.PerformClick()
                Assert.Equal("Outlook AlroNex: Sie müssen einen Wert eintragen!", Ui.Messages.Last())
                FillRequired(f)
                ' The country code is typed as 43 and stored as +43.
                f.txt_LänderVorwahl.Text = "43"
                f.txt_TemplatePath.Text = templates
                ' A checked index is stored as "ja", and its label is stored with a colon
                ' appended: Jahr becomes "Jahr:".
                f.Check_index(4).CheckState = CheckState.Checked
                f.txt_FeldbezeichnerVorgang(4).Text = "Jahr"
                ' The first folder option stores NurLokalerKalender=ja and
                ' ZentralerTerminOrdner=nein.
                f.opt_TerminOrdner(0).Checked = True
                ' Reminder combo index 1 is stored as "Nein".
                f.cbo_Erinnerung.SelectedIndex = 1
                menu.mnuSetupSave.PerformClick()
                ' Only the two earlier refusals were shown; the successful save adds no message.
                Assert.Equal(2, Ui.Messages.Count)
            End Sub, DialogResult.OK, DialogResult.OK)
        Assert.Equal("Test GmbH", ini.GetValue("Lizenz", "Lizenzname"))
        Assert.Equal("+43", ini.GetValue("Telefon", "LänderVorwahl"))
        Assert.Equal("ja", ini.GetValue("Speicherort", "Index4"))
        Assert.Equal("Jahr:", ini.GetValue("FeldbezeichnerVorgang", "Index4"))
        Assert.Equal("ja", ini.GetValue("SteuerungVorgang", "NurLokalerKalender"))
        Assert.Equal("nein", ini.GetValue("SteuerungVorgang", "ZentralerTerminOrdner"))
        Assert.Equal("Nein", ini.GetValue("FeldaktivierungVorgang", "Erinnerung"))
        ' The fixed extension list is followed by the extensions found under the template path,
        ' including its subfolder, in lower case, so .DOCX becomes *.docx.
        Assert.Equal("*.dot|*.xlt|*.pdf|*.bmp|*.tif|*.ppt|*.mdb|*.docx|*.xlsx", ini.GetValue("Dokumentenvorlagen", "Templates"))
    End Sub

    <Fact>
    Public Sub ValuesMapToCheckBoxesAndCombosAndRoundTrip()
        CreateDefaultIni()
        ' Seeded values show the mapping rules. The value JA reads as checked and "vielleicht"
        ' also reads as checked. For the combos, "nein" shows as Nein, UNSICHTBAR as Unsichtbar,
        ' and the unknown "egal" as Unsichtbar.
        ini.SetValue("Outlook Ordnerpfad", "ExchangeServer", "JA")
        ini.SetValue("Telefon", "KlammernVorwahl", "vielleicht")
        ini.SetValue("StempelDesign", "EndeEintrag", "nein")
        ini.SetValue("FeldaktivierungVorgang", "VerteilerIntern", "nein")
        ini.SetValue("FeldaktivierungVorgang", "VerteilerExtern", "UNSICHTBAR")
        ini.SetValue("FeldaktivierungVorgang", "Erinnerung", "egal")
        ini.SetValue("Speicherort", "Root", folder)
        ini.SetValue("Dokumentenvorlagen", "TemplatePath", folder)
        Ui.Run(
            Sub()
                Dim f = Start()
                Assert.Equal(CheckState.Checked, f.Check_ExchangeServer.CheckState)
                Assert.Equal(CheckState.Checked, f.Check_KlammernVorwahl.CheckState)
                Assert.Equal(CheckState.Unchecked, f.Check_EndeEintrag.CheckState)
                ' With no seeded value this box is indeterminate, and saving writes it as
                ' NeuerEintragTop=nein.
                Assert.Equal(CheckState.Indeterminate, f.Check_NeuerEintragOben.CheckState)
                Assert.Equal("Nein", f.cbo_VerteilerIntern.Text)
                Assert.Equal("Unsichtbar", f.cbo_VerteilerExtern.Text)
                Assert.Equal("Unsichtbar", f.cbo_Erinnerung.Text)
                FillRequired(f)
                MDIForm1.DefInstance.Close()
            End Sub, DialogResult.Yes)
        Assert.Contains("Setup speichern?", Ui.Messages.Single())
        Dim saved = File.ReadAllText(iniPath)
        Assert.Contains("NeuerEintragTop=nein", saved)
        Assert.Equal("Unsichtbar", ini.GetValue("FeldaktivierungVorgang", "VerteilerExtern"))

        Ui.Run(
            Sub()
                Start()
                MDIForm1.DefInstance.Close()
            End Sub, DialogResult.Yes)
        ' A second load and save without edits must reproduce the file text exactly, so reading
        ' and writing keep these values stable.
        Assert.Equal(saved, File.ReadAllText(iniPath))

        ' Run as MDIForm1.Main runs it, closed twice: Abbrechen stays open, Nein ends the program unsaved.
        Ui.Run(
            Sub()
                MDIForm1.DefInstance = Nothing
                ' Main returns only when the program ends, so the edit and the close come from a
                ' timer that fires every 300 ms. It changes the area code each time, so only an
                ' exit without saving leaves the file equal to the earlier text.
                Dim close As New System.Windows.Forms.Timer With {.Interval = 300}
                AddHandler close.Tick, Sub()
                                           frm_setup.DefInstance.txt_Vorwahl.Text = "089"
                                           MDIForm1.DefInstance.Close()
                                       End Sub
                close.Start()
                MDIForm1.Main()
                close.Stop()
            End Sub, DialogResult.Cancel, DialogResult.No)
        Assert.Equal({"Outlook AlroNex: Setup speichern?", "Outlook AlroNex: Setup speichern?"}, Ui.Messages)
        Assert.Equal(saved, File.ReadAllText(iniPath))
    End Sub

    <Fact>
    Public Sub FolderButtonsPickAnOutlookFolder()
        Dim store = Ui.TempFolder()
        ' OUTLOOK_STORE names a directory whose first-level subfolders the tree lists as top
        ' nodes.
        Environment.SetEnvironmentVariable("OUTLOOK_STORE", store)
        Directory.CreateDirectory(Path.Combine(store, "Outlook Infodesk", "Outlook Infodesk Adressen", "Kunden"))
        Directory.CreateDirectory(Path.Combine(store, "Postfach", "Posteingang"))
        CreateDefaultIni()
        Ui.Run(
            Sub()
                Dim f = Start()
                f.cmd_adrOrdner.PerformClick()
                Dim tree = frm_folderTree.DefInstance
                ' Choosing before a folder is selected does nothing.
                tree.Command2.PerformClick()
                Assert.False(tree.IsDisposed)
                ' Nodes below the top level appear when their parent is expanded.
                Assert.Equal({"Outlook Infodesk", "Postfach"}, tree.tvwRoot.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                tree.tvwRoot.Nodes(0).Expand()
                Dim addresses = tree.tvwRoot.Nodes(0).Nodes.Cast(Of TreeNode).Single()
                addresses.Expand()
                Assert.Equal("Kunden", addresses.Nodes.Cast(Of TreeNode).Single().Text)
                tree.tvwRoot.SelectedNode = addresses
                tree.Command2.PerformClick()
                ' The chosen folder is given relative to the store with backslashes, and the tree
                ' window closes after a valid choice.
                Assert.Equal("Outlook Infodesk\Outlook Infodesk Adressen", f.txt_AdressOrdner.Text)
                Assert.True(tree.IsDisposed)
            End Sub)
    End Sub
End Class
