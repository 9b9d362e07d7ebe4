Imports System.IO
Imports System.Xml.Linq

Namespace Infodesk.Core.APIOI

  ''' <summary>
  ''' The interface of Outlook Infodesk to another program. It is switched on by the file APIOI.xml
  ''' beside the shared configuration, e.g. &lt;APIOI Typ="…" FunctionModeKey="…"&gt;…&lt;/APIOI&gt;: Typ names
  ''' the program, FunctionModeKey the function mode; the file also holds the interface's settings.
  ''' </summary>
  Public Module ApiConnector

    Private functionMode As String = ""
    Private typ As String = ""

    ''' <summary>The function mode of the interface; "" while none is set.</summary>
    Public ReadOnly Property FunctionModeKey As String
      Get
        Return functionMode
      End Get
    End Property

    ''' <summary>The program the interface connects to; "" while none is set.</summary>
    Public ReadOnly Property APITyp As String
      Get
        Return typ
      End Get
    End Property

    ''' <summary>The interface's file APIOI.xml in the configuration folder.</summary>
    Private Function ApiConfigPath() As String
      Return Path.Combine(Common.ConfigFolderPath, "APIOI.xml")
    End Function

    ''' <summary>Reads the interface's type and function mode; without the file both are "".</summary>
    Public Sub InitAPI()
      functionMode = ""
      typ = ""
      If Common.ConfigFolderPath = "" OrElse Not File.Exists(ApiConfigPath()) Then Return
      Dim root As XElement = XDocument.Load(ApiConfigPath()).Root
      functionMode = If(root.Attribute("FunctionModeKey")?.Value, "").Trim()
      typ = If(root.Attribute("Typ")?.Value, "").Trim()
    End Sub

    ''' <summary>Opens the interface's configuration file with its program (menu "…-Konfiguration").</summary>
    Public Sub OpenConfig(sender As Object, e As EventArgs)
      Try
        Process.Start(New ProcessStartInfo(ApiConfigPath()) With {.UseShellExecute = True})
      Catch ex As Exception
        ex.Show($"Die Konfiguration der Schnittstelle konnte nicht geöffnet werden:{vbNewLine}{ApiConfigPath()}")
      End Try
    End Sub

  End Module
End Namespace
