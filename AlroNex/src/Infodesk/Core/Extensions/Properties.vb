Namespace Infodesk.Core.Properties

  ''' <summary>The fixed names of Outlook Infodesk: its registry entries and files.</summary>
  Public NotInheritable Class Settings
    Public Const ProductName As String = "Outlook Infodesk"

    ''' <summary>The key below HKEY_CURRENT_USER (and HKEY_LOCAL_MACHINE) with the user's settings.</summary>
    Public Const RegistryKeyPath As String = "Software\Outlook Infodesk"
    Public Const ConfigPathValue As String = "OIConfigPath"
    Public Const ConfigPathValueV9 As String = "OIConfigPathV9"
    Public Const PhoneConfigPathValue As String = "IPConfigPath"
    ''' <summary>Names the file that holds the published version of the program.</summary>
    Public Const UpdatePathValue As String = "UpdatePath"

    Public Const ConfigFileName As String = "Outlook Infodesk Config.xml"
    Public Const PhoneConfigFileName As String = "Infodesk Phone Config.xml"
    ''' <summary>The error log in the user's working folder.</summary>
    Public Const LogFileName As String = "Fehler.log"

    Private Sub New()
    End Sub
  End Class
End Namespace
