<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ElencoArtPerCLiente
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ElencoArtPerCLiente))
        Me.dgArtAssociati = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAnagrafica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_CodArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDcategorie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDCodiceIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prezzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Sconto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Sconto2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Sconto3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrezzoScontato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Abilita = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IDMagazzino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EliminaArtAssoc = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtQta = New System.Windows.Forms.TextBox()
        Me.lblQta = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnInserisci = New System.Windows.Forms.Button()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.lblFiltroDataUltimoPrezzo = New System.Windows.Forms.Label()
        Me.dtpFiltroDataUltimoPrezzoDa = New System.Windows.Forms.DateTimePicker()
        Me.chkUsaFiltroDataUltimoPrezzo = New System.Windows.Forms.CheckBox()
        Me.opzPrzEScAssociati = New System.Windows.Forms.RadioButton()
        Me.opzPrzListinoEScNominativo = New System.Windows.Forms.RadioButton()
        Me.opzUltimoPrezzoCliente = New System.Windows.Forms.RadioButton()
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
        Me.TextAndImageColumn1 = New ObveVik.TextAndImageColumn()
        Me.lblElencoArtAssociati = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBarcodeSearch = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescrizioneSearch = New System.Windows.Forms.TextBox()
        Me.txtCodArtSearch = New System.Windows.Forms.TextBox()
        Me.btnMostraTuttiArticoli = New System.Windows.Forms.Button()
        Me.lblInfoLimiteRecord = New System.Windows.Forms.Label()
        CType(Me.dgArtAssociati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgArtAssociati
        '
        Me.dgArtAssociati.AllowUserToAddRows = False
        Me.dgArtAssociati.AllowUserToDeleteRows = False
        Me.dgArtAssociati.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgArtAssociati.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgArtAssociati.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgArtAssociati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgArtAssociati.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.IDAnagrafica, Me.IDArticolo, Me.col_CodArticolo, Me.Descrizione, Me.UM, Me.IDcategorie, Me.IDCodiceIVA, Me.Prezzo, Me.col_Sconto1, Me.col_Sconto2, Me.col_Sconto3, Me.col_PrezzoScontato, Me.Abilita, Me.IDMagazzino, Me.EliminaArtAssoc})
        Me.dgArtAssociati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgArtAssociati.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgArtAssociati.Location = New System.Drawing.Point(5, 69)
        Me.dgArtAssociati.MultiSelect = False
        Me.dgArtAssociati.Name = "dgArtAssociati"
        Me.dgArtAssociati.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgArtAssociati.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgArtAssociati.RowHeadersVisible = False
        Me.dgArtAssociati.RowHeadersWidth = 4
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgArtAssociati.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgArtAssociati.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgArtAssociati.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgArtAssociati.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgArtAssociati.RowTemplate.Height = 20
        Me.dgArtAssociati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgArtAssociati.Size = New System.Drawing.Size(875, 329)
        Me.dgArtAssociati.TabIndex = 1
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.MinimumWidth = 6
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 125
        '
        'IDAnagrafica
        '
        Me.IDAnagrafica.DataPropertyName = "IDAnagrafica"
        Me.IDAnagrafica.HeaderText = "IDAnagrafica"
        Me.IDAnagrafica.MinimumWidth = 6
        Me.IDAnagrafica.Name = "IDAnagrafica"
        Me.IDAnagrafica.ReadOnly = True
        Me.IDAnagrafica.Visible = False
        Me.IDAnagrafica.Width = 125
        '
        'IDArticolo
        '
        Me.IDArticolo.DataPropertyName = "IDArticolo"
        Me.IDArticolo.HeaderText = "IDArticolo"
        Me.IDArticolo.MinimumWidth = 6
        Me.IDArticolo.Name = "IDArticolo"
        Me.IDArticolo.ReadOnly = True
        Me.IDArticolo.Visible = False
        Me.IDArticolo.Width = 125
        '
        'col_CodArticolo
        '
        Me.col_CodArticolo.DataPropertyName = "CodArticoloASS"
        Me.col_CodArticolo.HeaderText = "Cod. Art."
        Me.col_CodArticolo.MinimumWidth = 6
        Me.col_CodArticolo.Name = "col_CodArticolo"
        Me.col_CodArticolo.ReadOnly = True
        Me.col_CodArticolo.Width = 125
        '
        'Descrizione
        '
        Me.Descrizione.DataPropertyName = "Descrizione"
        Me.Descrizione.HeaderText = "Descrizione"
        Me.Descrizione.MinimumWidth = 6
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.ReadOnly = True
        Me.Descrizione.Width = 320
        '
        'UM
        '
        Me.UM.DataPropertyName = "UM"
        Me.UM.HeaderText = "UM"
        Me.UM.MinimumWidth = 6
        Me.UM.Name = "UM"
        Me.UM.ReadOnly = True
        Me.UM.Width = 50
        '
        'IDcategorie
        '
        Me.IDcategorie.DataPropertyName = "IDcategorie"
        Me.IDcategorie.HeaderText = "IDcategorie"
        Me.IDcategorie.MinimumWidth = 6
        Me.IDcategorie.Name = "IDcategorie"
        Me.IDcategorie.ReadOnly = True
        Me.IDcategorie.Visible = False
        Me.IDcategorie.Width = 80
        '
        'IDCodiceIVA
        '
        Me.IDCodiceIVA.DataPropertyName = "IDCodiceIVA"
        Me.IDCodiceIVA.HeaderText = "IDCodiceIVA"
        Me.IDCodiceIVA.MinimumWidth = 6
        Me.IDCodiceIVA.Name = "IDCodiceIVA"
        Me.IDCodiceIVA.ReadOnly = True
        Me.IDCodiceIVA.Visible = False
        Me.IDCodiceIVA.Width = 125
        '
        'Prezzo
        '
        Me.Prezzo.DataPropertyName = "Prezzo"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.Prezzo.DefaultCellStyle = DataGridViewCellStyle4
        Me.Prezzo.HeaderText = "Prezzo"
        Me.Prezzo.MinimumWidth = 6
        Me.Prezzo.Name = "Prezzo"
        Me.Prezzo.ReadOnly = True
        Me.Prezzo.Width = 70
        '
        'col_Sconto1
        '
        Me.col_Sconto1.DataPropertyName = "Sconto1ASS"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.col_Sconto1.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_Sconto1.HeaderText = "Sc.1"
        Me.col_Sconto1.MinimumWidth = 6
        Me.col_Sconto1.Name = "col_Sconto1"
        Me.col_Sconto1.ReadOnly = True
        Me.col_Sconto1.Width = 50
        '
        'col_Sconto2
        '
        Me.col_Sconto2.DataPropertyName = "Sconto2ASS"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.col_Sconto2.DefaultCellStyle = DataGridViewCellStyle6
        Me.col_Sconto2.HeaderText = "Sc.2"
        Me.col_Sconto2.MinimumWidth = 6
        Me.col_Sconto2.Name = "col_Sconto2"
        Me.col_Sconto2.ReadOnly = True
        Me.col_Sconto2.Width = 50
        '
        'col_Sconto3
        '
        Me.col_Sconto3.DataPropertyName = "Sconto3ASS"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.col_Sconto3.DefaultCellStyle = DataGridViewCellStyle7
        Me.col_Sconto3.HeaderText = "Sc.3"
        Me.col_Sconto3.MinimumWidth = 6
        Me.col_Sconto3.Name = "col_Sconto3"
        Me.col_Sconto3.ReadOnly = True
        Me.col_Sconto3.Width = 50
        '
        'col_PrezzoScontato
        '
        Me.col_PrezzoScontato.DataPropertyName = "PrezzoScontatoASS"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.col_PrezzoScontato.DefaultCellStyle = DataGridViewCellStyle8
        Me.col_PrezzoScontato.HeaderText = "Prezzo Scontato"
        Me.col_PrezzoScontato.MinimumWidth = 6
        Me.col_PrezzoScontato.Name = "col_PrezzoScontato"
        Me.col_PrezzoScontato.ReadOnly = True
        Me.col_PrezzoScontato.Width = 70
        '
        'Abilita
        '
        Me.Abilita.DataPropertyName = "Abilita"
        Me.Abilita.HeaderText = "Abilita"
        Me.Abilita.MinimumWidth = 6
        Me.Abilita.Name = "Abilita"
        Me.Abilita.ReadOnly = True
        Me.Abilita.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Abilita.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Abilita.Visible = False
        Me.Abilita.Width = 125
        '
        'IDMagazzino
        '
        Me.IDMagazzino.DataPropertyName = "IDMagazzino"
        Me.IDMagazzino.HeaderText = "IDMagazzino"
        Me.IDMagazzino.MinimumWidth = 6
        Me.IDMagazzino.Name = "IDMagazzino"
        Me.IDMagazzino.ReadOnly = True
        Me.IDMagazzino.Visible = False
        Me.IDMagazzino.Width = 125
        '
        'EliminaArtAssoc
        '
        Me.EliminaArtAssoc.HeaderText = "Elimina"
        Me.EliminaArtAssoc.Image = My.Resources.Resources.img_del_in_dg
        Me.EliminaArtAssoc.MinimumWidth = 6
        Me.EliminaArtAssoc.Name = "EliminaArtAssoc"
        Me.EliminaArtAssoc.ReadOnly = True
        Me.EliminaArtAssoc.Width = 80
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbMagazzino.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagazzino.DisplayMember = "Magazzino"
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(223, 24)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(305, 21)
        Me.cmbMagazzino.TabIndex = 545
        Me.cmbMagazzino.ValueMember = "IDMagazzino"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(222, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 13)
        Me.Label5.TabIndex = 546
        Me.Label5.Text = "Magazzino di riferimento"
        '
        'txtQta
        '
        Me.txtQta.AcceptsReturn = True
        Me.txtQta.AcceptsTab = True
        Me.txtQta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQta.BackColor = System.Drawing.Color.White
        Me.txtQta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQta.Location = New System.Drawing.Point(534, 24)
        Me.txtQta.Name = "txtQta"
        Me.txtQta.Size = New System.Drawing.Size(111, 22)
        Me.txtQta.TabIndex = 761
        Me.txtQta.Text = "1"
        Me.txtQta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblQta
        '
        Me.lblQta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQta.AutoSize = True
        Me.lblQta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQta.ForeColor = System.Drawing.Color.White
        Me.lblQta.Location = New System.Drawing.Point(527, 4)
        Me.lblQta.Name = "lblQta"
        Me.lblQta.Size = New System.Drawing.Size(104, 13)
        Me.lblQta.TabIndex = 762
        Me.lblQta.Text = "Seleziona Quantità"
        Me.lblQta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel2.Controls.Add(Me.btnAnnulla)
        Me.Panel2.Controls.Add(Me.btnInserisci)
        Me.Panel2.Controls.Add(Me.lblQta)
        Me.Panel2.Controls.Add(Me.txtQta)
        Me.Panel2.Controls.Add(Me.cmbMagazzino)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(5, 472)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(875, 60)
        Me.Panel2.TabIndex = 124
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.ForeColor = System.Drawing.Color.Black
        Me.btnAnnulla.Image = My.Resources.Resources.w10_return_32px
        Me.btnAnnulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnnulla.Location = New System.Drawing.Point(758, 12)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(110, 40)
        Me.btnAnnulla.TabIndex = 763
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'btnInserisci
        '
        Me.btnInserisci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInserisci.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInserisci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInserisci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInserisci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInserisci.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInserisci.ForeColor = System.Drawing.Color.Black
        Me.btnInserisci.Image = My.Resources.Resources.w10_add_32px
        Me.btnInserisci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInserisci.Location = New System.Drawing.Point(648, 12)
        Me.btnInserisci.Name = "btnInserisci"
        Me.btnInserisci.Size = New System.Drawing.Size(110, 40)
        Me.btnInserisci.TabIndex = 764
        Me.btnInserisci.Text = "Inserisci"
        Me.btnInserisci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInserisci.UseVisualStyleBackColor = False
        '
        'Panel19
        '
        Me.Panel19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel19.BackColor = System.Drawing.SystemColors.Info
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.lblFiltroDataUltimoPrezzo)
        Me.Panel19.Controls.Add(Me.dtpFiltroDataUltimoPrezzoDa)
        Me.Panel19.Controls.Add(Me.chkUsaFiltroDataUltimoPrezzo)
        Me.Panel19.Controls.Add(Me.opzPrzEScAssociati)
        Me.Panel19.Controls.Add(Me.opzPrzListinoEScNominativo)
        Me.Panel19.Controls.Add(Me.opzUltimoPrezzoCliente)
        Me.Panel19.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Panel19.Location = New System.Drawing.Point(5, 403)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(875, 66)
        Me.Panel19.TabIndex = 749
        '
        'lblFiltroDataUltimoPrezzo
        '
        Me.lblFiltroDataUltimoPrezzo.AutoSize = True
        Me.lblFiltroDataUltimoPrezzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiltroDataUltimoPrezzo.Location = New System.Drawing.Point(324, 44)
        Me.lblFiltroDataUltimoPrezzo.Name = "lblFiltroDataUltimoPrezzo"
        Me.lblFiltroDataUltimoPrezzo.Size = New System.Drawing.Size(288, 13)
        Me.lblFiltroDataUltimoPrezzo.TabIndex = 642
        Me.lblFiltroDataUltimoPrezzo.Text = "Solo per l'opzione ultimo prezzo cliente; disattivato di default"
        '
        'dtpFiltroDataUltimoPrezzoDa
        '
        Me.dtpFiltroDataUltimoPrezzoDa.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFiltroDataUltimoPrezzoDa.Location = New System.Drawing.Point(211, 40)
        Me.dtpFiltroDataUltimoPrezzoDa.Name = "dtpFiltroDataUltimoPrezzoDa"
        Me.dtpFiltroDataUltimoPrezzoDa.Size = New System.Drawing.Size(105, 22)
        Me.dtpFiltroDataUltimoPrezzoDa.TabIndex = 641
        '
        'chkUsaFiltroDataUltimoPrezzo
        '
        Me.chkUsaFiltroDataUltimoPrezzo.AutoSize = True
        Me.chkUsaFiltroDataUltimoPrezzo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkUsaFiltroDataUltimoPrezzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUsaFiltroDataUltimoPrezzo.Location = New System.Drawing.Point(11, 43)
        Me.chkUsaFiltroDataUltimoPrezzo.Name = "chkUsaFiltroDataUltimoPrezzo"
        Me.chkUsaFiltroDataUltimoPrezzo.Size = New System.Drawing.Size(181, 19)
        Me.chkUsaFiltroDataUltimoPrezzo.TabIndex = 640
        Me.chkUsaFiltroDataUltimoPrezzo.Text = "Limita ultimo prezzo da data"
        Me.chkUsaFiltroDataUltimoPrezzo.UseVisualStyleBackColor = True
        '
        'opzPrzEScAssociati
        '
        Me.opzPrzEScAssociati.AutoSize = True
        Me.opzPrzEScAssociati.Checked = True
        Me.opzPrzEScAssociati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzPrzEScAssociati.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzPrzEScAssociati.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzPrzEScAssociati.Location = New System.Drawing.Point(11, 16)
        Me.opzPrzEScAssociati.Name = "opzPrzEScAssociati"
        Me.opzPrzEScAssociati.Size = New System.Drawing.Size(211, 19)
        Me.opzPrzEScAssociati.TabIndex = 639
        Me.opzPrzEScAssociati.TabStop = True
        Me.opzPrzEScAssociati.Text = "Prezzo e sconti associati al cliente"
        Me.opzPrzEScAssociati.UseVisualStyleBackColor = True
        '
        'opzPrzListinoEScNominativo
        '
        Me.opzPrzListinoEScNominativo.AutoSize = True
        Me.opzPrzListinoEScNominativo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzPrzListinoEScNominativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzPrzListinoEScNominativo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzPrzListinoEScNominativo.Location = New System.Drawing.Point(239, 16)
        Me.opzPrzListinoEScNominativo.Name = "opzPrzListinoEScNominativo"
        Me.opzPrzListinoEScNominativo.Size = New System.Drawing.Size(259, 19)
        Me.opzPrzListinoEScNominativo.TabIndex = 637
        Me.opzPrzListinoEScNominativo.Text = "Prezzo di listino e sconti associati al cliente"
        Me.opzPrzListinoEScNominativo.UseVisualStyleBackColor = True
        '
        'opzUltimoPrezzoCliente
        '
        Me.opzUltimoPrezzoCliente.AutoSize = True
        Me.opzUltimoPrezzoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzUltimoPrezzoCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzUltimoPrezzoCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzUltimoPrezzoCliente.Location = New System.Drawing.Point(509, 16)
        Me.opzUltimoPrezzoCliente.Name = "opzUltimoPrezzoCliente"
        Me.opzUltimoPrezzoCliente.Size = New System.Drawing.Size(313, 19)
        Me.opzUltimoPrezzoCliente.TabIndex = 638
        Me.opzUltimoPrezzoCliente.Text = "Prezzo e sconti applicati nell'ultima fattura del cliente"
        Me.opzUltimoPrezzoCliente.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 125
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "IDAnagrafica"
        Me.DataGridViewTextBoxColumn2.HeaderText = "IDAnagrafica"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 125
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "IDArticolo"
        Me.DataGridViewTextBoxColumn3.HeaderText = "IDArticolo"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 125
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "CodArticoloASS"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cod. Art."
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 125
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Descrizione"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "UM"
        Me.DataGridViewTextBoxColumn6.HeaderText = "UM"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "IDcategorie"
        Me.DataGridViewTextBoxColumn7.HeaderText = "IDcategorie"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 80
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "IDCodiceIVA"
        Me.DataGridViewTextBoxColumn8.HeaderText = "IDCodiceIVA"
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        Me.DataGridViewTextBoxColumn8.Width = 125
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Prezzo"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "0"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn9.HeaderText = "Prezzo"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 70
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Sconto1ASS"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = "0"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn10.HeaderText = "Sc.1"
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 50
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Sconto2ASS"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = "0"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn11.HeaderText = "Sc.2"
        Me.DataGridViewTextBoxColumn11.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 50
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Sconto3ASS"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn12.HeaderText = "Sc.3"
        Me.DataGridViewTextBoxColumn12.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 50
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "PrezzoScontatoASS"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn13.HeaderText = "Prezzo Scontato"
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 70
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "IDMagazzino"
        Me.DataGridViewTextBoxColumn14.HeaderText = "IDMagazzino"
        Me.DataGridViewTextBoxColumn14.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        Me.DataGridViewTextBoxColumn14.Width = 125
        '
        'TextAndImageColumn1
        '
        Me.TextAndImageColumn1.DataPropertyName = "IDMagazzino"
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.TextAndImageColumn1.DefaultCellStyle = DataGridViewCellStyle14
        Me.TextAndImageColumn1.HeaderText = "Elimina"
        Me.TextAndImageColumn1.Image = My.Resources.Resources.img_del_in_dg
        Me.TextAndImageColumn1.MinimumWidth = 6
        Me.TextAndImageColumn1.Name = "TextAndImageColumn1"
        Me.TextAndImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TextAndImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextAndImageColumn1.Width = 125
        '
        'lblElencoArtAssociati
        '
        Me.lblElencoArtAssociati.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblElencoArtAssociati.AutoSize = True
        Me.lblElencoArtAssociati.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElencoArtAssociati.Location = New System.Drawing.Point(12, 405)
        Me.lblElencoArtAssociati.Name = "lblElencoArtAssociati"
        Me.lblElencoArtAssociati.Size = New System.Drawing.Size(94, 13)
        Me.lblElencoArtAssociati.TabIndex = 1011
        Me.lblElencoArtAssociati.Text = "Articoli associati:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(154, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 1017
        Me.Label3.Text = "Barcode"
        '
        'txtBarcodeSearch
        '
        Me.txtBarcodeSearch.Location = New System.Drawing.Point(155, 27)
        Me.txtBarcodeSearch.Name = "txtBarcodeSearch"
        Me.txtBarcodeSearch.Size = New System.Drawing.Size(191, 22)
        Me.txtBarcodeSearch.TabIndex = 1016
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 1015
        Me.Label2.Text = "Cod. Articolo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(353, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 1014
        Me.Label1.Text = "Descrizione"
        '
        'txtDescrizioneSearch
        '
        Me.txtDescrizioneSearch.Location = New System.Drawing.Point(352, 27)
        Me.txtDescrizioneSearch.Name = "txtDescrizioneSearch"
        Me.txtDescrizioneSearch.Size = New System.Drawing.Size(432, 22)
        Me.txtDescrizioneSearch.TabIndex = 1013
        '
        'txtCodArtSearch
        '
        Me.txtCodArtSearch.Location = New System.Drawing.Point(7, 27)
        Me.txtCodArtSearch.Name = "txtCodArtSearch"
        Me.txtCodArtSearch.Size = New System.Drawing.Size(142, 22)
        Me.txtCodArtSearch.TabIndex = 1012
        '
        'btnMostraTuttiArticoli
        '
        Me.btnMostraTuttiArticoli.BackColor = System.Drawing.Color.GhostWhite
        Me.btnMostraTuttiArticoli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMostraTuttiArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMostraTuttiArticoli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMostraTuttiArticoli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMostraTuttiArticoli.ForeColor = System.Drawing.Color.Black
        Me.btnMostraTuttiArticoli.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMostraTuttiArticoli.Location = New System.Drawing.Point(790, 11)
        Me.btnMostraTuttiArticoli.Name = "btnMostraTuttiArticoli"
        Me.btnMostraTuttiArticoli.Size = New System.Drawing.Size(75, 40)
        Me.btnMostraTuttiArticoli.TabIndex = 1018
        Me.btnMostraTuttiArticoli.Text = "Mostra Tutti"
        Me.btnMostraTuttiArticoli.UseVisualStyleBackColor = False
        Me.btnMostraTuttiArticoli.Visible = False
        '
        'lblInfoLimiteRecord
        '
        Me.lblInfoLimiteRecord.AutoSize = True
        Me.lblInfoLimiteRecord.Location = New System.Drawing.Point(6, 52)
        Me.lblInfoLimiteRecord.Name = "lblInfoLimiteRecord"
        Me.lblInfoLimiteRecord.Size = New System.Drawing.Size(212, 13)
        Me.lblInfoLimiteRecord.TabIndex = 1019
        Me.lblInfoLimiteRecord.Text = "Visualizzati solo i primi articoli associati."
        Me.lblInfoLimiteRecord.Visible = False
        '
        'ElencoArtPerCLiente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(884, 535)
        Me.Controls.Add(Me.lblInfoLimiteRecord)
        Me.Controls.Add(Me.btnMostraTuttiArticoli)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtBarcodeSearch)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDescrizioneSearch)
        Me.Controls.Add(Me.txtCodArtSearch)
        Me.Controls.Add(Me.lblElencoArtAssociati)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.dgArtAssociati)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ElencoArtPerCLiente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Articoli con prezzi associati al Cliente"
        CType(Me.dgArtAssociati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbMagazzino As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtQta As TextBox
    Friend WithEvents lblQta As Label
    Friend WithEvents dgArtAssociati As DataGridView
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btnAnnulla As Button
    Friend WithEvents btnInserisci As Button
    Friend WithEvents Panel19 As Panel
    Friend WithEvents opzPrzEScAssociati As RadioButton
    Friend WithEvents opzPrzListinoEScNominativo As RadioButton
    Friend WithEvents opzUltimoPrezzoCliente As RadioButton
    Friend WithEvents chkUsaFiltroDataUltimoPrezzo As CheckBox
    Friend WithEvents dtpFiltroDataUltimoPrezzoDa As DateTimePicker
    Friend WithEvents lblFiltroDataUltimoPrezzo As Label
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents TextAndImageColumn1 As TextAndImageColumn
    Friend WithEvents lblElencoArtAssociati As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtBarcodeSearch As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtDescrizioneSearch As TextBox
    Friend WithEvents txtCodArtSearch As TextBox
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents IDAnagrafica As DataGridViewTextBoxColumn
    Friend WithEvents IDArticolo As DataGridViewTextBoxColumn
    Friend WithEvents col_CodArticolo As DataGridViewTextBoxColumn
    Friend WithEvents Descrizione As DataGridViewTextBoxColumn
    Friend WithEvents UM As DataGridViewTextBoxColumn
    Friend WithEvents IDcategorie As DataGridViewTextBoxColumn
    Friend WithEvents IDCodiceIVA As DataGridViewTextBoxColumn
    Friend WithEvents Prezzo As DataGridViewTextBoxColumn
    Friend WithEvents col_Sconto1 As DataGridViewTextBoxColumn
    Friend WithEvents col_Sconto2 As DataGridViewTextBoxColumn
    Friend WithEvents col_Sconto3 As DataGridViewTextBoxColumn
    Friend WithEvents col_PrezzoScontato As DataGridViewTextBoxColumn
    Friend WithEvents Abilita As DataGridViewCheckBoxColumn
    Friend WithEvents IDMagazzino As DataGridViewTextBoxColumn
    Friend WithEvents EliminaArtAssoc As DataGridViewImageColumn
    Friend WithEvents btnMostraTuttiArticoli As Button
    Friend WithEvents lblInfoLimiteRecord As Label
End Class
