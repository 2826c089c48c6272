Partial Class Form_Articoli
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'dgCostiFornitori
        '
        Me.dgCostiFornitori.ReadOnly = True
        Me.dgCostiFornitori.RowHeadersVisible = False
        Me.dgCostiFornitori.RowHeadersWidth = 4
        Me.dgCostiFornitori.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgCostiFornitori.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.DarkBlue
        Me.dgCostiFornitori.RowTemplate.Height = 20
        Me.dgCostiFornitori.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCostiFornitori.Size = New System.Drawing.Size(1164, 179)
        Me.dgCostiFornitori.TabIndex = 999
        '
        'IDMovArticoli_CostiFornitore
        '
        Me.IDMovArticoli_CostiFornitore.DataPropertyName = "IDMovArticoli"
        Me.IDMovArticoli_CostiFornitore.HeaderText = "IDMovArticoli"
        Me.IDMovArticoli_CostiFornitore.Name = "IDMovArticoli_CostiFornitore"
        Me.IDMovArticoli_CostiFornitore.ReadOnly = True
        Me.IDMovArticoli_CostiFornitore.Visible = False
        '
        'IDArticolo_CostiFornitore
        '
        Me.IDArticolo_CostiFornitore.DataPropertyName = "IDArticolo"
        Me.IDArticolo_CostiFornitore.HeaderText = "IDArticolo"
        Me.IDArticolo_CostiFornitore.Name = "IDArticolo_CostiFornitore"
        Me.IDArticolo_CostiFornitore.ReadOnly = True
        Me.IDArticolo_CostiFornitore.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IDArticolo_CostiFornitore.Visible = False
        '
        'IDcategorie_CostiFornitore
        '
        Me.IDcategorie_CostiFornitore.DataPropertyName = "IDcategorie"
        Me.IDcategorie_CostiFornitore.HeaderText = "IDcategorie"
        Me.IDcategorie_CostiFornitore.Name = "IDcategorie_CostiFornitore"
        Me.IDcategorie_CostiFornitore.ReadOnly = True
        Me.IDcategorie_CostiFornitore.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IDcategorie_CostiFornitore.Visible = False
        '
        'DataOperazione_CostiFornitore
        '
        Me.DataOperazione_CostiFornitore.DataPropertyName = "DataOperazione"
        Me.DataOperazione_CostiFornitore.HeaderText = "Data Operazione"
        Me.DataOperazione_CostiFornitore.Name = "DataOperazione_CostiFornitore"
        Me.DataOperazione_CostiFornitore.ReadOnly = True
        Me.DataOperazione_CostiFornitore.Width = 80
        '
        'Categoria_CostiFornitore
        '
        Me.Categoria_CostiFornitore.DataPropertyName = "Categoria"
        Me.Categoria_CostiFornitore.HeaderText = "Categoria"
        Me.Categoria_CostiFornitore.Name = "Categoria_CostiFornitore"
        Me.Categoria_CostiFornitore.ReadOnly = True
        '
        'RagSociale_DescNominativo_CostiFornitore
        '
        Me.RagSociale_DescNominativo_CostiFornitore.DataPropertyName = "RagSociale_DescNominativo"
        Me.RagSociale_DescNominativo_CostiFornitore.HeaderText = "Fornitore"
        Me.RagSociale_DescNominativo_CostiFornitore.Name = "RagSociale_DescNominativo_CostiFornitore"
        Me.RagSociale_DescNominativo_CostiFornitore.ReadOnly = True
        Me.RagSociale_DescNominativo_CostiFornitore.Width = 200
        '
        'Sconto1_CostiFornitore
        '
        Me.Sconto1_CostiFornitore.DataPropertyName = "Sconto1"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "N1"
        DataGridViewCellStyle26.NullValue = "0"
        Me.Sconto1_CostiFornitore.DefaultCellStyle = DataGridViewCellStyle26
        Me.Sconto1_CostiFornitore.HeaderText = "% Sc. 1 Ricevuto"
        Me.Sconto1_CostiFornitore.Name = "Sconto1_CostiFornitore"
        Me.Sconto1_CostiFornitore.ReadOnly = True
        Me.Sconto1_CostiFornitore.Width = 60
        '
        'Sconto2_CostiFornitore
        '
        Me.Sconto2_CostiFornitore.DataPropertyName = "Sconto2"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N1"
        DataGridViewCellStyle27.NullValue = "0"
        Me.Sconto2_CostiFornitore.DefaultCellStyle = DataGridViewCellStyle27
        Me.Sconto2_CostiFornitore.HeaderText = "% Sc. 2 Ricevuto"
        Me.Sconto2_CostiFornitore.Name = "Sconto2_CostiFornitore"
        Me.Sconto2_CostiFornitore.ReadOnly = True
        Me.Sconto2_CostiFornitore.Width = 60
        '
        'Sconto3_CostiFornitore
        '
        Me.Sconto3_CostiFornitore.DataPropertyName = "Sconto3"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "N1"
        DataGridViewCellStyle28.NullValue = "0"
        Me.Sconto3_CostiFornitore.DefaultCellStyle = DataGridViewCellStyle28
        Me.Sconto3_CostiFornitore.HeaderText = "% Sc. 3 Ricevuto"
        Me.Sconto3_CostiFornitore.Name = "Sconto3_CostiFornitore"
        Me.Sconto3_CostiFornitore.ReadOnly = True
        Me.Sconto3_CostiFornitore.Width = 60
        '
        'col_PrzAcquistoScontato
        '
        Me.col_PrzAcquistoScontato.DataPropertyName = "PrzAcqScontato"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N2"
        DataGridViewCellStyle29.NullValue = "0"
        Me.col_PrzAcquistoScontato.DefaultCellStyle = DataGridViewCellStyle29
        Me.col_PrzAcquistoScontato.HeaderText = "Prz Acq. Scontato (Iva.escl.)"
        Me.col_PrzAcquistoScontato.Name = "col_PrzAcquistoScontato"
        Me.col_PrzAcquistoScontato.ReadOnly = True
        '
        'Caricato_CostiFornitore
        '
        Me.Caricato_CostiFornitore.DataPropertyName = "Caricato"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Caricato_CostiFornitore.DefaultCellStyle = DataGridViewCellStyle30
        Me.Caricato_CostiFornitore.HeaderText = "Qtà Acquistata"
        Me.Caricato_CostiFornitore.Name = "Caricato_CostiFornitore"
        Me.Caricato_CostiFornitore.ReadOnly = True
        '
        'Scaricato_CostiFornitore
        '
        Me.Scaricato_CostiFornitore.DataPropertyName = "Scaricato"
        Me.Scaricato_CostiFornitore.HeaderText = "Scaricato"
        Me.Scaricato_CostiFornitore.Name = "Scaricato_CostiFornitore"
        Me.Scaricato_CostiFornitore.ReadOnly = True
        Me.Scaricato_CostiFornitore.Visible = False
        '
        'IDMagazzino_CostiFornitore
        '
        Me.IDMagazzino_CostiFornitore.DataPropertyName = "IDMagazzino"
        Me.IDMagazzino_CostiFornitore.HeaderText = "IDMagazzino"
        Me.IDMagazzino_CostiFornitore.Name = "IDMagazzino_CostiFornitore"
        Me.IDMagazzino_CostiFornitore.ReadOnly = True
        Me.IDMagazzino_CostiFornitore.Visible = False
        '
        'TabListiniPrezzi
        '
        Me.TabListiniPrezzi.BackColor = System.Drawing.Color.GhostWhite
        Me.TabListiniPrezzi.Controls.Add(Me.GroupBox11)
        Me.TabListiniPrezzi.Controls.Add(Me.Label115)
        Me.TabListiniPrezzi.Controls.Add(Me.ProgressBar1)
        Me.TabListiniPrezzi.Controls.Add(Me.Panel2)
        Me.TabListiniPrezzi.Controls.Add(Me.txtValoreCella)
        Me.TabListiniPrezzi.Location = New System.Drawing.Point(4, 22)
        Me.TabListiniPrezzi.Name = "TabListiniPrezzi"
        Me.TabListiniPrezzi.Padding = New System.Windows.Forms.Padding(3)
        Me.TabListiniPrezzi.Size = New System.Drawing.Size(1178, 538)
        Me.TabListiniPrezzi.TabIndex = 999
        Me.TabListiniPrezzi.Text = "LISTINI"
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox11.Controls.Add(Me.btnRigeneraListini)
        Me.GroupBox11.Controls.Add(Me.btnCambiaNomiListini)
        Me.GroupBox11.Controls.Add(Me.Panel4)
        Me.GroupBox11.Controls.Add(Me.opzInsPrzIvato)
        Me.GroupBox11.Location = New System.Drawing.Point(14, 29)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(1085, 404)
        Me.GroupBox11.TabIndex = 1004
        Me.GroupBox11.TabStop = False
        '
        'btnRigeneraListini
        '
        Me.btnRigeneraListini.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRigeneraListini.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRigeneraListini.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRigeneraListini.Location = New System.Drawing.Point(158, 8)
        Me.btnRigeneraListini.Name = "btnRigeneraListini"
        Me.btnRigeneraListini.Size = New System.Drawing.Size(142, 30)
        Me.btnRigeneraListini.TabIndex = 1005
        Me.btnRigeneraListini.Text = "Ricrea Listini"
        Me.btnRigeneraListini.UseVisualStyleBackColor = False
        Me.btnRigeneraListini.Visible = False
        '
        'btnCambiaNomiListini
        '
        Me.btnCambiaNomiListini.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCambiaNomiListini.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCambiaNomiListini.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCambiaNomiListini.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCambiaNomiListini.Location = New System.Drawing.Point(10, 8)
        Me.btnCambiaNomiListini.Name = "btnCambiaNomiListini"
        Me.btnCambiaNomiListini.Size = New System.Drawing.Size(142, 30)
        Me.btnCambiaNomiListini.TabIndex = 1005
        Me.btnCambiaNomiListini.Text = "Cambia nomi listini"
        Me.btnCambiaNomiListini.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.dgListiniPrezzi)
        Me.Panel4.ForeColor = System.Drawing.Color.Black
        Me.Panel4.Location = New System.Drawing.Point(10, 44)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1064, 354)
        Me.Panel4.TabIndex = 999
        '
        'dgListiniPrezzi
        '
        Me.dgListiniPrezzi.AllowUserToAddRows = False
        Me.dgListiniPrezzi.AllowUserToDeleteRows = False
        Me.dgListiniPrezzi.AllowUserToResizeRows = False
        Me.dgListiniPrezzi.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgListiniPrezzi.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgListiniPrezzi.ColumnHeadersHeight = 35
        Me.dgListiniPrezzi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgListiniPrezzi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgList_ID, Me.dgList_Listino, Me.dgList_IDArticolo, Me.dgList_Prz4Dec, Me.dgList_Prezzo, Me.dgList_PrezzoIvato, Me.dgList_percRic, Me.dgList_RicFisso, Me.dgList_sc1, Me.dgList_sc2, Me.dgList_sc3, Me.dgList_AggAutomPrzBase, Me.dgList_IDPrzBase, Me.dgList_IDListino, Me.dgList_PrzBaseSel, Me.dgList_GeneraPrezzi, Me.IDCodIvaListino})
        Me.dgListiniPrezzi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgListiniPrezzi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgListiniPrezzi.Location = New System.Drawing.Point(0, 0)
        Me.dgListiniPrezzi.MultiSelect = False
        Me.dgListiniPrezzi.Name = "dgListiniPrezzi"
        Me.dgListiniPrezzi.RowHeadersVisible = False
        Me.dgListiniPrezzi.RowHeadersWidth = 22
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgListiniPrezzi.RowsDefaultCellStyle = DataGridViewCellStyle32
        Me.dgListiniPrezzi.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgListiniPrezzi.Size = New System.Drawing.Size(1064, 354)
        Me.dgListiniPrezzi.TabIndex = 999
        '
        'dgList_ID
        '
        Me.dgList_ID.DataPropertyName = "ID"
        Me.dgList_ID.HeaderText = "ID"
        Me.dgList_ID.Name = "dgList_ID"
        Me.dgList_ID.Visible = False
        Me.dgList_ID.Width = 40
        '
        'dgList_Listino
        '
        Me.dgList_Listino.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgList_Listino.DataPropertyName = "Descrizione"
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.GhostWhite
        Me.dgList_Listino.DefaultCellStyle = DataGridViewCellStyle41
        Me.dgList_Listino.HeaderText = "Nome Listino"
        Me.dgList_Listino.Name = "dgList_Listino"
        Me.dgList_Listino.ReadOnly = True
        Me.dgList_Listino.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgList_Listino.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgList_IDArticolo
        '
        Me.dgList_IDArticolo.DataPropertyName = "IDArticolo"
        Me.dgList_IDArticolo.HeaderText = "IDArticolo"
        Me.dgList_IDArticolo.Name = "dgList_IDArticolo"
        Me.dgList_IDArticolo.Visible = False
        Me.dgList_IDArticolo.Width = 60
        '
        'dgList_Prz4Dec
        '
        Me.dgList_Prz4Dec.DataPropertyName = "Prezzo"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.InactiveBorder
        DataGridViewCellStyle42.Format = "N4"
        DataGridViewCellStyle42.NullValue = "0.0000"
        Me.dgList_Prz4Dec.DefaultCellStyle = DataGridViewCellStyle42
        Me.dgList_Prz4Dec.HeaderText = "Prezzo"
        Me.dgList_Prz4Dec.Name = "dgList_Prz4Dec"
        Me.dgList_Prz4Dec.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgList_Prz4Dec.Visible = False
        Me.dgList_Prz4Dec.Width = 60
        '
        'dgList_Prezzo
        '
        Me.dgList_Prezzo.DataPropertyName = "Prezzo"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle43.Format = "N2"
        DataGridViewCellStyle43.NullValue = "0.00"
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgList_Prezzo.DefaultCellStyle = DataGridViewCellStyle43
        Me.dgList_Prezzo.HeaderText = "Prz. Iva Esclusa"
        Me.dgList_Prezzo.Name = "dgList_Prezzo"
        Me.dgList_Prezzo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgList_PrezzoIvato
        '
        Me.dgList_PrezzoIvato.DataPropertyName = "PrezzoIvato"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle44.Format = "N2"
        DataGridViewCellStyle44.NullValue = "0.00"
        Me.dgList_PrezzoIvato.DefaultCellStyle = DataGridViewCellStyle44
        Me.dgList_PrezzoIvato.HeaderText = "Prz. Iva Inclusa"
        Me.dgList_PrezzoIvato.Name = "dgList_PrezzoIvato"
        Me.dgList_PrezzoIvato.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgList_percRic
        '
        Me.dgList_percRic.DataPropertyName = "percRicarico"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle45.Format = "N2"
        DataGridViewCellStyle45.NullValue = "0.00"
        Me.dgList_percRic.DefaultCellStyle = DataGridViewCellStyle45
        Me.dgList_percRic.HeaderText = "% Ricarico"
        Me.dgList_percRic.Name = "dgList_percRic"
        Me.dgList_percRic.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgList_percRic.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgList_RicFisso
        '
        Me.dgList_RicFisso.DataPropertyName = "ImportoFisso"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle46.Format = "N2"
        DataGridViewCellStyle46.NullValue = "0.00"
        Me.dgList_RicFisso.DefaultCellStyle = DataGridViewCellStyle46
        Me.dgList_RicFisso.HeaderText = "Ric. Importo Fisso Iva Escl."
        Me.dgList_RicFisso.Name = "dgList_RicFisso"
        Me.dgList_RicFisso.ReadOnly = True
        Me.dgList_RicFisso.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgList_RicFisso.Visible = False
        '
        'dgList_sc1
        '
        Me.dgList_sc1.DataPropertyName = "sconto1"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle47.Format = "N2"
        DataGridViewCellStyle47.NullValue = "0.00"
        Me.dgList_sc1.DefaultCellStyle = DataGridViewCellStyle47
        Me.dgList_sc1.HeaderText = "% Sconto"
        Me.dgList_sc1.Name = "dgList_sc1"
        Me.dgList_sc1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgList_sc1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgList_sc1.Width = 60
        '
        'dgList_sc2
        '
        Me.dgList_sc2.DataPropertyName = "sconto2"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle48.Format = "N2"
        DataGridViewCellStyle48.NullValue = "0.00"
        Me.dgList_sc2.DefaultCellStyle = DataGridViewCellStyle48
        Me.dgList_sc2.HeaderText = "sc.2"
        Me.dgList_sc2.Name = "dgList_sc2"
        Me.dgList_sc2.ReadOnly = True
        Me.dgList_sc2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgList_sc2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgList_sc2.Visible = False
        Me.dgList_sc2.Width = 50
        '
        'dgList_sc3
        '
        Me.dgList_sc3.DataPropertyName = "sconto3"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle49.Format = "N2"
        DataGridViewCellStyle49.NullValue = "0.00"
        Me.dgList_sc3.DefaultCellStyle = DataGridViewCellStyle49
        Me.dgList_sc3.HeaderText = "sc.3"
        Me.dgList_sc3.Name = "dgList_sc3"
        Me.dgList_sc3.ReadOnly = True
        Me.dgList_sc3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgList_sc3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgList_sc3.Visible = False
        Me.dgList_sc3.Width = 50
        '
        'dgList_AggAutomPrzBase
        '
        Me.dgList_AggAutomPrzBase.DataPropertyName = "AggAutomDaPrzBase"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle50.NullValue = False
        Me.dgList_AggAutomPrzBase.DefaultCellStyle = DataGridViewCellStyle50
        Me.dgList_AggAutomPrzBase.HeaderText = "Agg.Autom.Prezzo"
        Me.dgList_AggAutomPrzBase.Name = "dgList_AggAutomPrzBase"
        Me.dgList_AggAutomPrzBase.ReadOnly = True
        Me.dgList_AggAutomPrzBase.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'dgList_IDPrzBase
        '
        Me.dgList_IDPrzBase.DataPropertyName = "IDPrzBase"
        DataGridViewCellStyle51.BackColor = System.Drawing.Color.GhostWhite
        Me.dgList_IDPrzBase.DefaultCellStyle = DataGridViewCellStyle51
        Me.dgList_IDPrzBase.HeaderText = "ID Prz Base"
        Me.dgList_IDPrzBase.Name = "dgList_IDPrzBase"
        Me.dgList_IDPrzBase.ReadOnly = True
        Me.dgList_IDPrzBase.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgList_IDPrzBase.Visible = False
        Me.dgList_IDPrzBase.Width = 50
        '
        'dgList_IDListino
        '
        Me.dgList_IDListino.DataPropertyName = "IDListino"
        Me.dgList_IDListino.HeaderText = "IDListino"
        Me.dgList_IDListino.Name = "dgList_IDListino"
        Me.dgList_IDListino.Visible = False
        '
        'dgList_PrzBaseSel
        '
        Me.dgList_PrzBaseSel.DataPropertyName = "PrzBaseSelezionato"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle52.NullValue = False
        Me.dgList_PrzBaseSel.DefaultCellStyle = DataGridViewCellStyle52
        Me.dgList_PrzBaseSel.HeaderText = "Prz. Base Selezionato"
        Me.dgList_PrzBaseSel.Name = "dgList_PrzBaseSel"
        Me.dgList_PrzBaseSel.ReadOnly = True
        '
        'dgList_GeneraPrezzi
        '
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle53.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.dgList_GeneraPrezzi.DefaultCellStyle = DataGridViewCellStyle53
        Me.dgList_GeneraPrezzi.HeaderText = "Genera Prezzi"
        Me.dgList_GeneraPrezzi.Name = "dgList_GeneraPrezzi"
        Me.dgList_GeneraPrezzi.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgList_GeneraPrezzi.Text = "Genera..."
        Me.dgList_GeneraPrezzi.UseColumnTextForButtonValue = True
        '
        'IDCodIvaListino
        '
        Me.IDCodIvaListino.DataPropertyName = "IDCodiceIva"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IDCodIvaListino.DefaultCellStyle = DataGridViewCellStyle54
        Me.IDCodIvaListino.HeaderText = "ID CodIva"
        Me.IDCodIvaListino.Name = "IDCodIvaListino"
        Me.IDCodIvaListino.Visible = False
        Me.IDCodIvaListino.Width = 65
        '
        'opzInsPrzIvato
        '
        Me.opzInsPrzIvato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opzInsPrzIvato.AutoSize = True
        Me.opzInsPrzIvato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzInsPrzIvato.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.opzInsPrzIvato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzInsPrzIvato.Location = New System.Drawing.Point(912, 20)
        Me.opzInsPrzIvato.Name = "opzInsPrzIvato"
        Me.opzInsPrzIvato.Size = New System.Drawing.Size(162, 21)
        Me.opzInsPrzIvato.TabIndex = 999
        Me.opzInsPrzIvato.Text = "Visualizza Prezzi Ivati"
        Me.opzInsPrzIvato.UseVisualStyleBackColor = True
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.BackColor = System.Drawing.Color.Transparent
        Me.Label115.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(415, 3)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(226, 20)
        Me.Label115.TabIndex = 1003
        Me.Label115.Text = "GESTIONE LISTINI DI VENDITA"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(767, 443)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(332, 18)
        Me.ProgressBar1.TabIndex = 999
        Me.ProgressBar1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Info
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(18, 439)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(642, 57)
        Me.Panel2.TabIndex = 999
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(622, 13)
        Me.Label11.TabIndex = 999
        Me.Label11.Text = " Per calcolare il listino in base alla perc di ricarico bisogna impostare il prezz" &
    "o di origine a cui aggiungere la % di ricarico"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(278, 13)
        Me.Label9.TabIndex = 999
        Me.Label9.Text = "NB: Impossibile impostare come base il Listino stesso"
        '
        'txtValoreCella
        '
        Me.txtValoreCella.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtValoreCella.Location = New System.Drawing.Point(996, 6)
        Me.txtValoreCella.Name = "txtValoreCella"
        Me.txtValoreCella.Size = New System.Drawing.Size(92, 22)
        Me.txtValoreCella.TabIndex = 999
        '
        'TabContabilità
        '
        Me.TabContabilità.BackColor = System.Drawing.Color.GhostWhite
        Me.TabContabilità.Controls.Add(Me.Label117)
        Me.TabContabilità.Controls.Add(Me.Label110)
        Me.TabContabilità.Controls.Add(Me.Label112)
        Me.TabContabilità.Controls.Add(Me.txtIDcontoAcq)
        Me.TabContabilità.Controls.Add(Me.txtIDContoVendita)
        Me.TabContabilità.Controls.Add(Me.Label113)
        Me.TabContabilità.Controls.Add(Me.txtCodContropartitaAcq)
        Me.TabContabilità.Controls.Add(Me.txtCodContropartitaVend)
        Me.TabContabilità.Controls.Add(Me.GroupBox8)
        Me.TabContabilità.Controls.Add(Me.GroupBox6)
        Me.TabContabilità.Controls.Add(Me.GroupBox1)
        Me.TabContabilità.Controls.Add(Me.grp_ScontiCliente)
        Me.TabContabilità.Location = New System.Drawing.Point(4, 22)
        Me.TabContabilità.Name = "TabContabilità"
        Me.TabContabilità.Padding = New System.Windows.Forms.Padding(3)
        Me.TabContabilità.Size = New System.Drawing.Size(1178, 538)
        Me.TabContabilità.TabIndex = 999
        Me.TabContabilità.Text = "CONTABILITA' - NOTE"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(683, 220)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(69, 13)
        Me.Label117.TabIndex = 1007
        Me.Label117.Text = "IDContoAcq"
        Me.Label117.Visible = False
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(683, 161)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(76, 13)
        Me.Label110.TabIndex = 1006
        Me.Label110.Text = "IDContoVend"
        Me.Label110.Visible = False
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(777, 220)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(104, 13)
        Me.Label112.TabIndex = 1005
        Me.Label112.Text = "Cod. Contropartita"
        Me.Label112.Visible = False
        '
        'txtIDcontoAcq
        '
        Me.txtIDcontoAcq.AcceptsReturn = True
        Me.txtIDcontoAcq.AcceptsTab = True
        Me.txtIDcontoAcq.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtIDcontoAcq.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDcontoAcq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIDcontoAcq.Location = New System.Drawing.Point(681, 237)
        Me.txtIDcontoAcq.MaxLength = 3276700
        Me.txtIDcontoAcq.Name = "txtIDcontoAcq"
        Me.txtIDcontoAcq.ReadOnly = True
        Me.txtIDcontoAcq.Size = New System.Drawing.Size(81, 22)
        Me.txtIDcontoAcq.TabIndex = 1004
        Me.txtIDcontoAcq.Visible = False
        '
        'txtIDContoVendita
        '
        Me.txtIDContoVendita.AcceptsReturn = True
        Me.txtIDContoVendita.AcceptsTab = True
        Me.txtIDContoVendita.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtIDContoVendita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDContoVendita.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIDContoVendita.Location = New System.Drawing.Point(681, 178)
        Me.txtIDContoVendita.MaxLength = 3276700
        Me.txtIDContoVendita.Name = "txtIDContoVendita"
        Me.txtIDContoVendita.ReadOnly = True
        Me.txtIDContoVendita.Size = New System.Drawing.Size(81, 22)
        Me.txtIDContoVendita.TabIndex = 1000
        Me.txtIDContoVendita.Visible = False
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(777, 161)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(104, 13)
        Me.Label113.TabIndex = 1001
        Me.Label113.Text = "Cod. Contropartita"
        Me.Label113.Visible = False
        '
        'txtCodContropartitaAcq
        '
        Me.txtCodContropartitaAcq.AcceptsReturn = True
        Me.txtCodContropartitaAcq.AcceptsTab = True
        Me.txtCodContropartitaAcq.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCodContropartitaAcq.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodContropartitaAcq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodContropartitaAcq.Location = New System.Drawing.Point(768, 237)
        Me.txtCodContropartitaAcq.MaxLength = 3276700
        Me.txtCodContropartitaAcq.Name = "txtCodContropartitaAcq"
        Me.txtCodContropartitaAcq.ReadOnly = True
        Me.txtCodContropartitaAcq.Size = New System.Drawing.Size(113, 22)
        Me.txtCodContropartitaAcq.TabIndex = 1002
        Me.txtCodContropartitaAcq.Visible = False
        '
        'txtCodContropartitaVend
        '
        Me.txtCodContropartitaVend.AcceptsReturn = True
        Me.txtCodContropartitaVend.AcceptsTab = True
        Me.txtCodContropartitaVend.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCodContropartitaVend.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodContropartitaVend.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodContropartitaVend.Location = New System.Drawing.Point(768, 178)
        Me.txtCodContropartitaVend.MaxLength = 3276700
        Me.txtCodContropartitaVend.Name = "txtCodContropartitaVend"
        Me.txtCodContropartitaVend.ReadOnly = True
        Me.txtCodContropartitaVend.Size = New System.Drawing.Size(113, 22)
        Me.txtCodContropartitaVend.TabIndex = 1003
        Me.txtCodContropartitaVend.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox8.Controls.Add(Me.txtProvvigione)
        Me.GroupBox8.Controls.Add(Me.Label70)
        Me.GroupBox8.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(671, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(232, 131)
        Me.GroupBox8.TabIndex = 999
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Provvigione Agente"
        '
        'txtProvvigione
        '
        Me.txtProvvigione.AcceptsReturn = True
        Me.txtProvvigione.AcceptsTab = True
        Me.txtProvvigione.BackColor = System.Drawing.SystemColors.Window
        Me.txtProvvigione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtProvvigione.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProvvigione.Location = New System.Drawing.Point(61, 53)
        Me.txtProvvigione.Name = "txtProvvigione"
        Me.txtProvvigione.Size = New System.Drawing.Size(115, 22)
        Me.txtProvvigione.TabIndex = 999
        Me.txtProvvigione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label70.Location = New System.Drawing.Point(57, 37)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(111, 13)
        Me.Label70.TabIndex = 999
        Me.Label70.Text = "% Provvigione Agente"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox6.Controls.Add(Me.Label49)
        Me.GroupBox6.Controls.Add(Me.txtCampoLibero2)
        Me.GroupBox6.Controls.Add(Me.Label44)
        Me.GroupBox6.Controls.Add(Me.txtCampoLibero1)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.txtNoteArticolo)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(17, 163)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(646, 246)
        Me.GroupBox6.TabIndex = 999
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Note Articolo"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(18, 137)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(73, 13)
        Me.Label49.TabIndex = 999
        Me.Label49.Text = "Annotazione"
        '
        'txtCampoLibero2
        '
        Me.txtCampoLibero2.AcceptsReturn = True
        Me.txtCampoLibero2.AcceptsTab = True
        Me.txtCampoLibero2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCampoLibero2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCampoLibero2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCampoLibero2.Location = New System.Drawing.Point(17, 98)
        Me.txtCampoLibero2.MaxLength = 3276700
        Me.txtCampoLibero2.Name = "txtCampoLibero2"
        Me.txtCampoLibero2.Size = New System.Drawing.Size(565, 22)
        Me.txtCampoLibero2.TabIndex = 999
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(18, 84)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(87, 13)
        Me.Label44.TabIndex = 999
        Me.Label44.Text = "Campo Libero 2"
        '
        'txtCampoLibero1
        '
        Me.txtCampoLibero1.AcceptsReturn = True
        Me.txtCampoLibero1.AcceptsTab = True
        Me.txtCampoLibero1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCampoLibero1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCampoLibero1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCampoLibero1.Location = New System.Drawing.Point(17, 53)
        Me.txtCampoLibero1.MaxLength = 3276700
        Me.txtCampoLibero1.Name = "txtCampoLibero1"
        Me.txtCampoLibero1.Size = New System.Drawing.Size(565, 22)
        Me.txtCampoLibero1.TabIndex = 999
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(18, 39)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(87, 13)
        Me.Label31.TabIndex = 999
        Me.Label31.Text = "Campo Libero 1"
        '
        'txtNoteArticolo
        '
        Me.txtNoteArticolo.AcceptsReturn = True
        Me.txtNoteArticolo.AcceptsTab = True
        Me.txtNoteArticolo.BackColor = System.Drawing.SystemColors.Window
        Me.txtNoteArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoteArticolo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNoteArticolo.Location = New System.Drawing.Point(17, 153)
        Me.txtNoteArticolo.MaxLength = 3276700
        Me.txtNoteArticolo.Multiline = True
        Me.txtNoteArticolo.Name = "txtNoteArticolo"
        Me.txtNoteArticolo.Size = New System.Drawing.Size(565, 64)
        Me.txtNoteArticolo.TabIndex = 999
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox1.Controls.Add(Me.txtCodContoAcq)
        Me.GroupBox1.Controls.Add(Me.txtCodContoVen)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txtContoAcq)
        Me.GroupBox1.Controls.Add(Me.txtContoVendita)
        Me.GroupBox1.Controls.Add(Me.Label58)
        Me.GroupBox1.Controls.Add(Me.Label56)
        Me.GroupBox1.Controls.Add(Me.txtTipologiaAcq)
        Me.GroupBox1.Controls.Add(Me.txtTipologiaVend)
        Me.GroupBox1.Controls.Add(Me.btnContoAcquisto)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.Label57)
        Me.GroupBox1.Controls.Add(Me.btnContoVendita)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(17, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(646, 131)
        Me.GroupBox1.TabIndex = 999
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Contabilità"
        '
        'txtCodContoAcq
        '
        Me.txtCodContoAcq.AcceptsReturn = True
        Me.txtCodContoAcq.AcceptsTab = True
        Me.txtCodContoAcq.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCodContoAcq.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodContoAcq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodContoAcq.Location = New System.Drawing.Point(20, 100)
        Me.txtCodContoAcq.MaxLength = 3276700
        Me.txtCodContoAcq.Name = "txtCodContoAcq"
        Me.txtCodContoAcq.ReadOnly = True
        Me.txtCodContoAcq.Size = New System.Drawing.Size(81, 22)
        Me.txtCodContoAcq.TabIndex = 21
        '
        'txtCodContoVen
        '
        Me.txtCodContoVen.AcceptsReturn = True
        Me.txtCodContoVen.AcceptsTab = True
        Me.txtCodContoVen.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCodContoVen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodContoVen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodContoVen.Location = New System.Drawing.Point(20, 41)
        Me.txtCodContoVen.MaxLength = 3276700
        Me.txtCodContoVen.Name = "txtCodContoVen"
        Me.txtCodContoVen.ReadOnly = True
        Me.txtCodContoVen.Size = New System.Drawing.Size(81, 22)
        Me.txtCodContoVen.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Cod.Conto"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(417, 83)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(55, 13)
        Me.Label27.TabIndex = 18
        Me.Label27.Text = "Tipologia"
        '
        'txtContoAcq
        '
        Me.txtContoAcq.AcceptsReturn = True
        Me.txtContoAcq.AcceptsTab = True
        Me.txtContoAcq.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtContoAcq.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContoAcq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtContoAcq.Location = New System.Drawing.Point(104, 100)
        Me.txtContoAcq.MaxLength = 3276700
        Me.txtContoAcq.Name = "txtContoAcq"
        Me.txtContoAcq.ReadOnly = True
        Me.txtContoAcq.Size = New System.Drawing.Size(310, 22)
        Me.txtContoAcq.TabIndex = 16
        '
        'txtContoVendita
        '
        Me.txtContoVendita.AcceptsReturn = True
        Me.txtContoVendita.AcceptsTab = True
        Me.txtContoVendita.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtContoVendita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContoVendita.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtContoVendita.Location = New System.Drawing.Point(104, 41)
        Me.txtContoVendita.MaxLength = 3276700
        Me.txtContoVendita.Name = "txtContoVendita"
        Me.txtContoVendita.ReadOnly = True
        Me.txtContoVendita.Size = New System.Drawing.Size(310, 22)
        Me.txtContoVendita.TabIndex = 17
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(19, 24)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(63, 13)
        Me.Label58.TabIndex = 15
        Me.Label58.Text = "Cod.Conto"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(417, 24)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(55, 13)
        Me.Label56.TabIndex = 10
        Me.Label56.Text = "Tipologia"
        '
        'txtTipologiaAcq
        '
        Me.txtTipologiaAcq.AcceptsReturn = True
        Me.txtTipologiaAcq.AcceptsTab = True
        Me.txtTipologiaAcq.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtTipologiaAcq.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipologiaAcq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTipologiaAcq.Location = New System.Drawing.Point(417, 100)
        Me.txtTipologiaAcq.MaxLength = 3276700
        Me.txtTipologiaAcq.Name = "txtTipologiaAcq"
        Me.txtTipologiaAcq.ReadOnly = True
        Me.txtTipologiaAcq.Size = New System.Drawing.Size(64, 22)
        Me.txtTipologiaAcq.TabIndex = 9
        '
        'txtTipologiaVend
        '
        Me.txtTipologiaVend.AcceptsReturn = True
        Me.txtTipologiaVend.AcceptsTab = True
        Me.txtTipologiaVend.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtTipologiaVend.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipologiaVend.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTipologiaVend.Location = New System.Drawing.Point(417, 41)
        Me.txtTipologiaVend.MaxLength = 3276700
        Me.txtTipologiaVend.Name = "txtTipologiaVend"
        Me.txtTipologiaVend.ReadOnly = True
        Me.txtTipologiaVend.Size = New System.Drawing.Size(64, 22)
        Me.txtTipologiaVend.TabIndex = 8
        '
        'btnContoAcquisto
        '
        Me.btnContoAcquisto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnContoAcquisto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnContoAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnContoAcquisto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContoAcquisto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContoAcquisto.Image = My.Resources.Resources.w10_search_25px
        Me.btnContoAcquisto.Location = New System.Drawing.Point(484, 96)
        Me.btnContoAcquisto.Name = "btnContoAcquisto"
        Me.btnContoAcquisto.Size = New System.Drawing.Size(30, 30)
        Me.btnContoAcquisto.TabIndex = 13
        Me.btnContoAcquisto.TabStop = False
        Me.btnContoAcquisto.UseVisualStyleBackColor = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(106, 83)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(103, 13)
        Me.Label51.TabIndex = 12
        Me.Label51.Text = "Conto per Acquisti"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(109, 24)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(84, 13)
        Me.Label57.TabIndex = 11
        Me.Label57.Text = " Conto Vendita"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnContoVendita
        '
        Me.btnContoVendita.BackColor = System.Drawing.Color.GhostWhite
        Me.btnContoVendita.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnContoVendita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnContoVendita.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContoVendita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContoVendita.Image = My.Resources.Resources.w10_search_25px
        Me.btnContoVendita.Location = New System.Drawing.Point(484, 37)
        Me.btnContoVendita.Name = "btnContoVendita"
        Me.btnContoVendita.Size = New System.Drawing.Size(30, 30)
        Me.btnContoVendita.TabIndex = 14
        Me.btnContoVendita.TabStop = False
        Me.btnContoVendita.UseVisualStyleBackColor = False
        '
        'grp_ScontiCliente
        '
        Me.grp_ScontiCliente.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grp_ScontiCliente.Controls.Add(Me.Label65)
        Me.grp_ScontiCliente.Controls.Add(Me.Label64)
        Me.grp_ScontiCliente.Controls.Add(Me.Label63)
        Me.grp_ScontiCliente.Controls.Add(Me.txtSc3)
        Me.grp_ScontiCliente.Controls.Add(Me.txtSc1)
        Me.grp_ScontiCliente.Controls.Add(Me.txtSc2)
        Me.grp_ScontiCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_ScontiCliente.ForeColor = System.Drawing.Color.Black
        Me.grp_ScontiCliente.Location = New System.Drawing.Point(911, 16)
        Me.grp_ScontiCliente.Name = "grp_ScontiCliente"
        Me.grp_ScontiCliente.Size = New System.Drawing.Size(215, 131)
        Me.grp_ScontiCliente.TabIndex = 6
        Me.grp_ScontiCliente.TabStop = False
        Me.grp_ScontiCliente.Text = "Sconti applicati al cliente"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(146, 39)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(36, 13)
        Me.Label65.TabIndex = 999
        Me.Label65.Text = "%Sc.3"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(86, 39)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(36, 13)
        Me.Label64.TabIndex = 999
        Me.Label64.Text = "%Sc.2"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(19, 39)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(36, 13)
        Me.Label63.TabIndex = 999
        Me.Label63.Text = "%Sc.1"
        '
        'txtSc3
        '
        Me.txtSc3.AcceptsReturn = True
        Me.txtSc3.AcceptsTab = True
        Me.txtSc3.BackColor = System.Drawing.Color.Azure
        Me.txtSc3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSc3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSc3.Location = New System.Drawing.Point(145, 55)
        Me.txtSc3.Name = "txtSc3"
        Me.txtSc3.Size = New System.Drawing.Size(55, 22)
        Me.txtSc3.TabIndex = 2
        Me.txtSc3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSc1
        '
        Me.txtSc1.AcceptsReturn = True
        Me.txtSc1.AcceptsTab = True
        Me.txtSc1.BackColor = System.Drawing.Color.Azure
        Me.txtSc1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSc1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSc1.Location = New System.Drawing.Point(15, 55)
        Me.txtSc1.Name = "txtSc1"
        Me.txtSc1.Size = New System.Drawing.Size(55, 22)
        Me.txtSc1.TabIndex = 0
        Me.txtSc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSc2
        '
        Me.txtSc2.AcceptsReturn = True
        Me.txtSc2.AcceptsTab = True
        Me.txtSc2.BackColor = System.Drawing.Color.Azure
        Me.txtSc2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSc2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSc2.Location = New System.Drawing.Point(80, 55)
        Me.txtSc2.Name = "txtSc2"
        Me.txtSc2.Size = New System.Drawing.Size(55, 22)
        Me.txtSc2.TabIndex = 1
        Me.txtSc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabStatistiche
        '
        Me.TabStatistiche.Controls.Add(Me.Panel8)
        Me.TabStatistiche.Location = New System.Drawing.Point(4, 22)
        Me.TabStatistiche.Name = "TabStatistiche"
        Me.TabStatistiche.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStatistiche.Size = New System.Drawing.Size(1178, 538)
        Me.TabStatistiche.TabIndex = 999
        Me.TabStatistiche.Text = " VENDITE / ACQUISTI"
        Me.TabStatistiche.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.GroupBox14)
        Me.Panel8.Controls.Add(Me.GroupBox4)
        Me.Panel8.Controls.Add(Me.chkMostraIvatiSkVenditeEAcq)
        Me.Panel8.Controls.Add(Me.gruppoFiltraVendite)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1172, 532)
        Me.Panel8.TabIndex = 999
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox14.Controls.Add(Me.btnStampaMovimentiArticolo)
        Me.GroupBox14.Controls.Add(Me.Label33)
        Me.GroupBox14.Controls.Add(Me.Label19)
        Me.GroupBox14.Controls.Add(Me.Panel3)
        Me.GroupBox14.Controls.Add(Me.PanTotaliAcquisto)
        Me.GroupBox14.Location = New System.Drawing.Point(10, 70)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(1151, 457)
        Me.GroupBox14.TabIndex = 1001
        Me.GroupBox14.TabStop = False
        '
        'btnStampaMovimentiArticolo
        '
        Me.btnStampaMovimentiArticolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStampaMovimentiArticolo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnStampaMovimentiArticolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStampaMovimentiArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStampaMovimentiArticolo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStampaMovimentiArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampaMovimentiArticolo.ForeColor = System.Drawing.Color.Black
        Me.btnStampaMovimentiArticolo.Image = My.Resources.Resources.w10_file_preview_32px
        Me.btnStampaMovimentiArticolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampaMovimentiArticolo.Location = New System.Drawing.Point(1033, 400)
        Me.btnStampaMovimentiArticolo.Name = "btnStampaMovimentiArticolo"
        Me.btnStampaMovimentiArticolo.Size = New System.Drawing.Size(110, 40)
        Me.btnStampaMovimentiArticolo.TabIndex = 1001
        Me.btnStampaMovimentiArticolo.Text = "Anteprima" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di Stampa"
        Me.btnStampaMovimentiArticolo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampaMovimentiArticolo.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(11, 400)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(142, 13)
        Me.Label33.TabIndex = 1000
        Me.Label33.Text = "(*) = doppio clic per aprire"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(135, 13)
        Me.Label19.TabIndex = 724
        Me.Label19.Text = "Storico vendite / acquisti"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.dgVendite)
        Me.Panel3.Location = New System.Drawing.Point(8, 30)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1135, 367)
        Me.Panel3.TabIndex = 999
        '
        'dgVendite
        '
        Me.dgVendite.AllowUserToAddRows = False
        Me.dgVendite.AllowUserToDeleteRows = False
        Me.dgVendite.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgVendite.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgVendite.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgVendite.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDMovArticoli_VenditeEAcquisti, Me.IDArticolo_VenditeEAcquisti, Me.DataOperazione_VenditeEAcquisti, Me.colDataFattAcquisto, Me.Causale_VenditeEAcquisti, Me.IDcategorie_VenditeEAcquisti, Me.CodiceArticolo_VenditeEAcquisti, Me.categoria_VenditeEAcquisti, Me.Scaricato_VenditeEAcquisti, Me.Caricato_VenditeEAcquisti, Me.IDAnagrafica_VenditeEAcquisti, Me.col_PrezzoListinoVendita, Me.col_PrzAcquistoScontato_VA, Me.col_Sco1, Me.col_Sco2, Me.col_Sco3, Me.IDRegistro_VenditeEAcquisti, Me.AliqIva_VenditeEAcquisti, Me.RagSociale_DescNominativo_VenditeEAcquisti, Me.AnnoDocumento_VenditeEAcquisti, Me.IDDocumento_VenditeEAcquisti, Me.IDTipoDoc_VenditeEAcquisti, Me.IDMagazzino_VenditeEAcquisti, Me.IDArtAssemblato_VenditeEAcquisti, Me.IDUtente_VenditeEAcquisti, Me.IDAliqIva_VenditeEAcquisti})
        Me.dgVendite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgVendite.Location = New System.Drawing.Point(0, 0)
        Me.dgVendite.MultiSelect = False
        Me.dgVendite.Name = "dgVendite"
        Me.dgVendite.ReadOnly = True
        Me.dgVendite.RowHeadersWidth = 21
        Me.dgVendite.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgVendite.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgVendite.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgVendite.Size = New System.Drawing.Size(1135, 367)
        Me.dgVendite.TabIndex = 999
        '
        'IDMovArticoli_VenditeEAcquisti
        '
        Me.IDMovArticoli_VenditeEAcquisti.DataPropertyName = "IDMovArticoli"
        Me.IDMovArticoli_VenditeEAcquisti.HeaderText = "IDMovArticoli"
        Me.IDMovArticoli_VenditeEAcquisti.Name = "IDMovArticoli_VenditeEAcquisti"
    End Sub

End Class
