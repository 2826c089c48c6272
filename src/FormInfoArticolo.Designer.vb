<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfoArticolo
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDescrizione = New System.Windows.Forms.Label()
        Me.lblCodice = New System.Windows.Forms.Label()
        Me.dgGiacenze = New System.Windows.Forms.DataGridView()
        Me.colMagazzino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCaricato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colScaricato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGiacenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblTotale = New System.Windows.Forms.Label()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.dgGiacenze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblDescrizione)
        Me.Panel1.Controls.Add(Me.lblCodice)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(520, 50)
        Me.Panel1.TabIndex = 0
        '
        'lblCodice
        '
        Me.lblCodice.AutoSize = True
        Me.lblCodice.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblCodice.Location = New System.Drawing.Point(9, 6)
        Me.lblCodice.Name = "lblCodice"
        '
        'lblDescrizione
        '
        Me.lblDescrizione.AutoEllipsis = True
        Me.lblDescrizione.Location = New System.Drawing.Point(9, 26)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(500, 18)
        '
        'dgGiacenze
        '
        Me.dgGiacenze.AllowUserToAddRows = False
        Me.dgGiacenze.AllowUserToDeleteRows = False
        Me.dgGiacenze.AllowUserToResizeRows = False
        Me.dgGiacenze.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgGiacenze.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgGiacenze.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMagazzino, Me.colCaricato, Me.colScaricato, Me.colGiacenza})
        Me.dgGiacenze.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgGiacenze.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgGiacenze.Location = New System.Drawing.Point(0, 50)
        Me.dgGiacenze.Name = "dgGiacenze"
        Me.dgGiacenze.ReadOnly = True
        Me.dgGiacenze.RowHeadersVisible = False
        Me.dgGiacenze.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgGiacenze.Size = New System.Drawing.Size(520, 226)
        Me.dgGiacenze.TabIndex = 1
        '
        'colMagazzino
        '
        Me.colMagazzino.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colMagazzino.HeaderText = "Magazzino"
        Me.colMagazzino.Name = "colMagazzino"
        '
        'colCaricato
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.colCaricato.DefaultCellStyle = DataGridViewCellStyle1
        Me.colCaricato.HeaderText = "Caricato"
        Me.colCaricato.Name = "colCaricato"
        Me.colCaricato.Width = 90
        '
        'colScaricato
        '
        Me.colScaricato.DefaultCellStyle = DataGridViewCellStyle1
        Me.colScaricato.HeaderText = "Scaricato"
        Me.colScaricato.Name = "colScaricato"
        Me.colScaricato.Width = 90
        '
        'colGiacenza
        '
        Me.colGiacenza.DefaultCellStyle = DataGridViewCellStyle1
        Me.colGiacenza.HeaderText = "Giacenza"
        Me.colGiacenza.Name = "colGiacenza"
        Me.colGiacenza.Width = 90
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel4.Controls.Add(Me.lblTotale)
        Me.Panel4.Controls.Add(Me.btnEsci)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 276)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(520, 44)
        Me.Panel4.TabIndex = 2
        '
        'lblTotale
        '
        Me.lblTotale.AutoSize = True
        Me.lblTotale.ForeColor = System.Drawing.Color.White
        Me.lblTotale.Location = New System.Drawing.Point(9, 15)
        Me.lblTotale.Name = "lblTotale"
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEsci.Location = New System.Drawing.Point(412, 4)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(100, 36)
        Me.btnEsci.TabIndex = 0
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.UseVisualStyleBackColor = False
        '
        'FormInfoArticolo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(520, 320)
        Me.Controls.Add(Me.dgGiacenze)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfoArticolo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Giacenza per Magazzino"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgGiacenze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblCodice As System.Windows.Forms.Label
    Friend WithEvents lblDescrizione As System.Windows.Forms.Label
    Friend WithEvents dgGiacenze As System.Windows.Forms.DataGridView
    Friend WithEvents colMagazzino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCaricato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colScaricato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGiacenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblTotale As System.Windows.Forms.Label
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
