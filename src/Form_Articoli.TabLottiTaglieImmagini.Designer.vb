Partial Class Form_Articoli
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Articoli))
        Me.btnRicalcola.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRicalcola.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRicalcola.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRicalcola.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicalcola.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicalcola.ForeColor = System.Drawing.Color.Black
        Me.btnRicalcola.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRicalcola.Location = New System.Drawing.Point(133, 311)
        Me.btnRicalcola.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnRicalcola.Name = "btnRicalcola"
        Me.btnRicalcola.Size = New System.Drawing.Size(87, 29)
        Me.btnRicalcola.TabIndex = 999
        Me.btnRicalcola.Text = "Ricalcola"
        Me.btnRicalcola.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicalcola.UseVisualStyleBackColor = False
        '
        'TabSerialiLotti
        '
        Me.TabSerialiLotti.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabSerialiLotti.Controls.Add(Me.Label105)
        Me.TabSerialiLotti.Controls.Add(Me.opzRaggruppaPerDataScad)
        Me.TabSerialiLotti.Controls.Add(Me.opzVisFornitori)
        Me.TabSerialiLotti.Controls.Add(Me.txtTotGiacSkLottiSeriali)
        Me.TabSerialiLotti.Controls.Add(Me.Label59)
        Me.TabSerialiLotti.Controls.Add(Me.Panel14)
        Me.TabSerialiLotti.Controls.Add(Me.txtDescrLottiSeriali)
        Me.TabSerialiLotti.Controls.Add(Me.btnVisDettLottoSeriale)
        Me.TabSerialiLotti.Location = New System.Drawing.Point(4, 22)
        Me.TabSerialiLotti.Name = "TabSerialiLotti"
        Me.TabSerialiLotti.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSerialiLotti.Size = New System.Drawing.Size(1178, 538)
        Me.TabSerialiLotti.TabIndex = 999
        Me.TabSerialiLotti.Text = "SERIALI / LOTTI E SCAD."
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.BackColor = System.Drawing.Color.Transparent
        Me.Label105.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label105.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label105.ForeColor = System.Drawing.Color.Black
        Me.Label105.Location = New System.Drawing.Point(367, 4)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(273, 20)
        Me.Label105.TabIndex = 1000
        Me.Label105.Text = "SCADENZE ARTICOLI LOTTI E SERIALI"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'opzRaggruppaPerDataScad
        '
        Me.opzRaggruppaPerDataScad.AutoSize = True
        Me.opzRaggruppaPerDataScad.Checked = True
        Me.opzRaggruppaPerDataScad.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzRaggruppaPerDataScad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzRaggruppaPerDataScad.Location = New System.Drawing.Point(488, 503)
        Me.opzRaggruppaPerDataScad.Name = "opzRaggruppaPerDataScad"
        Me.opzRaggruppaPerDataScad.Size = New System.Drawing.Size(160, 17)
        Me.opzRaggruppaPerDataScad.TabIndex = 999
        Me.opzRaggruppaPerDataScad.Text = "Raggruppa per date Scad."
        Me.opzRaggruppaPerDataScad.UseVisualStyleBackColor = True
        '
        'opzVisFornitori
        '
        Me.opzVisFornitori.AutoSize = True
        Me.opzVisFornitori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzVisFornitori.Location = New System.Drawing.Point(487, 480)
        Me.opzVisFornitori.Name = "opzVisFornitori"
        Me.opzVisFornitori.Size = New System.Drawing.Size(174, 17)
        Me.opzVisFornitori.TabIndex = 999
        Me.opzVisFornitori.Text = "Distingui per carico Fornitori"
        Me.opzVisFornitori.UseVisualStyleBackColor = True
        '
        'txtTotGiacSkLottiSeriali
        '
        Me.txtTotGiacSkLottiSeriali.Location = New System.Drawing.Point(281, 495)
        Me.txtTotGiacSkLottiSeriali.Name = "txtTotGiacSkLottiSeriali"
        Me.txtTotGiacSkLottiSeriali.ReadOnly = True
        Me.txtTotGiacSkLottiSeriali.Size = New System.Drawing.Size(100, 22)
        Me.txtTotGiacSkLottiSeriali.TabIndex = 999
        Me.txtTotGiacSkLottiSeriali.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(286, 479)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(74, 13)
        Me.Label59.TabIndex = 999
        Me.Label59.Text = "Tot. Giacenza"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.dgElencoSerialiLotti)
        Me.Panel14.Location = New System.Drawing.Point(10, 40)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(638, 435)
        Me.Panel14.TabIndex = 999
        '
        'dgElencoSerialiLotti
        '
        Me.dgElencoSerialiLotti.AllowUserToAddRows = False
        Me.dgElencoSerialiLotti.AllowUserToDeleteRows = False
        Me.dgElencoSerialiLotti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoSerialiLotti.ColumnHeadersHeight = 30
        Me.dgElencoSerialiLotti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDArticolo_, Me.SerialeLotto, Me.UM, Me.Giacenza, Me.Scadenza, Me.IDAnagrafica, Me.DataProdLotto_, Me.UltimoFornitore, Me.IdForRiferimento_, Me.NomeFornitoreRiferimento_})
        Me.dgElencoSerialiLotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgElencoSerialiLotti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgElencoSerialiLotti.Location = New System.Drawing.Point(0, 0)
        Me.dgElencoSerialiLotti.MultiSelect = False
        Me.dgElencoSerialiLotti.Name = "dgElencoSerialiLotti"
        Me.dgElencoSerialiLotti.ReadOnly = True
        Me.dgElencoSerialiLotti.RowHeadersVisible = False
        Me.dgElencoSerialiLotti.RowHeadersWidth = 4
        Me.dgElencoSerialiLotti.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgElencoSerialiLotti.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.DarkBlue
        Me.dgElencoSerialiLotti.RowTemplate.Height = 25
        Me.dgElencoSerialiLotti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgElencoSerialiLotti.Size = New System.Drawing.Size(638, 435)
        Me.dgElencoSerialiLotti.TabIndex = 999
        '
        'IDArticolo_
        '
        Me.IDArticolo_.DataPropertyName = "IDArticolo"
        Me.IDArticolo_.HeaderText = "IDArticolo"
        Me.IDArticolo_.Name = "IDArticolo_"
        Me.IDArticolo_.ReadOnly = True
        Me.IDArticolo_.Visible = False
        '
        'SerialeLotto
        '
        Me.SerialeLotto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.SerialeLotto.DataPropertyName = "SerialeLotto"
        Me.SerialeLotto.HeaderText = "Lotto"
        Me.SerialeLotto.Name = "SerialeLotto"
        Me.SerialeLotto.ReadOnly = True
        '
        'UM
        '
        Me.UM.DataPropertyName = "UM"
        Me.UM.HeaderText = "UM"
        Me.UM.Name = "UM"
        Me.UM.ReadOnly = True
        Me.UM.Width = 50
        '
        'Giacenza
        '
        Me.Giacenza.DataPropertyName = "Giacenza"
        DataGridViewCellStyle13.Format = "N1"
        DataGridViewCellStyle13.NullValue = "0"
        Me.Giacenza.DefaultCellStyle = DataGridViewCellStyle13
        Me.Giacenza.HeaderText = "Giacenza"
        Me.Giacenza.Name = "Giacenza"
        Me.Giacenza.ReadOnly = True
        Me.Giacenza.Width = 60
        '
        'Scadenza
        '
        Me.Scadenza.DataPropertyName = "Scadenza"
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle14.Format = "d"
        DataGridViewCellStyle14.NullValue = Nothing
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Red
        Me.Scadenza.DefaultCellStyle = DataGridViewCellStyle14
        Me.Scadenza.HeaderText = "Scadenza"
        Me.Scadenza.Name = "Scadenza"
        Me.Scadenza.ReadOnly = True
        '
        'IDAnagrafica
        '
        Me.IDAnagrafica.DataPropertyName = "IDAnagraficaFornitore"
        Me.IDAnagrafica.HeaderText = "IDAnagrafica"
        Me.IDAnagrafica.Name = "IDAnagrafica"
        Me.IDAnagrafica.ReadOnly = True
        Me.IDAnagrafica.Visible = False
        '
        'DataProdLotto_
        '
        Me.DataProdLotto_.DataPropertyName = "DataProduzioneLotto"
        DataGridViewCellStyle15.Format = "d"
        Me.DataProdLotto_.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataProdLotto_.HeaderText = "Data Prod. Lotto"
        Me.DataProdLotto_.Name = "DataProdLotto_"
        Me.DataProdLotto_.ReadOnly = True
        '
        'UltimoFornitore
        '
        Me.UltimoFornitore.DataPropertyName = "UltimoFornitore"
        Me.UltimoFornitore.HeaderText = "Ultimo Fornitore"
        Me.UltimoFornitore.Name = "UltimoFornitore"
        Me.UltimoFornitore.ReadOnly = True
        Me.UltimoFornitore.Visible = False
        Me.UltimoFornitore.Width = 120
        '
        'IdForRiferimento_
        '
        Me.IdForRiferimento_.DataPropertyName = "IdFornitoreRiferimento"
        Me.IdForRiferimento_.HeaderText = "IdFornitoreRiferimento"
        Me.IdForRiferimento_.Name = "IdForRiferimento_"
        Me.IdForRiferimento_.ReadOnly = True
        Me.IdForRiferimento_.Visible = False
        '
        'NomeFornitoreRiferimento_
        '
        Me.NomeFornitoreRiferimento_.DataPropertyName = "NomeFornitoreRiferimento"
        Me.NomeFornitoreRiferimento_.HeaderText = "Fornitore di Riferimento"
        Me.NomeFornitoreRiferimento_.Name = "NomeFornitoreRiferimento_"
        Me.NomeFornitoreRiferimento_.ReadOnly = True
        Me.NomeFornitoreRiferimento_.Visible = False
        '
        'txtDescrLottiSeriali
        '
        Me.txtDescrLottiSeriali.BackColor = System.Drawing.SystemColors.Info
        Me.txtDescrLottiSeriali.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrLottiSeriali.Location = New System.Drawing.Point(654, 40)
        Me.txtDescrLottiSeriali.Multiline = True
        Me.txtDescrLottiSeriali.Name = "txtDescrLottiSeriali"
        Me.txtDescrLottiSeriali.Size = New System.Drawing.Size(312, 435)
        Me.txtDescrLottiSeriali.TabIndex = 999
        '
        'btnVisDettLottoSeriale
        '
        Me.btnVisDettLottoSeriale.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVisDettLottoSeriale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisDettLottoSeriale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVisDettLottoSeriale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisDettLottoSeriale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisDettLottoSeriale.ForeColor = System.Drawing.Color.Black
        Me.btnVisDettLottoSeriale.Location = New System.Drawing.Point(10, 481)
        Me.btnVisDettLottoSeriale.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnVisDettLottoSeriale.Name = "btnVisDettLottoSeriale"
        Me.btnVisDettLottoSeriale.Size = New System.Drawing.Size(186, 29)
        Me.btnVisDettLottoSeriale.TabIndex = 999
        Me.btnVisDettLottoSeriale.Text = "Visualizza Dett. Lotto \ Seriale"
        Me.btnVisDettLottoSeriale.UseVisualStyleBackColor = False
        '
        'TabTaglieEColori
        '
        Me.TabTaglieEColori.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabTaglieEColori.Controls.Add(Me.Panel5)
        Me.TabTaglieEColori.Controls.Add(Me.panTipoTaglie)
        Me.TabTaglieEColori.Controls.Add(Me.Label85)
        Me.TabTaglieEColori.Controls.Add(Me.Label84)
        Me.TabTaglieEColori.Controls.Add(Me.Label83)
        Me.TabTaglieEColori.Controls.Add(Me.txtIDTaglia)
        Me.TabTaglieEColori.Controls.Add(Me.Label82)
        Me.TabTaglieEColori.Controls.Add(Me.panMOvimTaglieEColori)
        Me.TabTaglieEColori.Controls.Add(Me.lblTotQtaInMag_TC)
        Me.TabTaglieEColori.Controls.Add(Me.lblTotQtaVen_TC)
        Me.TabTaglieEColori.Controls.Add(Me.lblTotQtaAcq_TC)
        Me.TabTaglieEColori.Controls.Add(Me.Label81)
        Me.TabTaglieEColori.Controls.Add(Me.Label80)
        Me.TabTaglieEColori.Controls.Add(Me.Label79)
        Me.TabTaglieEColori.Controls.Add(Me.Button8)
        Me.TabTaglieEColori.Controls.Add(Me.txtDescrizTaglieECOlori)
        Me.TabTaglieEColori.Controls.Add(Me.Panel16)
        Me.TabTaglieEColori.Controls.Add(Me.btnCodBarreVarianti)
        Me.TabTaglieEColori.Location = New System.Drawing.Point(4, 22)
        Me.TabTaglieEColori.Name = "TabTaglieEColori"
        Me.TabTaglieEColori.Size = New System.Drawing.Size(1178, 538)
        Me.TabTaglieEColori.TabIndex = 999
        Me.TabTaglieEColori.Text = "VARIANTI"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.txtrecordinseriti)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.txtnumrecdainserire)
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Location = New System.Drawing.Point(815, 447)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(92, 29)
        Me.Panel5.TabIndex = 999
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label16.Location = New System.Drawing.Point(18, 29)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 13)
        Me.Label16.TabIndex = 999
        Me.Label16.Text = "record inseriti"
        Me.Label16.Visible = False
        '
        'txtrecordinseriti
        '
        Me.txtrecordinseriti.Location = New System.Drawing.Point(98, 24)
        Me.txtrecordinseriti.Name = "txtrecordinseriti"
        Me.txtrecordinseriti.ReadOnly = True
        Me.txtrecordinseriti.Size = New System.Drawing.Size(59, 22)
        Me.txtrecordinseriti.TabIndex = 999
        Me.txtrecordinseriti.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label15.Location = New System.Drawing.Point(4, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(111, 13)
        Me.Label15.TabIndex = 999
        Me.Label15.Text = "num record da inserire"
        Me.Label15.Visible = False
        '
        'txtnumrecdainserire
        '
        Me.txtnumrecdainserire.Location = New System.Drawing.Point(98, 1)
        Me.txtnumrecdainserire.Name = "txtnumrecdainserire"
        Me.txtnumrecdainserire.Size = New System.Drawing.Size(59, 22)
        Me.txtnumrecdainserire.TabIndex = 999
        Me.txtnumrecdainserire.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(21, 22)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(22, 15)
        Me.Button2.TabIndex = 999
        Me.Button2.Text = "VAI"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'panTipoTaglie
        '
        Me.panTipoTaglie.Controls.Add(Me.btnTipoDiTaglia)
        Me.panTipoTaglie.Controls.Add(Me.Label78)
        Me.panTipoTaglie.Controls.Add(Me.cmbTipoDiTaglia)
        Me.panTipoTaglie.Location = New System.Drawing.Point(9, 32)
        Me.panTipoTaglie.Name = "panTipoTaglie"
        Me.panTipoTaglie.Size = New System.Drawing.Size(249, 42)
        Me.panTipoTaglie.TabIndex = 999
        '
        'btnTipoDiTaglia
        '
        Me.btnTipoDiTaglia.BackColor = System.Drawing.Color.GhostWhite
        Me.btnTipoDiTaglia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTipoDiTaglia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTipoDiTaglia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTipoDiTaglia.Image = My.Resources.Resources.w10_search_25px
        Me.btnTipoDiTaglia.Location = New System.Drawing.Point(217, 11)
        Me.btnTipoDiTaglia.Name = "btnTipoDiTaglia"
        Me.btnTipoDiTaglia.Size = New System.Drawing.Size(30, 30)
        Me.btnTipoDiTaglia.TabIndex = 999
        Me.btnTipoDiTaglia.TabStop = False
        Me.btnTipoDiTaglia.UseVisualStyleBackColor = False
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(7, 2)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(116, 13)
        Me.Label78.TabIndex = 999
        Me.Label78.Text = "Elenco Taglie Articolo"
        '
        'cmbTipoDiTaglia
        '
        Me.cmbTipoDiTaglia.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbTipoDiTaglia.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipoDiTaglia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipoDiTaglia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDiTaglia.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoDiTaglia.FormattingEnabled = True
        Me.cmbTipoDiTaglia.Location = New System.Drawing.Point(2, 15)
        Me.cmbTipoDiTaglia.Name = "cmbTipoDiTaglia"
        Me.cmbTipoDiTaglia.Size = New System.Drawing.Size(212, 23)
        Me.cmbTipoDiTaglia.TabIndex = 999
        Me.cmbTipoDiTaglia.TabStop = False
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.SystemColors.Info
        Me.Label85.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.DarkRed
        Me.Label85.Location = New System.Drawing.Point(714, 349)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(188, 18)
        Me.Label85.TabIndex = 999
        Me.Label85.Text = "Rettifica Giacenza"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.SystemColors.Info
        Me.Label84.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.Location = New System.Drawing.Point(716, 365)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(188, 41)
        Me.Label84.TabIndex = 999
        Me.Label84.Text = "Cliccare direttamente in corrispondenza della cella"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.SystemColors.Info
        Me.Label83.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.DarkRed
        Me.Label83.Location = New System.Drawing.Point(716, 126)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(188, 18)
        Me.Label83.TabIndex = 999
        Me.Label83.Text = "Operazioni di Carico e Scarico"
        '
        'txtIDTaglia
        '
        Me.txtIDTaglia.Location = New System.Drawing.Point(617, 47)
        Me.txtIDTaglia.Name = "txtIDTaglia"
        Me.txtIDTaglia.Size = New System.Drawing.Size(62, 22)
        Me.txtIDTaglia.TabIndex = 999
        Me.txtIDTaglia.Visible = False
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label82.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Location = New System.Drawing.Point(238, 4)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(530, 20)
        Me.Label82.TabIndex = 999
        Me.Label82.Text = "SITUAZIONE MAGAZZINO PRODOTTI CON VARIANTI ( TAGLIE E COLORI )"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panMOvimTaglieEColori
        '
        Me.panMOvimTaglieEColori.BackColor = System.Drawing.SystemColors.Info
        Me.panMOvimTaglieEColori.Controls.Add(Me.lnkCaricaArtConVarianti)
        Me.panMOvimTaglieEColori.Controls.Add(Me.PictureBox2)
        Me.panMOvimTaglieEColori.Controls.Add(Me.lnkScaricaArtConVarianti)
        Me.panMOvimTaglieEColori.Controls.Add(Me.PictureBox1)
        Me.panMOvimTaglieEColori.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panMOvimTaglieEColori.Location = New System.Drawing.Point(8, 444)
        Me.panMOvimTaglieEColori.Name = "panMOvimTaglieEColori"
        Me.panMOvimTaglieEColori.Size = New System.Drawing.Size(350, 30)
        Me.panMOvimTaglieEColori.TabIndex = 999
        '
        'lnkCaricaArtConVarianti
        '
        Me.lnkCaricaArtConVarianti.AutoSize = True
        Me.lnkCaricaArtConVarianti.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCaricaArtConVarianti.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkCaricaArtConVarianti.Location = New System.Drawing.Point(14, 3)
        Me.lnkCaricaArtConVarianti.Name = "lnkCaricaArtConVarianti"
        Me.lnkCaricaArtConVarianti.Size = New System.Drawing.Size(133, 17)
        Me.lnkCaricaArtConVarianti.TabIndex = 999
        Me.lnkCaricaArtConVarianti.TabStop = True
        Me.lnkCaricaArtConVarianti.Text = "Carica in Magazzino"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.edit_remove
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox2.Location = New System.Drawing.Point(4, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 15)
        Me.PictureBox2.TabIndex = 999
        Me.PictureBox2.TabStop = False
        '
        'lnkScaricaArtConVarianti
        '
        Me.lnkScaricaArtConVarianti.AutoSize = True
        Me.lnkScaricaArtConVarianti.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkScaricaArtConVarianti.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkScaricaArtConVarianti.Location = New System.Drawing.Point(154, 3)
        Me.lnkScaricaArtConVarianti.Name = "lnkScaricaArtConVarianti"
        Me.lnkScaricaArtConVarianti.Size = New System.Drawing.Size(138, 17)
        Me.lnkScaricaArtConVarianti.TabIndex = 999
        Me.lnkScaricaArtConVarianti.TabStop = True
        Me.lnkScaricaArtConVarianti.Text = "Scarica in Magazzino"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.edit_remove
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(146, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 15)
        Me.PictureBox1.TabIndex = 999
        Me.PictureBox1.TabStop = False
        '
        'lblTotQtaInMag_TC
        '
        Me.lblTotQtaInMag_TC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblTotQtaInMag_TC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotQtaInMag_TC.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotQtaInMag_TC.ForeColor = System.Drawing.Color.DarkRed
        Me.lblTotQtaInMag_TC.Location = New System.Drawing.Point(617, 453)
        Me.lblTotQtaInMag_TC.Name = "lblTotQtaInMag_TC"
        Me.lblTotQtaInMag_TC.Size = New System.Drawing.Size(106, 21)
        Me.lblTotQtaInMag_TC.TabIndex = 999
        Me.lblTotQtaInMag_TC.Text = "0"
        Me.lblTotQtaInMag_TC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotQtaVen_TC
        '
        Me.lblTotQtaVen_TC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblTotQtaVen_TC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotQtaVen_TC.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotQtaVen_TC.ForeColor = System.Drawing.Color.DarkRed
        Me.lblTotQtaVen_TC.Location = New System.Drawing.Point(494, 453)
        Me.lblTotQtaVen_TC.Name = "lblTotQtaVen_TC"
        Me.lblTotQtaVen_TC.Size = New System.Drawing.Size(106, 21)
        Me.lblTotQtaVen_TC.TabIndex = 999
        Me.lblTotQtaVen_TC.Text = "0"
        Me.lblTotQtaVen_TC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotQtaAcq_TC
        '
        Me.lblTotQtaAcq_TC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblTotQtaAcq_TC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotQtaAcq_TC.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotQtaAcq_TC.ForeColor = System.Drawing.Color.DarkRed
        Me.lblTotQtaAcq_TC.Location = New System.Drawing.Point(371, 453)
        Me.lblTotQtaAcq_TC.Name = "lblTotQtaAcq_TC"
        Me.lblTotQtaAcq_TC.Size = New System.Drawing.Size(106, 21)
        Me.lblTotQtaAcq_TC.TabIndex = 999
        Me.lblTotQtaAcq_TC.Text = "0"
        Me.lblTotQtaAcq_TC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(372, 436)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(103, 13)
        Me.Label81.TabIndex = 999
        Me.Label81.Text = "Tot. Qtà Acquistata"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(497, 436)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(95, 13)
        Me.Label80.TabIndex = 999
        Me.Label80.Text = " Tot. Qtà Venduta"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(622, 436)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(91, 13)
        Me.Label79.TabIndex = 999
        Me.Label79.Text = " Tot. Qtà in Mag."
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(730, 444)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(36, 23)
        Me.Button8.TabIndex = 999
        Me.Button8.Text = "test "
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'txtDescrizTaglieECOlori
        '
        Me.txtDescrizTaglieECOlori.BackColor = System.Drawing.SystemColors.Info
        Me.txtDescrizTaglieECOlori.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizTaglieECOlori.Location = New System.Drawing.Point(714, 79)
        Me.txtDescrizTaglieECOlori.Multiline = True
        Me.txtDescrizTaglieECOlori.Name = "txtDescrizTaglieECOlori"
        Me.txtDescrizTaglieECOlori.Size = New System.Drawing.Size(265, 340)
        Me.txtDescrizTaglieECOlori.TabIndex = 999
        Me.txtDescrizTaglieECOlori.Text = resources.GetString("txtDescrizTaglieECOlori.Text")
        '
        'Panel16
        '
        Me.Panel16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel16.Controls.Add(Me.dgTaglieEColori)
        Me.Panel16.Location = New System.Drawing.Point(8, 79)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(703, 340)
        Me.Panel16.TabIndex = 999
        '
        'dgTaglieEColori
        '
        Me.dgTaglieEColori.AllowUserToAddRows = False
        Me.dgTaglieEColori.AllowUserToDeleteRows = False
        Me.dgTaglieEColori.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgTaglieEColori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgTaglieEColori.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.dgTaglieEColori.Location = New System.Drawing.Point(7, 5)
        Me.dgTaglieEColori.Name = "dgTaglieEColori"
        Me.dgTaglieEColori.ReadOnly = True
        Me.dgTaglieEColori.Size = New System.Drawing.Size(688, 330)
        Me.dgTaglieEColori.TabIndex = 999
        '
        'btnCodBarreVarianti
        '
        Me.btnCodBarreVarianti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCodBarreVarianti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCodBarreVarianti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCodBarreVarianti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCodBarreVarianti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnCodBarreVarianti.ForeColor = System.Drawing.Color.Black
        Me.btnCodBarreVarianti.Image = My.Resources.Resources.w10_barcode_32px
        Me.btnCodBarreVarianti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCodBarreVarianti.Location = New System.Drawing.Point(815, 14)
        Me.btnCodBarreVarianti.Name = "btnCodBarreVarianti"
        Me.btnCodBarreVarianti.Size = New System.Drawing.Size(164, 51)
        Me.btnCodBarreVarianti.TabIndex = 999
        Me.btnCodBarreVarianti.Text = "Codice a barre" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "combinazioni"
        Me.btnCodBarreVarianti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCodBarreVarianti, "Associa Codici a barre per ciascuna combinazione di taglia e colore")
        Me.btnCodBarreVarianti.UseVisualStyleBackColor = False
        '
        'TabImmaginiProdotto
        '
        Me.TabImmaginiProdotto.Controls.Add(Me.dgImmaginiProdotto)
        Me.TabImmaginiProdotto.Controls.Add(Me.picImageProduct)
        Me.TabImmaginiProdotto.Controls.Add(Me.lblElencoImmagini)
        Me.TabImmaginiProdotto.Controls.Add(Me.Panel11)
        Me.TabImmaginiProdotto.Location = New System.Drawing.Point(4, 22)
        Me.TabImmaginiProdotto.Name = "TabImmaginiProdotto"
        Me.TabImmaginiProdotto.Padding = New System.Windows.Forms.Padding(3)
        Me.TabImmaginiProdotto.Size = New System.Drawing.Size(1178, 538)
        Me.TabImmaginiProdotto.TabIndex = 1000
        Me.TabImmaginiProdotto.Text = "IMMAGINI PRODOTTO"
        Me.TabImmaginiProdotto.UseVisualStyleBackColor = True
        '
        'dgImmaginiProdotto
        '
        Me.dgImmaginiProdotto.AllowUserToAddRows = False
        Me.dgImmaginiProdotto.AllowUserToDeleteRows = False
        Me.dgImmaginiProdotto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgImmaginiProdotto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id_image, Me.Id_Articolo, Me.Id_Attributo, Me.DataGridViewTextBoxColumn92, Me.name_IMG, Me.cover, Me.path})
        Me.dgImmaginiProdotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgImmaginiProdotto.Location = New System.Drawing.Point(6, 22)
        Me.dgImmaginiProdotto.MultiSelect = False
        Me.dgImmaginiProdotto.Name = "dgImmaginiProdotto"
        Me.dgImmaginiProdotto.ReadOnly = True
        Me.dgImmaginiProdotto.RowHeadersVisible = False
        Me.dgImmaginiProdotto.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Blue
        Me.dgImmaginiProdotto.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgImmaginiProdotto.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgImmaginiProdotto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgImmaginiProdotto.Size = New System.Drawing.Size(559, 464)
        Me.dgImmaginiProdotto.TabIndex = 1007
        '
        'Id_image
        '
        Me.Id_image.DataPropertyName = "Id_image"
        Me.Id_image.HeaderText = "Id_image"
        Me.Id_image.Name = "Id_image"
        Me.Id_image.ReadOnly = True
        Me.Id_image.Visible = False
        '
        'Id_Articolo
        '
        Me.Id_Articolo.DataPropertyName = "Id_Articolo"
        Me.Id_Articolo.HeaderText = "Id_Articolo"
        Me.Id_Articolo.Name = "Id_Articolo"
        Me.Id_Articolo.ReadOnly = True
        Me.Id_Articolo.Visible = False
        '
        'Id_Attributo
        '
        Me.Id_Attributo.DataPropertyName = "Id_Attributo"
        Me.Id_Attributo.HeaderText = "Id_Attributo"
        Me.Id_Attributo.Name = "Id_Attributo"
        Me.Id_Attributo.ReadOnly = True
        Me.Id_Attributo.Visible = False
        Me.Id_Attributo.Width = 80
        '
        'DataGridViewTextBoxColumn92
        '
        Me.DataGridViewTextBoxColumn92.DataPropertyName = "Barcode"
        Me.DataGridViewTextBoxColumn92.HeaderText = "Barcode"
        Me.DataGridViewTextBoxColumn92.Name = "DataGridViewTextBoxColumn92"
        Me.DataGridViewTextBoxColumn92.ReadOnly = True
        Me.DataGridViewTextBoxColumn92.Visible = False
        '
        'name_IMG
        '
        Me.name_IMG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.name_IMG.DataPropertyName = "name"
        Me.name_IMG.HeaderText = "Nome file immagine"
        Me.name_IMG.Name = "name_IMG"
        Me.name_IMG.ReadOnly = True
        Me.name_IMG.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.name_IMG.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cover
        '
        Me.cover.DataPropertyName = "cover"
        Me.cover.HeaderText = "Predefinita di copertina"
        Me.cover.Name = "cover"
        Me.cover.ReadOnly = True
        '
        'path
        '
        Me.path.DataPropertyName = "path"
        Me.path.HeaderText = "Percorso file"
        Me.path.Name = "path"
        Me.path.ReadOnly = True
        Me.path.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.path.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.path.Visible = False
        Me.path.Width = 500
        '
        'picImageProduct
        '
        Me.picImageProduct.BackColor = System.Drawing.Color.Gainsboro
        Me.picImageProduct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImageProduct.Location = New System.Drawing.Point(568, 22)
        Me.picImageProduct.Name = "picImageProduct"
        Me.picImageProduct.Size = New System.Drawing.Size(581, 464)
        Me.picImageProduct.TabIndex = 1006
        Me.picImageProduct.TabStop = False
        '
        'lblElencoImmagini
        '
        Me.lblElencoImmagini.AutoSize = True
        Me.lblElencoImmagini.BackColor = System.Drawing.Color.Transparent
        Me.lblElencoImmagini.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblElencoImmagini.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElencoImmagini.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblElencoImmagini.Location = New System.Drawing.Point(9, 4)
        Me.lblElencoImmagini.Name = "lblElencoImmagini"
        Me.lblElencoImmagini.Size = New System.Drawing.Size(181, 15)
        Me.lblElencoImmagini.TabIndex = 1005
        Me.lblElencoImmagini.Text = "ELENCO IMMAGINI PRODOTTO"
        Me.lblElencoImmagini.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel11.Controls.Add(Me.btnAddImageProduct)
        Me.Panel11.Controls.Add(Me.btnEliminaImgAllegata)
        Me.Panel11.Controls.Add(Me.btnScansiona)
        Me.Panel11.Controls.Add(Me.btnMostraImmagine)
        Me.Panel11.Controls.Add(Me.btnVIsPercorso)
        Me.Panel11.Location = New System.Drawing.Point(6, 488)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1143, 47)
        Me.Panel11.TabIndex = 1004
        '
        'btnAddImageProduct
        '
        Me.btnAddImageProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddImageProduct.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAddImageProduct.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddImageProduct.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddImageProduct.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddImageProduct.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddImageProduct.ForeColor = System.Drawing.Color.Black
        Me.btnAddImageProduct.Image = My.Resources.Resources.w10import_32px
        Me.btnAddImageProduct.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddImageProduct.Location = New System.Drawing.Point(4, 8)
        Me.btnAddImageProduct.Name = "btnAddImageProduct"
        Me.btnAddImageProduct.Size = New System.Drawing.Size(110, 36)
        Me.btnAddImageProduct.TabIndex = 714
        Me.btnAddImageProduct.Text = "Importa"
        Me.btnAddImageProduct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddImageProduct.UseVisualStyleBackColor = False
        '
        'btnEliminaImgAllegata
        '
        Me.btnEliminaImgAllegata.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEliminaImgAllegata.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEliminaImgAllegata.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEliminaImgAllegata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEliminaImgAllegata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminaImgAllegata.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEliminaImgAllegata.ForeColor = System.Drawing.Color.Black
        Me.btnEliminaImgAllegata.Image = My.Resources.Resources.w10_cancel_32px
        Me.btnEliminaImgAllegata.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminaImgAllegata.Location = New System.Drawing.Point(114, 8)
        Me.btnEliminaImgAllegata.Name = "btnEliminaImgAllegata"
        Me.btnEliminaImgAllegata.Size = New System.Drawing.Size(110, 36)
        Me.btnEliminaImgAllegata.TabIndex = 715
        Me.btnEliminaImgAllegata.Text = "Elimina"
        Me.btnEliminaImgAllegata.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEliminaImgAllegata.UseVisualStyleBackColor = False
        '
        'btnScansiona
        '
        Me.btnScansiona.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnScansiona.BackColor = System.Drawing.Color.GhostWhite
        Me.btnScansiona.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnScansiona.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScansiona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScansiona.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScansiona.ForeColor = System.Drawing.Color.Black
        Me.btnScansiona.Image = My.Resources.Resources.w10_scanner_32px
        Me.btnScansiona.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScansiona.Location = New System.Drawing.Point(444, 8)
        Me.btnScansiona.Name = "btnScansiona"
        Me.btnScansiona.Size = New System.Drawing.Size(110, 36)
        Me.btnScansiona.TabIndex = 718
        Me.btnScansiona.Text = "Acquisisci"
        Me.btnScansiona.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScansiona.UseVisualStyleBackColor = False
        Me.btnScansiona.Visible = False
        '
        'btnMostraImmagine
        '
        Me.btnMostraImmagine.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMostraImmagine.BackColor = System.Drawing.Color.GhostWhite
        Me.btnMostraImmagine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMostraImmagine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMostraImmagine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMostraImmagine.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMostraImmagine.ForeColor = System.Drawing.Color.Black
        Me.btnMostraImmagine.Image = My.Resources.Resources.w10_viewallegato321
        Me.btnMostraImmagine.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMostraImmagine.Location = New System.Drawing.Point(224, 8)
        Me.btnMostraImmagine.Name = "btnMostraImmagine"
        Me.btnMostraImmagine.Size = New System.Drawing.Size(110, 36)
        Me.btnMostraImmagine.TabIndex = 716
        Me.btnMostraImmagine.Text = "Visualizza"
        Me.btnMostraImmagine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMostraImmagine.UseVisualStyleBackColor = False
        '
        'btnVIsPercorso
        '
        Me.btnVIsPercorso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnVIsPercorso.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVIsPercorso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVIsPercorso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVIsPercorso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVIsPercorso.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVIsPercorso.ForeColor = System.Drawing.Color.Black
        Me.btnVIsPercorso.Image = My.Resources.Resources.w10_opened_folder_32px
        Me.btnVIsPercorso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVIsPercorso.Location = New System.Drawing.Point(334, 8)
        Me.btnVIsPercorso.Name = "btnVIsPercorso"
        Me.btnVIsPercorso.Size = New System.Drawing.Size(110, 36)
        Me.btnVIsPercorso.TabIndex = 717
        Me.btnVIsPercorso.Text = "Cartella File"
        Me.btnVIsPercorso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVIsPercorso.UseVisualStyleBackColor = False
        '
        'txtIDUbicazioneArt
        '
        Me.txtIDUbicazioneArt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDUbicazioneArt.Location = New System.Drawing.Point(872, 7)
        Me.txtIDUbicazioneArt.Name = "txtIDUbicazioneArt"
        Me.txtIDUbicazioneArt.Size = New System.Drawing.Size(10, 22)
        Me.txtIDUbicazioneArt.TabIndex = 999
        Me.txtIDUbicazioneArt.Visible = False
        '
        'dteDataOperazione
        '
        Me.dteDataOperazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataOperazione.Location = New System.Drawing.Point(1041, 33)
        Me.dteDataOperazione.Name = "dteDataOperazione"
        Me.dteDataOperazione.Size = New System.Drawing.Size(41, 22)
        Me.dteDataOperazione.TabIndex = 999
        Me.dteDataOperazione.Visible = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(153, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(40, 23)
        Me.Button7.TabIndex = 999
        Me.Button7.Text = "View"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(234, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(40, 23)
        Me.Button6.TabIndex = 999
        Me.Button6.Text = "Add"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(195, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(40, 23)
        Me.Button4.TabIndex = 999
        Me.Button4.Text = "Del"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'txtEcoContributo
        '
        Me.txtEcoContributo.AcceptsReturn = True
        Me.txtEcoContributo.AcceptsTab = True
        Me.txtEcoContributo.BackColor = System.Drawing.SystemColors.Window
        Me.txtEcoContributo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEcoContributo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEcoContributo.Location = New System.Drawing.Point(295, 16)
        Me.txtEcoContributo.Name = "txtEcoContributo"
        Me.txtEcoContributo.Size = New System.Drawing.Size(46, 22)
        Me.txtEcoContributo.TabIndex = 999
        Me.txtEcoContributo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtEcoContributo.Visible = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(283, 3)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(85, 13)
        Me.Label62.TabIndex = 999
        Me.Label62.Text = "Eco Contributo"
        Me.Label62.Visible = False
        '
        'dteDataIns
        '
        Me.dteDataIns.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataIns.Location = New System.Drawing.Point(973, 33)
        Me.dteDataIns.Name = "dteDataIns"
        Me.dteDataIns.Size = New System.Drawing.Size(58, 22)
        Me.dteDataIns.TabIndex = 999
        Me.dteDataIns.Visible = False
        '
        'Panel0
        '
        Me.Panel0.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel0.Controls.Add(Me.btnNext)
        Me.Panel0.Controls.Add(Me.btnPrevious)
        Me.Panel0.Controls.Add(Me.btnLast)
        Me.Panel0.Controls.Add(Me.dteDataIns)
        Me.Panel0.Controls.Add(Me.btnFirst)
        Me.Panel0.Controls.Add(Me.dteDataOperazione)
        Me.Panel0.Controls.Add(Me.txtPosRec)
        Me.Panel0.Controls.Add(Me.lblRicerca)
        Me.Panel0.Controls.Add(Me.lblRicercaPer)
        Me.Panel0.Controls.Add(Me.dteDataOdierna)
        Me.Panel0.Controls.Add(Me.lblArticolo)
        Me.Panel0.Controls.Add(Me.lblNumArt)
        Me.Panel0.Controls.Add(Me.txtIDUbicazioneArt)
        Me.Panel0.Controls.Add(Me.btnSelArticoli)
        Me.Panel0.Controls.Add(Me.Label29)
        Me.Panel0.Controls.Add(Me.txtRicerca)
        Me.Panel0.Controls.Add(Me.PanRicerca)
        Me.Panel0.Location = New System.Drawing.Point(7, 3)
        Me.Panel0.Name = "Panel0"
        Me.Panel0.Size = New System.Drawing.Size(1171, 75)
        Me.Panel0.TabIndex = 1
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.Image = My.Resources.Resources.w10_arrow_sort_right_25px
        Me.btnNext.Location = New System.Drawing.Point(512, 2)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(60, 22)
        Me.btnNext.TabIndex = 999
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'btnPrevious
        '
        Me.btnPrevious.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPrevious.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevious.Image = My.Resources.Resources.w10_arrow_sort_left_25px
        Me.btnPrevious.Location = New System.Drawing.Point(354, 2)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(60, 22)
        Me.btnPrevious.TabIndex = 999
        Me.btnPrevious.UseVisualStyleBackColor = False
        '
        'btnLast
        '
        Me.btnLast.BackColor = System.Drawing.Color.GhostWhite
        Me.btnLast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLast.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLast.Image = My.Resources.Resources.w10_arrow_end_25px
        Me.btnLast.Location = New System.Drawing.Point(572, 2)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(60, 22)
        Me.btnLast.TabIndex = 999
        Me.btnLast.UseVisualStyleBackColor = False
        '
        'btnFirst
        '
        Me.btnFirst.BackColor = System.Drawing.Color.GhostWhite
        Me.btnFirst.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFirst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFirst.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFirst.Image = My.Resources.Resources.w10_arrow_skip_to_start_25px
        Me.btnFirst.Location = New System.Drawing.Point(294, 2)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(60, 22)
        Me.btnFirst.TabIndex = 999
        Me.btnFirst.UseVisualStyleBackColor = False
        '
        'txtPosRec
        '
        Me.txtPosRec.BackColor = System.Drawing.Color.GhostWhite
        Me.txtPosRec.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPosRec.ForeColor = System.Drawing.Color.Blue
        Me.txtPosRec.Location = New System.Drawing.Point(414, 2)
        Me.txtPosRec.Name = "txtPosRec"
        Me.txtPosRec.ReadOnly = True
        Me.txtPosRec.Size = New System.Drawing.Size(98, 22)
        Me.txtPosRec.TabIndex = 999
        Me.txtPosRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRicerca
        '
        Me.lblRicerca.AutoSize = True
        Me.lblRicerca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRicerca.ForeColor = System.Drawing.Color.White
        Me.lblRicerca.Location = New System.Drawing.Point(134, 9)
        Me.lblRicerca.Name = "lblRicerca"
        Me.lblRicerca.Size = New System.Drawing.Size(80, 13)
        Me.lblRicerca.TabIndex = 999
        Me.lblRicerca.Text = "Codice Articolo"
        '
        'lblRicercaPer
        '
        Me.lblRicercaPer.AutoSize = True
        Me.lblRicercaPer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRicercaPer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRicercaPer.ForeColor = System.Drawing.Color.White
        Me.lblRicercaPer.Location = New System.Drawing.Point(33, 29)
        Me.lblRicercaPer.Name = "lblRicercaPer"
        Me.lblRicercaPer.Size = New System.Drawing.Size(90, 17)
        Me.lblRicercaPer.TabIndex = 999
        Me.lblRicercaPer.Text = "Ricerca Per  ▼"
        Me.ToolTip1.SetToolTip(Me.lblRicercaPer, "Selezionare i criteri di ricerca")
        '
        'dteDataOdierna
        '
        Me.dteDataOdierna.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataOdierna.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataOdierna.Location = New System.Drawing.Point(1037, 5)
        Me.dteDataOdierna.Name = "dteDataOdierna"
        Me.dteDataOdierna.Size = New System.Drawing.Size(107, 22)
        Me.dteDataOdierna.TabIndex = 999
        '
        'lblArticolo
        '
        Me.lblArticolo.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArticolo.ForeColor = System.Drawing.Color.White
        Me.lblArticolo.Location = New System.Drawing.Point(13, 53)
        Me.lblArticolo.Name = "lblArticolo"
        Me.lblArticolo.Size = New System.Drawing.Size(834, 19)
        Me.lblArticolo.TabIndex = 999
        Me.lblArticolo.Text = "Articolo"
        Me.lblArticolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNumArt
        '
        Me.lblNumArt.BackColor = System.Drawing.Color.Azure
        Me.lblNumArt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumArt.Location = New System.Drawing.Point(985, 7)
        Me.lblNumArt.Name = "lblNumArt"
        Me.lblNumArt.Size = New System.Drawing.Size(46, 19)
        Me.lblNumArt.TabIndex = 999
        Me.lblNumArt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSelArticoli
        '
        Me.btnSelArticoli.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSelArticoli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelArticoli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelArticoli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelArticoli.Image = My.Resources.Resources.w10_search_25px
        Me.btnSelArticoli.Location = New System.Drawing.Point(635, 22)
        Me.btnSelArticoli.Name = "btnSelArticoli"
        Me.btnSelArticoli.Size = New System.Drawing.Size(30, 30)
        Me.btnSelArticoli.TabIndex = 999
        Me.btnSelArticoli.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(923, 10)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 13)
        Me.Label29.TabIndex = 999
        Me.Label29.Text = "N° Articoli : "
        '
        'txtRicerca
        '
        Me.txtRicerca.BackColor = System.Drawing.SystemColors.Control
        Me.txtRicerca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRicerca.Location = New System.Drawing.Point(124, 26)
        Me.txtRicerca.Name = "txtRicerca"
        Me.txtRicerca.ReadOnly = True
        Me.txtRicerca.Size = New System.Drawing.Size(508, 22)
        Me.txtRicerca.TabIndex = 999
        '
        'PanRicerca
        '
        Me.PanRicerca.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanRicerca.Location = New System.Drawing.Point(29, 37)
        Me.PanRicerca.Name = "PanRicerca"
        Me.PanRicerca.Size = New System.Drawing.Size(92, 10)
        Me.PanRicerca.TabIndex = 999
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'ContextMenuRicerca
        '
        Me.ContextMenuRicerca.BackColor = System.Drawing.SystemColors.Info
        Me.ContextMenuRicerca.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuCodArt, Me.MnuDescrizione, Me.MnuBarcode})
        Me.ContextMenuRicerca.Name = "ContextMenuVisColonne"
        Me.ContextMenuRicerca.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuRicerca.Size = New System.Drawing.Size(157, 70)
        '
        'MnuCodArt
        '
        Me.MnuCodArt.Checked = True
        Me.MnuCodArt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MnuCodArt.Name = "MnuCodArt"
        Me.MnuCodArt.Size = New System.Drawing.Size(156, 22)
        Me.MnuCodArt.Text = "Codice Articolo"
        '
        'MnuDescrizione
        '
        Me.MnuDescrizione.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MnuDescrizione.Name = "MnuDescrizione"
        Me.MnuDescrizione.Size = New System.Drawing.Size(156, 22)
        Me.MnuDescrizione.Text = "Descrizione"
        '
        'MnuBarcode
        '
        Me.MnuBarcode.Name = "MnuBarcode"
        Me.MnuBarcode.Size = New System.Drawing.Size(156, 22)
        Me.MnuBarcode.Text = "Cod. Barre"
        '
        'panelPulsanti
        '
        Me.panelPulsanti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panelPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panelPulsanti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelPulsanti.Controls.Add(Me.Button6)
        Me.panelPulsanti.Controls.Add(Me.Button7)
        Me.panelPulsanti.Controls.Add(Me.Button4)
        Me.panelPulsanti.Controls.Add(Me.Label62)
        Me.panelPulsanti.Controls.Add(Me.txtEcoContributo)
        Me.panelPulsanti.Controls.Add(Me.btnHelp)
        Me.panelPulsanti.Controls.Add(Me.txtNomeFileImmagine_Cover)
    End Sub
End Class
