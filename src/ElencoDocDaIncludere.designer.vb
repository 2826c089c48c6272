Partial Class ElencoDocDaIncludere
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ElencoDocDaIncludere))
        Me.grp_SelezionaDocConNUmSeriale = New System.Windows.Forms.GroupBox()
        Me.lnkAnnullaFIltroSeriale = New System.Windows.Forms.LinkLabel()
        Me.btnCercaSerialeNelDOc = New System.Windows.Forms.Button()
        Me.txtFiltraDocConNUmSeriale = New System.Windows.Forms.TextBox()
        Me.opzVisDocGenerati = New System.Windows.Forms.CheckBox()
        Me.opzFiltraOrdiniNonEvasi = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtNumDoc = New System.Windows.Forms.TextBox()
        Me.txtNumDDTForn = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTipoDoc = New System.Windows.Forms.ComboBox()
        Me.txtNumFattForn = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblNominativo = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.opzMeseCorrente = New System.Windows.Forms.RadioButton()
        Me.opzAnno = New System.Windows.Forms.RadioButton()
        Me.cmbAnno1 = New System.Windows.Forms.ComboBox()
        Me.opzAdOggi = New System.Windows.Forms.RadioButton()
        Me.opzDate = New System.Windows.Forms.RadioButton()
        Me.panDateRicerca = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkOggi1 = New System.Windows.Forms.LinkLabel()
        Me.dteDataFine = New System.Windows.Forms.DateTimePicker()
        Me.dteDataInizio = New System.Windows.Forms.DateTimePicker()
        Me.txtIDAnagrafica = New System.Windows.Forms.TextBox()
        Me.btnSelNominativo = New System.Windows.Forms.Button()
        Me.lblDDTNonInclusi = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.dgDoc = New System.Windows.Forms.DataGridView()
        Me.IDDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScegliDoc = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Numerazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumFattFornitore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumDDT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDDT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataFattura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnnoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleImponibile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RagSociale_Nominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LnkDeselezionaTutto = New System.Windows.Forms.LinkLabel()
        Me.dgDettegli = New System.Windows.Forms.DataGridView()
        Me.IDRiga = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDDocumento_Dett = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Scegli = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.NumeroDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodiceArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitàMisura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AliquotaIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantità = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtaConsegnata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtaDaConsegnare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialeLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Scadenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Taglia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Listino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrezzoUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sconto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImpostaRiga = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleRiga = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDarticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LinkSelTutto = New System.Windows.Forms.LinkLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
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
        Me.lnkTotIvato = New System.Windows.Forms.Label()
        Me.lblTotIVA = New System.Windows.Forms.Label()
        Me.lblTotaleFatt = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.lblTotImponibile = New System.Windows.Forms.Label()
        Me.btnAggiungiAlDoc = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.grp_SelezionaDocConNUmSeriale.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.panDateRicerca.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgDettegli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_SelezionaDocConNUmSeriale
        '
        Me.grp_SelezionaDocConNUmSeriale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_SelezionaDocConNUmSeriale.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grp_SelezionaDocConNUmSeriale.Controls.Add(Me.lnkAnnullaFIltroSeriale)
        Me.grp_SelezionaDocConNUmSeriale.Controls.Add(Me.btnCercaSerialeNelDOc)
        Me.grp_SelezionaDocConNUmSeriale.Controls.Add(Me.txtFiltraDocConNUmSeriale)
        Me.grp_SelezionaDocConNUmSeriale.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_SelezionaDocConNUmSeriale.ForeColor = System.Drawing.Color.Black
        Me.grp_SelezionaDocConNUmSeriale.Location = New System.Drawing.Point(717, 66)
        Me.grp_SelezionaDocConNUmSeriale.Name = "grp_SelezionaDocConNUmSeriale"
        Me.grp_SelezionaDocConNUmSeriale.Size = New System.Drawing.Size(464, 60)
        Me.grp_SelezionaDocConNUmSeriale.TabIndex = 728
        Me.grp_SelezionaDocConNUmSeriale.TabStop = False
        Me.grp_SelezionaDocConNUmSeriale.Text = "Ricerca per N° seriale"
        '
        'lnkAnnullaFIltroSeriale
        '
        Me.lnkAnnullaFIltroSeriale.AutoSize = True
        Me.lnkAnnullaFIltroSeriale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAnnullaFIltroSeriale.Location = New System.Drawing.Point(172, 15)
        Me.lnkAnnullaFIltroSeriale.Name = "lnkAnnullaFIltroSeriale"
        Me.lnkAnnullaFIltroSeriale.Size = New System.Drawing.Size(77, 13)
        Me.lnkAnnullaFIltroSeriale.TabIndex = 508
        Me.lnkAnnullaFIltroSeriale.TabStop = True
        Me.lnkAnnullaFIltroSeriale.Text = "Annulla FIltro"
        '
        'btnCercaSerialeNelDOc
        '
        Me.btnCercaSerialeNelDOc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCercaSerialeNelDOc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCercaSerialeNelDOc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCercaSerialeNelDOc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCercaSerialeNelDOc.Image = My.Resources.Resources.w10_search_25px
        Me.btnCercaSerialeNelDOc.Location = New System.Drawing.Point(257, 28)
        Me.btnCercaSerialeNelDOc.Name = "btnCercaSerialeNelDOc"
        Me.btnCercaSerialeNelDOc.Size = New System.Drawing.Size(30, 30)
        Me.btnCercaSerialeNelDOc.TabIndex = 13
        Me.btnCercaSerialeNelDOc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCercaSerialeNelDOc.UseVisualStyleBackColor = False
        '
        'txtFiltraDocConNUmSeriale
        '
        Me.txtFiltraDocConNUmSeriale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFiltraDocConNUmSeriale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltraDocConNUmSeriale.Location = New System.Drawing.Point(5, 32)
        Me.txtFiltraDocConNUmSeriale.Name = "txtFiltraDocConNUmSeriale"
        Me.txtFiltraDocConNUmSeriale.Size = New System.Drawing.Size(248, 22)
        Me.txtFiltraDocConNUmSeriale.TabIndex = 12
        '
        'opzVisDocGenerati
        '
        Me.opzVisDocGenerati.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.opzVisDocGenerati.AutoSize = True
        Me.opzVisDocGenerati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzVisDocGenerati.Location = New System.Drawing.Point(10, 452)
        Me.opzVisDocGenerati.Name = "opzVisDocGenerati"
        Me.opzVisDocGenerati.Size = New System.Drawing.Size(138, 17)
        Me.opzVisDocGenerati.TabIndex = 722
        Me.opzVisDocGenerati.Text = "Visualizza Doc. Inclusi"
        Me.opzVisDocGenerati.UseVisualStyleBackColor = True
        '
        'opzFiltraOrdiniNonEvasi
        '
        Me.opzFiltraOrdiniNonEvasi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.opzFiltraOrdiniNonEvasi.AutoSize = True
        Me.opzFiltraOrdiniNonEvasi.Checked = True
        Me.opzFiltraOrdiniNonEvasi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzFiltraOrdiniNonEvasi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzFiltraOrdiniNonEvasi.Location = New System.Drawing.Point(180, 452)
        Me.opzFiltraOrdiniNonEvasi.Name = "opzFiltraOrdiniNonEvasi"
        Me.opzFiltraOrdiniNonEvasi.Size = New System.Drawing.Size(112, 17)
        Me.opzFiltraOrdiniNonEvasi.TabIndex = 723
        Me.opzFiltraOrdiniNonEvasi.Text = "Ordini Non Evasi"
        Me.opzFiltraOrdiniNonEvasi.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox1.Controls.Add(Me.txtNumDoc)
        Me.GroupBox1.Controls.Add(Me.txtNumDDTForn)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDoc)
        Me.GroupBox1.Controls.Add(Me.txtNumFattForn)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(471, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(710, 54)
        Me.GroupBox1.TabIndex = 726
        Me.GroupBox1.TabStop = False
        '
        'txtNumDoc
        '
        Me.txtNumDoc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumDoc.ForeColor = System.Drawing.Color.Black
        Me.txtNumDoc.Location = New System.Drawing.Point(223, 28)
        Me.txtNumDoc.Name = "txtNumDoc"
        Me.txtNumDoc.Size = New System.Drawing.Size(88, 21)
        Me.txtNumDoc.TabIndex = 9
        '
        'txtNumDDTForn
        '
        Me.txtNumDDTForn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumDDTForn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumDDTForn.ForeColor = System.Drawing.Color.Black
        Me.txtNumDDTForn.Location = New System.Drawing.Point(411, 28)
        Me.txtNumDDTForn.Name = "txtNumDDTForn"
        Me.txtNumDDTForn.Size = New System.Drawing.Size(88, 21)
        Me.txtNumDDTForn.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(9, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 13)
        Me.Label13.TabIndex = 716
        Me.Label13.Text = "Tipo Documento"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(415, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 13)
        Me.Label9.TabIndex = 725
        Me.Label9.Text = "N° DDT. Forn."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(230, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 547
        Me.Label6.Text = "Numero Doc."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbTipoDoc
        '
        Me.cmbTipoDoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTipoDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipoDoc.DisplayMember = "Magazzino"
        Me.cmbTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoDoc.FormattingEnabled = True
        Me.cmbTipoDoc.Location = New System.Drawing.Point(6, 28)
        Me.cmbTipoDoc.Name = "cmbTipoDoc"
        Me.cmbTipoDoc.Size = New System.Drawing.Size(188, 21)
        Me.cmbTipoDoc.TabIndex = 0
        '
        'txtNumFattForn
        '
        Me.txtNumFattForn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumFattForn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumFattForn.ForeColor = System.Drawing.Color.Black
        Me.txtNumFattForn.Location = New System.Drawing.Point(317, 28)
        Me.txtNumFattForn.Name = "txtNumFattForn"
        Me.txtNumFattForn.Size = New System.Drawing.Size(88, 21)
        Me.txtNumFattForn.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(321, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 721
        Me.Label7.Text = "N° Fatt. Forn."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblNominativo
        '
        Me.lblNominativo.BackColor = System.Drawing.Color.GhostWhite
        Me.lblNominativo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNominativo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNominativo.ForeColor = System.Drawing.Color.Black
        Me.lblNominativo.Location = New System.Drawing.Point(6, 23)
        Me.lblNominativo.Name = "lblNominativo"
        Me.lblNominativo.Size = New System.Drawing.Size(406, 25)
        Me.lblNominativo.TabIndex = 7
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox3.Controls.Add(Me.opzMeseCorrente)
        Me.GroupBox3.Controls.Add(Me.opzAnno)
        Me.GroupBox3.Controls.Add(Me.cmbAnno1)
        Me.GroupBox3.Controls.Add(Me.opzAdOggi)
        Me.GroupBox3.Controls.Add(Me.opzDate)
        Me.GroupBox3.Controls.Add(Me.panDateRicerca)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(5, 66)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(706, 60)
        Me.GroupBox3.TabIndex = 605
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ricerca per Periodo"
        '
        'opzMeseCorrente
        '
        Me.opzMeseCorrente.AutoSize = True
        Me.opzMeseCorrente.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzMeseCorrente.Checked = True
        Me.opzMeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMeseCorrente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzMeseCorrente.ForeColor = System.Drawing.Color.White
        Me.opzMeseCorrente.Location = New System.Drawing.Point(3, 28)
        Me.opzMeseCorrente.Name = "opzMeseCorrente"
        Me.opzMeseCorrente.Size = New System.Drawing.Size(98, 17)
        Me.opzMeseCorrente.TabIndex = 1
        Me.opzMeseCorrente.TabStop = True
        Me.opzMeseCorrente.Text = "Mese corrente"
        Me.opzMeseCorrente.UseVisualStyleBackColor = False
        '
        'opzAnno
        '
        Me.opzAnno.AutoSize = True
        Me.opzAnno.BackColor = System.Drawing.Color.Transparent
        Me.opzAnno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAnno.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzAnno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzAnno.Location = New System.Drawing.Point(204, 28)
        Me.opzAnno.Name = "opzAnno"
        Me.opzAnno.Size = New System.Drawing.Size(72, 17)
        Me.opzAnno.TabIndex = 3
        Me.opzAnno.Text = "Per Anno"
        Me.opzAnno.UseVisualStyleBackColor = False
        '
        'cmbAnno1
        '
        Me.cmbAnno1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbAnno1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAnno1.FormattingEnabled = True
        Me.cmbAnno1.Items.AddRange(New Object() {"2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030"})
        Me.cmbAnno1.Location = New System.Drawing.Point(279, 26)
        Me.cmbAnno1.Name = "cmbAnno1"
        Me.cmbAnno1.Size = New System.Drawing.Size(78, 21)
        Me.cmbAnno1.TabIndex = 4
        '
        'opzAdOggi
        '
        Me.opzAdOggi.AutoSize = True
        Me.opzAdOggi.BackColor = System.Drawing.Color.Transparent
        Me.opzAdOggi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAdOggi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzAdOggi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzAdOggi.Location = New System.Drawing.Point(106, 28)
        Me.opzAdOggi.Name = "opzAdOggi"
        Me.opzAdOggi.Size = New System.Drawing.Size(93, 17)
        Me.opzAdOggi.TabIndex = 2
        Me.opzAdOggi.Text = "Fino ad Oggi"
        Me.opzAdOggi.UseVisualStyleBackColor = False
        '
        'opzDate
        '
        Me.opzDate.AutoSize = True
        Me.opzDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.opzDate.Location = New System.Drawing.Point(362, 28)
        Me.opzDate.Name = "opzDate"
        Me.opzDate.Size = New System.Drawing.Size(68, 17)
        Me.opzDate.TabIndex = 5
        Me.opzDate.Text = "Per Date"
        Me.opzDate.UseVisualStyleBackColor = True
        '
        'panDateRicerca
        '
        Me.panDateRicerca.Controls.Add(Me.Label3)
        Me.panDateRicerca.Controls.Add(Me.Label1)
        Me.panDateRicerca.Controls.Add(Me.lnkOggi1)
        Me.panDateRicerca.Controls.Add(Me.dteDataFine)
        Me.panDateRicerca.Controls.Add(Me.dteDataInizio)
        Me.panDateRicerca.Location = New System.Drawing.Point(432, 16)
        Me.panDateRicerca.Name = "panDateRicerca"
        Me.panDateRicerca.Size = New System.Drawing.Size(268, 42)
        Me.panDateRicerca.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(140, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 13)
        Me.Label3.TabIndex = 604
        Me.Label3.Text = "Al"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 603
        Me.Label1.Text = "Dal"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lnkOggi1
        '
        Me.lnkOggi1.AutoSize = True
        Me.lnkOggi1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnkOggi1.Location = New System.Drawing.Point(110, 25)
        Me.lnkOggi1.Name = "lnkOggi1"
        Me.lnkOggi1.Size = New System.Drawing.Size(77, 13)
        Me.lnkOggi1.TabIndex = 507
        Me.lnkOggi1.TabStop = True
        Me.lnkOggi1.Text = "Imposta Oggi"
        '
        'dteDataFine
        '
        Me.dteDataFine.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataFine.Location = New System.Drawing.Point(163, 3)
        Me.dteDataFine.Name = "dteDataFine"
        Me.dteDataFine.Size = New System.Drawing.Size(98, 22)
        Me.dteDataFine.TabIndex = 564
        '
        'dteDataInizio
        '
        Me.dteDataInizio.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataInizio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataInizio.Location = New System.Drawing.Point(30, 3)
        Me.dteDataInizio.Name = "dteDataInizio"
        Me.dteDataInizio.Size = New System.Drawing.Size(103, 22)
        Me.dteDataInizio.TabIndex = 563
        '
        'txtIDAnagrafica
        '
        Me.txtIDAnagrafica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDAnagrafica.ForeColor = System.Drawing.Color.Black
        Me.txtIDAnagrafica.Location = New System.Drawing.Point(389, 3)
        Me.txtIDAnagrafica.Name = "txtIDAnagrafica"
        Me.txtIDAnagrafica.Size = New System.Drawing.Size(15, 22)
        Me.txtIDAnagrafica.TabIndex = 587
        Me.txtIDAnagrafica.Visible = False
        '
        'btnSelNominativo
        '
        Me.btnSelNominativo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSelNominativo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelNominativo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelNominativo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelNominativo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelNominativo.Image = My.Resources.Resources.w10_search_25px
        Me.btnSelNominativo.Location = New System.Drawing.Point(417, 20)
        Me.btnSelNominativo.Name = "btnSelNominativo"
        Me.btnSelNominativo.Size = New System.Drawing.Size(30, 30)
        Me.btnSelNominativo.TabIndex = 8
        Me.btnSelNominativo.TabStop = False
        Me.btnSelNominativo.UseVisualStyleBackColor = False
        '
        'lblDDTNonInclusi
        '
        Me.lblDDTNonInclusi.AutoSize = True
        Me.lblDDTNonInclusi.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lblDDTNonInclusi.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDDTNonInclusi.Location = New System.Drawing.Point(152, 5)
        Me.lblDDTNonInclusi.Name = "lblDDTNonInclusi"
        Me.lblDDTNonInclusi.Size = New System.Drawing.Size(139, 21)
        Me.lblDDTNonInclusi.TabIndex = 487
        Me.lblDDTNonInclusi.Text = "Elenco Documenti"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(195, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 21)
        Me.Label2.TabIndex = 489
        Me.Label2.Text = "Dettagli del documento"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(6, 132)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.opzFiltraOrdiniNonEvasi)
        Me.SplitContainer1.Panel1.Controls.Add(Me.opzVisDocGenerati)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDDTNonInclusi)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgDoc)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LnkDeselezionaTutto)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgDettegli)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LinkSelTutto)
        Me.SplitContainer1.Size = New System.Drawing.Size(1175, 474)
        Me.SplitContainer1.SplitterDistance = 511
        Me.SplitContainer1.TabIndex = 500
        '
        'dgDoc
        '
        Me.dgDoc.AllowUserToAddRows = False
        Me.dgDoc.AllowUserToDeleteRows = False
        Me.dgDoc.AllowUserToResizeRows = False
        Me.dgDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDoc.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDocumento, Me.ScegliDoc, Me.Numerazione, Me.NumFattFornitore, Me.NumDDT, Me.DataDocumento, Me.DataDDT, Me.DataFattura, Me.AnnoDocumento, Me.TotaleImponibile, Me.TotaleIVA, Me.TotaleIvato, Me.RagSociale_Nominativo})
        Me.dgDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgDoc.Location = New System.Drawing.Point(5, 28)
        Me.dgDoc.MultiSelect = False
        Me.dgDoc.Name = "dgDoc"
        Me.dgDoc.ReadOnly = True
        Me.dgDoc.RowHeadersVisible = False
        Me.dgDoc.RowHeadersWidth = 30
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgDoc.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDoc.RowTemplate.Height = 25
        Me.dgDoc.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDoc.Size = New System.Drawing.Size(503, 417)
        Me.dgDoc.TabIndex = 489
        '
        'IDDocumento
        '
        Me.IDDocumento.DataPropertyName = "IDDocumento"
        Me.IDDocumento.Frozen = True
        Me.IDDocumento.HeaderText = "IDDocumento"
        Me.IDDocumento.Name = "IDDocumento"
        Me.IDDocumento.ReadOnly = True
        Me.IDDocumento.Visible = False
        '
        'ScegliDoc
        '
        Me.ScegliDoc.FalseValue = "False"
        Me.ScegliDoc.Frozen = True
        Me.ScegliDoc.HeaderText = ""
        Me.ScegliDoc.Name = "ScegliDoc"
        Me.ScegliDoc.ReadOnly = True
        Me.ScegliDoc.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ScegliDoc.TrueValue = "True"
        Me.ScegliDoc.Width = 50
        '
        'Numerazione
        '
        Me.Numerazione.DataPropertyName = "Numerazione"
        Me.Numerazione.HeaderText = "N°Doc"
        Me.Numerazione.Name = "Numerazione"
        Me.Numerazione.ReadOnly = True
        Me.Numerazione.Width = 60
        '
        'NumFattFornitore
        '
        Me.NumFattFornitore.DataPropertyName = "NumFattFornitore"
        Me.NumFattFornitore.HeaderText = "N.Fatt.Forn."
        Me.NumFattFornitore.Name = "NumFattFornitore"
        Me.NumFattFornitore.ReadOnly = True
        Me.NumFattFornitore.Visible = False
        '
        'NumDDT
        '
        Me.NumDDT.DataPropertyName = "NumDDT"
        Me.NumDDT.HeaderText = "N.DDT.Forn."
        Me.NumDDT.Name = "NumDDT"
        Me.NumDDT.ReadOnly = True
        Me.NumDDT.Visible = False
        '
        'DataDocumento
        '
        Me.DataDocumento.DataPropertyName = "DataDocumento"
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataDocumento.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataDocumento.HeaderText = "Data Doc."
        Me.DataDocumento.Name = "DataDocumento"
        Me.DataDocumento.ReadOnly = True
        Me.DataDocumento.Width = 80
        '
        'DataDDT
        '
        Me.DataDDT.DataPropertyName = "DataDDT"
        DataGridViewCellStyle11.Format = "d"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.DataDDT.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataDDT.HeaderText = "Data DDT Forn."
        Me.DataDDT.Name = "DataDDT"
        Me.DataDDT.ReadOnly = True
        Me.DataDDT.Visible = False
        '
        'DataFattura
        '
        Me.DataFattura.DataPropertyName = "DataFattFornitore"
        DataGridViewCellStyle10.Format = "d"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.DataFattura.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataFattura.HeaderText = "Data Fatt. Forn."
        Me.DataFattura.Name = "DataFattura"
        Me.DataFattura.ReadOnly = True
        Me.DataFattura.Visible = False
        '
        'AnnoDocumento
        '
        Me.AnnoDocumento.DataPropertyName = "AnnoDocumento"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AnnoDocumento.DefaultCellStyle = DataGridViewCellStyle9
        Me.AnnoDocumento.HeaderText = "Anno "
        Me.AnnoDocumento.Name = "AnnoDocumento"
        Me.AnnoDocumento.ReadOnly = True
        Me.AnnoDocumento.Width = 50
        '
        'TotaleImponibile
        '
        Me.TotaleImponibile.DataPropertyName = "TotaleImponibile"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.TotaleImponibile.DefaultCellStyle = DataGridViewCellStyle8
        Me.TotaleImponibile.HeaderText = "Tot.Imponibile"
        Me.TotaleImponibile.Name = "TotaleImponibile"
        Me.TotaleImponibile.ReadOnly = True
        Me.TotaleImponibile.Width = 80
        '
        'TotaleIVA
        '
        Me.TotaleIVA.DataPropertyName = "TotaleIVA"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.TotaleIVA.DefaultCellStyle = DataGridViewCellStyle7
        Me.TotaleIVA.HeaderText = "Tot.IVA"
        Me.TotaleIVA.Name = "TotaleIVA"
        Me.TotaleIVA.ReadOnly = True
        Me.TotaleIVA.Width = 80
        '
        'TotaleIvato
        '
        Me.TotaleIvato.DataPropertyName = "TotaleIvato"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = "0"
        Me.TotaleIvato.DefaultCellStyle = DataGridViewCellStyle15
        Me.TotaleIvato.HeaderText = "Tot.Ivato"
        Me.TotaleIvato.Name = "TotaleIvato"
        Me.TotaleIvato.ReadOnly = True
        Me.TotaleIvato.Width = 80
        '
        'RagSociale_Nominativo
        '
        Me.RagSociale_Nominativo.DataPropertyName = "RagSociale_Nominativo"
        Me.RagSociale_Nominativo.HeaderText = "RagSociale_Nominativo"
        Me.RagSociale_Nominativo.Name = "RagSociale_Nominativo"
        Me.RagSociale_Nominativo.ReadOnly = True
        '
        'LnkDeselezionaTutto
        '
        Me.LnkDeselezionaTutto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LnkDeselezionaTutto.AutoSize = True
        Me.LnkDeselezionaTutto.Location = New System.Drawing.Point(112, 455)
        Me.LnkDeselezionaTutto.Name = "LnkDeselezionaTutto"
        Me.LnkDeselezionaTutto.Size = New System.Drawing.Size(98, 13)
        Me.LnkDeselezionaTutto.TabIndex = 509
        Me.LnkDeselezionaTutto.TabStop = True
        Me.LnkDeselezionaTutto.Text = "Deseleziona tutto"
        Me.LnkDeselezionaTutto.Visible = False
        '
        'dgDettegli
        '
        Me.dgDettegli.AllowUserToAddRows = False
        Me.dgDettegli.AllowUserToDeleteRows = False
        Me.dgDettegli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDettegli.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDettegli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDettegli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDRiga, Me.IDDocumento_Dett, Me.Scegli, Me.NumeroDocumento, Me.CodiceArticolo, Me.Descrizione, Me.UnitàMisura, Me.AliquotaIVA, Me.Quantità, Me.QtaConsegnata, Me.QtaDaConsegnare, Me.SerialeLotto, Me.Scadenza, Me.Taglia, Me.Colore, Me.Listino, Me.PrezzoUnitario, Me.Sconto1, Me.ImpostaRiga, Me.TotaleRiga, Me.IDarticolo})
        Me.dgDettegli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgDettegli.Location = New System.Drawing.Point(3, 28)
        Me.dgDettegli.Name = "dgDettegli"
        Me.dgDettegli.RowHeadersVisible = False
        Me.dgDettegli.RowHeadersWidth = 4
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgDettegli.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgDettegli.RowTemplate.Height = 24
        Me.dgDettegli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDettegli.Size = New System.Drawing.Size(654, 417)
        Me.dgDettegli.TabIndex = 491
        '
        'IDRiga
        '
        Me.IDRiga.DataPropertyName = "IDRiga"
        Me.IDRiga.Frozen = True
        Me.IDRiga.HeaderText = "IDRiga"
        Me.IDRiga.Name = "IDRiga"
        Me.IDRiga.ReadOnly = True
        Me.IDRiga.Visible = False
        '
        'IDDocumento_Dett
        '
        Me.IDDocumento_Dett.DataPropertyName = "IDDocumento"
        Me.IDDocumento_Dett.Frozen = True
        Me.IDDocumento_Dett.HeaderText = "IDDocumento"
        Me.IDDocumento_Dett.Name = "IDDocumento_Dett"
        Me.IDDocumento_Dett.ReadOnly = True
        Me.IDDocumento_Dett.Visible = False
        Me.IDDocumento_Dett.Width = 50
        '
        'Scegli
        '
        Me.Scegli.DataPropertyName = "selezionato"
        Me.Scegli.Frozen = True
        Me.Scegli.HeaderText = ""
        Me.Scegli.Name = "Scegli"
        Me.Scegli.ReadOnly = True
        Me.Scegli.Visible = False
        Me.Scegli.Width = 40
        '
        'NumeroDocumento
        '
        Me.NumeroDocumento.DataPropertyName = "NumeroDocumento"
        Me.NumeroDocumento.HeaderText = "NumeroDocumento"
        Me.NumeroDocumento.Name = "NumeroDocumento"
        Me.NumeroDocumento.ReadOnly = True
        Me.NumeroDocumento.Visible = False
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.DataPropertyName = "CodiceArticolo"
        Me.CodiceArticolo.HeaderText = "Cod.Articolo"
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.ReadOnly = True
        Me.CodiceArticolo.Width = 80
        '
        'Descrizione
        '
        Me.Descrizione.DataPropertyName = "Descrizione"
        Me.Descrizione.HeaderText = "Descrizione"
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.ReadOnly = True
        Me.Descrizione.Width = 140
        '
        'UnitàMisura
        '
        Me.UnitàMisura.DataPropertyName = "UnitàMisura"
        Me.UnitàMisura.HeaderText = "UM"
        Me.UnitàMisura.Name = "UnitàMisura"
        Me.UnitàMisura.ReadOnly = True
        Me.UnitàMisura.Width = 50
        '
        'AliquotaIVA
        '
        Me.AliquotaIVA.DataPropertyName = "AliquotaIVA"
        Me.AliquotaIVA.HeaderText = "Aliq.IVA"
        Me.AliquotaIVA.Name = "AliquotaIVA"
        Me.AliquotaIVA.ReadOnly = True
        Me.AliquotaIVA.Width = 60
        '
        'Quantità
        '
        Me.Quantità.DataPropertyName = "Quantità"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Quantità.DefaultCellStyle = DataGridViewCellStyle5
        Me.Quantità.HeaderText = "Qtà"
        Me.Quantità.Name = "Quantità"
        Me.Quantità.ReadOnly = True
        Me.Quantità.Width = 50
        '
        'QtaConsegnata
        '
        Me.QtaConsegnata.DataPropertyName = "QtaConsegnata"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.QtaConsegnata.DefaultCellStyle = DataGridViewCellStyle4
        Me.QtaConsegnata.HeaderText = "Qtà Consegnata"
        Me.QtaConsegnata.Name = "QtaConsegnata"
        Me.QtaConsegnata.ReadOnly = True
        Me.QtaConsegnata.Width = 115
        '
        'QtaDaConsegnare
        '
        Me.QtaDaConsegnare.DataPropertyName = "QtaDaConsegnare"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.QtaDaConsegnare.DefaultCellStyle = DataGridViewCellStyle3
        Me.QtaDaConsegnare.HeaderText = "Qta Da Consegnare"
        Me.QtaDaConsegnare.Name = "QtaDaConsegnare"
        Me.QtaDaConsegnare.ReadOnly = True
        Me.QtaDaConsegnare.Width = 115
        '
        'SerialeLotto
        '
        Me.SerialeLotto.DataPropertyName = "SerialeLotto"
        Me.SerialeLotto.HeaderText = "Seriale"
        Me.SerialeLotto.Name = "SerialeLotto"
        '
        'Scadenza
        '
        Me.Scadenza.DataPropertyName = "Scadenza"
        Me.Scadenza.HeaderText = "Scadenza"
        Me.Scadenza.Name = "Scadenza"
        '
        'Taglia
        '
        Me.Taglia.DataPropertyName = "Taglia"
        Me.Taglia.HeaderText = "Taglia"
        Me.Taglia.Name = "Taglia"
        '
        'Colore
        '
        Me.Colore.DataPropertyName = "Colore"
        Me.Colore.HeaderText = "Colore"
        Me.Colore.Name = "Colore"
        '
        'Listino
        '
        Me.Listino.DataPropertyName = "Listino"
        Me.Listino.HeaderText = "Listino"
        Me.Listino.Name = "Listino"
        Me.Listino.ReadOnly = True
        Me.Listino.Visible = False
        '
        'PrezzoUnitario
        '
        Me.PrezzoUnitario.DataPropertyName = "PrezzoUnitario"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0"
        Me.PrezzoUnitario.DefaultCellStyle = DataGridViewCellStyle16
        Me.PrezzoUnitario.HeaderText = "Prz. Unit."
        Me.PrezzoUnitario.Name = "PrezzoUnitario"
        Me.PrezzoUnitario.ReadOnly = True
        Me.PrezzoUnitario.Width = 80
        '
        'Sconto1
        '
        Me.Sconto1.DataPropertyName = "Sconto1"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Sconto1.DefaultCellStyle = DataGridViewCellStyle40
        Me.Sconto1.HeaderText = "Sconto"
        Me.Sconto1.Name = "Sconto1"
        Me.Sconto1.ReadOnly = True
        Me.Sconto1.Width = 70
        '
        'ImpostaRiga
        '
        Me.ImpostaRiga.DataPropertyName = "ImpostaRiga"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ImpostaRiga.DefaultCellStyle = DataGridViewCellStyle41
        Me.ImpostaRiga.HeaderText = "ImpostaRiga"
        Me.ImpostaRiga.Name = "ImpostaRiga"
        Me.ImpostaRiga.ReadOnly = True
        Me.ImpostaRiga.Visible = False
        '
        'TotaleRiga
        '
        Me.TotaleRiga.DataPropertyName = "TotaleRiga"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TotaleRiga.DefaultCellStyle = DataGridViewCellStyle42
        Me.TotaleRiga.HeaderText = "TotaleRiga"
        Me.TotaleRiga.Name = "TotaleRiga"
        Me.TotaleRiga.ReadOnly = True
        Me.TotaleRiga.Visible = False
        '
        'IDarticolo
        '
        Me.IDarticolo.DataPropertyName = "IDarticolo"
        Me.IDarticolo.HeaderText = "IDarticolo"
        Me.IDarticolo.Name = "IDarticolo"
        Me.IDarticolo.ReadOnly = True
        Me.IDarticolo.Visible = False
        '
        'LinkSelTutto
        '
        Me.LinkSelTutto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkSelTutto.AutoSize = True
        Me.LinkSelTutto.Location = New System.Drawing.Point(7, 455)
        Me.LinkSelTutto.Name = "LinkSelTutto"
        Me.LinkSelTutto.Size = New System.Drawing.Size(85, 13)
        Me.LinkSelTutto.TabIndex = 508
        Me.LinkSelTutto.TabStop = True
        Me.LinkSelTutto.Text = "Seleziona tutto"
        Me.LinkSelTutto.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.txtIDAnagrafica)
        Me.GroupBox2.Controls.Add(Me.lblNominativo)
        Me.GroupBox2.Controls.Add(Me.btnSelNominativo)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(459, 54)
        Me.GroupBox2.TabIndex = 729
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filtra per Nominativo  / Rag. sociale"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "IDDocumento"
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "IDDocumento"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Numerazione"
        Me.DataGridViewTextBoxColumn2.HeaderText = "N°Doc"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "NumFattFornitore"
        Me.DataGridViewTextBoxColumn3.HeaderText = "N.Fatt.Forn."
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "NumDDT"
        Me.DataGridViewTextBoxColumn4.HeaderText = "N.DDT.Forn."
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "DataDocumento"
        DataGridViewCellStyle17.Format = "d"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn5.HeaderText = "Data Doc."
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "DataDDT"
        DataGridViewCellStyle37.Format = "d"
        DataGridViewCellStyle37.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn6.HeaderText = "Data DDT Forn."
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "DataFattFornitore"
        DataGridViewCellStyle36.Format = "d"
        DataGridViewCellStyle36.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn7.HeaderText = "Data Fatt. Forn."
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "AnnoDocumento"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle38
        Me.DataGridViewTextBoxColumn8.HeaderText = "Anno "
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 50
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "TotaleImponibile"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.Format = "N2"
        DataGridViewCellStyle39.NullValue = "0"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle39
        Me.DataGridViewTextBoxColumn9.HeaderText = "Tot.Imponibile"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 80
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "TotaleIVA"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = "0"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn10.HeaderText = "Tot.IVA"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 80
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "TotaleIvato"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn11.HeaderText = "Tot.Ivato"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 80
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "RagSociale_Nominativo"
        Me.DataGridViewTextBoxColumn12.HeaderText = "RagSociale_Nominativo"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "IDRiga"
        Me.DataGridViewTextBoxColumn13.Frozen = True
        Me.DataGridViewTextBoxColumn13.HeaderText = "IDRiga"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "IDDocumento"
        Me.DataGridViewTextBoxColumn14.Frozen = True
        Me.DataGridViewTextBoxColumn14.HeaderText = "IDDocumento"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        Me.DataGridViewTextBoxColumn14.Width = 50
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "NumeroDocumento"
        Me.DataGridViewTextBoxColumn15.HeaderText = "NumeroDocumento"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "CodiceArticolo"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Cod.Articolo"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 80
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Descrizione"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 140
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "UnitàMisura"
        Me.DataGridViewTextBoxColumn18.HeaderText = "UM"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Width = 50
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "AliquotaIVA"
        Me.DataGridViewTextBoxColumn19.HeaderText = "Aliq.IVA"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 60
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "Quantità"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn20.HeaderText = "Qtà"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Width = 50
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "QtaConsegnata"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn21.HeaderText = "Qtà Consegnata"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Width = 115
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "QtaDaConsegnare"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = "0"
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn22.HeaderText = "Qta Da Consegnare"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Width = 115
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "SerialeLotto"
        Me.DataGridViewTextBoxColumn23.HeaderText = "Seriale"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "Scadenza"
        Me.DataGridViewTextBoxColumn24.HeaderText = "Scadenza"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "Taglia"
        Me.DataGridViewTextBoxColumn25.HeaderText = "Taglia"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "Colore"
        Me.DataGridViewTextBoxColumn26.HeaderText = "Colore"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "Listino"
        Me.DataGridViewTextBoxColumn27.HeaderText = "Listino"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Visible = False
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "PrezzoUnitario"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = "0"
        Me.DataGridViewTextBoxColumn28.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn28.HeaderText = "Prz. Unit."
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.Width = 80
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "Sconto1"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn29.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn29.HeaderText = "Sconto"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.Width = 70
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "ImpostaRiga"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn30.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn30.HeaderText = "ImpostaRiga"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        Me.DataGridViewTextBoxColumn30.Visible = False
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "TotaleRiga"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn31.HeaderText = "TotaleRiga"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.Visible = False
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "IDarticolo"
        Me.DataGridViewTextBoxColumn32.HeaderText = "IDarticolo"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Visible = False
        '
        'lnkTotIvato
        '
        Me.lnkTotIvato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkTotIvato.AutoSize = True
        Me.lnkTotIvato.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkTotIvato.ForeColor = System.Drawing.Color.White
        Me.lnkTotIvato.Location = New System.Drawing.Point(301, 3)
        Me.lnkTotIvato.Name = "lnkTotIvato"
        Me.lnkTotIvato.Size = New System.Drawing.Size(76, 13)
        Me.lnkTotIvato.TabIndex = 727
        Me.lnkTotIvato.Text = " Totale.  Ivato"
        Me.lnkTotIvato.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblTotIVA
        '
        Me.lblTotIVA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotIVA.BackColor = System.Drawing.Color.White
        Me.lblTotIVA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotIVA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIVA.ForeColor = System.Drawing.Color.Blue
        Me.lblTotIVA.Location = New System.Drawing.Point(182, 18)
        Me.lblTotIVA.Name = "lblTotIVA"
        Me.lblTotIVA.Size = New System.Drawing.Size(100, 21)
        Me.lblTotIVA.TabIndex = 728
        Me.lblTotIVA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotaleFatt
        '
        Me.lblTotaleFatt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotaleFatt.BackColor = System.Drawing.Color.White
        Me.lblTotaleFatt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotaleFatt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotaleFatt.ForeColor = System.Drawing.Color.Blue
        Me.lblTotaleFatt.Location = New System.Drawing.Point(289, 18)
        Me.lblTotaleFatt.Name = "lblTotaleFatt"
        Me.lblTotaleFatt.Size = New System.Drawing.Size(100, 21)
        Me.lblTotaleFatt.TabIndex = 726
        Me.lblTotaleFatt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(204, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 729
        Me.Label4.Text = "Totale IVA"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        Me.btnChiudi.Location = New System.Drawing.Point(1058, 3)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 36)
        Me.btnChiudi.TabIndex = 5
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'lblTotImponibile
        '
        Me.lblTotImponibile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotImponibile.BackColor = System.Drawing.Color.White
        Me.lblTotImponibile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotImponibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotImponibile.ForeColor = System.Drawing.Color.Blue
        Me.lblTotImponibile.Location = New System.Drawing.Point(75, 18)
        Me.lblTotImponibile.Name = "lblTotImponibile"
        Me.lblTotImponibile.Size = New System.Drawing.Size(100, 21)
        Me.lblTotImponibile.TabIndex = 730
        Me.lblTotImponibile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAggiungiAlDoc
        '
        Me.btnAggiungiAlDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAggiungiAlDoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiungiAlDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAggiungiAlDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiungiAlDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungiAlDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiungiAlDoc.ForeColor = System.Drawing.Color.Black
        Me.btnAggiungiAlDoc.Image = My.Resources.Resources.w10_add_32px
        Me.btnAggiungiAlDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAggiungiAlDoc.Location = New System.Drawing.Point(948, 3)
        Me.btnAggiungiAlDoc.Name = "btnAggiungiAlDoc"
        Me.btnAggiungiAlDoc.Size = New System.Drawing.Size(110, 36)
        Me.btnAggiungiAlDoc.TabIndex = 6
        Me.btnAggiungiAlDoc.Text = "Aggiungi"
        Me.btnAggiungiAlDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiungiAlDoc.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(76, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 13)
        Me.Label5.TabIndex = 731
        Me.Label5.Text = " Totale Imponibile"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.btnAggiungiAlDoc)
        Me.Panel3.Controls.Add(Me.lblTotImponibile)
        Me.Panel3.Controls.Add(Me.btnChiudi)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.lblTotaleFatt)
        Me.Panel3.Controls.Add(Me.lblTotIVA)
        Me.Panel3.Controls.Add(Me.lnkTotIvato)
        Me.Panel3.Location = New System.Drawing.Point(5, 612)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1176, 44)
        Me.Panel3.TabIndex = 501
        '
        'ElencoDocDaIncludere
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1187, 661)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grp_SelezionaDocConNUmSeriale)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ElencoDocDaIncludere"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Elenco Documenti da Includere"
        Me.grp_SelezionaDocConNUmSeriale.ResumeLayout(False)
        Me.grp_SelezionaDocConNUmSeriale.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.panDateRicerca.ResumeLayout(False)
        Me.panDateRicerca.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgDettegli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
