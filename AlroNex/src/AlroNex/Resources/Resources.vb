Namespace My.Resources
  ''' <summary>
  ''' The archives that the installation assistant unpacks: Config (the configuration folder with
  ''' Outlook Infodesk Config.xml, MasterData.xml and the reports) and Infodesk (the data folders).
  ''' The build zips them from Resources\Config and Resources\Infodesk.
  ''' </summary>
  Friend Module Resources
    Friend ReadOnly Property Config As Byte()
      Get
        Return Archive("Config.zip")
      End Get
    End Property

    Friend ReadOnly Property Infodesk As Byte()
      Get
        Return Archive("Infodesk.zip")
      End Get
    End Property

    Private Function Archive(name As String) As Byte()
      Using stream = GetType(Resources).Assembly.GetManifestResourceStream(name), bytes As New IO.MemoryStream
        stream.CopyTo(bytes)
        Return bytes.ToArray()
      End Using
    End Function
  End Module
End Namespace
