<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssociaCodIva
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgCodiciIva = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.colIDCodiceIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodiceIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAliquota = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodIvaImport = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.dgCodiciIva, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(600, 34)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nella colonna ""Codice nel file"" scrivere il codice IVA usato nel file Excel per ciascuna aliquota."
        Me.Label1.AutoSize = False
        Me.Label1.Padding = New System.Windows.Forms.Padding(8, 8, 0, 0)
        '
        'dgCodiciIva
        '
        Me.dgCodiciIva.AllowUserToAddRows = False
        Me.dgCodiciIva.AllowUserToDeleteRows = False
        Me.dgCodiciIva.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgCodiciIva.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCodiciIva.RowHeadersVisible = False
        Me.dgCodiciIva.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCodiciIva.AutoGenerateColumns = False
        Me.dgCodiciIva.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDCodiceIva, Me.colCodiceIva, Me.colAliquota, Me.colDescrizione, Me.colCodIvaImport})
        Me.dgCodiciIva.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCodiciIva.Location = New System.Drawing.Point(0, 34)
        Me.dgCodiciIva.Name = "dgCodiciIva"
        Me.dgCodiciIva.Size = New System.Drawing.Size(600, 282)
        Me.dgCodiciIva.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSalva)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 316)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(600, 44)
        Me.Panel1.TabIndex = 2
        '
        'btnSalva
        '
        Me.btnSalva.Location = New System.Drawing.Point(416, 10)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(80, 25)
        Me.btnSalva.TabIndex = 0
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(506, 10)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(80, 25)
        Me.btnAnnulla.TabIndex = 1
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'colIDCodiceIva
        '
        Me.colIDCodiceIva.DataPropertyName = "IDCodiceIva"
        Me.colIDCodiceIva.HeaderText = "ID"
        Me.colIDCodiceIva.Name = "colIDCodiceIva"
        Me.colIDCodiceIva.ReadOnly = True
        Me.colIDCodiceIva.Width = 50
        Me.colIDCodiceIva.Visible = False
        '
        'colCodiceIva
        '
        Me.colCodiceIva.DataPropertyName = "CodiceIva"
        Me.colCodiceIva.HeaderText = "Codice"
        Me.colCodiceIva.Name = "colCodiceIva"
        Me.colCodiceIva.ReadOnly = True
        Me.colCodiceIva.Width = 70
        '
        'colAliquota
        '
        Me.colAliquota.DataPropertyName = "AliquotaIva"
        Dim colAliquotaStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colAliquotaStyle.Format = "N2"
        colAliquotaStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colAliquota.DefaultCellStyle = colAliquotaStyle
        Me.colAliquota.HeaderText = "Aliquota %"
        Me.colAliquota.Name = "colAliquota"
        Me.colAliquota.ReadOnly = True
        Me.colAliquota.Width = 80
        '
        'colDescrizione
        '
        Me.colDescrizione.DataPropertyName = "Descrizione"
        Me.colDescrizione.HeaderText = "Descrizione"
        Me.colDescrizione.Name = "colDescrizione"
        Me.colDescrizione.ReadOnly = True
        Me.colDescrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'colCodIvaImport
        '
        Me.colCodIvaImport.DataPropertyName = "CodIvaImport"
        Me.colCodIvaImport.HeaderText = "Codice nel file"
        Me.colCodIvaImport.Name = "colCodIvaImport"
        Me.colCodIvaImport.Width = 110
        '
        'frmAssociaCodIva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.AcceptButton = Me.btnSalva
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(600, 360)
        Me.Controls.Add(Me.dgCodiciIva)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmAssociaCodIva"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Associa codici IVA - Importazione Excel"
        Me.ShowInTaskbar = False
        CType(Me.dgCodiciIva, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgCodiciIva As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents colIDCodiceIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodiceIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAliquota As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodIvaImport As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
