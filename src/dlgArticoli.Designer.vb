<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgArticoli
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtCercaXDescr = New System.Windows.Forms.TextBox()
        Me.panModFiltroDlgAnagrafica = New System.Windows.Forms.Panel()
        Me.opzCheContieneDescr = New System.Windows.Forms.RadioButton()
        Me.opzCheiniziaPerDescr = New System.Windows.Forms.RadioButton()
        Me.lblTipoRicerca = New System.Windows.Forms.Label()
        Me.dgElencoArticoli = New System.Windows.Forms.DataGridView()
        Me.colIDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrezzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panModFiltroDlgAnagrafica.SuspendLayout()
        CType(Me.dgElencoArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCercaXDescr
        '
        Me.txtCercaXDescr.BackColor = System.Drawing.Color.LightYellow
        Me.txtCercaXDescr.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtCercaXDescr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtCercaXDescr.Location = New System.Drawing.Point(0, 0)
        Me.txtCercaXDescr.Name = "txtCercaXDescr"
        Me.txtCercaXDescr.Size = New System.Drawing.Size(360, 23)
        Me.txtCercaXDescr.TabIndex = 0
        '
        'panModFiltroDlgAnagrafica
        '
        Me.panModFiltroDlgAnagrafica.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panModFiltroDlgAnagrafica.Controls.Add(Me.opzCheContieneDescr)
        Me.panModFiltroDlgAnagrafica.Controls.Add(Me.opzCheiniziaPerDescr)
        Me.panModFiltroDlgAnagrafica.Controls.Add(Me.lblTipoRicerca)
        Me.panModFiltroDlgAnagrafica.Dock = System.Windows.Forms.DockStyle.Top
        Me.panModFiltroDlgAnagrafica.Location = New System.Drawing.Point(0, 23)
        Me.panModFiltroDlgAnagrafica.Name = "panModFiltroDlgAnagrafica"
        Me.panModFiltroDlgAnagrafica.Size = New System.Drawing.Size(360, 22)
        Me.panModFiltroDlgAnagrafica.TabIndex = 1
        '
        'lblTipoRicerca
        '
        Me.lblTipoRicerca.AutoSize = True
        Me.lblTipoRicerca.ForeColor = System.Drawing.Color.White
        Me.lblTipoRicerca.Location = New System.Drawing.Point(3, 4)
        Me.lblTipoRicerca.Name = "lblTipoRicerca"
        Me.lblTipoRicerca.Size = New System.Drawing.Size(64, 13)
        Me.lblTipoRicerca.TabIndex = 0
        Me.lblTipoRicerca.Text = "Descrizione"
        '
        'opzCheiniziaPerDescr
        '
        Me.opzCheiniziaPerDescr.AutoSize = True
        Me.opzCheiniziaPerDescr.ForeColor = System.Drawing.Color.White
        Me.opzCheiniziaPerDescr.Location = New System.Drawing.Point(120, 2)
        Me.opzCheiniziaPerDescr.Name = "opzCheiniziaPerDescr"
        Me.opzCheiniziaPerDescr.Size = New System.Drawing.Size(72, 17)
        Me.opzCheiniziaPerDescr.TabIndex = 1
        Me.opzCheiniziaPerDescr.TabStop = False
        Me.opzCheiniziaPerDescr.Text = "Inizia per"
        '
        'opzCheContieneDescr
        '
        Me.opzCheContieneDescr.AutoSize = True
        Me.opzCheContieneDescr.Checked = True
        Me.opzCheContieneDescr.ForeColor = System.Drawing.Color.White
        Me.opzCheContieneDescr.Location = New System.Drawing.Point(200, 2)
        Me.opzCheContieneDescr.Name = "opzCheContieneDescr"
        Me.opzCheContieneDescr.Size = New System.Drawing.Size(70, 17)
        Me.opzCheContieneDescr.TabIndex = 2
        Me.opzCheContieneDescr.TabStop = False
        Me.opzCheContieneDescr.Text = "Contiene"
        '
        'dgElencoArticoli
        '
        Me.dgElencoArticoli.AllowUserToAddRows = False
        Me.dgElencoArticoli.AllowUserToDeleteRows = False
        Me.dgElencoArticoli.AllowUserToResizeRows = False
        Me.dgElencoArticoli.AutoGenerateColumns = False
        Me.dgElencoArticoli.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoArticoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElencoArticoli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDArticolo, Me.colCodice, Me.colDescrizione, Me.colPrezzo})
        Me.dgElencoArticoli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgElencoArticoli.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgElencoArticoli.Location = New System.Drawing.Point(0, 45)
        Me.dgElencoArticoli.MultiSelect = False
        Me.dgElencoArticoli.Name = "dgElencoArticoli"
        Me.dgElencoArticoli.ReadOnly = True
        Me.dgElencoArticoli.RowHeadersVisible = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.dgElencoArticoli.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgElencoArticoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgElencoArticoli.Size = New System.Drawing.Size(360, 255)
        Me.dgElencoArticoli.StandardTab = True
        Me.dgElencoArticoli.TabIndex = 2
        '
        'colIDArticolo
        '
        Me.colIDArticolo.DataPropertyName = "IDArticolo"
        Me.colIDArticolo.HeaderText = "ID"
        Me.colIDArticolo.Name = "colIDArticolo"
        Me.colIDArticolo.Visible = False
        '
        'colCodice
        '
        Me.colCodice.DataPropertyName = "CodiceArticolo"
        Me.colCodice.HeaderText = "Codice"
        Me.colCodice.Name = "colCodice"
        Me.colCodice.Width = 80
        '
        'colDescrizione
        '
        Me.colDescrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescrizione.DataPropertyName = "Descrizione"
        Me.colDescrizione.HeaderText = "Descrizione"
        Me.colDescrizione.Name = "colDescrizione"
        '
        'colPrezzo
        '
        Me.colPrezzo.DataPropertyName = "Prezzo"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.colPrezzo.DefaultCellStyle = DataGridViewCellStyle2
        Me.colPrezzo.HeaderText = "Prezzo"
        Me.colPrezzo.Name = "colPrezzo"
        Me.colPrezzo.Width = 70
        '
        'dlgArticoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(360, 300)
        Me.Controls.Add(Me.dgElencoArticoli)
        Me.Controls.Add(Me.panModFiltroDlgAnagrafica)
        Me.Controls.Add(Me.txtCercaXDescr)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgArticoli"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ricerca Articolo"
        Me.panModFiltroDlgAnagrafica.ResumeLayout(False)
        Me.panModFiltroDlgAnagrafica.PerformLayout()
        CType(Me.dgElencoArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCercaXDescr As System.Windows.Forms.TextBox
    Friend WithEvents panModFiltroDlgAnagrafica As System.Windows.Forms.Panel
    Friend WithEvents lblTipoRicerca As System.Windows.Forms.Label
    Friend WithEvents opzCheiniziaPerDescr As System.Windows.Forms.RadioButton
    Friend WithEvents opzCheContieneDescr As System.Windows.Forms.RadioButton
    Friend WithEvents dgElencoArticoli As System.Windows.Forms.DataGridView
    Friend WithEvents colIDArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrezzo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
