' Does Access's part for the add-in: opens the database whose path it is given, connects the
' add-in, presses its ribbon button and runs the message loop until the form is closed.
Imports System.Windows.Forms

Module Program

    Sub Main(ByVal args() As String)
        Dim objAccess As New Microsoft.Office.Interop.Access.Application
        Dim objConnect As New QueryAnalyzer.Connect
        Dim strOnAction As String

        objAccess.OpenCurrentDatabase(IO.Path.GetFullPath(args(0)))
        objConnect.OnConnection(objAccess, QueryAnalyzer.Extensibility.ext_ConnectMode.ext_cm_Startup, Nothing, Nothing)

        strOnAction = XDocument.Parse(objConnect.GetCustomUI("Microsoft.Access.Database")).Descendants().Attributes("onAction").Single().Value
        CallByName(objConnect, strOnAction, CallType.Method, New Object() {Nothing})

        Application.Run(Application.OpenForms(0))
    End Sub

End Module
