Imports System.Threading

Namespace Infodesk.Core

  ''' <summary>Remembers the UI thread's synchronisation context, for work started on other threads.</summary>
  Public NotInheritable Class SynchronizationContextManager
    Private Sub New()
    End Sub

    ''' <summary>The UI thread's context, Nothing until Initialize ran.</summary>
    Public Shared ReadOnly Property Context As SynchronizationContext
    Friend Shared ReadOnly Property ThreadId As Integer

    ''' <summary>Captures the context of the calling thread, which must be the UI thread.</summary>
    Public Shared Sub Initialize()
      If SynchronizationContext.Current Is Nothing Then SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
      _Context = SynchronizationContext.Current
      _ThreadId = Thread.CurrentThread.ManagedThreadId
    End Sub
  End Class
End Namespace
