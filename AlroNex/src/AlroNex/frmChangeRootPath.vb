' Replaces an old root folder path with a new one inside Outlook items. The change applies to each
' item's body and to its BodyBackup and VorgangAttachments user properties. Three buttons choose
' the items: a whole folder picked in Outlook, the current explorer selection, or every open
' inspector. Each button runs its work on a new background thread after CheckTxtRoots has
' validated the two path boxes. Folder runs go through a FilePathChanger whose MessageSaved event
' steps the progress bar, while the other two go item by item through ChangeItem. Worker threads
' reach the controls only through the BeginInvoke wrappers.
Imports Infodesk.Core
Imports Infodesk.Core.Items
Imports PGK.Extensions
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors
Namespace AlroNex
Public Class frmChangeRootPath

#Region "Datenfelder"

    ''' <summary>
    ''' Declared WithEvents so MessageSaved can be handled below; the one instance is shared by
    ''' every folder run started from this form.
    ''' </summary>
    Private WithEvents filePathChanger As OutlookHelper.OutlookController.FilePathChanger = New OutlookHelper.OutlookController.FilePathChanger

#End Region

#Region "Funktionen und Methoden"

    ''' <summary>
    ''' Start is called on the worker thread, so this handler can run there; PerformStep moves the
    ''' step onto the UI thread.
    ''' </summary>
    Private Sub filePathChanger_MessageSaved(sender As Object, e As EventArgs) Handles filePathChanger.MessageSaved
        PerformStep()
    End Sub

    ''' <summary>
    ''' Called from worker threads. BeginInvoke returns at once, but posted calls run in order, so
    ''' the reset to zero and the new maximum land before any later PerformStep from the same
    ''' thread.
    ''' </summary>
    Private Sub SetProgressBar(max As Integer)
        If ProgressBarControl1.InvokeRequired Then
            Dim d As New DelSetProgressBar(AddressOf SetProgressBar)
            Me.BeginInvoke(d, New Object() {max})
        Else
            ProgressBarControl1.EditValue = 0
            ProgressBarControl1.Properties.Maximum = max
            lblMax.Text = max
            lblMax.Visible = True
            lblMin.Visible = True
        End If
    End Sub
    Private Delegate Sub DelSetProgressBar(max As Integer)

    Public Delegate Sub DelActivateForm()
    ''' <summary>
    ''' Brings the form back to the front after Outlook's picker or explorer window had the focus.
    ''' </summary>
    Private Sub ActivateForm()
        If InvokeRequired Then
            Dim d As New DelActivateForm(AddressOf ActivateForm)
            Me.BeginInvoke(d)
        Else
            Me.Activate()
        End If
    End Sub

    Public Delegate Sub DelEnableBtn(enable As Boolean)
    ''' <summary>
    ''' Used only by the folder run: the buttons are disabled before its thread starts and
    ''' re-enabled when it ends.
    ''' </summary>
    Private Sub EnableBtn(enable As Boolean)
        If InvokeRequired Then
            Dim d As New DelEnableBtn(AddressOf EnableBtn)
            Me.BeginInvoke(d, {enable})
        Else
            cmdOpenedTasks.Enabled = enable
            cmdSelectedTasks.Enabled = enable
        End If
    End Sub

    Private Delegate Sub DelPerformStep()
    Private Sub PerformStep()
        If ProgressBarControl1.InvokeRequired Then
            Dim d As New DelPerformStep(AddressOf PerformStep)
            Me.BeginInvoke(d)
        Else
            Me.ProgressBarControl1.PerformStep()
        End If
    End Sub

