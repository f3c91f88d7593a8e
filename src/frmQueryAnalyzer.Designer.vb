<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQueryAnalyzer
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboObjekte = New System.Windows.Forms.ComboBox
        Me.txtMeldung = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ctlDataGridView = New System.Windows.Forms.DataGridView
        Me.txtSQL = New System.Windows.Forms.TextBox
        Me.cmdAusfuehren = New System.Windows.Forms.Button
        Me.cmdTesten = New System.Windows.Forms.Button
        Me.cmdSpeichern = New System.Windows.Forms.Button
        Me.cmdNeu = New System.Windows.Forms.Button
        CType(Me.ctlDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(400, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Tabelle/Abfrage auswählen:"
        '
        'cboObjekte
        '
        Me.cboObjekte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboObjekte.FormattingEnabled = True
        Me.cboObjekte.Location = New System.Drawing.Point(544, 20)
        Me.cboObjekte.Name = "cboObjekte"
        Me.cboObjekte.Size = New System.Drawing.Size(316, 21)
        Me.cboObjekte.TabIndex = 19
        '
        'txtMeldung
        '
        Me.txtMeldung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMeldung.BackColor = System.Drawing.SystemColors.Control
        Me.txtMeldung.Location = New System.Drawing.Point(12, 106)
        Me.txtMeldung.Name = "txtMeldung"
        Me.txtMeldung.Size = New System.Drawing.Size(848, 20)
        Me.txtMeldung.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "SQL-Abfrage:"
        '
        'ctlDataGridView
        '
        Me.ctlDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctlDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ctlDataGridView.Location = New System.Drawing.Point(12, 134)
        Me.ctlDataGridView.Name = "ctlDataGridView"
        Me.ctlDataGridView.Size = New System.Drawing.Size(848, 228)
        Me.ctlDataGridView.TabIndex = 16
        '
        'txtSQL
        '
        Me.txtSQL.AllowDrop = True
        Me.txtSQL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSQL.Location = New System.Drawing.Point(12, 80)
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(848, 20)
        Me.txtSQL.TabIndex = 15
        '
        'cmdAusfuehren
        '
        Me.cmdAusfuehren.Image = My.Resources.Resources.tables_ok
        Me.cmdAusfuehren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAusfuehren.Location = New System.Drawing.Point(287, 12)
        Me.cmdAusfuehren.Name = "cmdAusfuehren"
        Me.cmdAusfuehren.Size = New System.Drawing.Size(96, 34)
        Me.cmdAusfuehren.TabIndex = 14
        Me.cmdAusfuehren.Text = "         Ausführen"
        Me.cmdAusfuehren.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAusfuehren.UseVisualStyleBackColor = True
        '
        'cmdTesten
        '
        Me.cmdTesten.Image = My.Resources.Resources.tables_view
        Me.cmdTesten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTesten.Location = New System.Drawing.Point(197, 12)
        Me.cmdTesten.Name = "cmdTesten"
        Me.cmdTesten.Size = New System.Drawing.Size(87, 34)
        Me.cmdTesten.TabIndex = 13
        Me.cmdTesten.Text = "         Testen"
        Me.cmdTesten.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTesten.UseVisualStyleBackColor = True
        '
        'cmdSpeichern
        '
        Me.cmdSpeichern.Image = My.Resources.Resources.save_as
        Me.cmdSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSpeichern.Location = New System.Drawing.Point(96, 12)
        Me.cmdSpeichern.Name = "cmdSpeichern"
        Me.cmdSpeichern.Size = New System.Drawing.Size(99, 34)
        Me.cmdSpeichern.TabIndex = 12
        Me.cmdSpeichern.Text = "        Speichern"
        Me.cmdSpeichern.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSpeichern.UseVisualStyleBackColor = True
        '
        'cmdNeu
        '
        Me.cmdNeu.Image = My.Resources.Resources.tables_new
        Me.cmdNeu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdNeu.Location = New System.Drawing.Point(12, 12)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(81, 34)
        Me.cmdNeu.TabIndex = 11
        Me.cmdNeu.Text = "         Neu"
        Me.cmdNeu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdNeu.UseVisualStyleBackColor = True
        '
        'frmQueryAnalyzer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(872, 389)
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
        Me.Name = "frmQueryAnalyzer"
        Me.Text = "frmTest"
        CType(Me.ctlDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboObjekte As System.Windows.Forms.ComboBox
    Friend WithEvents txtMeldung As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ctlDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents cmdAusfuehren As System.Windows.Forms.Button
    Friend WithEvents cmdTesten As System.Windows.Forms.Button
    Friend WithEvents cmdSpeichern As System.Windows.Forms.Button
    Friend WithEvents cmdNeu As System.Windows.Forms.Button
End Class
