Partial Class FrmAnagrafiche
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla all'interno dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAnagrafiche))
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'opzFiltraXDateVendite
        '
        Me.opzFiltraXDateVendite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzFiltraXDateVendite.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzFiltraXDateVendite.Location = New System.Drawing.Point(587, 42)
        Me.opzFiltraXDateVendite.Name = "opzFiltraXDateVendite"
        Me.opzFiltraXDateVendite.Size = New System.Drawing.Size(100, 17)
        Me.opzFiltraXDateVendite.TabIndex = 147
        Me.opzFiltraXDateVendite.Text = "Cerca per Date"
        Me.opzFiltraXDateVendite.UseVisualStyleBackColor = True
        '
        'opzMeseCorrVendite
        '
        Me.opzMeseCorrVendite.AutoSize = True
        Me.opzMeseCorrVendite.BackColor = System.Drawing.Color.Transparent
        Me.opzMeseCorrVendite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMeseCorrVendite.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzMeseCorrVendite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzMeseCorrVendite.Location = New System.Drawing.Point(587, 25)
        Me.opzMeseCorrVendite.Name = "opzMeseCorrVendite"
        Me.opzMeseCorrVendite.Size = New System.Drawing.Size(100, 17)
        Me.opzMeseCorrVendite.TabIndex = 146
        Me.opzMeseCorrVendite.Text = "Mese Corrente"
        Me.opzMeseCorrVendite.UseVisualStyleBackColor = False
        '
        'opzGiornoCorrVendite
        '
        Me.opzGiornoCorrVendite.AutoSize = True
        Me.opzGiornoCorrVendite.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzGiornoCorrVendite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.opzGiornoCorrVendite.Checked = True
        Me.opzGiornoCorrVendite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzGiornoCorrVendite.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzGiornoCorrVendite.ForeColor = System.Drawing.Color.White
        Me.opzGiornoCorrVendite.Location = New System.Drawing.Point(587, 8)
        Me.opzGiornoCorrVendite.Name = "opzGiornoCorrVendite"
        Me.opzGiornoCorrVendite.Size = New System.Drawing.Size(107, 17)
        Me.opzGiornoCorrVendite.TabIndex = 145
        Me.opzGiornoCorrVendite.TabStop = True
        Me.opzGiornoCorrVendite.Text = "Giorno corrente"
        Me.opzGiornoCorrVendite.UseVisualStyleBackColor = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(105, 12)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(66, 13)
        Me.Label61.TabIndex = 144
        Me.Label61.Text = "Descrizione"
        '
        'txtDescrArticolo
        '
        Me.txtDescrArticolo.AcceptsReturn = True
        Me.txtDescrArticolo.AcceptsTab = True
        Me.txtDescrArticolo.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescrArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrArticolo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescrArticolo.Location = New System.Drawing.Point(105, 27)
        Me.txtDescrArticolo.Name = "txtDescrArticolo"
        Me.txtDescrArticolo.Size = New System.Drawing.Size(227, 22)
        Me.txtDescrArticolo.TabIndex = 143
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(11, 12)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(71, 13)
        Me.Label60.TabIndex = 142
        Me.Label60.Text = "Cod.Articolo"
        '
        'txtCodArticolo
        '
        Me.txtCodArticolo.AcceptsReturn = True
        Me.txtCodArticolo.AcceptsTab = True
        Me.txtCodArticolo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodArticolo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodArticolo.Location = New System.Drawing.Point(11, 27)
        Me.txtCodArticolo.Name = "txtCodArticolo"
        Me.txtCodArticolo.Size = New System.Drawing.Size(88, 22)
        Me.txtCodArticolo.TabIndex = 141
        '
        'TabArticoliAssociati
        '
        Me.TabArticoliAssociati.BackColor = System.Drawing.Color.GhostWhite
        Me.TabArticoliAssociati.Controls.Add(Me.TabControl2)
        Me.TabArticoliAssociati.Location = New System.Drawing.Point(4, 19)
        Me.TabArticoliAssociati.Name = "TabArticoliAssociati"
        Me.TabArticoliAssociati.Padding = New System.Windows.Forms.Padding(3)
        Me.TabArticoliAssociati.Size = New System.Drawing.Size(1103, 491)
        Me.TabArticoliAssociati.TabIndex = 4
        Me.TabArticoliAssociati.Text = "ARTICOLI ASSOCIATI"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Location = New System.Drawing.Point(3, 6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1093, 502)
        Me.TabControl2.TabIndex = 620
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPage1.Controls.Add(Me.GroupBox13)
        Me.TabPage1.Controls.Add(Me.GroupBox12)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1085, 476)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Articoli Associati"
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox13.Controls.Add(Me.lblElencoArtAssociati)
        Me.GroupBox13.Controls.Add(Me.Panel2)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 162)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(1073, 305)
        Me.GroupBox13.TabIndex = 493
        Me.GroupBox13.TabStop = False
        '
        'lblElencoArtAssociati
        '
        Me.lblElencoArtAssociati.AutoSize = True
        Me.lblElencoArtAssociati.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElencoArtAssociati.Location = New System.Drawing.Point(17, 6)
        Me.lblElencoArtAssociati.Name = "lblElencoArtAssociati"
        Me.lblElencoArtAssociati.Size = New System.Drawing.Size(94, 13)
        Me.lblElencoArtAssociati.TabIndex = 1010
        Me.lblElencoArtAssociati.Text = "Articoli associati:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dgArticoliAssociati)
        Me.Panel2.Location = New System.Drawing.Point(10, 22)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1057, 269)
        Me.Panel2.TabIndex = 491
        '
        'dgArticoliAssociati
        '
        Me.dgArticoliAssociati.AllowUserToAddRows = False
        Me.dgArticoliAssociati.AllowUserToDeleteRows = False
        Me.dgArticoliAssociati.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgArticoliAssociati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgArticoliAssociati.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_IDArtAssociati, Me.IDAnagrafica, Me.IDArticolo_, Me.col_CodArticolo, Me.Descrizione_, Me.UM, Me.Prezzo_, Me.col_Sconto1, Me.col_Sconto2, Me.col_Sconto3, Me.IDCodiceIVA_, Me.col_PrezzoScontato, Me.col_MagazzinoArtAssoc, Me.Abilita, Me.IDMagazzino, Me.col_ModificaArtAssoc, Me.col_EliminaArtAssoc})
        Me.dgArticoliAssociati.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgArticoliAssociati.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgArticoliAssociati.Location = New System.Drawing.Point(0, 0)
        Me.dgArticoliAssociati.MultiSelect = False
        Me.dgArticoliAssociati.Name = "dgArticoliAssociati"
        Me.dgArticoliAssociati.ReadOnly = True
        Me.dgArticoliAssociati.RowHeadersVisible = False
        Me.dgArticoliAssociati.RowHeadersWidth = 4
        DataGridViewCellStyle58.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgArticoliAssociati.RowsDefaultCellStyle = DataGridViewCellStyle58
        Me.dgArticoliAssociati.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgArticoliAssociati.RowTemplate.Height = 20
        Me.dgArticoliAssociati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgArticoliAssociati.Size = New System.Drawing.Size(1057, 269)
        Me.dgArticoliAssociati.TabIndex = 489
        '
        'col_IDArtAssociati
        '
        Me.col_IDArtAssociati.DataPropertyName = "ID"
        Me.col_IDArtAssociati.HeaderText = "ID"
        Me.col_IDArtAssociati.Name = "col_IDArtAssociati"
        Me.col_IDArtAssociati.ReadOnly = True
        Me.col_IDArtAssociati.Visible = False
        Me.col_IDArtAssociati.Width = 40
        '
        'IDAnagrafica
        '
        Me.IDAnagrafica.DataPropertyName = "IDAnagrafica"
        Me.IDAnagrafica.HeaderText = "IDAnagrafica"
        Me.IDAnagrafica.Name = "IDAnagrafica"
        Me.IDAnagrafica.ReadOnly = True
        Me.IDAnagrafica.Visible = False
        '
        'IDArticolo_
        '
        Me.IDArticolo_.DataPropertyName = "IDArticolo"
        Me.IDArticolo_.HeaderText = "IDArticolo"
        Me.IDArticolo_.Name = "IDArticolo_"
        Me.IDArticolo_.ReadOnly = True
        Me.IDArticolo_.Visible = False
        '
        'col_CodArticolo
        '
        Me.col_CodArticolo.DataPropertyName = "CodArticoloASS"
        Me.col_CodArticolo.HeaderText = "Cod. Art."
        Me.col_CodArticolo.Name = "col_CodArticolo"
        Me.col_CodArticolo.ReadOnly = True
        '
        'Descrizione_
        '
        Me.Descrizione_.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Descrizione_.DataPropertyName = "Descrizione"
        Me.Descrizione_.HeaderText = "Descrizione"
        Me.Descrizione_.Name = "Descrizione_"
        Me.Descrizione_.ReadOnly = True
        '
        'UM
        '
        Me.UM.DataPropertyName = "UM"
        Me.UM.HeaderText = "UM"
        Me.UM.Name = "UM"
        Me.UM.ReadOnly = True
        Me.UM.Width = 40
        '
        'Prezzo_
        '
        Me.Prezzo_.DataPropertyName = "Prezzo"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle59.Format = "N2"
        DataGridViewCellStyle59.NullValue = "0"
        Me.Prezzo_.DefaultCellStyle = DataGridViewCellStyle59
        Me.Prezzo_.HeaderText = "Prezzo"
        Me.Prezzo_.Name = "Prezzo_"
        Me.Prezzo_.ReadOnly = True
        Me.Prezzo_.Width = 70
        '
        'col_Sconto1
        '
        Me.col_Sconto1.DataPropertyName = "Sconto1ASS"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle60.NullValue = "0"
        Me.col_Sconto1.DefaultCellStyle = DataGridViewCellStyle60
        Me.col_Sconto1.HeaderText = "Sc.1"
        Me.col_Sconto1.Name = "col_Sconto1"
        Me.col_Sconto1.ReadOnly = True
        Me.col_Sconto1.Width = 50
        '
        'col_Sconto2
        '
        Me.col_Sconto2.DataPropertyName = "Sconto2ASS"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle61.NullValue = "0"
        Me.col_Sconto2.DefaultCellStyle = DataGridViewCellStyle61
        Me.col_Sconto2.HeaderText = "Sc.2"
        Me.col_Sconto2.Name = "col_Sconto2"
        Me.col_Sconto2.ReadOnly = True
        Me.col_Sconto2.Width = 50
        '
        'col_Sconto3
        '
        Me.col_Sconto3.DataPropertyName = "Sconto3ASS"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle62.NullValue = "0"
        Me.col_Sconto3.DefaultCellStyle = DataGridViewCellStyle62
        Me.col_Sconto3.HeaderText = "Sc.3"
        Me.col_Sconto3.Name = "col_Sconto3"
        Me.col_Sconto3.ReadOnly = True
        Me.col_Sconto3.Width = 50
        '
        'IDCodiceIVA_
        '
        Me.IDCodiceIVA_.DataPropertyName = "IDCodiceIVA"
        Me.IDCodiceIVA_.HeaderText = "IDCodiceIVA"
        Me.IDCodiceIVA_.Name = "IDCodiceIVA_"
        Me.IDCodiceIVA_.ReadOnly = True
        Me.IDCodiceIVA_.Visible = False
        '
        'col_PrezzoScontato
        '
        Me.col_PrezzoScontato.DataPropertyName = "PrezzoScontatoASS"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle63.NullValue = "0"
        Me.col_PrezzoScontato.DefaultCellStyle = DataGridViewCellStyle63
        Me.col_PrezzoScontato.HeaderText = "Prezzo Scontato"
        Me.col_PrezzoScontato.Name = "col_PrezzoScontato"
        Me.col_PrezzoScontato.ReadOnly = True
        Me.col_PrezzoScontato.Width = 70
        '
        'col_MagazzinoArtAssoc
        '
        Me.col_MagazzinoArtAssoc.DataPropertyName = "Magazzino"
        Me.col_MagazzinoArtAssoc.HeaderText = "Magazzino"
        Me.col_MagazzinoArtAssoc.Name = "col_MagazzinoArtAssoc"
        Me.col_MagazzinoArtAssoc.ReadOnly = True
        Me.col_MagazzinoArtAssoc.Width = 120
        '
        'Abilita
        '
        Me.Abilita.DataPropertyName = "Abilita"
        Me.Abilita.HeaderText = "Abilita"
        Me.Abilita.Name = "Abilita"
        Me.Abilita.ReadOnly = True
        Me.Abilita.Visible = False
        Me.Abilita.Width = 80
        '
        'IDMagazzino
        '
        Me.IDMagazzino.DataPropertyName = "IDMagazzino"
        Me.IDMagazzino.HeaderText = "IDMagazzino"
        Me.IDMagazzino.Name = "IDMagazzino"
        Me.IDMagazzino.ReadOnly = True
        Me.IDMagazzino.Visible = False
        '
        'col_ModificaArtAssoc
        '
        Me.col_ModificaArtAssoc.Description = "Modifica articolo associato"
        Me.col_ModificaArtAssoc.HeaderText = "Modifica"
        Me.col_ModificaArtAssoc.Image = My.Resources.Resources.img_ConfigInDg
        Me.col_ModificaArtAssoc.Name = "col_ModificaArtAssoc"
        Me.col_ModificaArtAssoc.ReadOnly = True
        Me.col_ModificaArtAssoc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_ModificaArtAssoc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.col_ModificaArtAssoc.Width = 80
        '
        'col_EliminaArtAssoc
        '
        Me.col_EliminaArtAssoc.HeaderText = "Elimina"
        Me.col_EliminaArtAssoc.Image = My.Resources.Resources.img_del_in_dg
        Me.col_EliminaArtAssoc.Name = "col_EliminaArtAssoc"
        Me.col_EliminaArtAssoc.ReadOnly = True
        Me.col_EliminaArtAssoc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_EliminaArtAssoc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.col_EliminaArtAssoc.ToolTipText = "Elimina Articolo Associato"
        Me.col_EliminaArtAssoc.Width = 80
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox12.Controls.Add(Me.prgBarAssociaArticoli)
        Me.GroupBox12.Controls.Add(Me.btnAssociaTuttiArticoli)
        Me.GroupBox12.Controls.Add(Me.Label75)
        Me.GroupBox12.Controls.Add(Me.txtPrezzoArtDaAssocScontato)
        Me.GroupBox12.Controls.Add(Me.Label53)
        Me.GroupBox12.Controls.Add(Me.txtScontoAssociato2)
        Me.GroupBox12.Controls.Add(Me.Label55)
        Me.GroupBox12.Controls.Add(Me.Label56)
        Me.GroupBox12.Controls.Add(Me.txtScontoAssociato1)
        Me.GroupBox12.Controls.Add(Me.txtScontoAssociato3)
        Me.GroupBox12.Controls.Add(Me.btnDisabilita)
        Me.GroupBox12.Controls.Add(Me.btnAggiungiAlDoc)
        Me.GroupBox12.Controls.Add(Me.Label57)
        Me.GroupBox12.Controls.Add(Me.cmbMagazzinoArtAssociato)
        Me.GroupBox12.Controls.Add(Me.LinkAnnulla)
        Me.GroupBox12.Controls.Add(Me.btnIvaSKArtAssoc)
        Me.GroupBox12.Controls.Add(Me.cmbIVAArtAssociato)
        Me.GroupBox12.Controls.Add(Me.Label54)
        Me.GroupBox12.Controls.Add(Me.txtIDArticoloDaAssociare)
        Me.GroupBox12.Controls.Add(Me.txtArticoloDaAssociare)
        Me.GroupBox12.Controls.Add(Me.Label37)
        Me.GroupBox12.Controls.Add(Me.txtPrezzoArtDaAssoc)
        Me.GroupBox12.Controls.Add(Me.btnSelArticoli)
        Me.GroupBox12.Controls.Add(Me.Label38)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox12.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(1073, 150)
        Me.GroupBox12.TabIndex = 490
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Seleziona Articoli da Associare"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(309, 95)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(136, 13)
        Me.Label75.TabIndex = 627
        Me.Label75.Text = "Prezzo scontato (iva escl.)"
        '
        'txtPrezzoArtDaAssocScontato
        '
        Me.txtPrezzoArtDaAssocScontato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoArtDaAssocScontato.Location = New System.Drawing.Point(308, 111)
        Me.txtPrezzoArtDaAssocScontato.Name = "txtPrezzoArtDaAssocScontato"
        Me.txtPrezzoArtDaAssocScontato.ReadOnly = True
        Me.txtPrezzoArtDaAssocScontato.Size = New System.Drawing.Size(130, 22)
        Me.txtPrezzoArtDaAssocScontato.TabIndex = 626
        Me.txtPrezzoArtDaAssocScontato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(241, 95)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(63, 13)
        Me.Label53.TabIndex = 625
        Me.Label53.Text = "% sconto 3"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtScontoAssociato2
        '
        Me.txtScontoAssociato2.BackColor = System.Drawing.Color.White
        Me.txtScontoAssociato2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScontoAssociato2.Location = New System.Drawing.Point(177, 111)
        Me.txtScontoAssociato2.Name = "txtScontoAssociato2"
        Me.txtScontoAssociato2.Size = New System.Drawing.Size(61, 22)
        Me.txtScontoAssociato2.TabIndex = 5
        Me.txtScontoAssociato2.Text = "0"
        Me.txtScontoAssociato2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(177, 95)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(63, 13)
        Me.Label55.TabIndex = 624
        Me.Label55.Text = "% sconto 2"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(113, 95)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(63, 13)
        Me.Label56.TabIndex = 623
        Me.Label56.Text = "% sconto 1"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtScontoAssociato1
        '
        Me.txtScontoAssociato1.BackColor = System.Drawing.Color.White
        Me.txtScontoAssociato1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScontoAssociato1.Location = New System.Drawing.Point(113, 111)
        Me.txtScontoAssociato1.Name = "txtScontoAssociato1"
        Me.txtScontoAssociato1.Size = New System.Drawing.Size(61, 22)
        Me.txtScontoAssociato1.TabIndex = 4
        Me.txtScontoAssociato1.Text = "0"
        Me.txtScontoAssociato1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtScontoAssociato3
        '
        Me.txtScontoAssociato3.BackColor = System.Drawing.Color.White
        Me.txtScontoAssociato3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScontoAssociato3.Location = New System.Drawing.Point(241, 111)
        Me.txtScontoAssociato3.Name = "txtScontoAssociato3"
        Me.txtScontoAssociato3.Size = New System.Drawing.Size(61, 22)
        Me.txtScontoAssociato3.TabIndex = 6
        Me.txtScontoAssociato3.Text = "0"
        Me.txtScontoAssociato3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnDisabilita
        '
        Me.btnDisabilita.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDisabilita.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDisabilita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisabilita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisabilita.ForeColor = System.Drawing.Color.Yellow
        Me.btnDisabilita.Location = New System.Drawing.Point(737, 109)
        Me.btnDisabilita.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnDisabilita.Name = "btnDisabilita"
        Me.btnDisabilita.Size = New System.Drawing.Size(71, 30)
        Me.btnDisabilita.TabIndex = 492
        Me.btnDisabilita.Text = "Disabilita"
        Me.btnDisabilita.Visible = False
        '
        'btnAggiungiAlDoc
        '
        Me.btnAggiungiAlDoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiungiAlDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAggiungiAlDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiungiAlDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungiAlDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiungiAlDoc.ForeColor = System.Drawing.Color.Black
        Me.btnAggiungiAlDoc.Image = My.Resources.Resources.w10_insert_32px
        Me.btnAggiungiAlDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAggiungiAlDoc.Location = New System.Drawing.Point(481, 104)
        Me.btnAggiungiAlDoc.Name = "btnAggiungiAlDoc"
        Me.btnAggiungiAlDoc.Size = New System.Drawing.Size(251, 35)
        Me.btnAggiungiAlDoc.TabIndex = 7
        Me.btnAggiungiAlDoc.Text = "Clicca per Associare  al Cliente"
        Me.btnAggiungiAlDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiungiAlDoc.UseVisualStyleBackColor = False
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(482, 54)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(139, 13)
        Me.Label57.TabIndex = 619
        Me.Label57.Text = "Magazzino di Riferimento"
        '
        'cmbMagazzinoArtAssociato
        '
        Me.cmbMagazzinoArtAssociato.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMagazzinoArtAssociato.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMagazzinoArtAssociato.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagazzinoArtAssociato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagazzinoArtAssociato.DisplayMember = "categoria"
        Me.cmbMagazzinoArtAssociato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzinoArtAssociato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMagazzinoArtAssociato.FormattingEnabled = True
        Me.cmbMagazzinoArtAssociato.Location = New System.Drawing.Point(481, 70)
        Me.cmbMagazzinoArtAssociato.Name = "cmbMagazzinoArtAssociato"
        Me.cmbMagazzinoArtAssociato.Size = New System.Drawing.Size(251, 21)
        Me.cmbMagazzinoArtAssociato.TabIndex = 2
        '
        'LinkAnnulla
        '
        Me.LinkAnnulla.AutoSize = True
        Me.LinkAnnulla.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkAnnulla.Location = New System.Drawing.Point(363, 29)
        Me.LinkAnnulla.Name = "LinkAnnulla"
        Me.LinkAnnulla.Size = New System.Drawing.Size(39, 13)
        Me.LinkAnnulla.TabIndex = 613
        Me.LinkAnnulla.TabStop = True
        Me.LinkAnnulla.Text = "Pulisci"
        '
        'btnIvaSKArtAssoc
        '
        Me.btnIvaSKArtAssoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnIvaSKArtAssoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnIvaSKArtAssoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIvaSKArtAssoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIvaSKArtAssoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIvaSKArtAssoc.Image = My.Resources.Resources.w10_search_25px
        Me.btnIvaSKArtAssoc.Location = New System.Drawing.Point(702, 21)
        Me.btnIvaSKArtAssoc.Name = "btnIvaSKArtAssoc"
        Me.btnIvaSKArtAssoc.Size = New System.Drawing.Size(30, 30)
        Me.btnIvaSKArtAssoc.TabIndex = 610
        Me.btnIvaSKArtAssoc.TabStop = False
        Me.btnIvaSKArtAssoc.UseVisualStyleBackColor = False
        '
        'cmbIVAArtAssociato
        '
        Me.cmbIVAArtAssociato.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbIVAArtAssociato.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbIVAArtAssociato.BackColor = System.Drawing.Color.Lavender
        Me.cmbIVAArtAssociato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbIVAArtAssociato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIVAArtAssociato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIVAArtAssociato.FormattingEnabled = True
        Me.cmbIVAArtAssociato.Location = New System.Drawing.Point(481, 27)
        Me.cmbIVAArtAssociato.Name = "cmbIVAArtAssociato"
        Me.cmbIVAArtAssociato.Size = New System.Drawing.Size(215, 21)
        Me.cmbIVAArtAssociato.TabIndex = 1
        Me.cmbIVAArtAssociato.TabStop = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(482, 11)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(88, 13)
        Me.Label54.TabIndex = 609
        Me.Label54.Text = "Aliquota IVA (%)"
        '
        'txtIDArticoloDaAssociare
        '
        Me.txtIDArticoloDaAssociare.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDArticoloDaAssociare.Location = New System.Drawing.Point(248, 17)
        Me.txtIDArticoloDaAssociare.Name = "txtIDArticoloDaAssociare"
        Me.txtIDArticoloDaAssociare.Size = New System.Drawing.Size(66, 22)
        Me.txtIDArticoloDaAssociare.TabIndex = 607
        Me.txtIDArticoloDaAssociare.TabStop = False
        Me.txtIDArticoloDaAssociare.Visible = False
        '
        'txtArticoloDaAssociare
        '
        Me.txtArticoloDaAssociare.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArticoloDaAssociare.Location = New System.Drawing.Point(14, 43)
        Me.txtArticoloDaAssociare.Multiline = True
        Me.txtArticoloDaAssociare.Name = "txtArticoloDaAssociare"
        Me.txtArticoloDaAssociare.Size = New System.Drawing.Size(386, 30)
        Me.txtArticoloDaAssociare.TabIndex = 0
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(17, 95)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(88, 13)
        Me.Label37.TabIndex = 603
        Me.Label37.Text = "Prezzo (iva escl.)"
        '
        'txtPrezzoArtDaAssoc
        '
        Me.txtPrezzoArtDaAssoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoArtDaAssoc.Location = New System.Drawing.Point(14, 111)
        Me.txtPrezzoArtDaAssoc.Name = "txtPrezzoArtDaAssoc"
        Me.txtPrezzoArtDaAssoc.Size = New System.Drawing.Size(92, 22)
        Me.txtPrezzoArtDaAssoc.TabIndex = 3
        Me.txtPrezzoArtDaAssoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSelArticoli
        '
        Me.btnSelArticoli.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSelArticoli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelArticoli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelArticoli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelArticoli.Image = My.Resources.Resources.w10_search_25px
        Me.btnSelArticoli.Location = New System.Drawing.Point(406, 43)
        Me.btnSelArticoli.Name = "btnSelArticoli"
        Me.btnSelArticoli.Size = New System.Drawing.Size(30, 30)
        Me.btnSelArticoli.TabIndex = 600
        Me.btnSelArticoli.TabStop = False
        Me.btnSelArticoli.UseVisualStyleBackColor = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(17, 27)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(69, 13)
        Me.Label38.TabIndex = 21
        Me.Label38.Text = "Descrizione "
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgElencoArticoliAcquistati)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1085, 476)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Articoli acquistati dal cliente"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgElencoArticoliAcquistati
        '
        Me.dgElencoArticoliAcquistati.AllowUserToAddRows = False
        Me.dgElencoArticoliAcquistati.AllowUserToDeleteRows = False
        Me.dgElencoArticoliAcquistati.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoArticoliAcquistati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElencoArticoliAcquistati.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCodiceArt, Me.colDescr, Me.ColCateg})
        Me.dgElencoArticoliAcquistati.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgElencoArticoliAcquistati.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgElencoArticoliAcquistati.Location = New System.Drawing.Point(3, 3)
        Me.dgElencoArticoliAcquistati.MultiSelect = False
        Me.dgElencoArticoliAcquistati.Name = "dgElencoArticoliAcquistati"
        Me.dgElencoArticoliAcquistati.ReadOnly = True
        Me.dgElencoArticoliAcquistati.RowHeadersVisible = False
        Me.dgElencoArticoliAcquistati.RowHeadersWidth = 4
        DataGridViewCellStyle64.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgElencoArticoliAcquistati.RowsDefaultCellStyle = DataGridViewCellStyle64
        Me.dgElencoArticoliAcquistati.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoArticoliAcquistati.RowTemplate.Height = 20
        Me.dgElencoArticoliAcquistati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgElencoArticoliAcquistati.Size = New System.Drawing.Size(1079, 470)
        Me.dgElencoArticoliAcquistati.TabIndex = 491
        '
        'colCodiceArt
        '
        Me.colCodiceArt.DataPropertyName = "CodiceArticolo"
        Me.colCodiceArt.HeaderText = "Codice Articolo"
        Me.colCodiceArt.Name = "colCodiceArt"
        Me.colCodiceArt.ReadOnly = True
        Me.colCodiceArt.Width = 200
        '
        'colDescr
        '
        Me.colDescr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescr.DataPropertyName = "Descrizione"
        Me.colDescr.HeaderText = "Descrizione"
        Me.colDescr.Name = "colDescr"
        Me.colDescr.ReadOnly = True
        '
        'ColCateg
        '
        Me.ColCateg.DataPropertyName = "categoria"
        Me.ColCateg.HeaderText = "Categoria"
        Me.ColCateg.Name = "ColCateg"
        Me.ColCateg.ReadOnly = True
        Me.ColCateg.Width = 250
        '
        'TabAllegati
        '
        Me.TabAllegati.BackColor = System.Drawing.Color.GhostWhite
        Me.TabAllegati.Controls.Add(Me.Panel5)
        Me.TabAllegati.Controls.Add(Me.GroupBox18)
        Me.TabAllegati.Location = New System.Drawing.Point(4, 19)
        Me.TabAllegati.Name = "TabAllegati"
        Me.TabAllegati.Size = New System.Drawing.Size(1103, 491)
        Me.TabAllegati.TabIndex = 6
        Me.TabAllegati.Text = "ALLEGATI"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.btnInsAllegato)
        Me.Panel5.Controls.Add(Me.btnDelAllegato)
        Me.Panel5.Controls.Add(Me.btnScansiona)
        Me.Panel5.Controls.Add(Me.btnApriAllegato)
        Me.Panel5.Controls.Add(Me.btnVIsPercorso)
        Me.Panel5.Location = New System.Drawing.Point(10, 454)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1086, 47)
        Me.Panel5.TabIndex = 715
        '
        'btnInsAllegato
        '
        Me.btnInsAllegato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInsAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsAllegato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsAllegato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsAllegato.ForeColor = System.Drawing.Color.Black
        Me.btnInsAllegato.Image = My.Resources.Resources.w10import_32px
        Me.btnInsAllegato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsAllegato.Location = New System.Drawing.Point(9, 4)
        Me.btnInsAllegato.Name = "btnInsAllegato"
        Me.btnInsAllegato.Size = New System.Drawing.Size(110, 36)
        Me.btnInsAllegato.TabIndex = 707
        Me.btnInsAllegato.Text = "Importa"
        Me.btnInsAllegato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsAllegato.UseVisualStyleBackColor = False
        '
        'btnDelAllegato
        '
        Me.btnDelAllegato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDelAllegato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelAllegato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelAllegato.ForeColor = System.Drawing.Color.Black
        Me.btnDelAllegato.Image = My.Resources.Resources.w10_trash_32px
        Me.btnDelAllegato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelAllegato.Location = New System.Drawing.Point(119, 4)
        Me.btnDelAllegato.Name = "btnDelAllegato"
        Me.btnDelAllegato.Size = New System.Drawing.Size(110, 36)
        Me.btnDelAllegato.TabIndex = 708
        Me.btnDelAllegato.Text = "Elimina"
        Me.btnDelAllegato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelAllegato.UseVisualStyleBackColor = False
        '
        'btnScansiona
        '
        Me.btnScansiona.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScansiona.BackColor = System.Drawing.Color.GhostWhite
        Me.btnScansiona.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnScansiona.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScansiona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScansiona.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScansiona.ForeColor = System.Drawing.Color.Black
        Me.btnScansiona.Image = My.Resources.Resources.w10_scanner_32px
        Me.btnScansiona.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScansiona.Location = New System.Drawing.Point(449, 4)
        Me.btnScansiona.Name = "btnScansiona"
        Me.btnScansiona.Size = New System.Drawing.Size(110, 36)
        Me.btnScansiona.TabIndex = 713
        Me.btnScansiona.Text = "Acquisisci"
        Me.btnScansiona.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScansiona.UseVisualStyleBackColor = False
        '
        'btnApriAllegato
        '
        Me.btnApriAllegato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnApriAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriAllegato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnApriAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriAllegato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriAllegato.ForeColor = System.Drawing.Color.Black
        Me.btnApriAllegato.Image = My.Resources.Resources.w10_viewallegato32
        Me.btnApriAllegato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApriAllegato.Location = New System.Drawing.Point(229, 4)
        Me.btnApriAllegato.Name = "btnApriAllegato"
        Me.btnApriAllegato.Size = New System.Drawing.Size(110, 36)
        Me.btnApriAllegato.TabIndex = 709
        Me.btnApriAllegato.Text = "Visualizza"
        Me.btnApriAllegato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnApriAllegato.UseVisualStyleBackColor = False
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
        Me.btnVIsPercorso.Location = New System.Drawing.Point(339, 4)
        Me.btnVIsPercorso.Name = "btnVIsPercorso"
        Me.btnVIsPercorso.Size = New System.Drawing.Size(110, 36)
        Me.btnVIsPercorso.TabIndex = 710
        Me.btnVIsPercorso.Text = "Cartella File"
        Me.btnVIsPercorso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVIsPercorso.UseVisualStyleBackColor = False
        '
        'GroupBox18
        '
        Me.GroupBox18.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox18.Controls.Add(Me.SplitContainer2)
        Me.GroupBox18.Location = New System.Drawing.Point(10, 12)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(1086, 436)
        Me.GroupBox18.TabIndex = 714
        Me.GroupBox18.TabStop = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Location = New System.Drawing.Point(6, 14)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgFileAllegati)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.PictureBox1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer2.Size = New System.Drawing.Size(1072, 416)
        Me.SplitContainer2.SplitterDistance = 695
        Me.SplitContainer2.TabIndex = 711
        '
        'dgFileAllegati
        '
        Me.dgFileAllegati.AllowUserToAddRows = False
        Me.dgFileAllegati.AllowUserToDeleteRows = False
        Me.dgFileAllegati.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgFileAllegati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFileAllegati.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_IDallegato, Me.col_Percorso, Me.col_NomeFile, Me.col_NomeTabella, Me.col_IDTabella, Me.col_ExpInFattPA})
        Me.dgFileAllegati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgFileAllegati.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgFileAllegati.Location = New System.Drawing.Point(0, 0)
        Me.dgFileAllegati.Name = "dgFileAllegati"
        Me.dgFileAllegati.ReadOnly = True
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle65.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle65.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle65.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle65.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle65.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle65.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgFileAllegati.RowHeadersDefaultCellStyle = DataGridViewCellStyle65
        Me.dgFileAllegati.RowHeadersVisible = False
        Me.dgFileAllegati.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgFileAllegati.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgFileAllegati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFileAllegati.Size = New System.Drawing.Size(691, 412)
        Me.dgFileAllegati.TabIndex = 1
        '
        'col_IDallegato
        '
        Me.col_IDallegato.HeaderText = "ID"
        Me.col_IDallegato.Name = "col_IDallegato"
        Me.col_IDallegato.ReadOnly = True
        Me.col_IDallegato.Visible = False
        Me.col_IDallegato.Width = 50
        '
        'col_Percorso
        '
        Me.col_Percorso.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_Percorso.HeaderText = "Percorso Cartella del File"
        Me.col_Percorso.Name = "col_Percorso"
        Me.col_Percorso.ReadOnly = True
        '
        'col_NomeFile
        '
        Me.col_NomeFile.HeaderText = "Nome File"
        Me.col_NomeFile.Name = "col_NomeFile"
        Me.col_NomeFile.ReadOnly = True
        Me.col_NomeFile.Width = 170
        '
        'col_NomeTabella
        '
        Me.col_NomeTabella.HeaderText = "Tabella"
        Me.col_NomeTabella.Name = "col_NomeTabella"
        Me.col_NomeTabella.ReadOnly = True
        Me.col_NomeTabella.Visible = False
        '
        'col_IDTabella
        '
        DataGridViewCellStyle66.NullValue = "0"
        Me.col_IDTabella.DefaultCellStyle = DataGridViewCellStyle66
        Me.col_IDTabella.HeaderText = "IDTabella"
        Me.col_IDTabella.Name = "col_IDTabella"
        Me.col_IDTabella.ReadOnly = True
        Me.col_IDTabella.Visible = False
        '
        'col_ExpInFattPA
        '
        Me.col_ExpInFattPA.HeaderText = "Esporta In Fattura Elettronica"
        Me.col_ExpInFattPA.MinimumWidth = 70
        Me.col_ExpInFattPA.Name = "col_ExpInFattPA"
        Me.col_ExpInFattPA.ReadOnly = True
        Me.col_ExpInFattPA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_ExpInFattPA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.col_ExpInFattPA.Visible = False
        Me.col_ExpInFattPA.Width = 75
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(371, 414)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(369, 412)
        Me.WebBrowser1.TabIndex = 1
        '
        'ContextTipoDoc
        '
        Me.ContextTipoDoc.BackColor = System.Drawing.SystemColors.Info
        Me.ContextTipoDoc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDDTClassicoSenzaPrezzi, Me.MnuDDTConPrezzi, Me.MnuDDT_TentataVendita, Me.MnuDDT_TentataVendita2})
        Me.ContextTipoDoc.Name = "ContextMenuAnteprima"
        Me.ContextTipoDoc.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextTipoDoc.Size = New System.Drawing.Size(272, 92)
        '
        'MnuDDTClassicoSenzaPrezzi
        '
        Me.MnuDDTClassicoSenzaPrezzi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MnuDDTClassicoSenzaPrezzi.Checked = True
        Me.MnuDDTClassicoSenzaPrezzi.CheckOnClick = True
        Me.MnuDDTClassicoSenzaPrezzi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MnuDDTClassicoSenzaPrezzi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuDDTClassicoSenzaPrezzi.ForeColor = System.Drawing.Color.Navy
        Me.MnuDDTClassicoSenzaPrezzi.Name = "MnuDDTClassicoSenzaPrezzi"
        Me.MnuDDTClassicoSenzaPrezzi.Size = New System.Drawing.Size(271, 22)
        Me.MnuDDTClassicoSenzaPrezzi.Text = "Stampa D.D.T classico (senza prezzi)"
        '
        'MnuDDTConPrezzi
        '
        Me.MnuDDTConPrezzi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MnuDDTConPrezzi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuDDTConPrezzi.ForeColor = System.Drawing.Color.Navy
        Me.MnuDDTConPrezzi.Name = "MnuDDTConPrezzi"
        Me.MnuDDTConPrezzi.Size = New System.Drawing.Size(271, 22)
        Me.MnuDDTConPrezzi.Text = "Stampa D.D.T. con prezzi"
        '
        'MnuDDT_TentataVendita
        '
        Me.MnuDDT_TentataVendita.ForeColor = System.Drawing.Color.Navy
        Me.MnuDDT_TentataVendita.Name = "MnuDDT_TentataVendita"
        Me.MnuDDT_TentataVendita.Size = New System.Drawing.Size(271, 22)
        Me.MnuDDT_TentataVendita.Text = "Stampa D.D.T. tentata vendita"
        '
        'MnuDDT_TentataVendita2
        '
        Me.MnuDDT_TentataVendita2.ForeColor = System.Drawing.Color.Navy
        Me.MnuDDT_TentataVendita2.Name = "MnuDDT_TentataVendita2"
        Me.MnuDDT_TentataVendita2.Size = New System.Drawing.Size(271, 22)
        Me.MnuDDT_TentataVendita2.Text = "Stampa D.D.T. tentata vendita Mod. 2"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'tstIDNaturaGiuridica
        '
        Me.tstIDNaturaGiuridica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tstIDNaturaGiuridica.Location = New System.Drawing.Point(497, 176)
        Me.tstIDNaturaGiuridica.Name = "tstIDNaturaGiuridica"
        Me.tstIDNaturaGiuridica.Size = New System.Drawing.Size(46, 22)
        Me.tstIDNaturaGiuridica.TabIndex = 710
        '
        'panRicerca
        '
        Me.panRicerca.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panRicerca.Controls.Add(Me.lblIDAnagrafica)
        Me.panRicerca.Controls.Add(Me.txtRicerca)
        Me.panRicerca.Controls.Add(Me.btnPrevious)
        Me.panRicerca.Controls.Add(Me.Label12)
        Me.panRicerca.Controls.Add(Me.lblNumRec)
        Me.panRicerca.Controls.Add(Me.Label34)
        Me.panRicerca.Controls.Add(Me.txtPosRec)
        Me.panRicerca.Controls.Add(Me.btnApriElencoAnagrafica)
        Me.panRicerca.Controls.Add(Me.lblRicerca)
        Me.panRicerca.Controls.Add(Me.btnFirst)
        Me.panRicerca.Controls.Add(Me.btnLast)
        Me.panRicerca.Controls.Add(Me.btnNext)
        Me.panRicerca.Location = New System.Drawing.Point(5, 4)
        Me.panRicerca.Name = "panRicerca"
        Me.panRicerca.Size = New System.Drawing.Size(1111, 76)
        Me.panRicerca.TabIndex = 763
        '
        'lblIDAnagrafica
        '
        Me.lblIDAnagrafica.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblIDAnagrafica.BackColor = System.Drawing.Color.Azure
        Me.lblIDAnagrafica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIDAnagrafica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDAnagrafica.ForeColor = System.Drawing.Color.Black
        Me.lblIDAnagrafica.Location = New System.Drawing.Point(875, 24)
        Me.lblIDAnagrafica.Name = "lblIDAnagrafica"
        Me.lblIDAnagrafica.Size = New System.Drawing.Size(79, 21)
        Me.lblIDAnagrafica.TabIndex = 733
        Me.lblIDAnagrafica.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrevious
        '
        Me.btnPrevious.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnPrevious.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPrevious.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevious.ForeColor = System.Drawing.Color.Black
        Me.btnPrevious.Image = My.Resources.Resources.w10_arrow_sort_left_25px
        Me.btnPrevious.Location = New System.Drawing.Point(302, 51)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(60, 22)
        Me.btnPrevious.TabIndex = 732
        Me.btnPrevious.UseVisualStyleBackColor = False
        '
        'lblNumRec
        '
        Me.lblNumRec.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblNumRec.BackColor = System.Drawing.Color.Azure
        Me.lblNumRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNumRec.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumRec.ForeColor = System.Drawing.Color.Black
        Me.lblNumRec.Location = New System.Drawing.Point(958, 24)
        Me.lblNumRec.Name = "lblNumRec"
        Me.lblNumRec.Size = New System.Drawing.Size(79, 21)
        Me.lblNumRec.TabIndex = 713
        Me.lblNumRec.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnApriElencoAnagrafica
        '
        Me.btnApriElencoAnagrafica.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnApriElencoAnagrafica.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriElencoAnagrafica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnApriElencoAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriElencoAnagrafica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriElencoAnagrafica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriElencoAnagrafica.ForeColor = System.Drawing.Color.Black
        Me.btnApriElencoAnagrafica.Image = My.Resources.Resources.w10_search_25px
        Me.btnApriElencoAnagrafica.Location = New System.Drawing.Point(754, 21)
        Me.btnApriElencoAnagrafica.Name = "btnApriElencoAnagrafica"
        Me.btnApriElencoAnagrafica.Size = New System.Drawing.Size(30, 30)
        Me.btnApriElencoAnagrafica.TabIndex = 76
        Me.btnApriElencoAnagrafica.UseVisualStyleBackColor = False
        '
        'btnFirst
        '
        Me.btnFirst.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnFirst.BackColor = System.Drawing.Color.GhostWhite
        Me.btnFirst.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFirst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFirst.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFirst.ForeColor = System.Drawing.Color.Black
        Me.btnFirst.Image = My.Resources.Resources.w10_arrow_skip_to_start_25px
        Me.btnFirst.Location = New System.Drawing.Point(242, 51)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(60, 22)
        Me.btnFirst.TabIndex = 731
        Me.btnFirst.UseVisualStyleBackColor = False
        '
        'btnLast
        '
        Me.btnLast.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnLast.BackColor = System.Drawing.Color.GhostWhite
        Me.btnLast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLast.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLast.ForeColor = System.Drawing.Color.Black
        Me.btnLast.Image = My.Resources.Resources.w10_arrow_end_25px
        Me.btnLast.Location = New System.Drawing.Point(520, 51)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(60, 22)
        Me.btnLast.TabIndex = 729
        Me.btnLast.UseVisualStyleBackColor = False
        '
        'btnNext
        '
        Me.btnNext.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnNext.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = My.Resources.Resources.w10_arrow_sort_right_25px
        Me.btnNext.Location = New System.Drawing.Point(460, 51)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(60, 22)
        Me.btnNext.TabIndex = 730
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.Description = "Modifica articolo associato"
        Me.DataGridViewImageColumn1.HeaderText = "Modifica"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.img_ConfigInDg
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewImageColumn1.Width = 80
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.HeaderText = "Elimina"
        Me.DataGridViewImageColumn2.Image = My.Resources.Resources.img_del_in_dg
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewImageColumn2.ToolTipText = "Elimina Articolo Associato"
        Me.DataGridViewImageColumn2.Width = 80
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel7.Location = New System.Drawing.Point(202, 112)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(712, 5)
        Me.Panel7.TabIndex = 764
        '
        'PanelBTnPanel
        '
        Me.PanelBTnPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
    End Sub
End Class
