Imports System.Data.OleDb

Public Class frmQueryAnalyzer
    ''' <summary>
    ''' Resets the form by clearing the SQL text, the message box and the grid binding, so no
    ''' earlier result stays visible.
    ''' </summary>
    Private Sub cmdNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNeu.Click
        txtSQL.Text = ""
        txtMeldung.Text = ""
        ctlDataGridView.DataSource = Nothing
    End Sub

    Private Sub cmdSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpeichern.Click
        Dim objCommand As ADODB.Command
        Dim objCatalog As ADOX.Catalog
        Dim strSQL As String
        Dim strAbfragename As String

        strSQL = txtSQL.Text
        ' The query text is read before the name prompt, so edits made while the prompt is open
        ' are not saved; an empty or cancelled prompt skips the save.
        strAbfragename = InputBox("Bitte geben Sie einen Abfragenamen ein.")

        Try
            If Len(strAbfragename) > 0 Then
                objCommand = New ADODB.Command
                objCatalog = New ADOX.Catalog

                MsgBox(objAccess.CurrentProject.Connection.ConnectionString)

                objCatalog.ActiveConnection = objAccess.CurrentProject.Connection

                ' Row-returning SQL is stored through the ADOX Views collection and action SQL
                ' through Procedures, so "SELECT a INTO T2 FROM T" goes to Procedures because it
                ' contains " INTO ".
                If IstAuswahlabfrage(strSQL) Then
                    objCommand.CommandText = strSQL
                    objCatalog.Views.Append(strAbfragename, objCommand)
                Else
                    objCommand.CommandText = strSQL
                    objCatalog.Procedures.Append(strAbfragename, objCommand)
                End If

                ' Makes the newly appended query show up in the Access database window without a
                ' manual refresh.
                objAccess.RefreshDatabaseWindow()

                txtMeldung.ForeColor = Drawing.Color.Blue
                txtMeldung.Text = "Die Abfrage wurde erfolgreich angelegt."
            End If
        Catch exc As Exception
            txtMeldung.ForeColor = Drawing.Color.Red
            txtMeldung.Text = exc.ToString
        End Try
    End Sub

    Private Function IstAuswahlabfrage(ByVal strSQL As String) As Boolean
        ' True only when the text begins with SELECT in any case and holds no " INTO " anywhere,
        ' so "select * from T" gives True and "SELECT * INTO X FROM T" gives False. Text shorter
        ' than six characters makes Substring throw, which the callers' Catch blocks report.
        IstAuswahlabfrage = (StrComp(strSQL.Substring(0, 6), "SELECT", vbTextCompare) = 0) And (InStr(1, strSQL, " INTO ", vbTextCompare) = 0)
    End Function

    ''' <summary>
    ''' Test mode runs plain SELECTs and, for action queries, only a preview SELECT built from them,
    ''' so no data is changed.
    ''' </summary>
    Private Sub cmdTesten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTesten.Click
        ExecuteSQL(True)
    End Sub

    ''' <summary>
    ''' One routine serves both buttons: a plain SELECT is run and shown either way, while an action
    ''' query is turned into a preview SELECT when bolTesten is True and executed with
    ''' ExecuteNonQuery when it is False.
    ''' </summary>
    Private Sub ExecuteSQL(ByVal bolTesten As Boolean)
        Dim strMeldung As String = ""
        Dim strMeldungIntro As String = ""
        Dim strSQLNew As String = ""
        Dim strSQLAbfrage As String
        Dim strFirstWord As String
        Dim strConnString As String

        Dim objCmdNew As OleDbCommand
        Dim objConnNew As OleDbConnection = Nothing
        Dim objDaNew As OleDbDataAdapter
        Dim objResultNew As DataSet

        Dim objCmd As OleDbCommand
        Dim objConn As OleDbConnection = Nothing

        Try
            strSQLAbfrage = FullTrim(txtSQL.Text)
            ' Each run opens its own OleDbConnection from the connection string of the Access
            ' project instead of reusing that ADO connection object.
            strConnString = objAccess.CurrentProject.Connection.ConnectionString

            If IstAuswahlabfrage(strSQLAbfrage) Then
                'Auswahlabfrage direkt ausführen
                objConnNew = New OleDbConnection(strConnString)
                objCmdNew = New OleDbCommand(strSQLAbfrage, objConnNew)
                objDaNew = New OleDbDataAdapter(objCmdNew)
                objResultNew = New DataSet

                objConnNew.Open()
                objDaNew.Fill(objResultNew, "Query")
                objConnNew.Close()

                txtMeldung.Text = "Ergebnis:"

                ' The grid binds to the DataSet and picks the table by DataMember, so the name
                ' "Query" here must match the one given to Fill.
                ctlDataGridView.DataSource = objResultNew
                ctlDataGridView.DataMember = "Query"
            Else
                If bolTesten Then
                    'Passende Auswahlabfrage ermitteln und ausführen
                    strFirstWord = UCase(strSQLAbfrage.Substring(0, InStr(1, strSQLAbfrage, " ", vbBinaryCompare) - 1))

                    Select Case strFirstWord
                        Case "INSERT"
                            strMeldungIntro = "Eingefügte Datensätze:"
                            strMeldung = "Einzufügende Datensätze:"
                            strSQLNew = SelectFromInsert(strSQLAbfrage)
                        Case "UPDATE"
                            strMeldungIntro = "Aktualisierte Datensätze:"
                            strMeldung = "Zu aktualisierende Datensätze:"
                            strSQLNew = SelectFromUpdate(strSQLAbfrage)
                        Case "DELETE"
                            strMeldungIntro = "Gelöschte Datensätze:"
                            strMeldung = "Zu löschende Datensätze:"
                            strSQLNew = SelectFromDelete(strSQLAbfrage)
                        ' Reached only for SELECT ... INTO, since a plain SELECT was already
                        ' handled by the first branch.
                        Case "SELECT"
                            strMeldungIntro = "Datensätze der neuen Tabelle:"
                            strMeldung = "Hinzuzufügende Datensätze:"
                            strSQLNew = SelectFromSelectInto(strSQLAbfrage)
                    End Select

                    txtMeldung.ForeColor = Drawing.Color.Blue
                    txtMeldung.Text = strMeldung

                    objConnNew = New OleDbConnection(strConnString)
                    objCmdNew = New OleDbCommand(strSQLNew, objConnNew)
                    objDaNew = New OleDbDataAdapter(objCmdNew)
                    objResultNew = New DataSet

                    objConnNew.Open()
                    objDaNew.Fill(objResultNew, "Query")
                    objConnNew.Close()

                    txtMeldung.Text = strMeldung

                    ctlDataGridView.DataSource = objResultNew
                    ctlDataGridView.DataMember = "Query"
                Else
                    'Übergebene Abfrage ausführen
                    objConn = New OleDbConnection(strConnString)
                    objConn.Open()
                    objCmd = New OleDbCommand(strSQLAbfrage, objConn)
                    objCmd.ExecuteNonQuery()
                    objConn.Close()

                    txtMeldung.ForeColor = Drawing.Color.Blue
                    txtMeldung.Text = strMeldungIntro
                End If
            End If
        Catch exc As Exception
            MsgBox(exc.ToString)
        Finally
            ' These lines close the connections if Open, Fill or ExecuteNonQuery threw before the
            ' explicit Close. Closing an OleDbConnection that is already closed has no effect.
            If Not objConnNew Is Nothing Then objConnNew.Close()
            If Not objConn Is Nothing Then objConn.Close()
        End Try
    End Sub

    Private Sub cmdAusfuehren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAusfuehren.Click
        ExecuteSQL(False)
    End Sub

    Private Function SelectFromUpdate(ByVal strSQL As String) As String
        Dim strTable As String
        Dim strWhere As String
        Dim lngPos As Integer
        Dim lngPosSet As Integer
        Dim strAbfragestring As String

        strAbfragestring = strSQL

        lngPos = InStr(1, strAbfragestring, "UPDATE ", vbTextCompare)
        lngPosSet = InStr(lngPos, strAbfragestring, " SET ", vbTextCompare)
        ' The table is the text between "UPDATE " and the first " SET ", in any case.
        ' "UPDATE Kunden SET Ort='X' WHERE ID=3" gives Mid(s, 8, 6) = "Kunden" and then "SELECT *
        ' FROM Kunden  WHERE ID=3".
        strTable = Mid(strAbfragestring, lngPos + Len("UPDATE "), lngPosSet - lngPos - Len("UPDATE "))

        ' Everything from the first " WHERE " on is kept. Without one, the preview covers the
        ' whole table.
        lngPos = InStr(1, strAbfragestring, " WHERE ", vbTextCompare)

        If lngPos > 0 Then
            strWhere = Mid(strAbfragestring, lngPos)
        Else
            strWhere = ""
        End If

        strAbfragestring = "SELECT * " & _
                           "FROM " & strTable & " " & _
                           strWhere

        SelectFromUpdate = strAbfragestring
    End Function

    Private Function SelectFromDelete(ByVal strSQL As String) As String
        Dim strAbfrage As String

        strAbfrage = strSQL
        ' Removes the asterisk after DELETE, so "DELETE * FROM T" and "DELETE FROM T" both become
        ' "SELECT * FROM T".
        strAbfrage = Replace(strAbfrage, "DELETE * ", "DELETE ", , , vbTextCompare)
        ' Replace changes every occurrence of "DELETE " in any case, not only the leading one.
        strAbfrage = Replace(strAbfrage, "DELETE ", "SELECT * ", , , vbTextCompare)

        SelectFromDelete = strAbfrage
    End Function

    Private Function SelectFromInsert(ByVal strSQL As String) As String
        Dim strAbfrage As String
        Dim strTable As String
        Dim strFields As String
        Dim strValues As String
        Dim lngPos1 As Integer
        Dim lngPos2 As Integer
        Dim strArray1() As String
        Dim strArray2() As String
        Dim lngCnt As Integer

        strAbfrage = strSQL

        'Falls eine Abfrage übergeben wurde, nur den Select-Teil nehmen
        If InStr(1, strAbfrage, " SELECT ", vbTextCompare) > 0 Then
            strAbfrage = Mid(strAbfrage, InStr(1, strAbfrage, "SELECT ", vbTextCompare))
        Else
            'Sonst Feldlisten erzeugen
            lngPos1 = InStr(1, strAbfrage, "INSERT INTO ", vbTextCompare)
            lngPos2 = InStr(lngPos1, strAbfrage, "(", vbTextCompare)
            ' The table name is the text between "INSERT INTO " and the first "(", including any
            ' trailing space. In "INSERT INTO T (a, b) VALUES (1, 2)" it is "T ".
            strTable = Mid(strAbfrage, lngPos1 + Len("INSERT INTO "), lngPos2 - lngPos1 - Len("INSERT INTO "))
            lngPos1 = InStr(1, strAbfrage, "(", vbTextCompare)
            lngPos2 = InStr(lngPos1, strAbfrage, ")", vbTextCompare)
            strFields = Mid(strAbfrage, lngPos1 + 1, lngPos2 - lngPos1 - 1)

            strArray1 = Split(strFields, ",")

            ' The search starts at the closing parenthesis of the field list, so the next "("
            ' found is the one that opens the VALUES list.
            lngPos1 = InStr(lngPos2, strAbfrage, "(", vbTextCompare)
            lngPos2 = InStr(lngPos1, strAbfrage, ")", vbTextCompare)
            strValues = Mid(strAbfrage, lngPos1 + 1, lngPos2 - lngPos1 - 1)

            strArray2 = Split(strValues, ",")

            strAbfrage = "SELECT DISTINCT "

            ' Pairs each value with its field by position. The loop runs over the field list, so
            ' it needs at least as many values as fields. For the example it builds "SELECT
            ' DISTINCT 1 AS a,  2 AS  b, ".
            For lngCnt = LBound(strArray1) To UBound(strArray1)
                strAbfrage = strAbfrage & strArray2(lngCnt) & " AS " & strArray1(lngCnt) & ", "
            Next

            ' Drops the final ", " left by the loop.
            strAbfrage = strAbfrage.Substring(0, Len(strAbfrage) - 2)

            ' The UNION part adds no rows because of WHERE 1=2; the preview therefore shows just
            ' the single row of values under the field names.
            strAbfrage = strAbfrage & _
                         " FROM " & strTable & _
                         " UNION SELECT " & strFields & _
                         " FROM " & strTable & _
                         " WHERE 1=2"

        End If

        SelectFromInsert = strAbfrage
    End Function

    Private Function SelectFromSelectInto(ByVal strSQL As String) As String
        Dim strAbfrage As String
        Dim lngPos1, lngPos2 As Integer

        strAbfrage = strSQL

        lngPos1 = InStr(1, strAbfrage, " INTO ", vbTextCompare)
        ' The search for FROM starts at the INTO position, so the FROM that follows INTO is used.
        ' If no " FROM " is found, Mid receives 0 and throws.
        lngPos2 = InStr(lngPos1, strAbfrage, " FROM ", vbTextCompare)

        ' "SELECT a, b INTO Neu FROM T" becomes "SELECT a, b  FROM T". INTO and FROM may be in
        ' any case.
        strAbfrage = strAbfrage.Substring(0, lngPos1 - 1) & " " & Mid(strAbfrage, lngPos2)

        SelectFromSelectInto = strAbfrage
    End Function

    Private Sub frmQueryAnalyzer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objDa As OleDbDataAdapter
        Dim objConn As OleDbConnection
        Dim dt As DataTable = New DataTable()
        Dim strConnString As String

        strConnString = objAccess.CurrentProject.Connection.ConnectionString
        objConn = New OleDbConnection(strConnString)

        ' Reads the Access system table for objects of types 1 and 5, the values the combo handler
        ' treats as tables and queries, and leaves out names starting with "~sq" or "MSys".
        objDa = New OleDbDataAdapter("SELECT Type, Name FROM MSysObjects WHERE (Type = 1 OR Type = 5) AND NOT Name LIKE '~sq%' AND NOT Name LIKE 'MSys%'", objConn)

        objDa.Fill(dt)

        ' DisplayMember and ValueMember are set before DataSource, so when binding raises
        ' SelectedIndexChanged, SelectedValue already holds the Type number rather than a row
        ' object.
        cboObjekte.DisplayMember = "Name"
        cboObjekte.ValueMember = "Type"
        cboObjekte.DataSource = dt
    End Sub

    Private Sub cboObjekte_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboObjekte.SelectedIndexChanged
        Dim objTableDef As DAO.TableDef
        Dim objFieldDef As Object
        Dim objQueryDef As DAO.QueryDef
        Dim strSQL As String
        Dim strName As String

        Select Case cboObjekte.SelectedValue
            Case 1 'Tabelle
                strName = cboObjekte.Text
                If Len(strName) > 0 Then
                    db = objAccess.CurrentDb

                    objTableDef = db.TableDefs.Item(strName)

                    strSQL = "SELECT "
                    ' Builds a bracketed column list, so names with spaces work; a table with
                    ' fields A and B gives "SELECT [A], [B] FROM [Name]".
                    For Each objFieldDef In objTableDef.Fields
                        strSQL = strSQL & "[" & objFieldDef.Name & "], "
                    Next
                    strSQL = strSQL.Substring(0, Len(strSQL) - 2)

                    strSQL = strSQL & " FROM [" & strName & "]"
                    txtSQL.Text = strSQL
                End If
            Case 5 'Abfrage
                strSQL = cboObjekte.Text
                If Len(strSQL) > 0 Then
                    objQueryDef = objAccess.Application.CurrentDb.QueryDefs.Item(strSQL)
                    strSQL = objQueryDef.SQL
                    ' CRLF pairs are replaced first so each pair becomes one space. Lone CR or LF
                    ' characters are then replaced too, and the stored query's SQL lands on one
                    ' line in the text box.
                    strSQL = Replace(strSQL, vbCrLf, " ")
                    strSQL = Replace(strSQL, vbCr, " ")
                    strSQL = Replace(strSQL, vbLf, " ")
                    txtSQL.Text = Trim(strSQL)
                End If
        End Select
    End Sub
End Class
