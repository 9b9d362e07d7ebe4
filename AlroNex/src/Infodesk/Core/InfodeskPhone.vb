Imports System.Xml.Serialization

Namespace Infodesk.Core.InfodeskPhone

  ''' <summary>Which contacts the phone module searches for a caller's number.</summary>
  Public Enum ContactsIndexTyp
    OutlookInfodesk = 0
    OutlookInfodeskPersKontakte = 1
    OutlookInfodeskAlleKontakte = 2
  End Enum

  Public Class OLFolderConfig
    Public Property FolderPath As String = ""
    Public Property EntryID As String = ""
    Public Property StoreID As String = ""
    Public Property FolderType As Integer
  End Class

  ''' <summary>
  ''' The configuration of Infodesk Phone, a plain XML file (root element "InfodeskPhoneConfig")
  ''' whose path is kept in the registry.
  ''' </summary>
  <XmlRoot("InfodeskPhoneConfig")>
  Public Class Config

    Public Property LizenzName As String = ""
    Public Property LizenzCodeV7 As String = ""
    Public Property ContactIndexTyp As ContactsIndexTyp = ContactsIndexTyp.OutlookInfodesk
    ''' <summary>Outlook folder of the call journal entries.</summary>
    Public Property JournalFolder As New OLFolderConfig
    ''' <summary>File folder of the call recordings.</summary>
    Public Property RecordingFolderPath As String = ""
    ' The settings that the phone tab's editors edit directly.
    Public Property TKName As String = ""
    Public Property IPPabx As String = ""
    Public Property Nebenstelle As String = ""
    Public Property AdditionalSignalizing As String = ""
    Public Property SearchNumberToRemove As String = ""
    Public Property SearchNumberToAddDialing As String = ""
    Public Property JournalCategorieIn As String = ""
    Public Property JournalCategorieOut As String = ""
    Public Property SQLServerName As String = ""
    Public Property SQLConnectionString As String = ""
    Public Property InternNumberLength As Integer
    Public Property NumbersLengthToSkipSignalized As Integer
    ''' <summary>When to open it during a call: 0 never, 1 when ringing, 2 when answered, 3 after the call.</summary>
    Public Property ShowMonitor As Integer
    Public Property OpenContact As Integer
    Public Property OpenEmail As Integer
    Public Property OpenOLTask As Integer
    Public Property OpenOIActivity As Integer
    Public Property OpenJournal As Integer
    Public Property DisableLyncStates As Boolean
    Public Property CreateJournal As Boolean
    Public Property RecordingStop As Boolean
    Public Property DisableRecordingDeviceCheck As Boolean
    Public Property UserCanEdit As Boolean
    Public Property DisableCallList As Boolean

    ''' <summary>Reads the configuration from path; a missing or broken file raises the error.</summary>
    Public Shared Function Load(path As String) As Config
      Return XmlFile.Read(Of Config)(path)
    End Function

    ''' <summary>Writes the configuration to path.</summary>
    Public Sub Save(path As String)
      XmlFile.Write(path, Me)
    End Sub
  End Class

End Namespace
