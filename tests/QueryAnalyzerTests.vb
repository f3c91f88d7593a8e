Imports System.Windows.Forms
Imports Mono.Data.Sqlite
Imports Xunit

''' <summary>
''' Each test does Access's part as the example does: it opens a database of the tables Kunden and
''' Orte and the saved query qOrte, connects the add-in and presses its ribbon button; then it
''' drives the form that opened through its own controls.
''' </summary>
Public Class QueryAnalyzerTests
    Implements IDisposable

    ''' <summary>
    ''' GetTempFileName creates an empty file; SQLite opens a zero-length file as an empty database,
    ''' so the constructor can create tables in it straight away.
    ''' </summary>
    Private ReadOnly strFile As String = IO.Path.GetTempFileName()
    Private ReadOnly objAccess As New Microsoft.Office.Interop.Access.Application

    Public Sub New()
        ' The tables go in before OpenCurrentDatabase; MSysObjects is a view over sqlite_master,
        ' so it lists them as well as any saved query whenever it is read.
        Scalar("CREATE TABLE Kunden (ID INTEGER PRIMARY KEY, Name TEXT, Ort TEXT); CREATE TABLE Orte (Ort TEXT); " & _
               "INSERT INTO Kunden VALUES (1, 'Meier', 'Berlin'), (2, 'Schulz', 'Hamburg'); INSERT INTO Orte VALUES ('Berlin'), ('Hamburg')")
        ' This must come before the catalog is used: it creates MSysQueries and MSysObjects, which
        ' Queries.Append reads and writes, and it sets the connection string that the catalog
        ' takes from CurrentProject.
        objAccess.OpenCurrentDatabase(strFile)
        Dim objCatalog As New ADOX.Catalog With {.ActiveConnection = objAccess.CurrentProject.Connection}
        ' The SQL is saved across two lines so that the Choose test can check that the form shows
        ' it on one.
        objCatalog.Views.Append("qOrte", New ADODB.Command With {.CommandText = "SELECT Ort" & vbCrLf & "FROM Orte"})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are copied to a list first, because closing a form removes it from OpenForms
        ' while that collection is being enumerated.
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            frm.Close()
        Next
        IO.File.Delete(strFile)
    End Sub

    ''' <summary>
    ''' Uses its own connection to the file, apart from the add-in's, so tests can set up and check
    ''' data directly; ExecuteScalar gives the first column of the first row, or Nothing when there
    ''' is no row.
    ''' </summary>
    Private Function Scalar(ByVal strSQL As String) As Object
        Using objConn As New SqliteConnection("Data Source=" & strFile), objCmd As New SqliteCommand(strSQL, objConn)
            objConn.Open()
            Return objCmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Connects the add-in and calls the callback that the ribbon button's onAction names.
    ''' </summary>
    Private Function Start() As Form
        Dim objConnect As New QueryAnalyzer.Connect
        objConnect.OnConnection(objAccess, QueryAnalyzer.Extensibility.ext_ConnectMode.ext_cm_Startup, Nothing, Nothing)
        Dim strOnAction As String = XDocument.Parse(objConnect.GetCustomUI("Microsoft.Access.Database")).Descendants().Attributes("onAction").Single().Value
        CallByName(objConnect, strOnAction, CallType.Method, New Object() {Nothing})
        ' The form that the callback has just opened is the last of OpenForms.
        Return Application.OpenForms.Cast(Of Form)().Last()
    End Function

    Private Function Names(ByVal frm As Form) As String()
        Dim cbo As ComboBox = frm.Controls("cboObjekte")
        ' The names are sorted so that the assertions do not depend on the order in which the form
        ' fills the list.
        Return cbo.Items.Cast(Of Object)().Select(Function(x) cbo.GetItemText(x)).OrderBy(Function(x) x).ToArray()
    End Function

    Private Sub Choose(ByVal frm As Form, ByVal strName As String)
        Dim cbo As ComboBox = frm.Controls("cboObjekte")
        ' FindStringExact gives -1 for a name that is not in the list, which clears the selection
        ' instead of failing.
        cbo.SelectedIndex = cbo.FindStringExact(strName)
    End Sub

    ''' <summary>
    ''' Types the SQL and clicks the button. A timer answers the modal dialogs that the click opens:
    ''' each InputBox with the next of the answers, each MsgBox with OK. Returns how many message
    ''' boxes showed.
    ''' </summary>
    Private Function Press(ByVal frm As Form, ByVal strButton As String, ByVal strSQL As String, ByVal ParamArray answers() As String) As Integer
        Dim intAnswer As Integer = 0
        Dim intMessages As Integer = 0
        Dim objTimer As New Timer With {.Interval = 100}

        ' PerformClick runs synchronously, so ticks fire only inside the message loop of a modal
        ' dialog that the click opens; when no dialog opens, the timer is disposed before it ever
        ' ticks.
        AddHandler objTimer.Tick, Sub()
                                      Dim dlg As Form = Application.OpenForms.Cast(Of Form)().Last()
                                      ' No dialog is open yet, so this tick does nothing and the
                                      ' next one tries again.
                                      If dlg Is frm Then Return
                                      Dim txt As TextBox = dlg.Controls.OfType(Of TextBox)().FirstOrDefault()
                                      If txt Is Nothing Then
                                          intMessages += 1
                                      Else
                                          ' Each InputBox needs an answer left in answers; the
                                          ' index advances only for InputBoxes, not for message
                                          ' boxes.
                                          txt.Text = answers(intAnswer)
                                          intAnswer += 1
                                      End If
                                      CType(dlg.AcceptButton, Button).PerformClick()
                                  End Sub
        objTimer.Start()
        ' Passing Nothing leaves the form's current SQL as it is.
        If strSQL IsNot Nothing Then frm.Controls("txtSQL").Text = strSQL
        CType(frm.Controls(strButton), Button).PerformClick()
        objTimer.Dispose()
        Return intMessages
    End Function

    Private Function Grid(ByVal frm As Form) As DataRow()
        Dim objGrid As DataGridView = frm.Controls("ctlDataGridView")
        ' DataMember names the table within the DataSet; Select with no filter returns all of that
        ' table's rows.
        Return CType(objGrid.DataSource, DataSet).Tables(objGrid.DataMember).Select()
    End Function

    <Fact>
    Public Sub Start_OpensTheFormListingTablesAndSavedQueries()
        Dim frm As Form = Start()

        Assert.IsType(Of QueryAnalyzer.frmQueryAnalyzer)(frm)
        Assert.True(frm.Visible)
        ' qOrte is listed together with the tables because MSysObjects unites both.
        Assert.Equal({"Kunden", "Orte", "qOrte"}, Names(frm))
    End Sub

    <Fact>
    Public Sub Choose_LoadsTheTablesColumnsOrTheSavedQueryOnOneLine()
        Dim frm As Form = Start()

        Choose(frm, "qOrte")
        Assert.Equal("SELECT Ort FROM Orte", frm.Controls("txtSQL").Text)
        Choose(frm, "Kunden")
        Assert.Equal("SELECT [ID], [Name], [Ort] FROM [Kunden]", frm.Controls("txtSQL").Text)
    End Sub

    <Fact>
    Public Sub Neu_EmptiesSqlMessageAndGrid()
        Dim frm As Form = Start()
        Press(frm, "cmdTesten", "SELECT Name FROM Kunden")

        Press(frm, "cmdNeu", Nothing)

        Assert.Equal("", frm.Controls("txtSQL").Text)
        Assert.Equal("", frm.Controls("txtMeldung").Text)
        Assert.Null(CType(frm.Controls("ctlDataGridView"), DataGridView).DataSource)
    End Sub

    <Fact>
    Public Sub Speichern_SavesSelectAndActionQueriesUnderTheGivenName()
        Dim frm As Form = Start()

        Press(frm, "cmdSpeichern", "SELECT Name FROM Kunden WHERE ID = 1", "qMeier")
        Assert.Equal("Die Abfrage wurde erfolgreich angelegt.", frm.Controls("txtMeldung").Text)
        Press(frm, "cmdSpeichern", "DELETE * FROM Kunden WHERE ID = 2", "qLoeschen")
        Press(frm, "cmdSpeichern", "SELECT Ort FROM Kunden", "")
        ' qOrte already exists, so Queries.Append throws and the message is expected in red; the
        ' empty name answered just before leaves no entry in the list that is checked below.
        Press(frm, "cmdSpeichern", "SELECT Ort FROM Kunden", "qOrte")
        Assert.Equal(Drawing.Color.Red, frm.Controls("txtMeldung").ForeColor)

        ' A fresh form reads the list of objects again, now including the saved queries.
        frm = Start()
        Assert.Equal({"Kunden", "Orte", "qLoeschen", "qMeier", "qOrte"}, Names(frm))
        Choose(frm, "qLoeschen")
        Assert.Equal("DELETE * FROM Kunden WHERE ID = 2", frm.Controls("txtSQL").Text)
        Choose(frm, "qMeier")
        Assert.Equal("SELECT Name FROM Kunden WHERE ID = 1", frm.Controls("txtSQL").Text)
    End Sub

    <Fact>
    Public Sub Testen_ShowsTheRowsThatAQueryWouldTouchAndChangesNoData()
        Dim frm As Form = Start()

        Press(frm, "cmdTesten", "SELECT Name FROM Kunden")
        Assert.Equal({"Meier", "Schulz"}, Grid(frm).Select(Function(r) r("Name")).ToArray())
        Press(frm, "cmdTesten", "INSERT INTO Kunden (ID, Name, Ort) VALUES (3, 'Neu', 'Bonn')")
        ' SQLite hands the integer back as a Long, hence 3L.
        Assert.Equal({3L, "Neu", "Bonn"}, Grid(frm).Single().ItemArray)
        Press(frm, "cmdTesten", "UPDATE Kunden SET Ort = 'Bonn' WHERE ID = 2")
        Assert.Equal("Schulz", Grid(frm).Single()("Name"))
        Press(frm, "cmdTesten", "DELETE * FROM Kunden WHERE ID = 1")
        Assert.Equal("Meier", Grid(frm).Single()("Name"))
        ' ID * 2 = 4 matches only ID 2, which is Schulz.
        Press(frm, "cmdTesten", "DELETE * FROM Kunden WHERE ID * 2 = 4")
        Assert.Equal("Schulz", Grid(frm).Single()("Name"))
        Press(frm, "cmdTesten", "SELECT Name INTO Namen FROM Kunden")
        Assert.Equal(2, Grid(frm).Length)

        ' Testen changed nothing: Kunden still has 2 rows, ID 2 is still in Hamburg, and there is
        ' no table Namen, giving "2|Hamburg|0".
        Assert.Equal("2|Hamburg|0", Scalar("SELECT count(*) || '|' || (SELECT Ort FROM Kunden WHERE ID = 2) || '|' || (SELECT count(*) FROM sqlite_master WHERE name = 'Namen') FROM Kunden"))
    End Sub

    <Fact>
    Public Sub Ausfuehren_ChangesTheDataAndAFaultyStatementShowsItsError()
        Dim frm As Form = Start()

        Press(frm, "cmdAusfuehren", "INSERT INTO Kunden (ID, Name, Ort) VALUES (3, 'Neu', 'Bonn')")
        Press(frm, "cmdAusfuehren", "UPDATE Kunden SET Ort = 'Bonn' WHERE ID = 2")
        Press(frm, "cmdAusfuehren", "DELETE * FROM Kunden WHERE ID = 1")
        Press(frm, "cmdAusfuehren", "SELECT Name INTO Namen FROM Kunden")
        ' After the insert, update and delete, Kunden holds Schulz and Neu, both in Bonn; Namen,
        ' made by the SELECT INTO, holds their names, sorted as Neu, Schulz.
        Assert.Equal("Bonn,Bonn|Neu,Schulz", Scalar("SELECT (SELECT group_concat(Ort) FROM Kunden) || '|' || group_concat(Name) FROM (SELECT Name FROM Namen ORDER BY Name)"))

        ' Nirgends is no column of Kunden, so the statement fails and one message box shows; the
        ' next check sees the data unchanged.
        Assert.Equal(1, Press(frm, "cmdAusfuehren", "UPDATE Kunden SET Ort = 'Berlin' WHERE Nirgends = 1"))
        Assert.Equal("Bonn,Bonn", Scalar("SELECT group_concat(Ort) FROM Kunden"))
    End Sub

End Class
