Partial Class FrmAnagrafiche
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAnagrafiche))
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.opzEDCercaPerDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzEDCercaPerDate.Location = New System.Drawing.Point(4, 82)
        Me.opzEDCercaPerDate.Name = "opzEDCercaPerDate"
        Me.opzEDCercaPerDate.Size = New System.Drawing.Size(100, 17)
        Me.opzEDCercaPerDate.TabIndex = 147
        Me.opzEDCercaPerDate.Text = "Cerca per Date"
        Me.opzEDCercaPerDate.UseVisualStyleBackColor = True
        '
        'opzEDFinoAdOggi
        '
        Me.opzEDFinoAdOggi.AutoSize = True
        Me.opzEDFinoAdOggi.BackColor = System.Drawing.Color.Transparent
        Me.opzEDFinoAdOggi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzEDFinoAdOggi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzEDFinoAdOggi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzEDFinoAdOggi.Location = New System.Drawing.Point(4, 63)
        Me.opzEDFinoAdOggi.Name = "opzEDFinoAdOggi"
        Me.opzEDFinoAdOggi.Size = New System.Drawing.Size(93, 17)
        Me.opzEDFinoAdOggi.TabIndex = 146
        Me.opzEDFinoAdOggi.Text = "Fino ad Oggi"
        Me.opzEDFinoAdOggi.UseVisualStyleBackColor = False
        '
        'opzEDGiornoCorr
        '
        Me.opzEDGiornoCorr.AutoSize = True
        Me.opzEDGiornoCorr.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzEDGiornoCorr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.opzEDGiornoCorr.Checked = True
        Me.opzEDGiornoCorr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzEDGiornoCorr.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzEDGiornoCorr.ForeColor = System.Drawing.Color.White
        Me.opzEDGiornoCorr.Location = New System.Drawing.Point(4, 25)
        Me.opzEDGiornoCorr.Name = "opzEDGiornoCorr"
        Me.opzEDGiornoCorr.Size = New System.Drawing.Size(107, 17)
        Me.opzEDGiornoCorr.TabIndex = 145
        Me.opzEDGiornoCorr.TabStop = True
        Me.opzEDGiornoCorr.Text = "Giorno corrente"
        Me.opzEDGiornoCorr.UseVisualStyleBackColor = False
        '
        'dgElencoDoc
        '
        Me.dgElencoDoc.AllowUserToAddRows = False
        Me.dgElencoDoc.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElencoDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDocumento, Me.DataGridViewTextBoxColumn8, Me.DescrizioneDoc, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14})
        Me.dgElencoDoc.GridColor = System.Drawing.Color.MidnightBlue
        Me.dgElencoDoc.Location = New System.Drawing.Point(153, 6)
        Me.dgElencoDoc.MultiSelect = False
        Me.dgElencoDoc.Name = "dgElencoDoc"
        Me.dgElencoDoc.ReadOnly = True
        Me.dgElencoDoc.RowHeadersVisible = False
        Me.dgElencoDoc.RowHeadersWidth = 4
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.Lavender
        Me.dgElencoDoc.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.dgElencoDoc.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.GhostWhite
        Me.dgElencoDoc.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgElencoDoc.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgElencoDoc.RowTemplate.Height = 20
        Me.dgElencoDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgElencoDoc.Size = New System.Drawing.Size(947, 435)
        Me.dgElencoDoc.TabIndex = 32
        '
        'IDDocumento
        '
        Me.IDDocumento.DataPropertyName = "IDDocumento"
        Me.IDDocumento.HeaderText = "IDDocumento"
        Me.IDDocumento.Name = "IDDocumento"
        Me.IDDocumento.ReadOnly = True
        Me.IDDocumento.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "IDAnagrafica"
        Me.DataGridViewTextBoxColumn8.HeaderText = "IDAnagrafica"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DescrizioneDoc
        '
        Me.DescrizioneDoc.ActiveLinkColor = System.Drawing.Color.Blue
        Me.DescrizioneDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DescrizioneDoc.DataPropertyName = "DescrizioneDoc"
        Me.DescrizioneDoc.HeaderText = "Descrizione Doc. (doppio clic per aprire)"
        Me.DescrizioneDoc.Name = "DescrizioneDoc"
        Me.DescrizioneDoc.ReadOnly = True
        Me.DescrizioneDoc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DescrizioneDoc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DescrizioneDoc.TrackVisitedState = False
        Me.DescrizioneDoc.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "DataDocumento"
        DataGridViewCellStyle18.Format = "d"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn9.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "AnnoDocumento"
        DataGridViewCellStyle19.Format = "d"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn10.HeaderText = "AnnoDocumento"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "TipoDocumento"
        DataGridViewCellStyle20.Format = "d"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn11.HeaderText = "TipoDocumento"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "TotaleImponibile"
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = "0"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn12.HeaderText = "Tot.Imponibile"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "TotaleIVA"
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = "0"
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn13.HeaderText = "Tot.IVA"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "TotaleIvato"
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.NullValue = "0"
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn14.HeaderText = "Tot.Ivato"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'TabPagamenti
        '
        Me.TabPagamenti.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPagamenti.Controls.Add(Me.GroupBox2)
        Me.TabPagamenti.Controls.Add(Me.GroupBox15)
        Me.TabPagamenti.Controls.Add(Me.GroupBox14)
        Me.TabPagamenti.Location = New System.Drawing.Point(4, 19)
        Me.TabPagamenti.Name = "TabPagamenti"
        Me.TabPagamenti.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagamenti.Size = New System.Drawing.Size(1103, 491)
        Me.TabPagamenti.TabIndex = 3
        Me.TabPagamenti.Text = "SCADENZE PAGAMENTI"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.dgPagamenti)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(10, 73)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1086, 423)
        Me.GroupBox2.TabIndex = 568
        Me.GroupBox2.TabStop = False
        '
        'dgPagamenti
        '
        Me.dgPagamenti.AllowUserToAddRows = False
        Me.dgPagamenti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPagamenti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.dgPagamenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPagamenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDPagamento, Me.IDModPagamento, Me.IDDocumento__, Me.TipoDocumento___, Me.DescrizioneDoc__, Me.DataFattura__, Me.ImportoDocumento__, Me.DescrizionePagamento, Me.DataScadenzaRata, Me.ImportoRata, Me.ImportoSaldato, Me.ImportoResiduo, Me.DataPagamento, Me.Saldato, Me.Entrata, Me.Uscita, Me.NumeroDocumento, Me.IDAnagrafica__, Me.AccreditoIn, Me.Bloccato, Me.IDTipoConto, Me.IDBancaNominativo, Me.IDBancaAzienda, Me.DescrBancaAzienda, Me.DescrbancaNominativo})
        Me.dgPagamenti.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgPagamenti.Location = New System.Drawing.Point(6, 12)
        Me.dgPagamenti.MultiSelect = False
        Me.dgPagamenti.Name = "dgPagamenti"
        Me.dgPagamenti.ReadOnly = True
        Me.dgPagamenti.RowHeadersVisible = False
        Me.dgPagamenti.RowHeadersWidth = 4
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgPagamenti.RowsDefaultCellStyle = DataGridViewCellStyle32
        Me.dgPagamenti.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgPagamenti.RowTemplate.Height = 20
        Me.dgPagamenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPagamenti.Size = New System.Drawing.Size(1074, 363)
        Me.dgPagamenti.TabIndex = 488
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
        'IDDocumento__
        '
        Me.IDDocumento__.DataPropertyName = "IDDocumento"
        Me.IDDocumento__.HeaderText = "IDDocumento"
        Me.IDDocumento__.Name = "IDDocumento__"
        Me.IDDocumento__.ReadOnly = True
        Me.IDDocumento__.Visible = False
        '
        'TipoDocumento___
        '
        Me.TipoDocumento___.DataPropertyName = "TipoDocumento"
        Me.TipoDocumento___.HeaderText = "TipoDocumento"
        Me.TipoDocumento___.Name = "TipoDocumento___"
        Me.TipoDocumento___.ReadOnly = True
        Me.TipoDocumento___.Visible = False
        '
        'DescrizioneDoc__
        '
        Me.DescrizioneDoc__.ActiveLinkColor = System.Drawing.Color.Blue
        Me.DescrizioneDoc__.DataPropertyName = "DescrizioneDoc"
        Me.DescrizioneDoc__.HeaderText = "Descrizione Doc"
        Me.DescrizioneDoc__.Name = "DescrizioneDoc__"
        Me.DescrizioneDoc__.ReadOnly = True
        Me.DescrizioneDoc__.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DescrizioneDoc__.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DescrizioneDoc__.VisitedLinkColor = System.Drawing.Color.Blue
        Me.DescrizioneDoc__.Width = 180
        '
        'DataFattura__
        '
        Me.DataFattura__.DataPropertyName = "DataFattura"
        DataGridViewCellStyle24.Format = "d"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.DataFattura__.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataFattura__.HeaderText = "Data Doc."
        Me.DataFattura__.Name = "DataFattura__"
        Me.DataFattura__.ReadOnly = True
        Me.DataFattura__.Visible = False
        Me.DataFattura__.Width = 80
        '
        'ImportoDocumento__
        '
        Me.ImportoDocumento__.DataPropertyName = "ImportoDocumento"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N2"
        DataGridViewCellStyle25.NullValue = "0"
        Me.ImportoDocumento__.DefaultCellStyle = DataGridViewCellStyle25
        Me.ImportoDocumento__.HeaderText = "Importo Documento"
        Me.ImportoDocumento__.Name = "ImportoDocumento__"
        Me.ImportoDocumento__.ReadOnly = True
        Me.ImportoDocumento__.Width = 80
        '
        'DescrizionePagamento
        '
        Me.DescrizionePagamento.DataPropertyName = "DescrizionePagamento"
        Me.DescrizionePagamento.HeaderText = "Descrizione Pagamento"
        Me.DescrizionePagamento.Name = "DescrizionePagamento"
        Me.DescrizionePagamento.ReadOnly = True
        '
        'DataScadenzaRata
        '
        Me.DataScadenzaRata.DataPropertyName = "DataScadenzaRata"
        DataGridViewCellStyle26.Format = "d"
        DataGridViewCellStyle26.NullValue = Nothing
        Me.DataScadenzaRata.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataScadenzaRata.HeaderText = "Data Scad.Rata"
        Me.DataScadenzaRata.Name = "DataScadenzaRata"
        Me.DataScadenzaRata.ReadOnly = True
        Me.DataScadenzaRata.Width = 80
        '
        'ImportoRata
        '
        Me.ImportoRata.DataPropertyName = "ImportoRata"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.NullValue = "0"
        Me.ImportoRata.DefaultCellStyle = DataGridViewCellStyle27
        Me.ImportoRata.HeaderText = "Importo Rata"
        Me.ImportoRata.Name = "ImportoRata"
        Me.ImportoRata.ReadOnly = True
        Me.ImportoRata.Width = 80
        '
        'ImportoSaldato
        '
        Me.ImportoSaldato.DataPropertyName = "ImportoSaldato"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = "0"
        Me.ImportoSaldato.DefaultCellStyle = DataGridViewCellStyle28
        Me.ImportoSaldato.HeaderText = "Importo Saldato"
        Me.ImportoSaldato.Name = "ImportoSaldato"
        Me.ImportoSaldato.ReadOnly = True
        Me.ImportoSaldato.Width = 80
        '
        'ImportoResiduo
        '
        Me.ImportoResiduo.DataPropertyName = "ImportoResiduo"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N2"
        DataGridViewCellStyle29.NullValue = "0"
        Me.ImportoResiduo.DefaultCellStyle = DataGridViewCellStyle29
        Me.ImportoResiduo.HeaderText = "Importo Residuo"
        Me.ImportoResiduo.Name = "ImportoResiduo"
        Me.ImportoResiduo.ReadOnly = True
        Me.ImportoResiduo.Width = 80
        '
        'DataPagamento
        '
        Me.DataPagamento.DataPropertyName = "DataPagamento"
        DataGridViewCellStyle30.Format = "d"
        DataGridViewCellStyle30.NullValue = Nothing
        Me.DataPagamento.DefaultCellStyle = DataGridViewCellStyle30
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
        Me.Saldato.Width = 50
        '
        'Entrata
        '
        Me.Entrata.DataPropertyName = "Entrata"
        Me.Entrata.HeaderText = "Entrata"
        Me.Entrata.Name = "Entrata"
        Me.Entrata.ReadOnly = True
        Me.Entrata.Visible = False
        '
        'Uscita
        '
        Me.Uscita.DataPropertyName = "Uscita"
        Me.Uscita.HeaderText = "Uscita"
        Me.Uscita.Name = "Uscita"
        Me.Uscita.ReadOnly = True
        Me.Uscita.Visible = False
        '
        'NumeroDocumento
        '
        Me.NumeroDocumento.DataPropertyName = "NumeroDocumento"
        Me.NumeroDocumento.HeaderText = "NumeroDocumento"
        Me.NumeroDocumento.Name = "NumeroDocumento"
        Me.NumeroDocumento.ReadOnly = True
        Me.NumeroDocumento.Visible = False
        '
        'IDAnagrafica__
        '
        Me.IDAnagrafica__.DataPropertyName = "IDAnagrafica"
        Me.IDAnagrafica__.HeaderText = "IDAnagrafica"
        Me.IDAnagrafica__.Name = "IDAnagrafica__"
        Me.IDAnagrafica__.ReadOnly = True
        Me.IDAnagrafica__.Visible = False
        '
        'AccreditoIn
        '
        Me.AccreditoIn.DataPropertyName = "AccreditoIn"
        Me.AccreditoIn.HeaderText = "AccreditoIn"
        Me.AccreditoIn.Name = "AccreditoIn"
        Me.AccreditoIn.ReadOnly = True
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
        Me.DescrBancaAzienda.HeaderText = "Descr. Banca Azienda"
        Me.DescrBancaAzienda.Name = "DescrBancaAzienda"
        Me.DescrBancaAzienda.ReadOnly = True
        '
        'DescrbancaNominativo
        '
        Me.DescrbancaNominativo.DataPropertyName = "DescrbancaNominativo"
        Me.DescrbancaNominativo.HeaderText = "Descr. Banca Cliente"
        Me.DescrbancaNominativo.Name = "DescrbancaNominativo"
        Me.DescrbancaNominativo.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.txtSaldato)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.txtDaSaldare)
        Me.Panel1.Location = New System.Drawing.Point(6, 381)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1074, 36)
        Me.Panel1.TabIndex = 448
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.Window
        Me.Label32.Location = New System.Drawing.Point(255, 18)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 13)
        Me.Label32.TabIndex = 437
        Me.Label32.Text = "Iva compresa"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.Window
        Me.Label31.Location = New System.Drawing.Point(12, 18)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(83, 13)
        Me.Label31.TabIndex = 436
        Me.Label31.Text = "Iva compresa"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtSaldato
        '
        Me.txtSaldato.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaldato.ForeColor = System.Drawing.Color.Blue
        Me.txtSaldato.Location = New System.Drawing.Point(107, 5)
        Me.txtSaldato.Name = "txtSaldato"
        Me.txtSaldato.Size = New System.Drawing.Size(120, 27)
        Me.txtSaldato.TabIndex = 432
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.Window
        Me.Label28.Location = New System.Drawing.Point(253, 5)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(99, 13)
        Me.Label28.TabIndex = 435
        Me.Label28.Text = "Totale  Da Saldare"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.Window
        Me.Label29.Location = New System.Drawing.Point(11, 5)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 13)
        Me.Label29.TabIndex = 433
        Me.Label29.Text = "Totale Saldato"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtDaSaldare
        '
        Me.txtDaSaldare.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaSaldare.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDaSaldare.Location = New System.Drawing.Point(369, 5)
        Me.txtDaSaldare.Name = "txtDaSaldare"
        Me.txtDaSaldare.Size = New System.Drawing.Size(120, 27)
        Me.txtDaSaldare.TabIndex = 434
        '
        'GroupBox15
        '
        Me.GroupBox15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox15.Controls.Add(Me.opzSaldateENonSaldate)
        Me.GroupBox15.Controls.Add(Me.opzDaSaldare)
        Me.GroupBox15.Controls.Add(Me.opzSaldate)
        Me.GroupBox15.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox15.Location = New System.Drawing.Point(416, 6)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(680, 61)
        Me.GroupBox15.TabIndex = 567
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Filtra Stato Pagamento"
        '
        'opzSaldateENonSaldate
        '
        Me.opzSaldateENonSaldate.AutoSize = True
        Me.opzSaldateENonSaldate.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzSaldateENonSaldate.Checked = True
        Me.opzSaldateENonSaldate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzSaldateENonSaldate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzSaldateENonSaldate.ForeColor = System.Drawing.Color.White
        Me.opzSaldateENonSaldate.Location = New System.Drawing.Point(18, 30)
        Me.opzSaldateENonSaldate.Name = "opzSaldateENonSaldate"
        Me.opzSaldateENonSaldate.Size = New System.Drawing.Size(51, 17)
        Me.opzSaldateENonSaldate.TabIndex = 568
        Me.opzSaldateENonSaldate.TabStop = True
        Me.opzSaldateENonSaldate.Text = "Tutte"
        Me.opzSaldateENonSaldate.UseVisualStyleBackColor = False
        '
        'opzDaSaldare
        '
        Me.opzDaSaldare.AutoSize = True
        Me.opzDaSaldare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDaSaldare.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzDaSaldare.ForeColor = System.Drawing.SystemColors.WindowText
        Me.opzDaSaldare.Location = New System.Drawing.Point(217, 30)
        Me.opzDaSaldare.Name = "opzDaSaldare"
        Me.opzDaSaldare.Size = New System.Drawing.Size(105, 17)
        Me.opzDaSaldare.TabIndex = 566
        Me.opzDaSaldare.Text = "Solo da Saldare"
        Me.opzDaSaldare.UseVisualStyleBackColor = True
        '
        'opzSaldate
        '
        Me.opzSaldate.AutoSize = True
        Me.opzSaldate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzSaldate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzSaldate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.opzSaldate.Location = New System.Drawing.Point(100, 30)
        Me.opzSaldate.Name = "opzSaldate"
        Me.opzSaldate.Size = New System.Drawing.Size(89, 17)
        Me.opzSaldate.TabIndex = 567
        Me.opzSaldate.Text = "Solo Saldate"
        Me.opzSaldate.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox14.Controls.Add(Me.opzDateScadenzaPag)
        Me.GroupBox14.Controls.Add(Me.opzAdOggiPag)
        Me.GroupBox14.Controls.Add(Me.opzDatePag)
        Me.GroupBox14.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox14.Location = New System.Drawing.Point(10, 6)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(400, 61)
        Me.GroupBox14.TabIndex = 566
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Filtra Periodo"
        '
        'opzDateScadenzaPag
        '
        Me.opzDateScadenzaPag.AutoSize = True
        Me.opzDateScadenzaPag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDateScadenzaPag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzDateScadenzaPag.ForeColor = System.Drawing.SystemColors.WindowText
        Me.opzDateScadenzaPag.Location = New System.Drawing.Point(252, 30)
        Me.opzDateScadenzaPag.Name = "opzDateScadenzaPag"
        Me.opzDateScadenzaPag.Size = New System.Drawing.Size(119, 17)
        Me.opzDateScadenzaPag.TabIndex = 568
        Me.opzDateScadenzaPag.Text = "Per Date Scadenza"
        Me.opzDateScadenzaPag.UseVisualStyleBackColor = True
        '
        'opzAdOggiPag
        '
        Me.opzAdOggiPag.AutoSize = True
        Me.opzAdOggiPag.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzAdOggiPag.Checked = True
        Me.opzAdOggiPag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAdOggiPag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzAdOggiPag.ForeColor = System.Drawing.Color.White
        Me.opzAdOggiPag.Location = New System.Drawing.Point(6, 30)
        Me.opzAdOggiPag.Name = "opzAdOggiPag"
        Me.opzAdOggiPag.Size = New System.Drawing.Size(68, 17)
        Me.opzAdOggiPag.TabIndex = 501
        Me.opzAdOggiPag.TabStop = True
        Me.opzAdOggiPag.Text = "Ad Oggi"
        Me.opzAdOggiPag.UseVisualStyleBackColor = False
        '
        'opzDatePag
        '
        Me.opzDatePag.AutoSize = True
        Me.opzDatePag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDatePag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzDatePag.ForeColor = System.Drawing.SystemColors.WindowText
        Me.opzDatePag.Location = New System.Drawing.Point(98, 30)
        Me.opzDatePag.Name = "opzDatePag"
        Me.opzDatePag.Size = New System.Drawing.Size(131, 17)
        Me.opzDatePag.TabIndex = 499
        Me.opzDatePag.Text = "Per Date Documento"
        Me.opzDatePag.UseVisualStyleBackColor = True
        '
        'TabFatturazione
        '
        Me.TabFatturazione.Controls.Add(Me.GroupBox19)
        Me.TabFatturazione.Location = New System.Drawing.Point(4, 19)
        Me.TabFatturazione.Name = "TabFatturazione"
        Me.TabFatturazione.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFatturazione.Size = New System.Drawing.Size(1103, 491)
        Me.TabFatturazione.TabIndex = 7
        Me.TabFatturazione.Text = "Fatturazione"
        Me.TabFatturazione.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label71)
        Me.GroupBox19.Controls.Add(Me.dteDataRicevuta)
        Me.GroupBox19.Controls.Add(Me.lblInsDichiarazione)
        Me.GroupBox19.Controls.Add(Me.btnInsDichiarazione)
        Me.GroupBox19.Controls.Add(Me.lblPlafond)
        Me.GroupBox19.Controls.Add(Me.Label68)
        Me.GroupBox19.Controls.Add(Me.cmbTipoValidita)
        Me.GroupBox19.Controls.Add(Me.Label67)
        Me.GroupBox19.Controls.Add(Me.txtDataRicevuta)
        Me.GroupBox19.Controls.Add(Me.Label66)
        Me.GroupBox19.Controls.Add(Me.Label51)
        Me.GroupBox19.Controls.Add(Me.txtAnnoCompetenza)
        Me.GroupBox19.Controls.Add(Me.Label43)
        Me.GroupBox19.Controls.Add(Me.txtProgressivoProtocollo)
        Me.GroupBox19.Controls.Add(Me.Label27)
        Me.GroupBox19.Controls.Add(Me.txtPlafond)
        Me.GroupBox19.Controls.Add(Me.txtProtocollo)
        Me.GroupBox19.Controls.Add(Me.dgDichiarazioni)
        Me.GroupBox19.Location = New System.Drawing.Point(11, 22)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(1080, 446)
        Me.GroupBox19.TabIndex = 0
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Dichiarazioni di intento"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label71.Location = New System.Drawing.Point(822, 426)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(238, 13)
        Me.Label71.TabIndex = 917
        Me.Label71.Text = "(*) doppio click per aggiornare la data revoca"
        '
        'dteDataRicevuta
        '
        Me.dteDataRicevuta.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataRicevuta.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.dteDataRicevuta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataRicevuta.Location = New System.Drawing.Point(407, 45)
        Me.dteDataRicevuta.Name = "dteDataRicevuta"
        Me.dteDataRicevuta.Size = New System.Drawing.Size(17, 22)
        Me.dteDataRicevuta.TabIndex = 916
        Me.dteDataRicevuta.TabStop = False
        '
        'lblInsDichiarazione
        '
        Me.lblInsDichiarazione.AutoSize = True
        Me.lblInsDichiarazione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblInsDichiarazione.Location = New System.Drawing.Point(848, 25)
        Me.lblInsDichiarazione.Name = "lblInsDichiarazione"
        Me.lblInsDichiarazione.Size = New System.Drawing.Size(48, 13)
        Me.lblInsDichiarazione.TabIndex = 915
        Me.lblInsDichiarazione.Text = "Inserisci"
        Me.lblInsDichiarazione.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnInsDichiarazione
        '
        Me.btnInsDichiarazione.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsDichiarazione.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnInsDichiarazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsDichiarazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsDichiarazione.Image = Global.ObveVik.My.Resources.Resources.w10_insert_32px
        Me.btnInsDichiarazione.Location = New System.Drawing.Point(851, 41)
        Me.btnInsDichiarazione.Name = "btnInsDichiarazione"
        Me.btnInsDichiarazione.Size = New System.Drawing.Size(43, 31)
        Me.btnInsDichiarazione.TabIndex = 914
        Me.ToolTip1.SetToolTip(Me.btnInsDichiarazione, "Inserisci le rate in base al pagamento selezionato")
        Me.btnInsDichiarazione.UseVisualStyleBackColor = False
        '
        'lblPlafond
        '
        Me.lblPlafond.AutoSize = True
        Me.lblPlafond.Location = New System.Drawing.Point(700, 28)
        Me.lblPlafond.Name = "lblPlafond"
        Me.lblPlafond.Size = New System.Drawing.Size(47, 13)
        Me.lblPlafond.TabIndex = 913
        Me.lblPlafond.Text = "Plafond"
        Me.lblPlafond.Visible = False
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(437, 28)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(29, 13)
        Me.Label68.TabIndex = 913
        Me.Label68.Text = "Tipo"
        '
        'cmbTipoValidita
        '
        Me.cmbTipoValidita.BackColor = System.Drawing.Color.Yellow
        Me.cmbTipoValidita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoValidita.FormattingEnabled = True
        Me.cmbTipoValidita.Items.AddRange(New Object() {"Valida per un'unica operazione", "Valida fino all'importo plafond impostato"})
        Me.cmbTipoValidita.Location = New System.Drawing.Point(437, 46)
        Me.cmbTipoValidita.Name = "cmbTipoValidita"
        Me.cmbTipoValidita.Size = New System.Drawing.Size(250, 21)
        Me.cmbTipoValidita.TabIndex = 912
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(324, 28)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(77, 13)
        Me.Label67.TabIndex = 911
        Me.Label67.Text = "Data Ricevuta"
        '
        'txtDataRicevuta
        '
        Me.txtDataRicevuta.Location = New System.Drawing.Point(324, 45)
        Me.txtDataRicevuta.Mask = "00/00/0000"
        Me.txtDataRicevuta.Name = "txtDataRicevuta"
        Me.txtDataRicevuta.Size = New System.Drawing.Size(100, 22)
        Me.txtDataRicevuta.TabIndex = 910
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(165, 28)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(66, 13)
        Me.Label66.TabIndex = 909
        Me.Label66.Text = "Progressivo"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(254, 28)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(35, 13)
        Me.Label51.TabIndex = 908
        Me.Label51.Text = "Anno"
        '
        'txtAnnoCompetenza
        '
        Me.txtAnnoCompetenza.Location = New System.Drawing.Point(254, 45)
        Me.txtAnnoCompetenza.MaxLength = 4
        Me.txtAnnoCompetenza.Name = "txtAnnoCompetenza"
        Me.txtAnnoCompetenza.Size = New System.Drawing.Size(57, 22)
        Me.txtAnnoCompetenza.TabIndex = 907
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(153, 50)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(11, 13)
        Me.Label43.TabIndex = 906
        Me.Label43.Text = "-"
        '
        'txtProgressivoProtocollo
        '
        Me.txtProgressivoProtocollo.Location = New System.Drawing.Point(165, 45)
        Me.txtProgressivoProtocollo.MaxLength = 6
        Me.txtProgressivoProtocollo.Name = "txtProgressivoProtocollo"
        Me.txtProgressivoProtocollo.Size = New System.Drawing.Size(76, 22)
        Me.txtProgressivoProtocollo.TabIndex = 905
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(19, 28)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(90, 13)
        Me.Label27.TabIndex = 904
        Me.Label27.Text = "Num. Protocollo"
        '
        'txtPlafond
        '
        Me.txtPlafond.Location = New System.Drawing.Point(700, 45)
        Me.txtPlafond.MaxLength = 17
        Me.txtPlafond.Name = "txtPlafond"
        Me.txtPlafond.Size = New System.Drawing.Size(133, 22)
        Me.txtPlafond.TabIndex = 913
        Me.txtPlafond.Visible = False
        '
        'txtProtocollo
        '
        Me.txtProtocollo.Location = New System.Drawing.Point(19, 45)
        Me.txtProtocollo.MaxLength = 17
        Me.txtProtocollo.Name = "txtProtocollo"
        Me.txtProtocollo.Size = New System.Drawing.Size(133, 22)
        Me.txtProtocollo.TabIndex = 903
        '
        'dgDichiarazioni
        '
        Me.dgDichiarazioni.AllowUserToAddRows = False
        Me.dgDichiarazioni.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDichiarazioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDichiarazioni.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colIDAnagr, Me.colAnnoCompetenza, Me.colNumProtocollo, Me.colDataRicevuta, Me.colTipo, Me.colPlafond, Me.colTotFatturato, Me.colDataRevoca, Me.colElimina})
        Me.dgDichiarazioni.Location = New System.Drawing.Point(19, 89)
        Me.dgDichiarazioni.Name = "dgDichiarazioni"
        Me.dgDichiarazioni.ReadOnly = True
        Me.dgDichiarazioni.RowHeadersVisible = False
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.Color.Black
        Me.dgDichiarazioni.RowsDefaultCellStyle = DataGridViewCellStyle37
        Me.dgDichiarazioni.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDichiarazioni.Size = New System.Drawing.Size(1043, 334)
        Me.dgDichiarazioni.TabIndex = 0
        '
        'colID
        '
        Me.colID.DataPropertyName = "IDDicIntento"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Visible = False
        Me.colID.Width = 50
        '
        'colIDAnagr
        '
        Me.colIDAnagr.DataPropertyName = "IDAnagrafica"
        Me.colIDAnagr.HeaderText = "IDAnagr"
        Me.colIDAnagr.Name = "colIDAnagr"
        Me.colIDAnagr.ReadOnly = True
        Me.colIDAnagr.Visible = False
        Me.colIDAnagr.Width = 55
        '
        'colAnnoCompetenza
        '
        Me.colAnnoCompetenza.DataPropertyName = "AnnoCompetenza"
        Me.colAnnoCompetenza.HeaderText = "Anno Competenza"
        Me.colAnnoCompetenza.Name = "colAnnoCompetenza"
        Me.colAnnoCompetenza.ReadOnly = True
        Me.colAnnoCompetenza.Width = 130
        '
        'colNumProtocollo
        '
        Me.colNumProtocollo.DataPropertyName = "NumProtocollo"
        Me.colNumProtocollo.HeaderText = "Num. Protocollo"
        Me.colNumProtocollo.Name = "colNumProtocollo"
        Me.colNumProtocollo.ReadOnly = True
        Me.colNumProtocollo.Width = 170
        '
        'colDataRicevuta
        '
        Me.colDataRicevuta.DataPropertyName = "DataRicevuta"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colDataRicevuta.DefaultCellStyle = DataGridViewCellStyle38
        Me.colDataRicevuta.HeaderText = "Data Ricevuta"
        Me.colDataRicevuta.Name = "colDataRicevuta"
        Me.colDataRicevuta.ReadOnly = True
        '
        'colTipo
        '
        Me.colTipo.DataPropertyName = "Tipo"
        Me.colTipo.HeaderText = "Tipo"
        Me.colTipo.Name = "colTipo"
        Me.colTipo.ReadOnly = True
        Me.colTipo.Width = 240
        '
        'colPlafond
        '
        Me.colPlafond.DataPropertyName = "Plafond"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPlafond.DefaultCellStyle = DataGridViewCellStyle39
        Me.colPlafond.HeaderText = "Plafond"
        Me.colPlafond.Name = "colPlafond"
        Me.colPlafond.ReadOnly = True
        '
        'colTotFatturato
        '
        Me.colTotFatturato.DataPropertyName = "TotFatturato"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colTotFatturato.DefaultCellStyle = DataGridViewCellStyle40
        Me.colTotFatturato.HeaderText = "Tot. Fatturato"
        Me.colTotFatturato.Name = "colTotFatturato"
        Me.colTotFatturato.ReadOnly = True
        '
        'colDataRevoca
        '
        Me.colDataRevoca.DataPropertyName = "DataRevoca"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colDataRevoca.DefaultCellStyle = DataGridViewCellStyle41
        Me.colDataRevoca.HeaderText = "Data Revoca (*)"
        Me.colDataRevoca.Name = "colDataRevoca"
        Me.colDataRevoca.ReadOnly = True
        Me.colDataRevoca.Width = 120
        '
        'colElimina
        '
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle42.NullValue = CType(resources.GetObject("DataGridViewCellStyle56.NullValue"), Object)
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.Color.Red
        Me.colElimina.DefaultCellStyle = DataGridViewCellStyle42
        Me.colElimina.HeaderText = "Elimina"
        Me.colElimina.Image = Global.ObveVik.My.Resources.Resources.img_del_in_dg
        Me.colElimina.Name = "colElimina"
        Me.colElimina.ReadOnly = True
        Me.colElimina.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colElimina.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colElimina.ToolTipText = "Elimina"
        '
        'TabStatisticheVendita
        '
        Me.TabStatisticheVendita.BackColor = System.Drawing.Color.GhostWhite
        Me.TabStatisticheVendita.Controls.Add(Me.GroupBox10)
        Me.TabStatisticheVendita.Controls.Add(Me.gruppoFiltraVendite)
        Me.TabStatisticheVendita.Location = New System.Drawing.Point(4, 19)
        Me.TabStatisticheVendita.Name = "TabStatisticheVendita"
        Me.TabStatisticheVendita.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStatisticheVendita.Size = New System.Drawing.Size(1103, 491)
        Me.TabStatisticheVendita.TabIndex = 5
        Me.TabStatisticheVendita.Text = "STATISTICHE ARTICOLI"
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox10.Controls.Add(Me.Panel6)
        Me.GroupBox10.Controls.Add(Me.panVenduto)
        Me.GroupBox10.Location = New System.Drawing.Point(9, 76)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(1087, 431)
        Me.GroupBox10.TabIndex = 15
        Me.GroupBox10.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.dgVendite)
        Me.Panel6.Location = New System.Drawing.Point(11, 8)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1070, 373)
        Me.Panel6.TabIndex = 10
        '
        'dgVendite
        '
        Me.dgVendite.AllowUserToAddRows = False
        Me.dgVendite.AllowUserToDeleteRows = False
        Me.dgVendite.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgVendite.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgVendite.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDMovArticoli, Me.IDArticolo, Me.IDcategorie, Me.DataOperazione, Me.CodiceArticolo, Me.Descrizione, Me.categoria, Me.Scaricato, Me.PrezzoUnitario, Me.Causale, Me.IDRegistro, Me.IDDocumento_, Me.IDTipoDoc, Me.IDMagazzino_, Me.IDArtAssemblato, Me.IDUtente, Me.IDAliqIva, Me.AliqIva})
        Me.dgVendite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgVendite.Location = New System.Drawing.Point(0, 0)
        Me.dgVendite.MultiSelect = False
        Me.dgVendite.Name = "dgVendite"
        Me.dgVendite.ReadOnly = True
        Me.dgVendite.RowHeadersWidth = 21
        Me.dgVendite.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.GhostWhite
        Me.dgVendite.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgVendite.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgVendite.RowTemplate.Height = 20
        Me.dgVendite.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgVendite.Size = New System.Drawing.Size(1070, 373)
        Me.dgVendite.TabIndex = 2
        '
        'IDMovArticoli
        '
        Me.IDMovArticoli.DataPropertyName = "IDMovArticoli"
        Me.IDMovArticoli.HeaderText = "IDMovArticoli"
        Me.IDMovArticoli.Name = "IDMovArticoli"
        Me.IDMovArticoli.ReadOnly = True
        Me.IDMovArticoli.Visible = False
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
        'DataOperazione
        '
        Me.DataOperazione.DataPropertyName = "DataOperazione"
        DataGridViewCellStyle33.Format = "d"
        DataGridViewCellStyle33.NullValue = Nothing
        Me.DataOperazione.DefaultCellStyle = DataGridViewCellStyle33
        Me.DataOperazione.HeaderText = "Data "
        Me.DataOperazione.Name = "DataOperazione"
        Me.DataOperazione.ReadOnly = True
        Me.DataOperazione.Width = 80
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.DataPropertyName = "CodiceArticolo"
        Me.CodiceArticolo.HeaderText = "Cod.Articolo"
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.ReadOnly = True
        Me.CodiceArticolo.Width = 120
        '
        'Descrizione
        '
        Me.Descrizione.DataPropertyName = "Descrizione"
        Me.Descrizione.HeaderText = "Descrizione"
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.ReadOnly = True
        Me.Descrizione.Width = 220
        '
        'categoria
        '
        Me.categoria.DataPropertyName = "categoria"
        Me.categoria.HeaderText = "Categoria"
        Me.categoria.Name = "categoria"
        Me.categoria.ReadOnly = True
        Me.categoria.Width = 150
        '
        'Scaricato
        '
        Me.Scaricato.DataPropertyName = "Scaricato"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "N2"
        DataGridViewCellStyle34.NullValue = "0"
        Me.Scaricato.DefaultCellStyle = DataGridViewCellStyle34
        Me.Scaricato.HeaderText = "Qtà Acquistata"
        Me.Scaricato.Name = "Scaricato"
        Me.Scaricato.ReadOnly = True
        Me.Scaricato.Width = 70
        '
        'PrezzoUnitario
        '
        Me.PrezzoUnitario.DataPropertyName = "PrezzoUnitario"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.NullValue = "0"
        Me.PrezzoUnitario.DefaultCellStyle = DataGridViewCellStyle35
        Me.PrezzoUnitario.HeaderText = "Importo"
        Me.PrezzoUnitario.Name = "PrezzoUnitario"
        Me.PrezzoUnitario.ReadOnly = True
        Me.PrezzoUnitario.Width = 80
        '
        'Causale
        '
        Me.Causale.DataPropertyName = "Causale"
        Me.Causale.HeaderText = "Causale"
        Me.Causale.Name = "Causale"
        Me.Causale.ReadOnly = True
        Me.Causale.Width = 260
        '
        'IDRegistro
        '
        Me.IDRegistro.DataPropertyName = "IDRegistro"
        Me.IDRegistro.HeaderText = "IDRegistro"
        Me.IDRegistro.Name = "IDRegistro"
        Me.IDRegistro.ReadOnly = True
        Me.IDRegistro.Visible = False
        '
        'IDDocumento_
        '
        Me.IDDocumento_.DataPropertyName = "IDDocumento"
        Me.IDDocumento_.HeaderText = "IDDocumento"
        Me.IDDocumento_.Name = "IDDocumento_"
        Me.IDDocumento_.ReadOnly = True
        Me.IDDocumento_.Visible = False
        '
        'IDTipoDoc
        '
        Me.IDTipoDoc.DataPropertyName = "IDTipoDoc"
        Me.IDTipoDoc.HeaderText = "IDTipoDoc"
        Me.IDTipoDoc.Name = "IDTipoDoc"
        Me.IDTipoDoc.ReadOnly = True
        Me.IDTipoDoc.Visible = False
        '
        'IDMagazzino_
        '
        Me.IDMagazzino_.DataPropertyName = "IDMagazzino"
        Me.IDMagazzino_.HeaderText = "IDMagazzino"
        Me.IDMagazzino_.Name = "IDMagazzino_"
        Me.IDMagazzino_.ReadOnly = True
        Me.IDMagazzino_.Visible = False
        '
        'IDArtAssemblato
        '
        Me.IDArtAssemblato.DataPropertyName = "IDArtAssemblato"
        Me.IDArtAssemblato.HeaderText = "IDArtAssemblato"
        Me.IDArtAssemblato.Name = "IDArtAssemblato"
        Me.IDArtAssemblato.ReadOnly = True
        Me.IDArtAssemblato.Visible = False
        '
        'IDUtente
        '
        Me.IDUtente.DataPropertyName = "IDUtente"
        Me.IDUtente.HeaderText = "IDUtente"
        Me.IDUtente.Name = "IDUtente"
        Me.IDUtente.ReadOnly = True
        Me.IDUtente.Visible = False
        '
        'IDAliqIva
        '
        Me.IDAliqIva.DataPropertyName = "IDAliqIva"
        Me.IDAliqIva.HeaderText = "IDAliqIva"
        Me.IDAliqIva.Name = "IDAliqIva"
        Me.IDAliqIva.ReadOnly = True
        Me.IDAliqIva.Visible = False
        '
        'AliqIva
        '
        Me.AliqIva.DataPropertyName = "AliqIva"
        DataGridViewCellStyle36.Format = "N2"
        DataGridViewCellStyle36.NullValue = "0"
        Me.AliqIva.DefaultCellStyle = DataGridViewCellStyle36
        Me.AliqIva.HeaderText = "Aliq.Iva"
        Me.AliqIva.Name = "AliqIva"
        Me.AliqIva.ReadOnly = True
        Me.AliqIva.Visible = False
        '
        'panVenduto
        '
        Me.panVenduto.BackColor = System.Drawing.Color.Transparent
        Me.panVenduto.Controls.Add(Me.txtTotImpVend)
        Me.panVenduto.Controls.Add(Me.txtTotvenduto)
        Me.panVenduto.Controls.Add(Me.Label58)
        Me.panVenduto.Controls.Add(Me.Label59)
        Me.panVenduto.Location = New System.Drawing.Point(334, 387)
        Me.panVenduto.Name = "panVenduto"
        Me.panVenduto.Size = New System.Drawing.Size(308, 40)
        Me.panVenduto.TabIndex = 13
        '
        'txtTotImpVend
        '
        Me.txtTotImpVend.Location = New System.Drawing.Point(172, 17)
        Me.txtTotImpVend.Name = "txtTotImpVend"
        Me.txtTotImpVend.ReadOnly = True
        Me.txtTotImpVend.Size = New System.Drawing.Size(100, 22)
        Me.txtTotImpVend.TabIndex = 12
        Me.txtTotImpVend.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotvenduto
        '
        Me.txtTotvenduto.Location = New System.Drawing.Point(33, 17)
        Me.txtTotvenduto.Name = "txtTotvenduto"
        Me.txtTotvenduto.ReadOnly = True
        Me.txtTotvenduto.Size = New System.Drawing.Size(100, 22)
        Me.txtTotvenduto.TabIndex = 11
        Me.txtTotvenduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(49, 1)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(46, 13)
        Me.Label58.TabIndex = 1
        Me.Label58.Text = "Tot. Qtà"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(187, 1)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(69, 13)
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "Tot.Importo "
        '
        'gruppoFiltraVendite
        '
        Me.gruppoFiltraVendite.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gruppoFiltraVendite.Controls.Add(Me.Label64)
        Me.gruppoFiltraVendite.Controls.Add(Me.cmbCategoria)
        Me.gruppoFiltraVendite.Controls.Add(Me.panDateRicerca)
        Me.gruppoFiltraVendite.Controls.Add(Me.opzFiltraXDateVendite)
        Me.gruppoFiltraVendite.Controls.Add(Me.opzMeseCorrVendite)
        Me.gruppoFiltraVendite.Controls.Add(Me.opzGiornoCorrVendite)
        Me.gruppoFiltraVendite.Controls.Add(Me.Label61)
        Me.gruppoFiltraVendite.Controls.Add(Me.txtDescrArticolo)
        Me.gruppoFiltraVendite.Controls.Add(Me.Label60)
        Me.gruppoFiltraVendite.Controls.Add(Me.txtCodArticolo)
        Me.gruppoFiltraVendite.Location = New System.Drawing.Point(9, 9)
        Me.gruppoFiltraVendite.Name = "gruppoFiltraVendite"
        Me.gruppoFiltraVendite.Size = New System.Drawing.Size(1087, 61)
        Me.gruppoFiltraVendite.TabIndex = 14
        Me.gruppoFiltraVendite.TabStop = False
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(338, 12)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(57, 13)
        Me.Label64.TabIndex = 150
        Me.Label64.Text = "Categoria"
        '
        'cmbCategoria
        '
        Me.cmbCategoria.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbCategoria.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCategoria.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategoria.FormattingEnabled = True
        Me.cmbCategoria.Location = New System.Drawing.Point(338, 28)
        Me.cmbCategoria.Name = "cmbCategoria"
        Me.cmbCategoria.Size = New System.Drawing.Size(233, 21)
        Me.cmbCategoria.TabIndex = 149
        '
        'panDateRicerca
        '
        Me.panDateRicerca.Controls.Add(Me.Label62)
        Me.panDateRicerca.Controls.Add(Me.Label63)
        Me.panDateRicerca.Controls.Add(Me.dteDataFine)
        Me.panDateRicerca.Controls.Add(Me.dteDataInizio)
        Me.panDateRicerca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panDateRicerca.Location = New System.Drawing.Point(714, 15)
        Me.panDateRicerca.Name = "panDateRicerca"
        Me.panDateRicerca.Size = New System.Drawing.Size(216, 40)
        Me.panDateRicerca.TabIndex = 148
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.PapayaWhip
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Location = New System.Drawing.Point(115, 2)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(96, 15)
        Me.Label62.TabIndex = 566
        Me.Label62.Text = "Data Fine"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.PapayaWhip
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Location = New System.Drawing.Point(4, 2)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(96, 15)
        Me.Label63.TabIndex = 565
        Me.Label63.Text = "Data Inizio"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dteDataFine
        '
        Me.dteDataFine.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataFine.Location = New System.Drawing.Point(115, 17)
        Me.dteDataFine.Name = "dteDataFine"
        Me.dteDataFine.Size = New System.Drawing.Size(96, 22)
        Me.dteDataFine.TabIndex = 564
        '
        'dteDataInizio
        '
        Me.dteDataInizio.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataInizio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataInizio.Location = New System.Drawing.Point(4, 17)
        Me.dteDataInizio.Name = "dteDataInizio"
        Me.dteDataInizio.Size = New System.Drawing.Size(96, 22)
        Me.dteDataInizio.TabIndex = 563
        '
        'opzFiltraXDateVendite
        '
        Me.opzFiltraXDateVendite.AutoSize = True
    End Sub

End Class
