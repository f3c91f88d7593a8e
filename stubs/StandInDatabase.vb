' Part of the stand-ins in stubs/ for Access and its data access libraries, which do not exist
' off Windows: runs one SQL statement, its values bound as @p0, @p1, ..., on the SQLite file that
' a stand-in connection string names, and returns the first column of the rows it gives.
Imports Mono.Data.Sqlite

Friend Module StandInDatabase

    Friend Function Query(ByVal ConnectionString As String, ByVal SQL As String, ByVal ParamArray Values() As Object) As List(Of Object)
        Dim lstValues As New List(Of Object)
        Dim i As Integer

        Using objConn As New SqliteConnection(ConnectionString), objCmd As New SqliteCommand(SQL, objConn)
            For i = 0 To UBound(Values)
                objCmd.Parameters.AddWithValue("@p" & i, Values(i))
            Next
            objConn.Open()
            Using objReader As SqliteDataReader = objCmd.ExecuteReader()
                While objReader.Read()
                    lstValues.Add(objReader(0))
                End While
            End Using
        End Using

        Return lstValues
    End Function

End Module
