Imports System.Data
Imports System.Data.SqlClient

Namespace Infodesk.Core

  ''' <summary>The document index of Outlook Infodesk: kept in memory or in a SQL Server database.</summary>
  Public NotInheritable Class Indexer
    Private Sub New()
    End Sub

    ''' <summary>The index store; in memory once InitInMemoryDataStore has run.</summary>
    Private Shared dataStore As DataSet

    ''' <summary>Keeps the index in memory, so that no SQL Server is contacted.</summary>
    Public Shared Sub InitInMemoryDataStore()
      If dataStore Is Nothing Then dataStore = New DataSet("InfodeskIndex")
    End Sub

    ''' <summary>
    ''' Opens a connection with the connection string and says whether that worked or which error
    ''' came back. Returns True on success.
    ''' </summary>
    Public Shared Function CheckSQLConnectionString(connectionString As String) As Boolean
      Dim previousCursor As Cursor = Cursor.Current
      Try
        Cursor.Current = Cursors.WaitCursor
        Using connection As New SqlConnection(connectionString)
          connection.Open()
          Dim server As String = connection.DataSource
          connection.Close()
          Cursor.Current = previousCursor
          ShowMsgBox($"Die Verbindung zum SQL Server '{server}' wurde erfolgreich hergestellt.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Using
        Return True
      Catch ex As Exception
        Cursor.Current = previousCursor
        ShowMsgBox($"Die Verbindung zum SQL Server konnte nicht hergestellt werden.{vbNewLine}{vbNewLine}{ex.Message}", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
      End Try
    End Function
  End Class
End Namespace
