Imports Infodesk.Core
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports FolderConfig = Infodesk.Core.Configuration.Config.OutlookConfig.OLFolderConfig

Namespace Infodesk.Forms
  ''' <summary>The Outlook form of the Infodesk contacts (message class IPM.Contact.Infodesk).</summary>
  Public NotInheritable Class ContactFormController
    Public Const MessageClass As String = "IPM.Contact.Infodesk"

    Private Sub New()
    End Sub

    ''' <summary>Opens the contact form in Outlook, in the configured address folder, for the user to design it.</summary>
    Public Shared Sub ShowFormForCustomize()
      OutlookForms.ShowForCustomize(MessageClass, Common.OIConfig?.Outlook?.Adresse, Outlook.OlDefaultFolders.olFolderContacts)
    End Sub
  End Class

  ''' <summary>The Outlook form of the Infodesk activities, the tasks (message class IPM.Task.Infodesk).</summary>
  Public NotInheritable Class ActivityFormController
    Public Const MessageClass As String = "IPM.Task.Infodesk"

    Private Sub New()
    End Sub

    ''' <summary>Opens the activity form in Outlook, in the configured task folder, for the user to design it.</summary>
    Public Shared Sub ShowFormForCustomize()
      OutlookForms.ShowForCustomize(MessageClass, Common.OIConfig?.Outlook?.Vorgang, Outlook.OlDefaultFolders.olFolderTasks)
    End Sub
  End Class

  Friend Module OutlookForms

    ''' <summary>
    ''' Makes a new item of messageClass in the configured folder (by entry id, else by path; else the
    ''' default folder of kind) and opens it in Outlook, where the form is designed. Errors are shown.
    ''' </summary>
    Friend Sub ShowForCustomize(messageClass As String, folderConfig As FolderConfig, kind As Outlook.OlDefaultFolders)
      Try
        Dim folder As Outlook.Folder = If(FindFolder(folderConfig), OutlookInstance.Session.GetDefaultFolder(kind))
        ' Items.Add takes the message class of a custom form; bound late, as Outlook's object model allows.
        Dim items As Object = folder.Items
        Dim item As Object = items.Add(messageClass)
        item.Display()
      Catch ex As Exception
        ShowError(ex, True, $"Das Formular {messageClass} konnte nicht zum Entwerfen geöffnet werden.")
      End Try
    End Sub

    ''' <summary>
    ''' The configured folder: its path (found through MAPI when an entry id is stored, else the stored
    ''' path) followed from the stores down; Nothing when it names none or is not found.
    ''' </summary>
    Private Function FindFolder(folderConfig As FolderConfig) As Outlook.Folder
      If folderConfig Is Nothing Then Return Nothing
      Dim folderPath As String = folderConfig.FolderPath
      If Not String.IsNullOrWhiteSpace(folderConfig.EntryID) Then
        Dim byId As Redemption.RDOFolder2 = RDOSession.GetFolderFromIDEx(folderConfig.EntryID, folderConfig.StoreID)
        If byId IsNot Nothing Then
          folderPath = byId.FolderPath
          byId.ReleaseCom()
        End If
      End If
      Dim folder As Outlook.Folder = Nothing
      For Each name In If(folderPath, "").Split({"\"c}, StringSplitOptions.RemoveEmptyEntries)
        Dim folders As Outlook.Folders = If(folder Is Nothing, OutlookInstance.Session.Folders, folder.Folders)
        folder = folders.Cast(Of Outlook.Folder)().FirstOrDefault(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
        If folder Is Nothing Then Return Nothing
      Next
      Return folder
    End Function

  End Module
End Namespace
