<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ElencoProvvigioni
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_ElencoProvvigioni))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lvlVTot = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTotImponVenduto = New System.Windows.Forms.Label()
        Me.lblTotProvvigione = New System.Windows.Forms.Label()
        Me.dgElencoProvvigioni = New System.Windows.Forms.DataGridView()
        Me.IDElencoProvv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAgenteDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDClienteDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDDocDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AgenteDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClienteDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDocDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocumentoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDocDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotDocIvatoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotIvaDocDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotImpDocDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PercProvvigioneAgenteDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotProvvigioneDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProvvLiquidataDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataLiquidazioneDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panDateRicerca = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dteDataFine = New System.Windows.Forms.DateTimePicker()
        Me.dteDataInizio = New System.Windows.Forms.DateTimePicker()
        Me.cmbAgente = New System.Windows.Forms.ComboBox()
        Me.opzMeseCorrente = New System.Windows.Forms.RadioButton()
        Me.opzAdOggi = New System.Windows.Forms.RadioButton()
        Me.opzDate = New System.Windows.Forms.RadioButton()
        Me.opzTutte = New System.Windows.Forms.RadioButton()
        Me.opzLiquidate = New System.Windows.Forms.RadioButton()
        Me.opzDaLiquidare = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnLiquida = New System.Windows.Forms.Button()
        Me.btnStampaInv = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.lnkDelFiltroAgente = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout
        CType(Me.dgElencoProvvigioni,System.ComponentModel.ISupportInitialize).BeginInit
        Me.panDateRicerca.SuspendLayout
        Me.Panel3.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.Panel4.SuspendLayout
        Me.Panel5.SuspendLayout
        Me.SuspendLayout
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lvlVTot)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lblTotImponVenduto)
        Me.Panel2.Controls.Add(Me.lblTotProvvigione)
        Me.Panel2.Location = New System.Drawing.Point(5, 496)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1019, 45)
        Me.Panel2.TabIndex = 7
        '
        'lvlVTot
        '
        Me.lvlVTot.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvlVTot.AutoSize = true
        Me.lvlVTot.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lvlVTot.Location = New System.Drawing.Point(851, 2)
        Me.lvlVTot.Name = "lvlVTot"
        Me.lvlVTot.Size = New System.Drawing.Size(156, 15)
        Me.lvlVTot.TabIndex = 484
        Me.lvlVTot.Text = "Tot Provvigione sulle Fatture"
        Me.lvlVTot.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(700, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(137, 15)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Tot. Venduto (Iva compr)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblTotImponVenduto
        '
        Me.lblTotImponVenduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblTotImponVenduto.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblTotImponVenduto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotImponVenduto.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblTotImponVenduto.ForeColor = System.Drawing.Color.Blue
        Me.lblTotImponVenduto.Location = New System.Drawing.Point(693, 17)
        Me.lblTotImponVenduto.Name = "lblTotImponVenduto"
        Me.lblTotImponVenduto.Size = New System.Drawing.Size(150, 21)
        Me.lblTotImponVenduto.TabIndex = 47
        Me.lblTotImponVenduto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotProvvigione
        '
        Me.lblTotProvvigione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblTotProvvigione.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblTotProvvigione.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotProvvigione.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblTotProvvigione.ForeColor = System.Drawing.Color.Blue
        Me.lblTotProvvigione.Location = New System.Drawing.Point(854, 17)
        Me.lblTotProvvigione.Name = "lblTotProvvigione"
        Me.lblTotProvvigione.Size = New System.Drawing.Size(150, 21)
        Me.lblTotProvvigione.TabIndex = 0
        Me.lblTotProvvigione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgElencoProvvigioni
        '
        Me.dgElencoProvvigioni.AllowUserToAddRows = false
        Me.dgElencoProvvigioni.AllowUserToDeleteRows = false
        Me.dgElencoProvvigioni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dgElencoProvvigioni.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoProvvigioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElencoProvvigioni.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDElencoProvv, Me.IDAgenteDataGridViewTextBoxColumn, Me.IDClienteDataGridViewTextBoxColumn, Me.IDDocDataGridViewTextBoxColumn, Me.AgenteDataGridViewTextBoxColumn, Me.ClienteDataGridViewTextBoxColumn, Me.TipoDocDataGridViewTextBoxColumn, Me.DocumentoDataGridViewTextBoxColumn, Me.DataDocDataGridViewTextBoxColumn, Me.TotDocIvatoDataGridViewTextBoxColumn, Me.TotIvaDocDataGridViewTextBoxColumn, Me.TotImpDocDataGridViewTextBoxColumn, Me.PercProvvigioneAgenteDataGridViewTextBoxColumn, Me.TotProvvigioneDataGridViewTextBoxColumn, Me.ProvvLiquidataDataGridViewTextBoxColumn, Me.DataLiquidazioneDataGridViewTextBoxColumn})
        Me.dgElencoProvvigioni.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgElencoProvvigioni.Location = New System.Drawing.Point(5, 83)
        Me.dgElencoProvvigioni.MultiSelect = false
        Me.dgElencoProvvigioni.Name = "dgElencoProvvigioni"
        Me.dgElencoProvvigioni.ReadOnly = true
        Me.dgElencoProvvigioni.RowHeadersWidth = 4
        Me.dgElencoProvvigioni.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgElencoProvvigioni.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgElencoProvvigioni.RowTemplate.Height = 20
        Me.dgElencoProvvigioni.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgElencoProvvigioni.Size = New System.Drawing.Size(1019, 407)
        Me.dgElencoProvvigioni.TabIndex = 489
        '
        'IDElencoProvv
        '
        Me.IDElencoProvv.DataPropertyName = "IDElencoProvv"
        Me.IDElencoProvv.HeaderText = "IDElencoProvv"
        Me.IDElencoProvv.Name = "IDElencoProvv"
        Me.IDElencoProvv.ReadOnly = true
        Me.IDElencoProvv.Visible = false
        '
        'IDAgenteDataGridViewTextBoxColumn
        '
        Me.IDAgenteDataGridViewTextBoxColumn.DataPropertyName = "IDAgente"
        Me.IDAgenteDataGridViewTextBoxColumn.HeaderText = "IDAgente"
        Me.IDAgenteDataGridViewTextBoxColumn.Name = "IDAgenteDataGridViewTextBoxColumn"
        Me.IDAgenteDataGridViewTextBoxColumn.ReadOnly = true
        Me.IDAgenteDataGridViewTextBoxColumn.Visible = false
        '
        'IDClienteDataGridViewTextBoxColumn
        '
        Me.IDClienteDataGridViewTextBoxColumn.DataPropertyName = "IDAnagrafica"
        Me.IDClienteDataGridViewTextBoxColumn.HeaderText = "IDAnagrafica"
        Me.IDClienteDataGridViewTextBoxColumn.Name = "IDClienteDataGridViewTextBoxColumn"
        Me.IDClienteDataGridViewTextBoxColumn.ReadOnly = true
        Me.IDClienteDataGridViewTextBoxColumn.Visible = false
        '
        'IDDocDataGridViewTextBoxColumn
        '
        Me.IDDocDataGridViewTextBoxColumn.DataPropertyName = "IDDoc"
        Me.IDDocDataGridViewTextBoxColumn.HeaderText = "IDDoc"
        Me.IDDocDataGridViewTextBoxColumn.Name = "IDDocDataGridViewTextBoxColumn"
        Me.IDDocDataGridViewTextBoxColumn.ReadOnly = true
        Me.IDDocDataGridViewTextBoxColumn.Visible = false
        '
        'AgenteDataGridViewTextBoxColumn
        '
        Me.AgenteDataGridViewTextBoxColumn.DataPropertyName = "Agente"
        Me.AgenteDataGridViewTextBoxColumn.HeaderText = "Agente"
        Me.AgenteDataGridViewTextBoxColumn.Name = "AgenteDataGridViewTextBoxColumn"
        Me.AgenteDataGridViewTextBoxColumn.ReadOnly = true
        Me.AgenteDataGridViewTextBoxColumn.Width = 150
        '
        'ClienteDataGridViewTextBoxColumn
        '
        Me.ClienteDataGridViewTextBoxColumn.DataPropertyName = "Cliente"
        Me.ClienteDataGridViewTextBoxColumn.HeaderText = "Cliente"
        Me.ClienteDataGridViewTextBoxColumn.Name = "ClienteDataGridViewTextBoxColumn"
        Me.ClienteDataGridViewTextBoxColumn.ReadOnly = true
        Me.ClienteDataGridViewTextBoxColumn.Width = 150
        '
        'TipoDocDataGridViewTextBoxColumn
        '
        Me.TipoDocDataGridViewTextBoxColumn.DataPropertyName = "TipoDoc"
        Me.TipoDocDataGridViewTextBoxColumn.HeaderText = "TipoDoc"
        Me.TipoDocDataGridViewTextBoxColumn.Name = "TipoDocDataGridViewTextBoxColumn"
        Me.TipoDocDataGridViewTextBoxColumn.ReadOnly = true
        Me.TipoDocDataGridViewTextBoxColumn.Visible = false
        '
        'DocumentoDataGridViewTextBoxColumn
        '
        Me.DocumentoDataGridViewTextBoxColumn.DataPropertyName = "Documento"
        Me.DocumentoDataGridViewTextBoxColumn.HeaderText = "Documento"
        Me.DocumentoDataGridViewTextBoxColumn.Name = "DocumentoDataGridViewTextBoxColumn"
        Me.DocumentoDataGridViewTextBoxColumn.ReadOnly = true
        Me.DocumentoDataGridViewTextBoxColumn.Width = 150
        '
        'DataDocDataGridViewTextBoxColumn
        '
        Me.DataDocDataGridViewTextBoxColumn.DataPropertyName = "DataDoc"
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataDocDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataDocDataGridViewTextBoxColumn.HeaderText = "Data Doc"
        Me.DataDocDataGridViewTextBoxColumn.Name = "DataDocDataGridViewTextBoxColumn"
        Me.DataDocDataGridViewTextBoxColumn.ReadOnly = true
        Me.DataDocDataGridViewTextBoxColumn.Width = 80
        '
        'TotDocIvatoDataGridViewTextBoxColumn
        '
        Me.TotDocIvatoDataGridViewTextBoxColumn.DataPropertyName = "TotDocIvato"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = "0"
        Me.TotDocIvatoDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.TotDocIvatoDataGridViewTextBoxColumn.HeaderText = "Tot. Doc. Ivato"
        Me.TotDocIvatoDataGridViewTextBoxColumn.Name = "TotDocIvatoDataGridViewTextBoxColumn"
        Me.TotDocIvatoDataGridViewTextBoxColumn.ReadOnly = true
        '
        'TotIvaDocDataGridViewTextBoxColumn
        '
        Me.TotIvaDocDataGridViewTextBoxColumn.DataPropertyName = "TotIvaDoc"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TotIvaDocDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.TotIvaDocDataGridViewTextBoxColumn.HeaderText = "TotIvaDoc"
        Me.TotIvaDocDataGridViewTextBoxColumn.Name = "TotIvaDocDataGridViewTextBoxColumn"
        Me.TotIvaDocDataGridViewTextBoxColumn.ReadOnly = true
        Me.TotIvaDocDataGridViewTextBoxColumn.Visible = false
        '
        'TotImpDocDataGridViewTextBoxColumn
        '
        Me.TotImpDocDataGridViewTextBoxColumn.DataPropertyName = "TotImpDoc"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TotImpDocDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.TotImpDocDataGridViewTextBoxColumn.HeaderText = "TotImpDoc"
        Me.TotImpDocDataGridViewTextBoxColumn.Name = "TotImpDocDataGridViewTextBoxColumn"
        Me.TotImpDocDataGridViewTextBoxColumn.ReadOnly = true
        Me.TotImpDocDataGridViewTextBoxColumn.Visible = false
        '
        'PercProvvigioneAgenteDataGridViewTextBoxColumn
        '
        Me.PercProvvigioneAgenteDataGridViewTextBoxColumn.DataPropertyName = "PercProvvigioneAgente"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.PercProvvigioneAgenteDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.PercProvvigioneAgenteDataGridViewTextBoxColumn.HeaderText = "% Provvigione"
        Me.PercProvvigioneAgenteDataGridViewTextBoxColumn.Name = "PercProvvigioneAgenteDataGridViewTextBoxColumn"
        Me.PercProvvigioneAgenteDataGridViewTextBoxColumn.ReadOnly = true
        '
        'TotProvvigioneDataGridViewTextBoxColumn
        '
        Me.TotProvvigioneDataGridViewTextBoxColumn.DataPropertyName = "TotProvvigione"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.TotProvvigioneDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.TotProvvigioneDataGridViewTextBoxColumn.HeaderText = "Tot.Provvigione"
        Me.TotProvvigioneDataGridViewTextBoxColumn.Name = "TotProvvigioneDataGridViewTextBoxColumn"
        Me.TotProvvigioneDataGridViewTextBoxColumn.ReadOnly = true
        '
        'ProvvLiquidataDataGridViewTextBoxColumn
        '
        Me.ProvvLiquidataDataGridViewTextBoxColumn.DataPropertyName = "ProvvLiquidata"
        Me.ProvvLiquidataDataGridViewTextBoxColumn.HeaderText = "Provv. Liquidata"
        Me.ProvvLiquidataDataGridViewTextBoxColumn.Name = "ProvvLiquidataDataGridViewTextBoxColumn"
        Me.ProvvLiquidataDataGridViewTextBoxColumn.ReadOnly = true
        Me.ProvvLiquidataDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ProvvLiquidataDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataLiquidazioneDataGridViewTextBoxColumn
        '
        Me.DataLiquidazioneDataGridViewTextBoxColumn.DataPropertyName = "DataLiquidazione"
        DataGridViewCellStyle7.Format = "d"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataLiquidazioneDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataLiquidazioneDataGridViewTextBoxColumn.HeaderText = "Data Liquidazione"
        Me.DataLiquidazioneDataGridViewTextBoxColumn.Name = "DataLiquidazioneDataGridViewTextBoxColumn"
        Me.DataLiquidazioneDataGridViewTextBoxColumn.ReadOnly = true
        Me.DataLiquidazioneDataGridViewTextBoxColumn.Width = 80
        '
        'panDateRicerca
        '
        Me.panDateRicerca.Controls.Add(Me.Label9)
        Me.panDateRicerca.Controls.Add(Me.Label10)
        Me.panDateRicerca.Controls.Add(Me.dteDataFine)
        Me.panDateRicerca.Controls.Add(Me.dteDataInizio)
        Me.panDateRicerca.Enabled = false
        Me.panDateRicerca.Location = New System.Drawing.Point(218, 11)
        Me.panDateRicerca.Name = "panDateRicerca"
        Me.panDateRicerca.Size = New System.Drawing.Size(216, 43)
        Me.panDateRicerca.TabIndex = 507
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.PapayaWhip
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(114, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 15)
        Me.Label9.TabIndex = 566
        Me.Label9.Text = "Data Fine"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.PapayaWhip
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(6, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 15)
        Me.Label10.TabIndex = 565
        Me.Label10.Text = "Data Inizio"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dteDataFine
        '
        Me.dteDataFine.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dteDataFine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dteDataFine.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataFine.Location = New System.Drawing.Point(114, 17)
        Me.dteDataFine.Name = "dteDataFine"
        Me.dteDataFine.Size = New System.Drawing.Size(96, 21)
        Me.dteDataFine.TabIndex = 564
        '
        'dteDataInizio
        '
        Me.dteDataInizio.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dteDataInizio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dteDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataInizio.Location = New System.Drawing.Point(6, 17)
        Me.dteDataInizio.Name = "dteDataInizio"
        Me.dteDataInizio.Size = New System.Drawing.Size(96, 21)
        Me.dteDataInizio.TabIndex = 563
        '
        'cmbAgente
        '
        Me.cmbAgente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbAgente.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbAgente.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAgente.DisplayMember = "RagSociale"
        Me.cmbAgente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbAgente.FormattingEnabled = true
        Me.cmbAgente.Location = New System.Drawing.Point(5, 46)
        Me.cmbAgente.Name = "cmbAgente"
        Me.cmbAgente.Size = New System.Drawing.Size(294, 21)
        Me.cmbAgente.TabIndex = 485
        Me.cmbAgente.ValueMember = "IDAgente"
        '
        'opzMeseCorrente
        '
        Me.opzMeseCorrente.AutoSize = true
        Me.opzMeseCorrente.BackColor = System.Drawing.Color.FromArgb(CType(CType(44,Byte),Integer), CType(CType(149,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.opzMeseCorrente.Checked = true
        Me.opzMeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMeseCorrente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opzMeseCorrente.ForeColor = System.Drawing.Color.White
        Me.opzMeseCorrente.Location = New System.Drawing.Point(7, 25)
        Me.opzMeseCorrente.Name = "opzMeseCorrente"
        Me.opzMeseCorrente.Size = New System.Drawing.Size(98, 17)
        Me.opzMeseCorrente.TabIndex = 510
        Me.opzMeseCorrente.TabStop = true
        Me.opzMeseCorrente.Text = "Mese corrente"
        Me.opzMeseCorrente.UseVisualStyleBackColor = false
        '
        'opzAdOggi
        '
        Me.opzAdOggi.AutoSize = true
        Me.opzAdOggi.BackColor = System.Drawing.Color.Transparent
        Me.opzAdOggi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAdOggi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opzAdOggi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzAdOggi.Location = New System.Drawing.Point(7, 51)
        Me.opzAdOggi.Name = "opzAdOggi"
        Me.opzAdOggi.Size = New System.Drawing.Size(93, 17)
        Me.opzAdOggi.TabIndex = 509
        Me.opzAdOggi.Text = "Fino ad Oggi"
        Me.opzAdOggi.UseVisualStyleBackColor = false
        '
        'opzDate
        '
        Me.opzDate.AutoSize = true
        Me.opzDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opzDate.Location = New System.Drawing.Point(116, 25)
        Me.opzDate.Name = "opzDate"
        Me.opzDate.Size = New System.Drawing.Size(100, 17)
        Me.opzDate.TabIndex = 508
        Me.opzDate.Text = "Cerca per Date"
        Me.opzDate.UseVisualStyleBackColor = true
        '
        'opzTutte
        '
        Me.opzTutte.AutoSize = true
        Me.opzTutte.BackColor = System.Drawing.Color.FromArgb(CType(CType(44,Byte),Integer), CType(CType(149,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.opzTutte.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.opzTutte.Checked = true
        Me.opzTutte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzTutte.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opzTutte.ForeColor = System.Drawing.Color.White
        Me.opzTutte.Location = New System.Drawing.Point(6, 36)
        Me.opzTutte.Name = "opzTutte"
        Me.opzTutte.Size = New System.Drawing.Size(52, 17)
        Me.opzTutte.TabIndex = 511
        Me.opzTutte.TabStop = true
        Me.opzTutte.Text = "Tutte"
        Me.opzTutte.UseVisualStyleBackColor = false
        '
        'opzLiquidate
        '
        Me.opzLiquidate.AutoSize = true
        Me.opzLiquidate.BackColor = System.Drawing.SystemColors.Control
        Me.opzLiquidate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzLiquidate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opzLiquidate.Location = New System.Drawing.Point(174, 36)
        Me.opzLiquidate.Name = "opzLiquidate"
        Me.opzLiquidate.Size = New System.Drawing.Size(73, 17)
        Me.opzLiquidate.TabIndex = 510
        Me.opzLiquidate.Text = "Liquidate"
        Me.opzLiquidate.UseVisualStyleBackColor = false
        '
        'opzDaLiquidare
        '
        Me.opzDaLiquidare.AutoSize = true
        Me.opzDaLiquidare.BackColor = System.Drawing.Color.Transparent
        Me.opzDaLiquidare.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.opzDaLiquidare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDaLiquidare.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opzDaLiquidare.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzDaLiquidare.Location = New System.Drawing.Point(71, 36)
        Me.opzDaLiquidare.Name = "opzDaLiquidare"
        Me.opzDaLiquidare.Size = New System.Drawing.Size(90, 17)
        Me.opzDaLiquidare.TabIndex = 504
        Me.opzDaLiquidare.Text = "Da Liquidare"
        Me.opzDaLiquidare.UseVisualStyleBackColor = false
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(44,Byte),Integer), CType(CType(149,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.Panel3.Controls.Add(Me.btnElimina)
        Me.Panel3.Controls.Add(Me.btnLiquida)
        Me.Panel3.Controls.Add(Me.btnStampaInv)
        Me.Panel3.Controls.Add(Me.btnChiudi)
        Me.Panel3.Location = New System.Drawing.Point(5, 547)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1019, 45)
        Me.Panel3.TabIndex = 492
        '
        'btnElimina
        '
        Me.btnElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnElimina.ForeColor = System.Drawing.Color.Black
        Me.btnElimina.Image = My.Resources.Resources.w10_trash_32px
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnElimina.Location = New System.Drawing.Point(681, 2)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(110, 40)
        Me.btnElimina.TabIndex = 899
        Me.btnElimina.Text = "    Elimina"
        Me.btnElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnElimina.UseVisualStyleBackColor = false
        '
        'btnLiquida
        '
        Me.btnLiquida.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnLiquida.BackColor = System.Drawing.Color.GhostWhite
        Me.btnLiquida.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLiquida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLiquida.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLiquida.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnLiquida.ForeColor = System.Drawing.Color.Black
        Me.btnLiquida.Image = My.Resources.Resources.w10_sales_performance_32px
        Me.btnLiquida.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLiquida.Location = New System.Drawing.Point(571, 2)
        Me.btnLiquida.Name = "btnLiquida"
        Me.btnLiquida.Size = New System.Drawing.Size(110, 40)
        Me.btnLiquida.TabIndex = 898
        Me.btnLiquida.Text = "Liquida" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Provvigione"
        Me.btnLiquida.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLiquida.UseVisualStyleBackColor = false
        '
        'btnStampaInv
        '
        Me.btnStampaInv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnStampaInv.BackColor = System.Drawing.Color.GhostWhite
        Me.btnStampaInv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStampaInv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStampaInv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStampaInv.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnStampaInv.ForeColor = System.Drawing.Color.Black
        Me.btnStampaInv.Image = My.Resources.Resources.w10_file_preview_32px
        Me.btnStampaInv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampaInv.Location = New System.Drawing.Point(791, 2)
        Me.btnStampaInv.Name = "btnStampaInv"
        Me.btnStampaInv.Size = New System.Drawing.Size(110, 40)
        Me.btnStampaInv.TabIndex = 895
        Me.btnStampaInv.Text = "Anteprima Stampa"
        Me.btnStampaInv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampaInv.UseVisualStyleBackColor = false
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnChiudi.ForeColor = System.Drawing.Color.Black
        Me.btnChiudi.Image = My.Resources.Resources.win10_exit_32px
        Me.btnChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChiudi.Location = New System.Drawing.Point(901, 2)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 40)
        Me.btnChiudi.TabIndex = 894
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChiudi.UseVisualStyleBackColor = false
        '
        'lnkDelFiltroAgente
        '
        Me.lnkDelFiltroAgente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lnkDelFiltroAgente.AutoSize = true
        Me.lnkDelFiltroAgente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lnkDelFiltroAgente.LinkColor = System.Drawing.Color.Blue
        Me.lnkDelFiltroAgente.Location = New System.Drawing.Point(219, 30)
        Me.lnkDelFiltroAgente.Name = "lnkDelFiltroAgente"
        Me.lnkDelFiltroAgente.Size = New System.Drawing.Size(80, 13)
        Me.lnkDelFiltroAgente.TabIndex = 612
        Me.lnkDelFiltroAgente.TabStop = true
        Me.lnkDelFiltroAgente.Text = "Cancella Filtro"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(5, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 484
        Me.Label1.Text = "Agente"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "IDElencoProvv"
        Me.DataGridViewTextBoxColumn1.HeaderText = "IDElencoProvv"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = true
        Me.DataGridViewTextBoxColumn1.Visible = false
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "IDAgente"
        Me.DataGridViewTextBoxColumn2.HeaderText = "IDAgente"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = true
        Me.DataGridViewTextBoxColumn2.Visible = false
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "IDAnagrafica"
        Me.DataGridViewTextBoxColumn3.HeaderText = "IDAnagrafica"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = true
        Me.DataGridViewTextBoxColumn3.Visible = false
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "IDDoc"
        Me.DataGridViewTextBoxColumn4.HeaderText = "IDDoc"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = true
        Me.DataGridViewTextBoxColumn4.Visible = false
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Agente"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Agente"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = true
        Me.DataGridViewTextBoxColumn5.Width = 150
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Cliente"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Cliente"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = true
        Me.DataGridViewTextBoxColumn6.Width = 150
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "TipoDoc"
        Me.DataGridViewTextBoxColumn7.HeaderText = "TipoDoc"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = true
        Me.DataGridViewTextBoxColumn7.Visible = false
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Documento"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Documento"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = true
        Me.DataGridViewTextBoxColumn8.Width = 150
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "DataDoc"
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn9.HeaderText = "Data Doc"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = true
        Me.DataGridViewTextBoxColumn9.Width = 80
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "TotDocIvato"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "0"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn10.HeaderText = "Tot. Doc. Ivato"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = true
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "TotIvaDoc"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn11.HeaderText = "TotIvaDoc"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = true
        Me.DataGridViewTextBoxColumn11.Visible = false
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "TotImpDoc"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn12.HeaderText = "TotImpDoc"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = true
        Me.DataGridViewTextBoxColumn12.Visible = false
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "PercProvvigioneAgente"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0"
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn13.HeaderText = "% Provvigione"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = true
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "TotProvvigione"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn14.HeaderText = "Tot.Provvigione"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = true
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "DataLiquidazione"
        DataGridViewCellStyle14.Format = "d"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn15.HeaderText = "Data Liquidazione"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = true
        Me.DataGridViewTextBoxColumn15.Width = 80
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.lnkDelFiltroAgente)
        Me.Panel1.Controls.Add(Me.cmbAgente)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(304, 72)
        Me.Panel1.TabIndex = 496
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(194, 15)
        Me.Label13.TabIndex = 576
        Me.Label13.Text = "Filtra per Rag. Sociale / Nominativo"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.opzMeseCorrente)
        Me.Panel4.Controls.Add(Me.opzAdOggi)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.opzDate)
        Me.Panel4.Controls.Add(Me.panDateRicerca)
        Me.Panel4.Location = New System.Drawing.Point(312, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(441, 72)
        Me.Panel4.TabIndex = 613
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 15)
        Me.Label2.TabIndex = 576
        Me.Label2.Text = "Filtra periodo"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.opzTutte)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.opzLiquidate)
        Me.Panel5.Controls.Add(Me.opzDaLiquidare)
        Me.Panel5.Location = New System.Drawing.Point(756, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(267, 72)
        Me.Panel5.TabIndex = 614
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.Location = New System.Drawing.Point(2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 15)
        Me.Label4.TabIndex = 577
        Me.Label4.Text = "Stato provvigione"
        '
        'Form_ElencoProvvigioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1028, 598)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgElencoProvvigioni)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "Form_ElencoProvvigioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form_ElencoProvvigioni"
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        CType(Me.dgElencoProvvigioni,System.ComponentModel.ISupportInitialize).EndInit
        Me.panDateRicerca.ResumeLayout(false)
        Me.Panel3.ResumeLayout(false)
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.Panel4.ResumeLayout(false)
        Me.Panel4.PerformLayout
        Me.Panel5.ResumeLayout(false)
        Me.Panel5.PerformLayout
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents Panel2 As Panel
    Friend WithEvents lvlVTot As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblTotImponVenduto As Label
    Friend WithEvents lblTotProvvigione As Label
    Friend WithEvents dgElencoProvvigioni As DataGridView
    Friend WithEvents cmbAgente As ComboBox
    Friend WithEvents panDateRicerca As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents dteDataFine As DateTimePicker
    Friend WithEvents dteDataInizio As DateTimePicker
    Friend WithEvents opzDate As RadioButton
    Friend WithEvents opzAdOggi As RadioButton
    Friend WithEvents opzDaLiquidare As RadioButton
    Friend WithEvents opzLiquidate As RadioButton
    Friend WithEvents opzTutte As RadioButton
    Friend WithEvents opzMeseCorrente As RadioButton
    Friend WithEvents IDElencoProvv As DataGridViewTextBoxColumn
    Friend WithEvents IDAgenteDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents IDClienteDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents IDDocDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents AgenteDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ClienteDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TipoDocDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DocumentoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DataDocDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TotDocIvatoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TotIvaDocDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TotImpDocDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PercProvvigioneAgenteDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TotProvvigioneDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ProvvLiquidataDataGridViewTextBoxColumn As DataGridViewCheckBoxColumn
    Friend WithEvents DataLiquidazioneDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btnLiquida As Button
    Friend WithEvents btnStampaInv As Button
    Friend WithEvents btnChiudi As Button
    Friend WithEvents btnElimina As Button
    Friend WithEvents lnkDelFiltroAgente As LinkLabel
    Friend WithEvents Label1 As Label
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
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label13 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label4 As Label
End Class
