Imports System.Runtime.InteropServices

''' <summary>
''' The class that Access loads as the add-in: it keeps the Application that Access hands in and
''' gives the ribbon a button that opens the form.
''' </summary>
<ComVisible(True), ProgId("QueryAnalyzer.Connect")> _
Public Class Connect
    Implements Extensibility.IDTExtensibility2, Office.IRibbonExtensibility

    Public Sub OnConnection(ByVal Application As Object, ByVal ConnectMode As Extensibility.ext_ConnectMode, ByVal AddInInst As Object, ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnConnection
        objAccess = Application
    End Sub

    Public Sub OnDisconnection(ByVal RemoveMode As Extensibility.ext_DisconnectMode, ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnDisconnection
    End Sub

    Public Sub OnAddInsUpdate(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnAddInsUpdate
    End Sub

    Public Sub OnStartupComplete(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnStartupComplete
    End Sub

    Public Sub OnBeginShutdown(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnBeginShutdown
    End Sub

    Public Function GetCustomUI(ByVal RibbonID As String) As String Implements Office.IRibbonExtensibility.GetCustomUI
        Return "<customUI xmlns=""http://schemas.microsoft.com/office/2006/01/customui"">" & _
               "<ribbon><tabs><tab id=""tabQueryAnalyzer"" label=""QueryAnalyzer""><group id=""grpQueryAnalyzer"" label=""QueryAnalyzer"">" & _
               "<button id=""cmdQueryAnalyzer"" label=""Query Analyzer"" size=""large"" onAction=""OnQueryAnalyzer""/>" & _
               "</group></tab></tabs></ribbon></customUI>"
    End Function

    ''' <summary>
    ''' The button's onAction: opens the form modeless, beside Access.
    ''' </summary>
    Public Sub OnQueryAnalyzer(ByVal control As Office.IRibbonControl)
        Dim frm As New frmQueryAnalyzer
        frm.Show()
    End Sub

End Class
