' Reassigns task items from one responsible user to another: each item whose VorgangZustaendig
' string property equals the old name gets the new name written and saved. Both buttons validate
' the names, ask for confirmation, disable themselves and start a BackgroundWorker. The worker
' gets either a folder path picked in a dialog or Nothing, which means all configured task
' folders. It opens its own RDO session, walks the matching entry IDs of each folder and reports
' every entry so the progress bar steps once. Completion re-enables the buttons, closing the form
' cancels the run, and helper methods marshal UI changes through BeginInvoke.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports Infodesk.Core
Imports Infodesk.Core.Configuration.Config.OutlookConfig
Imports Infodesk.Core.Items
Imports Redemption

Namespace AlroNex
Public Class frmChangeOIUser

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Runs after InitializeComponent because it fills the two combo editors, which must
        ' already exist; without a loaded MDB the lists stay empty.
        LoadOIUserInCbo()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below bind DoWork, ProgressChanged and
    ''' RunWorkerCompleted to this one worker instance.
    ''' </summary>
    Private WithEvents oiUserChanger As New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' These delegates let the UI helpers re-post themselves to the UI thread when the worker
    ''' thread calls them.
    ''' </summary>
    Public Delegate Sub DelEnableBtn(ByVal enable As Boolean)
    Public Delegate Sub DelActivateForm()
    Private Delegate Sub DelSetProgressBar(ByVal max As Integer)
    Private Delegate Sub DelPerformStep()

    ''' <summary>
    ''' Called from the worker once per folder: resets the bar to zero, sets its maximum to that
    ''' folder's match count and shows the count in lblMax. When called off the UI thread it queues
    ''' itself with BeginInvoke and returns at once.
    ''' </summary>
    Private Sub SetProgressBar(max As Integer)
        If Me.ProgressBarControl1.InvokeRequired Then
            Dim del As New DelSetProgressBar(AddressOf SetProgressBar)
            Me.BeginInvoke(del, max)
            Return
        End If

        Me.ProgressBarControl1.EditValue = 0
        Me.ProgressBarControl1.Properties.Maximum = max
        Me.lblMax.Text = max
        Me.lblMax.Visible = True
        Me.lblMin.Visible = True
    End Sub

    Private Sub ActivateForm()
        If InvokeRequired Then
            Dim del As New DelActivateForm(AddressOf ActivateForm)
            Me.BeginInvoke(del)
            Return
        End If

        Activate()
    End Sub

    ''' <summary>
    ''' Toggles both start buttons together, so no second run can start while the worker is busy.
    ''' RunWorkerAsync would throw on a busy worker.
    ''' </summary>
    Private Sub EnableBtn(ByVal enable As Boolean)
        If InvokeRequired Then
            Dim del As New DelEnableBtn(AddressOf EnableBtn)
            Me.BeginInvoke(del, enable)
            Return
        End If

        cmdFolderTask.Enabled = enable
        cmdFolderTaskAll.Enabled = enable
    End Sub

    ''' <summary>
    ''' Advances the bar by one step per processed entry; it takes no progress value, since the
    ''' worker always reports 0.
    ''' </summary>
    Private Sub PerformStep()
        If Me.ProgressBarControl1.InvokeRequired Then
            Dim del As New DelPerformStep(AddressOf PerformStep)
            Me.BeginInvoke(del)
            Return
        End If

        Me.ProgressBarControl1.PerformStep()
    End Sub

    Private Sub LoadOIUserInCbo()
        If Common.MDB.IsNotNull Then
            Dim users As String() = Common.MDB.Users.Select(Function(x) x.Name).ToArray()
            txtOldValue.Properties.Items.AddRange(users)
            txtNewValue.Properties.Items.AddRange(users)
        End If
    End Sub

    Private Sub DoWorkOIUserChanger(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles oiUserChanger.DoWork

        Dim oldValue As String = Me.txtOldValue.Text
        Dim folder As RDOFolder2 = Nothing
        Dim session As RDOSession = Nothing
        Dim newValue As String = Me.txtNewValue.Text
        ' Nothing when all task folders are to be processed, because ChangeOIUserInTaskFolder
        ' leaves folderPath unset in that case.
        Dim folderPath As String = TryCast(e.Argument, String)
        Try
            Dim propZustaendig As String = RDOExtension.GetDASLProp(TagTypes.String, "VorgangZustaendig")
            ' The lambda captures the variable folder, not its value, so each call works on
            ' whichever folder was assigned just before it. Errors it catches are shown but do not
            ' set e.Cancel, so the run continues with the next folder.
            Dim progress As Action = Sub()
                                         Dim mail As RDOMail = Nothing
                                         Try
                                             ' Single quotes in the old name are doubled so the
                                             ' restriction stays well formed, e.g. O'Brien becomes
                                             ' 'O''Brien' inside the WHERE clause.
                                             Dim filter As String = "WHERE {0} = '{1}'".FormatWith(RDOExtension.GetDASLPropFilter("VorgangZustaendig", TagTypes.String), Replace(oldValue, "'", "''"))
                                             Dim storeID As String = folder.StoreID
                                             Try
                                                 ' Closing the form cancels the run before the next
                                                 ' folder or entry touches it.
                                                 If oiUserChanger.CancellationPending Then e.Cancel = True : Return
                                                 ' The bar maximum is the number of items matching
                                                 ' the filter before any of them is changed.
                                                 SetProgressBar(folder.GetCount(filter))
                                                 For Each entryID As String In folder.GetEntryIDs(filter)
                                                     If oiUserChanger.CancellationPending Then e.Cancel = True : Exit For
                                                     Try
                                                         ' Each item is opened by entry ID in the folder's
                                                         ' store and written through the DASL property name
                                                         ' from propZustaendig.
                                                         mail = session.GetMessageFromID(entryID, storeID)
                                                         mail(propZustaendig) = newValue
                                                         mail.Save()
                                                     Catch ex As Exception
                                                         ex.Save("")
                                                     Finally
                                                         mail.ReleaseCom()
                                                         ' Runs in Finally, so failed items also advance the
                                                         ' bar. With three matches of which one fails to
                                                         ' save, the bar still ends at 3.
                                                         oiUserChanger.ReportProgress(0)
                                                     End Try
                                                 Next
                                             Finally
                                                 folder.ReleaseCom()
                                             End Try
                                         Catch ex As Exception
                                             ex.Show("")
                                         End Try
                                     End Sub

            ' The worker logs on with its own session instead of Common.RDOSession, and the outer
            ' Finally logs it off and releases it.
            session = RDOLoader.CreateRDOSession
            session.Logon()
            If folderPath.IsNotEmpty Then
                '** Hole Ordner von RDOFolder, setze Ort-Label
                Me.RunInUIThread(Sub()
                                     Me.LabelControlFolderPath.Text = folderPath
                                 End Sub)


                '***** Alle Vorgänge bearbeiten
                folder = session.GetFolderFromPath(folderPath)
                progress()
            Else
                ' Folder lookup tries the configured EntryID first and falls back to the folder
                ' path.
                For Each taskFolderConfig As OLFolderConfig In Common.OIConfig.Outlook.GetTaskFolders()
                    ' release last folder to avoid memory leaks
                    folder.ReleaseCom()
                    If oiUserChanger.CancellationPending Then e.Cancel = True : Exit For

                    Me.RunInUIThread(Sub()
                                         Me.LabelControlFolderPath.Text = taskFolderConfig.FolderPath
                                     End Sub)

                    ' Get next folder
                    folder = session.GetFolderFromIDEx(taskFolderConfig.EntryID)
                    If folder.IsNull Then
                        folder = session.GetFolderFromPathEx(taskFolderConfig.FolderPath)
                    End If
                    'Check for errors
                    Dim errMsg As String = "Der Ordnerpfad {0} konnte nicht aufgelöst oder Sie haben nicht die erforderliche Berechtigung!".FormatWith(taskFolderConfig.FolderPath)
                    ' Throws when neither lookup found the folder; the exception leaves the loop,
                    ' so the remaining folders are skipped and the outer Catch cancels the run.
                    folder.ExceptionIfNullOrEmpty(errMsg, "folder")
                    progress()
                Next
            End If


        Catch ex As Exception
            ' Setting e.Cancel here makes RunWorkerCompleted skip the success message.
            Common.ShowError(ex, True, "")
            e.Cancel = True
        Finally
            Try
                If session.LoggedOn Then session.Logoff()
            Catch ex As Exception
                ' Logoff failed, probably because there where no logon before (can happen in debug-mode)
            End Try
            session.ReleaseCom()
        End Try
    End Sub

    ''' <summary>
    ''' Passing True skips the folder dialog, so the worker receives Nothing as its argument.
    ''' </summary>
    Private Sub ChangeOIUserInTaskFolderAll()
        ChangeOIUserInTaskFolder(True)
    End Sub

    Private Sub ChangeOIUserInTaskFolder(Optional ByVal all As Boolean = False)
        Try
            Dim folderPath As String

            Common.InitializeMAPISession(0)
            ActivateForm()

            ' Must be set before the run starts, otherwise ReportProgress and CancelAsync throw.
            oiUserChanger.WorkerReportsProgress = True
            oiUserChanger.WorkerSupportsCancellation = True

            '** Hole Ordner über Dialog
            If Not all Then
                Dim folder As RDOFolder2 = Common.RDOSession.PickFolder
                ' A cancelled picker starts no run, so the buttons disabled by the click handler
                ' are re-enabled here.
                If folder.IsNull Then
                    EnableBtn(True)
                    Return
                Else
                    folderPath = folder.FolderPath
                End If
            End If

            oiUserChanger.RunWorkerAsync(folderPath)

        Catch ex As Exception
            Common.ShowError(ex, True, "")
            ' The run did not start, so nothing else enables the buttons again.
            EnableBtn(True)
        End Try

    End Sub

    Private Sub cmdFolderTask_Click(sender As Object, e As System.EventArgs) Handles cmdFolderTask.Click
        If CheckTxtOIUser() Then
            ' The notes label is shown with a Yes/No question whose default is No; answering No
            ' leaves the buttons enabled and starts nothing.
            If (Me.lblHinweise.Text & String.Format("{0}{0}Möchten Sie fortfahren?", vbNewLine)).ShowMsgBox(MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
            EnableBtn(False)
            Try
                ChangeOIUserInTaskFolder()
            Catch ex As Exception
                Common.ShowError(ex, True, "")
            End Try
        End If
    End Sub

    Private Sub cmdFolderTaskAll_Click(sender As Object, e As System.EventArgs) Handles cmdFolderTaskAll.Click
        If CheckTxtOIUser() Then
            If (Me.lblHinweise.Text & String.Format("{0}{0}Möchten Sie fortfahren?", vbNewLine)).ShowMsgBox(MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
            EnableBtn(False)
            Try
                ChangeOIUserInTaskFolderAll()
            Catch ex As Exception
                Common.ShowError(ex, True, "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Checks in a fixed order (new name empty, old name empty, both equal) and shows only the
    ''' first failing message. For example, "Meier" in both fields reports the third message.
    ''' </summary>
    Public Function CheckTxtOIUser() As Boolean
        If Me.txtNewValue.Text = "" Then
            Me.ShowMsgBox("Sie haben noch keinen neuen Benutzernamen angegeben!")
            Return False
        ElseIf Me.txtOldValue.Text = "" Then
            Me.ShowMsgBox("Sie haben noch keinen alten Benutzer eingeben!")
            Return False
        ElseIf Me.txtOldValue.Text = Me.txtNewValue.Text Then
            Me.ShowMsgBox("Bitte geben Sie zwei unterschiedliche Benutzernamen ein!")
            Return False
        End If

        Return True
    End Function

    Private Sub oiUserChanger_ProgressChanged(ByVal sender As Object, ByVal e As EventArgs) Handles oiUserChanger.ProgressChanged
        PerformStep()
    End Sub

    Private Sub oiUserChanger_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles oiUserChanger.RunWorkerCompleted
        ' Cancelled is true after a close-triggered cancel or a failure caught by the worker's
        ' outer Catch.
        If Not e.Cancelled Then
            Me.ShowMsgBox(String.Format("Der neue Benutzername wurde erfolgreich gesetzt.{0}{0}Ergänzen Sie den neuen Benutzer ggf. in den Stammdaten.", vbNewLine))
        End If
        EnableBtn(True)
    End Sub

    Private Sub frmChangeOIUser_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' A running worker stops before its next folder or entry. Any exception from
            ' CancelAsync is swallowed so closing the form proceeds.
            Me.oiUserChanger.CancelAsync()
        Catch : End Try
    End Sub

    Private Sub frmChangeOIUser_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Clears the folder label until the worker writes the path it is working on.
        Me.LabelControlFolderPath.Text = ""
    End Sub
End Class
End Namespace
