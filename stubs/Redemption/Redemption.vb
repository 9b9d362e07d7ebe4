' Stand-in for the Redemption library (MAPI access to Outlook's stores): the members the programs call,
' over the Outlook stand-in's mail store kept in files (OutlookFileStore.MailStore). PickFolder answers
' like Outlook's ($OUTLOOK_PICKFOLDER); the select-names dialog offers the stores as mailbox owners, or
' takes $OUTLOOK_SELECTNAMES (names separated by ';', empty = Cancel).
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Outlook
Imports OutlookFileStore

Namespace Redemption

    Public Enum rdoItemType
        olMailItem = 0
        olAppointmentItem = 1
        olContactItem = 2
        olTaskItem = 3
    End Enum

    Public Enum rdoDefaultFolders
        olFolderInbox = 6
        olFolderCalendar = 9
        olFolderContacts = 10
        olFolderTasks = 13
    End Enum

    Public Enum TxStoreKind
        skUnknown = 0
        skPstAnsi = 1
        skPstUnicode = 2
        skPrimaryExchangeMailbox = 3
        skDelegateExchangeMailbox = 4
        skPublicFolders = 5
    End Enum

    <ComVisible(True), ProgId("Redemption.RDOSession")>
    Public Class RDOSession
        Private logged As Boolean

        Public ReadOnly Property LoggedOn As Boolean
            Get
                Return logged
            End Get
        End Property

        Public Sub Logon(Optional ProfileName As Object = Nothing, Optional Password As Object = Nothing, Optional ShowDialog As Object = Nothing, Optional NewSession As Object = Nothing, Optional ParentWindowHandle As Object = Nothing, Optional NoMail As Object = Nothing)
            logged = True
        End Sub

        Public Sub Logoff()
            logged = False
        End Sub

        ''' <summary>The folder chosen in the folder dialog (or $OUTLOOK_PICKFOLDER); Nothing on Cancel.</summary>
        Public Function PickFolder() As RDOFolder
            Dim f = MailStore.PickFolder()
            Return If(f Is Nothing, Nothing, New RDOFolder2(f))
        End Function

        ''' <summary>"\\Store\Folder\Sub" (the leading "\\" may be left out).</summary>
        Public Function GetFolderFromPath(Path As String) As RDOFolder
            Dim f = FindFolder(Path)
            If f Is Nothing Then Throw NotFound("folder", Path)
            Return New RDOFolder2(f)
        End Function

        Public Function GetFolderFromID(EntryIDFolder As String, Optional EntryIDStore As Object = Nothing, Optional Flags As Object = Nothing) As RDOFolder
            Return New RDOFolder2(FolderFromId(EntryIDFolder))
        End Function

        Public Function GetMessageFromID(EntryIDMessage As String, Optional EntryIDStore As Object = Nothing, Optional Flags As Object = Nothing) As RDOMail
            Return New RDOMail With {.Data = ItemFromId(EntryIDMessage)}
        End Function

        ''' <summary>The default folder of the store named like the user (a recipient or a name). The folder must
        ''' exist there (marked in folder.xml or named like the kind), else it counts as not shared.</summary>
        Public Function GetSharedDefaultFolder(NameOrAddressOrObject As Object, FolderType As rdoDefaultFolders) As RDOFolder
            Dim name = If(TypeOf NameOrAddressOrObject Is RDORecipient, DirectCast(NameOrAddressOrObject, RDORecipient).Name, CStr(NameOrAddressOrObject))
            Dim store = Stores().FirstOrDefault(Function(s) String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
            If store Is Nothing Then Throw NotFound("mailbox", name)
            Return New RDOFolder2(store.DefaultFolder(CType(FolderType, OlDefaultFolders), False))
        End Function

        Public Function GetSelectNamesDialog() As RDOSelectNamesDialog
            Return New RDOSelectNamesDialog()
        End Function
    End Class

    Public Class RDOFolder
        Public ReadOnly Property Name As String
        Public ReadOnly Property EntryID As String
        Public ReadOnly Property StoreID As String
        Public ReadOnly Property FolderPath As String
        Public ReadOnly Property DefaultItemType As rdoItemType
        Public ReadOnly Property Store As RDOStore
        Private ReadOnly data As StoreFolder

        Friend Sub New(data As StoreFolder)
            Me.data = data
            Name = data.Name
            EntryID = data.EntryID
            StoreID = data.StoreID()
            FolderPath = data.FolderPath
            DefaultItemType = CType(data.DefaultItemType(), rdoItemType)
            Store = New RDOStore With {.Data = data.Store()}
        End Sub

        Public Function GetFolderPath() As String
            Return FolderPath
        End Function

        Public ReadOnly Property Folders As RDOFolders
            Get
                Return New RDOFolders With {.List = data.SubFolders().Select(Function(f) New RDOFolder2(f)).ToList()}
            End Get
        End Property

        ''' <summary>How many items match a "WHERE prop = 'value'" filter (see MailStore.Matches).</summary>
        Public Function GetCount(Optional Filter As String = "") As Integer
            Return GetEntryIDs(Filter).Length
        End Function

        ''' <summary>The entry ids of the items that match the filter.</summary>
        Public Function GetEntryIDs(Optional Filter As String = "") As String()
            Return data.Items().Where(Function(i) Matches(i, Filter)).Select(Function(i) i.EntryID()).ToArray()
        End Function
    End Class

    Public Class RDOFolder2
        Inherits RDOFolder

        Friend Sub New(data As StoreFolder)
            MyBase.New(data)
        End Sub
    End Class

    Public Class RDOFolders
        Implements IEnumerable

        Friend List As List(Of RDOFolder2)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    Public Class RDOStore
        Friend Data As StoreFolder

        ''' <summary>storeKind in the store's folder.xml (name or number), else skPstUnicode.</summary>
        Public ReadOnly Property StoreKind As TxStoreKind
            Get
                Return CType([Enum].Parse(GetType(TxStoreKind), If(Data.GetMeta("storeKind"), "skPstUnicode"), True), TxStoreKind)
            End Get
        End Property
    End Class

    Public Class RDOMail
        Friend Data As StoreItem

        ''' <summary>A property by the name the caller passes (plain or DASL, see MailStore.PropName); Nothing
        ''' when absent. Save writes changes to the file.</summary>
        Default Public Property Fields(PropTag As Object) As Object
            Get
                Return Data.GetValue(PropName(CStr(PropTag)))
            End Get
            Set(value As Object)
                Data.SetValue(PropName(CStr(PropTag)), value)
            End Set
        End Property

        Public Sub Save()
            Data.Save()
        End Sub
    End Class

    Public Class RDORecipient
        Private ReadOnly n As String

        Friend Sub New(name As String)
            n = name
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return n
            End Get
        End Property
    End Class

    Public Class RDORecipients
        Implements IEnumerable

        Friend List As List(Of RDORecipient)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    ''' <summary>The address book here is the list of stores (each a mailbox named after its owner).</summary>
    Public Class RDOSelectNamesDialog
        Public Property AllowMultipleSelection As Boolean
        Public Property NumberOfRecipientSelectors As Integer = 3
        Public Property ToLabel As String = "To"
        Private chosen As New List(Of RDORecipient)

        Friend Sub New()
        End Sub

        ''' <summary>The names chosen by the last Display.</summary>
        Public ReadOnly Property Recipients As RDORecipients
            Get
                Return New RDORecipients With {.List = chosen}
            End Get
        End Property

        ''' <summary>True when names were chosen with OK, False on Cancel.</summary>
        Public Function Display(Optional Modal As Object = True) As Boolean
            Dim names As IEnumerable(Of String)
            Dim scripted = Environment.GetEnvironmentVariable("OUTLOOK_SELECTNAMES")
            If scripted IsNot Nothing Then
                names = scripted.Split(";"c).Select(Function(x) x.Trim()).Where(Function(x) x <> "")
            Else
                Dim list As New ListBox With {.Dock = DockStyle.Fill, .SelectionMode = If(AllowMultipleSelection, SelectionMode.MultiExtended, SelectionMode.One)}
                list.Items.AddRange(Stores().Select(Function(s) CObj(s.Name)).ToArray())
                If ShowDialog("Namen auswählen: " & ToLabel, list) <> DialogResult.OK Then Return False
                names = list.SelectedItems.Cast(Of String)().ToList()
            End If
            chosen = names.Take(If(AllowMultipleSelection, Integer.MaxValue, 1)).Select(Function(n) New RDORecipient(n)).ToList()
            Return chosen.Count > 0
        End Function
    End Class
End Namespace
