Imports Infodesk.Core
Imports Outlook = Microsoft.Office.Interop.Outlook

Namespace OutlookHelper.OutlookController
  ''' <summary>
  ''' Moves the document links of the items of an Outlook folder to a new root: the old root is
  ''' replaced in the body and in the user properties BodyBackup and VorgangAttachments, and an item
  ''' is saved only when one of them changed. MessageSaved is raised once per item, changed or not.
  ''' </summary>
  Public Class FilePathChanger

    ''' <summary>The user properties that hold document paths besides the body.</summary>
    Private Shared ReadOnly PathProperties As String() = {"BodyBackup", "VorgangAttachments"}

    ''' <summary>Raised after each item of the folder has been handled (it may run on a worker thread).</summary>
    Public Event MessageSaved As EventHandler

    ''' <summary>
    ''' Replaces oldRoot by newRoot in every item of folderOL. An item that fails is written to the
    ''' log and the others go on; afterwards an error tells how many failed.
    ''' </summary>
    Public Sub Start(folderOL As Outlook.Folder, oldRoot As String, newRoot As String)
      If folderOL Is Nothing Then Throw New ArgumentNullException(NameOf(folderOL), "Es ist kein Ordner angegeben.")
      If String.IsNullOrEmpty(oldRoot) Then Throw New ArgumentException("Es ist kein alter Rootpfad angegeben.", NameOf(oldRoot))
      Dim items As Outlook.Items = folderOL.Items
      Dim failed As Integer = 0
      Try
        For Each item As Object In items
          Try
            ChangeItem(item, oldRoot, If(newRoot, ""))
          Catch ex As Exception
            failed += 1
            ex.Save($"Der Rootpfad im Element '{ItemSubject(item)}' im Ordner {folderOL.FolderPath} konnte nicht ersetzt werden.")
          Finally
            ReleaseComObject(item)
          End Try
          RaiseEvent MessageSaved(Me, EventArgs.Empty)
        Next
      Finally
        ReleaseComObject(items)
      End Try
      If failed > 0 Then Throw New ApplicationException($"In {failed} Element(en) des Ordners {folderOL.FolderPath} konnte der Rootpfad nicht ersetzt werden (Einzelheiten im Fehlerprotokoll).")
    End Sub

    ''' <summary>Replaces the root in one item and saves it when something changed; True when saved.</summary>
    Private Shared Function ChangeItem(item As Object, oldRoot As String, newRoot As String) As Boolean
      Dim uProps As Object = item.UserProperties
      Try
        Dim changed As Boolean = False
        Dim body As String = Convert.ToString(item.Body)
        If body.Contains(oldRoot) Then
          item.Body = body.Replace(oldRoot, newRoot)
          changed = True
        End If
        For Each name In PathProperties
          Dim prop As Object = uProps.Find(name)
          If prop Is Nothing Then Continue For
          Try
            Dim txt As String = Convert.ToString(prop.Value)
            If txt.Contains(oldRoot) Then
              prop.Value = txt.Replace(oldRoot, newRoot)
              changed = True
            End If
          Finally
            ReleaseComObject(prop)
          End Try
        Next
        If changed Then item.Save()
        Return changed
      Finally
        ReleaseComObject(uProps)
      End Try
    End Function

    Private Shared Function ItemSubject(item As Object) As String
      Try
        Return Convert.ToString(item.Subject)
      Catch
        Return ""
      End Try
    End Function

  End Class
End Namespace
