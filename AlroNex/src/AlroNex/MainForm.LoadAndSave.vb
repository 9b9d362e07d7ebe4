' Drives the configuration form's startup and shutdown. On Load, Init finds and loads the shared
' configuration file, probes it for write access and checks the current user against the master
' data. It then fills the form's lists from the loaded config. On closing, the user is asked
' whether to save; on Yes, form state is copied back into the config objects, and settings.Save
' decides whether the form may close. Helper methods let the user pick mail folders through a
' Redemption session and store them as folder configs without duplicating paths. isFormOpen, set
' inside Init, gates the save prompt.
Imports System.IO
Imports DevExpress.XtraEditors.Controls
Imports Infodesk.Core
Imports Infodesk.Core.Configuration
Imports Infodesk.Core.Documents.FileNameOptions
Imports Infodesk.Core.Items
Imports Infodesk.Core.APIOI
Imports Redemption

Namespace AlroNex
Partial Public Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Init_Labels runs before Init, so the title is set even when Init ends the program.
            Init_Labels()
            ' Init has already called Application.Exit whenever it returns False, so the remaining
            ' setup is skipped.
            If Not Init() Then Return
            InitRadioGroupUPRefreshOptions()
            InitCboDecryptedEMailSaveOptions()
            InitCboPdfConvertDocType()

            StartWizardForm.CheckOIReports(False)

            LicenceInfoControl1.SetLicenceInfo(LicenceInfo.GetLicenceInfo())

            Infodesk.Forms.FormatCondition.FormatConditionsController.UpdateFormatConditions()

            Infodesk.Core.Configuration.Views.UpdateTaskViewStandard()
        Catch ex As Exception
            ' An exception from these setup steps is only shown; the form stays loaded.
            Common.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the shared config, requires write access to it and checks the current user against the
    ''' master data. Any failure exits the application before the form can be used: it returns False,
    ''' and the Load stops there.
    ''' </summary>
    Private Function Init() As Boolean
        Try
            Indexer.InitInMemoryDataStore()

            ' When no path is registered, the start wizard is shown modally and the registry is
            ' read a second time; the program exits only if the path is still blank after the
            ' wizard closes.
            Dim OIConfigPath = GetOIConfigPathFromRegisty()
            If OIConfigPath.IsEmptyOrWhiteSpace Then
                Using fWizard As New StartWizardForm
                    fWizard.ShowDialog()
                End Using

                OIConfigPath = GetOIConfigPathFromRegisty()
                If OIConfigPath.IsEmptyOrWhiteSpace Then
                    Dim text = "Es konnte kein Pfad für die Konfiguration gefunden werden. Bitte überprüfen Sie in der Registry unter HKEY_CURRENT_USER\Software\Outlook Infodesk\OIConfigPath den Pfad der Datei Outlook Infodesk Config.xml"
                    ShowMsgBox(Me, text)
                    Application.Exit()
                    Return False
                End If
            End If

            ' A registered path whose file does not exist also ends the program, so
            ' Common.OIConfig is only assigned from an existing file.
            If File.Exists(OIConfigPath) Then
                Common.OIConfig = Config.Load(OIConfigPath)
            Else
                ShowMsgBox($"Die Konfiguration konnte nicht gefunden werden. Bitte überprüfen Sie den Pfad: {vbCrLf}{vbCrLf}{OIConfigPath}")
                Application.Exit()
                Return False
            End If


            ' Überprüfen, ob die Datei überhaupt beschrieben werden darf -> Datei wird immer zum Start geöffnet
            ' UnauthorizedAccessException wird sonst ausgelöst, wenn der Benutzer keine Berechtigung auf OI hat
            Dim fil As New FileInfo(OIConfigPath)
            If (fil.Exists) Then
                ' Opening with FileAccess.Write and closing at once only probes for permission;
                ' FileMode.Open neither creates nor truncates the file. Without write rights this
                ' throws UnauthorizedAccessException, which the catch below turns into a message
                ' and an exit.
                Using fs As New FileStream(OIConfigPath, FileMode.Open, FileAccess.Write)
                End Using
            Else
                Return True
            End If

            ' The six index check boxes below are derived from the text boxes as they stand after
            ' this call.
            settings.Load(Me)
            ' Without a readable configuration the settings load has ended the program.
            If Common.OIConfig Is Nothing Then Return False

            ' Puts InfodeskImport.xml beside the config file, e.g. "C:\OI\Outlook Infodesk
            ' Config.xml" becomes "C:\OI\InfodeskImport.xml", also where the path has only "/".
            pathInfodeskImport = Common.ConfigFolderPath & "\InfodeskImport.xml"

            'chkIndex1
            If txtIndex1.Text = "" Then
                ' Each index check box is ticked exactly when its text box is not the empty
                ' string; a text of only spaces counts as filled.
                chkIndex1.Checked = False
            Else
                chkIndex1.Checked = True
            End If

            'chkIndex2
            If txtIndex2.Text = "" Then
                chkIndex2.Checked = False
            Else
                chkIndex2.Checked = True
            End If

            'chkIndex3
            If txtIndex3.Text = "" Then
                chkIndex3.Checked = False
            Else
                chkIndex3.Checked = True
            End If

            'chkIndex4
            If txtIndex4.Text = "" Then
                chkIndex4.Checked = False
            Else
                chkIndex4.Checked = True
            End If

            'chkIndex5
            If txtIndex5.Text = "" Then
                chkIndex5.Checked = False
            Else
                chkIndex5.Checked = True
            End If

            'chkIndex6
            If txtIndex6.Text = "" Then
                chkIndex6.Checked = False
            Else
                chkIndex6.Checked = True
            End If

            ' Preselects the first type; with an empty item list this throws, and the general
            ' catch below exits the program.
            cboTyp.SelectedIndex = 0
            lblUPBeschreibung.Text = "Hier haben Sie die Möglichkeit weitere Felder für Benutzerdaten in der Adresse und im Vorgang anzulegen. Tragen Sie den Namen der Variablen ein, wählen Sie den entsprechenden Typ aus und fügen Sie die Variable der Liste hinzu. Beachten Sie, dass Sie keine Sonder- oder Leerzeichen im Namen verwenden dürfen!"

            ' Set before the user checks; every failing check resets it, so FormClosing does not
            ' offer to save while Application.Exit closes the form.
            isFormOpen = True

            LoadMDB()

            Try
                If Common.MDB.IsNotNull Then
                    'Überprüfen ob User in Stammdaten ist. Dummy-User zählen dazu
                    Dim User = Common.MDB.GetUserFromName(Common.Benutzer)
                    ' The not-in-master-data, inactive and dummy checks apply only when the master
                    ' data holds at least one user, so an empty user list lets anyone in. The
                    ' admin check likewise applies only when at least one admin exists.
                    If User.IsNotInMDB AndAlso Common.MDB.Users.Count > 0 Then
                        ShowMsgBox(Me, "Der aktuelle Benutzer ist nicht in den Stammdaten.")
                        isFormOpen = False
                        Application.Exit()
                        Return False
                    End If

                    If Not User.AdminModus AndAlso Common.MDB.GetAdminUserCount > 0 Then
                        ShowMsgBox(Me, "Sie haben keine Berechtigung die Konfiguration zu bearbeiten!")
                        isFormOpen = False
                        Application.Exit()
                        Return False
                    End If

                    If User.Inactiv AndAlso Common.MDB.Users.Count > 0 Then
                        ShowMsgBox(Me, "Der aktuelle Benutzer wurde deaktiviert.")
                        isFormOpen = False
                        Application.Exit()
                        Return False
                    End If

                    If User.DummyUser AndAlso Common.MDB.Users.Count > 0 Then
                        ShowMsgBox(Me, "Der aktuelle Benutzer kann nicht zum Starten genutzt werden!")
                        isFormOpen = False
                        Application.Exit()
                        Return False
                    End If
                Else
                    ShowMsgBox(Me, "Es ist ein Fehler beim Laden der Stammdaten aufgetreten. Führen Sie den Installationsassistenten erneut aus oder wenden sich an Ihren Administrator!")
                    isFormOpen = False
                    Application.Exit()
                    Return False
                End If
            Catch ex As Exception
                ' Any error while checking the user is recorded with ex.Save and handled like
                ' missing master data: message, then exit.
                ex.Save()
                ShowMsgBox(Me, "Es ist ein Fehler beim Laden der Stammdaten aufgetreten. Führen Sie den Installationsassistenten erneut aus oder wenden sich an Ihren Administrator!")
                isFormOpen = False
                Application.Exit()
                Return False
            End Try

            ' Parts come in sorted order, and that list order is what SaveFileNameParts later
            ' turns into positions. A part starts checked when IsBetween(1, 15) holds for its
            ' Position; for example, a part with Position 0 is listed unchecked.
            Dim fileParts = New Infodesk.Core.Documents.FileNameOptions(Common.OIConfig.Documents.DocNameConfigValues).GetFileNamePartsSorted()

            For Each part As FileNamePart In fileParts
                If part.Position.IsBetween(1, 15) Then
                    CheckedListBoxControlFileParts.Items.Add(part, part.Caption, CheckState.Checked, True)
                Else
                    CheckedListBoxControlFileParts.Items.Add(part, part.Caption, CheckState.Unchecked, True)
                End If
            Next

            ' An index starts checked when MailSubjectIndexPosition is above zero; the caption is
            ' "Index" plus its number, so index 3 shows as "Index3".
            For Each item In Common.OIConfig.Documents.Index
                If item.MailSubjectIndexPosition > 0 Then
                    CheckedListBoxControlMailSubjectIndex.Items.Add(item, $"Index{item.Index}", CheckState.Checked, True)
                Else
                    CheckedListBoxControlMailSubjectIndex.Items.Add(item, $"Index{item.Index}", CheckState.Unchecked, True)
                End If
            Next

            InitAPI()

            ' The extra configuration menu entry is added only when a function mode key is set
            ' after InitAPI, and its caption is built from APITyp.
            If FunctionModeKey.IsNotEmptyOrWhiteSpace() Then
                Dim apiConfigMenuItem = New ToolStripMenuItem() With {
                    .Text = $"{APITyp.ToString()}-Konfiguration"
                    }
                AddHandler apiConfigMenuItem.Click, AddressOf OpenConfig
                ToolsToolStripMenuItem.DropDownItems.Add(apiConfigMenuItem)
            End If

            ' The SharePoint grid and its label are shown only when EnablePreFeatures is on.
            If Common.OIConfig.EnablePreFeatures Then
                DataGridViewSharepointConfigs.Visible = True
                LabelSharepoint.Visible = True
            Else
                DataGridViewSharepointConfigs.Visible = False
                LabelSharepoint.Visible = False
            End If

        Catch ex As UnauthorizedAccessException
            ' Reached when the write probe above, or a later step, is refused access.
            ShowMsgBox(Me, "Die Outlook AlroNex.xml konnte nicht geöffnet werden. Sie keine haben Berechtigung die Datei zu ändern!")
            Application.Exit()
            Return False
        Catch ex As Exception
            Common.ShowError(ex)
            isFormOpen = False
            Application.Exit()
            Return False
        End Try

        ' Reached only on success; the appointment-import group follows the EnableTimeImport flag.
        gpTerminImport.Visible = Common.OIConfig.EnableTimeImport
        Return True
    End Function

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Nothing is offered for saving unless Init got as far as opening the form and no check
        ' closed it again.
        If isFormOpen Then
            Try
                Select Case ShowMsgBox(Me, $"Möchten Sie die Konfiguration speichern?{vbCrLf}{vbCrLf}Starten Sie Outlook zur Übernahme der neuen Einstellungen neu!", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case DialogResult.Yes

                        ' ValidateChildren runs first so pending edits in bound controls are
                        ' committed before the values are read.
                        ValidateChildren()
                        ' The Save* calls only write into the config objects; settings.Save then
                        ' persists them. If it returns False, closing is cancelled so the user can
                        ' retry.
                        SaveProfile()
                        SaveFileNameParts()
                        SaveMailSubjectIndex()

                        SaveInfodeskPhoneConfig()

                        If settings.Save(Me) Then
                            e.Cancel = False
                        Else
                            e.Cancel = True
                        End If
                    ' No closes without saving; Cancel keeps the form open.
                    Case DialogResult.No
                    Case DialogResult.Cancel
                        e.Cancel = True
                        Exit Select
                End Select

            Catch ex As Exception
                ' After a shown exception the form still closes, unless e.Cancel had already been
                ' set to True.
                Common.ShowError(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Numbers checked parts 1, 2, 3… in list order and sets unchecked parts to 0. Example: Firma
    ''' checked, Datum unchecked, Betreff checked gives Firma = 1, Datum = 0, Subject = 2. A name
    ''' not listed in the Select keeps its old value.
    ''' </summary>
    Private Sub SaveFileNameParts()
        Try
            Dim Index = 1
            For Each checkedItem As CheckedListBoxItem In CheckedListBoxControlFileParts.Items
                ' A Value that is not a FileNamePart makes DirectCast throw; the catch shows the
                ' error and stops, leaving the parts already written changed.
                Dim item = DirectCast(checkedItem.Value, FileNamePart)

                If item.IsNotNull Then

                    Dim value As Integer = 0
                    If checkedItem.CheckState = CheckState.Checked Then
                        ' Index advances only for checked items, so positions stay consecutive
                        ' with no gaps.
                        value = Index
                        Index += 1
                    End If

                    With Common.OIConfig.Documents.DocNameConfigValues
                        Select Case item.Name
                            Case NameParts.Firma
                                .Firma = value
                            Case NameParts.Datum
                                .Datum = value
                            Case NameParts.Index1
                                .Index1 = value
                            Case NameParts.Index2
                                .Index2 = value
                            Case NameParts.Index3
                                .Index3 = value
                            Case NameParts.Index4
                                .Index4 = value
                            Case NameParts.Index5
                                .Index5 = value
                            Case NameParts.Index6
                                .Index6 = value
                            Case NameParts.Nachname
                                .Lastname = value
                            Case NameParts.Betreff
                                .Subject = value
                            Case NameParts.Vorlage
                                .Vorlage = value
                            Case NameParts.SubjectDocument
                                .SubjectDocument = value
                            Case NameParts.OITaskID
                                .OITaskID = value
                            Case NameParts.EntryDate
                                .EntryDate = value
                        End Select
                    End With
                End If
            Next
        Catch ex As Exception
            Common.ShowError(ex)
        End Try
    End Sub

