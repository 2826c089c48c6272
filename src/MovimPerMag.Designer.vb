<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MovimPerMag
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
        Me.dgMagazzini = New System.Windows.Forms.DataGridView()
        Me.lblArticolo = New System.Windows.Forms.Label()
        Me.dgMovimenti = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTotali = New System.Windows.Forms.Label()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.colIDMagazzino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMagazzino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLottoMag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCaricato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colScaricato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGiacenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTipoMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCausale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCarico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colScarico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrezzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.dgMagazzini, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgMovimenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgMagazzini
        '
        Me.dgMagazzini.AllowUserToAddRows = False
        Me.dgMagazzini.AllowUserToDeleteRows = False
        Me.dgMagazzini.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgMagazzini.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgMagazzini.RowHeadersVisible = False
        Me.dgMagazzini.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgMagazzini.AutoGenerateColumns = False
        Me.dgMagazzini.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDMagazzino, Me.colMagazzino, Me.colLottoMag, Me.colCaricato, Me.colScaricato, Me.colGiacenza})
        Me.dgMagazzini.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgMagazzini.Location = New System.Drawing.Point(0, 30)
        Me.dgMagazzini.Name = "dgMagazzini"
        Me.dgMagazzini.Size = New System.Drawing.Size(820, 160)
        Me.dgMagazzini.TabIndex = 0
        '
        'lblArticolo
        '
        Me.lblArticolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblArticolo.Location = New System.Drawing.Point(0, 0)
        Me.lblArticolo.Name = "lblArticolo"
        Me.lblArticolo.Size = New System.Drawing.Size(820, 30)
        Me.lblArticolo.TabIndex = 1
        Me.lblArticolo.Text = ""
        Me.lblArticolo.AutoSize = False
        Me.lblArticolo.ForeColor = System.Drawing.Color.Navy
        Me.lblArticolo.Padding = New System.Windows.Forms.Padding(8, 8, 0, 0)
        '
        'dgMovimenti
        '
        Me.dgMovimenti.AllowUserToAddRows = False
        Me.dgMovimenti.AllowUserToDeleteRows = False
        Me.dgMovimenti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgMovimenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgMovimenti.RowHeadersVisible = False
        Me.dgMovimenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgMovimenti.AutoGenerateColumns = False
        Me.dgMovimenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colData, Me.colTipoMov, Me.colCausale, Me.colNominativo, Me.colLotto, Me.colCarico, Me.colScarico, Me.colPrezzo})
        Me.dgMovimenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgMovimenti.Location = New System.Drawing.Point(0, 190)
        Me.dgMovimenti.Name = "dgMovimenti"
        Me.dgMovimenti.Size = New System.Drawing.Size(820, 326)
        Me.dgMovimenti.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTotali)
        Me.Panel1.Controls.Add(Me.btnChiudi)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 516)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(820, 44)
        Me.Panel1.TabIndex = 3
        '
        'lblTotali
        '
        Me.lblTotali.AutoSize = True
        Me.lblTotali.Location = New System.Drawing.Point(10, 15)
        Me.lblTotali.Name = "lblTotali"
        Me.lblTotali.Size = New System.Drawing.Size(500, 15)
        Me.lblTotali.TabIndex = 0
        Me.lblTotali.Text = ""
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(720, 9)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(90, 27)
        Me.btnChiudi.TabIndex = 1
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'colIDMagazzino
        '
        Me.colIDMagazzino.DataPropertyName = "IDMagazzino"
        Me.colIDMagazzino.HeaderText = "ID"
        Me.colIDMagazzino.Name = "colIDMagazzino"
        Me.colIDMagazzino.ReadOnly = True
        Me.colIDMagazzino.Width = 40
        Me.colIDMagazzino.Visible = False
        '
        'colMagazzino
        '
        Me.colMagazzino.DataPropertyName = "Magazzino"
        Me.colMagazzino.HeaderText = "Magazzino"
        Me.colMagazzino.Name = "colMagazzino"
        Me.colMagazzino.ReadOnly = True
        Me.colMagazzino.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'colLottoMag
        '
        Me.colLottoMag.DataPropertyName = "SerialeLotto"
        Me.colLottoMag.HeaderText = "Lotto / Seriale"
        Me.colLottoMag.Name = "colLottoMag"
        Me.colLottoMag.ReadOnly = True
        Me.colLottoMag.Width = 130
        '
        'colCaricato
        '
        Me.colCaricato.DataPropertyName = "Caricato"
        Dim colCaricatoStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colCaricatoStyle.Format = "N2"
        colCaricatoStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colCaricato.DefaultCellStyle = colCaricatoStyle
        Me.colCaricato.HeaderText = "Caricato"
        Me.colCaricato.Name = "colCaricato"
        Me.colCaricato.ReadOnly = True
        Me.colCaricato.Width = 90
        '
        'colScaricato
        '
        Me.colScaricato.DataPropertyName = "Scaricato"
        Dim colScaricatoStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colScaricatoStyle.Format = "N2"
        colScaricatoStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colScaricato.DefaultCellStyle = colScaricatoStyle
        Me.colScaricato.HeaderText = "Scaricato"
        Me.colScaricato.Name = "colScaricato"
        Me.colScaricato.ReadOnly = True
        Me.colScaricato.Width = 90
        '
        'colGiacenza
        '
        Me.colGiacenza.DataPropertyName = "Giacenza"
        Dim colGiacenzaStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colGiacenzaStyle.Format = "N2"
        colGiacenzaStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colGiacenza.DefaultCellStyle = colGiacenzaStyle
        Me.colGiacenza.HeaderText = "Giacenza"
        Me.colGiacenza.Name = "colGiacenza"
        Me.colGiacenza.ReadOnly = True
        Me.colGiacenza.Width = 90
        '
        'colData
        '
        Me.colData.DataPropertyName = "DataOperazione"
        Dim colDataStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colDataStyle.Format = "d"
        Me.colData.DefaultCellStyle = colDataStyle
        Me.colData.HeaderText = "Data"
        Me.colData.Name = "colData"
        Me.colData.ReadOnly = True
        Me.colData.Width = 80
        '
        'colTipoMov
        '
        Me.colTipoMov.DataPropertyName = "TipoMovimento"
        Me.colTipoMov.HeaderText = "Movimento"
        Me.colTipoMov.Name = "colTipoMov"
        Me.colTipoMov.ReadOnly = True
        Me.colTipoMov.Width = 70
        '
        'colCausale
        '
        Me.colCausale.DataPropertyName = "Causale"
        Me.colCausale.HeaderText = "Causale"
        Me.colCausale.Name = "colCausale"
        Me.colCausale.ReadOnly = True
        Me.colCausale.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'colNominativo
        '
        Me.colNominativo.DataPropertyName = "RagSociale_DescNominativo"
        Me.colNominativo.HeaderText = "Nominativo"
        Me.colNominativo.Name = "colNominativo"
        Me.colNominativo.ReadOnly = True
        Me.colNominativo.Width = 160
        '
        'colLotto
        '
        Me.colLotto.DataPropertyName = "SerialeLotto"
        Me.colLotto.HeaderText = "Lotto / Seriale"
        Me.colLotto.Name = "colLotto"
        Me.colLotto.ReadOnly = True
        Me.colLotto.Width = 100
        '
        'colCarico
        '
        Me.colCarico.DataPropertyName = "Caricato"
        Dim colCaricoStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colCaricoStyle.Format = "N2"
        colCaricoStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colCarico.DefaultCellStyle = colCaricoStyle
        Me.colCarico.HeaderText = "Carico"
        Me.colCarico.Name = "colCarico"
        Me.colCarico.ReadOnly = True
        Me.colCarico.Width = 70
        '
        'colScarico
        '
        Me.colScarico.DataPropertyName = "Scaricato"
        Dim colScaricoStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colScaricoStyle.Format = "N2"
        colScaricoStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colScarico.DefaultCellStyle = colScaricoStyle
        Me.colScarico.HeaderText = "Scarico"
        Me.colScarico.Name = "colScarico"
        Me.colScarico.ReadOnly = True
        Me.colScarico.Width = 70
        '
        'colPrezzo
        '
        Me.colPrezzo.DataPropertyName = "PrezzoUnitario"
        Dim colPrezzoStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colPrezzoStyle.Format = "N2"
        colPrezzoStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPrezzo.DefaultCellStyle = colPrezzoStyle
        Me.colPrezzo.HeaderText = "Prezzo"
        Me.colPrezzo.Name = "colPrezzo"
        Me.colPrezzo.ReadOnly = True
        Me.colPrezzo.Width = 80
        '
        'MovimPerMag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(820, 560)
        Me.Controls.Add(Me.dgMovimenti)
        Me.Controls.Add(Me.dgMagazzini)
        Me.Controls.Add(Me.lblArticolo)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "MovimPerMag"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimenti dell'articolo per magazzino"
        Me.ShowInTaskbar = False
        CType(Me.dgMagazzini, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgMovimenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgMagazzini As System.Windows.Forms.DataGridView
    Friend WithEvents lblArticolo As System.Windows.Forms.Label
    Friend WithEvents dgMovimenti As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTotali As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents colIDMagazzino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMagazzino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLottoMag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCaricato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colScaricato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGiacenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTipoMov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCausale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNominativo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCarico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colScarico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrezzo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
