<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFileAllegati
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgFileAllegati = New System.Windows.Forms.DataGridView()
        Me.col_IDallegato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Percorso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NomeFile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NomeTabella = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_IDTabella = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ExpInFattPA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnInsAllegato = New System.Windows.Forms.Button()
        Me.btnScansiona = New System.Windows.Forms.Button()
        Me.btnApriAllegato = New System.Windows.Forms.Button()
        Me.btnVisPercorso = New System.Windows.Forms.Button()
        Me.btnDelAllegato = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.dgFileAllegati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgFileAllegati
        '
        Me.dgFileAllegati.AllowUserToAddRows = False
        Me.dgFileAllegati.AllowUserToDeleteRows = False
        Me.dgFileAllegati.AllowUserToResizeRows = False
        Me.dgFileAllegati.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgFileAllegati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFileAllegati.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_IDallegato, Me.col_Percorso, Me.col_NomeFile, Me.col_NomeTabella, Me.col_IDTabella, Me.col_ExpInFattPA})
        Me.dgFileAllegati.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgFileAllegati.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgFileAllegati.Location = New System.Drawing.Point(0, 0)
        Me.dgFileAllegati.Name = "dgFileAllegati"
        Me.dgFileAllegati.ReadOnly = True
        Me.dgFileAllegati.RowHeadersVisible = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.dgFileAllegati.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgFileAllegati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFileAllegati.Size = New System.Drawing.Size(700, 356)
        Me.dgFileAllegati.TabIndex = 0
        '
        'col_IDallegato
        '
        Me.col_IDallegato.HeaderText = "ID"
        Me.col_IDallegato.Name = "col_IDallegato"
        Me.col_IDallegato.Visible = False
        '
        'col_Percorso
        '
        Me.col_Percorso.HeaderText = "Cartella"
        Me.col_Percorso.Name = "col_Percorso"
        Me.col_Percorso.Width = 300
        '
        'col_NomeFile
        '
        Me.col_NomeFile.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_NomeFile.HeaderText = "File"
        Me.col_NomeFile.Name = "col_NomeFile"
        '
        'col_NomeTabella
        '
        Me.col_NomeTabella.HeaderText = "Tabella"
        Me.col_NomeTabella.Name = "col_NomeTabella"
        Me.col_NomeTabella.Visible = False
        '
        'col_IDTabella
        '
        Me.col_IDTabella.HeaderText = "IDTabella"
        Me.col_IDTabella.Name = "col_IDTabella"
        Me.col_IDTabella.Visible = False
        '
        'col_ExpInFattPA
        '
        Me.col_ExpInFattPA.HeaderText = "Esporta In Fattura Elettronica"
        Me.col_ExpInFattPA.Name = "col_ExpInFattPA"
        Me.col_ExpInFattPA.Width = 90
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel4.Controls.Add(Me.btnInsAllegato)
        Me.Panel4.Controls.Add(Me.btnScansiona)
        Me.Panel4.Controls.Add(Me.btnApriAllegato)
        Me.Panel4.Controls.Add(Me.btnVisPercorso)
        Me.Panel4.Controls.Add(Me.btnDelAllegato)
        Me.Panel4.Controls.Add(Me.btnChiudi)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 356)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(700, 44)
        Me.Panel4.TabIndex = 1
        '
        'btnInsAllegato
        '
        Me.btnInsAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsAllegato.Location = New System.Drawing.Point(6, 4)
        Me.btnInsAllegato.Name = "btnInsAllegato"
        Me.btnInsAllegato.Size = New System.Drawing.Size(100, 36)
        Me.btnInsAllegato.TabIndex = 0
        Me.btnInsAllegato.Text = "Aggiungi file"
        Me.btnInsAllegato.UseVisualStyleBackColor = False
        '
        'btnScansiona
        '
        Me.btnScansiona.BackColor = System.Drawing.Color.GhostWhite
        Me.btnScansiona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScansiona.Location = New System.Drawing.Point(112, 4)
        Me.btnScansiona.Name = "btnScansiona"
        Me.btnScansiona.Size = New System.Drawing.Size(100, 36)
        Me.btnScansiona.TabIndex = 1
        Me.btnScansiona.Text = "Scansiona"
        Me.btnScansiona.UseVisualStyleBackColor = False
        '
        'btnApriAllegato
        '
        Me.btnApriAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriAllegato.Location = New System.Drawing.Point(218, 4)
        Me.btnApriAllegato.Name = "btnApriAllegato"
        Me.btnApriAllegato.Size = New System.Drawing.Size(100, 36)
        Me.btnApriAllegato.TabIndex = 2
        Me.btnApriAllegato.Text = "Apri"
        Me.btnApriAllegato.UseVisualStyleBackColor = False
        '
        'btnVisPercorso
        '
        Me.btnVisPercorso.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVisPercorso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisPercorso.Location = New System.Drawing.Point(324, 4)
        Me.btnVisPercorso.Name = "btnVisPercorso"
        Me.btnVisPercorso.Size = New System.Drawing.Size(100, 36)
        Me.btnVisPercorso.TabIndex = 3
        Me.btnVisPercorso.Text = "Apri cartella"
        Me.btnVisPercorso.UseVisualStyleBackColor = False
        '
        'btnDelAllegato
        '
        Me.btnDelAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDelAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelAllegato.Location = New System.Drawing.Point(430, 4)
        Me.btnDelAllegato.Name = "btnDelAllegato"
        Me.btnDelAllegato.Size = New System.Drawing.Size(100, 36)
        Me.btnDelAllegato.TabIndex = 4
        Me.btnDelAllegato.Text = "Elimina"
        Me.btnDelAllegato.UseVisualStyleBackColor = False
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Location = New System.Drawing.Point(594, 4)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(100, 36)
        Me.btnChiudi.TabIndex = 5
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'FrmFileAllegati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(700, 400)
        Me.Controls.Add(Me.dgFileAllegati)
        Me.Controls.Add(Me.Panel4)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimizeBox = False
        Me.Name = "FrmFileAllegati"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "File allegati"
        CType(Me.dgFileAllegati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgFileAllegati As System.Windows.Forms.DataGridView
    Friend WithEvents col_IDallegato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Percorso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_NomeFile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_NomeTabella As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_IDTabella As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ExpInFattPA As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnInsAllegato As System.Windows.Forms.Button
    Friend WithEvents btnScansiona As System.Windows.Forms.Button
    Friend WithEvents btnApriAllegato As System.Windows.Forms.Button
    Friend WithEvents btnVisPercorso As System.Windows.Forms.Button
    Friend WithEvents btnDelAllegato As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
