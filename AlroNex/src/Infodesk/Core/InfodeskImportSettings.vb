Imports System.IO
Imports System.Xml.Serialization

Namespace Infodesk.Core
  ''' <summary>
  ''' The profiles of the form-mail import ("InfodeskImport.xml", root element
  ''' "InfodeskImportSettings"). A profile tells how the fields of a form mail ("Name: value" lines)
  ''' are put into a contact and a task.
  ''' </summary>
  <XmlRoot("InfodeskImportSettings")>
  Public Class InfodeskImportSettings

    Public Const FileName As String = "InfodeskImport.xml"

    ''' <summary>Where the subject of an imported task comes from.</summary>
    Public Enum eTaskSubjectSettings
      MailSubject = 0
      MappedSubject = 1
      MailSubjectAndMappedSubject = 2
    End Enum

    Public Property Profiles As New List(Of Profile)

    ''' <summary>The captions of eTaskSubjectSettings, in the order of its values.</summary>
    Public Shared Function GetTaskSubjectSettingsToArray() As String()
      Return {"Betreff der Formular-E-Mail",
              "Betreff aus der Feldzuordnung",
              "Betreff der Formular-E-Mail und aus der Feldzuordnung"}
    End Function

    ''' <summary>Reads the settings from path; without a file there are no profiles yet.</summary>
    Public Shared Function Load(path As String) As InfodeskImportSettings
      If Not File.Exists(path) Then Return New InfodeskImportSettings
      Return XmlFile.Read(Of InfodeskImportSettings)(path)
    End Function

    ''' <summary>Writes all profiles to path, making its folder when needed.</summary>
    Public Sub Save(path As String)
      Dim folder = IO.Path.GetDirectoryName(path)
      If folder <> "" AndAlso Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)
      XmlFile.Write(path, Me)
    End Sub

    Public Class Profile
      Implements ICloneable

      Public Property ProfileName As String = ""
      ''' <summary>Separates a field's label from its value in the mail body, e.g. ":".</summary>
      Public Property Seperator As String = ":"
      ''' <summary>Subject that marks a mail as a form mail of this profile.</summary>
      Public Property SubjectFormMail As String = ""
      Public Property SubjectSeminar As String = ""
      ''' <summary>The field labels read from a sample form mail.</summary>
      Public Property Fields As New List(Of String)
      Public Property ContactMappings As New List(Of Mapping)
      Public Property TaskMappings As New List(Of Mapping)
      Public Property ContactFolderPath As String = ""
      Public Property TaskFolderPath As String = ""
      ''' <summary>Folder the imported mails are moved to.</summary>
      Public Property DeletedItemsFolderPath As String = ""
      Public Property TaskSubjectSettings As eTaskSubjectSettings = eTaskSubjectSettings.MailSubject
      Public Property CreateConatct As Boolean
      Public Property CreateTask As Boolean
      Public Property AddFormMailToTask As Boolean
      Public Property CreateTaskSeminar As Boolean
      ''' <summary>True: ask before an existing contact is refreshed.</summary>
      Public Property AskRefreshContact As Boolean
      ''' <summary>Users whose Outlook runs the import by itself, separated by ";".</summary>
      Public Property RunAutomaticUser As String = ""

      ''' <summary>A copy with its own lists and mappings.</summary>
      Public Function Clone() As Object Implements ICloneable.Clone
        Dim copy = DirectCast(MemberwiseClone(), Profile)
        copy.Fields = New List(Of String)(If(Fields, New List(Of String)))
        copy.ContactMappings = If(ContactMappings, New List(Of Mapping)).Select(Function(m) m.Clone()).ToList()
        copy.TaskMappings = If(TaskMappings, New List(Of Mapping)).Select(Function(m) m.Clone()).ToList()
        Return copy
      End Function

      ''' <summary>One Outlook property and the form-mail field (or fixed value) it gets.</summary>
      Public Class Mapping
        Public Property ItemProperty As String = ""
        Public Property Field As String = ""
        Public Property StandardValue As String = ""

        Public Function Clone() As Mapping
          Return DirectCast(MemberwiseClone(), Mapping)
        End Function
      End Class
    End Class

  End Class
End Namespace