#Region "Labels"

    Private Sub Init_Labels()
        Me.Text = C_TITLE

    End Sub

#End Region

    Private Sub LoadInfodeskPhoneConfig()
        Try
            Dim configPath As String = GetPhoneConfigPathFromRegisty()

            ' The phone config is built only once. The defaults take the licence name from the
            ' main config and "-" as the code. If the file exists, the loaded object replaces
            ' these defaults entirely.
            If phoneConfig.IsNull Then
                phoneConfig = New InfodeskPhone.Config()
                phoneConfig.LizenzName = Common.OIConfig.LizenzName
                phoneConfig.LizenzCodeV7 = "-"
                If File.Exists(configPath) Then
                    phoneConfig = InfodeskPhone.Config.Load(configPath)
                End If
            End If

            ' Binding happens on every call, whether the object is new or reused.
            InfodeskPhoneConfigBindingSource.DataSource = phoneConfig

            'IPContactIndexTyp txt Beschreibung wählen
            SetIPContactIndexTypTXT()

        Catch ex As Exception
            ex.Show()
        End Try
    End Sub

    Private Sub SaveInfodeskPhoneConfig()
        Try
            Dim configPath As String = GetPhoneConfigPathFromRegisty()

            ' Saving requires a non-blank licence name and code. The default "-" counts as
            ' non-blank, so a default object is saved too once a licence name is set.
            If phoneConfig.IsNotNull AndAlso phoneConfig.LizenzName.IsNotEmptyOrWhiteSpace AndAlso phoneConfig.LizenzCodeV7.IsNotEmptyOrWhiteSpace Then
                phoneConfig.Save(configPath)
            End If

        Catch ex As Exception
            ex.Show("Die Infodesk Phone Konfiguration konnte nicht gespeichert werden.{0}{0}Bitte überprüfen Sie Ihre Berechtigungen oder wenden sich an Ihren Administrator!".FormatWith(vbNewLine))
        End Try
    End Sub

    Private Sub AddOLFolder(folderConfig As Config.OutlookConfig.OLFolderConfig)

        ' Declared outside the Try so the Finally can log off and release the session even when
        ' picking the folder fails.
        Dim oRDOSession As RDOSession = Nothing
        Try
            oRDOSession = CreateRDOSession()

            ' If the picker is cancelled, the folder is Nothing and GetOLFolderFromRDOFolder
            ' leaves folderConfig untouched.
            Dim RDOFolder = CType(oRDOSession.PickFolder(), RDOFolder2)
            GetOLFolderFromRDOFolder(RDOFolder, folderConfig)

            ConfigBindingSource.ResetBindings(False)

        Catch ex As Exception
            ex.Show()
        Finally
            ' With the null-conditional operator, a session that was never created gives Nothing
            ' here, which If treats as False, so Logoff is skipped.
            If oRDOSession?.LoggedOn Then
                oRDOSession.Logoff()
            End If

            oRDOSession.ReleaseCom()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the passed config filled in place, a new config, or Nothing. After a shown
    ''' exception, the config is still returned, possibly only partly filled.
    ''' </summary>
    Private Function GetOLFolderFromRDOFolder(folder As RDOFolder2, Optional folderConfig As Config.OutlookConfig.OLFolderConfig = Nothing) As Config.OutlookConfig.OLFolderConfig
        Try
            If folder.IsNull Then
                Return Nothing
            End If

            ' With no config passed in, a folder path that is already configured yields Nothing,
            ' so no duplicate is added. When an existing config is passed, this check is skipped
            ' and that config is overwritten. Paths are compared as stored, without the "\\".
            If folderConfig.IsNull AndAlso Common.OIConfig.Outlook.GetAllFolders.Any(Function(ar) ar.FolderPath = folder.FolderPath.Replace("\\", "")) Then
                Return Nothing
            End If

            If folderConfig.IsNull Then
                folderConfig = New Config.OutlookConfig.OLFolderConfig
            End If


            folderConfig.EntryID = folder.EntryID
            ' Every "\\" is removed, not just a leading one; for example "\\Mailbox\Inbox" becomes
            ' "Mailbox\Inbox". The duplicate check above compares against this same stripped form.
            folderConfig.FolderPath = folder.FolderPath.Replace("\\", "")
            folderConfig.StoreID = folder.StoreID
            ' The document path is taken from the documents text box at the moment the folder is
            ' added.
            folderConfig.DocPath = txtDokumente.Text
            folderConfig.FolderType = folder.DefaultItemType
            ' StoreKind is stored as its Integer value.
            folderConfig.StoreKind = CInt(folder.Store.StoreKind)
        Catch ex As Exception
            ex.Show()
        End Try

        Return folderConfig
    End Function

    Private Sub AddOlFolderToConfig(folders As ICollection(Of Config.OutlookConfig.OLFolderConfig), folder As RDOFolder2)
        Try

            Dim folderConfig = GetOLFolderFromRDOFolder(folder)

            If folderConfig.IsNotNull Then
                ' Nothing is added when the path is already configured or the folder is Nothing.
                folders.Add(folderConfig)
            End If

            ' Bindings are reset and the folder combos refreshed even when nothing was added.
            ConfigBindingSource.ResetBindings(False)
            VorgangArrayBindingSource.ResetBindings(False)

            SetOLFolderNamesToCbo()

        Catch ex As Exception
            ex.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Removes only the first entry whose FolderPath equals path exactly, comparing case as well.
    ''' </summary>
    Private Sub CheckFolder(path As String, ByRef folders As List(Of Config.OutlookConfig.OLFolderConfig))
        For Each ar As Config.OutlookConfig.OLFolderConfig In folders
            If ar.FolderPath = path Then
                folders.Remove(ar)
                ' Returning right after Remove also keeps the For Each from continuing over a
                ' modified list, which would throw InvalidOperationException.
                Return
            End If
        Next
    End Sub
    Private Sub cmdAdresse_Click(sender As Object, e As EventArgs) Handles cmdAdresse.Click
        ' Fills the address folder config in place with the picked folder, then drops from
        ' AdresseArray the first entry whose path equals txtAdresse's text, keeping that path out
        ' of the list.
        AddOLFolder(Common.OIConfig.Outlook.Adresse)
        CheckFolder(txtAdresse.Text, Common.OIConfig.Outlook.AdresseArray)
    End Sub
End Class
End Namespace
