Partial Class Form_Articoli
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.txtPrzSc4Dec.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrzSc4Dec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrzSc4Dec.Location = New System.Drawing.Point(50, 58)
        Me.txtPrzSc4Dec.Name = "txtPrzSc4Dec"
        Me.txtPrzSc4Dec.Size = New System.Drawing.Size(29, 22)
        Me.txtPrzSc4Dec.TabIndex = 999
        Me.txtPrzSc4Dec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPrzSc4Dec.Visible = False
        '
        'cmbCodiceIVA
        '
        Me.cmbCodiceIVA.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbCodiceIVA.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCodiceIVA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCodiceIVA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodiceIVA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmbCodiceIVA.FormattingEnabled = True
        Me.cmbCodiceIVA.Location = New System.Drawing.Point(8, 28)
        Me.cmbCodiceIVA.Name = "cmbCodiceIVA"
        Me.cmbCodiceIVA.Size = New System.Drawing.Size(177, 24)
        Me.cmbCodiceIVA.TabIndex = 0
        Me.cmbCodiceIVA.TabStop = False
        '
        'txtPrzAcq4Dec
        '
        Me.txtPrzAcq4Dec.AcceptsReturn = True
        Me.txtPrzAcq4Dec.AcceptsTab = True
        Me.txtPrzAcq4Dec.BackColor = System.Drawing.SystemColors.Info
        Me.txtPrzAcq4Dec.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrzAcq4Dec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrzAcq4Dec.Location = New System.Drawing.Point(8, 58)
        Me.txtPrzAcq4Dec.Name = "txtPrzAcq4Dec"
        Me.txtPrzAcq4Dec.Size = New System.Drawing.Size(36, 22)
        Me.txtPrzAcq4Dec.TabIndex = 999
        Me.txtPrzAcq4Dec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPrzAcq4Dec.Visible = False
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(8, 14)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(88, 13)
        Me.Label92.TabIndex = 999
        Me.Label92.Text = "Aliquota IVA (%)"
        '
        'btnDescIVA
        '
        Me.btnDescIVA.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDescIVA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDescIVA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDescIVA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescIVA.Image = My.Resources.Resources.w10_search_25px
        Me.btnDescIVA.Location = New System.Drawing.Point(187, 25)
        Me.btnDescIVA.Name = "btnDescIVA"
        Me.btnDescIVA.Size = New System.Drawing.Size(30, 30)
        Me.btnDescIVA.TabIndex = 999
        Me.btnDescIVA.TabStop = False
        Me.btnDescIVA.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.AutoScroll = True
        Me.Panel6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label54)
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Controls.Add(Me.lblCostoUltimo)
        Me.Panel6.Controls.Add(Me.Label106)
        Me.Panel6.Controls.Add(Me.lblTotResoDalCliente)
        Me.Panel6.Controls.Add(Me.lblTotResoAlFornitore)
        Me.Panel6.Controls.Add(Me.lblQtaScaricataVenduta_Art)
        Me.Panel6.Controls.Add(Me.Label24)
        Me.Panel6.Controls.Add(Me.Label97)
        Me.Panel6.Controls.Add(Me.lblQtaCaricataAcquistata_Art)
        Me.Panel6.Controls.Add(Me.Label107)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Controls.Add(Me.Label109)
        Me.Panel6.Controls.Add(Me.Label61)
        Me.Panel6.Controls.Add(Me.LinkAnnulla)
        Me.Panel6.Controls.Add(Me.Label111)
        Me.Panel6.Controls.Add(Me.lblDataUltimoCarico)
        Me.Panel6.Controls.Add(Me.lblDataPrimoCarico)
        Me.Panel6.Controls.Add(Me.btnMagazzino)
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.lblDataUltimoScarico)
        Me.Panel6.Controls.Add(Me.cmbMagazzino)
        Me.Panel6.Controls.Add(Me.lblCostoMedio)
        Me.Panel6.Location = New System.Drawing.Point(892, 79)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(281, 206)
        Me.Panel6.TabIndex = 1004
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(29, 4)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(209, 17)
        Me.Label54.TabIndex = 1012
        Me.Label54.Text = "Situazione Prodotto in Magazzino"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(11, 146)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(121, 13)
        Me.Label21.TabIndex = 1008
        Me.Label21.Text = "Costo ultimo (Iva escl.)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblCostoUltimo
        '
        Me.lblCostoUltimo.AcceptsReturn = True
        Me.lblCostoUltimo.AcceptsTab = True
        Me.lblCostoUltimo.BackColor = System.Drawing.Color.LightYellow
        Me.lblCostoUltimo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCostoUltimo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCostoUltimo.Location = New System.Drawing.Point(137, 141)
        Me.lblCostoUltimo.Name = "lblCostoUltimo"
        Me.lblCostoUltimo.ReadOnly = True
        Me.lblCostoUltimo.Size = New System.Drawing.Size(115, 22)
        Me.lblCostoUltimo.TabIndex = 1009
        Me.lblCostoUltimo.TabStop = False
        Me.lblCostoUltimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(29, 256)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(103, 13)
        Me.Label106.TabIndex = 6
        Me.Label106.Text = "Tot. reso da cliente"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblTotResoDalCliente
        '
        Me.lblTotResoDalCliente.AcceptsReturn = True
        Me.lblTotResoDalCliente.AcceptsTab = True
        Me.lblTotResoDalCliente.BackColor = System.Drawing.Color.LightYellow
        Me.lblTotResoDalCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotResoDalCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTotResoDalCliente.Location = New System.Drawing.Point(137, 251)
        Me.lblTotResoDalCliente.Name = "lblTotResoDalCliente"
        Me.lblTotResoDalCliente.ReadOnly = True
        Me.lblTotResoDalCliente.Size = New System.Drawing.Size(115, 22)
        Me.lblTotResoDalCliente.TabIndex = 999
        Me.lblTotResoDalCliente.TabStop = False
        Me.lblTotResoDalCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotResoAlFornitore
        '
        Me.lblTotResoAlFornitore.AcceptsReturn = True
        Me.lblTotResoAlFornitore.AcceptsTab = True
        Me.lblTotResoAlFornitore.BackColor = System.Drawing.Color.LightYellow
        Me.lblTotResoAlFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotResoAlFornitore.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTotResoAlFornitore.Location = New System.Drawing.Point(137, 229)
        Me.lblTotResoAlFornitore.Name = "lblTotResoAlFornitore"
        Me.lblTotResoAlFornitore.ReadOnly = True
        Me.lblTotResoAlFornitore.Size = New System.Drawing.Size(115, 22)
        Me.lblTotResoAlFornitore.TabIndex = 999
        Me.lblTotResoAlFornitore.TabStop = False
        Me.lblTotResoAlFornitore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblQtaScaricataVenduta_Art
        '
        Me.lblQtaScaricataVenduta_Art.AcceptsTab = True
        Me.lblQtaScaricataVenduta_Art.BackColor = System.Drawing.Color.LightYellow
        Me.lblQtaScaricataVenduta_Art.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtaScaricataVenduta_Art.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblQtaScaricataVenduta_Art.Location = New System.Drawing.Point(137, 97)
        Me.lblQtaScaricataVenduta_Art.Name = "lblQtaScaricataVenduta_Art"
        Me.lblQtaScaricataVenduta_Art.ReadOnly = True
        Me.lblQtaScaricataVenduta_Art.Size = New System.Drawing.Size(115, 22)
        Me.lblQtaScaricataVenduta_Art.TabIndex = 999
        Me.lblQtaScaricataVenduta_Art.TabStop = False
        Me.lblQtaScaricataVenduta_Art.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(30, 80)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(102, 13)
        Me.Label24.TabIndex = 999
        Me.Label24.Text = "Qtà Totale Caricata"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(19, 234)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(113, 13)
        Me.Label97.TabIndex = 999
        Me.Label97.Text = "Tot. reso al Fornitore"
        '
        'lblQtaCaricataAcquistata_Art
        '
        Me.lblQtaCaricataAcquistata_Art.AcceptsReturn = True
        Me.lblQtaCaricataAcquistata_Art.AcceptsTab = True
        Me.lblQtaCaricataAcquistata_Art.BackColor = System.Drawing.Color.LightYellow
        Me.lblQtaCaricataAcquistata_Art.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtaCaricataAcquistata_Art.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblQtaCaricataAcquistata_Art.Location = New System.Drawing.Point(137, 75)
        Me.lblQtaCaricataAcquistata_Art.Name = "lblQtaCaricataAcquistata_Art"
        Me.lblQtaCaricataAcquistata_Art.ReadOnly = True
        Me.lblQtaCaricataAcquistata_Art.Size = New System.Drawing.Size(115, 22)
        Me.lblQtaCaricataAcquistata_Art.TabIndex = 999
        Me.lblQtaCaricataAcquistata_Art.TabStop = False
        Me.lblQtaCaricataAcquistata_Art.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(33, 190)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(100, 13)
        Me.Label107.TabIndex = 0
        Me.Label107.Text = "Data ultimo carico"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(26, 102)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(106, 13)
        Me.Label23.TabIndex = 999
        Me.Label23.Text = "Qtà Totale Scaricata"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(36, 168)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(97, 13)
        Me.Label109.TabIndex = 0
        Me.Label109.Text = "Data primo carico"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(3, 30)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(159, 13)
        Me.Label61.TabIndex = 999
        Me.Label61.Text = "Filtra giacenza per magazzino"
        '
        'LinkAnnulla
        '
        Me.LinkAnnulla.AutoSize = True
        Me.LinkAnnulla.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkAnnulla.Location = New System.Drawing.Point(176, 30)
        Me.LinkAnnulla.Name = "LinkAnnulla"
        Me.LinkAnnulla.Size = New System.Drawing.Size(47, 13)
        Me.LinkAnnulla.TabIndex = 999
        Me.LinkAnnulla.TabStop = True
        Me.LinkAnnulla.Text = "Annulla"
        Me.LinkAnnulla.Visible = False
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(13, 124)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(120, 13)
        Me.Label111.TabIndex = 0
        Me.Label111.Text = "Costo medio (Iva escl.)"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDataUltimoCarico
        '
        Me.lblDataUltimoCarico.AcceptsReturn = True
        Me.lblDataUltimoCarico.AcceptsTab = True
        Me.lblDataUltimoCarico.BackColor = System.Drawing.Color.LightYellow
        Me.lblDataUltimoCarico.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataUltimoCarico.ForeColor = System.Drawing.Color.Black
        Me.lblDataUltimoCarico.Location = New System.Drawing.Point(137, 185)
        Me.lblDataUltimoCarico.Name = "lblDataUltimoCarico"
        Me.lblDataUltimoCarico.ReadOnly = True
        Me.lblDataUltimoCarico.Size = New System.Drawing.Size(115, 22)
        Me.lblDataUltimoCarico.TabIndex = 999
        Me.lblDataUltimoCarico.TabStop = False
        Me.lblDataUltimoCarico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDataPrimoCarico
        '
        Me.lblDataPrimoCarico.AcceptsReturn = True
        Me.lblDataPrimoCarico.AcceptsTab = True
        Me.lblDataPrimoCarico.BackColor = System.Drawing.Color.LightYellow
        Me.lblDataPrimoCarico.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataPrimoCarico.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDataPrimoCarico.Location = New System.Drawing.Point(137, 163)
        Me.lblDataPrimoCarico.Name = "lblDataPrimoCarico"
        Me.lblDataPrimoCarico.ReadOnly = True
        Me.lblDataPrimoCarico.Size = New System.Drawing.Size(115, 22)
        Me.lblDataPrimoCarico.TabIndex = 999
        Me.lblDataPrimoCarico.TabStop = False
        Me.lblDataPrimoCarico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnMagazzino
        '
        Me.btnMagazzino.BackColor = System.Drawing.Color.GhostWhite
        Me.btnMagazzino.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMagazzino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMagazzino.Image = My.Resources.Resources.w10_search_25px
        Me.btnMagazzino.Location = New System.Drawing.Point(226, 41)
        Me.btnMagazzino.Name = "btnMagazzino"
        Me.btnMagazzino.Size = New System.Drawing.Size(30, 30)
        Me.btnMagazzino.TabIndex = 999
        Me.btnMagazzino.TabStop = False
        Me.btnMagazzino.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(26, 212)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(106, 13)
        Me.Label18.TabIndex = 999
        Me.Label18.Text = "Data ultimo Scarico"
        '
        'lblDataUltimoScarico
        '
        Me.lblDataUltimoScarico.AcceptsReturn = True
        Me.lblDataUltimoScarico.AcceptsTab = True
        Me.lblDataUltimoScarico.BackColor = System.Drawing.Color.LightYellow
        Me.lblDataUltimoScarico.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataUltimoScarico.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDataUltimoScarico.Location = New System.Drawing.Point(137, 207)
        Me.lblDataUltimoScarico.Name = "lblDataUltimoScarico"
        Me.lblDataUltimoScarico.ReadOnly = True
        Me.lblDataUltimoScarico.Size = New System.Drawing.Size(115, 22)
        Me.lblDataUltimoScarico.TabIndex = 999
        Me.lblDataUltimoScarico.TabStop = False
        Me.lblDataUltimoScarico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagazzino.DisplayMember = "Magazzino"
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(3, 46)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(220, 21)
        Me.cmbMagazzino.TabIndex = 999
        Me.cmbMagazzino.TabStop = False
        Me.cmbMagazzino.ValueMember = "IDMagazzino"
        '
        'lblCostoMedio
        '
        Me.lblCostoMedio.AcceptsReturn = True
        Me.lblCostoMedio.AcceptsTab = True
        Me.lblCostoMedio.BackColor = System.Drawing.Color.LightYellow
        Me.lblCostoMedio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCostoMedio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCostoMedio.Location = New System.Drawing.Point(137, 119)
        Me.lblCostoMedio.Name = "lblCostoMedio"
        Me.lblCostoMedio.ReadOnly = True
        Me.lblCostoMedio.Size = New System.Drawing.Size(115, 22)
        Me.lblCostoMedio.TabIndex = 999
        Me.lblCostoMedio.TabStop = False
        Me.lblCostoMedio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.txtQtàImpegnata)
        Me.Panel10.Controls.Add(Me.Label96)
        Me.Panel10.Controls.Add(Me.Label53)
        Me.Panel10.Controls.Add(Me.txtQtàOrdinata)
        Me.Panel10.ForeColor = System.Drawing.Color.White
        Me.Panel10.Location = New System.Drawing.Point(892, 351)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(281, 58)
        Me.Panel10.TabIndex = 1005
        '
        'txtQtàImpegnata
        '
        Me.txtQtàImpegnata.AcceptsReturn = True
        Me.txtQtàImpegnata.AcceptsTab = True
        Me.txtQtàImpegnata.BackColor = System.Drawing.SystemColors.Control
        Me.txtQtàImpegnata.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtàImpegnata.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQtàImpegnata.Location = New System.Drawing.Point(17, 25)
        Me.txtQtàImpegnata.Name = "txtQtàImpegnata"
        Me.txtQtàImpegnata.ReadOnly = True
        Me.txtQtàImpegnata.Size = New System.Drawing.Size(115, 27)
        Me.txtQtàImpegnata.TabIndex = 2
        Me.txtQtàImpegnata.TabStop = False
        Me.txtQtàImpegnata.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label96.Location = New System.Drawing.Point(27, 6)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(95, 17)
        Me.Label96.TabIndex = 1
        Me.Label96.Text = "Qtà impegnata"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(163, 5)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(81, 17)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "Qtà in arrivo"
        '
        'txtQtàOrdinata
        '
        Me.txtQtàOrdinata.AcceptsReturn = True
        Me.txtQtàOrdinata.AcceptsTab = True
        Me.txtQtàOrdinata.BackColor = System.Drawing.SystemColors.Control
        Me.txtQtàOrdinata.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtQtàOrdinata.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQtàOrdinata.Location = New System.Drawing.Point(146, 25)
        Me.txtQtàOrdinata.Name = "txtQtàOrdinata"
        Me.txtQtàOrdinata.ReadOnly = True
        Me.txtQtàOrdinata.Size = New System.Drawing.Size(115, 27)
        Me.txtQtàOrdinata.TabIndex = 0
        Me.txtQtàOrdinata.TabStop = False
        Me.txtQtàOrdinata.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabBarcode
        '
        Me.TabBarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.TabBarcode.Controls.Add(Me.panCaricoIniziale)
        Me.TabBarcode.Controls.Add(Me.GroupBox10)
        Me.TabBarcode.Controls.Add(Me.GroupBox9)
        Me.TabBarcode.Location = New System.Drawing.Point(4, 22)
        Me.TabBarcode.Name = "TabBarcode"
        Me.TabBarcode.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBarcode.Size = New System.Drawing.Size(1178, 538)
        Me.TabBarcode.TabIndex = 999
        Me.TabBarcode.Text = "GESTIONE BARCODE"
        '
        'panCaricoIniziale
        '
        Me.panCaricoIniziale.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.panCaricoIniziale.Controls.Add(Me.dteDataProd)
        Me.panCaricoIniziale.Controls.Add(Me.txtDataProdLotto)
        Me.panCaricoIniziale.Controls.Add(Me.Label91)
        Me.panCaricoIniziale.Controls.Add(Me.btnApriElencoSerialiLotti)
        Me.panCaricoIniziale.Controls.Add(Me.Label42)
        Me.panCaricoIniziale.Controls.Add(Me.dteDataScad)
        Me.panCaricoIniziale.Controls.Add(Me.txtDataScadenza)
        Me.panCaricoIniziale.Controls.Add(Me.txtLottoSeriale)
        Me.panCaricoIniziale.Controls.Add(Me.lblNumSerLotto)
        Me.panCaricoIniziale.Controls.Add(Me.btnCaricoRapido)
        Me.panCaricoIniziale.Controls.Add(Me.Label50)
        Me.panCaricoIniziale.Controls.Add(Me.cmbFornitoreXPrimoCarico)
        Me.panCaricoIniziale.Controls.Add(Me.lblFornitore)
        Me.panCaricoIniziale.Controls.Add(Me.btnSelFornitorePrCarico)
        Me.panCaricoIniziale.Controls.Add(Me.txtIDFornPrimoCarico)
        Me.panCaricoIniziale.Controls.Add(Me.Label47)
        Me.panCaricoIniziale.Controls.Add(Me.txtQtaCaricoIniziale)
        Me.panCaricoIniziale.Location = New System.Drawing.Point(12, 355)
        Me.panCaricoIniziale.Name = "panCaricoIniziale"
        Me.panCaricoIniziale.Size = New System.Drawing.Size(393, 89)
        Me.panCaricoIniziale.TabIndex = 999
        Me.panCaricoIniziale.Visible = False
        '
        'dteDataProd
        '
        Me.dteDataProd.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.dteDataProd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataProd.Location = New System.Drawing.Point(374, 65)
        Me.dteDataProd.Name = "dteDataProd"
        Me.dteDataProd.Size = New System.Drawing.Size(17, 22)
        Me.dteDataProd.TabIndex = 999
        Me.dteDataProd.TabStop = False
        '
        'txtDataProdLotto
        '
        Me.txtDataProdLotto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataProdLotto.Location = New System.Drawing.Point(293, 66)
        Me.txtDataProdLotto.Mask = "00/00/0000"
        Me.txtDataProdLotto.Name = "txtDataProdLotto"
        Me.txtDataProdLotto.Size = New System.Drawing.Size(98, 21)
        Me.txtDataProdLotto.TabIndex = 999
        Me.txtDataProdLotto.ValidatingType = GetType(Date)
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label91.Location = New System.Drawing.Point(293, 53)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(85, 13)
        Me.Label91.TabIndex = 999
        Me.Label91.Text = "Data Prod. Lotto"
        '
        'btnApriElencoSerialiLotti
        '
        Me.btnApriElencoSerialiLotti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnApriElencoSerialiLotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriElencoSerialiLotti.Location = New System.Drawing.Point(148, 58)
        Me.btnApriElencoSerialiLotti.Name = "btnApriElencoSerialiLotti"
        Me.btnApriElencoSerialiLotti.Size = New System.Drawing.Size(32, 30)
        Me.btnApriElencoSerialiLotti.TabIndex = 999
        Me.btnApriElencoSerialiLotti.TabStop = False
        Me.btnApriElencoSerialiLotti.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label42.Location = New System.Drawing.Point(190, 52)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(81, 13)
        Me.Label42.TabIndex = 999
        Me.Label42.Text = "Data Scadenza"
        '
        'dteDataScad
        '
        Me.dteDataScad.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataScad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.dteDataScad.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataScad.Location = New System.Drawing.Point(272, 65)
        Me.dteDataScad.Name = "dteDataScad"
        Me.dteDataScad.Size = New System.Drawing.Size(17, 22)
        Me.dteDataScad.TabIndex = 999
        Me.dteDataScad.TabStop = False
        '
        'txtDataScadenza
        '
        Me.txtDataScadenza.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtDataScadenza.Location = New System.Drawing.Point(191, 65)
        Me.txtDataScadenza.Mask = "00/00/0000"
        Me.txtDataScadenza.Name = "txtDataScadenza"
        Me.txtDataScadenza.Size = New System.Drawing.Size(98, 22)
        Me.txtDataScadenza.TabIndex = 999
        Me.txtDataScadenza.ValidatingType = GetType(Date)
        '
        'txtLottoSeriale
        '
        Me.txtLottoSeriale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtLottoSeriale.Location = New System.Drawing.Point(3, 65)
        Me.txtLottoSeriale.Name = "txtLottoSeriale"
        Me.txtLottoSeriale.Size = New System.Drawing.Size(143, 22)
        Me.txtLottoSeriale.TabIndex = 999
        '
        'lblNumSerLotto
        '
        Me.lblNumSerLotto.AutoSize = True
        Me.lblNumSerLotto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblNumSerLotto.Location = New System.Drawing.Point(6, 49)
        Me.lblNumSerLotto.Name = "lblNumSerLotto"
        Me.lblNumSerLotto.Size = New System.Drawing.Size(99, 13)
        Me.lblNumSerLotto.TabIndex = 999
        Me.lblNumSerLotto.Text = "Num Seriale / Lotto"
        '
        'btnCaricoRapido
        '
        Me.btnCaricoRapido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCaricoRapido.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCaricoRapido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCaricoRapido.ForeColor = System.Drawing.Color.Yellow
        Me.btnCaricoRapido.Location = New System.Drawing.Point(318, 17)
        Me.btnCaricoRapido.Name = "btnCaricoRapido"
        Me.btnCaricoRapido.Size = New System.Drawing.Size(73, 37)
        Me.btnCaricoRapido.TabIndex = 999
        Me.btnCaricoRapido.Text = "Conferma" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Carico"
        Me.ToolTip1.SetToolTip(Me.btnCaricoRapido, "Clicca per il carico rapido in magazzino")
        Me.btnCaricoRapido.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(187, 1)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(204, 18)
        Me.Label50.TabIndex = 999
        Me.Label50.Text = "CARICO VELOCE IN MAGAZZINO"
        '
        'cmbFornitoreXPrimoCarico
        '
        Me.cmbFornitoreXPrimoCarico.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbFornitoreXPrimoCarico.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFornitoreXPrimoCarico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbFornitoreXPrimoCarico.DisplayMember = "SocietàF"
        Me.cmbFornitoreXPrimoCarico.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFornitoreXPrimoCarico.FormattingEnabled = True
        Me.cmbFornitoreXPrimoCarico.Location = New System.Drawing.Point(88, 24)
        Me.cmbFornitoreXPrimoCarico.Name = "cmbFornitoreXPrimoCarico"
        Me.cmbFornitoreXPrimoCarico.Size = New System.Drawing.Size(197, 24)
        Me.cmbFornitoreXPrimoCarico.TabIndex = 999
        Me.cmbFornitoreXPrimoCarico.ValueMember = "IDFornitore"
        '
        'lblFornitore
        '
        Me.lblFornitore.AutoSize = True
        Me.lblFornitore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblFornitore.Location = New System.Drawing.Point(92, 8)
        Me.lblFornitore.Name = "lblFornitore"
        Me.lblFornitore.Size = New System.Drawing.Size(48, 13)
        Me.lblFornitore.TabIndex = 999
        Me.lblFornitore.Text = "Fornitore"
        '
        'btnSelFornitorePrCarico
        '
        Me.btnSelFornitorePrCarico.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelFornitorePrCarico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelFornitorePrCarico.Location = New System.Drawing.Point(286, 20)
        Me.btnSelFornitorePrCarico.Name = "btnSelFornitorePrCarico"
        Me.btnSelFornitorePrCarico.Size = New System.Drawing.Size(32, 30)
        Me.btnSelFornitorePrCarico.TabIndex = 999
        Me.btnSelFornitorePrCarico.TabStop = False
        Me.btnSelFornitorePrCarico.UseVisualStyleBackColor = True
        '
        'txtIDFornPrimoCarico
        '
        Me.txtIDFornPrimoCarico.Location = New System.Drawing.Point(111, 46)
        Me.txtIDFornPrimoCarico.Name = "txtIDFornPrimoCarico"
        Me.txtIDFornPrimoCarico.Size = New System.Drawing.Size(37, 22)
        Me.txtIDFornPrimoCarico.TabIndex = 999
        Me.txtIDFornPrimoCarico.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label47.Location = New System.Drawing.Point(6, 8)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(80, 13)
        Me.Label47.TabIndex = 999
        Me.Label47.Text = "Qtà da caricare"
        '
        'txtQtaCaricoIniziale
        '
        Me.txtQtaCaricoIniziale.AcceptsReturn = True
        Me.txtQtaCaricoIniziale.AcceptsTab = True
        Me.txtQtaCaricoIniziale.BackColor = System.Drawing.SystemColors.Window
        Me.txtQtaCaricoIniziale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtaCaricoIniziale.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQtaCaricoIniziale.Location = New System.Drawing.Point(3, 24)
        Me.txtQtaCaricoIniziale.Name = "txtQtaCaricoIniziale"
        Me.txtQtaCaricoIniziale.Size = New System.Drawing.Size(81, 22)
        Me.txtQtaCaricoIniziale.TabIndex = 999
        Me.txtQtaCaricoIniziale.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox10.Controls.Add(Me.lnkGeneraBarcode2)
        Me.GroupBox10.Controls.Add(Me.txtInsNumPezziBarcode)
        Me.GroupBox10.Controls.Add(Me.Label88)
        Me.GroupBox10.Controls.Add(Me.txtInsBarcode)
        Me.GroupBox10.Controls.Add(Me.Label87)
        Me.GroupBox10.Controls.Add(Me.Panel18)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(759, 79)
        Me.GroupBox10.TabIndex = 999
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Inserimento"
        '
        'lnkGeneraBarcode2
        '
        Me.lnkGeneraBarcode2.AutoSize = True
        Me.lnkGeneraBarcode2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkGeneraBarcode2.Location = New System.Drawing.Point(257, 29)
        Me.lnkGeneraBarcode2.Name = "lnkGeneraBarcode2"
        Me.lnkGeneraBarcode2.Size = New System.Drawing.Size(82, 13)
        Me.lnkGeneraBarcode2.TabIndex = 999
        Me.lnkGeneraBarcode2.TabStop = True
        Me.lnkGeneraBarcode2.Text = "Genera Codice"
        '
        'txtInsNumPezziBarcode
        '
        Me.txtInsNumPezziBarcode.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsNumPezziBarcode.Location = New System.Drawing.Point(344, 45)
        Me.txtInsNumPezziBarcode.Name = "txtInsNumPezziBarcode"
        Me.txtInsNumPezziBarcode.Size = New System.Drawing.Size(133, 23)
        Me.txtInsNumPezziBarcode.TabIndex = 1
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(341, 30)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(145, 13)
        Me.Label88.TabIndex = 999
        Me.Label88.Text = "Num. Pezzi per confezione."
        '
        'txtInsBarcode
        '
        Me.txtInsBarcode.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsBarcode.Location = New System.Drawing.Point(20, 45)
        Me.txtInsBarcode.MaxLength = 13
        Me.txtInsBarcode.Name = "txtInsBarcode"
        Me.txtInsBarcode.Size = New System.Drawing.Size(318, 23)
        Me.txtInsBarcode.TabIndex = 0
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(29, 30)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(81, 13)
        Me.Label87.TabIndex = 999
        Me.Label87.Text = "Codice a barre"
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel18.Controls.Add(Me.Label86)
        Me.Panel18.Controls.Add(Me.btnAggiungiBarcode)
        Me.Panel18.Location = New System.Drawing.Point(494, 31)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(253, 37)
        Me.Panel18.TabIndex = 999
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Segoe UI Emoji", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(48, 11)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(190, 17)
        Me.Label86.TabIndex = 999
        Me.Label86.Text = "Clicca per Associare all'Articolo"
        '
        'btnAggiungiBarcode
        '
        Me.btnAggiungiBarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiungiBarcode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAggiungiBarcode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiungiBarcode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungiBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiungiBarcode.ForeColor = System.Drawing.Color.Black
        Me.btnAggiungiBarcode.Image = My.Resources.Resources.w10_insert_32px
        Me.btnAggiungiBarcode.Location = New System.Drawing.Point(6, 3)
        Me.btnAggiungiBarcode.Name = "btnAggiungiBarcode"
        Me.btnAggiungiBarcode.Size = New System.Drawing.Size(39, 33)
        Me.btnAggiungiBarcode.TabIndex = 2
        Me.btnAggiungiBarcode.UseVisualStyleBackColor = False
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox9.Controls.Add(Me.Panel17)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 94)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(759, 255)
        Me.GroupBox9.TabIndex = 999
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Codici a Barre Associati"
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.dgBarcodeAssociati)
        Me.Panel17.Location = New System.Drawing.Point(12, 27)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(631, 218)
        Me.Panel17.TabIndex = 999
        '
        'dgBarcodeAssociati
        '
        Me.dgBarcodeAssociati.AllowUserToAddRows = False
        Me.dgBarcodeAssociati.AllowUserToDeleteRows = False
        Me.dgBarcodeAssociati.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgBarcodeAssociati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgBarcodeAssociati.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDBarcode, Me.IDArticoloBarcode, Me.Barcode, Me.NPezzi, Me.btnEliminaBarcode})
        Me.dgBarcodeAssociati.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgBarcodeAssociati.Location = New System.Drawing.Point(0, 0)
        Me.dgBarcodeAssociati.MultiSelect = False
        Me.dgBarcodeAssociati.Name = "dgBarcodeAssociati"
        Me.dgBarcodeAssociati.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgBarcodeAssociati.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgBarcodeAssociati.RowHeadersVisible = False
        Me.dgBarcodeAssociati.RowHeadersWidth = 20
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgBarcodeAssociati.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgBarcodeAssociati.Size = New System.Drawing.Size(631, 218)
        Me.dgBarcodeAssociati.TabIndex = 999
        '
        'IDBarcode
        '
        Me.IDBarcode.DataPropertyName = "ID"
        Me.IDBarcode.HeaderText = "ID"
        Me.IDBarcode.Name = "IDBarcode"
        Me.IDBarcode.ReadOnly = True
        Me.IDBarcode.Visible = False
        Me.IDBarcode.Width = 30
        '
        'IDArticoloBarcode
        '
        Me.IDArticoloBarcode.DataPropertyName = "IDArticolo"
        Me.IDArticoloBarcode.HeaderText = "IDArticolo"
        Me.IDArticoloBarcode.Name = "IDArticoloBarcode"
        Me.IDArticoloBarcode.ReadOnly = True
        Me.IDArticoloBarcode.Visible = False
        Me.IDArticoloBarcode.Width = 80
        '
        'Barcode
        '
        Me.Barcode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Barcode.DataPropertyName = "Barcode"
        Me.Barcode.HeaderText = "Codice a barre"
        Me.Barcode.Name = "Barcode"
        Me.Barcode.ReadOnly = True
        '
        'NPezzi
        '
        Me.NPezzi.DataPropertyName = "NPezzi"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = "0"
        Me.NPezzi.DefaultCellStyle = DataGridViewCellStyle3
        Me.NPezzi.HeaderText = "N.Pezzi per conf."
        Me.NPezzi.Name = "NPezzi"
        Me.NPezzi.ReadOnly = True
        Me.NPezzi.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.NPezzi.Width = 80
        '
        'btnEliminaBarcode
        '
        Me.btnEliminaBarcode.HeaderText = ""
        Me.btnEliminaBarcode.Name = "btnEliminaBarcode"
        Me.btnEliminaBarcode.ReadOnly = True
        Me.btnEliminaBarcode.Text = "Elimina"
        Me.btnEliminaBarcode.ToolTipText = "Elimina barcode"
        Me.btnEliminaBarcode.UseColumnTextForButtonValue = True
        '
        'TabCostiScontiFornitore
        '
        Me.TabCostiScontiFornitore.BackColor = System.Drawing.Color.GhostWhite
        Me.TabCostiScontiFornitore.Controls.Add(Me.Panel12)
        Me.TabCostiScontiFornitore.Controls.Add(Me.Label6)
        Me.TabCostiScontiFornitore.Controls.Add(Me.Panel13)
        Me.TabCostiScontiFornitore.Controls.Add(Me.dgCostiFornitori)
        Me.TabCostiScontiFornitore.Location = New System.Drawing.Point(4, 22)
        Me.TabCostiScontiFornitore.Name = "TabCostiScontiFornitore"
        Me.TabCostiScontiFornitore.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCostiScontiFornitore.Size = New System.Drawing.Size(1178, 538)
        Me.TabCostiScontiFornitore.TabIndex = 999
        Me.TabCostiScontiFornitore.Text = "STORICO COSTI/SCONTI FORNITORI"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.ChartAndamentoCostoArt)
        Me.Panel12.Controls.Add(Me.Label32)
        Me.Panel12.Controls.Add(Me.lblInfoPrezzoPiùBassoF)
        Me.Panel12.Controls.Add(Me.lblInfoPrezzoPiùAltoF)
        Me.Panel12.Controls.Add(Me.lblInfoUPrezzoF)
        Me.Panel12.Controls.Add(Me.Label45)
        Me.Panel12.Controls.Add(Me.Label41)
        Me.Panel12.Controls.Add(Me.Label40)
        Me.Panel12.Controls.Add(Me.lblInfoPrezzoPiùBasso)
        Me.Panel12.Controls.Add(Me.lblInfoPrezzoPiùAlto)
        Me.Panel12.Controls.Add(Me.lblInfoUPrezzo)
        Me.Panel12.Controls.Add(Me.Label39)
        Me.Panel12.Controls.Add(Me.Label35)
        Me.Panel12.Controls.Add(Me.Label34)
        Me.Panel12.Location = New System.Drawing.Point(7, 286)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1164, 239)
        Me.Panel12.TabIndex = 1003
        '
        'ChartAndamentoCostoArt
        '
        ChartArea2.Area3DStyle.Inclination = 0
        ChartArea2.Area3DStyle.IsRightAngleAxes = False
        ChartArea2.Area3DStyle.Perspective = 10
        ChartArea2.Area3DStyle.Rotation = 10
        ChartArea2.BackColor = System.Drawing.Color.WhiteSmoke
        ChartArea2.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.LeftRight
        ChartArea2.BackHatchStyle = System.Windows.Forms.DataVisualization.Charting.ChartHatchStyle.BackwardDiagonal
        ChartArea2.Name = "ChartArea1"
        Me.ChartAndamentoCostoArt.ChartAreas.Add(ChartArea2)
        Me.ChartAndamentoCostoArt.Location = New System.Drawing.Point(573, 9)
        Me.ChartAndamentoCostoArt.Name = "ChartAndamentoCostoArt"
        Series2.BorderWidth = 5
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.MarkerBorderColor = System.Drawing.Color.Black
        Series2.MarkerBorderWidth = 5
        Series2.Name = "Series1"
        Series2.YValuesPerPoint = 2
        Me.ChartAndamentoCostoArt.Series.Add(Series2)
        Me.ChartAndamentoCostoArt.Size = New System.Drawing.Size(577, 219)
        Me.ChartAndamentoCostoArt.TabIndex = 1003
        Me.ChartAndamentoCostoArt.Text = "Andamento Costo Articolo"
        Title2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title2.Name = "Title1"
        Title2.Text = "Andamento Costo Articolo"
        Me.ChartAndamentoCostoArt.Titles.Add(Title2)
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(156, 17)
        Me.Label32.TabIndex = 1001
        Me.Label32.Text = "INFO COSTI FORNITORE"
        '
        'lblInfoPrezzoPiùBassoF
        '
        Me.lblInfoPrezzoPiùBassoF.AutoSize = True
        Me.lblInfoPrezzoPiùBassoF.Location = New System.Drawing.Point(76, 65)
        Me.lblInfoPrezzoPiùBassoF.Name = "lblInfoPrezzoPiùBassoF"
        Me.lblInfoPrezzoPiùBassoF.Size = New System.Drawing.Size(19, 13)
        Me.lblInfoPrezzoPiùBassoF.TabIndex = 0
        Me.lblInfoPrezzoPiùBassoF.Text = "---"
        '
        'lblInfoPrezzoPiùAltoF
        '
        Me.lblInfoPrezzoPiùAltoF.AutoSize = True
        Me.lblInfoPrezzoPiùAltoF.Location = New System.Drawing.Point(76, 121)
        Me.lblInfoPrezzoPiùAltoF.Name = "lblInfoPrezzoPiùAltoF"
        Me.lblInfoPrezzoPiùAltoF.Size = New System.Drawing.Size(19, 13)
        Me.lblInfoPrezzoPiùAltoF.TabIndex = 0
        Me.lblInfoPrezzoPiùAltoF.Text = "---"
        '
        'lblInfoUPrezzoF
        '
        Me.lblInfoUPrezzoF.AutoSize = True
        Me.lblInfoUPrezzoF.Location = New System.Drawing.Point(76, 177)
        Me.lblInfoUPrezzoF.Name = "lblInfoUPrezzoF"
        Me.lblInfoUPrezzoF.Size = New System.Drawing.Size(19, 13)
        Me.lblInfoUPrezzoF.TabIndex = 0
        Me.lblInfoUPrezzoF.Text = "---"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(12, 65)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(58, 13)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Fornitore:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(12, 121)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(58, 13)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Fornitore:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(12, 177)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(58, 13)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Fornitore:"
        '
        'lblInfoPrezzoPiùBasso
        '
        Me.lblInfoPrezzoPiùBasso.AutoSize = True
        Me.lblInfoPrezzoPiùBasso.Location = New System.Drawing.Point(138, 47)
        Me.lblInfoPrezzoPiùBasso.Name = "lblInfoPrezzoPiùBasso"
        Me.lblInfoPrezzoPiùBasso.Size = New System.Drawing.Size(13, 13)
        Me.lblInfoPrezzoPiùBasso.TabIndex = 0
        Me.lblInfoPrezzoPiùBasso.Text = "0"
        '
        'lblInfoPrezzoPiùAlto
        '
        Me.lblInfoPrezzoPiùAlto.AutoSize = True
        Me.lblInfoPrezzoPiùAlto.Location = New System.Drawing.Point(138, 102)
        Me.lblInfoPrezzoPiùAlto.Name = "lblInfoPrezzoPiùAlto"
        Me.lblInfoPrezzoPiùAlto.Size = New System.Drawing.Size(13, 13)
        Me.lblInfoPrezzoPiùAlto.TabIndex = 0
        Me.lblInfoPrezzoPiùAlto.Text = "0"
        '
        'lblInfoUPrezzo
        '
        Me.lblInfoUPrezzo.AutoSize = True
        Me.lblInfoUPrezzo.Location = New System.Drawing.Point(138, 159)
        Me.lblInfoUPrezzo.Name = "lblInfoUPrezzo"
        Me.lblInfoUPrezzo.Size = New System.Drawing.Size(13, 13)
        Me.lblInfoUPrezzo.TabIndex = 0
        Me.lblInfoUPrezzo.Text = "0"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(12, 47)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(96, 13)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Prezzo più basso:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(12, 103)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(86, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Prezzo più alto:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(12, 159)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(121, 13)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Ultimo prezzo pagato:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(414, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(353, 20)
        Me.Label6.TabIndex = 1002
        Me.Label6.Text = "SCONTI / COSTI FORNITORI - STORICO ACQUISTI"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.Label7)
        Me.Panel13.Controls.Add(Me.opzAdOggi)
        Me.Panel13.Controls.Add(Me.cmbFornitore)
        Me.Panel13.Controls.Add(Me.Label30)
        Me.Panel13.Controls.Add(Me.opzMeseCorrente)
        Me.Panel13.Controls.Add(Me.btnFornitori)
        Me.Panel13.Controls.Add(Me.opzDate)
        Me.Panel13.Controls.Add(Me.txtIDFornitore)
        Me.Panel13.Location = New System.Drawing.Point(7, 37)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1164, 58)
        Me.Panel13.TabIndex = 1001
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(513, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 17)
        Me.Label7.TabIndex = 1000
        Me.Label7.Text = "PERIODO"
        '
        'opzAdOggi
        '
        Me.opzAdOggi.AutoSize = True
        Me.opzAdOggi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAdOggi.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzAdOggi.Location = New System.Drawing.Point(511, 32)
        Me.opzAdOggi.Name = "opzAdOggi"
        Me.opzAdOggi.Size = New System.Drawing.Size(69, 19)
        Me.opzAdOggi.TabIndex = 0
        Me.opzAdOggi.Text = "Ad Oggi"
        Me.opzAdOggi.UseVisualStyleBackColor = True
        '
        'cmbFornitore
        '
        Me.cmbFornitore.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbFornitore.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbFornitore.DisplayMember = "SocietàF"
        Me.cmbFornitore.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFornitore.FormattingEnabled = True
        Me.cmbFornitore.Location = New System.Drawing.Point(7, 25)
        Me.cmbFornitore.Name = "cmbFornitore"
        Me.cmbFornitore.Size = New System.Drawing.Size(319, 23)
        Me.cmbFornitore.TabIndex = 0
        Me.cmbFornitore.ValueMember = "IDFornitore"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(9, 10)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(116, 15)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Seleziona il Fornitore"
        '
        'opzMeseCorrente
        '
        Me.opzMeseCorrente.AutoSize = True
        Me.opzMeseCorrente.Checked = True
        Me.opzMeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMeseCorrente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzMeseCorrente.Location = New System.Drawing.Point(401, 32)
        Me.opzMeseCorrente.Name = "opzMeseCorrente"
        Me.opzMeseCorrente.Size = New System.Drawing.Size(100, 19)
        Me.opzMeseCorrente.TabIndex = 0
        Me.opzMeseCorrente.TabStop = True
        Me.opzMeseCorrente.Text = "Mese corrente"
        Me.opzMeseCorrente.UseVisualStyleBackColor = True
        '
        'btnFornitori
        '
        Me.btnFornitori.BackColor = System.Drawing.Color.GhostWhite
        Me.btnFornitori.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFornitori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFornitori.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFornitori.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFornitori.Image = My.Resources.Resources.w10_search_25px
        Me.btnFornitori.Location = New System.Drawing.Point(330, 19)
        Me.btnFornitori.Name = "btnFornitori"
        Me.btnFornitori.Size = New System.Drawing.Size(30, 30)
        Me.btnFornitori.TabIndex = 0
        Me.btnFornitori.UseVisualStyleBackColor = False
        '
        'opzDate
        '
        Me.opzDate.AutoSize = True
        Me.opzDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzDate.Location = New System.Drawing.Point(590, 32)
        Me.opzDate.Name = "opzDate"
        Me.opzDate.Size = New System.Drawing.Size(102, 19)
        Me.opzDate.TabIndex = 0
        Me.opzDate.Text = "Cerca per Date"
        Me.opzDate.UseVisualStyleBackColor = True
        '
        'txtIDFornitore
        '
        Me.txtIDFornitore.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDFornitore.Location = New System.Drawing.Point(167, 5)
        Me.txtIDFornitore.Name = "txtIDFornitore"
        Me.txtIDFornitore.Size = New System.Drawing.Size(56, 23)
        Me.txtIDFornitore.TabIndex = 0
        Me.txtIDFornitore.Visible = False
        '
        'dgCostiFornitori
        '
        Me.dgCostiFornitori.AllowUserToAddRows = False
        Me.dgCostiFornitori.AllowUserToDeleteRows = False
        Me.dgCostiFornitori.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgCostiFornitori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCostiFornitori.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDMovArticoli_CostiFornitore, Me.IDArticolo_CostiFornitore, Me.IDcategorie_CostiFornitore, Me.DataOperazione_CostiFornitore, Me.Categoria_CostiFornitore, Me.RagSociale_DescNominativo_CostiFornitore, Me.Sconto1_CostiFornitore, Me.Sconto2_CostiFornitore, Me.Sconto3_CostiFornitore, Me.col_PrzAcquistoScontato, Me.Caricato_CostiFornitore, Me.Scaricato_CostiFornitore, Me.IDMagazzino_CostiFornitore})
        Me.dgCostiFornitori.Location = New System.Drawing.Point(7, 101)
        Me.dgCostiFornitori.MultiSelect = False
        Me.dgCostiFornitori.Name = "dgCostiFornitori"
    End Sub

End Class
