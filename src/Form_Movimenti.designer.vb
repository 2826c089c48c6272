Partial Class Form_Movimenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Movimenti))
        Me.txtIndicePrzBase = New System.Windows.Forms.TextBox()
        Me.btnApriElCasse = New System.Windows.Forms.Button()
        Me.txtPostazioneVendita = New System.Windows.Forms.TextBox()
        Me.lblNomeCassaCorrente = New System.Windows.Forms.LinkLabel()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.opzVisualizzaNotaInStampa = New System.Windows.Forms.CheckBox()
        Me.btnClienti = New System.Windows.Forms.Button()
        Me.btnApriDlgAnagrafica = New System.Windows.Forms.Button()
        Me.txtCercaXNominativo = New System.Windows.Forms.TextBox()
        Me.txtIDAnagr = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNOteMovimento = New System.Windows.Forms.TextBox()
        Me.opzGiornoCorr = New System.Windows.Forms.RadioButton()
        Me.cmbAnno1 = New System.Windows.Forms.ComboBox()
        Me.opzAdOggi = New System.Windows.Forms.RadioButton()
        Me.opzMeseCorrente = New System.Windows.Forms.RadioButton()
        Me.opzAnno = New System.Windows.Forms.RadioButton()
        Me.opzDate = New System.Windows.Forms.RadioButton()
        Me.panDateRicerca = New System.Windows.Forms.Panel()
        Me.EticDataFine = New System.Windows.Forms.Label()
        Me.eticDataInizio = New System.Windows.Forms.Label()
        Me.dteDataFine = New System.Windows.Forms.DateTimePicker()
        Me.dteDataInizio = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtColore = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTaglia = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.chkSpostamentoMerce = New System.Windows.Forms.CheckBox()
        Me.opzCaricoEScarico = New System.Windows.Forms.RadioButton()
        Me.opzSoloScarico = New System.Windows.Forms.RadioButton()
        Me.opzSoloCarico = New System.Windows.Forms.RadioButton()
        Me.txtLottoSeriale = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.opzCheiniziaPer_SerialeLotto = New System.Windows.Forms.RadioButton()
        Me.opzUgualeA_SerialeLotto = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.opzMostraComponProdottoFinito = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.txtCodMultiplo = New System.Windows.Forms.TextBox()
        Me.panOpzFiltraDescrizione = New System.Windows.Forms.Panel()
        Me.opzUgualeDescr = New System.Windows.Forms.RadioButton()
        Me.opzCheContieneDescr = New System.Windows.Forms.RadioButton()
        Me.opzCheiniziaPerDescr = New System.Windows.Forms.RadioButton()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.panOpzFiltraCodArt = New System.Windows.Forms.Panel()
        Me.opzUgualeACodArt = New System.Windows.Forms.RadioButton()
        Me.opzCheContieneCodArt = New System.Windows.Forms.RadioButton()
        Me.opzCheIniziaPerCodArt = New System.Windows.Forms.RadioButton()
        Me.txtCodArticolo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblCodArt = New System.Windows.Forms.Label()
        Me.cmbCategoria = New System.Windows.Forms.ComboBox()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDescrizione = New System.Windows.Forms.Label()
        Me.opzInsPrzIvato = New System.Windows.Forms.CheckBox()
        Me.dgMovimenti = New System.Windows.Forms.DataGridView()
        Me.IDMovArticoli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOperazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDcategorie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.categoria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodiceArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_CodiceMultiplo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPeso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RagSociale_DescNominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAnagrafica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Caricato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Scaricato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrezzoUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrzUnitarioIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sconto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sconto2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sconto3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrzAcqScontato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrzAcqScontatoIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Causale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnnoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoTotale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoTotIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.percRicarico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDTipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDDettDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDMagazzino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Magazzino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDArtAssemblato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDUtente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAliqIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AliqIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDTipoConto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoMovimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialeLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Scadenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDTipologiaArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipologiaConto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataFattFornitore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumFattFornitore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Note = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblQtaScaricataPerSpostamento = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblQtaCaricataAcquistata = New System.Windows.Forms.Label()
        Me.lblQtaCaricataPerRettifica = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblQtaCaricataPerSpostamento = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblQtaScaricataVenduta = New System.Windows.Forms.Label()
        Me.lblQtaScaricataPerRettifica = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblTotVenduto = New System.Windows.Forms.Label()
        Me.lblTotaleVenduto = New System.Windows.Forms.Label()
        Me.lblTotCosto = New System.Windows.Forms.Label()
        Me.lblTotaleCosto = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.grpProduct = New System.Windows.Forms.GroupBox()
        Me.PrgBarCalcPeso = New System.Windows.Forms.ProgressBar()
        Me.lnkCalcolaTotPeso = New System.Windows.Forms.LinkLabel()
        Me.lblTotPesoAcquisti = New System.Windows.Forms.Label()
        Me.lblTotPesoVendite = New System.Windows.Forms.Label()
        Me.chkAttivaPaginazione = New System.Windows.Forms.CheckBox()
        Me.lblNumTotRecord = New System.Windows.Forms.Label()
        Me.lnkDimCarattere = New System.Windows.Forms.LinkLabel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbOrdinaPer = New System.Windows.Forms.ComboBox()
        Me.panelPulsanti = New System.Windows.Forms.Panel()
        Me.btnSpostaInMag = New System.Windows.Forms.Button()
        Me.btnScarico = New System.Windows.Forms.Button()
        Me.BtmCarico = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.btStampa = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panScrollRecord = New System.Windows.Forms.Panel()
        Me.lblPageStart = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblTotRows = New System.Windows.Forms.Label()
        Me.btnPrecedente = New System.Windows.Forms.Button()
        Me.btnPrimo = New System.Windows.Forms.Button()
        Me.btnUltimo = New System.Windows.Forms.Button()
        Me.btnSuccessivo = New System.Windows.Forms.Button()
        Me.FlowPanelFiltri = New System.Windows.Forms.FlowLayoutPanel()
        Me.panPeriodo = New System.Windows.Forms.Panel()
        Me.opzFinoAllaData = New System.Windows.Forms.RadioButton()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.pan_LottoSeriale = New System.Windows.Forms.Panel()
        Me.mnu_LottoSeriale = New System.Windows.Forms.LinkLabel()
        Me.pan_TagliaCOlori = New System.Windows.Forms.Panel()
        Me.mnu_TagliaColori = New System.Windows.Forms.LinkLabel()
        Me.pan_FiltroMagazzino = New System.Windows.Forms.Panel()
        Me.mnu_Magazzino = New System.Windows.Forms.LinkLabel()
        Me.pan_Causale = New System.Windows.Forms.Panel()
        Me.lnkAnnullaFiltroCausale = New System.Windows.Forms.LinkLabel()
        Me.mnu_Causale = New System.Windows.Forms.LinkLabel()
        Me.txtCausale = New System.Windows.Forms.TextBox()
        Me.pan_TipoConto = New System.Windows.Forms.Panel()
        Me.txtIDConto = New System.Windows.Forms.TextBox()
        Me.lblErr = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnApriDlgConti = New System.Windows.Forms.Button()
        Me.btnApriElenco = New System.Windows.Forms.Button()
        Me.txtDescrizioneConto = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtConto = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lnkDelFiltroTipoConto = New System.Windows.Forms.LinkLabel()
        Me.mnu_TipoConto = New System.Windows.Forms.LinkLabel()
        Me.pan_ClienteFornitore = New System.Windows.Forms.Panel()
        Me.lnkDelFiltroNominativi = New System.Windows.Forms.LinkLabel()
        Me.mnu_ClienteFornitore = New System.Windows.Forms.LinkLabel()
        Me.pan_PostazioneVendita = New System.Windows.Forms.Panel()
        Me.lnkPostazioneVendita = New System.Windows.Forms.LinkLabel()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panDateRicerca.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.panOpzFiltraDescrizione.SuspendLayout()
        Me.panOpzFiltraCodArt.SuspendLayout()
        CType(Me.dgMovimenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grpProduct.SuspendLayout()
        Me.panelPulsanti.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.panScrollRecord.SuspendLayout()
        Me.FlowPanelFiltri.SuspendLayout()
        Me.panPeriodo.SuspendLayout()
        Me.pan_LottoSeriale.SuspendLayout()
        Me.pan_TagliaCOlori.SuspendLayout()
        Me.pan_FiltroMagazzino.SuspendLayout()
        Me.pan_Causale.SuspendLayout()
        Me.pan_TipoConto.SuspendLayout()
        Me.pan_ClienteFornitore.SuspendLayout()
        Me.pan_PostazioneVendita.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtIndicePrzBase
        '
        Me.txtIndicePrzBase.AcceptsReturn = True
        Me.txtIndicePrzBase.AcceptsTab = True
        Me.txtIndicePrzBase.BackColor = System.Drawing.SystemColors.Info
        Me.txtIndicePrzBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtIndicePrzBase.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIndicePrzBase.Location = New System.Drawing.Point(247, 11)
        Me.txtIndicePrzBase.Name = "txtIndicePrzBase"
        Me.txtIndicePrzBase.Size = New System.Drawing.Size(17, 22)
        Me.txtIndicePrzBase.TabIndex = 751
        Me.txtIndicePrzBase.TabStop = False
        Me.txtIndicePrzBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIndicePrzBase.Visible = False
        '
        'btnApriElCasse
        '
        Me.btnApriElCasse.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriElCasse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnApriElCasse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriElCasse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriElCasse.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnApriElCasse.Image = My.Resources.Resources.w10_search_25px
        Me.btnApriElCasse.Location = New System.Drawing.Point(243, 35)
        Me.btnApriElCasse.Name = "btnApriElCasse"
        Me.btnApriElCasse.Size = New System.Drawing.Size(30, 30)
        Me.btnApriElCasse.TabIndex = 750
        Me.btnApriElCasse.UseVisualStyleBackColor = False
        '
        'txtPostazioneVendita
        '
        Me.txtPostazioneVendita.BackColor = System.Drawing.SystemColors.Info
        Me.txtPostazioneVendita.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPostazioneVendita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostazioneVendita.Location = New System.Drawing.Point(3, 39)
        Me.txtPostazioneVendita.Name = "txtPostazioneVendita"
        Me.txtPostazioneVendita.Size = New System.Drawing.Size(236, 22)
        Me.txtPostazioneVendita.TabIndex = 753
        '
        'lblNomeCassaCorrente
        '
        Me.lblNomeCassaCorrente.AutoSize = True
        Me.lblNomeCassaCorrente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeCassaCorrente.Location = New System.Drawing.Point(111, 23)
        Me.lblNomeCassaCorrente.Name = "lblNomeCassaCorrente"
        Me.lblNomeCassaCorrente.Size = New System.Drawing.Size(117, 13)
        Me.lblNomeCassaCorrente.TabIndex = 754
        Me.lblNomeCassaCorrente.TabStop = True
        Me.lblNomeCassaCorrente.Text = "Nome Cassa Corrente"
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagazzino.DisplayMember = "Magazzino"
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(7, 23)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(264, 21)
        Me.cmbMagazzino.TabIndex = 708
        Me.cmbMagazzino.ValueMember = "IDMagazzino"
        '
        'opzVisualizzaNotaInStampa
        '
        Me.opzVisualizzaNotaInStampa.AutoSize = True
        Me.opzVisualizzaNotaInStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzVisualizzaNotaInStampa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzVisualizzaNotaInStampa.ForeColor = System.Drawing.Color.Navy
        Me.opzVisualizzaNotaInStampa.Location = New System.Drawing.Point(118, 55)
        Me.opzVisualizzaNotaInStampa.Name = "opzVisualizzaNotaInStampa"
        Me.opzVisualizzaNotaInStampa.Size = New System.Drawing.Size(130, 17)
        Me.opzVisualizzaNotaInStampa.TabIndex = 703
        Me.opzVisualizzaNotaInStampa.Text = "Visualizza in Stampa"
        Me.opzVisualizzaNotaInStampa.UseVisualStyleBackColor = True
        '
        'btnClienti
        '
        Me.btnClienti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnClienti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClienti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClienti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClienti.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnClienti.Image = My.Resources.Resources.w10_search_25px
        Me.btnClienti.Location = New System.Drawing.Point(241, 28)
        Me.btnClienti.Name = "btnClienti"
        Me.btnClienti.Size = New System.Drawing.Size(30, 30)
        Me.btnClienti.TabIndex = 744
        Me.btnClienti.UseVisualStyleBackColor = False
        '
        'btnApriDlgAnagrafica
        '
        Me.btnApriDlgAnagrafica.BackColor = System.Drawing.Color.White
        Me.btnApriDlgAnagrafica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnApriDlgAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgAnagrafica.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriDlgAnagrafica.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnApriDlgAnagrafica.Location = New System.Drawing.Point(221, 32)
        Me.btnApriDlgAnagrafica.Name = "btnApriDlgAnagrafica"
        Me.btnApriDlgAnagrafica.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgAnagrafica.TabIndex = 712
        Me.btnApriDlgAnagrafica.Text = "v"
        Me.btnApriDlgAnagrafica.UseVisualStyleBackColor = False
        '
        'txtCercaXNominativo
        '
        Me.txtCercaXNominativo.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCercaXNominativo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCercaXNominativo.Location = New System.Drawing.Point(4, 32)
        Me.txtCercaXNominativo.Name = "txtCercaXNominativo"
        Me.txtCercaXNominativo.ReadOnly = True
        Me.txtCercaXNominativo.Size = New System.Drawing.Size(236, 22)
        Me.txtCercaXNominativo.TabIndex = 713
        '
        'txtIDAnagr
        '
        Me.txtIDAnagr.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtIDAnagr.Location = New System.Drawing.Point(245, 5)
        Me.txtIDAnagr.Name = "txtIDAnagr"
        Me.txtIDAnagr.Size = New System.Drawing.Size(27, 22)
        Me.txtIDAnagr.TabIndex = 564
        Me.txtIDAnagr.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(7, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 13)
        Me.Label4.TabIndex = 702
        Me.Label4.Text = "Note Movimento"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtNOteMovimento
        '
        Me.txtNOteMovimento.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtNOteMovimento.Location = New System.Drawing.Point(7, 76)
        Me.txtNOteMovimento.Name = "txtNOteMovimento"
        Me.txtNOteMovimento.Size = New System.Drawing.Size(264, 22)
        Me.txtNOteMovimento.TabIndex = 701
        '
        'opzGiornoCorr
        '
        Me.opzGiornoCorr.AutoSize = True
        Me.opzGiornoCorr.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzGiornoCorr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.opzGiornoCorr.Checked = True
        Me.opzGiornoCorr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzGiornoCorr.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzGiornoCorr.ForeColor = System.Drawing.Color.White
        Me.opzGiornoCorr.Location = New System.Drawing.Point(5, 22)
        Me.opzGiornoCorr.Name = "opzGiornoCorr"
        Me.opzGiornoCorr.Size = New System.Drawing.Size(107, 17)
        Me.opzGiornoCorr.TabIndex = 502
        Me.opzGiornoCorr.TabStop = True
        Me.opzGiornoCorr.Text = "Giorno corrente"
        Me.opzGiornoCorr.UseVisualStyleBackColor = False
        '
        'cmbAnno1
        '
        Me.cmbAnno1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbAnno1.Enabled = False
        Me.cmbAnno1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbAnno1.FormattingEnabled = True
        Me.cmbAnno1.Items.AddRange(New Object() {"2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030"})
        Me.cmbAnno1.Location = New System.Drawing.Point(190, 43)
        Me.cmbAnno1.Name = "cmbAnno1"
        Me.cmbAnno1.Size = New System.Drawing.Size(78, 21)
        Me.cmbAnno1.TabIndex = 508
        '
        'opzAdOggi
        '
        Me.opzAdOggi.AutoSize = True
        Me.opzAdOggi.BackColor = System.Drawing.Color.Transparent
        Me.opzAdOggi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAdOggi.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzAdOggi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzAdOggi.Location = New System.Drawing.Point(5, 44)
        Me.opzAdOggi.Name = "opzAdOggi"
        Me.opzAdOggi.Size = New System.Drawing.Size(93, 17)
        Me.opzAdOggi.TabIndex = 504
        Me.opzAdOggi.Text = "Fino ad Oggi"
        Me.opzAdOggi.UseVisualStyleBackColor = False
        '
        'opzMeseCorrente
        '
        Me.opzMeseCorrente.AutoSize = True
        Me.opzMeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMeseCorrente.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzMeseCorrente.Location = New System.Drawing.Point(120, 22)
        Me.opzMeseCorrente.Name = "opzMeseCorrente"
        Me.opzMeseCorrente.Size = New System.Drawing.Size(98, 17)
        Me.opzMeseCorrente.TabIndex = 503
        Me.opzMeseCorrente.Text = "Mese corrente"
        Me.opzMeseCorrente.UseVisualStyleBackColor = True
        '
        'opzAnno
        '
        Me.opzAnno.AutoSize = True
        Me.opzAnno.BackColor = System.Drawing.Color.Transparent
        Me.opzAnno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAnno.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzAnno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzAnno.Location = New System.Drawing.Point(120, 43)
        Me.opzAnno.Name = "opzAnno"
        Me.opzAnno.Size = New System.Drawing.Size(72, 17)
        Me.opzAnno.TabIndex = 507
        Me.opzAnno.Text = "Per Anno"
        Me.opzAnno.UseVisualStyleBackColor = False
        '
        'opzDate
        '
        Me.opzDate.AutoSize = True
        Me.opzDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzDate.Location = New System.Drawing.Point(5, 66)
        Me.opzDate.Name = "opzDate"
        Me.opzDate.Size = New System.Drawing.Size(100, 17)
        Me.opzDate.TabIndex = 505
        Me.opzDate.Text = "Cerca per Date"
        Me.opzDate.UseVisualStyleBackColor = True
        '
        'panDateRicerca
        '
        Me.panDateRicerca.Controls.Add(Me.EticDataFine)
        Me.panDateRicerca.Controls.Add(Me.eticDataInizio)
        Me.panDateRicerca.Controls.Add(Me.dteDataFine)
        Me.panDateRicerca.Controls.Add(Me.dteDataInizio)
        Me.panDateRicerca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.panDateRicerca.Location = New System.Drawing.Point(7, 89)
        Me.panDateRicerca.Name = "panDateRicerca"
        Me.panDateRicerca.Size = New System.Drawing.Size(262, 48)
        Me.panDateRicerca.TabIndex = 506
        Me.panDateRicerca.Visible = False
        '
        'EticDataFine
        '
        Me.EticDataFine.BackColor = System.Drawing.Color.PapayaWhip
        Me.EticDataFine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EticDataFine.Location = New System.Drawing.Point(141, 8)
        Me.EticDataFine.Name = "EticDataFine"
        Me.EticDataFine.Size = New System.Drawing.Size(98, 15)
        Me.EticDataFine.TabIndex = 566
        Me.EticDataFine.Text = "Data Fine"
        Me.EticDataFine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'eticDataInizio
        '
        Me.eticDataInizio.BackColor = System.Drawing.Color.PapayaWhip
        Me.eticDataInizio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eticDataInizio.Location = New System.Drawing.Point(24, 8)
        Me.eticDataInizio.Name = "eticDataInizio"
        Me.eticDataInizio.Size = New System.Drawing.Size(103, 15)
        Me.eticDataInizio.TabIndex = 565
        Me.eticDataInizio.Text = "Data Inizio"
        Me.eticDataInizio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dteDataFine
        '
        Me.dteDataFine.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataFine.Location = New System.Drawing.Point(141, 23)
        Me.dteDataFine.Name = "dteDataFine"
        Me.dteDataFine.Size = New System.Drawing.Size(98, 21)
        Me.dteDataFine.TabIndex = 564
        '
        'dteDataInizio
        '
        Me.dteDataInizio.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataInizio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataInizio.Location = New System.Drawing.Point(24, 23)
        Me.dteDataInizio.Name = "dteDataInizio"
        Me.dteDataInizio.Size = New System.Drawing.Size(103, 21)
        Me.dteDataInizio.TabIndex = 563
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(102, 30)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 13)
        Me.Label17.TabIndex = 745
        Me.Label17.Text = "Colore"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtColore
        '
        Me.txtColore.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtColore.Location = New System.Drawing.Point(102, 45)
        Me.txtColore.Name = "txtColore"
        Me.txtColore.Size = New System.Drawing.Size(172, 22)
        Me.txtColore.TabIndex = 743
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(9, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 13)
        Me.Label13.TabIndex = 744
        Me.Label13.Text = "Taglia"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtTaglia
        '
        Me.txtTaglia.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTaglia.Location = New System.Drawing.Point(9, 45)
        Me.txtTaglia.Name = "txtTaglia"
        Me.txtTaglia.Size = New System.Drawing.Size(82, 22)
        Me.txtTaglia.TabIndex = 742
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.SystemColors.Control
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.chkSpostamentoMerce)
        Me.Panel10.Controls.Add(Me.opzCaricoEScarico)
        Me.Panel10.Controls.Add(Me.opzSoloScarico)
        Me.Panel10.Controls.Add(Me.opzSoloCarico)
        Me.Panel10.Location = New System.Drawing.Point(3, 166)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(278, 65)
        Me.Panel10.TabIndex = 739
        '
        'chkSpostamentoMerce
        '
        Me.chkSpostamentoMerce.AutoSize = True
        Me.chkSpostamentoMerce.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSpostamentoMerce.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkSpostamentoMerce.Location = New System.Drawing.Point(145, 35)
        Me.chkSpostamentoMerce.Name = "chkSpostamentoMerce"
        Me.chkSpostamentoMerce.Size = New System.Drawing.Size(127, 17)
        Me.chkSpostamentoMerce.TabIndex = 707
        Me.chkSpostamentoMerce.Text = "Spostamento merce"
        Me.chkSpostamentoMerce.UseVisualStyleBackColor = True
        '
        'opzCaricoEScarico
        '
        Me.opzCaricoEScarico.AutoSize = True
        Me.opzCaricoEScarico.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzCaricoEScarico.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.opzCaricoEScarico.Checked = True
        Me.opzCaricoEScarico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCaricoEScarico.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzCaricoEScarico.ForeColor = System.Drawing.Color.White
        Me.opzCaricoEScarico.Location = New System.Drawing.Point(4, 11)
        Me.opzCaricoEScarico.Name = "opzCaricoEScarico"
        Me.opzCaricoEScarico.Size = New System.Drawing.Size(105, 17)
        Me.opzCaricoEScarico.TabIndex = 503
        Me.opzCaricoEScarico.TabStop = True
        Me.opzCaricoEScarico.Text = "Carico e Scarico"
        Me.opzCaricoEScarico.UseVisualStyleBackColor = False
        '
        'opzSoloScarico
        '
        Me.opzSoloScarico.AutoSize = True
        Me.opzSoloScarico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzSoloScarico.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzSoloScarico.Location = New System.Drawing.Point(4, 35)
        Me.opzSoloScarico.Name = "opzSoloScarico"
        Me.opzSoloScarico.Size = New System.Drawing.Size(110, 17)
        Me.opzSoloScarico.TabIndex = 505
        Me.opzSoloScarico.Text = "Scarico / Vendite"
        Me.opzSoloScarico.UseVisualStyleBackColor = True
        '
        'opzSoloCarico
        '
        Me.opzSoloCarico.AutoSize = True
        Me.opzSoloCarico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzSoloCarico.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzSoloCarico.Location = New System.Drawing.Point(145, 11)
        Me.opzSoloCarico.Name = "opzSoloCarico"
        Me.opzSoloCarico.Size = New System.Drawing.Size(108, 17)
        Me.opzSoloCarico.TabIndex = 504
        Me.opzSoloCarico.Text = "Carico / Acquisti"
        Me.opzSoloCarico.UseVisualStyleBackColor = True
        '
        'txtLottoSeriale
        '
        Me.txtLottoSeriale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtLottoSeriale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtLottoSeriale.Location = New System.Drawing.Point(5, 38)
        Me.txtLottoSeriale.Name = "txtLottoSeriale"
        Me.txtLottoSeriale.Size = New System.Drawing.Size(264, 22)
        Me.txtLottoSeriale.TabIndex = 733
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.opzCheiniziaPer_SerialeLotto)
        Me.Panel5.Controls.Add(Me.opzUgualeA_SerialeLotto)
        Me.Panel5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Panel5.Location = New System.Drawing.Point(5, 60)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(264, 25)
        Me.Panel5.TabIndex = 736
        '
        'opzCheiniziaPer_SerialeLotto
        '
        Me.opzCheiniziaPer_SerialeLotto.AutoSize = True
        Me.opzCheiniziaPer_SerialeLotto.Checked = True
        Me.opzCheiniziaPer_SerialeLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCheiniziaPer_SerialeLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzCheiniziaPer_SerialeLotto.Location = New System.Drawing.Point(34, 4)
        Me.opzCheiniziaPer_SerialeLotto.Name = "opzCheiniziaPer_SerialeLotto"
        Me.opzCheiniziaPer_SerialeLotto.Size = New System.Drawing.Size(102, 17)
        Me.opzCheiniziaPer_SerialeLotto.TabIndex = 729
        Me.opzCheiniziaPer_SerialeLotto.TabStop = True
        Me.opzCheiniziaPer_SerialeLotto.Text = "che inizia per..."
        Me.opzCheiniziaPer_SerialeLotto.UseVisualStyleBackColor = True
        '
        'opzUgualeA_SerialeLotto
        '
        Me.opzUgualeA_SerialeLotto.AutoSize = True
        Me.opzUgualeA_SerialeLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzUgualeA_SerialeLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzUgualeA_SerialeLotto.Location = New System.Drawing.Point(151, 4)
        Me.opzUgualeA_SerialeLotto.Name = "opzUgualeA_SerialeLotto"
        Me.opzUgualeA_SerialeLotto.Size = New System.Drawing.Size(79, 17)
        Me.opzUgualeA_SerialeLotto.TabIndex = 730
        Me.opzUgualeA_SerialeLotto.Text = "uguale a..."
        Me.opzUgualeA_SerialeLotto.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(5, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 734
        Me.Label3.Text = "Lotto / Seriale"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'opzMostraComponProdottoFinito
        '
        Me.opzMostraComponProdottoFinito.AutoSize = True
        Me.opzMostraComponProdottoFinito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMostraComponProdottoFinito.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzMostraComponProdottoFinito.Location = New System.Drawing.Point(102, 18)
        Me.opzMostraComponProdottoFinito.Name = "opzMostraComponProdottoFinito"
        Me.opzMostraComponProdottoFinito.Size = New System.Drawing.Size(162, 17)
        Me.opzMostraComponProdottoFinito.TabIndex = 735
        Me.opzMostraComponProdottoFinito.Text = "Mostra Compon. prodotto"
        Me.opzMostraComponProdottoFinito.UseVisualStyleBackColor = True
        Me.opzMostraComponProdottoFinito.Visible = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label101)
        Me.Panel7.Controls.Add(Me.txtCodMultiplo)
        Me.Panel7.Controls.Add(Me.panOpzFiltraDescrizione)
        Me.Panel7.Controls.Add(Me.txtBarcode)
        Me.Panel7.Controls.Add(Me.panOpzFiltraCodArt)
        Me.Panel7.Controls.Add(Me.txtCodArticolo)
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Controls.Add(Me.lblCodArt)
        Me.Panel7.Controls.Add(Me.cmbCategoria)
        Me.Panel7.Controls.Add(Me.txtDescrizione)
        Me.Panel7.Controls.Add(Me.Label2)
        Me.Panel7.Controls.Add(Me.lblDescrizione)
        Me.Panel7.Location = New System.Drawing.Point(3, 237)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(278, 239)
        Me.Panel7.TabIndex = 571
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label101.Location = New System.Drawing.Point(149, 54)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(68, 13)
        Me.Label101.TabIndex = 1009
        Me.Label101.Text = "Cod. Multiplo"
        '
        'txtCodMultiplo
        '
        Me.txtCodMultiplo.AcceptsReturn = True
        Me.txtCodMultiplo.AcceptsTab = True
        Me.txtCodMultiplo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodMultiplo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtCodMultiplo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodMultiplo.Location = New System.Drawing.Point(149, 70)
        Me.txtCodMultiplo.Name = "txtCodMultiplo"
        Me.txtCodMultiplo.Size = New System.Drawing.Size(121, 22)
        Me.txtCodMultiplo.TabIndex = 1008
        Me.txtCodMultiplo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'panOpzFiltraDescrizione
        '
        Me.panOpzFiltraDescrizione.Controls.Add(Me.opzUgualeDescr)
        Me.panOpzFiltraDescrizione.Controls.Add(Me.opzCheContieneDescr)
        Me.panOpzFiltraDescrizione.Controls.Add(Me.opzCheiniziaPerDescr)
        Me.panOpzFiltraDescrizione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.panOpzFiltraDescrizione.Location = New System.Drawing.Point(6, 160)
        Me.panOpzFiltraDescrizione.Name = "panOpzFiltraDescrizione"
        Me.panOpzFiltraDescrizione.Size = New System.Drawing.Size(264, 24)
        Me.panOpzFiltraDescrizione.TabIndex = 729
        '
        'opzUgualeDescr
        '
        Me.opzUgualeDescr.AutoSize = True
        Me.opzUgualeDescr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzUgualeDescr.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzUgualeDescr.Location = New System.Drawing.Point(191, 4)
        Me.opzUgualeDescr.Name = "opzUgualeDescr"
        Me.opzUgualeDescr.Size = New System.Drawing.Size(70, 17)
        Me.opzUgualeDescr.TabIndex = 726
        Me.opzUgualeDescr.Text = "uguale a"
        Me.opzUgualeDescr.UseVisualStyleBackColor = True
        '
        'opzCheContieneDescr
        '
        Me.opzCheContieneDescr.AutoSize = True
        Me.opzCheContieneDescr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCheContieneDescr.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzCheContieneDescr.Location = New System.Drawing.Point(98, 4)
        Me.opzCheContieneDescr.Name = "opzCheContieneDescr"
        Me.opzCheContieneDescr.Size = New System.Drawing.Size(91, 17)
        Me.opzCheContieneDescr.TabIndex = 725
        Me.opzCheContieneDescr.Text = "che contiene"
        Me.opzCheContieneDescr.UseVisualStyleBackColor = True
        '
        'opzCheiniziaPerDescr
        '
        Me.opzCheiniziaPerDescr.AutoSize = True
        Me.opzCheiniziaPerDescr.Checked = True
        Me.opzCheiniziaPerDescr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCheiniziaPerDescr.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzCheiniziaPerDescr.Location = New System.Drawing.Point(3, 4)
        Me.opzCheiniziaPerDescr.Name = "opzCheiniziaPerDescr"
        Me.opzCheiniziaPerDescr.Size = New System.Drawing.Size(93, 17)
        Me.opzCheiniziaPerDescr.TabIndex = 724
        Me.opzCheiniziaPerDescr.TabStop = True
        Me.opzCheiniziaPerDescr.Text = "che inizia per"
        Me.opzCheiniziaPerDescr.UseVisualStyleBackColor = True
        '
        'txtBarcode
        '
        Me.txtBarcode.BackColor = System.Drawing.Color.White
        Me.txtBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtBarcode.Location = New System.Drawing.Point(6, 26)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(264, 22)
        Me.txtBarcode.TabIndex = 1
        '
        'panOpzFiltraCodArt
        '
        Me.panOpzFiltraCodArt.Controls.Add(Me.opzUgualeACodArt)
        Me.panOpzFiltraCodArt.Controls.Add(Me.opzCheContieneCodArt)
        Me.panOpzFiltraCodArt.Controls.Add(Me.opzCheIniziaPerCodArt)
        Me.panOpzFiltraCodArt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.panOpzFiltraCodArt.Location = New System.Drawing.Point(6, 92)
        Me.panOpzFiltraCodArt.Name = "panOpzFiltraCodArt"
        Me.panOpzFiltraCodArt.Size = New System.Drawing.Size(264, 24)
        Me.panOpzFiltraCodArt.TabIndex = 728
        '
        'opzUgualeACodArt
        '
        Me.opzUgualeACodArt.AutoSize = True
        Me.opzUgualeACodArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzUgualeACodArt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzUgualeACodArt.Location = New System.Drawing.Point(191, 4)
        Me.opzUgualeACodArt.Name = "opzUgualeACodArt"
        Me.opzUgualeACodArt.Size = New System.Drawing.Size(70, 17)
        Me.opzUgualeACodArt.TabIndex = 741
        Me.opzUgualeACodArt.Text = "uguale a"
        Me.opzUgualeACodArt.UseVisualStyleBackColor = True
        '
        'opzCheContieneCodArt
        '
        Me.opzCheContieneCodArt.AutoSize = True
        Me.opzCheContieneCodArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCheContieneCodArt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzCheContieneCodArt.Location = New System.Drawing.Point(98, 4)
        Me.opzCheContieneCodArt.Name = "opzCheContieneCodArt"
        Me.opzCheContieneCodArt.Size = New System.Drawing.Size(91, 17)
        Me.opzCheContieneCodArt.TabIndex = 740
        Me.opzCheContieneCodArt.Text = "che contiene"
        Me.opzCheContieneCodArt.UseVisualStyleBackColor = True
        '
        'opzCheIniziaPerCodArt
        '
        Me.opzCheIniziaPerCodArt.AutoSize = True
        Me.opzCheIniziaPerCodArt.Checked = True
        Me.opzCheIniziaPerCodArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCheIniziaPerCodArt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzCheIniziaPerCodArt.Location = New System.Drawing.Point(3, 4)
        Me.opzCheIniziaPerCodArt.Name = "opzCheIniziaPerCodArt"
        Me.opzCheIniziaPerCodArt.Size = New System.Drawing.Size(93, 17)
        Me.opzCheIniziaPerCodArt.TabIndex = 739
        Me.opzCheIniziaPerCodArt.TabStop = True
        Me.opzCheIniziaPerCodArt.Text = "che inizia per"
        Me.opzCheIniziaPerCodArt.UseVisualStyleBackColor = True
        '
        'txtCodArticolo
        '
        Me.txtCodArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodArticolo.Location = New System.Drawing.Point(6, 70)
        Me.txtCodArticolo.Name = "txtCodArticolo"
        Me.txtCodArticolo.Size = New System.Drawing.Size(121, 22)
        Me.txtCodArticolo.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(13, 189)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 725
        Me.Label5.Text = "Categoria"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCodArt
        '
        Me.lblCodArt.AutoSize = True
        Me.lblCodArt.BackColor = System.Drawing.Color.Transparent
        Me.lblCodArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCodArt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblCodArt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCodArt.Location = New System.Drawing.Point(6, 54)
        Me.lblCodArt.Name = "lblCodArt"
        Me.lblCodArt.Size = New System.Drawing.Size(85, 13)
        Me.lblCodArt.TabIndex = 82
        Me.lblCodArt.Text = "Codice Articolo"
        Me.lblCodArt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbCategoria
        '
        Me.cmbCategoria.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCategoria.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCategoria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCategoria.DisplayMember = "SocietàF"
        Me.cmbCategoria.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbCategoria.FormattingEnabled = True
        Me.cmbCategoria.Location = New System.Drawing.Point(6, 207)
        Me.cmbCategoria.Name = "cmbCategoria"
        Me.cmbCategoria.Size = New System.Drawing.Size(264, 21)
        Me.cmbCategoria.TabIndex = 4
        Me.cmbCategoria.ValueMember = "IDFornitore"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDescrizione.Location = New System.Drawing.Point(6, 138)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(264, 22)
        Me.txtDescrizione.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(6, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "Codice a Barre"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblDescrizione
        '
        Me.lblDescrizione.AutoSize = True
        Me.lblDescrizione.BackColor = System.Drawing.Color.Transparent
        Me.lblDescrizione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDescrizione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblDescrizione.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDescrizione.Location = New System.Drawing.Point(13, 121)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(66, 13)
        Me.lblDescrizione.TabIndex = 86
        Me.lblDescrizione.Text = "Descrizione"
        Me.lblDescrizione.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'opzInsPrzIvato
        '
        Me.opzInsPrzIvato.AutoSize = True
        Me.opzInsPrzIvato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzInsPrzIvato.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzInsPrzIvato.ForeColor = System.Drawing.Color.Navy
        Me.opzInsPrzIvato.Location = New System.Drawing.Point(4, 33)
        Me.opzInsPrzIvato.Name = "opzInsPrzIvato"
        Me.opzInsPrzIvato.Size = New System.Drawing.Size(118, 17)
        Me.opzInsPrzIvato.TabIndex = 700
        Me.opzInsPrzIvato.Text = "Mostra Prezzi Ivati"
        Me.opzInsPrzIvato.UseVisualStyleBackColor = True
        '
        'dgMovimenti
        '
        Me.dgMovimenti.AllowUserToAddRows = False
        Me.dgMovimenti.AllowUserToDeleteRows = False
        Me.dgMovimenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgMovimenti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgMovimenti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgMovimenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgMovimenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDMovArticoli, Me.DataOperazione, Me.IDcategorie, Me.categoria, Me.IDArticolo, Me.CodiceArticolo, Me.col_CodiceMultiplo, Me.Descrizione, Me.colPeso, Me.RagSociale_DescNominativo, Me.IDAnagrafica, Me.Caricato, Me.Scaricato, Me.PrezzoUnitario, Me.PrzUnitarioIvato, Me.sconto1, Me.sconto2, Me.sconto3, Me.col_PrzAcqScontato, Me.col_PrzAcqScontatoIvato, Me.Causale, Me.AnnoDocumento, Me.ImportoTotale, Me.ImportoTotIvato, Me.percRicarico, Me.IDDocumento, Me.IDTipoDoc, Me.IDDettDoc, Me.IDMagazzino, Me.Magazzino, Me.IDArtAssemblato, Me.IDUtente, Me.IDAliqIva, Me.AliqIva, Me.IDTipoConto, Me.TipoMovimento, Me.SerialeLotto, Me.Scadenza, Me.IDTipologiaArticolo, Me.TipologiaConto, Me.DataFattFornitore, Me.NumFattFornitore, Me._Note})
        Me.dgMovimenti.Location = New System.Drawing.Point(304, 1)
        Me.dgMovimenti.Name = "dgMovimenti"
        Me.dgMovimenti.ReadOnly = True
        Me.dgMovimenti.RowHeadersVisible = False
        Me.dgMovimenti.RowHeadersWidth = 21
        Me.dgMovimenti.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgMovimenti.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgMovimenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgMovimenti.Size = New System.Drawing.Size(778, 449)
        Me.dgMovimenti.TabIndex = 1
        '
        'IDMovArticoli
        '
        Me.IDMovArticoli.DataPropertyName = "IDMovArticoli"
        Me.IDMovArticoli.HeaderText = "IDMovArticoli"
        Me.IDMovArticoli.Name = "IDMovArticoli"
        Me.IDMovArticoli.ReadOnly = True
        Me.IDMovArticoli.Visible = False
        '
        'DataOperazione
        '
        Me.DataOperazione.DataPropertyName = "DataOperazione"
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataOperazione.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataOperazione.HeaderText = "Data Operazione"
        Me.DataOperazione.Name = "DataOperazione"
        Me.DataOperazione.ReadOnly = True
        Me.DataOperazione.Width = 80
        '
        'IDcategorie
        '
        Me.IDcategorie.DataPropertyName = "IDcategorie"
        Me.IDcategorie.HeaderText = "IDcategorie"
        Me.IDcategorie.Name = "IDcategorie"
        Me.IDcategorie.ReadOnly = True
        Me.IDcategorie.Visible = False
        '
        'categoria
        '
        Me.categoria.DataPropertyName = "categoria"
        Me.categoria.HeaderText = "Categoria"
        Me.categoria.Name = "categoria"
        Me.categoria.ReadOnly = True
        Me.categoria.Visible = False
        '
        'IDArticolo
        '
        Me.IDArticolo.DataPropertyName = "IDArticolo"
        Me.IDArticolo.HeaderText = "IDArticolo"
        Me.IDArticolo.Name = "IDArticolo"
        Me.IDArticolo.ReadOnly = True
        Me.IDArticolo.Visible = False
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.DataPropertyName = "CodiceArticolo"
        Me.CodiceArticolo.HeaderText = "Cod. Articolo"
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.ReadOnly = True
        Me.CodiceArticolo.Width = 80
        '
        'col_CodiceMultiplo
        '
        Me.col_CodiceMultiplo.DataPropertyName = "CodMultiplo_Articolo"
        Me.col_CodiceMultiplo.HeaderText = "Cod. Multiplo"
        Me.col_CodiceMultiplo.Name = "col_CodiceMultiplo"
        Me.col_CodiceMultiplo.ReadOnly = True
        '
        'Descrizione
        '
        Me.Descrizione.DataPropertyName = "Descrizione"
        Me.Descrizione.HeaderText = "Descrizione"
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.ReadOnly = True
        Me.Descrizione.Width = 150
        '
        'colPeso
        '
        Me.colPeso.DataPropertyName = "Peso_Articolo"
        Me.colPeso.HeaderText = "Peso"
        Me.colPeso.Name = "colPeso"
        Me.colPeso.ReadOnly = True
        '
        'RagSociale_DescNominativo
        '
        Me.RagSociale_DescNominativo.DataPropertyName = "RagSociale_DescNominativo"
        Me.RagSociale_DescNominativo.HeaderText = "Rag.Sociale/Nominativo"
        Me.RagSociale_DescNominativo.Name = "RagSociale_DescNominativo"
        Me.RagSociale_DescNominativo.ReadOnly = True
        Me.RagSociale_DescNominativo.Width = 150
        '
        'IDAnagrafica
        '
        Me.IDAnagrafica.DataPropertyName = "IDAnagrafica"
        Me.IDAnagrafica.HeaderText = "IDAnagrafica"
        Me.IDAnagrafica.Name = "IDAnagrafica"
        Me.IDAnagrafica.ReadOnly = True
        Me.IDAnagrafica.Visible = False
        '
        'Caricato
        '
        Me.Caricato.DataPropertyName = "Caricato"
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.Caricato.DefaultCellStyle = DataGridViewCellStyle3
        Me.Caricato.HeaderText = "Caricato"
        Me.Caricato.Name = "Caricato"
        Me.Caricato.ReadOnly = True
        Me.Caricato.Width = 60
        '
        'Scaricato
        '
        Me.Scaricato.DataPropertyName = "Scaricato"
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.Scaricato.DefaultCellStyle = DataGridViewCellStyle4
        Me.Scaricato.HeaderText = "Scaricato"
        Me.Scaricato.Name = "Scaricato"
        Me.Scaricato.ReadOnly = True
        Me.Scaricato.Width = 60
        '
        'PrezzoUnitario
        '
        Me.PrezzoUnitario.DataPropertyName = "PrezzoUnitario"
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.PrezzoUnitario.DefaultCellStyle = DataGridViewCellStyle5
        Me.PrezzoUnitario.HeaderText = "Prz.Listino Costruttore"
        Me.PrezzoUnitario.Name = "PrezzoUnitario"
        Me.PrezzoUnitario.ReadOnly = True
        '
        'PrzUnitarioIvato
        '
        Me.PrzUnitarioIvato.DataPropertyName = "PrzUnitarioIvato"
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.PrzUnitarioIvato.DefaultCellStyle = DataGridViewCellStyle6
        Me.PrzUnitarioIvato.HeaderText = "Prz. Listino Costruttore. Ivato"
        Me.PrzUnitarioIvato.Name = "PrzUnitarioIvato"
        Me.PrzUnitarioIvato.ReadOnly = True
        Me.PrzUnitarioIvato.Visible = False
        '
        'sconto1
        '
        Me.sconto1.DataPropertyName = "Sconto1"
        Me.sconto1.HeaderText = "% sconto 1"
        Me.sconto1.Name = "sconto1"
        Me.sconto1.ReadOnly = True
        '
        'sconto2
        '
        Me.sconto2.DataPropertyName = "Sconto2"
        Me.sconto2.HeaderText = "% sconto 2"
        Me.sconto2.Name = "sconto2"
        Me.sconto2.ReadOnly = True
        '
        'sconto3
        '
        Me.sconto3.DataPropertyName = "Sconto3"
        Me.sconto3.HeaderText = "% sconto 3"
        Me.sconto3.Name = "sconto3"
        Me.sconto3.ReadOnly = True
        '
        'col_PrzAcqScontato
        '
        Me.col_PrzAcqScontato.DataPropertyName = "PrzAcqScontato"
        Me.col_PrzAcqScontato.HeaderText = "Prz. Acquisto scontato"
        Me.col_PrzAcqScontato.Name = "col_PrzAcqScontato"
        Me.col_PrzAcqScontato.ReadOnly = True
        '
        'col_PrzAcqScontatoIvato
        '
        Me.col_PrzAcqScontatoIvato.DataPropertyName = "PrzAcqScontatoIvato"
        Me.col_PrzAcqScontatoIvato.HeaderText = "Prz. Acq.Scontato Ivato"
        Me.col_PrzAcqScontatoIvato.Name = "col_PrzAcqScontatoIvato"
        Me.col_PrzAcqScontatoIvato.ReadOnly = True
        Me.col_PrzAcqScontatoIvato.Visible = False
        '
        'Causale
        '
        Me.Causale.DataPropertyName = "Causale"
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Causale.DefaultCellStyle = DataGridViewCellStyle7
        Me.Causale.HeaderText = "Causale"
        Me.Causale.Name = "Causale"
        Me.Causale.ReadOnly = True
        Me.Causale.Width = 200
        '
        'AnnoDocumento
        '
        Me.AnnoDocumento.DataPropertyName = "AnnoDocumento"
        Me.AnnoDocumento.HeaderText = "Anno"
        Me.AnnoDocumento.Name = "AnnoDocumento"
        Me.AnnoDocumento.ReadOnly = True
        Me.AnnoDocumento.Visible = False
        Me.AnnoDocumento.Width = 60
        '
        'ImportoTotale
        '
        Me.ImportoTotale.DataPropertyName = "ImportoTotale"
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.ImportoTotale.DefaultCellStyle = DataGridViewCellStyle8
        Me.ImportoTotale.HeaderText = "Importo Tot. "
        Me.ImportoTotale.Name = "ImportoTotale"
        Me.ImportoTotale.ReadOnly = True
        '
        'ImportoTotIvato
        '
        Me.ImportoTotIvato.DataPropertyName = "ImportoTotIvato"
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "0"
        Me.ImportoTotIvato.DefaultCellStyle = DataGridViewCellStyle9
        Me.ImportoTotIvato.HeaderText = "Imp.Tot. Ivato"
        Me.ImportoTotIvato.Name = "ImportoTotIvato"
        Me.ImportoTotIvato.ReadOnly = True
        Me.ImportoTotIvato.Visible = False
        '
        'percRicarico
        '
        Me.percRicarico.DataPropertyName = "percRicarico"
        Me.percRicarico.HeaderText = "percRicarico"
        Me.percRicarico.Name = "percRicarico"
        Me.percRicarico.ReadOnly = True
        Me.percRicarico.Visible = False
        '
        'IDDocumento
        '
        Me.IDDocumento.DataPropertyName = "IDDocumento"
        Me.IDDocumento.HeaderText = "IDDocumento"
        Me.IDDocumento.Name = "IDDocumento"
        Me.IDDocumento.ReadOnly = True
        Me.IDDocumento.Visible = False
        '
        'IDTipoDoc
        '
        Me.IDTipoDoc.DataPropertyName = "IDTipoDoc"
        Me.IDTipoDoc.HeaderText = "IDTipoDoc"
        Me.IDTipoDoc.Name = "IDTipoDoc"
        Me.IDTipoDoc.ReadOnly = True
        Me.IDTipoDoc.Visible = False
        '
        'IDDettDoc
        '
        Me.IDDettDoc.DataPropertyName = "IDDettDoc"
        Me.IDDettDoc.HeaderText = "IDDettDoc"
        Me.IDDettDoc.Name = "IDDettDoc"
        Me.IDDettDoc.ReadOnly = True
        Me.IDDettDoc.Visible = False
        '
        'IDMagazzino
        '
        Me.IDMagazzino.DataPropertyName = "IDMagazzino"
        Me.IDMagazzino.HeaderText = "IDMagazzino"
        Me.IDMagazzino.Name = "IDMagazzino"
        Me.IDMagazzino.ReadOnly = True
        Me.IDMagazzino.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IDMagazzino.Visible = False
        '
        'Magazzino
        '
        Me.Magazzino.DataPropertyName = "Magazzino"
        Me.Magazzino.HeaderText = "Magazzino"
        Me.Magazzino.Name = "Magazzino"
        Me.Magazzino.ReadOnly = True
        '
        'IDArtAssemblato
        '
        Me.IDArtAssemblato.DataPropertyName = "IDArtAssemblato"
        Me.IDArtAssemblato.HeaderText = "IDArtAssemblato"
        Me.IDArtAssemblato.Name = "IDArtAssemblato"
        Me.IDArtAssemblato.ReadOnly = True
        Me.IDArtAssemblato.Visible = False
        '
        'IDUtente
        '
        Me.IDUtente.DataPropertyName = "IDUtente"
        Me.IDUtente.HeaderText = "IDUtente"
        Me.IDUtente.Name = "IDUtente"
        Me.IDUtente.ReadOnly = True
        Me.IDUtente.Visible = False
        '
        'IDAliqIva
        '
        Me.IDAliqIva.DataPropertyName = "IDAliqIva"
        Me.IDAliqIva.HeaderText = "IDAliqIva"
        Me.IDAliqIva.Name = "IDAliqIva"
        Me.IDAliqIva.ReadOnly = True
        Me.IDAliqIva.Visible = False
        '
        'AliqIva
        '
        Me.AliqIva.DataPropertyName = "AliqIva"
        Me.AliqIva.HeaderText = "AliqIva"
        Me.AliqIva.Name = "AliqIva"
        Me.AliqIva.ReadOnly = True
        Me.AliqIva.Visible = False
        '
        'IDTipoConto
        '
        Me.IDTipoConto.DataPropertyName = "IDTipoConto"
        Me.IDTipoConto.HeaderText = "IDTipoConto"
        Me.IDTipoConto.Name = "IDTipoConto"
        Me.IDTipoConto.ReadOnly = True
        Me.IDTipoConto.Visible = False
        '
        'TipoMovimento
        '
        Me.TipoMovimento.DataPropertyName = "TipoMovimento"
        Me.TipoMovimento.HeaderText = "TipoMovimento"
        Me.TipoMovimento.Name = "TipoMovimento"
        Me.TipoMovimento.ReadOnly = True
        '
        'SerialeLotto
        '
        Me.SerialeLotto.DataPropertyName = "SerialeLotto"
        Me.SerialeLotto.HeaderText = "Seriale/Lotto"
        Me.SerialeLotto.Name = "SerialeLotto"
        Me.SerialeLotto.ReadOnly = True
        '
        'Scadenza
        '
        Me.Scadenza.DataPropertyName = "Scadenza"
        Me.Scadenza.HeaderText = "Scadenza Lotto"
        Me.Scadenza.Name = "Scadenza"
        Me.Scadenza.ReadOnly = True
        '
        'IDTipologiaArticolo
        '
        Me.IDTipologiaArticolo.DataPropertyName = "IDTipologiaArticolo"
        Me.IDTipologiaArticolo.HeaderText = "IDTipologiaArticolo"
        Me.IDTipologiaArticolo.Name = "IDTipologiaArticolo"
        Me.IDTipologiaArticolo.ReadOnly = True
        Me.IDTipologiaArticolo.Visible = False
        '
        'TipologiaConto
        '
        Me.TipologiaConto.DataPropertyName = "TipologiaConto"
        Me.TipologiaConto.HeaderText = "Tipologia"
        Me.TipologiaConto.Name = "TipologiaConto"
        Me.TipologiaConto.ReadOnly = True
        '
        'DataFattFornitore
        '
        Me.DataFattFornitore.DataPropertyName = "DataFattFornitore"
        Me.DataFattFornitore.HeaderText = "Data Fatt Forn."
        Me.DataFattFornitore.Name = "DataFattFornitore"
        Me.DataFattFornitore.ReadOnly = True
        '
        'NumFattFornitore
        '
        Me.NumFattFornitore.DataPropertyName = "NumFattFornitore"
        Me.NumFattFornitore.HeaderText = "N° Fatt Forn."
        Me.NumFattFornitore.Name = "NumFattFornitore"
        Me.NumFattFornitore.ReadOnly = True
        '
        '_Note
        '
        Me._Note.DataPropertyName = "Note"
        Me._Note.HeaderText = "Note"
        Me._Note.Name = "_Note"
        Me._Note.ReadOnly = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(14, 105)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(446, 10)
        Me.ProgressBar1.TabIndex = 532
        Me.ProgressBar1.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Panel1)
        Me.Panel4.Controls.Add(Me.grpProduct)
        Me.Panel4.Controls.Add(Me.chkAttivaPaginazione)
        Me.Panel4.Controls.Add(Me.lblNumTotRecord)
        Me.Panel4.Controls.Add(Me.lnkDimCarattere)
        Me.Panel4.Controls.Add(Me.opzInsPrzIvato)
        Me.Panel4.Location = New System.Drawing.Point(304, 489)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(778, 120)
        Me.Panel4.TabIndex = 569
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblQtaScaricataPerSpostamento)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.lblQtaCaricataAcquistata)
        Me.Panel1.Controls.Add(Me.lblQtaCaricataPerRettifica)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lblQtaCaricataPerSpostamento)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.lblQtaScaricataVenduta)
        Me.Panel1.Controls.Add(Me.lblQtaScaricataPerRettifica)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.lblTotVenduto)
        Me.Panel1.Controls.Add(Me.lblTotaleVenduto)
        Me.Panel1.Controls.Add(Me.lblTotCosto)
        Me.Panel1.Controls.Add(Me.lblTotaleCosto)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Location = New System.Drawing.Point(307, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(465, 118)
        Me.Panel1.TabIndex = 737
        '
        'lblQtaScaricataPerSpostamento
        '
        Me.lblQtaScaricataPerSpostamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQtaScaricataPerSpostamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblQtaScaricataPerSpostamento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQtaScaricataPerSpostamento.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblQtaScaricataPerSpostamento.ForeColor = System.Drawing.Color.Blue
        Me.lblQtaScaricataPerSpostamento.Location = New System.Drawing.Point(111, 21)
        Me.lblQtaScaricataPerSpostamento.Name = "lblQtaScaricataPerSpostamento"
        Me.lblQtaScaricataPerSpostamento.Size = New System.Drawing.Size(115, 20)
        Me.lblQtaScaricataPerSpostamento.TabIndex = 759
        Me.lblQtaScaricataPerSpostamento.Text = "0"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label20.Location = New System.Drawing.Point(8, 25)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(93, 13)
        Me.Label20.TabIndex = 755
        Me.Label20.Text = "Per spostamento"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label19.Location = New System.Drawing.Point(363, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 13)
        Me.Label19.TabIndex = 765
        Me.Label19.Text = "Carico merce"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label14.Location = New System.Drawing.Point(267, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 13)
        Me.Label14.TabIndex = 760
        Me.Label14.Text = "Per rettifica"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblQtaCaricataAcquistata
        '
        Me.lblQtaCaricataAcquistata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQtaCaricataAcquistata.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblQtaCaricataAcquistata.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQtaCaricataAcquistata.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblQtaCaricataAcquistata.ForeColor = System.Drawing.Color.Blue
        Me.lblQtaCaricataAcquistata.Location = New System.Drawing.Point(342, 61)
        Me.lblQtaCaricataAcquistata.Name = "lblQtaCaricataAcquistata"
        Me.lblQtaCaricataAcquistata.Size = New System.Drawing.Size(115, 20)
        Me.lblQtaCaricataAcquistata.TabIndex = 756
        Me.lblQtaCaricataAcquistata.Text = "0"
        '
        'lblQtaCaricataPerRettifica
        '
        Me.lblQtaCaricataPerRettifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQtaCaricataPerRettifica.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblQtaCaricataPerRettifica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQtaCaricataPerRettifica.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblQtaCaricataPerRettifica.ForeColor = System.Drawing.Color.Blue
        Me.lblQtaCaricataPerRettifica.Location = New System.Drawing.Point(342, 41)
        Me.lblQtaCaricataPerRettifica.Name = "lblQtaCaricataPerRettifica"
        Me.lblQtaCaricataPerRettifica.Size = New System.Drawing.Size(115, 20)
        Me.lblQtaCaricataPerRettifica.TabIndex = 762
        Me.lblQtaCaricataPerRettifica.Text = "0"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label6.Location = New System.Drawing.Point(130, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 764
        Me.Label6.Text = "Scarico merce"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblQtaCaricataPerSpostamento
        '
        Me.lblQtaCaricataPerSpostamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQtaCaricataPerSpostamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblQtaCaricataPerSpostamento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQtaCaricataPerSpostamento.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblQtaCaricataPerSpostamento.ForeColor = System.Drawing.Color.Blue
        Me.lblQtaCaricataPerSpostamento.Location = New System.Drawing.Point(342, 21)
        Me.lblQtaCaricataPerSpostamento.Name = "lblQtaCaricataPerSpostamento"
        Me.lblQtaCaricataPerSpostamento.Size = New System.Drawing.Size(115, 20)
        Me.lblQtaCaricataPerSpostamento.TabIndex = 757
        Me.lblQtaCaricataPerSpostamento.Text = "0"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label7.Location = New System.Drawing.Point(30, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 13)
        Me.Label7.TabIndex = 753
        Me.Label7.Text = "Qtà Venduta"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label11.Location = New System.Drawing.Point(250, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 752
        Me.Label11.Text = "Qtà Acquistata"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblQtaScaricataVenduta
        '
        Me.lblQtaScaricataVenduta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQtaScaricataVenduta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblQtaScaricataVenduta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQtaScaricataVenduta.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblQtaScaricataVenduta.ForeColor = System.Drawing.Color.Blue
        Me.lblQtaScaricataVenduta.Location = New System.Drawing.Point(111, 61)
        Me.lblQtaScaricataVenduta.Name = "lblQtaScaricataVenduta"
        Me.lblQtaScaricataVenduta.Size = New System.Drawing.Size(115, 20)
        Me.lblQtaScaricataVenduta.TabIndex = 758
        Me.lblQtaScaricataVenduta.Text = "0"
        '
        'lblQtaScaricataPerRettifica
        '
        Me.lblQtaScaricataPerRettifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQtaScaricataPerRettifica.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblQtaScaricataPerRettifica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQtaScaricataPerRettifica.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblQtaScaricataPerRettifica.ForeColor = System.Drawing.Color.Blue
        Me.lblQtaScaricataPerRettifica.Location = New System.Drawing.Point(111, 41)
        Me.lblQtaScaricataPerRettifica.Name = "lblQtaScaricataPerRettifica"
        Me.lblQtaScaricataPerRettifica.Size = New System.Drawing.Size(115, 20)
        Me.lblQtaScaricataPerRettifica.TabIndex = 763
        Me.lblQtaScaricataPerRettifica.Text = "0"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label8.Location = New System.Drawing.Point(239, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 13)
        Me.Label8.TabIndex = 754
        Me.Label8.Text = "Per spostamento"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblTotVenduto
        '
        Me.lblTotVenduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotVenduto.AutoSize = True
        Me.lblTotVenduto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblTotVenduto.Location = New System.Drawing.Point(11, 85)
        Me.lblTotVenduto.Name = "lblTotVenduto"
        Me.lblTotVenduto.Size = New System.Drawing.Size(90, 13)
        Me.lblTotVenduto.TabIndex = 751
        Me.lblTotVenduto.Text = "Importo Vendita"
        Me.lblTotVenduto.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblTotaleVenduto
        '
        Me.lblTotaleVenduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotaleVenduto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotaleVenduto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotaleVenduto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblTotaleVenduto.ForeColor = System.Drawing.Color.Blue
        Me.lblTotaleVenduto.Location = New System.Drawing.Point(111, 81)
        Me.lblTotaleVenduto.Name = "lblTotaleVenduto"
        Me.lblTotaleVenduto.Size = New System.Drawing.Size(115, 20)
        Me.lblTotaleVenduto.TabIndex = 750
        Me.lblTotaleVenduto.Text = "0"
        Me.lblTotaleVenduto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotCosto
        '
        Me.lblTotCosto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotCosto.AutoSize = True
        Me.lblTotCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblTotCosto.Location = New System.Drawing.Point(236, 85)
        Me.lblTotCosto.Name = "lblTotCosto"
        Me.lblTotCosto.Size = New System.Drawing.Size(96, 13)
        Me.lblTotCosto.TabIndex = 749
        Me.lblTotCosto.Text = "Importo Acquisto"
        Me.lblTotCosto.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblTotaleCosto
        '
        Me.lblTotaleCosto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotaleCosto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotaleCosto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotaleCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblTotaleCosto.ForeColor = System.Drawing.Color.Blue
        Me.lblTotaleCosto.Location = New System.Drawing.Point(342, 81)
        Me.lblTotaleCosto.Name = "lblTotaleCosto"
        Me.lblTotaleCosto.Size = New System.Drawing.Size(115, 20)
        Me.lblTotaleCosto.TabIndex = 748
        Me.lblTotaleCosto.Text = "0"
        Me.lblTotaleCosto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label12.Location = New System.Drawing.Point(36, 45)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 761
        Me.Label12.Text = "Per rettifica"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'grpProduct
        '
        Me.grpProduct.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpProduct.Controls.Add(Me.PrgBarCalcPeso)
        Me.grpProduct.Controls.Add(Me.lnkCalcolaTotPeso)
        Me.grpProduct.Controls.Add(Me.lblTotPesoAcquisti)
        Me.grpProduct.Controls.Add(Me.lblTotPesoVendite)
        Me.grpProduct.Location = New System.Drawing.Point(182, 5)
        Me.grpProduct.Name = "grpProduct"
        Me.grpProduct.Size = New System.Drawing.Size(120, 110)
        Me.grpProduct.TabIndex = 773
        Me.grpProduct.TabStop = False
        Me.grpProduct.Text = "Dettagli prodotto"
        '
        'PrgBarCalcPeso
        '
        Me.PrgBarCalcPeso.Location = New System.Drawing.Point(7, 16)
        Me.PrgBarCalcPeso.Name = "PrgBarCalcPeso"
        Me.PrgBarCalcPeso.Size = New System.Drawing.Size(109, 8)
        Me.PrgBarCalcPeso.TabIndex = 773
        Me.PrgBarCalcPeso.Visible = False
        '
        'lnkCalcolaTotPeso
        '
        Me.lnkCalcolaTotPeso.AutoSize = True
        Me.lnkCalcolaTotPeso.Location = New System.Drawing.Point(6, 95)
        Me.lnkCalcolaTotPeso.Name = "lnkCalcolaTotPeso"
        Me.lnkCalcolaTotPeso.Size = New System.Drawing.Size(80, 13)
        Me.lnkCalcolaTotPeso.TabIndex = 772
        Me.lnkCalcolaTotPeso.TabStop = True
        Me.lnkCalcolaTotPeso.Text = "Calcola Totale "
        '
        'lblTotPesoAcquisti
        '
        Me.lblTotPesoAcquisti.AutoSize = True
        Me.lblTotPesoAcquisti.BackColor = System.Drawing.Color.Transparent
        Me.lblTotPesoAcquisti.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblTotPesoAcquisti.Location = New System.Drawing.Point(13, 63)
        Me.lblTotPesoAcquisti.Name = "lblTotPesoAcquisti"
        Me.lblTotPesoAcquisti.Size = New System.Drawing.Size(95, 26)
        Me.lblTotPesoAcquisti.TabIndex = 771
        Me.lblTotPesoAcquisti.Text = "Tot. Peso acquisti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0"
        Me.lblTotPesoAcquisti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotPesoVendite
        '
        Me.lblTotPesoVendite.AutoSize = True
        Me.lblTotPesoVendite.BackColor = System.Drawing.Color.Transparent
        Me.lblTotPesoVendite.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblTotPesoVendite.Location = New System.Drawing.Point(14, 30)
        Me.lblTotPesoVendite.Name = "lblTotPesoVendite"
        Me.lblTotPesoVendite.Size = New System.Drawing.Size(93, 26)
        Me.lblTotPesoVendite.TabIndex = 770
        Me.lblTotPesoVendite.Text = "Tot. Peso vendite" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0"
        Me.lblTotPesoVendite.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkAttivaPaginazione
        '
        Me.chkAttivaPaginazione.AutoSize = True
        Me.chkAttivaPaginazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAttivaPaginazione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkAttivaPaginazione.ForeColor = System.Drawing.Color.Navy
        Me.chkAttivaPaginazione.Location = New System.Drawing.Point(4, 60)
        Me.chkAttivaPaginazione.Name = "chkAttivaPaginazione"
        Me.chkAttivaPaginazione.Size = New System.Drawing.Size(145, 17)
        Me.chkAttivaPaginazione.TabIndex = 768
        Me.chkAttivaPaginazione.Text = "Attiva Paginazione Dati"
        Me.chkAttivaPaginazione.UseVisualStyleBackColor = True
        '
        'lblNumTotRecord
        '
        Me.lblNumTotRecord.AutoSize = True
        Me.lblNumTotRecord.BackColor = System.Drawing.Color.Transparent
        Me.lblNumTotRecord.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblNumTotRecord.Location = New System.Drawing.Point(3, 2)
        Me.lblNumTotRecord.Name = "lblNumTotRecord"
        Me.lblNumTotRecord.Size = New System.Drawing.Size(64, 13)
        Me.lblNumTotRecord.TabIndex = 767
        Me.lblNumTotRecord.Text = "Tot Record:"
        Me.lblNumTotRecord.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lnkDimCarattere
        '
        Me.lnkDimCarattere.AutoSize = True
        Me.lnkDimCarattere.BackColor = System.Drawing.SystemColors.Info
        Me.lnkDimCarattere.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnkDimCarattere.LinkColor = System.Drawing.Color.Navy
        Me.lnkDimCarattere.Location = New System.Drawing.Point(6, 100)
        Me.lnkDimCarattere.Name = "lnkDimCarattere"
        Me.lnkDimCarattere.Size = New System.Drawing.Size(92, 13)
        Me.lnkDimCarattere.TabIndex = 733
        Me.lnkDimCarattere.TabStop = True
        Me.lnkDimCarattere.Text = "Impost. Caratteri"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label15.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label15.Location = New System.Drawing.Point(10, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 13)
        Me.Label15.TabIndex = 727
        Me.Label15.Text = "Ordinamento"
        '
        'cmbOrdinaPer
        '
        Me.cmbOrdinaPer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbOrdinaPer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbOrdinaPer.DisplayMember = "Magazzino"
        Me.cmbOrdinaPer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrdinaPer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbOrdinaPer.FormattingEnabled = True
        Me.cmbOrdinaPer.Items.AddRange(New Object() {"Data Operazione Crescente", "Data Operazione Decrescente", "Numero Documento Crescente", "Numero Documento Decrescente", "Rag. Sociale / Nominativo"})
        Me.cmbOrdinaPer.Location = New System.Drawing.Point(92, 8)
        Me.cmbOrdinaPer.Name = "cmbOrdinaPer"
        Me.cmbOrdinaPer.Size = New System.Drawing.Size(249, 21)
        Me.cmbOrdinaPer.TabIndex = 726
        Me.cmbOrdinaPer.ValueMember = "IDMagazzino"
        '
        'panelPulsanti
        '
        Me.panelPulsanti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panelPulsanti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelPulsanti.Controls.Add(Me.btnSpostaInMag)
        Me.panelPulsanti.Controls.Add(Me.btnScarico)
        Me.panelPulsanti.Controls.Add(Me.BtmCarico)
        Me.panelPulsanti.Controls.Add(Me.btnElimina)
        Me.panelPulsanti.Controls.Add(Me.btnChiudi)
        Me.panelPulsanti.Controls.Add(Me.btStampa)
        Me.panelPulsanti.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelPulsanti.Location = New System.Drawing.Point(4, 614)
        Me.panelPulsanti.Name = "panelPulsanti"
        Me.panelPulsanti.Size = New System.Drawing.Size(1078, 44)
        Me.panelPulsanti.TabIndex = 661
        '
        'btnSpostaInMag
        '
        Me.btnSpostaInMag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpostaInMag.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSpostaInMag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSpostaInMag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSpostaInMag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpostaInMag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpostaInMag.ForeColor = System.Drawing.Color.Black
        Me.btnSpostaInMag.Image = My.Resources.Resources.w10_movimenta_32px
        Me.btnSpostaInMag.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpostaInMag.Location = New System.Drawing.Point(839, 1)
        Me.btnSpostaInMag.Name = "btnSpostaInMag"
        Me.btnSpostaInMag.Size = New System.Drawing.Size(123, 40)
        Me.btnSpostaInMag.TabIndex = 897
        Me.btnSpostaInMag.Text = "Spostamento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Magazzino"
        Me.btnSpostaInMag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSpostaInMag.UseVisualStyleBackColor = False
        '
        'btnScarico
        '
        Me.btnScarico.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScarico.BackColor = System.Drawing.Color.GhostWhite
        Me.btnScarico.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnScarico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScarico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScarico.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScarico.ForeColor = System.Drawing.Color.Black
        Me.btnScarico.Image = My.Resources.Resources.w10minus_32px
        Me.btnScarico.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScarico.Location = New System.Drawing.Point(716, 1)
        Me.btnScarico.Name = "btnScarico"
        Me.btnScarico.Size = New System.Drawing.Size(123, 40)
        Me.btnScarico.TabIndex = 896
        Me.btnScarico.Text = "Scarico" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Magazzino"
        Me.btnScarico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScarico.UseVisualStyleBackColor = False
        '
        'BtmCarico
        '
        Me.BtmCarico.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtmCarico.BackColor = System.Drawing.Color.GhostWhite
        Me.BtmCarico.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtmCarico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtmCarico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtmCarico.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtmCarico.ForeColor = System.Drawing.Color.Black
        Me.BtmCarico.Image = My.Resources.Resources.w10_add_32px
        Me.BtmCarico.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtmCarico.Location = New System.Drawing.Point(593, 1)
        Me.BtmCarico.Name = "BtmCarico"
        Me.BtmCarico.Size = New System.Drawing.Size(123, 40)
        Me.BtmCarico.TabIndex = 895
        Me.BtmCarico.Text = "Carico" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Magazzino"
        Me.BtmCarico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtmCarico.UseVisualStyleBackColor = False
        '
        'btnElimina
        '
        Me.btnElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnElimina.ForeColor = System.Drawing.Color.Black
        Me.btnElimina.Image = My.Resources.Resources.w10_cancel_32px
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnElimina.Location = New System.Drawing.Point(470, 1)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(123, 40)
        Me.btnElimina.TabIndex = 894
        Me.btnElimina.Text = "Elimina" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Movimento/i"
        Me.btnElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnElimina.UseVisualStyleBackColor = False
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiudi.ForeColor = System.Drawing.Color.Black
        Me.btnChiudi.Image = My.Resources.Resources.win10_exit_32px
        Me.btnChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChiudi.Location = New System.Drawing.Point(962, 1)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 40)
        Me.btnChiudi.TabIndex = 891
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'btStampa
        '
        Me.btStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btStampa.BackColor = System.Drawing.Color.GhostWhite
        Me.btStampa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btStampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btStampa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btStampa.ForeColor = System.Drawing.Color.Black
        Me.btStampa.Image = My.Resources.Resources.w10_file_preview_32px
        Me.btStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btStampa.Location = New System.Drawing.Point(360, 1)
        Me.btStampa.Name = "btStampa"
        Me.btStampa.Size = New System.Drawing.Size(110, 40)
        Me.btStampa.TabIndex = 893
        Me.btStampa.Text = "Anteprima" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di Stampa"
        Me.btStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btStampa.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.Info
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.panScrollRecord)
        Me.Panel2.Controls.Add(Me.cmbOrdinaPer)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Location = New System.Drawing.Point(304, 453)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(778, 36)
        Me.Panel2.TabIndex = 734
        '
        'panScrollRecord
        '
        Me.panScrollRecord.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panScrollRecord.Controls.Add(Me.lblPageStart)
        Me.panScrollRecord.Controls.Add(Me.Label16)
        Me.panScrollRecord.Controls.Add(Me.lblTotRows)
        Me.panScrollRecord.Controls.Add(Me.btnPrecedente)
        Me.panScrollRecord.Controls.Add(Me.btnPrimo)
        Me.panScrollRecord.Controls.Add(Me.btnUltimo)
        Me.panScrollRecord.Controls.Add(Me.btnSuccessivo)
        Me.panScrollRecord.Location = New System.Drawing.Point(363, 1)
        Me.panScrollRecord.Name = "panScrollRecord"
        Me.panScrollRecord.Size = New System.Drawing.Size(409, 30)
        Me.panScrollRecord.TabIndex = 737
        '
        'lblPageStart
        '
        Me.lblPageStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPageStart.AutoSize = True
        Me.lblPageStart.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPageStart.ForeColor = System.Drawing.Color.Blue
        Me.lblPageStart.Location = New System.Drawing.Point(292, 7)
        Me.lblPageStart.Name = "lblPageStart"
        Me.lblPageStart.Size = New System.Drawing.Size(15, 17)
        Me.lblPageStart.TabIndex = 754
        Me.lblPageStart.Text = "0"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(319, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(19, 17)
        Me.Label16.TabIndex = 753
        Me.Label16.Text = "di"
        '
        'lblTotRows
        '
        Me.lblTotRows.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotRows.AutoSize = True
        Me.lblTotRows.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotRows.ForeColor = System.Drawing.Color.Blue
        Me.lblTotRows.Location = New System.Drawing.Point(352, 7)
        Me.lblTotRows.Name = "lblTotRows"
        Me.lblTotRows.Size = New System.Drawing.Size(15, 17)
        Me.lblTotRows.TabIndex = 752
        Me.lblTotRows.Text = "0"
        '
        'btnPrecedente
        '
        Me.btnPrecedente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrecedente.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.btnPrecedente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrecedente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrecedente.ForeColor = System.Drawing.Color.White
        Me.btnPrecedente.Location = New System.Drawing.Point(75, 1)
        Me.btnPrecedente.Name = "btnPrecedente"
        Me.btnPrecedente.Size = New System.Drawing.Size(70, 28)
        Me.btnPrecedente.TabIndex = 747
        Me.btnPrecedente.Text = "<"
        Me.btnPrecedente.UseVisualStyleBackColor = False
        '
        'btnPrimo
        '
        Me.btnPrimo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrimo.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.btnPrimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrimo.ForeColor = System.Drawing.Color.White
        Me.btnPrimo.Location = New System.Drawing.Point(5, 1)
        Me.btnPrimo.Name = "btnPrimo"
        Me.btnPrimo.Size = New System.Drawing.Size(70, 28)
        Me.btnPrimo.TabIndex = 748
        Me.btnPrimo.Text = "<<"
        Me.btnPrimo.UseVisualStyleBackColor = False
        '
        'btnUltimo
        '
        Me.btnUltimo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUltimo.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.btnUltimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUltimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUltimo.ForeColor = System.Drawing.Color.White
        Me.btnUltimo.Location = New System.Drawing.Point(215, 1)
        Me.btnUltimo.Name = "btnUltimo"
        Me.btnUltimo.Size = New System.Drawing.Size(70, 28)
        Me.btnUltimo.TabIndex = 745
        Me.btnUltimo.Text = ">>"
        Me.btnUltimo.UseVisualStyleBackColor = False
        '
        'btnSuccessivo
        '
        Me.btnSuccessivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSuccessivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.btnSuccessivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSuccessivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSuccessivo.ForeColor = System.Drawing.Color.White
        Me.btnSuccessivo.Location = New System.Drawing.Point(145, 1)
        Me.btnSuccessivo.Name = "btnSuccessivo"
        Me.btnSuccessivo.Size = New System.Drawing.Size(70, 28)
        Me.btnSuccessivo.TabIndex = 746
        Me.btnSuccessivo.Text = ">"
        Me.btnSuccessivo.UseVisualStyleBackColor = False
        '
        'FlowPanelFiltri
        '
        Me.FlowPanelFiltri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FlowPanelFiltri.AutoScroll = True
        Me.FlowPanelFiltri.BackColor = System.Drawing.Color.GhostWhite
        Me.FlowPanelFiltri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowPanelFiltri.Controls.Add(Me.panPeriodo)
        Me.FlowPanelFiltri.Controls.Add(Me.Panel10)
        Me.FlowPanelFiltri.Controls.Add(Me.Panel7)
        Me.FlowPanelFiltri.Controls.Add(Me.pan_LottoSeriale)
        Me.FlowPanelFiltri.Controls.Add(Me.pan_TagliaCOlori)
        Me.FlowPanelFiltri.Controls.Add(Me.pan_FiltroMagazzino)
        Me.FlowPanelFiltri.Controls.Add(Me.pan_Causale)
        Me.FlowPanelFiltri.Controls.Add(Me.pan_TipoConto)
        Me.FlowPanelFiltri.Controls.Add(Me.pan_ClienteFornitore)
        Me.FlowPanelFiltri.Controls.Add(Me.pan_PostazioneVendita)
        Me.FlowPanelFiltri.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowPanelFiltri.Location = New System.Drawing.Point(1, 1)
        Me.FlowPanelFiltri.Name = "FlowPanelFiltri"
        Me.FlowPanelFiltri.Size = New System.Drawing.Size(302, 608)
        Me.FlowPanelFiltri.TabIndex = 736
        Me.FlowPanelFiltri.WrapContents = False
        '
        'panPeriodo
        '
        Me.panPeriodo.BackColor = System.Drawing.SystemColors.Control
        Me.panPeriodo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panPeriodo.Controls.Add(Me.opzFinoAllaData)
        Me.panPeriodo.Controls.Add(Me.panDateRicerca)
        Me.panPeriodo.Controls.Add(Me.opzGiornoCorr)
        Me.panPeriodo.Controls.Add(Me.cmbAnno1)
        Me.panPeriodo.Controls.Add(Me.opzAdOggi)
        Me.panPeriodo.Controls.Add(Me.opzDate)
        Me.panPeriodo.Controls.Add(Me.opzMeseCorrente)
        Me.panPeriodo.Controls.Add(Me.opzAnno)
        Me.panPeriodo.Controls.Add(Me.Label23)
        Me.panPeriodo.Controls.Add(Me.ShapeContainer1)
        Me.panPeriodo.Location = New System.Drawing.Point(3, 3)
        Me.panPeriodo.Name = "panPeriodo"
        Me.panPeriodo.Size = New System.Drawing.Size(278, 157)
        Me.panPeriodo.TabIndex = 2
        '
        'opzFinoAllaData
        '
        Me.opzFinoAllaData.AutoSize = True
        Me.opzFinoAllaData.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzFinoAllaData.Location = New System.Drawing.Point(120, 66)
        Me.opzFinoAllaData.Name = "opzFinoAllaData"
        Me.opzFinoAllaData.Size = New System.Drawing.Size(142, 17)
        Me.opzFinoAllaData.TabIndex = 746
        Me.opzFinoAllaData.Text = "Valorizza fino alla Data"
        Me.opzFinoAllaData.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(110, -1)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 15)
        Me.Label23.TabIndex = 743
        Me.Label23.Text = "Periodo"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(276, 155)
        Me.ShapeContainer1.TabIndex = 744
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.Black
        Me.LineShape1.BorderWidth = 2
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 15
        Me.LineShape1.X2 = 261
        Me.LineShape1.Y1 = 15
        Me.LineShape1.Y2 = 15
        '
        'pan_LottoSeriale
        '
        Me.pan_LottoSeriale.BackColor = System.Drawing.SystemColors.Control
        Me.pan_LottoSeriale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_LottoSeriale.Controls.Add(Me.txtLottoSeriale)
        Me.pan_LottoSeriale.Controls.Add(Me.Panel5)
        Me.pan_LottoSeriale.Controls.Add(Me.mnu_LottoSeriale)
        Me.pan_LottoSeriale.Controls.Add(Me.Label3)
        Me.pan_LottoSeriale.Controls.Add(Me.opzMostraComponProdottoFinito)
        Me.pan_LottoSeriale.Location = New System.Drawing.Point(3, 482)
        Me.pan_LottoSeriale.Name = "pan_LottoSeriale"
        Me.pan_LottoSeriale.Size = New System.Drawing.Size(278, 20)
        Me.pan_LottoSeriale.TabIndex = 750
        '
        'mnu_LottoSeriale
        '
        Me.mnu_LottoSeriale.AutoSize = True
        Me.mnu_LottoSeriale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_LottoSeriale.LinkColor = System.Drawing.Color.Blue
        Me.mnu_LottoSeriale.Location = New System.Drawing.Point(0, 0)
        Me.mnu_LottoSeriale.Name = "mnu_LottoSeriale"
        Me.mnu_LottoSeriale.Size = New System.Drawing.Size(80, 13)
        Me.mnu_LottoSeriale.TabIndex = 749
        Me.mnu_LottoSeriale.TabStop = True
        Me.mnu_LottoSeriale.Text = "Lotto / Seriale"
        '
        'pan_TagliaCOlori
        '
        Me.pan_TagliaCOlori.BackColor = System.Drawing.SystemColors.Control
        Me.pan_TagliaCOlori.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_TagliaCOlori.Controls.Add(Me.Label17)
        Me.pan_TagliaCOlori.Controls.Add(Me.mnu_TagliaColori)
        Me.pan_TagliaCOlori.Controls.Add(Me.txtColore)
        Me.pan_TagliaCOlori.Controls.Add(Me.txtTaglia)
        Me.pan_TagliaCOlori.Controls.Add(Me.Label13)
        Me.pan_TagliaCOlori.Location = New System.Drawing.Point(3, 508)
        Me.pan_TagliaCOlori.Name = "pan_TagliaCOlori"
        Me.pan_TagliaCOlori.Size = New System.Drawing.Size(278, 20)
        Me.pan_TagliaCOlori.TabIndex = 751
        '
        'mnu_TagliaColori
        '
        Me.mnu_TagliaColori.AutoSize = True
        Me.mnu_TagliaColori.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_TagliaColori.LinkColor = System.Drawing.Color.Blue
        Me.mnu_TagliaColori.Location = New System.Drawing.Point(0, 0)
        Me.mnu_TagliaColori.Name = "mnu_TagliaColori"
        Me.mnu_TagliaColori.Size = New System.Drawing.Size(132, 13)
        Me.mnu_TagliaColori.TabIndex = 749
        Me.mnu_TagliaColori.TabStop = True
        Me.mnu_TagliaColori.Text = "Varianti (Taglia / Colore)"
        '
        'pan_FiltroMagazzino
        '
        Me.pan_FiltroMagazzino.BackColor = System.Drawing.SystemColors.Control
        Me.pan_FiltroMagazzino.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_FiltroMagazzino.Controls.Add(Me.mnu_Magazzino)
        Me.pan_FiltroMagazzino.Controls.Add(Me.cmbMagazzino)
        Me.pan_FiltroMagazzino.Controls.Add(Me.txtNOteMovimento)
        Me.pan_FiltroMagazzino.Controls.Add(Me.opzVisualizzaNotaInStampa)
        Me.pan_FiltroMagazzino.Controls.Add(Me.Label4)
        Me.pan_FiltroMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pan_FiltroMagazzino.Location = New System.Drawing.Point(3, 534)
        Me.pan_FiltroMagazzino.Name = "pan_FiltroMagazzino"
        Me.pan_FiltroMagazzino.Size = New System.Drawing.Size(278, 108)
        Me.pan_FiltroMagazzino.TabIndex = 732
        '
        'mnu_Magazzino
        '
        Me.mnu_Magazzino.AutoSize = True
        Me.mnu_Magazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_Magazzino.LinkColor = System.Drawing.Color.Blue
        Me.mnu_Magazzino.Location = New System.Drawing.Point(0, 0)
        Me.mnu_Magazzino.Name = "mnu_Magazzino"
        Me.mnu_Magazzino.Size = New System.Drawing.Size(64, 13)
        Me.mnu_Magazzino.TabIndex = 750
        Me.mnu_Magazzino.TabStop = True
        Me.mnu_Magazzino.Text = "Magazzino"
        '
        'pan_Causale
        '
        Me.pan_Causale.BackColor = System.Drawing.SystemColors.Control
        Me.pan_Causale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Causale.Controls.Add(Me.lnkAnnullaFiltroCausale)
        Me.pan_Causale.Controls.Add(Me.mnu_Causale)
        Me.pan_Causale.Controls.Add(Me.txtCausale)
        Me.pan_Causale.Location = New System.Drawing.Point(3, 648)
        Me.pan_Causale.Name = "pan_Causale"
        Me.pan_Causale.Size = New System.Drawing.Size(278, 20)
        Me.pan_Causale.TabIndex = 740
        '
        'lnkAnnullaFiltroCausale
        '
        Me.lnkAnnullaFiltroCausale.AutoSize = True
        Me.lnkAnnullaFiltroCausale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnkAnnullaFiltroCausale.Location = New System.Drawing.Point(192, 42)
        Me.lnkAnnullaFiltroCausale.Name = "lnkAnnullaFiltroCausale"
        Me.lnkAnnullaFiltroCausale.Size = New System.Drawing.Size(77, 13)
        Me.lnkAnnullaFiltroCausale.TabIndex = 752
        Me.lnkAnnullaFiltroCausale.TabStop = True
        Me.lnkAnnullaFiltroCausale.Text = "Annulla Filtro"
        '
        'mnu_Causale
        '
        Me.mnu_Causale.AutoSize = True
        Me.mnu_Causale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_Causale.LinkColor = System.Drawing.Color.Blue
        Me.mnu_Causale.Location = New System.Drawing.Point(3, 3)
        Me.mnu_Causale.Name = "mnu_Causale"
        Me.mnu_Causale.Size = New System.Drawing.Size(47, 13)
        Me.mnu_Causale.TabIndex = 751
        Me.mnu_Causale.TabStop = True
        Me.mnu_Causale.Text = "Causale"
        '
        'txtCausale
        '
        Me.txtCausale.BackColor = System.Drawing.Color.White
        Me.txtCausale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCausale.Location = New System.Drawing.Point(6, 20)
        Me.txtCausale.Name = "txtCausale"
        Me.txtCausale.Size = New System.Drawing.Size(264, 22)
        Me.txtCausale.TabIndex = 88
        '
        'pan_TipoConto
        '
        Me.pan_TipoConto.BackColor = System.Drawing.SystemColors.Control
        Me.pan_TipoConto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_TipoConto.Controls.Add(Me.txtIDConto)
        Me.pan_TipoConto.Controls.Add(Me.lblErr)
        Me.pan_TipoConto.Controls.Add(Me.Label1)
        Me.pan_TipoConto.Controls.Add(Me.btnApriDlgConti)
        Me.pan_TipoConto.Controls.Add(Me.btnApriElenco)
        Me.pan_TipoConto.Controls.Add(Me.txtDescrizioneConto)
        Me.pan_TipoConto.Controls.Add(Me.Label24)
        Me.pan_TipoConto.Controls.Add(Me.txtConto)
        Me.pan_TipoConto.Controls.Add(Me.Label25)
        Me.pan_TipoConto.Controls.Add(Me.lnkDelFiltroTipoConto)
        Me.pan_TipoConto.Controls.Add(Me.mnu_TipoConto)
        Me.pan_TipoConto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pan_TipoConto.Location = New System.Drawing.Point(3, 674)
        Me.pan_TipoConto.Name = "pan_TipoConto"
        Me.pan_TipoConto.Size = New System.Drawing.Size(278, 20)
        Me.pan_TipoConto.TabIndex = 755
        '
        'txtIDConto
        '
        Me.txtIDConto.Location = New System.Drawing.Point(237, 42)
        Me.txtIDConto.Name = "txtIDConto"
        Me.txtIDConto.Size = New System.Drawing.Size(35, 22)
        Me.txtIDConto.TabIndex = 930
        Me.txtIDConto.Visible = False
        '
        'lblErr
        '
        Me.lblErr.AutoSize = True
        Me.lblErr.BackColor = System.Drawing.Color.Transparent
        Me.lblErr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblErr.Location = New System.Drawing.Point(9, 133)
        Me.lblErr.Name = "lblErr"
        Me.lblErr.Size = New System.Drawing.Size(98, 13)
        Me.lblErr.TabIndex = 929
        Me.lblErr.Text = "Conto inesistente"
        Me.lblErr.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(3, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 15)
        Me.Label1.TabIndex = 928
        Me.Label1.Text = "'Invio' per ricerca"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnApriDlgConti
        '
        Me.btnApriDlgConti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnApriDlgConti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgConti.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriDlgConti.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnApriDlgConti.Location = New System.Drawing.Point(218, 108)
        Me.btnApriDlgConti.Name = "btnApriDlgConti"
        Me.btnApriDlgConti.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgConti.TabIndex = 927
        Me.btnApriDlgConti.Text = "v"
        Me.btnApriDlgConti.UseVisualStyleBackColor = True
        '
        'btnApriElenco
        '
        Me.btnApriElenco.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriElenco.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnApriElenco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriElenco.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriElenco.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriElenco.Image = My.Resources.Resources.w10_search_25px
        Me.btnApriElenco.Location = New System.Drawing.Point(241, 104)
        Me.btnApriElenco.Name = "btnApriElenco"
        Me.btnApriElenco.Size = New System.Drawing.Size(32, 30)
        Me.btnApriElenco.TabIndex = 926
        Me.btnApriElenco.TabStop = False
        Me.btnApriElenco.UseVisualStyleBackColor = False
        '
        'txtDescrizioneConto
        '
        Me.txtDescrizioneConto.BackColor = System.Drawing.Color.White
        Me.txtDescrizioneConto.Location = New System.Drawing.Point(3, 108)
        Me.txtDescrizioneConto.Name = "txtDescrizioneConto"
        Me.txtDescrizioneConto.ReadOnly = True
        Me.txtDescrizioneConto.Size = New System.Drawing.Size(234, 22)
        Me.txtDescrizioneConto.TabIndex = 925
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 91)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(66, 13)
        Me.Label24.TabIndex = 924
        Me.Label24.Text = "Descrizione"
        '
        'txtConto
        '
        Me.txtConto.Location = New System.Drawing.Point(3, 42)
        Me.txtConto.Name = "txtConto"
        Me.txtConto.Size = New System.Drawing.Size(234, 22)
        Me.txtConto.TabIndex = 923
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(4, 25)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(77, 13)
        Me.Label25.TabIndex = 922
        Me.Label25.Text = "Codice Conto"
        '
        'lnkDelFiltroTipoConto
        '
        Me.lnkDelFiltroTipoConto.AutoSize = True
        Me.lnkDelFiltroTipoConto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDelFiltroTipoConto.LinkColor = System.Drawing.Color.Blue
        Me.lnkDelFiltroTipoConto.Location = New System.Drawing.Point(140, 91)
        Me.lnkDelFiltroTipoConto.Name = "lnkDelFiltroTipoConto"
        Me.lnkDelFiltroTipoConto.Size = New System.Drawing.Size(77, 13)
        Me.lnkDelFiltroTipoConto.TabIndex = 921
        Me.lnkDelFiltroTipoConto.TabStop = True
        Me.lnkDelFiltroTipoConto.Text = "Annulla Filtro"
        '
        'mnu_TipoConto
        '
        Me.mnu_TipoConto.AutoSize = True
        Me.mnu_TipoConto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_TipoConto.LinkColor = System.Drawing.Color.Blue
        Me.mnu_TipoConto.Location = New System.Drawing.Point(0, 0)
        Me.mnu_TipoConto.Name = "mnu_TipoConto"
        Me.mnu_TipoConto.Size = New System.Drawing.Size(65, 13)
        Me.mnu_TipoConto.TabIndex = 750
        Me.mnu_TipoConto.TabStop = True
        Me.mnu_TipoConto.Text = "Tipo Conto"
        '
        'pan_ClienteFornitore
        '
        Me.pan_ClienteFornitore.BackColor = System.Drawing.SystemColors.Control
        Me.pan_ClienteFornitore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_ClienteFornitore.Controls.Add(Me.btnClienti)
        Me.pan_ClienteFornitore.Controls.Add(Me.lnkDelFiltroNominativi)
        Me.pan_ClienteFornitore.Controls.Add(Me.btnApriDlgAnagrafica)
        Me.pan_ClienteFornitore.Controls.Add(Me.mnu_ClienteFornitore)
        Me.pan_ClienteFornitore.Controls.Add(Me.txtCercaXNominativo)
        Me.pan_ClienteFornitore.Controls.Add(Me.txtIDAnagr)
        Me.pan_ClienteFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pan_ClienteFornitore.Location = New System.Drawing.Point(3, 700)
        Me.pan_ClienteFornitore.Name = "pan_ClienteFornitore"
        Me.pan_ClienteFornitore.Size = New System.Drawing.Size(278, 20)
        Me.pan_ClienteFornitore.TabIndex = 754
        '
        'lnkDelFiltroNominativi
        '
        Me.lnkDelFiltroNominativi.AutoSize = True
        Me.lnkDelFiltroNominativi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDelFiltroNominativi.LinkColor = System.Drawing.Color.Blue
        Me.lnkDelFiltroNominativi.Location = New System.Drawing.Point(139, 16)
        Me.lnkDelFiltroNominativi.Name = "lnkDelFiltroNominativi"
        Me.lnkDelFiltroNominativi.Size = New System.Drawing.Size(77, 13)
        Me.lnkDelFiltroNominativi.TabIndex = 753
        Me.lnkDelFiltroNominativi.TabStop = True
        Me.lnkDelFiltroNominativi.Text = "Annulla Filtro"
        '
        'mnu_ClienteFornitore
        '
        Me.mnu_ClienteFornitore.AutoSize = True
        Me.mnu_ClienteFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_ClienteFornitore.LinkColor = System.Drawing.Color.Blue
        Me.mnu_ClienteFornitore.Location = New System.Drawing.Point(0, 0)
        Me.mnu_ClienteFornitore.Name = "mnu_ClienteFornitore"
        Me.mnu_ClienteFornitore.Size = New System.Drawing.Size(69, 13)
        Me.mnu_ClienteFornitore.TabIndex = 750
        Me.mnu_ClienteFornitore.TabStop = True
        Me.mnu_ClienteFornitore.Text = "Nominativo"
        '
        'pan_PostazioneVendita
        '
        Me.pan_PostazioneVendita.BackColor = System.Drawing.SystemColors.Control
        Me.pan_PostazioneVendita.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_PostazioneVendita.Controls.Add(Me.txtIndicePrzBase)
        Me.pan_PostazioneVendita.Controls.Add(Me.lblNomeCassaCorrente)
        Me.pan_PostazioneVendita.Controls.Add(Me.btnApriElCasse)
        Me.pan_PostazioneVendita.Controls.Add(Me.lnkPostazioneVendita)
        Me.pan_PostazioneVendita.Controls.Add(Me.txtPostazioneVendita)
        Me.pan_PostazioneVendita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pan_PostazioneVendita.Location = New System.Drawing.Point(3, 726)
        Me.pan_PostazioneVendita.Name = "pan_PostazioneVendita"
        Me.pan_PostazioneVendita.Size = New System.Drawing.Size(278, 20)
        Me.pan_PostazioneVendita.TabIndex = 742
        '
        'lnkPostazioneVendita
        '
        Me.lnkPostazioneVendita.AutoSize = True
        Me.lnkPostazioneVendita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkPostazioneVendita.LinkColor = System.Drawing.Color.Blue
        Me.lnkPostazioneVendita.Location = New System.Drawing.Point(0, 0)
        Me.lnkPostazioneVendita.Name = "lnkPostazioneVendita"
        Me.lnkPostazioneVendita.Size = New System.Drawing.Size(106, 13)
        Me.lnkPostazioneVendita.TabIndex = 750
        Me.lnkPostazioneVendita.TabStop = True
        Me.lnkPostazioneVendita.Text = "Postazione Vendita"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "IDMovArticoli"
        Me.DataGridViewTextBoxColumn1.HeaderText = "IDMovArticoli"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "DataOperazione"
        DataGridViewCellStyle10.Format = "d"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn2.HeaderText = "Data Operazione"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "IDcategorie"
        Me.DataGridViewTextBoxColumn3.HeaderText = "IDcategorie"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "categoria"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Categoria"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "IDArticolo"
        Me.DataGridViewTextBoxColumn5.HeaderText = "IDArticolo"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "CodiceArticolo"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Cod.Articolo"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 80
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Descrizione"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 150
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "RagSociale_DescNominativo"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Rag.Sociale/Nominativo"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 150
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "IDAnagrafica"
        Me.DataGridViewTextBoxColumn9.HeaderText = "IDAnagrafica"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Caricato"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = "0"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn10.HeaderText = "Caricato"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 60
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Scaricato"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn11.HeaderText = "Scaricato"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        Me.DataGridViewTextBoxColumn11.Width = 60
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "PrezzoUnitario"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn12.HeaderText = "Prz.Unitario"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 60
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "PrzUnitarioIvato"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = "0"
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn13.HeaderText = "Prz. Unitario Ivato"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        Me.DataGridViewTextBoxColumn13.Width = 60
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Sconto1"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn14.HeaderText = "% sconto 1"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Sconto2"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn15.HeaderText = "% sconto 2"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Sconto3"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn16.HeaderText = "% sconto 3"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Sconto4"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn17.HeaderText = "% sconto 4"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "Sconto5"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn18.HeaderText = "% sconto 5"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Visible = False
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "Causale"
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn19.HeaderText = "Causale"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 200
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "AnnoDocumento"
        Me.DataGridViewTextBoxColumn20.HeaderText = "Anno"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Visible = False
        Me.DataGridViewTextBoxColumn20.Width = 60
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "ImportoTotale"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = "0"
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn21.HeaderText = "Importo Tot. "
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Width = 200
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "ImportoTotIvato"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = "0"
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn22.HeaderText = "Imp.Tot. Ivato"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Visible = False
        Me.DataGridViewTextBoxColumn22.Width = 60
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "percRicarico"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn23.HeaderText = "percRicarico"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.Visible = False
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "IDDocumento"
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.NullValue = "0"
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn24.HeaderText = "IDDocumento"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Visible = False
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "IDTipoDoc"
        Me.DataGridViewTextBoxColumn25.HeaderText = "IDTipoDoc"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Visible = False
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "IDDettDoc"
        Me.DataGridViewTextBoxColumn26.HeaderText = "IDDettDoc"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Visible = False
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "IDMagazzino"
        Me.DataGridViewTextBoxColumn27.HeaderText = "IDMagazzino"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn27.Visible = False
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "Taglia"
        Me.DataGridViewTextBoxColumn28.HeaderText = "Taglia"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.Visible = False
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "Colore"
        Me.DataGridViewTextBoxColumn29.HeaderText = "Colore"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn29.Visible = False
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "Magazzino"
        Me.DataGridViewTextBoxColumn30.HeaderText = "Magazzino"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        Me.DataGridViewTextBoxColumn30.Visible = False
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "IDArtAssemblato"
        Me.DataGridViewTextBoxColumn31.HeaderText = "IDArtAssemblato"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.Visible = False
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "IDUtente"
        Me.DataGridViewTextBoxColumn32.HeaderText = "IDUtente"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Visible = False
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.DataPropertyName = "IDAliqIva"
        Me.DataGridViewTextBoxColumn33.HeaderText = "IDAliqIva"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.Visible = False
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.DataPropertyName = "AliqIva"
        Me.DataGridViewTextBoxColumn34.HeaderText = "AliqIva"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.Visible = False
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.DataPropertyName = "IDTipoConto"
        Me.DataGridViewTextBoxColumn35.HeaderText = "IDTipoConto"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.Visible = False
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.DataPropertyName = "TipoMovimento"
        Me.DataGridViewTextBoxColumn36.HeaderText = "TipoMovimento"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.DataPropertyName = "SerialeLotto"
        Me.DataGridViewTextBoxColumn37.HeaderText = "Seriale/Lotto"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        Me.DataGridViewTextBoxColumn37.Visible = False
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.DataPropertyName = "Scadenza"
        Me.DataGridViewTextBoxColumn38.HeaderText = "Scadenza Lotto"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.DataPropertyName = "DataProduzioneLotto"
        Me.DataGridViewTextBoxColumn39.HeaderText = "Data Produzione Lotto"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ReadOnly = True
        Me.DataGridViewTextBoxColumn39.Visible = False
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.DataPropertyName = "SerialeLottoPadre"
        Me.DataGridViewTextBoxColumn40.HeaderText = "Seriale/Lotto Padre"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.DataPropertyName = "NomeFornitoreRiferimento"
        Me.DataGridViewTextBoxColumn41.HeaderText = "Fornitore Riferimento"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.DataPropertyName = "IDTipologiaArticolo"
        Me.DataGridViewTextBoxColumn42.HeaderText = "IDTipologiaArticolo"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        Me.DataGridViewTextBoxColumn42.Visible = False
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.DataPropertyName = "TipologiaConto"
        Me.DataGridViewTextBoxColumn43.HeaderText = "Tipologia"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.DataPropertyName = "DataFattFornitore"
        Me.DataGridViewTextBoxColumn44.HeaderText = "Data Fatt Forn."
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.DataPropertyName = "NumFattFornitore"
        Me.DataGridViewTextBoxColumn45.HeaderText = "N° Fatt Forn."
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.DataPropertyName = "Note"
        Me.DataGridViewTextBoxColumn46.HeaderText = "Note"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        '
        'Form_Movimenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1084, 661)
        Me.Controls.Add(Me.FlowPanelFiltri)
        Me.Controls.Add(Me.dgMovimenti)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.panelPulsanti)
        Me.Controls.Add(Me.Panel4)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_Movimenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimenti Magazzino"
        Me.panDateRicerca.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.panOpzFiltraDescrizione.ResumeLayout(False)
        Me.panOpzFiltraDescrizione.PerformLayout()
        Me.panOpzFiltraCodArt.ResumeLayout(False)
        Me.panOpzFiltraCodArt.PerformLayout()
        CType(Me.dgMovimenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpProduct.ResumeLayout(False)
        Me.grpProduct.PerformLayout()
        Me.panelPulsanti.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.panScrollRecord.ResumeLayout(False)
        Me.panScrollRecord.PerformLayout()
        Me.FlowPanelFiltri.ResumeLayout(False)
        Me.panPeriodo.ResumeLayout(False)
        Me.panPeriodo.PerformLayout()
        Me.pan_LottoSeriale.ResumeLayout(False)
        Me.pan_LottoSeriale.PerformLayout()
        Me.pan_TagliaCOlori.ResumeLayout(False)
        Me.pan_TagliaCOlori.PerformLayout()
        Me.pan_FiltroMagazzino.ResumeLayout(False)
        Me.pan_FiltroMagazzino.PerformLayout()
        Me.pan_Causale.ResumeLayout(False)
        Me.pan_Causale.PerformLayout()
        Me.pan_TipoConto.ResumeLayout(False)
        Me.pan_TipoConto.PerformLayout()
        Me.pan_ClienteFornitore.ResumeLayout(False)
        Me.pan_ClienteFornitore.PerformLayout()
        Me.pan_PostazioneVendita.ResumeLayout(False)
        Me.pan_PostazioneVendita.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
