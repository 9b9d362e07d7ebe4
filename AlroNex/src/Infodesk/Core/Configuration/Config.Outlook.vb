Namespace Infodesk.Core.Configuration
  Partial Public Class Config

    ''' <summary>
    ''' The Outlook folders Infodesk works with: one main folder per kind and the further folders of
    ''' each kind in the …Array lists.
    ''' </summary>
    Public Class OutlookConfig

      ''' <summary>The folder whose subfolders were sorted into the lists.</summary>
      Public Property Root As New OLFolderConfig
      Public Property Adresse As New OLFolderConfig
      Public Property Termin As New OLFolderConfig
      ''' <summary>Calendar of the time records (Zeitnachweise).</summary>
      Public Property TerminZN As New OLFolderConfig
      Public Property Vorgang As New OLFolderConfig

      Public Property AdresseArray As New List(Of OLFolderConfig)
      Public Property TerminArray As New List(Of OLFolderConfig)
      Public Property VorgangArray As New List(Of OLFolderConfig)

      ''' <summary>
      ''' Older configurations: every further task folder is an archive. Loading the form moves the
      ''' flag onto the entries and clears it.
      ''' </summary>
      Public Property VorgangArchiv As Boolean

      ''' <summary>
      ''' The main folders (address, appointment, time record, task) and all further folders,
      ''' without the root and without empty entries.
      ''' </summary>
      Public Function GetAllFolders() As IEnumerable(Of OLFolderConfig)
        Return {Adresse, Termin, TerminZN, Vorgang}.
          Concat(If(AdresseArray, New List(Of OLFolderConfig))).
          Concat(If(TerminArray, New List(Of OLFolderConfig))).
          Concat(If(VorgangArray, New List(Of OLFolderConfig))).
          Where(Function(x) x IsNot Nothing).ToList()
      End Function

      ''' <summary>
      ''' The task folders: the main one first, then the further ones; entries that name no folder
      ''' (neither EntryID nor FolderPath) are left out.
      ''' </summary>
      Public Function GetTaskFolders() As IEnumerable(Of OLFolderConfig)
        Return {Vorgang}.Concat(If(VorgangArray, New List(Of OLFolderConfig))).
          Where(Function(x) x IsNot Nothing AndAlso Not (String.IsNullOrWhiteSpace(x.EntryID) AndAlso String.IsNullOrWhiteSpace(x.FolderPath))).ToList()
      End Function

      Public Class OLFolderConfig
        Public Property FolderPath As String = ""
        Public Property EntryID As String = ""
        Public Property StoreID As String = ""
        ''' <summary>Document folder of this folder's items.</summary>
        Public Property DocPath As String = ""
        ''' <summary>Default item type of the folder (olAppointmentItem = 1, olContactItem = 2, olTaskItem = 3).</summary>
        Public Property FolderType As Integer
        Public Property StoreKind As Integer
        ''' <summary>Owner of a shared calendar.</summary>
        Public Property MailboxUserName As String = ""
        Public Property IsArchiv As Boolean
        Public Property HideArchiv As Boolean
      End Class
    End Class

  End Class
End Namespace
