Imports System.IO
Imports System.Xml.Linq

Namespace Infodesk.Core.Configuration

  ''' <summary>
  ''' The Outlook views of Outlook Infodesk. They are kept as Outlook view definitions (table view
  ''' XML) in the folder "Views" beside the shared configuration; the add-in applies them to the
  ''' configured folders.
  ''' </summary>
  Public NotInheritable Class Views
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Brings the standard view of the task folders ("Views\Vorgang Standard.xml") in line with the
    ''' configuration: the subject under its configured label, the responsible user and each index
    ''' that has a name, headed by that name. An unchanged definition is left as it is; without a
    ''' loaded configuration nothing happens.
    ''' </summary>
    Public Shared Sub UpdateTaskViewStandard()
      Dim cfg As Config = Common.OIConfig
      If cfg Is Nothing OrElse Common.ConfigFolderPath = "" Then Return

      Dim subject As String = If(String.IsNullOrWhiteSpace(cfg.Documents.Betreff), "Betreff", cfg.Documents.Betreff)
      Dim view As New XElement("view", New XAttribute("type", "table"),
                               New XElement("viewname", "Infodesk Standard"),
                               Column(subject, "urn:schemas:httpmail:subject"),
                               Column("Zuständig", GetDASLProp(TagTypes.String, "VorgangZustaendig")),
                               From index In If(cfg.Documents.Index, Array.Empty(Of Config.DocumentConfig.IndexConfig)())
                               Where index IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(index.Name)
                               Order By index.Index
                               Select Column(index.Name, GetDASLProp(TagTypes.String, $"Index{index.Index}")))

      Dim viewFile As String = Path.Combine(Common.ConfigFolderPath, "Views", "Vorgang Standard.xml")
      If File.Exists(viewFile) AndAlso XNode.DeepEquals(XElement.Load(viewFile), view) Then Return
      Directory.CreateDirectory(Path.GetDirectoryName(viewFile))
      view.Save(viewFile)
    End Sub

    Private Shared Function Column(heading As String, prop As String) As XElement
      Return New XElement("column", New XElement("heading", heading), New XElement("prop", prop), New XElement("type", "string"))
    End Function
  End Class
End Namespace
