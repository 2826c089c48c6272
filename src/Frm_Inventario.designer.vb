Partial Class Frm_Inventario
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Inventario))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblLabelTotale = New System.Windows.Forms.Label()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.pan_ValCOstoEffettivo = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTotCostoEffettivo = New System.Windows.Forms.Label()
        Me.lblTotale = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbFiltraGiacenza = New System.Windows.Forms.ComboBox()
        Me.cmbValorizzazione = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cmbTipologiaArticolo = New System.Windows.Forms.ComboBox()
        Me.LinkAnnulla = New System.Windows.Forms.LinkLabel()
        Me.lblFornitore = New System.Windows.Forms.Label()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.lblDescrizione = New System.Windows.Forms.Label()
        Me.cmbCategoria = New System.Windows.Forms.ComboBox()
        Me.panOpzFiltraCodArt = New System.Windows.Forms.Panel()
        Me.opzUgualeACodArt = New System.Windows.Forms.RadioButton()
        Me.opzCheContieneCodArt = New System.Windows.Forms.RadioButton()
        Me.opzCheIniziaPerCodArt = New System.Windows.Forms.RadioButton()
        Me.cmbFornitore = New System.Windows.Forms.ComboBox()
        Me.lblCodArt = New System.Windows.Forms.Label()
        Me.panOpzFiltraDescrizione = New System.Windows.Forms.Panel()
        Me.opzUgualeDescr = New System.Windows.Forms.RadioButton()
        Me.opzCheContieneDescr = New System.Windows.Forms.RadioButton()
        Me.opzCheiniziaPerDescr = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodArticolo = New System.Windows.Forms.TextBox()
        Me.txtIDCategoria = New System.Windows.Forms.TextBox()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.txtIDFornitore = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.opzFinoAllaData = New System.Windows.Forms.RadioButton()
        Me.txtIndicePrzBase = New System.Windows.Forms.TextBox()
        Me.opzFinoAllAnno = New System.Windows.Forms.RadioButton()
        Me.cmbAnno1 = New System.Windows.Forms.ComboBox()
        Me.opzFinoAlMeseScorso = New System.Windows.Forms.RadioButton()
        Me.panDateRicerca = New System.Windows.Forms.Panel()
        Me.dteDataFine = New System.Windows.Forms.DateTimePicker()
        Me.opzFinoAdOggi = New System.Windows.Forms.RadioButton()
        Me.txtFiltraPeriodo = New System.Windows.Forms.TextBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.opzInsPrzIvato = New System.Windows.Forms.CheckBox()
        Me.lblTotArticoli = New System.Windows.Forms.Label()
        Me.lblTotFiltrati = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.panelPulsanti = New System.Windows.Forms.Panel()
        Me.btnSpostaInMag = New System.Windows.Forms.Button()
        Me.btnRettiGiacenza = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.btStampa = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgInventario = New System.Windows.Forms.DataGridView()
        Me.IDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDcategorie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodiceArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.categoria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descrizione = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.UM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOperazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Giacenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrzAcqScontato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrzAcqScontatoIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valore_Totale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valore_TotaleIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDMagazzino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrizioneNominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAnagraficaFornitore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Taglia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialeLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Scadenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVisMovArticolo = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.lblGiacenzaTot = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblTipoInventario = New System.Windows.Forms.Label()
        Me.cmbTipoInventario = New System.Windows.Forms.ComboBox()
        Me.chkAttivaPaginazione = New System.Windows.Forms.CheckBox()
        Me.panScrollRecord = New System.Windows.Forms.Panel()
        Me.lblPageStart = New System.Windows.Forms.Label()
        Me.lblSeparatorePagine = New System.Windows.Forms.Label()
        Me.lblTotRows = New System.Windows.Forms.Label()
        Me.btnPrimo = New System.Windows.Forms.Button()
        Me.btnPrecedente = New System.Windows.Forms.Button()
        Me.btnSuccessivo = New System.Windows.Forms.Button()
        Me.btnUltimo = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pan_ValCOstoEffettivo.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.panOpzFiltraCodArt.SuspendLayout()
        Me.panOpzFiltraDescrizione.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.panDateRicerca.SuspendLayout()
        Me.panelPulsanti.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.panScrollRecord.SuspendLayout()
        CType(Me.dgInventario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.AutoScroll = True
        Me.Panel3.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Location = New System.Drawing.Point(2, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(306, 661)
        Me.Panel3.TabIndex = 566
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.cmbTipoInventario)
        Me.Panel6.Controls.Add(Me.lblTipoInventario)
        Me.Panel6.Controls.Add(Me.lblLabelTotale)
        Me.Panel6.Controls.Add(Me.cmbMagazzino)
        Me.Panel6.Controls.Add(Me.pan_ValCOstoEffettivo)
        Me.Panel6.Controls.Add(Me.lblTotale)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.cmbFiltraGiacenza)
        Me.Panel6.Controls.Add(Me.cmbValorizzazione)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Location = New System.Drawing.Point(5, 475)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(298, 214)
        Me.Panel6.TabIndex = 720
        '
        'lblTipoInventario
        '
        Me.lblTipoInventario.AutoSize = True
        Me.lblTipoInventario.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblTipoInventario.Location = New System.Drawing.Point(12, 52)
        Me.lblTipoInventario.Name = "lblTipoInventario"
        Me.lblTipoInventario.Size = New System.Drawing.Size(104, 13)
        Me.lblTipoInventario.TabIndex = 722
        Me.lblTipoInventario.Text = "Tipo di inventario"
        '
        'cmbTipoInventario
        '
        Me.cmbTipoInventario.BackColor = System.Drawing.Color.Honeydew
        Me.cmbTipoInventario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipoInventario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoInventario.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbTipoInventario.FormattingEnabled = True
        Me.cmbTipoInventario.Items.AddRange(New Object() {Global.ObveVik.Frm_Inventario.MODALITA_GIACENZA_FISICA, Global.ObveVik.Frm_Inventario.MODALITA_VALORIZZAZIONE_GESTIONALE, Global.ObveVik.Frm_Inventario.MODALITA_INVENTARIO_CONTABILE})
        Me.cmbTipoInventario.Location = New System.Drawing.Point(12, 67)
        Me.cmbTipoInventario.Name = "cmbTipoInventario"
        Me.cmbTipoInventario.Size = New System.Drawing.Size(265, 21)
        Me.cmbTipoInventario.TabIndex = 723
        '
        'lblLabelTotale
        '
        Me.lblLabelTotale.AutoSize = True
        Me.lblLabelTotale.BackColor = System.Drawing.Color.Transparent
        Me.lblLabelTotale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLabelTotale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblLabelTotale.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLabelTotale.Location = New System.Drawing.Point(165, 137)
        Me.lblLabelTotale.Name = "lblLabelTotale"
        Me.lblLabelTotale.Size = New System.Drawing.Size(82, 13)
        Me.lblLabelTotale.TabIndex = 720
        Me.lblLabelTotale.Text = "IVA esclusa"
        Me.lblLabelTotale.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagazzino.DisplayMember = "Magazzino"
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(12, 24)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(265, 21)
        Me.cmbMagazzino.TabIndex = 713
        Me.cmbMagazzino.ValueMember = "IDMagazzino"
        '
        'pan_ValCOstoEffettivo
        '
        Me.pan_ValCOstoEffettivo.Controls.Add(Me.Label6)
        Me.pan_ValCOstoEffettivo.Controls.Add(Me.lblTotCostoEffettivo)
        Me.pan_ValCOstoEffettivo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.pan_ValCOstoEffettivo.Location = New System.Drawing.Point(9, 181)
        Me.pan_ValCOstoEffettivo.Name = "pan_ValCOstoEffettivo"
        Me.pan_ValCOstoEffettivo.Size = New System.Drawing.Size(274, 30)
        Me.pan_ValCOstoEffettivo.TabIndex = 719
        Me.pan_ValCOstoEffettivo.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(50, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 720
        Me.Label6.Text = "Val. Costo Effettivo"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblTotCostoEffettivo
        '
        Me.lblTotCostoEffettivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotCostoEffettivo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotCostoEffettivo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblTotCostoEffettivo.ForeColor = System.Drawing.Color.Blue
        Me.lblTotCostoEffettivo.Location = New System.Drawing.Point(156, 4)
        Me.lblTotCostoEffettivo.Name = "lblTotCostoEffettivo"
        Me.lblTotCostoEffettivo.Size = New System.Drawing.Size(112, 21)
        Me.lblTotCostoEffettivo.TabIndex = 721
        Me.lblTotCostoEffettivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotale
        '
        Me.lblTotale.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotale.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblTotale.ForeColor = System.Drawing.Color.Blue
        Me.lblTotale.Location = New System.Drawing.Point(165, 153)
        Me.lblTotale.Name = "lblTotale"
        Me.lblTotale.Size = New System.Drawing.Size(112, 21)
        Me.lblTotale.TabIndex = 93
        Me.lblTotale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(12, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 718
        Me.Label4.Text = "Criterio di valorizzazione"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(12, 157)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 88
        Me.Label2.Text = "Valore gestionale"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbFiltraGiacenza
        '
        Me.cmbFiltraGiacenza.AutoCompleteCustomSource.AddRange(New String() {"> 0", "> = 0", "= 0", "< 0", "< = 0"})
        Me.cmbFiltraGiacenza.BackColor = System.Drawing.Color.Lavender
        Me.cmbFiltraGiacenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbFiltraGiacenza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltraGiacenza.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbFiltraGiacenza.FormattingEnabled = True
        Me.cmbFiltraGiacenza.Items.AddRange(New Object() {"Nessun filtro", "> 0", ">= 0", "= 0", "< 0", "<= 0"})
        Me.cmbFiltraGiacenza.Location = New System.Drawing.Point(164, 106)
        Me.cmbFiltraGiacenza.Name = "cmbFiltraGiacenza"
        Me.cmbFiltraGiacenza.Size = New System.Drawing.Size(113, 21)
        Me.cmbFiltraGiacenza.TabIndex = 512
        '
        'cmbValorizzazione
        '
        Me.cmbValorizzazione.AutoCompleteCustomSource.AddRange(New String() {"> 0", "> = 0", "= 0", "< 0", "< = 0"})
        Me.cmbValorizzazione.BackColor = System.Drawing.Color.Lavender
        Me.cmbValorizzazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbValorizzazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbValorizzazione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbValorizzazione.FormattingEnabled = True
        Me.cmbValorizzazione.Items.AddRange(New Object() {Global.ObveVik.Frm_Inventario.CRITERIO_ULTIMO_COSTO, Global.ObveVik.Frm_Inventario.CRITERIO_COSTO_MEDIO})
        Me.cmbValorizzazione.Location = New System.Drawing.Point(12, 106)
        Me.cmbValorizzazione.Name = "cmbValorizzazione"
        Me.cmbValorizzazione.Size = New System.Drawing.Size(146, 21)
        Me.cmbValorizzazione.TabIndex = 717
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(164, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 513
        Me.Label3.Text = "Filtro giacenza"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.Window
        Me.Label5.Location = New System.Drawing.Point(12, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(265, 15)
        Me.Label5.TabIndex = 714
        Me.Label5.Text = "MAGAZZINO DI RIFERIMENTO:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.cmbTipologiaArticolo)
        Me.Panel5.Controls.Add(Me.LinkAnnulla)
        Me.Panel5.Controls.Add(Me.lblFornitore)
        Me.Panel5.Controls.Add(Me.txtDescrizione)
        Me.Panel5.Controls.Add(Me.Label28)
        Me.Panel5.Controls.Add(Me.lblCliente)
        Me.Panel5.Controls.Add(Me.lblDescrizione)
        Me.Panel5.Controls.Add(Me.cmbCategoria)
        Me.Panel5.Controls.Add(Me.panOpzFiltraCodArt)
        Me.Panel5.Controls.Add(Me.cmbFornitore)
        Me.Panel5.Controls.Add(Me.lblCodArt)
        Me.Panel5.Controls.Add(Me.panOpzFiltraDescrizione)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.txtCodArticolo)
        Me.Panel5.Controls.Add(Me.txtIDCategoria)
        Me.Panel5.Controls.Add(Me.txtBarcode)
        Me.Panel5.Controls.Add(Me.txtIDFornitore)
        Me.Panel5.Location = New System.Drawing.Point(5, 137)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(298, 336)
        Me.Panel5.TabIndex = 736
        '
        'cmbTipologiaArticolo
        '
        Me.cmbTipologiaArticolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbTipologiaArticolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipologiaArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipologiaArticolo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipologiaArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbTipologiaArticolo.FormattingEnabled = True
        Me.cmbTipologiaArticolo.Items.AddRange(New Object() {"Articolo con Magazzino", "Articolo Assemblato", "Articolo Con Lotti/Scadenze", "Articolo con Numero Seriale", "Articolo Taglie e Colori", "Articolo/Servizio Senza Magazzino", "Visualizza Tutti"})
        Me.cmbTipologiaArticolo.Location = New System.Drawing.Point(12, 303)
        Me.cmbTipologiaArticolo.Name = "cmbTipologiaArticolo"
        Me.cmbTipologiaArticolo.Size = New System.Drawing.Size(265, 21)
        Me.cmbTipologiaArticolo.TabIndex = 733
        Me.cmbTipologiaArticolo.TabStop = False
        '
        'LinkAnnulla
        '
        Me.LinkAnnulla.AutoSize = True
        Me.LinkAnnulla.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LinkAnnulla.Location = New System.Drawing.Point(200, 287)
        Me.LinkAnnulla.Name = "LinkAnnulla"
        Me.LinkAnnulla.Size = New System.Drawing.Size(77, 13)
        Me.LinkAnnulla.TabIndex = 735
        Me.LinkAnnulla.TabStop = True
        Me.LinkAnnulla.Text = "Annulla Filtro"
        '
        'lblFornitore
        '
        Me.lblFornitore.AutoSize = True
        Me.lblFornitore.BackColor = System.Drawing.Color.Transparent
        Me.lblFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblFornitore.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFornitore.Location = New System.Drawing.Point(12, 240)
        Me.lblFornitore.Name = "lblFornitore"
        Me.lblFornitore.Size = New System.Drawing.Size(92, 13)
        Me.lblFornitore.TabIndex = 85
        Me.lblFornitore.Text = "Ultimo Fornitore"
        Me.lblFornitore.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDescrizione.Location = New System.Drawing.Point(12, 141)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(265, 22)
        Me.txtDescrizione.TabIndex = 84
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label28.Location = New System.Drawing.Point(12, 286)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(85, 13)
        Me.Label28.TabIndex = 734
        Me.Label28.Text = "Tipo di Articolo"
        '
        'lblCliente
        '
        Me.lblCliente.AutoSize = True
        Me.lblCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCliente.Location = New System.Drawing.Point(12, 194)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(57, 13)
        Me.lblCliente.TabIndex = 83
        Me.lblCliente.Text = "Categoria"
        Me.lblCliente.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblDescrizione
        '
        Me.lblDescrizione.AutoSize = True
        Me.lblDescrizione.BackColor = System.Drawing.Color.Transparent
        Me.lblDescrizione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDescrizione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblDescrizione.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDescrizione.Location = New System.Drawing.Point(12, 124)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(66, 13)
        Me.lblDescrizione.TabIndex = 86
        Me.lblDescrizione.Text = "Descrizione"
        Me.lblDescrizione.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbCategoria
        '
        Me.cmbCategoria.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCategoria.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCategoria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCategoria.DisplayMember = "SocietàCL"
        Me.cmbCategoria.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbCategoria.FormattingEnabled = True
        Me.cmbCategoria.Location = New System.Drawing.Point(12, 211)
        Me.cmbCategoria.Name = "cmbCategoria"
        Me.cmbCategoria.Size = New System.Drawing.Size(265, 21)
        Me.cmbCategoria.TabIndex = 87
        Me.cmbCategoria.ValueMember = "IDAnagrafica"
        '
        'panOpzFiltraCodArt
        '
        Me.panOpzFiltraCodArt.Controls.Add(Me.opzUgualeACodArt)
        Me.panOpzFiltraCodArt.Controls.Add(Me.opzCheContieneCodArt)
        Me.panOpzFiltraCodArt.Controls.Add(Me.opzCheIniziaPerCodArt)
        Me.panOpzFiltraCodArt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.panOpzFiltraCodArt.Location = New System.Drawing.Point(12, 92)
        Me.panOpzFiltraCodArt.Name = "panOpzFiltraCodArt"
        Me.panOpzFiltraCodArt.Size = New System.Drawing.Size(264, 24)
        Me.panOpzFiltraCodArt.TabIndex = 729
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
        'cmbFornitore
        '
        Me.cmbFornitore.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFornitore.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbFornitore.DisplayMember = "SocietàF"
        Me.cmbFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbFornitore.FormattingEnabled = True
        Me.cmbFornitore.Location = New System.Drawing.Point(12, 257)
        Me.cmbFornitore.Name = "cmbFornitore"
        Me.cmbFornitore.Size = New System.Drawing.Size(265, 21)
        Me.cmbFornitore.TabIndex = 88
        Me.cmbFornitore.ValueMember = "IDFornitore"
        '
        'lblCodArt
        '
        Me.lblCodArt.AutoSize = True
        Me.lblCodArt.BackColor = System.Drawing.Color.Transparent
        Me.lblCodArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCodArt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblCodArt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCodArt.Location = New System.Drawing.Point(12, 53)
        Me.lblCodArt.Name = "lblCodArt"
        Me.lblCodArt.Size = New System.Drawing.Size(85, 13)
        Me.lblCodArt.TabIndex = 82
        Me.lblCodArt.Text = "Codice Articolo"
        Me.lblCodArt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'panOpzFiltraDescrizione
        '
        Me.panOpzFiltraDescrizione.Controls.Add(Me.opzUgualeDescr)
        Me.panOpzFiltraDescrizione.Controls.Add(Me.opzCheContieneDescr)
        Me.panOpzFiltraDescrizione.Controls.Add(Me.opzCheiniziaPerDescr)
        Me.panOpzFiltraDescrizione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.panOpzFiltraDescrizione.Location = New System.Drawing.Point(12, 163)
        Me.panOpzFiltraDescrizione.Name = "panOpzFiltraDescrizione"
        Me.panOpzFiltraDescrizione.Size = New System.Drawing.Size(264, 24)
        Me.panOpzFiltraDescrizione.TabIndex = 728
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(12, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "Codice a Barre"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtCodArticolo
        '
        Me.txtCodArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodArticolo.Location = New System.Drawing.Point(12, 70)
        Me.txtCodArticolo.Name = "txtCodArticolo"
        Me.txtCodArticolo.Size = New System.Drawing.Size(265, 22)
        Me.txtCodArticolo.TabIndex = 81
        '
        'txtIDCategoria
        '
        Me.txtIDCategoria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtIDCategoria.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtIDCategoria.Location = New System.Drawing.Point(130, 191)
        Me.txtIDCategoria.Name = "txtIDCategoria"
        Me.txtIDCategoria.Size = New System.Drawing.Size(55, 22)
        Me.txtIDCategoria.TabIndex = 720
        Me.txtIDCategoria.Visible = False
        '
        'txtBarcode
        '
        Me.txtBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtBarcode.Location = New System.Drawing.Point(12, 24)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(265, 22)
        Me.txtBarcode.TabIndex = 91
        '
        'txtIDFornitore
        '
        Me.txtIDFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtIDFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtIDFornitore.Location = New System.Drawing.Point(170, 236)
        Me.txtIDFornitore.Name = "txtIDFornitore"
        Me.txtIDFornitore.Size = New System.Drawing.Size(55, 22)
        Me.txtIDFornitore.TabIndex = 717
        Me.txtIDFornitore.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.opzFinoAllaData)
        Me.Panel4.Controls.Add(Me.txtIndicePrzBase)
        Me.Panel4.Controls.Add(Me.opzFinoAllAnno)
        Me.Panel4.Controls.Add(Me.cmbAnno1)
        Me.Panel4.Controls.Add(Me.opzFinoAlMeseScorso)
        Me.Panel4.Controls.Add(Me.panDateRicerca)
        Me.Panel4.Controls.Add(Me.opzFinoAdOggi)
        Me.Panel4.Controls.Add(Me.txtFiltraPeriodo)
        Me.Panel4.Controls.Add(Me.lblDate)
        Me.Panel4.Location = New System.Drawing.Point(5, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(298, 130)
        Me.Panel4.TabIndex = 720
        '
        'opzFinoAllaData
        '
        Me.opzFinoAllaData.AutoSize = True
        Me.opzFinoAllaData.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzFinoAllaData.Location = New System.Drawing.Point(15, 101)
        Me.opzFinoAllaData.Name = "opzFinoAllaData"
        Me.opzFinoAllaData.Size = New System.Drawing.Size(142, 17)
        Me.opzFinoAllaData.TabIndex = 727
        Me.opzFinoAllaData.Text = "Valorizza fino alla Data"
        Me.opzFinoAllaData.UseVisualStyleBackColor = True
        '
        'txtIndicePrzBase
        '
        Me.txtIndicePrzBase.AcceptsReturn = True
        Me.txtIndicePrzBase.AcceptsTab = True
        Me.txtIndicePrzBase.BackColor = System.Drawing.SystemColors.Info
        Me.txtIndicePrzBase.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtIndicePrzBase.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIndicePrzBase.Location = New System.Drawing.Point(172, 9)
        Me.txtIndicePrzBase.Name = "txtIndicePrzBase"
        Me.txtIndicePrzBase.Size = New System.Drawing.Size(39, 22)
        Me.txtIndicePrzBase.TabIndex = 716
        Me.txtIndicePrzBase.TabStop = False
        Me.txtIndicePrzBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIndicePrzBase.Visible = False
        '
        'opzFinoAllAnno
        '
        Me.opzFinoAllAnno.AutoSize = True
        Me.opzFinoAllAnno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzFinoAllAnno.Location = New System.Drawing.Point(15, 72)
        Me.opzFinoAllAnno.Name = "opzFinoAllAnno"
        Me.opzFinoAllAnno.Size = New System.Drawing.Size(139, 17)
        Me.opzFinoAllAnno.TabIndex = 726
        Me.opzFinoAllAnno.Text = "Valorizza fino all'anno"
        Me.opzFinoAllAnno.UseVisualStyleBackColor = True
        '
        'cmbAnno1
        '
        Me.cmbAnno1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbAnno1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAnno1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbAnno1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnno1.Enabled = False
        Me.cmbAnno1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbAnno1.FormattingEnabled = True
        Me.cmbAnno1.Items.AddRange(New Object() {"2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030"})
        Me.cmbAnno1.Location = New System.Drawing.Point(163, 70)
        Me.cmbAnno1.Name = "cmbAnno1"
        Me.cmbAnno1.Size = New System.Drawing.Size(98, 21)
        Me.cmbAnno1.TabIndex = 3
        Me.cmbAnno1.Visible = False
        '
        'opzFinoAlMeseScorso
        '
        Me.opzFinoAlMeseScorso.AutoSize = True
        Me.opzFinoAlMeseScorso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzFinoAlMeseScorso.Location = New System.Drawing.Point(15, 43)
        Me.opzFinoAlMeseScorso.Name = "opzFinoAlMeseScorso"
        Me.opzFinoAlMeseScorso.Size = New System.Drawing.Size(171, 17)
        Me.opzFinoAlMeseScorso.TabIndex = 725
        Me.opzFinoAlMeseScorso.Text = "Valorizza fino al mese scorso"
        Me.opzFinoAlMeseScorso.UseVisualStyleBackColor = True
        '
        'panDateRicerca
        '
        Me.panDateRicerca.Controls.Add(Me.dteDataFine)
        Me.panDateRicerca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.panDateRicerca.Location = New System.Drawing.Point(163, 93)
        Me.panDateRicerca.Name = "panDateRicerca"
        Me.panDateRicerca.Size = New System.Drawing.Size(128, 33)
        Me.panDateRicerca.TabIndex = 506
        Me.panDateRicerca.Visible = False
        '
        'dteDataFine
        '
        Me.dteDataFine.CalendarFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dteDataFine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataFine.Location = New System.Drawing.Point(9, 6)
        Me.dteDataFine.Name = "dteDataFine"
        Me.dteDataFine.Size = New System.Drawing.Size(98, 21)
        Me.dteDataFine.TabIndex = 5
        '
        'opzFinoAdOggi
        '
        Me.opzFinoAdOggi.AutoSize = True
        Me.opzFinoAdOggi.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzFinoAdOggi.Checked = True
        Me.opzFinoAdOggi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzFinoAdOggi.ForeColor = System.Drawing.Color.White
        Me.opzFinoAdOggi.Location = New System.Drawing.Point(15, 14)
        Me.opzFinoAdOggi.Name = "opzFinoAdOggi"
        Me.opzFinoAdOggi.Size = New System.Drawing.Size(139, 17)
        Me.opzFinoAdOggi.TabIndex = 724
        Me.opzFinoAdOggi.TabStop = True
        Me.opzFinoAdOggi.Text = "Valorizza fino ad Oggi"
        Me.opzFinoAdOggi.UseVisualStyleBackColor = False
        '
        'txtFiltraPeriodo
        '
        Me.txtFiltraPeriodo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtFiltraPeriodo.Location = New System.Drawing.Point(217, 11)
        Me.txtFiltraPeriodo.Name = "txtFiltraPeriodo"
        Me.txtFiltraPeriodo.Size = New System.Drawing.Size(53, 22)
        Me.txtFiltraPeriodo.TabIndex = 719
        Me.txtFiltraPeriodo.Visible = False
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Yellow
        Me.lblDate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(190, 47)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(99, 13)
        Me.lblDate.TabIndex = 545
        Me.lblDate.Text = "fino al 00/00/0000"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDate.Visible = False
        '
        'opzInsPrzIvato
        '
        Me.opzInsPrzIvato.AutoSize = True
        Me.opzInsPrzIvato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzInsPrzIvato.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzInsPrzIvato.ForeColor = System.Drawing.Color.DarkBlue
        Me.opzInsPrzIvato.Location = New System.Drawing.Point(12, 12)
        Me.opzInsPrzIvato.Name = "opzInsPrzIvato"
        Me.opzInsPrzIvato.Size = New System.Drawing.Size(118, 17)
        Me.opzInsPrzIvato.TabIndex = 701
        Me.opzInsPrzIvato.Text = "Mostra Prezzi Ivati"
        Me.opzInsPrzIvato.UseVisualStyleBackColor = True
        '
        'lblTotArticoli
        '
        Me.lblTotArticoli.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotArticoli.BackColor = System.Drawing.SystemColors.Control
        Me.lblTotArticoli.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblTotArticoli.Location = New System.Drawing.Point(563, 40)
        Me.lblTotArticoli.Name = "lblTotArticoli"
        Me.lblTotArticoli.Size = New System.Drawing.Size(83, 21)
        Me.lblTotArticoli.TabIndex = 498
        Me.lblTotArticoli.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotFiltrati
        '
        Me.lblTotFiltrati.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotFiltrati.BackColor = System.Drawing.SystemColors.Control
        Me.lblTotFiltrati.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblTotFiltrati.Location = New System.Drawing.Point(659, 40)
        Me.lblTotFiltrati.Name = "lblTotFiltrati"
        Me.lblTotFiltrati.Size = New System.Drawing.Size(83, 21)
        Me.lblTotFiltrati.TabIndex = 494
        Me.lblTotFiltrati.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label8.Location = New System.Drawing.Point(563, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 497
        Me.Label8.Text = "Tot. Articoli"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label29.Location = New System.Drawing.Point(659, 25)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 13)
        Me.Label29.TabIndex = 493
        Me.Label29.Text = "Tot. Filtrati"
        '
        'panelPulsanti
        '
        Me.panelPulsanti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panelPulsanti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelPulsanti.Controls.Add(Me.btnSpostaInMag)
        Me.panelPulsanti.Controls.Add(Me.btnRettiGiacenza)
        Me.panelPulsanti.Controls.Add(Me.btnChiudi)
        Me.panelPulsanti.Controls.Add(Me.btStampa)
        Me.panelPulsanti.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelPulsanti.Location = New System.Drawing.Point(314, 618)
        Me.panelPulsanti.Name = "panelPulsanti"
        Me.panelPulsanti.Size = New System.Drawing.Size(763, 44)
        Me.panelPulsanti.TabIndex = 704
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
        Me.btnSpostaInMag.Image = Global.ObveVik.My.Resources.Resources.w10_movimenta_32px
        Me.btnSpostaInMag.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpostaInMag.Location = New System.Drawing.Point(524, 1)
        Me.btnSpostaInMag.Name = "btnSpostaInMag"
        Me.btnSpostaInMag.Size = New System.Drawing.Size(123, 40)
        Me.btnSpostaInMag.TabIndex = 897
        Me.btnSpostaInMag.Text = "Spostamento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Magazzino"
        Me.btnSpostaInMag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSpostaInMag.UseVisualStyleBackColor = False
        '
        'btnRettiGiacenza
        '
        Me.btnRettiGiacenza.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRettiGiacenza.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRettiGiacenza.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRettiGiacenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRettiGiacenza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRettiGiacenza.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRettiGiacenza.ForeColor = System.Drawing.Color.Black
        Me.btnRettiGiacenza.Image = Global.ObveVik.My.Resources.Resources.w10_edit_file_32px
        Me.btnRettiGiacenza.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRettiGiacenza.Location = New System.Drawing.Point(401, 1)
        Me.btnRettiGiacenza.Name = "btnRettiGiacenza"
        Me.btnRettiGiacenza.Size = New System.Drawing.Size(123, 40)
        Me.btnRettiGiacenza.TabIndex = 894
        Me.btnRettiGiacenza.Text = "Rettifica" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Giacenza"
        Me.btnRettiGiacenza.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRettiGiacenza.UseVisualStyleBackColor = False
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
        Me.btnChiudi.Image = Global.ObveVik.My.Resources.Resources.win10_exit_32px
        Me.btnChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChiudi.Location = New System.Drawing.Point(647, 1)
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
        Me.btStampa.Image = Global.ObveVik.My.Resources.Resources.w10_file_preview_32px
        Me.btStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btStampa.Location = New System.Drawing.Point(291, 1)
        Me.btStampa.Name = "btStampa"
        Me.btStampa.Size = New System.Drawing.Size(110, 40)
        Me.btStampa.TabIndex = 893
        Me.btStampa.Text = "Anteprima" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di Stampa"
        Me.btStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btStampa.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.panScrollRecord)
        Me.Panel7.Controls.Add(Me.chkAttivaPaginazione)
        Me.Panel7.Controls.Add(Me.lblGiacenzaTot)
        Me.Panel7.Controls.Add(Me.Label11)
        Me.Panel7.Controls.Add(Me.opzInsPrzIvato)
        Me.Panel7.Controls.Add(Me.lblTotArticoli)
        Me.Panel7.Controls.Add(Me.lblTotFiltrati)
        Me.Panel7.Controls.Add(Me.Label8)
        Me.Panel7.Controls.Add(Me.Label29)
        Me.Panel7.Location = New System.Drawing.Point(314, 529)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(763, 87)
        Me.Panel7.TabIndex = 705
        '
        'chkAttivaPaginazione
        '
        Me.chkAttivaPaginazione.AutoSize = True
        Me.chkAttivaPaginazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAttivaPaginazione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkAttivaPaginazione.ForeColor = System.Drawing.Color.Navy
        Me.chkAttivaPaginazione.Location = New System.Drawing.Point(145, 12)
        Me.chkAttivaPaginazione.Name = "chkAttivaPaginazione"
        Me.chkAttivaPaginazione.Size = New System.Drawing.Size(151, 17)
        Me.chkAttivaPaginazione.TabIndex = 768
        Me.chkAttivaPaginazione.Text = "Paginazione (100 righe)"
        Me.chkAttivaPaginazione.UseVisualStyleBackColor = True
        '
        'panScrollRecord
        '
        Me.panScrollRecord.Controls.Add(Me.lblPageStart)
        Me.panScrollRecord.Controls.Add(Me.lblSeparatorePagine)
        Me.panScrollRecord.Controls.Add(Me.lblTotRows)
        Me.panScrollRecord.Controls.Add(Me.btnPrimo)
        Me.panScrollRecord.Controls.Add(Me.btnPrecedente)
        Me.panScrollRecord.Controls.Add(Me.btnSuccessivo)
        Me.panScrollRecord.Controls.Add(Me.btnUltimo)
        Me.panScrollRecord.Location = New System.Drawing.Point(8, 38)
        Me.panScrollRecord.Name = "panScrollRecord"
        Me.panScrollRecord.Size = New System.Drawing.Size(405, 31)
        Me.panScrollRecord.TabIndex = 769
        '
        'btnPrimo
        '
        Me.btnPrimo.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.btnPrimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnPrimo.ForeColor = System.Drawing.Color.White
        Me.btnPrimo.Location = New System.Drawing.Point(3, 1)
        Me.btnPrimo.Name = "btnPrimo"
        Me.btnPrimo.Size = New System.Drawing.Size(55, 28)
        Me.btnPrimo.TabIndex = 748
        Me.btnPrimo.Text = "<<"
        Me.btnPrimo.UseVisualStyleBackColor = False
        '
        'btnPrecedente
        '
        Me.btnPrecedente.BackColor = Me.btnPrimo.BackColor
        Me.btnPrecedente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrecedente.Font = Me.btnPrimo.Font
        Me.btnPrecedente.ForeColor = System.Drawing.Color.White
        Me.btnPrecedente.Location = New System.Drawing.Point(58, 1)
        Me.btnPrecedente.Name = "btnPrecedente"
        Me.btnPrecedente.Size = New System.Drawing.Size(55, 28)
        Me.btnPrecedente.TabIndex = 747
        Me.btnPrecedente.Text = "<"
        Me.btnPrecedente.UseVisualStyleBackColor = False
        '
        'btnSuccessivo
        '
        Me.btnSuccessivo.BackColor = Me.btnPrimo.BackColor
        Me.btnSuccessivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSuccessivo.Font = Me.btnPrimo.Font
        Me.btnSuccessivo.ForeColor = System.Drawing.Color.White
        Me.btnSuccessivo.Location = New System.Drawing.Point(113, 1)
        Me.btnSuccessivo.Name = "btnSuccessivo"
        Me.btnSuccessivo.Size = New System.Drawing.Size(55, 28)
        Me.btnSuccessivo.TabIndex = 746
        Me.btnSuccessivo.Text = ">"
        Me.btnSuccessivo.UseVisualStyleBackColor = False
        '
        'btnUltimo
        '
        Me.btnUltimo.BackColor = Me.btnPrimo.BackColor
        Me.btnUltimo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUltimo.Font = Me.btnPrimo.Font
        Me.btnUltimo.ForeColor = System.Drawing.Color.White
        Me.btnUltimo.Location = New System.Drawing.Point(168, 1)
        Me.btnUltimo.Name = "btnUltimo"
        Me.btnUltimo.Size = New System.Drawing.Size(55, 28)
        Me.btnUltimo.TabIndex = 745
        Me.btnUltimo.Text = ">>"
        Me.btnUltimo.UseVisualStyleBackColor = False
        '
        'lblPageStart
        '
        Me.lblPageStart.AutoSize = True
        Me.lblPageStart.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblPageStart.ForeColor = System.Drawing.Color.Blue
        Me.lblPageStart.Location = New System.Drawing.Point(247, 7)
        Me.lblPageStart.Name = "lblPageStart"
        Me.lblPageStart.Size = New System.Drawing.Size(15, 17)
        Me.lblPageStart.TabIndex = 757
        Me.lblPageStart.Text = "1"
        '
        'lblSeparatorePagine
        '
        Me.lblSeparatorePagine.AutoSize = True
        Me.lblSeparatorePagine.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblSeparatorePagine.Location = New System.Drawing.Point(285, 7)
        Me.lblSeparatorePagine.Name = "lblSeparatorePagine"
        Me.lblSeparatorePagine.Size = New System.Drawing.Size(17, 17)
        Me.lblSeparatorePagine.TabIndex = 756
        Me.lblSeparatorePagine.Text = "/"
        '
        'lblTotRows
        '
        Me.lblTotRows.AutoSize = True
        Me.lblTotRows.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTotRows.ForeColor = System.Drawing.Color.Blue
        Me.lblTotRows.Location = New System.Drawing.Point(326, 7)
        Me.lblTotRows.Name = "lblTotRows"
        Me.lblTotRows.Size = New System.Drawing.Size(15, 17)
        Me.lblTotRows.TabIndex = 755
        Me.lblTotRows.Text = "1"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "IDArticolo"
        Me.DataGridViewTextBoxColumn1.HeaderText = "IDArticolo"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "IDcategorie"
        Me.DataGridViewTextBoxColumn2.HeaderText = "IDcategorie"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "CodiceArticolo"
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn3.HeaderText = "Cod.Articolo"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "categoria"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Categoria"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 120
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Descrizione"
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn5.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 200
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 244
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "UM"
        Me.DataGridViewTextBoxColumn7.HeaderText = "UM"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "DataOperazione"
        DataGridViewCellStyle19.Format = "d"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn8.HeaderText = "Data Ultimo Movimento"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Giacenza"
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Green
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = "0"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn9.HeaderText = "Giacenza"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 80
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Taglia"
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn10.HeaderText = "Taglia"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Colore"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Colore"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "SerialeLotto"
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DarkMagenta
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn12.HeaderText = "SerialeLotto"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Scadenza"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Scadenza"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "PrezzoFornitore"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn14.HeaderText = "Ultimo Prezzo Acquisto"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "PrezzoFornitoreIvato"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn15.HeaderText = "Ultimo Prezzo Acquisto Ivato"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Valore_Totale"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn16.HeaderText = "Val.Totale"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Valore_TotaleIvato"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn17.HeaderText = "Val.Totale Ivato"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Visible = False
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "CostoEffettivo"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "0"
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn18.HeaderText = "Ultimo Costo Effettivo"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Visible = False
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "Valore_TotaleEffettivo"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = "0"
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn19.HeaderText = "Val Totale Effettivo"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "IDMagazzino"
        Me.DataGridViewTextBoxColumn20.HeaderText = "IDMagazzino"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Visible = False
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "DescrizioneNominativo"
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.NullValue = Nothing
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn22.HeaderText = "Fornitore"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Width = 150
        '
        'dgInventario
        '
        Me.dgInventario.AllowUserToAddRows = False
        Me.dgInventario.AllowUserToDeleteRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgInventario.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgInventario.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgInventario.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgInventario.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgInventario.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDArticolo, Me.IDcategorie, Me.CodiceArticolo, Me.categoria, Me.Descrizione, Me.UM, Me.DataOperazione, Me.Giacenza, Me.Taglia, Me.Colore, Me.SerialeLotto, Me.Scadenza, Me.PrzAcqScontato, Me.PrzAcqScontatoIvato, Me.Valore_Totale, Me.Valore_TotaleIvato, Me.IDMagazzino, Me.DescrizioneNominativo, Me.IDAnagraficaFornitore, Me.colVisMovArticolo})
        Me.dgInventario.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgInventario.Location = New System.Drawing.Point(314, 6)
        Me.dgInventario.MultiSelect = False
        Me.dgInventario.Name = "dgInventario"
        Me.dgInventario.ReadOnly = True
        Me.dgInventario.RowHeadersVisible = False
        Me.dgInventario.RowHeadersWidth = 4
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgInventario.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgInventario.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgInventario.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgInventario.RowTemplate.Height = 20
        Me.dgInventario.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgInventario.Size = New System.Drawing.Size(763, 521)
        Me.dgInventario.TabIndex = 706
        '
        'IDArticolo
        '
        Me.IDArticolo.DataPropertyName = "IDArticolo"
        Me.IDArticolo.HeaderText = "IDArticolo"
        Me.IDArticolo.Name = "IDArticolo"
        Me.IDArticolo.ReadOnly = True
        Me.IDArticolo.Visible = False
        '
        'IDcategorie
        '
        Me.IDcategorie.DataPropertyName = "IDcategorie"
        Me.IDcategorie.HeaderText = "IDcategorie"
        Me.IDcategorie.Name = "IDcategorie"
        Me.IDcategorie.ReadOnly = True
        Me.IDcategorie.Visible = False
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.DataPropertyName = "CodiceArticolo"
        Me.CodiceArticolo.HeaderText = "Cod.Articolo"
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.ReadOnly = True
        Me.CodiceArticolo.Width = 80
        '
        'categoria
        '
        Me.categoria.DataPropertyName = "categoria"
        Me.categoria.HeaderText = "Categoria"
        Me.categoria.Name = "categoria"
        Me.categoria.ReadOnly = True
        Me.categoria.Width = 120
        '
        'Descrizione
        '
        Me.Descrizione.DataPropertyName = "Descrizione"
        Me.Descrizione.HeaderText = "Descrizione"
        Me.Descrizione.MinimumWidth = 200
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.ReadOnly = True
        Me.Descrizione.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Descrizione.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Descrizione.Text = "Descrizione"
        Me.Descrizione.ToolTipText = "Descrizione Articolo"
        Me.Descrizione.Width = 244
        '
        'UM
        '
        Me.UM.DataPropertyName = "UM"
        Me.UM.HeaderText = "UM"
        Me.UM.Name = "UM"
        Me.UM.ReadOnly = True
        Me.UM.Visible = False
        '
        'DataOperazione
        '
        Me.DataOperazione.DataPropertyName = "DataOperazione"
        DataGridViewCellStyle14.Format = "d"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.DataOperazione.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataOperazione.HeaderText = "Data ultimo movimento"
        Me.DataOperazione.Name = "DataOperazione"
        Me.DataOperazione.ReadOnly = True
        '
        'Giacenza
        '
        Me.Giacenza.DataPropertyName = "Giacenza"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = "0"
        Me.Giacenza.DefaultCellStyle = DataGridViewCellStyle15
        Me.Giacenza.HeaderText = "Giacenza"
        Me.Giacenza.Name = "Giacenza"
        Me.Giacenza.ReadOnly = True
        Me.Giacenza.Width = 80
        '
        'PrzAcqScontato
        '
        Me.PrzAcqScontato.DataPropertyName = "PrzAcqScontato"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0"
        Me.PrzAcqScontato.DefaultCellStyle = DataGridViewCellStyle16
        Me.PrzAcqScontato.HeaderText = "Ultimo Prz. Acq. Scontato"
        Me.PrzAcqScontato.Name = "PrzAcqScontato"
        Me.PrzAcqScontato.ReadOnly = True
        '
        'PrzAcqScontatoIvato
        '
        Me.PrzAcqScontatoIvato.DataPropertyName = "PrzAcqScontatoIvato"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = "0"
        Me.PrzAcqScontatoIvato.DefaultCellStyle = DataGridViewCellStyle17
        Me.PrzAcqScontatoIvato.HeaderText = "Ultimo Prz. Acq. Scontato Ivato"
        Me.PrzAcqScontatoIvato.Name = "PrzAcqScontatoIvato"
        Me.PrzAcqScontatoIvato.ReadOnly = True
        Me.PrzAcqScontatoIvato.Visible = False
        '
        'Valore_Totale
        '
        Me.Valore_Totale.DataPropertyName = "Valore_Totale"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = "0"
        Me.Valore_Totale.DefaultCellStyle = DataGridViewCellStyle20
        Me.Valore_Totale.HeaderText = "Val.Totale"
        Me.Valore_Totale.Name = "Valore_Totale"
        Me.Valore_Totale.ReadOnly = True
        '
        'Valore_TotaleIvato
        '
        Me.Valore_TotaleIvato.DataPropertyName = "Valore_TotaleIvato"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = "0"
        Me.Valore_TotaleIvato.DefaultCellStyle = DataGridViewCellStyle21
        Me.Valore_TotaleIvato.HeaderText = "Val.Totale Ivato"
        Me.Valore_TotaleIvato.Name = "Valore_TotaleIvato"
        Me.Valore_TotaleIvato.ReadOnly = True
        Me.Valore_TotaleIvato.Visible = False
        '
        'IDMagazzino
        '
        Me.IDMagazzino.DataPropertyName = "IDMagazzino"
        Me.IDMagazzino.HeaderText = "IDMagazzino"
        Me.IDMagazzino.Name = "IDMagazzino"
        Me.IDMagazzino.ReadOnly = True
        Me.IDMagazzino.Visible = False
        '
        'DescrizioneNominativo
        '
        Me.DescrizioneNominativo.DataPropertyName = "UltimoFornitore"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.DescrizioneNominativo.DefaultCellStyle = DataGridViewCellStyle22
        Me.DescrizioneNominativo.HeaderText = "Ultimo Fornitore"
        Me.DescrizioneNominativo.Name = "DescrizioneNominativo"
        Me.DescrizioneNominativo.ReadOnly = True
        Me.DescrizioneNominativo.Width = 150
        '
        'IDAnagraficaFornitore
        '
        Me.IDAnagraficaFornitore.DataPropertyName = "IDAnagraficaFornitore"
        Me.IDAnagraficaFornitore.HeaderText = "IDAnagraficaFornitore"
        Me.IDAnagraficaFornitore.Name = "IDAnagraficaFornitore"
        Me.IDAnagraficaFornitore.ReadOnly = True
        Me.IDAnagraficaFornitore.Visible = False
        '
        'Taglia
        '
        Me.Taglia.DataPropertyName = "Taglia"
        Me.Taglia.HeaderText = "Taglia"
        Me.Taglia.Name = "Taglia"
        Me.Taglia.ReadOnly = True
        Me.Taglia.Visible = False
        '
        'Colore
        '
        Me.Colore.DataPropertyName = "Colore"
        Me.Colore.HeaderText = "Colore"
        Me.Colore.Name = "Colore"
        Me.Colore.ReadOnly = True
        Me.Colore.Visible = False
        '
        'SerialeLotto
        '
        Me.SerialeLotto.DataPropertyName = "SerialeLotto"
        Me.SerialeLotto.HeaderText = "Lotto / Seriale"
        Me.SerialeLotto.Name = "SerialeLotto"
        Me.SerialeLotto.ReadOnly = True
        Me.SerialeLotto.Visible = False
        '
        'Scadenza
        '
        Me.Scadenza.DataPropertyName = "Scadenza"
        Me.Scadenza.HeaderText = "Scadenza"
        Me.Scadenza.Name = "Scadenza"
        Me.Scadenza.ReadOnly = True
        Me.Scadenza.Visible = False
        '
        'colVisMovArticolo
        '
        Me.colVisMovArticolo.HeaderText = "Movimenti"
        Me.colVisMovArticolo.Name = "colVisMovArticolo"
        Me.colVisMovArticolo.ReadOnly = True
        Me.colVisMovArticolo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colVisMovArticolo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colVisMovArticolo.Text = "Apri movimenti"
        Me.colVisMovArticolo.ToolTipText = "Mostra i movimenti dell'articolo"
        Me.colVisMovArticolo.UseColumnTextForLinkValue = True
        Me.colVisMovArticolo.Width = 110
        '
        'lblGiacenzaTot
        '
        Me.lblGiacenzaTot.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGiacenzaTot.BackColor = System.Drawing.SystemColors.Control
        Me.lblGiacenzaTot.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblGiacenzaTot.Location = New System.Drawing.Point(464, 40)
        Me.lblGiacenzaTot.Name = "lblGiacenzaTot"
        Me.lblGiacenzaTot.Size = New System.Drawing.Size(83, 21)
        Me.lblGiacenzaTot.TabIndex = 773
        Me.lblGiacenzaTot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label11.Location = New System.Drawing.Point(464, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 13)
        Me.Label11.TabIndex = 772
        Me.Label11.Text = "Tot. Giacenza"
        '
        'Frm_Inventario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1084, 665)
        Me.Controls.Add(Me.dgInventario)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.panelPulsanti)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Inventario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inventario di Magazzino"
        Me.Panel3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pan_ValCOstoEffettivo.ResumeLayout(False)
        Me.pan_ValCOstoEffettivo.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.panOpzFiltraCodArt.ResumeLayout(False)
        Me.panOpzFiltraCodArt.PerformLayout()
        Me.panOpzFiltraDescrizione.ResumeLayout(False)
        Me.panOpzFiltraDescrizione.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.panDateRicerca.ResumeLayout(False)
        Me.panelPulsanti.ResumeLayout(False)
        Me.panScrollRecord.ResumeLayout(False)
        Me.panScrollRecord.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.dgInventario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
