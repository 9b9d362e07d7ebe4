' Backs the user-variable, signature, master-data and save parts of the main settings form. User
' variables live as rows of the lstUP list view: the columns hold name, type, a multiline marker
' and caption, the type index sits in Tag and the combobox values sit in the tooltip. DSCreate
' turns those rows into a dsUserProperties dataset mapped to Outlook property types, and DSLoad
' rebuilds the rows from one. The shared flagUPCaption field keeps caption text that code sets
' from being written back into the selected row. Signature upload clears the shared template
' folder and then copies the local signature tree into it, and LoadMDB reloads master data
' whenever the path box changes.
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports DevExpress.XtraEditors
Imports Infodesk.Core
Imports Infodesk.Core.Configuration
Imports Infodesk.Core.Items
Imports PGK.Extensions


Namespace AlroNex
Partial Public Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Moves the selected file part one position down and keeps it selected. Nothing happens when
    ''' nothing is selected or when the last item is selected. For example, with 3 items and index 1
    ''' selected, the item is removed, reinserted at index 2 and selected there.
    ''' </summary>
    Private Sub SimpleButtonFilePartDown_Click(sender As Object, e As EventArgs) Handles SimpleButtonFilePartDown.Click
        Try
            Dim CheckedListBoxItemSelected = TryCast(CheckedListBoxControlFileParts.SelectedItem, DevExpress.XtraEditors.Controls.CheckedListBoxItem)
            Dim i As Integer
            If CheckedListBoxItemSelected.IsNotNull Then
                i = CheckedListBoxControlFileParts.SelectedIndex
                If i < CheckedListBoxControlFileParts.ItemCount - 1 Then
                    CheckedListBoxControlFileParts.Items.Remove(CheckedListBoxItemSelected)
                    i += 1
                    CheckedListBoxControlFileParts.Items.Insert(i, CheckedListBoxItemSelected)
                    CheckedListBoxControlFileParts.SelectedIndex = i
                End If
            End If
        Catch ex As Exception
            Common.ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Delegates to the parameterless overload, which the Enter-key handlers also call directly.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        cmdAdd_Click()
    End Sub

    ''' <summary>
    ''' Appends a new row built from the input controls, then clears those controls for the next
    ''' entry. The warning above 50 variables is advisory only, and the row is still added.
    ''' </summary>
    Private Sub cmdAdd_Click()
        If lstUP.Items.Count > 50 Then
            Me.ShowMsgBox("Wir empfehlen nicht mehr als 50 Benutzerdefinierte Variablen anzulegen, da es Outlookseitig zu Problemen führen könnte.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If


        With lstUP
            Dim item As New ListViewItem(txtUP.Text)
            If txtUPCBOValues.Text.IsNotEmptyOrWhiteSpace Then
                item.ToolTipText = txtUPCBOValues.Text

                ' Combobox values are allowed only for single-line Text variables. The type and
                ' multiline controls are forced to those values before the columns below read
                ' them.
                If chkMultiline.Checked OrElse cboTyp.Text <> "Text" Then
                    Me.ShowMsgBox("Aktuell werden nur einzeilige Textwerte für die Combobox unterstützt.{0}{0}Dies wird nun automatisch angepasst.{0}{0}Sollten Sie Interesse an anderen Werten haben schicken Sie uns bitte eine E-Mail an info@support.example".FormatWith(vbNewLine))
                End If

                chkMultiline.Checked = False
                cboTyp.Text = "Text"
            End If

            ' The column order here is name, type, multiline marker, caption. DSCreate and DSLoad
            ' read and write the same positions, with the caption at SubItems(3).
            item.SubItems.Add(cboTyp.SelectedItem.ToString)
            If chkMultiline.Checked Then
                item.SubItems.Add("X")
            Else
                item.SubItems.Add("")
            End If

            item.SubItems.Add(txtUPCaption.Text)

            ' The combobox index is stored as the type. This relies on the cboTyp item order
            ' matching the UPType values, because DSCreate casts Tag to UPType and DSLoad indexes
            ' cboTyp.Items by UPType.
            item.Tag = cboTyp.SelectedIndex

            If txtUPCBOValues.Text.IsNotEmptyOrWhiteSpace Then
                item.ToolTipText = txtUPCBOValues.Text
            End If

            .Items.Add(item)
        End With

        txtUP.Text = ""
        txtUPCaption.Text = ""
        txtUPCBOValues.Text = ""
        chkMultiline.Checked = False
        txtUP.Select()
        ' Preview is enabled only while rows exist, because DSCreate returns Nothing for an empty
        ' list.
        If lstUP.Items.Count > 0 Then
            cmdVorschau.Enabled = True
        Else
            cmdVorschau.Enabled = False
        End If


    End Sub

    Private Sub cboTyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTyp.SelectedIndexChanged
        ' Only the Text type may be multiline. Any other selection disables the checkbox.
        If cboTyp.SelectedIndex = UPType.Text Then
            chkMultiline.Enabled = True
        Else
            chkMultiline.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Expects a selected row. The remove, up and down buttons are enabled only while lstUP has a
    ''' selection.
    ''' </summary>
    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        lstUP.SelectedItems(0).Remove()
        If lstUP.Items.Count > 0 Then
            cmdVorschau.Enabled = True
        Else
            cmdVorschau.Enabled = False
        End If

    End Sub

    Private Sub cmdUp_Click(sender As Object, e As EventArgs) Handles cmdUp.Click
        Dim IndexAlt As Integer
        Dim itmA As ListViewItem

        ' Moves the selected row up by removing it and reinserting it one index earlier. The first
        ' row stays in place.
        IndexAlt = lstUP.SelectedIndices(0)
        If IndexAlt <> 0 Then
            IndexAlt -= 1
            itmA = lstUP.SelectedItems(0)
            lstUP.SelectedItems(0).Remove()
            lstUP.Items.Insert(IndexAlt, itmA)
        End If
    End Sub

    Private Sub cmdDown_Click(sender As Object, e As EventArgs) Handles cmdDown.Click
        Dim IndexAlt As Integer
        Dim itmN As ListViewItem
        ' Moves the selected row down by taking the row below it and reinserting that row at the
        ' selected index. For example, with the selection at 1, row 2 is removed and inserted at
        ' 1, so the selected row ends up at 2. The last row stays in place.
        IndexAlt = lstUP.SelectedIndices(0)
        If IndexAlt <> lstUP.Items.Count - 1 Then
            itmN = lstUP.Items(IndexAlt + 1)
            lstUP.Items(IndexAlt + 1).Remove()
            lstUP.Items.Insert(IndexAlt, itmN)
        End If
    End Sub

    Private Sub txtUP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUP.KeyPress
        ' Enter adds the variable, but only while cmdAdd is enabled, which requires a non-empty
        ' name.
        If e.KeyChar = vbCr And cmdAdd.Enabled = True Then

            cmdAdd_Click()

        End If
    End Sub


    Private Sub cboTyp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboTyp.KeyPress
        If e.KeyChar = vbCr And cmdAdd.Enabled = True Then


            cmdAdd_Click()

        End If
    End Sub

    ''' <summary>
    ''' The caption defaults to the typed name. The flag is raised around the copy so that the
    ''' caption handler does not overwrite the selected row's caption.
    ''' </summary>
    Private Sub txtUP_EditValueChanged(sender As Object, e As EventArgs) Handles txtUP.EditValueChanged
        flagUPCaption = True
        txtUPCaption.Text = txtUP.Text
        flagUPCaption = False

        ' After the copy, the flag stays True while a new name is typed, so caption and value
        ' edits then belong to the new entry. It is False when the name box is empty, which is the
        ' state in which existing rows are edited.
        If txtUP.Text = "" Then
            cmdAdd.Enabled = False

            flagUPCaption = False
        Else
            cmdAdd.Enabled = True
            flagUPCaption = True

        End If
    End Sub


    Private Sub txtUPCaption_TextChanged(sender As Object, e As EventArgs) Handles txtUPCaption.EditValueChanged
        Try
            ' Writes caption edits into the selected row only when the edit comes from the user
            ' editing an existing row. Errors are swallowed.
            If flagUPCaption Then Exit Sub
            If lstUP.SelectedItems.Count > 0 Then
                lstUP.SelectedItems(0).SubItems(3).Text = txtUPCaption.Text
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub txtUPCBOValues_TextChanged(sender As Object, e As EventArgs) Handles txtUPCBOValues.EditValueChanged
        Try
            If flagUPCaption Then Exit Sub
            If lstUP.SelectedItems.Count > 0 Then

                Dim isMultiline As Boolean

                ' Looks for the "X" multiline marker among all columns of the selected row.
                For Each si As Object In lstUP.SelectedItems(0).SubItems

                    If si.text.ToString = "X" Then
                        isMultiline = True
                        Exit For
                    End If
                Next

                ' AndAlso binds tighter than OrElse. The edit is therefore rejected when values
                ' are entered for a non-Text row, or whenever the row is multiline, and in that
                ' case the tooltip keeps its old values.
                If txtUPCBOValues.Text.IsNotEmptyOrWhiteSpace AndAlso lstUP.SelectedItems(0).Tag <> UPType.Text OrElse isMultiline Then
                    Me.ShowMsgBox("Aktuell werden nur einzeilige Textwerte für die Combobox unterstützt.{0}{0}Die Anpassungen werden NICHT übernommen.{0}{0}Legen Sie eine neue Variable an um die Combobox nutzen zu können.{0}{0}Sollten Sie Interesse an anderen Werten haben schicken Sie uns bitte eine E-Mail an info@support.example".FormatWith(vbNewLine))
                    Exit Sub
                End If

                lstUP.SelectedItems(0).ToolTipText = txtUPCBOValues.Text
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chkMultiline_KeyPress(sender As Object, e As KeyPressEventArgs) Handles chkMultiline.KeyPress
        If e.KeyChar = vbCr And cmdAdd.Enabled = True Then

            cmdAdd_Click()

        End If
    End Sub

    ''' <summary>
    ''' Builds the dataset from the current rows and shows it in the preview dialog. The button is
    ''' enabled only when rows exist.
    ''' </summary>
    Private Sub cmdVorschau_Click(sender As Object, e As EventArgs) Handles cmdVorschau.Click
        Using frm As New Infodesk.Forms.UserPropertiesForm(DSCreate.UserProperty)
            frm.ShowDialog()
        End Using
    End Sub


    ''' <summary>
    ''' Converts each list row into one UserPropertyRow and returns Nothing when the list is empty.
    ''' The name gets a "UP" prefix, which DSLoad strips with Substring(2). Date and Time both map
    ''' to olDateTime and differ only in Format, which DSLoad uses to tell them apart.
    ''' </summary>
    Friend Function DSCreate() As dsUserProperties
        If lstUP.Items.Count = 0 Then Return Nothing
        Dim ds As New dsUserProperties

        For Each item As ListViewItem In lstUP.Items
            Dim row As dsUserProperties.UserPropertyRow
            row = ds.Tables(0).NewRow

            With row
                .Name = "UP" & item.Text
                If item.SubItems(2).Text = "X" Then
                    .Multiline = True
                Else
                    .Multiline = False
                End If

                .Caption = item.SubItems(3).Text

                Select Case CType(item.Tag, UPType)
                    Case UPType.Currency
                        .Type = Microsoft.Office.Interop.Outlook.OlUserPropertyType.olCurrency
                    Case UPType.Date
                        .Type = Microsoft.Office.Interop.Outlook.OlUserPropertyType.olDateTime
                        .Format = 9
                    Case UPType.Integer
                        .Type = Microsoft.Office.Interop.Outlook.OlUserPropertyType.olInteger
                    Case UPType.Number
                        .Type = Microsoft.Office.Interop.Outlook.OlUserPropertyType.olNumber
                    Case UPType.Text
                        .Type = Microsoft.Office.Interop.Outlook.OlUserPropertyType.olText
                    Case UPType.Time
                        .Type = Microsoft.Office.Interop.Outlook.OlUserPropertyType.olDateTime
                        .Format = 16
                    Case UPType.YesNo
                        .Type = Microsoft.Office.Interop.Outlook.OlUserPropertyType.olYesNo
                End Select
            End With

            If item.ToolTipText.IsNotEmptyOrWhiteSpace Then
                Dim cboValues As String
                ' Splitting on ";" and rejoining with ";" reproduces the text. For example, "a;b"
                ' becomes a and b, then "a;b;", and trimming the last ";" gives "a;b" again.
                Dim arr = item.ToolTipText.Split(";")
                cboValues = ""
                arr.ForEach(Sub(dd)
                                cboValues &= dd & ";"
                            End Sub)
                If cboValues.EndsWith(";") Then
                    cboValues = cboValues.Substring(0, cboValues.Length - 1)
                End If
                row.CBOValues = cboValues
            End If

            ds.Tables(0).Rows.Add(row)
        Next

        Return ds

    End Function

    ''' <summary>
    ''' Appends one list row per dataset row without clearing existing rows. It is the inverse of
    ''' DSCreate: the "UP" prefix is dropped, the Outlook type is mapped back to the cboTyp text and
    ''' UPType tag, and the multiline marker, caption and combobox values are restored.
    ''' </summary>
    Friend Sub DSLoad(ds As dsUserProperties)

        For Each r As dsUserProperties.UserPropertyRow In ds.Tables(0).Rows
            Dim item As New ListViewItem(r.Name.Substring(2))

            Select Case CType(r.Type, Microsoft.Office.Interop.Outlook.OlUserPropertyType)
                Case Microsoft.Office.Interop.Outlook.OlUserPropertyType.olCurrency
                    item.SubItems.Add(cboTyp.Items(UPType.Currency))
                    item.Tag = UPType.Currency
                Case Microsoft.Office.Interop.Outlook.OlUserPropertyType.olDateTime
                    ' Only the Format value separates a Date property from a Time property,
                    ' because both use olDateTime.
                    If r.Format = 9 Then
                        item.SubItems.Add(cboTyp.Items(UPType.Date))
                        item.Tag = UPType.Date
                    End If
                    If r.Format = 16 Then
                        item.SubItems.Add(cboTyp.Items(UPType.Time))
                        item.Tag = UPType.Time
                    End If
                Case Microsoft.Office.Interop.Outlook.OlUserPropertyType.olInteger
                    item.SubItems.Add(cboTyp.Items(UPType.Integer))
                    item.Tag = UPType.Integer
                Case Microsoft.Office.Interop.Outlook.OlUserPropertyType.olNumber
                    item.SubItems.Add(cboTyp.Items(UPType.Number))
                    item.Tag = UPType.Number
                Case Microsoft.Office.Interop.Outlook.OlUserPropertyType.olText
                    item.SubItems.Add(cboTyp.Items(UPType.Text))
                    item.Tag = UPType.Text
                Case Microsoft.Office.Interop.Outlook.OlUserPropertyType.olYesNo
                    item.SubItems.Add(cboTyp.Items(UPType.YesNo))
                    item.Tag = UPType.YesNo
                Case 2
                Case 4
            End Select


            If r.Multiline Then
                item.SubItems.Add("X")
            Else
                item.SubItems.Add("")
            End If

            ' A null caption becomes an empty column, so the caption stays at SubItems(3), which
            ' other handlers index.
            If r.IsCaptionNull Then
                item.SubItems.Add("")
            Else
                item.SubItems.Add(r.Caption)
            End If

            If Not r.IsCBOValuesNull AndAlso r.CBOValues?.ToString.IsNotEmptyOrWhiteSpace Then
                item.ToolTipText = r.CBOValues
            End If
            lstUP.Items.Add(item)

        Next

        ' Enables preview without checking the row count.
        cmdVorschau.Enabled = True
    End Sub

    Private Sub lstUP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstUP.SelectedIndexChanged
        ' Selecting a row loads its caption and values into the edit boxes and clears the name
        ' box, so the form edits that row instead of adding a new one.
        If lstUP.SelectedItems.Count > 0 Then
            cmdRemove.Enabled = True
            cmdUp.Enabled = True
            cmdDown.Enabled = True
            txtUPCaption.Text = lstUP.SelectedItems(0).SubItems(3).Text
            txtUPCBOValues.Text = lstUP.SelectedItems(0).ToolTipText
            txtUP.Text = ""
        Else
            cmdRemove.Enabled = False
            cmdUp.Enabled = False
            cmdDown.Enabled = False
        End If
    End Sub


    Private Sub cboSendOptions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSendOptions.SelectedIndexChanged
        ' isFormOpen keeps selection changes made while the form is being filled from being
        ' written back to the configuration. The selected index itself is what gets stored.
        If isFormOpen Then
            Common.OIConfig.SendOptions.SendVorgangChange = cboSendOptions.SelectedIndex
        End If
    End Sub

    Private Sub cboSendOptionsContact_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSendOptionsContact.SelectedIndexChanged
        If isFormOpen Then
            Common.OIConfig.SendOptions.SendContactChange = cboSendOptionsContact.SelectedIndex
        End If
    End Sub

    Private Sub cboMailTemplates_Click(sender As Object, e As EventArgs) Handles cboMailTemplates.Click
        ' Templates are read lazily on the first click while the list is still empty.
        If cboMailTemplates.Items.Count = 0 Then
            ReadMailTemplates()
        End If
    End Sub

    Private Sub cmdSignatureUpload_Click(sender As Object, e As EventArgs) Handles cmdSignatureUpload.Click
        Try
            Dim pathSource = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Signatures"
            Dim pathDest As String
            pathDest = txtVorlagen.Text & "\E-Mail-Vorlagen"

            ' The target folder is created if needed. It is then tested for write access by
            ' writing and deleting an empty "check" file, so that a read-only share is reported
            ' before anything is deleted.
            Try
                If Not Directory.Exists(pathDest) Then
                    Directory.CreateDirectory(pathDest)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try

            Try
                Dim f = pathDest & "\check"
                My.Computer.FileSystem.WriteAllText(f, "", False)
                My.Computer.FileSystem.DeleteFile(f)
            Catch ex As Exception
                MsgBox("Sie haben keine Zugriffsbrechtigung auf das Verzeichnis " & pathDest & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try

            ' The destination is emptied first, so signatures removed locally also disappear from
            ' the shared folder. Then the local signature tree is copied over.
            ' A failure in either step has been reported there and stops the upload.
            If Not DeleteSignatures() Then Exit Sub
            If Not CopyFiles(pathSource, pathDest) Then Exit Sub


            MsgBox("Signaturen wurden veröffentlicht!", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine & vbNewLine & "Log:" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every file under the shared signature folder and then every subfolder. The first
    ''' failure is shown and ends the function, which then returns the default False. Only a full
    ''' pass returns True.
    ''' </summary>
    Private Function DeleteSignatures() As Boolean
        Try
            Dim path As String
            path = txtVorlagen.Text & "\E-Mail-Vorlagen"

            Dim lstfiles As ReadOnlyCollection(Of String)
            Dim lstDirs As ReadOnlyCollection(Of String)

            lstfiles = My.Computer.FileSystem.GetFiles(path, FileIO.SearchOption.SearchAllSubDirectories, "*.*")
            For Each pathF In lstfiles
                Try
                    File.Delete(pathF)
                Catch ex As Exception
                    MsgBox(ex.Message & vbNewLine & vbNewLine & "Log:" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
                    Exit Function
                End Try
            Next

            lstDirs = My.Computer.FileSystem.GetDirectories(path)
            For Each pathD In lstDirs
                Try
                    Directory.Delete(pathD, True)
                Catch ex As Exception
                    MsgBox(ex.Message & vbNewLine & vbNewLine & "Log:" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
                    Exit Function
                End Try
            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine & vbNewLine & "Log:" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Function


    ''' <summary>
    ''' Recursively mirrors pathSource into pathDest, overwriting existing files. Subfolders are
    ''' handled depth-first before the files of the current folder. Any exception is shown and the
    ''' function returns the default False, which also stops the caller's loop in the recursion.
    ''' </summary>
    Private Function CopyFiles(pathSource As String, pathDest As String) As Boolean
        Try
            Dim s As String
            For Each s In Directory.GetDirectories(pathSource)
                ' For example, "...\Signatures\Sig1" gives "\Sig1", which is appended to pathDest.
                Dim d = pathDest & "\" & Path.GetFileName(s)

                If Not Directory.Exists(d) Then
                    Directory.CreateDirectory(d)
                End If

                If Not CopyFiles(s, d) Then Return False
            Next s

            For Each pathF In Directory.GetFiles(pathSource)
                File.Copy(pathF, pathDest & "\" & Path.GetFileName(pathF), True)
            Next pathF
            Return True

        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine & vbNewLine & "Log:" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Function


    ''' <summary>
    ''' Every text change in the path box triggers a reload. LoadMDB ignores paths that do not end
    ''' in .xml.
    ''' </summary>
    Private Sub txtStammdaten_TextChanged(sender As Object, e As EventArgs) Handles txtStammdaten.TextChanged
        LoadMDB()
    End Sub

    Public Sub LoadMDB()
        If Not isFormOpen Then
            Exit Sub
        Else
            Dim fi = String.Empty
            Try
                Dim mdbpath = txtStammdaten.Text
                ' The extension check is case-insensitive because of ToLower. Missing files are
                ' skipped silently.
                If System.IO.Path.GetExtension(mdbpath).ToLower <> ".xml" Then Exit Sub
                If System.IO.File.Exists(mdbpath) Then
                    Dim i = 1
                    ' Derives an unused .xml name from a temp file name. For example, "X.tmp"
                    ' becomes "X1.xml", then "X2.xml" if that exists, and so on.
                    Do
                        fi = My.Computer.FileSystem.GetTempFileName
                        ' Only the name is used, so the empty file GetTempFileName creates goes.
                        System.IO.File.Delete(fi)
                        fi = String.Format("{0}{1}.xml", fi.Substring(0, fi.LastIndexOf(".")), i)
                        i += 1
                    Loop Until Not System.IO.File.Exists(fi)

                    System.IO.File.Copy(mdbpath, fi)
                    System.IO.File.SetAttributes(fi, IO.FileAttributes.Normal)

                    ' The master data is loaded into the shared Common.MDB from the path the user
                    ' entered.
                    Common.MDB = MasterData.LoadMasterData(mdbpath)

                    ' The working-time combobox lists the Workings by Name, and then the
                    ' configured standard is selected.
                    cboInfodeskTimeStandard.DataSource = Common.MDB.Workings

                    cboInfodeskTimeStandard.DisplayMember = "Name"
                    cboInfodeskTimeStandard.ValueMember = "Name"

                    cboInfodeskTimeStandard.SelectedItem = Common.OIConfig.InfodeskTime.KSStandard
                    cboInfodeskTimeStandard.SelectedText = Common.OIConfig.InfodeskTime.KSStandard
                End If


            Catch ex As Exception
                Common.ShowError(ex, False)
            Finally
                Try
                    IO.File.Delete(fi)
                Catch ex As Exception
                End Try
            End Try
        End If

    End Sub

    Private Sub VorgangArrayDataGridView_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles VorgangArrayDataGridView.DataError
        ' Marks grid data errors as handled, so the grid raises no exception for bad cell values.
        e.Cancel = True
    End Sub

    Private Sub KontaktToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KontaktToolStripMenuItem.Click
        Infodesk.Forms.ContactFormController.ShowFormForCustomize()
    End Sub

    Private Sub VorgangToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorgangToolStripMenuItem.Click
        Infodesk.Forms.ActivityFormController.ShowFormForCustomize()
    End Sub

    Private Sub SpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeichernToolStripMenuItem.Click
        ' Saves run in sequence. The first exception stops the remaining saves and is shown.
        Try
            SaveProfile()
            SaveFileNameParts()
            SaveMailSubjectIndex()
            SaveInfodeskPhoneConfig()
            settings.Save(Me)
        Catch ex As Exception
            Common.ShowError(ex)
        End Try


    End Sub

End Class
End Namespace
