Partial Class ArchivioDocumenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim StileIntestazioni As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim StileRighe As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim StileImporti As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim StileDate As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.components = New System.ComponentModel.Container()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnModifica = New System.Windows.Forms.Button()
        Me.btnDuplica = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnAnteprimaStampa = New System.Windows.Forms.Button()
        Me.btnReportPdf = New System.Windows.Forms.Button()
        Me.btnTabNumerazione = New System.Windows.Forms.Button()
        Me.BntReimpostaPerSincronizzazione = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbTipoDoc = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbOrdinaPer = New System.Windows.Forms.ComboBox()
        Me.LinkAnnullaFiltro = New System.Windows.Forms.LinkLabel()
        Me.PanAnagrafica = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCercaXNominativo = New System.Windows.Forms.TextBox()
        Me.btnApriDlgAnagrafica = New System.Windows.Forms.Button()
        Me.btnClienti = New System.Windows.Forms.Button()
        Me.txtIDAnagr = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNumDoc = New System.Windows.Forms.TextBox()
        Me.lblRifDoc = New System.Windows.Forms.Label()
        Me.txtNumDocRicevuto = New System.Windows.Forms.TextBox()
        Me.panPeriodo = New System.Windows.Forms.Panel()
        Me.opzGiornoCorr = New System.Windows.Forms.RadioButton()
        Me.opzMeseCorrente = New System.Windows.Forms.RadioButton()
        Me.opzAdOggi = New System.Windows.Forms.RadioButton()
        Me.opzAnno = New System.Windows.Forms.RadioButton()
        Me.cmbAnno1 = New System.Windows.Forms.ComboBox()
        Me.cmbFiltraMese = New System.Windows.Forms.ComboBox()
        Me.opzDate = New System.Windows.Forms.RadioButton()
        Me.opzDataFattFornitore = New System.Windows.Forms.RadioButton()
        Me.panDateRicerca = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dteDataInizio = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dteDataFine = New System.Windows.Forms.DateTimePicker()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.opzVisDocGenerati = New System.Windows.Forms.CheckBox()
        Me.opzFiltraOrdiniNonEvasi = New System.Windows.Forms.CheckBox()
        Me.lnkSelezionaTutto = New System.Windows.Forms.LinkLabel()
        Me.lnkReimpostaStatoXML = New System.Windows.Forms.LinkLabel()
        Me.panSchedaIntervento = New System.Windows.Forms.Panel()
        Me.mnu_FiltraSchedaIntervento = New System.Windows.Forms.LinkLabel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbStatoSchedaIntervento = New System.Windows.Forms.ComboBox()
        Me.panDatiVeicolo = New System.Windows.Forms.Panel()
        Me.mnu_DatiVeicolo = New System.Windows.Forms.LinkLabel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.cmbMarca = New System.Windows.Forms.ComboBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtModelloAuto = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtTarga = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtTelaio = New System.Windows.Forms.TextBox()
        Me.panVociLibere = New System.Windows.Forms.Panel()
        Me.mnu_VociLibere = New System.Windows.Forms.LinkLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtLibero1 = New System.Windows.Forms.TextBox()
        Me.btnLibero1 = New System.Windows.Forms.Button()
        Me.delLibero1 = New System.Windows.Forms.LinkLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtLibero2 = New System.Windows.Forms.TextBox()
        Me.btnLibero2 = New System.Windows.Forms.Button()
        Me.delLibero2 = New System.Windows.Forms.LinkLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtLibero3 = New System.Windows.Forms.TextBox()
        Me.btnLibero3 = New System.Windows.Forms.Button()
        Me.delLibero3 = New System.Windows.Forms.LinkLabel()
        Me.panCausaleTrasporto = New System.Windows.Forms.Panel()
        Me.mnu_CausaleTrasporto = New System.Windows.Forms.LinkLabel()
        Me.cmbCausale = New System.Windows.Forms.ComboBox()
        Me.LinkLabelCausale = New System.Windows.Forms.LinkLabel()
        Me.PanCentroDiCosto = New System.Windows.Forms.Panel()
        Me.mnu_CentrodiCosto = New System.Windows.Forms.LinkLabel()
        Me.cmbCentriDiCosto = New System.Windows.Forms.ComboBox()
        Me.btnCentriDiCosto = New System.Windows.Forms.Button()
        Me.lnkcancellaCentriCosto = New System.Windows.Forms.LinkLabel()
        Me.panStatoPagamento = New System.Windows.Forms.Panel()
        Me.mnu_StatoPagamento = New System.Windows.Forms.LinkLabel()
        Me.opzSaldateENonSaldate = New System.Windows.Forms.RadioButton()
        Me.opzDaSaldare = New System.Windows.Forms.RadioButton()
        Me.opzSaldate = New System.Windows.Forms.RadioButton()
        Me.panUtentePostazione = New System.Windows.Forms.Panel()
        Me.mnu_UtentePostazione = New System.Windows.Forms.LinkLabel()
        Me.lblCercaPerUtente = New System.Windows.Forms.Label()
        Me.cmbOperatore = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPostazioneVendita = New System.Windows.Forms.TextBox()
        Me.btnApriElCasse = New System.Windows.Forms.Button()
        Me.lblNomeCassaCorrente = New System.Windows.Forms.LinkLabel()
        Me.panStatoFileXML = New System.Windows.Forms.Panel()
        Me.mnu_StatoFileXML = New System.Windows.Forms.LinkLabel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.opzXMLCreato_SI = New System.Windows.Forms.RadioButton()
        Me.opzXMLCreato_NO = New System.Windows.Forms.RadioButton()
        Me.opzCreatoNoFiltro = New System.Windows.Forms.RadioButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.opzXMLInviato_SI = New System.Windows.Forms.RadioButton()
        Me.opzXMLInviato_NO = New System.Windows.Forms.RadioButton()
        Me.opzInviatoNoFiltro = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.opzXMLConsegnato_SI = New System.Windows.Forms.RadioButton()
        Me.opzXMLConsegnato_NO = New System.Windows.Forms.RadioButton()
        Me.opzConsegnatoNoFiltro = New System.Windows.Forms.RadioButton()
        Me.panDataProduzLotto = New System.Windows.Forms.Panel()
        Me.mnu_ImpostaDataProdLotto = New System.Windows.Forms.LinkLabel()
        Me.chkDataProdLottoUgualeDataDoc = New System.Windows.Forms.CheckBox()
        Me.btnGeneraDDT = New System.Windows.Forms.Button()
        Me.btnGeneraFatt = New System.Windows.Forms.Button()
        Me.btnGeneraFattAcq = New System.Windows.Forms.Button()
        Me.btnGeneraSkedaIntervento = New System.Windows.Forms.Button()
        Me.btnGeneraNotaDiCredito = New System.Windows.Forms.Button()
        Me.btnFattPA = New System.Windows.Forms.Button()
        Me.btnAggStatoInvio = New System.Windows.Forms.Button()
        Me.btnInviaMail = New System.Windows.Forms.Button()
        Me.PanelTotali = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTotImponibile = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTotIVA = New System.Windows.Forms.Label()
        Me.lblTotIvato = New System.Windows.Forms.Label()
        Me.lblTotaleFatt = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pan_Costi_Ricavi = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTotaleCosto = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTotaleRicavo = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblPercRicavo = New System.Windows.Forms.Label()
        Me.lblNumDoc = New System.Windows.Forms.Label()
        Me.chkAttivaPaginazione = New System.Windows.Forms.CheckBox()
        Me.btnStampaElenco = New System.Windows.Forms.Button()
        Me.btnPrimo = New System.Windows.Forms.Button()
        Me.btnPrecedente = New System.Windows.Forms.Button()
        Me.lblPageStart = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblTotRows = New System.Windows.Forms.Label()
        Me.btnSuccessivo = New System.Windows.Forms.Button()
        Me.btnUltimo = New System.Windows.Forms.Button()
        Me.IDDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAzienda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAnagrafica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDUtente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAgente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDTipoDocGenerato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numerazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrizioneDoc = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.RagSociale_Nominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumFattFornitore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataFattFornitore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumDDT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDDT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RifOrdine = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Targa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Telaio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKmPercorsi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMarca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModello = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Piva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodiceFiscale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnnoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModalitàPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleImponibile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NettoAPagare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleRicavo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPercentualeRicavo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.percSuImponRitAcc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RitAcconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Acconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleSaldato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleSaldoResiduo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Contante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Resto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pagato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Ora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDCassa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScontrinoEmesso = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.StatoDocumento = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.XMLGenerato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.xmlInviato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colXMLConsegnato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_status_Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDocStampato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_Evaso = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Esportato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuNuovo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuAnteprimaDDT = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuDDTClassicoSenzaPrezzi = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDDTConPrezzi = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDDTClassicoSenzaPrezzi_StatoConsegna = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuTipoFattura = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuFattImmediata = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuFattAccompagnatoria = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuFattImmediataRaggr = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuFattAccompagnatoriaRaggr = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.VenditaABancoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VenditaABancoTouchScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuTipoFattacquisto = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuFattCaricoMagazzino = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuFattDDtAcquisto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuPdfEmail = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuInviaEmailPdfSingola = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuInviaEmailPdfMultipla = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStampaElenco = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuElencoFatture = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuStampaDettagli = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ThreadAggiornaStatoXML = New System.ComponentModel.BackgroundWorker()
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
        Me.CognomeAgenteDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeAgenteDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrizioneDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PercRitAccontoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDFatturaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SocietàCLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PivaCL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodiceFiscaleCL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IndirizzoCLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CittàCLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProvinciaCLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CapCLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgElenco = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panScrollRecord = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.FlowPanelFiltri = New System.Windows.Forms.FlowLayoutPanel()
        Me.panelPulsanti = New System.Windows.Forms.Panel()
        Me.Panel4.SuspendLayout()
        Me.PanAnagrafica.SuspendLayout()
        Me.panPeriodo.SuspendLayout()
        Me.panDateRicerca.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.panSchedaIntervento.SuspendLayout()
        Me.panDatiVeicolo.SuspendLayout()
        Me.panVociLibere.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panCausaleTrasporto.SuspendLayout()
        Me.PanCentroDiCosto.SuspendLayout()
        Me.panStatoPagamento.SuspendLayout()
        Me.panUtentePostazione.SuspendLayout()
        Me.panStatoFileXML.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.panDataProduzLotto.SuspendLayout()
        Me.PanelTotali.SuspendLayout()
        Me.pan_Costi_Ricavi.SuspendLayout()
        Me.ContextMenuNuovo.SuspendLayout()
        Me.ContextMenuAnteprimaDDT.SuspendLayout()
        Me.ContextMenuTipoFattura.SuspendLayout()
        Me.ContextMenuTipoFattacquisto.SuspendLayout()
        Me.ContextMenuPdfEmail.SuspendLayout()
        Me.ContextMenuStampaElenco.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.panScrollRecord.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.FlowPanelFiltri.SuspendLayout()
        Me.panelPulsanti.SuspendLayout()
        CType(Me.dgElenco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnNuovo
        '
        Me.btnNuovo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.ForeColor = System.Drawing.Color.Black
        Me.btnNuovo.Image = Global.ObveVik.My.Resources.Resources.w10_add_new_32px
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNuovo.Location = New System.Drawing.Point(4, 4)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(100, 48)
        Me.btnNuovo.TabIndex = 0
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNuovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNuovo.UseVisualStyleBackColor = False
        '
        'btnModifica
        '
        Me.btnModifica.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModifica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModifica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModifica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModifica.ForeColor = System.Drawing.Color.Black
        Me.btnModifica.Image = Global.ObveVik.My.Resources.Resources.w10_edit_file_32px
        Me.btnModifica.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnModifica.Location = New System.Drawing.Point(106, 4)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(100, 48)
        Me.btnModifica.TabIndex = 1
        Me.btnModifica.Text = "Modifica"
        Me.btnModifica.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnModifica.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnModifica.UseVisualStyleBackColor = False
        '
        'btnDuplica
        '
        Me.btnDuplica.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDuplica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDuplica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDuplica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDuplica.ForeColor = System.Drawing.Color.Black
        Me.btnDuplica.Image = Global.ObveVik.My.Resources.Resources.w10_copy_32px
        Me.btnDuplica.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDuplica.Location = New System.Drawing.Point(208, 4)
        Me.btnDuplica.Name = "btnDuplica"
        Me.btnDuplica.Size = New System.Drawing.Size(100, 48)
        Me.btnDuplica.TabIndex = 2
        Me.btnDuplica.Text = "Duplica"
        Me.btnDuplica.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDuplica.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDuplica.UseVisualStyleBackColor = False
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnElimina.ForeColor = System.Drawing.Color.Black
        Me.btnElimina.Image = Global.ObveVik.My.Resources.Resources.w10_delete_32px
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnElimina.Location = New System.Drawing.Point(310, 4)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(100, 48)
        Me.btnElimina.TabIndex = 3
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnElimina.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnElimina.UseVisualStyleBackColor = False
        '
        'btnAnteprimaStampa
        '
        Me.btnAnteprimaStampa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnteprimaStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnteprimaStampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnteprimaStampa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnteprimaStampa.ForeColor = System.Drawing.Color.Black
        Me.btnAnteprimaStampa.Image = Global.ObveVik.My.Resources.Resources.w10_file_preview_32px
        Me.btnAnteprimaStampa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAnteprimaStampa.Location = New System.Drawing.Point(412, 4)
        Me.btnAnteprimaStampa.Name = "btnAnteprimaStampa"
        Me.btnAnteprimaStampa.Size = New System.Drawing.Size(100, 48)
        Me.btnAnteprimaStampa.TabIndex = 4
        Me.btnAnteprimaStampa.Text = "Anteprima"
        Me.btnAnteprimaStampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAnteprimaStampa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAnteprimaStampa.UseVisualStyleBackColor = False
        '
        'btnReportPdf
        '
        Me.btnReportPdf.BackColor = System.Drawing.Color.GhostWhite
        Me.btnReportPdf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReportPdf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReportPdf.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReportPdf.ForeColor = System.Drawing.Color.Black
        Me.btnReportPdf.Image = Global.ObveVik.My.Resources.Resources.w10_pdf_32px
        Me.btnReportPdf.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReportPdf.Location = New System.Drawing.Point(514, 4)
        Me.btnReportPdf.Name = "btnReportPdf"
        Me.btnReportPdf.Size = New System.Drawing.Size(100, 48)
        Me.btnReportPdf.TabIndex = 5
        Me.btnReportPdf.Text = "Report PDF"
        Me.btnReportPdf.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnReportPdf.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnReportPdf.UseVisualStyleBackColor = False
        '
        'btnTabNumerazione
        '
        Me.btnTabNumerazione.BackColor = System.Drawing.Color.GhostWhite
        Me.btnTabNumerazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTabNumerazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTabNumerazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTabNumerazione.ForeColor = System.Drawing.Color.Black
        Me.btnTabNumerazione.Image = Global.ObveVik.My.Resources.Resources.w10_list_25px
        Me.btnTabNumerazione.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTabNumerazione.Location = New System.Drawing.Point(616, 4)
        Me.btnTabNumerazione.Name = "btnTabNumerazione"
        Me.btnTabNumerazione.Size = New System.Drawing.Size(100, 48)
        Me.btnTabNumerazione.TabIndex = 6
        Me.btnTabNumerazione.Text = "Numerazione"
        Me.btnTabNumerazione.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTabNumerazione.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTabNumerazione.UseVisualStyleBackColor = False
        Me.btnTabNumerazione.Visible = False
        '
        'BntReimpostaPerSincronizzazione
        '
        Me.BntReimpostaPerSincronizzazione.BackColor = System.Drawing.Color.GhostWhite
        Me.BntReimpostaPerSincronizzazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BntReimpostaPerSincronizzazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BntReimpostaPerSincronizzazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BntReimpostaPerSincronizzazione.ForeColor = System.Drawing.Color.Black
        Me.BntReimpostaPerSincronizzazione.Image = Global.ObveVik.My.Resources.Resources.w10_synchronize_32px
        Me.BntReimpostaPerSincronizzazione.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BntReimpostaPerSincronizzazione.Location = New System.Drawing.Point(718, 4)
        Me.BntReimpostaPerSincronizzazione.Name = "BntReimpostaPerSincronizzazione"
        Me.BntReimpostaPerSincronizzazione.Size = New System.Drawing.Size(100, 48)
        Me.BntReimpostaPerSincronizzazione.TabIndex = 7
        Me.BntReimpostaPerSincronizzazione.Text = "Reimposta Sincr."
        Me.BntReimpostaPerSincronizzazione.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BntReimpostaPerSincronizzazione.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BntReimpostaPerSincronizzazione.UseVisualStyleBackColor = False
        Me.BntReimpostaPerSincronizzazione.Visible = False
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BackColor = System.Drawing.Color.GhostWhite
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.Color.Black
        Me.btnHelp.Image = Global.ObveVik.My.Resources.Resources.help30x33
        Me.btnHelp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.Location = New System.Drawing.Point(1092, 4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(100, 48)
        Me.btnHelp.TabIndex = 8
        Me.btnHelp.Text = "Guida"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiudi.ForeColor = System.Drawing.Color.Black
        Me.btnChiudi.Image = Global.ObveVik.My.Resources.Resources.w10_close_window_32px
        Me.btnChiudi.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnChiudi.Location = New System.Drawing.Point(1194, 4)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(100, 48)
        Me.btnChiudi.TabIndex = 9
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnChiudi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.cmbTipoDoc)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.cmbOrdinaPer)
        Me.Panel4.Controls.Add(Me.LinkAnnullaFiltro)
        Me.Panel4.Location = New System.Drawing.Point(6, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(290, 100)
        Me.Panel4.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Tipo documento"
        '
        'cmbTipoDoc
        '
        Me.cmbTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoDoc.FormattingEnabled = True
        Me.cmbTipoDoc.Location = New System.Drawing.Point(4, 19)
        Me.cmbTipoDoc.Name = "cmbTipoDoc"
        Me.cmbTipoDoc.Size = New System.Drawing.Size(280, 21)
        Me.cmbTipoDoc.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Ordina per"
        '
        'cmbOrdinaPer
        '
        Me.cmbOrdinaPer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrdinaPer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOrdinaPer.FormattingEnabled = True
        Me.cmbOrdinaPer.Items.AddRange(New Object() {"Data crescente", "Data decrescente", "Numero crescente", "Numero decrescente", "Nominativo"})
        Me.cmbOrdinaPer.Location = New System.Drawing.Point(4, 64)
        Me.cmbOrdinaPer.Name = "cmbOrdinaPer"
        Me.cmbOrdinaPer.Size = New System.Drawing.Size(190, 21)
        Me.cmbOrdinaPer.TabIndex = 3
        '
        'LinkAnnullaFiltro
        '
        Me.LinkAnnullaFiltro.AutoSize = True
        Me.LinkAnnullaFiltro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkAnnullaFiltro.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkAnnullaFiltro.Location = New System.Drawing.Point(204, 68)
        Me.LinkAnnullaFiltro.Name = "LinkAnnullaFiltro"
        Me.LinkAnnullaFiltro.Size = New System.Drawing.Size(88, 13)
        Me.LinkAnnullaFiltro.TabIndex = 4
        Me.LinkAnnullaFiltro.TabStop = True
        Me.LinkAnnullaFiltro.Text = "Annulla filtri"
        '
        'PanAnagrafica
        '
        Me.PanAnagrafica.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanAnagrafica.Controls.Add(Me.Label1)
        Me.PanAnagrafica.Controls.Add(Me.txtCercaXNominativo)
        Me.PanAnagrafica.Controls.Add(Me.btnApriDlgAnagrafica)
        Me.PanAnagrafica.Controls.Add(Me.btnClienti)
        Me.PanAnagrafica.Controls.Add(Me.txtIDAnagr)
        Me.PanAnagrafica.Controls.Add(Me.Label6)
        Me.PanAnagrafica.Controls.Add(Me.txtNumDoc)
        Me.PanAnagrafica.Controls.Add(Me.lblRifDoc)
        Me.PanAnagrafica.Controls.Add(Me.txtNumDocRicevuto)
        Me.PanAnagrafica.Location = New System.Drawing.Point(6, 112)
        Me.PanAnagrafica.Name = "PanAnagrafica"
        Me.PanAnagrafica.Size = New System.Drawing.Size(290, 100)
        Me.PanAnagrafica.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nominativo"
        '
        'txtCercaXNominativo
        '
        Me.txtCercaXNominativo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCercaXNominativo.Location = New System.Drawing.Point(4, 19)
        Me.txtCercaXNominativo.Name = "txtCercaXNominativo"
        Me.txtCercaXNominativo.Size = New System.Drawing.Size(212, 22)
        Me.txtCercaXNominativo.TabIndex = 1
        '
        'btnApriDlgAnagrafica
        '
        Me.btnApriDlgAnagrafica.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriDlgAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgAnagrafica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriDlgAnagrafica.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnApriDlgAnagrafica.Location = New System.Drawing.Point(219, 17)
        Me.btnApriDlgAnagrafica.Name = "btnApriDlgAnagrafica"
        Me.btnApriDlgAnagrafica.Size = New System.Drawing.Size(28, 26)
        Me.btnApriDlgAnagrafica.TabIndex = 2
        Me.btnApriDlgAnagrafica.UseVisualStyleBackColor = False
        '
        'btnClienti
        '
        Me.btnClienti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnClienti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnClienti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClienti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClienti.Image = Global.ObveVik.My.Resources.Resources.w10_search_in_list_32px
        Me.btnClienti.Location = New System.Drawing.Point(250, 17)
        Me.btnClienti.Name = "btnClienti"
        Me.btnClienti.Size = New System.Drawing.Size(28, 26)
        Me.btnClienti.TabIndex = 3
        Me.btnClienti.UseVisualStyleBackColor = False
        '
        'txtIDAnagr
        '
        Me.txtIDAnagr.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDAnagr.Location = New System.Drawing.Point(200, 0)
        Me.txtIDAnagr.Name = "txtIDAnagr"
        Me.txtIDAnagr.Size = New System.Drawing.Size(40, 22)
        Me.txtIDAnagr.TabIndex = 4
        Me.txtIDAnagr.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "N° Documento"
        '
        'txtNumDoc
        '
        Me.txtNumDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumDoc.Location = New System.Drawing.Point(4, 66)
        Me.txtNumDoc.Name = "txtNumDoc"
        Me.txtNumDoc.Size = New System.Drawing.Size(125, 22)
        Me.txtNumDoc.TabIndex = 6
        '
        'lblRifDoc
        '
        Me.lblRifDoc.AutoSize = True
        Me.lblRifDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRifDoc.Location = New System.Drawing.Point(140, 50)
        Me.lblRifDoc.Name = "lblRifDoc"
        Me.lblRifDoc.Size = New System.Drawing.Size(102, 13)
        Me.lblRifDoc.TabIndex = 7
        Me.lblRifDoc.Text = "N° Doc. Fornitore"
        '
        'txtNumDocRicevuto
        '
        Me.txtNumDocRicevuto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumDocRicevuto.Location = New System.Drawing.Point(140, 66)
        Me.txtNumDocRicevuto.Name = "txtNumDocRicevuto"
        Me.txtNumDocRicevuto.Size = New System.Drawing.Size(144, 22)
        Me.txtNumDocRicevuto.TabIndex = 8
        '
        'panPeriodo
        '
        Me.panPeriodo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panPeriodo.Controls.Add(Me.opzGiornoCorr)
        Me.panPeriodo.Controls.Add(Me.opzMeseCorrente)
        Me.panPeriodo.Controls.Add(Me.opzAdOggi)
        Me.panPeriodo.Controls.Add(Me.opzAnno)
        Me.panPeriodo.Controls.Add(Me.cmbAnno1)
        Me.panPeriodo.Controls.Add(Me.cmbFiltraMese)
        Me.panPeriodo.Controls.Add(Me.opzDate)
        Me.panPeriodo.Controls.Add(Me.opzDataFattFornitore)
        Me.panPeriodo.Controls.Add(Me.panDateRicerca)
        Me.panPeriodo.Controls.Add(Me.ShapeContainer4)
        Me.panPeriodo.Location = New System.Drawing.Point(6, 218)
        Me.panPeriodo.Name = "panPeriodo"
        Me.panPeriodo.Size = New System.Drawing.Size(290, 90)
        Me.panPeriodo.TabIndex = 2
        '
        'opzGiornoCorr
        '
        Me.opzGiornoCorr.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzGiornoCorr.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzGiornoCorr.Checked = True
        Me.opzGiornoCorr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzGiornoCorr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzGiornoCorr.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzGiornoCorr.ForeColor = System.Drawing.Color.White
        Me.opzGiornoCorr.Location = New System.Drawing.Point(2, 3)
        Me.opzGiornoCorr.Name = "opzGiornoCorr"
        Me.opzGiornoCorr.Size = New System.Drawing.Size(93, 24)
        Me.opzGiornoCorr.TabIndex = 0
        Me.opzGiornoCorr.TabStop = True
        Me.opzGiornoCorr.Text = "Giorno corrente"
        Me.opzGiornoCorr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzGiornoCorr.UseVisualStyleBackColor = False
        '
        'opzMeseCorrente
        '
        Me.opzMeseCorrente.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzMeseCorrente.BackColor = System.Drawing.Color.Transparent
        Me.opzMeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMeseCorrente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzMeseCorrente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzMeseCorrente.ForeColor = System.Drawing.Color.Black
        Me.opzMeseCorrente.Location = New System.Drawing.Point(98, 3)
        Me.opzMeseCorrente.Name = "opzMeseCorrente"
        Me.opzMeseCorrente.Size = New System.Drawing.Size(93, 24)
        Me.opzMeseCorrente.TabIndex = 1
        Me.opzMeseCorrente.Text = "Mese corrente"
        Me.opzMeseCorrente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzMeseCorrente.UseVisualStyleBackColor = False
        '
        'opzAdOggi
        '
        Me.opzAdOggi.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzAdOggi.BackColor = System.Drawing.Color.Transparent
        Me.opzAdOggi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAdOggi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzAdOggi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzAdOggi.ForeColor = System.Drawing.Color.Black
        Me.opzAdOggi.Location = New System.Drawing.Point(194, 3)
        Me.opzAdOggi.Name = "opzAdOggi"
        Me.opzAdOggi.Size = New System.Drawing.Size(93, 24)
        Me.opzAdOggi.TabIndex = 2
        Me.opzAdOggi.Text = "Fino ad Oggi"
        Me.opzAdOggi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzAdOggi.UseVisualStyleBackColor = False
        '
        'opzAnno
        '
        Me.opzAnno.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzAnno.BackColor = System.Drawing.Color.Transparent
        Me.opzAnno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAnno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzAnno.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzAnno.ForeColor = System.Drawing.Color.Black
        Me.opzAnno.Location = New System.Drawing.Point(2, 30)
        Me.opzAnno.Name = "opzAnno"
        Me.opzAnno.Size = New System.Drawing.Size(93, 24)
        Me.opzAnno.TabIndex = 3
        Me.opzAnno.Text = "Per Anno"
        Me.opzAnno.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzAnno.UseVisualStyleBackColor = False
        '
        'cmbAnno1
        '
        Me.cmbAnno1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAnno1.FormattingEnabled = True
        Me.cmbAnno1.Items.AddRange(New Object() {"2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030"})
        Me.cmbAnno1.Location = New System.Drawing.Point(98, 32)
        Me.cmbAnno1.Name = "cmbAnno1"
        Me.cmbAnno1.Size = New System.Drawing.Size(70, 21)
        Me.cmbAnno1.TabIndex = 4
        Me.cmbAnno1.Visible = False
        '
        'cmbFiltraMese
        '
        Me.cmbFiltraMese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltraMese.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFiltraMese.FormattingEnabled = True
        Me.cmbFiltraMese.Items.AddRange(New Object() {"Filtra per mese", "Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"})
        Me.cmbFiltraMese.Location = New System.Drawing.Point(172, 32)
        Me.cmbFiltraMese.Name = "cmbFiltraMese"
        Me.cmbFiltraMese.Size = New System.Drawing.Size(115, 21)
        Me.cmbFiltraMese.TabIndex = 5
        Me.cmbFiltraMese.Visible = False
        '
        'opzDate
        '
        Me.opzDate.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzDate.BackColor = System.Drawing.Color.Transparent
        Me.opzDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzDate.ForeColor = System.Drawing.Color.Black
        Me.opzDate.Location = New System.Drawing.Point(2, 57)
        Me.opzDate.Name = "opzDate"
        Me.opzDate.Size = New System.Drawing.Size(141, 24)
        Me.opzDate.TabIndex = 6
        Me.opzDate.Text = "Data Documento"
        Me.opzDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzDate.UseVisualStyleBackColor = False
        '
        'opzDataFattFornitore
        '
        Me.opzDataFattFornitore.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzDataFattFornitore.BackColor = System.Drawing.Color.Transparent
        Me.opzDataFattFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDataFattFornitore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzDataFattFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzDataFattFornitore.ForeColor = System.Drawing.Color.Black
        Me.opzDataFattFornitore.Location = New System.Drawing.Point(146, 57)
        Me.opzDataFattFornitore.Name = "opzDataFattFornitore"
        Me.opzDataFattFornitore.Size = New System.Drawing.Size(141, 24)
        Me.opzDataFattFornitore.TabIndex = 7
        Me.opzDataFattFornitore.Text = "Data Fatt. Fornitore"
        Me.opzDataFattFornitore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzDataFattFornitore.UseVisualStyleBackColor = False
        Me.opzDataFattFornitore.Visible = False
        '
        'panDateRicerca
        '
        Me.panDateRicerca.Controls.Add(Me.Label9)
        Me.panDateRicerca.Controls.Add(Me.dteDataInizio)
        Me.panDateRicerca.Controls.Add(Me.Label10)
        Me.panDateRicerca.Controls.Add(Me.dteDataFine)
        Me.panDateRicerca.Location = New System.Drawing.Point(2, 88)
        Me.panDateRicerca.Name = "panDateRicerca"
        Me.panDateRicerca.Size = New System.Drawing.Size(285, 48)
        Me.panDateRicerca.TabIndex = 8
        Me.panDateRicerca.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(2, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Dal"
        '
        'dteDataInizio
        '
        Me.dteDataInizio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDataInizio.Location = New System.Drawing.Point(2, 20)
        Me.dteDataInizio.Name = "dteDataInizio"
        Me.dteDataInizio.Size = New System.Drawing.Size(135, 22)
        Me.dteDataInizio.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(146, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Al"
        '
        'dteDataFine
        '
        Me.dteDataFine.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDataFine.Location = New System.Drawing.Point(146, 20)
        Me.dteDataFine.Name = "dteDataFine"
        Me.dteDataFine.Size = New System.Drawing.Size(135, 22)
        Me.dteDataFine.TabIndex = 3
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 84)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer4.Size = New System.Drawing.Size(290, 3)
        Me.ShapeContainer4.TabIndex = 9
        Me.ShapeContainer4.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.Silver
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 2
        Me.LineShape1.X2 = 286
        Me.LineShape1.Y1 = 1
        Me.LineShape1.Y2 = 1
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.Controls.Add(Me.opzVisDocGenerati)
        Me.Panel5.Controls.Add(Me.opzFiltraOrdiniNonEvasi)
        Me.Panel5.Controls.Add(Me.lnkSelezionaTutto)
        Me.Panel5.Controls.Add(Me.lnkReimpostaStatoXML)
        Me.Panel5.Location = New System.Drawing.Point(6, 314)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(290, 66)
        Me.Panel5.TabIndex = 3
        '
        'opzVisDocGenerati
        '
        Me.opzVisDocGenerati.AutoSize = True
        Me.opzVisDocGenerati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzVisDocGenerati.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzVisDocGenerati.Location = New System.Drawing.Point(4, 4)
        Me.opzVisDocGenerati.Name = "opzVisDocGenerati"
        Me.opzVisDocGenerati.Size = New System.Drawing.Size(266, 17)
        Me.opzVisDocGenerati.TabIndex = 0
        Me.opzVisDocGenerati.Text = "Visualizza anche i documenti già generati"
        Me.opzVisDocGenerati.UseVisualStyleBackColor = True
        Me.opzVisDocGenerati.Visible = False
        '
        'opzFiltraOrdiniNonEvasi
        '
        Me.opzFiltraOrdiniNonEvasi.AutoSize = True
        Me.opzFiltraOrdiniNonEvasi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzFiltraOrdiniNonEvasi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzFiltraOrdiniNonEvasi.Location = New System.Drawing.Point(4, 24)
        Me.opzFiltraOrdiniNonEvasi.Name = "opzFiltraOrdiniNonEvasi"
        Me.opzFiltraOrdiniNonEvasi.Size = New System.Drawing.Size(212, 17)
        Me.opzFiltraOrdiniNonEvasi.TabIndex = 1
        Me.opzFiltraOrdiniNonEvasi.Text = "Visualizza solo ordini non evasi"
        Me.opzFiltraOrdiniNonEvasi.UseVisualStyleBackColor = True
        Me.opzFiltraOrdiniNonEvasi.Visible = False
        '
        'lnkSelezionaTutto
        '
        Me.lnkSelezionaTutto.AutoSize = True
        Me.lnkSelezionaTutto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkSelezionaTutto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSelezionaTutto.Location = New System.Drawing.Point(4, 46)
        Me.lnkSelezionaTutto.Name = "lnkSelezionaTutto"
        Me.lnkSelezionaTutto.Size = New System.Drawing.Size(94, 13)
        Me.lnkSelezionaTutto.TabIndex = 2
        Me.lnkSelezionaTutto.TabStop = True
        Me.lnkSelezionaTutto.Text = "Seleziona tutto"
        Me.lnkSelezionaTutto.Visible = False
        '
        'lnkReimpostaStatoXML
        '
        Me.lnkReimpostaStatoXML.AutoSize = True
        Me.lnkReimpostaStatoXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkReimpostaStatoXML.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReimpostaStatoXML.Location = New System.Drawing.Point(130, 46)
        Me.lnkReimpostaStatoXML.Name = "lnkReimpostaStatoXML"
        Me.lnkReimpostaStatoXML.Size = New System.Drawing.Size(118, 13)
        Me.lnkReimpostaStatoXML.TabIndex = 3
        Me.lnkReimpostaStatoXML.TabStop = True
        Me.lnkReimpostaStatoXML.Text = "Reimposta stato XML"
        Me.lnkReimpostaStatoXML.Visible = False
        '
        'panSchedaIntervento
        '
        Me.panSchedaIntervento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panSchedaIntervento.Controls.Add(Me.mnu_FiltraSchedaIntervento)
        Me.panSchedaIntervento.Controls.Add(Me.Label23)
        Me.panSchedaIntervento.Controls.Add(Me.cmbStatoSchedaIntervento)
        Me.panSchedaIntervento.Location = New System.Drawing.Point(6, 386)
        Me.panSchedaIntervento.Name = "panSchedaIntervento"
        Me.panSchedaIntervento.Size = New System.Drawing.Size(290, 60)
        Me.panSchedaIntervento.TabIndex = 4
        Me.panSchedaIntervento.Visible = False
        '
        'mnu_FiltraSchedaIntervento
        '
        Me.mnu_FiltraSchedaIntervento.ActiveLinkColor = System.Drawing.Color.Yellow
        Me.mnu_FiltraSchedaIntervento.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.mnu_FiltraSchedaIntervento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnu_FiltraSchedaIntervento.Dock = System.Windows.Forms.DockStyle.Top
        Me.mnu_FiltraSchedaIntervento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_FiltraSchedaIntervento.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.mnu_FiltraSchedaIntervento.LinkColor = System.Drawing.Color.White
        Me.mnu_FiltraSchedaIntervento.Location = New System.Drawing.Point(0, 0)
        Me.mnu_FiltraSchedaIntervento.Name = "mnu_FiltraSchedaIntervento"
        Me.mnu_FiltraSchedaIntervento.Size = New System.Drawing.Size(290, 20)
        Me.mnu_FiltraSchedaIntervento.TabIndex = 0
        Me.mnu_FiltraSchedaIntervento.TabStop = True
        Me.mnu_FiltraSchedaIntervento.Text = "  Stato scheda intervento"
        Me.mnu_FiltraSchedaIntervento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(4, 31)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 13)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Stato"
        '
        'cmbStatoSchedaIntervento
        '
        Me.cmbStatoSchedaIntervento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatoSchedaIntervento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatoSchedaIntervento.FormattingEnabled = True
        Me.cmbStatoSchedaIntervento.Location = New System.Drawing.Point(50, 28)
        Me.cmbStatoSchedaIntervento.Name = "cmbStatoSchedaIntervento"
        Me.cmbStatoSchedaIntervento.Size = New System.Drawing.Size(234, 21)
        Me.cmbStatoSchedaIntervento.TabIndex = 2
        '
        'panDatiVeicolo
        '
        Me.panDatiVeicolo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panDatiVeicolo.Controls.Add(Me.mnu_DatiVeicolo)
        Me.panDatiVeicolo.Controls.Add(Me.Label71)
        Me.panDatiVeicolo.Controls.Add(Me.cmbMarca)
        Me.panDatiVeicolo.Controls.Add(Me.Label93)
        Me.panDatiVeicolo.Controls.Add(Me.txtModelloAuto)
        Me.panDatiVeicolo.Controls.Add(Me.Label70)
        Me.panDatiVeicolo.Controls.Add(Me.txtTarga)
        Me.panDatiVeicolo.Controls.Add(Me.Label41)
        Me.panDatiVeicolo.Controls.Add(Me.txtTelaio)
        Me.panDatiVeicolo.Location = New System.Drawing.Point(6, 452)
        Me.panDatiVeicolo.Name = "panDatiVeicolo"
        Me.panDatiVeicolo.Size = New System.Drawing.Size(290, 110)
        Me.panDatiVeicolo.TabIndex = 5
        '
        'mnu_DatiVeicolo
        '
        Me.mnu_DatiVeicolo.ActiveLinkColor = System.Drawing.Color.Yellow
        Me.mnu_DatiVeicolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.mnu_DatiVeicolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnu_DatiVeicolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.mnu_DatiVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_DatiVeicolo.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.mnu_DatiVeicolo.LinkColor = System.Drawing.Color.White
        Me.mnu_DatiVeicolo.Location = New System.Drawing.Point(0, 0)
        Me.mnu_DatiVeicolo.Name = "mnu_DatiVeicolo"
        Me.mnu_DatiVeicolo.Size = New System.Drawing.Size(290, 20)
        Me.mnu_DatiVeicolo.TabIndex = 0
        Me.mnu_DatiVeicolo.TabStop = True
        Me.mnu_DatiVeicolo.Text = "  Dati veicolo"
        Me.mnu_DatiVeicolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(4, 24)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(30, 13)
        Me.Label71.TabIndex = 1
        Me.Label71.Text = "Marca"
        '
        'cmbMarca
        '
        Me.cmbMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarca.FormattingEnabled = True
        Me.cmbMarca.Location = New System.Drawing.Point(4, 40)
        Me.cmbMarca.Name = "cmbMarca"
        Me.cmbMarca.Size = New System.Drawing.Size(138, 21)
        Me.cmbMarca.TabIndex = 2
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(148, 24)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(42, 13)
        Me.Label93.TabIndex = 3
        Me.Label93.Text = "Modello"
        '
        'txtModelloAuto
        '
        Me.txtModelloAuto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelloAuto.Location = New System.Drawing.Point(148, 40)
        Me.txtModelloAuto.Name = "txtModelloAuto"
        Me.txtModelloAuto.Size = New System.Drawing.Size(136, 22)
        Me.txtModelloAuto.TabIndex = 4
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(4, 66)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(30, 13)
        Me.Label70.TabIndex = 5
        Me.Label70.Text = "Targa"
        '
        'txtTarga
        '
        Me.txtTarga.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTarga.Location = New System.Drawing.Point(4, 82)
        Me.txtTarga.Name = "txtTarga"
        Me.txtTarga.Size = New System.Drawing.Size(138, 22)
        Me.txtTarga.TabIndex = 6
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(148, 66)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(36, 13)
        Me.Label41.TabIndex = 7
        Me.Label41.Text = "Telaio"
        '
        'txtTelaio
        '
        Me.txtTelaio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelaio.Location = New System.Drawing.Point(148, 82)
        Me.txtTelaio.Name = "txtTelaio"
        Me.txtTelaio.Size = New System.Drawing.Size(136, 22)
        Me.txtTelaio.TabIndex = 8
        '
        'panVociLibere
        '
        Me.panVociLibere.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panVociLibere.Controls.Add(Me.mnu_VociLibere)
        Me.panVociLibere.Controls.Add(Me.Panel1)
        Me.panVociLibere.Location = New System.Drawing.Point(6, 568)
        Me.panVociLibere.Name = "panVociLibere"
        Me.panVociLibere.Size = New System.Drawing.Size(290, 160)
        Me.panVociLibere.TabIndex = 6
        '
        'mnu_VociLibere
        '
        Me.mnu_VociLibere.ActiveLinkColor = System.Drawing.Color.Yellow
        Me.mnu_VociLibere.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.mnu_VociLibere.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnu_VociLibere.Dock = System.Windows.Forms.DockStyle.Top
        Me.mnu_VociLibere.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_VociLibere.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.mnu_VociLibere.LinkColor = System.Drawing.Color.White
        Me.mnu_VociLibere.Location = New System.Drawing.Point(0, 0)
        Me.mnu_VociLibere.Name = "mnu_VociLibere"
        Me.mnu_VociLibere.Size = New System.Drawing.Size(290, 20)
        Me.mnu_VociLibere.TabIndex = 0
        Me.mnu_VociLibere.TabStop = True
        Me.mnu_VociLibere.Text = "  Voci libere"
        Me.mnu_VociLibere.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtLibero1)
        Me.Panel1.Controls.Add(Me.btnLibero1)
        Me.Panel1.Controls.Add(Me.delLibero1)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtLibero2)
        Me.Panel1.Controls.Add(Me.btnLibero2)
        Me.Panel1.Controls.Add(Me.delLibero2)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txtLibero3)
        Me.Panel1.Controls.Add(Me.btnLibero3)
        Me.Panel1.Controls.Add(Me.delLibero3)
        Me.Panel1.Location = New System.Drawing.Point(0, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(290, 138)
        Me.Panel1.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Voce libera 1"
        '
        'txtLibero1
        '
        Me.txtLibero1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLibero1.Location = New System.Drawing.Point(4, 20)
        Me.txtLibero1.Name = "txtLibero1"
        Me.txtLibero1.Size = New System.Drawing.Size(210, 22)
        Me.txtLibero1.TabIndex = 1
        '
        'btnLibero1
        '
        Me.btnLibero1.BackColor = System.Drawing.Color.GhostWhite
        Me.btnLibero1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLibero1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLibero1.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnLibero1.Location = New System.Drawing.Point(217, 18)
        Me.btnLibero1.Name = "btnLibero1"
        Me.btnLibero1.Size = New System.Drawing.Size(28, 26)
        Me.btnLibero1.TabIndex = 2
        Me.btnLibero1.UseVisualStyleBackColor = False
        '
        'delLibero1
        '
        Me.delLibero1.AutoSize = True
        Me.delLibero1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.delLibero1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.delLibero1.Location = New System.Drawing.Point(250, 24)
        Me.delLibero1.Name = "delLibero1"
        Me.delLibero1.Size = New System.Drawing.Size(34, 13)
        Me.delLibero1.TabIndex = 3
        Me.delLibero1.TabStop = True
        Me.delLibero1.Text = "Canc."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Voce libera 2"
        '
        'txtLibero2
        '
        Me.txtLibero2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLibero2.Location = New System.Drawing.Point(4, 64)
        Me.txtLibero2.Name = "txtLibero2"
        Me.txtLibero2.Size = New System.Drawing.Size(210, 22)
        Me.txtLibero2.TabIndex = 5
        '
        'btnLibero2
        '
        Me.btnLibero2.BackColor = System.Drawing.Color.GhostWhite
        Me.btnLibero2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLibero2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLibero2.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnLibero2.Location = New System.Drawing.Point(217, 62)
        Me.btnLibero2.Name = "btnLibero2"
        Me.btnLibero2.Size = New System.Drawing.Size(28, 26)
        Me.btnLibero2.TabIndex = 6
        Me.btnLibero2.UseVisualStyleBackColor = False
        '
        'delLibero2
        '
        Me.delLibero2.AutoSize = True
        Me.delLibero2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.delLibero2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.delLibero2.Location = New System.Drawing.Point(250, 68)
        Me.delLibero2.Name = "delLibero2"
        Me.delLibero2.Size = New System.Drawing.Size(34, 13)
        Me.delLibero2.TabIndex = 7
        Me.delLibero2.TabStop = True
        Me.delLibero2.Text = "Canc."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(4, 92)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Voce libera 3"
        '
        'txtLibero3
        '
        Me.txtLibero3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLibero3.Location = New System.Drawing.Point(4, 108)
        Me.txtLibero3.Name = "txtLibero3"
        Me.txtLibero3.Size = New System.Drawing.Size(210, 22)
        Me.txtLibero3.TabIndex = 9
        '
        'btnLibero3
        '
        Me.btnLibero3.BackColor = System.Drawing.Color.GhostWhite
        Me.btnLibero3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLibero3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLibero3.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnLibero3.Location = New System.Drawing.Point(217, 106)
        Me.btnLibero3.Name = "btnLibero3"
        Me.btnLibero3.Size = New System.Drawing.Size(28, 26)
        Me.btnLibero3.TabIndex = 10
        Me.btnLibero3.UseVisualStyleBackColor = False
        '
        'delLibero3
        '
        Me.delLibero3.AutoSize = True
        Me.delLibero3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.delLibero3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.delLibero3.Location = New System.Drawing.Point(250, 112)
        Me.delLibero3.Name = "delLibero3"
        Me.delLibero3.Size = New System.Drawing.Size(34, 13)
        Me.delLibero3.TabIndex = 11
        Me.delLibero3.TabStop = True
        Me.delLibero3.Text = "Canc."
        '
        'panCausaleTrasporto
        '
        Me.panCausaleTrasporto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panCausaleTrasporto.Controls.Add(Me.mnu_CausaleTrasporto)
        Me.panCausaleTrasporto.Controls.Add(Me.cmbCausale)
        Me.panCausaleTrasporto.Controls.Add(Me.LinkLabelCausale)
        Me.panCausaleTrasporto.Location = New System.Drawing.Point(6, 734)
        Me.panCausaleTrasporto.Name = "panCausaleTrasporto"
        Me.panCausaleTrasporto.Size = New System.Drawing.Size(290, 60)
        Me.panCausaleTrasporto.TabIndex = 7
        Me.panCausaleTrasporto.Visible = False
        '
        'mnu_CausaleTrasporto
        '
        Me.mnu_CausaleTrasporto.ActiveLinkColor = System.Drawing.Color.Yellow
        Me.mnu_CausaleTrasporto.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.mnu_CausaleTrasporto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnu_CausaleTrasporto.Dock = System.Windows.Forms.DockStyle.Top
        Me.mnu_CausaleTrasporto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_CausaleTrasporto.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.mnu_CausaleTrasporto.LinkColor = System.Drawing.Color.White
        Me.mnu_CausaleTrasporto.Location = New System.Drawing.Point(0, 0)
        Me.mnu_CausaleTrasporto.Name = "mnu_CausaleTrasporto"
        Me.mnu_CausaleTrasporto.Size = New System.Drawing.Size(290, 20)
        Me.mnu_CausaleTrasporto.TabIndex = 0
        Me.mnu_CausaleTrasporto.TabStop = True
        Me.mnu_CausaleTrasporto.Text = "  Causale trasporto"
        Me.mnu_CausaleTrasporto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCausale
        '
        Me.cmbCausale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCausale.FormattingEnabled = True
        Me.cmbCausale.Location = New System.Drawing.Point(4, 30)
        Me.cmbCausale.Name = "cmbCausale"
        Me.cmbCausale.Size = New System.Drawing.Size(220, 21)
        Me.cmbCausale.TabIndex = 1
        '
        'LinkLabelCausale
        '
        Me.LinkLabelCausale.AutoSize = True
        Me.LinkLabelCausale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabelCausale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelCausale.Location = New System.Drawing.Point(232, 34)
        Me.LinkLabelCausale.Name = "LinkLabelCausale"
        Me.LinkLabelCausale.Size = New System.Drawing.Size(46, 13)
        Me.LinkLabelCausale.TabIndex = 2
        Me.LinkLabelCausale.TabStop = True
        Me.LinkLabelCausale.Text = "Annulla"
        '
        'PanCentroDiCosto
        '
        Me.PanCentroDiCosto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanCentroDiCosto.Controls.Add(Me.mnu_CentrodiCosto)
        Me.PanCentroDiCosto.Controls.Add(Me.cmbCentriDiCosto)
        Me.PanCentroDiCosto.Controls.Add(Me.btnCentriDiCosto)
        Me.PanCentroDiCosto.Controls.Add(Me.lnkcancellaCentriCosto)
        Me.PanCentroDiCosto.Location = New System.Drawing.Point(6, 800)
        Me.PanCentroDiCosto.Name = "PanCentroDiCosto"
        Me.PanCentroDiCosto.Size = New System.Drawing.Size(290, 60)
        Me.PanCentroDiCosto.TabIndex = 8
        '
        'mnu_CentrodiCosto
        '
        Me.mnu_CentrodiCosto.ActiveLinkColor = System.Drawing.Color.Yellow
        Me.mnu_CentrodiCosto.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.mnu_CentrodiCosto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnu_CentrodiCosto.Dock = System.Windows.Forms.DockStyle.Top
        Me.mnu_CentrodiCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_CentrodiCosto.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.mnu_CentrodiCosto.LinkColor = System.Drawing.Color.White
        Me.mnu_CentrodiCosto.Location = New System.Drawing.Point(0, 0)
        Me.mnu_CentrodiCosto.Name = "mnu_CentrodiCosto"
        Me.mnu_CentrodiCosto.Size = New System.Drawing.Size(290, 20)
        Me.mnu_CentrodiCosto.TabIndex = 0
        Me.mnu_CentrodiCosto.TabStop = True
        Me.mnu_CentrodiCosto.Text = "  Centro di costo"
        Me.mnu_CentrodiCosto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCentriDiCosto
        '
        Me.cmbCentriDiCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentriDiCosto.FormattingEnabled = True
        Me.cmbCentriDiCosto.Location = New System.Drawing.Point(4, 30)
        Me.cmbCentriDiCosto.Name = "cmbCentriDiCosto"
        Me.cmbCentriDiCosto.Size = New System.Drawing.Size(210, 21)
        Me.cmbCentriDiCosto.TabIndex = 1
        '
        'btnCentriDiCosto
        '
        Me.btnCentriDiCosto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCentriDiCosto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCentriDiCosto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCentriDiCosto.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnCentriDiCosto.Location = New System.Drawing.Point(217, 28)
        Me.btnCentriDiCosto.Name = "btnCentriDiCosto"
        Me.btnCentriDiCosto.Size = New System.Drawing.Size(28, 26)
        Me.btnCentriDiCosto.TabIndex = 2
        Me.btnCentriDiCosto.UseVisualStyleBackColor = False
        '
        'lnkcancellaCentriCosto
        '
        Me.lnkcancellaCentriCosto.AutoSize = True
        Me.lnkcancellaCentriCosto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkcancellaCentriCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkcancellaCentriCosto.Location = New System.Drawing.Point(250, 34)
        Me.lnkcancellaCentriCosto.Name = "lnkcancellaCentriCosto"
        Me.lnkcancellaCentriCosto.Size = New System.Drawing.Size(34, 13)
        Me.lnkcancellaCentriCosto.TabIndex = 3
        Me.lnkcancellaCentriCosto.TabStop = True
        Me.lnkcancellaCentriCosto.Text = "Canc."
        '
        'panStatoPagamento
        '
        Me.panStatoPagamento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panStatoPagamento.Controls.Add(Me.mnu_StatoPagamento)
        Me.panStatoPagamento.Controls.Add(Me.opzSaldateENonSaldate)
        Me.panStatoPagamento.Controls.Add(Me.opzDaSaldare)
        Me.panStatoPagamento.Controls.Add(Me.opzSaldate)
        Me.panStatoPagamento.Location = New System.Drawing.Point(6, 866)
        Me.panStatoPagamento.Name = "panStatoPagamento"
        Me.panStatoPagamento.Size = New System.Drawing.Size(290, 60)
        Me.panStatoPagamento.TabIndex = 9
        Me.panStatoPagamento.Visible = False
        '
        'mnu_StatoPagamento
        '
        Me.mnu_StatoPagamento.ActiveLinkColor = System.Drawing.Color.Yellow
        Me.mnu_StatoPagamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.mnu_StatoPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnu_StatoPagamento.Dock = System.Windows.Forms.DockStyle.Top
        Me.mnu_StatoPagamento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_StatoPagamento.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.mnu_StatoPagamento.LinkColor = System.Drawing.Color.White
        Me.mnu_StatoPagamento.Location = New System.Drawing.Point(0, 0)
        Me.mnu_StatoPagamento.Name = "mnu_StatoPagamento"
        Me.mnu_StatoPagamento.Size = New System.Drawing.Size(290, 20)
        Me.mnu_StatoPagamento.TabIndex = 0
        Me.mnu_StatoPagamento.TabStop = True
        Me.mnu_StatoPagamento.Text = "  Stato pagamento"
        Me.mnu_StatoPagamento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'opzSaldateENonSaldate
        '
        Me.opzSaldateENonSaldate.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzSaldateENonSaldate.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzSaldateENonSaldate.Checked = True
        Me.opzSaldateENonSaldate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzSaldateENonSaldate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzSaldateENonSaldate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzSaldateENonSaldate.ForeColor = System.Drawing.Color.White
        Me.opzSaldateENonSaldate.Location = New System.Drawing.Point(2, 28)
        Me.opzSaldateENonSaldate.Name = "opzSaldateENonSaldate"
        Me.opzSaldateENonSaldate.Size = New System.Drawing.Size(93, 24)
        Me.opzSaldateENonSaldate.TabIndex = 1
        Me.opzSaldateENonSaldate.TabStop = True
        Me.opzSaldateENonSaldate.Text = "Tutte"
        Me.opzSaldateENonSaldate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzSaldateENonSaldate.UseVisualStyleBackColor = False
        '
        'opzDaSaldare
        '
        Me.opzDaSaldare.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzDaSaldare.BackColor = System.Drawing.Color.Transparent
        Me.opzDaSaldare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDaSaldare.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzDaSaldare.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzDaSaldare.ForeColor = System.Drawing.Color.Black
        Me.opzDaSaldare.Location = New System.Drawing.Point(98, 28)
        Me.opzDaSaldare.Name = "opzDaSaldare"
        Me.opzDaSaldare.Size = New System.Drawing.Size(93, 24)
        Me.opzDaSaldare.TabIndex = 2
        Me.opzDaSaldare.Text = "Da saldare"
        Me.opzDaSaldare.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzDaSaldare.UseVisualStyleBackColor = False
        '
        'opzSaldate
        '
        Me.opzSaldate.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzSaldate.BackColor = System.Drawing.Color.Transparent
        Me.opzSaldate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzSaldate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzSaldate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzSaldate.ForeColor = System.Drawing.Color.Black
        Me.opzSaldate.Location = New System.Drawing.Point(194, 28)
        Me.opzSaldate.Name = "opzSaldate"
        Me.opzSaldate.Size = New System.Drawing.Size(93, 24)
        Me.opzSaldate.TabIndex = 3
        Me.opzSaldate.Text = "Saldate"
        Me.opzSaldate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzSaldate.UseVisualStyleBackColor = False
        '
        'panUtentePostazione
        '
        Me.panUtentePostazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panUtentePostazione.Controls.Add(Me.mnu_UtentePostazione)
        Me.panUtentePostazione.Controls.Add(Me.lblCercaPerUtente)
        Me.panUtentePostazione.Controls.Add(Me.cmbOperatore)
        Me.panUtentePostazione.Controls.Add(Me.Label15)
        Me.panUtentePostazione.Controls.Add(Me.txtPostazioneVendita)
        Me.panUtentePostazione.Controls.Add(Me.btnApriElCasse)
        Me.panUtentePostazione.Controls.Add(Me.lblNomeCassaCorrente)
        Me.panUtentePostazione.Location = New System.Drawing.Point(6, 932)
        Me.panUtentePostazione.Name = "panUtentePostazione"
        Me.panUtentePostazione.Size = New System.Drawing.Size(290, 115)
        Me.panUtentePostazione.TabIndex = 10
        Me.panUtentePostazione.Visible = False
        '
        'mnu_UtentePostazione
        '
        Me.mnu_UtentePostazione.ActiveLinkColor = System.Drawing.Color.Yellow
        Me.mnu_UtentePostazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.mnu_UtentePostazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnu_UtentePostazione.Dock = System.Windows.Forms.DockStyle.Top
        Me.mnu_UtentePostazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_UtentePostazione.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.mnu_UtentePostazione.LinkColor = System.Drawing.Color.White
        Me.mnu_UtentePostazione.Location = New System.Drawing.Point(0, 0)
        Me.mnu_UtentePostazione.Name = "mnu_UtentePostazione"
        Me.mnu_UtentePostazione.Size = New System.Drawing.Size(290, 20)
        Me.mnu_UtentePostazione.TabIndex = 0
        Me.mnu_UtentePostazione.TabStop = True
        Me.mnu_UtentePostazione.Text = "  Utente e postazione di vendita"
        Me.mnu_UtentePostazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCercaPerUtente
        '
        Me.lblCercaPerUtente.AutoSize = True
        Me.lblCercaPerUtente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCercaPerUtente.Location = New System.Drawing.Point(4, 24)
        Me.lblCercaPerUtente.Name = "lblCercaPerUtente"
        Me.lblCercaPerUtente.Size = New System.Drawing.Size(36, 13)
        Me.lblCercaPerUtente.TabIndex = 1
        Me.lblCercaPerUtente.Text = "Utente"
        '
        'cmbOperatore
        '
        Me.cmbOperatore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOperatore.FormattingEnabled = True
        Me.cmbOperatore.Location = New System.Drawing.Point(4, 40)
        Me.cmbOperatore.Name = "cmbOperatore"
        Me.cmbOperatore.Size = New System.Drawing.Size(280, 21)
        Me.cmbOperatore.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 68)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(156, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Postazione vendita (cassa)"
        '
        'txtPostazioneVendita
        '
        Me.txtPostazioneVendita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostazioneVendita.Location = New System.Drawing.Point(4, 84)
        Me.txtPostazioneVendita.Name = "txtPostazioneVendita"
        Me.txtPostazioneVendita.Size = New System.Drawing.Size(150, 22)
        Me.txtPostazioneVendita.TabIndex = 4
        '
        'btnApriElCasse
        '
        Me.btnApriElCasse.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriElCasse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriElCasse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriElCasse.Image = Global.ObveVik.My.Resources.Resources.w10_list_25px
        Me.btnApriElCasse.Location = New System.Drawing.Point(157, 82)
        Me.btnApriElCasse.Name = "btnApriElCasse"
        Me.btnApriElCasse.Size = New System.Drawing.Size(28, 26)
        Me.btnApriElCasse.TabIndex = 5
        Me.btnApriElCasse.UseVisualStyleBackColor = False
        '
        'lblNomeCassaCorrente
        '
        Me.lblNomeCassaCorrente.AutoSize = True
        Me.lblNomeCassaCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNomeCassaCorrente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeCassaCorrente.Location = New System.Drawing.Point(192, 88)
        Me.lblNomeCassaCorrente.Name = "lblNomeCassaCorrente"
        Me.lblNomeCassaCorrente.Size = New System.Drawing.Size(88, 13)
        Me.lblNomeCassaCorrente.TabIndex = 6
        Me.lblNomeCassaCorrente.TabStop = True
        Me.lblNomeCassaCorrente.Text = "Cassa corrente"
        '
        'panStatoFileXML
        '
        Me.panStatoFileXML.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panStatoFileXML.Controls.Add(Me.mnu_StatoFileXML)
        Me.panStatoFileXML.Controls.Add(Me.Panel7)
        Me.panStatoFileXML.Controls.Add(Me.Panel8)
        Me.panStatoFileXML.Controls.Add(Me.Panel6)
        Me.panStatoFileXML.Location = New System.Drawing.Point(6, 1053)
        Me.panStatoFileXML.Name = "panStatoFileXML"
        Me.panStatoFileXML.Size = New System.Drawing.Size(290, 125)
        Me.panStatoFileXML.TabIndex = 11
        '
        'mnu_StatoFileXML
        '
        Me.mnu_StatoFileXML.ActiveLinkColor = System.Drawing.Color.Yellow
        Me.mnu_StatoFileXML.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.mnu_StatoFileXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnu_StatoFileXML.Dock = System.Windows.Forms.DockStyle.Top
        Me.mnu_StatoFileXML.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_StatoFileXML.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.mnu_StatoFileXML.LinkColor = System.Drawing.Color.White
        Me.mnu_StatoFileXML.Location = New System.Drawing.Point(0, 0)
        Me.mnu_StatoFileXML.Name = "mnu_StatoFileXML"
        Me.mnu_StatoFileXML.Size = New System.Drawing.Size(290, 20)
        Me.mnu_StatoFileXML.TabIndex = 0
        Me.mnu_StatoFileXML.TabStop = True
        Me.mnu_StatoFileXML.Text = "  Stato fattura elettronica"
        Me.mnu_StatoFileXML.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.opzXMLCreato_SI)
        Me.Panel7.Controls.Add(Me.opzXMLCreato_NO)
        Me.Panel7.Controls.Add(Me.opzCreatoNoFiltro)
        Me.Panel7.Location = New System.Drawing.Point(0, 22)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(290, 32)
        Me.Panel7.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(4, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Creato"
        '
        'opzXMLCreato_SI
        '
        Me.opzXMLCreato_SI.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzXMLCreato_SI.BackColor = System.Drawing.Color.Transparent
        Me.opzXMLCreato_SI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzXMLCreato_SI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzXMLCreato_SI.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzXMLCreato_SI.ForeColor = System.Drawing.Color.Black
        Me.opzXMLCreato_SI.Location = New System.Drawing.Point(76, 4)
        Me.opzXMLCreato_SI.Name = "opzXMLCreato_SI"
        Me.opzXMLCreato_SI.Size = New System.Drawing.Size(68, 24)
        Me.opzXMLCreato_SI.TabIndex = 1
        Me.opzXMLCreato_SI.Text = "Sì"
        Me.opzXMLCreato_SI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzXMLCreato_SI.UseVisualStyleBackColor = False
        '
        'opzXMLCreato_NO
        '
        Me.opzXMLCreato_NO.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzXMLCreato_NO.BackColor = System.Drawing.Color.Transparent
        Me.opzXMLCreato_NO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzXMLCreato_NO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzXMLCreato_NO.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzXMLCreato_NO.ForeColor = System.Drawing.Color.Black
        Me.opzXMLCreato_NO.Location = New System.Drawing.Point(146, 4)
        Me.opzXMLCreato_NO.Name = "opzXMLCreato_NO"
        Me.opzXMLCreato_NO.Size = New System.Drawing.Size(68, 24)
        Me.opzXMLCreato_NO.TabIndex = 2
        Me.opzXMLCreato_NO.Text = "No"
        Me.opzXMLCreato_NO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzXMLCreato_NO.UseVisualStyleBackColor = False
        '
        'opzCreatoNoFiltro
        '
        Me.opzCreatoNoFiltro.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzCreatoNoFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzCreatoNoFiltro.Checked = True
        Me.opzCreatoNoFiltro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCreatoNoFiltro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzCreatoNoFiltro.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzCreatoNoFiltro.ForeColor = System.Drawing.Color.White
        Me.opzCreatoNoFiltro.Location = New System.Drawing.Point(216, 4)
        Me.opzCreatoNoFiltro.Name = "opzCreatoNoFiltro"
        Me.opzCreatoNoFiltro.Size = New System.Drawing.Size(70, 24)
        Me.opzCreatoNoFiltro.TabIndex = 3
        Me.opzCreatoNoFiltro.TabStop = True
        Me.opzCreatoNoFiltro.Text = "Tutti"
        Me.opzCreatoNoFiltro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzCreatoNoFiltro.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label18)
        Me.Panel8.Controls.Add(Me.opzXMLInviato_SI)
        Me.Panel8.Controls.Add(Me.opzXMLInviato_NO)
        Me.Panel8.Controls.Add(Me.opzInviatoNoFiltro)
        Me.Panel8.Location = New System.Drawing.Point(0, 56)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(290, 32)
        Me.Panel8.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(4, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Inviato"
        '
        'opzXMLInviato_SI
        '
        Me.opzXMLInviato_SI.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzXMLInviato_SI.BackColor = System.Drawing.Color.Transparent
        Me.opzXMLInviato_SI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzXMLInviato_SI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzXMLInviato_SI.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzXMLInviato_SI.ForeColor = System.Drawing.Color.Black
        Me.opzXMLInviato_SI.Location = New System.Drawing.Point(76, 4)
        Me.opzXMLInviato_SI.Name = "opzXMLInviato_SI"
        Me.opzXMLInviato_SI.Size = New System.Drawing.Size(68, 24)
        Me.opzXMLInviato_SI.TabIndex = 1
        Me.opzXMLInviato_SI.Text = "Sì"
        Me.opzXMLInviato_SI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzXMLInviato_SI.UseVisualStyleBackColor = False
        '
        'opzXMLInviato_NO
        '
        Me.opzXMLInviato_NO.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzXMLInviato_NO.BackColor = System.Drawing.Color.Transparent
        Me.opzXMLInviato_NO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzXMLInviato_NO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzXMLInviato_NO.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzXMLInviato_NO.ForeColor = System.Drawing.Color.Black
        Me.opzXMLInviato_NO.Location = New System.Drawing.Point(146, 4)
        Me.opzXMLInviato_NO.Name = "opzXMLInviato_NO"
        Me.opzXMLInviato_NO.Size = New System.Drawing.Size(68, 24)
        Me.opzXMLInviato_NO.TabIndex = 2
        Me.opzXMLInviato_NO.Text = "No"
        Me.opzXMLInviato_NO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzXMLInviato_NO.UseVisualStyleBackColor = False
        '
        'opzInviatoNoFiltro
        '
        Me.opzInviatoNoFiltro.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzInviatoNoFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzInviatoNoFiltro.Checked = True
        Me.opzInviatoNoFiltro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzInviatoNoFiltro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzInviatoNoFiltro.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzInviatoNoFiltro.ForeColor = System.Drawing.Color.White
        Me.opzInviatoNoFiltro.Location = New System.Drawing.Point(216, 4)
        Me.opzInviatoNoFiltro.Name = "opzInviatoNoFiltro"
        Me.opzInviatoNoFiltro.Size = New System.Drawing.Size(70, 24)
        Me.opzInviatoNoFiltro.TabIndex = 3
        Me.opzInviatoNoFiltro.TabStop = True
        Me.opzInviatoNoFiltro.Text = "Tutti"
        Me.opzInviatoNoFiltro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzInviatoNoFiltro.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.opzXMLConsegnato_SI)
        Me.Panel6.Controls.Add(Me.opzXMLConsegnato_NO)
        Me.Panel6.Controls.Add(Me.opzConsegnatoNoFiltro)
        Me.Panel6.Location = New System.Drawing.Point(0, 90)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(290, 32)
        Me.Panel6.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Consegnato"
        '
        'opzXMLConsegnato_SI
        '
        Me.opzXMLConsegnato_SI.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzXMLConsegnato_SI.BackColor = System.Drawing.Color.Transparent
        Me.opzXMLConsegnato_SI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzXMLConsegnato_SI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzXMLConsegnato_SI.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzXMLConsegnato_SI.ForeColor = System.Drawing.Color.Black
        Me.opzXMLConsegnato_SI.Location = New System.Drawing.Point(76, 4)
        Me.opzXMLConsegnato_SI.Name = "opzXMLConsegnato_SI"
        Me.opzXMLConsegnato_SI.Size = New System.Drawing.Size(68, 24)
        Me.opzXMLConsegnato_SI.TabIndex = 1
        Me.opzXMLConsegnato_SI.Text = "Sì"
        Me.opzXMLConsegnato_SI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzXMLConsegnato_SI.UseVisualStyleBackColor = False
        '
        'opzXMLConsegnato_NO
        '
        Me.opzXMLConsegnato_NO.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzXMLConsegnato_NO.BackColor = System.Drawing.Color.Transparent
        Me.opzXMLConsegnato_NO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzXMLConsegnato_NO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzXMLConsegnato_NO.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzXMLConsegnato_NO.ForeColor = System.Drawing.Color.Black
        Me.opzXMLConsegnato_NO.Location = New System.Drawing.Point(146, 4)
        Me.opzXMLConsegnato_NO.Name = "opzXMLConsegnato_NO"
        Me.opzXMLConsegnato_NO.Size = New System.Drawing.Size(68, 24)
        Me.opzXMLConsegnato_NO.TabIndex = 2
        Me.opzXMLConsegnato_NO.Text = "No"
        Me.opzXMLConsegnato_NO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzXMLConsegnato_NO.UseVisualStyleBackColor = False
        '
        'opzConsegnatoNoFiltro
        '
        Me.opzConsegnatoNoFiltro.Appearance = System.Windows.Forms.Appearance.Button
        Me.opzConsegnatoNoFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzConsegnatoNoFiltro.Checked = True
        Me.opzConsegnatoNoFiltro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzConsegnatoNoFiltro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.opzConsegnatoNoFiltro.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzConsegnatoNoFiltro.ForeColor = System.Drawing.Color.White
        Me.opzConsegnatoNoFiltro.Location = New System.Drawing.Point(216, 4)
        Me.opzConsegnatoNoFiltro.Name = "opzConsegnatoNoFiltro"
        Me.opzConsegnatoNoFiltro.Size = New System.Drawing.Size(70, 24)
        Me.opzConsegnatoNoFiltro.TabIndex = 3
        Me.opzConsegnatoNoFiltro.TabStop = True
        Me.opzConsegnatoNoFiltro.Text = "Tutti"
        Me.opzConsegnatoNoFiltro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opzConsegnatoNoFiltro.UseVisualStyleBackColor = False
        '
        'panDataProduzLotto
        '
        Me.panDataProduzLotto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panDataProduzLotto.Controls.Add(Me.mnu_ImpostaDataProdLotto)
        Me.panDataProduzLotto.Controls.Add(Me.chkDataProdLottoUgualeDataDoc)
        Me.panDataProduzLotto.Location = New System.Drawing.Point(6, 1184)
        Me.panDataProduzLotto.Name = "panDataProduzLotto"
        Me.panDataProduzLotto.Size = New System.Drawing.Size(290, 60)
        Me.panDataProduzLotto.TabIndex = 12
        Me.panDataProduzLotto.Visible = False
        '
        'mnu_ImpostaDataProdLotto
        '
        Me.mnu_ImpostaDataProdLotto.ActiveLinkColor = System.Drawing.Color.Yellow
        Me.mnu_ImpostaDataProdLotto.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.mnu_ImpostaDataProdLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mnu_ImpostaDataProdLotto.Dock = System.Windows.Forms.DockStyle.Top
        Me.mnu_ImpostaDataProdLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnu_ImpostaDataProdLotto.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.mnu_ImpostaDataProdLotto.LinkColor = System.Drawing.Color.White
        Me.mnu_ImpostaDataProdLotto.Location = New System.Drawing.Point(0, 0)
        Me.mnu_ImpostaDataProdLotto.Name = "mnu_ImpostaDataProdLotto"
        Me.mnu_ImpostaDataProdLotto.Size = New System.Drawing.Size(290, 20)
        Me.mnu_ImpostaDataProdLotto.TabIndex = 0
        Me.mnu_ImpostaDataProdLotto.TabStop = True
        Me.mnu_ImpostaDataProdLotto.Text = "  Data produzione lotti"
        Me.mnu_ImpostaDataProdLotto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkDataProdLottoUgualeDataDoc
        '
        Me.chkDataProdLottoUgualeDataDoc.AutoSize = True
        Me.chkDataProdLottoUgualeDataDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDataProdLottoUgualeDataDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDataProdLottoUgualeDataDoc.Location = New System.Drawing.Point(4, 32)
        Me.chkDataProdLottoUgualeDataDoc.Name = "chkDataProdLottoUgualeDataDoc"
        Me.chkDataProdLottoUgualeDataDoc.Size = New System.Drawing.Size(260, 17)
        Me.chkDataProdLottoUgualeDataDoc.TabIndex = 1
        Me.chkDataProdLottoUgualeDataDoc.Text = "Data prod. lotto uguale a data documento"
        Me.chkDataProdLottoUgualeDataDoc.UseVisualStyleBackColor = True
        '
        'btnGeneraDDT
        '
        Me.btnGeneraDDT.BackColor = System.Drawing.Color.GhostWhite
        Me.btnGeneraDDT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGeneraDDT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGeneraDDT.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGeneraDDT.ForeColor = System.Drawing.Color.Black
        Me.btnGeneraDDT.Image = Global.ObveVik.My.Resources.Resources.w10_btnDDt_32px
        Me.btnGeneraDDT.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGeneraDDT.Location = New System.Drawing.Point(4, 4)
        Me.btnGeneraDDT.Name = "btnGeneraDDT"
        Me.btnGeneraDDT.Size = New System.Drawing.Size(118, 48)
        Me.btnGeneraDDT.TabIndex = 0
        Me.btnGeneraDDT.Text = "Genera D.D.T."
        Me.btnGeneraDDT.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGeneraDDT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGeneraDDT.UseVisualStyleBackColor = False
        '
        'btnGeneraFatt
        '
        Me.btnGeneraFatt.BackColor = System.Drawing.Color.GhostWhite
        Me.btnGeneraFatt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGeneraFatt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGeneraFatt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGeneraFatt.ForeColor = System.Drawing.Color.Black
        Me.btnGeneraFatt.Image = Global.ObveVik.My.Resources.Resources.w10_btnfattura_immediata_32px
        Me.btnGeneraFatt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGeneraFatt.Location = New System.Drawing.Point(124, 4)
        Me.btnGeneraFatt.Name = "btnGeneraFatt"
        Me.btnGeneraFatt.Size = New System.Drawing.Size(118, 48)
        Me.btnGeneraFatt.TabIndex = 1
        Me.btnGeneraFatt.Text = "Genera Fattura"
        Me.btnGeneraFatt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGeneraFatt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGeneraFatt.UseVisualStyleBackColor = False
        '
        'btnGeneraFattAcq
        '
        Me.btnGeneraFattAcq.BackColor = System.Drawing.Color.GhostWhite
        Me.btnGeneraFattAcq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGeneraFattAcq.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGeneraFattAcq.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGeneraFattAcq.ForeColor = System.Drawing.Color.Black
        Me.btnGeneraFattAcq.Image = Global.ObveVik.My.Resources.Resources.w10_btnDDtCaricoMag_32px
        Me.btnGeneraFattAcq.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGeneraFattAcq.Location = New System.Drawing.Point(244, 4)
        Me.btnGeneraFattAcq.Name = "btnGeneraFattAcq"
        Me.btnGeneraFattAcq.Size = New System.Drawing.Size(118, 48)
        Me.btnGeneraFattAcq.TabIndex = 2
        Me.btnGeneraFattAcq.Text = "Genera Fatt. Acquisto"
        Me.btnGeneraFattAcq.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGeneraFattAcq.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGeneraFattAcq.UseVisualStyleBackColor = False
        '
        'btnGeneraSkedaIntervento
        '
        Me.btnGeneraSkedaIntervento.BackColor = System.Drawing.Color.GhostWhite
        Me.btnGeneraSkedaIntervento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGeneraSkedaIntervento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGeneraSkedaIntervento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGeneraSkedaIntervento.ForeColor = System.Drawing.Color.Black
        Me.btnGeneraSkedaIntervento.Image = Global.ObveVik.My.Resources.Resources.w10_btn_SchedaIntervento_32px
        Me.btnGeneraSkedaIntervento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGeneraSkedaIntervento.Location = New System.Drawing.Point(364, 4)
        Me.btnGeneraSkedaIntervento.Name = "btnGeneraSkedaIntervento"
        Me.btnGeneraSkedaIntervento.Size = New System.Drawing.Size(118, 48)
        Me.btnGeneraSkedaIntervento.TabIndex = 3
        Me.btnGeneraSkedaIntervento.Text = "Genera Scheda Int."
        Me.btnGeneraSkedaIntervento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGeneraSkedaIntervento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGeneraSkedaIntervento.UseVisualStyleBackColor = False
        '
        'btnGeneraNotaDiCredito
        '
        Me.btnGeneraNotaDiCredito.BackColor = System.Drawing.Color.GhostWhite
        Me.btnGeneraNotaDiCredito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGeneraNotaDiCredito.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGeneraNotaDiCredito.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGeneraNotaDiCredito.ForeColor = System.Drawing.Color.Black
        Me.btnGeneraNotaDiCredito.Image = Global.ObveVik.My.Resources.Resources.w10_file_invoice_32px
        Me.btnGeneraNotaDiCredito.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGeneraNotaDiCredito.Location = New System.Drawing.Point(484, 4)
        Me.btnGeneraNotaDiCredito.Name = "btnGeneraNotaDiCredito"
        Me.btnGeneraNotaDiCredito.Size = New System.Drawing.Size(118, 48)
        Me.btnGeneraNotaDiCredito.TabIndex = 4
        Me.btnGeneraNotaDiCredito.Text = "Genera Nota Credito"
        Me.btnGeneraNotaDiCredito.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGeneraNotaDiCredito.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGeneraNotaDiCredito.UseVisualStyleBackColor = False
        '
        'btnFattPA
        '
        Me.btnFattPA.BackColor = System.Drawing.Color.GhostWhite
        Me.btnFattPA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFattPA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFattPA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFattPA.ForeColor = System.Drawing.Color.Black
        Me.btnFattPA.Image = Global.ObveVik.My.Resources.Resources.w10_xml_transformer_32px
        Me.btnFattPA.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFattPA.Location = New System.Drawing.Point(604, 4)
        Me.btnFattPA.Name = "btnFattPA"
        Me.btnFattPA.Size = New System.Drawing.Size(118, 48)
        Me.btnFattPA.TabIndex = 5
        Me.btnFattPA.Text = "Fattura Elettronica"
        Me.btnFattPA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFattPA.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnFattPA.UseVisualStyleBackColor = False
        '
        'btnAggStatoInvio
        '
        Me.btnAggStatoInvio.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggStatoInvio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggStatoInvio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggStatoInvio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggStatoInvio.ForeColor = System.Drawing.Color.Black
        Me.btnAggStatoInvio.Image = Global.ObveVik.My.Resources.Resources.w10_refresh_32px
        Me.btnAggStatoInvio.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAggStatoInvio.Location = New System.Drawing.Point(724, 4)
        Me.btnAggStatoInvio.Name = "btnAggStatoInvio"
        Me.btnAggStatoInvio.Size = New System.Drawing.Size(118, 48)
        Me.btnAggStatoInvio.TabIndex = 6
        Me.btnAggStatoInvio.Text = "Aggiorna Stato SDI"
        Me.btnAggStatoInvio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAggStatoInvio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAggStatoInvio.UseVisualStyleBackColor = False
        '
        'btnInviaMail
        '
        Me.btnInviaMail.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInviaMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInviaMail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInviaMail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInviaMail.ForeColor = System.Drawing.Color.Black
        Me.btnInviaMail.Image = Global.ObveVik.My.Resources.Resources.w10_send_email_32px
        Me.btnInviaMail.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnInviaMail.Location = New System.Drawing.Point(844, 4)
        Me.btnInviaMail.Name = "btnInviaMail"
        Me.btnInviaMail.Size = New System.Drawing.Size(118, 48)
        Me.btnInviaMail.TabIndex = 7
        Me.btnInviaMail.Text = "Invia E-mail"
        Me.btnInviaMail.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnInviaMail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnInviaMail.UseVisualStyleBackColor = False
        '
        'PanelTotali
        '
        Me.PanelTotali.BackColor = System.Drawing.Color.White
        Me.PanelTotali.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTotali.Controls.Add(Me.Label5)
        Me.PanelTotali.Controls.Add(Me.lblTotImponibile)
        Me.PanelTotali.Controls.Add(Me.Label3)
        Me.PanelTotali.Controls.Add(Me.lblTotIVA)
        Me.PanelTotali.Controls.Add(Me.lblTotIvato)
        Me.PanelTotali.Controls.Add(Me.lblTotaleFatt)
        Me.PanelTotali.Controls.Add(Me.Label13)
        Me.PanelTotali.Location = New System.Drawing.Point(3, 3)
        Me.PanelTotali.Name = "PanelTotali"
        Me.PanelTotali.Size = New System.Drawing.Size(396, 64)
        Me.PanelTotali.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Tot. Imponibile"
        '
        'lblTotImponibile
        '
        Me.lblTotImponibile.AutoSize = False
        Me.lblTotImponibile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotImponibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotImponibile.Location = New System.Drawing.Point(4, 19)
        Me.lblTotImponibile.Name = "lblTotImponibile"
        Me.lblTotImponibile.Size = New System.Drawing.Size(124, 24)
        Me.lblTotImponibile.TabIndex = 1
        Me.lblTotImponibile.Text = "0,00"
        Me.lblTotImponibile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(134, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Tot. IVA"
        '
        'lblTotIVA
        '
        Me.lblTotIVA.AutoSize = False
        Me.lblTotIVA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotIVA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIVA.Location = New System.Drawing.Point(134, 19)
        Me.lblTotIVA.Name = "lblTotIVA"
        Me.lblTotIVA.Size = New System.Drawing.Size(124, 24)
        Me.lblTotIVA.TabIndex = 3
        Me.lblTotIVA.Text = "0,00"
        Me.lblTotIVA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotIvato
        '
        Me.lblTotIvato.AutoSize = True
        Me.lblTotIvato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIvato.Location = New System.Drawing.Point(264, 3)
        Me.lblTotIvato.Name = "lblTotIvato"
        Me.lblTotIvato.Size = New System.Drawing.Size(60, 13)
        Me.lblTotIvato.TabIndex = 4
        Me.lblTotIvato.Text = "Tot. Ivato"
        '
        'lblTotaleFatt
        '
        Me.lblTotaleFatt.AutoSize = False
        Me.lblTotaleFatt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotaleFatt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotaleFatt.Location = New System.Drawing.Point(264, 19)
        Me.lblTotaleFatt.Name = "lblTotaleFatt"
        Me.lblTotaleFatt.Size = New System.Drawing.Size(124, 24)
        Me.lblTotaleFatt.TabIndex = 5
        Me.lblTotaleFatt.Text = "0,00"
        Me.lblTotaleFatt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(180, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Totali dei documenti in elenco"
        '
        'pan_Costi_Ricavi
        '
        Me.pan_Costi_Ricavi.BackColor = System.Drawing.Color.White
        Me.pan_Costi_Ricavi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Costi_Ricavi.Controls.Add(Me.Label7)
        Me.pan_Costi_Ricavi.Controls.Add(Me.lblTotaleCosto)
        Me.pan_Costi_Ricavi.Controls.Add(Me.Label4)
        Me.pan_Costi_Ricavi.Controls.Add(Me.lblTotaleRicavo)
        Me.pan_Costi_Ricavi.Controls.Add(Me.Label12)
        Me.pan_Costi_Ricavi.Controls.Add(Me.lblPercRicavo)
        Me.pan_Costi_Ricavi.Location = New System.Drawing.Point(402, 3)
        Me.pan_Costi_Ricavi.Name = "pan_Costi_Ricavi"
        Me.pan_Costi_Ricavi.Size = New System.Drawing.Size(396, 64)
        Me.pan_Costi_Ricavi.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Tot. Costo"
        '
        'lblTotaleCosto
        '
        Me.lblTotaleCosto.AutoSize = False
        Me.lblTotaleCosto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotaleCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotaleCosto.Location = New System.Drawing.Point(4, 19)
        Me.lblTotaleCosto.Name = "lblTotaleCosto"
        Me.lblTotaleCosto.Size = New System.Drawing.Size(124, 24)
        Me.lblTotaleCosto.TabIndex = 1
        Me.lblTotaleCosto.Text = "0,00"
        Me.lblTotaleCosto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(134, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Tot. Ricavo"
        '
        'lblTotaleRicavo
        '
        Me.lblTotaleRicavo.AutoSize = False
        Me.lblTotaleRicavo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotaleRicavo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotaleRicavo.Location = New System.Drawing.Point(134, 19)
        Me.lblTotaleRicavo.Name = "lblTotaleRicavo"
        Me.lblTotaleRicavo.Size = New System.Drawing.Size(124, 24)
        Me.lblTotaleRicavo.TabIndex = 3
        Me.lblTotaleRicavo.Text = "0,00"
        Me.lblTotaleRicavo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(264, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "% Ricavo"
        '
        'lblPercRicavo
        '
        Me.lblPercRicavo.AutoSize = False
        Me.lblPercRicavo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPercRicavo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercRicavo.Location = New System.Drawing.Point(264, 19)
        Me.lblPercRicavo.Name = "lblPercRicavo"
        Me.lblPercRicavo.Size = New System.Drawing.Size(124, 24)
        Me.lblPercRicavo.TabIndex = 5
        Me.lblPercRicavo.Text = "0,00"
        Me.lblPercRicavo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNumDoc
        '
        Me.lblNumDoc.AutoSize = True
        Me.lblNumDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumDoc.Location = New System.Drawing.Point(804, 6)
        Me.lblNumDoc.Name = "lblNumDoc"
        Me.lblNumDoc.Size = New System.Drawing.Size(60, 13)
        Me.lblNumDoc.TabIndex = 2
        Me.lblNumDoc.Text = "N° Doc.: 0"
        '
        'chkAttivaPaginazione
        '
        Me.chkAttivaPaginazione.AutoSize = True
        Me.chkAttivaPaginazione.Checked = True
        Me.chkAttivaPaginazione.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAttivaPaginazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAttivaPaginazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAttivaPaginazione.Location = New System.Drawing.Point(804, 28)
        Me.chkAttivaPaginazione.Name = "chkAttivaPaginazione"
        Me.chkAttivaPaginazione.Size = New System.Drawing.Size(86, 17)
        Me.chkAttivaPaginazione.TabIndex = 3
        Me.chkAttivaPaginazione.Text = "Paginazione"
        Me.chkAttivaPaginazione.UseVisualStyleBackColor = True
        '
        'btnStampaElenco
        '
        Me.btnStampaElenco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStampaElenco.BackColor = System.Drawing.Color.GhostWhite
        Me.btnStampaElenco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStampaElenco.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStampaElenco.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampaElenco.ForeColor = System.Drawing.Color.Black
        Me.btnStampaElenco.Image = Global.ObveVik.My.Resources.Resources.w10_print_file_32px
        Me.btnStampaElenco.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnStampaElenco.Location = New System.Drawing.Point(900, 6)
        Me.btnStampaElenco.Name = "btnStampaElenco"
        Me.btnStampaElenco.Size = New System.Drawing.Size(78, 58)
        Me.btnStampaElenco.TabIndex = 4
        Me.btnStampaElenco.Text = "Stampa elenco"
        Me.btnStampaElenco.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnStampaElenco.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnStampaElenco.UseVisualStyleBackColor = False
        '
        'btnPrimo
        '
        Me.btnPrimo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPrimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrimo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrimo.Image = Global.ObveVik.My.Resources.Resources.w10_arrow_skip_to_start_25px
        Me.btnPrimo.Location = New System.Drawing.Point(4, 2)
        Me.btnPrimo.Name = "btnPrimo"
        Me.btnPrimo.Size = New System.Drawing.Size(28, 26)
        Me.btnPrimo.TabIndex = 0
        Me.btnPrimo.UseVisualStyleBackColor = False
        '
        'btnPrecedente
        '
        Me.btnPrecedente.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPrecedente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrecedente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrecedente.Image = Global.ObveVik.My.Resources.Resources.w10_arrow_sort_left_25px
        Me.btnPrecedente.Location = New System.Drawing.Point(34, 2)
        Me.btnPrecedente.Name = "btnPrecedente"
        Me.btnPrecedente.Size = New System.Drawing.Size(28, 26)
        Me.btnPrecedente.TabIndex = 1
        Me.btnPrecedente.UseVisualStyleBackColor = False
        '
        'lblPageStart
        '
        Me.lblPageStart.AutoSize = False
        Me.lblPageStart.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPageStart.Location = New System.Drawing.Point(66, 8)
        Me.lblPageStart.Name = "lblPageStart"
        Me.lblPageStart.Size = New System.Drawing.Size(30, 15)
        Me.lblPageStart.TabIndex = 2
        Me.lblPageStart.Text = "1"
        Me.lblPageStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(98, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(20, 13)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "di"
        '
        'lblTotRows
        '
        Me.lblTotRows.AutoSize = False
        Me.lblTotRows.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotRows.Location = New System.Drawing.Point(116, 8)
        Me.lblTotRows.Name = "lblTotRows"
        Me.lblTotRows.Size = New System.Drawing.Size(40, 15)
        Me.lblTotRows.TabIndex = 4
        Me.lblTotRows.Text = "1"
        '
        'btnSuccessivo
        '
        Me.btnSuccessivo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSuccessivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSuccessivo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSuccessivo.Image = Global.ObveVik.My.Resources.Resources.w10_arrow_sort_right_25px
        Me.btnSuccessivo.Location = New System.Drawing.Point(158, 2)
        Me.btnSuccessivo.Name = "btnSuccessivo"
        Me.btnSuccessivo.Size = New System.Drawing.Size(28, 26)
        Me.btnSuccessivo.TabIndex = 5
        Me.btnSuccessivo.UseVisualStyleBackColor = False
        '
        'btnUltimo
        '
        Me.btnUltimo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnUltimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUltimo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUltimo.Image = Global.ObveVik.My.Resources.Resources.w10_arrow_end_25px
        Me.btnUltimo.Location = New System.Drawing.Point(188, 2)
        Me.btnUltimo.Name = "btnUltimo"
        Me.btnUltimo.Size = New System.Drawing.Size(28, 26)
        Me.btnUltimo.TabIndex = 6
        Me.btnUltimo.UseVisualStyleBackColor = False
        '
        'IDDocumento
        '
        Me.IDDocumento.DataPropertyName = "IDDocumento"
        Me.IDDocumento.HeaderText = "IDDocumento"
        Me.IDDocumento.Name = "IDDocumento"
        Me.IDDocumento.ReadOnly = True
        Me.IDDocumento.Visible = False
        Me.IDDocumento.Width = 60
        '
        'TipoDocumento
        '
        Me.TipoDocumento.DataPropertyName = "TipoDocumento"
        Me.TipoDocumento.HeaderText = "Tipo Doc."
        Me.TipoDocumento.Name = "TipoDocumento"
        Me.TipoDocumento.ReadOnly = True
        Me.TipoDocumento.Visible = False
        Me.TipoDocumento.Width = 50
        '
        'IDAzienda
        '
        Me.IDAzienda.DataPropertyName = "IDAzienda"
        Me.IDAzienda.HeaderText = "IDAzienda"
        Me.IDAzienda.Name = "IDAzienda"
        Me.IDAzienda.ReadOnly = True
        Me.IDAzienda.Visible = False
        Me.IDAzienda.Width = 50
        '
        'IDAnagrafica
        '
        Me.IDAnagrafica.DataPropertyName = "IDAnagrafica"
        Me.IDAnagrafica.HeaderText = "IDAnagrafica"
        Me.IDAnagrafica.Name = "IDAnagrafica"
        Me.IDAnagrafica.ReadOnly = True
        Me.IDAnagrafica.Visible = False
        Me.IDAnagrafica.Width = 50
        '
        'IDUtente
        '
        Me.IDUtente.DataPropertyName = "IDUtente"
        Me.IDUtente.HeaderText = "IDUtente"
        Me.IDUtente.Name = "IDUtente"
        Me.IDUtente.ReadOnly = True
        Me.IDUtente.Visible = False
        Me.IDUtente.Width = 50
        '
        'IDAgente
        '
        Me.IDAgente.DataPropertyName = "IDAgente"
        Me.IDAgente.HeaderText = "IDAgente"
        Me.IDAgente.Name = "IDAgente"
        Me.IDAgente.ReadOnly = True
        Me.IDAgente.Visible = False
        Me.IDAgente.Width = 50
        '
        'IDTipoDocGenerato
        '
        Me.IDTipoDocGenerato.DataPropertyName = "IDTipoDocGenerato"
        Me.IDTipoDocGenerato.HeaderText = "IDTipoDocGenerato"
        Me.IDTipoDocGenerato.Name = "IDTipoDocGenerato"
        Me.IDTipoDocGenerato.ReadOnly = True
        Me.IDTipoDocGenerato.Visible = False
        Me.IDTipoDocGenerato.Width = 50
        '
        'Numerazione
        '
        Me.Numerazione.DataPropertyName = "Numerazione"
        Me.Numerazione.HeaderText = "N. Doc."
        Me.Numerazione.Name = "Numerazione"
        Me.Numerazione.ReadOnly = True
        Me.Numerazione.Width = 75
        '
        'DataDocumento
        '
        Me.DataDocumento.DataPropertyName = "DataDocumento"
        Me.DataDocumento.DefaultCellStyle = StileDate
        Me.DataDocumento.HeaderText = "Data Doc."
        Me.DataDocumento.Name = "DataDocumento"
        Me.DataDocumento.ReadOnly = True
        Me.DataDocumento.Width = 80
        '
        'CodDocumento
        '
        Me.CodDocumento.DataPropertyName = "CodDocumento"
        Me.CodDocumento.HeaderText = "Cod. Doc."
        Me.CodDocumento.Name = "CodDocumento"
        Me.CodDocumento.ReadOnly = True
        Me.CodDocumento.Visible = False
        Me.CodDocumento.Width = 70
        '
        'DescrizioneDoc
        '
        Me.DescrizioneDoc.DataPropertyName = "DescrizioneDoc"
        Me.DescrizioneDoc.HeaderText = "Documento"
        Me.DescrizioneDoc.Name = "DescrizioneDoc"
        Me.DescrizioneDoc.ReadOnly = True
        Me.DescrizioneDoc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DescrizioneDoc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DescrizioneDoc.Width = 170
        '
        'RagSociale_Nominativo
        '
        Me.RagSociale_Nominativo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.RagSociale_Nominativo.DataPropertyName = "RagSociale_Nominativo"
        Me.RagSociale_Nominativo.HeaderText = "Nominativo"
        Me.RagSociale_Nominativo.MinimumWidth = 150
        Me.RagSociale_Nominativo.Name = "RagSociale_Nominativo"
        Me.RagSociale_Nominativo.ReadOnly = True
        Me.RagSociale_Nominativo.Width = 220
        '
        'NumFattFornitore
        '
        Me.NumFattFornitore.DataPropertyName = "NumFattFornitore"
        Me.NumFattFornitore.HeaderText = "N. Fatt. Forn."
        Me.NumFattFornitore.Name = "NumFattFornitore"
        Me.NumFattFornitore.ReadOnly = True
        Me.NumFattFornitore.Visible = False
        Me.NumFattFornitore.Width = 90
        '
        'DataFattFornitore
        '
        Me.DataFattFornitore.DataPropertyName = "DataFattFornitore"
        Me.DataFattFornitore.DefaultCellStyle = StileDate
        Me.DataFattFornitore.HeaderText = "Data Fatt. Forn."
        Me.DataFattFornitore.Name = "DataFattFornitore"
        Me.DataFattFornitore.ReadOnly = True
        Me.DataFattFornitore.Visible = False
        Me.DataFattFornitore.Width = 90
        '
        'NumDDT
        '
        Me.NumDDT.DataPropertyName = "NumDDT"
        Me.NumDDT.HeaderText = "N. D.D.T."
        Me.NumDDT.Name = "NumDDT"
        Me.NumDDT.ReadOnly = True
        Me.NumDDT.Visible = False
        Me.NumDDT.Width = 80
        '
        'DataDDT
        '
        Me.DataDDT.DataPropertyName = "DataDDT"
        Me.DataDDT.DefaultCellStyle = StileDate
        Me.DataDDT.HeaderText = "Data D.D.T."
        Me.DataDDT.Name = "DataDDT"
        Me.DataDDT.ReadOnly = True
        Me.DataDDT.Visible = False
        Me.DataDDT.Width = 80
        '
        'Col_RifOrdine
        '
        Me.Col_RifOrdine.DataPropertyName = "RifOrdine"
        Me.Col_RifOrdine.HeaderText = "Rif. Ordine"
        Me.Col_RifOrdine.Name = "Col_RifOrdine"
        Me.Col_RifOrdine.ReadOnly = True
        Me.Col_RifOrdine.Visible = False
        Me.Col_RifOrdine.Width = 90
        '
        'col_Targa
        '
        Me.col_Targa.DataPropertyName = "Targa"
        Me.col_Targa.HeaderText = "Targa"
        Me.col_Targa.Name = "col_Targa"
        Me.col_Targa.ReadOnly = True
        Me.col_Targa.Visible = False
        Me.col_Targa.Width = 80
        '
        'Col_Telaio
        '
        Me.Col_Telaio.DataPropertyName = "Telaio"
        Me.Col_Telaio.HeaderText = "Telaio"
        Me.Col_Telaio.Name = "Col_Telaio"
        Me.Col_Telaio.ReadOnly = True
        Me.Col_Telaio.Visible = False
        Me.Col_Telaio.Width = 110
        '
        'colKmPercorsi
        '
        Me.colKmPercorsi.DataPropertyName = "KmPercorsi"
        Me.colKmPercorsi.HeaderText = "Km"
        Me.colKmPercorsi.Name = "colKmPercorsi"
        Me.colKmPercorsi.ReadOnly = True
        Me.colKmPercorsi.Visible = False
        Me.colKmPercorsi.Width = 60
        '
        'colMarca
        '
        Me.colMarca.DataPropertyName = "Marca"
        Me.colMarca.HeaderText = "Marca"
        Me.colMarca.Name = "colMarca"
        Me.colMarca.ReadOnly = True
        Me.colMarca.Visible = False
        Me.colMarca.Width = 80
        '
        'colModello
        '
        Me.colModello.DataPropertyName = "ModelloAutomezzo"
        Me.colModello.HeaderText = "Modello"
        Me.colModello.Name = "colModello"
        Me.colModello.ReadOnly = True
        Me.colModello.Visible = False
        Me.colModello.Width = 90
        '
        'Piva
        '
        Me.Piva.DataPropertyName = "Piva"
        Me.Piva.HeaderText = "P. IVA"
        Me.Piva.Name = "Piva"
        Me.Piva.ReadOnly = True
        Me.Piva.Visible = False
        Me.Piva.Width = 90
        '
        'CodiceFiscale
        '
        Me.CodiceFiscale.DataPropertyName = "CodiceFiscale"
        Me.CodiceFiscale.HeaderText = "Cod. Fiscale"
        Me.CodiceFiscale.Name = "CodiceFiscale"
        Me.CodiceFiscale.ReadOnly = True
        Me.CodiceFiscale.Visible = False
        Me.CodiceFiscale.Width = 110
        '
        'AnnoDocumento
        '
        Me.AnnoDocumento.DataPropertyName = "AnnoDocumento"
        Me.AnnoDocumento.HeaderText = "Anno"
        Me.AnnoDocumento.Name = "AnnoDocumento"
        Me.AnnoDocumento.ReadOnly = True
        Me.AnnoDocumento.Visible = False
        Me.AnnoDocumento.Width = 50
        '
        'ModalitàPagamento
        '
        Me.ModalitàPagamento.DataPropertyName = "ModalitàPagamento"
        Me.ModalitàPagamento.HeaderText = "Pagamento"
        Me.ModalitàPagamento.Name = "ModalitàPagamento"
        Me.ModalitàPagamento.ReadOnly = True
        Me.ModalitàPagamento.Width = 140
        '
        'TotaleImponibile
        '
        Me.TotaleImponibile.DataPropertyName = "TotaleImponibile"
        Me.TotaleImponibile.DefaultCellStyle = StileImporti
        Me.TotaleImponibile.HeaderText = "Imponibile"
        Me.TotaleImponibile.Name = "TotaleImponibile"
        Me.TotaleImponibile.ReadOnly = True
        Me.TotaleImponibile.Width = 90
        '
        'TotaleIVA
        '
        Me.TotaleIVA.DataPropertyName = "TotaleIVA"
        Me.TotaleIVA.DefaultCellStyle = StileImporti
        Me.TotaleIVA.HeaderText = "IVA"
        Me.TotaleIVA.Name = "TotaleIVA"
        Me.TotaleIVA.ReadOnly = True
        Me.TotaleIVA.Width = 80
        '
        'TotaleIvato
        '
        Me.TotaleIvato.DataPropertyName = "TotaleIvato"
        Me.TotaleIvato.DefaultCellStyle = StileImporti
        Me.TotaleIvato.HeaderText = "Totale"
        Me.TotaleIvato.Name = "TotaleIvato"
        Me.TotaleIvato.ReadOnly = True
        Me.TotaleIvato.Width = 90
        '
        'NettoAPagare
        '
        Me.NettoAPagare.DataPropertyName = "NettoAPagare"
        Me.NettoAPagare.DefaultCellStyle = StileImporti
        Me.NettoAPagare.HeaderText = "Netto a Pagare"
        Me.NettoAPagare.Name = "NettoAPagare"
        Me.NettoAPagare.ReadOnly = True
        Me.NettoAPagare.Visible = False
        Me.NettoAPagare.Width = 90
        '
        'TotaleCosto
        '
        Me.TotaleCosto.DataPropertyName = "TotaleCosto"
        Me.TotaleCosto.DefaultCellStyle = StileImporti
        Me.TotaleCosto.HeaderText = "Costo"
        Me.TotaleCosto.Name = "TotaleCosto"
        Me.TotaleCosto.ReadOnly = True
        Me.TotaleCosto.Visible = False
        Me.TotaleCosto.Width = 80
        '
        'TotaleRicavo
        '
        Me.TotaleRicavo.DataPropertyName = "TotaleRicavo"
        Me.TotaleRicavo.DefaultCellStyle = StileImporti
        Me.TotaleRicavo.HeaderText = "Ricavo"
        Me.TotaleRicavo.Name = "TotaleRicavo"
        Me.TotaleRicavo.ReadOnly = True
        Me.TotaleRicavo.Visible = False
        Me.TotaleRicavo.Width = 80
        '
        'colPercentualeRicavo
        '
        Me.colPercentualeRicavo.DataPropertyName = "PercRicavo"
        Me.colPercentualeRicavo.DefaultCellStyle = StileImporti
        Me.colPercentualeRicavo.HeaderText = "% Ricavo"
        Me.colPercentualeRicavo.Name = "colPercentualeRicavo"
        Me.colPercentualeRicavo.ReadOnly = True
        Me.colPercentualeRicavo.Visible = False
        Me.colPercentualeRicavo.Width = 60
        '
        'percSuImponRitAcc
        '
        Me.percSuImponRitAcc.DataPropertyName = "percSuImponRitAcc"
        Me.percSuImponRitAcc.HeaderText = "% Imp. Rit. Acc."
        Me.percSuImponRitAcc.Name = "percSuImponRitAcc"
        Me.percSuImponRitAcc.ReadOnly = True
        Me.percSuImponRitAcc.Visible = False
        Me.percSuImponRitAcc.Width = 60
        '
        'RitAcconto
        '
        Me.RitAcconto.DataPropertyName = "RitAcconto"
        Me.RitAcconto.DefaultCellStyle = StileImporti
        Me.RitAcconto.HeaderText = "Rit. Acconto"
        Me.RitAcconto.Name = "RitAcconto"
        Me.RitAcconto.ReadOnly = True
        Me.RitAcconto.Visible = False
        Me.RitAcconto.Width = 80
        '
        'Acconto
        '
        Me.Acconto.DataPropertyName = "Acconto"
        Me.Acconto.DefaultCellStyle = StileImporti
        Me.Acconto.HeaderText = "Acconto"
        Me.Acconto.Name = "Acconto"
        Me.Acconto.ReadOnly = True
        Me.Acconto.Visible = False
        Me.Acconto.Width = 80
        '
        'TotaleSaldato
        '
        Me.TotaleSaldato.DataPropertyName = "TotaleSaldato"
        Me.TotaleSaldato.DefaultCellStyle = StileImporti
        Me.TotaleSaldato.HeaderText = "Saldato"
        Me.TotaleSaldato.Name = "TotaleSaldato"
        Me.TotaleSaldato.ReadOnly = True
        Me.TotaleSaldato.Visible = False
        Me.TotaleSaldato.Width = 80
        '
        'TotaleSaldoResiduo
        '
        Me.TotaleSaldoResiduo.DataPropertyName = "TotaleSaldoResiduo"
        Me.TotaleSaldoResiduo.DefaultCellStyle = StileImporti
        Me.TotaleSaldoResiduo.HeaderText = "Residuo"
        Me.TotaleSaldoResiduo.Name = "TotaleSaldoResiduo"
        Me.TotaleSaldoResiduo.ReadOnly = True
        Me.TotaleSaldoResiduo.Visible = False
        Me.TotaleSaldoResiduo.Width = 80
        '
        'Contante
        '
        Me.Contante.DataPropertyName = "Contante"
        Me.Contante.DefaultCellStyle = StileImporti
        Me.Contante.HeaderText = "Contante"
        Me.Contante.Name = "Contante"
        Me.Contante.ReadOnly = True
        Me.Contante.Visible = False
        Me.Contante.Width = 80
        '
        'Resto
        '
        Me.Resto.DataPropertyName = "Resto"
        Me.Resto.DefaultCellStyle = StileImporti
        Me.Resto.HeaderText = "Resto"
        Me.Resto.Name = "Resto"
        Me.Resto.ReadOnly = True
        Me.Resto.Visible = False
        Me.Resto.Width = 70
        '
        'Pagato
        '
        Me.Pagato.DataPropertyName = "Pagato"
        Me.Pagato.HeaderText = "Pagato"
        Me.Pagato.Name = "Pagato"
        Me.Pagato.ReadOnly = True
        Me.Pagato.Visible = False
        Me.Pagato.Width = 50
        '
        'Ora
        '
        Me.Ora.DataPropertyName = "Ora"
        Me.Ora.HeaderText = "Ora"
        Me.Ora.Name = "Ora"
        Me.Ora.ReadOnly = True
        Me.Ora.Visible = False
        Me.Ora.Width = 50
        '
        'IDCassa
        '
        Me.IDCassa.DataPropertyName = "IDCassa"
        Me.IDCassa.HeaderText = "Cassa"
        Me.IDCassa.Name = "IDCassa"
        Me.IDCassa.ReadOnly = True
        Me.IDCassa.Visible = False
        Me.IDCassa.Width = 60
        '
        'ScontrinoEmesso
        '
        Me.ScontrinoEmesso.DataPropertyName = "ScontrinoEmesso"
        Me.ScontrinoEmesso.HeaderText = "Scontrino"
        Me.ScontrinoEmesso.Name = "ScontrinoEmesso"
        Me.ScontrinoEmesso.ReadOnly = True
        Me.ScontrinoEmesso.Visible = False
        Me.ScontrinoEmesso.Width = 60
        '
        'StatoDocumento
        '
        Me.StatoDocumento.DataPropertyName = "StatoDocumento"
        Me.StatoDocumento.HeaderText = "Stato Documento"
        Me.StatoDocumento.Name = "StatoDocumento"
        Me.StatoDocumento.ReadOnly = True
        Me.StatoDocumento.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StatoDocumento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.StatoDocumento.Width = 160
        '
        'XMLGenerato
        '
        Me.XMLGenerato.DataPropertyName = "XMLGenerato"
        Me.XMLGenerato.HeaderText = "XML Creato"
        Me.XMLGenerato.Name = "XMLGenerato"
        Me.XMLGenerato.ReadOnly = True
        Me.XMLGenerato.Visible = False
        Me.XMLGenerato.Width = 60
        '
        'xmlInviato
        '
        Me.xmlInviato.DataPropertyName = "XMLInviato"
        Me.xmlInviato.HeaderText = "XML Inviato"
        Me.xmlInviato.Name = "xmlInviato"
        Me.xmlInviato.ReadOnly = True
        Me.xmlInviato.Visible = False
        Me.xmlInviato.Width = 60
        '
        'colXMLConsegnato
        '
        Me.colXMLConsegnato.DataPropertyName = "XMLConsegnato"
        Me.colXMLConsegnato.HeaderText = "XML Consegnato"
        Me.colXMLConsegnato.Name = "colXMLConsegnato"
        Me.colXMLConsegnato.ReadOnly = True
        Me.colXMLConsegnato.Visible = False
        Me.colXMLConsegnato.Width = 70
        '
        'col_status_Desc
        '
        Me.col_status_Desc.DataPropertyName = "status_desc"
        Me.col_status_Desc.HeaderText = "Stato SDI"
        Me.col_status_Desc.Name = "col_status_Desc"
        Me.col_status_Desc.ReadOnly = True
        Me.col_status_Desc.Visible = False
        Me.col_status_Desc.Width = 150
        '
        'colDocStampato
        '
        Me.colDocStampato.DataPropertyName = "DocStampato"
        Me.colDocStampato.HeaderText = "Stampato"
        Me.colDocStampato.Name = "colDocStampato"
        Me.colDocStampato.ReadOnly = True
        Me.colDocStampato.Visible = False
        Me.colDocStampato.Width = 60
        '
        'col_Evaso
        '
        Me.col_Evaso.DataPropertyName = "Evaso"
        Me.col_Evaso.HeaderText = "Evaso"
        Me.col_Evaso.Name = "col_Evaso"
        Me.col_Evaso.ReadOnly = True
        Me.col_Evaso.Visible = False
        Me.col_Evaso.Width = 50
        '
        'Esportato
        '
        Me.Esportato.DataPropertyName = "Esportato"
        Me.Esportato.HeaderText = "Esportato"
        Me.Esportato.Name = "Esportato"
        Me.Esportato.ReadOnly = True
        Me.Esportato.Visible = False
        Me.Esportato.Width = 60
        '
        'ContextMenuNuovo
        '
        Me.ContextMenuNuovo.BackColor = System.Drawing.SystemColors.Info
        Me.ContextMenuNuovo.Name = "ContextMenuNuovo"
        Me.ContextMenuNuovo.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuNuovo.Size = New System.Drawing.Size(300, 4)
        '
        'ContextMenuAnteprimaDDT
        '
        Me.ContextMenuAnteprimaDDT.BackColor = System.Drawing.SystemColors.Info
        Me.ContextMenuAnteprimaDDT.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDDTClassicoSenzaPrezzi, Me.MnuDDTConPrezzi, Me.MnuDDTClassicoSenzaPrezzi_StatoConsegna})
        Me.ContextMenuAnteprimaDDT.Name = "ContextMenuAnteprimaDDT"
        Me.ContextMenuAnteprimaDDT.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuAnteprimaDDT.Size = New System.Drawing.Size(300, 76)
        '
        'MnuDDTClassicoSenzaPrezzi
        '
        Me.MnuDDTClassicoSenzaPrezzi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuDDTClassicoSenzaPrezzi.ForeColor = System.Drawing.Color.Navy
        Me.MnuDDTClassicoSenzaPrezzi.Name = "MnuDDTClassicoSenzaPrezzi"
        Me.MnuDDTClassicoSenzaPrezzi.Size = New System.Drawing.Size(299, 22)
        Me.MnuDDTClassicoSenzaPrezzi.Text = "Stampa D.D.T classico (senza prezzi)"
        '
        'MnuDDTConPrezzi
        '
        Me.MnuDDTConPrezzi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuDDTConPrezzi.ForeColor = System.Drawing.Color.Navy
        Me.MnuDDTConPrezzi.Name = "MnuDDTConPrezzi"
        Me.MnuDDTConPrezzi.Size = New System.Drawing.Size(299, 22)
        Me.MnuDDTConPrezzi.Text = "Stampa D.D.T. con prezzi"
        '
        'MnuDDTClassicoSenzaPrezzi_StatoConsegna
        '
        Me.MnuDDTClassicoSenzaPrezzi_StatoConsegna.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuDDTClassicoSenzaPrezzi_StatoConsegna.ForeColor = System.Drawing.Color.Navy
        Me.MnuDDTClassicoSenzaPrezzi_StatoConsegna.Name = "MnuDDTClassicoSenzaPrezzi_StatoConsegna"
        Me.MnuDDTClassicoSenzaPrezzi_StatoConsegna.Size = New System.Drawing.Size(299, 22)
        Me.MnuDDTClassicoSenzaPrezzi_StatoConsegna.Text = "Stampa D.D.T. classico (senza prezzi) con stato consegna"
        '
        'ContextMenuTipoFattura
        '
        Me.ContextMenuTipoFattura.BackColor = System.Drawing.SystemColors.Info
        Me.ContextMenuTipoFattura.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFattImmediata, Me.MnuFattAccompagnatoria, Me.ToolStripSeparator1, Me.MnuFattImmediataRaggr, Me.MnuFattAccompagnatoriaRaggr, Me.ToolStripSeparator2, Me.VenditaABancoToolStripMenuItem, Me.VenditaABancoTouchScreen})
        Me.ContextMenuTipoFattura.Name = "ContextMenuTipoFattura"
        Me.ContextMenuTipoFattura.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuTipoFattura.Size = New System.Drawing.Size(300, 196)
        '
        'MnuFattImmediata
        '
        Me.MnuFattImmediata.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuFattImmediata.ForeColor = System.Drawing.Color.Navy
        Me.MnuFattImmediata.Name = "MnuFattImmediata"
        Me.MnuFattImmediata.Size = New System.Drawing.Size(299, 22)
        Me.MnuFattImmediata.Text = "Fattura Immediata"
        '
        'MnuFattAccompagnatoria
        '
        Me.MnuFattAccompagnatoria.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuFattAccompagnatoria.ForeColor = System.Drawing.Color.Navy
        Me.MnuFattAccompagnatoria.Name = "MnuFattAccompagnatoria"
        Me.MnuFattAccompagnatoria.Size = New System.Drawing.Size(299, 22)
        Me.MnuFattAccompagnatoria.Text = "Fattura Accompagnatoria"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(296, 6)
        '
        'MnuFattImmediataRaggr
        '
        Me.MnuFattImmediataRaggr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuFattImmediataRaggr.ForeColor = System.Drawing.Color.Navy
        Me.MnuFattImmediataRaggr.Name = "MnuFattImmediataRaggr"
        Me.MnuFattImmediataRaggr.Size = New System.Drawing.Size(299, 22)
        Me.MnuFattImmediataRaggr.Text = "Fattura Immediata (raggruppata per cliente)"
        '
        'MnuFattAccompagnatoriaRaggr
        '
        Me.MnuFattAccompagnatoriaRaggr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuFattAccompagnatoriaRaggr.ForeColor = System.Drawing.Color.Navy
        Me.MnuFattAccompagnatoriaRaggr.Name = "MnuFattAccompagnatoriaRaggr"
        Me.MnuFattAccompagnatoriaRaggr.Size = New System.Drawing.Size(299, 22)
        Me.MnuFattAccompagnatoriaRaggr.Text = "Fattura Accompagnatoria (raggruppata per cliente)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(296, 6)
        '
        'VenditaABancoToolStripMenuItem
        '
        Me.VenditaABancoToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.VenditaABancoToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.VenditaABancoToolStripMenuItem.Name = "VenditaABancoToolStripMenuItem"
        Me.VenditaABancoToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.VenditaABancoToolStripMenuItem.Text = "Vendita a Banco"
        '
        'VenditaABancoTouchScreen
        '
        Me.VenditaABancoTouchScreen.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.VenditaABancoTouchScreen.ForeColor = System.Drawing.Color.Navy
        Me.VenditaABancoTouchScreen.Name = "VenditaABancoTouchScreen"
        Me.VenditaABancoTouchScreen.Size = New System.Drawing.Size(299, 22)
        Me.VenditaABancoTouchScreen.Text = "Vendita a Banco (Touch Screen)"
        '
        'ContextMenuTipoFattacquisto
        '
        Me.ContextMenuTipoFattacquisto.BackColor = System.Drawing.SystemColors.Info
        Me.ContextMenuTipoFattacquisto.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuFattCaricoMagazzino, Me.ToolStripMenuFattDDtAcquisto})
        Me.ContextMenuTipoFattacquisto.Name = "ContextMenuTipoFattacquisto"
        Me.ContextMenuTipoFattacquisto.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuTipoFattacquisto.Size = New System.Drawing.Size(300, 52)
        '
        'ToolStripMenuFattCaricoMagazzino
        '
        Me.ToolStripMenuFattCaricoMagazzino.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripMenuFattCaricoMagazzino.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripMenuFattCaricoMagazzino.Name = "ToolStripMenuFattCaricoMagazzino"
        Me.ToolStripMenuFattCaricoMagazzino.Size = New System.Drawing.Size(299, 22)
        Me.ToolStripMenuFattCaricoMagazzino.Text = "Fattura Acquisto con Carico Magazzino"
        '
        'ToolStripMenuFattDDtAcquisto
        '
        Me.ToolStripMenuFattDDtAcquisto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripMenuFattDDtAcquisto.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripMenuFattDDtAcquisto.Name = "ToolStripMenuFattDDtAcquisto"
        Me.ToolStripMenuFattDDtAcquisto.Size = New System.Drawing.Size(299, 22)
        Me.ToolStripMenuFattDDtAcquisto.Text = "Fattura Acquisto da D.D.T. di Acquisto"
        '
        'ContextMenuPdfEmail
        '
        Me.ContextMenuPdfEmail.BackColor = System.Drawing.SystemColors.Info
        Me.ContextMenuPdfEmail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuInviaEmailPdfSingola, Me.MnuInviaEmailPdfMultipla})
        Me.ContextMenuPdfEmail.Name = "ContextMenuPdfEmail"
        Me.ContextMenuPdfEmail.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuPdfEmail.Size = New System.Drawing.Size(300, 52)
        '
        'MnuInviaEmailPdfSingola
        '
        Me.MnuInviaEmailPdfSingola.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuInviaEmailPdfSingola.ForeColor = System.Drawing.Color.Navy
        Me.MnuInviaEmailPdfSingola.Name = "MnuInviaEmailPdfSingola"
        Me.MnuInviaEmailPdfSingola.Size = New System.Drawing.Size(299, 22)
        Me.MnuInviaEmailPdfSingola.Text = "Invia E-mail con PDF del documento selezionato"
        '
        'MnuInviaEmailPdfMultipla
        '
        Me.MnuInviaEmailPdfMultipla.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuInviaEmailPdfMultipla.ForeColor = System.Drawing.Color.Navy
        Me.MnuInviaEmailPdfMultipla.Name = "MnuInviaEmailPdfMultipla"
        Me.MnuInviaEmailPdfMultipla.Size = New System.Drawing.Size(299, 22)
        Me.MnuInviaEmailPdfMultipla.Text = "Invia E-mail con PDF di tutti i documenti selezionati"
        '
        'ContextMenuStampaElenco
        '
        Me.ContextMenuStampaElenco.BackColor = System.Drawing.SystemColors.Info
        Me.ContextMenuStampaElenco.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuElencoFatture, Me.ToolStripMenuStampaDettagli})
        Me.ContextMenuStampaElenco.Name = "ContextMenuStampaElenco"
        Me.ContextMenuStampaElenco.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuStampaElenco.Size = New System.Drawing.Size(300, 52)
        '
        'ToolStripMenuElencoFatture
        '
        Me.ToolStripMenuElencoFatture.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripMenuElencoFatture.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripMenuElencoFatture.Name = "ToolStripMenuElencoFatture"
        Me.ToolStripMenuElencoFatture.Size = New System.Drawing.Size(299, 22)
        Me.ToolStripMenuElencoFatture.Text = "Stampa elenco documenti"
        '
        'ToolStripMenuStampaDettagli
        '
        Me.ToolStripMenuStampaDettagli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripMenuStampaDettagli.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripMenuStampaDettagli.Name = "ToolStripMenuStampaDettagli"
        Me.ToolStripMenuStampaDettagli.Size = New System.Drawing.Size(299, 22)
        Me.ToolStripMenuStampaDettagli.Text = "Stampa dettagli documenti"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'ThreadAggiornaStatoXML
        '
        Me.ThreadAggiornaStatoXML.WorkerSupportsCancellation = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Visible = False
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Visible = False
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Visible = False
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Visible = False
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Visible = False
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Visible = False
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.Visible = False
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.Visible = False
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Visible = False
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.Visible = False
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.Visible = False
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.Visible = False
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.Visible = False
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.Visible = False
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.Visible = False
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.Visible = False
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.Visible = False
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.Visible = False
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.Visible = False
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.Visible = False
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.HeaderText = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.Visible = False
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.HeaderText = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.Visible = False
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.Visible = False
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.Visible = False
        '
        'CognomeAgenteDataGridViewTextBoxColumn
        '
        Me.CognomeAgenteDataGridViewTextBoxColumn.HeaderText = "CognomeAgenteDataGridViewTextBoxColumn"
        Me.CognomeAgenteDataGridViewTextBoxColumn.Name = "CognomeAgenteDataGridViewTextBoxColumn"
        Me.CognomeAgenteDataGridViewTextBoxColumn.Visible = False
        '
        'NomeAgenteDataGridViewTextBoxColumn
        '
        Me.NomeAgenteDataGridViewTextBoxColumn.HeaderText = "NomeAgenteDataGridViewTextBoxColumn"
        Me.NomeAgenteDataGridViewTextBoxColumn.Name = "NomeAgenteDataGridViewTextBoxColumn"
        Me.NomeAgenteDataGridViewTextBoxColumn.Visible = False
        '
        'DescrizioneDataGridViewTextBoxColumn
        '
        Me.DescrizioneDataGridViewTextBoxColumn.HeaderText = "DescrizioneDataGridViewTextBoxColumn"
        Me.DescrizioneDataGridViewTextBoxColumn.Name = "DescrizioneDataGridViewTextBoxColumn"
        Me.DescrizioneDataGridViewTextBoxColumn.Visible = False
        '
        'PercRitAccontoDataGridViewTextBoxColumn
        '
        Me.PercRitAccontoDataGridViewTextBoxColumn.HeaderText = "PercRitAccontoDataGridViewTextBoxColumn"
        Me.PercRitAccontoDataGridViewTextBoxColumn.Name = "PercRitAccontoDataGridViewTextBoxColumn"
        Me.PercRitAccontoDataGridViewTextBoxColumn.Visible = False
        '
        'IDFatturaDataGridViewTextBoxColumn
        '
        Me.IDFatturaDataGridViewTextBoxColumn.HeaderText = "IDFatturaDataGridViewTextBoxColumn"
        Me.IDFatturaDataGridViewTextBoxColumn.Name = "IDFatturaDataGridViewTextBoxColumn"
        Me.IDFatturaDataGridViewTextBoxColumn.Visible = False
        '
        'SocietàCLDataGridViewTextBoxColumn
        '
        Me.SocietàCLDataGridViewTextBoxColumn.HeaderText = "SocietàCLDataGridViewTextBoxColumn"
        Me.SocietàCLDataGridViewTextBoxColumn.Name = "SocietàCLDataGridViewTextBoxColumn"
        Me.SocietàCLDataGridViewTextBoxColumn.Visible = False
        '
        'PivaCL
        '
        Me.PivaCL.HeaderText = "PivaCL"
        Me.PivaCL.Name = "PivaCL"
        Me.PivaCL.Visible = False
        '
        'CodiceFiscaleCL
        '
        Me.CodiceFiscaleCL.HeaderText = "CodiceFiscaleCL"
        Me.CodiceFiscaleCL.Name = "CodiceFiscaleCL"
        Me.CodiceFiscaleCL.Visible = False
        '
        'IndirizzoCLDataGridViewTextBoxColumn
        '
        Me.IndirizzoCLDataGridViewTextBoxColumn.HeaderText = "IndirizzoCLDataGridViewTextBoxColumn"
        Me.IndirizzoCLDataGridViewTextBoxColumn.Name = "IndirizzoCLDataGridViewTextBoxColumn"
        Me.IndirizzoCLDataGridViewTextBoxColumn.Visible = False
        '
        'CittàCLDataGridViewTextBoxColumn
        '
        Me.CittàCLDataGridViewTextBoxColumn.HeaderText = "CittàCLDataGridViewTextBoxColumn"
        Me.CittàCLDataGridViewTextBoxColumn.Name = "CittàCLDataGridViewTextBoxColumn"
        Me.CittàCLDataGridViewTextBoxColumn.Visible = False
        '
        'ProvinciaCLDataGridViewTextBoxColumn
        '
        Me.ProvinciaCLDataGridViewTextBoxColumn.HeaderText = "ProvinciaCLDataGridViewTextBoxColumn"
        Me.ProvinciaCLDataGridViewTextBoxColumn.Name = "ProvinciaCLDataGridViewTextBoxColumn"
        Me.ProvinciaCLDataGridViewTextBoxColumn.Visible = False
        '
        'CapCLDataGridViewTextBoxColumn
        '
        Me.CapCLDataGridViewTextBoxColumn.HeaderText = "CapCLDataGridViewTextBoxColumn"
        Me.CapCLDataGridViewTextBoxColumn.Name = "CapCLDataGridViewTextBoxColumn"
        Me.CapCLDataGridViewTextBoxColumn.Visible = False
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.HeaderText = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.Visible = False
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.HeaderText = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.Visible = False
        '
        'dgElenco
        '
        Me.dgElenco.AllowUserToAddRows = False
        Me.dgElenco.AllowUserToDeleteRows = False
        Me.dgElenco.AllowUserToResizeRows = False
        Me.dgElenco.BackgroundColor = System.Drawing.Color.White
        Me.dgElenco.ColumnHeadersDefaultCellStyle = StileIntestazioni
        Me.dgElenco.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElenco.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDocumento, Me.TipoDocumento, Me.IDAzienda, Me.IDAnagrafica, Me.IDUtente, Me.IDAgente, Me.IDTipoDocGenerato, Me.Numerazione, Me.DataDocumento, Me.CodDocumento, Me.DescrizioneDoc, Me.RagSociale_Nominativo, Me.NumFattFornitore, Me.DataFattFornitore, Me.NumDDT, Me.DataDDT, Me.Col_RifOrdine, Me.col_Targa, Me.Col_Telaio, Me.colKmPercorsi, Me.colMarca, Me.colModello, Me.Piva, Me.CodiceFiscale, Me.AnnoDocumento, Me.ModalitàPagamento, Me.TotaleImponibile, Me.TotaleIVA, Me.TotaleIvato, Me.NettoAPagare, Me.TotaleCosto, Me.TotaleRicavo, Me.colPercentualeRicavo, Me.percSuImponRitAcc, Me.RitAcconto, Me.Acconto, Me.TotaleSaldato, Me.TotaleSaldoResiduo, Me.Contante, Me.Resto, Me.Pagato, Me.Ora, Me.IDCassa, Me.ScontrinoEmesso, Me.StatoDocumento, Me.XMLGenerato, Me.xmlInviato, Me.colXMLConsegnato, Me.col_status_Desc, Me.colDocStampato, Me.col_Evaso, Me.Esportato})
        Me.dgElenco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgElenco.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgElenco.EnableHeadersVisualStyles = False
        Me.dgElenco.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgElenco.Location = New System.Drawing.Point(318, 112)
        Me.dgElenco.Name = "dgElenco"
        Me.dgElenco.ReadOnly = True
        Me.dgElenco.RowHeadersVisible = False
        Me.dgElenco.RowsDefaultCellStyle = StileRighe
        Me.dgElenco.RowTemplate.Height = 20
        Me.dgElenco.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgElenco.Size = New System.Drawing.Size(982, 508)
        StileIntestazioni.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        StileIntestazioni.BackColor = System.Drawing.Color.Gainsboro
        StileIntestazioni.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        StileIntestazioni.ForeColor = System.Drawing.SystemColors.WindowText
        StileIntestazioni.SelectionBackColor = System.Drawing.SystemColors.Highlight
        StileIntestazioni.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        StileIntestazioni.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        StileRighe.BackColor = System.Drawing.Color.White
        StileRighe.SelectionBackColor = System.Drawing.Color.Yellow
        StileRighe.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgElenco.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.btnGeneraDDT)
        Me.Panel2.Controls.Add(Me.btnGeneraFatt)
        Me.Panel2.Controls.Add(Me.btnGeneraFattAcq)
        Me.Panel2.Controls.Add(Me.btnGeneraSkedaIntervento)
        Me.Panel2.Controls.Add(Me.btnGeneraNotaDiCredito)
        Me.Panel2.Controls.Add(Me.btnFattPA)
        Me.Panel2.Controls.Add(Me.btnAggStatoInvio)
        Me.Panel2.Controls.Add(Me.btnInviaMail)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(318, 56)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(982, 56)
        Me.Panel2.TabIndex = 2
        '
        'panScrollRecord
        '
        Me.panScrollRecord.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panScrollRecord.Controls.Add(Me.btnPrimo)
        Me.panScrollRecord.Controls.Add(Me.btnPrecedente)
        Me.panScrollRecord.Controls.Add(Me.lblPageStart)
        Me.panScrollRecord.Controls.Add(Me.Label20)
        Me.panScrollRecord.Controls.Add(Me.lblTotRows)
        Me.panScrollRecord.Controls.Add(Me.btnSuccessivo)
        Me.panScrollRecord.Controls.Add(Me.btnUltimo)
        Me.panScrollRecord.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panScrollRecord.Location = New System.Drawing.Point(318, 620)
        Me.panScrollRecord.Name = "panScrollRecord"
        Me.panScrollRecord.Size = New System.Drawing.Size(982, 30)
        Me.panScrollRecord.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel3.Controls.Add(Me.PanelTotali)
        Me.Panel3.Controls.Add(Me.pan_Costi_Ricavi)
        Me.Panel3.Controls.Add(Me.lblNumDoc)
        Me.Panel3.Controls.Add(Me.chkAttivaPaginazione)
        Me.Panel3.Controls.Add(Me.btnStampaElenco)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(318, 650)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(982, 70)
        Me.Panel3.TabIndex = 4
        '
        'FlowPanelFiltri
        '
        Me.FlowPanelFiltri.AutoScroll = True
        Me.FlowPanelFiltri.BackColor = System.Drawing.Color.Gainsboro
        Me.FlowPanelFiltri.Controls.Add(Me.Panel4)
        Me.FlowPanelFiltri.Controls.Add(Me.PanAnagrafica)
        Me.FlowPanelFiltri.Controls.Add(Me.panPeriodo)
        Me.FlowPanelFiltri.Controls.Add(Me.Panel5)
        Me.FlowPanelFiltri.Controls.Add(Me.panSchedaIntervento)
        Me.FlowPanelFiltri.Controls.Add(Me.panDatiVeicolo)
        Me.FlowPanelFiltri.Controls.Add(Me.panVociLibere)
        Me.FlowPanelFiltri.Controls.Add(Me.panCausaleTrasporto)
        Me.FlowPanelFiltri.Controls.Add(Me.PanCentroDiCosto)
        Me.FlowPanelFiltri.Controls.Add(Me.panStatoPagamento)
        Me.FlowPanelFiltri.Controls.Add(Me.panUtentePostazione)
        Me.FlowPanelFiltri.Controls.Add(Me.panStatoFileXML)
        Me.FlowPanelFiltri.Controls.Add(Me.panDataProduzLotto)
        Me.FlowPanelFiltri.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowPanelFiltri.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowPanelFiltri.Location = New System.Drawing.Point(0, 56)
        Me.FlowPanelFiltri.Name = "FlowPanelFiltri"
        Me.FlowPanelFiltri.Padding = New System.Windows.Forms.Padding(3)
        Me.FlowPanelFiltri.Size = New System.Drawing.Size(318, 594)
        Me.FlowPanelFiltri.TabIndex = 1
        Me.FlowPanelFiltri.WrapContents = False
        '
        'panelPulsanti
        '
        Me.panelPulsanti.BackColor = System.Drawing.Color.GhostWhite
        Me.panelPulsanti.Controls.Add(Me.btnNuovo)
        Me.panelPulsanti.Controls.Add(Me.btnModifica)
        Me.panelPulsanti.Controls.Add(Me.btnDuplica)
        Me.panelPulsanti.Controls.Add(Me.btnElimina)
        Me.panelPulsanti.Controls.Add(Me.btnAnteprimaStampa)
        Me.panelPulsanti.Controls.Add(Me.btnReportPdf)
        Me.panelPulsanti.Controls.Add(Me.btnTabNumerazione)
        Me.panelPulsanti.Controls.Add(Me.BntReimpostaPerSincronizzazione)
        Me.panelPulsanti.Controls.Add(Me.btnHelp)
        Me.panelPulsanti.Controls.Add(Me.btnChiudi)
        Me.panelPulsanti.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelPulsanti.Location = New System.Drawing.Point(0, 0)
        Me.panelPulsanti.Name = "panelPulsanti"
        Me.panelPulsanti.Size = New System.Drawing.Size(1300, 56)
        Me.panelPulsanti.TabIndex = 0
        '
        'ArchivioDocumenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1300, 720)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(1000, 600)
        Me.Name = "ArchivioDocumenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Archivio Documenti"
        Me.Controls.Add(Me.dgElenco)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.panScrollRecord)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.FlowPanelFiltri)
        Me.Controls.Add(Me.panelPulsanti)
        CType(Me.dgElenco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PanAnagrafica.ResumeLayout(False)
        Me.PanAnagrafica.PerformLayout()
        Me.panPeriodo.ResumeLayout(False)
        Me.panPeriodo.PerformLayout()
        Me.panDateRicerca.ResumeLayout(False)
        Me.panDateRicerca.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.panSchedaIntervento.ResumeLayout(False)
        Me.panSchedaIntervento.PerformLayout()
        Me.panDatiVeicolo.ResumeLayout(False)
        Me.panDatiVeicolo.PerformLayout()
        Me.panVociLibere.ResumeLayout(False)
        Me.panVociLibere.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panCausaleTrasporto.ResumeLayout(False)
        Me.panCausaleTrasporto.PerformLayout()
        Me.PanCentroDiCosto.ResumeLayout(False)
        Me.PanCentroDiCosto.PerformLayout()
        Me.panStatoPagamento.ResumeLayout(False)
        Me.panStatoPagamento.PerformLayout()
        Me.panUtentePostazione.ResumeLayout(False)
        Me.panUtentePostazione.PerformLayout()
        Me.panStatoFileXML.ResumeLayout(False)
        Me.panStatoFileXML.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.panDataProduzLotto.ResumeLayout(False)
        Me.panDataProduzLotto.PerformLayout()
        Me.PanelTotali.ResumeLayout(False)
        Me.PanelTotali.PerformLayout()
        Me.pan_Costi_Ricavi.ResumeLayout(False)
        Me.pan_Costi_Ricavi.PerformLayout()
        Me.ContextMenuNuovo.ResumeLayout(False)
        Me.ContextMenuNuovo.PerformLayout()
        Me.ContextMenuAnteprimaDDT.ResumeLayout(False)
        Me.ContextMenuAnteprimaDDT.PerformLayout()
        Me.ContextMenuTipoFattura.ResumeLayout(False)
        Me.ContextMenuTipoFattura.PerformLayout()
        Me.ContextMenuTipoFattacquisto.ResumeLayout(False)
        Me.ContextMenuTipoFattacquisto.PerformLayout()
        Me.ContextMenuPdfEmail.ResumeLayout(False)
        Me.ContextMenuPdfEmail.PerformLayout()
        Me.ContextMenuStampaElenco.ResumeLayout(False)
        Me.ContextMenuStampaElenco.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.panScrollRecord.ResumeLayout(False)
        Me.panScrollRecord.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.FlowPanelFiltri.ResumeLayout(False)
        Me.FlowPanelFiltri.PerformLayout()
        Me.panelPulsanti.ResumeLayout(False)
        Me.panelPulsanti.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
