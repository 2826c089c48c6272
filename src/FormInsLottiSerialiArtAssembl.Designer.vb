<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInsLottiSerialiArtAssembl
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodProduzione = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIDArticolo = New System.Windows.Forms.TextBox()
        Me.chkSoloDaCompletare = New System.Windows.Forms.CheckBox()
        Me.btnFiltra = New System.Windows.Forms.Button()
        Me.lblArticolo = New System.Windows.Forms.Label()
        Me.gr_FiltraPeriodo = New System.Windows.Forms.GroupBox()
        Me.chkFiltraPeriodo = New System.Windows.Forms.CheckBox()
        Me.dteDal = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dteAl = New System.Windows.Forms.DateTimePicker()
        Me.dgMovimenti = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblNumRec = New System.Windows.Forms.Label()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.colIDMovArticoli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIDTipologia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIDMagazzino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodProduzione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSerialeLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colScadenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDataProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFornitore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.gr_FiltraPeriodo.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgMovimenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtCodProduzione)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtIDArticolo)
        Me.Panel1.Controls.Add(Me.chkSoloDaCompletare)
        Me.Panel1.Controls.Add(Me.btnFiltra)
        Me.Panel1.Controls.Add(Me.lblArticolo)
        Me.Panel1.Controls.Add(Me.gr_FiltraPeriodo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 66)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cod. produzione"
        '
        'txtCodProduzione
        '
        Me.txtCodProduzione.Location = New System.Drawing.Point(106, 9)
        Me.txtCodProduzione.Name = "txtCodProduzione"
        Me.txtCodProduzione.Size = New System.Drawing.Size(80, 21)
        Me.txtCodProduzione.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(196, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ID articolo"
        '
        'txtIDArticolo
        '
        Me.txtIDArticolo.Location = New System.Drawing.Point(260, 9)
        Me.txtIDArticolo.Name = "txtIDArticolo"
        Me.txtIDArticolo.Size = New System.Drawing.Size(60, 21)
        Me.txtIDArticolo.TabIndex = 3
        Me.txtIDArticolo.ReadOnly = True
        Me.txtIDArticolo.BackColor = System.Drawing.Color.WhiteSmoke
        '
        'chkSoloDaCompletare
        '
        Me.chkSoloDaCompletare.AutoSize = True
        Me.chkSoloDaCompletare.Location = New System.Drawing.Point(334, 11)
        Me.chkSoloDaCompletare.Name = "chkSoloDaCompletare"
        Me.chkSoloDaCompletare.Size = New System.Drawing.Size(220, 17)
        Me.chkSoloDaCompletare.TabIndex = 4
        Me.chkSoloDaCompletare.Text = "Solo componenti senza lotto/seriale"
        '
        'btnFiltra
        '
        Me.btnFiltra.Location = New System.Drawing.Point(560, 7)
        Me.btnFiltra.Name = "btnFiltra"
        Me.btnFiltra.Size = New System.Drawing.Size(80, 25)
        Me.btnFiltra.TabIndex = 5
        Me.btnFiltra.Text = "Filtra"
        Me.btnFiltra.UseVisualStyleBackColor = True
        '
        'lblArticolo
        '
        Me.lblArticolo.AutoSize = True
        Me.lblArticolo.Location = New System.Drawing.Point(10, 42)
        Me.lblArticolo.Name = "lblArticolo"
        Me.lblArticolo.Size = New System.Drawing.Size(540, 15)
        Me.lblArticolo.TabIndex = 6
        Me.lblArticolo.Text = ""
        Me.lblArticolo.ForeColor = System.Drawing.Color.Navy
        '
        'gr_FiltraPeriodo
        '
        Me.gr_FiltraPeriodo.Controls.Add(Me.chkFiltraPeriodo)
        Me.gr_FiltraPeriodo.Controls.Add(Me.dteDal)
        Me.gr_FiltraPeriodo.Controls.Add(Me.Label3)
        Me.gr_FiltraPeriodo.Controls.Add(Me.dteAl)
        Me.gr_FiltraPeriodo.Location = New System.Drawing.Point(650, 0)
        Me.gr_FiltraPeriodo.Name = "gr_FiltraPeriodo"
        Me.gr_FiltraPeriodo.Size = New System.Drawing.Size(245, 62)
        Me.gr_FiltraPeriodo.TabIndex = 7
        Me.gr_FiltraPeriodo.Text = "Periodo"
        '
        'chkFiltraPeriodo
        '
        Me.chkFiltraPeriodo.AutoSize = True
        Me.chkFiltraPeriodo.Location = New System.Drawing.Point(8, 16)
        Me.chkFiltraPeriodo.Name = "chkFiltraPeriodo"
        Me.chkFiltraPeriodo.Size = New System.Drawing.Size(60, 17)
        Me.chkFiltraPeriodo.TabIndex = 0
        Me.chkFiltraPeriodo.Text = "Dal"
        '
        'dteDal
        '
        Me.dteDal.Location = New System.Drawing.Point(70, 14)
        Me.dteDal.Name = "dteDal"
        Me.dteDal.Size = New System.Drawing.Size(100, 21)
        Me.dteDal.TabIndex = 1
        Me.dteDal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "al"
        '
        'dteAl
        '
        Me.dteAl.Location = New System.Drawing.Point(70, 37)
        Me.dteAl.Name = "dteAl"
        Me.dteAl.Size = New System.Drawing.Size(100, 21)
        Me.dteAl.TabIndex = 3
        Me.dteAl.Format = System.Windows.Forms.DateTimePickerFormat.Short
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
        Me.dgMovimenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDMovArticoli, Me.colIDArticolo, Me.colIDTipologia, Me.colIDMagazzino, Me.colCodProduzione, Me.colData, Me.colCodice, Me.colDescrizione, Me.colQta, Me.colSerialeLotto, Me.colScadenza, Me.colDataProd, Me.colFornitore})
        Me.dgMovimenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgMovimenti.Location = New System.Drawing.Point(0, 66)
        Me.dgMovimenti.Name = "dgMovimenti"
        Me.dgMovimenti.Size = New System.Drawing.Size(900, 430)
        Me.dgMovimenti.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblInfo)
        Me.Panel2.Controls.Add(Me.lblNumRec)
        Me.Panel2.Controls.Add(Me.btnChiudi)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 496)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(900, 44)
        Me.Panel2.TabIndex = 2
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(10, 15)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(600, 15)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Doppio clic su una riga per indicare il lotto o il seriale del componente usato."
        '
        'lblNumRec
        '
        Me.lblNumRec.AutoSize = True
        Me.lblNumRec.Location = New System.Drawing.Point(640, 15)
        Me.lblNumRec.Name = "lblNumRec"
        Me.lblNumRec.Size = New System.Drawing.Size(100, 15)
        Me.lblNumRec.TabIndex = 1
        Me.lblNumRec.Text = ""
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(800, 9)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(90, 27)
        Me.btnChiudi.TabIndex = 2
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'colIDMovArticoli
        '
        Me.colIDMovArticoli.DataPropertyName = "IDMovArticoli"
        Me.colIDMovArticoli.HeaderText = "ID"
        Me.colIDMovArticoli.Name = "colIDMovArticoli"
        Me.colIDMovArticoli.ReadOnly = True
        Me.colIDMovArticoli.Width = 40
        Me.colIDMovArticoli.Visible = False
        '
        'colIDArticolo
        '
        Me.colIDArticolo.DataPropertyName = "IDArticolo"
        Me.colIDArticolo.HeaderText = "IDArticolo"
        Me.colIDArticolo.Name = "colIDArticolo"
        Me.colIDArticolo.ReadOnly = True
        Me.colIDArticolo.Width = 40
        Me.colIDArticolo.Visible = False
        '
        'colIDTipologia
        '
        Me.colIDTipologia.DataPropertyName = "IDTipologiaArticolo"
        Me.colIDTipologia.HeaderText = "Tipologia"
        Me.colIDTipologia.Name = "colIDTipologia"
        Me.colIDTipologia.ReadOnly = True
        Me.colIDTipologia.Width = 40
        Me.colIDTipologia.Visible = False
        '
        'colIDMagazzino
        '
        Me.colIDMagazzino.DataPropertyName = "IDMagazzino"
        Me.colIDMagazzino.HeaderText = "IDMagazzino"
        Me.colIDMagazzino.Name = "colIDMagazzino"
        Me.colIDMagazzino.ReadOnly = True
        Me.colIDMagazzino.Width = 40
        Me.colIDMagazzino.Visible = False
        '
        'colCodProduzione
        '
        Me.colCodProduzione.DataPropertyName = "CodProduzione"
        Me.colCodProduzione.HeaderText = "Cod. prod."
        Me.colCodProduzione.Name = "colCodProduzione"
        Me.colCodProduzione.ReadOnly = True
        Me.colCodProduzione.Width = 70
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
        'colCodice
        '
        Me.colCodice.DataPropertyName = "CodiceArticolo"
        Me.colCodice.HeaderText = "Codice"
        Me.colCodice.Name = "colCodice"
        Me.colCodice.ReadOnly = True
        Me.colCodice.Width = 100
        '
        'colDescrizione
        '
        Me.colDescrizione.DataPropertyName = "Descrizione"
        Me.colDescrizione.HeaderText = "Componente"
        Me.colDescrizione.Name = "colDescrizione"
        Me.colDescrizione.ReadOnly = True
        Me.colDescrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'colQta
        '
        Me.colQta.DataPropertyName = "Scaricato"
        Dim colQtaStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colQtaStyle.Format = "N2"
        colQtaStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQta.DefaultCellStyle = colQtaStyle
        Me.colQta.HeaderText = "Q.tà"
        Me.colQta.Name = "colQta"
        Me.colQta.ReadOnly = True
        Me.colQta.Width = 60
        '
        'colSerialeLotto
        '
        Me.colSerialeLotto.DataPropertyName = "SerialeLottoVis"
        Me.colSerialeLotto.HeaderText = "Lotto / Seriale"
        Me.colSerialeLotto.Name = "colSerialeLotto"
        Me.colSerialeLotto.ReadOnly = True
        Me.colSerialeLotto.Width = 170
        '
        'colScadenza
        '
        Me.colScadenza.DataPropertyName = "Scadenza"
        Dim colScadenzaStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colScadenzaStyle.Format = "d"
        Me.colScadenza.DefaultCellStyle = colScadenzaStyle
        Me.colScadenza.HeaderText = "Scadenza"
        Me.colScadenza.Name = "colScadenza"
        Me.colScadenza.ReadOnly = True
        Me.colScadenza.Width = 80
        '
        'colDataProd
        '
        Me.colDataProd.DataPropertyName = "DataProduzioneLotto"
        Dim colDataProdStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colDataProdStyle.Format = "d"
        Me.colDataProd.DefaultCellStyle = colDataProdStyle
        Me.colDataProd.HeaderText = "Produzione"
        Me.colDataProd.Name = "colDataProd"
        Me.colDataProd.ReadOnly = True
        Me.colDataProd.Width = 80
        '
        'colFornitore
        '
        Me.colFornitore.DataPropertyName = "NomeFornitoreRiferimento"
        Me.colFornitore.HeaderText = "Fornitore"
        Me.colFornitore.Name = "colFornitore"
        Me.colFornitore.ReadOnly = True
        Me.colFornitore.Width = 120
        '
        'FormInsLottiSerialiArtAssembl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(900, 540)
        Me.Controls.Add(Me.dgMovimenti)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FormInsLottiSerialiArtAssembl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Componenti con lotti e seriali"
        Me.ShowInTaskbar = False
        CType(Me.dgMovimenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gr_FiltraPeriodo.ResumeLayout(False)
        Me.gr_FiltraPeriodo.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodProduzione As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtIDArticolo As System.Windows.Forms.TextBox
    Friend WithEvents chkSoloDaCompletare As System.Windows.Forms.CheckBox
    Friend WithEvents btnFiltra As System.Windows.Forms.Button
    Friend WithEvents lblArticolo As System.Windows.Forms.Label
    Friend WithEvents gr_FiltraPeriodo As System.Windows.Forms.GroupBox
    Friend WithEvents chkFiltraPeriodo As System.Windows.Forms.CheckBox
    Friend WithEvents dteDal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dteAl As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgMovimenti As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblNumRec As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents colIDMovArticoli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIDArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIDTipologia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIDMagazzino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodProduzione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSerialeLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colScadenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDataProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFornitore As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
