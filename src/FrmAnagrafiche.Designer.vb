Partial Class FrmAnagrafiche
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtPosRec = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblRicerca = New System.Windows.Forms.Label()
        Me.txtRicerca = New System.Windows.Forms.TextBox()
        Me.cbdisabilita = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.panPulsanti = New System.Windows.Forms.Panel()
        Me.btnVeicoliAssociati = New System.Windows.Forms.Button()
        Me.btnInviaEmail = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnSalvaEInserisci = New System.Windows.Forms.Button()
        Me.btnCopiaInArchivi = New System.Windows.Forms.Button()
        Me.Memo = New System.Windows.Forms.Button()
        Me.btnNuovoCL = New System.Windows.Forms.Button()
        Me.btnCloseCL = New System.Windows.Forms.Button()
        Me.btnRegistraCL = New System.Windows.Forms.Button()
        Me.btnEliminaCL = New System.Windows.Forms.Button()
        Me.TabClienti = New System.Windows.Forms.TabControl()
        Me.TabAnagrafica = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtScontoDoc = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtSc3 = New System.Windows.Forms.TextBox()
        Me.txtSc1 = New System.Windows.Forms.TextBox()
        Me.txtSc2 = New System.Windows.Forms.TextBox()
        Me.SkDatiPersonali = New System.Windows.Forms.TabControl()
        Me.TabModPagamento = New System.Windows.Forms.TabPage()
        Me.ckboxAttivaFido = New System.Windows.Forms.CheckBox()
        Me.txtFido = New System.Windows.Forms.TextBox()
        Me.lblfido = New System.Windows.Forms.Label()
        Me.btnCancVettore = New System.Windows.Forms.Button()
        Me.txtIDVettore = New System.Windows.Forms.TextBox()
        Me.btnCancSpediz = New System.Windows.Forms.Button()
        Me.txtVettore = New System.Windows.Forms.TextBox()
        Me.btnVettore = New System.Windows.Forms.Button()
        Me.btnCancPorto = New System.Windows.Forms.Button()
        Me.opzIvaSospesa = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbTipoListino = New System.Windows.Forms.ComboBox()
        Me.lblvettore = New System.Windows.Forms.Label()
        Me.opzSelezionaIVA = New System.Windows.Forms.CheckBox()
        Me.btnDescrListino = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblListino = New System.Windows.Forms.Label()
        Me.btnCancAgente = New System.Windows.Forms.Button()
        Me.txtIDPorto = New System.Windows.Forms.TextBox()
        Me.txtModPagamento = New System.Windows.Forms.TextBox()
        Me.txtPorto = New System.Windows.Forms.TextBox()
        Me.lblporto = New System.Windows.Forms.Label()
        Me.btnPagamenti = New System.Windows.Forms.Button()
        Me.btnPorto = New System.Windows.Forms.Button()
        Me.CmbSelezionaIva = New System.Windows.Forms.ComboBox()
        Me.txtIDSpedizione = New System.Windows.Forms.TextBox()
        Me.btnDescIVA = New System.Windows.Forms.Button()
        Me.txtSpedizioneAMezzo = New System.Windows.Forms.TextBox()
        Me.txtAgente = New System.Windows.Forms.TextBox()
        Me.txtIDModPagamento = New System.Windows.Forms.TextBox()
        Me.btnAgente = New System.Windows.Forms.Button()
        Me.lblspedizione = New System.Windows.Forms.Label()
        Me.txtIDAgente = New System.Windows.Forms.TextBox()
        Me.btnAMezzo = New System.Windows.Forms.Button()
        Me.lblAgente = New System.Windows.Forms.Label()
        Me.TabInfoBancarie = New System.Windows.Forms.TabPage()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtCodiceSIA = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtBancaPredefinita = New System.Windows.Forms.TextBox()
        Me.txtIDBanca = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtBIC = New System.Windows.Forms.TextBox()
        Me.txtIBAN = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtCIN = New System.Windows.Forms.TextBox()
        Me.txtCCNum = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtCAB = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtABI = New System.Windows.Forms.TextBox()
        Me.btnBanca = New System.Windows.Forms.Button()
        Me.TabDestMerce = New System.Windows.Forms.TabPage()
        Me.txtIDDestPredef = New System.Windows.Forms.TextBox()
        Me.txtDest_Stato = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.btnAltreDestinazioni = New System.Windows.Forms.Button()
        Me.cmbTipoDestinazione = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtDest_Tel2 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtDest_Fax = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtDest_Tel1 = New System.Windows.Forms.TextBox()
        Me.txtDest_Città = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtDest_Prov = New System.Windows.Forms.TextBox()
        Me.txtDest_CAP = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtDest_Denominazione = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtDest_Indirizzo = New System.Windows.Forms.TextBox()
        Me.btnDest_Stato = New System.Windows.Forms.Button()
        Me.btnTipoDest = New System.Windows.Forms.Button()
        Me.btnDest_Comuni = New System.Windows.Forms.Button()
        Me.TabDatiPersonali = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtLuogoDiNascita = New System.Windows.Forms.TextBox()
        Me.cmbTipoDocIdentità = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtNDocIdentità = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabAltreInformazioni = New System.Windows.Forms.TabPage()
        Me.EscludiDaPartitario = New System.Windows.Forms.CheckBox()
        Me.opzDataProduzLotto = New System.Windows.Forms.CheckBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.txtNoteGeneriche = New System.Windows.Forms.TextBox()
        Me.grpCentroDiCostoAssociato = New System.Windows.Forms.GroupBox()
        Me.txtDescrizioneCentrDICosto = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.lblCentriDiCosto = New System.Windows.Forms.Label()
        Me.btnCentriDiCosto = New System.Windows.Forms.Button()
        Me.txtCodiceCentroDiCOsto = New System.Windows.Forms.TextBox()
        Me.lnkcancellaCentriCosto = New System.Windows.Forms.LinkLabel()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.txtSitoWebCL = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtRifPersona = New System.Windows.Forms.TextBox()
        Me.txtTelefonoCL = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCellulareCL = New System.Windows.Forms.TextBox()
        Me.Cellulare = New System.Windows.Forms.Label()
        Me.txtEmailCL = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtFaxCL = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmbTipologiaSoggetto = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.panImpostazioniFattPAEstero = New System.Windows.Forms.Panel()
        Me.chkPrivatoNoPiva = New System.Windows.Forms.CheckBox()
        Me.chlExtraUE = New System.Windows.Forms.RadioButton()
        Me.chkResidenteUE = New System.Windows.Forms.RadioButton()
        Me.chlSoggettoEstero = New System.Windows.Forms.CheckBox()
        Me.btnInfoSoggettoEstero = New System.Windows.Forms.Button()
        Me.VIES = New System.Windows.Forms.LinkLabel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dteDataDiNascita = New System.Windows.Forms.DateTimePicker()
        Me.txtDataNascita = New System.Windows.Forms.MaskedTextBox()
        Me.btnCalcCodFIsc = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkClientePA = New System.Windows.Forms.CheckBox()
        Me.txtPEC = New System.Windows.Forms.TextBox()
        Me.txtCodUfficioPA = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtNazione = New System.Windows.Forms.TextBox()
        Me.txtRagSocialeCL = New System.Windows.Forms.TextBox()
        Me.txtCittà = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnStato = New System.Windows.Forms.Button()
        Me.lnk_visAnagrConUgualeCF_piva = New System.Windows.Forms.Label()
        Me.lblErrCF = New System.Windows.Forms.Label()
        Me.btnElencoComuni = New System.Windows.Forms.Button()
        Me.lnk_visAnagrConUgualeCF_piva1 = New System.Windows.Forms.Label()
        Me.lblErrPiva = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCognome = New System.Windows.Forms.TextBox()
        Me.txtPIVACL = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtIndirizzoCL = New System.Windows.Forms.TextBox()
        Me.txtCFCL = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtCAPCL = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPrCL = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblTipoContatto = New System.Windows.Forms.Label()
        Me.opzFornitore = New System.Windows.Forms.CheckBox()
        Me.opzCliente = New System.Windows.Forms.CheckBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.btnCategCliente = New System.Windows.Forms.Button()
        Me.cmbCategNominativo = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtCodCliente = New System.Windows.Forms.TextBox()
        Me.TabFatture = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.chkSkIntervento = New System.Windows.Forms.CheckBox()
        Me.chkRicFiscale = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.chkFiltraDDTAcquisto = New System.Windows.Forms.CheckBox()
        Me.chkFiltraNotaAccreditoForn = New System.Windows.Forms.CheckBox()
        Me.chkFiltraDocCaricoMag = New System.Windows.Forms.CheckBox()
        Me.chkFiltraFattFornitore = New System.Windows.Forms.CheckBox()
        Me.chkFiltraOrdineAcq = New System.Windows.Forms.CheckBox()
        Me.lnkSelTuttiiDoc = New System.Windows.Forms.LinkLabel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chkDocScaricoNonFIscale = New System.Windows.Forms.CheckBox()
        Me.chkOrdineVendita = New System.Windows.Forms.CheckBox()
        Me.chkPreventivo = New System.Windows.Forms.CheckBox()
        Me.chkFattProforma = New System.Windows.Forms.CheckBox()
        Me.chkFattVendita = New System.Windows.Forms.CheckBox()
        Me.chkDDT = New System.Windows.Forms.CheckBox()
        Me.chkVenditaBanco = New System.Windows.Forms.CheckBox()
        Me.chkNotaDiCredito = New System.Windows.Forms.CheckBox()
        Me.chkResoAlFornitore = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtNumFatt = New System.Windows.Forms.TextBox()
        Me.grp_filtri_elencoDoc = New System.Windows.Forms.GroupBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.opzEDMeseCorrente = New System.Windows.Forms.RadioButton()
        Me.opzEDCercaPerDate = New System.Windows.Forms.RadioButton()
        Me.opzEDFinoAdOggi = New System.Windows.Forms.RadioButton()
        Me.opzEDGiornoCorr = New System.Windows.Forms.RadioButton()
        Me.dgElencoDoc = New System.Windows.Forms.DataGridView()
        Me.IDDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrizioneDoc = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPagamenti = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgPagamenti = New System.Windows.Forms.DataGridView()
        Me.IDPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDModPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDDocumento__ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDocumento___ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrizioneDoc__ = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.DataFattura__ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoDocumento__ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrizionePagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataScadenzaRata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoRata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoSaldato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoResiduo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Entrata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Uscita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAnagrafica__ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccreditoIn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bloccato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDTipoConto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDBancaNominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDBancaAzienda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrBancaAzienda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrbancaNominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtSaldato = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtDaSaldare = New System.Windows.Forms.TextBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.opzSaldateENonSaldate = New System.Windows.Forms.RadioButton()
        Me.opzDaSaldare = New System.Windows.Forms.RadioButton()
        Me.opzSaldate = New System.Windows.Forms.RadioButton()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.opzDateScadenzaPag = New System.Windows.Forms.RadioButton()
        Me.opzAdOggiPag = New System.Windows.Forms.RadioButton()
        Me.opzDatePag = New System.Windows.Forms.RadioButton()
        Me.TabFatturazione = New System.Windows.Forms.TabPage()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.dteDataRicevuta = New System.Windows.Forms.DateTimePicker()
        Me.lblInsDichiarazione = New System.Windows.Forms.Label()
        Me.btnInsDichiarazione = New System.Windows.Forms.Button()
        Me.lblPlafond = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.cmbTipoValidita = New System.Windows.Forms.ComboBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtDataRicevuta = New System.Windows.Forms.MaskedTextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtAnnoCompetenza = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtProgressivoProtocollo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtPlafond = New System.Windows.Forms.TextBox()
        Me.txtProtocollo = New System.Windows.Forms.TextBox()
        Me.dgDichiarazioni = New System.Windows.Forms.DataGridView()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIDAnagr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAnnoCompetenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNumProtocollo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDataRicevuta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPlafond = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotFatturato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDataRevoca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colElimina = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TabStatisticheVendita = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.dgVendite = New System.Windows.Forms.DataGridView()
        Me.IDMovArticoli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDcategorie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOperazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodiceArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.categoria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Scaricato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrezzoUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Causale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDDocumento_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDTipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDMagazzino_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDArtAssemblato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDUtente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAliqIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AliqIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panVenduto = New System.Windows.Forms.Panel()
        Me.txtTotImpVend = New System.Windows.Forms.TextBox()
        Me.txtTotvenduto = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.gruppoFiltraVendite = New System.Windows.Forms.GroupBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.cmbCategoria = New System.Windows.Forms.ComboBox()
        Me.panDateRicerca = New System.Windows.Forms.Panel()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.dteDataFine = New System.Windows.Forms.DateTimePicker()
        Me.dteDataInizio = New System.Windows.Forms.DateTimePicker()
        Me.opzFiltraXDateVendite = New System.Windows.Forms.RadioButton()
        Me.opzMeseCorrVendite = New System.Windows.Forms.RadioButton()
        Me.opzGiornoCorrVendite = New System.Windows.Forms.RadioButton()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtDescrArticolo = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtCodArticolo = New System.Windows.Forms.TextBox()
        Me.TabArticoliAssociati = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.lblElencoArtAssociati = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dgArticoliAssociati = New System.Windows.Forms.DataGridView()
        Me.col_IDArtAssociati = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAnagrafica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDArticolo_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_CodArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descrizione_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prezzo_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Sconto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Sconto2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Sconto3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDCodiceIVA_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrezzoScontato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_MagazzinoArtAssoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Abilita = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IDMagazzino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ModificaArtAssoc = New System.Windows.Forms.DataGridViewImageColumn()
        Me.col_EliminaArtAssoc = New System.Windows.Forms.DataGridViewImageColumn()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtPrezzoArtDaAssocScontato = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtScontoAssociato2 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtScontoAssociato1 = New System.Windows.Forms.TextBox()
        Me.txtScontoAssociato3 = New System.Windows.Forms.TextBox()
        Me.btnDisabilita = New System.Windows.Forms.Button()
        Me.btnAggiungiAlDoc = New System.Windows.Forms.Button()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.cmbMagazzinoArtAssociato = New System.Windows.Forms.ComboBox()
        Me.LinkAnnulla = New System.Windows.Forms.LinkLabel()
        Me.btnIvaSKArtAssoc = New System.Windows.Forms.Button()
        Me.cmbIVAArtAssociato = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtIDArticoloDaAssociare = New System.Windows.Forms.TextBox()
        Me.txtArticoloDaAssociare = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtPrezzoArtDaAssoc = New System.Windows.Forms.TextBox()
        Me.btnSelArticoli = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgElencoArticoliAcquistati = New System.Windows.Forms.DataGridView()
        Me.colCodiceArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCateg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabAllegati = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnInsAllegato = New System.Windows.Forms.Button()
        Me.btnDelAllegato = New System.Windows.Forms.Button()
        Me.btnScansiona = New System.Windows.Forms.Button()
        Me.btnApriAllegato = New System.Windows.Forms.Button()
        Me.btnVIsPercorso = New System.Windows.Forms.Button()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.dgFileAllegati = New System.Windows.Forms.DataGridView()
        Me.col_IDallegato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Percorso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NomeFile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NomeTabella = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_IDTabella = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ExpInFattPA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.ContextTipoDoc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuDDTClassicoSenzaPrezzi = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDDTConPrezzi = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDDT_TentataVendita = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDDT_TentataVendita2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.tstIDNaturaGiuridica = New System.Windows.Forms.TextBox()
        Me.panRicerca = New System.Windows.Forms.Panel()
        Me.lblIDAnagrafica = New System.Windows.Forms.Label()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.lblNumRec = New System.Windows.Forms.Label()
        Me.btnApriElencoAnagrafica = New System.Windows.Forms.Button()
        Me.btnFirst = New System.Windows.Forms.Button()
        Me.btnLast = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TabStatoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.PanelBTnPanel = New System.Windows.Forms.Panel()
        Me.PanelAnagrafica = New System.Windows.Forms.Panel()
        Me.LBL_PanAnagrafica = New System.Windows.Forms.Label()
        Me.PanelDocumenti = New System.Windows.Forms.Panel()
        Me.LBL_PanDocumenti = New System.Windows.Forms.Label()
        Me.PanelPagamenti = New System.Windows.Forms.Panel()
        Me.LBL_PanPagamenti = New System.Windows.Forms.Label()
        Me.PanelStatistiche = New System.Windows.Forms.Panel()
        Me.LBL_PanStatistiche = New System.Windows.Forms.Label()
        Me.PanelFatturazione = New System.Windows.Forms.Panel()
        Me.LBL_PanFatturazione = New System.Windows.Forms.Label()
        Me.PanelArticoli = New System.Windows.Forms.Panel()
        Me.LBL_PanArticoli = New System.Windows.Forms.Label()
        Me.PanelAllegati = New System.Windows.Forms.Panel()
        Me.LBL_PanAllegati = New System.Windows.Forms.Label()
        Me.prgBarAssociaArticoli = New System.Windows.Forms.ProgressBar()
        Me.btnAssociaTuttiArticoli = New System.Windows.Forms.Button()
        Me.panPulsanti.SuspendLayout()
        Me.TabClienti.SuspendLayout()
        Me.TabAnagrafica.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SkDatiPersonali.SuspendLayout()
        Me.TabModPagamento.SuspendLayout()
        Me.TabInfoBancarie.SuspendLayout()
        Me.TabDestMerce.SuspendLayout()
        Me.TabDatiPersonali.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabAltreInformazioni.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.grpCentroDiCostoAssociato.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.panImpostazioniFattPAEstero.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabFatture.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.grp_filtri_elencoDoc.SuspendLayout()
        CType(Me.dgElencoDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagamenti.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgPagamenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabFatturazione.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        CType(Me.dgDichiarazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStatisticheVendita.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.dgVendite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panVenduto.SuspendLayout()
        Me.gruppoFiltraVendite.SuspendLayout()
        Me.panDateRicerca.SuspendLayout()
        Me.TabArticoliAssociati.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgArticoliAssociati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgElencoArticoliAcquistati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAllegati.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.dgFileAllegati, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextTipoDoc.SuspendLayout()
        Me.panRicerca.SuspendLayout()
        CType(Me.TabStatoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAnagrafica.SuspendLayout()
        Me.PanelDocumenti.SuspendLayout()
        Me.PanelPagamenti.SuspendLayout()
        Me.PanelStatistiche.SuspendLayout()
        Me.PanelFatturazione.SuspendLayout()
        Me.PanelArticoli.SuspendLayout()
        Me.PanelAllegati.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPosRec
        '
        Me.txtPosRec.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtPosRec.BackColor = System.Drawing.Color.GhostWhite
        Me.txtPosRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPosRec.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic)
        Me.txtPosRec.ForeColor = System.Drawing.Color.Black
        Me.txtPosRec.Location = New System.Drawing.Point(362, 51)
        Me.txtPosRec.Name = "txtPosRec"
        Me.txtPosRec.ReadOnly = True
        Me.txtPosRec.Size = New System.Drawing.Size(98, 22)
        Me.txtPosRec.TabIndex = 728
        Me.txtPosRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label34.Location = New System.Drawing.Point(962, 5)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(58, 13)
        Me.Label34.TabIndex = 712
        Me.Label34.Text = "N° Record"
        '
        'lblRicerca
        '
        Me.lblRicerca.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblRicerca.AutoSize = True
        Me.lblRicerca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRicerca.ForeColor = System.Drawing.Color.GhostWhite
        Me.lblRicerca.Location = New System.Drawing.Point(72, 5)
        Me.lblRicerca.Name = "lblRicerca"
        Me.lblRicerca.Size = New System.Drawing.Size(95, 13)
        Me.lblRicerca.TabIndex = 665
        Me.lblRicerca.Text = "Filtra Nominativo"
        '
        'txtRicerca
        '
        Me.txtRicerca.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtRicerca.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtRicerca.ForeColor = System.Drawing.Color.Black
        Me.txtRicerca.Location = New System.Drawing.Point(71, 23)
        Me.txtRicerca.Name = "txtRicerca"
        Me.txtRicerca.ReadOnly = True
        Me.txtRicerca.Size = New System.Drawing.Size(681, 27)
        Me.txtRicerca.TabIndex = 455
        '
        'cbdisabilita
        '
        Me.cbdisabilita.AutoSize = True
        Me.cbdisabilita.BackColor = System.Drawing.Color.Transparent
        Me.cbdisabilita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbdisabilita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbdisabilita.ForeColor = System.Drawing.Color.GhostWhite
        Me.cbdisabilita.Location = New System.Drawing.Point(635, 8)
        Me.cbdisabilita.Name = "cbdisabilita"
        Me.cbdisabilita.Size = New System.Drawing.Size(136, 17)
        Me.cbdisabilita.TabIndex = 162
        Me.cbdisabilita.Text = "Disabilita Nominativo"
        Me.cbdisabilita.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label12.Location = New System.Drawing.Point(875, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 13)
        Me.Label12.TabIndex = 661
        Me.Label12.Text = "ID Anagrafica"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panPulsanti
        '
        Me.panPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panPulsanti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panPulsanti.Controls.Add(Me.btnVeicoliAssociati)
        Me.panPulsanti.Controls.Add(Me.btnInviaEmail)
        Me.panPulsanti.Controls.Add(Me.btnHelp)
        Me.panPulsanti.Controls.Add(Me.btnSalvaEInserisci)
        Me.panPulsanti.Controls.Add(Me.btnCopiaInArchivi)
        Me.panPulsanti.Controls.Add(Me.Memo)
        Me.panPulsanti.Controls.Add(Me.btnNuovoCL)
        Me.panPulsanti.Controls.Add(Me.btnCloseCL)
        Me.panPulsanti.Controls.Add(Me.btnRegistraCL)
        Me.panPulsanti.Controls.Add(Me.btnEliminaCL)
        Me.panPulsanti.Location = New System.Drawing.Point(5, 643)
        Me.panPulsanti.Name = "panPulsanti"
        Me.panPulsanti.Size = New System.Drawing.Size(1111, 45)
        Me.panPulsanti.TabIndex = 761
        '
        'btnVeicoliAssociati
        '
        Me.btnVeicoliAssociati.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVeicoliAssociati.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVeicoliAssociati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVeicoliAssociati.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVeicoliAssociati.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVeicoliAssociati.ForeColor = System.Drawing.Color.Black
        Me.btnVeicoliAssociati.Image = My.Resources.Resources.w10_car_32px
        Me.btnVeicoliAssociati.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVeicoliAssociati.Location = New System.Drawing.Point(905, 1)
        Me.btnVeicoliAssociati.Name = "btnVeicoliAssociati"
        Me.btnVeicoliAssociati.Size = New System.Drawing.Size(100, 40)
        Me.btnVeicoliAssociati.TabIndex = 905
        Me.btnVeicoliAssociati.Text = "Veicoli" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Associati"
        Me.btnVeicoliAssociati.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVeicoliAssociati.UseVisualStyleBackColor = False
        '
        'btnInviaEmail
        '
        Me.btnInviaEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInviaEmail.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInviaEmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInviaEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInviaEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInviaEmail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInviaEmail.ForeColor = System.Drawing.Color.Black
        Me.btnInviaEmail.Image = My.Resources.Resources.w10_send_email_32px
        Me.btnInviaEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInviaEmail.Location = New System.Drawing.Point(705, 1)
        Me.btnInviaEmail.Name = "btnInviaEmail"
        Me.btnInviaEmail.Size = New System.Drawing.Size(100, 40)
        Me.btnInviaEmail.TabIndex = 904
        Me.btnInviaEmail.Text = "Invia" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Email"
        Me.btnInviaEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInviaEmail.UseVisualStyleBackColor = False
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BackColor = System.Drawing.Color.GhostWhite
        Me.btnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.Color.Black
        Me.btnHelp.Image = My.Resources.Resources.w10_user_manual_32px
        Me.btnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.Location = New System.Drawing.Point(1, 1)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(77, 40)
        Me.btnHelp.TabIndex = 897
        Me.btnHelp.Text = "Aiuto"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnSalvaEInserisci
        '
        Me.btnSalvaEInserisci.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalvaEInserisci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSalvaEInserisci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalvaEInserisci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalvaEInserisci.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalvaEInserisci.ForeColor = System.Drawing.Color.Black
        Me.btnSalvaEInserisci.Image = My.Resources.Resources.w10_save_close_32px
        Me.btnSalvaEInserisci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalvaEInserisci.Location = New System.Drawing.Point(405, 1)
        Me.btnSalvaEInserisci.Name = "btnSalvaEInserisci"
        Me.btnSalvaEInserisci.Size = New System.Drawing.Size(100, 40)
        Me.btnSalvaEInserisci.TabIndex = 34
        Me.btnSalvaEInserisci.Text = "Salva e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Inserisci"
        Me.btnSalvaEInserisci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalvaEInserisci.UseVisualStyleBackColor = False
        Me.btnSalvaEInserisci.Visible = False
        '
        'btnCopiaInArchivi
        '
        Me.btnCopiaInArchivi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCopiaInArchivi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopiaInArchivi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCopiaInArchivi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopiaInArchivi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopiaInArchivi.ForeColor = System.Drawing.Color.Black
        Me.btnCopiaInArchivi.Image = My.Resources.Resources.w10_database_daily_export_32px
        Me.btnCopiaInArchivi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopiaInArchivi.Location = New System.Drawing.Point(305, 1)
        Me.btnCopiaInArchivi.Name = "btnCopiaInArchivi"
        Me.btnCopiaInArchivi.Size = New System.Drawing.Size(100, 40)
        Me.btnCopiaInArchivi.TabIndex = 38
        Me.btnCopiaInArchivi.Text = "Copia in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Archivi"
        Me.btnCopiaInArchivi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCopiaInArchivi.UseVisualStyleBackColor = False
        '
        'Memo
        '
        Me.Memo.BackColor = System.Drawing.Color.GhostWhite
        Me.Memo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Memo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Memo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Memo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Memo.ForeColor = System.Drawing.Color.Black
        Me.Memo.Image = My.Resources.Resources.w10_calendar_document_25px
        Me.Memo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Memo.Location = New System.Drawing.Point(805, 1)
        Me.Memo.Name = "Memo"
        Me.Memo.Size = New System.Drawing.Size(100, 40)
        Me.Memo.TabIndex = 46
        Me.Memo.Text = "Promemoria" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Conti"
        Me.Memo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Memo.UseVisualStyleBackColor = False
        '
        'btnNuovoCL
        '
        Me.btnNuovoCL.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovoCL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNuovoCL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovoCL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovoCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovoCL.ForeColor = System.Drawing.Color.Black
        Me.btnNuovoCL.Image = My.Resources.Resources.w10_add_32px
        Me.btnNuovoCL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovoCL.Location = New System.Drawing.Point(205, 1)
        Me.btnNuovoCL.Name = "btnNuovoCL"
        Me.btnNuovoCL.Size = New System.Drawing.Size(100, 40)
        Me.btnNuovoCL.TabIndex = 33
        Me.btnNuovoCL.Text = "Nuovo"
        Me.btnNuovoCL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovoCL.UseVisualStyleBackColor = False
        '
        'btnCloseCL
        '
        Me.btnCloseCL.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCloseCL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCloseCL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCloseCL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseCL.ForeColor = System.Drawing.Color.Black
        Me.btnCloseCL.Image = My.Resources.Resources.win10_exit_32px
        Me.btnCloseCL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseCL.Location = New System.Drawing.Point(1005, 1)
        Me.btnCloseCL.Name = "btnCloseCL"
        Me.btnCloseCL.Size = New System.Drawing.Size(100, 40)
        Me.btnCloseCL.TabIndex = 47
        Me.btnCloseCL.Text = "Chiudi"
        Me.btnCloseCL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCloseCL.UseVisualStyleBackColor = False
        '
        'btnRegistraCL
        '
        Me.btnRegistraCL.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRegistraCL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRegistraCL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRegistraCL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegistraCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegistraCL.ForeColor = System.Drawing.Color.Black
        Me.btnRegistraCL.Image = My.Resources.Resources.w10_save_close_32px
        Me.btnRegistraCL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRegistraCL.Location = New System.Drawing.Point(505, 1)
        Me.btnRegistraCL.Name = "btnRegistraCL"
        Me.btnRegistraCL.Size = New System.Drawing.Size(100, 40)
        Me.btnRegistraCL.TabIndex = 44
        Me.btnRegistraCL.Text = "Salva"
        Me.btnRegistraCL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRegistraCL.UseVisualStyleBackColor = False
        '
        'btnEliminaCL
        '
        Me.btnEliminaCL.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEliminaCL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEliminaCL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEliminaCL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminaCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEliminaCL.ForeColor = System.Drawing.Color.Black
        Me.btnEliminaCL.Image = My.Resources.Resources.w10_trash_32px
        Me.btnEliminaCL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminaCL.Location = New System.Drawing.Point(605, 1)
        Me.btnEliminaCL.Name = "btnEliminaCL"
        Me.btnEliminaCL.Size = New System.Drawing.Size(100, 40)
        Me.btnEliminaCL.TabIndex = 45
        Me.btnEliminaCL.Text = "Elimina"
        Me.btnEliminaCL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEliminaCL.UseVisualStyleBackColor = False
        '
        'TabClienti
        '
        Me.TabClienti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabClienti.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabClienti.Controls.Add(Me.TabAnagrafica)
        Me.TabClienti.Controls.Add(Me.TabFatture)
        Me.TabClienti.Controls.Add(Me.TabPagamenti)
        Me.TabClienti.Controls.Add(Me.TabFatturazione)
        Me.TabClienti.Controls.Add(Me.TabStatisticheVendita)
        Me.TabClienti.Controls.Add(Me.TabArticoliAssociati)
        Me.TabClienti.Controls.Add(Me.TabAllegati)
        Me.TabClienti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabClienti.ItemSize = New System.Drawing.Size(120, 15)
        Me.TabClienti.Location = New System.Drawing.Point(5, 123)
        Me.TabClienti.Multiline = True
        Me.TabClienti.Name = "TabClienti"
        Me.TabClienti.SelectedIndex = 0
        Me.TabClienti.Size = New System.Drawing.Size(1111, 514)
        Me.TabClienti.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabClienti.TabIndex = 762
        '
        'TabAnagrafica
        '
        Me.TabAnagrafica.BackColor = System.Drawing.Color.GhostWhite
        Me.TabAnagrafica.Controls.Add(Me.GroupBox9)
        Me.TabAnagrafica.Controls.Add(Me.GroupBox6)
        Me.TabAnagrafica.Controls.Add(Me.SkDatiPersonali)
        Me.TabAnagrafica.Controls.Add(Me.GroupBox11)
        Me.TabAnagrafica.Controls.Add(Me.GroupBox5)
        Me.TabAnagrafica.Controls.Add(Me.GroupBox7)
        Me.TabAnagrafica.Controls.Add(Me.GroupBox4)
        Me.TabAnagrafica.Controls.Add(Me.GroupBox17)
        Me.TabAnagrafica.Controls.Add(Me.GroupBox3)
        Me.TabAnagrafica.Location = New System.Drawing.Point(4, 19)
        Me.TabAnagrafica.Name = "TabAnagrafica"
        Me.TabAnagrafica.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAnagrafica.Size = New System.Drawing.Size(1103, 491)
        Me.TabAnagrafica.TabIndex = 0
        Me.TabAnagrafica.Text = "ANAGRAFICA"
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.txtScontoDoc)
        Me.GroupBox9.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox9.Location = New System.Drawing.Point(982, 401)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(114, 100)
        Me.GroupBox9.TabIndex = 774
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Sconto Tot. Doc."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(13, 48)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(30, 13)
        Me.Label30.TabIndex = 774
        Me.Label30.Text = "% Sc"
        '
        'txtScontoDoc
        '
        Me.txtScontoDoc.AcceptsReturn = True
        Me.txtScontoDoc.AcceptsTab = True
        Me.txtScontoDoc.BackColor = System.Drawing.SystemColors.Window
        Me.txtScontoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScontoDoc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtScontoDoc.Location = New System.Drawing.Point(45, 44)
        Me.txtScontoDoc.Name = "txtScontoDoc"
        Me.txtScontoDoc.Size = New System.Drawing.Size(59, 22)
        Me.txtScontoDoc.TabIndex = 39
        Me.txtScontoDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox6.Controls.Add(Me.Label45)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.txtSc3)
        Me.GroupBox6.Controls.Add(Me.txtSc1)
        Me.GroupBox6.Controls.Add(Me.txtSc2)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox6.Location = New System.Drawing.Point(982, 251)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(114, 144)
        Me.GroupBox6.TabIndex = 763
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Sconti Dett. Doc."
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(7, 98)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(36, 13)
        Me.Label45.TabIndex = 775
        Me.Label45.Text = "% Sc3"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(7, 65)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(36, 13)
        Me.Label41.TabIndex = 774
        Me.Label41.Text = "% Sc2"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(7, 32)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(36, 13)
        Me.Label35.TabIndex = 773
        Me.Label35.Text = "% Sc1"
        '
        'txtSc3
        '
        Me.txtSc3.AcceptsReturn = True
        Me.txtSc3.AcceptsTab = True
        Me.txtSc3.BackColor = System.Drawing.SystemColors.Window
        Me.txtSc3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSc3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSc3.Location = New System.Drawing.Point(47, 94)
        Me.txtSc3.Name = "txtSc3"
        Me.txtSc3.Size = New System.Drawing.Size(59, 22)
        Me.txtSc3.TabIndex = 170
        Me.txtSc3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSc1
        '
        Me.txtSc1.AcceptsReturn = True
        Me.txtSc1.AcceptsTab = True
        Me.txtSc1.BackColor = System.Drawing.SystemColors.Window
        Me.txtSc1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSc1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSc1.Location = New System.Drawing.Point(47, 28)
        Me.txtSc1.Name = "txtSc1"
        Me.txtSc1.Size = New System.Drawing.Size(59, 22)
        Me.txtSc1.TabIndex = 168
        Me.txtSc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSc2
        '
        Me.txtSc2.AcceptsReturn = True
        Me.txtSc2.AcceptsTab = True
        Me.txtSc2.BackColor = System.Drawing.SystemColors.Window
        Me.txtSc2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSc2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSc2.Location = New System.Drawing.Point(47, 61)
        Me.txtSc2.Name = "txtSc2"
        Me.txtSc2.Size = New System.Drawing.Size(59, 22)
        Me.txtSc2.TabIndex = 169
        Me.txtSc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SkDatiPersonali
        '
        Me.SkDatiPersonali.Controls.Add(Me.TabModPagamento)
        Me.SkDatiPersonali.Controls.Add(Me.TabInfoBancarie)
        Me.SkDatiPersonali.Controls.Add(Me.TabDestMerce)
        Me.SkDatiPersonali.Controls.Add(Me.TabDatiPersonali)
        Me.SkDatiPersonali.Controls.Add(Me.TabAltreInformazioni)
        Me.SkDatiPersonali.Location = New System.Drawing.Point(6, 249)
        Me.SkDatiPersonali.Multiline = True
        Me.SkDatiPersonali.Name = "SkDatiPersonali"
        Me.SkDatiPersonali.SelectedIndex = 0
        Me.SkDatiPersonali.Size = New System.Drawing.Size(581, 252)
        Me.SkDatiPersonali.TabIndex = 766
        '
        'TabModPagamento
        '
        Me.TabModPagamento.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabModPagamento.Controls.Add(Me.ckboxAttivaFido)
        Me.TabModPagamento.Controls.Add(Me.txtFido)
        Me.TabModPagamento.Controls.Add(Me.lblfido)
        Me.TabModPagamento.Controls.Add(Me.btnCancVettore)
        Me.TabModPagamento.Controls.Add(Me.txtIDVettore)
        Me.TabModPagamento.Controls.Add(Me.btnCancSpediz)
        Me.TabModPagamento.Controls.Add(Me.txtVettore)
        Me.TabModPagamento.Controls.Add(Me.btnVettore)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
