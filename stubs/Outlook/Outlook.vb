' Stand-in for Microsoft Outlook's object model (Microsoft.Office.Interop.Outlook): the members the
' programs call, over the mail store kept in files (OutlookFileStore.MailStore). Screen state comes
' from the environment: $OUTLOOK_PICKFOLDER answers PickFolder, $OUTLOOK_SELECTION is the explorer's
' selection and $OUTLOOK_INSPECTORS the open items (entry ids or item files separated by ';').
Imports System.Runtime.InteropServices
Imports OutlookFileStore

Namespace Microsoft.Office.Interop.Outlook

    ''' <summary>
    ''' Mirrors the parts of Outlook's object model that the programs use, over files that
    ''' OutlookFileStore reads and writes. Each Folder, Items, Inspectors and item wrapper reads the
    ''' store afresh when it is built or accessed, and Application keeps its explorers and displayed
    ''' items in shared lists.
    ''' </summary>
    Public Enum OlItemType
        olMailItem = 0
        olAppointmentItem = 1
        olContactItem = 2
        olTaskItem = 3
    End Enum

    Public Enum OlDefaultFolders
        olFolderSentMail = 5
        olFolderInbox = 6
        olFolderCalendar = 9
        olFolderContacts = 10
        olFolderTasks = 13
        olFolderDrafts = 16
    End Enum

    Public Enum OlUserPropertyType
        olText = 1
        olNumber = 3
        olDateTime = 5
        olYesNo = 6
        olCurrency = 14
        olInteger = 20
    End Enum

    Public Enum OlMeetingStatus
        olNonMeeting = 0
        olMeeting = 1
    End Enum

    Public Enum OlFolderDisplayMode
        olFolderDisplayNormal = 0
    End Enum

    ''' <summary>The running Outlook: all instances share the store, the explorers and the displayed items.</summary>
    <ComVisible(True), ProgId("Outlook.Application")>
    Public Class Application
        Friend Shared ReadOnly OpenExplorers As New List(Of Explorer)
        Friend Shared ReadOnly DisplayedItems As New List(Of ItemBase)

        Public ReadOnly Property Session As New [NameSpace]
        Public ReadOnly Property Explorers As New Explorers
        Public ReadOnly Property Inspectors As New Inspectors

        Public Function GetNamespace(Type As String) As [NameSpace]
            ' The Type argument is ignored here, whereas Outlook supports only "MAPI".
            Return Session
        End Function

        ''' <summary>A new mail (saved into the default store's Drafts) or appointment (into its Calendar).</summary>
        Public Function CreateItem(ItemType As OlItemType) As Object
            If ItemType = OlItemType.olAppointmentItem Then Return New AppointmentItem(New StoreItem(DefaultStore().DefaultFolder(OlDefaultFolders.olFolderCalendar, True), "IPM.Appointment"))
            ' Every item type other than olAppointmentItem yields a MailItem in this stub, unlike
            ' Outlook, which returns a ContactItem for olContactItem and a TaskItem for
            ' olTaskItem.
            Return New MailItem(New StoreItem(DefaultStore().DefaultFolder(OlDefaultFolders.olFolderDrafts, True), "IPM.Note"))
        End Function

        ''' <summary>The explorer opened last, or Nothing.</summary>
        Public Function ActiveExplorer() As Explorer
            Return OpenExplorers.LastOrDefault()
        End Function

        ''' <summary>Closes the explorers and forgets displayed items; the store stays as written.</summary>
        Public Sub Quit()
            OpenExplorers.Clear()
            SyncLock DisplayedItems
                DisplayedItems.Clear()
            End SyncLock
        End Sub
    End Class

    Public Class [NameSpace]
        ''' <summary>The stores.</summary>
        Public ReadOnly Property Folders As New Folders(Nothing)

        ''' <summary>Adds a store named after the file name without extension.</summary>
        Public Sub AddStore(Store As Object)
            MailStore.AddStore(CStr(Store))
        End Sub

        Public Function GetDefaultFolder(FolderType As OlDefaultFolders) As Folder
            Return New Folder(DefaultStore().DefaultFolder(FolderType, True))
        End Function

        ''' <summary>The folder chosen in the folder dialog (or $OUTLOOK_PICKFOLDER); Nothing on Cancel.</summary>
        Public Function PickFolder() As Folder
            Dim f = MailStore.PickFolder()
            Return If(f Is Nothing, Nothing, New Folder(f))
        End Function
    End Class

    Public Class Folder
        Public ReadOnly Property Name As String
        Public ReadOnly Property EntryID As String
        Public ReadOnly Property StoreID As String
        Public ReadOnly Property FolderPath As String
        Public ReadOnly Property DefaultItemType As OlItemType
        Public ReadOnly Property Folders As Folders
        Private ReadOnly data As StoreFolder

        Friend Sub New(data As StoreFolder)
            Me.data = data
            Name = data.Name
            EntryID = data.EntryID
            StoreID = data.StoreID()
            FolderPath = data.FolderPath
            DefaultItemType = data.DefaultItemType()
            Folders = New Folders(data)
        End Sub

        Public ReadOnly Property Items As Items
            Get
                Return New Items(data.Items().Select(AddressOf ItemBase.Wrap), data)
            End Get
        End Property
    End Class

    ''' <summary>The subfolders of a folder, or the stores (parent Nothing).</summary>
    Public Class Folders
        Implements IEnumerable

        Private ReadOnly parent As StoreFolder

        Friend Sub New(parent As StoreFolder)
            Me.parent = parent
        End Sub

        Private Function List() As List(Of Folder)
            Return If(parent Is Nothing, Stores(), parent.SubFolders()).Select(Function(f) New Folder(f)).ToList()
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return List().Count
            End Get
        End Property

        ''' <summary>By 1-based position or by name (ignoring case).</summary>
        Default Public ReadOnly Property Item(Index As Object) As Folder
            Get
                If Not TypeOf Index Is String Then Return ItemAt(List(), Index)
                Dim f = List().FirstOrDefault(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then Throw NotFound("folder", CStr(Index))
                Return f
            End Get
        End Property

        Friend Shared Function ItemAt(Of T)(list As List(Of T), index As Object) As T
            Dim i = CInt(index)
            If i < 1 OrElse i > list.Count Then Throw New COMException($"Array index out of bounds: {i} of {list.Count}.")
            Return list(i - 1)
        End Function

        ''' <summary>A new subfolder for the items of a default folder kind (Type), else of the parent's type.</summary>
        Public Function Add(Name As String, Optional Type As Object = Nothing) As Folder
            If parent Is Nothing Then Throw New COMException("Stores are added with NameSpace.AddStore.")
            Return New Folder(parent.AddFolder(Name, If(Type Is Nothing, Nothing, StoreFolder.KindType(CType(Type, OlDefaultFolders)))))
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List().GetEnumerator()
        End Function
    End Class

    ''' <summary>A 1-based list of items (a folder's items or a selection).</summary>
    Public Class Items
        Implements IEnumerable

        Private ReadOnly list As List(Of ItemBase)
        Private ReadOnly folder As StoreFolder

        Friend Sub New(items As IEnumerable(Of ItemBase), Optional folder As StoreFolder = Nothing)
            list = items.ToList()
            Me.folder = folder
        End Sub

        ''' <summary>A new, unsaved item of the given message class in the folder.</summary>
        Public Function Add(Type As Object) As Object
            ' Type is always read as a message-class string here, whereas Outlook also accepts an
            ' OlItemType constant.
            Return ItemBase.Wrap(New StoreItem(folder, CStr(Type)))
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Return Folders.ItemAt(list, Index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.GetEnumerator()
        End Function
    End Class

    Public Class Selection
        Inherits Items

        Friend Sub New(items As IEnumerable(Of ItemBase))
            MyBase.New(items)
        End Sub
    End Class

    Public Class Explorers
        Public ReadOnly Property Count As Integer
            Get
                Return Application.OpenExplorers.Count
            End Get
        End Property

        ''' <summary>Opens an explorer on the folder; it becomes the active explorer.</summary>
        Public Function Add(Folder As Object, Optional DisplayMode As OlFolderDisplayMode = OlFolderDisplayMode.olFolderDisplayNormal) As Explorer
            Application.OpenExplorers.Add(New Explorer With {.CurrentFolder = CType(Folder, Folder)})
            Return Application.OpenExplorers.Last()
        End Function
    End Class

    Public Class Explorer
        Public Property CurrentFolder As Folder

        ''' <summary>The items named in $OUTLOOK_SELECTION.</summary>
        Public ReadOnly Property Selection As Selection
            Get
                Return New Selection(ItemsFromEnvironment("OUTLOOK_SELECTION").Select(AddressOf ItemBase.Wrap))
            End Get
        End Property

        ''' <summary>No window to bring to the front.</summary>
        Public Sub Activate()
        End Sub
    End Class

    ''' <summary>The open items: those named in $OUTLOOK_INSPECTORS and those shown with Display.</summary>
    Public Class Inspectors
        Implements IEnumerable

        Private Function List() As List(Of Inspector)
            Dim all = ItemsFromEnvironment("OUTLOOK_INSPECTORS").Select(AddressOf ItemBase.Wrap).ToList()
            SyncLock Application.DisplayedItems
                all.AddRange(Application.DisplayedItems)
            End SyncLock
            Return all.Select(Function(i) New Inspector With {.CurrentItem = i}).ToList()
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return List().Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List().GetEnumerator()
        End Function
    End Class

    Public Class Inspector
        Public Property CurrentItem As Object
    End Class

    ''' <summary>What the item classes share (in Outlook each class has these members itself).</summary>
    Public MustInherit Class ItemBase
        Friend ReadOnly Data As StoreItem

        Friend Sub New(data As StoreItem)
            Me.Data = data
        End Sub

        Friend Shared Function Wrap(data As StoreItem) As ItemBase
            If data.MessageClass().StartsWith("IPM.Appointment", StringComparison.OrdinalIgnoreCase) Then Return New AppointmentItem(data)
            Return New MailItem(data)
        End Function

        Public Property Subject As String
            Get
                Return CStr(If(Data.GetValue("Subject"), ""))
            End Get
            Set(value As String)
                Data.SetValue("Subject", value)
            End Set
        End Property

        Public Property Body As String
            Get
                Return CStr(If(Data.GetValue("Body"), ""))
            End Get
            Set(value As String)
                Data.SetValue("Body", value)
            End Set
        End Property

        Public ReadOnly Property UserProperties As UserProperties
            Get
                Return New UserProperties With {.Data = Data}
            End Get
        End Property

        Public ReadOnly Property Recipients As Recipients
            Get
                Return New Recipients With {.Data = Data}
            End Get
        End Property

        Public Sub Save()
            Data.Save()
        End Sub

        ''' <summary>Needs a recipient. A mail moves into the default store's Sent Mail folder; an appointment is
        ''' saved in its calendar and a copy of class IPM.Schedule.Meeting.Request goes to Sent Mail.</summary>
        Public Sub Send()
            ' Unlike Outlook, this stub does not check MeetingStatus before sending an
            ' appointment; Outlook refuses to send one that is not olMeeting.
            If Data.Recipients().Count = 0 Then Throw New COMException("There must be at least one recipient.")
            Data.SetValue("SentOn", Date.Now)
            Dim sent = DefaultStore().DefaultFolder(OlDefaultFolders.olFolderSentMail, True)
            If TypeOf Me Is AppointmentItem Then
                Data.Save()
                Dim request As New StoreItem(sent, "IPM.Schedule.Meeting.Request")
                request.Xml.Add(Data.Xml.Elements())
                request.Save()
            Else
                Data.MoveTo(sent)
            End If
        End Sub

        ''' <summary>Shows the item in a small window; it is an inspector until the window closes.</summary>
        Public Sub Display(Optional Modal As Object = False)
            Dim box As New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both,
                .Text = $"To: {String.Join("; ", Data.Recipients().Select(Function(r) r.Attribute("name")?.Value))}{vbCrLf}Subject: {Subject}{vbCrLf}{vbCrLf}{Body}"}
            Dim f As New Form With {.Text = Subject, .Width = 520, .Height = 400}
            f.Controls.Add(box)
            AddHandler f.Shown, Sub() box.Select(0, 0)
            AddHandler f.FormClosed, Sub()
                                         SyncLock Application.DisplayedItems
                                             Application.DisplayedItems.Remove(Me)
                                         End SyncLock
                                     End Sub
            SyncLock Application.DisplayedItems
                Application.DisplayedItems.Add(Me)
            End SyncLock
            If CBool(Modal) Then f.ShowDialog() Else f.Show()
        End Sub
    End Class

    Public Class MailItem
        Inherits ItemBase

        Friend Sub New(data As StoreItem)
            MyBase.New(data)
        End Sub

        ''' <summary>The recipients' names joined by "; "; setting it replaces the recipients.</summary>
        Public Property [To] As String
            Get
                Return String.Join("; ", Data.Recipients().Select(Function(r) r.Attribute("name")?.Value))
            End Get
            Set(value As String)
                ' This removes every recipient, whereas Outlook's To setter replaces only the To
                ' recipients and keeps those in CC and BCC; the getter likewise lists every
                ' recipient, not only those in To.
                Data.Recipients().Remove()
                For Each n In If(value, "").Split(";"c).Select(Function(x) x.Trim()).Where(Function(x) x <> "")
                    Data.AddRecipient(n)
                Next
            End Set
        End Property
    End Class

    Public Class AppointmentItem
        Inherits ItemBase

        Friend Sub New(data As StoreItem)
            MyBase.New(data)
        End Sub

        Public Property MeetingStatus As OlMeetingStatus
            Get
                Return CType(CInt(If(Data.GetValue("MeetingStatus"), "0")), OlMeetingStatus)
            End Get
            Set(value As OlMeetingStatus)
                Data.SetValue("MeetingStatus", CInt(value))
            End Set
        End Property

        Public Property Start As Date
            Get
                Return Date.Parse(CStr(If(Data.GetValue("Start"), "4501-01-01")), Globalization.CultureInfo.InvariantCulture)
            End Get
            Set(value As Date)
                Data.SetValue("Start", value)
            End Set
        End Property

        ''' <summary>In minutes.</summary>
        Public Property Duration As Integer
            Get
                Return CInt(If(Data.GetValue("Duration"), "0"))
            End Get
            Set(value As Integer)
                Data.SetValue("Duration", value)
            End Set
        End Property

        Public Property Location As String
            Get
                Return CStr(If(Data.GetValue("Location"), ""))
            End Get
            Set(value As String)
                Data.SetValue("Location", value)
            End Set
        End Property
    End Class

    Public Class UserProperties
        Friend Data As StoreItem

        ''' <summary>The user property of that name (ignoring case), or Nothing.</summary>
        Public Function Find(Name As String, Optional Custom As Object = True) As UserProperty
            Dim e = Data.UserProperty(Name)
            Return If(e Is Nothing, Nothing, New UserProperty With {.E = e})
        End Function

        ''' <summary>Adds the property or returns the one that exists; the item's Save writes it.</summary>
        Public Function Add(Name As String, Type As OlUserPropertyType, Optional AddToFolderFields As Object = True, Optional DisplayFormat As Object = Nothing) As UserProperty
            ' AddToFolderFields and DisplayFormat are ignored in this stub, whereas Outlook with
            ' AddToFolderFields True also adds the property to the folder's user-defined fields.
            Return New UserProperty With {.E = Data.AddUserProperty(Name, Type)}
        End Function
    End Class

    Public Class UserProperty
        Friend E As Xml.Linq.XElement

        Public ReadOnly Property Name As String
            Get
                Return E.Attribute("name").Value
            End Get
        End Property

        Public ReadOnly Property Type As OlUserPropertyType
            Get
                Return StoreItem.UserType(E)
            End Get
        End Property

        Public Property Value As Object
            Get
                Return StoreItem.UserValue(E)
            End Get
            Set(value As Object)
                E.Value = StoreItem.ToText(value)
            End Set
        End Property
    End Class

    Public Class Recipients
        Friend Data As StoreItem

        Public Function Add(Name As String) As Recipient
            Data.AddRecipient(Name)
            Return New Recipient With {.Name = Name}
        End Function

        ''' <summary>There is no address book: every recipient with a name counts as resolved.</summary>
        Public Function ResolveAll() As Boolean
            Return Data.Recipients().All(Function(r) Not String.IsNullOrWhiteSpace(r.Attribute("name")?.Value))
        End Function
    End Class

    Public Class Recipient
        Public Property Name As String
    End Class
End Namespace
