Partial Class ContrattiCompravendita
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ContrattiCompravendita))
        Me.PanVenditore = New System.Windows.Forms.Panel()
        Me.lblPivaVenditore = New System.Windows.Forms.Label()
        Me.txtPivaVenditore = New System.Windows.Forms.TextBox()
        Me.txtIDAziendaVenditore = New System.Windows.Forms.TextBox()
        Me.lnkMiaAziendaVenditore = New System.Windows.Forms.LinkLabel()
        Me.lblErrNNominativoVenditore = New System.Windows.Forms.Label()
        Me.txtCellulareVenditore = New System.Windows.Forms.TextBox()
        Me.Cellulare = New System.Windows.Forms.Label()
        Me.txtEmailVenditore = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtTelefonoVenditore = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCittàVenditore = New System.Windows.Forms.TextBox()
        Me.btnElencoComuniVenditore = New System.Windows.Forms.Button()
        Me.txtCapVenditore = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPrVenditore = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtIndirizzoVenditore = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDocIdentitàNumVenditore = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCodFiscaleVenditore = New System.Windows.Forms.TextBox()
        Me.lblCodFIscaleVenditore = New System.Windows.Forms.Label()
        Me.LinkRicavaCFVenditore = New System.Windows.Forms.LinkLabel()
        Me.txtLuogoDiNascitaVenditore = New System.Windows.Forms.TextBox()
        Me.btnLuogoDiNascitaVenditore = New System.Windows.Forms.Button()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.dteDataDiNascitaVenditore = New System.Windows.Forms.DateTimePicker()
        Me.txtDataNascitaVenditore = New System.Windows.Forms.MaskedTextBox()
        Me.btnSelVenditore = New System.Windows.Forms.Button()
        Me.txtNominativoVenditore = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanAcquirente = New System.Windows.Forms.Panel()
        Me.lblPivaAcquirente = New System.Windows.Forms.Label()
        Me.txtPivaAcquirente = New System.Windows.Forms.TextBox()
        Me.txtIDAziendaAcquirente = New System.Windows.Forms.TextBox()
        Me.lnkMiaAziendaAcquirente = New System.Windows.Forms.LinkLabel()
        Me.lblErrNNominativoAcquirente = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtCellulareAcquirente = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtEmailAcquirente = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtTelefonoAcquirente = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtCittàAcquirente = New System.Windows.Forms.TextBox()
        Me.btnElencoComuniAcquirente = New System.Windows.Forms.Button()
        Me.txtCapAcquirente = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtPrAcquirente = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtIndirizzoAcquirente = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtDocIdentitàNumAcquirente = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtCodFiscaleAcquirente = New System.Windows.Forms.TextBox()
        Me.lblCodFIscaleAcquirente = New System.Windows.Forms.Label()
        Me.LinkRicavaCFAcquirente = New System.Windows.Forms.LinkLabel()
        Me.txtLuogoDiNascitaAcquirente = New System.Windows.Forms.TextBox()
        Me.btnLuogoDiNascitaAcquirente = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.dteDataDiNascitaAcquirente = New System.Windows.Forms.DateTimePicker()
        Me.txtDataNascitaAcquirente = New System.Windows.Forms.MaskedTextBox()
        Me.btnSelAcquirente = New System.Windows.Forms.Button()
        Me.txtNominativoAcquirente = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.pan_vendita = New System.Windows.Forms.Panel()
        Me.chkImpegnato = New System.Windows.Forms.CheckBox()
        Me.chkVenduto = New System.Windows.Forms.CheckBox()
        Me.pan_garanzia = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkInGaranzia = New System.Windows.Forms.CheckBox()
        Me.chkProlungaGaranzia = New System.Windows.Forms.CheckBox()
        Me.dteDataScadGaranzia = New System.Windows.Forms.DateTimePicker()
        Me.txtDataScadGaranzia = New System.Windows.Forms.MaskedTextBox()
        Me.txtIDVeicolo = New System.Windows.Forms.TextBox()
        Me.btnSelezVeicolo = New System.Windows.Forms.Button()
        Me.lblErrTarga = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtDataUltimoTagliando = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtDataProssimaRevisione = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtNumProprietariPrecedenti = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtDataUltimarevisione = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.cmbProvenienzaEstera = New System.Windows.Forms.ComboBox()
        Me.txtKMPercorsi = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtDataImmatricolazione = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtCilindrata = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtColore = New System.Windows.Forms.TextBox()
        Me.cmbAlimentazione = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtNumCertificatoDiProprietà = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtNumLibrettoCircolazione = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtTelaio = New System.Windows.Forms.TextBox()
        Me.txtModelloAuto = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbTipoVeicolo = New System.Windows.Forms.ComboBox()
        Me.txtTarga = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.btnMarca = New System.Windows.Forms.Button()
        Me.cmbMarca = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtForoCompetente = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtModalitàPagamento = New System.Windows.Forms.TextBox()
        Me.txtImporto = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtStatoAutomezzo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtImportoCauzione = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnOraAttuale = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtAccessori = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtNoteGeneriche = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtLuogoConsegna = New System.Windows.Forms.TextBox()
        Me.dteDataConsegna = New System.Windows.Forms.DateTimePicker()
        Me.txtDataConsegna = New System.Windows.Forms.MaskedTextBox()
        Me.txtOraConsegna = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.pan_RichiediInfo = New System.Windows.Forms.Panel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.lnk_RichiediInformazioni = New System.Windows.Forms.LinkLabel()
        Me.txtIDContratto = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnArchivioContratti = New System.Windows.Forms.Button()
        Me.PanDatiContratto = New System.Windows.Forms.Panel()
        Me.txtNumerazAnno = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.opzContr_Vendita = New System.Windows.Forms.RadioButton()
        Me.opzContr_Acquisto = New System.Windows.Forms.RadioButton()
        Me.opzContr_ContoVendita = New System.Windows.Forms.RadioButton()
        Me.opzContr_Permuta = New System.Windows.Forms.RadioButton()
        Me.txtLuogoStipulaContratto = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtNumeroContratto = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.DataContratto = New System.Windows.Forms.DateTimePicker()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.panelPulsanti = New System.Windows.Forms.Panel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.btnAnteprimaStampa = New System.Windows.Forms.Button()
        Me.btnReportPdf = New System.Windows.Forms.Button()
        Me.btnRegistra = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.PanVenditore.SuspendLayout()
        Me.PanAcquirente.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pan_vendita.SuspendLayout()
        Me.pan_garanzia.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pan_RichiediInfo.SuspendLayout()
        Me.PanDatiContratto.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.panelPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanVenditore
        '
        Me.PanVenditore.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanVenditore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanVenditore.Controls.Add(Me.lblPivaVenditore)
        Me.PanVenditore.Controls.Add(Me.txtPivaVenditore)
        Me.PanVenditore.Controls.Add(Me.txtIDAziendaVenditore)
        Me.PanVenditore.Controls.Add(Me.lnkMiaAziendaVenditore)
        Me.PanVenditore.Controls.Add(Me.lblErrNNominativoVenditore)
        Me.PanVenditore.Controls.Add(Me.txtCellulareVenditore)
        Me.PanVenditore.Controls.Add(Me.Cellulare)
        Me.PanVenditore.Controls.Add(Me.txtEmailVenditore)
        Me.PanVenditore.Controls.Add(Me.Label16)
        Me.PanVenditore.Controls.Add(Me.txtTelefonoVenditore)
        Me.PanVenditore.Controls.Add(Me.Label15)
        Me.PanVenditore.Controls.Add(Me.Label13)
        Me.PanVenditore.Controls.Add(Me.txtCittàVenditore)
        Me.PanVenditore.Controls.Add(Me.btnElencoComuniVenditore)
        Me.PanVenditore.Controls.Add(Me.txtCapVenditore)
        Me.PanVenditore.Controls.Add(Me.Label11)
        Me.PanVenditore.Controls.Add(Me.Label12)
        Me.PanVenditore.Controls.Add(Me.txtPrVenditore)
        Me.PanVenditore.Controls.Add(Me.Label14)
        Me.PanVenditore.Controls.Add(Me.txtIndirizzoVenditore)
        Me.PanVenditore.Controls.Add(Me.Label10)
        Me.PanVenditore.Controls.Add(Me.txtDocIdentitàNumVenditore)
        Me.PanVenditore.Controls.Add(Me.Label9)
        Me.PanVenditore.Controls.Add(Me.txtCodFiscaleVenditore)
        Me.PanVenditore.Controls.Add(Me.lblCodFIscaleVenditore)
        Me.PanVenditore.Controls.Add(Me.LinkRicavaCFVenditore)
        Me.PanVenditore.Controls.Add(Me.txtLuogoDiNascitaVenditore)
        Me.PanVenditore.Controls.Add(Me.btnLuogoDiNascitaVenditore)
        Me.PanVenditore.Controls.Add(Me.Label49)
        Me.PanVenditore.Controls.Add(Me.Label47)
        Me.PanVenditore.Controls.Add(Me.dteDataDiNascitaVenditore)
        Me.PanVenditore.Controls.Add(Me.txtDataNascitaVenditore)
        Me.PanVenditore.Controls.Add(Me.btnSelVenditore)
        Me.PanVenditore.Controls.Add(Me.txtNominativoVenditore)
        Me.PanVenditore.Controls.Add(Me.Label6)
        Me.PanVenditore.Controls.Add(Me.Label1)
        Me.PanVenditore.Location = New System.Drawing.Point(4, 45)
        Me.PanVenditore.Name = "PanVenditore"
        Me.PanVenditore.Size = New System.Drawing.Size(531, 290)
        Me.PanVenditore.TabIndex = 1
        '
        'lblPivaVenditore
        '
        Me.lblPivaVenditore.AutoSize = True
        Me.lblPivaVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPivaVenditore.Location = New System.Drawing.Point(3, 117)
        Me.lblPivaVenditore.Name = "lblPivaVenditore"
        Me.lblPivaVenditore.Size = New System.Drawing.Size(57, 13)
        Me.lblPivaVenditore.TabIndex = 734
        Me.lblPivaVenditore.Text = "Partita iva"
        '
        'txtPivaVenditore
        '
        Me.txtPivaVenditore.AcceptsReturn = True
        Me.txtPivaVenditore.AcceptsTab = True
        Me.txtPivaVenditore.BackColor = System.Drawing.SystemColors.Window
        Me.txtPivaVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPivaVenditore.Location = New System.Drawing.Point(5, 132)
        Me.txtPivaVenditore.MaxLength = 20
        Me.txtPivaVenditore.Name = "txtPivaVenditore"
        Me.txtPivaVenditore.Size = New System.Drawing.Size(145, 22)
        Me.txtPivaVenditore.TabIndex = 733
        '
        'txtIDAziendaVenditore
        '
        Me.txtIDAziendaVenditore.BackColor = System.Drawing.SystemColors.Window
        Me.txtIDAziendaVenditore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDAziendaVenditore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIDAziendaVenditore.Location = New System.Drawing.Point(421, 6)
        Me.txtIDAziendaVenditore.Name = "txtIDAziendaVenditore"
        Me.txtIDAziendaVenditore.Size = New System.Drawing.Size(55, 20)
        Me.txtIDAziendaVenditore.TabIndex = 712
        Me.txtIDAziendaVenditore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIDAziendaVenditore.Visible = False
        '
        'lnkMiaAziendaVenditore
        '
        Me.lnkMiaAziendaVenditore.AutoSize = True
        Me.lnkMiaAziendaVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkMiaAziendaVenditore.Location = New System.Drawing.Point(252, 29)
        Me.lnkMiaAziendaVenditore.Name = "lnkMiaAziendaVenditore"
        Me.lnkMiaAziendaVenditore.Size = New System.Drawing.Size(195, 13)
        Me.lnkMiaAziendaVenditore.TabIndex = 706
        Me.lnkMiaAziendaVenditore.TabStop = True
        Me.lnkMiaAziendaVenditore.Text = "Imposta mia Azienda come venditore"
        '
        'lblErrNNominativoVenditore
        '
        Me.lblErrNNominativoVenditore.BackColor = System.Drawing.Color.Red
        Me.lblErrNNominativoVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrNNominativoVenditore.ForeColor = System.Drawing.SystemColors.Info
        Me.lblErrNNominativoVenditore.Location = New System.Drawing.Point(320, 54)
        Me.lblErrNNominativoVenditore.Name = "lblErrNNominativoVenditore"
        Me.lblErrNNominativoVenditore.Size = New System.Drawing.Size(159, 13)
        Me.lblErrNNominativoVenditore.TabIndex = 705
        Me.lblErrNNominativoVenditore.Text = "Nominativo non corretto"
        Me.lblErrNNominativoVenditore.Visible = False
        '
        'txtCellulareVenditore
        '
        Me.txtCellulareVenditore.AcceptsReturn = True
        Me.txtCellulareVenditore.AcceptsTab = True
        Me.txtCellulareVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCellulareVenditore.Location = New System.Drawing.Point(178, 262)
        Me.txtCellulareVenditore.Name = "txtCellulareVenditore"
        Me.txtCellulareVenditore.Size = New System.Drawing.Size(145, 22)
        Me.txtCellulareVenditore.TabIndex = 11
        '
        'Cellulare
        '
        Me.Cellulare.AutoSize = True
        Me.Cellulare.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cellulare.Location = New System.Drawing.Point(186, 246)
        Me.Cellulare.Name = "Cellulare"
        Me.Cellulare.Size = New System.Drawing.Size(52, 13)
        Me.Cellulare.TabIndex = 704
        Me.Cellulare.Text = "Cellulare"
        '
        'txtEmailVenditore
        '
        Me.txtEmailVenditore.AcceptsReturn = True
        Me.txtEmailVenditore.AcceptsTab = True
        Me.txtEmailVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailVenditore.Location = New System.Drawing.Point(352, 262)
        Me.txtEmailVenditore.Name = "txtEmailVenditore"
        Me.txtEmailVenditore.Size = New System.Drawing.Size(164, 22)
        Me.txtEmailVenditore.TabIndex = 12
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(348, 246)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 702
        Me.Label16.Text = "E-mail"
        '
        'txtTelefonoVenditore
        '
        Me.txtTelefonoVenditore.AcceptsReturn = True
        Me.txtTelefonoVenditore.AcceptsTab = True
        Me.txtTelefonoVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefonoVenditore.Location = New System.Drawing.Point(5, 262)
        Me.txtTelefonoVenditore.Name = "txtTelefonoVenditore"
        Me.txtTelefonoVenditore.Size = New System.Drawing.Size(145, 22)
        Me.txtTelefonoVenditore.TabIndex = 10
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 246)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 700
        Me.Label15.Text = "Telefono"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(126, 202)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(186, 13)
        Me.Label13.TabIndex = 698
        Me.Label13.Text = "caratteri +'Invio' per Ricerca rapida"
        '
        'txtCittàVenditore
        '
        Me.txtCittàVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCittàVenditore.Location = New System.Drawing.Point(5, 218)
        Me.txtCittàVenditore.MaxLength = 50
        Me.txtCittàVenditore.Name = "txtCittàVenditore"
        Me.txtCittàVenditore.Size = New System.Drawing.Size(323, 22)
        Me.txtCittàVenditore.TabIndex = 7
        '
        'btnElencoComuniVenditore
        '
        Me.btnElencoComuniVenditore.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElencoComuniVenditore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElencoComuniVenditore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElencoComuniVenditore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElencoComuniVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnElencoComuniVenditore.Image = My.Resources.Resources.w10_search_25px
        Me.btnElencoComuniVenditore.Location = New System.Drawing.Point(331, 214)
        Me.btnElencoComuniVenditore.Name = "btnElencoComuniVenditore"
        Me.btnElencoComuniVenditore.Size = New System.Drawing.Size(30, 30)
        Me.btnElencoComuniVenditore.TabIndex = 692
        Me.btnElencoComuniVenditore.TabStop = False
        Me.btnElencoComuniVenditore.UseVisualStyleBackColor = False
        '
        'txtCapVenditore
        '
        Me.txtCapVenditore.AcceptsReturn = True
        Me.txtCapVenditore.AcceptsTab = True
        Me.txtCapVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapVenditore.Location = New System.Drawing.Point(432, 218)
        Me.txtCapVenditore.MaxLength = 10
        Me.txtCapVenditore.Name = "txtCapVenditore"
        Me.txtCapVenditore.Size = New System.Drawing.Size(84, 22)
        Me.txtCapVenditore.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(436, 202)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 13)
        Me.Label11.TabIndex = 695
        Me.Label11.Text = "CAP"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label12.Location = New System.Drawing.Point(3, 202)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(28, 13)
        Me.Label12.TabIndex = 696
        Me.Label12.Text = "Città"
        '
        'txtPrVenditore
        '
        Me.txtPrVenditore.AcceptsReturn = True
        Me.txtPrVenditore.AcceptsTab = True
        Me.txtPrVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrVenditore.Location = New System.Drawing.Point(371, 218)
        Me.txtPrVenditore.MaxLength = 6
        Me.txtPrVenditore.Name = "txtPrVenditore"
        Me.txtPrVenditore.Size = New System.Drawing.Size(55, 22)
        Me.txtPrVenditore.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(374, 202)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 13)
        Me.Label14.TabIndex = 697
        Me.Label14.Text = "Provincia"
        '
        'txtIndirizzoVenditore
        '
        Me.txtIndirizzoVenditore.AcceptsReturn = True
        Me.txtIndirizzoVenditore.AcceptsTab = True
        Me.txtIndirizzoVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndirizzoVenditore.Location = New System.Drawing.Point(5, 175)
        Me.txtIndirizzoVenditore.MaxLength = 100
        Me.txtIndirizzoVenditore.Name = "txtIndirizzoVenditore"
        Me.txtIndirizzoVenditore.Size = New System.Drawing.Size(511, 22)
        Me.txtIndirizzoVenditore.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 159)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(134, 13)
        Me.Label10.TabIndex = 683
        Me.Label10.Text = "Indirizzo e numero civico"
        '
        'txtDocIdentitàNumVenditore
        '
        Me.txtDocIdentitàNumVenditore.AcceptsReturn = True
        Me.txtDocIdentitàNumVenditore.AcceptsTab = True
        Me.txtDocIdentitàNumVenditore.BackColor = System.Drawing.SystemColors.Window
        Me.txtDocIdentitàNumVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocIdentitàNumVenditore.Location = New System.Drawing.Point(156, 132)
        Me.txtDocIdentitàNumVenditore.MaxLength = 250
        Me.txtDocIdentitàNumVenditore.Name = "txtDocIdentitàNumVenditore"
        Me.txtDocIdentitàNumVenditore.Size = New System.Drawing.Size(360, 22)
        Me.txtDocIdentitàNumVenditore.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(157, 117)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(152, 13)
        Me.Label9.TabIndex = 677
        Me.Label9.Text = "Tipo e Numero Doc. Identità"
        '
        'txtCodFiscaleVenditore
        '
        Me.txtCodFiscaleVenditore.AcceptsReturn = True
        Me.txtCodFiscaleVenditore.AcceptsTab = True
        Me.txtCodFiscaleVenditore.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodFiscaleVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodFiscaleVenditore.Location = New System.Drawing.Point(371, 89)
        Me.txtCodFiscaleVenditore.MaxLength = 20
        Me.txtCodFiscaleVenditore.Name = "txtCodFiscaleVenditore"
        Me.txtCodFiscaleVenditore.Size = New System.Drawing.Size(145, 22)
        Me.txtCodFiscaleVenditore.TabIndex = 4
        '
        'lblCodFIscaleVenditore
        '
        Me.lblCodFIscaleVenditore.AutoSize = True
        Me.lblCodFIscaleVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodFIscaleVenditore.Location = New System.Drawing.Point(374, 74)
        Me.lblCodFIscaleVenditore.Name = "lblCodFIscaleVenditore"
        Me.lblCodFIscaleVenditore.Size = New System.Drawing.Size(68, 13)
        Me.lblCodFIscaleVenditore.TabIndex = 674
        Me.lblCodFIscaleVenditore.Text = "Cod. Fiscale"
        '
        'LinkRicavaCFVenditore
        '
        Me.LinkRicavaCFVenditore.AutoSize = True
        Me.LinkRicavaCFVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkRicavaCFVenditore.Location = New System.Drawing.Point(458, 74)
        Me.LinkRicavaCFVenditore.Name = "LinkRicavaCFVenditore"
        Me.LinkRicavaCFVenditore.Size = New System.Drawing.Size(61, 13)
        Me.LinkRicavaCFVenditore.TabIndex = 673
        Me.LinkRicavaCFVenditore.TabStop = True
        Me.LinkRicavaCFVenditore.Text = "Ricava C.F."
        '
        'txtLuogoDiNascitaVenditore
        '
        Me.txtLuogoDiNascitaVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLuogoDiNascitaVenditore.Location = New System.Drawing.Point(108, 89)
        Me.txtLuogoDiNascitaVenditore.MaxLength = 200
        Me.txtLuogoDiNascitaVenditore.Name = "txtLuogoDiNascitaVenditore"
        Me.txtLuogoDiNascitaVenditore.Size = New System.Drawing.Size(220, 22)
        Me.txtLuogoDiNascitaVenditore.TabIndex = 3
        '
        'btnLuogoDiNascitaVenditore
        '
        Me.btnLuogoDiNascitaVenditore.BackColor = System.Drawing.Color.GhostWhite
        Me.btnLuogoDiNascitaVenditore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLuogoDiNascitaVenditore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLuogoDiNascitaVenditore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLuogoDiNascitaVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLuogoDiNascitaVenditore.Image = My.Resources.Resources.w10_search_25px
        Me.btnLuogoDiNascitaVenditore.Location = New System.Drawing.Point(331, 85)
        Me.btnLuogoDiNascitaVenditore.Name = "btnLuogoDiNascitaVenditore"
        Me.btnLuogoDiNascitaVenditore.Size = New System.Drawing.Size(30, 30)
        Me.btnLuogoDiNascitaVenditore.TabIndex = 668
        Me.btnLuogoDiNascitaVenditore.TabStop = False
        Me.btnLuogoDiNascitaVenditore.UseVisualStyleBackColor = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(115, 70)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(93, 13)
        Me.Label49.TabIndex = 671
        Me.Label49.Text = "Luogo di Nascita"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(3, 72)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(84, 13)
        Me.Label47.TabIndex = 669
        Me.Label47.Text = "Data di Nascita"
        '
        'dteDataDiNascitaVenditore
        '
        Me.dteDataDiNascitaVenditore.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataDiNascitaVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataDiNascitaVenditore.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataDiNascitaVenditore.Location = New System.Drawing.Point(87, 89)
        Me.dteDataDiNascitaVenditore.Name = "dteDataDiNascitaVenditore"
        Me.dteDataDiNascitaVenditore.Size = New System.Drawing.Size(17, 22)
        Me.dteDataDiNascitaVenditore.TabIndex = 670
        Me.dteDataDiNascitaVenditore.TabStop = False
        '
        'txtDataNascitaVenditore
        '
        Me.txtDataNascitaVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataNascitaVenditore.Location = New System.Drawing.Point(5, 89)
        Me.txtDataNascitaVenditore.Mask = "00/00/0000"
        Me.txtDataNascitaVenditore.Name = "txtDataNascitaVenditore"
        Me.txtDataNascitaVenditore.Size = New System.Drawing.Size(98, 22)
        Me.txtDataNascitaVenditore.TabIndex = 2
        Me.txtDataNascitaVenditore.ValidatingType = GetType(Date)
        '
        'btnSelVenditore
        '
        Me.btnSelVenditore.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSelVenditore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelVenditore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelVenditore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelVenditore.Image = My.Resources.Resources.w10_search_25px
        Me.btnSelVenditore.Location = New System.Drawing.Point(486, 41)
        Me.btnSelVenditore.Name = "btnSelVenditore"
        Me.btnSelVenditore.Size = New System.Drawing.Size(30, 30)
        Me.btnSelVenditore.TabIndex = 77
        Me.btnSelVenditore.UseVisualStyleBackColor = False
        '
        'txtNominativoVenditore
        '
        Me.txtNominativoVenditore.AcceptsReturn = True
        Me.txtNominativoVenditore.AcceptsTab = True
        Me.txtNominativoVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNominativoVenditore.Location = New System.Drawing.Point(5, 45)
        Me.txtNominativoVenditore.MaxLength = 200
        Me.txtNominativoVenditore.Name = "txtNominativoVenditore"
        Me.txtNominativoVenditore.Size = New System.Drawing.Size(475, 22)
        Me.txtNominativoVenditore.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(197, 13)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Cognome  e Nome /  Ragione Sociale"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(392, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "DATI PROPRIETARIO VENDITORE DEL VEICOLO"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanAcquirente
        '
        Me.PanAcquirente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanAcquirente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanAcquirente.Controls.Add(Me.lblPivaAcquirente)
        Me.PanAcquirente.Controls.Add(Me.txtPivaAcquirente)
        Me.PanAcquirente.Controls.Add(Me.txtIDAziendaAcquirente)
        Me.PanAcquirente.Controls.Add(Me.lnkMiaAziendaAcquirente)
        Me.PanAcquirente.Controls.Add(Me.lblErrNNominativoAcquirente)
        Me.PanAcquirente.Controls.Add(Me.Label45)
        Me.PanAcquirente.Controls.Add(Me.txtCellulareAcquirente)
        Me.PanAcquirente.Controls.Add(Me.Label17)
        Me.PanAcquirente.Controls.Add(Me.txtEmailAcquirente)
        Me.PanAcquirente.Controls.Add(Me.Label18)
        Me.PanAcquirente.Controls.Add(Me.txtTelefonoAcquirente)
        Me.PanAcquirente.Controls.Add(Me.Label19)
        Me.PanAcquirente.Controls.Add(Me.Label20)
        Me.PanAcquirente.Controls.Add(Me.txtCittàAcquirente)
        Me.PanAcquirente.Controls.Add(Me.btnElencoComuniAcquirente)
        Me.PanAcquirente.Controls.Add(Me.txtCapAcquirente)
        Me.PanAcquirente.Controls.Add(Me.Label21)
        Me.PanAcquirente.Controls.Add(Me.txtPrAcquirente)
        Me.PanAcquirente.Controls.Add(Me.Label22)
        Me.PanAcquirente.Controls.Add(Me.txtIndirizzoAcquirente)
        Me.PanAcquirente.Controls.Add(Me.Label23)
        Me.PanAcquirente.Controls.Add(Me.txtDocIdentitàNumAcquirente)
        Me.PanAcquirente.Controls.Add(Me.Label24)
        Me.PanAcquirente.Controls.Add(Me.txtCodFiscaleAcquirente)
        Me.PanAcquirente.Controls.Add(Me.lblCodFIscaleAcquirente)
        Me.PanAcquirente.Controls.Add(Me.LinkRicavaCFAcquirente)
        Me.PanAcquirente.Controls.Add(Me.txtLuogoDiNascitaAcquirente)
        Me.PanAcquirente.Controls.Add(Me.btnLuogoDiNascitaAcquirente)
        Me.PanAcquirente.Controls.Add(Me.Label26)
        Me.PanAcquirente.Controls.Add(Me.Label27)
        Me.PanAcquirente.Controls.Add(Me.dteDataDiNascitaAcquirente)
        Me.PanAcquirente.Controls.Add(Me.txtDataNascitaAcquirente)
        Me.PanAcquirente.Controls.Add(Me.btnSelAcquirente)
        Me.PanAcquirente.Controls.Add(Me.txtNominativoAcquirente)
        Me.PanAcquirente.Controls.Add(Me.Label7)
        Me.PanAcquirente.Controls.Add(Me.Label2)
        Me.PanAcquirente.Location = New System.Drawing.Point(540, 45)
        Me.PanAcquirente.Name = "PanAcquirente"
        Me.PanAcquirente.Size = New System.Drawing.Size(531, 290)
        Me.PanAcquirente.TabIndex = 2
        '
        'lblPivaAcquirente
        '
        Me.lblPivaAcquirente.AutoSize = True
        Me.lblPivaAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPivaAcquirente.Location = New System.Drawing.Point(4, 117)
        Me.lblPivaAcquirente.Name = "lblPivaAcquirente"
        Me.lblPivaAcquirente.Size = New System.Drawing.Size(57, 13)
        Me.lblPivaAcquirente.TabIndex = 736
        Me.lblPivaAcquirente.Text = "Partita iva"
        '
        'txtPivaAcquirente
        '
        Me.txtPivaAcquirente.AcceptsReturn = True
        Me.txtPivaAcquirente.AcceptsTab = True
        Me.txtPivaAcquirente.BackColor = System.Drawing.SystemColors.Window
        Me.txtPivaAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPivaAcquirente.Location = New System.Drawing.Point(5, 132)
        Me.txtPivaAcquirente.MaxLength = 20
        Me.txtPivaAcquirente.Name = "txtPivaAcquirente"
        Me.txtPivaAcquirente.Size = New System.Drawing.Size(145, 22)
        Me.txtPivaAcquirente.TabIndex = 735
        '
        'txtIDAziendaAcquirente
        '
        Me.txtIDAziendaAcquirente.BackColor = System.Drawing.SystemColors.Window
        Me.txtIDAziendaAcquirente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDAziendaAcquirente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIDAziendaAcquirente.Location = New System.Drawing.Point(415, 2)
        Me.txtIDAziendaAcquirente.Name = "txtIDAziendaAcquirente"
        Me.txtIDAziendaAcquirente.Size = New System.Drawing.Size(55, 20)
        Me.txtIDAziendaAcquirente.TabIndex = 732
        Me.txtIDAziendaAcquirente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIDAziendaAcquirente.Visible = False
        '
        'lnkMiaAziendaAcquirente
        '
        Me.lnkMiaAziendaAcquirente.AutoSize = True
        Me.lnkMiaAziendaAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkMiaAziendaAcquirente.Location = New System.Drawing.Point(245, 29)
        Me.lnkMiaAziendaAcquirente.Name = "lnkMiaAziendaAcquirente"
        Me.lnkMiaAziendaAcquirente.Size = New System.Drawing.Size(201, 13)
        Me.lnkMiaAziendaAcquirente.TabIndex = 731
        Me.lnkMiaAziendaAcquirente.TabStop = True
        Me.lnkMiaAziendaAcquirente.Text = "Imposta mia Azienda come acquirente"
        '
        'lblErrNNominativoAcquirente
        '
        Me.lblErrNNominativoAcquirente.BackColor = System.Drawing.Color.Red
        Me.lblErrNNominativoAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrNNominativoAcquirente.ForeColor = System.Drawing.SystemColors.Info
        Me.lblErrNNominativoAcquirente.Location = New System.Drawing.Point(320, 54)
        Me.lblErrNNominativoAcquirente.Name = "lblErrNNominativoAcquirente"
        Me.lblErrNNominativoAcquirente.Size = New System.Drawing.Size(159, 13)
        Me.lblErrNNominativoAcquirente.TabIndex = 706
        Me.lblErrNNominativoAcquirente.Text = "Nominativo non corretto"
        Me.lblErrNNominativoAcquirente.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(8, 202)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(31, 13)
        Me.Label45.TabIndex = 705
        Me.Label45.Text = "Città"
        '
        'txtCellulareAcquirente
        '
        Me.txtCellulareAcquirente.AcceptsReturn = True
        Me.txtCellulareAcquirente.AcceptsTab = True
        Me.txtCellulareAcquirente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCellulareAcquirente.Location = New System.Drawing.Point(184, 262)
        Me.txtCellulareAcquirente.Name = "txtCellulareAcquirente"
        Me.txtCellulareAcquirente.Size = New System.Drawing.Size(145, 21)
        Me.txtCellulareAcquirente.TabIndex = 23
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(183, 245)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 13)
        Me.Label17.TabIndex = 730
        Me.Label17.Text = "Cellulare"
        '
        'txtEmailAcquirente
        '
        Me.txtEmailAcquirente.AcceptsReturn = True
        Me.txtEmailAcquirente.AcceptsTab = True
        Me.txtEmailAcquirente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailAcquirente.Location = New System.Drawing.Point(352, 262)
        Me.txtEmailAcquirente.Name = "txtEmailAcquirente"
        Me.txtEmailAcquirente.Size = New System.Drawing.Size(164, 21)
        Me.txtEmailAcquirente.TabIndex = 24
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(352, 245)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 13)
        Me.Label18.TabIndex = 728
        Me.Label18.Text = "E-mail"
        '
        'txtTelefonoAcquirente
        '
        Me.txtTelefonoAcquirente.AcceptsReturn = True
        Me.txtTelefonoAcquirente.AcceptsTab = True
        Me.txtTelefonoAcquirente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefonoAcquirente.Location = New System.Drawing.Point(5, 262)
        Me.txtTelefonoAcquirente.Name = "txtTelefonoAcquirente"
        Me.txtTelefonoAcquirente.Size = New System.Drawing.Size(145, 21)
        Me.txtTelefonoAcquirente.TabIndex = 22
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(5, 245)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(52, 13)
        Me.Label19.TabIndex = 726
        Me.Label19.Text = "Telefono"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(119, 202)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(186, 13)
        Me.Label20.TabIndex = 724
        Me.Label20.Text = "caratteri +'Invio' per Ricerca rapida"
        '
        'txtCittàAcquirente
        '
        Me.txtCittàAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCittàAcquirente.Location = New System.Drawing.Point(5, 217)
        Me.txtCittàAcquirente.MaxLength = 50
        Me.txtCittàAcquirente.Name = "txtCittàAcquirente"
        Me.txtCittàAcquirente.Size = New System.Drawing.Size(323, 22)
        Me.txtCittàAcquirente.TabIndex = 19
        '
        'btnElencoComuniAcquirente
        '
        Me.btnElencoComuniAcquirente.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElencoComuniAcquirente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElencoComuniAcquirente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElencoComuniAcquirente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElencoComuniAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnElencoComuniAcquirente.Image = My.Resources.Resources.w10_search_25px
        Me.btnElencoComuniAcquirente.Location = New System.Drawing.Point(333, 213)
        Me.btnElencoComuniAcquirente.Name = "btnElencoComuniAcquirente"
        Me.btnElencoComuniAcquirente.Size = New System.Drawing.Size(30, 30)
        Me.btnElencoComuniAcquirente.TabIndex = 719
        Me.btnElencoComuniAcquirente.TabStop = False
        Me.btnElencoComuniAcquirente.UseVisualStyleBackColor = False
        '
        'txtCapAcquirente
        '
        Me.txtCapAcquirente.AcceptsReturn = True
        Me.txtCapAcquirente.AcceptsTab = True
        Me.txtCapAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapAcquirente.Location = New System.Drawing.Point(432, 217)
        Me.txtCapAcquirente.MaxLength = 10
        Me.txtCapAcquirente.Name = "txtCapAcquirente"
        Me.txtCapAcquirente.Size = New System.Drawing.Size(84, 22)
        Me.txtCapAcquirente.TabIndex = 21
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(435, 202)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(27, 13)
        Me.Label21.TabIndex = 722
        Me.Label21.Text = "CAP"
        '
        'txtPrAcquirente
        '
        Me.txtPrAcquirente.AcceptsReturn = True
        Me.txtPrAcquirente.AcceptsTab = True
        Me.txtPrAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrAcquirente.Location = New System.Drawing.Point(368, 217)
        Me.txtPrAcquirente.MaxLength = 6
        Me.txtPrAcquirente.Name = "txtPrAcquirente"
        Me.txtPrAcquirente.Size = New System.Drawing.Size(55, 22)
        Me.txtPrAcquirente.TabIndex = 20
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(370, 202)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 13)
        Me.Label22.TabIndex = 723
        Me.Label22.Text = "Provincia"
        '
        'txtIndirizzoAcquirente
        '
        Me.txtIndirizzoAcquirente.AcceptsReturn = True
        Me.txtIndirizzoAcquirente.AcceptsTab = True
        Me.txtIndirizzoAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndirizzoAcquirente.Location = New System.Drawing.Point(5, 175)
        Me.txtIndirizzoAcquirente.MaxLength = 100
        Me.txtIndirizzoAcquirente.Name = "txtIndirizzoAcquirente"
        Me.txtIndirizzoAcquirente.Size = New System.Drawing.Size(511, 22)
        Me.txtIndirizzoAcquirente.TabIndex = 18
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 159)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(134, 13)
        Me.Label23.TabIndex = 717
        Me.Label23.Text = "Indirizzo e numero civico"
        '
        'txtDocIdentitàNumAcquirente
        '
        Me.txtDocIdentitàNumAcquirente.AcceptsReturn = True
        Me.txtDocIdentitàNumAcquirente.AcceptsTab = True
        Me.txtDocIdentitàNumAcquirente.BackColor = System.Drawing.SystemColors.Window
        Me.txtDocIdentitàNumAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocIdentitàNumAcquirente.Location = New System.Drawing.Point(156, 132)
        Me.txtDocIdentitàNumAcquirente.MaxLength = 250
        Me.txtDocIdentitàNumAcquirente.Name = "txtDocIdentitàNumAcquirente"
        Me.txtDocIdentitàNumAcquirente.Size = New System.Drawing.Size(360, 22)
        Me.txtDocIdentitàNumAcquirente.TabIndex = 17
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(156, 117)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(152, 13)
        Me.Label24.TabIndex = 715
        Me.Label24.Text = "Tipo e Numero Doc. Identità"
        '
        'txtCodFiscaleAcquirente
        '
        Me.txtCodFiscaleAcquirente.AcceptsReturn = True
        Me.txtCodFiscaleAcquirente.AcceptsTab = True
        Me.txtCodFiscaleAcquirente.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodFiscaleAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodFiscaleAcquirente.Location = New System.Drawing.Point(371, 89)
        Me.txtCodFiscaleAcquirente.MaxLength = 20
        Me.txtCodFiscaleAcquirente.Name = "txtCodFiscaleAcquirente"
        Me.txtCodFiscaleAcquirente.Size = New System.Drawing.Size(145, 22)
        Me.txtCodFiscaleAcquirente.TabIndex = 16
        '
        'lblCodFIscaleAcquirente
        '
        Me.lblCodFIscaleAcquirente.AutoSize = True
        Me.lblCodFIscaleAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodFIscaleAcquirente.Location = New System.Drawing.Point(374, 72)
        Me.lblCodFIscaleAcquirente.Name = "lblCodFIscaleAcquirente"
        Me.lblCodFIscaleAcquirente.Size = New System.Drawing.Size(68, 13)
        Me.lblCodFIscaleAcquirente.TabIndex = 713
        Me.lblCodFIscaleAcquirente.Text = "Cod. Fiscale"
        '
        'LinkRicavaCFAcquirente
        '
        Me.LinkRicavaCFAcquirente.AutoSize = True
        Me.LinkRicavaCFAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkRicavaCFAcquirente.Location = New System.Drawing.Point(454, 72)
        Me.LinkRicavaCFAcquirente.Name = "LinkRicavaCFAcquirente"
        Me.LinkRicavaCFAcquirente.Size = New System.Drawing.Size(61, 13)
        Me.LinkRicavaCFAcquirente.TabIndex = 712
        Me.LinkRicavaCFAcquirente.TabStop = True
        Me.LinkRicavaCFAcquirente.Text = "Ricava C.F."
        '
        'txtLuogoDiNascitaAcquirente
        '
        Me.txtLuogoDiNascitaAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLuogoDiNascitaAcquirente.Location = New System.Drawing.Point(108, 89)
        Me.txtLuogoDiNascitaAcquirente.MaxLength = 200
        Me.txtLuogoDiNascitaAcquirente.Name = "txtLuogoDiNascitaAcquirente"
        Me.txtLuogoDiNascitaAcquirente.Size = New System.Drawing.Size(220, 22)
        Me.txtLuogoDiNascitaAcquirente.TabIndex = 15
        '
        'btnLuogoDiNascitaAcquirente
        '
        Me.btnLuogoDiNascitaAcquirente.BackColor = System.Drawing.Color.GhostWhite
        Me.btnLuogoDiNascitaAcquirente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLuogoDiNascitaAcquirente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLuogoDiNascitaAcquirente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLuogoDiNascitaAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLuogoDiNascitaAcquirente.Image = My.Resources.Resources.w10_search_25px
        Me.btnLuogoDiNascitaAcquirente.Location = New System.Drawing.Point(333, 85)
        Me.btnLuogoDiNascitaAcquirente.Name = "btnLuogoDiNascitaAcquirente"
        Me.btnLuogoDiNascitaAcquirente.Size = New System.Drawing.Size(30, 30)
        Me.btnLuogoDiNascitaAcquirente.TabIndex = 707
        Me.btnLuogoDiNascitaAcquirente.TabStop = False
        Me.btnLuogoDiNascitaAcquirente.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(115, 72)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(93, 13)
        Me.Label26.TabIndex = 710
        Me.Label26.Text = "Luogo di Nascita"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(5, 72)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(84, 13)
        Me.Label27.TabIndex = 708
        Me.Label27.Text = "Data di Nascita"
        '
        'dteDataDiNascitaAcquirente
        '
        Me.dteDataDiNascitaAcquirente.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataDiNascitaAcquirente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dteDataDiNascitaAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataDiNascitaAcquirente.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataDiNascitaAcquirente.Location = New System.Drawing.Point(86, 89)
        Me.dteDataDiNascitaAcquirente.Name = "dteDataDiNascitaAcquirente"
        Me.dteDataDiNascitaAcquirente.Size = New System.Drawing.Size(17, 22)
        Me.dteDataDiNascitaAcquirente.TabIndex = 709
        Me.dteDataDiNascitaAcquirente.TabStop = False
        '
        'txtDataNascitaAcquirente
        '
        Me.txtDataNascitaAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataNascitaAcquirente.Location = New System.Drawing.Point(5, 89)
        Me.txtDataNascitaAcquirente.Mask = "00/00/0000"
        Me.txtDataNascitaAcquirente.Name = "txtDataNascitaAcquirente"
        Me.txtDataNascitaAcquirente.Size = New System.Drawing.Size(98, 22)
        Me.txtDataNascitaAcquirente.TabIndex = 14
        Me.txtDataNascitaAcquirente.ValidatingType = GetType(Date)
        '
        'btnSelAcquirente
        '
        Me.btnSelAcquirente.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSelAcquirente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelAcquirente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelAcquirente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelAcquirente.Image = My.Resources.Resources.w10_search_25px
        Me.btnSelAcquirente.Location = New System.Drawing.Point(486, 41)
        Me.btnSelAcquirente.Name = "btnSelAcquirente"
        Me.btnSelAcquirente.Size = New System.Drawing.Size(30, 30)
        Me.btnSelAcquirente.TabIndex = 77
        Me.btnSelAcquirente.UseVisualStyleBackColor = False
        '
        'txtNominativoAcquirente
        '
        Me.txtNominativoAcquirente.AcceptsReturn = True
        Me.txtNominativoAcquirente.AcceptsTab = True
        Me.txtNominativoAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNominativoAcquirente.Location = New System.Drawing.Point(5, 45)
        Me.txtNominativoAcquirente.MaxLength = 200
        Me.txtNominativoAcquirente.Name = "txtNominativoAcquirente"
        Me.txtNominativoAcquirente.Size = New System.Drawing.Size(475, 22)
        Me.txtNominativoAcquirente.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(197, 13)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Cognome  e Nome /  Ragione Sociale"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(392, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "DATI ACQUIRENTE DEL VEICOLO"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label60)
        Me.Panel3.Controls.Add(Me.pan_vendita)
        Me.Panel3.Controls.Add(Me.pan_garanzia)
        Me.Panel3.Controls.Add(Me.txtIDVeicolo)
        Me.Panel3.Controls.Add(Me.btnSelezVeicolo)
        Me.Panel3.Controls.Add(Me.lblErrTarga)
        Me.Panel3.Controls.Add(Me.Label44)
        Me.Panel3.Controls.Add(Me.txtDataUltimoTagliando)
        Me.Panel3.Controls.Add(Me.Label43)
        Me.Panel3.Controls.Add(Me.txtDataProssimaRevisione)
        Me.Panel3.Controls.Add(Me.Label42)
        Me.Panel3.Controls.Add(Me.txtNumProprietariPrecedenti)
        Me.Panel3.Controls.Add(Me.Label41)
        Me.Panel3.Controls.Add(Me.txtDataUltimarevisione)
        Me.Panel3.Controls.Add(Me.Label40)
        Me.Panel3.Controls.Add(Me.cmbProvenienzaEstera)
        Me.Panel3.Controls.Add(Me.txtKMPercorsi)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Controls.Add(Me.txtDataImmatricolazione)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.txtCilindrata)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.txtColore)
        Me.Panel3.Controls.Add(Me.cmbAlimentazione)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.txtNumCertificatoDiProprietà)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.txtNumLibrettoCircolazione)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Controls.Add(Me.txtTelaio)
        Me.Panel3.Controls.Add(Me.txtModelloAuto)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.cmbTipoVeicolo)
        Me.Panel3.Controls.Add(Me.txtTarga)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.btnMarca)
        Me.Panel3.Controls.Add(Me.cmbMarca)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(7, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1024, 217)
        Me.Panel3.TabIndex = 3
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label60.Location = New System.Drawing.Point(846, 6)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(56, 13)
        Me.Label60.TabIndex = 730
        Me.Label60.Text = "ID Veicolo"
        '
        'pan_vendita
        '
        Me.pan_vendita.BackColor = System.Drawing.Color.Gainsboro
        Me.pan_vendita.Controls.Add(Me.chkImpegnato)
        Me.pan_vendita.Controls.Add(Me.chkVenduto)
        Me.pan_vendita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pan_vendita.Location = New System.Drawing.Point(690, 166)
        Me.pan_vendita.Name = "pan_vendita"
        Me.pan_vendita.Size = New System.Drawing.Size(169, 46)
        Me.pan_vendita.TabIndex = 729
        '
        'chkImpegnato
        '
        Me.chkImpegnato.AutoSize = True
        Me.chkImpegnato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkImpegnato.Location = New System.Drawing.Point(8, 7)
        Me.chkImpegnato.Name = "chkImpegnato"
        Me.chkImpegnato.Size = New System.Drawing.Size(151, 17)
        Me.chkImpegnato.TabIndex = 727
        Me.chkImpegnato.Text = "Impegnato / In trattativa"
        Me.chkImpegnato.UseVisualStyleBackColor = True
        '
        'chkVenduto
        '
        Me.chkVenduto.AutoSize = True
        Me.chkVenduto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkVenduto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVenduto.Location = New System.Drawing.Point(8, 26)
        Me.chkVenduto.Name = "chkVenduto"
        Me.chkVenduto.Size = New System.Drawing.Size(110, 17)
        Me.chkVenduto.TabIndex = 725
        Me.chkVenduto.Text = "Veicolo Venduto"
        Me.chkVenduto.UseVisualStyleBackColor = True
        '
        'pan_garanzia
        '
        Me.pan_garanzia.BackColor = System.Drawing.Color.LightGray
        Me.pan_garanzia.Controls.Add(Me.Label8)
        Me.pan_garanzia.Controls.Add(Me.chkInGaranzia)
        Me.pan_garanzia.Controls.Add(Me.chkProlungaGaranzia)
        Me.pan_garanzia.Controls.Add(Me.dteDataScadGaranzia)
        Me.pan_garanzia.Controls.Add(Me.txtDataScadGaranzia)
        Me.pan_garanzia.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pan_garanzia.Location = New System.Drawing.Point(438, 166)
        Me.pan_garanzia.Name = "pan_garanzia"
        Me.pan_garanzia.Size = New System.Drawing.Size(247, 46)
        Me.pan_garanzia.TabIndex = 728
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label8.Location = New System.Drawing.Point(130, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 13)
        Me.Label8.TabIndex = 731
        Me.Label8.Text = "Data scad. garanzia"
        '
        'chkInGaranzia
        '
        Me.chkInGaranzia.AutoSize = True
        Me.chkInGaranzia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkInGaranzia.Location = New System.Drawing.Point(10, 7)
        Me.chkInGaranzia.Name = "chkInGaranzia"
        Me.chkInGaranzia.Size = New System.Drawing.Size(84, 17)
        Me.chkInGaranzia.TabIndex = 728
        Me.chkInGaranzia.Text = "In Garanzia"
        Me.chkInGaranzia.UseVisualStyleBackColor = True
        '
        'chkProlungaGaranzia
        '
        Me.chkProlungaGaranzia.AutoSize = True
        Me.chkProlungaGaranzia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkProlungaGaranzia.Location = New System.Drawing.Point(10, 26)
        Me.chkProlungaGaranzia.Name = "chkProlungaGaranzia"
        Me.chkProlungaGaranzia.Size = New System.Drawing.Size(121, 17)
        Me.chkProlungaGaranzia.TabIndex = 729
        Me.chkProlungaGaranzia.Text = "Prolunga Garanzia"
        Me.chkProlungaGaranzia.UseVisualStyleBackColor = True
        '
        'dteDataScadGaranzia
        '
        Me.dteDataScadGaranzia.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataScadGaranzia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dteDataScadGaranzia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataScadGaranzia.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataScadGaranzia.Location = New System.Drawing.Point(215, 19)
        Me.dteDataScadGaranzia.Name = "dteDataScadGaranzia"
        Me.dteDataScadGaranzia.Size = New System.Drawing.Size(17, 21)
        Me.dteDataScadGaranzia.TabIndex = 732
        Me.dteDataScadGaranzia.TabStop = False
        '
        'txtDataScadGaranzia
        '
        Me.txtDataScadGaranzia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataScadGaranzia.Location = New System.Drawing.Point(134, 19)
        Me.txtDataScadGaranzia.Mask = "00/00/0000"
        Me.txtDataScadGaranzia.Name = "txtDataScadGaranzia"
        Me.txtDataScadGaranzia.Size = New System.Drawing.Size(98, 21)
        Me.txtDataScadGaranzia.TabIndex = 730
        Me.txtDataScadGaranzia.ValidatingType = GetType(Date)
        '
        'txtIDVeicolo
        '
        Me.txtIDVeicolo.BackColor = System.Drawing.SystemColors.Info
        Me.txtIDVeicolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDVeicolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIDVeicolo.Location = New System.Drawing.Point(909, 3)
        Me.txtIDVeicolo.Name = "txtIDVeicolo"
        Me.txtIDVeicolo.ReadOnly = True
        Me.txtIDVeicolo.Size = New System.Drawing.Size(55, 20)
        Me.txtIDVeicolo.TabIndex = 726
        Me.txtIDVeicolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSelezVeicolo
        '
        Me.btnSelezVeicolo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSelezVeicolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelezVeicolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelezVeicolo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelezVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelezVeicolo.ForeColor = System.Drawing.Color.Black
        Me.btnSelezVeicolo.Image = My.Resources.Resources.w10_traffic_jam_32px
        Me.btnSelezVeicolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelezVeicolo.Location = New System.Drawing.Point(865, 173)
        Me.btnSelezVeicolo.Name = "btnSelezVeicolo"
        Me.btnSelezVeicolo.Size = New System.Drawing.Size(144, 40)
        Me.btnSelezVeicolo.TabIndex = 707
        Me.btnSelezVeicolo.Text = "Veicoli in vendita"
        Me.btnSelezVeicolo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSelezVeicolo.UseVisualStyleBackColor = False
        '
        'lblErrTarga
        '
        Me.lblErrTarga.BackColor = System.Drawing.Color.Red
        Me.lblErrTarga.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrTarga.ForeColor = System.Drawing.SystemColors.Info
        Me.lblErrTarga.Location = New System.Drawing.Point(909, 69)
        Me.lblErrTarga.Name = "lblErrTarga"
        Me.lblErrTarga.Size = New System.Drawing.Size(100, 13)
        Me.lblErrTarga.TabIndex = 706
        Me.lblErrTarga.Text = "valore errato"
        Me.lblErrTarga.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblErrTarga.Visible = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(827, 124)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(118, 13)
        Me.Label44.TabIndex = 230
        Me.Label44.Text = "Data Ulimo Tagliando"
        '
        'txtDataUltimoTagliando
        '
        Me.txtDataUltimoTagliando.AcceptsReturn = True
        Me.txtDataUltimoTagliando.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDataUltimoTagliando.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataUltimoTagliando.Location = New System.Drawing.Point(824, 140)
        Me.txtDataUltimoTagliando.MaxLength = 50
        Me.txtDataUltimoTagliando.Name = "txtDataUltimoTagliando"
        Me.txtDataUltimoTagliando.Size = New System.Drawing.Size(184, 22)
        Me.txtDataUltimoTagliando.TabIndex = 38
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(646, 124)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(129, 13)
        Me.Label43.TabIndex = 228
        Me.Label43.Text = "Data prossima revisione"
        '
        'txtDataProssimaRevisione
        '
        Me.txtDataProssimaRevisione.AcceptsReturn = True
        Me.txtDataProssimaRevisione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDataProssimaRevisione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataProssimaRevisione.Location = New System.Drawing.Point(645, 140)
        Me.txtDataProssimaRevisione.MaxLength = 50
        Me.txtDataProssimaRevisione.Name = "txtDataProssimaRevisione"
        Me.txtDataProssimaRevisione.Size = New System.Drawing.Size(175, 22)
        Me.txtDataProssimaRevisione.TabIndex = 37
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(303, 171)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(118, 13)
        Me.Label42.TabIndex = 226
        Me.Label42.Text = "N° proprietari preced."
        '
        'txtNumProprietariPrecedenti
        '
        Me.txtNumProprietariPrecedenti.AcceptsReturn = True
        Me.txtNumProprietariPrecedenti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNumProprietariPrecedenti.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumProprietariPrecedenti.Location = New System.Drawing.Point(304, 187)
        Me.txtNumProprietariPrecedenti.MaxLength = 50
        Me.txtNumProprietariPrecedenti.Name = "txtNumProprietariPrecedenti"
        Me.txtNumProprietariPrecedenti.Size = New System.Drawing.Size(120, 22)
        Me.txtNumProprietariPrecedenti.TabIndex = 41
        Me.txtNumProprietariPrecedenti.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(498, 124)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(115, 13)
        Me.Label41.TabIndex = 224
        Me.Label41.Text = "Data ultima revisione"
        '
        'txtDataUltimarevisione
        '
        Me.txtDataUltimarevisione.AcceptsReturn = True
        Me.txtDataUltimarevisione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDataUltimarevisione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataUltimarevisione.Location = New System.Drawing.Point(497, 140)
        Me.txtDataUltimarevisione.MaxLength = 50
        Me.txtDataUltimarevisione.Name = "txtDataUltimarevisione"
        Me.txtDataUltimarevisione.Size = New System.Drawing.Size(140, 22)
        Me.txtDataUltimarevisione.TabIndex = 36
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(155, 171)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(142, 13)
        Me.Label40.TabIndex = 222
        Me.Label40.Text = "Provenienza Estera (SI/NO)"
        '
        'cmbProvenienzaEstera
        '
        Me.cmbProvenienzaEstera.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbProvenienzaEstera.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbProvenienzaEstera.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvenienzaEstera.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProvenienzaEstera.FormattingEnabled = True
        Me.cmbProvenienzaEstera.Items.AddRange(New Object() {"NO", "SI"})
        Me.cmbProvenienzaEstera.Location = New System.Drawing.Point(157, 188)
        Me.cmbProvenienzaEstera.Name = "cmbProvenienzaEstera"
        Me.cmbProvenienzaEstera.Size = New System.Drawing.Size(137, 21)
        Me.cmbProvenienzaEstera.TabIndex = 40
        '
        'txtKMPercorsi
        '
        Me.txtKMPercorsi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKMPercorsi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKMPercorsi.Location = New System.Drawing.Point(498, 93)
        Me.txtKMPercorsi.MaxLength = 20
        Me.txtKMPercorsi.Name = "txtKMPercorsi"
        Me.txtKMPercorsi.Size = New System.Drawing.Size(140, 22)
        Me.txtKMPercorsi.TabIndex = 31
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(505, 76)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(66, 13)
        Me.Label39.TabIndex = 220
        Me.Label39.Text = "KM Percorsi"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(308, 124)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(114, 13)
        Me.Label37.TabIndex = 218
        Me.Label37.Text = "Data Immatricolazine"
        '
        'txtDataImmatricolazione
        '
        Me.txtDataImmatricolazione.AcceptsReturn = True
        Me.txtDataImmatricolazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDataImmatricolazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataImmatricolazione.Location = New System.Drawing.Point(304, 140)
        Me.txtDataImmatricolazione.MaxLength = 50
        Me.txtDataImmatricolazione.Name = "txtDataImmatricolazione"
        Me.txtDataImmatricolazione.Size = New System.Drawing.Size(181, 22)
        Me.txtDataImmatricolazione.TabIndex = 35
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(651, 76)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(57, 13)
        Me.Label38.TabIndex = 217
        Me.Label38.Text = "Cilindrata"
        '
        'txtCilindrata
        '
        Me.txtCilindrata.AcceptsReturn = True
        Me.txtCilindrata.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCilindrata.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCilindrata.Location = New System.Drawing.Point(646, 93)
        Me.txtCilindrata.MaxLength = 30
        Me.txtCilindrata.Name = "txtCilindrata"
        Me.txtCilindrata.Size = New System.Drawing.Size(175, 22)
        Me.txtCilindrata.TabIndex = 32
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(309, 76)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(41, 13)
        Me.Label36.TabIndex = 214
        Me.Label36.Text = "Colore"
        '
        'txtColore
        '
        Me.txtColore.AcceptsReturn = True
        Me.txtColore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtColore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColore.Location = New System.Drawing.Point(304, 93)
        Me.txtColore.MaxLength = 50
        Me.txtColore.Name = "txtColore"
        Me.txtColore.Size = New System.Drawing.Size(181, 22)
        Me.txtColore.TabIndex = 30
        '
        'cmbAlimentazione
        '
        Me.cmbAlimentazione.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbAlimentazione.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAlimentazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAlimentazione.FormattingEnabled = True
        Me.cmbAlimentazione.Items.AddRange(New Object() {"Benzina", "Benzina/Metano", "Benzina/GPL", "Diesel", "Elettrica", "GPL", "Metano"})
        Me.cmbAlimentazione.Location = New System.Drawing.Point(10, 94)
        Me.cmbAlimentazione.Name = "cmbAlimentazione"
        Me.cmbAlimentazione.Size = New System.Drawing.Size(284, 21)
        Me.cmbAlimentazione.TabIndex = 29
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(12, 76)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(80, 13)
        Me.Label35.TabIndex = 212
        Me.Label35.Text = "Alimentazione"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(9, 170)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(137, 13)
        Me.Label34.TabIndex = 210
        Me.Label34.Text = "N° certificato di proprietà"
        '
        'txtNumCertificatoDiProprietà
        '
        Me.txtNumCertificatoDiProprietà.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNumCertificatoDiProprietà.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCertificatoDiProprietà.Location = New System.Drawing.Point(10, 187)
        Me.txtNumCertificatoDiProprietà.MaxLength = 30
        Me.txtNumCertificatoDiProprietà.Name = "txtNumCertificatoDiProprietà"
        Me.txtNumCertificatoDiProprietà.Size = New System.Drawing.Size(134, 22)
        Me.txtNumCertificatoDiProprietà.TabIndex = 39
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(13, 124)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(166, 13)
        Me.Label33.TabIndex = 208
        Me.Label33.Text = "Numero libretto di circolazione"
        '
        'txtNumLibrettoCircolazione
        '
        Me.txtNumLibrettoCircolazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNumLibrettoCircolazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLibrettoCircolazione.Location = New System.Drawing.Point(10, 140)
        Me.txtNumLibrettoCircolazione.MaxLength = 30
        Me.txtNumLibrettoCircolazione.Name = "txtNumLibrettoCircolazione"
        Me.txtNumLibrettoCircolazione.Size = New System.Drawing.Size(284, 22)
        Me.txtNumLibrettoCircolazione.TabIndex = 34
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(827, 76)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 13)
        Me.Label31.TabIndex = 160
        Me.Label31.Text = "Numero telaio"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(536, 31)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(50, 13)
        Me.Label30.TabIndex = 206
        Me.Label30.Text = "Modello"
        '
        'txtTelaio
        '
        Me.txtTelaio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelaio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelaio.Location = New System.Drawing.Point(825, 93)
        Me.txtTelaio.MaxLength = 30
        Me.txtTelaio.Name = "txtTelaio"
        Me.txtTelaio.Size = New System.Drawing.Size(184, 22)
        Me.txtTelaio.TabIndex = 33
        '
        'txtModelloAuto
        '
        Me.txtModelloAuto.AcceptsReturn = True
        Me.txtModelloAuto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModelloAuto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelloAuto.Location = New System.Drawing.Point(533, 47)
        Me.txtModelloAuto.MaxLength = 50
        Me.txtModelloAuto.Name = "txtModelloAuto"
        Me.txtModelloAuto.Size = New System.Drawing.Size(288, 22)
        Me.txtModelloAuto.TabIndex = 27
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(826, 31)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(79, 13)
        Me.Label32.TabIndex = 159
        Me.Label32.Text = "Numero Targa"
        '
        'cmbTipoVeicolo
        '
        Me.cmbTipoVeicolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbTipoVeicolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipoVeicolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipoVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoVeicolo.FormattingEnabled = True
        Me.cmbTipoVeicolo.Items.AddRange(New Object() {"Auto", "Autobus", "Autocarro", "Camper", "Ciclomotore", "Furgoncino", "Furgone", "Imbarcazione", "Mezzo Agricolo", "Motocarro", "Motoscafo", "Natante", "Rimorchio", "Roulotte", "Scooter", "Trattore"})
        Me.cmbTipoVeicolo.Location = New System.Drawing.Point(10, 48)
        Me.cmbTipoVeicolo.Name = "cmbTipoVeicolo"
        Me.cmbTipoVeicolo.Size = New System.Drawing.Size(284, 21)
        Me.cmbTipoVeicolo.TabIndex = 25
        '
        'txtTarga
        '
        Me.txtTarga.AcceptsReturn = True
        Me.txtTarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTarga.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTarga.Location = New System.Drawing.Point(825, 47)
        Me.txtTarga.MaxLength = 30
        Me.txtTarga.Name = "txtTarga"
        Me.txtTarga.Size = New System.Drawing.Size(184, 22)
        Me.txtTarga.TabIndex = 28
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(12, 31)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(215, 13)
        Me.Label29.TabIndex = 204
        Me.Label29.Text = "Tipo Veicolo (Autovettura, ciclomotore...)"
        '
        'btnMarca
        '
        Me.btnMarca.BackColor = System.Drawing.Color.GhostWhite
        Me.btnMarca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMarca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMarca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMarca.Image = My.Resources.Resources.w10_search_25px
        Me.btnMarca.Location = New System.Drawing.Point(490, 43)
        Me.btnMarca.Name = "btnMarca"
        Me.btnMarca.Size = New System.Drawing.Size(30, 30)
        Me.btnMarca.TabIndex = 202
        Me.btnMarca.UseVisualStyleBackColor = False
        '
        'cmbMarca
        '
        Me.cmbMarca.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMarca.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMarca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarca.FormattingEnabled = True
        Me.cmbMarca.Location = New System.Drawing.Point(304, 48)
        Me.cmbMarca.Name = "cmbMarca"
        Me.cmbMarca.Size = New System.Drawing.Size(181, 21)
        Me.cmbMarca.TabIndex = 26
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(310, 31)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(38, 13)
        Me.Label28.TabIndex = 201
        Me.Label28.Text = "Marca"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(392, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "DATI VEICOLO OGGETTO DELLA COMPRAVENDITA"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.txtForoCompetente)
        Me.Panel4.Controls.Add(Me.Label56)
        Me.Panel4.Controls.Add(Me.Label53)
        Me.Panel4.Controls.Add(Me.txtModalitàPagamento)
        Me.Panel4.Controls.Add(Me.txtImporto)
        Me.Panel4.Controls.Add(Me.Label52)
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.txtStatoAutomezzo)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.txtImportoCauzione)
        Me.Panel4.Controls.Add(Me.Label48)
        Me.Panel4.Location = New System.Drawing.Point(6, 228)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1024, 72)
        Me.Panel4.TabIndex = 4
        '
        'txtForoCompetente
        '
        Me.txtForoCompetente.AcceptsReturn = True
        Me.txtForoCompetente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForoCompetente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForoCompetente.Location = New System.Drawing.Point(748, 45)
        Me.txtForoCompetente.Name = "txtForoCompetente"
        Me.txtForoCompetente.Size = New System.Drawing.Size(219, 22)
        Me.txtForoCompetente.TabIndex = 46
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label56.Location = New System.Drawing.Point(748, 29)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(160, 13)
        Me.Label56.TabIndex = 236
        Me.Label56.Text = "Foro competente compravendita"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label53.Location = New System.Drawing.Point(268, 29)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(114, 13)
        Me.Label53.TabIndex = 234
        Me.Label53.Text = "Modalità di pagamento"
        '
        'txtModalitàPagamento
        '
        Me.txtModalitàPagamento.AcceptsReturn = True
        Me.txtModalitàPagamento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModalitàPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModalitàPagamento.Location = New System.Drawing.Point(268, 45)
        Me.txtModalitàPagamento.MaxLength = 50
        Me.txtModalitàPagamento.Name = "txtModalitàPagamento"
        Me.txtModalitàPagamento.Size = New System.Drawing.Size(253, 22)
        Me.txtModalitàPagamento.TabIndex = 43
        Me.txtModalitàPagamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtImporto
        '
        Me.txtImporto.AcceptsReturn = True
        Me.txtImporto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImporto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporto.Location = New System.Drawing.Point(528, 45)
        Me.txtImporto.Name = "txtImporto"
        Me.txtImporto.Size = New System.Drawing.Size(101, 22)
        Me.txtImporto.TabIndex = 44
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label52.Location = New System.Drawing.Point(9, 29)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(161, 13)
        Me.Label52.TabIndex = 232
        Me.Label52.Text = "Stato  conservazione automezzo"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label46.Location = New System.Drawing.Point(528, 29)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(39, 13)
        Me.Label46.TabIndex = 231
        Me.Label46.Text = "Prezzo"
        '
        'txtStatoAutomezzo
        '
        Me.txtStatoAutomezzo.AcceptsReturn = True
        Me.txtStatoAutomezzo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStatoAutomezzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatoAutomezzo.Location = New System.Drawing.Point(9, 45)
        Me.txtStatoAutomezzo.MaxLength = 50
        Me.txtStatoAutomezzo.Name = "txtStatoAutomezzo"
        Me.txtStatoAutomezzo.Size = New System.Drawing.Size(253, 22)
        Me.txtStatoAutomezzo.TabIndex = 42
        Me.txtStatoAutomezzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(392, 23)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "PREZZO - CONDIZIONI DI VENDITA - STATO DEL VEICOLO"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtImportoCauzione
        '
        Me.txtImportoCauzione.AcceptsReturn = True
        Me.txtImportoCauzione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImportoCauzione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImportoCauzione.Location = New System.Drawing.Point(637, 45)
        Me.txtImportoCauzione.Name = "txtImportoCauzione"
        Me.txtImportoCauzione.Size = New System.Drawing.Size(101, 22)
        Me.txtImportoCauzione.TabIndex = 45
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label48.Location = New System.Drawing.Point(637, 29)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(89, 13)
        Me.Label48.TabIndex = 233
        Me.Label48.Text = "Importo Cauzione"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.btnOraAttuale)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.txtAccessori)
        Me.Panel5.Controls.Add(Me.Label55)
        Me.Panel5.Controls.Add(Me.txtNoteGeneriche)
        Me.Panel5.Controls.Add(Me.Label54)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.txtLuogoConsegna)
        Me.Panel5.Controls.Add(Me.dteDataConsegna)
        Me.Panel5.Controls.Add(Me.txtDataConsegna)
        Me.Panel5.Controls.Add(Me.txtOraConsegna)
        Me.Panel5.Controls.Add(Me.Label51)
        Me.Panel5.Controls.Add(Me.Label50)
        Me.Panel5.Location = New System.Drawing.Point(8, 6)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1024, 291)
        Me.Panel5.TabIndex = 5
        '
        'btnOraAttuale
        '
        Me.btnOraAttuale.BackColor = System.Drawing.Color.GhostWhite
        Me.btnOraAttuale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOraAttuale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOraAttuale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOraAttuale.Image = My.Resources.Resources.w10_clock_settings_25px
        Me.btnOraAttuale.Location = New System.Drawing.Point(907, 235)
        Me.btnOraAttuale.Name = "btnOraAttuale"
        Me.btnOraAttuale.Size = New System.Drawing.Size(30, 30)
        Me.btnOraAttuale.TabIndex = 711
        Me.btnOraAttuale.TabStop = False
        Me.btnOraAttuale.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 33)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(54, 13)
        Me.Label25.TabIndex = 710
        Me.Label25.Text = "Accessori"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtAccessori
        '
        Me.txtAccessori.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccessori.Location = New System.Drawing.Point(5, 47)
        Me.txtAccessori.Multiline = True
        Me.txtAccessori.Name = "txtAccessori"
        Me.txtAccessori.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAccessori.Size = New System.Drawing.Size(463, 149)
        Me.txtAccessori.TabIndex = 709
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(500, 33)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(154, 13)
        Me.Label55.TabIndex = 708
        Me.Label55.Text = "Inserimento Note aggiuntive"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtNoteGeneriche
        '
        Me.txtNoteGeneriche.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoteGeneriche.Location = New System.Drawing.Point(497, 47)
        Me.txtNoteGeneriche.Multiline = True
        Me.txtNoteGeneriche.Name = "txtNoteGeneriche"
        Me.txtNoteGeneriche.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNoteGeneriche.Size = New System.Drawing.Size(463, 149)
        Me.txtNoteGeneriche.TabIndex = 47
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(510, 223)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(95, 13)
        Me.Label54.TabIndex = 232
        Me.Label54.Text = "Luogo Consegna"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(392, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "ANNOTAZIONI E CONSEGNA"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLuogoConsegna
        '
        Me.txtLuogoConsegna.AcceptsReturn = True
        Me.txtLuogoConsegna.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLuogoConsegna.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLuogoConsegna.Location = New System.Drawing.Point(510, 239)
        Me.txtLuogoConsegna.MaxLength = 50
        Me.txtLuogoConsegna.Name = "txtLuogoConsegna"
        Me.txtLuogoConsegna.Size = New System.Drawing.Size(175, 22)
        Me.txtLuogoConsegna.TabIndex = 48
        '
        'dteDataConsegna
        '
        Me.dteDataConsegna.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataConsegna.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataConsegna.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataConsegna.Location = New System.Drawing.Point(790, 239)
        Me.dteDataConsegna.Name = "dteDataConsegna"
        Me.dteDataConsegna.Size = New System.Drawing.Size(17, 22)
        Me.dteDataConsegna.TabIndex = 706
        Me.dteDataConsegna.TabStop = False
        '
        'txtDataConsegna
        '
        Me.txtDataConsegna.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataConsegna.Location = New System.Drawing.Point(691, 239)
        Me.txtDataConsegna.Mask = "00/00/0000"
        Me.txtDataConsegna.Name = "txtDataConsegna"
        Me.txtDataConsegna.Size = New System.Drawing.Size(116, 22)
        Me.txtDataConsegna.TabIndex = 49
        Me.txtDataConsegna.ValidatingType = GetType(Date)
        '
        'txtOraConsegna
        '
        Me.txtOraConsegna.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOraConsegna.Location = New System.Drawing.Point(816, 239)
        Me.txtOraConsegna.Name = "txtOraConsegna"
        Me.txtOraConsegna.Size = New System.Drawing.Size(87, 22)
        Me.txtOraConsegna.TabIndex = 50
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(820, 222)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(26, 13)
        Me.Label51.TabIndex = 511
        Me.Label51.Text = "Ora"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(688, 222)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(86, 13)
        Me.Label50.TabIndex = 232
        Me.Label50.Text = "Data Consegna"
        '
        'pan_RichiediInfo
        '
        Me.pan_RichiediInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_RichiediInfo.BackColor = System.Drawing.SystemColors.Info
        Me.pan_RichiediInfo.Controls.Add(Me.Label61)
        Me.pan_RichiediInfo.Controls.Add(Me.lnk_RichiediInformazioni)
        Me.pan_RichiediInfo.Location = New System.Drawing.Point(87, 5)
        Me.pan_RichiediInfo.Name = "pan_RichiediInfo"
        Me.pan_RichiediInfo.Size = New System.Drawing.Size(292, 40)
        Me.pan_RichiediInfo.TabIndex = 900
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(12, 2)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(269, 15)
        Me.Label61.TabIndex = 708
        Me.Label61.Text = "Modulo disponibile solo per la versione Enterprise" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lnk_RichiediInformazioni
        '
        Me.lnk_RichiediInformazioni.AutoSize = True
        Me.lnk_RichiediInformazioni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk_RichiediInformazioni.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnk_RichiediInformazioni.LinkColor = System.Drawing.Color.Blue
        Me.lnk_RichiediInformazioni.Location = New System.Drawing.Point(79, 20)
        Me.lnk_RichiediInformazioni.Name = "lnk_RichiediInformazioni"
        Me.lnk_RichiediInformazioni.Size = New System.Drawing.Size(134, 17)
        Me.lnk_RichiediInformazioni.TabIndex = 707
        Me.lnk_RichiediInformazioni.TabStop = True
        Me.lnk_RichiediInformazioni.Text = "Richiedi Informazioni"
        '
        'txtIDContratto
        '
        Me.txtIDContratto.BackColor = System.Drawing.SystemColors.Window
        Me.txtIDContratto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDContratto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIDContratto.Location = New System.Drawing.Point(13, 16)
        Me.txtIDContratto.Name = "txtIDContratto"
        Me.txtIDContratto.Size = New System.Drawing.Size(31, 20)
        Me.txtIDContratto.TabIndex = 711
        Me.txtIDContratto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIDContratto.Visible = False
        '
        'BtnArchivioContratti
        '
        Me.BtnArchivioContratti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnArchivioContratti.BackColor = System.Drawing.Color.GhostWhite
        Me.BtnArchivioContratti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnArchivioContratti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnArchivioContratti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnArchivioContratti.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnArchivioContratti.ForeColor = System.Drawing.Color.Black
        Me.BtnArchivioContratti.Image = My.Resources.Resources.w10_archive_list_of_parts_32px
        Me.BtnArchivioContratti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnArchivioContratti.Location = New System.Drawing.Point(399, 4)
        Me.BtnArchivioContratti.Name = "BtnArchivioContratti"
        Me.BtnArchivioContratti.Size = New System.Drawing.Size(110, 40)
        Me.BtnArchivioContratti.TabIndex = 899
        Me.BtnArchivioContratti.Text = "Archivio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Contratti"
        Me.BtnArchivioContratti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BtnArchivioContratti, "Elenco contratti registrati")
        Me.BtnArchivioContratti.UseVisualStyleBackColor = False
        '
        'PanDatiContratto
        '
        Me.PanDatiContratto.BackColor = System.Drawing.SystemColors.Control
        Me.PanDatiContratto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanDatiContratto.Controls.Add(Me.txtNumerazAnno)
        Me.PanDatiContratto.Controls.Add(Me.GroupBox1)
        Me.PanDatiContratto.Controls.Add(Me.txtLuogoStipulaContratto)
        Me.PanDatiContratto.Controls.Add(Me.Label59)
        Me.PanDatiContratto.Controls.Add(Me.Label58)
        Me.PanDatiContratto.Controls.Add(Me.txtNumeroContratto)
        Me.PanDatiContratto.Controls.Add(Me.Label57)
        Me.PanDatiContratto.Controls.Add(Me.DataContratto)
        Me.PanDatiContratto.Location = New System.Drawing.Point(4, 1)
        Me.PanDatiContratto.Name = "PanDatiContratto"
        Me.PanDatiContratto.Size = New System.Drawing.Size(1067, 42)
        Me.PanDatiContratto.TabIndex = 0
        '
        'txtNumerazAnno
        '
        Me.txtNumerazAnno.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtNumerazAnno.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumerazAnno.Location = New System.Drawing.Point(493, 16)
        Me.txtNumerazAnno.Name = "txtNumerazAnno"
        Me.txtNumerazAnno.ReadOnly = True
        Me.txtNumerazAnno.Size = New System.Drawing.Size(44, 22)
        Me.txtNumerazAnno.TabIndex = 711
        Me.txtNumerazAnno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtIDContratto)
        Me.GroupBox1.Controls.Add(Me.opzContr_Vendita)
        Me.GroupBox1.Controls.Add(Me.opzContr_Acquisto)
        Me.GroupBox1.Controls.Add(Me.opzContr_ContoVendita)
        Me.GroupBox1.Controls.Add(Me.opzContr_Permuta)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(386, 37)
        Me.GroupBox1.TabIndex = 717
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipologia Contratto"
        '
        'opzContr_Vendita
        '
        Me.opzContr_Vendita.AutoSize = True
        Me.opzContr_Vendita.Checked = True
        Me.opzContr_Vendita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzContr_Vendita.Location = New System.Drawing.Point(65, 16)
        Me.opzContr_Vendita.Name = "opzContr_Vendita"
        Me.opzContr_Vendita.Size = New System.Drawing.Size(64, 17)
        Me.opzContr_Vendita.TabIndex = 712
        Me.opzContr_Vendita.TabStop = True
        Me.opzContr_Vendita.Text = "Vendita"
        Me.opzContr_Vendita.UseVisualStyleBackColor = True
        '
        'opzContr_Acquisto
        '
        Me.opzContr_Acquisto.AutoSize = True
        Me.opzContr_Acquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzContr_Acquisto.Location = New System.Drawing.Point(137, 16)
        Me.opzContr_Acquisto.Name = "opzContr_Acquisto"
        Me.opzContr_Acquisto.Size = New System.Drawing.Size(70, 17)
        Me.opzContr_Acquisto.TabIndex = 713
        Me.opzContr_Acquisto.Text = "Acquisto"
        Me.opzContr_Acquisto.UseVisualStyleBackColor = True
        '
        'opzContr_ContoVendita
        '
        Me.opzContr_ContoVendita.AutoSize = True
        Me.opzContr_ContoVendita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzContr_ContoVendita.Location = New System.Drawing.Point(288, 16)
        Me.opzContr_ContoVendita.Name = "opzContr_ContoVendita"
        Me.opzContr_ContoVendita.Size = New System.Drawing.Size(98, 17)
        Me.opzContr_ContoVendita.TabIndex = 715
        Me.opzContr_ContoVendita.Text = "Conto vendita"
        Me.opzContr_ContoVendita.UseVisualStyleBackColor = True
        '
        'opzContr_Permuta
        '
        Me.opzContr_Permuta.AutoSize = True
        Me.opzContr_Permuta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzContr_Permuta.Location = New System.Drawing.Point(209, 16)
        Me.opzContr_Permuta.Name = "opzContr_Permuta"
        Me.opzContr_Permuta.Size = New System.Drawing.Size(67, 17)
        Me.opzContr_Permuta.TabIndex = 714
        Me.opzContr_Permuta.Text = "Permuta"
        Me.opzContr_Permuta.UseVisualStyleBackColor = True
        '
        'txtLuogoStipulaContratto
        '
        Me.txtLuogoStipulaContratto.AcceptsReturn = True
        Me.txtLuogoStipulaContratto.AcceptsTab = True
        Me.txtLuogoStipulaContratto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLuogoStipulaContratto.Location = New System.Drawing.Point(671, 18)
        Me.txtLuogoStipulaContratto.MaxLength = 200
        Me.txtLuogoStipulaContratto.Name = "txtLuogoStipulaContratto"
        Me.txtLuogoStipulaContratto.Size = New System.Drawing.Size(382, 22)
        Me.txtLuogoStipulaContratto.TabIndex = 3
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(668, 2)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(135, 13)
        Me.Label59.TabIndex = 710
        Me.Label59.Text = "Luogo Stipula Contratto:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(545, 1)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(87, 13)
        Me.Label58.TabIndex = 708
        Me.Label58.Text = "Data Contratto:"
        '
        'txtNumeroContratto
        '
        Me.txtNumeroContratto.AcceptsReturn = True
        Me.txtNumeroContratto.AcceptsTab = True
        Me.txtNumeroContratto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtNumeroContratto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroContratto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNumeroContratto.Location = New System.Drawing.Point(417, 16)
        Me.txtNumeroContratto.MaxLength = 10
        Me.txtNumeroContratto.Name = "txtNumeroContratto"
        Me.txtNumeroContratto.Size = New System.Drawing.Size(76, 22)
        Me.txtNumeroContratto.TabIndex = 1
        Me.txtNumeroContratto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(414, 1)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(104, 13)
        Me.Label57.TabIndex = 706
        Me.Label57.Text = "Numero Contratto:"
        '
        'DataContratto
        '
        Me.DataContratto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DataContratto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataContratto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DataContratto.Location = New System.Drawing.Point(548, 17)
        Me.DataContratto.Name = "DataContratto"
        Me.DataContratto.Size = New System.Drawing.Size(110, 22)
        Me.DataContratto.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(3, 338)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1067, 311)
        Me.TabControl1.TabIndex = 8
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Location = New System.Drawing.Point(25, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1038, 303)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dati Veicolo"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPage2.Controls.Add(Me.Panel5)
        Me.TabPage2.Location = New System.Drawing.Point(25, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1038, 303)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Note - Accessori"
        '
        'panelPulsanti
        '
        Me.panelPulsanti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panelPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panelPulsanti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelPulsanti.Controls.Add(Me.BtnArchivioContratti)
        Me.panelPulsanti.Controls.Add(Me.pan_RichiediInfo)
        Me.panelPulsanti.Controls.Add(Me.btnHelp)
        Me.panelPulsanti.Controls.Add(Me.Cancel_Button)
        Me.panelPulsanti.Controls.Add(Me.btnAnteprimaStampa)
        Me.panelPulsanti.Controls.Add(Me.btnReportPdf)
        Me.panelPulsanti.Controls.Add(Me.btnRegistra)
        Me.panelPulsanti.Controls.Add(Me.btnNuovo)
        Me.panelPulsanti.Location = New System.Drawing.Point(3, 654)
        Me.panelPulsanti.Name = "panelPulsanti"
        Me.panelPulsanti.Size = New System.Drawing.Size(1067, 50)
        Me.panelPulsanti.TabIndex = 662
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
        Me.btnHelp.Location = New System.Drawing.Point(4, 4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(77, 40)
        Me.btnHelp.TabIndex = 1000
        Me.btnHelp.Text = "Aiuto"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.BackColor = System.Drawing.Color.GhostWhite
        Me.Cancel_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Cancel_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Button.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.ForeColor = System.Drawing.Color.Black
        Me.Cancel_Button.Image = My.Resources.Resources.win10_exit_32px
        Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_Button.Location = New System.Drawing.Point(949, 4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(110, 40)
        Me.Cancel_Button.TabIndex = 888
        Me.Cancel_Button.Text = "Chiudi"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'btnAnteprimaStampa
        '
        Me.btnAnteprimaStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnteprimaStampa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnteprimaStampa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnteprimaStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnteprimaStampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnteprimaStampa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnteprimaStampa.ForeColor = System.Drawing.Color.Black
        Me.btnAnteprimaStampa.Image = My.Resources.Resources.w10_file_preview_32px
        Me.btnAnteprimaStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnteprimaStampa.Location = New System.Drawing.Point(839, 4)
        Me.btnAnteprimaStampa.Name = "btnAnteprimaStampa"
        Me.btnAnteprimaStampa.Size = New System.Drawing.Size(110, 40)
        Me.btnAnteprimaStampa.TabIndex = 890
        Me.btnAnteprimaStampa.Text = "Anteprima" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di Stampa"
        Me.btnAnteprimaStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnteprimaStampa.UseVisualStyleBackColor = False
        '
        'btnReportPdf
        '
        Me.btnReportPdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReportPdf.BackColor = System.Drawing.Color.GhostWhite
        Me.btnReportPdf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReportPdf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReportPdf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReportPdf.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReportPdf.ForeColor = System.Drawing.Color.Black
        Me.btnReportPdf.Image = My.Resources.Resources.w10_pdf_32px
        Me.btnReportPdf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReportPdf.Location = New System.Drawing.Point(729, 4)
        Me.btnReportPdf.Name = "btnReportPdf"
        Me.btnReportPdf.Size = New System.Drawing.Size(110, 40)
        Me.btnReportPdf.TabIndex = 891
        Me.btnReportPdf.Text = "Crea PDF"
        Me.btnReportPdf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReportPdf.UseVisualStyleBackColor = False
        '
        'btnRegistra
        '
        Me.btnRegistra.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRegistra.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRegistra.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRegistra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRegistra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegistra.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegistra.ForeColor = System.Drawing.Color.Black
        Me.btnRegistra.Image = My.Resources.Resources.w10_save_close_32px
        Me.btnRegistra.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRegistra.Location = New System.Drawing.Point(619, 4)
        Me.btnRegistra.Name = "btnRegistra"
        Me.btnRegistra.Size = New System.Drawing.Size(110, 40)
        Me.btnRegistra.TabIndex = 893
        Me.btnRegistra.Text = "Registra"
        Me.btnRegistra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRegistra.UseVisualStyleBackColor = False
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.ForeColor = System.Drawing.Color.Black
        Me.btnNuovo.Image = My.Resources.Resources.w10_new_copy_32px
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(509, 4)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 40)
        Me.btnNuovo.TabIndex = 667
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = False
        '
        'ContrattiCompravendita
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1074, 707)
        Me.Controls.Add(Me.panelPulsanti)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanDatiContratto)
        Me.Controls.Add(Me.PanAcquirente)
        Me.Controls.Add(Me.PanVenditore)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ContrattiCompravendita"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contratto Compravendita Veicoli"
        Me.PanVenditore.ResumeLayout(False)
        Me.PanVenditore.PerformLayout()
        Me.PanAcquirente.ResumeLayout(False)
        Me.PanAcquirente.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pan_vendita.ResumeLayout(False)
        Me.pan_vendita.PerformLayout()
        Me.pan_garanzia.ResumeLayout(False)
        Me.pan_garanzia.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.pan_RichiediInfo.ResumeLayout(False)
        Me.pan_RichiediInfo.PerformLayout()
        Me.PanDatiContratto.ResumeLayout(False)
        Me.PanDatiContratto.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.panelPulsanti.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
