Imports Redemption

Namespace Infodesk.Core

  ''' <summary>Creates the Redemption objects, without the COM registration.</summary>
  Public NotInheritable Class RDOLoader
    Private Sub New()
    End Sub

    ''' <summary>A new MAPI session, not logged on.</summary>
    Public Shared Function CreateRDOSession() As RDOSession
      Return New RDOSession
    End Function
  End Class
End Namespace
