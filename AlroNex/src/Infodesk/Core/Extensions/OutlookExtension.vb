Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices

Namespace Infodesk.Core

  ''' <summary>
  ''' Releasing the COM objects of Outlook and Redemption. Objects that are no COM objects (or
  ''' Nothing) are left alone, since Marshal would throw on them.
  ''' </summary>
  Public Module OutlookExtension

    ''' <summary>Releases the object's COM reference for good.</summary>
    <Extension>
    Public Sub ReleaseCom(obj As Object)
      If obj IsNot Nothing AndAlso Marshal.IsComObject(obj) Then Marshal.FinalReleaseComObject(obj)
    End Sub

    ''' <summary>Releases one COM reference of the object.</summary>
    Public Sub ReleaseComObject(obj As Object)
      If obj IsNot Nothing AndAlso Marshal.IsComObject(obj) Then Marshal.ReleaseComObject(obj)
    End Sub

  End Module
End Namespace
