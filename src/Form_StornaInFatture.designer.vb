Partial Class Form_StornaInFatture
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_StornaInFatture))
        Me.txtDataDoc = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDescrizioneDOc = New System.Windows.Forms.TextBox()
        Me.txtIDDoc = New System.Windows.Forms.TextBox()
        Me.txtIDCliente = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbAccreditoIn = New System.Windows.Forms.ComboBox()
        Me.txtNumDoc = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtIDBancaNominativo = New System.Windows.Forms.TextBox()
        Me.lblNominativoBancaRif = New System.Windows.Forms.Label()
        Me.txtIDRiga = New System.Windows.Forms.TextBox()
        Me.btnbancaRifInformazioni = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBancaRif = New System.Windows.Forms.TextBox()
        Me.txtIDPagamento = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSaldoResiduo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTotSaldato = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtImportoDoc = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtIDTipoDoc = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmbPagamento = New System.Windows.Forms.ComboBox()
        Me.dgRatePagamenti = New System.Windows.Forms.DataGridView()
        Me.IDPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDModPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrizionePagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataScadenzaRata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoRata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Entrata = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Uscita = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TipoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrizioneDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataFattura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAnagrafica_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccreditoIn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bloccato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDTipoConto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoSaldato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImportoResiduo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDBancaNominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDBancaAzienda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrBancaAzienda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrbancaNominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgDoc = New System.Windows.Forms.DataGridView()
        Me.IDDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAnagrafica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numerazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RagSociale_Nominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleImponibile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RitAcconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NettoAPagare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleSaldato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotaleSaldoResiduo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblDDTNonInclusi = New System.Windows.Forms.Label()
        Me.lnkOggi1 = New System.Windows.Forms.LinkLabel()
        Me.dteDataFine = New System.Windows.Forms.DateTimePicker()
        Me.dteDataInizio = New System.Windows.Forms.DateTimePicker()
        Me.opzDate = New System.Windows.Forms.RadioButton()
        Me.opzAdOggi = New System.Windows.Forms.RadioButton()
        Me.lblImportoOperazione = New System.Windows.Forms.Label()
        Me.txtIDNotaAccredito = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDescrizioneNotaAccredito = New System.Windows.Forms.TextBox()
        Me.dteDataPagamento = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lnkAnnullaBanca = New System.Windows.Forms.LinkLabel()
        Me.txtIDBancaNs = New System.Windows.Forms.TextBox()
        Me.btnBanca = New System.Windows.Forms.Button()
        Me.lblBancaRifAzienda = New System.Windows.Forms.Label()
        Me.cmbNsBanca = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtTotImpNC = New System.Windows.Forms.TextBox()
        Me.txtImportoRata = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dteDataScadenza = New System.Windows.Forms.DateTimePicker()
        Me.txtdescrBancaNs = New System.Windows.Forms.TextBox()
        Me.lnkSaldaRata = New System.Windows.Forms.LinkLabel()
        Me.opzScadenza = New System.Windows.Forms.RadioButton()
        Me.opzPagamento = New System.Windows.Forms.RadioButton()
        Me.opzStorno = New System.Windows.Forms.RadioButton()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtImportoOperazione = New System.Windows.Forms.TextBox()
        Me.txtCliente = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtCerceXNumDoc = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.panDateRicerca = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.opzMeseCorrente = New System.Windows.Forms.RadioButton()
        Me.opzAnno = New System.Windows.Forms.RadioButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbAnno1 = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.btnEseguiOperazione = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.GroupOperazione = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        CType(Me.dgRatePagamenti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.panDateRicerca.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDataDoc
        '
        Me.txtDataDoc.BackColor = System.Drawing.Color.White
        Me.txtDataDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataDoc.Location = New System.Drawing.Point(264, 26)
        Me.txtDataDoc.Name = "txtDataDoc"
        Me.txtDataDoc.ReadOnly = True
        Me.txtDataDoc.Size = New System.Drawing.Size(49, 22)
        Me.txtDataDoc.TabIndex = 2
        Me.txtDataDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDataDoc.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 602
        Me.Label10.Text = "Descrizione"
        '
        'txtDescrizioneDOc
        '
        Me.txtDescrizioneDOc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizioneDOc.Location = New System.Drawing.Point(8, 50)
        Me.txtDescrizioneDOc.Name = "txtDescrizioneDOc"
        Me.txtDescrizioneDOc.ReadOnly = True
        Me.txtDescrizioneDOc.Size = New System.Drawing.Size(308, 22)
        Me.txtDescrizioneDOc.TabIndex = 1
        '
        'txtIDDoc
        '
        Me.txtIDDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDDoc.Location = New System.Drawing.Point(206, 28)
        Me.txtIDDoc.Name = "txtIDDoc"
        Me.txtIDDoc.Size = New System.Drawing.Size(51, 22)
        Me.txtIDDoc.TabIndex = 597
        Me.txtIDDoc.Visible = False
        '
        'txtIDCliente
        '
        Me.txtIDCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDCliente.Location = New System.Drawing.Point(682, 0)
        Me.txtIDCliente.Name = "txtIDCliente"
        Me.txtIDCliente.Size = New System.Drawing.Size(21, 22)
        Me.txtIDCliente.TabIndex = 595
        Me.txtIDCliente.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(285, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 13)
        Me.Label3.TabIndex = 610
        Me.Label3.Text = "Accredito In Conto"
        '
        'cmbAccreditoIn
        '
        Me.cmbAccreditoIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbAccreditoIn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAccreditoIn.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAccreditoIn.FormattingEnabled = True
        Me.cmbAccreditoIn.Items.AddRange(New Object() {"Banca", "Cassa", "Fuori Cassa\Storno Fattura"})
        Me.cmbAccreditoIn.Location = New System.Drawing.Point(281, 22)
        Me.cmbAccreditoIn.Name = "cmbAccreditoIn"
        Me.cmbAccreditoIn.Size = New System.Drawing.Size(210, 21)
        Me.cmbAccreditoIn.TabIndex = 8
        '
        'txtNumDoc
        '
        Me.txtNumDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumDoc.Location = New System.Drawing.Point(669, 71)
        Me.txtNumDoc.Name = "txtNumDoc"
        Me.txtNumDoc.Size = New System.Drawing.Size(34, 22)
        Me.txtNumDoc.TabIndex = 639
        Me.txtNumDoc.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(325, 35)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(97, 13)
        Me.Label19.TabIndex = 658
        Me.Label19.Text = "Banca Rif. predef."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(668, 57)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(50, 13)
        Me.Label18.TabIndex = 640
        Me.Label18.Text = "numDoc"
        Me.Label18.Visible = False
        '
        'txtIDBancaNominativo
        '
        Me.txtIDBancaNominativo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDBancaNominativo.Location = New System.Drawing.Point(493, 19)
        Me.txtIDBancaNominativo.Name = "txtIDBancaNominativo"
        Me.txtIDBancaNominativo.Size = New System.Drawing.Size(38, 22)
        Me.txtIDBancaNominativo.TabIndex = 657
        Me.txtIDBancaNominativo.Visible = False
        '
        'lblNominativoBancaRif
        '
        Me.lblNominativoBancaRif.AutoSize = True
        Me.lblNominativoBancaRif.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNominativoBancaRif.Location = New System.Drawing.Point(424, 35)
        Me.lblNominativoBancaRif.Name = "lblNominativoBancaRif"
        Me.lblNominativoBancaRif.Size = New System.Drawing.Size(66, 13)
        Me.lblNominativoBancaRif.TabIndex = 656
        Me.lblNominativoBancaRif.Text = "Nominativo"
        '
        'txtIDRiga
        '
        Me.txtIDRiga.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDRiga.Location = New System.Drawing.Point(612, 71)
        Me.txtIDRiga.Name = "txtIDRiga"
        Me.txtIDRiga.Size = New System.Drawing.Size(51, 22)
        Me.txtIDRiga.TabIndex = 633
        Me.txtIDRiga.Visible = False
        '
        'btnbancaRifInformazioni
        '
        Me.btnbancaRifInformazioni.BackColor = System.Drawing.Color.GhostWhite
        Me.btnbancaRifInformazioni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnbancaRifInformazioni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnbancaRifInformazioni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnbancaRifInformazioni.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnbancaRifInformazioni.Image = My.Resources.Resources.w10_search_25px
        Me.btnbancaRifInformazioni.Location = New System.Drawing.Point(512, 43)
        Me.btnbancaRifInformazioni.Name = "btnbancaRifInformazioni"
        Me.btnbancaRifInformazioni.Size = New System.Drawing.Size(30, 30)
        Me.btnbancaRifInformazioni.TabIndex = 655
        Me.btnbancaRifInformazioni.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(612, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 634
        Me.Label5.Text = "IDRiga"
        Me.Label5.Visible = False
        '
        'txtBancaRif
        '
        Me.txtBancaRif.BackColor = System.Drawing.SystemColors.Control
        Me.txtBancaRif.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBancaRif.Location = New System.Drawing.Point(322, 51)
        Me.txtBancaRif.Name = "txtBancaRif"
        Me.txtBancaRif.ReadOnly = True
        Me.txtBancaRif.Size = New System.Drawing.Size(188, 22)
        Me.txtBancaRif.TabIndex = 654
        '
        'txtIDPagamento
        '
        Me.txtIDPagamento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDPagamento.Location = New System.Drawing.Point(555, 70)
        Me.txtIDPagamento.Name = "txtIDPagamento"
        Me.txtIDPagamento.Size = New System.Drawing.Size(51, 22)
        Me.txtIDPagamento.TabIndex = 631
        Me.txtIDPagamento.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(552, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 632
        Me.Label4.Text = "IDPagam"
        Me.Label4.Visible = False
        '
        'txtSaldoResiduo
        '
        Me.txtSaldoResiduo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSaldoResiduo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaldoResiduo.ForeColor = System.Drawing.Color.Black
        Me.txtSaldoResiduo.Location = New System.Drawing.Point(878, 51)
        Me.txtSaldoResiduo.Name = "txtSaldoResiduo"
        Me.txtSaldoResiduo.ReadOnly = True
        Me.txtSaldoResiduo.Size = New System.Drawing.Size(104, 22)
        Me.txtSaldoResiduo.TabIndex = 621
        Me.txtSaldoResiduo.Text = "0,00"
        Me.txtSaldoResiduo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(877, 34)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(81, 13)
        Me.Label15.TabIndex = 622
        Me.Label15.Text = "Saldo Residuo"
        '
        'txtTotSaldato
        '
        Me.txtTotSaldato.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTotSaldato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotSaldato.ForeColor = System.Drawing.Color.Black
        Me.txtTotSaldato.Location = New System.Drawing.Point(755, 50)
        Me.txtTotSaldato.Name = "txtTotSaldato"
        Me.txtTotSaldato.ReadOnly = True
        Me.txtTotSaldato.Size = New System.Drawing.Size(104, 22)
        Me.txtTotSaldato.TabIndex = 619
        Me.txtTotSaldato.Text = "0,00"
        Me.txtTotSaldato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(754, 33)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 13)
        Me.Label11.TabIndex = 620
        Me.Label11.Text = "Tot. Saldato"
        '
        'txtImportoDoc
        '
        Me.txtImportoDoc.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtImportoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImportoDoc.ForeColor = System.Drawing.Color.Black
        Me.txtImportoDoc.Location = New System.Drawing.Point(634, 50)
        Me.txtImportoDoc.Name = "txtImportoDoc"
        Me.txtImportoDoc.ReadOnly = True
        Me.txtImportoDoc.Size = New System.Drawing.Size(104, 22)
        Me.txtImportoDoc.TabIndex = 3
        Me.txtImportoDoc.Text = "0,00"
        Me.txtImportoDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(633, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 618
        Me.Label9.Text = "Importo Doc."
        '
        'txtIDTipoDoc
        '
        Me.txtIDTipoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDTipoDoc.Location = New System.Drawing.Point(149, 28)
        Me.txtIDTipoDoc.Name = "txtIDTipoDoc"
        Me.txtIDTipoDoc.Size = New System.Drawing.Size(51, 22)
        Me.txtIDTipoDoc.TabIndex = 615
        Me.txtIDTipoDoc.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(498, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(128, 13)
        Me.Label33.TabIndex = 620
        Me.Label33.Text = "Modalità di pagamento"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbPagamento
        '
        Me.cmbPagamento.BackColor = System.Drawing.Color.Lavender
        Me.cmbPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbPagamento.DisplayMember = "descrizione"
        Me.cmbPagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPagamento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPagamento.FormattingEnabled = True
        Me.cmbPagamento.Location = New System.Drawing.Point(497, 22)
        Me.cmbPagamento.Name = "cmbPagamento"
        Me.cmbPagamento.Size = New System.Drawing.Size(293, 21)
        Me.cmbPagamento.TabIndex = 619
        Me.cmbPagamento.ValueMember = "IDModPagamento"
        '
        'dgRatePagamenti
        '
        Me.dgRatePagamenti.AllowUserToAddRows = False
        Me.dgRatePagamenti.AllowUserToDeleteRows = False
        Me.dgRatePagamenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgRatePagamenti.BackgroundColor = System.Drawing.SystemColors.Info
        Me.dgRatePagamenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRatePagamenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDPagamento, Me.IDModPagamento, Me.DescrizionePagamento, Me.DataScadenzaRata, Me.ImportoRata, Me.DataPagamento, Me.Saldato, Me.Entrata, Me.Uscita, Me.TipoDocumento, Me.DescrizioneDoc, Me.NumeroDocumento, Me.DataFattura, Me.ImportoDocumento, Me.IDAnagrafica_, Me.AccreditoIn, Me.Bloccato, Me.IDTipoConto, Me.ImportoSaldato, Me.ImportoResiduo, Me.IDBancaNominativo, Me.IDBancaAzienda, Me.DescrBancaAzienda, Me.DescrbancaNominativo})
        Me.dgRatePagamenti.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgRatePagamenti.Location = New System.Drawing.Point(3, 26)
        Me.dgRatePagamenti.MultiSelect = False
        Me.dgRatePagamenti.Name = "dgRatePagamenti"
        Me.dgRatePagamenti.ReadOnly = True
        Me.dgRatePagamenti.RowHeadersVisible = False
        Me.dgRatePagamenti.RowHeadersWidth = 4
        Me.dgRatePagamenti.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgRatePagamenti.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgRatePagamenti.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgRatePagamenti.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgRatePagamenti.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgRatePagamenti.RowTemplate.Height = 20
        Me.dgRatePagamenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgRatePagamenti.Size = New System.Drawing.Size(530, 235)
        Me.dgRatePagamenti.TabIndex = 616
        '
        'IDPagamento
        '
        Me.IDPagamento.DataPropertyName = "IDPagamento"
        Me.IDPagamento.HeaderText = "IDPagamento"
        Me.IDPagamento.Name = "IDPagamento"
        Me.IDPagamento.ReadOnly = True
        Me.IDPagamento.Visible = False
        '
        'IDModPagamento
        '
        Me.IDModPagamento.DataPropertyName = "IDModPagamento"
        Me.IDModPagamento.HeaderText = "IDModPagamento"
        Me.IDModPagamento.Name = "IDModPagamento"
        Me.IDModPagamento.ReadOnly = True
        Me.IDModPagamento.Visible = False
        '
        'DescrizionePagamento
        '
        Me.DescrizionePagamento.DataPropertyName = "DescrizionePagamento"
        Me.DescrizionePagamento.HeaderText = "DescrizionePagamento"
        Me.DescrizionePagamento.Name = "DescrizionePagamento"
        Me.DescrizionePagamento.ReadOnly = True
        Me.DescrizionePagamento.Visible = False
        '
        'DataScadenzaRata
        '
        Me.DataScadenzaRata.DataPropertyName = "DataScadenzaRata"
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataScadenzaRata.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataScadenzaRata.HeaderText = "Data Scad.Rata"
        Me.DataScadenzaRata.Name = "DataScadenzaRata"
        Me.DataScadenzaRata.ReadOnly = True
        Me.DataScadenzaRata.Width = 80
        '
        'ImportoRata
        '
        Me.ImportoRata.DataPropertyName = "ImportoRata"
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.ImportoRata.DefaultCellStyle = DataGridViewCellStyle3
        Me.ImportoRata.HeaderText = "Importo Rata"
        Me.ImportoRata.Name = "ImportoRata"
        Me.ImportoRata.ReadOnly = True
        Me.ImportoRata.Width = 80
        '
        'DataPagamento
        '
        Me.DataPagamento.DataPropertyName = "DataPagamento"
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataPagamento.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataPagamento.HeaderText = "Data Pagamento"
        Me.DataPagamento.Name = "DataPagamento"
        Me.DataPagamento.ReadOnly = True
        Me.DataPagamento.Width = 80
        '
        'Saldato
        '
        Me.Saldato.DataPropertyName = "Saldato"
        Me.Saldato.HeaderText = "Saldato"
        Me.Saldato.Name = "Saldato"
        Me.Saldato.ReadOnly = True
        Me.Saldato.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Saldato.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Saldato.Width = 60
        '
        'Entrata
        '
        Me.Entrata.DataPropertyName = "Entrata"
        Me.Entrata.HeaderText = "Entrata"
        Me.Entrata.Name = "Entrata"
        Me.Entrata.ReadOnly = True
        Me.Entrata.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Entrata.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Entrata.Width = 50
        '
        'Uscita
        '
        Me.Uscita.DataPropertyName = "Uscita"
        Me.Uscita.HeaderText = "Uscita"
        Me.Uscita.Name = "Uscita"
        Me.Uscita.ReadOnly = True
        Me.Uscita.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Uscita.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Uscita.Width = 50
        '
        'TipoDocumento
        '
        Me.TipoDocumento.DataPropertyName = "TipoDocumento"
        Me.TipoDocumento.HeaderText = "TipoDocumento"
        Me.TipoDocumento.Name = "TipoDocumento"
        Me.TipoDocumento.ReadOnly = True
        Me.TipoDocumento.Visible = False
        '
        'DescrizioneDoc
        '
        Me.DescrizioneDoc.DataPropertyName = "DescrizioneDoc"
        Me.DescrizioneDoc.HeaderText = "DescrizioneDoc"
        Me.DescrizioneDoc.Name = "DescrizioneDoc"
        Me.DescrizioneDoc.ReadOnly = True
        Me.DescrizioneDoc.Visible = False
        '
        'NumeroDocumento
        '
        Me.NumeroDocumento.DataPropertyName = "NumeroDocumento"
        Me.NumeroDocumento.HeaderText = "NumeroDocumento"
        Me.NumeroDocumento.Name = "NumeroDocumento"
        Me.NumeroDocumento.ReadOnly = True
        Me.NumeroDocumento.Visible = False
        '
        'DataFattura
        '
        Me.DataFattura.DataPropertyName = "DataFattura"
        Me.DataFattura.HeaderText = "DataFattura"
        Me.DataFattura.Name = "DataFattura"
        Me.DataFattura.ReadOnly = True
        Me.DataFattura.Visible = False
        '
        'ImportoDocumento
        '
        Me.ImportoDocumento.DataPropertyName = "ImportoDocumento"
        Me.ImportoDocumento.HeaderText = "ImportoDocumento"
        Me.ImportoDocumento.Name = "ImportoDocumento"
        Me.ImportoDocumento.ReadOnly = True
        Me.ImportoDocumento.Visible = False
        '
        'IDAnagrafica_
        '
        Me.IDAnagrafica_.DataPropertyName = "IDAnagrafica"
        Me.IDAnagrafica_.HeaderText = "IDAnagrafica"
        Me.IDAnagrafica_.Name = "IDAnagrafica_"
        Me.IDAnagrafica_.ReadOnly = True
        Me.IDAnagrafica_.Visible = False
        '
        'AccreditoIn
        '
        Me.AccreditoIn.DataPropertyName = "AccreditoIn"
        Me.AccreditoIn.HeaderText = "Accredito In"
        Me.AccreditoIn.Name = "AccreditoIn"
        Me.AccreditoIn.ReadOnly = True
        Me.AccreditoIn.Width = 90
        '
        'Bloccato
        '
        Me.Bloccato.DataPropertyName = "Bloccato"
        Me.Bloccato.HeaderText = "Bloccato"
        Me.Bloccato.Name = "Bloccato"
        Me.Bloccato.ReadOnly = True
        Me.Bloccato.Visible = False
        '
        'IDTipoConto
        '
        Me.IDTipoConto.DataPropertyName = "IDTipoConto"
        Me.IDTipoConto.HeaderText = "IDTipoConto"
        Me.IDTipoConto.Name = "IDTipoConto"
        Me.IDTipoConto.ReadOnly = True
        Me.IDTipoConto.Visible = False
        '
        'ImportoSaldato
        '
        Me.ImportoSaldato.DataPropertyName = "ImportoSaldato"
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.ImportoSaldato.DefaultCellStyle = DataGridViewCellStyle5
        Me.ImportoSaldato.HeaderText = "Importo Saldato"
        Me.ImportoSaldato.Name = "ImportoSaldato"
        Me.ImportoSaldato.ReadOnly = True
        Me.ImportoSaldato.Width = 70
        '
        'ImportoResiduo
        '
        Me.ImportoResiduo.DataPropertyName = "ImportoResiduo"
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.ImportoResiduo.DefaultCellStyle = DataGridViewCellStyle6
        Me.ImportoResiduo.HeaderText = "Importo Rata Residuo"
        Me.ImportoResiduo.Name = "ImportoResiduo"
        Me.ImportoResiduo.ReadOnly = True
        Me.ImportoResiduo.Width = 70
        '
        'IDBancaNominativo
        '
        Me.IDBancaNominativo.DataPropertyName = "IDBancaNominativo"
        Me.IDBancaNominativo.HeaderText = "IDBancaNominativo"
        Me.IDBancaNominativo.Name = "IDBancaNominativo"
        Me.IDBancaNominativo.ReadOnly = True
        Me.IDBancaNominativo.Visible = False
        '
        'IDBancaAzienda
        '
        Me.IDBancaAzienda.DataPropertyName = "IDBancaAzienda"
        Me.IDBancaAzienda.HeaderText = "IDBancaAzienda"
        Me.IDBancaAzienda.Name = "IDBancaAzienda"
        Me.IDBancaAzienda.ReadOnly = True
        Me.IDBancaAzienda.Visible = False
        '
        'DescrBancaAzienda
        '
        Me.DescrBancaAzienda.DataPropertyName = "DescrBancaAzienda"
        Me.DescrBancaAzienda.HeaderText = "Banca Azienda"
        Me.DescrBancaAzienda.Name = "DescrBancaAzienda"
        Me.DescrBancaAzienda.ReadOnly = True
        Me.DescrBancaAzienda.Width = 200
        '
        'DescrbancaNominativo
        '
        Me.DescrbancaNominativo.DataPropertyName = "DescrbancaNominativo"
        Me.DescrbancaNominativo.HeaderText = "Dati Banca Nominativo"
        Me.DescrbancaNominativo.Name = "DescrbancaNominativo"
        Me.DescrbancaNominativo.ReadOnly = True
        Me.DescrbancaNominativo.Width = 200
        '
        'dgDoc
        '
        Me.dgDoc.AllowUserToAddRows = False
        Me.dgDoc.AllowUserToDeleteRows = False
        Me.dgDoc.AllowUserToResizeRows = False
        Me.dgDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgDoc.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDocumento, Me.IDAnagrafica, Me.Numerazione, Me.DataDocumento, Me.RagSociale_Nominativo, Me.TotaleImponibile, Me.TotaleIVA, Me.TotaleIvato, Me.RitAcconto, Me.NettoAPagare, Me.TotaleSaldato, Me.TotaleSaldoResiduo})
        Me.dgDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgDoc.Location = New System.Drawing.Point(3, 22)
        Me.dgDoc.MultiSelect = False
        Me.dgDoc.Name = "dgDoc"
        Me.dgDoc.ReadOnly = True
        Me.dgDoc.RowHeadersVisible = False
        Me.dgDoc.RowHeadersWidth = 4
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgDoc.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgDoc.RowTemplate.Height = 20
        Me.dgDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDoc.Size = New System.Drawing.Size(479, 270)
        Me.dgDoc.TabIndex = 489
        '
        'IDDocumento
        '
        Me.IDDocumento.DataPropertyName = "IDDocumento"
        Me.IDDocumento.Frozen = True
        Me.IDDocumento.HeaderText = "IDFattura"
        Me.IDDocumento.Name = "IDDocumento"
        Me.IDDocumento.ReadOnly = True
        Me.IDDocumento.Visible = False
        '
        'IDAnagrafica
        '
        Me.IDAnagrafica.DataPropertyName = "IDAnagrafica"
        Me.IDAnagrafica.HeaderText = "IDAnagrafica"
        Me.IDAnagrafica.Name = "IDAnagrafica"
        Me.IDAnagrafica.ReadOnly = True
        Me.IDAnagrafica.Visible = False
        '
        'Numerazione
        '
        Me.Numerazione.DataPropertyName = "Numerazione"
        Me.Numerazione.HeaderText = "Num.Doc."
        Me.Numerazione.Name = "Numerazione"
        Me.Numerazione.ReadOnly = True
        Me.Numerazione.Width = 80
        '
        'DataDocumento
        '
        Me.DataDocumento.DataPropertyName = "DataDocumento"
        DataGridViewCellStyle7.Format = "d"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataDocumento.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataDocumento.HeaderText = "Data Doc."
        Me.DataDocumento.Name = "DataDocumento"
        Me.DataDocumento.ReadOnly = True
        Me.DataDocumento.Width = 80
        '
        'RagSociale_Nominativo
        '
        Me.RagSociale_Nominativo.DataPropertyName = "RagSociale_Nominativo"
        Me.RagSociale_Nominativo.HeaderText = "Clienti"
        Me.RagSociale_Nominativo.Name = "RagSociale_Nominativo"
        Me.RagSociale_Nominativo.ReadOnly = True
        Me.RagSociale_Nominativo.Visible = False
        Me.RagSociale_Nominativo.Width = 150
        '
        'TotaleImponibile
        '
        Me.TotaleImponibile.DataPropertyName = "TotaleImponibile"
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
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "0"
        Me.TotaleIVA.DefaultCellStyle = DataGridViewCellStyle9
        Me.TotaleIVA.HeaderText = "Tot.IVA"
        Me.TotaleIVA.Name = "TotaleIVA"
        Me.TotaleIVA.ReadOnly = True
        Me.TotaleIVA.Width = 80
        '
        'TotaleIvato
        '
        Me.TotaleIvato.DataPropertyName = "TotaleIvato"
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = "0"
        Me.TotaleIvato.DefaultCellStyle = DataGridViewCellStyle10
        Me.TotaleIvato.HeaderText = "Tot.Ivato"
        Me.TotaleIvato.Name = "TotaleIvato"
        Me.TotaleIvato.ReadOnly = True
        Me.TotaleIvato.Width = 80
        '
        'RitAcconto
        '
        Me.RitAcconto.DataPropertyName = "RitAcconto"
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = "0"
        Me.RitAcconto.DefaultCellStyle = DataGridViewCellStyle11
        Me.RitAcconto.HeaderText = "Rit.Acconto"
        Me.RitAcconto.Name = "RitAcconto"
        Me.RitAcconto.ReadOnly = True
        '
        'NettoAPagare
        '
        Me.NettoAPagare.DataPropertyName = "NettoAPagare"
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0"
        Me.NettoAPagare.DefaultCellStyle = DataGridViewCellStyle12
        Me.NettoAPagare.HeaderText = "Netto A Pagare"
        Me.NettoAPagare.Name = "NettoAPagare"
        Me.NettoAPagare.ReadOnly = True
        Me.NettoAPagare.Width = 120
        '
        'TotaleSaldato
        '
        Me.TotaleSaldato.DataPropertyName = "TotaleSaldato"
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.TotaleSaldato.DefaultCellStyle = DataGridViewCellStyle13
        Me.TotaleSaldato.HeaderText = "Tot.Saldato"
        Me.TotaleSaldato.Name = "TotaleSaldato"
        Me.TotaleSaldato.ReadOnly = True
        '
        'TotaleSaldoResiduo
        '
        Me.TotaleSaldoResiduo.DataPropertyName = "TotaleSaldoResiduo"
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = "0"
        Me.TotaleSaldoResiduo.DefaultCellStyle = DataGridViewCellStyle14
        Me.TotaleSaldoResiduo.HeaderText = "Tot.Saldo Residuo"
        Me.TotaleSaldoResiduo.Name = "TotaleSaldoResiduo"
        Me.TotaleSaldoResiduo.ReadOnly = True
        Me.TotaleSaldoResiduo.Width = 120
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblDDTNonInclusi)
        Me.Panel3.Controls.Add(Me.dgDoc)
        Me.Panel3.Location = New System.Drawing.Point(6, 148)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(488, 298)
        Me.Panel3.TabIndex = 618
        '
        'lblDDTNonInclusi
        '
        Me.lblDDTNonInclusi.AutoSize = True
        Me.lblDDTNonInclusi.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDDTNonInclusi.ForeColor = System.Drawing.Color.White
        Me.lblDDTNonInclusi.Location = New System.Drawing.Point(6, 2)
        Me.lblDDTNonInclusi.Name = "lblDDTNonInclusi"
        Me.lblDDTNonInclusi.Size = New System.Drawing.Size(257, 17)
        Me.lblDDTNonInclusi.TabIndex = 487
        Me.lblDDTNonInclusi.Text = "ELENCO FATTURE EMESSE PER IL CLIENTE"
        '
        'lnkOggi1
        '
        Me.lnkOggi1.AutoSize = True
        Me.lnkOggi1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkOggi1.Location = New System.Drawing.Point(109, 36)
        Me.lnkOggi1.Name = "lnkOggi1"
        Me.lnkOggi1.Size = New System.Drawing.Size(77, 13)
        Me.lnkOggi1.TabIndex = 507
        Me.lnkOggi1.TabStop = True
        Me.lnkOggi1.Text = "Imposta Oggi"
        '
        'dteDataFine
        '
        Me.dteDataFine.CalendarFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataFine.Location = New System.Drawing.Point(172, 13)
        Me.dteDataFine.Name = "dteDataFine"
        Me.dteDataFine.Size = New System.Drawing.Size(98, 22)
        Me.dteDataFine.TabIndex = 564
        '
        'dteDataInizio
        '
        Me.dteDataInizio.CalendarFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataInizio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataInizio.Location = New System.Drawing.Point(36, 13)
        Me.dteDataInizio.Name = "dteDataInizio"
        Me.dteDataInizio.Size = New System.Drawing.Size(103, 22)
        Me.dteDataInizio.TabIndex = 563
        '
        'opzDate
        '
        Me.opzDate.AutoSize = True
        Me.opzDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.opzDate.Location = New System.Drawing.Point(413, 27)
        Me.opzDate.Name = "opzDate"
        Me.opzDate.Size = New System.Drawing.Size(100, 17)
        Me.opzDate.TabIndex = 505
        Me.opzDate.Text = "Cerca per Date"
        Me.opzDate.UseVisualStyleBackColor = True
        '
        'opzAdOggi
        '
        Me.opzAdOggi.AutoSize = True
        Me.opzAdOggi.BackColor = System.Drawing.Color.Transparent
        Me.opzAdOggi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAdOggi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzAdOggi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzAdOggi.Location = New System.Drawing.Point(129, 27)
        Me.opzAdOggi.Name = "opzAdOggi"
        Me.opzAdOggi.Size = New System.Drawing.Size(93, 17)
        Me.opzAdOggi.TabIndex = 504
        Me.opzAdOggi.Text = "Fino ad Oggi"
        Me.opzAdOggi.UseVisualStyleBackColor = False
        '
        'lblImportoOperazione
        '
        Me.lblImportoOperazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblImportoOperazione.AutoSize = True
        Me.lblImportoOperazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImportoOperazione.Location = New System.Drawing.Point(736, 9)
        Me.lblImportoOperazione.Name = "lblImportoOperazione"
        Me.lblImportoOperazione.Size = New System.Drawing.Size(101, 13)
        Me.lblImportoOperazione.TabIndex = 622
        Me.lblImportoOperazione.Text = "Totale da Stornare"
        '
        'txtIDNotaAccredito
        '
        Me.txtIDNotaAccredito.BackColor = System.Drawing.SystemColors.Info
        Me.txtIDNotaAccredito.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDNotaAccredito.ForeColor = System.Drawing.Color.Black
        Me.txtIDNotaAccredito.Location = New System.Drawing.Point(198, 50)
        Me.txtIDNotaAccredito.Name = "txtIDNotaAccredito"
        Me.txtIDNotaAccredito.ReadOnly = True
        Me.txtIDNotaAccredito.Size = New System.Drawing.Size(49, 22)
        Me.txtIDNotaAccredito.TabIndex = 623
        Me.txtIDNotaAccredito.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(131, 53)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 624
        Me.Label14.Text = "IDnotaAcc"
        Me.Label14.Visible = False
        '
        'txtDescrizioneNotaAccredito
        '
        Me.txtDescrizioneNotaAccredito.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtDescrizioneNotaAccredito.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizioneNotaAccredito.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDescrizioneNotaAccredito.Location = New System.Drawing.Point(4, 72)
        Me.txtDescrizioneNotaAccredito.Name = "txtDescrizioneNotaAccredito"
        Me.txtDescrizioneNotaAccredito.ReadOnly = True
        Me.txtDescrizioneNotaAccredito.Size = New System.Drawing.Size(423, 22)
        Me.txtDescrizioneNotaAccredito.TabIndex = 627
        Me.txtDescrizioneNotaAccredito.Text = "Descrizione Nota Accredito"
        '
        'dteDataPagamento
        '
        Me.dteDataPagamento.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dteDataPagamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataPagamento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataPagamento.Location = New System.Drawing.Point(796, 21)
        Me.dteDataPagamento.Name = "dteDataPagamento"
        Me.dteDataPagamento.Size = New System.Drawing.Size(94, 23)
        Me.dteDataPagamento.TabIndex = 637
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(793, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 13)
        Me.Label7.TabIndex = 638
        Me.Label7.Text = "Data Pagamento"
        '
        'lnkAnnullaBanca
        '
        Me.lnkAnnullaBanca.AutoSize = True
        Me.lnkAnnullaBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAnnullaBanca.Location = New System.Drawing.Point(190, 8)
        Me.lnkAnnullaBanca.Name = "lnkAnnullaBanca"
        Me.lnkAnnullaBanca.Size = New System.Drawing.Size(50, 13)
        Me.lnkAnnullaBanca.TabIndex = 653
        Me.lnkAnnullaBanca.TabStop = True
        Me.lnkAnnullaBanca.Text = "Cancella"
        '
        'txtIDBancaNs
        '
        Me.txtIDBancaNs.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDBancaNs.Location = New System.Drawing.Point(123, 3)
        Me.txtIDBancaNs.Name = "txtIDBancaNs"
        Me.txtIDBancaNs.Size = New System.Drawing.Size(51, 22)
        Me.txtIDBancaNs.TabIndex = 652
        Me.txtIDBancaNs.Visible = False
        '
        'btnBanca
        '
        Me.btnBanca.BackColor = System.Drawing.Color.GhostWhite
        Me.btnBanca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBanca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBanca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBanca.Image = My.Resources.Resources.w10_search_25px
        Me.btnBanca.Location = New System.Drawing.Point(241, 17)
        Me.btnBanca.Name = "btnBanca"
        Me.btnBanca.Size = New System.Drawing.Size(30, 30)
        Me.btnBanca.TabIndex = 651
        Me.btnBanca.UseVisualStyleBackColor = False
        '
        'lblBancaRifAzienda
        '
        Me.lblBancaRifAzienda.AutoSize = True
        Me.lblBancaRifAzienda.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBancaRifAzienda.Location = New System.Drawing.Point(4, 6)
        Me.lblBancaRifAzienda.Name = "lblBancaRifAzienda"
        Me.lblBancaRifAzienda.Size = New System.Drawing.Size(116, 13)
        Me.lblBancaRifAzienda.TabIndex = 649
        Me.lblBancaRifAzienda.Text = "Banca Rif. ns Azienda"
        '
        'cmbNsBanca
        '
        Me.cmbNsBanca.BackColor = System.Drawing.Color.Lavender
        Me.cmbNsBanca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbNsBanca.DisplayMember = "descrizione"
        Me.cmbNsBanca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNsBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNsBanca.FormattingEnabled = True
        Me.cmbNsBanca.Location = New System.Drawing.Point(5, 22)
        Me.cmbNsBanca.Name = "cmbNsBanca"
        Me.cmbNsBanca.Size = New System.Drawing.Size(233, 21)
        Me.cmbNsBanca.TabIndex = 650
        Me.cmbNsBanca.ValueMember = "IDModPagamento"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(435, 56)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 13)
        Me.Label21.TabIndex = 667
        Me.Label21.Text = "Tot. Nota Accr."
        '
        'txtTotImpNC
        '
        Me.txtTotImpNC.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtTotImpNC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotImpNC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTotImpNC.Location = New System.Drawing.Point(433, 72)
        Me.txtTotImpNC.Name = "txtTotImpNC"
        Me.txtTotImpNC.ReadOnly = True
        Me.txtTotImpNC.Size = New System.Drawing.Size(104, 23)
        Me.txtTotImpNC.TabIndex = 666
        Me.txtTotImpNC.Text = "0,00"
        Me.txtTotImpNC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtImportoRata
        '
        Me.txtImportoRata.BackColor = System.Drawing.SystemColors.Window
        Me.txtImportoRata.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImportoRata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtImportoRata.Location = New System.Drawing.Point(362, 49)
        Me.txtImportoRata.Name = "txtImportoRata"
        Me.txtImportoRata.Size = New System.Drawing.Size(56, 22)
        Me.txtImportoRata.TabIndex = 664
        Me.txtImportoRata.Text = "0,00"
        Me.txtImportoRata.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(274, 53)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 13)
        Me.Label12.TabIndex = 665
        Me.Label12.Text = "Importo Rata "
        Me.Label12.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(910, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 13)
        Me.Label20.TabIndex = 656
        Me.Label20.Text = "Data Scadenza"
        '
        'dteDataScadenza
        '
        Me.dteDataScadenza.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataScadenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dteDataScadenza.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataScadenza.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataScadenza.Location = New System.Drawing.Point(913, 21)
        Me.dteDataScadenza.Name = "dteDataScadenza"
        Me.dteDataScadenza.Size = New System.Drawing.Size(100, 23)
        Me.dteDataScadenza.TabIndex = 655
        '
        'txtdescrBancaNs
        '
        Me.txtdescrBancaNs.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdescrBancaNs.Location = New System.Drawing.Point(4, 52)
        Me.txtdescrBancaNs.Name = "txtdescrBancaNs"
        Me.txtdescrBancaNs.ReadOnly = True
        Me.txtdescrBancaNs.Size = New System.Drawing.Size(94, 22)
        Me.txtdescrBancaNs.TabIndex = 654
        Me.txtdescrBancaNs.Visible = False
        '
        'lnkSaldaRata
        '
        Me.lnkSaldaRata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkSaldaRata.AutoSize = True
        Me.lnkSaldaRata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSaldaRata.Location = New System.Drawing.Point(905, 8)
        Me.lnkSaldaRata.Name = "lnkSaldaRata"
        Me.lnkSaldaRata.Size = New System.Drawing.Size(121, 13)
        Me.lnkSaldaRata.TabIndex = 657
        Me.lnkSaldaRata.TabStop = True
        Me.lnkSaldaRata.Text = "Vis.Residuo da Stornare"
        '
        'opzScadenza
        '
        Me.opzScadenza.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opzScadenza.AutoSize = True
        Me.opzScadenza.BackColor = System.Drawing.Color.Transparent
        Me.opzScadenza.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.opzScadenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzScadenza.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzScadenza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzScadenza.Location = New System.Drawing.Point(952, 55)
        Me.opzScadenza.Name = "opzScadenza"
        Me.opzScadenza.Size = New System.Drawing.Size(73, 17)
        Me.opzScadenza.TabIndex = 661
        Me.opzScadenza.Text = "Scadenza"
        Me.opzScadenza.UseVisualStyleBackColor = False
        '
        'opzPagamento
        '
        Me.opzPagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opzPagamento.AutoSize = True
        Me.opzPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzPagamento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzPagamento.Location = New System.Drawing.Point(862, 55)
        Me.opzPagamento.Name = "opzPagamento"
        Me.opzPagamento.Size = New System.Drawing.Size(83, 17)
        Me.opzPagamento.TabIndex = 662
        Me.opzPagamento.Text = "Pagamento"
        Me.opzPagamento.UseVisualStyleBackColor = True
        '
        'opzStorno
        '
        Me.opzStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opzStorno.AutoSize = True
        Me.opzStorno.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzStorno.Checked = True
        Me.opzStorno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzStorno.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzStorno.ForeColor = System.Drawing.Color.White
        Me.opzStorno.Location = New System.Drawing.Point(742, 55)
        Me.opzStorno.Name = "opzStorno"
        Me.opzStorno.Size = New System.Drawing.Size(113, 17)
        Me.opzStorno.TabIndex = 663
        Me.opzStorno.TabStop = True
        Me.opzStorno.Text = "Storno In Fattura"
        Me.opzStorno.UseVisualStyleBackColor = False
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
        Me.btnElimina.Image = My.Resources.Resources.w10_trash_22px
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnElimina.Location = New System.Drawing.Point(381, 263)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(150, 30)
        Me.btnElimina.TabIndex = 666
        Me.btnElimina.Text = "Elimina selezionato"
        Me.btnElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnElimina.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.txtImportoOperazione)
        Me.Panel4.Controls.Add(Me.txtCliente)
        Me.Panel4.Controls.Add(Me.Label74)
        Me.Panel4.Controls.Add(Me.txtIDCliente)
        Me.Panel4.Controls.Add(Me.opzPagamento)
        Me.Panel4.Controls.Add(Me.lblImportoOperazione)
        Me.Panel4.Controls.Add(Me.lnkSaldaRata)
        Me.Panel4.Controls.Add(Me.opzScadenza)
        Me.Panel4.Controls.Add(Me.opzStorno)
        Me.Panel4.Location = New System.Drawing.Point(6, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1032, 76)
        Me.Panel4.TabIndex = 667
        '
        'txtImportoOperazione
        '
        Me.txtImportoOperazione.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtImportoOperazione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtImportoOperazione.Location = New System.Drawing.Point(737, 24)
        Me.txtImportoOperazione.Name = "txtImportoOperazione"
        Me.txtImportoOperazione.Size = New System.Drawing.Size(288, 27)
        Me.txtImportoOperazione.TabIndex = 668
        Me.txtImportoOperazione.Text = "0,00"
        Me.txtImportoOperazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCliente
        '
        Me.txtCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCliente.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCliente.ForeColor = System.Drawing.Color.Black
        Me.txtCliente.Location = New System.Drawing.Point(6, 24)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(725, 27)
        Me.txtCliente.TabIndex = 730
        Me.txtCliente.Text = "Nominativo Cliente"
        Me.txtCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Location = New System.Drawing.Point(3, 9)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(190, 13)
        Me.Label74.TabIndex = 588
        Me.Label74.Text = "Cliente - Nominativo / Rag. Sociale  "
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.txtCerceXNumDoc)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Location = New System.Drawing.Point(6, 84)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(212, 60)
        Me.Panel6.TabIndex = 735
        '
        'txtCerceXNumDoc
        '
        Me.txtCerceXNumDoc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCerceXNumDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCerceXNumDoc.Location = New System.Drawing.Point(21, 28)
        Me.txtCerceXNumDoc.Name = "txtCerceXNumDoc"
        Me.txtCerceXNumDoc.Size = New System.Drawing.Size(154, 21)
        Me.txtCerceXNumDoc.TabIndex = 10
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(0, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(136, 15)
        Me.Label23.TabIndex = 734
        Me.Label23.Text = "Filtra per numero fattura"
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.opzAdOggi)
        Me.Panel7.Controls.Add(Me.opzDate)
        Me.Panel7.Controls.Add(Me.panDateRicerca)
        Me.Panel7.Controls.Add(Me.opzMeseCorrente)
        Me.Panel7.Controls.Add(Me.opzAnno)
        Me.Panel7.Controls.Add(Me.Label25)
        Me.Panel7.Controls.Add(Me.cmbAnno1)
        Me.Panel7.Location = New System.Drawing.Point(222, 84)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(816, 60)
        Me.Panel7.TabIndex = 736
        '
        'panDateRicerca
        '
        Me.panDateRicerca.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.panDateRicerca.Controls.Add(Me.Label6)
        Me.panDateRicerca.Controls.Add(Me.Label24)
        Me.panDateRicerca.Controls.Add(Me.lnkOggi1)
        Me.panDateRicerca.Controls.Add(Me.dteDataFine)
        Me.panDateRicerca.Controls.Add(Me.dteDataInizio)
        Me.panDateRicerca.Location = New System.Drawing.Point(519, 2)
        Me.panDateRicerca.Name = "panDateRicerca"
        Me.panDateRicerca.Size = New System.Drawing.Size(285, 55)
        Me.panDateRicerca.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(148, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 15)
        Me.Label6.TabIndex = 604
        Me.Label6.Text = "Al"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(5, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(29, 17)
        Me.Label24.TabIndex = 603
        Me.Label24.Text = "Dal"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'opzMeseCorrente
        '
        Me.opzMeseCorrente.AutoSize = True
        Me.opzMeseCorrente.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzMeseCorrente.Checked = True
        Me.opzMeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMeseCorrente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzMeseCorrente.ForeColor = System.Drawing.Color.White
        Me.opzMeseCorrente.Location = New System.Drawing.Point(6, 28)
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
        Me.opzAnno.Location = New System.Drawing.Point(243, 28)
        Me.opzAnno.Name = "opzAnno"
        Me.opzAnno.Size = New System.Drawing.Size(72, 17)
        Me.opzAnno.TabIndex = 3
        Me.opzAnno.Text = "Per Anno"
        Me.opzAnno.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, -1)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(77, 15)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Filtra periodo"
        '
        'cmbAnno1
        '
        Me.cmbAnno1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbAnno1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAnno1.FormattingEnabled = True
        Me.cmbAnno1.Items.AddRange(New Object() {"2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030"})
        Me.cmbAnno1.Location = New System.Drawing.Point(318, 26)
        Me.cmbAnno1.Name = "cmbAnno1"
        Me.cmbAnno1.Size = New System.Drawing.Size(78, 21)
        Me.cmbAnno1.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dgRatePagamenti)
        Me.Panel1.Controls.Add(Me.btnElimina)
        Me.Panel1.Location = New System.Drawing.Point(500, 148)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(538, 298)
        Me.Panel1.TabIndex = 737
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(278, 17)
        Me.Label1.TabIndex = 490
        Me.Label1.Text = "ELENCO PAGAMENTI FATTURA SELEZIONATA"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.txtSaldoResiduo)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.txtTotSaldato)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.txtImportoDoc)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.txtDescrizioneDOc)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.txtIDBancaNominativo)
        Me.Panel5.Controls.Add(Me.txtIDDoc)
        Me.Panel5.Controls.Add(Me.txtDataDoc)
        Me.Panel5.Controls.Add(Me.lblNominativoBancaRif)
        Me.Panel5.Controls.Add(Me.txtIDTipoDoc)
        Me.Panel5.Controls.Add(Me.txtBancaRif)
        Me.Panel5.Controls.Add(Me.btnbancaRifInformazioni)
        Me.Panel5.Location = New System.Drawing.Point(6, 450)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1032, 80)
        Me.Panel5.TabIndex = 738
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(271, 15)
        Me.Label2.TabIndex = 735
        Me.Label2.Text = "INFO DOCUMENTO SELEZIONATO DALL'ELENCO"
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackColor = System.Drawing.SystemColors.Control
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.txtNumDoc)
        Me.Panel8.Controls.Add(Me.Label21)
        Me.Panel8.Controls.Add(Me.cmbAccreditoIn)
        Me.Panel8.Controls.Add(Me.Label18)
        Me.Panel8.Controls.Add(Me.Label33)
        Me.Panel8.Controls.Add(Me.txtTotImpNC)
        Me.Panel8.Controls.Add(Me.cmbPagamento)
        Me.Panel8.Controls.Add(Me.Label20)
        Me.Panel8.Controls.Add(Me.txtImportoRata)
        Me.Panel8.Controls.Add(Me.Label3)
        Me.Panel8.Controls.Add(Me.txtIDRiga)
        Me.Panel8.Controls.Add(Me.dteDataScadenza)
        Me.Panel8.Controls.Add(Me.Label12)
        Me.Panel8.Controls.Add(Me.lnkAnnullaBanca)
        Me.Panel8.Controls.Add(Me.Label5)
        Me.Panel8.Controls.Add(Me.txtIDBancaNs)
        Me.Panel8.Controls.Add(Me.txtdescrBancaNs)
        Me.Panel8.Controls.Add(Me.txtIDPagamento)
        Me.Panel8.Controls.Add(Me.cmbNsBanca)
        Me.Panel8.Controls.Add(Me.txtDescrizioneNotaAccredito)
        Me.Panel8.Controls.Add(Me.Label4)
        Me.Panel8.Controls.Add(Me.btnBanca)
        Me.Panel8.Controls.Add(Me.txtIDNotaAccredito)
        Me.Panel8.Controls.Add(Me.Label7)
        Me.Panel8.Controls.Add(Me.lblBancaRifAzienda)
        Me.Panel8.Controls.Add(Me.Label14)
        Me.Panel8.Controls.Add(Me.dteDataPagamento)
        Me.Panel8.Location = New System.Drawing.Point(6, 530)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1032, 100)
        Me.Panel8.TabIndex = 739
        '
        'btnEseguiOperazione
        '
        Me.btnEseguiOperazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEseguiOperazione.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEseguiOperazione.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEseguiOperazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEseguiOperazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEseguiOperazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEseguiOperazione.ForeColor = System.Drawing.Color.Black
        Me.btnEseguiOperazione.Image = My.Resources.Resources.w10_file_invoice_dollar_32px
        Me.btnEseguiOperazione.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEseguiOperazione.Location = New System.Drawing.Point(791, 5)
        Me.btnEseguiOperazione.Name = "btnEseguiOperazione"
        Me.btnEseguiOperazione.Size = New System.Drawing.Size(125, 40)
        Me.btnEseguiOperazione.TabIndex = 8
        Me.btnEseguiOperazione.Text = "Storna fattura"
        Me.btnEseguiOperazione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEseguiOperazione.UseVisualStyleBackColor = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.ForeColor = System.Drawing.Color.Black
        Me.btnAnnulla.Image = My.Resources.Resources.win10_exit_32px
        Me.btnAnnulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnnulla.Location = New System.Drawing.Point(916, 5)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(110, 40)
        Me.btnAnnulla.TabIndex = 889
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'GroupOperazione
        '
        Me.GroupOperazione.AutoSize = True
        Me.GroupOperazione.Font = New System.Drawing.Font("Segoe UI", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupOperazione.ForeColor = System.Drawing.Color.White
        Me.GroupOperazione.Location = New System.Drawing.Point(33, 14)
        Me.GroupOperazione.Name = "GroupOperazione"
        Me.GroupOperazione.Size = New System.Drawing.Size(386, 20)
        Me.GroupOperazione.TabIndex = 890
        Me.GroupOperazione.Text = "Esegui operazione di storno sulla fattura selezionata"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel2.Controls.Add(Me.GroupOperazione)
        Me.Panel2.Controls.Add(Me.btnAnnulla)
        Me.Panel2.Controls.Add(Me.btnEseguiOperazione)
        Me.Panel2.Location = New System.Drawing.Point(6, 636)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1032, 50)
        Me.Panel2.TabIndex = 664
        '
        'Form_StornaInFatture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1043, 691)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_StornaInFatture"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione dei Pagamenti"
        CType(Me.dgRatePagamenti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.panDateRicerca.ResumeLayout(False)
        Me.panDateRicerca.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
