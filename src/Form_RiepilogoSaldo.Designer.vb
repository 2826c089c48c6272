<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_RiepilogoSaldo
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
        Me.panFiltri = New System.Windows.Forms.Panel()
        Me.opzTutti = New System.Windows.Forms.RadioButton()
        Me.opzEntrate = New System.Windows.Forms.RadioButton()
        Me.opzUscite = New System.Windows.Forms.RadioButton()
        Me.chkSoloAperti = New System.Windows.Forms.CheckBox()
        Me.lblNominativo = New System.Windows.Forms.Label()
        Me.txtCercaXNominativo = New System.Windows.Forms.TextBox()
        Me.txtIDAnagr = New System.Windows.Forms.TextBox()
        Me.lnkTuttiNominativi = New System.Windows.Forms.LinkLabel()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.dgDocumenti = New System.Windows.Forms.DataGridView()
        Me.colIDDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTipoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSaldato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResiduo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPagato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colDataSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgRate = New System.Windows.Forms.DataGridView()
        Me.colIDPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colScadenzaRata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPagamentoRata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImportoRata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSaldataRata = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colDataPagamentoRata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panPulsanti = New System.Windows.Forms.Panel()
        Me.lblTotali = New System.Windows.Forms.Label()
        Me.btnImpostaPagato = New System.Windows.Forms.Button()
        Me.btnApriDocumento = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.panFiltri.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'panFiltri
        '
        Me.panFiltri.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panFiltri.Controls.Add(Me.opzTutti)
        Me.panFiltri.Controls.Add(Me.opzEntrate)
        Me.panFiltri.Controls.Add(Me.opzUscite)
        Me.panFiltri.Controls.Add(Me.chkSoloAperti)
        Me.panFiltri.Controls.Add(Me.lblNominativo)
        Me.panFiltri.Controls.Add(Me.txtCercaXNominativo)
        Me.panFiltri.Controls.Add(Me.txtIDAnagr)
        Me.panFiltri.Controls.Add(Me.lnkTuttiNominativi)
        Me.panFiltri.Controls.Add(Me.btnAggiorna)
        Me.panFiltri.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFiltri.ForeColor = System.Drawing.Color.White
        Me.panFiltri.Location = New System.Drawing.Point(0, 0)
        Me.panFiltri.Name = "panFiltri"
        Me.panFiltri.Size = New System.Drawing.Size(984, 64)
        Me.panFiltri.TabIndex = 0
        '
        'opzTutti
        '
        Me.opzTutti.AutoSize = True
        Me.opzTutti.Location = New System.Drawing.Point(10, 8)
        Me.opzTutti.Name = "opzTutti"
        Me.opzTutti.TabIndex = 0
        Me.opzTutti.Text = "Tutti"
        '
        'opzEntrate
        '
        Me.opzEntrate.AutoSize = True
        Me.opzEntrate.Checked = True
        Me.opzEntrate.Location = New System.Drawing.Point(80, 8)
        Me.opzEntrate.Name = "opzEntrate"
        Me.opzEntrate.TabIndex = 1
        Me.opzEntrate.TabStop = True
        Me.opzEntrate.Text = "Entrate (incassi)"
        '
        'opzUscite
        '
        Me.opzUscite.AutoSize = True
        Me.opzUscite.Location = New System.Drawing.Point(210, 8)
        Me.opzUscite.Name = "opzUscite"
        Me.opzUscite.TabIndex = 2
        Me.opzUscite.Text = "Uscite (pagamenti)"
        '
        'chkSoloAperti
        '
        Me.chkSoloAperti.AutoSize = True
        Me.chkSoloAperti.Checked = True
        Me.chkSoloAperti.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSoloAperti.Location = New System.Drawing.Point(360, 8)
        Me.chkSoloAperti.Name = "chkSoloAperti"
        Me.chkSoloAperti.TabIndex = 3
        Me.chkSoloAperti.Text = "Solo documenti non saldati"
        '
        'lblNominativo
        '
        Me.lblNominativo.AutoSize = True
        Me.lblNominativo.Location = New System.Drawing.Point(10, 38)
        Me.lblNominativo.Name = "lblNominativo"
        Me.lblNominativo.Text = "Nominativo"
        '
        'txtCercaXNominativo
        '
        Me.txtCercaXNominativo.Location = New System.Drawing.Point(80, 35)
        Me.txtCercaXNominativo.Name = "txtCercaXNominativo"
        Me.txtCercaXNominativo.Size = New System.Drawing.Size(300, 22)
        Me.txtCercaXNominativo.TabIndex = 4
        '
        'txtIDAnagr
        '
        Me.txtIDAnagr.Location = New System.Drawing.Point(386, 35)
        Me.txtIDAnagr.Name = "txtIDAnagr"
        Me.txtIDAnagr.ReadOnly = True
        Me.txtIDAnagr.Size = New System.Drawing.Size(60, 22)
        Me.txtIDAnagr.TabIndex = 5
        Me.txtIDAnagr.TabStop = False
        '
        'lnkTuttiNominativi
        '
        Me.lnkTuttiNominativi.AutoSize = True
        Me.lnkTuttiNominativi.LinkColor = System.Drawing.Color.White
        Me.lnkTuttiNominativi.Location = New System.Drawing.Point(452, 38)
        Me.lnkTuttiNominativi.Name = "lnkTuttiNominativi"
        Me.lnkTuttiNominativi.TabIndex = 6
        Me.lnkTuttiNominativi.TabStop = True
        Me.lnkTuttiNominativi.Text = "tutti i nominativi"
        '
        'btnAggiorna
        '
        Me.btnAggiorna.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiorna.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiorna.ForeColor = System.Drawing.Color.Black
        Me.btnAggiorna.Location = New System.Drawing.Point(560, 33)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(90, 26)
        Me.btnAggiorna.TabIndex = 7
        Me.btnAggiorna.Text = "Aggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 64)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgDocumenti)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgRate)
        Me.SplitContainer1.Size = New System.Drawing.Size(984, 446)
        Me.SplitContainer1.SplitterDistance = 290
        Me.SplitContainer1.TabIndex = 1
        '
        'dgDocumenti
        '
        Me.dgDocumenti.AllowUserToAddRows = False
        Me.dgDocumenti.AllowUserToDeleteRows = False
        Me.dgDocumenti.AutoGenerateColumns = False
        Me.dgDocumenti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDocumenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDocumenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDDocumento, Me.colTipoDocumento, Me.colData, Me.colDocumento, Me.colNominativo, Me.colTotale, Me.colSaldato, Me.colResiduo, Me.colPagato, Me.colDataSaldo})
        Me.dgDocumenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDocumenti.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgDocumenti.MultiSelect = False
        Me.dgDocumenti.Name = "dgDocumenti"
        Me.dgDocumenti.ReadOnly = True
        Me.dgDocumenti.RowHeadersWidth = 20
        Me.dgDocumenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDocumenti.TabIndex = 0
        '
        'colIDDocumento
        '
        Me.colIDDocumento.DataPropertyName = "IDDocumento"
        Me.colIDDocumento.Name = "colIDDocumento"
        Me.colIDDocumento.Visible = False
        '
        'colTipoDocumento
        '
        Me.colTipoDocumento.DataPropertyName = "TipoDocumento"
        Me.colTipoDocumento.Name = "colTipoDocumento"
        Me.colTipoDocumento.Visible = False
        '
        'colData
        '
        Me.colData.DataPropertyName = "DataDocumento"
        Me.colData.HeaderText = "Data"
        Me.colData.Name = "colData"
        Me.colData.Width = 80
        '
        'colDocumento
        '
        Me.colDocumento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDocumento.DataPropertyName = "Documento"
        Me.colDocumento.HeaderText = "Documento"
        Me.colDocumento.Name = "colDocumento"
        '
        'colNominativo
        '
        Me.colNominativo.DataPropertyName = "RagSociale_Nominativo"
        Me.colNominativo.HeaderText = "Nominativo"
        Me.colNominativo.Name = "colNominativo"
        Me.colNominativo.Width = 200
        '
        'colTotale
        '
        Me.colTotale.DataPropertyName = "TotaleIvato"
        Me.colTotale.HeaderText = "Totale"
        Me.colTotale.Name = "colTotale"
        Me.colTotale.Width = 90
        '
        'colSaldato
        '
        Me.colSaldato.DataPropertyName = "TotSaldato"
        Me.colSaldato.HeaderText = "Saldato"
        Me.colSaldato.Name = "colSaldato"
        Me.colSaldato.Width = 90
        '
        'colResiduo
        '
        Me.colResiduo.DataPropertyName = "TotResiduo"
        Me.colResiduo.HeaderText = "Da saldare"
        Me.colResiduo.Name = "colResiduo"
        Me.colResiduo.Width = 90
        '
        'colPagato
        '
        Me.colPagato.DataPropertyName = "Pagato"
        Me.colPagato.HeaderText = "Saldato"
        Me.colPagato.Name = "colPagato"
        Me.colPagato.Width = 55
        '
        'colDataSaldo
        '
        Me.colDataSaldo.DataPropertyName = "DataSaldoDoc"
        Me.colDataSaldo.HeaderText = "Data saldo"
        Me.colDataSaldo.Name = "colDataSaldo"
        Me.colDataSaldo.Width = 80
        '
        'dgRate
        '
        Me.dgRate.AllowUserToAddRows = False
        Me.dgRate.AllowUserToDeleteRows = False
        Me.dgRate.AutoGenerateColumns = False
        Me.dgRate.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgRate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRate.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDPagamento, Me.colScadenzaRata, Me.colPagamentoRata, Me.colImportoRata, Me.colSaldataRata, Me.colDataPagamentoRata})
        Me.dgRate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgRate.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgRate.Name = "dgRate"
        Me.dgRate.ReadOnly = True
        Me.dgRate.RowHeadersWidth = 20
        Me.dgRate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgRate.TabIndex = 0
        '
        'colIDPagamento
        '
        Me.colIDPagamento.DataPropertyName = "IDPagamento"
        Me.colIDPagamento.Name = "colIDPagamento"
        Me.colIDPagamento.Visible = False
        '
        'colScadenzaRata
        '
        Me.colScadenzaRata.DataPropertyName = "DataScadenzaRata"
        Me.colScadenzaRata.HeaderText = "Scadenza rata"
        Me.colScadenzaRata.Name = "colScadenzaRata"
        Me.colScadenzaRata.Width = 90
        '
        'colPagamentoRata
        '
        Me.colPagamentoRata.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPagamentoRata.DataPropertyName = "DescrizionePagamento"
        Me.colPagamentoRata.HeaderText = "Pagamento"
        Me.colPagamentoRata.Name = "colPagamentoRata"
        '
        'colImportoRata
        '
        Me.colImportoRata.DataPropertyName = "ImportoRata"
        Me.colImportoRata.HeaderText = "Importo"
        Me.colImportoRata.Name = "colImportoRata"
        Me.colImportoRata.Width = 90
        '
        'colSaldataRata
        '
        Me.colSaldataRata.DataPropertyName = "Saldato"
        Me.colSaldataRata.HeaderText = "Saldata"
        Me.colSaldataRata.Name = "colSaldataRata"
        Me.colSaldataRata.Width = 55
        '
        'colDataPagamentoRata
        '
        Me.colDataPagamentoRata.DataPropertyName = "DataPagamento"
        Me.colDataPagamentoRata.HeaderText = "Pagata il"
        Me.colDataPagamentoRata.Name = "colDataPagamentoRata"
        Me.colDataPagamentoRata.Width = 80
        '
        'panPulsanti
        '
        Me.panPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panPulsanti.Controls.Add(Me.lblTotali)
        Me.panPulsanti.Controls.Add(Me.btnImpostaPagato)
        Me.panPulsanti.Controls.Add(Me.btnApriDocumento)
        Me.panPulsanti.Controls.Add(Me.btnChiudi)
        Me.panPulsanti.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panPulsanti.Location = New System.Drawing.Point(0, 510)
        Me.panPulsanti.Name = "panPulsanti"
        Me.panPulsanti.Size = New System.Drawing.Size(984, 46)
        Me.panPulsanti.TabIndex = 2
        '
        'lblTotali
        '
        Me.lblTotali.AutoSize = True
        Me.lblTotali.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotali.ForeColor = System.Drawing.Color.White
        Me.lblTotali.Location = New System.Drawing.Point(10, 14)
        Me.lblTotali.Name = "lblTotali"
        Me.lblTotali.Text = ""
        '
        'btnImpostaPagato
        '
        Me.btnImpostaPagato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImpostaPagato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnImpostaPagato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImpostaPagato.Location = New System.Drawing.Point(530, 8)
        Me.btnImpostaPagato.Name = "btnImpostaPagato"
        Me.btnImpostaPagato.Size = New System.Drawing.Size(190, 30)
        Me.btnImpostaPagato.TabIndex = 0
        Me.btnImpostaPagato.Text = "Imposta pagate le rate scelte..."
        Me.btnImpostaPagato.UseVisualStyleBackColor = False
        '
        'btnApriDocumento
        '
        Me.btnApriDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApriDocumento.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriDocumento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriDocumento.Location = New System.Drawing.Point(726, 8)
        Me.btnApriDocumento.Name = "btnApriDocumento"
        Me.btnApriDocumento.Size = New System.Drawing.Size(140, 30)
        Me.btnApriDocumento.TabIndex = 1
        Me.btnApriDocumento.Text = "Apri documento"
        Me.btnApriDocumento.UseVisualStyleBackColor = False
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Location = New System.Drawing.Point(872, 8)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(100, 30)
        Me.btnChiudi.TabIndex = 2
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'Form_RiepilogoSaldo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(984, 556)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.panPulsanti)
        Me.Controls.Add(Me.panFiltri)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.MinimumSize = New System.Drawing.Size(800, 400)
        Me.Name = "Form_RiepilogoSaldo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Documenti Entrate / Uscite"
        Me.panFiltri.ResumeLayout(False)
        Me.panFiltri.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPulsanti.ResumeLayout(False)
        Me.panPulsanti.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panFiltri As System.Windows.Forms.Panel
    Friend WithEvents opzTutti As System.Windows.Forms.RadioButton
    Friend WithEvents opzEntrate As System.Windows.Forms.RadioButton
    Friend WithEvents opzUscite As System.Windows.Forms.RadioButton
    Friend WithEvents chkSoloAperti As System.Windows.Forms.CheckBox
    Friend WithEvents lblNominativo As System.Windows.Forms.Label
    Friend WithEvents txtCercaXNominativo As System.Windows.Forms.TextBox
    Friend WithEvents txtIDAnagr As System.Windows.Forms.TextBox
    Friend WithEvents lnkTuttiNominativi As System.Windows.Forms.LinkLabel
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgDocumenti As System.Windows.Forms.DataGridView
    Friend WithEvents colIDDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTipoDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNominativo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSaldato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colResiduo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPagato As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colDataSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgRate As System.Windows.Forms.DataGridView
    Friend WithEvents colIDPagamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colScadenzaRata As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPagamentoRata As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colImportoRata As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSaldataRata As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colDataPagamentoRata As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents panPulsanti As System.Windows.Forms.Panel
    Friend WithEvents lblTotali As System.Windows.Forms.Label
    Friend WithEvents btnImpostaPagato As System.Windows.Forms.Button
    Friend WithEvents btnApriDocumento As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
