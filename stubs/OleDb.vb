' Stand-in for the OleDb provider of System.Data, which Mono does not implement: the connection
' string names a SQLite file, and the SQL goes to SQLite as it is, but for the two forms of action
' query that Access knows and SQLite lacks, which ExecuteNonQuery puts in SQLite's words.
' Compiled into the add-in, these types win over System.Data's of the same name.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        Friend ReadOnly Connection As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Connection = New SqliteConnection(connectionString)
        End Sub

        Public Sub Open()
            Connection.Open()
        End Sub

        Public Sub Close()
            Connection.Close()
        End Sub

    End Class

    Public Class OleDbCommand

        Friend ReadOnly Command As SqliteCommand

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Command = New SqliteCommand(cmdText, connection.Connection)
        End Sub

        ''' <summary>
        ''' SELECT ... INTO t FROM ... runs as CREATE TABLE t AS SELECT ... FROM ..., and
        ''' DELETE * FROM ... as DELETE FROM ....
        ''' </summary>
        Public Function ExecuteNonQuery() As Integer
            Dim strSQL As String = Command.CommandText

            strSQL = Regex.Replace(strSQL, "^\s*SELECT\s+(.*?)\s+INTO\s+(\S+)\s+(FROM\s.*)$", "CREATE TABLE $2 AS SELECT $1 $3", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            strSQL = Regex.Replace(strSQL, "^\s*DELETE\s+\*\s*FROM\s", "DELETE FROM ", RegexOptions.IgnoreCase)
            Command.CommandText = strSQL

            Return Command.ExecuteNonQuery()
        End Function

    End Class

    Public Class OleDbDataAdapter

        Private ReadOnly objAdapter As SqliteDataAdapter

        Public Sub New(ByVal selectCommand As OleDbCommand)
            objAdapter = New SqliteDataAdapter(selectCommand.Command)
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            objAdapter = New SqliteDataAdapter(selectCommandText, selectConnection.Connection)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return objAdapter.Fill(dataSet, srcTable)
        End Function

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Return objAdapter.Fill(dataTable)
        End Function

    End Class

End Namespace
