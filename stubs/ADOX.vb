' Stand-in for the ADOX catalog library, which does not exist off Windows. Views and Procedures
' both save a command's SQL as a query of the SQLite database that ActiveConnection names, as
' Access keeps select and action queries alike.
Namespace Global.ADOX

    Public Class Catalog

        Public Property ActiveConnection() As ADODB.Connection

        Public ReadOnly Property Views() As Queries
            Get
                Return New Queries With {.ConnectionString = ActiveConnection.ConnectionString}
            End Get
        End Property

        Public ReadOnly Property Procedures() As Queries
            Get
                Return New Queries With {.ConnectionString = ActiveConnection.ConnectionString}
            End Get
        End Property

    End Class

    Public Class Queries

        Friend ConnectionString As String

        ''' <summary>
        ''' As in Access, a name that a table or query has already cannot be taken again.
        ''' </summary>
        Public Sub Append(ByVal Name As String, ByVal Command As ADODB.Command)
            If QueryAnalyzer.StandInDatabase.Query(ConnectionString, "SELECT Name FROM MSysObjects WHERE Name = @p0 COLLATE NOCASE", Name).Count > 0 Then
                Throw New InvalidOperationException("Object '" & Name & "' already exists.")
            End If
            QueryAnalyzer.StandInDatabase.Query(ConnectionString, "INSERT INTO MSysQueries (Name, SQL) VALUES (@p0, @p1)", Name, Command.CommandText)
        End Sub

    End Class

End Namespace
