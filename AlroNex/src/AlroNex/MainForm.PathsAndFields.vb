' Handles the path and field settings of the configuration form. Outlook folders are picked
' through Redemption and stored in the OIConfig.Outlook lists by their default item type. File and
' folder dialogs set the master-data, document and template paths. Checkbox handlers enable, clear
' or restore the controls that depend on them. When a handler changes OIConfig directly, it calls
' ResetBindings(False) so the bound controls read the new values again. The isFormOpen flag holds
' back warnings and resets while the form is only being filled from the stored configuration.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports Infodesk.Core
Imports Infodesk.Core.Configuration
Imports Infodesk.Core.Configuration.Config
Imports Infodesk.Core.Items
Imports Infodesk.Core.Properties
Imports Infodesk.Forms

Namespace AlroNex
Partial Public Class MainForm
    Inherits XtraForm


    Private Sub cmdTermin_Click(sender As Object, e As EventArgs) Handles cmdTermin.Click
        ' CheckFolder receives txtTermin.Text as it stands after AddOLFolder has run, together
        ' with the list of further appointment folders, so the two calls must stay in this order.
        AddOLFolder(OIConfig.Outlook.Termin)
        CheckFolder(txtTermin.Text, OIConfig.Outlook.TerminArray)
    End Sub

    Private Sub cmdVorgang_Click(sender As Object, e As EventArgs) Handles cmdVorgang.Click
        AddOLFolder(OIConfig.Outlook.Vorgang)
        CheckFolder(txtVorgang.Text, OIConfig.Outlook.VorgangArray)
    End Sub

    Private Sub cmdVorgangWeitere_Click(sender As Object, e As EventArgs) Handles cmdVorgangWeitere.Click
        ' Passing False keeps the archive columns visible. Task folders are the only list shown
        ' with them; the contact and appointment lists below pass True.
        ShowOlFoldersView(OIConfig.Outlook.VorgangArray, False)
    End Sub

    Private Sub cmdAdresseWeiter_Click(sender As Object, e As EventArgs) Handles cmdAdresseWeiter.Click
        ShowOlFoldersView(OIConfig.Outlook.AdresseArray, True)
    End Sub

    Private Sub cmdTerminWeitere_Click(sender As Object, e As EventArgs) Handles cmdTerminWeitere.Click
        ShowOlFoldersView(OIConfig.Outlook.TerminArray, True)
    End Sub

    Private Sub cmdTerminZN_Click(sender As Object, e As EventArgs) Handles cmdTerminZN.Click
        AddOLFolder(OIConfig.Outlook.TerminZN)
    End Sub

    Private Sub txtFolderPathZN_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFolderPathZN.ButtonClick
        ' Clears the selection by putting in a fresh OLFolderConfig. The bound object is replaced
        ' rather than edited, so the binding source has to be told to reread its values; False is
        ' enough because the schema does not change.
        OIConfig.Outlook.TerminZN = New Config.OutlookConfig.OLFolderConfig
        ConfigBindingSource.ResetBindings(False)
    End Sub

    Private Sub cmdRoot_Click(sender As Object, e As EventArgs) Handles cmdRoot.Click
        GetOlFoldersFromRoot()
    End Sub

    Private Sub FolderPathTextEdit_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles FolderPathTextEdit.ButtonClick
        OIConfig.Outlook.Root = New Config.OutlookConfig.OLFolderConfig
        ConfigBindingSource.ResetBindings(False)
    End Sub

    ''' <summary>
    ''' Lets the user pick a start folder, stores it as the root, then scans it and all subfolders
    ''' into the typed folder lists.
    ''' </summary>
    Private Sub GetOlFoldersFromRoot()
        Try
            Dim folder As Redemption.RDOFolder2 = RDOSession.PickFolder()
            ' A cancelled picker gives no folder, and the configuration stays unchanged.
            If folder.IsNull Then Exit Sub
            ' VB strings have no escape sequences, so "\\" is two literal backslashes. For
            ' example, "\\Postfach\Kalender" is stored as "Postfach\Kalender".
            OIConfig.Outlook.Root.FolderPath = folder.FolderPath.Replace("\\", "")
            GetOlFolders(folder)
        Catch ex As Exception
            Common.ShowError(ex)
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Walks the tree depth first. Each call has its own Try, so an error in one folder stops only
    ''' that folder's remaining subfolders; the caller's loop goes on with the next sibling.
    ''' </summary>
    Private Sub GetOlFolders(ByVal folder As Redemption.RDOFolder2)
        Try

            ' Only appointment, contact and task folders are added. Folders of any other type,
            ' such as mail, are skipped but still searched for matching subfolders.
            Select Case folder.DefaultItemType
                Case Redemption.rdoItemType.olAppointmentItem
                    AddOlFolderToConfig(OIConfig.Outlook.TerminArray, folder)
                Case Redemption.rdoItemType.olContactItem
                    AddOlFolderToConfig(OIConfig.Outlook.AdresseArray, folder)
                Case Redemption.rdoItemType.olTaskItem
                    AddOlFolderToConfig(OIConfig.Outlook.VorgangArray, folder)
            End Select

            For Each olFolder As Redemption.RDOFolder2 In folder.Folders
                GetOlFolders(olFolder)
            Next

        Catch ex As Exception
            ShowError(ex)
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Creates a new dialog on each call and assigns it to the event-wired frmOlFolders field, so
    ''' the add and remove handlers below react to this instance. The list is bound directly, so
    ''' edits made in the dialog change the OIConfig list in place.
    ''' </summary>
    Private Sub ShowOlFoldersView(folders As List(Of Config.OutlookConfig.OLFolderConfig), ByVal hideArchiveColumns As Boolean)
        frmOlFolders = New frmOlFolderView
        frmOlFolders.FoldersArrayBindingSource.DataSource = folders
        ' Must run before ShowDialog so the columns are already hidden when the grid first
        ' appears.
        If hideArchiveColumns Then frmOlFolders.HideArchiveColumns()
        frmOlFolders.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        frmOlFolders.Dispose()

    End Sub

    ''' <summary>
    ''' Opens its own Redemption session to pick the folder, then adds that folder to the list the
    ''' open dialog is showing (e.FolderArray).
    ''' </summary>
    Private Sub frmOlFolders_AddOlFolderEvent(ByVal sender As Object, ByVal e As AlroNex.frmOlFolderView.AddOlFolderEventArgs) Handles frmOlFolders.AddOlFolderEvent
        Dim RDOSession As Redemption.RDOSession
        Try
            RDOSession = CreateRDOSession(False)
            AddOlFolderToConfig(e.FolderArray, RDOSession.PickFolder())
        Catch ex As Exception
            ex.Show
        Finally
            ' Logs off only a session that actually logged on; the COM object is released
            ' afterwards in either case.
            If RDOSession?.LoggedOn Then RDOSession.Logoff()
            RDOSession.ReleaseCom
        End Try
    End Sub

    Private Sub frmOlFolders_RemoveOlFolderEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles frmOlFolders.RemoveOlFolderEvent
        ' Refreshes the task folder grid on the main form after the dialog has removed an entry.
        VorgangArrayBindingSource.ResetBindings(False)
    End Sub

    ''' <summary>
    ''' Picks the master data file. The dialog starts filtered to XML files, with "all files" as the
    ''' second filter.
    ''' </summary>
    Private Sub cmdStammdaten_Click(sender As Object, e As EventArgs) Handles cmdStammdaten.Click
        With OpenFileDialog1
            .Title = "MasterData.xml"
            .Filter = "*.xml|*.xml|Alle Dateien *.*|*.*"
            .FilterIndex = 1
            If .ShowDialog = DialogResult.OK Then
                ' This is a case-sensitive substring test on the full path, so a name such as
                ' "OldConfig.xml" is refused as well.
                If .FileName.Contains("Config.xml") Then
                    Me.ShowMsgBox("Weisen Sie die Masterdata.xml zu, NICHT die Outlook Infodesk Config.xml", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    txtStammdaten.Text = .FileName.ToString
                End If

            End If
        End With

    End Sub

    ''' <summary>
    ''' Starts browsing at the current document path. A cancelled dialog or a refused path leaves
    ''' the text box unchanged.
    ''' </summary>
    Private Sub cmdDokumente_Click(sender As Object, e As EventArgs) Handles cmdDokumente.Click
        With FolderBrowserDialog1
            .SelectedPath = txtDokumente.Text
            If .ShowDialog = DialogResult.OK Then
                ' When spaces are not allowed, a path such as "C:\Eigene Dateien" is refused and
                ' the user is asked to choose again.
                If OIConfig.Documents.AllowSpaceInDocPath = False Then
                    If .SelectedPath.Contains(" ") Then
                        MsgBox("Die Option 'Leerzeichen im Dokumentenpfad zulassen' ist nicht aktiviert. Bitte wählen Sie einen Ordner-Pfad, der keine Leerzeichen enthält.", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                End If
                txtDokumente.Text = .SelectedPath.ToString
            End If
        End With
    End Sub

    ''' <summary>
    ''' Gives every selected task folder row the same document path. Without a selection, the dialog
    ''' is not opened at all.
    ''' </summary>
    Private Sub cmdDokumenteWeitere_Click(sender As Object, e As EventArgs) Handles cmdDokumenteWeitere.Click
        Try
            If VorgangArrayDataGridView.SelectedRows.Count = 0 Then
                MsgBox("Bitte wählen Sie einen Vorgangsordner aus!", MsgBoxStyle.Information)
                Exit Sub
            End If
            With FolderBrowserDialog1
                .SelectedPath = txtDokumente.Text
                If .ShowDialog = DialogResult.OK Then
                    If OIConfig.Documents.AllowSpaceInDocPath = False AndAlso .SelectedPath.Contains(" ") Then
                        MsgBox("Die Option 'Leerzeichen im Dokumentenpfad zulassen' ist nicht aktiviert. Bitte wählen Sie einen Ordner-Pfad, der keine Leerzeichen enthält.", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                    ' Each selected row's bound OLFolderConfig is edited directly. A failure on
                    ' one row is reported, and the loop goes on with the rest.
                    For Each row As DataGridViewRow In VorgangArrayDataGridView.SelectedRows
                        Try
                            CType(row.DataBoundItem, OutlookConfig.OLFolderConfig).DocPath = .SelectedPath
                        Catch ex As Exception
                            ex.Show("Es ist ein Fehler aufgetreten. Bitte öffnen SIe die Globale Konfiguration neu.")
                        End Try

                    Next
                    ' Both sources are refreshed so the form fields and the task folder grid show
                    ' the new DocPath values.
                    ConfigBindingSource.ResetBindings(False)
                    VorgangArrayBindingSource.ResetBindings(False)

                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub cmdVorlagen_Click(sender As Object, e As EventArgs) Handles cmdVorlagen.Click
        ' The Description and ShowNewFolderButton settings stay on the shared
        ' FolderBrowserDialog1, so the document path dialogs opened later show them too.
        With FolderBrowserDialog1
            .Description = "Hier wird der Pfad der von Outlook Infodesk benutzten Dokumentenvorlagen festgelegt, z.B. 'C:\OutlookInfodesk\Vorlagen'"
            ' Only existing folders can be chosen as the template root.
            .ShowNewFolderButton = False
            .SelectedPath = txtVorlagen.Text
            If .ShowDialog = DialogResult.OK Then
                txtVorlagen.Text = .SelectedPath.ToString
                ReadMailTemplates()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Makes sure the template root has an "E-Mail-Vorlagen" subfolder. For example,
    ''' "C:\OI\Vorlagen" gets "C:\OI\Vorlagen\E-Mail-Vorlagen".
    ''' </summary>
    Private Sub ReadMailTemplates()
        Try
            ' A template path that does not exist, including an empty one, ends the method
            ' quietly.
            If Not IO.Directory.Exists(txtVorlagen.Text) Then Exit Sub
            Dim emailTemplatePath = IO.Path.Combine(txtVorlagen.Text, "E-Mail-Vorlagen")
            If Not IO.Directory.Exists(emailTemplatePath) Then
                Try
                    ' If the subfolder cannot be created, the method exits without a message.
                    IO.Directory.CreateDirectory(emailTemplatePath)
                Catch ex As Exception
                    Exit Sub
                End Try
            End If

        Catch ex As Exception
            Infodesk.Core.Common.ShowError(ex)

        Finally

        End Try

    End Sub

#Region "Kategorien"
#Region "Index"
    ''' <summary>
    ''' Skipped while the form is loading, so restoring the stored state does not reset the number
    ''' to 0.
    ''' </summary>
    Private Sub chkIndexIstFirma_CheckedChanged(sender As Object, e As EventArgs) Handles chkIndexIstFirma.CheckedChanged
        If Not isFormOpen Then Exit Sub
        If chkIndexIstFirma.Checked Then
            numUDIndexIstFirma.Enabled = True
            cboIndexIs.Enabled = True
        Else
            numUDIndexIstFirma.Enabled = False
            ' Unchecking resets the number to 0 as well as disabling it, so the saved setting
            ' holds no stale value.
            numUDIndexIstFirma.Value = 0
            cboIndexIs.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Index fields 1 to 3 also tick their check option when switched on. Unchecking disables the
    ''' option but keeps its ticked state.
    ''' </summary>
    Private Sub chkIndex1_CheckedChanged(sender As Object, e As EventArgs) Handles chkIndex1.CheckedChanged
        If chkIndex1.Checked Then
            chkIndex1Check.Enabled = True
            chkIndex1Check.Checked = True
            txtIndex1.Enabled = True
        Else
            chkIndex1Check.Enabled = False
            txtIndex1.Enabled = False
        End If
        ' The not-blank option is only available while its index field is active.
        chkIndex1IsNotBlank.Enabled = chkIndex1.Checked
    End Sub

    Private Sub chkIndex2_CheckedChanged(sender As Object, e As EventArgs) Handles chkIndex2.CheckedChanged
        If chkIndex2.Checked Then
            chkIndex2Check.Enabled = True
            chkIndex2Check.Checked = True
            txtIndex2.Enabled = True
        Else
            chkIndex2Check.Enabled = False
            txtIndex2.Enabled = False
        End If
        chkIndex2IsNotBlank.Enabled = chkIndex2.Checked
    End Sub

    Private Sub chkIndex3_CheckedChanged(sender As Object, e As EventArgs) Handles chkIndex3.CheckedChanged
        If chkIndex3.Checked Then
            chkIndex3Check.Enabled = True
            chkIndex3Check.Checked = True
            txtIndex3.Enabled = True
        Else
            chkIndex3Check.Enabled = False
            txtIndex3.Enabled = False
        End If
        chkIndex3IsNotBlank.Enabled = chkIndex3.Checked
    End Sub
    ''' <summary>
    ''' Unlike fields 1 to 3, fields 4 to 6 only enable the check option when switched on and keep
    ''' whatever tick state it already had.
    ''' </summary>
    Private Sub chkIndex4_CheckedChanged(sender As Object, e As EventArgs) Handles chkIndex4.CheckedChanged
        If chkIndex4.Checked Then
            chkIndex4Check.Enabled = True
            txtIndex4.Enabled = True
        Else
            chkIndex4Check.Enabled = False
            txtIndex4.Enabled = False
        End If
        chkIndex4IsNotBlank.Enabled = chkIndex4.Checked
    End Sub
    Private Sub chkIndex5_CheckedChanged(sender As Object, e As EventArgs) Handles chkIndex5.CheckedChanged
        If chkIndex5.Checked Then
            chkIndex5Check.Enabled = True
            txtIndex5.Enabled = True
        Else
            chkIndex5Check.Enabled = False
            txtIndex5.Enabled = False
        End If
        chkIndex5IsNotBlank.Enabled = chkIndex5.Checked
    End Sub
    Private Sub chkIndex6_CheckedChanged(sender As Object, e As EventArgs) Handles chkIndex6.CheckedChanged
        If chkIndex6.Checked Then
            chkIndex6Check.Enabled = True
            txtIndex6.Enabled = True
        Else
            chkIndex6Check.Enabled = False
            txtIndex6.Enabled = False
        End If
        chkIndex6IsNotBlank.Enabled = chkIndex6.Checked
    End Sub
    ''' <summary>
    ''' The path-length warning appears only for a change the user makes while the form is open.
    ''' Loading the configuration sets the box silently.
    ''' </summary>
    Private Sub chkBetreffIsPath_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBetreffIsPath.CheckedChanged
        If chkBetreffIsPath.Checked Then
            numUDBetreffIsPath.Enabled = True
            If isFormOpen Then
                MsgBox("HINWEIS!" & vbCrLf & vbCrLf & "Wenn Sie diese Option wählen, kann es sein, dass Sie sehr schnell die maximale Pfadlänge von 255 Zeichen erreichen.", MsgBoxStyle.Information)
            End If
        Else
            numUDBetreffIsPath.Enabled = False
            ' Unchecking resets the number to 0 so no leftover value is saved with the option off.
            numUDBetreffIsPath.Value = 0

        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the subject option: the number is enabled when checked, a warning is shown
    ''' only after loading, and the number resets to 0 when unchecked.
    ''' </summary>
    Private Sub CheckBoxOIContactIDisPath_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxOIContactIDisPath.CheckedChanged
        If CheckBoxOIContactIDisPath.Checked Then
            NumericUpDownOIContactIDisPath.Enabled = True
            If isFormOpen Then
                MsgBox("HINWEIS!" & vbCrLf & vbCrLf & "Wenn Sie diese Option wählen, kann es sein, dass Sie sehr schnell die maximale Pfadlänge von 255 Zeichen erreichen.", MsgBoxStyle.Information)
            End If
        Else
            NumericUpDownOIContactIDisPath.Enabled = False
            NumericUpDownOIContactIDisPath.Value = 0

        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the task ID: the number is enabled when checked, a warning is shown only
    ''' after loading, and the number resets to 0 when unchecked.
    ''' </summary>
    Private Sub CheckBoxOITaskIDisPath_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxOITaskIDisPath.CheckedChanged
        If CheckBoxOITaskIDisPath.Checked Then
            NumericUpDownOITaskIDisPath.Enabled = True
            If isFormOpen Then
                MsgBox("HINWEIS!" & vbCrLf & vbCrLf & "Wenn Sie diese Option wählen, kann es sein, dass Sie sehr schnell die maximale Pfadlänge von 255 Zeichen erreichen.", MsgBoxStyle.Information)
            End If
        Else
            NumericUpDownOITaskIDisPath.Enabled = False
            NumericUpDownOITaskIDisPath.Value = 0
        End If
    End Sub
#End Region
#Region "Adressbuch"
    ''' <summary>
    ''' Tag keeps the text while the field is switched off. For example, text "Kundennr" becomes Tag
    ''' "Kundennr" with an empty Text when unchecked, and checking again puts "Kundennr" back. An
    ''' empty Text is what marks the field as unused.
    ''' </summary>
    Private Sub chkAdrFeld1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdrFeld1.CheckedChanged
        If chkAdrFeld1.Checked Then
            txtAdrFeld1.Enabled = True
            chkAdrFeld1Check.Enabled = True
            ' Restores whatever Tag holds, which is the text saved by the last uncheck.
            txtAdrFeld1.Text = txtAdrFeld1.Tag
        Else
            chkAdrFeld1Check.Enabled = False
            txtAdrFeld1.Enabled = False
            ' Tag must be written before Text is cleared, or the saved value would be lost.
            txtAdrFeld1.Tag = txtAdrFeld1.Text
            txtAdrFeld1.Text = ""
        End If
    End Sub

    Private Sub chkAdrFeld2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdrFeld2.CheckedChanged
        If chkAdrFeld2.Checked Then
            txtAdrFeld2.Enabled = True
            chkAdrFeld2Check.Enabled = True
            txtAdrFeld2.Text = txtAdrFeld2.Tag
        Else
            chkAdrFeld2Check.Enabled = False
            txtAdrFeld2.Enabled = False
            txtAdrFeld2.Tag = txtAdrFeld2.Text
            txtAdrFeld2.Text = ""
        End If
    End Sub

    Private Sub chkAdrFeld3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdrFeld3.CheckedChanged
        If chkAdrFeld3.Checked Then
            txtAdrFeld3.Enabled = True
            chkAdrFeld3Check.Enabled = True
            txtAdrFeld3.Text = txtAdrFeld3.Tag
        Else
            chkAdrFeld3Check.Enabled = False
            txtAdrFeld3.Enabled = False
            txtAdrFeld3.Tag = txtAdrFeld3.Text
            txtAdrFeld3.Text = ""
        End If
    End Sub

    Private Sub chkAdrFeld4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdrFeld4.CheckedChanged
        If chkAdrFeld4.Checked Then
            txtAdrFeld4.Enabled = True
            chkAdrFeld4Check.Enabled = True
            txtAdrFeld4.Text = txtAdrFeld4.Tag
        Else
            chkAdrFeld4Check.Enabled = False
            txtAdrFeld4.Enabled = False
            txtAdrFeld4.Tag = txtAdrFeld4.Text
            txtAdrFeld4.Text = ""
        End If
    End Sub

    Private Sub chkAdrFeld5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdrFeld5.CheckedChanged
        If chkAdrFeld5.Checked Then
            txtAdrFeld5.Enabled = True
            chkAdrFeld5Check.Enabled = True
            txtAdrFeld5.Text = txtAdrFeld5.Tag
        Else
            chkAdrFeld5Check.Enabled = False
            txtAdrFeld5.Enabled = False
            txtAdrFeld5.Tag = txtAdrFeld5.Text
            txtAdrFeld5.Text = ""
        End If
    End Sub

    Private Sub chkAdrFeld6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdrFeld6.CheckedChanged
        If chkAdrFeld6.Checked Then
            txtAdrFeld6.Enabled = True
            chkAdrFeld6Check.Enabled = True
            txtAdrFeld6.Text = txtAdrFeld6.Tag
        Else
            chkAdrFeld6Check.Enabled = False
            txtAdrFeld6.Enabled = False
            txtAdrFeld6.Tag = txtAdrFeld6.Text
            txtAdrFeld6.Text = ""
        End If
    End Sub

    Private Sub chkAdrFeld7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdrFeld7.CheckedChanged
        If chkAdrFeld7.Checked Then
            txtAdrFeld7.Enabled = True
            chkAdrFeld7Check.Enabled = True
            txtAdrFeld7.Text = txtAdrFeld7.Tag
        Else
            chkAdrFeld7Check.Enabled = False
            txtAdrFeld7.Enabled = False
            txtAdrFeld7.Tag = txtAdrFeld7.Text
            txtAdrFeld7.Text = ""
        End If
    End Sub

    Private Sub chkAdrFeld8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdrFeld8.CheckedChanged
        If chkAdrFeld8.Checked Then
            txtAdrFeld8.Enabled = True
            chkAdrFeld8Check.Enabled = True
            txtAdrFeld8.Text = txtAdrFeld8.Tag
        Else
            chkAdrFeld8Check.Enabled = False
            txtAdrFeld8.Enabled = False
            txtAdrFeld8.Tag = txtAdrFeld8.Text
            txtAdrFeld8.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same Tag round trip as the address fields, but with no companion check option to enable or
    ''' disable.
    ''' </summary>
    Private Sub chkAdrUser1_CheckedChanged(sender As Object, e As EventArgs) Handles chkAdrUser1.CheckedChanged
        If chkAdrUser1.Checked Then
            txtAdrUser1.Enabled = True
            txtAdrUser1.Text = txtAdrUser1.Tag
        Else
            txtAdrUser1.Enabled = False
            txtAdrUser1.Tag = txtAdrUser1.Text
            txtAdrUser1.Text = ""
        End If
    End Sub
    Private Sub chkAdrUser2_CheckedChanged(sender As Object, e As EventArgs) Handles chkAdrUser2.CheckedChanged
        If chkAdrUser2.Checked Then
            txtAdrUser2.Enabled = True
            txtAdrUser2.Text = txtAdrUser2.Tag
        Else
            txtAdrUser2.Enabled = False
            txtAdrUser2.Tag = txtAdrUser2.Text
            txtAdrUser2.Text = ""
        End If
    End Sub
    Private Sub chkAdrUser3_CheckedChanged(sender As Object, e As EventArgs) Handles chkAdrUser3.CheckedChanged
        If chkAdrUser3.Checked Then
            txtAdrUser3.Enabled = True
            txtAdrUser3.Text = txtAdrUser3.Tag
        Else
            txtAdrUser3.Enabled = False
            txtAdrUser3.Tag = txtAdrUser3.Text
            txtAdrUser3.Text = ""
        End If
    End Sub
    Private Sub chkAdrUser4_CheckedChanged(sender As Object, e As EventArgs) Handles chkAdrUser4.CheckedChanged
        If chkAdrUser4.Checked Then
            txtAdrUser4.Enabled = True
            txtAdrUser4.Text = txtAdrUser4.Tag
        Else
            txtAdrUser4.Enabled = False
            txtAdrUser4.Tag = txtAdrUser4.Text
            txtAdrUser4.Text = ""
        End If
    End Sub


