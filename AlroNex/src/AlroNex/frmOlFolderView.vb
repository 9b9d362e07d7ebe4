' A form that shows a list of Outlook folder settings in GridView1 through
' FoldersArrayBindingSource and hands adding and removing to whoever handles its events. The add
' event passes the bound list itself, so the handler can append to it before the grid is
' refreshed. A further button lets the user pick people in a Redemption name dialog and adds or
' updates one entry for each person's shared default calendar. The Load handler shows that button
' only when the form is bound to OIConfig.Outlook.TerminArray.
Imports System.Collections.Generic
Imports DevExpress.XtraSplashScreen
Imports Infodesk.Core
Imports Infodesk.Core.Common.OIConfig
Imports Infodesk.Core.Configuration.Config
Imports Infodesk.Core.Configuration.Config.OutlookConfig
Imports Infodesk.Forms



Namespace AlroNex
Friend Class frmOlFolderView

    Public Class AddOlFolderEventArgs
        Inherits EventArgs
        Public Property FolderArray As ICollection(Of OLFolderConfig)
    End Class


    Public Event AddOlFolderEvent(sender As Object, e As AddOlFolderEventArgs)

    Public Event RemoveOlFolderEvent(sender As Object, e As EventArgs)

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        ' Rows are deleted before the event is raised, so handlers already see the shortened list.
        GridView1.DeleteSelectedRows()
        RaiseEvent RemoveOlFolderEvent(sender, e)
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' The handler receives the bound collection and may add to it directly.
        ' ResetBindings(False) then makes the grid re-read the list, while keeping its column
        ' layout.
        RaiseEvent AddOlFolderEvent(sender, New AddOlFolderEventArgs With {.FolderArray = FoldersArrayBindingSource.DataSource})
        FoldersArrayBindingSource.ResetBindings(False)
        Focus()
    End Sub


    Public Sub HideArchiveColumns()
        colHideArchiv.Visible = False
    End Sub

    Private Sub SimpleButtonAddUserCalender_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButtonAddUserCalender.Click
        Try


            Dim sess = RDOExtension.CreateRDOSession(True)
            Dim seldialog = sess.GetSelectNamesDialog
            seldialog.AllowMultipleSelection = True
            seldialog.NumberOfRecipientSelectors = 1
            seldialog.ToLabel = "Benutzer"
            seldialog.Display()
            For Each user As Redemption.RDORecipient In seldialog.Recipients
                Dim calender As Redemption.RDOFolder2
                Try
                    SplashScreenManager.ShowForm(Me, GetType(ProgressWaitForm), True, True, False)
                    SplashScreenManager.Default.SendCommand(ProgressWaitForm.WaitFormCommand.SetRange, seldialog.Recipients.Count)
                    SplashScreenManager.Default.SetWaitFormDescription("{0} wird hinzugefügt".FormatWith(user.Name))

                    calender = DirectCast(sess.GetSharedDefaultFolder(user, Redemption.rdoDefaultFolders.olFolderCalendar), Redemption.RDOFolder2)

                    ' An entry with the same EntryID is updated in place rather than added twice.
                    ' The lookup uses TerminArray while AddNew adds to the binding source; Load
                    ' ensures these are the same list whenever this button is visible.
                    Dim folder = OIConfig.Outlook.TerminArray.FirstOrDefault(Function(x) x.EntryID = calender.EntryID)
                    If folder.IsNull Then
                        folder = DirectCast(FoldersArrayBindingSource.AddNew, OLFolderConfig)
                    End If
                    With folder
                        .EntryID = calender.EntryID
                        .FolderPath = "{0}\{1}".FormatWith(user.Name, calender.Name)
                        .FolderType = calender.DefaultItemType
                        .MailboxUserName = user.Name
                        ' Store details get their own Try, so a failed store lookup is only logged
                        ' and the fields set above are kept.
                        Try
                            .StoreID = calender.StoreID
                            .StoreKind = calender.Store.StoreKind
                        Catch ex As Exception
                            ex.Save()
                        End Try
                    End With
                Catch ex As Exception
                    ' Any failure for one person, such as a calendar that is not shared, shows a
                    ' message and moves on to the next person.
                    Dim msg = "Der Kalender des Users '{0}' ist eventuell nicht freigegeben!".FormatWith(user.Name)
                    ex.Save(msg)
                    msg.ShowMsgBox
                Finally
                    ' COM references are released for each person, whether or not the calendar was
                    ' read.
                    calender.ReleaseCom()
                    user.ReleaseCom()
                    SplashScreenManager.Default.SendCommand(ProgressWaitForm.WaitFormCommand.HideProgress, Nothing)
                End Try
            Next

        Catch ex As Exception
            SplashScreenManager.CloseForm(False)
            ex.Show
        Finally
            SplashScreenManager.CloseForm(False)
            GridView1.RefreshData()
        End Try
    End Sub

    Private Sub frmOlFolderView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Reference equality is used here, so a copy of TerminArray would keep the button
            ' hidden.
            SimpleButtonAddUserCalender.Visible = FoldersArrayBindingSource.DataSource Is OIConfig.Outlook.TerminArray
        Catch ex As Exception
            ex.Show
        End Try
    End Sub
End Class
End Namespace
