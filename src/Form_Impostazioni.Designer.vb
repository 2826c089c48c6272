Partial Class Form_Impostazioni
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Impostazioni))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.txtIDParametri = New System.Windows.Forms.TextBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.txtIDAzienda = New System.Windows.Forms.TextBox()
        Me.TabImpostazioneListini = New System.Windows.Forms.TabPage()
        Me.txtValoreCella = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.dgListiniPrezzi = New System.Windows.Forms.DataGridView()
        Me.IDListino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Listino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.opzPrzBaseSelezionato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.opzAggAutomDaPrzBase = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PrezzoBase = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.IDPrzBase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.abilitato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.nCol_associaAliqIva = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.nCol_IDCodIvaAssociata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nCol_DescrIvaAssociata = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.col_ricarico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_sconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabImpostazioni = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabParametriArticoli = New System.Windows.Forms.TabPage()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.txtMagPredef = New System.Windows.Forms.TextBox()
        Me.lnkPulisciMagazzinoPredef = New System.Windows.Forms.LinkLabel()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.txtIDMagazzinoPredef = New System.Windows.Forms.TextBox()
        Me.btnElencoMag = New System.Windows.Forms.Button()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.txtCategPredef = New System.Windows.Forms.TextBox()
        Me.lnkPulisciCategPredef = New System.Windows.Forms.LinkLabel()
        Me.btnElencoCateg = New System.Windows.Forms.Button()
        Me.txtIDCategPredef = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.txtUmPredef = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.lnkPulisciUMPredefPeso = New System.Windows.Forms.LinkLabel()
        Me.txtIDUMPredef = New System.Windows.Forms.TextBox()
        Me.labelUMPeso = New System.Windows.Forms.Label()
        Me.lnkPulisciUMPredef = New System.Windows.Forms.LinkLabel()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.btnElencoUm2 = New System.Windows.Forms.Button()
        Me.btnElencoUm = New System.Windows.Forms.Button()
        Me.txtUmPredefPeso = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.txtPathAllegatiImgArticoli = New System.Windows.Forms.TextBox()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.btnPathAllegatiArticoli = New System.Windows.Forms.Button()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.opzParNoCopiaArt = New System.Windows.Forms.RadioButton()
        Me.opzParPersonalizzArt = New System.Windows.Forms.RadioButton()
        Me.opzParLocaleArt = New System.Windows.Forms.RadioButton()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.txtIDCodIva = New System.Windows.Forms.TextBox()
        Me.txtAliqIvaPredef = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.btnDescIVA = New System.Windows.Forms.Button()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.txtPathArticoliDaOrdinare = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.btnPathArticoliDaOrdinare = New System.Windows.Forms.Button()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.chkLineeDescrInclusione = New System.Windows.Forms.CheckBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.opzPrzEScAssociati = New System.Windows.Forms.RadioButton()
        Me.opzPrzListinoEScNominativo = New System.Windows.Forms.RadioButton()
        Me.opzUltimoPrezzoCliente = New System.Windows.Forms.RadioButton()
        Me.chkAbiitaLottiSeriali = New System.Windows.Forms.CheckBox()
        Me.opzAutoSizeRows = New System.Windows.Forms.CheckBox()
        Me.lnkImpostaBarcodeSeriale = New System.Windows.Forms.LinkLabel()
        Me.opzMovimentaArtSottoScorta = New System.Windows.Forms.CheckBox()
        Me.opzCaricoRapArtConSeriale = New System.Windows.Forms.CheckBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.opzIncrQuantitòSullaRiga = New System.Windows.Forms.CheckBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.opzInsLottoConScadImmediata = New System.Windows.Forms.CheckBox()
        Me.opzDataProduzLotto = New System.Windows.Forms.CheckBox()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.TabParametrigenerali = New System.Windows.Forms.TabPage()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbTimeout = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.txtIDCorrVendita = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtCodCorrispVendita = New System.Windows.Forms.TextBox()
        Me.txtDescrCorrispV = New System.Windows.Forms.TextBox()
        Me.txtIDContoBanca = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtContoBanca = New System.Windows.Forms.TextBox()
        Me.txtDescrContoBanca = New System.Windows.Forms.TextBox()
        Me.txtIDContoCassa = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtContoCassa = New System.Windows.Forms.TextBox()
        Me.txtDescrContoCassa = New System.Windows.Forms.TextBox()
        Me.txtIDContoVendite = New System.Windows.Forms.TextBox()
        Me.txtIDContoAcq = New System.Windows.Forms.TextBox()
        Me.txtIDContoServizi = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtDescrContropVMerce = New System.Windows.Forms.TextBox()
        Me.txtCodVenditaMerci = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtDescrContropAcqMerce = New System.Windows.Forms.TextBox()
        Me.txtCodAcqMerci = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtCodVenditaServizi = New System.Windows.Forms.TextBox()
        Me.txtDescrContropServ = New System.Windows.Forms.TextBox()
        Me.btnContiPredef = New System.Windows.Forms.Button()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.txtTipologiaECassa = New System.Windows.Forms.TextBox()
        Me.btnUscitaCassa = New System.Windows.Forms.Button()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.txtDescrContropUCassa = New System.Windows.Forms.TextBox()
        Me.txtCodContropUCassa = New System.Windows.Forms.TextBox()
        Me.txtTipologiaUCassa = New System.Windows.Forms.TextBox()
        Me.btnEntrataCassa = New System.Windows.Forms.Button()
        Me.txtCodContropECassa = New System.Windows.Forms.TextBox()
        Me.txtDescrContropECassa = New System.Windows.Forms.TextBox()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.txtTipologiaEBanca = New System.Windows.Forms.TextBox()
        Me.btnUscitaBanca = New System.Windows.Forms.Button()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.txtDescrContropUBanca = New System.Windows.Forms.TextBox()
        Me.txtCodContropUBanca = New System.Windows.Forms.TextBox()
        Me.txtTipologiaUBanca = New System.Windows.Forms.TextBox()
        Me.btnEntrataBanca = New System.Windows.Forms.Button()
        Me.txtCodContropEBanca = New System.Windows.Forms.TextBox()
        Me.txtDescrContropEBanca = New System.Windows.Forms.TextBox()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.panServizioWeb = New System.Windows.Forms.Panel()
        Me.lnlSbloccaSincr = New System.Windows.Forms.LinkLabel()
        Me.chkSincEsecuzDopoRegistraz = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkSincEsecuzAvvio = New System.Windows.Forms.CheckBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.txtPathAllegatiDoc = New System.Windows.Forms.TextBox()
        Me.btnPathAllegatiDoc = New System.Windows.Forms.Button()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.opzParNoCopiaDoc = New System.Windows.Forms.RadioButton()
        Me.opzParPersonalizzDoc = New System.Windows.Forms.RadioButton()
        Me.opzParLocaleDoc = New System.Windows.Forms.RadioButton()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.btnParFattElettronica = New System.Windows.Forms.Button()
        Me.lnkPathFileFatturePA = New System.Windows.Forms.LinkLabel()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.opzModuloFattPA = New System.Windows.Forms.CheckBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.chkAvvisaSeTargaNonInserita = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.opzIvaPerCassa = New System.Windows.Forms.CheckBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.txtFormattazTotDoc = New System.Windows.Forms.TextBox()
        Me.txtFormattazPrezzo = New System.Windows.Forms.TextBox()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.cmbValuta = New System.Windows.Forms.ComboBox()
        Me.opzCentriDiCosto = New System.Windows.Forms.CheckBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.opzEcoContributo = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.opzAvvisaQtaInferiore = New System.Windows.Forms.CheckBox()
        Me.txtRitAcconto = New System.Windows.Forms.TextBox()
        Me.cmbNumDecTotDoc = New System.Windows.Forms.ComboBox()
        Me.txtPercorsoFilePDF = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btnSalvaPathPDF = New System.Windows.Forms.Button()
        Me.cmbNumDecPrezzi = New System.Windows.Forms.ComboBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.cmbNumDecimaliQta = New System.Windows.Forms.ComboBox()
        Me.panAvvioProgramma = New System.Windows.Forms.Panel()
        Me.lnlPathFileUtente = New System.Windows.Forms.LinkLabel()
        Me.chkAvviaRegLogAttività = New System.Windows.Forms.CheckBox()
        Me.chkCheckConnessione = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtNumGGPreavvVeicoli = New System.Windows.Forms.TextBox()
        Me.opzAvvisaScadenze = New System.Windows.Forms.CheckBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtNumGGPreavvScad = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.opzLogin = New System.Windows.Forms.CheckBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.opzCodFiscaleObbligatorio = New System.Windows.Forms.CheckBox()
        Me.opzPivaObbligatorio = New System.Windows.Forms.CheckBox()
        Me.TabPagamentiPredefVb = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkMaxGestPagamenti = New System.Windows.Forms.CheckBox()
        Me.chkMaxArchivioDoc = New System.Windows.Forms.CheckBox()
        Me.chkMaxInventario = New System.Windows.Forms.CheckBox()
        Me.chkMaxMovimentiArticoli = New System.Windows.Forms.CheckBox()
        Me.chkMaxElencoArticoli = New System.Windows.Forms.CheckBox()
        Me.chkMaxRicercaArticoli = New System.Windows.Forms.CheckBox()
        Me.chkMaxDocAcquisti = New System.Windows.Forms.CheckBox()
        Me.chkMaxDocVendita = New System.Windows.Forms.CheckBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.lnk_ColPredefDgDoc = New System.Windows.Forms.LinkLabel()
        Me.dgTestDoc = New System.Windows.Forms.DataGridView()
        Me.colonna1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colonna2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colonna3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lnkColoreSfondoRighe = New System.Windows.Forms.LinkLabel()
        Me.lnkColoreSfondoDoc = New System.Windows.Forms.LinkLabel()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.lnkCancModPagPredef4 = New System.Windows.Forms.LinkLabel()
        Me.lnkCancModPagPredef3 = New System.Windows.Forms.LinkLabel()
        Me.lnkCancModPagPredef2 = New System.Windows.Forms.LinkLabel()
        Me.lnkCancModPagPredef1 = New System.Windows.Forms.LinkLabel()
        Me.txtIDModPag4 = New System.Windows.Forms.TextBox()
        Me.txtIDModPag3 = New System.Windows.Forms.TextBox()
        Me.txtIDModPag2 = New System.Windows.Forms.TextBox()
        Me.txtIDModPag1 = New System.Windows.Forms.TextBox()
        Me.txtDescrBtn4ModPagVB = New System.Windows.Forms.TextBox()
        Me.btnModPagPredef4 = New System.Windows.Forms.Button()
        Me.txtDescrBtn3ModPagVB = New System.Windows.Forms.TextBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.btnModPagPredef3 = New System.Windows.Forms.Button()
        Me.txtDescrBtn2ModPagVB = New System.Windows.Forms.TextBox()
        Me.btnModPagPredef2 = New System.Windows.Forms.Button()
        Me.txtDescrBtn1ModPagVB = New System.Windows.Forms.TextBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.btnModPagPredef1 = New System.Windows.Forms.Button()
        Me.TabBarcode = New System.Windows.Forms.TabPage()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.chkInsRapidoBarcodeInDOc = New System.Windows.Forms.CheckBox()
        Me.lblSoloNumeri = New System.Windows.Forms.Label()
        Me.panSpecBarcode = New System.Windows.Forms.Panel()
        Me.lblInfoBarcode = New System.Windows.Forms.Label()
        Me.imgBarcode = New System.Windows.Forms.PictureBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.cmbTipoBarcode = New System.Windows.Forms.ComboBox()
        Me.lblBarcodeBase = New System.Windows.Forms.Label()
        Me.txtBarcodePartenza = New System.Windows.Forms.TextBox()
        Me.opzBarcodeAutom = New System.Windows.Forms.CheckBox()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.TabAnagrafica = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnConfigurazione = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtPEC = New System.Windows.Forms.TextBox()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtTelefono2 = New System.Windows.Forms.TextBox()
        Me.txtCodNazione = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnNazioneD2 = New System.Windows.Forms.Button()
        Me.txtSitoWeb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNazione = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTelefono1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPr = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCittà = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCAP = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRagSociale = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.txtCodIBAN = New System.Windows.Forms.TextBox()
        Me.btnBanca = New System.Windows.Forms.Button()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.txtBanca = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnImpostaFattElett = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCapitaleSociale = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtAmministratore = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtAttività = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPIVA = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtNumCCIAA = New System.Windows.Forms.TextBox()
        Me.lblCF = New System.Windows.Forms.Label()
        Me.txtCF = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtFax_Sede2 = New System.Windows.Forms.TextBox()
        Me.txtTelefono_Sede2 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtProvincia_Sede2 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtCittà_Sede2 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtCap_Sede2 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtIndirizzo_Sede2 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtFax_Sede1 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtTelefono_Sede1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtProvincia_Sede1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCittà_Sede1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCAP_Sede1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtIndirizzo_Sede1 = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtNomeFileLogo = New System.Windows.Forms.TextBox()
        Me.opzCopiaLogoLocale = New System.Windows.Forms.CheckBox()
        Me.btnDelImage = New System.Windows.Forms.Button()
        Me.btnApriFile = New System.Windows.Forms.Button()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.txtPathFIleLogo = New System.Windows.Forms.TextBox()
        Me.TabPannelloImpostazioni = New System.Windows.Forms.TabControl()
        Me.TabImpostazioniDoc = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPageDoc = New System.Windows.Forms.TabPage()
        Me.dgElencoDoc = New System.Windows.Forms.DataGridView()
        Me.col_IDTipoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.btnSaveLayout = New System.Windows.Forms.Button()
        Me.cmbLayoutPrint = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.chkNumSecObbligatoria = New System.Windows.Forms.CheckBox()
        Me.chkHiddenColOrdV = New System.Windows.Forms.CheckBox()
        Me.txtIntestazioneDocStampa = New System.Windows.Forms.TextBox()
        Me.chkModalitàTouch = New System.Windows.Forms.CheckBox()
        Me.chkStessaNumerazFatture = New System.Windows.Forms.CheckBox()
        Me.chkSalvaModifDocSenzaConferma = New System.Windows.Forms.CheckBox()
        Me.opzVisColNumColli = New System.Windows.Forms.CheckBox()
        Me.txtNoteGenPredef = New System.Windows.Forms.TextBox()
        Me.lblInsNoteAggiuntive = New System.Windows.Forms.Label()
        Me.del_noteAggiuntive = New System.Windows.Forms.LinkLabel()
        Me.lblInsNotePiePagina = New System.Windows.Forms.Label()
        Me.btnNoteGenerali = New System.Windows.Forms.Button()
        Me.lblListinoPredef = New System.Windows.Forms.Label()
        Me.btnGestReparti = New System.Windows.Forms.Button()
        Me.txtNotePredefPiePagina = New System.Windows.Forms.TextBox()
        Me.pan_RegCassa = New System.Windows.Forms.Panel()
        Me.btnSelCassa = New System.Windows.Forms.Button()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.txtIDCassa = New System.Windows.Forms.TextBox()
        Me.cmbModRegCassa = New System.Windows.Forms.ComboBox()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.cmbPortaCom = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtCodAttivazioneECR = New System.Windows.Forms.TextBox()
        Me.txtPercorsoECR = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnPathFileScontrino = New System.Windows.Forms.Button()
        Me.chk_AggPrzAcq = New System.Windows.Forms.CheckBox()
        Me.opzMOstraSkInteroVB = New System.Windows.Forms.CheckBox()
        Me.lnkCancPagPredVB = New System.Windows.Forms.LinkLabel()
        Me.btnPagPredefVB = New System.Windows.Forms.Button()
        Me.lblPagPredefVB = New System.Windows.Forms.Label()
        Me.cmbPagPredefVB = New System.Windows.Forms.ComboBox()
        Me.opzNascondiDataProdLotto = New System.Windows.Forms.CheckBox()
        Me.opzNascondiDataScadLotto = New System.Windows.Forms.CheckBox()
        Me.pan_opzRegFattFornitore = New System.Windows.Forms.Panel()
        Me.opzPrezziEScontiAcqDaFattura = New System.Windows.Forms.RadioButton()
        Me.opzPrezziEScontiAcqDaMovimenti = New System.Windows.Forms.RadioButton()
        Me.opzPrezziEScontiAcqDaAnagrafica = New System.Windows.Forms.RadioButton()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.bitNonVisTotIvatiInStampa = New System.Windows.Forms.CheckBox()
        Me.del_piePagina = New System.Windows.Forms.LinkLabel()
        Me.bitVisIntestazioneAzienda = New System.Windows.Forms.CheckBox()
        Me.cmbListinoPredef = New System.Windows.Forms.ComboBox()
        Me.btnNotePièDiPagina = New System.Windows.Forms.Button()
        Me.opzAttivaListinoPredFatt = New System.Windows.Forms.CheckBox()
        Me.opzVisPrzIvati = New System.Windows.Forms.CheckBox()
        Me.txtNumFattPA = New System.Windows.Forms.TextBox()
        Me.btnNUmFattPA = New System.Windows.Forms.Button()
        Me.lnk_ImpPredefIntestazione = New System.Windows.Forms.LinkLabel()
        Me.lblNUmFattPA = New System.Windows.Forms.Label()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.btnNumerazDoc = New System.Windows.Forms.Button()
        Me.cmbNr2 = New System.Windows.Forms.ComboBox()
        Me.lblNumPredef = New System.Windows.Forms.Label()
        Me.TabParametriReport = New System.Windows.Forms.TabPage()
        Me.btnDelLogoPiePagina = New System.Windows.Forms.Button()
        Me.lblInfoLogopiePagina = New System.Windows.Forms.Label()
        Me.Cmb_Esenz_art15 = New System.Windows.Forms.ComboBox()
        Me.txtPathLogoPiePagina = New System.Windows.Forms.TextBox()
        Me.btnLogoPiePagina = New System.Windows.Forms.Button()
        Me.chkEsenz_art15 = New System.Windows.Forms.CheckBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.chkStampaRicFiscaleSuFoglPrestamp = New System.Windows.Forms.CheckBox()
        Me.imgLogoPieModRep4 = New System.Windows.Forms.PictureBox()
        Me.chkRicFiascaleDoppiaCopia = New System.Windows.Forms.CheckBox()
        Me.lblAvvisoTipoReport = New System.Windows.Forms.Label()
        Me.opzReportPredef = New System.Windows.Forms.RadioButton()
        Me.opzReportPredefColCategoria = New System.Windows.Forms.RadioButton()
        Me.opzVistIntestAziendaInDoc = New System.Windows.Forms.CheckBox()
        Me.frecciaMod1 = New System.Windows.Forms.Label()
        Me.chkStampaDestinazione = New System.Windows.Forms.CheckBox()
        Me.chkStampaTelFaxCliente = New System.Windows.Forms.CheckBox()
        Me.opzStampaCodiceAgente = New System.Windows.Forms.CheckBox()
        Me.opzVisPrezziInskinterventi = New System.Windows.Forms.CheckBox()
        Me.frecciaMod2 = New System.Windows.Forms.Label()
        Me.opzModReport4 = New System.Windows.Forms.RadioButton()
        Me.frecciaMod4 = New System.Windows.Forms.Label()
        Me.opzPreventiviVenditaMod4 = New System.Windows.Forms.CheckBox()
        Me.txtRowsEnter = New System.Windows.Forms.TextBox()
        Me.opzStampaRatePagInFatt = New System.Windows.Forms.CheckBox()
        Me.opzOrdiniVenditaMod4 = New System.Windows.Forms.CheckBox()
        Me.opzDDTMod4 = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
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
        Me.TabellaCodiciIvaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New ObveVik.DataSet1()
        Me.TabellaCodiciIvaTableAdapter = New ObveVik.DataSet1TableAdapters.TabellaCodiciIvaTableAdapter()
        Me.Panel2.SuspendLayout()
        Me.TabImpostazioneListini.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.dgListiniPrezzi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabImpostazioni.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabParametriArticoli.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.TabParametrigenerali.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.panServizioWeb.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.panAvvioProgramma.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.TabPagamentiPredefVb.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        CType(Me.dgTestDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox18.SuspendLayout()
        Me.TabBarcode.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.panSpecBarcode.SuspendLayout()
        CType(Me.imgBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnagrafica.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPannelloImpostazioni.SuspendLayout()
        Me.TabImpostazioniDoc.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPageDoc.SuspendLayout()
        CType(Me.dgElencoDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel20.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.pan_RegCassa.SuspendLayout()
        Me.pan_opzRegFattFornitore.SuspendLayout()
        Me.TabParametriReport.SuspendLayout()
        CType(Me.imgLogoPieModRep4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabellaCodiciIvaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel2.Controls.Add(Me.btnSalva)
        Me.Panel2.Controls.Add(Me.Cancel_Button)
        Me.Panel2.Controls.Add(Me.btnHelp)
        Me.Panel2.Controls.Add(Me.Label165)
        Me.Panel2.Controls.Add(Me.txtIDParametri)
        Me.Panel2.Controls.Add(Me.Label117)
        Me.Panel2.Controls.Add(Me.txtIDAzienda)
        Me.Panel2.Location = New System.Drawing.Point(14, 663)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(978, 50)
        Me.Panel2.TabIndex = 4
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.ForeColor = System.Drawing.Color.Black
        Me.btnSalva.Image = My.Resources.Resources.w10_save_close_32px
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalva.Location = New System.Drawing.Point(748, 3)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(110, 44)
        Me.btnSalva.TabIndex = 909
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.BackColor = System.Drawing.Color.GhostWhite
        Me.Cancel_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Button.ForeColor = System.Drawing.Color.Black
        Me.Cancel_Button.Image = My.Resources.Resources.win10_exit_32px
        Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_Button.Location = New System.Drawing.Point(858, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(110, 44)
        Me.Cancel_Button.TabIndex = 908
        Me.Cancel_Button.Text = "Chiudi"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BackColor = System.Drawing.Color.GhostWhite
        Me.btnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnHelp.ForeColor = System.Drawing.Color.Black
        Me.btnHelp.Image = My.Resources.Resources.w10_user_manual_32px
        Me.btnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.Location = New System.Drawing.Point(0, 3)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(77, 44)
        Me.btnHelp.TabIndex = 905
        Me.btnHelp.Text = "Aiuto"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(374, 9)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(66, 13)
        Me.Label165.TabIndex = 897
        Me.Label165.Text = "IDParametri"
        Me.Label165.Visible = False
        '
        'txtIDParametri
        '
        Me.txtIDParametri.Location = New System.Drawing.Point(442, 6)
        Me.txtIDParametri.Name = "txtIDParametri"
        Me.txtIDParametri.Size = New System.Drawing.Size(38, 22)
        Me.txtIDParametri.TabIndex = 896
        Me.txtIDParametri.Visible = False
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(201, 11)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(128, 15)
        Me.Label117.TabIndex = 23
        Me.Label117.Text = "Cod. Autom. Azienda :"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label117.Visible = False
        '
        'txtIDAzienda
        '
        Me.txtIDAzienda.AcceptsReturn = True
        Me.txtIDAzienda.AcceptsTab = True
        Me.txtIDAzienda.BackColor = System.Drawing.SystemColors.Info
        Me.txtIDAzienda.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIDAzienda.Location = New System.Drawing.Point(335, 9)
        Me.txtIDAzienda.Name = "txtIDAzienda"
        Me.txtIDAzienda.ReadOnly = True
        Me.txtIDAzienda.Size = New System.Drawing.Size(29, 22)
        Me.txtIDAzienda.TabIndex = 22
        Me.txtIDAzienda.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIDAzienda.Visible = False
        '
        'TabImpostazioneListini
        '
        Me.TabImpostazioneListini.BackColor = System.Drawing.SystemColors.Control
        Me.TabImpostazioneListini.Controls.Add(Me.txtValoreCella)
        Me.TabImpostazioneListini.Controls.Add(Me.Label88)
        Me.TabImpostazioneListini.Controls.Add(Me.Label36)
        Me.TabImpostazioneListini.Controls.Add(Me.Panel7)
        Me.TabImpostazioneListini.Location = New System.Drawing.Point(4, 44)
        Me.TabImpostazioneListini.Name = "TabImpostazioneListini"
        Me.TabImpostazioneListini.Padding = New System.Windows.Forms.Padding(3)
        Me.TabImpostazioneListini.Size = New System.Drawing.Size(980, 615)
        Me.TabImpostazioneListini.TabIndex = 5
        Me.TabImpostazioneListini.Text = "IMPOSTAZIONI LISTINI"
        '
        'txtValoreCella
        '
        Me.txtValoreCella.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtValoreCella.Location = New System.Drawing.Point(526, 475)
        Me.txtValoreCella.Name = "txtValoreCella"
        Me.txtValoreCella.Size = New System.Drawing.Size(86, 22)
        Me.txtValoreCella.TabIndex = 705
        Me.txtValoreCella.Visible = False
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label88.Location = New System.Drawing.Point(17, 29)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(353, 21)
        Me.Label88.TabIndex = 585
        Me.Label88.Text = "Impostazione di base dei listini per tutti i  prodotti"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Info
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(23, 423)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(695, 49)
        Me.Label36.TabIndex = 584
        Me.Label36.Text = resources.GetString("Label36.Text")
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.dgListiniPrezzi)
        Me.Panel7.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Panel7.Location = New System.Drawing.Point(6, 69)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(954, 327)
        Me.Panel7.TabIndex = 3
        '
        'dgListiniPrezzi
        '
        Me.dgListiniPrezzi.AllowUserToAddRows = False
        Me.dgListiniPrezzi.AllowUserToDeleteRows = False
        Me.dgListiniPrezzi.AllowUserToResizeRows = False
        Me.dgListiniPrezzi.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgListiniPrezzi.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgListiniPrezzi.ColumnHeadersHeight = 45
        Me.dgListiniPrezzi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgListiniPrezzi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDListino, Me.Listino, Me.opzPrzBaseSelezionato, Me.opzAggAutomDaPrzBase, Me.PrezzoBase, Me.IDPrzBase, Me.abilitato, Me.nCol_associaAliqIva, Me.nCol_IDCodIvaAssociata, Me.nCol_DescrIvaAssociata, Me.col_ricarico, Me.col_sconto})
        Me.dgListiniPrezzi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgListiniPrezzi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgListiniPrezzi.Location = New System.Drawing.Point(0, 0)
        Me.dgListiniPrezzi.MultiSelect = False
        Me.dgListiniPrezzi.Name = "dgListiniPrezzi"
        Me.dgListiniPrezzi.RowHeadersVisible = False
        Me.dgListiniPrezzi.RowHeadersWidth = 22
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgListiniPrezzi.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgListiniPrezzi.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.dgListiniPrezzi.Size = New System.Drawing.Size(954, 327)
        Me.dgListiniPrezzi.TabIndex = 2
        '
        'IDListino
        '
        DataGridViewCellStyle3.NullValue = "0"
        Me.IDListino.DefaultCellStyle = DataGridViewCellStyle3
        Me.IDListino.HeaderText = "N."
        Me.IDListino.Name = "IDListino"
        Me.IDListino.ReadOnly = True
        Me.IDListino.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IDListino.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IDListino.Width = 30
        '
        'Listino
        '
        Me.Listino.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Listino.HeaderText = "Nome Listino"
        Me.Listino.Name = "Listino"
        Me.Listino.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Listino.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'opzPrzBaseSelezionato
        '
        Me.opzPrzBaseSelezionato.HeaderText = "Prezzo Base Selezionato"
        Me.opzPrzBaseSelezionato.Name = "opzPrzBaseSelezionato"
        Me.opzPrzBaseSelezionato.Visible = False
        Me.opzPrzBaseSelezionato.Width = 80
        '
        'opzAggAutomDaPrzBase
        '
        Me.opzAggAutomDaPrzBase.HeaderText = "Aggiorna ad ogni modifica del Prezzo di partenza"
        Me.opzAggAutomDaPrzBase.Name = "opzAggAutomDaPrzBase"
        Me.opzAggAutomDaPrzBase.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.opzAggAutomDaPrzBase.Width = 140
        '
        'PrezzoBase
        '
        Me.PrezzoBase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PrezzoBase.HeaderText = "Prezzo di partenza"
        Me.PrezzoBase.Name = "PrezzoBase"
        Me.PrezzoBase.Width = 140
        '
        'IDPrzBase
        '
        Me.IDPrzBase.HeaderText = "ID Prz Base"
        Me.IDPrzBase.Name = "IDPrzBase"
        Me.IDPrzBase.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IDPrzBase.Visible = False
        Me.IDPrzBase.Width = 50
        '
        'abilitato
        '
        Me.abilitato.FalseValue = "0"
        Me.abilitato.HeaderText = "Listino Abilitato"
        Me.abilitato.Name = "abilitato"
        Me.abilitato.ReadOnly = True
        Me.abilitato.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.abilitato.TrueValue = "1"
        Me.abilitato.Width = 70
        '
        'nCol_associaAliqIva
        '
        Me.nCol_associaAliqIva.HeaderText = "Associa aliquota iva"
        Me.nCol_associaAliqIva.Name = "nCol_associaAliqIva"
        Me.nCol_associaAliqIva.ReadOnly = True
        Me.nCol_associaAliqIva.Width = 70
        '
        'nCol_IDCodIvaAssociata
        '
        DataGridViewCellStyle4.NullValue = "Non associato"
        Me.nCol_IDCodIvaAssociata.DefaultCellStyle = DataGridViewCellStyle4
        Me.nCol_IDCodIvaAssociata.HeaderText = "ID Aliquota Associata"
        Me.nCol_IDCodIvaAssociata.Name = "nCol_IDCodIvaAssociata"
        Me.nCol_IDCodIvaAssociata.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.nCol_IDCodIvaAssociata.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.nCol_IDCodIvaAssociata.Visible = False
        Me.nCol_IDCodIvaAssociata.Width = 140
        '
        'nCol_DescrIvaAssociata
        '
        Me.nCol_DescrIvaAssociata.HeaderText = "Aliquota Associata"
        Me.nCol_DescrIvaAssociata.Name = "nCol_DescrIvaAssociata"
        Me.nCol_DescrIvaAssociata.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.nCol_DescrIvaAssociata.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.nCol_DescrIvaAssociata.Width = 130
        '
        'col_ricarico
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.col_ricarico.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_ricarico.HeaderText = "Ricarico"
        Me.col_ricarico.Name = "col_ricarico"
        Me.col_ricarico.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_ricarico.Width = 50
        '
        'col_sconto
        '
        DataGridViewCellStyle6.Format = "N1"
        DataGridViewCellStyle6.NullValue = "0"
        Me.col_sconto.DefaultCellStyle = DataGridViewCellStyle6
        Me.col_sconto.HeaderText = "Sconto"
        Me.col_sconto.Name = "col_sconto"
        Me.col_sconto.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_sconto.Width = 50
        '
        'TabImpostazioni
        '
        Me.TabImpostazioni.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabImpostazioni.Controls.Add(Me.TabControl1)
        Me.TabImpostazioni.Location = New System.Drawing.Point(4, 44)
        Me.TabImpostazioni.Name = "TabImpostazioni"
        Me.TabImpostazioni.Padding = New System.Windows.Forms.Padding(3)
        Me.TabImpostazioni.Size = New System.Drawing.Size(980, 615)
        Me.TabImpostazioni.TabIndex = 2
        Me.TabImpostazioni.Text = "IMPOSTAZIONI GENERALI"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabParametriArticoli)
        Me.TabControl1.Controls.Add(Me.TabParametrigenerali)
        Me.TabControl1.Controls.Add(Me.TabPagamentiPredefVb)
        Me.TabControl1.Controls.Add(Me.TabBarcode)
        Me.TabControl1.Location = New System.Drawing.Point(6, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(968, 601)
        Me.TabControl1.TabIndex = 620
        '
        'TabParametriArticoli
        '
        Me.TabParametriArticoli.BackColor = System.Drawing.Color.LightGray
        Me.TabParametriArticoli.Controls.Add(Me.Panel25)
        Me.TabParametriArticoli.Controls.Add(Me.Panel23)
        Me.TabParametriArticoli.Controls.Add(Me.Panel22)
        Me.TabParametriArticoli.Controls.Add(Me.Panel9)
        Me.TabParametriArticoli.Controls.Add(Me.Panel12)
        Me.TabParametriArticoli.Controls.Add(Me.Panel14)
        Me.TabParametriArticoli.Controls.Add(Me.Panel13)
        Me.TabParametriArticoli.Location = New System.Drawing.Point(4, 22)
        Me.TabParametriArticoli.Name = "TabParametriArticoli"
        Me.TabParametriArticoli.Padding = New System.Windows.Forms.Padding(3)
        Me.TabParametriArticoli.Size = New System.Drawing.Size(960, 575)
        Me.TabParametriArticoli.TabIndex = 0
        Me.TabParametriArticoli.Text = "Parametri Articoli"
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.SystemColors.Control
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel25.Controls.Add(Me.txtMagPredef)
        Me.Panel25.Controls.Add(Me.lnkPulisciMagazzinoPredef)
        Me.Panel25.Controls.Add(Me.Label123)
        Me.Panel25.Controls.Add(Me.txtIDMagazzinoPredef)
        Me.Panel25.Controls.Add(Me.btnElencoMag)
        Me.Panel25.Controls.Add(Me.Label122)
        Me.Panel25.Location = New System.Drawing.Point(7, 344)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(399, 110)
        Me.Panel25.TabIndex = 745
        '
        'txtMagPredef
        '
        Me.txtMagPredef.AcceptsReturn = True
        Me.txtMagPredef.AcceptsTab = True
        Me.txtMagPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtMagPredef.Location = New System.Drawing.Point(8, 60)
        Me.txtMagPredef.Name = "txtMagPredef"
        Me.txtMagPredef.ReadOnly = True
        Me.txtMagPredef.Size = New System.Drawing.Size(346, 22)
        Me.txtMagPredef.TabIndex = 736
        '
        'lnkPulisciMagazzinoPredef
        '
        Me.lnkPulisciMagazzinoPredef.AutoSize = True
        Me.lnkPulisciMagazzinoPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnkPulisciMagazzinoPredef.Location = New System.Drawing.Point(303, 45)
        Me.lnkPulisciMagazzinoPredef.Name = "lnkPulisciMagazzinoPredef"
        Me.lnkPulisciMagazzinoPredef.Size = New System.Drawing.Size(50, 13)
        Me.lnkPulisciMagazzinoPredef.TabIndex = 733
        Me.lnkPulisciMagazzinoPredef.TabStop = True
        Me.lnkPulisciMagazzinoPredef.Text = "Cancella"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label123.Location = New System.Drawing.Point(13, 43)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(107, 13)
        Me.Label123.TabIndex = 725
        Me.Label123.Text = "Imposta Magazzino"
        '
        'txtIDMagazzinoPredef
        '
        Me.txtIDMagazzinoPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtIDMagazzinoPredef.Location = New System.Drawing.Point(148, 38)
        Me.txtIDMagazzinoPredef.Name = "txtIDMagazzinoPredef"
        Me.txtIDMagazzinoPredef.Size = New System.Drawing.Size(62, 22)
        Me.txtIDMagazzinoPredef.TabIndex = 730
        Me.txtIDMagazzinoPredef.Visible = False
        '
        'btnElencoMag
        '
        Me.btnElencoMag.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElencoMag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElencoMag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElencoMag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElencoMag.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnElencoMag.Image = My.Resources.Resources.w10_search_25px
        Me.btnElencoMag.Location = New System.Drawing.Point(360, 56)
        Me.btnElencoMag.Name = "btnElencoMag"
        Me.btnElencoMag.Size = New System.Drawing.Size(30, 30)
        Me.btnElencoMag.TabIndex = 726
        Me.btnElencoMag.UseVisualStyleBackColor = False
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label122.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label122.Location = New System.Drawing.Point(5, 5)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(123, 13)
        Me.Label122.TabIndex = 727
        Me.Label122.Text = "Magazzino Predefinito"
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.SystemColors.Control
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.txtCategPredef)
        Me.Panel23.Controls.Add(Me.lnkPulisciCategPredef)
        Me.Panel23.Controls.Add(Me.btnElencoCateg)
        Me.Panel23.Controls.Add(Me.txtIDCategPredef)
        Me.Panel23.Controls.Add(Me.Label121)
        Me.Panel23.Controls.Add(Me.Label120)
        Me.Panel23.Location = New System.Drawing.Point(7, 231)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(399, 110)
        Me.Panel23.TabIndex = 744
        '
        'txtCategPredef
        '
        Me.txtCategPredef.AcceptsReturn = True
        Me.txtCategPredef.AcceptsTab = True
        Me.txtCategPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCategPredef.Location = New System.Drawing.Point(8, 74)
        Me.txtCategPredef.Name = "txtCategPredef"
        Me.txtCategPredef.ReadOnly = True
        Me.txtCategPredef.Size = New System.Drawing.Size(346, 22)
        Me.txtCategPredef.TabIndex = 735
        '
        'lnkPulisciCategPredef
        '
        Me.lnkPulisciCategPredef.AutoSize = True
        Me.lnkPulisciCategPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnkPulisciCategPredef.Location = New System.Drawing.Point(303, 58)
        Me.lnkPulisciCategPredef.Name = "lnkPulisciCategPredef"
        Me.lnkPulisciCategPredef.Size = New System.Drawing.Size(50, 13)
        Me.lnkPulisciCategPredef.TabIndex = 732
        Me.lnkPulisciCategPredef.TabStop = True
        Me.lnkPulisciCategPredef.Text = "Cancella"
        '
        'btnElencoCateg
        '
        Me.btnElencoCateg.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElencoCateg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElencoCateg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElencoCateg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElencoCateg.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnElencoCateg.Image = My.Resources.Resources.w10_search_25px
        Me.btnElencoCateg.Location = New System.Drawing.Point(360, 70)
        Me.btnElencoCateg.Name = "btnElencoCateg"
        Me.btnElencoCateg.Size = New System.Drawing.Size(30, 30)
        Me.btnElencoCateg.TabIndex = 723
        Me.btnElencoCateg.UseVisualStyleBackColor = False
        '
        'txtIDCategPredef
        '
        Me.txtIDCategPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtIDCategPredef.Location = New System.Drawing.Point(149, 52)
        Me.txtIDCategPredef.Name = "txtIDCategPredef"
        Me.txtIDCategPredef.Size = New System.Drawing.Size(62, 22)
        Me.txtIDCategPredef.TabIndex = 729
        Me.txtIDCategPredef.Visible = False
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label121.Location = New System.Drawing.Point(12, 57)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(101, 13)
        Me.Label121.TabIndex = 722
        Me.Label121.Text = "Imposta Categoria"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label120.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label120.Location = New System.Drawing.Point(5, 5)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(191, 13)
        Me.Label120.TabIndex = 724
        Me.Label120.Text = "Categoria Merceologica Predefinita "
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.SystemColors.Control
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.txtUmPredef)
        Me.Panel22.Controls.Add(Me.Label87)
        Me.Panel22.Controls.Add(Me.lnkPulisciUMPredefPeso)
        Me.Panel22.Controls.Add(Me.txtIDUMPredef)
        Me.Panel22.Controls.Add(Me.labelUMPeso)
        Me.Panel22.Controls.Add(Me.lnkPulisciUMPredef)
        Me.Panel22.Controls.Add(Me.Label119)
        Me.Panel22.Controls.Add(Me.btnElencoUm2)
        Me.Panel22.Controls.Add(Me.btnElencoUm)
        Me.Panel22.Controls.Add(Me.txtUmPredefPeso)
        Me.Panel22.Location = New System.Drawing.Point(6, 118)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(399, 110)
        Me.Panel22.TabIndex = 743
        '
        'txtUmPredef
        '
        Me.txtUmPredef.AcceptsReturn = True
        Me.txtUmPredef.AcceptsTab = True
        Me.txtUmPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtUmPredef.Location = New System.Drawing.Point(8, 63)
        Me.txtUmPredef.Name = "txtUmPredef"
        Me.txtUmPredef.ReadOnly = True
        Me.txtUmPredef.Size = New System.Drawing.Size(150, 22)
        Me.txtUmPredef.TabIndex = 745
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label87.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label87.Location = New System.Drawing.Point(5, 5)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(148, 13)
        Me.Label87.TabIndex = 721
        Me.Label87.Text = "Unità di Misura Predefinita "
        '
        'lnkPulisciUMPredefPeso
        '
        Me.lnkPulisciUMPredefPeso.AutoSize = True
        Me.lnkPulisciUMPredefPeso.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnkPulisciUMPredefPeso.Location = New System.Drawing.Point(304, 47)
        Me.lnkPulisciUMPredefPeso.Name = "lnkPulisciUMPredefPeso"
        Me.lnkPulisciUMPredefPeso.Size = New System.Drawing.Size(50, 13)
        Me.lnkPulisciUMPredefPeso.TabIndex = 749
        Me.lnkPulisciUMPredefPeso.TabStop = True
        Me.lnkPulisciUMPredefPeso.Text = "Cancella"
        '
        'txtIDUMPredef
        '
        Me.txtIDUMPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtIDUMPredef.Location = New System.Drawing.Point(94, 44)
        Me.txtIDUMPredef.Name = "txtIDUMPredef"
        Me.txtIDUMPredef.Size = New System.Drawing.Size(10, 22)
        Me.txtIDUMPredef.TabIndex = 743
        Me.txtIDUMPredef.Visible = False
        '
        'labelUMPeso
        '
        Me.labelUMPeso.AutoSize = True
        Me.labelUMPeso.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.labelUMPeso.Location = New System.Drawing.Point(211, 45)
        Me.labelUMPeso.Name = "labelUMPeso"
        Me.labelUMPeso.Size = New System.Drawing.Size(64, 13)
        Me.labelUMPeso.TabIndex = 748
        Me.labelUMPeso.Text = "U.M. (Peso)"
        '
        'lnkPulisciUMPredef
        '
        Me.lnkPulisciUMPredef.AutoSize = True
        Me.lnkPulisciUMPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnkPulisciUMPredef.Location = New System.Drawing.Point(106, 47)
        Me.lnkPulisciUMPredef.Name = "lnkPulisciUMPredef"
        Me.lnkPulisciUMPredef.Size = New System.Drawing.Size(50, 13)
        Me.lnkPulisciUMPredef.TabIndex = 744
        Me.lnkPulisciUMPredef.TabStop = True
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub
End Class