#End Region

#End Region

#Region "Lizenzinformationen"
    ''' <summary>
    ''' Shared by the code and name boxes, but only the code is compared with the stored value.
    ''' Changing only the name leaves the displayed licence as it is.
    ''' </summary>
    Private Sub txtLizenzcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLizenzcode.TextChanged, txtLizenzname.TextChanged
        If isFormOpen Then
            If txtLizenzcode.Text <> OIConfig.LizenzCodeV12 Then
                ' An empty LicenceInfo clears the display until the configuration is saved and
                ' reopened.
                LicenceInfoControl1.SetLicenceInfo(New Infodesk.Core.LicenceInfo)
                LicenceInfoControl1.SetLicenceInfoText("Zur Anzeige die Globale Konfiguration speichern und erneut öffnen.")
            End If
        End If
    End Sub
#End Region

#Region "Menü"
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        ' Close raises the form's normal closing events.
        Close()
    End Sub

    Private Sub AufrufStammdatenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AufrufStammdatenToolStripMenuItem.Click
        Try
            ' The form is reused while it exists. mdbForm_Closed drops the reference, so the next
            ' click after closing builds a new form; the closed dialog is disposed here.
            If mdbForm.IsNull Then mdbForm = New MasterDataForm
            Using dialog = mdbForm
                dialog.ShowDialog(Me)
            End Using
            ' A handled FormClosed event clears the field, and the method stops here. Otherwise
            ' the form is restored from minimized and brought to the front.
            If mdbForm.IsNull Then Return
            If mdbForm.WindowState = FormWindowState.Minimized Then mdbForm.WindowState = FormWindowState.Normal
            mdbForm.Activate()
        Catch ex As Exception
            Common.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Dropping the reference makes the next menu click build a new form.
    ''' </summary>
    Private Sub mdbForm_Closed(sender As Object, e As FormClosedEventArgs) Handles mdbForm.FormClosed
        mdbForm = Nothing
    End Sub

    Private Sub DokumentenpfadÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DokumentenpfadÄndernToolStripMenuItem.Click
        Try
            ' Old and new root both start at the current document path, so the user only edits the
            ' new one. The Using block disposes the modal dialog afterwards.
            Using frmChangeRootPath As New frmChangeRootPath
                frmChangeRootPath.txtNewRoot.Text = txtDokumente.Text
                frmChangeRootPath.txtOldRoot.Text = txtDokumente.Text
                frmChangeRootPath.ShowDialog(Me)
            End Using
        Catch ex As Exception
            Common.ShowError(ex)
        End Try

    End Sub

#End Region

#Region "Dateiteile"

    Private Sub SimpleButtonFilePartUp_Click(sender As Object, e As EventArgs) Handles SimpleButtonFilePartUp.Click
        Try
            ' SelectedItem is cast to CheckedListBoxItem, so the check state moves along with the
            ' item.
            Dim selectedCheckedItem As CheckedListBoxItem =
                CType(CheckedListBoxControlFileParts.SelectedItem, CheckedListBoxItem)
            If selectedCheckedItem.IsNotNull Then
                Dim selIndex As Integer = CheckedListBoxControlFileParts.SelectedIndex
                ' The first item cannot move up. For example, an item at index 3 is removed,
                ' inserted at index 2, and selected there again.
                If selIndex > 0 Then
                    ' Remove from current position
                    CheckedListBoxControlFileParts.Items.Remove(selectedCheckedItem)
                    ' Insert at previous position
                    selIndex -= 1
                    CheckedListBoxControlFileParts.Items.Insert(selIndex, selectedCheckedItem)
                    ' Restore selection
                    CheckedListBoxControlFileParts.SelectedIndex = selIndex
                End If
            End If
        Catch ex As Exception
            Common.ShowError(ex)
        End Try

    End Sub
#End Region

End Class
End Namespace
