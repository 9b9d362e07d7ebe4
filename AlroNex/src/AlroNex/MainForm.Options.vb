' These are the options-page handlers of the main form. They move values between editor controls
' and three stores: the shared Common.OIConfig, the InfodeskPhone configuration bound through
' InfodeskPhoneConfigBindingSource, and the import profile settings. Combo boxes map fixed German
' captions to enum values in both directions, so each Init or Set method and its matching
' SelectedIndexChanged handler must use identical strings. Folder pickers write into configuration
' properties passed ByRef, and the bindings are then reset so the controls show the new value.
' Selecting the import tab reads item properties and then loads profiles, while selecting the
' phone tab loads the phone configuration.
Imports DevExpress.XtraEditors
Imports Infodesk.Core
Imports PGK.Extensions
Imports System.IO
Imports System.Xml.Serialization
Imports Infodesk.Core.Configuration
Imports Infodesk.Core.Configuration.Config
Imports Infodesk.Core.Items
Imports PGK
Namespace AlroNex
Partial Public Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Turns each list item's check state into MailSubjectIndexPosition 1 (checked) or 0 (anything
    ''' else, including Indeterminate) on the IndexConfig held in the item's Value. Items with a
    ''' null Value are skipped.
    ''' </summary>
    Private Sub SaveMailSubjectIndex()
        Try
            For Each itm As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBoxControlMailSubjectIndex.Items
                ' A Value of another type makes DirectCast throw, which ends the loop; items
                ' handled before it keep their new positions.
                Dim idxConfig = DirectCast(itm.Value, Infodesk.Core.Configuration.Config.DocumentConfig.IndexConfig)
                If idxConfig.IsNotNull Then
                    If itm.CheckState = CheckState.Checked Then
                        idxConfig.MailSubjectIndexPosition = 1
                    Else
                        idxConfig.MailSubjectIndexPosition = 0
                    End If
                End If
            Next
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try
    End Sub

    Private Sub ReportdateienErsetzenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ReportdateienErsetzenToolStripMenuItem.Click
        StartWizardForm.CheckOIReports(True)
    End Sub

    Private Sub VorgangsZuständigkeitEinesUsersÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorgangsZuständigkeitEinesUsersÄndernToolStripMenuItem.Click
        Try
            Using frm = New frmChangeOIUser
                frm.ShowDialog(Me)
            End Using
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try
    End Sub


    Private Sub GlobalesKonfigurationsverzeichnisÖffnenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GlobalesKonfigurationsverzeichnisÖffnenToolStripMenuItem.Click
        Try
            ' Process.Start with a folder path opens it with the shell's default handler; a
            ' missing folder or other failure ends in ex.Show.
            Process.Start(Common.ConfigFolderPath)
        Catch ex As Exception
            ex.Show("")
        End Try
    End Sub

    Private Sub SimpleButtonCheckConnection_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButtonCheckConnection.Click
        ' A full connection string takes precedence. With only a server name, an
        ' integrated-security string is built whose database is Infodesk_ plus the Windows user
        ' name with spaces replaced by underscores, e.g. user "sales team" gives Initial
        ' Catalog=Infodesk_sales_team. If both fields are empty, nothing is checked.
        If SQLConnectionStringTextEdit.Text.IsNotEmpty Then
            Indexer.CheckSQLConnectionString(SQLConnectionStringTextEdit.Text)
        ElseIf SQLServerNameTextEdit.Text.IsNotEmpty Then
            Indexer.CheckSQLConnectionString($"Data Source={SQLServerNameTextEdit.Text};Initial Catalog=Infodesk_{Environment.UserName.Replace(" ", "_")};Integrated Security=True")
        End If
    End Sub

    Private Sub AufUpdatesPrüfenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AufUpdatesPrüfenToolStripMenuItem.Click
        Common.CheckForUpdates(True)
    End Sub

    ''' <summary>
    ''' Three radio buttons share this handler but only two flags are stored, so "deactivate" is the
    ''' state where both flags are false. A change fires for both the unchecked and the newly
    ''' checked button, and both calls write the same result.
    ''' </summary>
    Private Sub raSearch_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles raSearchAutoIndexDocFolders.CheckedChanged, raSearchRemote.CheckedChanged, raSearchDeactivate.CheckedChanged
        If Me.isFormOpen Then
            Common.OIConfig.SearchAutoIndexDocFolders = Me.raSearchAutoIndexDocFolders.Checked
            Common.OIConfig.SearchRemote = Me.raSearchRemote.Checked
        End If
    End Sub

    Private Sub InitRadioGroupUPRefreshOptions()
        Me.RadioGroupUPRefreshOptions.Properties.Items.Clear()
        ' Items are created in enum declaration order, with the enum value itself as each item's
        ' value; an enum member without a Case below gets an empty caption.
        For Each val As Object In [Enum].GetValues(GetType(Infodesk.Core.Configuration.Config.UserPageOptions.RefreshOptions))
            Dim val2 As Infodesk.Core.Configuration.Config.UserPageOptions.RefreshOptions = val
            Dim strText As String = ""
            Select Case val2
                Case Configuration.Config.UserPageOptions.RefreshOptions.Always
                    strText = "Werte immer aus der Adresse aktualisieren"
                Case Configuration.Config.UserPageOptions.RefreshOptions.Inquire
                    strText = "Werte aus der Adresse auf Nachfrage aktualisieren"
                Case Configuration.Config.UserPageOptions.RefreshOptions.Never
                    strText = "Werte nie aus Adresse übernehmen"
            End Select
            Me.RadioGroupUPRefreshOptions.Properties.Items.Add(New DevExpress.XtraEditors.Controls.RadioGroupItem(val2, strText))
        Next
    End Sub

    Private Sub InitCboDecryptedEMailSaveOptions()
        ' The captions must match CboDecryptedEMailSaveOptions_SelectedIndexChanged exactly; a
        ' value without a Case leaves the combo text as it was.
        Select Case Infodesk.Core.Common.OIConfig.Documents.SaveFormatDecryptedMSG
            Case Infodesk.Core.Configuration.Config.DocumentConfig.SaveFormatDecryptedMessage.Ask
                CboDecryptedEMailSaveOptions.Text = "Nachfragen"
            Case Infodesk.Core.Configuration.Config.DocumentConfig.SaveFormatDecryptedMessage.Decrypted
                CboDecryptedEMailSaveOptions.Text = "Entschlüsselt"
            Case Infodesk.Core.Configuration.Config.DocumentConfig.SaveFormatDecryptedMessage.Encrypted
                CboDecryptedEMailSaveOptions.Text = "Verschlüsselt"
        End Select
    End Sub

    Private Sub InitCboPdfConvertDocType()
        ' The captions must match cbolblPdfConvertDocType_SelectedIndexChanged exactly, or the
        ' round trip between text and enum breaks.
        Select Case Infodesk.Core.Common.OIConfig.Documents.DocPDFConvert
            Case Infodesk.Core.Configuration.Config.DocumentConfig.DocPDFConvertTyp.Alternative_Convertion_Files
                cboPdfConvertDocType.Text = "Alternative Konvertierung"
            Case Infodesk.Core.Configuration.Config.DocumentConfig.DocPDFConvertTyp.Office
                cboPdfConvertDocType.Text = "Office"
            Case Infodesk.Core.Configuration.Config.DocumentConfig.DocPDFConvertTyp.PDFCreator
                cboPdfConvertDocType.Text = "PDFCreator"
        End Select
    End Sub

    Private Sub RadioButtonRoamingFolder_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRoamingFolder.CheckedChanged, RadioButtonLocalFolder.CheckedChanged
        If Me.isFormOpen Then
            ' Only the local flag is stored; the roaming choice is represented by UseLocalFolder
            ' being False.
            Common.OIConfig.UseLocalFolder = Me.RadioButtonLocalFolder.Checked
        End If
    End Sub

    Private Sub CboDecryptedEMailSaveOptions_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CboDecryptedEMailSaveOptions.SelectedIndexChanged
        ' Unknown text matches no Case and leaves SaveFormatDecryptedMSG unchanged.
        Select Case CboDecryptedEMailSaveOptions.Text
            Case "Verschlüsselt"
                Infodesk.Core.Common.OIConfig.Documents.SaveFormatDecryptedMSG = Infodesk.Core.Configuration.Config.DocumentConfig.SaveFormatDecryptedMessage.Encrypted
            Case "Entschlüsselt"
                Infodesk.Core.Common.OIConfig.Documents.SaveFormatDecryptedMSG = Infodesk.Core.Configuration.Config.DocumentConfig.SaveFormatDecryptedMessage.Decrypted
            Case "Nachfragen"
                Infodesk.Core.Common.OIConfig.Documents.SaveFormatDecryptedMSG = Infodesk.Core.Configuration.Config.DocumentConfig.SaveFormatDecryptedMessage.Ask
        End Select
    End Sub

    Private Sub cbolblPdfConvertDocType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboPdfConvertDocType.SelectedIndexChanged
        ' Unknown text matches no Case and leaves DocPDFConvert unchanged.
        Select Case cboPdfConvertDocType.Text
            Case "Alternative Konvertierung"
                Infodesk.Core.Common.OIConfig.Documents.DocPDFConvert = Infodesk.Core.Configuration.Config.DocumentConfig.DocPDFConvertTyp.Alternative_Convertion_Files
            Case "Office"
                Infodesk.Core.Common.OIConfig.Documents.DocPDFConvert = Infodesk.Core.Configuration.Config.DocumentConfig.DocPDFConvertTyp.Office
            Case "PDFCreator"
                Infodesk.Core.Common.OIConfig.Documents.DocPDFConvert = Infodesk.Core.Configuration.Config.DocumentConfig.DocPDFConvertTyp.PDFCreator
        End Select
    End Sub

    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown is raised only the first time the form is displayed, so this initialization runs
        ' once, on the form's UI thread.
        SynchronizationContextManager.Initialize()
    End Sub

    ''' <summary>
    ''' VB passes a property argument ByRef by copy-in/copy-out, so a caller's property such as
    ''' JournalFolder is written back after this returns. When the picker returns nothing, the
    ''' original value is written back unchanged.
    ''' </summary>
    Private Sub AddOLFolderPhone(ByRef folderConfig As InfodeskPhone.OLFolderConfig)
        Try
            Dim folder = Common.RDOSession.PickFolder()
            If folder.IsNotNull Then
                ' DirectCast assumes the picked folder implements RDOFolder2; otherwise the
                ' exception is shown and folderConfig stays as passed.
                folderConfig = GetOLFolderFromRDOFolderPhone(DirectCast(folder, Redemption.RDOFolder2))
                InfodeskPhoneConfigBindingSource.ResetBindings(True)
            End If
        Catch ex As Exception
            ex.Show("")
        End Try
    End Sub

    Private Function GetOLFolderFromRDOFolderPhone(ByVal folder As Redemption.RDOFolder2) As InfodeskPhone.OLFolderConfig
        ' A null folder yields Nothing rather than an empty configuration.
        If folder.IsNull() Then
            Return Nothing
        End If

        Dim phoneFolderConfig As New InfodeskPhone.OLFolderConfig

        ' If reading a folder property fails, the error is shown and the partly filled
        ' configuration is still returned.
        Try
            phoneFolderConfig.EntryID = folder.EntryID
            ' Every double backslash is removed, not only the leading one, e.g. "\\Mailbox\Inbox"
            ' becomes "Mailbox\Inbox".
            phoneFolderConfig.FolderPath = folder.FolderPath.Replace("\\", "")
            phoneFolderConfig.StoreID = folder.StoreID
            phoneFolderConfig.FolderType = folder.DefaultItemType
        Catch ex As Exception
            ex.Show("")
        End Try
        Return phoneFolderConfig
    End Function

    ''' <summary>
    ''' The dialog starts at the current recording folder text. Cancelling leaves folderPath
    ''' unchanged; through the ByRef copy-back, the caller's property receives its old value again.
    ''' </summary>
    Private Sub AddFolderPhone(ByRef folderPath As String)
        With FolderBrowserDialog1
            .SelectedPath = RecordingFolderButtonEdit.Text

            If .ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' With AllowSpaceInDocPath off, a choice such as "C:\Aufnahmen Telefon" is rejected,
            ' and the user must pick again.
            If Not Common.OIConfig.Documents.AllowSpaceInDocPath _
                AndAlso .SelectedPath.Contains(" ") Then

                MsgBox("Die Option 'Leerzeichen im Dokumentenpfad zulassen' ist nicht aktiviert. Bitte wählen Sie einen Ordner-Pfad, der keine Leerzeichen enthält.", MsgBoxStyle.Information)
                Exit Sub
            End If

            folderPath = .SelectedPath.ToString
            InfodeskPhoneConfigBindingSource.ResetBindings(True)
        End With
    End Sub

    Private Sub JournalFolderFolderPathButtonEdit_ButtonPressed(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles JournalFolderFolderPathButtonEdit.ButtonPressed
        Try
            ' TryCast yields Nothing when the DataSource is not an InfodeskPhone.Config; accessing
            ' .JournalFolder then throws and is reported by the Catch below.
            With (TryCast(InfodeskPhoneConfigBindingSource.DataSource, InfodeskPhone.Config))
                AddOLFolderPhone(.JournalFolder)
                ' The reset inside AddOLFolderPhone runs before the ByRef property copy-back, so
                ' this second reset is the one that shows the new folder.
                InfodeskPhoneConfigBindingSource.ResetBindings(True)
            End With

            ' Called directly because the binding reset may not raise TextChanged; this keeps
            ' CheckEditCreateJournal in line with the path shown.
            JournalFolderFolderPathButtonEdit_TextChanged(Nothing, Nothing)
        Catch ex As Exception
            ex.Show($"Es ist ein Fehler aufgetreten!{vbNewLine}{vbNewLine}Bitte versuchen Sie es erneut oder wenden sich an Ihren Administrator.")
        End Try

    End Sub

    Private Sub JournalFolderFolderPathButtonEdit_TextChanged(sender As System.Object, e As System.EventArgs) Handles JournalFolderFolderPathButtonEdit.TextChanged
        Try
            ' Journal creation is switched on exactly when a journal folder path is present;
            ' whitespace-only text counts as no path. Errors here are ignored.
            If JournalFolderFolderPathButtonEdit.Text.IsEmptyOrWhiteSpace Then
                CheckEditCreateJournal.Checked = False
            Else
                CheckEditCreateJournal.Checked = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RecordingFolderButtonEdit_ButtonPressed(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RecordingFolderButtonEdit.ButtonPressed
        Try
            With (TryCast(InfodeskPhoneConfigBindingSource.DataSource, InfodeskPhone.Config))
                AddFolderPhone(.RecordingFolderPath)
                ' Resets after the ByRef copy-back has stored the new path, for the same reason as
                ' in the journal folder handler.
                InfodeskPhoneConfigBindingSource.ResetBindings(True)
            End With
        Catch ex As Exception
            ex.Show($"Es ist ein Fehler aufgetreten!{vbNewLine}{vbNewLine}Bitte versuchen Sie es erneut oder wenden sich an Ihren Administrator.")
        End Try
    End Sub


    Private Sub SetIPContactIndexTypTXT()
        ' The captions must match CheckEditIPContactIndexTyp_SelectedIndexChanged exactly; an
        ' unmatched value leaves the text unchanged.
        Select Case phoneConfig.ContactIndexTyp
            Case InfodeskPhone.ContactsIndexTyp.OutlookInfodesk
                CheckEditIPContactIndexTyp.Text = "Outlook Infodesk"
            Case InfodeskPhone.ContactsIndexTyp.OutlookInfodeskPersKontakte
                CheckEditIPContactIndexTyp.Text = "Outlook Infodesk & Persönliche Kontakte Ordner"
            Case InfodeskPhone.ContactsIndexTyp.OutlookInfodeskAlleKontakte
                CheckEditIPContactIndexTyp.Text = "Outlook Infodesk & Alle Kontakte Ordner"
        End Select
    End Sub

    Private Sub CheckEditIPContactIndexTyp_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CheckEditIPContactIndexTyp.SelectedIndexChanged
        Select Case CheckEditIPContactIndexTyp.Text
            Case "Outlook Infodesk"
                phoneConfig.ContactIndexTyp = InfodeskPhone.ContactsIndexTyp.OutlookInfodesk
            Case "Outlook Infodesk & Persönliche Kontakte Ordner"
                phoneConfig.ContactIndexTyp = InfodeskPhone.ContactsIndexTyp.OutlookInfodeskPersKontakte
            Case "Outlook Infodesk & Alle Kontakte Ordner"
                phoneConfig.ContactIndexTyp = InfodeskPhone.ContactsIndexTyp.OutlookInfodeskAlleKontakte
        End Select
        ' Rebinds to phoneConfig even when the text matched no Case, so the controls are refreshed
        ' from the current configuration either way.
        InfodeskPhoneConfigBindingSource.DataSource = phoneConfig
    End Sub

    Private Sub CheckBoxZNInPerFolder_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxZNInPerFolder.CheckedChanged
        ' Checking replaces TerminZN with a new empty folder configuration, turns on
        ' UsePrivateCalender and disables the folder button. Unchecking only re-enables the
        ' button; UsePrivateCalender stays True and TerminZN stays the empty configuration.
        If CheckBoxZNInPerFolder.Checked Then
            Common.OIConfig.Outlook.TerminZN = New Config.OutlookConfig.OLFolderConfig
            Common.OIConfig.InfodeskTime.UsePrivateCalender = True
            ConfigBindingSource.ResetBindings(False)
            cmdTerminZN.Enabled = False
        Else
            cmdTerminZN.Enabled = True
        End If
    End Sub

    Private Sub DataGridViewSharepointConfigs_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewSharepointConfigs.CellValueChanged
        ' Only edits in the SharepointRoot or Root columns react, but each reaction reprocesses
        ' every configuration in the list, not only the edited row.
        If e.ColumnIndex = DataGridViewSharepointConfigs.Columns(Me.SharepointRootDataGridViewTextBoxColumn.Name).Index Then
            Common.OIConfig.SharePointConfigs.ForEach(Sub(x As Config.SharepointConfig)
                                                          Try
                                                              ' Only rows with an empty suffix and an .aspx root
                                                              ' are rewritten. Setting the suffix makes later
                                                              ' passes skip the row, so each row is rewritten
                                                              ' once.
                                                              If x.SharepointSufffix.IsEmptyOrWhiteSpace AndAlso x.SharepointRoot.Contains(".aspx") Then
                                                                  Dim match As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(x.SharepointRoot, "https:\/\/.+\/sites\/(?'siteName'.+)\/Forms\/AllItems.aspx")
                                                                  If match.Success Then
                                                                      Dim s As String = match.Groups("siteName").Value.EnsureEndsWith("/")
                                                                      If s.IsNotEmptyOrWhiteSpace Then
                                                                          s = System.Web.HttpUtility.UrlEncode(("/sites/" & System.Web.HttpUtility.UrlDecode(s).Replace("\", "/")))
                                                                          x.SharepointSufffix = ($"&parent={s}")
                                                                          ' The pattern is not anchored at the end, so a root
                                                                          ' with text after AllItems.aspx still matches and
                                                                          ' takes the Else branch, gaining a trailing %2F
                                                                          ' instead of an id query.
                                                                          If x.SharepointRoot?.EndsWith(".aspx") Then
                                                                              x.SharepointRoot = $"{x.SharepointRoot}?id={s}"
                                                                          Else
                                                                              x.SharepointRoot = x.SharepointRoot.EnsureEndsWith("%2F")
                                                                          End If
                                                                      End If
                                                                  End If
                                                              End If
                                                          Catch ex As Exception
                                                              ' An error in one row goes to ex.Save, and ForEach
                                                              ' continues with the next row.
                                                              ex.Save("")
                                                          End Try
                                                      End Sub)

        ElseIf e.ColumnIndex = DataGridViewSharepointConfigs.Columns(Me.RootDataGridViewTextBoxColumn.Name).Index Then
            ' Each Root is made to end with a backslash, e.g. "S:\Projekte" becomes
            ' "S:\Projekte\".
            Common.OIConfig.SharePointConfigs.ForEach(Sub(x As Config.SharepointConfig) x.Root = x.Root.EnsureEndsWith("\"))
        End If

    End Sub

    Private Sub TabCtrl_Selected(sender As Object, e As TabControlEventArgs) Handles TabCtrl.Selected
        Try
            ' The import tab rereads item properties on every visit, but loads the master data
            ' only once, from the path in txtStammdaten, while Common.MDB is still null.
            If e.TabPage Is pInfodeskImport Then
                ReadOLItemProperties()
                If Common.MDB.IsNull Then
                    Common.MDB = MasterData.LoadMasterData(Me.txtStammdaten.Text)
                End If
            ElseIf e.TabPage Is pPhone Then
                LoadInfodeskPhoneConfig()
            End If
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try
    End Sub

    Private Sub cmdRefreshOLProperties_Click(sender As Object, e As EventArgs) Handles cmdRefreshOLProperties.Click
        ReadOLItemProperties()
    End Sub

    ''' <summary>
    ''' Rebuilds the import page in a fixed order: the subject combo, the contact and task mapping
    ''' lists, the folder names, and finally either the saved profiles or a fresh profile when the
    ''' settings file does not exist.
    ''' </summary>
    Private Sub ReadOLItemProperties()
        Try
            cboSubjectImport.Properties.Items.Clear()
            cboSubjectImport.Properties.Items.AddRange(InfodeskImportSettings.GetTaskSubjectSettingsToArray)
            cboSubjectImport.SelectedIndex = 0

            SetContactItemProps()
            SetTaskItemProps()
            ' Filled before the profile loads, so the profile's folders stay selected.
            SetOLFolderNamesToCbo()

            If IO.File.Exists(pathInfodeskImport) Then
                LoadProfiles()
            Else
                NewProfile(False)
            End If

        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try
    End Sub


    Private Sub SetContactItemProps()
        SetItemProperties(Me.contactProps)
    End Sub

    Private Sub SetTaskItemProps()
        SetItemProperties(Me.taskProps)
    End Sub

    ''' <summary>
    ''' The collection is compared by reference. contactProps gets the contact mapping, and any
    ''' other collection, taskProps included, gets the task mapping. The list is cleared, then
    ''' filled with every writable, named property, followed by one "UP"-prefixed entry per
    ''' user-property list item, e.g. item "Kundennr" becomes "UPKundennr".
    ''' </summary>
    Friend Sub SetItemProperties(ByVal props As ICollection(Of InfodeskImportSettings.Profile.Mapping))
        Try
            Dim propsAll As ICollection(Of MappingItem)
            If props Is contactProps Then
                propsAll = ItemPropList.GetContactMapping()
            Else
                propsAll = ItemPropList.GetTaskMapping()
            End If
            props.Clear()
            ' And does not short-circuit, so both conditions are evaluated for every mapping item.
            For Each oIP In propsAll.Where(Function(x) Not x.OlPropertyIsReadOnly And x.OlPropertyName.IsNotEmpty)
                props.Add(New InfodeskImportSettings.Profile.Mapping With {.ItemProperty = oIP.OlPropertyName})
            Next

            For Each item As ListViewItem In lstUP.Items
                props.Add(New InfodeskImportSettings.Profile.Mapping With {.ItemProperty = "UP" & item.Text})
            Next
        Catch ex As Exception
            Common.ShowError(ex, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the settings from the file on each call, while the profile combo is filled only when
    ''' it is empty. Repeated calls add no duplicate names, but they also add no profiles created
    ''' since the first fill.
    ''' </summary>
    Public Sub LoadProfiles()
        Try
            Me.importConfig = InfodeskImportSettings.Load(Me.pathInfodeskImport)

            If Me.cboProfile.Properties.Items.Count = 0 Then
                For Each importProfile In Me.importConfig.Profiles
                    Me.cboProfile.Properties.Items.Add(importProfile.ProfileName)
                Next
            End If

            ' With no saved profiles, a fresh profile is started instead of loading one.
            If Me.importConfig.Profiles.Count = 0 Then
                NewProfile(False)
                Exit Sub
            End If

            ' When no profile name is selected, the first profile is chosen before loading, so
            ' LoadProfile always receives a name from the combo.
            If Me.cboProfile.EditValue = "" Then
                Me.cboProfile.SelectedIndex = 0
            End If

            LoadProfile(Me.cboProfile.EditValue)
        Catch ex As Exception
            ex.Show("")
        End Try
    End Sub

End Class
End Namespace