#Region "Methoden für cmdFolderTask"

    ''' <summary>
    ''' Worker-thread body for the folder button. The progress maximum is set once, to the folder's
    ''' item count. With several old roots the user confirms the list, shown one root per line.
    ''' Start then runs over the folder once per root, with each root trimmed and, like the new
    ''' root, normalised by CheckPath. A cancelled pick yields Nothing and skips everything but the
    ''' Finally.
    ''' </summary>
    Private Sub ChangeRootInTaskFolder()
        Try
            Dim folderOL As Outlook.Folder = GetOLFolderForChangeRootPath()
            If folderOL IsNot Nothing Then
                ActivateForm()
                SetProgressBar(folderOL.Items.Count)

                If txtOldRoot.Text.Contains(";") Then
                    If MsgBox("Es wurden mehrere Pfade für den alten Rootpfad angegeben.{0}{0}{1}{0}{0}Sollen alle geändert werden?".FormatWith(vbNewLine, Me.txtOldRoot.Text.Replace(";", vbNewLine)), MsgBoxStyle.YesNo,
                              "Outlook Elledex") = MsgBoxResult.Yes Then
                        For Each path As String In txtOldRoot.Text.Split(";")
                            Me.filePathChanger.Start(folderOL, Me.CheckPath(path.Trim), Me.CheckPath(Me.txtNewRoot.Text))
                        Next
                    End If
                Else
                    Me.filePathChanger.Start(folderOL, Me.CheckPath(Me.txtOldRoot.Text), Me.CheckPath(Me.txtNewRoot.Text))
                End If
                MsgBox(String.Format("Der Rootpfad wurde erfolgreich ersetzt!{0}{0}Bitte ergänzen Sie den neuen Pfad in der Konfiguration!", vbNewLine), MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ShowError(ex, True, "")
        Finally
            ' Only the selection and opened-item buttons are toggled, also after a cancelled pick
            ' or an error. cmdFolderTask stays enabled.
            EnableBtn(True)
        End Try
    End Sub
    ''' <summary>
    ''' Normalises a root so it ends in exactly one backslash, by appending one and collapsing
    ''' doubled backslashes. Both C:\Data and C:\Data\ give C:\Data\. For \\srv\share the collapse
    ''' gives \srv\share\, and the UNC backslash is then put back in front. The trailing backslash
    ''' keeps C:\Data\ from matching inside C:\Data2\.
    ''' </summary>
    Private Shared Function CheckPath(txt As String) As String
        txt = txt + "\"
        If txt.StartsWith("\\") Then
            Return "\" + txt.Replace("\\", "\")
        Else
            Return txt.Replace("\\", "\")
        End If
    End Function
    ''' <summary>
    ''' Attaches to Outlook and makes sure an explorer window exists, opening one on the Inbox if
    ''' none is active. It shows that window and lets the user pick a folder. PickFolder returns
    ''' Nothing when cancelled, as does this method after a reported error. Only the helper objects
    ''' are released here; the returned folder stays with the caller.
    ''' </summary>
    Private Shared Function GetOLFolderForChangeRootPath() As Outlook.Folder
        Dim outlookApp As Outlook.Application = Nothing
        Dim outlookNamespace As Outlook.NameSpace = Nothing
        Dim explorer As Outlook.Explorer = Nothing

        Try
            outlookApp = New Outlook.Application()

            outlookNamespace = outlookApp.Session

            ' The message box blocks this worker thread until it is closed, so the hint appears
            ' before the picker.
            MsgBox("Bitte wählen Sie einen Vorgangsordner aus!", MsgBoxStyle.Information)

            explorer = outlookApp.ActiveExplorer()
            If explorer Is Nothing Then
                explorer = outlookApp.Explorers.Add(outlookNamespace.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox), Outlook.OlFolderDisplayMode.olFolderDisplayNormal)
            End If
            explorer.Activate()
            Return CType(outlookNamespace.PickFolder(), Outlook.Folder)

        Catch ex As Exception
            ShowError(ex, True, "")
        Finally
            ReleaseComObject(explorer)
            ReleaseComObject(outlookNamespace)
            ReleaseComObject(outlookApp)
        End Try

        Return Nothing

    End Function

#End Region

#Region "Methoden für cmdSelectedTasks"

    ''' <summary>
    ''' The hint box is shown after the explorer is activated, and the selection is read only once
    ''' the box is closed. This lets the user select items in Outlook while the box is open. Returns
    ''' Nothing after a reported error.
    ''' </summary>
    Private Shared Function GetSelection() As Outlook.Selection
        Dim outlookApp As Outlook.Application = Nothing
        Dim outlookNamespace As Outlook.NameSpace = Nothing
        Dim explorer As Outlook.Explorer = Nothing

        Try
            outlookApp = New Outlook.Application()
            outlookNamespace = outlookApp.Session

            explorer = outlookApp.ActiveExplorer
            If explorer Is Nothing Then
                explorer = outlookApp.Explorers.Add(outlookNamespace.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox), Outlook.OlFolderDisplayMode.olFolderDisplayNormal)
            End If
            explorer.Activate()
            MsgBox("Bitte selektieren Sie die gewünschten Vorgänge aus!", MsgBoxStyle.Information)
            Return explorer.Selection
        Catch ex As Exception
            ShowError(ex, True, "")
        Finally
            ReleaseComObject(explorer)
            ReleaseComObject(outlookNamespace)
            ReleaseComObject(outlookApp)
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Worker-thread body for the selection button. Each selected item goes through ChangeItem,
    ''' which steps the bar and releases the item; the selection itself is released in Finally.
    ''' </summary>
    Public Sub ChangeSelection()
        Dim selection As Outlook.Selection = Nothing
        Try
            selection = GetSelection()
            SetProgressBar(selection.Count)
            ActivateForm()
            For Each item As Object In selection
                ChangeItem(item)
            Next
            MsgBox("Der Rootpfad wurde erfolgreich ersetzt!", MsgBoxStyle.Information)
        Catch ex As Exception
            ShowError(ex, True, "")
        Finally
            ReleaseComObject(selection)
        End Try
    End Sub

