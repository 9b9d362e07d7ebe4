' SetupP2 (install step two), started as its users start it: the install path and type in
' HKLM\Software\Outlook InfoDesk, then the form's own flow.
Imports Microsoft.Win32

''' <summary>
''' xUnit builds a new instance for each test, so every test gets its own install, target and store
''' folders from these initialisers.
''' </summary>
Public Class SetupP2Tests
    ''' <summary>
    ''' This HKLM key is shared by all tests in the class, so Register resets the values a run reads
    ''' and writes before each use.
    ''' </summary>
    Private Const Key As String = "Software\Outlook InfoDesk"
    Private ReadOnly install As String = Ui.TempFolder()
    ''' <summary>
    ''' This is a subfolder of a separate fresh folder, created only by the tests that need it. The
    ''' client test asserts that it never comes into being.
    ''' </summary>
    Private ReadOnly target As String = Path.Combine(Ui.TempFolder(), "Daten")
    Private ReadOnly store As String = Ui.TempFolder()

    Public Sub New()
        ' The variable is process-wide. Setting it per instance points each test's Outlook store
        ' at its own folder, and the laptop test looks there for the attached pst.
        Environment.SetEnvironmentVariable("OUTLOOK_STORE", store)
    End Sub

    ''' <summary>An install path with its data folder and INI, registered with the given type.</summary>
    Private Sub Register(ByVal type As String)
        Dim data = Path.Combine(install, "OutlookInfodeskDaten")
        Directory.CreateDirectory(Path.Combine(data, "Vorlagen"))
        Directory.CreateDirectory(Path.Combine(data, "Dokumente"))
        File.WriteAllText(Path.Combine(data, "Outlook Infodesk.pst"), "pst")
        File.WriteAllText(Path.Combine(data, "Vorlagen", "Brief.dot"), "dot")
        File.WriteAllText(Path.Combine(data, "Dokumente", "Liesmich.txt"), "txt")
        ' The INI holds only a Lizenz section, so a surviving Lizenzname=Test shows that the setup
        ' rewrote the file rather than replacing it.
        File.WriteAllText(Path.Combine(install, "Outlook Infodesk.ini"), "[Lizenz]" & vbCrLf & "Lizenzname=Test" & vbCrLf)
        Using k = Registry.LocalMachine.CreateSubKey(Key)
            k.SetValue("InstallPath", install)
            k.SetValue("Install", type)
            ' INIFilePath is deleted, with False so a missing value does not throw. This way
            ' RegisteredIni can only see what the current run writes, never a value left by an
            ' earlier test.
            k.DeleteValue("INIFilePath", False)
        End Using
    End Sub

    Private Shared Function RegisteredIni() As String
        ' This relies on Register having created the key; OpenSubKey on a missing key yields
        ' Nothing and GetValue would then fail.
        Using k = Registry.LocalMachine.OpenSubKey(Key)
            Return CStr(k.GetValue("INIFilePath"))
        End Using
    End Function

    ''' <summary>Shows Form1 as its start does, lets it ask its questions, then confirms the typed path.</summary>
    Private Shared Sub RunSetup(ByVal path As String)
        Dim form As New SetupP2.Form1
        form.Show()
        ' Activated is raised by hand and the queue is pumped so that the form asks its questions
        ' before the path is typed. The questions are answered by Ui.Run's timer.
        Ui.Activate(form)
        Ui.Pump()
        form.TextBox1.Text = path
        form.Button2.PerformClick()
    End Sub

    <Fact>
    Public Sub LaptopCopiesTheDataRewritesTheIniAndAttachesThePst()
        Register("3")
        Directory.CreateDirectory(target)
        ' Yes and OK go to the dialogs in the order they appear. Any further dialog gets Cancel.
        Ui.Run(Sub() RunSetup(target), DialogResult.Yes, DialogResult.OK)
        Assert.True(File.Exists(Path.Combine(target, "Outlook Infodesk.pst")), String.Join(vbLf, Ui.Messages))
        Assert.True(File.Exists(Path.Combine(target, "Vorlagen", "Brief.dot")))
        Assert.True(File.Exists(Path.Combine(target, "Dokumente", "Liesmich.txt")))
        Dim ini = New OLXScript.IniFile With {.FilePath = Path.Combine(install, "Outlook Infodesk.ini")}
        ' The registered path may carry backslashes where the combined path has slashes, so both
        ' are brought to slashes before they are compared.
        Assert.Equal(ini.FilePath, RegisteredIni().Replace("\", "/"))
        ' The rewritten INI builds its paths from the target with backslash separators.
        Assert.Equal(target & "\Vorlagen", ini.GetValue("Dokumentenvorlagen", "TemplatePath"))
        Assert.Equal(target & "\Dokumente", ini.GetValue("Speicherort", "Root"))
        Assert.Contains("Data Source=" & target & "\Outlook Infodesk Stammdaten.mdb;", ini.GetValue("Datenbank", "ConnectionString"))
        Assert.Equal("Test", ini.GetValue("Lizenz", "Lizenzname"))
        Assert.Equal("Outlook Infodesk Setup: Die Outlook Infodesk Daten wurden erfolgreich installiert!", Ui.Messages.Last())
        Assert.True(Directory.Exists(Path.Combine(store, "Outlook Infodesk")), "the pst is a store of Outlook now")
    End Sub

    <Fact>
    Public Sub ServerWithSharedIniRegistersTheCopiedIni()
        Register("2")
        Directory.CreateDirectory(target)
        ' Of the three answers, the first Yes goes to the question that mentions "zentral
        ' verwaltet" and the closing OK to the Exchange notice.
        Ui.Run(Sub() RunSetup(target), DialogResult.Yes, DialogResult.Yes, DialogResult.OK)
        Assert.Contains("zentral verwaltet", Ui.Messages(0))
        Assert.Contains("Hinweis zur Exchange-Server-Installation!", Ui.Messages.Last())
        Dim sharedIni = target & "\Outlook Infodesk.ini"
        Assert.Equal(sharedIni, RegisteredIni())
        Dim ini = New OLXScript.IniFile With {.FilePath = sharedIni}
        Assert.Equal("Test", ini.GetValue("Lizenz", "Lizenzname"))
        Assert.Equal(target & "\Dokumente", ini.GetValue("Speicherort", "Root"))
        Assert.True(File.Exists(Path.Combine(target, "Vorlagen", "Brief.dot")))
    End Sub

    <Fact>
    Public Sub ClientRegistersTheChosenIni()
        Register("1")
        ' The chosen INI is only a path in a fresh folder; no file is written there.
        Dim chosen = Path.Combine(Ui.TempFolder(), "Outlook Infodesk.ini")
        Ui.Run(Sub() RunSetup(chosen), DialogResult.Yes, DialogResult.Cancel, DialogResult.Yes)
        Assert.Equal(chosen, RegisteredIni())
        ' Nothing is copied for this type, so the target folder stays absent.
        Assert.False(Directory.Exists(target))
    End Sub

    <Fact>
    Public Sub PathRulesOfTheTextBox()
        Ui.Run(
            Sub()
                ' The form is never shown; setting Text applies the box's path rules at once.
                Dim form As New SetupP2.Form1
                form.TextBox1.Text = "D:\Outlook Infodesk Daten"
                ' Spaces inside the folder name are removed.
                Assert.Equal("D:\OutlookInfodeskDaten", form.TextBox1.Text)
                form.TextBox1.Text = "D:\\OutlookInfodeskDaten"
                Assert.Equal("D:\OutlookInfodeskDaten", form.TextBox1.Text)
                form.TextBox1.Text = "\\srv\Daten\OutlookInfodeskDaten"
                ' The leading double backslash of a UNC path is kept, while a doubled one after a
                ' drive is collapsed.
                Assert.Equal("\\srv\Daten\OutlookInfodeskDaten", form.TextBox1.Text)
                form.TextBox1.Text = "C:\Geteilte Daten\Outlook Infodesk.INI"
                ' A path ending in .INI keeps its spaces.
                Assert.Equal("C:\Geteilte Daten\Outlook Infodesk.INI", form.TextBox1.Text)
            End Sub)
    End Sub
End Class
