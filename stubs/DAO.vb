' Stand-in for the DAO library, which does not exist off Windows: the tables and saved queries of
' the SQLite database that the stand-in Access Application has open.
Namespace Global.DAO

    Public Class Database

        Friend ConnectionString As String

        Public ReadOnly Property TableDefs() As TableDefs
            Get
                Return New TableDefs With {.ConnectionString = ConnectionString}
            End Get
        End Property

        Public ReadOnly Property QueryDefs() As QueryDefs
            Get
                Return New QueryDefs With {.ConnectionString = ConnectionString}
            End Get
        End Property

    End Class

    Public Class TableDefs

        Friend ConnectionString As String

        Public Function Item(ByVal Name As String) As TableDef
            Return New TableDef(QueryAnalyzer.StandInDatabase.Query(ConnectionString, "SELECT name FROM pragma_table_info(@p0) ORDER BY cid", Name))
        End Function

    End Class

    ''' <summary>
    ''' Fields are the table's columns in their order.
    ''' </summary>
    Public Class TableDef

        Friend Sub New(ByVal Columns As List(Of Object))
            Dim objColumn As Object
            For Each objColumn In Columns
                Fields.Add(New Field(CStr(objColumn)))
            Next
        End Sub

        Public ReadOnly Property Fields() As New List(Of Field)

    End Class

    Public Class Field

        Friend Sub New(ByVal Name As String)
            Me.Name = Name
        End Sub

        Public ReadOnly Property Name() As String

    End Class

    Public Class QueryDefs

        Friend ConnectionString As String

        Public Function Item(ByVal Name As String) As QueryDef
            Return New QueryDef(CStr(QueryAnalyzer.StandInDatabase.Query(ConnectionString, "SELECT SQL FROM MSysQueries WHERE Name = @p0", Name)(0)))
        End Function

    End Class

    ''' <summary>
    ''' SQL is the text as it was saved.
    ''' </summary>
    Public Class QueryDef

        Friend Sub New(ByVal SQL As String)
            Me.SQL = SQL
        End Sub

        Public ReadOnly Property SQL() As String

    End Class

End Namespace