#End Region

#Region "Methoden für cmdOpenedTasks"

    ''' <summary>
    ''' Worker-thread body for the open-items button: changes the current item of every open
    ''' inspector window. With no inspectors it returns without a message, though Finally still
    ''' releases the objects.
    ''' </summary>
    Public Sub ChangeOpenedItems()
        Dim outlookApp As Outlook.Application = Nothing
        Dim inspectors As Outlook.Inspectors = Nothing
        Try
            outlookApp = New Outlook.Application()
            inspectors = outlookApp.Inspectors
            If inspectors.Count = 0 Then Return
            SetProgressBar(inspectors.Count)
            For Each inspector As Outlook.Inspector In inspectors
                ChangeItem(inspector.CurrentItem)
                ' ChangeItem has already released the current item; the inspector wrapper is
                ' released separately.
                ReleaseComObject(inspector)
            Next
            MsgBox("Der Rootpfad wurde erfolgreich ersetzt!", MsgBoxStyle.Information)
        Catch ex As System.Exception
            ShowError(ex, True, "")
        Finally
            ReleaseComObject(inspectors)
            ReleaseComObject(outlookApp)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Late-bound, so it takes any Outlook item that exposes UserProperties, Body and Save. Each
    ''' old root is applied in turn to the body and to both properties when present. Each text is
    ''' re-read on every pass, so the replacements accumulate. Example: with old roots C:\A;D:\B and
    ''' new root E:\N, "C:\A\x and D:\B\y" becomes "E:\N\x and E:\N\y". The item is saved only if
    ''' something changed, and the bar steps only without an exception. The item is released in
    ''' Finally, so callers must not use it afterwards.
    ''' </summary>
    Public Sub ChangeItem(item As Object)
        Dim oldBodyBackup As Outlook.UserProperty = Nothing
        Dim oldVorgangAttachments As Outlook.UserProperty = Nothing
        ' Read before the Try, so a failure here goes to the caller's handler instead of this
        ' method's.
        Dim uProps As Outlook.UserProperties = item.UserProperties

        Try
            oldBodyBackup = uProps.Find("BodyBackup")
            oldVorgangAttachments = uProps.Find("VorgangAttachments")
            Dim newRootPath As String = CheckPath(Me.txtNewRoot.Text)
            Dim itemSave As Boolean = False
            ' Several old roots may be separated by semicolons; each one is trimmed and replaced.
            For Each oldRoot As String In Me.txtOldRoot.Text.Split(";")
                Dim oldRootPath As String = CheckPath(oldRoot.Trim)
                Dim txt As String = item.Body
                If txt.Contains(oldRootPath) Then
                    item.Body = txt.Replace(oldRootPath, newRootPath)
                    itemSave = True
                End If
                If oldBodyBackup IsNot Nothing Then
                    txt = oldBodyBackup.Value
                    If txt.Contains(oldRootPath) Then
                        oldBodyBackup.Value = txt.Replace(oldRootPath, newRootPath)
                        itemSave = True
                    End If
                End If
                If oldVorgangAttachments IsNot Nothing Then
                    txt = oldVorgangAttachments.Value
                    If txt.Contains(oldRootPath) Then
                        oldVorgangAttachments.Value = txt.Replace(oldRootPath, newRootPath)
                        itemSave = True
                    End If
                End If
            Next
            If itemSave Then item.Save()
            PerformStep()
        Catch ex As Exception
            ShowError(ex, True, "")
        Finally
            ReleaseComObject(oldBodyBackup)
            ReleaseComObject(oldVorgangAttachments)
            ReleaseComObject(uProps)
            ReleaseComObject(item)
        End Try
    End Sub

#End Region

#Region "EventHandler"

    ''' <summary>
    ''' The confirmation defaults to No. Only this button disables the other two while it runs; the
    ''' selection and open-items buttons start their threads without doing so.
    ''' </summary>
    Private Sub cmdFolderTask_Click(sender As System.Object, e As System.EventArgs) Handles cmdFolderTask.Click
        If Not CheckTxtRoots() Then Exit Sub
        If MsgBox(Me.lblHinweise.Text + String.Format("{0}{0}Möchten Sie fortfahren?", vbNewLine), MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        EnableBtn(False)

        Try
            Dim Thread As New System.Threading.Thread(AddressOf ChangeRootInTaskFolder)
            Thread.Start()
        Catch ex As Exception
            ShowError(ex, True, "")
        End Try
    End Sub

    Private Sub cmdSelectedTasks_Click(sender As System.Object, e As System.EventArgs) Handles cmdSelectedTasks.Click
        If Not CheckTxtRoots() Then Exit Sub
        Dim Thread As New System.Threading.Thread(AddressOf ChangeSelection)
        Thread.Start()
    End Sub

    Private Sub cmdOpenedTasks_Click(sender As System.Object, e As System.EventArgs) Handles cmdOpenedTasks.Click
        If Not CheckTxtRoots() Then Exit Sub
        Dim Thread As New System.Threading.Thread(AddressOf ChangeOpenedItems)
        Thread.Start()
    End Sub


    ''' <summary>
    ''' Checks run in this order: both boxes are filled, the boxes differ, then the new root exists.
    ''' The boxes are compared as raw text, before CheckPath normalisation. Only the new root is
    ''' checked on disk, since the old box may hold a semicolon list. A missing new root can be
    ''' accepted with Ignore in the dialog. The dialog's checkbox can set
    ''' MainForm.DisableNewRootPathCheck, so later checks skip the disk test.
    ''' </summary>
    Public Function CheckTxtRoots() As Boolean
        If Me.txtOldRoot.Text = "" Then
            ShowMsgBox(Me, "Sie haben noch keinen alten Rootpfad eingeben!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        ElseIf Me.txtNewRoot.Text = "" Then
            ShowMsgBox(Me, "Sie haben noch keinen neuen Rootpfad ausgewählt!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        ElseIf Me.txtOldRoot.Text = Me.txtNewRoot.Text Then
            ShowMsgBox(Me, "Bitte geben Sie zwei unterschiedliche Pfade ein!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        ElseIf MainForm.DisableNewRootPathCheck Then
            Return True
        ElseIf Not IO.Directory.Exists(Me.txtNewRoot.Text) Then
            Using frm As New frmNewRootPathNotExists
                If frm.ShowDialog = DialogResult.Ignore Then
                    MainForm.DisableNewRootPathCheck = frm.CheckEditDisableNewRootPathCheck.Checked
                    Return True
                Else
                    Return False
                End If
            End Using
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' One handler serves both browse buttons. The sender decides which box receives the chosen
    ''' path, replacing any semicolon list already typed there.
    ''' </summary>
    Public Sub ShowFolderBrowseDialog(sender As Object, e As EventArgs) Handles cmdNewRoot.Click, cmdOldRoot.Click
        If Me.FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            If sender Is Me.cmdNewRoot Then Me.txtNewRoot.Text = Me.FolderBrowserDialog1.SelectedPath
            If sender Is Me.cmdOldRoot Then Me.txtOldRoot.Text = Me.FolderBrowserDialog1.SelectedPath
        End If

    End Sub

#End Region

#Region "ctor"

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        Me.InitializeComponent()

        ' Fügen Sie Initialisierungen unter dem InitializeComponent()-Aufruf hinzu.

    End Sub

#End Region

End Class
End Namespace
