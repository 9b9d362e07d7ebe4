Imports System.Reflection
Imports System.Xml.Serialization

Namespace Infodesk.Core.Items
  ''' <summary>
  ''' The master data of Outlook Infodesk ("MasterData.xml", root element "MasterData"): the users,
  ''' the workings (Tätigkeiten), the subjects and the value lists of the six indexes and the eight
  ''' address fields.
  ''' </summary>
  <XmlRoot("MasterData")>
  Public Class MasterData

    <XmlArrayItem("User")> Public Property Users As New List(Of User)
    <XmlArrayItem("Working")> Public Property Workings As New List(Of Entry)
    <XmlArrayItem("Subject")> Public Property Subjects As New List(Of Entry)

    <XmlArrayItem("Value")> Public Property Index1 As New List(Of Entry)
    <XmlArrayItem("Value")> Public Property Index2 As New List(Of Entry)
    <XmlArrayItem("Value")> Public Property Index3 As New List(Of Entry)
    <XmlArrayItem("Value")> Public Property Index4 As New List(Of Entry)
    <XmlArrayItem("Value")> Public Property Index5 As New List(Of Entry)
    <XmlArrayItem("Value")> Public Property Index6 As New List(Of Entry)

    <XmlArrayItem("Value")> Public Property AdrField1 As New List(Of Entry)
    <XmlArrayItem("Value")> Public Property AdrField2 As New List(Of Entry)
    <XmlArrayItem("Value")> Public Property AdrField3 As New List(Of Entry)
    <XmlArrayItem("Value")> Public Property AdrField4 As New List(Of Entry)
    <XmlArrayItem("Value")> Public Property AdrField5 As New List(Of Entry)
    <XmlArrayItem("Value")> Public Property AdrField6 As New List(Of Entry)
    <XmlArrayItem("Value")> Public Property AdrField7 As New List(Of Entry)
    <XmlArrayItem("Value")> Public Property AdrField8 As New List(Of Entry)

    ''' <summary>A value of a list: a working, a subject, an index or address-field value.</summary>
    Public Class Entry
      Public Property Name As String = ""
    End Class

    Public Class User
      Public Property Name As String = ""
      ''' <summary>May edit the global configuration.</summary>
      Public Property AdminModus As Boolean
      Public Property Inactiv As Boolean
      ''' <summary>A name that tasks can be assigned to, but nobody logs on with.</summary>
      Public Property DummyUser As Boolean
      ''' <summary>True for a user that GetUserFromName did not find (not stored).</summary>
      <XmlIgnore>
      Public Property IsNotInMDB As Boolean
    End Class

    ''' <summary>Reads the master data from path; a missing or broken file raises the error.</summary>
    Public Shared Function LoadMasterData(path As String) As MasterData
      Return XmlFile.Read(Of MasterData)(path)
    End Function

    ''' <summary>Writes the master data to path.</summary>
    Public Sub Save(path As String)
      If String.IsNullOrWhiteSpace(path) Then Throw New ArgumentNullException(NameOf(path), "Es ist kein Pfad für die Stammdaten angegeben.")
      XmlFile.Write(path, Me)
    End Sub

    ''' <summary>
    ''' The user of that name, compared without regard to case. An unknown name gives a new user of
    ''' that name with IsNotInMDB set and no rights.
    ''' </summary>
    Public Function GetUserFromName(name As String) As User
      Dim found = Users.FirstOrDefault(Function(u) u IsNot Nothing AndAlso String.Equals(u.Name, name, StringComparison.OrdinalIgnoreCase))
      Return If(found, New User With {.Name = name, .IsNotInMDB = True})
    End Function

    Public Function GetAdminUserCount() As Integer
      Return Users.Where(Function(u) u IsNot Nothing).Count(Function(u) u.AdminModus)
    End Function

    ''' <summary>
    ''' The value of the list property of that name (e.g. "Users", "Workings", "Index3",
    ''' "AdrField5"); Nothing when there is no such property.
    ''' </summary>
    Public Function GetPropertyValue(name As String) As Object
      If String.IsNullOrEmpty(name) Then Return Nothing
      Dim prop = GetType(MasterData).GetProperty(name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
      Return prop?.GetValue(Me, Nothing)
    End Function

  End Class
End Namespace
