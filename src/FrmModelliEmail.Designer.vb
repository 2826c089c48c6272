<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmModelliEmail
    Inherits DlgTabellaSemplice

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtOggetto = New System.Windows.Forms.TextBox()
        Me.txtTestoEmail = New System.Windows.Forms.TextBox()
        Me.txtPathAllegato = New System.Windows.Forms.TextBox()
        Me.btnSfogliaCartella = New System.Windows.Forms.Button()
        Me.panAllegati = New System.Windows.Forms.Panel()
        Me.dgAllegati = New System.Windows.Forms.DataGridView()
        Me.panPulsantiAllegati = New System.Windows.Forms.Panel()
        Me.btnAggiungiAllegato = New System.Windows.Forms.Button()
        Me.btnScansiona = New System.Windows.Forms.Button()
        Me.btnApriAllegato = New System.Windows.Forms.Button()
        Me.btnEliminaAllegato = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.dgAllegati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panAllegati.SuspendLayout()
        Me.panPulsantiAllegati.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtOggetto
        '
        Me.txtOggetto.Name = "txtOggetto"
        Me.txtOggetto.TabIndex = 0
        '
        'txtTestoEmail
        '
        Me.txtTestoEmail.Multiline = True
        Me.txtTestoEmail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTestoEmail.Location = New System.Drawing.Point(0, 0)
        Me.txtTestoEmail.Name = "txtTestoEmail"
        Me.txtTestoEmail.Size = New System.Drawing.Size(400, 160)
        Me.txtTestoEmail.TabIndex = 1
        Me.txtTestoEmail.AcceptsReturn = True
        '
        'txtPathAllegato
        '
        Me.txtPathAllegato.Name = "txtPathAllegato"
        Me.txtPathAllegato.TabIndex = 2
        '
        'btnSfogliaCartella
        '
        Me.btnSfogliaCartella.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSfogliaCartella.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSfogliaCartella.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSfogliaCartella.Name = "btnSfogliaCartella"
        Me.btnSfogliaCartella.TabIndex = 3
        Me.btnSfogliaCartella.Text = "Scegli cartella..."
        Me.btnSfogliaCartella.AutoSize = True
        '
        'panAllegati
        '
        Me.panAllegati.Controls.Add(Me.panPulsantiAllegati)
        Me.panAllegati.Controls.Add(Me.dgAllegati)
        Me.panAllegati.Location = New System.Drawing.Point(0, 0)
        Me.panAllegati.Name = "panAllegati"
        Me.panAllegati.Size = New System.Drawing.Size(400, 130)
        Me.panAllegati.TabIndex = 4
        '
        'dgAllegati
        '
        Me.dgAllegati.AllowUserToAddRows = False
        Me.dgAllegati.AllowUserToDeleteRows = False
        Me.dgAllegati.ReadOnly = True
        Me.dgAllegati.RowHeadersVisible = False
        Me.dgAllegati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgAllegati.MultiSelect = False
        Me.dgAllegati.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgAllegati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgAllegati.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgAllegati.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgAllegati.Location = New System.Drawing.Point(0, 0)
        Me.dgAllegati.Name = "dgAllegati"
        Me.dgAllegati.Size = New System.Drawing.Size(290, 130)
        Me.dgAllegati.TabIndex = 5
        '
        'panPulsantiAllegati
        '
        Me.panPulsantiAllegati.Controls.Add(Me.btnEliminaAllegato)
        Me.panPulsantiAllegati.Controls.Add(Me.btnApriAllegato)
        Me.panPulsantiAllegati.Controls.Add(Me.btnScansiona)
        Me.panPulsantiAllegati.Controls.Add(Me.btnAggiungiAllegato)
        Me.panPulsantiAllegati.Dock = System.Windows.Forms.DockStyle.Right
        Me.panPulsantiAllegati.Location = New System.Drawing.Point(290, 0)
        Me.panPulsantiAllegati.Name = "panPulsantiAllegati"
        Me.panPulsantiAllegati.Size = New System.Drawing.Size(110, 130)
        Me.panPulsantiAllegati.TabIndex = 6
        '
        'btnAggiungiAllegato
        '
        Me.btnAggiungiAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiungiAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungiAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiungiAllegato.Location = New System.Drawing.Point(5, 0)
        Me.btnAggiungiAllegato.Name = "btnAggiungiAllegato"
        Me.btnAggiungiAllegato.Size = New System.Drawing.Size(105, 28)
        Me.btnAggiungiAllegato.TabIndex = 7
        Me.btnAggiungiAllegato.Text = "Aggiungi file..."
        '
        'btnScansiona
        '
        Me.btnScansiona.BackColor = System.Drawing.Color.GhostWhite
        Me.btnScansiona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScansiona.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScansiona.Location = New System.Drawing.Point(5, 32)
        Me.btnScansiona.Name = "btnScansiona"
        Me.btnScansiona.Size = New System.Drawing.Size(105, 28)
        Me.btnScansiona.TabIndex = 8
        Me.btnScansiona.Text = "Scansiona..."
        '
        'btnApriAllegato
        '
        Me.btnApriAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriAllegato.Location = New System.Drawing.Point(5, 64)
        Me.btnApriAllegato.Name = "btnApriAllegato"
        Me.btnApriAllegato.Size = New System.Drawing.Size(105, 28)
        Me.btnApriAllegato.TabIndex = 9
        Me.btnApriAllegato.Text = "Apri"
        '
        'btnEliminaAllegato
        '
        Me.btnEliminaAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEliminaAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminaAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEliminaAllegato.Location = New System.Drawing.Point(5, 96)
        Me.btnEliminaAllegato.Name = "btnEliminaAllegato"
        Me.btnEliminaAllegato.Size = New System.Drawing.Size(105, 28)
        Me.btnEliminaAllegato.TabIndex = 10
        Me.btnEliminaAllegato.Text = "Elimina file"
        '
        'FolderBrowserDialog1
        '
        '
        'OpenFileDialog1
        '
        '
        'FrmModelliEmail
        '
        Me.lblDescrizione.Text = "Modello"
        Me.ClientSize = New System.Drawing.Size(680, 700)
        Me.Name = "FrmModelliEmail"
        Me.Text = "Modelli e-mail"
        CType(Me.dgAllegati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panAllegati.ResumeLayout(False)
        Me.panAllegati.PerformLayout()
        Me.panPulsantiAllegati.ResumeLayout(False)
        Me.panPulsantiAllegati.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtOggetto As System.Windows.Forms.TextBox
    Friend WithEvents txtTestoEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPathAllegato As System.Windows.Forms.TextBox
    Friend WithEvents btnSfogliaCartella As System.Windows.Forms.Button
    Friend WithEvents panAllegati As System.Windows.Forms.Panel
    Friend WithEvents dgAllegati As System.Windows.Forms.DataGridView
    Friend WithEvents panPulsantiAllegati As System.Windows.Forms.Panel
    Friend WithEvents btnAggiungiAllegato As System.Windows.Forms.Button
    Friend WithEvents btnScansiona As System.Windows.Forms.Button
    Friend WithEvents btnApriAllegato As System.Windows.Forms.Button
    Friend WithEvents btnEliminaAllegato As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
