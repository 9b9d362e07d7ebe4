Imports System.IO
Imports System.Runtime.CompilerServices
Imports Microsoft.Win32
Imports Infodesk.Core.Properties
Imports Outlook = Microsoft.Office.Interop.Outlook

Namespace Infodesk.Core

  ''' <summary>
  ''' What every part of Outlook Infodesk shares: the loaded configuration and master data, the
  ''' current user, the folders derived from the configuration path, the registry entries, the
  ''' messages and the sessions to Outlook and MAPI (Redemption).
  ''' </summary>
  Public Module Common

    Private outlookApp As Outlook.Application
    Private rdoSessionField As Redemption.RDOSession

    ''' <summary>The shared configuration (Outlook Infodesk Config.xml), Nothing until loaded.</summary>
    Public Property OIConfig As Configuration.Config

    ''' <summary>The master data (MasterData.xml), Nothing until loaded.</summary>
    Public Property MDB As Items.MasterData

    ''' <summary>The current user: the Windows login name, as the master data lists the users.</summary>
    Public ReadOnly Property Benutzer As String
      Get
        Return Environment.UserName
      End Get
    End Property

#Region "Pfade"

    ''' <summary>
    ''' The folder of the shared configuration file: taken from the loaded configuration, else from
    ''' the path in the registry; "" when neither is known.
    ''' </summary>
    Public ReadOnly Property ConfigFolderPath As String
      Get
        Dim file As String = If(OIConfig IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(OIConfig.ConfigPath), OIConfig.ConfigPath, GetOIConfigPathFromRegisty())
        ' Both separators count, because the stored paths are written with backslashes.
        Dim cut As Integer = If(file, "").LastIndexOfAny({"\"c, "/"c})
        Return If(cut < 0, "", file.Substring(0, cut))
      End Get
    End Property

    ''' <summary>The shared report templates: "Reports" in the configuration folder.</summary>
    Public ReadOnly Property PublicReportsPath As String
      Get
        Return Path.Combine(ConfigFolderPath, "Reports")
      End Get
    End Property

    Public ReadOnly Property PublicReportsPathAppointment As String
      Get
        Return Path.Combine(PublicReportsPath, "Appointment")
      End Get
    End Property

    Public ReadOnly Property PublicReportsPathContact As String
      Get
        Return Path.Combine(PublicReportsPath, "Contact")
      End Get
    End Property

    ''' <summary>
    ''' The user's own working folder "Outlook Infodesk": in the local application data when the
    ''' configuration says UseLocalFolder, else in the roaming one.
    ''' </summary>
    Public ReadOnly Property LocalWorkingPath As String
      Get
        Dim folder = If(OIConfig IsNot Nothing AndAlso OIConfig.UseLocalFolder, Environment.SpecialFolder.LocalApplicationData, Environment.SpecialFolder.ApplicationData)
        Return Path.Combine(Environment.GetFolderPath(folder), Settings.ProductName)
      End Get
    End Property

#End Region

#Region "Registry"

    ''' <summary>
    ''' The path of the shared configuration from HKCU\Software\Outlook Infodesk: OIConfigPathV9
    ''' when that value exists, else OIConfigPath (the rule StartWizardForm writes with); "" when
    ''' nothing is recorded.
    ''' </summary>
    Public Function GetOIConfigPathFromRegisty() As String
      Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(Settings.RegistryKeyPath)
        If key Is Nothing Then Return ""
        Dim name As String = If(key.GetValueNames.Contains(Settings.ConfigPathValueV9), Settings.ConfigPathValueV9, Settings.ConfigPathValue)
        Return If(key.GetValue(name)?.ToString(), "")
      End Using
    End Function

    ''' <summary>
    ''' The path of the Infodesk Phone configuration: the value IPConfigPath in HKCU\Software\Outlook
    ''' Infodesk, else the file "Infodesk Phone Config.xml" beside the shared configuration.
    ''' </summary>
    Public Function GetPhoneConfigPathFromRegisty() As String
      Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(Settings.RegistryKeyPath)
        Dim value As String = If(key?.GetValue(Settings.PhoneConfigPathValue)?.ToString(), "")
        If value.Trim() <> "" Then Return value
      End Using
      Return If(ConfigFolderPath = "", "", Path.Combine(ConfigFolderPath, Settings.PhoneConfigFileName))
    End Function

#End Region

#Region "Meldungen"

    ''' <summary>Shows the error (with message in front when one is given) and, if log, writes it to the log.</summary>
    Public Sub ShowError(ex As Exception, Optional log As Boolean = True, Optional message As String = "")
      If log Then ex.Save(message)
      ShowMsgBox(ErrorText(ex, message), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Friend Function ErrorText(ex As Exception, message As String) As String
      Dim details As String = If(ex Is Nothing, "", "Fehler: " & ex.Message)
      Return If(String.IsNullOrWhiteSpace(message), details, message & vbNewLine & vbNewLine & details)
    End Function

    ''' <summary>
    ''' A message box over owner with the title of Outlook Infodesk. The owner is a Control, not an
    ''' IWin32Window, so that a call with text first never fits this overload as well.
    ''' </summary>
    Public Function ShowMsgBox(owner As Control, text As String, Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As MessageBoxIcon = MessageBoxIcon.None, Optional defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
      Return MessageBox.Show(owner, text, Settings.ProductName, buttons, icon, defaultButton)
    End Function

    ''' <summary>A message box showing text, with the title of Outlook Infodesk.</summary>
    <Extension>
    Public Function ShowMsgBox(text As String, Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As MessageBoxIcon = MessageBoxIcon.None, Optional defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
      Return MessageBox.Show(text, Settings.ProductName, buttons, icon, defaultButton)
    End Function

#End Region

#Region "Outlook und MAPI"

    ''' <summary>The running Outlook, started (through automation) on first use.</summary>
    Public ReadOnly Property OutlookInstance As Outlook.Application
      Get
        If outlookApp Is Nothing Then outlookApp = New Outlook.Application
        Return outlookApp
      End Get
    End Property

    ''' <summary>Starts Outlook anew and opens its main window on the inbox.</summary>
    Public Sub StartOutlook()
      outlookApp.ReleaseCom()
      outlookApp = New Outlook.Application
      Dim inbox As Outlook.Folder = outlookApp.Session.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox)
      outlookApp.Explorers.Add(inbox).Activate()
    End Sub

    ''' <summary>The shared MAPI session, logged on when first used.</summary>
    Public ReadOnly Property RDOSession As Redemption.RDOSession
      Get
        If rdoSessionField Is Nothing OrElse Not rdoSessionField.LoggedOn Then InitializeMAPISession(0)
        Return rdoSessionField
      End Get
    End Property

    ''' <summary>
    ''' Logs the shared MAPI session on unless it is already; parentWindowHandle (0: none) is the
    ''' owner of a profile dialog MAPI may show.
    ''' </summary>
    Public Sub InitializeMAPISession(Optional parentWindowHandle As Integer = 0)
      If rdoSessionField IsNot Nothing AndAlso rdoSessionField.LoggedOn Then Return
      If rdoSessionField Is Nothing Then rdoSessionField = RDOLoader.CreateRDOSession()
      rdoSessionField.Logon(ShowDialog:=False, NewSession:=False, ParentWindowHandle:=parentWindowHandle)
    End Sub

    ''' <summary>
    ''' Logs the shared MAPI session off and releases it. The logoff gets at most timeoutMilliseconds,
    ''' since it can hang once Outlook has quit. Nothing happens without a session.
    ''' </summary>
    Public Sub ReleaseRDOSession(Optional timeoutMilliseconds As Integer = 1500)
      Dim session As Redemption.RDOSession = rdoSessionField
      rdoSessionField = Nothing
      If session Is Nothing Then Return
      Dim logoff = Task.Run(Sub()
                              Try
                                If session.LoggedOn Then session.Logoff()
                              Catch ex As Exception
                                ex.Save("Die MAPI-Sitzung konnte nicht abgemeldet werden.")
                              End Try
                            End Sub)
      logoff.Wait(Math.Max(0, timeoutMilliseconds))
      session.ReleaseCom()
    End Sub

#End Region

    ''' <summary>
    ''' The master data from masterDataPath; without a path the loaded master data, else those the
    ''' configuration names. What is loaded becomes MDB.
    ''' </summary>
    Public Function GetCurrentMDB(Optional masterDataPath As String = "") As Items.MasterData
      If String.IsNullOrWhiteSpace(masterDataPath) Then
        If MDB IsNot Nothing Then Return MDB
        masterDataPath = OIConfig?.MasterDataPath
      End If
      MDB = Items.MasterData.LoadMasterData(masterDataPath)
      Return MDB
    End Function

    ''' <summary>
    ''' Compares this program's version with the one published in the file that the registry value
    ''' UpdatePath names (HKCU, else HKLM \Software\Outlook Infodesk) and says which is newer. A newer
    ''' published version is always reported; the other outcomes only with showAlways. Returns True
    ''' when a newer version is published.
    ''' </summary>
    Public Function CheckForUpdates(Optional showAlways As Boolean = False) As Boolean
      Dim current As Version = GetType(Common).Assembly.GetName().Version
      Dim location As String = ""
      For Each hive In {Registry.CurrentUser, Registry.LocalMachine}
        Using key As RegistryKey = hive.OpenSubKey(Settings.RegistryKeyPath)
          location = If(key?.GetValue(Settings.UpdatePathValue)?.ToString(), "").Trim()
        End Using
        If location <> "" Then Exit For
      Next
      If location = "" Then
        If showAlways Then ShowMsgBox($"Es ist kein Ort für Updates hinterlegt (Registry: HKEY_CURRENT_USER\{Settings.RegistryKeyPath}\{Settings.UpdatePathValue}).{vbNewLine}{vbNewLine}Installierte Version: {current}", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return False
      End If

      Dim published As Version
      Try
        Dim text As String = File.ReadAllLines(location).Select(Function(l) l.Trim()).FirstOrDefault(Function(l) l <> "")
        published = Version.Parse(If(text, "").TrimStart("V"c, "v"c))
      Catch ex As Exception
        If showAlways Then ex.Show($"Die veröffentlichte Version konnte nicht gelesen werden:{vbNewLine}{location}") Else ex.Save(location)
        Return False
      End Try

      If published > current Then
        ShowMsgBox($"Eine neuere Version ist verfügbar: {published}{vbNewLine}Installiert ist Version {current}.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return True
      End If
      If showAlways Then
        If published < current Then
          ShowMsgBox($"Die installierte Version {current} ist neuer als die veröffentlichte Version {published}.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
          ShowMsgBox($"Sie verwenden die aktuelle Version {current}.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
      End If
      Return False
    End Function

    ''' <summary>Switches on the visual styles; must run before the first window is made.</summary>
    Public Sub InitVisualStyles()
      Application.EnableVisualStyles()
      Application.SetCompatibleTextRenderingDefault(False)
    End Sub

  End Module
End Namespace
