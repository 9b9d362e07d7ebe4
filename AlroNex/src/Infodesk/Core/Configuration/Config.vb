Imports System.Xml.Serialization

Namespace Infodesk.Core.Configuration
  ''' <summary>
  ''' The shared configuration of Outlook Infodesk ("Outlook Infodesk Config.xml"), kept as plain XML
  ''' (root element "Config"). Load remembers the file in ConfigPath, Save() writes it back there.
  ''' </summary>
  <XmlRoot("Config")>
  Partial Public Class Config

#Region "Allgemein"
    ''' <summary>The file this configuration was loaded from or last saved to (not stored in the file).</summary>
    <XmlIgnore>
    Public Property ConfigPath As String

    Public Property LizenzName As String = ""
    Public Property LizenzCodeV7 As String = ""
    Public Property LizenzCodeV12 As String = ""
    Public Property MasterDataPath As String = ""

    Public Property SignatureDelete As Boolean
    Public Property EnablePreFeatures As Boolean
    Public Property EnableTimeImport As Boolean
    Public Property SearchAutoIndexDocFolders As Boolean
    Public Property SearchRemote As Boolean
    Public Property UseLocalFolder As Boolean

    Public Property Documents As New DocumentConfig
    Public Property Outlook As New OutlookConfig
    Public Property AdrFeld As New AdrFeldBezAndUser
    Public Property SendOptions As New SendOptionsConfig
    Public Property InfodeskTime As New InfodeskTimeConfig
    Public Property SharePointConfigs As New List(Of SharepointConfig)
#End Region

#Region "Laden und Speichern"
    ''' <summary>
    ''' Reads the configuration from path. A file that can't be read or is no configuration gives
    ''' Nothing; the reason is written to the log.
    ''' </summary>
    Public Shared Function Load(path As String) As Config
      Try
        Dim cfg = XmlFile.Read(Of Config)(path)
        cfg.ConfigPath = path
        Return cfg
      Catch ex As Exception
        ex.Save($"Die Konfiguration {path} konnte nicht geladen werden.")
        Return Nothing
      End Try
    End Function

    ''' <summary>Writes the configuration back to ConfigPath.</summary>
    Public Sub Save()
      Save(ConfigPath)
    End Sub

    ''' <summary>
    ''' Writes the configuration to path and remembers it as ConfigPath.
    ''' </summary>
    Public Sub Save(path As String)
      If String.IsNullOrWhiteSpace(path) Then Throw New ArgumentNullException(NameOf(path), "Es ist kein Pfad für die Konfiguration angegeben.")
      XmlFile.Write(path, Me)
      ConfigPath = path
    End Sub

    ''' <summary>
    ''' Gives exactly count entries numbered 1 to count: the entry of each number is taken from
    ''' items when there is one, otherwise a new one is made. Entries with other numbers are dropped.
    ''' </summary>
    Friend Shared Function NumberedEntries(Of T As New)(items As IEnumerable(Of T), count As Integer,
                                                       getIndex As Func(Of T, Integer), setIndex As Action(Of T, Integer)) As T()
      Dim result(count - 1) As T
      For i = 1 To count
        Dim nr = i
        Dim entry = If(items, Enumerable.Empty(Of T)).FirstOrDefault(Function(x) x IsNot Nothing AndAlso getIndex(x) = nr)
        If entry Is Nothing Then
          entry = New T
          setIndex(entry, nr)
        End If
        result(i - 1) = entry
      Next
      Return result
    End Function
#End Region

#Region "Dokumente"
    Public Class DocumentConfig

      Public Enum SaveFormatDecryptedMessage
        Ask = 0
        Decrypted = 1
        Encrypted = 2
      End Enum

      Public Enum DocPDFConvertTyp
        Office = 0
        PDFCreator = 1
        Alternative_Convertion_Files = 2
      End Enum

      Public Const IndexCount As Integer = 6

      Public Property RootPath As String = ""
      Public Property TemplatePath As String = ""
      Public Property Betreff As String = ""
      Public Property AllowSpaceInDocPath As Boolean
      ''' <summary>Above 0: the subject is part of the document path.</summary>
      Public Property SubjectIsPath As Integer
      Public Property OIContactIDIsPath As Integer
      Public Property OITaskIDIsPath As Integer
      ''' <summary>Above 0: the index of that number holds the company.</summary>
      Public Property IndexIsFirma As Integer
      ''' <summary>Position in the form's list: the index belongs to the company or to the user.</summary>
      Public Property IndexIs As Integer
      Public Property SaveFormatDecryptedMSG As SaveFormatDecryptedMessage = SaveFormatDecryptedMessage.Ask
      Public Property DocPDFConvert As DocPDFConvertTyp = DocPDFConvertTyp.Office
      Public Property DocNameConfigValues As New DocNameConfig

      Private _index As IndexConfig() = NumberedEntries(Of IndexConfig)(Nothing, IndexCount, Function(x) x.Index, Sub(x, i) x.Index = i)

      ''' <summary>
      ''' The task indexes, always the entries 1 to 6 in this order. An array (not a list), so that
      ''' loading replaces the entries made by the constructor instead of adding to them.
      ''' </summary>
      Public Property Index As IndexConfig()
        Get
          Return _index
        End Get
        Set(value As IndexConfig())
          _index = NumberedEntries(value, IndexCount, Function(x) x.Index, Sub(x, i) x.Index = i)
        End Set
      End Property

      Public Class IndexConfig
        Public Property Index As Integer
        ''' <summary>Empty: the index is switched off.</summary>
        Public Property Name As String = ""
        Public Property IsDocPath As Boolean
        Public Property IsNotBlank As Boolean
        ''' <summary>Above 0: the index is part of the mail subject.</summary>
        Public Property MailSubjectIndexPosition As Integer
      End Class

      ''' <summary>Position of each part in a document's file name; 0 leaves the part out.</summary>
      Public Class DocNameConfig
        Public Property Firma As Integer
        Public Property Datum As Integer
        Public Property Index1 As Integer
        Public Property Index2 As Integer
        Public Property Index3 As Integer
        Public Property Index4 As Integer
        Public Property Index5 As Integer
        Public Property Index6 As Integer
        Public Property Lastname As Integer
        Public Property Subject As Integer
        Public Property Vorlage As Integer
        Public Property SubjectDocument As Integer
        Public Property OITaskID As Integer
        Public Property EntryDate As Integer
      End Class
    End Class
#End Region

#Region "Adressfelder"
    Public Class AdrFeldBezAndUser

      Public Const AdrFeldBezCount As Integer = 8
      Public Const AdrUserCount As Integer = 4

      Private _adrFeldBez As AdrFeldConfig() = NumberedEntries(Of AdrFeldConfig)(Nothing, AdrFeldBezCount, Function(x) x.Index, Sub(x, i) x.Index = i)
      Private _adrUser As AdrFeldConfig() = NumberedEntries(Of AdrFeldConfig)(Nothing, AdrUserCount, Function(x) x.Index, Sub(x, i) x.Index = i)

      ''' <summary>The labels of the address fields, always the entries 1 to 8.</summary>
      Public Property AdrFeldBez As AdrFeldConfig()
        Get
          Return _adrFeldBez
        End Get
        Set(value As AdrFeldConfig())
          _adrFeldBez = NumberedEntries(value, AdrFeldBezCount, Function(x) x.Index, Sub(x, i) x.Index = i)
        End Set
      End Property

      ''' <summary>The labels of the address user fields, always the entries 1 to 4.</summary>
      Public Property AdrUser As AdrFeldConfig()
        Get
          Return _adrUser
        End Get
        Set(value As AdrFeldConfig())
          _adrUser = NumberedEntries(value, AdrUserCount, Function(x) x.Index, Sub(x, i) x.Index = i)
        End Set
      End Property

      Public Class AdrFeldConfig
        Public Property Index As Integer
        ''' <summary>Empty: the field is switched off.</summary>
        Public Property Name As String = ""
        Public Property Check As Boolean
      End Class
    End Class
#End Region

#Region "Weitere Optionen"
    ''' <summary>Index of the send option chosen in the form's lists.</summary>
    Public Class SendOptionsConfig
      Public Property SendVorgangChange As Integer
      Public Property SendContactChange As Integer
    End Class

    Public Class InfodeskTimeConfig
      ''' <summary>Name of the standard working (Tätigkeit) from the master data.</summary>
      Public Property KSStandard As String = ""
      Public Property UsePrivateCalender As Boolean
    End Class

    ''' <summary>A document root and the SharePoint library it is shown in.</summary>
    Public Class SharepointConfig
      Public Property Root As String = ""
      Public Property SharepointRoot As String = ""
      Public Property SharepointSufffix As String = ""
    End Class

    Public Class UserPageOptions
      ''' <summary>Whether the user fields of a task are refreshed from its address.</summary>
      Public Enum RefreshOptions
        Always = 0
        Inquire = 1
        Never = 2
      End Enum
    End Class
#End Region

  End Class
End Namespace
