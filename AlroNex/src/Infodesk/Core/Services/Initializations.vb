Imports System.IO
Imports Infodesk.Core.Properties
Imports Outlook = Microsoft.Office.Interop.Outlook

Namespace Infodesk.Core

  ''' <summary>Prepares Outlook Infodesk for the current user after an installation.</summary>
  Public Class Initializations

    ''' <summary>
    ''' Loads the configuration recorded in the registry and its master data, copies the
    ''' configuration into the user's working folder, creates the address, appointment and task
    ''' folders in Outlook where they are missing (saving their new ids) and updates the standard task
    ''' view. Throws when no configuration is recorded or found.
    ''' </summary>
    Public Sub Start()
      Dim configPath As String = GetOIConfigPathFromRegisty()
      If Not File.Exists(configPath) Then Throw New FileNotFoundException("Die Outlook Infodesk Konfiguration wurde nicht gefunden.", configPath)
      OIConfig = Configuration.Config.Load(configPath)
      If File.Exists(OIConfig.MasterDataPath) Then GetCurrentMDB(OIConfig.MasterDataPath)

      Directory.CreateDirectory(LocalWorkingPath)
      File.Copy(configPath, Path.Combine(LocalWorkingPath, Settings.ConfigFileName), True)

      Dim created As Boolean
      With OIConfig.Outlook
        created = EnsureFolder(.Adresse, Outlook.OlDefaultFolders.olFolderContacts) Or
                  EnsureFolder(.Termin, Outlook.OlDefaultFolders.olFolderCalendar) Or
                  EnsureFolder(.Vorgang, Outlook.OlDefaultFolders.olFolderTasks)
      End With
      If created Then OIConfig.Save()

      Configuration.Views.UpdateTaskViewStandard()
    End Sub

    ''' <summary>
    ''' Creates the configured folder (as a folder of kind) when neither its entry id nor its path
    ''' leads to a folder and its parent folder exists. Returns True when it made one.
    ''' </summary>
    Private Shared Function EnsureFolder(folderConfig As Configuration.Config.OutlookConfig.OLFolderConfig, kind As Outlook.OlDefaultFolders) As Boolean
      If folderConfig Is Nothing OrElse String.IsNullOrWhiteSpace(folderConfig.FolderPath) Then Return False
      Dim existing As Redemption.RDOFolder2 = If(RDOSession.GetFolderFromIDEx(folderConfig.EntryID), RDOSession.GetFolderFromPathEx(folderConfig.FolderPath))
      If existing IsNot Nothing Then
        existing.ReleaseCom()
        Return False
      End If

      Dim names As String() = folderConfig.FolderPath.Split({"\"c}, StringSplitOptions.RemoveEmptyEntries)
      If names.Length < 2 Then Return False
      Dim parent As Outlook.Folder = Nothing
      For Each name In names.Take(names.Length - 1)
        Dim folders As Outlook.Folders = If(parent Is Nothing, OutlookInstance.Session.Folders, parent.Folders)
        parent = folders.Cast(Of Outlook.Folder)().FirstOrDefault(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
        If parent Is Nothing Then Return False
      Next

      Dim folder As Outlook.Folder = parent.Folders.Add(names.Last(), kind)
      folderConfig.EntryID = folder.EntryID
      folderConfig.StoreID = folder.StoreID
      folderConfig.FolderPath = folder.FolderPath.Replace("\\", "")
      folder.ReleaseCom()
      Return True
    End Function

  End Class
End Namespace
