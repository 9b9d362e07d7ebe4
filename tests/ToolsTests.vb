' MainForm's tools: the Outlook folders of the Pfade tab and the Tools menu, on a configuration,
' master data and an Outlook stand-in store that each test lays out.
Imports System.Xml.Linq
Imports AlroNex
Imports FolderConfig = Infodesk.Core.Configuration.Config.OutlookConfig.OLFolderConfig

''' <summary>
''' Dispose runs after each test and undoes what the tests leave behind: the picker, selection,
''' inspector and name variables, the UpdatePath value, the static root-path switch and the running
''' Outlook.
''' </summary>
Public Class ToolsTests
    Inherits AlroNexTest
    Implements IDisposable

    <Fact>
    Public Sub FolderButtonsPickTheFoldersIntoTheConfig()
        ' Each entry is "folder:item type" and becomes a folder.xml in the store.
        For Each f In {"Kontakte:olContactItem", "Kalender:olAppointmentItem", "Vorgaenge:olTaskItem", "Zeiten:olAppointmentItem"}
            MakeFolder("Mailbox\" & f.Split(":"c)(0), f.Split(":"c)(1))
        Next
        ' The config is seeded with an old root and an extra address folder. The assertions expect
        ' both to be gone after the picks and the save.
        config.Outlook.Root.FolderPath = "Alt\Stamm"
        config.Outlook.AdresseArray.Add(New FolderConfig With {.FolderPath = "Mailbox\Kontakte"})
        config.Save(configPath)
        Ui.Run(
            Sub()
                Dim form = Start()
                form.TabCtrl.SelectedTab = form.pPath
                For Each p In {"Kontakte:cmdAdresse", "Kalender:cmdTermin", "Vorgaenge:cmdVorgang"}
                    ' The picker answers with the folder named here, and the button that follows
                    ' stores it.
                    Pick("\\Mailbox\" & p.Split(":"c)(0))
                    Find(Of Button)(form, p.Split(":"c)(1)).PerformClick()
                Next
                ' This clears the root path through the edit's "x" button, so the saved root is
                ' "".
                ClickButtonOf(Find(Of Control)(form, "FolderPathTextEdit"))
                form.TabCtrl.SelectedTab = form.pTermin
                Pick("\\Mailbox\Zeiten")
                Find(Of Button)(form, "cmdTerminZN").PerformClick()
                Dim zn = Find(Of Control)(form, "txtFolderPathZN")
                Assert.Equal("Mailbox\Zeiten", zn.Text)
                ClickButtonOf(zn)
                Assert.Equal("", zn.Text)
                ' Zeiten is picked a second time. After the box below is checked, the saved
                ' TerminZN path is still "", UsePrivateCalender is true, and the button is
                ' disabled.
                Find(Of Button)(form, "cmdTerminZN").PerformClick()
                Find(Of CheckBox)(form, "CheckBoxZNInPerFolder").Checked = True
                Assert.False(Find(Of Button)(form, "cmdTerminZN").Enabled)
                form.SpeichernToolStripMenuItem.PerformClick()
            End Sub)
        ' No message box came up during the whole run.
        Assert.Empty(Ui.Messages)
        Dim ol = Saved().Outlook
        ' Each tuple holds the saved folder config, its folder name and the FolderType expected
        ' for it.
        For Each f In {(ol.Adresse, "Kontakte", 2), (ol.Termin, "Kalender", 1), (ol.Vorgang, "Vorgaenge", 3)}
            ' EntryID is Id of the path with slashes and StoreID is Id of the mailbox. DocPath is
            ' the default document folder under folder.
            Assert.Equal({"Mailbox\" & f.Item2, Id("Mailbox/" & f.Item2), Id("Mailbox"), folder & "\Docs", CStr(f.Item3)},
                         {f.Item1.FolderPath, f.Item1.EntryID, f.Item1.StoreID, f.Item1.DocPath, CStr(f.Item1.FolderType)})
        Next
        ' The seeded extra entry for Mailbox\Kontakte is gone once that folder was picked as the
        ' main address folder.
        Assert.Empty(ol.AdresseArray)
        Assert.Equal({"", ""}, {ol.Root.FolderPath, ol.TerminZN.FolderPath})
        Assert.True(Saved().InfodeskTime.UsePrivateCalender)
    End Sub

    <Fact>
    Public Sub RootSortsItsFoldersByTypeAndTaskFoldersGetADocumentFolder()
        ' Nested task folders (Post\Projekte, Vorgaenge\Archiv) are laid out too, to show that the
        ' root collects them.
        For Each f In {"Kontakte:olContactItem", "Post\Projekte:olTaskItem", "Termine:olAppointmentItem", "Vorgaenge\Archiv:olTaskItem", "Vorgaenge:olTaskItem"}
            MakeFolder("Mailbox\Infodesk\" & f.Split(":"c)(0), f.Split(":"c)(1))
        Next
        Pick("\\Mailbox\Infodesk")
        Dim docs = Path.Combine(folder, "Akten")
        ' Ui.Choose sets Inspect so that the next folder dialog answers with docs. Ui.Run resets
        ' Inspect afterwards.
        Ui.Choose(docs)
        Ui.Run(
            Sub()
                Dim form = Start()
                form.TabCtrl.SelectedTab = form.pPath
                ' Picked twice: what is listed already is not added again.
                Find(Of Button)(form, "cmdRoot").PerformClick()
                Find(Of Button)(form, "cmdRoot").PerformClick()
                Assert.Equal("Mailbox\Infodesk", Find(Of Control)(form, "FolderPathTextEdit").Text)
                Dim grid = Find(Of DataGridView)(form, "VorgangArrayDataGridView")
                ' With no row selected, cmdDokumenteWeitere only warns, and the first OK answers
                ' that warning.
                grid.ClearSelection()
                Find(Of Button)(form, "cmdDokumenteWeitere").PerformClick()
                ' Rows 0 and 2 (Projekte and Archiv) receive docs through the folder dialog, which
                ' takes the second OK. Vorgaenge keeps its default folder.
                grid.Rows(0).Selected = True
                grid.Rows(2).Selected = True
                Find(Of Button)(form, "cmdDokumenteWeitere").PerformClick()
                form.SpeichernToolStripMenuItem.PerformClick()
            End Sub, DialogResult.OK, DialogResult.OK)
        Assert.Contains("Bitte wählen Sie einen Vorgangsordner aus!", Ui.Messages(0))
        Dim ol = Saved().Outlook
        Assert.Equal("Mailbox\Infodesk", ol.Root.FolderPath)
        ' Contact and appointment folders are sorted out of the root into their own lists; the
        ' task folders go to VorgangArray.
        Assert.Equal({"Mailbox\Infodesk\Kontakte", "Mailbox\Infodesk\Termine"}, ol.AdresseArray.Concat(ol.TerminArray).Select(Function(f) f.FolderPath))
        Assert.Equal({"Projekte:" & docs, "Vorgaenge:" & folder & "\Docs", "Archiv:" & docs},
                     ol.VorgangArray.Select(Function(f) f.FolderPath.Split("\"c).Last() & ":" & f.DocPath))
    End Sub

    <Fact>
    Public Sub FurtherFoldersAreAddedAndRemovedAndSharedCalendarsJoined()
        MakeFolder("Mailbox\Akten", "olTaskItem")
        MakeFolder("Mailbox\Archiv", "olTaskItem")
        MakeFolder("Meier\Calendar", "olAppointmentItem")
        ' Schulz has only an Inbox without an item type, which leads to the warning about Schulz's
        ' calendar.
        MakeFolder("Schulz\Inbox")
        ' The names dialog answers with these two users.
        Environment.SetEnvironmentVariable("OUTLOOK_SELECTNAMES", "Meier;Schulz")
        ' The look runs in both folder views: the one opened by cmdVorgangWeitere and the one
        ' opened by cmdTerminWeitere.
        Run(Of frmOlFolderView)(
            Sub(v)
                ' Only the calendar view shows this button, so its visibility tells the two views
                ' apart.
                If v.SimpleButtonAddUserCalender.Visible Then
                    Within(v, Sub() v.SimpleButtonAddUserCalender.PerformClick(), Nothing, Nothing, DialogResult.OK)
                    Return
                End If
                For Each name In {"Akten", "Archiv"}
                    Pick("\\Mailbox\" & name)
                    v.cmdAdd.PerformClick()
                Next
                ' Row 0 (Akten) is removed, which leaves Archiv as the only further task folder.
                v.FolderGridControl.ClearSelection()
                v.FolderGridControl.Rows(0).Selected = True
                v.cmdRemove.PerformClick()
            End Sub,
            Sub()
                Dim form = Start()
                form.TabCtrl.SelectedTab = form.pPath
                Find(Of Button)(form, "cmdVorgangWeitere").PerformClick()
                Assert.Equal(1, Find(Of DataGridView)(form, "VorgangArrayDataGridView").Rows.Count)
                Find(Of Button)(form, "cmdTerminWeitere").PerformClick()
                form.SpeichernToolStripMenuItem.PerformClick()
            End Sub, DialogResult.OK, DialogResult.OK)
        ' Messages 0 and 1 are the two folder views that Ui.Answer notes before look runs. The
        ' Schulz warning follows them as message 2.
        AssertMessages(2, "Der Kalender des Users 'Schulz' ist eventuell nicht freigegeben!")
        Dim ol = Saved().Outlook
        Assert.Equal({"Mailbox\Archiv"}, ol.VorgangArray.Select(Function(x) x.FolderPath))
        Dim c = ol.TerminArray.Single()
        ' FolderType, EntryID and StoreID come from Meier's store; MailboxUserName is the chosen
        ' user.
        Assert.Equal({"Meier\Calendar", "Meier", "1", Id("Meier/Calendar"), Id("Meier")}, {c.FolderPath, c.MailboxUserName, CStr(c.FolderType), c.EntryID, c.StoreID})
    End Sub

    <Fact>
    Public Sub MasterDataAreShownAndEditedFromTheMenu()
        ' The current user gets AdminModus. "Alt" is inactive, and one entry each goes into
        ' Workings, Index2 and AdrField1.
        WriteMasterData($"<Users><User><Name>{Environment.UserName}</Name><AdminModus>true</AdminModus></User><User><Name>Alt</Name><Inactiv>true</Inactiv></User></Users>" &
                        "<Workings><Working><Name>Beratung</Name></Working></Workings><Index2><Value><Name>P-1</Name></Value></Index2><AdrField1><Value><Name>K-7</Name></Value></AdrField1>")
        Run(Of Infodesk.Forms.MasterDataForm)(
            Sub(f)
                ' Tabs and grids are found in control order, and the test relies on grid i
                ' belonging to tab page i.
                Dim tabs = Controls(Of DevExpress.XtraTab.XtraTabControl)(f).Single(), grids = Controls(Of DataGridView)(f).ToList()
                Assert.Equal({"Alt", "False", "True", "False"}, grids(0).Rows(1).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))
                ' Each tuple holds the tab index, its caption, the value shown and the value
                ' written back. Only Tätigkeiten actually changes, to Coaching.
                For Each p In {(4, "Index 2 (Thema)", "P-1", "P-1"), (9, "Adressfeld 1 (Kundennummer)", "K-7", "K-7"), (1, "Tätigkeiten", "Beratung", "Coaching")}
                    tabs.SelectedTabPage = tabs.TabPages(p.Item1)
                    Assert.Equal({p.Item2, p.Item3}, {tabs.SelectedTabPage.Text, CStr(grids(p.Item1).Rows(0).Cells(0).Value)})
                    grids(p.Item1).Rows(0).Cells(0).Value = p.Item4
                Next
                Controls(Of Button)(f).Single(Function(b) b.Text = "Speichern").PerformClick()
            End Sub, Sub() Click(Start(), "AufrufStammdatenToolStripMenuItem"), DialogResult.OK)
        Dim saved = Infodesk.Core.Items.MasterData.LoadMasterData(masterData)
        Assert.Equal({"Coaching", "P-1"}, saved.Workings.Concat(saved.Index2).Select(Function(w) w.Name))
        Assert.True(saved.Users(1).Inactiv)
    End Sub

    <Fact>
    Public Sub DocumentRootIsReplacedInAFolderTheSelectionAndTheOpenedItems()
        Dim tasks = MakeFolder("Mailbox\Vorgaenge", "olTaskItem"), other = MakeFolder("Mailbox\Andere", "olTaskItem")
        ' Item a carries both old roots, plus C:\Daten2, which must stay unchanged.
        Dim a = MakeItem(tasks, "a", "Akte C:\Daten\a.doc, C:\Daten2\b.doc", "BodyBackup", "C:\Daten\a.doc", "VorgangAttachments", "\\srv\share\c.pdf")
        Dim b = MakeItem(tasks, "b", "ohne Pfad")
        Dim c = MakeItem(other, "c", "C:\Alt\c.doc", "BodyBackup", "C:\Alt\c.doc", "VorgangAttachments", "C:\Alt\c.pdf")
        Dim d = MakeItem(other, "d", "C:\Alt\d.doc")
        Dim e = MakeItem(other, "e", "D:\Neu\e.doc")
        ' b has no path and e already has the new root. Their text is captured to prove that
        ' neither file is rewritten.
        Dim untouched = File.ReadAllText(b) & File.ReadAllText(e)
        Pick("\\Mailbox\Vorgaenge")
        ' c and e are the selected items; d is the opened item.
        Environment.SetEnvironmentVariable("OUTLOOK_SELECTION", c & ";" & e)
        Environment.SetEnvironmentVariable("OUTLOOK_INSPECTORS", d)
        Run(Of frmChangeRootPath)(
            Sub(r)
                ' With both roots empty, the click only warns.
                Within(r, Sub() r.cmdFolderTask.PerformClick(), Nothing, Nothing, DialogResult.OK)
                r.txtOldRoot.Text = "C:\Daten;\\srv\share"
                r.txtNewRoot.Text = "D:\Neu"
                ' D:\Neu does not exist, and the Abort answer to that message stops the run.
                Within(r, Sub() r.cmdFolderTask.PerformClick(), Nothing, Nothing, DialogResult.Abort)
                ' Each dialog is answered in turn. In the one that reports the missing root, the
                ' look ticks the box that turns off this check for later runs. Within then waits
                ' until the buttons are enabled again.
                Within(r, Sub() r.cmdFolderTask.PerformClick(), Function() r.cmdSelectedTasks.Enabled,
                       Sub(n) If TypeOf n Is frmNewRootPathNotExists Then DirectCast(n, frmNewRootPathNotExists).CheckEditDisableNewRootPathCheck.Checked = True,
                       DialogResult.Ignore, DialogResult.Yes, DialogResult.OK, DialogResult.Yes, DialogResult.OK)
                ' Both items of Vorgaenge (a and b) were counted.
                Assert.Equal({"2", "2"}, {r.lblMax.Text, CStr(r.ProgressBarControl1.EditValue)})
                ' A cancelled pick gives the buttons back.
                Pick(Nothing)
                ' The cancelled pick leads to the "Ordner auswählen" message, which gets Cancel.
                Within(r, Sub() r.cmdFolderTask.PerformClick(), Function() r.cmdSelectedTasks.Enabled, Nothing, DialogResult.Yes, DialogResult.OK, DialogResult.Cancel)
                Assert.True(r.cmdSelectedTasks.Enabled)
                ' The trailing backslash on C:\Alt\ still matches c.doc and d.doc.
                r.txtOldRoot.Text = "C:\Sonst;C:\Alt\"
                ' The designer hides the buttons for the selected and the opened items; shown, they work.
                r.cmdSelectedTasks.Visible = True
                r.cmdOpenedTasks.Visible = True
                Within(r, Sub() r.cmdSelectedTasks.PerformClick(), Nothing, Nothing, DialogResult.OK, DialogResult.OK)
                Within(r, Sub() r.cmdOpenedTasks.PerformClick(), Nothing, Nothing, DialogResult.OK)
            End Sub, Sub() Click(Start(), "DokumentenpfadÄndernToolStripMenuItem"))
        ' Message 0 is the tool form, noted when Ui.Run answered it.
        AssertMessages(1, "zwei unterschiedliche Pfade", "Rootpfad existiert nicht", "Rootpfad existiert nicht", "fortfahren", "Vorgangsordner aus", "mehrere Pfade",
                       "erfolgreich ersetzt", "fortfahren", "Vorgangsordner aus", "Ordner auswählen", "selektieren", "erfolgreich ersetzt", "erfolgreich ersetzt")
        Assert.True(MainForm.DisableNewRootPathCheck)
        ' The roots are matched with their last backslash: C:\Daten2 stays; items without the old root are not saved.
        Assert.Equal({"Akte D:\Neu\a.doc, C:\Daten2\b.doc", "D:\Neu\a.doc", "D:\Neu\c.pdf"}, XElement.Load(a).Elements().Select(Function(p) p.Value))
        Assert.Equal(untouched, File.ReadAllText(b) & File.ReadAllText(e))
        ' c, from the selection, and d, from the inspectors, were rewritten. e in the selection
        ' has no old root and stays as it was.
        Assert.Equal({"D:\Neu\c.doc", "D:\Neu\c.doc", "D:\Neu\c.pdf", "D:\Neu\d.doc"}, {c, d}.SelectMany(Function(i) XElement.Load(i).Elements()).Select(Function(p) p.Value))
    End Sub

    <Fact>
    Public Sub ResponsibleUserIsChangedInAPickedOrInAllTaskFolders()
        ' O'Neil, with its apostrophe, is one of the names to replace.
        WriteMasterData($"<Users><User><Name>{Environment.UserName}</Name><AdminModus>true</AdminModus></User><User><Name>O'Neil</Name></User><User><Name>Neu</Name></User></Users>")
        Dim tasks = MakeFolder("Mailbox\Vorgaenge", "olTaskItem"), archive = MakeFolder("Mailbox\Archiv", "olTaskItem")
        Dim items = {MakeItem(tasks, "a", "", "VorgangZustaendig", "O'Neil"), MakeItem(tasks, "b", "", "VorgangZustaendig", "Meier"),
                     MakeItem(tasks, "c", "", "VorgangZustaendig", "O'Neil"), MakeItem(archive, "d", "", "VorgangZustaendig", "O'Neil")}
        ' Vorgaenge is the main task folder and Archiv a further one, so "all" covers d while a
        ' picked folder does not.
        config.Outlook.Vorgang = New FolderConfig With {.FolderPath = "Mailbox\Vorgaenge", .EntryID = Id("Mailbox/Vorgaenge")}
        config.Outlook.VorgangArray.Add(New FolderConfig With {.FolderPath = "Mailbox\Archiv"})
        config.Save(configPath)
        Pick("\\Mailbox\Vorgaenge")
        ' Each item has exactly one UserProperty, the responsible user.
        Dim owners = Function() items.Select(Function(i) XElement.Load(i).Element("UserProperty").Value).ToArray()
        Run(Of frmChangeOIUser)(
            Sub(u)
                Assert.Equal({Environment.UserName, "O'Neil", "Neu"}, u.txtOldValue.Properties.Items.Cast(Of Object).Select(Function(x) CStr(x)))
                ' The first four runs have an empty old name, an empty new name, equal names, and
                ' a refused confirmation. None of them changes an item.
                For Each p In {("", "Neu", DialogResult.OK), ("O'Neil", "", DialogResult.OK), ("Neu", "Neu", DialogResult.OK), ("O'Neil", "Neu", DialogResult.No)}
                    u.txtOldValue.Text = p.Item1
                    u.txtNewValue.Text = p.Item2
                    Within(u, Sub() u.cmdFolderTask.PerformClick(), Nothing, Nothing, p.Item3)
                Next
                ' Only the picked Vorgaenge is changed: a and c become Neu, Meier is untouched,
                ' and d in Archiv keeps O'Neil.
                Within(u, Sub() u.cmdFolderTask.PerformClick(), Nothing, Nothing, DialogResult.Yes, DialogResult.OK)
                Assert.Equal({"Neu", "Meier", "Neu", "O'Neil"}, owners())
                ' Over all task folders, d becomes Neu too.
                Within(u, Sub() u.cmdFolderTaskAll.PerformClick(), Nothing, Nothing, DialogResult.Yes, DialogResult.OK)
                ' A pick that fails gives the buttons back.
                Pick("\\Mailbox\Fehlt")
                Within(u, Sub() u.cmdFolderTask.PerformClick(), Function() u.cmdFolderTaskAll.Enabled, Nothing, DialogResult.Yes, DialogResult.OK)
                Assert.True(u.cmdFolderTaskAll.Enabled)
                ' Closing the form while the run is at its first folder stops the run.
                u.txtOldValue.Text = "Neu"
                u.txtNewValue.Text = "Meier"
                ' The label is set to the first folder being worked on, and the handler closes the
                ' form at that point. The final assertion shows that no owner became Meier.
                AddHandler u.LabelControlFolderPath.TextChanged, Sub() If u.LabelControlFolderPath.Text <> "" Then u.Close()
                Within(u, Sub() u.cmdFolderTaskAll.PerformClick(), Nothing, Nothing, DialogResult.Yes)
            End Sub, Sub() Click(Start(), "VorgangsZuständigkeitEinesUsersÄndernToolStripMenuItem"))
        AssertMessages(1, "keinen alten Benutzer", "keinen neuen Benutzernamen", "zwei unterschiedliche", "fortfahren", "fortfahren", "erfolgreich gesetzt", "fortfahren", "erfolgreich gesetzt",
                       "fortfahren", "Fehlt", "fortfahren")
        Assert.Equal({"Neu", "Meier", "Neu", "Neu"}, owners())
    End Sub

    <Fact>
    Public Sub SmallToolsOfTheMenuAndTheLoad()
        Dim reports = Path.Combine(folder, "Config", "Reports"), published = Path.Combine(folder, "Version.txt")
        Dim contacts = MakeFolder("Mailbox\Kontakte", "olContactItem"), tasks = MakeFolder("Mailbox\Vorgaenge", "olTaskItem")
        ' This file brings up the "CRM-Konfiguration" entry, which Click finds by its text.
        File.WriteAllText(Path.Combine(folder, "Config", "APIOI.xml"), "<APIOI Typ=""CRM"" FunctionModeKey=""K1""/>")
        File.WriteAllText(published, "V99.0")
        Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Outlook Infodesk")
            ' The update check reads this path and reports the V99.0 found there as 99.0.
            key.SetValue("UpdatePath", published)
        End Using
        ' The address folder is given only by its ids, with no path.
        config.Outlook.Adresse = New FolderConfig With {.EntryID = Id("Mailbox/Kontakte"), .StoreID = Id("Mailbox")}
        config.Outlook.Vorgang = New FolderConfig With {.FolderPath = "Mailbox\Vorgaenge"}
        ' This folder, marked IsArchiv, becomes the folder entry with the "Aktives Archiv" rule in
        ' FormatConditions.xml.
        config.Outlook.VorgangArray.Add(New FolderConfig With {.FolderPath = "Mailbox\Archiv", .IsArchiv = True})
        config.Save(configPath)
        Ui.Run(
            Sub()
                Dim form = Start()
                ' The report is overwritten after Start. The replace entry, answered Yes, writes
                ' it anew and leaves a backup zip.
                File.WriteAllText(Path.Combine(reports, "Statusmail.repx"), "alt")
                For Each entry In {"ReportdateienErsetzenToolStripMenuItem", "GlobalesKonfigurationsverzeichnisÖffnenToolStripMenuItem", "AufUpdatesPrüfenToolStripMenuItem",
                                   "CRM-Konfiguration", "KontaktToolStripMenuItem", "VorgangToolStripMenuItem"}
                    Click(form, entry)
                Next
                ' The forms to design are open in Outlook; the user saves them.
                For Each inspector As Object In New Microsoft.Office.Interop.Outlook.Application().Inspectors
                    inspector.CurrentItem.Save()
                Next
            End Sub, DialogResult.Yes)
        ' Mono opens neither the folder nor the file here (it finds no desktop handler): the errors are shown.
        AssertMessages(0, "Es sind neue Reportdateien verfügbar", "Outlook Infodesk: Fehler: ", "Eine neuere Version ist verfügbar: 99.0",
                       "Die Konfiguration der Schnittstelle konnte nicht geöffnet werden:" & vbCrLf & Path.Combine(folder & "\Config", "APIOI.xml"))
        Assert.NotEqual("alt", File.ReadAllText(Path.Combine(reports, "Statusmail.repx")))
        Assert.True(File.Exists(Path.Combine(reports, "Backup(V30).zip")))
        Dim archive = XElement.Load(Path.Combine(folder, "Config", "Views", "FormatConditions.xml")).Element("folder")
        Assert.Equal({"Mailbox\Archiv", "Aktives Archiv"}, {archive.Attribute("path").Value, archive.Element("rule").Attribute("name").Value})
        Assert.Equal({"IPM.Contact.Infodesk", "IPM.Task.Infodesk"},
                     {contacts, tasks}.Select(Function(f) XElement.Load(Directory.GetFiles(f, "*.xml").Single(Function(x) Not x.EndsWith("folder.xml"))).Attribute("class").Value))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each v In {"OUTLOOK_PICKFOLDER", "OUTLOOK_SELECTION", "OUTLOOK_INSPECTORS", "OUTLOOK_SELECTNAMES"}
            Environment.SetEnvironmentVariable(v, Nothing)
        Next
        Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Outlook Infodesk")
            key.DeleteValue("UpdatePath", False)
        End Using
        MainForm.DisableNewRootPathCheck = False
        ' Quitting ends the Outlook session this test used, so the next test starts without it.
        Call New Microsoft.Office.Interop.Outlook.Application().Quit()
    End Sub

    ''' <summary>A folder of the store ("Store\Folder") with its item type.</summary>
    Private Function MakeFolder(rel As String, Optional itemType As String = Nothing) As String
        ' Backslashes become slashes, so "Mailbox\Kontakte" is the folder Mailbox/Kontakte in the
        ' store, the same form that Id encodes.
        Dim dir = Path.Combine(store, rel.Replace("\", "/"))
        Directory.CreateDirectory(dir)
        ' Without an item type no folder.xml is written, as for Schulz\Inbox.
        If itemType IsNot Nothing Then File.WriteAllText(Path.Combine(dir, "folder.xml"), $"<folder itemType=""{itemType}""/>")
        Return dir
    End Function

    ''' <summary>A task item with its body and text user properties (name, value, ...), written unindented.</summary>
    Private Shared Function MakeItem(dir As String, name As String, body As String, ParamArray props() As String) As String
        Dim x = New XElement("item", New XAttribute("class", "IPM.Task"), New XElement("Body", body))
        ' props holds name/value pairs, so it needs an even count; otherwise props(i + 1) is out
        ' of range.
        For i = 0 To props.Length - 1 Step 2
            x.Add(New XElement("UserProperty", New XAttribute("name", props(i)), New XAttribute("type", "olText"), props(i + 1)))
        Next
        Dim file = Path.Combine(dir, name & ".xml")
        ' Body comes first and the properties follow in the order given. The tests read them back
        ' in that order through Elements().
        IO.File.WriteAllText(file, x.ToString(SaveOptions.DisableFormatting))
        Return file
    End Function

    ''' <summary>The stand-in's entry id of a folder: its path in the store, hex-encoded.</summary>
    Private Shared Function Id(rel As String) As String
        ' Each UTF-8 byte becomes two hex digits; for example, "Mailbox" gives "4D61696C626F78".
        Return String.Concat(Text.Encoding.UTF8.GetBytes(rel).Select(Function(b) b.ToString("X2")))
    End Function

    ''' <summary>The folder that Outlook's folder picker answers next.</summary>
    Private Shared Sub Pick(folderPath As String)
        ' Nothing clears the variable, which the tests use as a cancelled pick.
        Environment.SetEnvironmentVariable("OUTLOOK_PICKFOLDER", folderPath)
    End Sub

    ''' <summary>Clicks the button inside a ButtonEdit, as the user clicks its "x".</summary>
    Private Shared Sub ClickButtonOf(edit As Control)
        ' The edit's inner button is found by its type name. OnClick is called through reflection
        ' because it is protected.
        Dim button = edit.Controls.Cast(Of Control).First(Function(c) c.GetType().Name = "EditorButtonControl")
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
    End Sub

    Private Shared Sub Click(form As Form, name As String)
        ' The lambda calls itself to walk every drop-down level, listing each item before its
        ' children.
        Dim all As Func(Of ToolStripItemCollection, IEnumerable(Of ToolStripItem)) =
            Function(items) items.Cast(Of ToolStripItem).SelectMany(Function(i) {i}.Concat(If(TypeOf i Is ToolStripMenuItem, all(DirectCast(i, ToolStripMenuItem).DropDownItems), {})))
        ' Single fails if no entry, or more than one, matches the name or the text.
        all(form.MainMenuStrip.Items).Single(Function(i) i.Name = name OrElse i.Text = name).PerformClick()
    End Sub

    Private Shared Function Controls(Of T As Control)(parent As Control) As IEnumerable(Of T)
        ' The search goes depth-first: each control comes before its children, in Controls order.
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) If(TypeOf c Is T, {c}, {}).Concat(Controls(Of T)(c))).Cast(Of T)
    End Function

    ''' <summary>The messages from position start on contain these parts, in order, and there are no more.</summary>
    Private Shared Sub AssertMessages(start As Integer, ParamArray parts() As String)
        ' Each message that contains its expected part is replaced by that part, while any other
        ' is kept whole, so a mismatch shows the full text. An extra or missing message changes
        ' the count and fails.
        Assert.Equal(parts, Ui.Messages.Skip(start).Select(Function(m, i) If(i < parts.Length AndAlso m.Contains(parts(i)), parts(i), m)))
    End Sub

    ''' <summary>Ui.Run, with look working inside each dialog of type T before it is answered; what fails there fails the test.</summary>
    Private Shared Sub Run(Of T As Form)(look As Action(Of T), action As Action, ParamArray answers() As DialogResult)
        Dim failure As Exception = Nothing
        Ui.Inspect = Sub(f)
                         ' Only the first failure is kept; later dialogs of type T are no longer
                         ' looked at.
                         If TypeOf f IsNot T OrElse failure IsNot Nothing Then Return
                         Try
                             look(DirectCast(f, T))
                         Catch ex As Exception
                             failure = ex
                         End Try
                     End Sub
        Ui.Run(action, answers)
        ' The messages noted so far are added so that a failure shows which dialogs came up.
        If failure IsNot Nothing Then Throw New Exception(failure.Message & vbLf & String.Join(vbLf, Ui.Messages), failure)
    End Sub

    ''' <summary>
    ''' Works inside a dialog that Ui.Run holds open (whose own answering waits meanwhile): runs work,
    ''' answers the dialogs it opens in order (noted in Ui.Messages; look sees each first) and pumps
    ''' until all answers are used, no other dialog is open and done holds.
    ''' </summary>
    Private Shared Sub Within(dialog As Form, work As Action, done As Func(Of Boolean), look As Action(Of Form), ParamArray answers() As DialogResult)
        Dim pending As New Queue(Of DialogResult)(answers)
        ' The dialog being worked in is left out, so only what work opens is answered.
        Dim others = Function() Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x IsNot dialog AndAlso x.Visible).ToList()
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f In others()
                    ' The text is read from the field through reflection; a form without that
                    ' field is noted with its caption only.
                    Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Ui.Messages.Add(f.Text & ": " & If(text Is Nothing, "", CStr(text.GetValue(f))))
                    look?.Invoke(f)
                    ' Once the answers run out, any further dialog gets Cancel.
                    f.DialogResult = If(pending.Count > 0, pending.Dequeue(), DialogResult.Cancel)
                Next
            End Sub
        timer.Start()
        work()
        Dim until = Date.Now.AddSeconds(20)
        ' After 20 seconds the loop gives up without an error, and the test's assertions then
        ' report what is missing.
        Do While (pending.Count > 0 OrElse others().Any() OrElse (done IsNot Nothing AndAlso Not done())) AndAlso Date.Now < until
            Ui.Pump()
        Loop
        timer.Stop()
    End Sub
End Class
