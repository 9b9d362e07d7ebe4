Imports System.Runtime.CompilerServices
Imports System.Threading

Namespace Infodesk.Core

  ''' <summary>Helpers for forms and controls.</summary>
  Public Module ControlExtension

    ''' <summary>
    ''' Runs action on the UI thread and waits for it: through the context that
    ''' SynchronizationContextManager.Initialize captured, else through the control; on the UI thread
    ''' itself it runs at once.
    ''' </summary>
    <Extension>
    Public Sub RunInUIThread(control As Control, action As Action)
      Dim context As SynchronizationContext = SynchronizationContextManager.Context
      If context IsNot Nothing AndAlso Thread.CurrentThread.ManagedThreadId <> SynchronizationContextManager.ThreadId Then
        context.Send(Sub(state) action(), Nothing)
      ElseIf context Is Nothing AndAlso control IsNot Nothing AndAlso control.InvokeRequired Then
        control.Invoke(action)
      Else
        action()
      End If
    End Sub

  End Module
End Namespace
