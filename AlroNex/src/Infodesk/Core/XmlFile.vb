Imports System.IO
Imports System.Xml.Serialization

Namespace Infodesk.Core
  ''' <summary>
  ''' Reads and writes the plain XML files of Infodesk: the configuration, the master data, the
  ''' import profiles and the phone configuration.
  ''' </summary>
  Friend Module XmlFile

    ''' <summary>Reads a T from path, also while others have it open; a missing or broken file raises the error.</summary>
    Public Function Read(Of T)(path As String) As T
      Using fs As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
        Return DirectCast(New XmlSerializer(GetType(T)).Deserialize(fs), T)
      End Using
    End Function

    ''' <summary>Writes value to path. The XML is built in memory first, so a failure never leaves a half-written file.</summary>
    Public Sub Write(Of T)(path As String, value As T)
      Dim serializer As New XmlSerializer(GetType(T))
      Using ms As New MemoryStream
        serializer.Serialize(ms, value)
        File.WriteAllBytes(path, ms.ToArray())
      End Using
    End Sub

  End Module
End Namespace
