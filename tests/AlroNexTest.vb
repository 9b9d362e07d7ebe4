' What the tests of AlroNex share: a configuration folder with master data, registered in
' HKCU\Software\Outlook Infodesk as the installation assistant registers it, an empty Outlook store,
' and MainForm started as AlroNex without a switch starts it.
Imports AlroNex
Imports Infodesk.Core
Imports Infodesk.Core.Configuration
Imports Microsoft.Win32

Public MustInherit Class AlroNexTest
    Protected ReadOnly folder As String = Ui.TempFolder()
    ''' <summary>With a backslash before the file name, as the installation assistant registers it.</summary>
    Protected ReadOnly configPath As String = folder & "\Config\Outlook Infodesk Config.xml"
    Protected ReadOnly masterData As String = folder & "\Config\MasterData.xml"
    Protected ReadOnly store As String = Ui.TempFolder()
    Protected ReadOnly config As New Config With {.MasterDataPath = masterData, .SearchRemotePath = "\\srv\suche",
        .EMailSupport = "support@infodesk.test", .VorwahlLand = "+49", .Vorwahl = "030"}

    Protected Sub New()
        Directory.CreateDirectory(Path.Combine(folder, "Config", "Reports"))
        ' The reports are up to date, so opening asks nothing about them.
        File.WriteAllText(Path.Combine(folder, "Config", "Reports", "Update.txt"), "V30")
        WriteMasterData("<Workings><Working><Name>Beratung</Name></Working><Working><Name>Schulung</Name></Working></Workings>")
        config.Documents.RootPath = folder & "\Docs"
        config.Documents.TemplatePath = folder & "\Vorlagen"
        config.Documents.Index(0).Name = "Projekt"
        config.Documents.Index(1).Name = "Thema"
        config.Documents.Index(1).IsDocPath = True
        config.AdrFeld.AdrFeldBez(0).Name = "Kundennummer"
        config.InfodeskTime.KSStandard = "Schulung"
        config.Save(configPath)
        Register(configPath)
        Environment.SetEnvironmentVariable("OUTLOOK_STORE", store)
        ' Nothing loaded yet, as at the program's start.
        Common.OIConfig = Nothing
    End Sub

    Friend Shared Sub Register(ByVal path As String)
        Using key = Registry.CurrentUser.CreateSubKey("Software\Outlook Infodesk")
            key.DeleteValue("OIConfigPathV9", False)
            If path Is Nothing Then key.DeleteValue("OIConfigPath", False) Else key.SetValue("OIConfigPath", path)
        End Using
    End Sub

    Protected Sub WriteMasterData(ByVal lists As String)
        File.WriteAllText(masterData, "<MasterData>" & lists & "</MasterData>")
    End Sub

    Protected Shared Function Start() As MainForm
        Dim form As New MainForm
        form.Show()
        Ui.Pump()
        Return form
    End Function

    Protected Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return DirectCast(form.Controls.Find(name, True).Single(), T)
    End Function

    Protected Function Saved() As Config
        Return Config.Load(configPath)
    End Function
End Class
