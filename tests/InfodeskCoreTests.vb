' Infodesk.Core, the library inside AlroNex: the configuration file, master data, import profiles,
' the licence check and the update comparison that the program's jobs rest on.
Imports Infodesk.Core
Imports Infodesk.Core.Configuration
Imports Infodesk.Core.Items
Imports Microsoft.Win32

Public Class InfodeskCoreTests
    Private ReadOnly folder As String = Ui.TempFolder()

    <Fact>
    Public Sub ConfigWrittenAndLoadedBackKeepsItsValues()
        Dim path = IO.Path.Combine(folder, "Outlook Infodesk Config.xml")
        Dim config As New Config With {.LizenzName = "Test GmbH", .MasterDataPath = "C:\Infodesk\Config\MasterData.xml"}
        ' A new Config already carries fixed-size arrays: 6 document indexes, 8 address field
        ' names and 4 address users. The same counts are checked after loading, so Save and Load
        ' must keep the array sizes.
        Assert.Equal({6, 8, 4}, {config.Documents.Index.Length, config.AdrFeld.AdrFeldBez.Length, config.AdrFeld.AdrUser.Length})
        config.Documents.RootPath = "C:\Infodesk\Docs"
        config.Documents.Index(2).Name = "Thema"
        config.Documents.Index(2).IsDocPath = True
        config.AdrFeld.AdrFeldBez(7).Name = "Bez8"
        config.Outlook.Vorgang.FolderPath = "Outlook Infodesk\Vorgänge"
        config.Outlook.VorgangArray.Add(New Config.OutlookConfig.OLFolderConfig With {.FolderPath = "Archiv", .IsArchiv = True})
        config.SharePointConfigs.Add(New Config.SharepointConfig With {.Root = "\\srv\docs\"})
        config.Save(path)

        Dim loaded = Config.Load(path)
        ' Load is expected to record the path it read into ConfigPath.
        Assert.Equal(path, loaded.ConfigPath)
        Assert.Equal("Test GmbH", loaded.LizenzName)
        Assert.Equal("C:\Infodesk\Docs", loaded.Documents.RootPath)
        Assert.Equal({6, 8, 4}, {loaded.Documents.Index.Length, loaded.AdrFeld.AdrFeldBez.Length, loaded.AdrFeld.AdrUser.Length})
        Assert.Equal("Thema", loaded.Documents.Index(2).Name)
        ' Index(2) is the third array entry and its Index property reads 3, so the stored index is
        ' one-based while the array is zero-based.
        Assert.Equal(3, loaded.Documents.Index(2).Index)
        Assert.True(loaded.Documents.Index(2).IsDocPath)
        Assert.Equal("Bez8", loaded.AdrFeld.AdrFeldBez(7).Name)
        Assert.Equal("Outlook Infodesk\Vorgänge", loaded.Outlook.Vorgang.FolderPath)
        Assert.True(loaded.Outlook.VorgangArray.Single().IsArchiv)
        Assert.Equal("\\srv\docs\", loaded.SharePointConfigs.Single().Root)
        ' Loading a path that does not exist is expected to give Nothing rather than throw.
        Assert.Null(Config.Load(IO.Path.Combine(folder, "fehlt.xml")))
    End Sub

    <Fact>
    Public Sub MasterDataFindsUsersByName()
        Dim path = IO.Path.Combine(folder, "MasterData.xml")
        File.WriteAllText(path, "<MasterData><Users><User><Name>Anna</Name><AdminModus>true</AdminModus></User>" &
                          "<User><Name>Bert</Name><Inactiv>true</Inactiv></User><User><Name>Dummy</Name><DummyUser>true</DummyUser></User></Users>" &
                          "<Workings><Working><Name>Beratung</Name></Working></Workings></MasterData>")
        Dim mdb = MasterData.LoadMasterData(path)
        ' Name lookups ignore case: "ANNA" and "anna" both find the entry stored as Anna.
        Assert.True(mdb.GetUserFromName("ANNA").AdminModus)
        Assert.False(mdb.GetUserFromName("anna").IsNotInMDB)
        Assert.True(mdb.GetUserFromName("Bert").Inactiv)
        Assert.True(mdb.GetUserFromName("Dummy").DummyUser)
        ' An unknown name still returns a user, flagged IsNotInMDB, rather than Nothing.
        Assert.True(mdb.GetUserFromName("Carla").IsNotInMDB)
        ' Only Anna has AdminModus set, so the admin count is 1. Bert's Inactiv flag and the dummy
        ' user do not add to it.
        Assert.Equal(1, mdb.GetAdminUserCount())
        ' GetPropertyValue matches "workings" against the Workings list, so the property name is
        ' matched without regard to case. An unknown name gives Nothing.
        Assert.Equal("Beratung", DirectCast(mdb.GetPropertyValue("workings"), IEnumerable(Of MasterData.Entry)).Single().Name)
        Assert.Null(mdb.GetPropertyValue("Unbekannt"))
    End Sub

    <Fact>
    Public Sub ImportProfilesAreSavedLoadedAndCloned()
        Dim path = IO.Path.Combine(folder, "InfodeskImport.xml")
        Dim settings As New InfodeskImportSettings
        Dim profile As New InfodeskImportSettings.Profile With {.ProfileName = "Seminar", .Seperator = "=", .TaskFolderPath = "\\Outlook Infodesk\Vorgänge"}
        profile.ContactMappings.Add(New InfodeskImportSettings.Profile.Mapping With {.ItemProperty = "LastName", .Field = "Name"})
        settings.Profiles.Add(profile)
        settings.Save(path)

        Dim loaded = InfodeskImportSettings.Load(path).Profiles.Single()
        Assert.Equal("Seminar", loaded.ProfileName)
        Assert.Equal("=", loaded.Seperator)
        Assert.Equal("\\Outlook Infodesk\Vorgänge", loaded.TaskFolderPath)
        Assert.Equal("Name", loaded.ContactMappings.Single().Field)
        ' Clone must copy the mapping list as well as the profile: changing the copy's field
        ' leaves the loaded profile's field at "Name".
        Dim copy = DirectCast(loaded.Clone(), InfodeskImportSettings.Profile)
        copy.ContactMappings(0).Field = "Nachname"
        Assert.Equal("Name", loaded.ContactMappings(0).Field)
        ' A missing import file yields settings with an empty profile list, not Nothing.
        Assert.Empty(InfodeskImportSettings.Load(IO.Path.Combine(folder, "fehlt.xml")).Profiles)
    End Sub

    <Fact>
    Public Sub LicenceCheckOfTheConfigurationRefuses()
        ' GetLicenceInfo reads the licence from the shared Common.OIConfig, so each case sets that
        ' property before the call.
        Common.OIConfig = New Config With {.LizenzName = "Test GmbH", .LizenzCodeV12 = "1234567890-12345678-1"}
        Dim info As LicenceInfo = Nothing
        Ui.Run(Sub() info = LicenceInfo.GetLicenceInfo(), DialogResult.OK)
        ' A name with a refused code gives an invalid licence and shows a message.
        Assert.False(info.IsValid)
        Assert.Contains("Lizenzcode ungültig", Ui.Messages.Single())
        Common.OIConfig = New Config
        Ui.Run(Sub() info = LicenceInfo.GetLicenceInfo())
        ' An empty Config also gives an invalid licence, but this time no message is shown.
        Assert.False(info.IsValid)
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub UpdateCheckComparesThePublishedVersion()
        Dim published = IO.Path.Combine(folder, "version.txt")
        ' CheckForUpdates finds the published version file through the UpdatePath value under
        ' HKCU\Software\Outlook Infodesk. The value is deleted at the end, so later tests start
        ' without it.
        Using key = Registry.CurrentUser.CreateSubKey("Software\Outlook Infodesk")
            key.SetValue("UpdatePath", published)
        End Using
        Dim newer As Boolean
        ' A leading V is dropped before comparing: "V99.0" is reported as 99.0 and counts as
        ' newer.
        File.WriteAllText(published, "V99.0")
        Ui.Run(Sub() newer = Common.CheckForUpdates(), DialogResult.OK)
        Assert.True(newer)
        Assert.Contains("Eine neuere Version ist verfügbar: 99.0", Ui.Messages.Single())
        File.WriteAllText(published, "0.1")
        ' With True passed, the older published 0.1 gives False, and a message says the running
        ' version is newer than 0.1.
        Ui.Run(Sub() newer = Common.CheckForUpdates(True), DialogResult.OK)
        Assert.False(newer)
        Assert.Contains("ist neuer als die veröffentlichte Version 0.1", Ui.Messages.Single())
        Using key = Registry.CurrentUser.CreateSubKey("Software\Outlook Infodesk")
            key.DeleteValue("UpdatePath")
        End Using
    End Sub
End Class
