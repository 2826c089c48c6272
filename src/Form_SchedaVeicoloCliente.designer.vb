Partial Class Form_SchedaVeicoloCliente
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PanelFiltri = New System.Windows.Forms.Panel()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtFiltraCodMotore = New System.Windows.Forms.TextBox()
        Me.lblMostraTutto = New System.Windows.Forms.Button()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.txtIDAnagraficaXFiltroScheda = New System.Windows.Forms.TextBox()
        Me.btnApriDlgAnagraficaXFiltroScheda = New System.Windows.Forms.Button()
        Me.lblFiltraPerCliente = New System.Windows.Forms.Label()
        Me.BtnAnagraficaXFiltroScheda = New System.Windows.Forms.Button()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtAnagraficaXFiltroScheda = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.cmbFiltraPerMarca = New System.Windows.Forms.ComboBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.opzCheiniziaPer = New System.Windows.Forms.RadioButton()
        Me.opzCheContiene = New System.Windows.Forms.RadioButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtFiltraPerConducente = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFiltraxModello = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtCercaXTelaio = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCercaXTarga = New System.Windows.Forms.TextBox()
        Me.dgElencoVeicoli = New System.Windows.Forms.DataGridView()
        Me.col_Targa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Telaio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_IDVeicoloCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_IDCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Marca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ModelloAutomezzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_TipoVeicolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Cognome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NominativoProprietario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabSchedaVeicolo = New System.Windows.Forms.TabPage()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.chkVenduto = New System.Windows.Forms.CheckBox()
        Me.chkImpegnato = New System.Windows.Forms.CheckBox()
        Me.chkInVendita = New System.Windows.Forms.CheckBox()
        Me.txtDataAcquisto = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPrezzoAcquisto = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtPrezzoVendita = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.btnDelImage = New System.Windows.Forms.Button()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.btnInsFoto = New System.Windows.Forms.Button()
        Me.pbFotoAuto = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtAlimentazione = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtKmLitro = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCilindrata = New System.Windows.Forms.TextBox()
        Me.txtValvole = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtCavalli = New System.Windows.Forms.TextBox()
        Me.txtKilowatt = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtAssi = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtOmologazioneGas = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtOmologazioneGancioTraino = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtMassaComplessiva = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtTara = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtMassaRimorchiabile = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.PanNominativo = New System.Windows.Forms.Panel()
        Me.lnkDatiContattoCliente = New System.Windows.Forms.LinkLabel()
        Me.txtIDAnagrafica = New System.Windows.Forms.TextBox()
        Me.txtNomInModifica = New System.Windows.Forms.TextBox()
        Me.btnApriDlgAnagrafica = New System.Windows.Forms.Button()
        Me.btnNominativo = New System.Windows.Forms.Button()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lnkRicercaTipoVeicolo = New System.Windows.Forms.LinkLabel()
        Me.btnSKTipoVeicolo = New System.Windows.Forms.Button()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtCodTipoVeicolo = New System.Windows.Forms.TextBox()
        Me.txtCodTrasmissione = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtAnno = New System.Windows.Forms.TextBox()
        Me.txtColore = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtCodModello = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtColoreTetto = New System.Windows.Forms.TextBox()
        Me.txtImmatricolazione = New System.Windows.Forms.TextBox()
        Me.txtTipomotore = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btnCodTariffa = New System.Windows.Forms.Button()
        Me.txtModelloAuto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbTipoVeicolo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnModello = New System.Windows.Forms.Button()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.cmbCodTariffa = New System.Windows.Forms.ComboBox()
        Me.btnMarca = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtPneumatici = New System.Windows.Forms.TextBox()
        Me.cmbMarca = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lblErrTelaio = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblErrTarga = New System.Windows.Forms.Label()
        Me.txtKMPercorsi = New System.Windows.Forms.TextBox()
        Me.txtProprietario = New System.Windows.Forms.TextBox()
        Me.txtTelaio = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNumCertificatoDiProprietà = New System.Windows.Forms.TextBox()
        Me.txtNumLibrettoCircolazione = New System.Windows.Forms.TextBox()
        Me.txtTarga = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabCondizioniVeicolo = New System.Windows.Forms.TabPage()
        Me.btn_LatoPasseggero_6 = New System.Windows.Forms.Button()
        Me.btn_LatoPasseggero_5 = New System.Windows.Forms.Button()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.btn_LatoPasseggero_4 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btn_LatoPasseggero_3 = New System.Windows.Forms.Button()
        Me.btn_LatoPasseggero_2 = New System.Windows.Forms.Button()
        Me.btn_LatoPasseggero_1 = New System.Windows.Forms.Button()
        Me.btn_LatoGuida_6 = New System.Windows.Forms.Button()
        Me.btn_LatoGuida_5 = New System.Windows.Forms.Button()
        Me.btn_LatoGuida_4 = New System.Windows.Forms.Button()
        Me.btn_LatoGuida_3 = New System.Windows.Forms.Button()
        Me.btn_LatoGuida_2 = New System.Windows.Forms.Button()
        Me.btn5_Indietro_sx = New System.Windows.Forms.Button()
        Me.btn5_Indietro_dx = New System.Windows.Forms.Button()
        Me.btn4_Indietro = New System.Windows.Forms.Button()
        Me.btn3_Indietro = New System.Windows.Forms.Button()
        Me.btn2_Indietro = New System.Windows.Forms.Button()
        Me.btn_LatoGuida_1 = New System.Windows.Forms.Button()
        Me.btn1_Indietro = New System.Windows.Forms.Button()
        Me.btn5_Avanti_Dx = New System.Windows.Forms.Button()
        Me.btn5_Avanti_Sx = New System.Windows.Forms.Button()
        Me.btn4_Avanti = New System.Windows.Forms.Button()
        Me.btn3_Avanti = New System.Windows.Forms.Button()
        Me.btn2_Avanti = New System.Windows.Forms.Button()
        Me.btn1_Avanti = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtIndietro_5 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtIndietro_4 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtIndietro_3 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtIndietro_2 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtIndietro_1 = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtAvanti_5 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtAvanti_4 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtAvanti_3 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtAvanti_2 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtAvanti_1 = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtLatoPasseggero_6 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtLatoPasseggero_5 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtLatoPasseggero_4 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtLatoPasseggero_3 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtLatoPasseggero_2 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtLatoPasseggero_1 = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtLatoGuida_6 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtLatoGuida_5 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtLatoGuida_4 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtLatoGuida_3 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtLatoGuida_2 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtLatoGuida_1 = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.TabScadenzeAuto = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnAddScadenzaAuto = New System.Windows.Forms.Button()
        Me.btnTipoScadenza = New System.Windows.Forms.Button()
        Me.cmbTipoScadenza = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.dteDataScadVeicoli = New System.Windows.Forms.DateTimePicker()
        Me.dgScadenzeVeicoli = New System.Windows.Forms.DataGridView()
        Me.Col_ID_scad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_IDVeicolo_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TipoScadenza_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COl_DataScadenza_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Del = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Col_Mod = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TabInterventi = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnVisualizzaIntervento = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btnEliminaIntervento = New System.Windows.Forms.Button()
        Me.btnNuovoIntervento = New System.Windows.Forms.Button()
        Me.txtNumInterventi = New System.Windows.Forms.TextBox()
        Me.dgInterventi = New System.Windows.Forms.DataGridView()
        Me.IDDocumento_14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAnagrafica_14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDVeicoloCliente_14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numerazione_14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDocumento_14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrizioneDoc_14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatoLavoro_14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResponsabileTecnico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DifettoRiscontrato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InterventoEseguito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataConsegna = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDocumento_14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabStoricoDettagli = New System.Windows.Forms.TabPage()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.dgStorico = New System.Windows.Forms.DataGridView()
        Me.Str_AnnoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_IDTipoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNomeDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_NumeroDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_RagSociale_Nominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_DataDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_CodiceArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_UnitàMisura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_Quantità = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_PrezzoUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_Sconto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_Sconto2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_Sconto3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_AliquotaIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Str_TotaleImponibile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabElencoDoc = New System.Windows.Forms.TabPage()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.btnApriDoc = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DocCliente = New System.Windows.Forms.RadioButton()
        Me.DocVeicolo = New System.Windows.Forms.RadioButton()
        Me.txtNumDoc = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.dgElencoDoc_PerAuto = New System.Windows.Forms.DataGridView()
        Me.IDDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAnagrafica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDVeicoloCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDUtente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numerazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrizioneDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RagSociale_Nominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Piva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodiceFiscale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleImponibile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NettoAPagare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtIDVeicolo = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PanPulsanti = New System.Windows.Forms.Panel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnAllegati = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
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
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelFiltri.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.dgElencoVeicoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabSchedaVeicolo.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.pbFotoAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanNominativo.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabCondizioniVeicolo.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabScadenzeAuto.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.dgScadenzeVeicoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInterventi.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.dgInterventi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStoricoDettagli.SuspendLayout()
        CType(Me.dgStorico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabElencoDoc.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgElencoDoc_PerAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFiltri
        '
        Me.PanelFiltri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelFiltri.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PanelFiltri.Controls.Add(Me.Label76)
        Me.PanelFiltri.Controls.Add(Me.txtFiltraCodMotore)
        Me.PanelFiltri.Controls.Add(Me.lblMostraTutto)
        Me.PanelFiltri.Controls.Add(Me.Panel12)
        Me.PanelFiltri.Controls.Add(Me.Label56)
        Me.PanelFiltri.Controls.Add(Me.cmbFiltraPerMarca)
        Me.PanelFiltri.Controls.Add(Me.Panel5)
        Me.PanelFiltri.Controls.Add(Me.Label32)
        Me.PanelFiltri.Controls.Add(Me.txtFiltraPerConducente)
        Me.PanelFiltri.Controls.Add(Me.Label7)
        Me.PanelFiltri.Controls.Add(Me.txtFiltraxModello)
        Me.PanelFiltri.Controls.Add(Me.Label20)
        Me.PanelFiltri.Controls.Add(Me.txtCercaXTelaio)
        Me.PanelFiltri.Controls.Add(Me.Label19)
        Me.PanelFiltri.Controls.Add(Me.txtCercaXTarga)
        Me.PanelFiltri.Controls.Add(Me.dgElencoVeicoli)
        Me.PanelFiltri.Location = New System.Drawing.Point(4, 3)
        Me.PanelFiltri.Name = "PanelFiltri"
        Me.PanelFiltri.Size = New System.Drawing.Size(271, 684)
        Me.PanelFiltri.TabIndex = 0
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(146, 178)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(120, 13)
        Me.Label76.TabIndex = 736
        Me.Label76.Text = "Filtra per Cod. motore"
        '
        'txtFiltraCodMotore
        '
        Me.txtFiltraCodMotore.AcceptsReturn = True
        Me.txtFiltraCodMotore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiltraCodMotore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltraCodMotore.Location = New System.Drawing.Point(147, 194)
        Me.txtFiltraCodMotore.Name = "txtFiltraCodMotore"
        Me.txtFiltraCodMotore.Size = New System.Drawing.Size(121, 22)
        Me.txtFiltraCodMotore.TabIndex = 735
        '
        'lblMostraTutto
        '
        Me.lblMostraTutto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMostraTutto.BackColor = System.Drawing.Color.GhostWhite
        Me.lblMostraTutto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblMostraTutto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMostraTutto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMostraTutto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMostraTutto.ForeColor = System.Drawing.Color.Black
        Me.lblMostraTutto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMostraTutto.Location = New System.Drawing.Point(165, 648)
        Me.lblMostraTutto.Name = "lblMostraTutto"
        Me.lblMostraTutto.Size = New System.Drawing.Size(90, 30)
        Me.lblMostraTutto.TabIndex = 734
        Me.lblMostraTutto.Text = "Mostra Tutto"
        Me.lblMostraTutto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMostraTutto.UseVisualStyleBackColor = False
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel12.Controls.Add(Me.txtIDAnagraficaXFiltroScheda)
        Me.Panel12.Controls.Add(Me.btnApriDlgAnagraficaXFiltroScheda)
        Me.Panel12.Controls.Add(Me.lblFiltraPerCliente)
        Me.Panel12.Controls.Add(Me.BtnAnagraficaXFiltroScheda)
        Me.Panel12.Controls.Add(Me.Label75)
        Me.Panel12.Controls.Add(Me.txtAnagraficaXFiltroScheda)
        Me.Panel12.Location = New System.Drawing.Point(3, 7)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(265, 58)
        Me.Panel12.TabIndex = 1
        '
        'txtIDAnagraficaXFiltroScheda
        '
        Me.txtIDAnagraficaXFiltroScheda.Location = New System.Drawing.Point(114, 3)
        Me.txtIDAnagraficaXFiltroScheda.Name = "txtIDAnagraficaXFiltroScheda"
        Me.txtIDAnagraficaXFiltroScheda.Size = New System.Drawing.Size(30, 22)
        Me.txtIDAnagraficaXFiltroScheda.TabIndex = 719
        Me.txtIDAnagraficaXFiltroScheda.Visible = False
        '
        'btnApriDlgAnagraficaXFiltroScheda
        '
        Me.btnApriDlgAnagraficaXFiltroScheda.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriDlgAnagraficaXFiltroScheda.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnApriDlgAnagraficaXFiltroScheda.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgAnagraficaXFiltroScheda.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriDlgAnagraficaXFiltroScheda.Location = New System.Drawing.Point(214, 23)
        Me.btnApriDlgAnagraficaXFiltroScheda.Name = "btnApriDlgAnagraficaXFiltroScheda"
        Me.btnApriDlgAnagraficaXFiltroScheda.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgAnagraficaXFiltroScheda.TabIndex = 718
        Me.btnApriDlgAnagraficaXFiltroScheda.TabStop = False
        Me.btnApriDlgAnagraficaXFiltroScheda.Text = "v"
        Me.btnApriDlgAnagraficaXFiltroScheda.UseVisualStyleBackColor = False
        '
        'lblFiltraPerCliente
        '
        Me.lblFiltraPerCliente.AutoSize = True
        Me.lblFiltraPerCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblFiltraPerCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiltraPerCliente.ForeColor = System.Drawing.Color.Black
        Me.lblFiltraPerCliente.Location = New System.Drawing.Point(1, 4)
        Me.lblFiltraPerCliente.Name = "lblFiltraPerCliente"
        Me.lblFiltraPerCliente.Size = New System.Drawing.Size(92, 13)
        Me.lblFiltraPerCliente.TabIndex = 590
        Me.lblFiltraPerCliente.Text = "Filtra per Cliente"
        '
        'BtnAnagraficaXFiltroScheda
        '
        Me.BtnAnagraficaXFiltroScheda.BackColor = System.Drawing.Color.GhostWhite
        Me.BtnAnagraficaXFiltroScheda.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAnagraficaXFiltroScheda.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAnagraficaXFiltroScheda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAnagraficaXFiltroScheda.Image = My.Resources.Resources.w10_search_25px
        Me.BtnAnagraficaXFiltroScheda.Location = New System.Drawing.Point(234, 18)
        Me.BtnAnagraficaXFiltroScheda.Name = "BtnAnagraficaXFiltroScheda"
        Me.BtnAnagraficaXFiltroScheda.Size = New System.Drawing.Size(30, 30)
        Me.BtnAnagraficaXFiltroScheda.TabIndex = 715
        Me.BtnAnagraficaXFiltroScheda.TabStop = False
        Me.BtnAnagraficaXFiltroScheda.UseVisualStyleBackColor = False
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label75.Location = New System.Drawing.Point(149, 4)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(74, 15)
        Me.Label75.TabIndex = 159
        Me.Label75.Text = "IDAnagrafica"
        Me.Label75.Visible = False
        '
        'txtAnagraficaXFiltroScheda
        '
        Me.txtAnagraficaXFiltroScheda.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtAnagraficaXFiltroScheda.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtAnagraficaXFiltroScheda.Location = New System.Drawing.Point(3, 23)
        Me.txtAnagraficaXFiltroScheda.Name = "txtAnagraficaXFiltroScheda"
        Me.txtAnagraficaXFiltroScheda.ReadOnly = True
        Me.txtAnagraficaXFiltroScheda.Size = New System.Drawing.Size(230, 22)
        Me.txtAnagraficaXFiltroScheda.TabIndex = 1
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(3, 221)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(45, 13)
        Me.Label56.TabIndex = 592
        Me.Label56.Text = "MARCA"
        '
        'cmbFiltraPerMarca
        '
        Me.cmbFiltraPerMarca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbFiltraPerMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFiltraPerMarca.FormattingEnabled = True
        Me.cmbFiltraPerMarca.Location = New System.Drawing.Point(3, 238)
        Me.cmbFiltraPerMarca.Name = "cmbFiltraPerMarca"
        Me.cmbFiltraPerMarca.Size = New System.Drawing.Size(263, 21)
        Me.cmbFiltraPerMarca.TabIndex = 6
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label35)
        Me.Panel5.Controls.Add(Me.opzCheiniziaPer)
        Me.Panel5.Controls.Add(Me.opzCheContiene)
        Me.Panel5.Location = New System.Drawing.Point(4, 267)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(264, 22)
        Me.Panel5.TabIndex = 6
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(3, 4)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(33, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = " Filtri"
        '
        'opzCheiniziaPer
        '
        Me.opzCheiniziaPer.AutoSize = True
        Me.opzCheiniziaPer.Checked = True
        Me.opzCheiniziaPer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCheiniziaPer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzCheiniziaPer.ForeColor = System.Drawing.Color.Black
        Me.opzCheiniziaPer.Location = New System.Drawing.Point(53, 2)
        Me.opzCheiniziaPer.Name = "opzCheiniziaPer"
        Me.opzCheiniziaPer.Size = New System.Drawing.Size(102, 17)
        Me.opzCheiniziaPer.TabIndex = 7
        Me.opzCheiniziaPer.TabStop = True
        Me.opzCheiniziaPer.Text = "che inizia per..."
        Me.opzCheiniziaPer.UseVisualStyleBackColor = True
        '
        'opzCheContiene
        '
        Me.opzCheContiene.AutoSize = True
        Me.opzCheContiene.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCheContiene.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzCheContiene.ForeColor = System.Drawing.Color.Black
        Me.opzCheContiene.Location = New System.Drawing.Point(161, 2)
        Me.opzCheContiene.Name = "opzCheContiene"
        Me.opzCheContiene.Size = New System.Drawing.Size(100, 17)
        Me.opzCheContiene.TabIndex = 8
        Me.opzCheContiene.Text = "che contiene..."
        Me.opzCheContiene.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(3, 92)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(190, 13)
        Me.Label32.TabIndex = 587
        Me.Label32.Text = "Filtra per Proprietario \ Conducente"
        '
        'txtFiltraPerConducente
        '
        Me.txtFiltraPerConducente.AcceptsReturn = True
        Me.txtFiltraPerConducente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiltraPerConducente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltraPerConducente.Location = New System.Drawing.Point(3, 108)
        Me.txtFiltraPerConducente.Name = "txtFiltraPerConducente"
        Me.txtFiltraPerConducente.Size = New System.Drawing.Size(265, 22)
        Me.txtFiltraPerConducente.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(3, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 13)
        Me.Label7.TabIndex = 534
        Me.Label7.Text = "Filtra per Modello"
        '
        'txtFiltraxModello
        '
        Me.txtFiltraxModello.AcceptsReturn = True
        Me.txtFiltraxModello.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiltraxModello.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltraxModello.Location = New System.Drawing.Point(3, 194)
        Me.txtFiltraxModello.Name = "txtFiltraxModello"
        Me.txtFiltraxModello.Size = New System.Drawing.Size(121, 22)
        Me.txtFiltraxModello.TabIndex = 5
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(146, 135)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 13)
        Me.Label20.TabIndex = 529
        Me.Label20.Text = "Filtra per N° Telaio"
        '
        'txtCercaXTelaio
        '
        Me.txtCercaXTelaio.AcceptsReturn = True
        Me.txtCercaXTelaio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCercaXTelaio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCercaXTelaio.Location = New System.Drawing.Point(147, 151)
        Me.txtCercaXTelaio.Name = "txtCercaXTelaio"
        Me.txtCercaXTelaio.Size = New System.Drawing.Size(121, 22)
        Me.txtCercaXTelaio.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(3, 134)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(98, 13)
        Me.Label19.TabIndex = 527
        Me.Label19.Text = "Filtra per N° Targa"
        '
        'txtCercaXTarga
        '
        Me.txtCercaXTarga.AcceptsReturn = True
        Me.txtCercaXTarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCercaXTarga.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCercaXTarga.Location = New System.Drawing.Point(3, 151)
        Me.txtCercaXTarga.Name = "txtCercaXTarga"
        Me.txtCercaXTarga.Size = New System.Drawing.Size(121, 22)
        Me.txtCercaXTarga.TabIndex = 3
        '
        'dgElencoVeicoli
        '
        Me.dgElencoVeicoli.AllowUserToAddRows = False
        Me.dgElencoVeicoli.AllowUserToDeleteRows = False
        Me.dgElencoVeicoli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgElencoVeicoli.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoVeicoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElencoVeicoli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Targa, Me.col_Telaio, Me.col_IDVeicoloCliente, Me.col_IDCliente, Me.col_Marca, Me.col_ModelloAutomezzo, Me.col_TipoVeicolo, Me.col_Cognome, Me.col_NominativoProprietario})
        Me.dgElencoVeicoli.Location = New System.Drawing.Point(3, 297)
        Me.dgElencoVeicoli.MultiSelect = False
        Me.dgElencoVeicoli.Name = "dgElencoVeicoli"
        Me.dgElencoVeicoli.ReadOnly = True
        Me.dgElencoVeicoli.RowHeadersVisible = False
        Me.dgElencoVeicoli.RowHeadersWidth = 4
        Me.dgElencoVeicoli.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgElencoVeicoli.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgElencoVeicoli.RowTemplate.Height = 20
        Me.dgElencoVeicoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgElencoVeicoli.Size = New System.Drawing.Size(263, 341)
        Me.dgElencoVeicoli.TabIndex = 9
        '
        'col_Targa
        '
        Me.col_Targa.DataPropertyName = "Targa"
        Me.col_Targa.HeaderText = "Targa"
        Me.col_Targa.Name = "col_Targa"
        Me.col_Targa.ReadOnly = True
        '
        'col_Telaio
        '
        Me.col_Telaio.DataPropertyName = "Telaio"
        Me.col_Telaio.HeaderText = "Telaio"
        Me.col_Telaio.Name = "col_Telaio"
        Me.col_Telaio.ReadOnly = True
        Me.col_Telaio.Width = 120
        '
        'col_IDVeicoloCliente
        '
        Me.col_IDVeicoloCliente.DataPropertyName = "IDVeicoloCliente"
        Me.col_IDVeicoloCliente.HeaderText = "IDVeicoloCliente"
        Me.col_IDVeicoloCliente.Name = "col_IDVeicoloCliente"
        Me.col_IDVeicoloCliente.ReadOnly = True
        Me.col_IDVeicoloCliente.Visible = False
        '
        'col_IDCliente
        '
        Me.col_IDCliente.DataPropertyName = "IDCliente"
        Me.col_IDCliente.HeaderText = "IDCliente"
        Me.col_IDCliente.Name = "col_IDCliente"
        Me.col_IDCliente.ReadOnly = True
        Me.col_IDCliente.Visible = False
        '
        'col_Marca
        '
        Me.col_Marca.DataPropertyName = "Marca"
        Me.col_Marca.HeaderText = "Marca"
        Me.col_Marca.Name = "col_Marca"
        Me.col_Marca.ReadOnly = True
        '
        'col_ModelloAutomezzo
        '
        Me.col_ModelloAutomezzo.DataPropertyName = "ModelloAutomezzo"
        Me.col_ModelloAutomezzo.HeaderText = "Modello"
        Me.col_ModelloAutomezzo.Name = "col_ModelloAutomezzo"
        Me.col_ModelloAutomezzo.ReadOnly = True
        '
        'col_TipoVeicolo
        '
        Me.col_TipoVeicolo.DataPropertyName = "TipoVeicolo"
        Me.col_TipoVeicolo.HeaderText = "TipoVeicolo"
        Me.col_TipoVeicolo.Name = "col_TipoVeicolo"
        Me.col_TipoVeicolo.ReadOnly = True
        '
        'col_Cognome
        '
        Me.col_Cognome.DataPropertyName = "Cognome"
        Me.col_Cognome.HeaderText = "Nominativo"
        Me.col_Cognome.Name = "col_Cognome"
        Me.col_Cognome.ReadOnly = True
        '
        'col_NominativoProprietario
        '
        Me.col_NominativoProprietario.DataPropertyName = "NominativoProprietario"
        Me.col_NominativoProprietario.HeaderText = "Proprietario/Conducente"
        Me.col_NominativoProprietario.Name = "col_NominativoProprietario"
        Me.col_NominativoProprietario.ReadOnly = True
        Me.col_NominativoProprietario.Width = 150
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabSchedaVeicolo)
        Me.TabControl1.Controls.Add(Me.TabCondizioniVeicolo)
        Me.TabControl1.Controls.Add(Me.TabScadenzeAuto)
        Me.TabControl1.Controls.Add(Me.TabInterventi)
        Me.TabControl1.Controls.Add(Me.TabStoricoDettagli)
        Me.TabControl1.Controls.Add(Me.TabElencoDoc)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(278, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(917, 632)
        Me.TabControl1.TabIndex = 156
        '
        'TabSchedaVeicolo
        '
        Me.TabSchedaVeicolo.BackColor = System.Drawing.Color.GhostWhite
        Me.TabSchedaVeicolo.Controls.Add(Me.Panel14)
        Me.TabSchedaVeicolo.Controls.Add(Me.Panel13)
        Me.TabSchedaVeicolo.Controls.Add(Me.Panel1)
        Me.TabSchedaVeicolo.Controls.Add(Me.PanNominativo)
        Me.TabSchedaVeicolo.Controls.Add(Me.Panel2)
        Me.TabSchedaVeicolo.Location = New System.Drawing.Point(4, 22)
        Me.TabSchedaVeicolo.Name = "TabSchedaVeicolo"
        Me.TabSchedaVeicolo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSchedaVeicolo.Size = New System.Drawing.Size(909, 606)
        Me.TabSchedaVeicolo.TabIndex = 0
        Me.TabSchedaVeicolo.Text = "SCHEDA VEICOLO"
        '
        'Panel14
        '
        Me.Panel14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.Panel11)
        Me.Panel14.Controls.Add(Me.txtDataAcquisto)
        Me.Panel14.Controls.Add(Me.Label13)
        Me.Panel14.Controls.Add(Me.txtPrezzoAcquisto)
        Me.Panel14.Controls.Add(Me.Label14)
        Me.Panel14.Controls.Add(Me.Label52)
        Me.Panel14.Controls.Add(Me.txtPrezzoVendita)
        Me.Panel14.Controls.Add(Me.Label44)
        Me.Panel14.Controls.Add(Me.ShapeContainer1)
        Me.Panel14.Location = New System.Drawing.Point(596, 295)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(304, 190)
        Me.Panel14.TabIndex = 726
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel11.Controls.Add(Me.chkVenduto)
        Me.Panel11.Controls.Add(Me.chkImpegnato)
        Me.Panel11.Controls.Add(Me.chkInVendita)
        Me.Panel11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel11.Location = New System.Drawing.Point(164, 59)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(133, 114)
        Me.Panel11.TabIndex = 729
        '
        'chkVenduto
        '
        Me.chkVenduto.AutoSize = True
        Me.chkVenduto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkVenduto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVenduto.Location = New System.Drawing.Point(7, 73)
        Me.chkVenduto.Name = "chkVenduto"
        Me.chkVenduto.Size = New System.Drawing.Size(110, 17)
        Me.chkVenduto.TabIndex = 725
        Me.chkVenduto.Text = "Veicolo Venduto"
        Me.chkVenduto.UseVisualStyleBackColor = True
        '
        'chkImpegnato
        '
        Me.chkImpegnato.AutoSize = True
        Me.chkImpegnato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkImpegnato.Location = New System.Drawing.Point(7, 49)
        Me.chkImpegnato.Name = "chkImpegnato"
        Me.chkImpegnato.Size = New System.Drawing.Size(122, 17)
        Me.chkImpegnato.TabIndex = 724
        Me.chkImpegnato.Text = "Veicolo Impegnato"
        Me.chkImpegnato.UseVisualStyleBackColor = True
        '
        'chkInVendita
        '
        Me.chkInVendita.AutoSize = True
        Me.chkInVendita.BackColor = System.Drawing.Color.Transparent
        Me.chkInVendita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkInVendita.Location = New System.Drawing.Point(7, 25)
        Me.chkInVendita.Name = "chkInVendita"
        Me.chkInVendita.Size = New System.Drawing.Size(118, 17)
        Me.chkInVendita.TabIndex = 723
        Me.chkInVendita.Text = "Veicolo in Vendita"
        Me.chkInVendita.UseVisualStyleBackColor = False
        '
        'txtDataAcquisto
        '
        Me.txtDataAcquisto.AcceptsReturn = True
        Me.txtDataAcquisto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDataAcquisto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataAcquisto.Location = New System.Drawing.Point(16, 59)
        Me.txtDataAcquisto.MaxLength = 30
        Me.txtDataAcquisto.Name = "txtDataAcquisto"
        Me.txtDataAcquisto.Size = New System.Drawing.Size(123, 22)
        Me.txtDataAcquisto.TabIndex = 32
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(16, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(79, 13)
        Me.Label13.TabIndex = 175
        Me.Label13.Text = "Data Acquisto"
        '
        'txtPrezzoAcquisto
        '
        Me.txtPrezzoAcquisto.AcceptsReturn = True
        Me.txtPrezzoAcquisto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrezzoAcquisto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoAcquisto.Location = New System.Drawing.Point(16, 105)
        Me.txtPrezzoAcquisto.Name = "txtPrezzoAcquisto"
        Me.txtPrezzoAcquisto.Size = New System.Drawing.Size(123, 22)
        Me.txtPrezzoAcquisto.TabIndex = 33
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(16, 89)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 13)
        Me.Label14.TabIndex = 177
        Me.Label14.Text = "Prezzo Acquisto"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Location = New System.Drawing.Point(16, 133)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(82, 13)
        Me.Label52.TabIndex = 728
        Me.Label52.Text = "Prezzo Vendita"
        '
        'txtPrezzoVendita
        '
        Me.txtPrezzoVendita.AcceptsReturn = True
        Me.txtPrezzoVendita.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrezzoVendita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoVendita.Location = New System.Drawing.Point(16, 151)
        Me.txtPrezzoVendita.Name = "txtPrezzoVendita"
        Me.txtPrezzoVendita.Size = New System.Drawing.Size(123, 22)
        Me.txtPrezzoVendita.TabIndex = 34
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(13, 2)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(127, 17)
        Me.Label44.TabIndex = 170
        Me.Label44.Text = "Info Vendita Veicolo"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(302, 188)
        Me.ShapeContainer1.TabIndex = 726
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.White
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.SelectionColor = System.Drawing.Color.White
        Me.LineShape1.X1 = 16
        Me.LineShape1.X2 = 283
        Me.LineShape1.Y1 = 22
        Me.LineShape1.Y2 = 22
        '
        'Panel13
        '
        Me.Panel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.btnDelImage)
        Me.Panel13.Controls.Add(Me.Label71)
        Me.Panel13.Controls.Add(Me.btnInsFoto)
        Me.Panel13.Controls.Add(Me.pbFotoAuto)
        Me.Panel13.Location = New System.Drawing.Point(596, 6)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(304, 282)
        Me.Panel13.TabIndex = 720
        '
        'btnDelImage
        '
        Me.btnDelImage.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDelImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelImage.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelImage.ForeColor = System.Drawing.Color.Black
        Me.btnDelImage.Image = My.Resources.Resources.w10_del_logo_waste_16px
        Me.btnDelImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelImage.Location = New System.Drawing.Point(221, 248)
        Me.btnDelImage.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnDelImage.Name = "btnDelImage"
        Me.btnDelImage.Size = New System.Drawing.Size(72, 26)
        Me.btnDelImage.TabIndex = 1001
        Me.btnDelImage.TabStop = False
        Me.btnDelImage.Text = "Elimina"
        Me.btnDelImage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelImage.UseVisualStyleBackColor = False
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(3, 5)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(82, 17)
        Me.Label71.TabIndex = 193
        Me.Label71.Text = "Foto Veicolo"
        '
        'btnInsFoto
        '
        Me.btnInsFoto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsFoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
End Class
