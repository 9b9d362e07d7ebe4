Namespace Infodesk.Core

  ''' <summary>
  ''' The licence of the configuration (LizenzName, LizenzCodeV12) as the licence check of
  ''' InfoDeskControl.OIScript finds it. A new LicenceInfo holds no licence and is not valid.
  ''' </summary>
  Public Class LicenceInfo
    Public Property LizenzName As String = ""
    Public Property LizenzCode As String = ""
    ''' <summary>True only when OIScript accepted the code for the name and the number of users.</summary>
    Public Property IsValid As Boolean
    ''' <summary>The number of users the licence allows.</summary>
    Public Property LizenzUser As Double
    Public Property LizenzMonat As String = ""
    Public Property LizenzJahr As String = ""

    ''' <summary>
    ''' Checks the licence of the loaded configuration with OIScript.checkLc and, when that passes,
    ''' the users of the master data with checkLcU. Without a name or code nothing is checked and the
    ''' licence is not valid. OIScript shows its own messages and logs them to the error log.
    ''' </summary>
    Public Shared Function GetLicenceInfo() As LicenceInfo
      Dim info As New LicenceInfo
      If Common.OIConfig Is Nothing Then Return info
      info.LizenzName = If(Common.OIConfig.LizenzName, "")
      info.LizenzCode = If(Common.OIConfig.LizenzCodeV12, "")
      If info.LizenzName.Trim() = "" OrElse info.LizenzCode.Trim() = "" Then Return info

      IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(LogFilePath))
      Dim script As New InfoDeskControl.OIScript With {.PathFehlerLog = LogFilePath}
      Dim users As Double = If(Common.MDB?.Users?.Count, 0)
      info.IsValid = script.checkLc(info.LizenzCode, info.LizenzName) AndAlso script.checkLcU(users)
      info.LizenzUser = script.LizenzUser
      info.LizenzMonat = If(script.LizenzMonat, "")
      info.LizenzJahr = If(script.LizenzJahr, "")
      Return info
    End Function
  End Class
End Namespace
