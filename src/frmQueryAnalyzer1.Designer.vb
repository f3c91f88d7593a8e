<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQueryAnalyzer1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtSQL = New System.Windows.Forms.TextBox
        Me.ctlDataGridView = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMeldung = New System.Windows.Forms.TextBox
        Me.cmdAusfuehren = New System.Windows.Forms.Button
        Me.cmdTesten = New System.Windows.Forms.Button
        Me.cmdSpeichern = New System.Windows.Forms.Button
        Me.cmdNeu = New System.Windows.Forms.Button
        Me.cboObjekte = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.ctlDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSQL
        '
        Me.txtSQL.AllowDrop = True
        Me.txtSQL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSQL.Location = New System.Drawing.Point(3, 72)
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(753, 20)
        Me.txtSQL.TabIndex = 4
        '
        'ctlDataGridView
        '
        Me.ctlDataGridView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ctlDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ctlDataGridView.Location = New System.Drawing.Point(3, 126)
        Me.ctlDataGridView.Name = "ctlDataGridView"
        Me.ctlDataGridView.Size = New System.Drawing.Size(753, 228)
        Me.ctlDataGridView.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "SQL-Abfrage:"
        '
        'txtMeldung
        '
        Me.txtMeldung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtMeldung.BackColor = System.Drawing.SystemColors.Control
        Me.txtMeldung.Location = New System.Drawing.Point(3, 98)
        Me.txtMeldung.Name = "txtMeldung"
        Me.txtMeldung.Size = New System.Drawing.Size(753, 20)
        Me.txtMeldung.TabIndex = 8
        '
        'cmdAusfuehren
        '
        Me.cmdAusfuehren.Image = My.Resources.Resources.tables_ok
        Me.cmdAusfuehren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAusfuehren.Location = New System.Drawing.Point(278, 4)
        Me.cmdAusfuehren.Name = "cmdAusfuehren"
        Me.cmdAusfuehren.Size = New System.Drawing.Size(96, 34)
        Me.cmdAusfuehren.TabIndex = 3
        Me.cmdAusfuehren.Text = "         Ausführen"
        Me.cmdAusfuehren.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAusfuehren.UseVisualStyleBackColor = True
        '
        'cmdTesten
        '
        Me.cmdTesten.Image = My.Resources.Resources.tables_view
        Me.cmdTesten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTesten.Location = New System.Drawing.Point(188, 4)
        Me.cmdTesten.Name = "cmdTesten"
        Me.cmdTesten.Size = New System.Drawing.Size(87, 34)
        Me.cmdTesten.TabIndex = 2
        Me.cmdTesten.Text = "         Testen"
        Me.cmdTesten.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTesten.UseVisualStyleBackColor = True
        '
        'cmdSpeichern
        '
        Me.cmdSpeichern.Image = My.Resources.Resources.save_as
        Me.cmdSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSpeichern.Location = New System.Drawing.Point(87, 4)
        Me.cmdSpeichern.Name = "cmdSpeichern"
        Me.cmdSpeichern.Size = New System.Drawing.Size(99, 34)
        Me.cmdSpeichern.TabIndex = 1
        Me.cmdSpeichern.Text = "        Speichern"
        Me.cmdSpeichern.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSpeichern.UseVisualStyleBackColor = True
        '
        'cmdNeu
        '
        Me.cmdNeu.Image = My.Resources.Resources.tables_new
        Me.cmdNeu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdNeu.Location = New System.Drawing.Point(3, 4)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(81, 34)
        Me.cmdNeu.TabIndex = 0
        Me.cmdNeu.Text = "         Neu"
        Me.cmdNeu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdNeu.UseVisualStyleBackColor = True
        '
        'cboObjekte
        '
        Me.cboObjekte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboObjekte.FormattingEnabled = True
        Me.cboObjekte.Location = New System.Drawing.Point(535, 12)
        Me.cboObjekte.Name = "cboObjekte"
        Me.cboObjekte.Size = New System.Drawing.Size(221, 21)
        Me.cboObjekte.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(391, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Tabelle/Abfrage auswählen:"
        '
        'frmQueryAnalyzer1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(761, 366)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboObjekte)
        Me.Controls.Add(Me.txtMeldung)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ctlDataGridView)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.cmdAusfuehren)
        Me.Controls.Add(Me.cmdTesten)
        Me.Controls.Add(Me.cmdSpeichern)
        Me.Controls.Add(Me.cmdNeu)
        Me.KeyPreview = True
        Me.Name = "frmQueryAnalyzer1"
        Me.ShowInTaskbar = False
        Me.Text = "ctQueryAnalyzer"
        CType(Me.ctlDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdNeu As System.Windows.Forms.Button
    Friend WithEvents cmdSpeichern As System.Windows.Forms.Button
    Friend WithEvents cmdTesten As System.Windows.Forms.Button
    Friend WithEvents cmdAusfuehren As System.Windows.Forms.Button
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents ctlDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMeldung As System.Windows.Forms.TextBox
    Friend WithEvents cboObjekte As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
