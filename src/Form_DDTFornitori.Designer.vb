Partial Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lblListino = New System.Windows.Forms.Label()
        Me.cmbListino = New System.Windows.Forms.ComboBox()
        Me.btnApriDlgAnagrafica = New System.Windows.Forms.Button()
        Me.txtNomInModifica = New System.Windows.Forms.TextBox()
        Me.lblRegNuovo = New System.Windows.Forms.LinkLabel()
        Me.lblNumDDT = New System.Windows.Forms.Label()
        Me.txtNumDDT = New System.Windows.Forms.TextBox()
        Me.lblDataDDT = New System.Windows.Forms.Label()
        Me.dteDataDDT = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.dteDataRegDoc = New System.Windows.Forms.DateTimePicker()
        Me.lblNomeINtestatario = New System.Windows.Forms.Label()
        Me.txtIDFornitore = New System.Windows.Forms.TextBox()
        Me.txtNumDoc = New System.Windows.Forms.TextBox()
        Me.btnVisFornitori = New System.Windows.Forms.Button()
        Me.dteOra = New System.Windows.Forms.DateTimePicker()
        Me.panelPulsanti = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnAnteprimaStampa = New System.Windows.Forms.Button()
        Me.txtIDTipoDoc = New System.Windows.Forms.TextBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.txtDataScadenza = New System.Windows.Forms.MaskedTextBox()
        Me.btnRegistra = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.txtIDBolla = New System.Windows.Forms.TextBox()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.txtValoreCella = New System.Windows.Forms.TextBox()
        Me.txtDgModifica = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnColonne = New System.Windows.Forms.Button()
        Me.btnSpostaRigaSu = New System.Windows.Forms.Button()
        Me.btnSpostaRigaGiù = New System.Windows.Forms.Button()
        Me.opzAggPrzForn = New System.Windows.Forms.CheckBox()
        Me.opzMovimentaMagazzino = New System.Windows.Forms.CheckBox()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnInsRigaVuota = New System.Windows.Forms.Button()
        Me.opzInsPrzIvato = New System.Windows.Forms.CheckBox()
        Me.txtTotIvato = New System.Windows.Forms.TextBox()
        Me.btnEtichette = New System.Windows.Forms.Button()
        Me.txtTotIVA = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTotImponibile = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblUtente = New System.Windows.Forms.Label()
        Me.lblTotQta = New System.Windows.Forms.Label()
        Me.lblNumRighe = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnApriAllegato = New System.Windows.Forms.Button()
        Me.btnVIsPercorso = New System.Windows.Forms.Button()
        Me.TabPageDocInclusi = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnEscludiSelezionato = New System.Windows.Forms.Button()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.MnuOrdineAlFornitore = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dgDocInclusi = New System.Windows.Forms.DataGridView()
        Me.Elimina = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.TabPageScadenzePag = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnRicalcolaScadenza = New System.Windows.Forms.Button()
        Me.btnPagamento = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbPagamento = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtAcconto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDaSaldare = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSaldato = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTotImportoPagamento = New System.Windows.Forms.TextBox()
        Me.TabPageSpedizioni = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.btnOraAttuale = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtOraTrasporto = New System.Windows.Forms.TextBox()
        Me.btnAMezzo = New System.Windows.Forms.Button()
        Me.btnCausale = New System.Windows.Forms.Button()
        Me.cmbAMezzo = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.btnAspetto = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cmbCausale = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.dteInizioTrasporto = New System.Windows.Forms.DateTimePicker()
        Me.cmbAspetto = New System.Windows.Forms.ComboBox()
        Me.cmbPorto = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbVettore = New System.Windows.Forms.ComboBox()
        Me.btnPorto = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtPeso = New System.Windows.Forms.TextBox()
        Me.btnVettore = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtNumColli = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.del_Libero3 = New System.Windows.Forms.LinkLabel()
        Me.txtLibero3 = New System.Windows.Forms.TextBox()
        Me.btnLibero3 = New System.Windows.Forms.Button()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.del_Libero2 = New System.Windows.Forms.LinkLabel()
        Me.txtLibero2 = New System.Windows.Forms.TextBox()
        Me.btnLibero2 = New System.Windows.Forms.Button()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.del_Libero1 = New System.Windows.Forms.LinkLabel()
        Me.txtLibero1 = New System.Windows.Forms.TextBox()
        Me.btnLibero1 = New System.Windows.Forms.Button()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.cmbNotePieDiPagina = New System.Windows.Forms.ComboBox()
        Me.btnNotePièDiPagina = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnNoteDoc = New System.Windows.Forms.Button()
        Me.txtNoteGeneriche = New System.Windows.Forms.TextBox()
        Me.TabDettagliDocumento = New System.Windows.Forms.TabPage()
        Me.dgDettagli = New System.Windows.Forms.DataGridView()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnArticoli = New System.Windows.Forms.Button()
        Me.lnkcancellaCentriCosto = New System.Windows.Forms.LinkLabel()
        Me.btnNumerazione = New System.Windows.Forms.Button()
        Me.btnCentriDiCosto = New System.Windows.Forms.Button()
        Me.cmbNr2 = New System.Windows.Forms.ComboBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.lblCentriDiCosto = New System.Windows.Forms.Label()
        Me.cmbCentriDiCosto = New System.Windows.Forms.ComboBox()
        Me.btnSpeseC = New System.Windows.Forms.Button()
        Me.pannelloInsRapido = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.txtCodMultiplo = New System.Windows.Forms.TextBox()
        Me.btnApriDlgArticolo = New System.Windows.Forms.Button()
        Me.txtDescrArticolo = New System.Windows.Forms.TextBox()
        Me.txtFocusSu = New System.Windows.Forms.TextBox()
        Me.lblMsgBarcode = New System.Windows.Forms.Label()
        Me.txtPrz4Dec = New System.Windows.Forms.TextBox()
        Me.txtIDArticolo = New System.Windows.Forms.TextBox()
        Me.lblPrezzo = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.btnAggiungiAlDoc = New System.Windows.Forms.Button()
        Me.txtQta = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCodArticolo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.txtPrezzo = New System.Windows.Forms.TextBox()
        Me.txtPrezzoIvato = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.txtInsScInRighe = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSelSconto = New System.Windows.Forms.Button()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.cmbSelSconto = New System.Windows.Forms.ComboBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtScontoTot = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtIdSpesa = New System.Windows.Forms.TextBox()
        Me.lmk_AnnullaSpesaAggintiva = New System.Windows.Forms.LinkLabel()
        Me.txtImpostaSpesa = New System.Windows.Forms.TextBox()
        Me.btnSpese = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.txtImportoSpese = New System.Windows.Forms.TextBox()
        Me.txtSpesa = New System.Windows.Forms.TextBox()
        Me.txtAliqIvaSpesa = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TabMagazziniBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabIndirizzi = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_IIntestazioneSKIndirizzi = New System.Windows.Forms.Label()
        Me.pan_AggiornaDatiAnagrafici = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lnk_AggiornaDatiAnagrafica = New System.Windows.Forms.LinkLabel()
        Me.lnkAggiornaDatiIntestatario = New System.Windows.Forms.LinkLabel()
        Me.lblTipologiaNominativo = New System.Windows.Forms.Label()
        Me.txtIDTipologiaSoggetto = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtTipoContatto = New System.Windows.Forms.TextBox()
        Me.btnNazioneD = New System.Windows.Forms.Button()
        Me.cmbNazione_D = New System.Windows.Forms.TextBox()
        Me.txtCittà_D = New System.Windows.Forms.TextBox()
        Me.btnComuneD1 = New System.Windows.Forms.Button()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.LinkRicavaCF = New System.Windows.Forms.LinkLabel()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtCF_D = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtPIVA_D = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtProvincia_D = New System.Windows.Forms.TextBox()
        Me.txtCap_D = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtIndirizzo_D = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtRagSoc_D = New System.Windows.Forms.TextBox()
        Me.TabPageAllegati = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnInsAllegato = New System.Windows.Forms.Button()
        Me.btnDelAllegato = New System.Windows.Forms.Button()
        Me.lnk_ApriCartellaPredef = New System.Windows.Forms.LinkLabel()
        Me.lnk_visPathPredefinito = New System.Windows.Forms.LinkLabel()
        Me.btnAcquisisci = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.dgFileAllegati = New System.Windows.Forms.DataGridView()
        Me.col_ExpInFattPA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStampaEtichette = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuStampA4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuStampPerEtichette = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDettagli = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuInfo2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuImpostaColonne = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuElimina = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuGiascenzaPerMagazzino = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuApriArticolo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSpostaRigaSu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSpostaRigaGiù = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TabTipoContoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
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
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDRifDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDDocIncl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDTipoDocIncl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RagioneSociale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrizioneDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumDocIncluso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDocIncluso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDClienteDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDTipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoIvato_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_IDallegato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Percorso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NomeFile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NomeTabella = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_IDTabella = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDRiga = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nRiga = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDFattura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.categoria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUbicazioneMag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Taglia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ModArticolo = New System.Windows.Forms.DataGridViewImageColumn()
        Me.UnitàM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AliquotaIVA = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.Quantità = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrzUnit4dec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrzIvaEscl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrzIvaIncl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCheckListino = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Sconto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sconto2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sconto3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleImponibile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleImposta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDarticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDCodIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Anno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDCategorie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Importo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Magazzino = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.colTipoConto = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.IDTipoConto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentroDiCosto = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.IDCentroDiCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDTaglia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDColore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDDocIncluso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDTipoDocIncluso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MovimentaMag = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SerialeLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataScadLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataProdLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDTipologiaArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Giacenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIDMagazzino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrzUnitarioAcquisto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrzUnitarioAcquistoivato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel8.SuspendLayout()
        Me.panelPulsanti.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPageDocInclusi.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgDocInclusi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageScadenzePag.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageSpedizioni.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabDettagliDocumento.SuspendLayout()
        CType(Me.dgDettagli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pannelloInsRapido.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.TabMagazziniBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabIndirizzi.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pan_AggiornaDatiAnagrafici.SuspendLayout()
        Me.TabPageAllegati.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.dgFileAllegati, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStampaEtichette.SuspendLayout()
        Me.MenuDettagli.SuspendLayout()
        CType(Me.TabTipoContoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel8
        '
        Me.Panel8.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.lblListino)
        Me.Panel8.Controls.Add(Me.cmbListino)
        Me.Panel8.Controls.Add(Me.btnApriDlgAnagrafica)
        Me.Panel8.Controls.Add(Me.txtNomInModifica)
        Me.Panel8.Controls.Add(Me.lblRegNuovo)
        Me.Panel8.Controls.Add(Me.lblNumDDT)
        Me.Panel8.Controls.Add(Me.txtNumDDT)
        Me.Panel8.Controls.Add(Me.lblDataDDT)
        Me.Panel8.Controls.Add(Me.dteDataDDT)
        Me.Panel8.Controls.Add(Me.Label14)
        Me.Panel8.Controls.Add(Me.Label15)
        Me.Panel8.Controls.Add(Me.dteDataRegDoc)
        Me.Panel8.Controls.Add(Me.lblNomeINtestatario)
        Me.Panel8.Controls.Add(Me.txtIDFornitore)
        Me.Panel8.Controls.Add(Me.txtNumDoc)
        Me.Panel8.Controls.Add(Me.btnVisFornitori)
        Me.Panel8.Controls.Add(Me.dteOra)
        Me.Panel8.Location = New System.Drawing.Point(1, 1)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1104, 48)
        Me.Panel8.TabIndex = 12
        '
        'lblListino
        '
        Me.lblListino.AutoSize = True
        Me.lblListino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListino.ForeColor = System.Drawing.Color.White
        Me.lblListino.Location = New System.Drawing.Point(734, 4)
        Me.lblListino.Name = "lblListino"
        Me.lblListino.Size = New System.Drawing.Size(93, 13)
        Me.lblListino.TabIndex = 722
        Me.lblListino.Text = "Listino Applicato"
        Me.lblListino.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblListino.Visible = False
        '
        'cmbListino
        '
        Me.cmbListino.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbListino.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbListino.BackColor = System.Drawing.Color.Lavender
        Me.cmbListino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbListino.DisplayMember = "Descrizione"
        Me.cmbListino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbListino.FormattingEnabled = True
        Me.cmbListino.Location = New System.Drawing.Point(734, 20)
        Me.cmbListino.Name = "cmbListino"
        Me.cmbListino.Size = New System.Drawing.Size(130, 21)
        Me.cmbListino.TabIndex = 721
        Me.cmbListino.ValueMember = "IDListino"
        Me.cmbListino.Visible = False
        '
        'btnApriDlgAnagrafica
        '
        Me.btnApriDlgAnagrafica.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriDlgAnagrafica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnApriDlgAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgAnagrafica.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriDlgAnagrafica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriDlgAnagrafica.Location = New System.Drawing.Point(420, 19)
        Me.btnApriDlgAnagrafica.Name = "btnApriDlgAnagrafica"
        Me.btnApriDlgAnagrafica.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgAnagrafica.TabIndex = 720
        Me.btnApriDlgAnagrafica.Text = "v"
        Me.btnApriDlgAnagrafica.UseVisualStyleBackColor = False
        '
        'txtNomInModifica
        '
        Me.txtNomInModifica.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtNomInModifica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomInModifica.Location = New System.Drawing.Point(9, 19)
        Me.txtNomInModifica.Name = "txtNomInModifica"
        Me.txtNomInModifica.ReadOnly = True
        Me.txtNomInModifica.Size = New System.Drawing.Size(430, 22)
        Me.txtNomInModifica.TabIndex = 0
        '
        'lblRegNuovo
        '
        Me.lblRegNuovo.AutoSize = True
        Me.lblRegNuovo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegNuovo.ForeColor = System.Drawing.Color.White
        Me.lblRegNuovo.LinkColor = System.Drawing.Color.White
        Me.lblRegNuovo.Location = New System.Drawing.Point(324, 4)
        Me.lblRegNuovo.Name = "lblRegNuovo"
        Me.lblRegNuovo.Size = New System.Drawing.Size(95, 13)
        Me.lblRegNuovo.TabIndex = 714
        Me.lblRegNuovo.TabStop = True
        Me.lblRegNuovo.Text = "Registra Nuovo..."
        '
        'lblNumDDT
        '
        Me.lblNumDDT.AutoSize = True
        Me.lblNumDDT.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumDDT.ForeColor = System.Drawing.Color.White
        Me.lblNumDDT.Location = New System.Drawing.Point(484, 4)
        Me.lblNumDDT.Name = "lblNumDDT"
        Me.lblNumDDT.Size = New System.Drawing.Size(64, 13)
        Me.lblNumDDT.TabIndex = 693
        Me.lblNumDDT.Text = "Num.D.D.T."
        Me.lblNumDDT.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtNumDDT
        '
        Me.txtNumDDT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumDDT.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumDDT.Location = New System.Drawing.Point(484, 19)
        Me.txtNumDDT.Name = "txtNumDDT"
        Me.txtNumDDT.Size = New System.Drawing.Size(119, 22)
        Me.txtNumDDT.TabIndex = 1
        Me.txtNumDDT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDataDDT
        '
        Me.lblDataDDT.AutoSize = True
        Me.lblDataDDT.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataDDT.ForeColor = System.Drawing.Color.White
        Me.lblDataDDT.Location = New System.Drawing.Point(612, 4)
        Me.lblDataDDT.Name = "lblDataDDT"
        Me.lblDataDDT.Size = New System.Drawing.Size(64, 13)
        Me.lblDataDDT.TabIndex = 694
        Me.lblDataDDT.Text = "Data D.D.T."
        Me.lblDataDDT.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'dteDataDDT
        '
        Me.dteDataDDT.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataDDT.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataDDT.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDataDDT.Location = New System.Drawing.Point(612, 19)
        Me.dteDataDDT.Name = "dteDataDDT"
        Me.dteDataDDT.Size = New System.Drawing.Size(113, 22)
        Me.dteDataDDT.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(873, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 13)
        Me.Label14.TabIndex = 688
        Me.Label14.Text = "Num.Registr."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(978, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 13)
        Me.Label15.TabIndex = 690
        Me.Label15.Text = "Data Registr."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'dteDataRegDoc
        '
        Me.dteDataRegDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dteDataRegDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataRegDoc.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDataRegDoc.Location = New System.Drawing.Point(978, 19)
        Me.dteDataRegDoc.Name = "dteDataRegDoc"
        Me.dteDataRegDoc.Size = New System.Drawing.Size(116, 22)
        Me.dteDataRegDoc.TabIndex = 4
        '
        'lblNomeINtestatario
        '
        Me.lblNomeINtestatario.AutoSize = True
        Me.lblNomeINtestatario.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeINtestatario.ForeColor = System.Drawing.Color.White
        Me.lblNomeINtestatario.Location = New System.Drawing.Point(10, 4)
        Me.lblNomeINtestatario.Name = "lblNomeINtestatario"
        Me.lblNomeINtestatario.Size = New System.Drawing.Size(117, 13)
        Me.lblNomeINtestatario.TabIndex = 583
        Me.lblNomeINtestatario.Text = "Nominativo Fornitore"
        Me.lblNomeINtestatario.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtIDFornitore
        '
        Me.txtIDFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDFornitore.ForeColor = System.Drawing.Color.White
        Me.txtIDFornitore.Location = New System.Drawing.Point(207, 0)
        Me.txtIDFornitore.Name = "txtIDFornitore"
        Me.txtIDFornitore.Size = New System.Drawing.Size(53, 22)
        Me.txtIDFornitore.TabIndex = 500
        Me.txtIDFornitore.TabStop = False
        Me.txtIDFornitore.Visible = False
        '
        'txtNumDoc
        '
        Me.txtNumDoc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtNumDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumDoc.Location = New System.Drawing.Point(873, 19)
        Me.txtNumDoc.Name = "txtNumDoc"
        Me.txtNumDoc.Size = New System.Drawing.Size(96, 22)
        Me.txtNumDoc.TabIndex = 3
        Me.txtNumDoc.TabStop = False
        Me.txtNumDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnVisFornitori
        '
        Me.btnVisFornitori.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVisFornitori.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisFornitori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVisFornitori.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisFornitori.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisFornitori.Image = My.Resources.w10_search_25px
        Me.btnVisFornitori.Location = New System.Drawing.Point(441, 15)
        Me.btnVisFornitori.Name = "btnVisFornitori"
        Me.btnVisFornitori.Size = New System.Drawing.Size(30, 30)
        Me.btnVisFornitori.TabIndex = 449
        Me.btnVisFornitori.TabStop = False
        Me.btnVisFornitori.UseVisualStyleBackColor = False
        '
        'dteOra
        '
        Me.dteOra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dteOra.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteOra.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dteOra.Location = New System.Drawing.Point(1028, 18)
        Me.dteOra.Name = "dteOra"
        Me.dteOra.Size = New System.Drawing.Size(66, 22)
        Me.dteOra.TabIndex = 716
        '
        'panelPulsanti
        '
        Me.panelPulsanti.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.panelPulsanti.BackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.panelPulsanti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelPulsanti.Controls.Add(Me.Label19)
        Me.panelPulsanti.Controls.Add(Me.btnAnteprimaStampa)
        Me.panelPulsanti.Controls.Add(Me.txtIDTipoDoc)
        Me.panelPulsanti.Controls.Add(Me.btnHelp)
        Me.panelPulsanti.Controls.Add(Me.txtDataScadenza)
        Me.panelPulsanti.Controls.Add(Me.btnRegistra)
        Me.panelPulsanti.Controls.Add(Me.Cancel_Button)
        Me.panelPulsanti.Controls.Add(Me.txtIDBolla)
        Me.panelPulsanti.Controls.Add(Me.btnNuovo)
        Me.panelPulsanti.Controls.Add(Me.txtValoreCella)
        Me.panelPulsanti.Controls.Add(Me.txtDgModifica)
        Me.panelPulsanti.Controls.Add(Me.Label41)
        Me.panelPulsanti.Location = New System.Drawing.Point(1, 615)
        Me.panelPulsanti.Name = "panelPulsanti"
        Me.panelPulsanti.Size = New System.Drawing.Size(1104, 44)
        Me.panelPulsanti.TabIndex = 660
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(321, 1)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 13)
        Me.Label19.TabIndex = 702
        Me.Label19.Text = "IDTipoDoc"
        Me.Label19.Visible = False
        '
        'btnAnteprimaStampa
        '
        Me.btnAnteprimaStampa.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnAnteprimaStampa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnteprimaStampa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnteprimaStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnteprimaStampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnteprimaStampa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnteprimaStampa.ForeColor = System.Drawing.Color.Black
        Me.btnAnteprimaStampa.Image = My.Resources.w10_file_preview_32px
        Me.btnAnteprimaStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnteprimaStampa.Location = New System.Drawing.Point(875, 2)
        Me.btnAnteprimaStampa.Name = "btnAnteprimaStampa"
        Me.btnAnteprimaStampa.Size = New System.Drawing.Size(110, 38)
        Me.btnAnteprimaStampa.TabIndex = 903
        Me.btnAnteprimaStampa.Text = "Anteprima" & vbCrLf & "di stampa"
        Me.btnAnteprimaStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnteprimaStampa.UseVisualStyleBackColor = False
        '
        'txtIDTipoDoc
        '
        Me.txtIDTipoDoc.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.txtIDTipoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDTipoDoc.ForeColor = System.Drawing.Color.White
        Me.txtIDTipoDoc.Location = New System.Drawing.Point(331, 16)
        Me.txtIDTipoDoc.Name = "txtIDTipoDoc"
        Me.txtIDTipoDoc.Size = New System.Drawing.Size(44, 22)
        Me.txtIDTipoDoc.TabIndex = 701
        Me.txtIDTipoDoc.Visible = False
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.btnHelp.BackColor = System.Drawing.Color.GhostWhite
        Me.btnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.Color.Black
        Me.btnHelp.Image = My.Resources.w10_user_manual_32px
        Me.btnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.Location = New System.Drawing.Point(5, 2)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(77, 38)
        Me.btnHelp.TabIndex = 902
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHelp.UseVisualStyleBackColor = False
        Me.btnHelp.Visible = False
        '
        'txtDataScadenza
        '
        Me.txtDataScadenza.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.txtDataScadenza.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataScadenza.ForeColor = System.Drawing.Color.White
        Me.txtDataScadenza.Location = New System.Drawing.Point(564, 14)
        Me.txtDataScadenza.Mask = "00/00/0000"
        Me.txtDataScadenza.Name = "txtDataScadenza"
        Me.txtDataScadenza.Size = New System.Drawing.Size(49, 22)
        Me.txtDataScadenza.TabIndex = 709
        Me.txtDataScadenza.ValidatingType = GetType(Date)
        Me.txtDataScadenza.Visible = False
        '
        'btnRegistra
        '
        Me.btnRegistra.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnRegistra.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRegistra.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRegistra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRegistra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegistra.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegistra.ForeColor = System.Drawing.Color.Black
        Me.btnRegistra.Image = My.Resources.w10_save_close_32px
        Me.btnRegistra.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRegistra.Location = New System.Drawing.Point(765, 2)
        Me.btnRegistra.Name = "btnRegistra"
        Me.btnRegistra.Size = New System.Drawing.Size(110, 38)
        Me.btnRegistra.TabIndex = 897
        Me.btnRegistra.Text = "Registra"
        Me.btnRegistra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRegistra.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.Cancel_Button.BackColor = System.Drawing.Color.GhostWhite
        Me.Cancel_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Cancel_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Button.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.ForeColor = System.Drawing.Color.Black
        Me.Cancel_Button.Image = My.Resources.win10_exit_32px
        Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_Button.Location = New System.Drawing.Point(985, 2)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(110, 38)
        Me.Cancel_Button.TabIndex = 895
        Me.Cancel_Button.Text = "Chiudi"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'txtIDBolla
        '
        Me.txtIDBolla.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.txtIDBolla.BackColor = System.Drawing.SystemColors.Window
        Me.txtIDBolla.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDBolla.ForeColor = System.Drawing.Color.White
        Me.txtIDBolla.Location = New System.Drawing.Point(391, 17)
        Me.txtIDBolla.Name = "txtIDBolla"
        Me.txtIDBolla.Size = New System.Drawing.Size(77, 22)
        Me.txtIDBolla.TabIndex = 666
        Me.txtIDBolla.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIDBolla.Visible = False
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnNuovo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.ForeColor = System.Drawing.Color.Black
        Me.btnNuovo.Image = My.Resources.w10_new_copy_32px
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(655, 2)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 38)
        Me.btnNuovo.TabIndex = 667
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = False
        '
        'txtValoreCella
        '
        Me.txtValoreCella.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.txtValoreCella.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtValoreCella.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValoreCella.ForeColor = System.Drawing.Color.White
        Me.txtValoreCella.Location = New System.Drawing.Point(473, 16)
        Me.txtValoreCella.Name = "txtValoreCella"
        Me.txtValoreCella.Size = New System.Drawing.Size(13, 22)
        Me.txtValoreCella.TabIndex = 705
        Me.txtValoreCella.Visible = False
        '
        'txtDgModifica
        '
        Me.txtDgModifica.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.txtDgModifica.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtDgModifica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDgModifica.ForeColor = System.Drawing.Color.White
        Me.txtDgModifica.Location = New System.Drawing.Point(517, 14)
        Me.txtDgModifica.Name = "txtDgModifica"
        Me.txtDgModifica.Size = New System.Drawing.Size(41, 22)
        Me.txtDgModifica.TabIndex = 708
        Me.txtDgModifica.Visible = False
        '
        'Label41
        '
        Me.Label41.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(388, 2)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(78, 13)
        Me.Label41.TabIndex = 665
        Me.Label41.Text = "IDDocumento"
        Me.Label41.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnColonne)
        Me.Panel3.Controls.Add(Me.btnSpostaRigaSu)
        Me.Panel3.Controls.Add(Me.btnSpostaRigaGiù)
        Me.Panel3.Controls.Add(Me.opzAggPrzForn)
        Me.Panel3.Controls.Add(Me.opzMovimentaMagazzino)
        Me.Panel3.Controls.Add(Me.btnElimina)
        Me.Panel3.Controls.Add(Me.btnInsRigaVuota)
        Me.Panel3.Controls.Add(Me.opzInsPrzIvato)
        Me.Panel3.Controls.Add(Me.txtTotIvato)
        Me.Panel3.Controls.Add(Me.btnEtichette)
        Me.Panel3.Controls.Add(Me.txtTotIVA)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txtTotImponibile)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Location = New System.Drawing.Point(1, 542)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1104, 66)
        Me.Panel3.TabIndex = 696
        '
        'btnColonne
        '
        Me.btnColonne.BackColor = System.Drawing.Color.GhostWhite
        Me.btnColonne.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnColonne.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColonne.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        Me.btnColonne.ForeColor = System.Drawing.Color.Black
        Me.btnColonne.Image = My.Resources.w10_table_properties_20px
        Me.btnColonne.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnColonne.Location = New System.Drawing.Point(3, 1)
        Me.btnColonne.Name = "btnColonne"
        Me.btnColonne.Size = New System.Drawing.Size(110, 23)
        Me.btnColonne.TabIndex = 916
        Me.btnColonne.Text = "Imp. Colonne"
        Me.btnColonne.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnColonne.UseVisualStyleBackColor = False
        '
        'btnSpostaRigaSu
        '
        Me.btnSpostaRigaSu.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSpostaRigaSu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSpostaRigaSu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpostaRigaSu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        Me.btnSpostaRigaSu.ForeColor = System.Drawing.Color.Black
        Me.btnSpostaRigaSu.Image = My.Resources.w10_scroll_up_20px
        Me.btnSpostaRigaSu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpostaRigaSu.Location = New System.Drawing.Point(113, 1)
        Me.btnSpostaRigaSu.Name = "btnSpostaRigaSu"
        Me.btnSpostaRigaSu.Size = New System.Drawing.Size(87, 23)
        Me.btnSpostaRigaSu.TabIndex = 914
        Me.btnSpostaRigaSu.Text = "Riga Su"
        Me.btnSpostaRigaSu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSpostaRigaSu.UseVisualStyleBackColor = False
        '
        'btnSpostaRigaGiù
        '
        Me.btnSpostaRigaGiù.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSpostaRigaGiù.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSpostaRigaGiù.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpostaRigaGiù.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        Me.btnSpostaRigaGiù.ForeColor = System.Drawing.Color.Black
        Me.btnSpostaRigaGiù.Image = My.Resources.w10_scroll_down_20px
        Me.btnSpostaRigaGiù.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpostaRigaGiù.Location = New System.Drawing.Point(200, 1)
        Me.btnSpostaRigaGiù.Name = "btnSpostaRigaGiù"
        Me.btnSpostaRigaGiù.Size = New System.Drawing.Size(87, 23)
        Me.btnSpostaRigaGiù.TabIndex = 915
        Me.btnSpostaRigaGiù.Text = "Riga Giu"
        Me.btnSpostaRigaGiù.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSpostaRigaGiù.UseVisualStyleBackColor = False
        '
        'opzAggPrzForn
        '
        Me.opzAggPrzForn.AutoSize = True
        Me.opzAggPrzForn.Checked = True
        Me.opzAggPrzForn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzAggPrzForn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAggPrzForn.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzAggPrzForn.ForeColor = System.Drawing.Color.Navy
        Me.opzAggPrzForn.Location = New System.Drawing.Point(163, 41)
        Me.opzAggPrzForn.Name = "opzAggPrzForn"
        Me.opzAggPrzForn.Size = New System.Drawing.Size(110, 17)
        Me.opzAggPrzForn.TabIndex = 701
        Me.opzAggPrzForn.Text = "Aggiorna Prezzo"
        Me.opzAggPrzForn.UseVisualStyleBackColor = True
        '
        'opzMovimentaMagazzino
        '
        Me.opzMovimentaMagazzino.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.opzMovimentaMagazzino.AutoSize = True
        Me.opzMovimentaMagazzino.Checked = True
        Me.opzMovimentaMagazzino.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzMovimentaMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMovimentaMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzMovimentaMagazzino.ForeColor = System.Drawing.Color.Navy
        Me.opzMovimentaMagazzino.Location = New System.Drawing.Point(9, 41)
        Me.opzMovimentaMagazzino.Name = "opzMovimentaMagazzino"
        Me.opzMovimentaMagazzino.Size = New System.Drawing.Size(142, 17)
        Me.opzMovimentaMagazzino.TabIndex = 700
        Me.opzMovimentaMagazzino.Text = "Movimenta Magazzino"
        Me.opzMovimentaMagazzino.UseVisualStyleBackColor = True
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        Me.btnElimina.ForeColor = System.Drawing.Color.Black
        Me.btnElimina.Image = My.Resources.w10_delete_row_20px
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnElimina.Location = New System.Drawing.Point(374, 1)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(96, 23)
        Me.btnElimina.TabIndex = 67
        Me.btnElimina.Text = "Canc. Riga"
        Me.btnElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
