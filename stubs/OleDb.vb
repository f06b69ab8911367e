'Stand-in for the Jet OLE DB provider, which Mono does not have: the System.Data.OleDb classes with only the
'members the program calls, compiled into the program off Windows. The file that the connection string's
'Data Source names is opened as an SQLite database (see tpData.sql beside this file) and the query runs there.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Public Property ConnectionString As String = ""
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly selectCommandText As String
        Private ReadOnly selectConnection As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Me.selectCommandText = selectCommandText
            Me.selectConnection = selectConnection
        End Sub

        'Like Jet, a database file that is not there is an error, not a new empty database.
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim jet As New DbConnectionStringBuilder With {.ConnectionString = selectConnection.ConnectionString}
            Dim sqlite As New DbConnectionStringBuilder
            sqlite("Data Source") = CStr(jet("Data Source")).Replace("\", "/")
            sqlite("FailIfMissing") = True
            Using connection As New SqliteConnection(sqlite.ConnectionString)
                Return New SqliteDataAdapter(selectCommandText, connection).Fill(dataTable)
            End Using
        End Function
    End Class
End Namespace
