Partial Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim StileIntestazioni As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim StileCelle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim StileNumeri As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        StileIntestazioni.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        StileIntestazioni.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        StileIntestazioni.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        StileIntestazioni.ForeColor = System.Drawing.SystemColors.WindowText
        StileIntestazioni.SelectionBackColor = System.Drawing.SystemColors.Highlight
        StileIntestazioni.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        StileIntestazioni.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        StileCelle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        StileCelle.BackColor = System.Drawing.SystemColors.Window
        StileCelle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        StileCelle.ForeColor = System.Drawing.SystemColors.ControlText
        StileCelle.SelectionBackColor = System.Drawing.Color.FromArgb(255, 255, 128)
        StileCelle.SelectionForeColor = System.Drawing.SystemColors.Desktop
        StileCelle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        StileNumeri.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgTopArticoli.ColumnHeadersDefaultCellStyle = StileIntestazioni
        Me.dgTopArticoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgTopArticoli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCodiceArticolo, Me.colDescrizione, Me.colQuantità, Me.colTotaleImponibile, Me.colTotImponibileRicavo})
        Me.dgTopArticoli.DefaultCellStyle = StileCelle
        Me.dgTopArticoli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgTopArticoli.EnableHeadersVisualStyles = False
        Me.dgTopArticoli.GridColor = System.Drawing.Color.FromArgb(243, 244, 246)
        Me.dgTopArticoli.Location = New System.Drawing.Point(0, 18)
        Me.dgTopArticoli.Name = "dgTopArticoli"
        Me.dgTopArticoli.ReadOnly = True
        Me.dgTopArticoli.RowHeadersVisible = False
        Me.dgTopArticoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgTopArticoli.Size = New System.Drawing.Size(588, 57)
        Me.dgTopArticoli.TabIndex = 1
        '
        'colCodiceArticolo
        '
        Me.colCodiceArticolo.DataPropertyName = "CodiceArticolo"
        Me.colCodiceArticolo.HeaderText = "Codice"
        Me.colCodiceArticolo.Name = "colCodiceArticolo"
        Me.colCodiceArticolo.ReadOnly = True
        Me.colCodiceArticolo.Width = 100
        '
        'colDescrizione
        '
        Me.colDescrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescrizione.DataPropertyName = "Descrizione"
        Me.colDescrizione.HeaderText = "Descrizione"
        Me.colDescrizione.Name = "colDescrizione"
        Me.colDescrizione.ReadOnly = True
        '
        'colQuantità
        '
        Me.colQuantità.DataPropertyName = "Quantità"
        Me.colQuantità.DefaultCellStyle = StileNumeri
        Me.colQuantità.HeaderText = "Quantità"
        Me.colQuantità.Name = "colQuantità"
        Me.colQuantità.ReadOnly = True
        Me.colQuantità.Width = 70
        '
        'colTotaleImponibile
        '
        Me.colTotaleImponibile.DataPropertyName = "TotaleImponibile"
        Me.colTotaleImponibile.DefaultCellStyle = StileNumeri
        Me.colTotaleImponibile.HeaderText = "Imponibile"
        Me.colTotaleImponibile.Name = "colTotaleImponibile"
        Me.colTotaleImponibile.ReadOnly = True
        Me.colTotaleImponibile.Width = 90
        '
        'colTotImponibileRicavo
        '
        Me.colTotImponibileRicavo.DataPropertyName = "TotImponibileRicavo"
        Me.colTotImponibileRicavo.DefaultCellStyle = StileNumeri
        Me.colTotImponibileRicavo.HeaderText = "Ricavo"
        Me.colTotImponibileRicavo.Name = "colTotImponibileRicavo"
        Me.colTotImponibileRicavo.ReadOnly = True
        Me.colTotImponibileRicavo.Width = 90
        '
        'lblTopArt
        '
        Me.lblTopArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lblTopArt.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTopArt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTopArt.Location = New System.Drawing.Point(0, 0)
        Me.lblTopArt.Name = "lblTopArt"
        Me.lblTopArt.Size = New System.Drawing.Size(588, 18)
        Me.lblTopArt.TabIndex = 0
        Me.lblTopArt.Text = "Top Articoli più venduti"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.dgTopClienti)
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblTotClienti)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.dgTopFornitori)
        Me.SplitContainer3.Panel2.Controls.Add(Me.lblTotFornitori)
        Me.SplitContainer3.Size = New System.Drawing.Size(592, 62)
        Me.SplitContainer3.SplitterDistance = 296
        Me.SplitContainer3.TabIndex = 0
        '
        'dgTopClienti
        '
        Me.dgTopClienti.AllowUserToAddRows = False
        Me.dgTopClienti.AllowUserToDeleteRows = False
        Me.dgTopClienti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.dgTopClienti.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgTopClienti.ColumnHeadersDefaultCellStyle = StileIntestazioni
        Me.dgTopClienti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgTopClienti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNominativo, Me.colImponibile, Me.colTotaleRicavo})
        Me.dgTopClienti.DefaultCellStyle = StileCelle
        Me.dgTopClienti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgTopClienti.EnableHeadersVisualStyles = False
        Me.dgTopClienti.GridColor = System.Drawing.Color.FromArgb(243, 244, 246)
        Me.dgTopClienti.Location = New System.Drawing.Point(0, 18)
        Me.dgTopClienti.Name = "dgTopClienti"
        Me.dgTopClienti.ReadOnly = True
        Me.dgTopClienti.RowHeadersVisible = False
        Me.dgTopClienti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgTopClienti.Size = New System.Drawing.Size(292, 40)
        Me.dgTopClienti.TabIndex = 1
        '
        'colNominativo
        '
        Me.colNominativo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colNominativo.DataPropertyName = "RagSociale_Nominativo"
        Me.colNominativo.HeaderText = "Cliente"
        Me.colNominativo.Name = "colNominativo"
        Me.colNominativo.ReadOnly = True
        '
        'colImponibile
        '
        Me.colImponibile.DataPropertyName = "TotaleImponibile"
        Me.colImponibile.DefaultCellStyle = StileNumeri
        Me.colImponibile.HeaderText = "Imponibile"
        Me.colImponibile.Name = "colImponibile"
        Me.colImponibile.ReadOnly = True
        Me.colImponibile.Width = 80
        '
        'colTotaleRicavo
        '
        Me.colTotaleRicavo.DataPropertyName = "TotaleRicavo"
        Me.colTotaleRicavo.DefaultCellStyle = StileNumeri
        Me.colTotaleRicavo.HeaderText = "Ricavo"
        Me.colTotaleRicavo.Name = "colTotaleRicavo"
        Me.colTotaleRicavo.ReadOnly = True
        Me.colTotaleRicavo.Width = 80
        '
        'lblTotClienti
        '
        Me.lblTotClienti.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lblTotClienti.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTotClienti.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotClienti.Location = New System.Drawing.Point(0, 0)
        Me.lblTotClienti.Name = "lblTotClienti"
        Me.lblTotClienti.Size = New System.Drawing.Size(292, 18)
        Me.lblTotClienti.TabIndex = 0
        Me.lblTotClienti.Text = "Top Clienti"
        '
        'dgTopFornitori
        '
        Me.dgTopFornitori.AllowUserToAddRows = False
        Me.dgTopFornitori.AllowUserToDeleteRows = False
        Me.dgTopFornitori.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.dgTopFornitori.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgTopFornitori.ColumnHeadersDefaultCellStyle = StileIntestazioni
        Me.dgTopFornitori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgTopFornitori.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.col_ImponibileAcquistato})
        Me.dgTopFornitori.DefaultCellStyle = StileCelle
        Me.dgTopFornitori.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgTopFornitori.EnableHeadersVisualStyles = False
        Me.dgTopFornitori.GridColor = System.Drawing.Color.FromArgb(243, 244, 246)
        Me.dgTopFornitori.Location = New System.Drawing.Point(0, 18)
        Me.dgTopFornitori.Name = "dgTopFornitori"
        Me.dgTopFornitori.ReadOnly = True
        Me.dgTopFornitori.RowHeadersVisible = False
        Me.dgTopFornitori.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgTopFornitori.Size = New System.Drawing.Size(288, 40)
        Me.dgTopFornitori.TabIndex = 1
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "RagSociale_Nominativo"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Fornitore"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'col_ImponibileAcquistato
        '
        Me.col_ImponibileAcquistato.DataPropertyName = "TotaleImponibile"
        Me.col_ImponibileAcquistato.DefaultCellStyle = StileNumeri
        Me.col_ImponibileAcquistato.HeaderText = "Imponibile"
        Me.col_ImponibileAcquistato.Name = "col_ImponibileAcquistato"
        Me.col_ImponibileAcquistato.ReadOnly = True
        Me.col_ImponibileAcquistato.Width = 90
        '
        'lblTotFornitori
        '
        Me.lblTotFornitori.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lblTotFornitori.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTotFornitori.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotFornitori.Location = New System.Drawing.Point(0, 0)
        Me.lblTotFornitori.Name = "lblTotFornitori"
        Me.lblTotFornitori.Size = New System.Drawing.Size(288, 18)
        Me.lblTotFornitori.TabIndex = 0
        Me.lblTotFornitori.Text = "Top Fornitori"
        '
        'SplitContainer5
        '
        Me.SplitContainer5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer5.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer5.Name = "SplitContainer5"
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.dgTotCrediti)
        Me.SplitContainer5.Panel1.Controls.Add(Me.lblTotCrediti)
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.Controls.Add(Me.dgTotDebiti)
        Me.SplitContainer5.Panel2.Controls.Add(Me.lblTotDebiti)
        Me.SplitContainer5.Size = New System.Drawing.Size(492, 145)
        Me.SplitContainer5.SplitterDistance = 246
        Me.SplitContainer5.TabIndex = 0
        '
        'dgTotCrediti
        '
        Me.dgTotCrediti.AllowUserToAddRows = False
        Me.dgTotCrediti.AllowUserToDeleteRows = False
        Me.dgTotCrediti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.dgTotCrediti.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgTotCrediti.ColumnHeadersDefaultCellStyle = StileIntestazioni
        Me.dgTotCrediti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgTotCrediti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.colTotAvere})
        Me.dgTotCrediti.DefaultCellStyle = StileCelle
        Me.dgTotCrediti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgTotCrediti.EnableHeadersVisualStyles = False
        Me.dgTotCrediti.GridColor = System.Drawing.Color.FromArgb(243, 244, 246)
        Me.dgTotCrediti.Location = New System.Drawing.Point(0, 18)
        Me.dgTotCrediti.Name = "dgTotCrediti"
        Me.dgTotCrediti.ReadOnly = True
        Me.dgTotCrediti.RowHeadersVisible = False
        Me.dgTotCrediti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgTotCrediti.Size = New System.Drawing.Size(242, 123)
        Me.dgTotCrediti.TabIndex = 1
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "RagSociale_Nominativo"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Cliente"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'colTotAvere
        '
        Me.colTotAvere.DataPropertyName = "TotaleSaldoResiduo"
        Me.colTotAvere.DefaultCellStyle = StileNumeri
        Me.colTotAvere.HeaderText = "Da avere"
        Me.colTotAvere.Name = "colTotAvere"
        Me.colTotAvere.ReadOnly = True
        Me.colTotAvere.Width = 90
        '
        'lblTotCrediti
        '
        Me.lblTotCrediti.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lblTotCrediti.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTotCrediti.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotCrediti.Location = New System.Drawing.Point(0, 0)
        Me.lblTotCrediti.Name = "lblTotCrediti"
        Me.lblTotCrediti.Size = New System.Drawing.Size(242, 18)
        Me.lblTotCrediti.TabIndex = 0
        Me.lblTotCrediti.Text = "Totale Crediti:"
        '
        'dgTotDebiti
        '
        Me.dgTotDebiti.AllowUserToAddRows = False
        Me.dgTotDebiti.AllowUserToDeleteRows = False
        Me.dgTotDebiti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.dgTotDebiti.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgTotDebiti.ColumnHeadersDefaultCellStyle = StileIntestazioni
        Me.dgTotDebiti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgTotDebiti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.colTotDare})
        Me.dgTotDebiti.DefaultCellStyle = StileCelle
        Me.dgTotDebiti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgTotDebiti.EnableHeadersVisualStyles = False
        Me.dgTotDebiti.GridColor = System.Drawing.Color.FromArgb(243, 244, 246)
        Me.dgTotDebiti.Location = New System.Drawing.Point(0, 18)
        Me.dgTotDebiti.Name = "dgTotDebiti"
        Me.dgTotDebiti.ReadOnly = True
        Me.dgTotDebiti.RowHeadersVisible = False
        Me.dgTotDebiti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgTotDebiti.Size = New System.Drawing.Size(238, 123)
        Me.dgTotDebiti.TabIndex = 1
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "RagSociale_Nominativo"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Fornitore"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        '
        'colTotDare
        '
        Me.colTotDare.DataPropertyName = "TotaleSaldoResiduo"
        Me.colTotDare.DefaultCellStyle = StileNumeri
        Me.colTotDare.HeaderText = "Da dare"
        Me.colTotDare.Name = "colTotDare"
        Me.colTotDare.ReadOnly = True
        Me.colTotDare.Width = 90
        '
        'lblTotDebiti
        '
        Me.lblTotDebiti.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lblTotDebiti.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTotDebiti.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotDebiti.Location = New System.Drawing.Point(0, 0)
        Me.lblTotDebiti.Name = "lblTotDebiti"
        Me.lblTotDebiti.Size = New System.Drawing.Size(238, 18)
        Me.lblTotDebiti.TabIndex = 0
        Me.lblTotDebiti.Text = "Totale Debiti:"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel3.Location = New System.Drawing.Point(8, 121)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1088, 2)
        Me.Panel3.TabIndex = 34
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbAdAnno)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cmbDaAnno)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.ChekDaAnno_ad_Anno)
        Me.GroupBox2.Controls.Add(Me.ChekPerAnno)
        Me.GroupBox2.Controls.Add(Me.cmbPerAnno)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(300, 114)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Periodo"
        '
        'cmbAdAnno
        '
        Me.cmbAdAnno.Enabled = False
        Me.cmbAdAnno.FormattingEnabled = True
        Me.cmbAdAnno.Items.AddRange(New Object() {"2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030"})
        Me.cmbAdAnno.Location = New System.Drawing.Point(210, 78)
        Me.cmbAdAnno.Name = "cmbAdAnno"
        Me.cmbAdAnno.Size = New System.Drawing.Size(80, 21)
        Me.cmbAdAnno.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(178, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "all'"
        '
        'cmbDaAnno
        '
        Me.cmbDaAnno.Enabled = False
        Me.cmbDaAnno.FormattingEnabled = True
        Me.cmbDaAnno.Items.AddRange(New Object() {"2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030"})
        Me.cmbDaAnno.Location = New System.Drawing.Point(92, 78)
        Me.cmbDaAnno.Name = "cmbDaAnno"
        Me.cmbDaAnno.Size = New System.Drawing.Size(80, 21)
        Me.cmbDaAnno.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "dall'anno"
        '
        'ChekDaAnno_ad_Anno
        '
        Me.ChekDaAnno_ad_Anno.AutoSize = True
        Me.ChekDaAnno_ad_Anno.Location = New System.Drawing.Point(12, 55)
        Me.ChekDaAnno_ad_Anno.Name = "ChekDaAnno_ad_Anno"
        Me.ChekDaAnno_ad_Anno.Size = New System.Drawing.Size(140, 19)
        Me.ChekDaAnno_ad_Anno.TabIndex = 3
        Me.ChekDaAnno_ad_Anno.Text = "Confronta più anni"
        Me.ChekDaAnno_ad_Anno.UseVisualStyleBackColor = True
        '
        'ChekPerAnno
        '
        Me.ChekPerAnno.AutoSize = True
        Me.ChekPerAnno.Checked = True
        Me.ChekPerAnno.Location = New System.Drawing.Point(12, 24)
        Me.ChekPerAnno.Name = "ChekPerAnno"
        Me.ChekPerAnno.Size = New System.Drawing.Size(74, 19)
        Me.ChekPerAnno.TabIndex = 0
        Me.ChekPerAnno.TabStop = True
        Me.ChekPerAnno.Text = "Per anno"
        Me.ChekPerAnno.UseVisualStyleBackColor = True
        '
        'cmbPerAnno
        '
        Me.cmbPerAnno.FormattingEnabled = True
        Me.cmbPerAnno.Items.AddRange(New Object() {"2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030"})
        Me.cmbPerAnno.Location = New System.Drawing.Point(136, 23)
        Me.cmbPerAnno.Name = "cmbPerAnno"
        Me.cmbPerAnno.Size = New System.Drawing.Size(80, 21)
        Me.cmbPerAnno.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(95, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Anno"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChekEntrateUscite)
        Me.GroupBox1.Controls.Add(Me.ChekUscite)
        Me.GroupBox1.Controls.Add(Me.ChekEntrate)
        Me.GroupBox1.Location = New System.Drawing.Point(314, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(170, 114)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Grafico"
        '
        'ChekEntrateUscite
        '
        Me.ChekEntrateUscite.AutoSize = True
        Me.ChekEntrateUscite.Location = New System.Drawing.Point(12, 80)
        Me.ChekEntrateUscite.Name = "ChekEntrateUscite"
        Me.ChekEntrateUscite.Size = New System.Drawing.Size(110, 19)
        Me.ChekEntrateUscite.TabIndex = 2
        Me.ChekEntrateUscite.Text = "Entrate / Uscite"
        Me.ChekEntrateUscite.UseVisualStyleBackColor = True
        '
        'ChekUscite
        '
        Me.ChekUscite.AutoSize = True
        Me.ChekUscite.Location = New System.Drawing.Point(12, 52)
        Me.ChekUscite.Name = "ChekUscite"
        Me.ChekUscite.Size = New System.Drawing.Size(110, 19)
        Me.ChekUscite.TabIndex = 1
        Me.ChekUscite.Text = "Uscite / Debiti"
        Me.ChekUscite.UseVisualStyleBackColor = True
        '
        'ChekEntrate
        '
        Me.ChekEntrate.AutoSize = True
        Me.ChekEntrate.Checked = True
        Me.ChekEntrate.Location = New System.Drawing.Point(12, 24)
        Me.ChekEntrate.Name = "ChekEntrate"
        Me.ChekEntrate.Size = New System.Drawing.Size(110, 19)
        Me.ChekEntrate.TabIndex = 0
        Me.ChekEntrate.TabStop = True
        Me.ChekEntrate.Text = "Entrate / Crediti"
        Me.ChekEntrate.UseVisualStyleBackColor = True
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart1.BackColor = System.Drawing.Color.White
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(490, 3)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(606, 114)
        Me.Chart1.TabIndex = 32
        Me.Chart1.Text = "Chart1"
        '
        'PBAndamento
        '
        Me.PBAndamento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBAndamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.PBAndamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBAndamento.Image = Global.ObveVik.My.Resources.Resources.forward_button_50px
        Me.PBAndamento.Location = New System.Drawing.Point(1113, 0)
        Me.PBAndamento.Name = "PBAndamento"
        Me.PBAndamento.Size = New System.Drawing.Size(40, 331)
        Me.PBAndamento.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBAndamento.TabIndex = 37
        Me.PBAndamento.TabStop = False
        '
        'TabPage_FlussiArticoli
        '
        Me.TabPage_FlussiArticoli.AutoScroll = True
        Me.TabPage_FlussiArticoli.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage_FlussiArticoli.Controls.Add(Me.ProgressBarTrend)
        Me.TabPage_FlussiArticoli.Controls.Add(Me.Panel10)
        Me.TabPage_FlussiArticoli.Controls.Add(Me.dgAndamentoRicavo)
        Me.TabPage_FlussiArticoli.Controls.Add(Me.GroupBox4)
        Me.TabPage_FlussiArticoli.Controls.Add(Me.PanelFiltri)
        Me.TabPage_FlussiArticoli.Controls.Add(Me.dgArticoliAndamentoVendita)
        Me.TabPage_FlussiArticoli.Controls.Add(Me.Panel9)
        Me.TabPage_FlussiArticoli.Controls.Add(Me.PanelLegenda)
        Me.TabPage_FlussiArticoli.Controls.Add(Me.PBAndamentoArt)
        Me.TabPage_FlussiArticoli.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_FlussiArticoli.Name = "TabPage_FlussiArticoli"
        Me.TabPage_FlussiArticoli.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_FlussiArticoli.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_FlussiArticoli.TabIndex = 13
        Me.TabPage_FlussiArticoli.Text = "Andamento articoli"
        '
        'ProgressBarTrend
        '
        Me.ProgressBarTrend.Location = New System.Drawing.Point(5, 118)
        Me.ProgressBarTrend.Name = "ProgressBarTrend"
        Me.ProgressBarTrend.Size = New System.Drawing.Size(200, 20)
        Me.ProgressBarTrend.TabIndex = 941
        Me.ProgressBarTrend.Visible = False
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Panel10.Controls.Add(Me.Label13)
        Me.Panel10.Location = New System.Drawing.Point(5, 230)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(824, 18)
        Me.Panel10.TabIndex = 939
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(3, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Ricavo per anno"
        '
        'dgAndamentoRicavo
        '
        Me.dgAndamentoRicavo.AllowUserToAddRows = False
        Me.dgAndamentoRicavo.AllowUserToDeleteRows = False
        Me.dgAndamentoRicavo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAndamentoRicavo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.dgAndamentoRicavo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgAndamentoRicavo.ColumnHeadersDefaultCellStyle = StileIntestazioni
        Me.dgAndamentoRicavo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgAndamentoRicavo.DefaultCellStyle = StileCelle
        Me.dgAndamentoRicavo.EnableHeadersVisualStyles = False
        Me.dgAndamentoRicavo.GridColor = System.Drawing.Color.FromArgb(243, 244, 246)
        Me.dgAndamentoRicavo.Location = New System.Drawing.Point(5, 248)
        Me.dgAndamentoRicavo.Name = "dgAndamentoRicavo"
        Me.dgAndamentoRicavo.ReadOnly = True
        Me.dgAndamentoRicavo.RowHeadersVisible = False
        Me.dgAndamentoRicavo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgAndamentoRicavo.Size = New System.Drawing.Size(824, 80)
        Me.dgAndamentoRicavo.TabIndex = 940
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.opzRaggruppaPerArticolo)
        Me.GroupBox4.Controls.Add(Me.opzRaggruppaPerCategoria)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 110)
        Me.GroupBox4.TabIndex = 935
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Raggruppa"
        '
        'opzRaggruppaPerArticolo
        '
        Me.opzRaggruppaPerArticolo.AutoSize = True
        Me.opzRaggruppaPerArticolo.Checked = True
        Me.opzRaggruppaPerArticolo.Location = New System.Drawing.Point(12, 42)
        Me.opzRaggruppaPerArticolo.Name = "opzRaggruppaPerArticolo"
        Me.opzRaggruppaPerArticolo.Size = New System.Drawing.Size(85, 19)
        Me.opzRaggruppaPerArticolo.TabIndex = 1
        Me.opzRaggruppaPerArticolo.TabStop = True
        Me.opzRaggruppaPerArticolo.Text = "Per articolo"
        Me.opzRaggruppaPerArticolo.UseVisualStyleBackColor = True
        '
        'opzRaggruppaPerCategoria
        '
        Me.opzRaggruppaPerCategoria.AutoSize = True
        Me.opzRaggruppaPerCategoria.Location = New System.Drawing.Point(12, 68)
        Me.opzRaggruppaPerCategoria.Name = "opzRaggruppaPerCategoria"
        Me.opzRaggruppaPerCategoria.Size = New System.Drawing.Size(95, 19)
        Me.opzRaggruppaPerCategoria.TabIndex = 2
        Me.opzRaggruppaPerCategoria.Text = "Per categoria"
        Me.opzRaggruppaPerCategoria.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Vendite per anno:"
        '
        'PanelFiltri
        '
        Me.PanelFiltri.Controls.Add(Me.btnEsportaAnalisi)
        Me.PanelFiltri.Controls.Add(Me.PanelFiltriArt)
        Me.PanelFiltri.Controls.Add(Me.GroupBox3)
        Me.PanelFiltri.Controls.Add(Me.BtnAnalizza)
        Me.PanelFiltri.Controls.Add(Me.Label9)
        Me.PanelFiltri.Location = New System.Drawing.Point(210, 3)
        Me.PanelFiltri.Name = "PanelFiltri"
        Me.PanelFiltri.Size = New System.Drawing.Size(890, 142)
        Me.PanelFiltri.TabIndex = 936
        Me.PanelFiltri.Visible = False
        '
        'btnEsportaAnalisi
        '
        Me.btnEsportaAnalisi.Image = Global.ObveVik.My.Resources.Resources.w10_microsoft_excel_32px
        Me.btnEsportaAnalisi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsportaAnalisi.Location = New System.Drawing.Point(640, 58)
        Me.btnEsportaAnalisi.Name = "btnEsportaAnalisi"
        Me.btnEsportaAnalisi.Size = New System.Drawing.Size(130, 44)
        Me.btnEsportaAnalisi.TabIndex = 3
        Me.btnEsportaAnalisi.Text = "Esporta"
        Me.btnEsportaAnalisi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsportaAnalisi.UseVisualStyleBackColor = True
        '
        'PanelFiltriArt
        '
        Me.PanelFiltriArt.Controls.Add(Me.txtDescrizione)
        Me.PanelFiltriArt.Controls.Add(Me.lblDescr)
        Me.PanelFiltriArt.Controls.Add(Me.opzUgualeACodArt)
        Me.PanelFiltriArt.Controls.Add(Me.txtCodArticolo)
        Me.PanelFiltriArt.Controls.Add(Me.opzCheInizianoPer)
        Me.PanelFiltriArt.Controls.Add(Me.Label11)
        Me.PanelFiltriArt.Controls.Add(Me.opzCheContengono)
        Me.PanelFiltriArt.Controls.Add(Me.Label101)
        Me.PanelFiltriArt.Location = New System.Drawing.Point(3, 5)
        Me.PanelFiltriArt.Name = "PanelFiltriArt"
        Me.PanelFiltriArt.Size = New System.Drawing.Size(430, 100)
        Me.PanelFiltriArt.TabIndex = 0
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(100, 35)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(320, 23)
        Me.txtDescrizione.TabIndex = 3
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(5, 38)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Size = New System.Drawing.Size(70, 15)
        Me.lblDescr.TabIndex = 2
        Me.lblDescr.Text = "Descrizione"
        '
        'opzUgualeACodArt
        '
        Me.opzUgualeACodArt.AutoSize = True
        Me.opzUgualeACodArt.Location = New System.Drawing.Point(330, 70)
        Me.opzUgualeACodArt.Name = "opzUgualeACodArt"
        Me.opzUgualeACodArt.Size = New System.Drawing.Size(70, 19)
        Me.opzUgualeACodArt.TabIndex = 7
        Me.opzUgualeACodArt.Text = "uguale a"
        Me.opzUgualeACodArt.UseVisualStyleBackColor = True
        '
        'txtCodArticolo
        '
        Me.txtCodArticolo.Location = New System.Drawing.Point(100, 6)
        Me.txtCodArticolo.Name = "txtCodArticolo"
        Me.txtCodArticolo.Size = New System.Drawing.Size(320, 23)
        Me.txtCodArticolo.TabIndex = 1
        '
        'opzCheInizianoPer
        '
        Me.opzCheInizianoPer.AutoSize = True
        Me.opzCheInizianoPer.Checked = True
        Me.opzCheInizianoPer.Location = New System.Drawing.Point(100, 70)
        Me.opzCheInizianoPer.Name = "opzCheInizianoPer"
        Me.opzCheInizianoPer.Size = New System.Drawing.Size(105, 19)
        Me.opzCheInizianoPer.TabIndex = 5
        Me.opzCheInizianoPer.TabStop = True
        Me.opzCheInizianoPer.Text = "che iniziano per"
        Me.opzCheInizianoPer.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Codice articolo"
        '
        'opzCheContengono
        '
        Me.opzCheContengono.AutoSize = True
        Me.opzCheContengono.Location = New System.Drawing.Point(215, 70)
        Me.opzCheContengono.Name = "opzCheContengono"
        Me.opzCheContengono.Size = New System.Drawing.Size(105, 19)
        Me.opzCheContengono.TabIndex = 6
        Me.opzCheContengono.Text = "che contengono"
        Me.opzCheContengono.UseVisualStyleBackColor = True
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(5, 72)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(40, 15)
        Me.Label101.TabIndex = 4
        Me.Label101.Text = "Cerca:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.opzOrdinaPerVenduto)
        Me.GroupBox3.Controls.Add(Me.opzOrdinaPerDescizione)
        Me.GroupBox3.Location = New System.Drawing.Point(445, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(180, 97)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ordina per"
        '
        'opzOrdinaPerVenduto
        '
        Me.opzOrdinaPerVenduto.AutoSize = True
        Me.opzOrdinaPerVenduto.Location = New System.Drawing.Point(12, 56)
        Me.opzOrdinaPerVenduto.Name = "opzOrdinaPerVenduto"
        Me.opzOrdinaPerVenduto.Size = New System.Drawing.Size(70, 19)
        Me.opzOrdinaPerVenduto.TabIndex = 1
        Me.opzOrdinaPerVenduto.Text = "Venduto"
        Me.opzOrdinaPerVenduto.UseVisualStyleBackColor = True
        '
        'opzOrdinaPerDescizione
        '
        Me.opzOrdinaPerDescizione.AutoSize = True
        Me.opzOrdinaPerDescizione.Checked = True
        Me.opzOrdinaPerDescizione.Location = New System.Drawing.Point(12, 26)
        Me.opzOrdinaPerDescizione.Name = "opzOrdinaPerDescizione"
        Me.opzOrdinaPerDescizione.Size = New System.Drawing.Size(85, 19)
        Me.opzOrdinaPerDescizione.TabIndex = 0
        Me.opzOrdinaPerDescizione.TabStop = True
        Me.opzOrdinaPerDescizione.Text = "Descrizione"
        Me.opzOrdinaPerDescizione.UseVisualStyleBackColor = True
        '
        'BtnAnalizza
        '
        Me.BtnAnalizza.Image = Global.ObveVik.My.Resources.Resources.w10_search_32px
        Me.BtnAnalizza.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAnalizza.Location = New System.Drawing.Point(640, 8)
        Me.BtnAnalizza.Name = "BtnAnalizza"
        Me.BtnAnalizza.Size = New System.Drawing.Size(130, 44)
        Me.BtnAnalizza.TabIndex = 2
        Me.BtnAnalizza.Text = "Analizza"
        Me.BtnAnalizza.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAnalizza.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(3, 124)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 15)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Quantità vendute per anno"
        '
        'dgArticoliAndamentoVendita
        '
        Me.dgArticoliAndamentoVendita.AllowUserToAddRows = False
        Me.dgArticoliAndamentoVendita.AllowUserToDeleteRows = False
        Me.dgArticoliAndamentoVendita.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgArticoliAndamentoVendita.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.dgArticoliAndamentoVendita.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgArticoliAndamentoVendita.ColumnHeadersDefaultCellStyle = StileIntestazioni
        Me.dgArticoliAndamentoVendita.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    End Sub

End Class
