Partial Class selezionaArt
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(selezionaArt))
        Me.dgArticolo = New System.Windows.Forms.DataGridView()
        Me.IDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._seleziona = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colDataUltimoCarico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodiceArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodiceArtSostituito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodiceMultiplo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDcategorie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_MarcaVeicolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_MarcaArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Qtà = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._PrzImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._PrzIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Sc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Sc2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Sc3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDCodiceIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrezzoFornitore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrezzoFornitoreIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrezzoListino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrezzoListinoIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ScForn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ScForn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ScForn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrzAcqScontato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrzAcqScontatoIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostoMedio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtàDisponibile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qtaminima = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_QtàOrdinata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.selezionato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UltimoFornitore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dettagli = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.txtQtaDaCar = New System.Windows.Forms.TextBox()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.lblTotArticoli = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblVisTuttiRecord = New System.Windows.Forms.Label()
        Me.dtePrimoCarico = New System.Windows.Forms.DateTimePicker()
        Me.btnSeleziona = New System.Windows.Forms.Button()
        Me.chkChiudiDopoInserimento = New System.Windows.Forms.CheckBox()
        Me.lnkDimCarattere = New System.Windows.Forms.LinkLabel()
        Me.LinkColonne = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblNumArtFiltrati = New System.Windows.Forms.Label()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.MnuUltimoFocus = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ImpostaComeUltimoFocusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncollaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtCodArticolo = New System.Windows.Forms.TextBox()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbCategoria = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIDCategoria = New System.Windows.Forms.TextBox()
        Me.opzCombinaFiltri = New System.Windows.Forms.CheckBox()
        Me.lblInsArticoloInOrdine = New System.Windows.Forms.LinkLabel()
        Me.cbsottoscorta = New System.Windows.Forms.CheckBox()
        Me.txtCodArticoloSost = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbTipologiaArticolo = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LinkAnnulla = New System.Windows.Forms.LinkLabel()
        Me.opzCheInizianoPer = New System.Windows.Forms.RadioButton()
        Me.opzCheContengono = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbMarcaArticolo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbMarcaVeicolo = New System.Windows.Forms.ComboBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.txtCodMultiplo = New System.Windows.Forms.TextBox()
        Me.txtUltimoFornitore = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.opzUgualeACodArt = New System.Windows.Forms.RadioButton()
        Me.chkInsManualeValori = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cbkPulisciCaselleDopoInserimento = New System.Windows.Forms.CheckBox()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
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
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkFiltraInTempoReale = New System.Windows.Forms.CheckBox()
        Me.lblInvioPerRicercaCodArt = New System.Windows.Forms.Label()
        Me.lblInvioPerRicercaDescr = New System.Windows.Forms.Label()
        CType(Me.dgArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MnuUltimoFocus.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgArticolo
        '
        Me.dgArticolo.AllowDrop = True
        Me.dgArticolo.AllowUserToAddRows = False
        Me.dgArticolo.AllowUserToDeleteRows = False
        Me.dgArticolo.AllowUserToOrderColumns = True
        Me.dgArticolo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgArticolo.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgArticolo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgArticolo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgArticolo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDArticolo, Me._seleziona, Me.colDataUltimoCarico, Me.CodiceArticolo, Me.CodiceArtSostituito, Me.CodiceMultiplo, Me.barcode, Me.IDcategorie, Me.col_MarcaVeicolo, Me.col_MarcaArticolo, Me.Descrizione, Me._Qtà, Me._PrzImp, Me._PrzIvato, Me._Sc1, Me._Sc2, Me._Sc3, Me.UM, Me.IDCodiceIva, Me.PrezzoFornitore, Me.PrezzoFornitoreIvato, Me.PrezzoListino, Me.PrezzoListinoIvato, Me.col_ScForn1, Me.col_ScForn2, Me.col_ScForn3, Me.col_PrzAcqScontato, Me.col_PrzAcqScontatoIvato, Me.CostoMedio, Me.QtàDisponibile, Me.qtaminima, Me.col_QtàOrdinata, Me.selezionato, Me.UltimoFornitore, Me.Dettagli})
        Me.dgArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgArticolo.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgArticolo.Location = New System.Drawing.Point(3, 168)
        Me.dgArticolo.MultiSelect = False
        Me.dgArticolo.Name = "dgArticolo"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgArticolo.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgArticolo.RowHeadersWidth = 25
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgArticolo.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgArticolo.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgArticolo.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgArticolo.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgArticolo.RowTemplate.Height = 25
        Me.dgArticolo.Size = New System.Drawing.Size(980, 336)
        Me.dgArticolo.TabIndex = 2
        '
        'IDArticolo
        '
        Me.IDArticolo.DataPropertyName = "IDArticolo"
        Me.IDArticolo.HeaderText = "IDArticolo"
        Me.IDArticolo.Name = "IDArticolo"
        Me.IDArticolo.Visible = False
        Me.IDArticolo.Width = 70
        '
        '_seleziona
        '
        Me._seleziona.DataPropertyName = "_seleziona"
        Me._seleziona.HeaderText = ""
        Me._seleziona.MinimumWidth = 20
        Me._seleziona.Name = "_seleziona"
        Me._seleziona.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me._seleziona.Width = 30
        '
        'colDataUltimoCarico
        '
        Me.colDataUltimoCarico.DataPropertyName = "DataUltimoCarico"
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colDataUltimoCarico.DefaultCellStyle = DataGridViewCellStyle4
        Me.colDataUltimoCarico.HeaderText = "Ultimo Carico"
        Me.colDataUltimoCarico.Name = "colDataUltimoCarico"
        Me.colDataUltimoCarico.ReadOnly = True
        Me.colDataUltimoCarico.Width = 80
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.DataPropertyName = "CodiceArticolo"
        Me.CodiceArticolo.HeaderText = "Cod.Articolo"
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.ReadOnly = True
        Me.CodiceArticolo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CodiceArticolo.Width = 110
        '
        'CodiceArtSostituito
        '
        Me.CodiceArtSostituito.DataPropertyName = "CodiceArtSostituito"
        Me.CodiceArtSostituito.HeaderText = "Cod.Art Sostituito"
        Me.CodiceArtSostituito.Name = "CodiceArtSostituito"
        Me.CodiceArtSostituito.Visible = False
        Me.CodiceArtSostituito.Width = 80
        '
        'CodiceMultiplo
        '
        Me.CodiceMultiplo.DataPropertyName = "CodiceMultiplo"
        Me.CodiceMultiplo.HeaderText = "Cod. Multiplo"
        Me.CodiceMultiplo.Name = "CodiceMultiplo"
        '
        'barcode
        '
        Me.barcode.DataPropertyName = "barcode"
        Me.barcode.HeaderText = "Barcode"
        Me.barcode.Name = "barcode"
        Me.barcode.ReadOnly = True
        '
        'IDcategorie
        '
        Me.IDcategorie.DataPropertyName = "IDcategorie"
        Me.IDcategorie.HeaderText = "IDcategorie"
        Me.IDcategorie.Name = "IDcategorie"
        Me.IDcategorie.ReadOnly = True
        Me.IDcategorie.Visible = False
        '
        'col_MarcaVeicolo
        '
        Me.col_MarcaVeicolo.DataPropertyName = "Marca"
        Me.col_MarcaVeicolo.HeaderText = "Marca"
        Me.col_MarcaVeicolo.Name = "col_MarcaVeicolo"
        Me.col_MarcaVeicolo.Visible = False
        '
        'col_MarcaArticolo
        '
        Me.col_MarcaArticolo.DataPropertyName = "MarcaArticolo"
        Me.col_MarcaArticolo.HeaderText = "Marca Articolo"
        Me.col_MarcaArticolo.Name = "col_MarcaArticolo"
        Me.col_MarcaArticolo.Visible = False
        '
        'Descrizione
        '
        Me.Descrizione.DataPropertyName = "Descrizione"
        Me.Descrizione.HeaderText = "Descrizione"
        Me.Descrizione.MinimumWidth = 100
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.ReadOnly = True
        Me.Descrizione.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Descrizione.Width = 300
        '
        '_Qtà
        '
        Me._Qtà.DataPropertyName = "_Qtà"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightCyan
        DataGridViewCellStyle5.Format = "N2"
        Me._Qtà.DefaultCellStyle = DataGridViewCellStyle5
        Me._Qtà.HeaderText = "Ins. Qtà"
        Me._Qtà.Name = "_Qtà"
        Me._Qtà.Visible = False
        Me._Qtà.Width = 60
        '
        '_PrzImp
        '
        Me._PrzImp.DataPropertyName = "_PrzImp"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._PrzImp.DefaultCellStyle = DataGridViewCellStyle6
        Me._PrzImp.HeaderText = "Ins. Prz. Unit."
        Me._PrzImp.Name = "_PrzImp"
        Me._PrzImp.Visible = False
        Me._PrzImp.Width = 80
        '
        '_PrzIvato
        '
        Me._PrzIvato.DataPropertyName = "_PrzIvato"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._PrzIvato.DefaultCellStyle = DataGridViewCellStyle7
        Me._PrzIvato.HeaderText = "Ins. Prz. Ivato"
        Me._PrzIvato.Name = "_PrzIvato"
        Me._PrzIvato.Visible = False
        Me._PrzIvato.Width = 80
        '
        '_Sc1
        '
        Me._Sc1.DataPropertyName = "_Sc1"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Sc1.DefaultCellStyle = DataGridViewCellStyle8
        Me._Sc1.HeaderText = "Ins. Sc1%"
        Me._Sc1.Name = "_Sc1"
        Me._Sc1.Visible = False
        Me._Sc1.Width = 60
        '
        '_Sc2
        '
        Me._Sc2.DataPropertyName = "_Sc2"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Sc2.DefaultCellStyle = DataGridViewCellStyle9
        Me._Sc2.HeaderText = "Ins. Sc2%"
        Me._Sc2.Name = "_Sc2"
        Me._Sc2.Visible = False
        Me._Sc2.Width = 60
        '
        '_Sc3
        '
        Me._Sc3.DataPropertyName = "_Sc3"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Sc3.DefaultCellStyle = DataGridViewCellStyle10
        Me._Sc3.HeaderText = "Ins. Sc3%"
        Me._Sc3.Name = "_Sc3"
        Me._Sc3.Visible = False
        Me._Sc3.Width = 60
        '
        'UM
        '
        Me.UM.DataPropertyName = "UM"
        Me.UM.HeaderText = "UM"
        Me.UM.Name = "UM"
        Me.UM.ReadOnly = True
        Me.UM.Visible = False
        '
        'IDCodiceIva
        '
        Me.IDCodiceIva.DataPropertyName = "IDCodiceIva"
        Me.IDCodiceIva.HeaderText = "IDCodiceIva"
        Me.IDCodiceIva.Name = "IDCodiceIva"
        Me.IDCodiceIva.Visible = False
        '
        'PrezzoFornitore
        '
        Me.PrezzoFornitore.DataPropertyName = "PrezzoFornitore"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = "0"
        Me.PrezzoFornitore.DefaultCellStyle = DataGridViewCellStyle11
        Me.PrezzoFornitore.HeaderText = "Prz. Listino Costrutt. (iva escl.)"
        Me.PrezzoFornitore.Name = "PrezzoFornitore"
        Me.PrezzoFornitore.ReadOnly = True
        Me.PrezzoFornitore.Width = 120
        '
        'PrezzoFornitoreIvato
        '
        Me.PrezzoFornitoreIvato.DataPropertyName = "PrezzoFornitoreIvato"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0"
        Me.PrezzoFornitoreIvato.DefaultCellStyle = DataGridViewCellStyle12
        Me.PrezzoFornitoreIvato.HeaderText = "Prz. Listino Costrutt. (Ivato)"
        Me.PrezzoFornitoreIvato.Name = "PrezzoFornitoreIvato"
        Me.PrezzoFornitoreIvato.ReadOnly = True
        Me.PrezzoFornitoreIvato.Width = 120
        '
        'PrezzoListino
        '
        Me.PrezzoListino.DataPropertyName = "PrezzoListino"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.PrezzoListino.DefaultCellStyle = DataGridViewCellStyle13
        Me.PrezzoListino.HeaderText = "PrezzoListino"
        Me.PrezzoListino.Name = "PrezzoListino"
        Me.PrezzoListino.ReadOnly = True
        Me.PrezzoListino.Width = 80
        '
        'PrezzoListinoIvato
        '
        Me.PrezzoListinoIvato.DataPropertyName = "PrezzoListinoIvato"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = "0"
        Me.PrezzoListinoIvato.DefaultCellStyle = DataGridViewCellStyle14
        Me.PrezzoListinoIvato.HeaderText = "PrezzoListinoIvato"
        Me.PrezzoListinoIvato.Name = "PrezzoListinoIvato"
        Me.PrezzoListinoIvato.ReadOnly = True
        Me.PrezzoListinoIvato.Width = 80
        '
        'col_ScForn1
        '
        Me.col_ScForn1.DataPropertyName = "Sc1Forn"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.col_ScForn1.DefaultCellStyle = DataGridViewCellStyle15
        Me.col_ScForn1.HeaderText = "%Sc1 Forn."
        Me.col_ScForn1.Name = "col_ScForn1"
        Me.col_ScForn1.ReadOnly = True
        '
        'col_ScForn2
        '
        Me.col_ScForn2.DataPropertyName = "Sc2Forn"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.col_ScForn2.DefaultCellStyle = DataGridViewCellStyle16
        Me.col_ScForn2.HeaderText = "%Sc2 Forn."
        Me.col_ScForn2.Name = "col_ScForn2"
        Me.col_ScForn2.ReadOnly = True
        '
        'col_ScForn3
        '
        Me.col_ScForn3.DataPropertyName = "Sc3Forn"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.col_ScForn3.DefaultCellStyle = DataGridViewCellStyle17
        Me.col_ScForn3.HeaderText = "%Sc3 Forn."
        Me.col_ScForn3.Name = "col_ScForn3"
        Me.col_ScForn3.ReadOnly = True
        '
        'col_PrzAcqScontato
        '
        Me.col_PrzAcqScontato.DataPropertyName = "PrzAcqScontato"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.col_PrzAcqScontato.DefaultCellStyle = DataGridViewCellStyle18
        Me.col_PrzAcqScontato.HeaderText = "Prz. Acq. Scontato"
        Me.col_PrzAcqScontato.Name = "col_PrzAcqScontato"
        Me.col_PrzAcqScontato.ReadOnly = True
        '
        'col_PrzAcqScontatoIvato
        '
        Me.col_PrzAcqScontatoIvato.DataPropertyName = "PrzAcqScontatoIvato"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.col_PrzAcqScontatoIvato.DefaultCellStyle = DataGridViewCellStyle19
        Me.col_PrzAcqScontatoIvato.HeaderText = "Prz. Acq. ScontatoIvato"
        Me.col_PrzAcqScontatoIvato.Name = "col_PrzAcqScontatoIvato"
        Me.col_PrzAcqScontatoIvato.ReadOnly = True
        '
        'CostoMedio
        '
        Me.CostoMedio.DataPropertyName = "CostoMedio"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = "0"
        Me.CostoMedio.DefaultCellStyle = DataGridViewCellStyle20
        Me.CostoMedio.HeaderText = "Costo Medio"
        Me.CostoMedio.Name = "CostoMedio"
        Me.CostoMedio.ReadOnly = True
        Me.CostoMedio.Visible = False
        '
        'QtàDisponibile
        '
        Me.QtàDisponibile.DataPropertyName = "QtàDisponibile"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = "0"
        Me.QtàDisponibile.DefaultCellStyle = DataGridViewCellStyle21
        Me.QtàDisponibile.HeaderText = "Quantità Disponibile"
        Me.QtàDisponibile.MinimumWidth = 30
        Me.QtàDisponibile.Name = "QtàDisponibile"
        Me.QtàDisponibile.ReadOnly = True
        Me.QtàDisponibile.Width = 80
        '
        'qtaminima
        '
        Me.qtaminima.DataPropertyName = "QtàMinima"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Blue
        Me.qtaminima.DefaultCellStyle = DataGridViewCellStyle22
        Me.qtaminima.HeaderText = "Quantità Minima"
        Me.qtaminima.MinimumWidth = 30
        Me.qtaminima.Name = "qtaminima"
        Me.qtaminima.Width = 70
        '
        'col_QtàOrdinata
        '
        Me.col_QtàOrdinata.DataPropertyName = "QtàOrdinata"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.ControlLight
        Me.col_QtàOrdinata.DefaultCellStyle = DataGridViewCellStyle23
        Me.col_QtàOrdinata.HeaderText = "Quantità in Arrivo"
        Me.col_QtàOrdinata.Name = "col_QtàOrdinata"
        Me.col_QtàOrdinata.ReadOnly = True
        Me.col_QtàOrdinata.Visible = False
        Me.col_QtàOrdinata.Width = 80
        '
        'selezionato
        '
        Me.selezionato.DataPropertyName = "selezionato"
        Me.selezionato.HeaderText = "selezionato"
        Me.selezionato.Name = "selezionato"
        Me.selezionato.Visible = False
        '
        'UltimoFornitore
        '
        Me.UltimoFornitore.DataPropertyName = "UltimoFornitore"
        Me.UltimoFornitore.HeaderText = "Ultimo Fornitore"
        Me.UltimoFornitore.Name = "UltimoFornitore"
        Me.UltimoFornitore.Width = 150
        '
        'Dettagli
        '
        Me.Dettagli.ActiveLinkColor = System.Drawing.Color.Blue
        Me.Dettagli.HeaderText = "Dettagli"
        Me.Dettagli.Name = "Dettagli"
        Me.Dettagli.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dettagli.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Dettagli.Text = "Dettagli"
        Me.Dettagli.ToolTipText = "Dettagli"
        Me.Dettagli.UseColumnTextForLinkValue = True
        Me.Dettagli.VisitedLinkColor = System.Drawing.Color.Blue
        Me.Dettagli.Width = 80
        '
        'txtQtaDaCar
        '
        Me.txtQtaDaCar.Location = New System.Drawing.Point(367, 36)
        Me.txtQtaDaCar.Name = "txtQtaDaCar"
        Me.txtQtaDaCar.Size = New System.Drawing.Size(104, 22)
        Me.txtQtaDaCar.TabIndex = 2
        Me.txtQtaDaCar.Text = "1"
        Me.txtQtaDaCar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMagazzino.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMagazzino.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagazzino.DisplayMember = "categoria"
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(66, 34)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(290, 21)
        Me.cmbMagazzino.TabIndex = 447
        '
        'lblTotArticoli
        '
        Me.lblTotArticoli.BackColor = System.Drawing.Color.White
        Me.lblTotArticoli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotArticoli.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotArticoli.Location = New System.Drawing.Point(4, 21)
        Me.lblTotArticoli.Name = "lblTotArticoli"
        Me.lblTotArticoli.Size = New System.Drawing.Size(71, 19)
        Me.lblTotArticoli.TabIndex = 10
        Me.lblTotArticoli.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(4, 7)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 13)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "N° Tot. Articoli"
        '
        'lblVisTuttiRecord
        '
        Me.lblVisTuttiRecord.AutoSize = True
        Me.lblVisTuttiRecord.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVisTuttiRecord.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisTuttiRecord.ForeColor = System.Drawing.Color.Navy
        Me.lblVisTuttiRecord.Location = New System.Drawing.Point(486, 57)
        Me.lblVisTuttiRecord.Name = "lblVisTuttiRecord"
        Me.lblVisTuttiRecord.Size = New System.Drawing.Size(74, 13)
        Me.lblVisTuttiRecord.TabIndex = 590
        Me.lblVisTuttiRecord.Text = "Cancella filtri"
        '
        'dtePrimoCarico
        '
        Me.dtePrimoCarico.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtePrimoCarico.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtePrimoCarico.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtePrimoCarico.Location = New System.Drawing.Point(643, 3)
        Me.dtePrimoCarico.Name = "dtePrimoCarico"
        Me.dtePrimoCarico.Size = New System.Drawing.Size(48, 22)
        Me.dtePrimoCarico.TabIndex = 449
        Me.dtePrimoCarico.Visible = False
        '
        'btnSeleziona
        '
        Me.btnSeleziona.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSeleziona.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSeleziona.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSeleziona.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSeleziona.ForeColor = System.Drawing.Color.Black
        Me.btnSeleziona.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSeleziona.Location = New System.Drawing.Point(8, 20)
        Me.btnSeleziona.Name = "btnSeleziona"
        Me.btnSeleziona.Size = New System.Drawing.Size(51, 34)
        Me.btnSeleziona.TabIndex = 498
        Me.btnSeleziona.Text = "OK"
        Me.btnSeleziona.UseVisualStyleBackColor = True
        Me.btnSeleziona.Visible = False
        '
        'chkChiudiDopoInserimento
        '
        Me.chkChiudiDopoInserimento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkChiudiDopoInserimento.AutoSize = True
        Me.chkChiudiDopoInserimento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkChiudiDopoInserimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChiudiDopoInserimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.chkChiudiDopoInserimento.Location = New System.Drawing.Point(713, 24)
        Me.chkChiudiDopoInserimento.Name = "chkChiudiDopoInserimento"
        Me.chkChiudiDopoInserimento.Size = New System.Drawing.Size(160, 19)
        Me.chkChiudiDopoInserimento.TabIndex = 740
        Me.chkChiudiDopoInserimento.Text = "Chiudi dopo inserimento"
        Me.chkChiudiDopoInserimento.UseVisualStyleBackColor = True
        '
        'lnkDimCarattere
        '
        Me.lnkDimCarattere.AutoSize = True
        Me.lnkDimCarattere.BackColor = System.Drawing.Color.Yellow
        Me.lnkDimCarattere.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDimCarattere.LinkColor = System.Drawing.Color.Navy
        Me.lnkDimCarattere.Location = New System.Drawing.Point(553, 4)
        Me.lnkDimCarattere.Name = "lnkDimCarattere"
        Me.lnkDimCarattere.Size = New System.Drawing.Size(95, 15)
        Me.lnkDimCarattere.TabIndex = 735
        Me.lnkDimCarattere.TabStop = True
        Me.lnkDimCarattere.Text = "Impost. Caratteri"
        '
        'LinkColonne
        '
        Me.LinkColonne.AutoSize = True
        Me.LinkColonne.BackColor = System.Drawing.Color.Yellow
        Me.LinkColonne.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkColonne.LinkColor = System.Drawing.Color.Navy
        Me.LinkColonne.Location = New System.Drawing.Point(553, 26)
        Me.LinkColonne.Name = "LinkColonne"
        Me.LinkColonne.Size = New System.Drawing.Size(131, 15)
        Me.LinkColonne.TabIndex = 734
        Me.LinkColonne.TabStop = True
        Me.LinkColonne.Text = "Visualizzazione colonne"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(88, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 13)
        Me.Label3.TabIndex = 591
        Me.Label3.Text = "N° Articoli Filtrati"
        '
        'lblNumArtFiltrati
        '
        Me.lblNumArtFiltrati.BackColor = System.Drawing.Color.White
        Me.lblNumArtFiltrati.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumArtFiltrati.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumArtFiltrati.Location = New System.Drawing.Point(88, 21)
        Me.lblNumArtFiltrati.Name = "lblNumArtFiltrati"
        Me.lblNumArtFiltrati.Size = New System.Drawing.Size(83, 19)
        Me.lblNumArtFiltrati.TabIndex = 592
        Me.lblNumArtFiltrati.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDescrizione
        '
        Me.txtDescrizione.ContextMenuStrip = Me.MnuUltimoFocus
        Me.txtDescrizione.Location = New System.Drawing.Point(271, 72)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(289, 22)
        Me.txtDescrizione.TabIndex = 2
        '
        'MnuUltimoFocus
        '
        Me.MnuUltimoFocus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImpostaComeUltimoFocusToolStripMenuItem, Me.CopiaToolStripMenuItem, Me.IncollaToolStripMenuItem})
        Me.MnuUltimoFocus.Name = "MnuUltimoFocus"
        Me.MnuUltimoFocus.Size = New System.Drawing.Size(221, 70)
        '
        'ImpostaComeUltimoFocusToolStripMenuItem
        '
        Me.ImpostaComeUltimoFocusToolStripMenuItem.BackColor = System.Drawing.SystemColors.Info
        Me.ImpostaComeUltimoFocusToolStripMenuItem.Image = My.Resources.Resources.text_cursor_24px
        Me.ImpostaComeUltimoFocusToolStripMenuItem.Name = "ImpostaComeUltimoFocusToolStripMenuItem"
        Me.ImpostaComeUltimoFocusToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ImpostaComeUltimoFocusToolStripMenuItem.Text = "Imposta come ultimo focus"
        '
        'CopiaToolStripMenuItem
        '
        Me.CopiaToolStripMenuItem.BackColor = System.Drawing.SystemColors.Info
        Me.CopiaToolStripMenuItem.Image = My.Resources.Resources.copy_24px
        Me.CopiaToolStripMenuItem.Name = "CopiaToolStripMenuItem"
        Me.CopiaToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.CopiaToolStripMenuItem.Text = "Copia"
        '
        'IncollaToolStripMenuItem
        '
        Me.IncollaToolStripMenuItem.BackColor = System.Drawing.SystemColors.Info
        Me.IncollaToolStripMenuItem.Image = My.Resources.Resources.paste_24px
        Me.IncollaToolStripMenuItem.Name = "IncollaToolStripMenuItem"
        Me.IncollaToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.IncollaToolStripMenuItem.Text = "Incolla"
        '
        'txtCodArticolo
        '
        Me.txtCodArticolo.ContextMenuStrip = Me.MnuUltimoFocus
        Me.txtCodArticolo.Location = New System.Drawing.Point(144, 72)
        Me.txtCodArticolo.Name = "txtCodArticolo"
        Me.txtCodArticolo.Size = New System.Drawing.Size(121, 22)
        Me.txtCodArticolo.TabIndex = 1
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescr.Location = New System.Drawing.Point(271, 56)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Size = New System.Drawing.Size(66, 13)
        Me.lblDescr.TabIndex = 4
        Me.lblDescr.Text = "Descrizione"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(144, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Cod. Articolo"
        '
        'txtBarcode
        '
        Me.txtBarcode.ContextMenuStrip = Me.MnuUltimoFocus
        Me.txtBarcode.Location = New System.Drawing.Point(21, 72)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(116, 22)
        Me.txtBarcode.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(21, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 13)
        Me.Label14.TabIndex = 576
        Me.Label14.Text = "Codice a Barre"
        '
        'cmbCategoria
        '
        Me.cmbCategoria.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCategoria.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCategoria.ContextMenuStrip = Me.MnuUltimoFocus
        Me.cmbCategoria.FormattingEnabled = True
        Me.cmbCategoria.Location = New System.Drawing.Point(575, 73)
        Me.cmbCategoria.Name = "cmbCategoria"
        Me.cmbCategoria.Size = New System.Drawing.Size(184, 21)
        Me.cmbCategoria.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(575, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 588
        Me.Label2.Text = "Categoria"
        '
        'txtIDCategoria
        '
        Me.txtIDCategoria.Location = New System.Drawing.Point(698, 50)
        Me.txtIDCategoria.Name = "txtIDCategoria"
        Me.txtIDCategoria.Size = New System.Drawing.Size(53, 22)
        Me.txtIDCategoria.TabIndex = 589
        Me.txtIDCategoria.Visible = False
        '
        'opzCombinaFiltri
        '
        Me.opzCombinaFiltri.AutoSize = True
        Me.opzCombinaFiltri.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCombinaFiltri.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzCombinaFiltri.Location = New System.Drawing.Point(359, 56)
        Me.opzCombinaFiltri.Name = "opzCombinaFiltri"
        Me.opzCombinaFiltri.Size = New System.Drawing.Size(95, 17)
        Me.opzCombinaFiltri.TabIndex = 598
        Me.opzCombinaFiltri.Text = "CombinaFiltri"
        Me.opzCombinaFiltri.UseVisualStyleBackColor = True
        '
        'lblInsArticoloInOrdine
        '
        Me.lblInsArticoloInOrdine.AutoSize = True
        Me.lblInsArticoloInOrdine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblInsArticoloInOrdine.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInsArticoloInOrdine.LinkColor = System.Drawing.Color.Navy
        Me.lblInsArticoloInOrdine.Location = New System.Drawing.Point(389, 16)
        Me.lblInsArticoloInOrdine.Name = "lblInsArticoloInOrdine"
        Me.lblInsArticoloInOrdine.Size = New System.Drawing.Size(150, 15)
        Me.lblInsArticoloInOrdine.TabIndex = 599
        Me.lblInsArticoloInOrdine.TabStop = True
        Me.lblInsArticoloInOrdine.Text = "Annota Articoli da ordinare"
        '
        'cbsottoscorta
        '
        Me.cbsottoscorta.AutoSize = True
        Me.cbsottoscorta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbsottoscorta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbsottoscorta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.cbsottoscorta.Location = New System.Drawing.Point(193, 14)
        Me.cbsottoscorta.Name = "cbsottoscorta"
        Me.cbsottoscorta.Size = New System.Drawing.Size(180, 19)
        Me.cbsottoscorta.TabIndex = 600
        Me.cbsottoscorta.Text = "Visualizza Articoli Sottoscorta"
        Me.cbsottoscorta.UseVisualStyleBackColor = True
        '
        'txtCodArticoloSost
        '
        Me.txtCodArticoloSost.ContextMenuStrip = Me.MnuUltimoFocus
        Me.txtCodArticoloSost.Location = New System.Drawing.Point(21, 132)
        Me.txtCodArticoloSost.Name = "txtCodArticoloSost"
        Me.txtCodArticoloSost.Size = New System.Drawing.Size(116, 22)
        Me.txtCodArticoloSost.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 13)
        Me.Label6.TabIndex = 602
        Me.Label6.Text = "Cod. Articolo Sost."
        '
        'cmbTipologiaArticolo
        '
        Me.cmbTipologiaArticolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbTipologiaArticolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipologiaArticolo.ContextMenuStrip = Me.MnuUltimoFocus
        Me.cmbTipologiaArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipologiaArticolo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipologiaArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipologiaArticolo.FormattingEnabled = True
        Me.cmbTipologiaArticolo.Items.AddRange(New Object() {"Articolo con Magazzino", "Articolo Assemblato", "Articolo Con Lotti/Scadenze", "Articolo con Numero Seriale", "Articolo Taglie e Colori", "Articolo/Servizio Senza Magazzino", "Visualizza Tutti"})
        Me.cmbTipologiaArticolo.Location = New System.Drawing.Point(575, 133)
        Me.cmbTipologiaArticolo.Name = "cmbTipologiaArticolo"
        Me.cmbTipologiaArticolo.Size = New System.Drawing.Size(184, 21)
        Me.cmbTipologiaArticolo.TabIndex = 7
        Me.cmbTipologiaArticolo.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(575, 116)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(86, 13)
        Me.Label28.TabIndex = 737
        Me.Label28.Text = "Tipo di Articolo"
        '
        'LinkAnnulla
        '
        Me.LinkAnnulla.AutoSize = True
        Me.LinkAnnulla.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkAnnulla.Location = New System.Drawing.Point(682, 117)
        Me.LinkAnnulla.Name = "LinkAnnulla"
        Me.LinkAnnulla.Size = New System.Drawing.Size(77, 13)
        Me.LinkAnnulla.TabIndex = 738
        Me.LinkAnnulla.TabStop = True
        Me.LinkAnnulla.Text = "Annulla Filtro"
        '
        'opzCheInizianoPer
        '
        Me.opzCheInizianoPer.AutoSize = True
        Me.opzCheInizianoPer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCheInizianoPer.Location = New System.Drawing.Point(143, 27)
        Me.opzCheInizianoPer.Name = "opzCheInizianoPer"
        Me.opzCheInizianoPer.Size = New System.Drawing.Size(116, 17)
        Me.opzCheInizianoPer.TabIndex = 586
        Me.opzCheInizianoPer.Text = "che iniziano per..."
        Me.opzCheInizianoPer.UseVisualStyleBackColor = True
        '
        'opzCheContengono
        '
        Me.opzCheContengono.AutoSize = True
        Me.opzCheContengono.Checked = True
        Me.opzCheContengono.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCheContengono.Location = New System.Drawing.Point(17, 27)
        Me.opzCheContengono.Name = "opzCheContengono"
        Me.opzCheContengono.Size = New System.Drawing.Size(119, 17)
        Me.opzCheContengono.TabIndex = 587
        Me.opzCheContengono.TabStop = True
        Me.opzCheContengono.Text = "che contengono..."
        Me.opzCheContengono.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.SystemColors.Info
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lblInvioPerRicercaCodArt)
        Me.Panel4.Controls.Add(Me.lblInvioPerRicercaDescr)
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.cmbMarcaArticolo)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.cmbMarcaVeicolo)
        Me.Panel4.Controls.Add(Me.Label98)
        Me.Panel4.Controls.Add(Me.Label101)
        Me.Panel4.Controls.Add(Me.txtCodMultiplo)
        Me.Panel4.Controls.Add(Me.txtUltimoFornitore)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.opzUgualeACodArt)
        Me.Panel4.Controls.Add(Me.chkInsManualeValori)
        Me.Panel4.Controls.Add(Me.opzCheInizianoPer)
        Me.Panel4.Controls.Add(Me.cmbCategoria)
        Me.Panel4.Controls.Add(Me.txtIDCategoria)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.txtCodArticoloSost)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.cmbTipologiaArticolo)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.txtBarcode)
        Me.Panel4.Controls.Add(Me.LinkAnnulla)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.lblVisTuttiRecord)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.opzCheContengono)
        Me.Panel4.Controls.Add(Me.txtDescrizione)
        Me.Panel4.Controls.Add(Me.lblDescr)
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Controls.Add(Me.txtCodArticolo)
        Me.Panel4.Controls.Add(Me.opzCombinaFiltri)
        Me.Panel4.Controls.Add(Me.ShapeContainer1)
        Me.Panel4.Location = New System.Drawing.Point(3, 2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(980, 160)
        Me.Panel4.TabIndex = 500
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(21, 93)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 15)
        Me.Label9.TabIndex = 1015
        Me.Label9.Text = "+'Invio' per ricerca"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbMarcaArticolo
        '
        Me.cmbMarcaArticolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMarcaArticolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMarcaArticolo.ContextMenuStrip = Me.MnuUltimoFocus
        Me.cmbMarcaArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMarcaArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbMarcaArticolo.FormattingEnabled = True
        Me.cmbMarcaArticolo.Location = New System.Drawing.Point(777, 73)
        Me.cmbMarcaArticolo.Name = "cmbMarcaArticolo"
        Me.cmbMarcaArticolo.Size = New System.Drawing.Size(180, 21)
        Me.cmbMarcaArticolo.TabIndex = 1012
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(777, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 1013
        Me.Label1.Text = "Marca articolo"
        '
        'cmbMarcaVeicolo
        '
        Me.cmbMarcaVeicolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMarcaVeicolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMarcaVeicolo.ContextMenuStrip = Me.MnuUltimoFocus
        Me.cmbMarcaVeicolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMarcaVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarcaVeicolo.FormattingEnabled = True
        Me.cmbMarcaVeicolo.Location = New System.Drawing.Point(777, 133)
        Me.cmbMarcaVeicolo.Name = "cmbMarcaVeicolo"
        Me.cmbMarcaVeicolo.Size = New System.Drawing.Size(180, 21)
        Me.cmbMarcaVeicolo.TabIndex = 1006
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(777, 116)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(77, 13)
        Me.Label98.TabIndex = 1007
        Me.Label98.Text = "Marca veicolo"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(144, 116)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(78, 13)
        Me.Label101.TabIndex = 1005
        Me.Label101.Text = "Cod. Multiplo"
        '
        'txtCodMultiplo
        '
        Me.txtCodMultiplo.AcceptsReturn = True
        Me.txtCodMultiplo.AcceptsTab = True
        Me.txtCodMultiplo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodMultiplo.ContextMenuStrip = Me.MnuUltimoFocus
        Me.txtCodMultiplo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodMultiplo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodMultiplo.Location = New System.Drawing.Point(144, 132)
        Me.txtCodMultiplo.Name = "txtCodMultiplo"
        Me.txtCodMultiplo.Size = New System.Drawing.Size(121, 22)
        Me.txtCodMultiplo.TabIndex = 5
        Me.txtCodMultiplo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUltimoFornitore
        '
        Me.txtUltimoFornitore.ContextMenuStrip = Me.MnuUltimoFocus
        Me.txtUltimoFornitore.Location = New System.Drawing.Point(271, 132)
        Me.txtUltimoFornitore.Name = "txtUltimoFornitore"
        Me.txtUltimoFornitore.Size = New System.Drawing.Size(289, 22)
        Me.txtUltimoFornitore.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(271, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 745
        Me.Label4.Text = "Ultimo Fornitore"
        '
        'opzUgualeACodArt
        '
        Me.opzUgualeACodArt.AutoSize = True
        Me.opzUgualeACodArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzUgualeACodArt.Location = New System.Drawing.Point(266, 27)
        Me.opzUgualeACodArt.Name = "opzUgualeACodArt"
        Me.opzUgualeACodArt.Size = New System.Drawing.Size(79, 17)
        Me.opzUgualeACodArt.TabIndex = 743
        Me.opzUgualeACodArt.Text = "uguale a..."
        Me.opzUgualeACodArt.UseVisualStyleBackColor = True
        '
        'chkInsManualeValori
        '
        Me.chkInsManualeValori.AutoSize = True
        Me.chkInsManualeValori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkInsManualeValori.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInsManualeValori.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.chkInsManualeValori.Location = New System.Drawing.Point(829, 8)
        Me.chkInsManualeValori.Name = "chkInsManualeValori"
        Me.chkInsManualeValori.Size = New System.Drawing.Size(137, 30)
        Me.chkInsManualeValori.TabIndex = 742
        Me.chkInsManualeValori.Text = "Inserimento manuale:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Qtà, Prezzi, Sconti"
        Me.chkInsManualeValori.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Filtra voci"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(978, 158)
        Me.ShapeContainer1.TabIndex = 739
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 13
        Me.LineShape1.X2 = 965
        Me.LineShape1.Y1 = 47
        Me.LineShape1.Y2 = 47
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.Info
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cbkPulisciCaselleDopoInserimento)
        Me.Panel2.Controls.Add(Me.chkChiudiDopoInserimento)
        Me.Panel2.Controls.Add(Me.cbsottoscorta)
        Me.Panel2.Controls.Add(Me.LinkColonne)
        Me.Panel2.Controls.Add(Me.lnkDimCarattere)
        Me.Panel2.Controls.Add(Me.lblInsArticoloInOrdine)
        Me.Panel2.Controls.Add(Me.lblNumArtFiltrati)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.lblTotArticoli)
        Me.Panel2.Controls.Add(Me.ShapeContainer2)
        Me.Panel2.Location = New System.Drawing.Point(3, 504)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(982, 50)
        Me.Panel2.TabIndex = 736
        '
        'cbkPulisciCaselleDopoInserimento
        '
        Me.cbkPulisciCaselleDopoInserimento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbkPulisciCaselleDopoInserimento.AutoSize = True
        Me.cbkPulisciCaselleDopoInserimento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbkPulisciCaselleDopoInserimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbkPulisciCaselleDopoInserimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.cbkPulisciCaselleDopoInserimento.Location = New System.Drawing.Point(713, 3)
        Me.cbkPulisciCaselleDopoInserimento.Name = "cbkPulisciCaselleDopoInserimento"
        Me.cbkPulisciCaselleDopoInserimento.Size = New System.Drawing.Size(256, 19)
        Me.cbkPulisciCaselleDopoInserimento.TabIndex = 742
        Me.cbkPulisciCaselleDopoInserimento.Text = "Pulisci caselle di ricerca dopo inserimento"
        Me.cbkPulisciCaselleDopoInserimento.UseVisualStyleBackColor = True
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape5, Me.LineShape4, Me.LineShape3, Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(978, 46)
        Me.ShapeContainer2.TabIndex = 736
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 702
        Me.LineShape5.X2 = 702
        Me.LineShape5.Y1 = 6
        Me.LineShape5.Y2 = 41
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 541
        Me.LineShape4.X2 = 541
        Me.LineShape4.Y1 = 6
        Me.LineShape4.Y2 = 41
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 380
        Me.LineShape3.X2 = 380
        Me.LineShape3.Y1 = 6
        Me.LineShape3.Y2 = 41
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 181
        Me.LineShape2.X2 = 181
        Me.LineShape2.Y1 = 6
        Me.LineShape2.Y2 = 41
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Cancel_Button)
        Me.Panel1.Controls.Add(Me.btnElimina)
        Me.Panel1.Controls.Add(Me.dtePrimoCarico)
        Me.Panel1.Controls.Add(Me.btnNuovo)
        Me.Panel1.Location = New System.Drawing.Point(3, 556)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(983, 84)
        Me.Panel1.TabIndex = 737
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbMagazzino)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtQtaDaCar)
        Me.GroupBox1.Controls.Add(Me.OK_Button)
        Me.GroupBox1.Controls.Add(Me.btnSeleziona)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(631, 64)
        Me.GroupBox1.TabIndex = 745
        Me.GroupBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(68, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 478
        Me.Label10.Text = "Magazzino"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.Color.GhostWhite
        Me.OK_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OK_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK_Button.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK_Button.ForeColor = System.Drawing.Color.Black
        Me.OK_Button.Image = My.Resources.Resources.w10_insert_32px
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OK_Button.Location = New System.Drawing.Point(483, 17)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(121, 40)
        Me.OK_Button.TabIndex = 743
        Me.OK_Button.Text = "Inserisci nel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "documento"
        Me.OK_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(364, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Qtà da aggiungere:"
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
        Me.Cancel_Button.Location = New System.Drawing.Point(863, 27)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(110, 40)
        Me.Cancel_Button.TabIndex = 744
        Me.Cancel_Button.Text = "Chiudi"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cancel_Button.UseVisualStyleBackColor = False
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
        Me.btnElimina.Image = My.Resources.Resources.w10_trash_32px
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnElimina.Location = New System.Drawing.Point(753, 27)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(110, 40)
        Me.btnElimina.TabIndex = 743
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnElimina.UseVisualStyleBackColor = False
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
        Me.btnNuovo.Image = My.Resources.Resources.w10_add_32px
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(643, 27)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 40)
        Me.btnNuovo.TabIndex = 742
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "IDArticolo"
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "IDArticolo"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "CodiceArticolo"
        DataGridViewCellStyle24.Format = "d"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn3.HeaderText = "Cod.Articolo"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 110
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "CodiceArtSostituito"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cod.Art Sostituito"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "IDcategorie"
        Me.DataGridViewTextBoxColumn5.HeaderText = "IDcategorie"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 110
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Descrizione"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 300
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "UM"
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle25.Format = "N2"
        DataGridViewCellStyle25.NullValue = "0"
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn7.HeaderText = "UM"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "IDCodiceIva"
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle26.NullValue = "0"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn8.HeaderText = "IDCodiceIva"
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.Visible = False
        Me.DataGridViewTextBoxColumn8.Width = 300
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "UM"
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.NullValue = "0"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn9.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        Me.DataGridViewTextBoxColumn9.Width = 120
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "PrezzoFornitore"
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = "0"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn10.HeaderText = "Prz. Listino Costrutt. (iva escl.)"
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn10.Visible = False
        Me.DataGridViewTextBoxColumn10.Width = 120
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "PrezzoFornitoreIvato"
        DataGridViewCellStyle29.Format = "N2"
        DataGridViewCellStyle29.NullValue = "0"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn11.HeaderText = "Prz. Listino Costrutt. (Ivato)"
        Me.DataGridViewTextBoxColumn11.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn11.Visible = False
        Me.DataGridViewTextBoxColumn11.Width = 120
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "PrezzoListino"
        DataGridViewCellStyle30.Format = "N2"
        DataGridViewCellStyle30.NullValue = "0"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn12.HeaderText = "PrezzoListino"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        Me.DataGridViewTextBoxColumn12.Width = 80
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "PrezzoListinoIvato"
        DataGridViewCellStyle31.Format = "N2"
        DataGridViewCellStyle31.NullValue = "0"
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewTextBoxColumn13.HeaderText = "PrezzoListinoIvato"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        Me.DataGridViewTextBoxColumn13.Width = 80
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Sc1Forn"
        DataGridViewCellStyle32.Format = "N2"
        DataGridViewCellStyle32.NullValue = Nothing
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridViewTextBoxColumn14.HeaderText = "%Sc1 Forn."
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        Me.DataGridViewTextBoxColumn14.Width = 80
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Sc2Forn"
        DataGridViewCellStyle33.Format = "N2"
        DataGridViewCellStyle33.NullValue = Nothing
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle33
        Me.DataGridViewTextBoxColumn15.HeaderText = "%Sc2 Forn."
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Visible = False
        Me.DataGridViewTextBoxColumn15.Width = 120
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Sc3Forn"
        DataGridViewCellStyle34.Format = "N2"
        DataGridViewCellStyle34.NullValue = Nothing
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridViewTextBoxColumn16.HeaderText = "%Sc3 Forn."
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Visible = False
        Me.DataGridViewTextBoxColumn16.Width = 120
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "PrzAcqScontato"
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.NullValue = Nothing
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridViewTextBoxColumn17.HeaderText = "Prz. Acq. Scontato"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Visible = False
        Me.DataGridViewTextBoxColumn17.Width = 80
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "PrzAcqScontatoIvato"
        DataGridViewCellStyle36.Format = "N2"
        DataGridViewCellStyle36.NullValue = Nothing
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn18.HeaderText = "Prz. Acq. ScontatoIvato"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Visible = False
        Me.DataGridViewTextBoxColumn18.Width = 80
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "CostoMedio"
        DataGridViewCellStyle37.Format = "N2"
        DataGridViewCellStyle37.NullValue = "0"
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn19.HeaderText = "Costo Medio"
        Me.DataGridViewTextBoxColumn19.MinimumWidth = 30
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Visible = False
        Me.DataGridViewTextBoxColumn19.Width = 60
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "QtàDisponibile"
        DataGridViewCellStyle38.Format = "N2"
        DataGridViewCellStyle38.NullValue = "0"
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle38
        Me.DataGridViewTextBoxColumn20.HeaderText = "Quantità Disponibile"
        Me.DataGridViewTextBoxColumn20.MinimumWidth = 30
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Visible = False
        Me.DataGridViewTextBoxColumn20.Width = 60
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "QtàMinima"
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle39
        Me.DataGridViewTextBoxColumn21.HeaderText = "Quantità Minima"
        Me.DataGridViewTextBoxColumn21.MinimumWidth = 30
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Width = 60
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "barcode"
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn22.HeaderText = "Barcode"
        Me.DataGridViewTextBoxColumn22.MinimumWidth = 30
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Visible = False
        Me.DataGridViewTextBoxColumn22.Width = 60
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "selezionato"
        DataGridViewCellStyle41.Format = "N2"
        DataGridViewCellStyle41.NullValue = Nothing
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewTextBoxColumn23.HeaderText = "selezionato"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.Visible = False
        Me.DataGridViewTextBoxColumn23.Width = 150
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "UltimoFornitore"
        DataGridViewCellStyle42.Format = "N2"
        DataGridViewCellStyle42.NullValue = "0"
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle42
        Me.DataGridViewTextBoxColumn24.HeaderText = "Ultimo Fornitore"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Visible = False
        Me.DataGridViewTextBoxColumn24.Width = 150
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "UltimoFornitore"
        DataGridViewCellStyle43.Format = "N2"
        DataGridViewCellStyle43.NullValue = "0"
        Me.DataGridViewTextBoxColumn25.DefaultCellStyle = DataGridViewCellStyle43
        Me.DataGridViewTextBoxColumn25.HeaderText = "Ultimo Fornitore"
        Me.DataGridViewTextBoxColumn25.MinimumWidth = 30
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Width = 150
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "QtàMinima"
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle44
        Me.DataGridViewTextBoxColumn26.HeaderText = "Quantità Minima"
        Me.DataGridViewTextBoxColumn26.MinimumWidth = 30
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Visible = False
        Me.DataGridViewTextBoxColumn26.Width = 60
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "barcode"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle45.Format = "N2"
        DataGridViewCellStyle45.NullValue = "0"
        Me.DataGridViewTextBoxColumn27.DefaultCellStyle = DataGridViewCellStyle45
        Me.DataGridViewTextBoxColumn27.HeaderText = "Barcode"
        Me.DataGridViewTextBoxColumn27.MinimumWidth = 30
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Width = 80
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "selezionato"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle46.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn28.DefaultCellStyle = DataGridViewCellStyle46
        Me.DataGridViewTextBoxColumn28.HeaderText = "selezionato"
        Me.DataGridViewTextBoxColumn28.MinimumWidth = 30
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.Visible = False
        Me.DataGridViewTextBoxColumn28.Width = 70
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "UltimoFornitore"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle47.Format = "N2"
        DataGridViewCellStyle47.NullValue = "0"
        Me.DataGridViewTextBoxColumn29.DefaultCellStyle = DataGridViewCellStyle47
        Me.DataGridViewTextBoxColumn29.HeaderText = "Ultimo Fornitore"
        Me.DataGridViewTextBoxColumn29.MinimumWidth = 30
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.Visible = False
        Me.DataGridViewTextBoxColumn29.Width = 150
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "selezionato"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn30.DefaultCellStyle = DataGridViewCellStyle48
        Me.DataGridViewTextBoxColumn30.HeaderText = "selezionato"
        Me.DataGridViewTextBoxColumn30.MinimumWidth = 30
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        Me.DataGridViewTextBoxColumn30.Visible = False
        Me.DataGridViewTextBoxColumn30.Width = 70
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "UltimoFornitore"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle49.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewTextBoxColumn31.HeaderText = "Ultimo Fornitore"
        Me.DataGridViewTextBoxColumn31.MinimumWidth = 30
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.Visible = False
        Me.DataGridViewTextBoxColumn31.Width = 150
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "selezionato"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle50.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle50
        Me.DataGridViewTextBoxColumn32.HeaderText = "selezionato"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Visible = False
        Me.DataGridViewTextBoxColumn32.Width = 80
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.DataPropertyName = "UltimoFornitore"
        Me.DataGridViewTextBoxColumn33.HeaderText = "Ultimo Fornitore"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.Visible = False
        Me.DataGridViewTextBoxColumn33.Width = 150
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.DataPropertyName = "UltimoFornitore"
        Me.DataGridViewTextBoxColumn34.HeaderText = "Ultimo Fornitore"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.Width = 150
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel3.Controls.Add(Me.chkFiltraInTempoReale)
        Me.Panel3.Location = New System.Drawing.Point(664, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(147, 32)
        Me.Panel3.TabIndex = 1016
        '
        'chkFiltraInTempoReale
        '
        Me.chkFiltraInTempoReale.AutoSize = True
        Me.chkFiltraInTempoReale.Checked = True
        Me.chkFiltraInTempoReale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFiltraInTempoReale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFiltraInTempoReale.Location = New System.Drawing.Point(6, 8)
        Me.chkFiltraInTempoReale.Name = "chkFiltraInTempoReale"
        Me.chkFiltraInTempoReale.Size = New System.Drawing.Size(129, 17)
        Me.chkFiltraInTempoReale.TabIndex = 1008
        Me.chkFiltraInTempoReale.Text = "Filtra in tempo reale"
        Me.chkFiltraInTempoReale.UseVisualStyleBackColor = True
        '
        'lblInvioPerRicercaCodArt
        '
        Me.lblInvioPerRicercaCodArt.BackColor = System.Drawing.Color.White
        Me.lblInvioPerRicercaCodArt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInvioPerRicercaCodArt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvioPerRicercaCodArt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInvioPerRicercaCodArt.Location = New System.Drawing.Point(160, 93)
        Me.lblInvioPerRicercaCodArt.Name = "lblInvioPerRicercaCodArt"
        Me.lblInvioPerRicercaCodArt.Size = New System.Drawing.Size(105, 15)
        Me.lblInvioPerRicercaCodArt.TabIndex = 1019
        Me.lblInvioPerRicercaCodArt.Text = "+'Invio' per ricerca"
        Me.lblInvioPerRicercaCodArt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInvioPerRicercaCodArt.Visible = False
        '
        'lblInvioPerRicercaDescr
        '
        Me.lblInvioPerRicercaDescr.BackColor = System.Drawing.Color.White
        Me.lblInvioPerRicercaDescr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInvioPerRicercaDescr.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvioPerRicercaDescr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInvioPerRicercaDescr.Location = New System.Drawing.Point(435, 93)
        Me.lblInvioPerRicercaDescr.Name = "lblInvioPerRicercaDescr"
        Me.lblInvioPerRicercaDescr.Size = New System.Drawing.Size(125, 15)
        Me.lblInvioPerRicercaDescr.TabIndex = 1018
        Me.lblInvioPerRicercaDescr.Text = "+'Invio' per ricerca"
        Me.lblInvioPerRicercaDescr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInvioPerRicercaDescr.Visible = False
        '
        'selezionaArt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(988, 645)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgArticolo)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "selezionaArt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleziona Articolo"
        CType(Me.dgArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MnuUltimoFocus.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
