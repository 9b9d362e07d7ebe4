' Lets the user manage the import profiles kept in importConfig.Profiles: create, copy, load, save
' and delete them, and build a profile's field list by reading a form e-mail selected in Outlook.
' Every routine works on the shared currentProfile. LoadProfile pushes its values into the
' controls. Some change handlers write edits back at once (separator, form-mail subject, Outlook
' folders, refresh choice), and SaveProfile copies the remaining check boxes and texts before
' writing the configuration file. The command buttons call AskSaveProfile before switching
' profiles, so unsaved edits can be kept or the switch cancelled.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports Infodesk.Core
Imports Infodesk.Core.InfodeskImportSettings
Imports Infodesk.Core.Items
Imports Infodesk.Core.Items.MasterData
Imports System.Runtime.InteropServices
Imports PGK.Extensions
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Microsoft.Office.Interop

Namespace AlroNex
Partial Public Class MainForm
    Inherits XtraForm


    Public Sub LoadProfile(profileName As String)
        Try
            'Profile laden
            For Each Pro In importConfig.Profiles
                If Pro.ProfileName = cboProfile.EditValue Then
                    currentProfile = Pro
                    Exit For
                End If
            Next

            cboSeperator.EditValue = currentProfile.Seperator
            ' Makes sure every known contact and task property has a mapping row in the profile
            ' before the grid shows it.
            CopyList(contactProps, currentProfile.ContactMappings)
            CopyList(taskProps, currentProfile.TaskMappings)

            ' Called directly with no event data, so the grid is rebound to the mappings of
            ' whichever tab is open.
            TabCtrlInfodeskImort_SelectedPageChanged(Nothing, Nothing)

            Try
                ' An empty path is filled from the configured default folder. A stored path is
                ' selected in the combo box, and its SelectedIndexChanged handler writes the value
                ' back into the profile.
                If currentProfile.ContactFolderPath = "" Then
                    currentProfile.ContactFolderPath = Common.OIConfig.Outlook.Adresse.FolderPath
                Else
                    cboOLFolderContact.SelectedItem = currentProfile.ContactFolderPath
                End If
            Catch ex As Exception

            End Try
            Try
                If currentProfile.TaskFolderPath = "" Then
                    currentProfile.TaskFolderPath = Common.OIConfig.Outlook.Vorgang.FolderPath
                Else
                    cboOLFolderTask.SelectedItem = currentProfile.TaskFolderPath
                End If
            Catch ex As Exception

            End Try
            Try
                ' The stored enum value is used as the combo index. An out-of-range value is
                ' swallowed and the old selection stays.
                cboSubjectImport.SelectedIndex = currentProfile.TaskSubjectSettings
            Catch ex As Exception

            End Try

            chkCreateContact.Checked = currentProfile.CreateConatct
            chkCreateTask.Checked = currentProfile.CreateTask
            chkAddFormMailToTask.Checked = currentProfile.AddFormMailToTask
            chkCreateTaskSeminar.Checked = currentProfile.CreateTaskSeminar

            txtSubjectFormMail.Text = currentProfile.SubjectFormMail

            RepositoryItemComboBox1.Items.Clear()
            ' The grid's value editor offers the field names that ReadFormMail collected from the
            ' form e-mail.
            RepositoryItemComboBox1.Items.AddRange(currentProfile.Fields)

            RadioGroupAskRefreshContact.EditValue = currentProfile.AskRefreshContact

            txtInfodeskImportSubjectSeminar.Text = currentProfile.SubjectSeminar

            txtDeletedItemsFolderPath.Text = currentProfile.DeletedItemsFolderPath

            ' RunAutomaticUser holds user names separated by semicolons, with empty entries
            ' dropped. For example, "A;;B" gives A and B, and those users are shown checked below.
            Dim runAutomaticUsers = StringExtensions.IfEmpty(currentProfile.RunAutomaticUser, "").Split(";".ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
            With RunAutomaticUserCheckedComboBoxEdit.Properties
                ' Events stay locked while the list is rebuilt, so the adding and checking do not
                ' fire the edit's change handlers.
                .LockEvents()
                .Items.Clear()

                For Each User In Common.GetCurrentMDB("").Users.OrderBy(Function(x) x.Name)
                    Dim blnIsChecked = runAutomaticUsers.Any(Function(x) x.Equals(User.Name))
                    .Items.Add(User.Name, blnIsChecked)
                Next

                ' The tooltip copies the edit's text once the checked users are in place, so the
                ' full selection can be read on hover.
                RunAutomaticUserCheckedComboBoxEdit.ToolTip = RunAutomaticUserCheckedComboBoxEdit.Text
                .UnLockEvents()
            End With
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try

    End Sub

    Public Sub NewProfile(copy As Boolean)
        Try
            Dim ProfileName As String
            If copy Then
                ' A copy proposes "Kopie von " plus the current name. An empty answer, including a
                ' cancelled prompt, skips creation.
                ProfileName = Inputbox.Prompt("Bitte geben Sie hier einen neuen Profilnamen ein:", "ElledexImport", "Kopie von " & currentProfile.ProfileName, Me)
            Else
                ProfileName = Inputbox.Prompt("Bitte geben Sie hier einen neuen Profilnamen ein:", "ElledexImport", "", Me)
            End If
            If ProfileName <> "" Then
                'Prüfen ob Profilname frei
                For Each pro In importConfig.Profiles
                    If pro.ProfileName = ProfileName Then
                        MsgBox("Dieser Profilname wird schon verwendet. Bitte geben Sie einen neuen Namen ein.", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                Next

                If copy Then
                    ' The copy is added as a separate profile object, so the original stays in the
                    ' list untouched.
                    currentProfile = CType(currentProfile.Clone(), Profile)
                    currentProfile.ProfileName = ProfileName
                Else
                    currentProfile = Nothing
                    currentProfile = New Profile()
                    currentProfile.ProfileName = ProfileName
                    ' New profiles start with ":" as the separator between a form-mail label and
                    ' its value.
                    currentProfile.Seperator = ":"
                End If
                importConfig.Profiles.Add(currentProfile)
                ' The flag is set before the combo box selection changes, because that change can
                ' raise the combo's events.
                flagDontAskSaveProfile = True
                cboProfile.Properties.Items.Add(ProfileName)
                cboProfile.SelectedItem = ProfileName
                LoadProfile(ProfileName)
            End If

            ' Reached even after the prompt was cancelled. With no profiles at all, the user is
            ' sent back to the first tab.
            If importConfig.Profiles.Count = 0 Then
                MsgBox("Es sind noch keine Profile vorhanden. Bitte legen Sie mindestens ein Profil an!", MsgBoxStyle.Information)
                TabCtrl.SelectedIndex = 0
            End If
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try

    End Sub

    ''' <summary>
    ''' Only adds entries: each source property missing from dest is appended as a new mapping that
    ''' carries just ItemProperty, and existing dest rows are never changed. For example, source {A,
    ''' B} and dest {B} give dest {B, A}.
    ''' </summary>
    Private Shared Sub CopyList(source As ICollection(Of Profile.Mapping), dest As ICollection(Of Profile.Mapping))
        Try
            For Each Mapping In source
                Dim found As Boolean = False
                For Each cM In dest
                    If cM.ItemProperty = Mapping.ItemProperty Then found = True
                Next
                If found = False Then
                    dest.Add(New Profile.Mapping() With
                    {
                        .ItemProperty = Mapping.ItemProperty
                    })
                End If
            Next
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try

    End Sub

    Public Sub SaveProfile()
        Try
            ' Read before the null check. An unselected combo (index -1) would be cast to -1.
            Dim TaskSubjectSettings = CType(cboSubjectImport.SelectedIndex, eTaskSubjectSettings)
            If currentProfile IsNot Nothing Then
                ' Only the check boxes and these texts are copied here. Separator, form-mail
                ' subject, folder paths and refresh choice were already written by their change
                ' handlers.
                With currentProfile
                    .CreateConatct = chkCreateContact.Checked
                    .CreateTask = chkCreateTask.Checked
                    .AddFormMailToTask = chkAddFormMailToTask.Checked
                    .CreateTaskSeminar = chkCreateTaskSeminar.Checked
                    .TaskSubjectSettings = TaskSubjectSettings
                    .SubjectSeminar = txtInfodeskImportSubjectSeminar.Text
                End With
                currentProfile.DeletedItemsFolderPath = txtDeletedItemsFolderPath.Text
                ' The whole configuration, with all profiles, is written. The second copy in the
                ' local import path is optional, so its failure is ignored.
                importConfig.Save(pathInfodeskImport)

                Try
                    importConfig.Save(Importer.GetLocalImportFilePath())
                Catch ex As Exception
                    'Ignore
                End Try
            End If

        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try
    End Sub

    Public Sub DeleteProfile()

        Try
            ' The default button is No. No does nothing, and Cancel leaves at once.
            Select Case MsgBox($"Möchten Sie das aktuelle Profil '{currentProfile.ProfileName}' wirklich löschen?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "ElledexImort")
                Case MsgBoxResult.Yes
                    importConfig.Profiles.Remove(currentProfile)
                    ' Saving after the removal writes the configuration without this profile.
                    SaveProfile()
                    flagDontAskSaveProfile = True
                    cboProfile.Properties.Items.Remove(currentProfile.ProfileName)
                    ' When profiles remain, the first entry in the combo box is loaded. Otherwise
                    ' the user is prompted for a new profile.
                    If importConfig.Profiles.Count <> 0 Then

                        flagDontAskSaveProfile = True
                        cboProfile.SelectedIndex = 0
                        LoadProfile(cboProfile.EditValue)
                    Else
                        NewProfile(False)
                    End If
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try
    End Sub

    Public Sub ReadFormMail()
        Dim Expl As Outlook.Explorer = Nothing
        Dim Expls As Outlook.Explorers = Nothing
        Dim Sel As Outlook.Selection = Nothing
        Dim selObj As Object = Nothing
        Dim Session As Outlook.NameSpace = Nothing
        Try
            Session = Common.OutlookInstance.Session


            Expls = Common.OutlookInstance.Explorers
            ' If Outlook already has a window, the active explorer is reused. Otherwise a new
            ' explorer opens on the inbox.
            If Expls.Count Then
                Expl = Common.OutlookInstance.ActiveExplorer
                ' DefaultItemType is non-zero for any folder whose items are not mail items, since
                ' olMailItem is 0. Such a folder is switched to the inbox.
                If Expl.CurrentFolder.DefaultItemType Then
                    Expl.CurrentFolder = Session.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox)
                End If
            Else
                Expl = Expls.Add(Session.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox))
            End If
            ' Outlook is brought forward first and then this form, so the modal message waits
            ' while the user selects the mail in Outlook.
            Expl.Activate()
            Activate()
            MsgBox("Markieren Sie im Outlook die entsprechende Formular-E-Mail und klicken Sie dann OK!", MsgBoxStyle.Information)
            Sel = Expl.Selection
            If Sel.Count = 0 Then
                MsgBox("Sie haben noch keine E-Mail ausgewählt!", MsgBoxStyle.Information)
                Exit Sub
            Else


                If Sel.Count = 0 Then
                    MsgBox("Sie haben kein Element ausgewählt!", MsgBoxStyle.Information)
                    Exit Sub
                End If
                selObj = Sel.Item(1)

                If selObj Is Nothing Then
                    MsgBox("Sie haben kein Element ausgewählt!", MsgBoxStyle.Information)
                    Exit Sub
                End If

                Try
                    Dim bodyText As String

                    ' Late-bound access: the selected item must expose Subject and Body, as a mail
                    ' item does.
                    txtSubjectFormMail.Text = selObj.Subject

                    Dim seperator = currentProfile.Seperator
                    Dim body As String() = selObj.Body.Split(vbCrLf)
                    ' The field list is rebuilt from scratch. Its first entry is empty, so a
                    ' mapping can be left without a source field.
                    currentProfile.Fields.Clear()
                    currentProfile.Fields.Add("")
                    For Each line As String In body
                        ' Lines without the separator are ignored. For a line "Ort: Berlin" with
                        ' separator ":", the label "Ort" becomes a field.
                        If line.Contains(seperator) Then
                            Dim array = line.Split(seperator)
                            bodyText = Trim(array(0))
                            Trim(array(1))

                            Dim s As String = ""
                            ' Control characters are stripped from the label so that invisible
                            ' characters do not end up in the field names.
                            For Each ch As Char In bodyText
                                If Not Char.IsControl(ch) Then
                                    s &= ch
                                End If
                            Next
                            bodyText = Trim(s)

                            If bodyText <> "" Then
                                currentProfile.Fields.Add(bodyText)
                            End If
                        End If
                    Next
                    ' These three fixed entries always close the list, so the sender address, body
                    ' and subject can be mapped as well.
                    currentProfile.Fields.Add("Absender-Email-Adresse")
                    currentProfile.Fields.Add("Absender-Email-Body")
                    currentProfile.Fields.Add("Absender-Email-Subject")
                    With RepositoryItemComboBox1
                        .Items.Clear()
                        .Items.AddRange(currentProfile.Fields)
                        ' The drop-down height follows the item count, capped at 25 rows. For
                        ' example, 10 fields give 10 rows and 40 give 25.
                        If .Items.Count < 26 Then
                            .DropDownRows = .Items.Count
                        Else
                            .DropDownRows = 25
                        End If
                    End With
                Catch ex As Exception
                    Common.ShowError(ex, True, "")
                End Try

            End If
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        Finally
            ' The Finally block also runs after the early Exit Sub paths, so every Outlook
            ' reference obtained here is handed to ReleaseComObject.
            ReleaseComObject(selObj)
            ReleaseComObject(Sel)
            ReleaseComObject(Expl)
            ReleaseComObject(Expls)
            ReleaseComObject(Session)
        End Try


    End Sub

    ''' <summary>
    ''' Returns True only when the user cancels, which tells the caller to abort its action. Yes
    ''' saves first. No keeps the in-memory edits unsaved and lets the caller go on.
    ''' </summary>
    Private Function AskSaveProfile() As Boolean
        If currentProfile.IsNull() Then Return False
        Select Case MsgBox($"Möchten Sie das aktuelle Profil '{currentProfile.ProfileName}' speichern?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "ElledexImort")
            Case MsgBoxResult.Cancel
                ' On cancel the profiles are reloaded before the caller is stopped.
                LoadProfiles()
                Return True
            Case MsgBoxResult.Yes
                SaveProfile()
        End Select
        Return False
    End Function

    Public Sub SetOLFolderNamesToCbo()
        Try

            With cboOLFolderContact
                .Properties.Items.Clear()
                ' The configured default folder always comes first, followed by the alternative
                ' folders. An entry whose path cannot be read is skipped.
                .Properties.Items.Add(Common.OIConfig.Outlook.Adresse.FolderPath)
                For Each Item In Common.OIConfig.Outlook.AdresseArray
                    Try
                        .Properties.Items.Add(Item.FolderPath)
                    Catch ex As Exception

                    End Try
                Next
                ' Selecting index 0 fires SelectedIndexChanged, which writes the default path into
                ' currentProfile when one is loaded.
                .SelectedIndex = 0
            End With

            'Vorgang
            With cboOLFolderTask
                .Properties.Items.Clear()
                .Properties.Items.Add(Common.OIConfig.Outlook.Vorgang.FolderPath)
                For Each Item In Common.OIConfig.Outlook.VorgangArray
                    Try
                        .Properties.Items.Add(Item.FolderPath)
                    Catch ex As Exception

                    End Try
                Next
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try

    End Sub


    Private Sub cmdNewProfile_Click(sender As Object, e As EventArgs) Handles cmdNewProfile.Click
        If AskSaveProfile() Then Exit Sub
        NewProfile(False)
    End Sub

    Private Sub cmdCopyProfile_Click(sender As Object, e As EventArgs) Handles cmdCopyProfile.Click
        Try
            If AskSaveProfile() Then Exit Sub
            NewProfile(True)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdSaveSpeichern_Click(sender As Object, e As EventArgs) Handles cmdSaveSpeichern.Click
        SaveProfile()
    End Sub

    Private Sub cmdDeleteProfile_Click(sender As Object, e As EventArgs) Handles cmdDeleteProfile.Click
        ' If the combo box shows a different profile than the one loaded, that profile is loaded
        ' first, after the save prompt, so the delete targets the displayed profile.
        If currentProfile.ProfileName = cboProfile.EditValue Then
        Else
            If AskSaveProfile() Then Exit Sub
            LoadProfile(cboProfile.EditValue)
        End If
        DeleteProfile()
    End Sub

    Private Sub cmdReadFormMail_Click(sender As Object, e As EventArgs) Handles cmdReadFormMail.Click
        ReadFormMail()
    End Sub

    Private Sub cboSeperator_TextChanged(sender As Object, e As EventArgs) Handles cboSeperator.TextChanged
        Try
            currentProfile.Seperator = cboSeperator.EditValue
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SetTblToCbo()
        Try
            ' The focused row handle is kept in the form-level tmpFocusedRowHandle.
            tmpFocusedRowHandle = GridView1.FocusedRowHandle
            Dim ProItem = CType(GridView1.GetRow(GridView1.FocusedRowHandle), InfodeskImportSettings.Profile.Mapping)
            If ProItem Is Nothing Then Exit Sub

            Dim Name = ProItem.ItemProperty
            ' The mapping's property name is translated into the name of a master-data property.
            ' The tests run in order. For example, "AdrIndex3" becomes "Index3", "AdrFeld2"
            ' becomes "AdrField2", and both assignee properties become "Users".
            If Name.Contains("Index") And Not Name.Contains("IndexBez") Then
                Name = Name.Replace("Adr", "")
            ElseIf Name.Contains("AdrFeld") And Not Name.Contains("AdrFeldBez") Then
                Name = Name.Replace("AdrFeld", "AdrField")
            ElseIf Name = "VorgangZustaendig" Or Name = "AdrZustaendig" Then
                Name = "Users"
            ElseIf Name.Contains("Taetigkeiten") Then
                Name = "Workings"
            ElseIf Name.Contains("Subject") Then
                Name = "Subjects"
            Else
                ' Properties without a master-data list leave the value editor empty.
                RepositoryItemComboBox2.Items.Clear()
                Exit Sub
            End If

            With RepositoryItemComboBox2
                .Items.Clear()

                ' The list is fetched from Common.MDB by property name and read late-bound. Null
                ' rows and rows with an empty Name are left out.
                For Each Zeile In CType(Common.MDB.GetPropertyValue(Name), IEnumerable)
                    If Zeile IsNot Nothing Then
                        If TryCast(Zeile.Name, String).IsNotEmpty() Then
                            .Items.Add(Zeile.Name)
                        End If
                    End If
                Next
                ' Same height rule as the field list: one row per item, at most 25.
                If .Items.Count < 26 Then
                    .DropDownRows = .Items.Count
                Else
                    .DropDownRows = 25
                End If
            End With
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try


    End Sub

    Private Sub txtSubjectFormMail_TextChanged(sender As Object, e As EventArgs) Handles txtSubjectFormMail.TextChanged
        Try
            currentProfile.SubjectFormMail = txtSubjectFormMail.Text
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try

    End Sub

    Private Sub TabCtrlInfodeskImort_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles TabCtrlInfodeskImort.SelectedPageChanged
        If currentProfile Is Nothing Then Exit Sub
        If TabCtrlInfodeskImort.SelectedTabPage Is pInfodeskImportContact Then
            ' The grid edits the profile's own mapping collection directly, so grid edits become
            ' part of the profile and are written by SaveProfile.
            GridControl1.DataSource = currentProfile.ContactMappings
        Else
            GridControl1.DataSource = currentProfile.TaskMappings
        End If
    End Sub

    Private Sub cboOLFolderContact_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOLFolderContact.SelectedIndexChanged
        Try
            ' The guard matters because SetOLFolderNamesToCbo can change the selection before any
            ' profile is loaded.
            If currentProfile Is Nothing Then Exit Sub
            currentProfile.ContactFolderPath = cboOLFolderContact.EditValue
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try
    End Sub

    Private Sub cboOLFolderTask_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOLFolderTask.SelectedIndexChanged
        Try
            If currentProfile Is Nothing Then Exit Sub
            currentProfile.TaskFolderPath = cboOLFolderTask.EditValue
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try
    End Sub

    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        ' Refreshes the value choices for the mapping row that is now focused.
        Call SetTblToCbo()
    End Sub

    Private Sub RadioGroupAskRefreshContact_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadioGroupAskRefreshContact.SelectedIndexChanged
        Try
            ' The radio value is stored in the profile as soon as it changes, and a failure is
            ' shown as a message box.
            currentProfile.AskRefreshContact = RadioGroupAskRefreshContact.EditValue
        Catch ex As System.Exception
            MsgBox(ex.ToString(), MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
End Namespace
