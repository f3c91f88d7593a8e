' Stand-in for the Microsoft Access Application object that Access hands to the add-in. Access
' does not exist off Windows; this keeps the database in a SQLite file. It has the members that
' the add-in calls, and OpenCurrentDatabase, with which a host opens a database as Access does.
' There is no database window.
Namespace Global.Microsoft.Office.Interop.Access

    Public Class Application

        ''' <summary>
        ''' Opens the SQLite file and gives it, where missing, what Access keeps in every database:
        ''' the table MSysQueries with each saved query's name and SQL, and the view MSysObjects
        ''' that lists each table as Type 1 and each saved query as Type 5.
        ''' </summary>
        Public Sub OpenCurrentDatabase(ByVal filepath As String)
            Dim strConnString As String = "Data Source=" & filepath

            QueryAnalyzer.StandInDatabase.Query(strConnString, "CREATE TABLE IF NOT EXISTS MSysQueries (Name TEXT PRIMARY KEY COLLATE NOCASE, SQL TEXT NOT NULL)")
            QueryAnalyzer.StandInDatabase.Query(strConnString, "CREATE VIEW IF NOT EXISTS MSysObjects AS " & _
                "SELECT 1 AS Type, name AS Name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%' " & _
                "UNION ALL SELECT 5 AS Type, Name FROM MSysQueries")

            CurrentProject.Connection.ConnectionString = strConnString
        End Sub

        Public ReadOnly Property CurrentProject() As New CurrentProject

        Public Function CurrentDb() As DAO.Database
            Return New DAO.Database With {.ConnectionString = CurrentProject.Connection.ConnectionString}
        End Function

        Public ReadOnly Property Application() As Application
            Get
                Return Me
            End Get
        End Property

        Public Sub RefreshDatabaseWindow()
        End Sub

    End Class

    Public Class CurrentProject
        Public ReadOnly Property Connection() As New ADODB.Connection
    End Class

End Namespace
