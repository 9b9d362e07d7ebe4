Imports System.IO
Imports System.Runtime.CompilerServices
Imports Infodesk.Core.Properties

Namespace Infodesk.Core

  ''' <summary>Showing and logging errors.</summary>
  Public Module ExceptionExtension

    Private ReadOnly logLock As New Object

    ''' <summary>The error log: Fehler.log in the user's working folder.</summary>
    Friend ReadOnly Property LogFilePath As String
      Get
        Return Path.Combine(Common.LocalWorkingPath, Settings.LogFileName)
      End Get
    End Property

    ''' <summary>Writes the error to the log and shows it, after message when one is given.</summary>
    <Extension>
    Public Sub Show(ex As Exception, Optional message As String = "")
      ex.Save(message)
      ShowMsgBox(ErrorText(ex, message), MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Appends the error (time, message, the full exception) to the log. It never throws, since it
    ''' runs inside error handlers.
    ''' </summary>
    <Extension>
    Public Sub Save(ex As Exception, Optional message As String = "")
      Try
        Dim text As String = $"{Date.Now:yyyy-MM-dd HH:mm:ss} {Common.Benutzer}: {message}{vbNewLine}{ex}{vbNewLine}"
        SyncLock logLock
          Directory.CreateDirectory(Path.GetDirectoryName(LogFilePath))
          File.AppendAllText(LogFilePath, text)
        End SyncLock
      Catch
      End Try
    End Sub

  End Module
End Namespace
