' Stand-in for the mail store behind Microsoft Outlook and Redemption (MAPI), shared by both stand-ins.
' Root: $OUTLOOK_STORE (default <user profile>/OutlookStore). Each top-level directory is a store, each
' directory below it a folder (metadata in folder.xml), each other *.xml file an item. Entry ids are the
' hex-encoded UTF-8 path relative to the root, so they stay the same across runs.
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Microsoft.Office.Interop.Outlook

Namespace OutlookFileStore

    Public Module MailStore
        Private ReadOnly IC As StringComparison = StringComparison.OrdinalIgnoreCase

        Public Function Root() As String
            Dim r = Environment.GetEnvironmentVariable("OUTLOOK_STORE")
            If String.IsNullOrEmpty(r) Then r = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "OutlookStore")
            Directory.CreateDirectory(r)
            Return r
        End Function

        ''' <summary>The stores by name. An empty root gets the default store "Mailbox", as a profile has one.</summary>
        Public Function Stores() As List(Of StoreFolder)
            If Directory.GetDirectories(Root).Length = 0 Then
                Directory.CreateDirectory(FullPath("Mailbox"))
                Call New StoreFolder("Mailbox").SetMeta("defaultStore", "true")
            End If
            Return Sorted(Directory.GetDirectories(Root), "")
        End Function

        Friend Function Sorted(dirs As String(), prefix As String) As List(Of StoreFolder)
            Return dirs.Select(Function(d) Path.GetFileName(d)).OrderBy(Function(n) n, StringComparer.OrdinalIgnoreCase).Select(Function(n) New StoreFolder(prefix & n)).ToList()
        End Function

        ''' <summary>The store marked defaultStore="true" in its folder.xml, else the first.</summary>
        Public Function DefaultStore() As StoreFolder
            Dim all = Stores()
            Return If(all.FirstOrDefault(Function(s) s.GetMeta("defaultStore") = "true"), all(0))
        End Function

        ''' <summary>A store named after the file name without extension; nothing changes if it exists.</summary>
        Public Sub AddStore(file As String)
            Stores()
            Dim s = New StoreFolder(Path.GetFileNameWithoutExtension(file.Replace("\"c, "/"c)))
            If Directory.Exists(s.Dir) Then Return
            Directory.CreateDirectory(s.Dir)
            s.SetMeta("file", file)
        End Sub

        ''' <summary>"\\Store\Folder\Sub" (leading "\\" optional, names ignore case); Nothing if absent.</summary>
        Public Function FindFolder(folderPath As String) As StoreFolder
            Dim parts = If(folderPath, "").Split({"\"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim f As StoreFolder = Nothing
            For i = 0 To parts.Length - 1
                Dim p = parts(i)
                f = If(i = 0, Stores(), f.SubFolders()).FirstOrDefault(Function(s) String.Equals(s.Name, p, IC))
                If f Is Nothing Then Exit For
            Next
            Return f
        End Function

        Public Function ToId(rel As String) As String
            Return String.Concat(Encoding.UTF8.GetBytes(rel).Select(Function(b) b.ToString("X2")))
        End Function

        Private Function FromId(id As String) As String
            If id Is Nothing OrElse Not Regex.IsMatch(id, "^([0-9A-Fa-f]{2})+$") Then Return Nothing
            Dim rel = Encoding.UTF8.GetString(Enumerable.Range(0, id.Length \ 2).Select(Function(i) Convert.ToByte(id.Substring(i * 2, 2), 16)).ToArray())
            Return If(rel.Contains(".."), Nothing, rel)
        End Function

        Public Function FolderFromId(id As String) As StoreFolder
            Dim rel = FromId(id)
            If rel Is Nothing OrElse Not Directory.Exists(FullPath(rel)) Then Throw NotFound("folder", id)
            Return New StoreFolder(rel)
        End Function

        Public Function ItemFromId(id As String) As StoreItem
            Dim rel = FromId(id)
            If rel Is Nothing OrElse Not File.Exists(FullPath(rel)) Then Throw NotFound("item", id)
            Return StoreItem.Load(FullPath(rel))
        End Function

        Public Function FullPath(rel As String) As String
            Return Path.Combine(Root, rel.Replace("/"c, Path.DirectorySeparatorChar))
        End Function

        Public Function NotFound(what As String, key As String) As Exception
            Return New COMException($"The {what} '{key}' was not found in the store {Root()}.", &H8004010F)
        End Function

        ''' <summary>Items named in an environment variable, separated by ';': entry ids or item files (absolute or below the root).</summary>
        Public Function ItemsFromEnvironment(variable As String) As List(Of StoreItem)
            Dim result As New List(Of StoreItem)
            For Each token In If(Environment.GetEnvironmentVariable(variable), "").Split(";"c).Select(Function(t) t.Trim()).Where(Function(t) t <> "")
                Dim rel = FullPath(token.Replace("\"c, "/"c).TrimStart("/"c))
                If File.Exists(token) OrElse File.Exists(rel) Then
                    result.Add(StoreItem.Load(If(File.Exists(token), token, rel)))
                Else
                    result.Add(ItemFromId(token))
                End If
            Next
            Return result
        End Function

        ''' <summary>The stored name of a property as callers pass it: plain, "quoted" or [bracketed] names,
        ''' DASL names (…/mapi/string/{guid}/Name[/type], urn:schemas:httpmail:subject), subject/body tags.</summary>
        Public Function PropName(name As String) As String
            Dim n = name.Trim().Trim(""""c).TrimStart("["c).TrimEnd("]"c)
            Dim m = Regex.Match(n, "/mapi/string/\{[^}]*\}/([^/]+)", RegexOptions.IgnoreCase)
            If m.Success Then Return Uri.UnescapeDataString(m.Groups(1).Value)
            If Regex.IsMatch(n, "^(urn:schemas:httpmail:subject|.*/proptag/0x0037001[EF])$", RegexOptions.IgnoreCase) Then Return "Subject"
            If Regex.IsMatch(n, "^(urn:schemas:httpmail:textdescription|.*/proptag/0x1000001[EF])$", RegexOptions.IgnoreCase) Then Return "Body"
            Return n
        End Function

        ''' <summary>
        ''' The condition pattern knows only =, &lt;&gt; and LIKE, each with a single-quoted value.
        ''' Outlook's Restrict and Find also take &lt;, &gt;, &lt;=, &gt;= and NOT. With any of
        ''' those, the condition is not matched, so the loop below stops or leaves text over, and
        ''' the ArgumentException is raised. For example, "A = 'x' AND B &gt; 'y'" leaves "AND B
        ''' &gt; 'y'" unread.
        ''' </summary>
        Private ReadOnly Condition As New Regex("(""[^""]*""|\[[^\]]*\]|[^\s=<>""'\[]+)\s*(<>|=|\bLIKE\b)\s*'((?:[^']|'')*)'", RegexOptions.IgnoreCase)

        ''' <summary>Evaluates "[WHERE] prop = 'value' [AND|OR prop &lt;&gt; 'value' | prop LIKE 'va%' …]": '' inside the
        ''' value, AND before OR, case ignored; a missing property matches nothing.</summary>
        Public Function Matches(item As StoreItem, filter As String) As Boolean
            If String.IsNullOrWhiteSpace(filter) Then Return True
            Dim f = Regex.Replace(filter.Trim(), "^(WHERE\s+|@SQL=)", "", RegexOptions.IgnoreCase)
            Dim anyGroup = False, group = True, pos = 0
            For Each m As Match In Condition.Matches(f)
                Dim joint = f.Substring(pos, m.Index - pos).Trim().ToUpperInvariant()
                If Not (joint = "" AndAlso pos = 0 OrElse (joint = "AND" OrElse joint = "OR") AndAlso pos > 0) Then Exit For
                If joint = "OR" Then anyGroup = anyGroup OrElse group : group = True
                Dim actual = item.GetValue(PropName(m.Groups(1).Value)), v = m.Groups(3).Value.Replace("''", "'")
                ' Values are compared as the text ToText gives. A date property therefore matches
                ' only when the filter writes it as yyyy-MM-ddTHH:mm:ss, and a Yes/No property
                ' only as true or false. A number matches only in its invariant text, so 3 does
                ' not match '3.0'. Outlook compares dates and numbers by value.
                Dim a = If(actual Is Nothing, Nothing, StoreItem.ToText(actual))
                Select Case m.Groups(2).Value.ToUpperInvariant()
                    Case "=" : group = group AndAlso a IsNot Nothing AndAlso String.Equals(a, v, IC)
                    Case "<>" : group = group AndAlso a IsNot Nothing AndAlso Not String.Equals(a, v, IC)
                    Case Else : group = group AndAlso a IsNot Nothing AndAlso Regex.IsMatch(a, "^" & Regex.Escape(v).Replace("%", ".*").Replace("_", ".") & "$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                End Select
                pos = m.Index + m.Length
            Next
            If pos = 0 OrElse f.Substring(pos).Trim() <> "" Then Throw New ArgumentException("Filter not understood: " & filter)
            Return anyGroup OrElse group
        End Function

        ''' <summary>The folder named by $OUTLOOK_PICKFOLDER if set (empty: Cancel), else the one chosen in a
        ''' dialog with the folder tree (Cancel: Nothing).</summary>
        Public Function PickFolder() As StoreFolder
            Dim scripted = Environment.GetEnvironmentVariable("OUTLOOK_PICKFOLDER")
            If scripted IsNot Nothing Then
                If scripted.Trim() = "" Then Return Nothing
                Dim f = FindFolder(scripted)
                If f Is Nothing Then Throw NotFound("folder", scripted)
                Return f
            End If
            Dim tree As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
            Dim chosen As StoreFolder = Nothing
            AddHandler tree.AfterSelect, Sub(sender, e) chosen = CType(e.Node.Tag, StoreFolder)
            tree.Nodes.AddRange(Stores().Select(AddressOf Node).ToArray())
            tree.SelectedNode = tree.Nodes(0)
            ' The title is always German, and the dialog shows only the folder tree with OK and
            ' Cancel. Outlook's own Select Folder dialog follows the user interface language.
            Return If(ShowDialog("Ordner auswählen", tree) = DialogResult.OK, chosen, Nothing)
        End Function

        Private Function Node(f As StoreFolder) As TreeNode
            Return New TreeNode(f.Name, f.SubFolders().Select(AddressOf Node).ToArray()) With {.Tag = f}
        End Function

        ''' <summary>A small modal dialog around one control, with OK and Cancel.</summary>
        Public Function ShowDialog(title As String, content As Control) As DialogResult
            Using dlg As New Form With {.Text = title, .Width = 360, .Height = 420, .StartPosition = FormStartPosition.CenterScreen, .MinimizeBox = False, .MaximizeBox = False}
                Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
                Dim cancel As New Button With {.Text = "Abbrechen", .DialogResult = DialogResult.Cancel}
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
                buttons.Controls.AddRange({cancel, ok})
                dlg.Controls.AddRange({content, buttons})
                dlg.AcceptButton = ok
                dlg.CancelButton = cancel
                Return dlg.ShowDialog()
            End Using
        End Function
    End Module

    ''' <summary>A store (top-level directory) or a folder below it.</summary>
    Public Class StoreFolder
        ''' <summary>Path relative to the root with '/', e.g. "Mailbox/Inbox".</summary>
        Public ReadOnly Property Rel As String
        Public ReadOnly Property Dir As String
        Public ReadOnly Property Name As String
        Public ReadOnly Property FolderPath As String
        Public ReadOnly Property EntryID As String

        Public Sub New(rel As String)
            Me.Rel = rel
            Dir = FullPath(rel)
            Name = rel.Substring(rel.LastIndexOf("/"c) + 1)
            FolderPath = "\\" & rel.Replace("/"c, "\"c)
            EntryID = ToId(rel)
        End Sub

        Public Function Store() As StoreFolder
            Return New StoreFolder(Rel.Split("/"c)(0))
        End Function

        Public Function StoreID() As String
            Return Store().EntryID
        End Function

        ''' <summary>itemType in folder.xml (OlItemType name or number), else the parent's, else mail.</summary>
        Public Function DefaultItemType() As OlItemType
            Dim t = GetMeta("itemType")
            If t IsNot Nothing Then Return CType([Enum].Parse(GetType(OlItemType), t, True), OlItemType)
            Return If(Rel.Contains("/"), New StoreFolder(Rel.Substring(0, Rel.LastIndexOf("/"c))).DefaultItemType(), OlItemType.olMailItem)
        End Function

        Public Function GetMeta(attribute As String) As String
            Dim file = Path.Combine(Dir, "folder.xml")
            Return If(IO.File.Exists(file), XElement.Load(file).Attribute(attribute)?.Value, Nothing)
        End Function

        Public Sub SetMeta(attribute As String, value As String)
            Dim file = Path.Combine(Dir, "folder.xml")
            Dim x = If(IO.File.Exists(file), XElement.Load(file), New XElement("folder"))
            x.SetAttributeValue(attribute, value)
            x.Save(file)
        End Sub

        Public Function SubFolders() As List(Of StoreFolder)
            If Not Directory.Exists(Dir) Then Throw NotFound("folder", FolderPath)
            Return Sorted(Directory.GetDirectories(Dir), Rel & "/")
        End Function

        Public Function AddFolder(name As String, itemType As OlItemType?) As StoreFolder
            If String.IsNullOrWhiteSpace(name) OrElse name.IndexOfAny({"/"c, "\"c}) >= 0 Then Throw New ArgumentException("Invalid folder name: " & name)
            If SubFolders().Any(Function(s) String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase)) Then Throw New COMException($"{FolderPath} already has a folder '{name}'.")
            Dim f = New StoreFolder(Rel & "/" & name)
            Directory.CreateDirectory(f.Dir)
            f.SetMeta("itemType", If(itemType, DefaultItemType()).ToString())
            Return f
        End Function

        ''' <summary>Every *.xml in the directory except folder.xml, by file name.</summary>
        Public Function Items() As List(Of StoreItem)
            If Not Directory.Exists(Dir) Then Throw NotFound("folder", FolderPath)
            Return Directory.GetFiles(Dir, "*.xml").Where(Function(f) Not Path.GetFileName(f).Equals("folder.xml", StringComparison.OrdinalIgnoreCase)).OrderBy(Function(f) f, StringComparer.Ordinal).Select(AddressOf StoreItem.Load).ToList()
        End Function

        ''' <summary>The store's default folder of a kind: the subfolder marked defaultFolder="olFolderX" in its
        ''' folder.xml, else one named like the kind ("Inbox", "Sent Mail", …; then marked), else a new one if create.</summary>
        Public Function DefaultFolder(kind As OlDefaultFolders, create As Boolean) As StoreFolder
            Dim name = KindName(kind), subs = Store().SubFolders()
            Dim f = subs.FirstOrDefault(Function(s) String.Equals(s.GetMeta("defaultFolder"), kind.ToString(), StringComparison.OrdinalIgnoreCase))
            If f IsNot Nothing Then Return f
            f = subs.FirstOrDefault(Function(s) String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
            If f Is Nothing AndAlso Not create Then Throw NotFound("default folder", Store().FolderPath & "\" & name)
            If f Is Nothing Then f = Store().AddFolder(name, KindType(kind))
            f.SetMeta("defaultFolder", kind.ToString())
            Return f
        End Function

        Public Shared Function KindName(kind As OlDefaultFolders) As String
            If Not [Enum].IsDefined(GetType(OlDefaultFolders), kind) Then Throw New ArgumentException("Unknown default folder: " & CInt(kind))
            ' The folder name is the enum name without its olFolder prefix, with a space put
            ' before each inner capital. For example, olFolderSentMail gives "Sent Mail" and
            ' olFolderDeletedItems gives "Deleted Items". An English Outlook names the sent folder
            ' Sent Items, and Outlook names its folders in the profile's language.
            Return Regex.Replace(kind.ToString().Substring(8), "\B([A-Z])", " $1")
        End Function

        ''' <summary>The item type of a default folder kind (also what Folders.Add(name, kind) makes).</summary>
        Public Shared Function KindType(kind As OlDefaultFolders) As OlItemType
            Select Case kind
                Case OlDefaultFolders.olFolderCalendar : Return OlItemType.olAppointmentItem
                Case OlDefaultFolders.olFolderContacts : Return OlItemType.olContactItem
                Case OlDefaultFolders.olFolderTasks : Return OlItemType.olTaskItem
                ' Journal, notes and every other kind fall to mail items here. Outlook gives its
                ' Journal folder journal items and its Notes folder note items.
                Case Else : Return OlItemType.olMailItem
            End Select
        End Function
    End Class

    ''' <summary>An item file: &lt;item class="IPM.Note"&gt; holding an element per built-in property (&lt;Subject&gt;,
    ''' &lt;Body&gt;, …), &lt;UserProperty name="…" type="olText"&gt;value&lt;/UserProperty&gt; and &lt;Recipient name="…"/&gt;.
    ''' A new item has no file until Save writes it into Folder as &lt;new guid&gt;.xml.</summary>
    Public Class StoreItem
        Public Property File As String
        Public Property Folder As StoreFolder
        Public ReadOnly Property Xml As XElement

        ''' <summary>Names that become built-in elements when first set; other new names become user properties.</summary>
        Private Shared ReadOnly BuiltIn As String() = {"Subject", "Body", "Start", "End", "Duration", "Location", "MeetingStatus", "SentOn"}

        Public Sub New(folder As StoreFolder, messageClass As String)
            Me.Folder = folder
            Xml = New XElement("item", New XAttribute("class", messageClass))
        End Sub

        Private Sub New(file As String)
            Me.File = file
            Xml = XElement.Load(file)
        End Sub

        Public Shared Function Load(file As String) As StoreItem
            Return New StoreItem(file)
        End Function

        Public Function MessageClass() As String
            Return If(Xml.Attribute("class")?.Value, "IPM.Note")
        End Function

        Public Function EntryID() As String
            If File Is Nothing Then Return ""
            Return ToId(Path.GetFullPath(File).Substring(Path.GetFullPath(Root).TrimEnd(Path.DirectorySeparatorChar).Length + 1).Replace(Path.DirectorySeparatorChar, "/"c))
        End Function

        Private Function Element(name As String) As XElement
            Return Xml.Elements().FirstOrDefault(Function(e) e.Name.LocalName <> "UserProperty" AndAlso e.Name.LocalName <> "Recipient" AndAlso String.Equals(e.Name.LocalName, name, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function UserProperty(name As String) As XElement
            Return Xml.Elements("UserProperty").FirstOrDefault(Function(e) String.Equals(e.Attribute("name")?.Value, name, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function AddUserProperty(name As String, type As OlUserPropertyType) As XElement
            Dim e = UserProperty(name)
            If e Is Nothing Then
                e = New XElement("UserProperty", New XAttribute("name", name), New XAttribute("type", type.ToString()))
                Xml.Add(e)
            End If
            Return e
        End Function

        ''' <summary>A built-in property as text or a user property as its type; Nothing if absent.</summary>
        Public Function GetValue(name As String) As Object
            Dim e = Element(name)
            ' Built-in elements come back as text. Start, End or SentOn read through here are
            ' therefore strings, not the Date values that Outlook's item properties give.
            If e IsNot Nothing Then Return Crlf(e.Value)
            e = UserProperty(name)
            Return If(e Is Nothing, Nothing, UserValue(e))
        End Function

        Public Sub SetValue(name As String, value As Object)
            Dim e = Element(name)
            Dim b = BuiltIn.FirstOrDefault(Function(x) String.Equals(x, name, StringComparison.OrdinalIgnoreCase))
            If e Is Nothing AndAlso b IsNot Nothing AndAlso UserProperty(name) Is Nothing Then
                e = New XElement(b)
                Xml.Add(e)
            End If
            If e Is Nothing Then e = AddUserProperty(name, OlUserPropertyType.olText)
            e.Value = ToText(value)
        End Sub

        Public Shared Function UserType(e As XElement) As OlUserPropertyType
            Return CType([Enum].Parse(GetType(OlUserPropertyType), If(e.Attribute("type")?.Value, "olText"), True), OlUserPropertyType)
        End Function

        Public Shared Function UserValue(e As XElement) As Object
            Dim v = e.Value, inv = CultureInfo.InvariantCulture
            Select Case UserType(e)
                Case OlUserPropertyType.olNumber : Return If(v = "", 0.0, Double.Parse(v, inv))
                Case OlUserPropertyType.olCurrency : Return If(v = "", 0D, Decimal.Parse(v, inv))
                Case OlUserPropertyType.olInteger : Return If(v = "", 0, Integer.Parse(v, inv))
                Case OlUserPropertyType.olYesNo : Return v.Equals("true", StringComparison.OrdinalIgnoreCase) OrElse v = "1"
                Case OlUserPropertyType.olDateTime : Return If(v = "", #1/1/4501#, Date.Parse(v, inv))
                Case Else : Return Crlf(v)
            End Select
        End Function

        ''' <summary>Outlook's line breaks (reading XML leaves only LF).</summary>
        Private Shared Function Crlf(v As String) As String
            Return Regex.Replace(v, "\r?\n", vbCrLf)
        End Function

        Public Shared Function ToText(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If TypeOf value Is Date Then Return CDate(value).ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture)
            If TypeOf value Is Boolean Then Return If(CBool(value), "true", "false")
            Return Convert.ToString(value, CultureInfo.InvariantCulture)
        End Function

        Public Function Recipients() As List(Of XElement)
            Return Xml.Elements("Recipient").ToList()
        End Function

        Public Sub AddRecipient(name As String)
            ' The name and the address are both set to the given text. Outlook would resolve the
            ' recipient against the address book, and nothing here does that.
            Xml.Add(New XElement("Recipient", New XAttribute("name", name), New XAttribute("address", name)))
        End Sub

        Public Sub Save()
            If File Is Nothing Then File = Path.Combine(Folder.Dir, Guid.NewGuid().ToString("N") & ".xml")
            Xml.Save(File)
        End Sub

        ''' <summary>Moves the item, saved or not, into another folder.</summary>
        Public Sub MoveTo(target As StoreFolder)
            If File IsNot Nothing AndAlso IO.File.Exists(File) Then IO.File.Delete(File)
            File = Nothing
            Folder = target
            Save()
        End Sub
    End Class
End Namespace
