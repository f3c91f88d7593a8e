' Stand-in for the ADO library (ADODB), which does not exist off Windows: a connection is its
' connection string, a command its SQL text.
Namespace Global.ADODB

    Public Class Connection
        Public Property ConnectionString() As String
    End Class

    Public Class Command
        Public Property CommandText() As String
    End Class

End Namespace
