Imports System.IO
Imports System.Xml.Linq
Imports Infodesk.Core

Namespace Infodesk.Forms.FormatCondition
  ''' <summary>
  ''' The conditional formatting (automatic formatting rules) of the Outlook Infodesk views. Like the
  ''' view definitions it is kept in the folder "Views" beside the shared configuration, as
  ''' "FormatConditions.xml" with the rules of each folder; the add-in applies them to that folder's
  ''' views.
  ''' </summary>
  Public NotInheritable Class FormatConditionsController
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Brings the rules in line with the configuration: the items of every archive task folder (an
    ''' active or passive archive, and in older configurations with VorgangArchiv every further task
    ''' folder) are shown in grey. An unchanged file is left as it is; without a loaded configuration
    ''' nothing happens.
    ''' </summary>
    Public Shared Sub UpdateFormatConditions()
      Dim cfg = Common.OIConfig
      If cfg Is Nothing OrElse cfg.Outlook Is Nothing OrElse Common.ConfigFolderPath = "" Then Return

      Dim outlookCfg = cfg.Outlook
      Dim conditions As New XElement("formatconditions",
                                     From folder In outlookCfg.GetTaskFolders()
                                     Let passive = folder.HideArchiv
                                     Where passive OrElse folder.IsArchiv OrElse (outlookCfg.VorgangArchiv AndAlso folder IsNot outlookCfg.Vorgang)
                                     Select New XElement("folder",
                                                         New XAttribute("path", If(folder.FolderPath, "")),
                                                         New XAttribute("entryid", If(folder.EntryID, "")),
                                                         New XAttribute("storeid", If(folder.StoreID, "")),
                                                         Rule(If(passive, "Passives Archiv", "Aktives Archiv"), "", "olColorGray")))

      Dim file As String = Path.Combine(Common.ConfigFolderPath, "Views", "FormatConditions.xml")
      If IO.File.Exists(file) AndAlso XNode.DeepEquals(XElement.Load(file), conditions) Then Return
      Directory.CreateDirectory(Path.GetDirectoryName(file))
      conditions.Save(file)
    End Sub

    ''' <summary>A rule as Outlook's AutoFormatRule holds it: name, DASL filter (empty: every item) and font colour.</summary>
    Private Shared Function Rule(name As String, filter As String, color As String) As XElement
      Return New XElement("rule", New XAttribute("name", name), New XAttribute("enabled", "true"),
                          New XElement("filter", filter), New XElement("font", New XAttribute("color", color)))
    End Function
  End Class
End Namespace
