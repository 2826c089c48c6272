Partial Class Form_Articoli
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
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
        Me.IDMovArticoli_VenditeEAcquisti.ReadOnly = True
        Me.IDMovArticoli_VenditeEAcquisti.Visible = False
        '
        'IDArticolo_VenditeEAcquisti
        '
        Me.IDArticolo_VenditeEAcquisti.DataPropertyName = "IDArticolo"
        Me.IDArticolo_VenditeEAcquisti.HeaderText = "IDArticolo"
        Me.IDArticolo_VenditeEAcquisti.Name = "IDArticolo_VenditeEAcquisti"
        Me.IDArticolo_VenditeEAcquisti.ReadOnly = True
        Me.IDArticolo_VenditeEAcquisti.Visible = False
        '
        'DataOperazione_VenditeEAcquisti
        '
        Me.DataOperazione_VenditeEAcquisti.DataPropertyName = "DataOperazione"
        DataGridViewCellStyle25.Format = "d"
        DataGridViewCellStyle25.NullValue = Nothing
        Me.DataOperazione_VenditeEAcquisti.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataOperazione_VenditeEAcquisti.HeaderText = "Data Documento"
        Me.DataOperazione_VenditeEAcquisti.Name = "DataOperazione_VenditeEAcquisti"
        Me.DataOperazione_VenditeEAcquisti.ReadOnly = True
        Me.DataOperazione_VenditeEAcquisti.Width = 80
        '
        'colDataFattAcquisto
        '
        Me.colDataFattAcquisto.DataPropertyName = "DataFattFornitore"
        Me.colDataFattAcquisto.HeaderText = "Data Doc. Acquisto"
        Me.colDataFattAcquisto.Name = "colDataFattAcquisto"
        Me.colDataFattAcquisto.ReadOnly = True
        '
        'Causale_VenditeEAcquisti
        '
        Me.Causale_VenditeEAcquisti.DataPropertyName = "Causale"
        Me.Causale_VenditeEAcquisti.HeaderText = "Causale (*)"
        Me.Causale_VenditeEAcquisti.Name = "Causale_VenditeEAcquisti"
        Me.Causale_VenditeEAcquisti.ReadOnly = True
        Me.Causale_VenditeEAcquisti.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Causale_VenditeEAcquisti.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Causale_VenditeEAcquisti.Text = "Causale"
        Me.Causale_VenditeEAcquisti.ToolTipText = "Causale"
        Me.Causale_VenditeEAcquisti.Width = 350
        '
        'IDcategorie_VenditeEAcquisti
        '
        Me.IDcategorie_VenditeEAcquisti.DataPropertyName = "IDcategorie"
        Me.IDcategorie_VenditeEAcquisti.HeaderText = "IDcategorie"
        Me.IDcategorie_VenditeEAcquisti.Name = "IDcategorie_VenditeEAcquisti"
        Me.IDcategorie_VenditeEAcquisti.ReadOnly = True
        Me.IDcategorie_VenditeEAcquisti.Visible = False
        '
        'CodiceArticolo_VenditeEAcquisti
        '
        Me.CodiceArticolo_VenditeEAcquisti.DataPropertyName = "CodiceArticolo"
        Me.CodiceArticolo_VenditeEAcquisti.HeaderText = "Cod.Articolo"
        Me.CodiceArticolo_VenditeEAcquisti.Name = "CodiceArticolo_VenditeEAcquisti"
        Me.CodiceArticolo_VenditeEAcquisti.ReadOnly = True
        Me.CodiceArticolo_VenditeEAcquisti.Visible = False
        Me.CodiceArticolo_VenditeEAcquisti.Width = 80
        '
        'categoria_VenditeEAcquisti
        '
        Me.categoria_VenditeEAcquisti.DataPropertyName = "categoria"
        Me.categoria_VenditeEAcquisti.HeaderText = "Categoria"
        Me.categoria_VenditeEAcquisti.Name = "categoria_VenditeEAcquisti"
        Me.categoria_VenditeEAcquisti.ReadOnly = True
        Me.categoria_VenditeEAcquisti.Visible = False
        Me.categoria_VenditeEAcquisti.Width = 150
        '
        'Scaricato_VenditeEAcquisti
        '
        Me.Scaricato_VenditeEAcquisti.DataPropertyName = "Scaricato"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "N2"
        DataGridViewCellStyle26.NullValue = "0"
        Me.Scaricato_VenditeEAcquisti.DefaultCellStyle = DataGridViewCellStyle26
        Me.Scaricato_VenditeEAcquisti.HeaderText = "Qtà Venduta"
        Me.Scaricato_VenditeEAcquisti.Name = "Scaricato_VenditeEAcquisti"
        Me.Scaricato_VenditeEAcquisti.ReadOnly = True
        Me.Scaricato_VenditeEAcquisti.Width = 70
        '
        'Caricato_VenditeEAcquisti
        '
        Me.Caricato_VenditeEAcquisti.DataPropertyName = "Caricato"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.NullValue = "0"
        Me.Caricato_VenditeEAcquisti.DefaultCellStyle = DataGridViewCellStyle27
        Me.Caricato_VenditeEAcquisti.HeaderText = "Qta Acquistata"
        Me.Caricato_VenditeEAcquisti.Name = "Caricato_VenditeEAcquisti"
        Me.Caricato_VenditeEAcquisti.ReadOnly = True
        Me.Caricato_VenditeEAcquisti.Width = 70
        '
        'IDAnagrafica_VenditeEAcquisti
        '
        Me.IDAnagrafica_VenditeEAcquisti.DataPropertyName = "IDAnagrafica"
        Me.IDAnagrafica_VenditeEAcquisti.HeaderText = "IDAnagrafica"
        Me.IDAnagrafica_VenditeEAcquisti.Name = "IDAnagrafica_VenditeEAcquisti"
        Me.IDAnagrafica_VenditeEAcquisti.ReadOnly = True
        Me.IDAnagrafica_VenditeEAcquisti.Visible = False
        '
        'col_PrezzoListinoVendita
        '
        Me.col_PrezzoListinoVendita.DataPropertyName = "PrezzoUnitario"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = "0"
        Me.col_PrezzoListinoVendita.DefaultCellStyle = DataGridViewCellStyle28
        Me.col_PrezzoListinoVendita.HeaderText = "Prezzo Vendita (iva escl.)"
        Me.col_PrezzoListinoVendita.Name = "col_PrezzoListinoVendita"
        Me.col_PrezzoListinoVendita.ReadOnly = True
        Me.col_PrezzoListinoVendita.Width = 110
        '
        'col_PrzAcquistoScontato_VA
        '
        Me.col_PrzAcquistoScontato_VA.DataPropertyName = "PrzAcqScontato"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_PrzAcquistoScontato_VA.DefaultCellStyle = DataGridViewCellStyle29
        Me.col_PrzAcquistoScontato_VA.HeaderText = "Prezzo Acquisto (iva escl.)"
        Me.col_PrzAcquistoScontato_VA.Name = "col_PrzAcquistoScontato_VA"
        Me.col_PrzAcquistoScontato_VA.ReadOnly = True
        Me.col_PrzAcquistoScontato_VA.Visible = False
        Me.col_PrzAcquistoScontato_VA.Width = 110
        '
        'col_Sco1
        '
        Me.col_Sco1.DataPropertyName = "Sconto1"
        Me.col_Sco1.HeaderText = "% Sc 1"
        Me.col_Sco1.Name = "col_Sco1"
        Me.col_Sco1.ReadOnly = True
        Me.col_Sco1.Width = 50
        '
        'col_Sco2
        '
        Me.col_Sco2.DataPropertyName = "Sconto2"
        Me.col_Sco2.HeaderText = "% Sc 2"
        Me.col_Sco2.Name = "col_Sco2"
        Me.col_Sco2.ReadOnly = True
        Me.col_Sco2.Width = 50
        '
        'col_Sco3
        '
        Me.col_Sco3.DataPropertyName = "Sconto3"
        Me.col_Sco3.HeaderText = "% Sc 3"
        Me.col_Sco3.Name = "col_Sco3"
        Me.col_Sco3.ReadOnly = True
        Me.col_Sco3.Width = 50
        '
        'IDRegistro_VenditeEAcquisti
        '
        Me.IDRegistro_VenditeEAcquisti.DataPropertyName = "IDRegistro"
        Me.IDRegistro_VenditeEAcquisti.HeaderText = "IDRegistro"
        Me.IDRegistro_VenditeEAcquisti.Name = "IDRegistro_VenditeEAcquisti"
        Me.IDRegistro_VenditeEAcquisti.ReadOnly = True
        Me.IDRegistro_VenditeEAcquisti.Visible = False
        '
        'AliqIva_VenditeEAcquisti
        '
        Me.AliqIva_VenditeEAcquisti.DataPropertyName = "AliqIva"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N2"
        DataGridViewCellStyle30.NullValue = "0"
        Me.AliqIva_VenditeEAcquisti.DefaultCellStyle = DataGridViewCellStyle30
        Me.AliqIva_VenditeEAcquisti.HeaderText = "Aliq.Iva"
        Me.AliqIva_VenditeEAcquisti.Name = "AliqIva_VenditeEAcquisti"
        Me.AliqIva_VenditeEAcquisti.ReadOnly = True
        Me.AliqIva_VenditeEAcquisti.Visible = False
        '
        'RagSociale_DescNominativo_VenditeEAcquisti
        '
        Me.RagSociale_DescNominativo_VenditeEAcquisti.DataPropertyName = "RagSociale_DescNominativo"
        Me.RagSociale_DescNominativo_VenditeEAcquisti.HeaderText = "Rag.Sociale/Nominativo"
        Me.RagSociale_DescNominativo_VenditeEAcquisti.Name = "RagSociale_DescNominativo_VenditeEAcquisti"
        Me.RagSociale_DescNominativo_VenditeEAcquisti.ReadOnly = True
        Me.RagSociale_DescNominativo_VenditeEAcquisti.Width = 200
        '
        'AnnoDocumento_VenditeEAcquisti
        '
        Me.AnnoDocumento_VenditeEAcquisti.DataPropertyName = "AnnoDocumento"
        Me.AnnoDocumento_VenditeEAcquisti.HeaderText = "Anno"
        Me.AnnoDocumento_VenditeEAcquisti.Name = "AnnoDocumento_VenditeEAcquisti"
        Me.AnnoDocumento_VenditeEAcquisti.ReadOnly = True
        Me.AnnoDocumento_VenditeEAcquisti.Visible = False
        '
        'IDDocumento_VenditeEAcquisti
        '
        Me.IDDocumento_VenditeEAcquisti.DataPropertyName = "IDDocumento"
        DataGridViewCellStyle31.Format = "N0"
        DataGridViewCellStyle31.NullValue = "0"
        Me.IDDocumento_VenditeEAcquisti.DefaultCellStyle = DataGridViewCellStyle31
        Me.IDDocumento_VenditeEAcquisti.HeaderText = "IDDocumento"
        Me.IDDocumento_VenditeEAcquisti.Name = "IDDocumento_VenditeEAcquisti"
        Me.IDDocumento_VenditeEAcquisti.ReadOnly = True
        Me.IDDocumento_VenditeEAcquisti.Visible = False
        '
        'IDTipoDoc_VenditeEAcquisti
        '
        Me.IDTipoDoc_VenditeEAcquisti.DataPropertyName = "IDTipoDoc"
        Me.IDTipoDoc_VenditeEAcquisti.HeaderText = "IDTipoDoc"
        Me.IDTipoDoc_VenditeEAcquisti.Name = "IDTipoDoc_VenditeEAcquisti"
        Me.IDTipoDoc_VenditeEAcquisti.ReadOnly = True
        Me.IDTipoDoc_VenditeEAcquisti.Visible = False
        '
        'IDMagazzino_VenditeEAcquisti
        '
        Me.IDMagazzino_VenditeEAcquisti.DataPropertyName = "IDMagazzino"
        Me.IDMagazzino_VenditeEAcquisti.HeaderText = "IDMagazzino"
        Me.IDMagazzino_VenditeEAcquisti.Name = "IDMagazzino_VenditeEAcquisti"
        Me.IDMagazzino_VenditeEAcquisti.ReadOnly = True
        Me.IDMagazzino_VenditeEAcquisti.Visible = False
        '
        'IDArtAssemblato_VenditeEAcquisti
        '
        Me.IDArtAssemblato_VenditeEAcquisti.DataPropertyName = "IDArtAssemblato"
        Me.IDArtAssemblato_VenditeEAcquisti.HeaderText = "IDArtAssemblato"
        Me.IDArtAssemblato_VenditeEAcquisti.Name = "IDArtAssemblato_VenditeEAcquisti"
        Me.IDArtAssemblato_VenditeEAcquisti.ReadOnly = True
        Me.IDArtAssemblato_VenditeEAcquisti.Visible = False
        '
        'IDUtente_VenditeEAcquisti
        '
        Me.IDUtente_VenditeEAcquisti.DataPropertyName = "IDUtente"
        Me.IDUtente_VenditeEAcquisti.HeaderText = "IDUtente"
        Me.IDUtente_VenditeEAcquisti.Name = "IDUtente_VenditeEAcquisti"
        Me.IDUtente_VenditeEAcquisti.ReadOnly = True
        Me.IDUtente_VenditeEAcquisti.Visible = False
        '
        'IDAliqIva_VenditeEAcquisti
        '
        Me.IDAliqIva_VenditeEAcquisti.DataPropertyName = "IDAliqIva"
        Me.IDAliqIva_VenditeEAcquisti.HeaderText = "IDAliqIva"
        Me.IDAliqIva_VenditeEAcquisti.Name = "IDAliqIva_VenditeEAcquisti"
        Me.IDAliqIva_VenditeEAcquisti.ReadOnly = True
        Me.IDAliqIva_VenditeEAcquisti.Visible = False
        '
        'PanTotaliAcquisto
        '
        Me.PanTotaliAcquisto.BackColor = System.Drawing.Color.Transparent
        Me.PanTotaliAcquisto.Controls.Add(Me.txtTotImpVend)
        Me.PanTotaliAcquisto.Controls.Add(Me.txtTotImportoAcq)
        Me.PanTotaliAcquisto.Controls.Add(Me.txtTotAcquistato)
        Me.PanTotaliAcquisto.Controls.Add(Me.txtTotvenduto)
        Me.PanTotaliAcquisto.Controls.Add(Me.panVenduto)
        Me.PanTotaliAcquisto.Controls.Add(Me.panAcquistato)
        Me.PanTotaliAcquisto.Location = New System.Drawing.Point(244, 403)
        Me.PanTotaliAcquisto.Name = "PanTotaliAcquisto"
        Me.PanTotaliAcquisto.Size = New System.Drawing.Size(593, 40)
        Me.PanTotaliAcquisto.TabIndex = 999
        '
        'txtTotImpVend
        '
        Me.txtTotImpVend.Location = New System.Drawing.Point(154, 17)
        Me.txtTotImpVend.Name = "txtTotImpVend"
        Me.txtTotImpVend.ReadOnly = True
        Me.txtTotImpVend.Size = New System.Drawing.Size(120, 22)
        Me.txtTotImpVend.TabIndex = 999
        Me.txtTotImpVend.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotImportoAcq
        '
        Me.txtTotImportoAcq.Location = New System.Drawing.Point(434, 17)
        Me.txtTotImportoAcq.Name = "txtTotImportoAcq"
        Me.txtTotImportoAcq.ReadOnly = True
        Me.txtTotImportoAcq.Size = New System.Drawing.Size(120, 22)
        Me.txtTotImportoAcq.TabIndex = 999
        Me.txtTotImportoAcq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAcquistato
        '
        Me.txtTotAcquistato.Location = New System.Drawing.Point(324, 17)
        Me.txtTotAcquistato.Name = "txtTotAcquistato"
        Me.txtTotAcquistato.ReadOnly = True
        Me.txtTotAcquistato.Size = New System.Drawing.Size(100, 22)
        Me.txtTotAcquistato.TabIndex = 999
        Me.txtTotAcquistato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotvenduto
        '
        Me.txtTotvenduto.Location = New System.Drawing.Point(45, 17)
        Me.txtTotvenduto.Name = "txtTotvenduto"
        Me.txtTotvenduto.ReadOnly = True
        Me.txtTotvenduto.Size = New System.Drawing.Size(100, 22)
        Me.txtTotvenduto.TabIndex = 999
        Me.txtTotvenduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'panVenduto
        '
        Me.panVenduto.BackColor = System.Drawing.Color.Transparent
        Me.panVenduto.Controls.Add(Me.Label12)
        Me.panVenduto.Controls.Add(Me.Label26)
        Me.panVenduto.Location = New System.Drawing.Point(31, 0)
        Me.panVenduto.Name = "panVenduto"
        Me.panVenduto.Size = New System.Drawing.Size(269, 40)
        Me.panVenduto.TabIndex = 999
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(19, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 13)
        Me.Label12.TabIndex = 999
        Me.Label12.Text = "Tot. Q.tà venduta"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(144, 1)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(66, 13)
        Me.Label26.TabIndex = 999
        Me.Label26.Text = "Tot.Importo"
        '
        'panAcquistato
        '
        Me.panAcquistato.BackColor = System.Drawing.Color.Transparent
        Me.panAcquistato.Controls.Add(Me.Label17)
        Me.panAcquistato.Controls.Add(Me.Label13)
        Me.panAcquistato.Location = New System.Drawing.Point(306, 0)
        Me.panAcquistato.Name = "panAcquistato"
        Me.panAcquistato.Size = New System.Drawing.Size(265, 40)
        Me.panAcquistato.TabIndex = 999
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(158, 1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 13)
        Me.Label17.TabIndex = 999
        Me.Label17.Text = "Tot.Importo"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(23, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 13)
        Me.Label13.TabIndex = 999
        Me.Label13.Text = "Tot. Q.tà acquistata"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox4.Controls.Add(Me.opzEDGiornoCorr)
        Me.GroupBox4.Controls.Add(Me.opzEDMeseCorrente)
        Me.GroupBox4.Controls.Add(Me.opzEDFinoAdOggi)
        Me.GroupBox4.Controls.Add(Me.panED_DataRicerca)
        Me.GroupBox4.Controls.Add(Me.opzEDCercaPerDate)
        Me.GroupBox4.Location = New System.Drawing.Point(416, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(745, 58)
        Me.GroupBox4.TabIndex = 1000
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Filtra Periodo"
        '
        'opzEDGiornoCorr
        '
        Me.opzEDGiornoCorr.AutoSize = True
        Me.opzEDGiornoCorr.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzEDGiornoCorr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.opzEDGiornoCorr.Checked = True
        Me.opzEDGiornoCorr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzEDGiornoCorr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzEDGiornoCorr.ForeColor = System.Drawing.Color.White
        Me.opzEDGiornoCorr.Location = New System.Drawing.Point(17, 31)
        Me.opzEDGiornoCorr.Name = "opzEDGiornoCorr"
        Me.opzEDGiornoCorr.Size = New System.Drawing.Size(98, 17)
        Me.opzEDGiornoCorr.TabIndex = 999
        Me.opzEDGiornoCorr.TabStop = True
        Me.opzEDGiornoCorr.Text = "Giorno corrente"
        Me.opzEDGiornoCorr.UseVisualStyleBackColor = False
        '
        'opzEDMeseCorrente
        '
        Me.opzEDMeseCorrente.AutoSize = True
        Me.opzEDMeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzEDMeseCorrente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzEDMeseCorrente.Location = New System.Drawing.Point(211, 31)
        Me.opzEDMeseCorrente.Name = "opzEDMeseCorrente"
        Me.opzEDMeseCorrente.Size = New System.Drawing.Size(93, 17)
        Me.opzEDMeseCorrente.TabIndex = 999
        Me.opzEDMeseCorrente.Text = "Mese corrente"
        Me.opzEDMeseCorrente.UseVisualStyleBackColor = True
        '
        'opzEDFinoAdOggi
        '
        Me.opzEDFinoAdOggi.AutoSize = True
        Me.opzEDFinoAdOggi.BackColor = System.Drawing.Color.Transparent
        Me.opzEDFinoAdOggi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzEDFinoAdOggi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzEDFinoAdOggi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzEDFinoAdOggi.Location = New System.Drawing.Point(121, 31)
        Me.opzEDFinoAdOggi.Name = "opzEDFinoAdOggi"
        Me.opzEDFinoAdOggi.Size = New System.Drawing.Size(85, 17)
        Me.opzEDFinoAdOggi.TabIndex = 999
        Me.opzEDFinoAdOggi.Text = "Fino ad Oggi"
        Me.opzEDFinoAdOggi.UseVisualStyleBackColor = False
        '
        'panED_DataRicerca
        '
        Me.panED_DataRicerca.Controls.Add(Me.Label66)
        Me.panED_DataRicerca.Controls.Add(Me.Label67)
        Me.panED_DataRicerca.Controls.Add(Me.ED_DataFine)
        Me.panED_DataRicerca.Controls.Add(Me.ED_DataInizio)
        Me.panED_DataRicerca.Location = New System.Drawing.Point(405, 13)
        Me.panED_DataRicerca.Name = "panED_DataRicerca"
        Me.panED_DataRicerca.Size = New System.Drawing.Size(216, 40)
        Me.panED_DataRicerca.TabIndex = 999
        Me.panED_DataRicerca.Visible = False
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.PapayaWhip
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Location = New System.Drawing.Point(115, 2)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(96, 15)
        Me.Label66.TabIndex = 999
        Me.Label66.Text = "Data Fine"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.PapayaWhip
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Location = New System.Drawing.Point(4, 2)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(96, 15)
        Me.Label67.TabIndex = 999
        Me.Label67.Text = "Data Inizio"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ED_DataFine
        '
        Me.ED_DataFine.CalendarFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ED_DataFine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ED_DataFine.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ED_DataFine.Location = New System.Drawing.Point(115, 17)
        Me.ED_DataFine.Name = "ED_DataFine"
        Me.ED_DataFine.Size = New System.Drawing.Size(96, 20)
        Me.ED_DataFine.TabIndex = 999
        '
        'ED_DataInizio
        '
        Me.ED_DataInizio.CalendarFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ED_DataInizio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ED_DataInizio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ED_DataInizio.Location = New System.Drawing.Point(4, 17)
        Me.ED_DataInizio.Name = "ED_DataInizio"
        Me.ED_DataInizio.Size = New System.Drawing.Size(96, 20)
        Me.ED_DataInizio.TabIndex = 999
        '
        'opzEDCercaPerDate
        '
        Me.opzEDCercaPerDate.AutoSize = True
        Me.opzEDCercaPerDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzEDCercaPerDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzEDCercaPerDate.Location = New System.Drawing.Point(310, 31)
        Me.opzEDCercaPerDate.Name = "opzEDCercaPerDate"
        Me.opzEDCercaPerDate.Size = New System.Drawing.Size(97, 17)
        Me.opzEDCercaPerDate.TabIndex = 999
        Me.opzEDCercaPerDate.Text = "Cerca per Date"
        Me.opzEDCercaPerDate.UseVisualStyleBackColor = True
        '
        'chkMostraIvatiSkVenditeEAcq
        '
        Me.chkMostraIvatiSkVenditeEAcq.AutoSize = True
        Me.chkMostraIvatiSkVenditeEAcq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMostraIvatiSkVenditeEAcq.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMostraIvatiSkVenditeEAcq.ForeColor = System.Drawing.Color.Navy
        Me.chkMostraIvatiSkVenditeEAcq.Location = New System.Drawing.Point(871, 542)
        Me.chkMostraIvatiSkVenditeEAcq.Name = "chkMostraIvatiSkVenditeEAcq"
        Me.chkMostraIvatiSkVenditeEAcq.Size = New System.Drawing.Size(121, 17)
        Me.chkMostraIvatiSkVenditeEAcq.TabIndex = 999
        Me.chkMostraIvatiSkVenditeEAcq.Text = "Mostra Prezzi Ivati"
        Me.chkMostraIvatiSkVenditeEAcq.UseVisualStyleBackColor = True
        '
        'gruppoFiltraVendite
        '
        Me.gruppoFiltraVendite.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gruppoFiltraVendite.Controls.Add(Me.opzTutto)
        Me.gruppoFiltraVendite.Controls.Add(Me.opzAcquistato)
        Me.gruppoFiltraVendite.Controls.Add(Me.opzVenduto)
        Me.gruppoFiltraVendite.Location = New System.Drawing.Point(10, 6)
        Me.gruppoFiltraVendite.Name = "gruppoFiltraVendite"
        Me.gruppoFiltraVendite.Size = New System.Drawing.Size(400, 58)
        Me.gruppoFiltraVendite.TabIndex = 999
        Me.gruppoFiltraVendite.TabStop = False
        Me.gruppoFiltraVendite.Text = "Filtra per movimentazione"
        '
        'opzTutto
        '
        Me.opzTutto.AutoSize = True
        Me.opzTutto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzTutto.Location = New System.Drawing.Point(287, 31)
        Me.opzTutto.Name = "opzTutto"
        Me.opzTutto.Size = New System.Drawing.Size(105, 17)
        Me.opzTutto.TabIndex = 999
        Me.opzTutto.Text = "Visualizza Tutto"
        Me.opzTutto.UseVisualStyleBackColor = True
        '
        'opzAcquistato
        '
        Me.opzAcquistato.AutoSize = True
        Me.opzAcquistato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAcquistato.Location = New System.Drawing.Point(143, 31)
        Me.opzAcquistato.Name = "opzAcquistato"
        Me.opzAcquistato.Size = New System.Drawing.Size(132, 17)
        Me.opzAcquistato.TabIndex = 999
        Me.opzAcquistato.Text = "Acquistato / Caricato"
        Me.opzAcquistato.UseVisualStyleBackColor = True
        '
        'opzVenduto
        '
        Me.opzVenduto.AutoSize = True
        Me.opzVenduto.Checked = True
        Me.opzVenduto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzVenduto.Location = New System.Drawing.Point(6, 31)
        Me.opzVenduto.Name = "opzVenduto"
        Me.opzVenduto.Size = New System.Drawing.Size(125, 17)
        Me.opzVenduto.TabIndex = 999
        Me.opzVenduto.TabStop = True
        Me.opzVenduto.Text = "Venduto / Scaricato"
        Me.opzVenduto.UseVisualStyleBackColor = True
        '
        'TabProduzione
        '
        Me.TabProduzione.Controls.Add(Me.Panel7)
        Me.TabProduzione.Location = New System.Drawing.Point(4, 22)
        Me.TabProduzione.Name = "TabProduzione"
        Me.TabProduzione.Padding = New System.Windows.Forms.Padding(3)
        Me.TabProduzione.Size = New System.Drawing.Size(1178, 538)
        Me.TabProduzione.TabIndex = 999
        Me.TabProduzione.Text = "COMPONENTI ARTICOLO"
        Me.TabProduzione.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.btnMovimSerialiLotti)
        Me.Panel7.Controls.Add(Me.opzScaricaInProdElemSeriali)
        Me.Panel7.Controls.Add(Me.Label75)
        Me.Panel7.Controls.Add(Me.txtTotQtaDisp)
        Me.Panel7.Controls.Add(Me.Label74)
        Me.Panel7.Controls.Add(Me.txtTotQtaMancante)
        Me.Panel7.Controls.Add(Me.Label71)
        Me.Panel7.Controls.Add(Me.txtTotCostiAggiuntiviProduzione)
        Me.Panel7.Controls.Add(Me.Label69)
        Me.Panel7.Controls.Add(Me.txtTotCostiArticoliProduzione)
        Me.Panel7.Controls.Add(Me.Label68)
        Me.Panel7.Controls.Add(Me.txtTotQtaRichiesta)
        Me.Panel7.Controls.Add(Me.Label38)
        Me.Panel7.Controls.Add(Me.txtTotImportoNC)
        Me.Panel7.Controls.Add(Me.btnAggCostoProdFinale)
        Me.Panel7.Controls.Add(Me.btnInsServizi)
        Me.Panel7.Controls.Add(Me.txtDgModifica)
        Me.Panel7.Controls.Add(Me.TextBox2)
        Me.Panel7.Controls.Add(Me.Panel9)
        Me.Panel7.Controls.Add(Me.panProduzione)
        Me.Panel7.Controls.Add(Me.btnVisualizzaElementi)
        Me.Panel7.Controls.Add(Me.opzProdottoSfuso)
        Me.Panel7.Controls.Add(Me.Label36)
        Me.Panel7.Controls.Add(Me.txtTotIvatoNC)
        Me.Panel7.Controls.Add(Me.Label37)
        Me.Panel7.Controls.Add(Me.txtTotIVANC)
        Me.Panel7.Controls.Add(Me.btnEliminaComp)
        Me.Panel7.Controls.Add(Me.btnRicalcola)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1172, 532)
        Me.Panel7.TabIndex = 999
        '
        'btnMovimSerialiLotti
        '
        Me.btnMovimSerialiLotti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnMovimSerialiLotti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMovimSerialiLotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMovimSerialiLotti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMovimSerialiLotti.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMovimSerialiLotti.ForeColor = System.Drawing.Color.Black
        Me.btnMovimSerialiLotti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMovimSerialiLotti.Location = New System.Drawing.Point(33, 198)
        Me.btnMovimSerialiLotti.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnMovimSerialiLotti.Name = "btnMovimSerialiLotti"
        Me.btnMovimSerialiLotti.Size = New System.Drawing.Size(117, 38)
        Me.btnMovimSerialiLotti.TabIndex = 999
        Me.btnMovimSerialiLotti.Text = "Movimenti Articolo Prodotto"
        Me.btnMovimSerialiLotti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMovimSerialiLotti.UseVisualStyleBackColor = False
        '
        'opzScaricaInProdElemSeriali
        '
        Me.opzScaricaInProdElemSeriali.AutoSize = True
        Me.opzScaricaInProdElemSeriali.Checked = True
        Me.opzScaricaInProdElemSeriali.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzScaricaInProdElemSeriali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzScaricaInProdElemSeriali.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzScaricaInProdElemSeriali.ForeColor = System.Drawing.Color.Black
        Me.opzScaricaInProdElemSeriali.Location = New System.Drawing.Point(612, 421)
        Me.opzScaricaInProdElemSeriali.Name = "opzScaricaInProdElemSeriali"
        Me.opzScaricaInProdElemSeriali.Size = New System.Drawing.Size(294, 17)
        Me.opzScaricaInProdElemSeriali.TabIndex = 999
        Me.opzScaricaInProdElemSeriali.Text = "Scarica singolarmente componenti  con num. Seriale"
        Me.opzScaricaInProdElemSeriali.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(330, 299)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(78, 13)
        Me.Label75.TabIndex = 999
        Me.Label75.Text = " Tot. Qtà Disp."
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtTotQtaDisp
        '
        Me.txtTotQtaDisp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTotQtaDisp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotQtaDisp.ForeColor = System.Drawing.Color.DarkRed
        Me.txtTotQtaDisp.Location = New System.Drawing.Point(333, 314)
        Me.txtTotQtaDisp.Name = "txtTotQtaDisp"
        Me.txtTotQtaDisp.ReadOnly = True
        Me.txtTotQtaDisp.Size = New System.Drawing.Size(99, 22)
        Me.txtTotQtaDisp.TabIndex = 999
        Me.txtTotQtaDisp.Text = "0"
        Me.txtTotQtaDisp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(436, 299)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(103, 13)
        Me.Label74.TabIndex = 999
        Me.Label74.Text = " Tot. Qtà Mancante"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtTotQtaMancante
        '
        Me.txtTotQtaMancante.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTotQtaMancante.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotQtaMancante.ForeColor = System.Drawing.Color.DarkRed
        Me.txtTotQtaMancante.Location = New System.Drawing.Point(439, 314)
        Me.txtTotQtaMancante.Name = "txtTotQtaMancante"
        Me.txtTotQtaMancante.ReadOnly = True
        Me.txtTotQtaMancante.Size = New System.Drawing.Size(99, 22)
        Me.txtTotQtaMancante.TabIndex = 999
        Me.txtTotQtaMancante.Text = "0"
        Me.txtTotQtaMancante.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(565, 299)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(93, 13)
        Me.Label71.TabIndex = 999
        Me.Label71.Text = " Tot. Costi Comp."
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtTotCostiAggiuntiviProduzione
        '
        Me.txtTotCostiAggiuntiviProduzione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTotCostiAggiuntiviProduzione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotCostiAggiuntiviProduzione.ForeColor = System.Drawing.Color.DarkRed
        Me.txtTotCostiAggiuntiviProduzione.Location = New System.Drawing.Point(677, 315)
        Me.txtTotCostiAggiuntiviProduzione.Name = "txtTotCostiAggiuntiviProduzione"
        Me.txtTotCostiAggiuntiviProduzione.ReadOnly = True
        Me.txtTotCostiAggiuntiviProduzione.Size = New System.Drawing.Size(103, 22)
        Me.txtTotCostiAggiuntiviProduzione.TabIndex = 999
        Me.txtTotCostiAggiuntiviProduzione.Text = "0"
        Me.txtTotCostiAggiuntiviProduzione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(679, 299)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(93, 13)
        Me.Label69.TabIndex = 999
        Me.Label69.Text = " Tot. Costi/Servizi"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtTotCostiArticoliProduzione
        '
        Me.txtTotCostiArticoliProduzione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTotCostiArticoliProduzione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotCostiArticoliProduzione.ForeColor = System.Drawing.Color.DarkRed
        Me.txtTotCostiArticoliProduzione.Location = New System.Drawing.Point(568, 315)
        Me.txtTotCostiArticoliProduzione.Name = "txtTotCostiArticoliProduzione"
        Me.txtTotCostiArticoliProduzione.ReadOnly = True
        Me.txtTotCostiArticoliProduzione.Size = New System.Drawing.Size(103, 22)
        Me.txtTotCostiArticoliProduzione.TabIndex = 999
        Me.txtTotCostiArticoliProduzione.Text = "0"
        Me.txtTotCostiArticoliProduzione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(225, 299)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(95, 13)
        Me.Label68.TabIndex = 999
        Me.Label68.Text = " Tot. Qtà richiesta"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtTotQtaRichiesta
        '
        Me.txtTotQtaRichiesta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTotQtaRichiesta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotQtaRichiesta.ForeColor = System.Drawing.Color.DarkRed
        Me.txtTotQtaRichiesta.Location = New System.Drawing.Point(228, 314)
        Me.txtTotQtaRichiesta.Name = "txtTotQtaRichiesta"
        Me.txtTotQtaRichiesta.ReadOnly = True
        Me.txtTotQtaRichiesta.Size = New System.Drawing.Size(99, 22)
        Me.txtTotQtaRichiesta.TabIndex = 999
        Me.txtTotQtaRichiesta.Text = "0"
        Me.txtTotQtaRichiesta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(789, 299)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(98, 13)
        Me.Label38.TabIndex = 999
        Me.Label38.Text = " Totale Imponibile"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtTotImportoNC
        '
        Me.txtTotImportoNC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTotImportoNC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotImportoNC.ForeColor = System.Drawing.Color.DarkRed
        Me.txtTotImportoNC.Location = New System.Drawing.Point(788, 314)
        Me.txtTotImportoNC.Name = "txtTotImportoNC"
        Me.txtTotImportoNC.ReadOnly = True
        Me.txtTotImportoNC.Size = New System.Drawing.Size(103, 22)
        Me.txtTotImportoNC.TabIndex = 999
        Me.txtTotImportoNC.Text = "0"
        Me.txtTotImportoNC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAggCostoProdFinale
        '
        Me.btnAggCostoProdFinale.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggCostoProdFinale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAggCostoProdFinale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggCostoProdFinale.Enabled = False
        Me.btnAggCostoProdFinale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggCostoProdFinale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggCostoProdFinale.ForeColor = System.Drawing.Color.Black
        Me.btnAggCostoProdFinale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAggCostoProdFinale.Location = New System.Drawing.Point(26, 372)
        Me.btnAggCostoProdFinale.Name = "btnAggCostoProdFinale"
        Me.btnAggCostoProdFinale.Size = New System.Drawing.Size(117, 38)
        Me.btnAggCostoProdFinale.TabIndex = 999
        Me.btnAggCostoProdFinale.Text = "Aggiorna costo prodotto finale"
        Me.btnAggCostoProdFinale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggCostoProdFinale.UseVisualStyleBackColor = False
        '
        'btnInsServizi
        '
        Me.btnInsServizi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsServizi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsServizi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsServizi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsServizi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsServizi.ForeColor = System.Drawing.Color.Black
        Me.btnInsServizi.Image = My.Resources.Resources.w10_add_25px
        Me.btnInsServizi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsServizi.Location = New System.Drawing.Point(33, 112)
        Me.btnInsServizi.Name = "btnInsServizi"
        Me.btnInsServizi.Size = New System.Drawing.Size(117, 38)
        Me.btnInsServizi.TabIndex = 999
        Me.btnInsServizi.Text = "Aggiungi Costi/Servizi"
        Me.btnInsServizi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsServizi.UseVisualStyleBackColor = False
        '
        'txtDgModifica
        '
        Me.txtDgModifica.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtDgModifica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDgModifica.Location = New System.Drawing.Point(54, 40)
        Me.txtDgModifica.Name = "txtDgModifica"
        Me.txtDgModifica.Size = New System.Drawing.Size(59, 22)
        Me.txtDgModifica.TabIndex = 999
        Me.txtDgModifica.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.TextBox2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(54, 13)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(59, 22)
        Me.TextBox2.TabIndex = 999
        Me.TextBox2.Visible = False
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.dgElementiArtAss)
        Me.Panel9.Controls.Add(Me.lblElementi)
        Me.Panel9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(155, 13)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(739, 282)
        Me.Panel9.TabIndex = 999
        '
        'dgElementiArtAss
        '
        Me.dgElementiArtAss.AllowUserToAddRows = False
        Me.dgElementiArtAss.AllowUserToDeleteRows = False
        Me.dgElementiArtAss.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgElementiArtAss.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElementiArtAss.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.IDArticolo, Me.IDArtProd, Me.CodArticoloProd, Me.DescrizioneProd, Me.Quantità, Me.PrezzoFornitore, Me.PrzIvato, Me.IDCodiceIva, Me.IDTipoConto, Me.QtaDisponibile, Me.QtaDaOrdinare, Me.IDCategoriaProd, Me.IDTipologia, Me.Fornitore})
        Me.dgElementiArtAss.Location = New System.Drawing.Point(3, 26)
        Me.dgElementiArtAss.MultiSelect = False
        Me.dgElementiArtAss.Name = "dgElementiArtAss"
        Me.dgElementiArtAss.RowHeadersVisible = False
        Me.dgElementiArtAss.RowHeadersWidth = 20
        Me.dgElementiArtAss.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgElementiArtAss.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgElementiArtAss.RowTemplate.Height = 18
        Me.dgElementiArtAss.Size = New System.Drawing.Size(733, 254)
        Me.dgElementiArtAss.TabIndex = 999
        '
        'ID
        '
        DataGridViewCellStyle32.Format = "N1"
        DataGridViewCellStyle32.NullValue = "0"
        Me.ID.DefaultCellStyle = DataGridViewCellStyle32
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 40
        '
        'IDArticolo
        '
        Me.IDArticolo.HeaderText = "IDArticolo"
        Me.IDArticolo.Name = "IDArticolo"
        Me.IDArticolo.ReadOnly = True
        Me.IDArticolo.Visible = False
        '
        'IDArtProd
        '
        Me.IDArtProd.HeaderText = "IDArtProd"
        Me.IDArtProd.Name = "IDArtProd"
        Me.IDArtProd.ReadOnly = True
        Me.IDArtProd.Visible = False
        '
        'CodArticoloProd
        '
        Me.CodArticoloProd.HeaderText = "CodArticolo"
        Me.CodArticoloProd.Name = "CodArticoloProd"
        Me.CodArticoloProd.ReadOnly = True
        Me.CodArticoloProd.Width = 80
        '
        'DescrizioneProd
        '
        Me.DescrizioneProd.HeaderText = "Descrizione"
        Me.DescrizioneProd.Name = "DescrizioneProd"
        Me.DescrizioneProd.ReadOnly = True
        Me.DescrizioneProd.Width = 300
        '
        'Quantità
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "N2"
        DataGridViewCellStyle33.NullValue = "0"
        Me.Quantità.DefaultCellStyle = DataGridViewCellStyle33
        Me.Quantità.HeaderText = "Qtà  per prod,"
        Me.Quantità.Name = "Quantità"
        '
        'PrezzoFornitore
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "N3"
        DataGridViewCellStyle34.NullValue = "0"
        Me.PrezzoFornitore.DefaultCellStyle = DataGridViewCellStyle34
        Me.PrezzoFornitore.HeaderText = "Prz. Iva escl."
        Me.PrezzoFornitore.Name = "PrezzoFornitore"
        Me.PrezzoFornitore.ReadOnly = True
        '
        'PrzIvato
        '
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "N3"
        DataGridViewCellStyle35.NullValue = "0"
        Me.PrzIvato.DefaultCellStyle = DataGridViewCellStyle35
        Me.PrzIvato.HeaderText = "Prz. Ivato"
        Me.PrzIvato.Name = "PrzIvato"
        Me.PrzIvato.ReadOnly = True
        Me.PrzIvato.Visible = False
        Me.PrzIvato.Width = 110
        '
        'IDCodiceIva
        '
        Me.IDCodiceIva.HeaderText = "IDCodiceIva"
        Me.IDCodiceIva.Name = "IDCodiceIva"
        Me.IDCodiceIva.ReadOnly = True
        Me.IDCodiceIva.Visible = False
        '
        'IDTipoConto
        '
        DataGridViewCellStyle36.NullValue = "0"
        Me.IDTipoConto.DefaultCellStyle = DataGridViewCellStyle36
        Me.IDTipoConto.HeaderText = "IDTipoConto"
        Me.IDTipoConto.Name = "IDTipoConto"
        Me.IDTipoConto.ReadOnly = True
        Me.IDTipoConto.Visible = False
        '
        'QtaDisponibile
        '
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle37.Format = "N1"
        DataGridViewCellStyle37.NullValue = "0"
        Me.QtaDisponibile.DefaultCellStyle = DataGridViewCellStyle37
        Me.QtaDisponibile.HeaderText = "Qta Disp."
        Me.QtaDisponibile.Name = "QtaDisponibile"
        Me.QtaDisponibile.ReadOnly = True
        Me.QtaDisponibile.Width = 60
        '
        'QtaDaOrdinare
        '
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle38.Format = "N1"
        DataGridViewCellStyle38.NullValue = "0"
        Me.QtaDaOrdinare.DefaultCellStyle = DataGridViewCellStyle38
        Me.QtaDaOrdinare.HeaderText = "Qtà da Ordinare"
        Me.QtaDaOrdinare.Name = "QtaDaOrdinare"
        Me.QtaDaOrdinare.ReadOnly = True
        Me.QtaDaOrdinare.Width = 60
        '
        'IDCategoriaProd
        '
        Me.IDCategoriaProd.HeaderText = "IDCategoria"
        Me.IDCategoriaProd.Name = "IDCategoriaProd"
        Me.IDCategoriaProd.Visible = False
        '
        'IDTipologia
        '
        Me.IDTipologia.HeaderText = "IDTipologia"
        Me.IDTipologia.Name = "IDTipologia"
        Me.IDTipologia.Visible = False
        '
        'Fornitore
        '
        Me.Fornitore.HeaderText = "Fornitore"
        Me.Fornitore.Name = "Fornitore"
        Me.Fornitore.Visible = False
        Me.Fornitore.Width = 140
        '
        'lblElementi
        '
        Me.lblElementi.AutoSize = True
        Me.lblElementi.BackColor = System.Drawing.Color.Transparent
        Me.lblElementi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblElementi.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElementi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblElementi.Location = New System.Drawing.Point(8, 8)
        Me.lblElementi.Name = "lblElementi"
        Me.lblElementi.Size = New System.Drawing.Size(210, 15)
        Me.lblElementi.TabIndex = 999
        Me.lblElementi.Text = "ELENCO ARTICOLI PER PRODUZIONE"
        Me.lblElementi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panProduzione
        '
        Me.panProduzione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panProduzione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panProduzione.Controls.Add(Me.Panel15)
        Me.panProduzione.Controls.Add(Me.btnSelMagArtComp)
        Me.panProduzione.Controls.Add(Me.cmbMagArtComposti)
        Me.panProduzione.Controls.Add(Me.Label10)
        Me.panProduzione.Controls.Add(Me.Label72)
        Me.panProduzione.Controls.Add(Me.txtQtaDaProdurre)
        Me.panProduzione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panProduzione.Location = New System.Drawing.Point(155, 343)
        Me.panProduzione.Name = "panProduzione"
        Me.panProduzione.Size = New System.Drawing.Size(739, 70)
        Me.panProduzione.TabIndex = 999
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.SystemColors.Info
        Me.Panel15.Controls.Add(Me.btnStampaDistinta)
        Me.Panel15.Controls.Add(Me.Label73)
        Me.Panel15.Controls.Add(Me.btnQtaDaProdurre)
        Me.Panel15.Location = New System.Drawing.Point(455, 4)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(268, 61)
        Me.Panel15.TabIndex = 999
        '
        'btnStampaDistinta
        '
        Me.btnStampaDistinta.BackColor = System.Drawing.Color.GhostWhite
        Me.btnStampaDistinta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStampaDistinta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStampaDistinta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStampaDistinta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampaDistinta.ForeColor = System.Drawing.Color.Black
        Me.btnStampaDistinta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampaDistinta.Location = New System.Drawing.Point(57, 31)
        Me.btnStampaDistinta.Name = "btnStampaDistinta"
        Me.btnStampaDistinta.Size = New System.Drawing.Size(175, 28)
        Me.btnStampaDistinta.TabIndex = 999
        Me.btnStampaDistinta.Text = "Stampa Distinta Produzione"
        Me.btnStampaDistinta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampaDistinta.UseVisualStyleBackColor = False
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(3, 3)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(40, 13)
        Me.Label73.TabIndex = 999
        Me.Label73.Text = "Azioni"
        '
        'btnQtaDaProdurre
        '
        Me.btnQtaDaProdurre.BackColor = System.Drawing.Color.GhostWhite
        Me.btnQtaDaProdurre.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnQtaDaProdurre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnQtaDaProdurre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQtaDaProdurre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQtaDaProdurre.ForeColor = System.Drawing.Color.Black
        Me.btnQtaDaProdurre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQtaDaProdurre.Location = New System.Drawing.Point(57, 1)
        Me.btnQtaDaProdurre.Name = "btnQtaDaProdurre"
        Me.btnQtaDaProdurre.Size = New System.Drawing.Size(175, 28)
        Me.btnQtaDaProdurre.TabIndex = 999
        Me.btnQtaDaProdurre.Text = "Produci Articolo"
        Me.btnQtaDaProdurre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQtaDaProdurre.UseVisualStyleBackColor = False
        '
        'btnSelMagArtComp
        '
        Me.btnSelMagArtComp.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSelMagArtComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelMagArtComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelMagArtComp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelMagArtComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelMagArtComp.Image = My.Resources.Resources.w10_search_25px
        Me.btnSelMagArtComp.Location = New System.Drawing.Point(413, 8)
        Me.btnSelMagArtComp.Name = "btnSelMagArtComp"
        Me.btnSelMagArtComp.Size = New System.Drawing.Size(30, 30)
        Me.btnSelMagArtComp.TabIndex = 999
        Me.btnSelMagArtComp.TabStop = False
        Me.btnSelMagArtComp.UseVisualStyleBackColor = False
        '
        'cmbMagArtComposti
        '
        Me.cmbMagArtComposti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagArtComposti.DisplayMember = "IDMagazzino"
        Me.cmbMagArtComposti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagArtComposti.FormattingEnabled = True
        Me.cmbMagArtComposti.Location = New System.Drawing.Point(123, 14)
        Me.cmbMagArtComposti.Name = "cmbMagArtComposti"
        Me.cmbMagArtComposti.Size = New System.Drawing.Size(284, 21)
        Me.cmbMagArtComposti.TabIndex = 999
        Me.cmbMagArtComposti.ValueMember = "IDMagazzino"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(51, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 999
        Me.Label10.Text = "Magazzino:"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label72.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(256, 48)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(96, 13)
        Me.Label72.TabIndex = 999
        Me.Label72.Text = "Q.tà da Produrre:"
        '
        'txtQtaDaProdurre
        '
        Me.txtQtaDaProdurre.Location = New System.Drawing.Point(358, 43)
        Me.txtQtaDaProdurre.Name = "txtQtaDaProdurre"
        Me.txtQtaDaProdurre.Size = New System.Drawing.Size(49, 22)
        Me.txtQtaDaProdurre.TabIndex = 999
        Me.txtQtaDaProdurre.Text = "1"
        Me.txtQtaDaProdurre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnVisualizzaElementi
        '
        Me.btnVisualizzaElementi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVisualizzaElementi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisualizzaElementi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVisualizzaElementi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisualizzaElementi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisualizzaElementi.ForeColor = System.Drawing.Color.Black
        Me.btnVisualizzaElementi.Image = My.Resources.Resources.w10_list_25px
        Me.btnVisualizzaElementi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVisualizzaElementi.Location = New System.Drawing.Point(33, 69)
        Me.btnVisualizzaElementi.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnVisualizzaElementi.Name = "btnVisualizzaElementi"
        Me.btnVisualizzaElementi.Size = New System.Drawing.Size(117, 38)
        Me.btnVisualizzaElementi.TabIndex = 999
        Me.btnVisualizzaElementi.Text = "Elenco" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "componenti"
        Me.btnVisualizzaElementi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVisualizzaElementi.UseVisualStyleBackColor = False
        '
        'opzProdottoSfuso
        '
        Me.opzProdottoSfuso.AutoSize = True
        Me.opzProdottoSfuso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzProdottoSfuso.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzProdottoSfuso.Location = New System.Drawing.Point(34, 354)
        Me.opzProdottoSfuso.Name = "opzProdottoSfuso"
        Me.opzProdottoSfuso.Size = New System.Drawing.Size(104, 17)
        Me.opzProdottoSfuso.TabIndex = 999
        Me.opzProdottoSfuso.Text = "Prodotto Sfuso"
        Me.opzProdottoSfuso.UseVisualStyleBackColor = True
        Me.opzProdottoSfuso.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(2, 300)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 13)
        Me.Label36.TabIndex = 999
        Me.Label36.Text = "Totale Ivato"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label36.Visible = False
        '
        'txtTotIvatoNC
        '
        Me.txtTotIvatoNC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTotIvatoNC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotIvatoNC.ForeColor = System.Drawing.Color.DarkRed
        Me.txtTotIvatoNC.Location = New System.Drawing.Point(5, 315)
        Me.txtTotIvatoNC.Name = "txtTotIvatoNC"
        Me.txtTotIvatoNC.ReadOnly = True
        Me.txtTotIvatoNC.Size = New System.Drawing.Size(68, 22)
        Me.txtTotIvatoNC.TabIndex = 999
        Me.txtTotIvatoNC.Text = "0"
        Me.txtTotIvatoNC.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label37.Location = New System.Drawing.Point(6, 256)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(28, 15)
        Me.Label37.TabIndex = 999
        Me.Label37.Text = " IVA"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label37.Visible = False
        '
        'txtTotIVANC
        '
        Me.txtTotIVANC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTotIVANC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotIVANC.ForeColor = System.Drawing.Color.DarkRed
        Me.txtTotIVANC.Location = New System.Drawing.Point(8, 271)
        Me.txtTotIVANC.Name = "txtTotIVANC"
        Me.txtTotIVANC.ReadOnly = True
        Me.txtTotIVANC.Size = New System.Drawing.Size(68, 22)
        Me.txtTotIVANC.TabIndex = 999
        Me.txtTotIVANC.Text = "0"
        Me.txtTotIVANC.Visible = False
        '
        'btnEliminaComp
        '
        Me.btnEliminaComp.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEliminaComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEliminaComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEliminaComp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminaComp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEliminaComp.ForeColor = System.Drawing.Color.Black
        Me.btnEliminaComp.Image = My.Resources.Resources.w10_cancel_production_order_25px
        Me.btnEliminaComp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminaComp.Location = New System.Drawing.Point(33, 155)
        Me.btnEliminaComp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnEliminaComp.Name = "btnEliminaComp"
        Me.btnEliminaComp.Size = New System.Drawing.Size(117, 38)
        Me.btnEliminaComp.TabIndex = 999
        Me.btnEliminaComp.Text = "Elimina" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Elemento"
        Me.btnEliminaComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEliminaComp.UseVisualStyleBackColor = False
    End Sub

End Class
