Partial Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_Desk = New System.Windows.Forms.TabPage()
        Me.MetroTile_Pagamenti = New System.Windows.Forms.Button()
        Me.mnuCambiaColore = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CambiaColoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LimeGreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DarkGreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MagentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LightPurpleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurpleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DarkPurpleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DarkenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SilverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TealToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DarkBlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YellowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DarkOrangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DarkRedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColoreDefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaPulsanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MetroTile_WebService = New System.Windows.Forms.Button()
        Me.MetroTile_Contabilità = New System.Windows.Forms.Button()
        Me.MetroTile_Magazzino = New System.Windows.Forms.Button()
        Me.MetroTile_DocFornitore = New System.Windows.Forms.Button()
        Me.MetroTile_Utilità = New System.Windows.Forms.Button()
        Me.MetroTile_Anagrafiche = New System.Windows.Forms.Button()
        Me.MetroTile_DocVendita = New System.Windows.Forms.Button()
        Me.MetroTile_Veicoli = New System.Windows.Forms.Button()
        Me.TabPage_Veicoli = New System.Windows.Forms.TabPage()
        Me.btnGestioneContratti = New System.Windows.Forms.Button()
        Me.btnVeicoliInVendita = New System.Windows.Forms.Button()
        Me.btnSkIntervento = New System.Windows.Forms.Button()
        Me.btnSchedaVeicolo = New System.Windows.Forms.Button()
        Me.TabPage_Anagrafiche = New System.Windows.Forms.TabPage()
        Me.ImportaDatiInExcelToolStripMenuItem = New System.Windows.Forms.Button()
        Me.MnuAnagraficaAgenti = New System.Windows.Forms.Button()
        Me.MnuELencoClienti = New System.Windows.Forms.Button()
        Me.btnFornitori = New System.Windows.Forms.Button()
        Me.btnClienti = New System.Windows.Forms.Button()
        Me.TabPage_Magazzino = New System.Windows.Forms.TabPage()
        Me.panelTastiRicambi = New System.Windows.Forms.Panel()
        Me.btnVisAllButtonRicambi = New System.Windows.Forms.Button()
        Me.SampaEtichetteToolStripMenuItem = New System.Windows.Forms.Button()
        Me.btnMovCaricoNonFiscale = New System.Windows.Forms.Button()
        Me.MnuDocSpostamentoMerce = New System.Windows.Forms.Button()
        Me.DocDiScaricoNonFiscaleToolStripMenuItem = New System.Windows.Forms.Button()
        Me.btnScaricoArticoloNonFIscale = New System.Windows.Forms.Button()
        Me.MnuTraceLottiSeriali = New System.Windows.Forms.Button()
        Me.btnCaricoArticoloNonFIscale = New System.Windows.Forms.Button()
        Me.MnuStampaListiniPrezzi = New System.Windows.Forms.Button()
        Me.MnuSituazioneLottiScadenze = New System.Windows.Forms.Button()
        Me.ImportaDatiInEscelToolStripMenuItem = New System.Windows.Forms.Button()
        Me.MnuElencoArticoli = New System.Windows.Forms.Button()
        Me.btnInventario = New System.Windows.Forms.Button()
        Me.MnuArtInEsaurimento = New System.Windows.Forms.Button()
        Me.Mnu_Statistiche = New System.Windows.Forms.Button()
        Me.btnElencoMovimenti = New System.Windows.Forms.Button()
        Me.btnArticoli = New System.Windows.Forms.Button()
        Me.TabPage_DocVendita = New System.Windows.Forms.TabPage()
        Me.panelTastiDocClienti = New System.Windows.Forms.Panel()
        Me.btnFatturaElettronica = New System.Windows.Forms.Button()
        Me.btnVisAllButtonDocClienti = New System.Windows.Forms.Button()
        Me.MnuGeneraFattDaDDT = New System.Windows.Forms.Button()
        Me.MnuDocResoDalCliente = New System.Windows.Forms.Button()
        Me.btnFattNotaDiAddebito = New System.Windows.Forms.Button()
        Me.MnuGeneraFattDaOrdine = New System.Windows.Forms.Button()
        Me.MnuGeneraFattDaPrev = New System.Windows.Forms.Button()
        Me.btnFattProforma = New System.Windows.Forms.Button()
        Me.btnFattNotaDiAccredito = New System.Windows.Forms.Button()
        Me.MnuGeneraFattDaSkIntervento = New System.Windows.Forms.Button()
        Me.btnPrenventivoVendita = New System.Windows.Forms.Button()
        Me.btnVBancoDoc = New System.Windows.Forms.Button()
        Me.MnuVBancoModTouch = New System.Windows.Forms.Button()
        Me.btnOrdiniCliente = New System.Windows.Forms.Button()
        Me.btnDDT = New System.Windows.Forms.Button()
        Me.btnFattAcc = New System.Windows.Forms.Button()
        Me.btnFattImmediata = New System.Windows.Forms.Button()
        Me.TabPage_DocFornitore = New System.Windows.Forms.TabPage()
        Me.btnDDTAcqDaFornitore = New System.Windows.Forms.Button()
        Me.panelTastiDocFornitori = New System.Windows.Forms.Panel()
        Me.btnVisAllButtonDocFornitori = New System.Windows.Forms.Button()
        Me.btnOrdiniAcqAlFornitore = New System.Windows.Forms.Button()
        Me.MnuRegFattPagAlFornitore = New System.Windows.Forms.Button()
        Me.MnuImportaFIleXMLFatture = New System.Windows.Forms.Button()
        Me.MnuNotaAccreditoDaFornitore = New System.Windows.Forms.Button()
        Me.MnuDocResoAFornitore = New System.Windows.Forms.Button()
        Me.btnRegFattCaricoMag = New System.Windows.Forms.Button()
        Me.TabPage_Pagamenti = New System.Windows.Forms.TabPage()
        Me.panelTastiPagamenti = New System.Windows.Forms.Panel()
        Me.btnVisAllButtonPagamenti = New System.Windows.Forms.Button()
        Me.btnElencoPagamentoAssegni = New System.Windows.Forms.Button()
        Me.btnEmissioneRIBA = New System.Windows.Forms.Button()
        Me.btnGestioneDocIncassiUscite = New System.Windows.Forms.Button()
        Me.btnScadPagamenti = New System.Windows.Forms.Button()
        Me.TabPage_Contabilità = New System.Windows.Forms.TabPage()
        Me.btnContiPredefiniti = New System.Windows.Forms.Button()
        Me.btnLibroContabile = New System.Windows.Forms.Button()
        Me.btnPianoDeiConti = New System.Windows.Forms.Button()
        Me.btnBilancio = New System.Windows.Forms.Button()
        Me.btnScadenzarioIva = New System.Windows.Forms.Button()
        Me.panelTastiDocContabilità = New System.Windows.Forms.Panel()
        Me.btnVisAllButtonContabilità = New System.Windows.Forms.Button()
        Me.MnuGestPartite = New System.Windows.Forms.Button()
        Me.MnuRegPrimaNotaCorrispettivi = New System.Windows.Forms.Button()
        Me.btnSituazionePatrimoniale = New System.Windows.Forms.Button()
        Me.MnuGiroconto = New System.Windows.Forms.Button()
        Me.btnPrimaNotaIva = New System.Windows.Forms.Button()
        Me.btnPrimaNotaContabile = New System.Windows.Forms.Button()
        Me.TabPage_Tabelle = New System.Windows.Forms.TabPage()
        Me.panelTastiTabelle = New System.Windows.Forms.Panel()
        Me.btnVisAllButtonTabelle = New System.Windows.Forms.Button()
        Me.TipoDEstinazione = New System.Windows.Forms.Button()
        Me.CategorieClienteFornitoriToolStripMenuItem = New System.Windows.Forms.Button()
        Me.TrasportoToolStripMenuItem = New System.Windows.Forms.Button()
        Me.PortoToolStripMenuItem = New System.Windows.Forms.Button()
        Me.StatiToolStripMenuItem = New System.Windows.Forms.Button()
        Me.CausaleTrasportoToolStripMenuItem = New System.Windows.Forms.Button()
        Me.UnitàDiMisuraToolStripMenuItem = New System.Windows.Forms.Button()
        Me.SpedizioneToolStripMenuItem = New System.Windows.Forms.Button()
        Me.ListiniToolStripMenuItem = New System.Windows.Forms.Button()
        Me.MagazziniToolStripMenuItem = New System.Windows.Forms.Button()
        Me.MnuTaglie = New System.Windows.Forms.Button()
        Me.CategorieToolStripMenuItem = New System.Windows.Forms.Button()
        Me.ClientiToolStripMenuItem = New System.Windows.Forms.Button()
        Me.CodiciIVAToolStripMenuItem = New System.Windows.Forms.Button()
        Me.MnuColori = New System.Windows.Forms.Button()
        Me.PagamentoToolStripMenuItem = New System.Windows.Forms.Button()
        Me.TabPage_Utilità = New System.Windows.Forms.TabPage()
        Me.panelTastiUtilità = New System.Windows.Forms.Panel()
        Me.MnuLogAttività = New System.Windows.Forms.Button()
        Me.btnMemo = New System.Windows.Forms.Button()
        Me.btnVisAllButtonUtilità = New System.Windows.Forms.Button()
        Me.MnuElencoProvvigioni = New System.Windows.Forms.Button()
        Me.btnGestioneUtenti = New System.Windows.Forms.Button()
        Me.GuidaToolStripMenuItem = New System.Windows.Forms.Button()
        Me.MnuEsportaPerDATEV = New System.Windows.Forms.Button()
        Me.AggiornaCategorieToolStripMenuItem = New System.Windows.Forms.Button()
        Me.AggiornaAliquoteToolStripMenuItem = New System.Windows.Forms.Button()
        Me.OrigineDatabaseToolStripMenuItem = New System.Windows.Forms.Button()
        Me.mnuCalcolaCF = New System.Windows.Forms.Button()
        Me.MnuInvioEmail = New System.Windows.Forms.Button()
        Me.MnuCercaAggiornamento = New System.Windows.Forms.Button()
        Me.btnPlanning = New System.Windows.Forms.Button()
        Me.MnuPromemoria = New System.Windows.Forms.Button()
        Me.TabPage_WebService = New System.Windows.Forms.TabPage()
        Me.MnuCredenzialiSQL = New System.Windows.Forms.Button()
        Me.btnInvioSuPrestashop = New System.Windows.Forms.Button()
        Me.btnOrdiniWeb = New System.Windows.Forms.Button()
        Me.btnSincronizzaTraSedi = New System.Windows.Forms.Button()
        Me.TabPage_Andamento = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ckTop10 = New System.Windows.Forms.RadioButton()
        Me.ckTop5 = New System.Windows.Forms.RadioButton()
        Me.ckTop3 = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbAnno1 = New System.Windows.Forms.ComboBox()
        Me.opzAdOggi = New System.Windows.Forms.RadioButton()
        Me.opzAnno1 = New System.Windows.Forms.RadioButton()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.dgTopArticoli = New System.Windows.Forms.DataGridView()
        Me.colCodiceArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQuantità = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotaleImponibile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotImponibileRicavo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTopArt = New System.Windows.Forms.Label()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.dgTopClienti = New System.Windows.Forms.DataGridView()
        Me.colNominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImponibile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotaleRicavo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotClienti = New System.Windows.Forms.Label()
        Me.dgTopFornitori = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ImponibileAcquistato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotFornitori = New System.Windows.Forms.Label()
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer()
        Me.dgTotCrediti = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotAvere = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotCrediti = New System.Windows.Forms.Label()
        Me.dgTotDebiti = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotDare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTotDebiti = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbAdAnno = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbDaAnno = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChekDaAnno_ad_Anno = New System.Windows.Forms.RadioButton()
        Me.ChekPerAnno = New System.Windows.Forms.RadioButton()
        Me.cmbPerAnno = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChekEntrateUscite = New System.Windows.Forms.RadioButton()
        Me.ChekUscite = New System.Windows.Forms.RadioButton()
        Me.ChekEntrate = New System.Windows.Forms.RadioButton()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.PBAndamento = New System.Windows.Forms.PictureBox()
        Me.TabPage_FlussiArticoli = New System.Windows.Forms.TabPage()
        Me.ProgressBarTrend = New System.Windows.Forms.ProgressBar()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dgAndamentoRicavo = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.opzRaggruppaPerArticolo = New System.Windows.Forms.RadioButton()
        Me.opzRaggruppaPerCategoria = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PanelFiltri = New System.Windows.Forms.Panel()
        Me.btnEsportaAnalisi = New System.Windows.Forms.Button()
        Me.PanelFiltriArt = New System.Windows.Forms.Panel()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.opzUgualeACodArt = New System.Windows.Forms.RadioButton()
        Me.txtCodArticolo = New System.Windows.Forms.TextBox()
        Me.opzCheInizianoPer = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.opzCheContengono = New System.Windows.Forms.RadioButton()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.opzOrdinaPerVenduto = New System.Windows.Forms.RadioButton()
        Me.opzOrdinaPerDescizione = New System.Windows.Forms.RadioButton()
        Me.BtnAnalizza = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dgArticoliAndamentoVendita = New System.Windows.Forms.DataGridView()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.PanelLegenda = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBoxUguale = New System.Windows.Forms.PictureBox()
        Me.PictureBoxUp = New System.Windows.Forms.PictureBox()
        Me.PictureBoxDown = New System.Windows.Forms.PictureBox()
        Me.PBAndamentoArt = New System.Windows.Forms.PictureBox()
        Me.TabPage_Preferiti = New System.Windows.Forms.TabPage()
        Me.BtnBloccaPulsanti = New System.Windows.Forms.Button()
        Me.CheckBoxBloccaPulsanti = New System.Windows.Forms.CheckBox()
        Me.lblButtonSelect = New System.Windows.Forms.Label()
        Me.panPreferiti = New System.Windows.Forms.Panel()
        Me.ContextMenuStripAddBtn = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AggiungiPulsanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiungiCartellaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiungiNotaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblMsgPreferiti = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ImageListTabControl = New System.Windows.Forms.ImageList(Me.components)
        Me.lblNomeArchivio = New System.Windows.Forms.Label()
        Me.lblUtentecorrente = New System.Windows.Forms.Label()
        Me.PanelTestata = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblDemo = New System.Windows.Forms.Label()
        Me.panScadAggiornamenti = New System.Windows.Forms.Panel()
        Me.btnRichiestaPerRinnovo = New System.Windows.Forms.Button()
        Me.lblMsgServizioScaduto = New System.Windows.Forms.Label()
        Me.MetroLabel56 = New System.Windows.Forms.Label()
        Me.lblDataScadRinnovo = New System.Windows.Forms.Label()
        Me.lblAziendaCorrente = New System.Windows.Forms.Label()
        Me.lblNomeVersioneSelezionata = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TimerDissolvenza = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAggiornamenti = New System.Windows.Forms.Timer(Me.components)
        Me.TimerVerificaLicenza = New System.Windows.Forms.Timer(Me.components)
        Me.TimerUltimaSincr = New System.Windows.Forms.Timer(Me.components)
        Me.TimerScadAssist = New System.Windows.Forms.Timer(Me.components)
        Me.TimerOrdiniWeb = New System.Windows.Forms.Timer(Me.components)
        Me.PanVersioneSincr = New System.Windows.Forms.SplitContainer()
        Me.lblWebDatabase = New System.Windows.Forms.Label()
        Me.lblLastSincr = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lnkFatturaPro = New System.Windows.Forms.Button()
        Me.MnuAggiornamentiDisponibili = New System.Windows.Forms.Button()
        Me.MnuAttivaSoftware = New System.Windows.Forms.Button()
        Me.btnImpostazioni = New System.Windows.Forms.Button()
        Me.btnArchvioDoc = New System.Windows.Forms.Button()
        Me.MnuGestioneMultiazienda = New System.Windows.Forms.Button()
        Me.btnElencoScadenze = New System.Windows.Forms.Button()
        Me.btnTeleassistenza = New System.Windows.Forms.Button()
        Me.MnuBackupDb = New System.Windows.Forms.Button()
        Me.btnyoutube = New System.Windows.Forms.Button()
        Me.btnlinkedin = New System.Windows.Forms.Button()
        Me.btnFacebook = New System.Windows.Forms.Button()
        Me.btnInstagram = New System.Windows.Forms.Button()
        Me.btnWhatsapp = New System.Windows.Forms.Button()
        Me.LBL_Preferiti = New System.Windows.Forms.Label()
        Me.LBL_Andamento = New System.Windows.Forms.Label()
        Me.LBL_PanPrincipale = New System.Windows.Forms.Label()
        Me.PanelDash = New System.Windows.Forms.Panel()
        Me.PB_PanPrincipale2 = New System.Windows.Forms.PictureBox()
        Me.PanelAndamento = New System.Windows.Forms.Panel()
        Me.PB_Andamento2 = New System.Windows.Forms.PictureBox()
        Me.PanelPreferiti = New System.Windows.Forms.Panel()
        Me.PB_Preferiti2 = New System.Windows.Forms.PictureBox()
        Me.PanelBTnPanel = New System.Windows.Forms.Panel()
        Me.PanelPulsantiSottoTestata = New System.Windows.Forms.Panel()
        Me.PanBackupDb = New System.Windows.Forms.Panel()
        Me.LBL_BackupDB = New System.Windows.Forms.Label()
        Me.PanelTabelle = New System.Windows.Forms.Panel()
        Me.LBL_Tabelle = New System.Windows.Forms.Label()
        Me.PB_Tabelle2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCambiaVersione = New System.Windows.Forms.Button()
        Me.ContextMenuStripDelCartella = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EliminaCartellaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.PanelPositionButton = New System.Windows.Forms.Panel()
        Me.PanelBtSinistro = New System.Windows.Forms.Panel()
        Me.btnOpenMenu = New System.Windows.Forms.Button()
        Me.btnCloseMenu = New System.Windows.Forms.Button()
        Me.lblOrdiniClienti = New System.Windows.Forms.Label()
        Me.lblOrdiniFornitori = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.lblSchedeLavoro = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.panVersion = New System.Windows.Forms.Panel()
        Me.lblVersioneSO = New System.Windows.Forms.Label()
        Me.lblVersione = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MnuAcquistaSoftware = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_Desk.SuspendLayout()
        Me.mnuCambiaColore.SuspendLayout()
        Me.TabPage_Veicoli.SuspendLayout()
        Me.TabPage_Anagrafiche.SuspendLayout()
        Me.TabPage_Magazzino.SuspendLayout()
        Me.panelTastiRicambi.SuspendLayout()
        Me.TabPage_DocVendita.SuspendLayout()
        Me.panelTastiDocClienti.SuspendLayout()
        Me.TabPage_DocFornitore.SuspendLayout()
        Me.panelTastiDocFornitori.SuspendLayout()
        Me.TabPage_Pagamenti.SuspendLayout()
        Me.panelTastiPagamenti.SuspendLayout()
        Me.TabPage_Contabilità.SuspendLayout()
        Me.panelTastiDocContabilità.SuspendLayout()
        Me.TabPage_Tabelle.SuspendLayout()
        Me.panelTastiTabelle.SuspendLayout()
        Me.TabPage_Utilità.SuspendLayout()
        Me.panelTastiUtilità.SuspendLayout()
        Me.TabPage_WebService.SuspendLayout()
        Me.TabPage_Andamento.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.dgTopArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.dgTopClienti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgTopFornitori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        CType(Me.dgTotCrediti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgTotDebiti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBAndamento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_FlussiArticoli.SuspendLayout()
        CType(Me.dgAndamentoRicavo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.PanelFiltri.SuspendLayout()
        Me.PanelFiltriArt.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgArticoliAndamentoVendita, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLegenda.SuspendLayout()
        CType(Me.PictureBoxUguale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBAndamentoArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Preferiti.SuspendLayout()
        Me.panPreferiti.SuspendLayout()
        Me.ContextMenuStripAddBtn.SuspendLayout()
        Me.PanelTestata.SuspendLayout()
        Me.panScadAggiornamenti.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanVersioneSincr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanVersioneSincr.Panel1.SuspendLayout()
        Me.PanVersioneSincr.Panel2.SuspendLayout()
        Me.PanVersioneSincr.SuspendLayout()
        Me.PanelDash.SuspendLayout()
        CType(Me.PB_PanPrincipale2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAndamento.SuspendLayout()
        CType(Me.PB_Andamento2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPreferiti.SuspendLayout()
        CType(Me.PB_Preferiti2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPulsantiSottoTestata.SuspendLayout()
        Me.PanBackupDb.SuspendLayout()
        Me.PanelTabelle.SuspendLayout()
        CType(Me.PB_Tabelle2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripDelCartella.SuspendLayout()
        Me.PanelBtSinistro.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panVersion.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage_Desk)
        Me.TabControl1.Controls.Add(Me.TabPage_Veicoli)
        Me.TabControl1.Controls.Add(Me.TabPage_Anagrafiche)
        Me.TabControl1.Controls.Add(Me.TabPage_Magazzino)
        Me.TabControl1.Controls.Add(Me.TabPage_DocVendita)
        Me.TabControl1.Controls.Add(Me.TabPage_DocFornitore)
        Me.TabControl1.Controls.Add(Me.TabPage_Pagamenti)
        Me.TabControl1.Controls.Add(Me.TabPage_Contabilità)
        Me.TabControl1.Controls.Add(Me.TabPage_Tabelle)
        Me.TabControl1.Controls.Add(Me.TabPage_Utilità)
        Me.TabControl1.Controls.Add(Me.TabPage_WebService)
        Me.TabControl1.Controls.Add(Me.TabPage_Andamento)
        Me.TabControl1.Controls.Add(Me.TabPage_FlussiArticoli)
        Me.TabControl1.Controls.Add(Me.TabPage_Preferiti)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(113, 50)
        Me.TabControl1.Location = New System.Drawing.Point(90, 192)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1164, 389)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 732
        '
        'TabPage_Desk
        '
        Me.TabPage_Desk.AutoScroll = True
        Me.TabPage_Desk.BackColor = System.Drawing.Color.White
        Me.TabPage_Desk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TabPage_Desk.Controls.Add(Me.MetroTile_Pagamenti)
        Me.TabPage_Desk.Controls.Add(Me.MetroTile_WebService)
        Me.TabPage_Desk.Controls.Add(Me.MetroTile_Contabilità)
        Me.TabPage_Desk.Controls.Add(Me.MetroTile_Magazzino)
        Me.TabPage_Desk.Controls.Add(Me.MetroTile_DocFornitore)
        Me.TabPage_Desk.Controls.Add(Me.MetroTile_Utilità)
        Me.TabPage_Desk.Controls.Add(Me.MetroTile_Anagrafiche)
        Me.TabPage_Desk.Controls.Add(Me.MetroTile_DocVendita)
        Me.TabPage_Desk.Controls.Add(Me.MetroTile_Veicoli)
        Me.TabPage_Desk.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_Desk.Name = "TabPage_Desk"
        Me.TabPage_Desk.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_Desk.TabIndex = 0
        Me.TabPage_Desk.Text = "Pannello Principale"
        '
        'MetroTile_Pagamenti
        '
        Me.MetroTile_Pagamenti.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.MetroTile_Pagamenti.ContextMenuStrip = Me.mnuCambiaColore
        Me.MetroTile_Pagamenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroTile_Pagamenti.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroTile_Pagamenti.ForeColor = System.Drawing.Color.White
        Me.MetroTile_Pagamenti.Image = My.Resources.Resources.w10_money_96px
        Me.MetroTile_Pagamenti.Location = New System.Drawing.Point(638, 17)
        Me.MetroTile_Pagamenti.Name = "MetroTile_Pagamenti"
        Me.MetroTile_Pagamenti.Size = New System.Drawing.Size(200, 150)
        Me.MetroTile_Pagamenti.TabIndex = 8
        Me.MetroTile_Pagamenti.Text = "Pagamenti"
        Me.MetroTile_Pagamenti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MetroTile_Pagamenti.UseVisualStyleBackColor = False
        '
        'mnuCambiaColore
        '
        Me.mnuCambiaColore.ImageScalingSize = New System.Drawing.Size(25, 25)
        Me.mnuCambiaColore.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CambiaColoreToolStripMenuItem, Me.ColoreDefaultToolStripMenuItem, Me.EliminaPulsanteToolStripMenuItem})
        Me.mnuCambiaColore.Name = "mnuCambiaColore"
        Me.mnuCambiaColore.Size = New System.Drawing.Size(201, 100)
        Me.mnuCambiaColore.Text = "Cambia Colore"
        '
        'CambiaColoreToolStripMenuItem
        '
        Me.CambiaColoreToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.CambiaColoreToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LimeGreenToolStripMenuItem, Me.GreenToolStripMenuItem, Me.DarkGreenToolStripMenuItem, Me.PinkToolStripMenuItem, Me.MagentaToolStripMenuItem, Me.LightPurpleToolStripMenuItem, Me.PurpleToolStripMenuItem, Me.DarkPurpleToolStripMenuItem, Me.DarkenToolStripMenuItem, Me.SilverToolStripMenuItem, Me.TealToolStripMenuItem, Me.BlueToolStripMenuItem, Me.DarkBlueToolStripMenuItem, Me.YellowToolStripMenuItem, Me.OrangeToolStripMenuItem, Me.DarkOrangeToolStripMenuItem, Me.BrownToolStripMenuItem, Me.RedToolStripMenuItem, Me.DarkRedToolStripMenuItem})
        Me.CambiaColoreToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CambiaColoreToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.CambiaColoreToolStripMenuItem.Image = My.Resources.Resources.w10_cambiaColore
        Me.CambiaColoreToolStripMenuItem.Name = "CambiaColoreToolStripMenuItem"
        Me.CambiaColoreToolStripMenuItem.Size = New System.Drawing.Size(200, 32)
        Me.CambiaColoreToolStripMenuItem.Text = "Cambia Colore"
        '
        'LimeGreenToolStripMenuItem
        '
        Me.LimeGreenToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LimeGreenToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.LimeGreenToolStripMenuItem.Name = "LimeGreenToolStripMenuItem"
        Me.LimeGreenToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.LimeGreenToolStripMenuItem.Text = "Lime"
        '
        'GreenToolStripMenuItem
        '
        Me.GreenToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.GreenToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.GreenToolStripMenuItem.Name = "GreenToolStripMenuItem"
        Me.GreenToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.GreenToolStripMenuItem.Text = "Green"
        '
        'DarkGreenToolStripMenuItem
        '
        Me.DarkGreenToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.DarkGreenToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.DarkGreenToolStripMenuItem.Name = "DarkGreenToolStripMenuItem"
        Me.DarkGreenToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.DarkGreenToolStripMenuItem.Text = "Dark Green"
        '
        'PinkToolStripMenuItem
        '
        Me.PinkToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.PinkToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.PinkToolStripMenuItem.Name = "PinkToolStripMenuItem"
        Me.PinkToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.PinkToolStripMenuItem.Text = "Pink"
        '
        'MagentaToolStripMenuItem
        '
        Me.MagentaToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.MagentaToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.MagentaToolStripMenuItem.Name = "MagentaToolStripMenuItem"
        Me.MagentaToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.MagentaToolStripMenuItem.Text = "Magenta"
        '
        'LightPurpleToolStripMenuItem
        '
        Me.LightPurpleToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(167, Byte), Integer))
        Me.LightPurpleToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.LightPurpleToolStripMenuItem.Name = "LightPurpleToolStripMenuItem"
        Me.LightPurpleToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.LightPurpleToolStripMenuItem.Text = "Light Purple"
        '
        'PurpleToolStripMenuItem
        '
        Me.PurpleToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.PurpleToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.PurpleToolStripMenuItem.Name = "PurpleToolStripMenuItem"
        Me.PurpleToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.PurpleToolStripMenuItem.Text = "Purple"
        '
        'DarkPurpleToolStripMenuItem
        '
        Me.DarkPurpleToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.DarkPurpleToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.DarkPurpleToolStripMenuItem.Name = "DarkPurpleToolStripMenuItem"
        Me.DarkPurpleToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.DarkPurpleToolStripMenuItem.Text = "Dark Purple"
        '
        'DarkenToolStripMenuItem
        '
        Me.DarkenToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer))
        Me.DarkenToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.DarkenToolStripMenuItem.Name = "DarkenToolStripMenuItem"
        Me.DarkenToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.DarkenToolStripMenuItem.Text = "Darken"
        '
        'SilverToolStripMenuItem
        '
        Me.SilverToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.SilverToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.SilverToolStripMenuItem.Name = "SilverToolStripMenuItem"
        Me.SilverToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.SilverToolStripMenuItem.Text = "Silver"
        '
        'TealToolStripMenuItem
        '
        Me.TealToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.TealToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.TealToolStripMenuItem.Name = "TealToolStripMenuItem"
        Me.TealToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.TealToolStripMenuItem.Text = "Teal"
        '
        'BlueToolStripMenuItem
        '
        Me.BlueToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.BlueToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.BlueToolStripMenuItem.Name = "BlueToolStripMenuItem"
        Me.BlueToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.BlueToolStripMenuItem.Text = "Blue"
        '
        'DarkBlueToolStripMenuItem
        '
        Me.DarkBlueToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.DarkBlueToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.DarkBlueToolStripMenuItem.Name = "DarkBlueToolStripMenuItem"
        Me.DarkBlueToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.DarkBlueToolStripMenuItem.Text = "Dark Blue"
        '
        'YellowToolStripMenuItem
        '
        Me.YellowToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(13, Byte), Integer))
        Me.YellowToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.YellowToolStripMenuItem.Name = "YellowToolStripMenuItem"
        Me.YellowToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.YellowToolStripMenuItem.Text = "Yellow"
        '
        'OrangeToolStripMenuItem
        '
        Me.OrangeToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.OrangeToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.OrangeToolStripMenuItem.Name = "OrangeToolStripMenuItem"
        Me.OrangeToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.OrangeToolStripMenuItem.Text = "Orange"
        '
        'DarkOrangeToolStripMenuItem
        '
        Me.DarkOrangeToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.DarkOrangeToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.DarkOrangeToolStripMenuItem.Name = "DarkOrangeToolStripMenuItem"
        Me.DarkOrangeToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.DarkOrangeToolStripMenuItem.Text = "Dark Orange"
        '
        'BrownToolStripMenuItem
        '
        Me.BrownToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BrownToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.BrownToolStripMenuItem.Name = "BrownToolStripMenuItem"
        Me.BrownToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.BrownToolStripMenuItem.Text = "Brown"
        '
        'RedToolStripMenuItem
        '
        Me.RedToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.RedToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.RedToolStripMenuItem.Name = "RedToolStripMenuItem"
        Me.RedToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.RedToolStripMenuItem.Text = "Red"
        '
        'DarkRedToolStripMenuItem
        '
        Me.DarkRedToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.DarkRedToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.DarkRedToolStripMenuItem.Name = "DarkRedToolStripMenuItem"
        Me.DarkRedToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.DarkRedToolStripMenuItem.Text = "Dark Red"
        '
        'ColoreDefaultToolStripMenuItem
        '
        Me.ColoreDefaultToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ColoreDefaultToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColoreDefaultToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ColoreDefaultToolStripMenuItem.Image = My.Resources.Resources.w10_coloreDefault
        Me.ColoreDefaultToolStripMenuItem.Name = "ColoreDefaultToolStripMenuItem"
        Me.ColoreDefaultToolStripMenuItem.Size = New System.Drawing.Size(200, 32)
        Me.ColoreDefaultToolStripMenuItem.Text = "Colore Default"
        '
        'EliminaPulsanteToolStripMenuItem
        '
        Me.EliminaPulsanteToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.EliminaPulsanteToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.EliminaPulsanteToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.EliminaPulsanteToolStripMenuItem.Image = My.Resources.Resources.w10minus_Bianco32px
        Me.EliminaPulsanteToolStripMenuItem.Name = "EliminaPulsanteToolStripMenuItem"
        Me.EliminaPulsanteToolStripMenuItem.Size = New System.Drawing.Size(200, 32)
        Me.EliminaPulsanteToolStripMenuItem.Text = "Elimina Pulsante"
        '
        'MetroTile_WebService
        '
        Me.MetroTile_WebService.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.MetroTile_WebService.ContextMenuStrip = Me.mnuCambiaColore
        Me.MetroTile_WebService.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroTile_WebService.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroTile_WebService.ForeColor = System.Drawing.Color.White
        Me.MetroTile_WebService.Image = My.Resources.Resources.w10_cloud_sync_96px
        Me.MetroTile_WebService.Location = New System.Drawing.Point(1050, 17)
        Me.MetroTile_WebService.Name = "MetroTile_WebService"
        Me.MetroTile_WebService.Size = New System.Drawing.Size(200, 150)
        Me.MetroTile_WebService.TabIndex = 10
        Me.MetroTile_WebService.Text = "Web Service"
        Me.MetroTile_WebService.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MetroTile_WebService.UseVisualStyleBackColor = False
        '
        'MetroTile_Contabilità
        '
        Me.MetroTile_Contabilità.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.MetroTile_Contabilità.ContextMenuStrip = Me.mnuCambiaColore
        Me.MetroTile_Contabilità.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroTile_Contabilità.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroTile_Contabilità.ForeColor = System.Drawing.Color.White
        Me.MetroTile_Contabilità.Image = My.Resources.Resources.w10_accounting_96px
        Me.MetroTile_Contabilità.Location = New System.Drawing.Point(844, 17)
        Me.MetroTile_Contabilità.Name = "MetroTile_Contabilità"
        Me.MetroTile_Contabilità.Size = New System.Drawing.Size(200, 306)
        Me.MetroTile_Contabilità.TabIndex = 9
        Me.MetroTile_Contabilità.Text = "Contabilità"
        Me.MetroTile_Contabilità.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MetroTile_Contabilità.UseVisualStyleBackColor = False
        '
        'MetroTile_Magazzino
        '
        Me.MetroTile_Magazzino.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MetroTile_Magazzino.ContextMenuStrip = Me.mnuCambiaColore
        Me.MetroTile_Magazzino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroTile_Magazzino.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroTile_Magazzino.ForeColor = System.Drawing.Color.White
        Me.MetroTile_Magazzino.Image = My.Resources.Resources.w10_piston_96px
        Me.MetroTile_Magazzino.Location = New System.Drawing.Point(20, 17)
        Me.MetroTile_Magazzino.Name = "MetroTile_Magazzino"
        Me.MetroTile_Magazzino.Size = New System.Drawing.Size(200, 150)
        Me.MetroTile_Magazzino.TabIndex = 7
        Me.MetroTile_Magazzino.Text = "Ricambi e Magazzino"
        Me.MetroTile_Magazzino.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MetroTile_Magazzino.UseVisualStyleBackColor = False
        '
        'MetroTile_DocFornitore
        '
        Me.MetroTile_DocFornitore.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MetroTile_DocFornitore.ContextMenuStrip = Me.mnuCambiaColore
        Me.MetroTile_DocFornitore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroTile_DocFornitore.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroTile_DocFornitore.ForeColor = System.Drawing.Color.White
        Me.MetroTile_DocFornitore.Image = My.Resources.Resources.w10_document_delivery_96px
        Me.MetroTile_DocFornitore.Location = New System.Drawing.Point(432, 173)
        Me.MetroTile_DocFornitore.Name = "MetroTile_DocFornitore"
        Me.MetroTile_DocFornitore.Size = New System.Drawing.Size(406, 150)
        Me.MetroTile_DocFornitore.TabIndex = 6
        Me.MetroTile_DocFornitore.Text = "Documenti Fornitore"
        Me.MetroTile_DocFornitore.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MetroTile_DocFornitore.UseVisualStyleBackColor = False
        '
        'MetroTile_Utilità
        '
        Me.MetroTile_Utilità.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MetroTile_Utilità.ContextMenuStrip = Me.mnuCambiaColore
        Me.MetroTile_Utilità.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroTile_Utilità.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroTile_Utilità.ForeColor = System.Drawing.Color.White
        Me.MetroTile_Utilità.Image = My.Resources.Resources.w10_idea_96px
        Me.MetroTile_Utilità.Location = New System.Drawing.Point(1050, 173)
        Me.MetroTile_Utilità.Name = "MetroTile_Utilità"
        Me.MetroTile_Utilità.Size = New System.Drawing.Size(200, 150)
        Me.MetroTile_Utilità.TabIndex = 5
        Me.MetroTile_Utilità.Text = "Utilità"
        Me.MetroTile_Utilità.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MetroTile_Utilità.UseVisualStyleBackColor = False
        '
        'MetroTile_Anagrafiche
        '
        Me.MetroTile_Anagrafiche.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MetroTile_Anagrafiche.ContextMenuStrip = Me.mnuCambiaColore
        Me.MetroTile_Anagrafiche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroTile_Anagrafiche.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroTile_Anagrafiche.ForeColor = System.Drawing.Color.White
        Me.MetroTile_Anagrafiche.Image = My.Resources.Resources.w10_group_96px
        Me.MetroTile_Anagrafiche.Location = New System.Drawing.Point(432, 17)
        Me.MetroTile_Anagrafiche.Name = "MetroTile_Anagrafiche"
        Me.MetroTile_Anagrafiche.Size = New System.Drawing.Size(200, 150)
        Me.MetroTile_Anagrafiche.TabIndex = 4
        Me.MetroTile_Anagrafiche.Text = "Anagrafiche"
        Me.MetroTile_Anagrafiche.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MetroTile_Anagrafiche.UseVisualStyleBackColor = False
        '
        'MetroTile_DocVendita
        '
        Me.MetroTile_DocVendita.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.MetroTile_DocVendita.ContextMenuStrip = Me.mnuCambiaColore
        Me.MetroTile_DocVendita.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroTile_DocVendita.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroTile_DocVendita.ForeColor = System.Drawing.Color.White
        Me.MetroTile_DocVendita.Image = My.Resources.Resources.w10_check_document_96px
        Me.MetroTile_DocVendita.Location = New System.Drawing.Point(20, 173)
        Me.MetroTile_DocVendita.Name = "MetroTile_DocVendita"
        Me.MetroTile_DocVendita.Size = New System.Drawing.Size(406, 150)
        Me.MetroTile_DocVendita.TabIndex = 3
        Me.MetroTile_DocVendita.Text = "Documenti Cliente"
        Me.MetroTile_DocVendita.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MetroTile_DocVendita.UseVisualStyleBackColor = False
        '
        'MetroTile_Veicoli
        '
        Me.MetroTile_Veicoli.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.MetroTile_Veicoli.ContextMenuStrip = Me.mnuCambiaColore
        Me.MetroTile_Veicoli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroTile_Veicoli.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroTile_Veicoli.ForeColor = System.Drawing.Color.White
        Me.MetroTile_Veicoli.Image = My.Resources.Resources.w10_car_96px
        Me.MetroTile_Veicoli.Location = New System.Drawing.Point(226, 17)
        Me.MetroTile_Veicoli.Name = "MetroTile_Veicoli"
        Me.MetroTile_Veicoli.Size = New System.Drawing.Size(200, 150)
        Me.MetroTile_Veicoli.TabIndex = 2
        Me.MetroTile_Veicoli.Text = "Gestione Veicoli"
        Me.MetroTile_Veicoli.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MetroTile_Veicoli.UseVisualStyleBackColor = False
        '
        'TabPage_Veicoli
        '
        Me.TabPage_Veicoli.AutoScroll = True
        Me.TabPage_Veicoli.BackColor = System.Drawing.Color.White
        Me.TabPage_Veicoli.Controls.Add(Me.btnGestioneContratti)
        Me.TabPage_Veicoli.Controls.Add(Me.btnVeicoliInVendita)
        Me.TabPage_Veicoli.Controls.Add(Me.btnSkIntervento)
        Me.TabPage_Veicoli.Controls.Add(Me.btnSchedaVeicolo)
        Me.TabPage_Veicoli.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_Veicoli.Name = "TabPage_Veicoli"
        Me.TabPage_Veicoli.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_Veicoli.TabIndex = 1
        Me.TabPage_Veicoli.Text = "Gestione Veicoli"
        '
        'btnGestioneContratti
        '
        Me.btnGestioneContratti.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnGestioneContratti.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnGestioneContratti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGestioneContratti.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnGestioneContratti.ForeColor = System.Drawing.Color.White
        Me.btnGestioneContratti.Image = My.Resources.Resources.w10_handshake_64px
        Me.btnGestioneContratti.Location = New System.Drawing.Point(430, 229)
        Me.btnGestioneContratti.Name = "btnGestioneContratti"
        Me.btnGestioneContratti.Size = New System.Drawing.Size(152, 98)
        Me.btnGestioneContratti.TabIndex = 12
        Me.btnGestioneContratti.Text = "Contratti "
        Me.btnGestioneContratti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGestioneContratti.UseVisualStyleBackColor = False
        '
        'btnVeicoliInVendita
        '
        Me.btnVeicoliInVendita.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnVeicoliInVendita.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnVeicoliInVendita.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVeicoliInVendita.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnVeicoliInVendita.ForeColor = System.Drawing.Color.White
        Me.btnVeicoliInVendita.Image = My.Resources.Resources.w10_car_theft_64px
        Me.btnVeicoliInVendita.Location = New System.Drawing.Point(430, 17)
        Me.btnVeicoliInVendita.Name = "btnVeicoliInVendita"
        Me.btnVeicoliInVendita.Size = New System.Drawing.Size(152, 203)
        Me.btnVeicoliInVendita.TabIndex = 11
        Me.btnVeicoliInVendita.Text = "Catalogo Veicoli"
        Me.btnVeicoliInVendita.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVeicoliInVendita.UseVisualStyleBackColor = False
        '
        'btnSkIntervento
        '
        Me.btnSkIntervento.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnSkIntervento.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnSkIntervento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSkIntervento.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnSkIntervento.ForeColor = System.Drawing.Color.White
        Me.btnSkIntervento.Image = My.Resources.Resources.w10_maintenance_64px
        Me.btnSkIntervento.Location = New System.Drawing.Point(225, 17)
        Me.btnSkIntervento.Name = "btnSkIntervento"
        Me.btnSkIntervento.Size = New System.Drawing.Size(197, 310)
        Me.btnSkIntervento.TabIndex = 4
        Me.btnSkIntervento.Text = "Scheda Lavoro"
        Me.btnSkIntervento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSkIntervento.UseVisualStyleBackColor = False
        '
        'btnSchedaVeicolo
        '
        Me.btnSchedaVeicolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnSchedaVeicolo.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnSchedaVeicolo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchedaVeicolo.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnSchedaVeicolo.ForeColor = System.Drawing.Color.White
        Me.btnSchedaVeicolo.Image = My.Resources.Resources.w10_carpool_64px
        Me.btnSchedaVeicolo.Location = New System.Drawing.Point(20, 17)
        Me.btnSchedaVeicolo.Name = "btnSchedaVeicolo"
        Me.btnSchedaVeicolo.Size = New System.Drawing.Size(197, 310)
        Me.btnSchedaVeicolo.TabIndex = 3
        Me.btnSchedaVeicolo.Text = "Scheda Veicolo"
        Me.btnSchedaVeicolo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSchedaVeicolo.UseVisualStyleBackColor = False
        '
        'TabPage_Anagrafiche
        '
        Me.TabPage_Anagrafiche.AutoScroll = True
        Me.TabPage_Anagrafiche.BackColor = System.Drawing.Color.White
        Me.TabPage_Anagrafiche.Controls.Add(Me.ImportaDatiInExcelToolStripMenuItem)
        Me.TabPage_Anagrafiche.Controls.Add(Me.MnuAnagraficaAgenti)
        Me.TabPage_Anagrafiche.Controls.Add(Me.MnuELencoClienti)
        Me.TabPage_Anagrafiche.Controls.Add(Me.btnFornitori)
        Me.TabPage_Anagrafiche.Controls.Add(Me.btnClienti)
        Me.TabPage_Anagrafiche.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_Anagrafiche.Name = "TabPage_Anagrafiche"
        Me.TabPage_Anagrafiche.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_Anagrafiche.TabIndex = 7
        Me.TabPage_Anagrafiche.Text = "Anagrafiche"
        '
        'ImportaDatiInExcelToolStripMenuItem
        '
        Me.ImportaDatiInExcelToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.ImportaDatiInExcelToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.ImportaDatiInExcelToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImportaDatiInExcelToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ImportaDatiInExcelToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ImportaDatiInExcelToolStripMenuItem.Image = My.Resources.Resources.w10_microsoft_excel_64px
        Me.ImportaDatiInExcelToolStripMenuItem.Location = New System.Drawing.Point(335, 121)
        Me.ImportaDatiInExcelToolStripMenuItem.Name = "ImportaDatiInExcelToolStripMenuItem"
        Me.ImportaDatiInExcelToolStripMenuItem.Size = New System.Drawing.Size(152, 203)
        Me.ImportaDatiInExcelToolStripMenuItem.TabIndex = 35
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub

End Class
