Partial Public Class FormSkIntervento
    Inherits Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim DataGridViewCellStyle51 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSkIntervento))
        '
        'MnuIncludiOrdineAlFornitore
        '
        MnuIncludiOrdineAlFornitore.Text = "Ordini Al Fornitore"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.BackColor = Color.Transparent
        Label4.Font = New Font("Segoe UI", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Label4.Location = New Point(17, 7)
        Label4.Name = "Label4"
        Label4.Size = New Size(150, 21)
        Label4.TabIndex = 511
        Label4.Text = "Elenco Documenti"
        Label4.TextAlign = ContentAlignment.BottomLeft
        '
        'GroupBox4
        '
        GroupBox4.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        GroupBox4.BackColor = SystemColors.ControlLight
        GroupBox4.Controls.Add(Panel10)
        GroupBox4.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        GroupBox4.Location = New Point(11, 30)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New Size(1053, 372)
        GroupBox4.TabIndex = 508
        GroupBox4.TabStop = False
        '
        'Panel10
        '
        Panel10.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Panel10.Controls.Add(dgDocInclusi)
        Panel10.Location = New Point(9, 17)
        Panel10.Name = "Panel10"
        Panel10.Size = New Size(1034, 352)
        Panel10.TabIndex = 0
        '
        'dgDocInclusi
        '
        dgDocInclusi.AllowUserToAddRows = False
        dgDocInclusi.AllowUserToDeleteRows = False
        dgDocInclusi.BackgroundColor = Color.WhiteSmoke
        dgDocInclusi.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dgDocInclusi.Columns.AddRange(New DataGridViewColumn() {IDRifDoc, IDDocIncl, IDTipoDocIncl, RagioneSociale, DescrizioneDocumento, NumDocIncluso, DataDocIncluso, IDClienteDoc, IDDoc, IDTipoDoc, ImportoIvato_, Elimina})
        dgDocInclusi.Cursor = Cursors.Hand
        dgDocInclusi.Dock = DockStyle.Fill
        dgDocInclusi.GridColor = Color.LightSteelBlue
        dgDocInclusi.Location = New Point(0, 0)
        dgDocInclusi.MultiSelect = False
        dgDocInclusi.Name = "dgDocInclusi"
        dgDocInclusi.ReadOnly = True
        dgDocInclusi.RowHeadersVisible = False
        dgDocInclusi.RowHeadersWidth = 4
        DataGridViewCellStyle51.BackColor = Color.WhiteSmoke
        DataGridViewCellStyle51.SelectionBackColor = Color.FromArgb(CByte(255), CByte(255), CByte(128))
        DataGridViewCellStyle51.SelectionForeColor = Color.Blue
        dgDocInclusi.RowsDefaultCellStyle = DataGridViewCellStyle51
        dgDocInclusi.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        dgDocInclusi.RowTemplate.DefaultCellStyle.SelectionBackColor = Color.FromArgb(CByte(255), CByte(255), CByte(128))
        dgDocInclusi.RowTemplate.DefaultCellStyle.SelectionForeColor = Color.Blue
        dgDocInclusi.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgDocInclusi.Size = New Size(1034, 352)
        dgDocInclusi.TabIndex = 482
        '
        'IDRifDoc
        '
        IDRifDoc.HeaderText = "IDRifDoc"
        IDRifDoc.Name = "IDRifDoc"
        IDRifDoc.ReadOnly = True
        IDRifDoc.Visible = False
        '
        'IDDocIncl
        '
        IDDocIncl.HeaderText = "IDDocIncluso"
        IDDocIncl.Name = "IDDocIncl"
        IDDocIncl.ReadOnly = True
        IDDocIncl.Visible = False
        '
        'IDTipoDocIncl
        '
        IDTipoDocIncl.HeaderText = "IDTipoDocIncluso"
        IDTipoDocIncl.Name = "IDTipoDocIncl"
        IDTipoDocIncl.ReadOnly = True
        IDTipoDocIncl.Visible = False
        '
        'RagioneSociale
        '
        RagioneSociale.HeaderText = "Nominativo"
        RagioneSociale.Name = "RagioneSociale"
        RagioneSociale.ReadOnly = True
        RagioneSociale.Width = 300
        '
        'DescrizioneDocumento
        '
        DescrizioneDocumento.HeaderText = "Descrizione Doc."
        DescrizioneDocumento.Name = "DescrizioneDocumento"
        DescrizioneDocumento.ReadOnly = True
        DescrizioneDocumento.Width = 200
        '
        'NumDocIncluso
        '
        NumDocIncluso.HeaderText = "N° Doc"
        NumDocIncluso.Name = "NumDocIncluso"
        NumDocIncluso.ReadOnly = True
        '
        'DataDocIncluso
        '
        DataDocIncluso.HeaderText = "Data Doc."
        DataDocIncluso.Name = "DataDocIncluso"
        DataDocIncluso.ReadOnly = True
        '
        'IDClienteDoc
        '
        DataGridViewCellStyle52.NullValue = "0"
        IDClienteDoc.DefaultCellStyle = DataGridViewCellStyle52
        IDClienteDoc.HeaderText = "IDAnagrafica"
        IDClienteDoc.Name = "IDClienteDoc"
        IDClienteDoc.ReadOnly = True
        IDClienteDoc.Visible = False
        '
        'IDDoc
        '
        IDDoc.HeaderText = "IDDoc"
        IDDoc.Name = "IDDoc"
        IDDoc.ReadOnly = True
        IDDoc.Visible = False
        '
        'IDTipoDoc
        '
        IDTipoDoc.HeaderText = "IDTipoDoc"
        IDTipoDoc.Name = "IDTipoDoc"
        IDTipoDoc.ReadOnly = True
        IDTipoDoc.Visible = False
        '
        'ImportoIvato_
        '
        DataGridViewCellStyle53.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle53.Format = "N2"
        DataGridViewCellStyle53.NullValue = "0"
        ImportoIvato_.DefaultCellStyle = DataGridViewCellStyle53
        ImportoIvato_.HeaderText = "Importo Ivato"
        ImportoIvato_.Name = "ImportoIvato_"
        ImportoIvato_.ReadOnly = True
        '
        'Elimina
        '
        Elimina.HeaderText = "Elimina"
        Elimina.Name = "Elimina"
        Elimina.ReadOnly = True
        Elimina.Text = "Elimina"
        Elimina.ToolTipText = "Elimina"
        Elimina.UseColumnTextForButtonValue = True
        '
        'TabPageNote
        '
        TabPageNote.BackColor = Color.GhostWhite
        TabPageNote.Controls.Add(GroupBox11)
        TabPageNote.Location = New Point(4, 22)
        TabPageNote.Name = "TabPageNote"
        TabPageNote.Padding = New System.Windows.Forms.Padding(3)
        TabPageNote.Size = New Size(1098, 477)
        TabPageNote.TabIndex = 6
        TabPageNote.Text = "Note / Voci Libere"
        '
        'GroupBox11
        '
        GroupBox11.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        GroupBox11.BackColor = SystemColors.ControlLight
        GroupBox11.Controls.Add(del_Libero3)
        GroupBox11.Controls.Add(txtLibero3)
        GroupBox11.Controls.Add(btnLibero3)
        GroupBox11.Controls.Add(Label136)
        GroupBox11.Controls.Add(del_Libero2)
        GroupBox11.Controls.Add(txtLibero2)
        GroupBox11.Controls.Add(btnLibero2)
        GroupBox11.Controls.Add(Label135)
        GroupBox11.Controls.Add(del_Libero1)
        GroupBox11.Controls.Add(txtLibero1)
        GroupBox11.Controls.Add(btnLibero1)
        GroupBox11.Controls.Add(Label134)
        GroupBox11.Controls.Add(del_noteFattV)
        GroupBox11.Controls.Add(del_piePagFattv)
        GroupBox11.Controls.Add(cmbNotePieDiPagina)
        GroupBox11.Controls.Add(btnNotePièDiPagina)
        GroupBox11.Controls.Add(Label16)
        GroupBox11.Controls.Add(Label17)
        GroupBox11.Controls.Add(btnNoteDoc)
        GroupBox11.Controls.Add(txtNoteGeneriche)
        GroupBox11.Location = New Point(15, 12)
        GroupBox11.Name = "GroupBox11"
        GroupBox11.Size = New Size(1045, 456)
        GroupBox11.TabIndex = 2
        GroupBox11.TabStop = False
        GroupBox11.Text = "Note"
        '
        'del_Libero3
        '
        del_Libero3.AutoSize = True
        del_Libero3.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        del_Libero3.Location = New Point(801, 316)
        del_Libero3.Name = "del_Libero3"
        del_Libero3.Size = New Size(50, 13)
        del_Libero3.TabIndex = 778
        del_Libero3.TabStop = True
        del_Libero3.Text = "Cancella"
        '
        'txtLibero3
        '
        txtLibero3.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtLibero3.Location = New Point(22, 333)
        txtLibero3.Name = "txtLibero3"
        txtLibero3.Size = New Size(827, 22)
        txtLibero3.TabIndex = 775
        '
        'btnLibero3
        '
        btnLibero3.BackColor = Color.GhostWhite
        btnLibero3.BackgroundImageLayout = ImageLayout.Stretch
        btnLibero3.Cursor = Cursors.Hand
        btnLibero3.FlatStyle = FlatStyle.Flat
        btnLibero3.Image = My.Resources.Resources.w10_search_25px
        btnLibero3.Location = New Point(853, 326)
        btnLibero3.Name = "btnLibero3"
        btnLibero3.Size = New Size(30, 30)
        btnLibero3.TabIndex = 777
        btnLibero3.TabStop = False
        btnLibero3.UseVisualStyleBackColor = False
        '
        'Label136
        '
        Label136.AutoSize = True
        Label136.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label136.Location = New Point(25, 317)
        Label136.Name = "Label136"
        Label136.Size = New Size(87, 13)
        Label136.TabIndex = 776
        Label136.Text = "Campo LIbero 3"
        Label136.TextAlign = ContentAlignment.BottomLeft
        '
        'del_Libero2
        '
        del_Libero2.AutoSize = True
        del_Libero2.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        del_Libero2.Location = New Point(799, 262)
        del_Libero2.Name = "del_Libero2"
        del_Libero2.Size = New Size(50, 13)
        del_Libero2.TabIndex = 774
        del_Libero2.TabStop = True
        del_Libero2.Text = "Cancella"
        '
        'txtLibero2
        '
        txtLibero2.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtLibero2.Location = New Point(22, 278)
        txtLibero2.Name = "txtLibero2"
        txtLibero2.Size = New Size(827, 22)
        txtLibero2.TabIndex = 771
        '
        'btnLibero2
        '
        btnLibero2.BackColor = Color.GhostWhite
        btnLibero2.BackgroundImageLayout = ImageLayout.Stretch
        btnLibero2.Cursor = Cursors.Hand
        btnLibero2.FlatStyle = FlatStyle.Flat
        btnLibero2.Image = My.Resources.Resources.w10_search_25px
        btnLibero2.Location = New Point(853, 272)
        btnLibero2.Name = "btnLibero2"
        btnLibero2.Size = New Size(30, 30)
        btnLibero2.TabIndex = 773
        btnLibero2.TabStop = False
        btnLibero2.UseVisualStyleBackColor = False
        '
        'Label135
        '
        Label135.AutoSize = True
        Label135.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label135.Location = New Point(23, 263)
        Label135.Name = "Label135"
        Label135.Size = New Size(87, 13)
        Label135.TabIndex = 772
        Label135.Text = "Campo LIbero 2"
        Label135.TextAlign = ContentAlignment.BottomLeft
        '
        'del_Libero1
        '
        del_Libero1.AutoSize = True
        del_Libero1.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        del_Libero1.Location = New Point(801, 207)
        del_Libero1.Name = "del_Libero1"
        del_Libero1.Size = New Size(50, 13)
        del_Libero1.TabIndex = 770
        del_Libero1.TabStop = True
        del_Libero1.Text = "Cancella"
        '
        'txtLibero1
        '
        txtLibero1.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtLibero1.Location = New Point(22, 223)
        txtLibero1.Name = "txtLibero1"
        txtLibero1.Size = New Size(827, 22)
        txtLibero1.TabIndex = 767
        '
        'btnLibero1
        '
        btnLibero1.BackColor = Color.GhostWhite
        btnLibero1.BackgroundImageLayout = ImageLayout.Stretch
        btnLibero1.Cursor = Cursors.Hand
        btnLibero1.FlatStyle = FlatStyle.Flat
        btnLibero1.Image = My.Resources.Resources.w10_search_25px
        btnLibero1.Location = New Point(853, 215)
        btnLibero1.Name = "btnLibero1"
        btnLibero1.Size = New Size(30, 30)
        btnLibero1.TabIndex = 769
        btnLibero1.TabStop = False
        btnLibero1.UseVisualStyleBackColor = False
        '
        'Label134
        '
        Label134.AutoSize = True
        Label134.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label134.Location = New Point(25, 206)
        Label134.Name = "Label134"
        Label134.Size = New Size(87, 13)
        Label134.TabIndex = 768
        Label134.Text = "Campo LIbero 1"
        Label134.TextAlign = ContentAlignment.BottomLeft
        '
        'del_noteFattV
        '
        del_noteFattV.AutoSize = True
        del_noteFattV.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        del_noteFattV.Location = New Point(798, 23)
        del_noteFattV.Name = "del_noteFattV"
        del_noteFattV.Size = New Size(50, 13)
        del_noteFattV.TabIndex = 754
        del_noteFattV.TabStop = True
        del_noteFattV.Text = "Cancella"
        '
        'del_piePagFattv
        '
        del_piePagFattv.AutoSize = True
        del_piePagFattv.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        del_piePagFattv.Location = New Point(798, 143)
        del_piePagFattv.Name = "del_piePagFattv"
        del_piePagFattv.Size = New Size(50, 13)
        del_piePagFattv.TabIndex = 753
        del_piePagFattv.TabStop = True
        del_piePagFattv.Text = "Cancella"
        '
        'cmbNotePieDiPagina
        '
        cmbNotePieDiPagina.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbNotePieDiPagina.Location = New Point(22, 159)
        cmbNotePieDiPagina.Name = "cmbNotePieDiPagina"
        cmbNotePieDiPagina.Size = New Size(827, 22)
        cmbNotePieDiPagina.TabIndex = 2
        '
        'btnNotePièDiPagina
        '
        btnNotePièDiPagina.BackColor = Color.GhostWhite
        btnNotePièDiPagina.BackgroundImageLayout = ImageLayout.Stretch
        btnNotePièDiPagina.Cursor = Cursors.Hand
        btnNotePièDiPagina.FlatStyle = FlatStyle.Flat
        btnNotePièDiPagina.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnNotePièDiPagina.Image = My.Resources.Resources.w10_search_25px
        btnNotePièDiPagina.Location = New Point(853, 151)
        btnNotePièDiPagina.Name = "btnNotePièDiPagina"
        btnNotePièDiPagina.Size = New Size(30, 30)
        btnNotePièDiPagina.TabIndex = 494
        btnNotePièDiPagina.TabStop = False
        btnNotePièDiPagina.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label16.Location = New Point(22, 142)
        Label16.Name = "Label16"
        Label16.Size = New Size(176, 13)
        Label16.TabIndex = 493
        Label16.Text = "Inserimento Note a piè di pagina"
        Label16.TextAlign = ContentAlignment.BottomLeft
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label17.Location = New Point(21, 23)
        Label17.Name = "Label17"
        Label17.Size = New Size(154, 13)
        Label17.TabIndex = 491
        Label17.Text = "Inserimento Note aggiuntive"
        Label17.TextAlign = ContentAlignment.BottomLeft
        '
        'btnNoteDoc
        '
        btnNoteDoc.BackColor = Color.GhostWhite
        btnNoteDoc.BackgroundImageLayout = ImageLayout.Stretch
        btnNoteDoc.Cursor = Cursors.Hand
        btnNoteDoc.FlatStyle = FlatStyle.Flat
        btnNoteDoc.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnNoteDoc.Image = My.Resources.Resources.w10_search_25px
        btnNoteDoc.Location = New Point(853, 39)
        btnNoteDoc.Name = "btnNoteDoc"
        btnNoteDoc.Size = New Size(30, 30)
        btnNoteDoc.TabIndex = 490
        btnNoteDoc.TabStop = False
        btnNoteDoc.UseVisualStyleBackColor = False
        '
        'txtNoteGeneriche
        '
        txtNoteGeneriche.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtNoteGeneriche.Location = New Point(22, 39)
        txtNoteGeneriche.Multiline = True
        txtNoteGeneriche.Name = "txtNoteGeneriche"
        txtNoteGeneriche.Size = New Size(827, 76)
        txtNoteGeneriche.TabIndex = 1
        '
        'TabPageSpedizioni
        '
        TabPageSpedizioni.BackColor = SystemColors.ControlLight
        TabPageSpedizioni.Controls.Add(gruppoSkTrasporto)
        TabPageSpedizioni.Controls.Add(GroupBox10)
        TabPageSpedizioni.Font = New Font("Microsoft Sans Serif", 9.75!)
        TabPageSpedizioni.Location = New Point(4, 22)
        TabPageSpedizioni.Name = "TabPageSpedizioni"
        TabPageSpedizioni.Padding = New System.Windows.Forms.Padding(3)
        TabPageSpedizioni.Size = New Size(1098, 477)
        TabPageSpedizioni.TabIndex = 2
        TabPageSpedizioni.Text = "Dati Spedizione"
        '
        'gruppoSkTrasporto
        '
        gruppoSkTrasporto.Controls.Add(lblAvvisoTipoReport)
        gruppoSkTrasporto.Controls.Add(Label91)
        gruppoSkTrasporto.Controls.Add(txtIndirizzoVettore)
        gruppoSkTrasporto.Controls.Add(Label92)
        gruppoSkTrasporto.Controls.Add(Label87)
        gruppoSkTrasporto.Controls.Add(txtTelVettore)
        gruppoSkTrasporto.Controls.Add(txtPivaVettore)
        gruppoSkTrasporto.Controls.Add(txtComuneVettore)
        gruppoSkTrasporto.Controls.Add(txtCapVettore)
        gruppoSkTrasporto.Controls.Add(Label86)
        gruppoSkTrasporto.Controls.Add(txtProvinciaVettore)
        gruppoSkTrasporto.Controls.Add(Label89)
        gruppoSkTrasporto.Controls.Add(Label73)
        gruppoSkTrasporto.Controls.Add(Label72)
        gruppoSkTrasporto.Controls.Add(btnVettore)
        gruppoSkTrasporto.Controls.Add(lnkPulisciCampivettore)
        gruppoSkTrasporto.Controls.Add(panSkTrasporto)
        gruppoSkTrasporto.Controls.Add(txtVettore)
        gruppoSkTrasporto.Controls.Add(Label34)
        gruppoSkTrasporto.Controls.Add(ShapeContainer1)
        gruppoSkTrasporto.Location = New Point(6, 124)
        gruppoSkTrasporto.Name = "gruppoSkTrasporto"
        gruppoSkTrasporto.Size = New Size(962, 355)
        gruppoSkTrasporto.TabIndex = 1
        gruppoSkTrasporto.TabStop = False
        gruppoSkTrasporto.Text = "Scheda Trasporto"
        '
        'lblAvvisoTipoReport
        '
        lblAvvisoTipoReport.BackColor = SystemColors.Info
        lblAvvisoTipoReport.BorderStyle = BorderStyle.Fixed3D
        lblAvvisoTipoReport.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lblAvvisoTipoReport.ForeColor = Color.Maroon
        lblAvvisoTipoReport.Location = New Point(-3, 325)
        lblAvvisoTipoReport.Name = "lblAvvisoTipoReport"
        lblAvvisoTipoReport.Size = New Size(965, 32)
        lblAvvisoTipoReport.TabIndex = 881
        lblAvvisoTipoReport.Text = resources.GetString("lblAvvisoTipoReport.Text")
        lblAvvisoTipoReport.Visible = False
        '
        'Label91
        '
        Label91.AutoSize = True
        Label91.Font = New Font("Calibri", 9.75!, FontStyle.Bold)
        Label91.Location = New Point(124, 60)
        Label91.Name = "Label91"
        Label91.Size = New Size(31, 15)
        Label91.TabIndex = 879
        Label91.Text = "P.iva"
        '
        'txtIndirizzoVettore
        '
        txtIndirizzoVettore.BackColor = Color.AliceBlue
        txtIndirizzoVettore.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtIndirizzoVettore.Location = New Point(420, 30)
        txtIndirizzoVettore.Name = "txtIndirizzoVettore"
        txtIndirizzoVettore.Size = New Size(242, 21)
        txtIndirizzoVettore.TabIndex = 2
        '
        'Label92
        '
        Label92.AutoSize = True
        Label92.Font = New Font("Calibri", 9.75!, FontStyle.Bold)
        Label92.Location = New Point(250, 60)
        Label92.Name = "Label92"
        Label92.Size = New Size(54, 15)
        Label92.TabIndex = 878
        Label92.Text = "Telefono"
        '
        'Label87
        '
        Label87.AutoSize = True
        Label87.Font = New Font("Calibri", 9.75!, FontStyle.Bold)
        Label87.Location = New Point(831, 10)
        Label87.Name = "Label87"
        Label87.Size = New Size(29, 15)
        Label87.TabIndex = 877
        Label87.Text = "CAP"
        '
        'txtTelVettore
        '
        txtTelVettore.BackColor = Color.AliceBlue
        txtTelVettore.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtTelVettore.Location = New Point(305, 56)
        txtTelVettore.Name = "txtTelVettore"
        txtTelVettore.Size = New Size(110, 21)
        txtTelVettore.TabIndex = 7
        '
        'txtPivaVettore
        '
        txtPivaVettore.BackColor = Color.AliceBlue
        txtPivaVettore.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtPivaVettore.Location = New Point(161, 56)
        txtPivaVettore.Name = "txtPivaVettore"
        txtPivaVettore.Size = New Size(87, 21)
        txtPivaVettore.TabIndex = 6
        '
        'txtComuneVettore
        '
        txtComuneVettore.BackColor = Color.AliceBlue
        txtComuneVettore.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtComuneVettore.Location = New Point(663, 30)
        txtComuneVettore.Name = "txtComuneVettore"
        txtComuneVettore.Size = New Size(162, 21)
        txtComuneVettore.TabIndex = 3
        '
        'txtCapVettore
        '
        txtCapVettore.AcceptsReturn = True
        txtCapVettore.AcceptsTab = True
        txtCapVettore.BackColor = Color.AliceBlue
        txtCapVettore.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtCapVettore.Location = New Point(826, 30)
        txtCapVettore.MaxLength = 5
        txtCapVettore.Name = "txtCapVettore"
        txtCapVettore.Size = New Size(50, 21)
        txtCapVettore.TabIndex = 4
        '
        'Label86
        '
        Label86.AutoSize = True
        Label86.Font = New Font("Calibri", 9.75!, FontStyle.Bold)
        Label86.Location = New Point(644, 10)
        Label86.Name = "Label86"
        Label86.Size = New Size(53, 15)
        Label86.TabIndex = 876
        Label86.Text = "Comune"
        '
        'txtProvinciaVettore
        '
        txtProvinciaVettore.AcceptsReturn = True
        txtProvinciaVettore.AcceptsTab = True
        txtProvinciaVettore.BackColor = Color.AliceBlue
        txtProvinciaVettore.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtProvinciaVettore.Location = New Point(878, 30)
        txtProvinciaVettore.Name = "txtProvinciaVettore"
        txtProvinciaVettore.Size = New Size(45, 21)
        txtProvinciaVettore.TabIndex = 5
        txtProvinciaVettore.TextAlign = HorizontalAlignment.Center
        '
        'Label89
        '
        Label89.AutoSize = True
        Label89.Font = New Font("Calibri", 9.75!, FontStyle.Bold)
        Label89.Location = New Point(875, 10)
        Label89.Name = "Label89"
        Label89.Size = New Size(32, 15)
        Label89.TabIndex = 876
        Label89.Text = "Prov"
        '
        'Label73
        '
        Label73.AutoSize = True
        Label73.Font = New Font("Calibri", 9.75!, FontStyle.Bold)
        Label73.Location = New Point(418, 10)
        Label73.Name = "Label73"
        Label73.Size = New Size(52, 15)
        Label73.TabIndex = 876
        Label73.Text = "Indirizzo"
        '
        'Label72
        '
        Label72.AutoSize = True
        Label72.Font = New Font("Calibri", 9.75!, FontStyle.Bold)
        Label72.Location = New Point(122, 10)
        Label72.Name = "Label72"
        Label72.Size = New Size(142, 15)
        Label72.TabIndex = 876
        Label72.Text = "Rag.Sociale / Nominativo"
        '
        'btnVettore
        '
        btnVettore.BackgroundImage = CType(resources.GetObject("btnVettore.BackgroundImage"), Image)
        btnVettore.BackgroundImageLayout = ImageLayout.Stretch
        btnVettore.Cursor = Cursors.Hand
        btnVettore.Location = New Point(926, 26)
        btnVettore.Name = "btnVettore"
        btnVettore.Size = New Size(32, 30)
        btnVettore.TabIndex = 818
        btnVettore.TabStop = False
        btnVettore.UseVisualStyleBackColor = True
        '
        'lnkPulisciCampivettore
        '
        lnkPulisciCampivettore.AutoSize = True
        lnkPulisciCampivettore.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lnkPulisciCampivettore.Location = New Point(43, 44)
        lnkPulisciCampivettore.Name = "lnkPulisciCampivettore"
        lnkPulisciCampivettore.Size = New Size(69, 13)
        lnkPulisciCampivettore.TabIndex = 820
        lnkPulisciCampivettore.TabStop = True
        lnkPulisciCampivettore.Text = "Pulisci Campi"
        '
        'panSkTrasporto
        '
        panSkTrasporto.Controls.Add(lnkCaricaDatiLuogoCaRICO)
        panSkTrasporto.Controls.Add(lnkCaricaDatiDestinazioneInLuogoScarico)
        panSkTrasporto.Controls.Add(lnkPuliscacampidatiCompilatore)
        panSkTrasporto.Controls.Add(txtComuneLuogoScarico)
        panSkTrasporto.Controls.Add(txtCapLuogoScarico)
        panSkTrasporto.Controls.Add(txtProvLuogoScarico)
        panSkTrasporto.Controls.Add(Label28)
        panSkTrasporto.Controls.Add(txtIndirizzoLuogoScarico)
        panSkTrasporto.Controls.Add(lnkPulisciCampiProprietarioMerce)
        panSkTrasporto.Controls.Add(lnkPuliscicampicaricatoreMerce)
        panSkTrasporto.Controls.Add(lnkPuliscicampicommittente)
        panSkTrasporto.Controls.Add(Label83)
        panSkTrasporto.Controls.Add(Label85)
        panSkTrasporto.Controls.Add(txtTelProprietario)
        panSkTrasporto.Controls.Add(txtPivaProprietario)
        panSkTrasporto.Controls.Add(Label81)
        panSkTrasporto.Controls.Add(Label82)
        panSkTrasporto.Controls.Add(txtTelCaricatore)
        panSkTrasporto.Controls.Add(txtPivaCaricatore)
        panSkTrasporto.Controls.Add(Label75)
        panSkTrasporto.Controls.Add(Label80)
        panSkTrasporto.Controls.Add(txtTelCommittente)
        panSkTrasporto.Controls.Add(txtPivaCommittente)
        panSkTrasporto.Controls.Add(lnkcaricaDatiDestinatarioInProprietario)
        panSkTrasporto.Controls.Add(lnkcaricaDatiIntestatarioInCaricatore)
        panSkTrasporto.Controls.Add(lnkcaricaDatiIntestatarioInCommittente)
        panSkTrasporto.Controls.Add(txtIndirizzoLuogoCarico)
        panSkTrasporto.Controls.Add(txtComuneLuogoCarico)
        panSkTrasporto.Controls.Add(txtCapLuogoCarico)
        panSkTrasporto.Controls.Add(txtProvLuogoCarico)
        panSkTrasporto.Controls.Add(txtNominativoCompilatore)
        panSkTrasporto.Controls.Add(txtIndirizzoProprietario)
        panSkTrasporto.Controls.Add(txtComuneProprietario)
        panSkTrasporto.Controls.Add(btnProprietario)
        panSkTrasporto.Controls.Add(txtCapProprietario)
        panSkTrasporto.Controls.Add(txtRagSocProprietario)
        panSkTrasporto.Controls.Add(txtProvProprietario)
        panSkTrasporto.Controls.Add(Label90)
        panSkTrasporto.Controls.Add(txtIndirizzoCaricatore)
        panSkTrasporto.Controls.Add(txtComuneCaricatore)
        panSkTrasporto.Controls.Add(btnCaricatore)
        panSkTrasporto.Controls.Add(txtCapCaricatore)
        panSkTrasporto.Controls.Add(txtRagSocCaricatore)
        panSkTrasporto.Controls.Add(txtProvCaricatore)
        panSkTrasporto.Controls.Add(Label84)
        panSkTrasporto.Controls.Add(txtIndirizzoCommittente)
        panSkTrasporto.Controls.Add(txtCOmuneCommittente)
        panSkTrasporto.Controls.Add(btnCommittente)
        panSkTrasporto.Controls.Add(txtCapCommittente)
        panSkTrasporto.Controls.Add(txtRagSocCommittente)
        panSkTrasporto.Controls.Add(txtProvCommittente)
        panSkTrasporto.Controls.Add(Label59)
        panSkTrasporto.Controls.Add(Label35)
        panSkTrasporto.Location = New Point(0, 80)
        panSkTrasporto.Name = "panSkTrasporto"
        panSkTrasporto.Size = New Size(961, 245)
        panSkTrasporto.TabIndex = 816
        panSkTrasporto.Visible = False
        '
        'lnkCaricaDatiLuogoCaRICO
        '
        lnkCaricaDatiLuogoCaRICO.AutoSize = True
        lnkCaricaDatiLuogoCaRICO.BackColor = Color.Transparent
        lnkCaricaDatiLuogoCaRICO.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lnkCaricaDatiLuogoCaRICO.Location = New Point(421, 201)
        lnkCaricaDatiLuogoCaRICO.Name = "lnkCaricaDatiLuogoCaRICO"
        lnkCaricaDatiLuogoCaRICO.Size = New Size(114, 13)
        lnkCaricaDatiLuogoCaRICO.TabIndex = 876
        lnkCaricaDatiLuogoCaRICO.TabStop = True
        lnkCaricaDatiLuogoCaRICO.Text = "Carica Dati Intestatario"
        '
        'lnkCaricaDatiDestinazioneInLuogoScarico
        '
        lnkCaricaDatiDestinazioneInLuogoScarico.AutoSize = True
        lnkCaricaDatiDestinazioneInLuogoScarico.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lnkCaricaDatiDestinazioneInLuogoScarico.Location = New Point(295, 226)
        lnkCaricaDatiDestinazioneInLuogoScarico.Name = "lnkCaricaDatiDestinazioneInLuogoScarico"
        lnkCaricaDatiDestinazioneInLuogoScarico.Size = New Size(123, 13)
        lnkCaricaDatiDestinazioneInLuogoScarico.TabIndex = 875
        lnkCaricaDatiDestinazioneInLuogoScarico.TabStop = True
        lnkCaricaDatiDestinazioneInLuogoScarico.Text = "Carica Dati Destinazione"
        '
        'lnkPuliscacampidatiCompilatore
        '
        lnkPuliscacampidatiCompilatore.AutoSize = True
        lnkPuliscacampidatiCompilatore.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lnkPuliscacampidatiCompilatore.Location = New Point(47, 199)
        lnkPuliscacampidatiCompilatore.Name = "lnkPuliscacampidatiCompilatore"
        lnkPuliscacampidatiCompilatore.Size = New Size(69, 13)
        lnkPuliscacampidatiCompilatore.TabIndex = 874
        lnkPuliscacampidatiCompilatore.TabStop = True
        lnkPuliscacampidatiCompilatore.Text = "Pulisci Campi"
        '
        'txtComuneLuogoScarico
        '
        txtComuneLuogoScarico.BackColor = Color.AliceBlue
        txtComuneLuogoScarico.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtComuneLuogoScarico.Location = New Point(663, 218)
        txtComuneLuogoScarico.Name = "txtComuneLuogoScarico"
        txtComuneLuogoScarico.Size = New Size(162, 21)
        txtComuneLuogoScarico.TabIndex = 35
        '
        'txtCapLuogoScarico
        '
        txtCapLuogoScarico.AcceptsReturn = True
        txtCapLuogoScarico.AcceptsTab = True
        txtCapLuogoScarico.BackColor = Color.AliceBlue
        txtCapLuogoScarico.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtCapLuogoScarico.Location = New Point(826, 218)
        txtCapLuogoScarico.MaxLength = 5
        txtCapLuogoScarico.Name = "txtCapLuogoScarico"
        txtCapLuogoScarico.Size = New Size(50, 21)
        txtCapLuogoScarico.TabIndex = 36
        '
        'txtProvLuogoScarico
        '
        txtProvLuogoScarico.AcceptsReturn = True
        txtProvLuogoScarico.AcceptsTab = True
        txtProvLuogoScarico.BackColor = Color.AliceBlue
        txtProvLuogoScarico.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtProvLuogoScarico.Location = New Point(878, 218)
        txtProvLuogoScarico.Name = "txtProvLuogoScarico"
        txtProvLuogoScarico.Size = New Size(45, 21)
        txtProvLuogoScarico.TabIndex = 37
        txtProvLuogoScarico.TextAlign = HorizontalAlignment.Center
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.Font = New Font("Calibri", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Label28.Location = New Point(329, 212)
        Label28.Name = "Label28"
        Label28.Size = New Size(88, 14)
        Label28.TabIndex = 863
        Label28.Text = "Luogo di scarico:"
        Label28.TextAlign = ContentAlignment.BottomLeft
        '
        'txtIndirizzoLuogoScarico
        '
        txtIndirizzoLuogoScarico.BackColor = Color.AliceBlue
        txtIndirizzoLuogoScarico.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtIndirizzoLuogoScarico.Location = New Point(420, 218)
        txtIndirizzoLuogoScarico.Name = "txtIndirizzoLuogoScarico"
        txtIndirizzoLuogoScarico.Size = New Size(242, 21)
        txtIndirizzoLuogoScarico.TabIndex = 34
        txtIndirizzoLuogoScarico.Text = "Presso destinazione documento"
        '
        'lnkPulisciCampiProprietarioMerce
        '
        lnkPulisciCampiProprietarioMerce.AutoSize = True
        lnkPulisciCampiProprietarioMerce.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lnkPulisciCampiProprietarioMerce.Location = New Point(50, 146)
        lnkPulisciCampiProprietarioMerce.Name = "lnkPulisciCampiProprietarioMerce"
        lnkPulisciCampiProprietarioMerce.Size = New Size(69, 13)
        lnkPulisciCampiProprietarioMerce.TabIndex = 861
        lnkPulisciCampiProprietarioMerce.TabStop = True
        lnkPulisciCampiProprietarioMerce.Text = "Pulisci Campi"
        '
        'lnkPuliscicampicaricatoreMerce
        '
        lnkPuliscicampicaricatoreMerce.AutoSize = True
        lnkPuliscicampicaricatoreMerce.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lnkPuliscicampicaricatoreMerce.Location = New Point(47, 90)
        lnkPuliscicampicaricatoreMerce.Name = "lnkPuliscicampicaricatoreMerce"
        lnkPuliscicampicaricatoreMerce.Size = New Size(69, 13)
        lnkPuliscicampicaricatoreMerce.TabIndex = 860
        lnkPuliscicampicaricatoreMerce.TabStop = True
        lnkPuliscicampicaricatoreMerce.Text = "Pulisci Campi"
        '
        'lnkPuliscicampicommittente
        '
        lnkPuliscicampicommittente.AutoSize = True
        lnkPuliscicampicommittente.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lnkPuliscicampicommittente.Location = New Point(50, 36)
        lnkPuliscicampicommittente.Name = "lnkPuliscicampicommittente"
        lnkPuliscicampicommittente.Size = New Size(69, 13)
        lnkPuliscicampicommittente.TabIndex = 859
        lnkPuliscicampicommittente.TabStop = True
        lnkPuliscicampicommittente.Text = "Pulisci Campi"
        '
        'Label83
        '
        Label83.AutoSize = True
        Label83.Font = New Font("Calibri", 9.75!, FontStyle.Bold)
        Label83.Location = New Point(127, 144)
        Label83.Name = "Label83"
        Label83.Size = New Size(31, 15)
        Label83.TabIndex = 858
        Label83.Text = "P.iva"
        '
        'Label85
        '
        Label85.AutoSize = True
        Label85.Font = New Font("Calibri", 9.75!, FontStyle.Bold)
        Label85.Location = New Point(253, 144)
        Label85.Name = "Label85"
        Label85.Size = New Size(54, 15)
        Label85.TabIndex = 857
        Label85.Text = "Telefono"
        '
        'txtTelProprietario
        '
        txtTelProprietario.BackColor = Color.AliceBlue
        txtTelProprietario.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtTelProprietario.Location = New Point(308, 140)
        txtTelProprietario.Name = "txtTelProprietario"
        txtTelProprietario.Size = New Size(110, 21)
        txtTelProprietario.TabIndex = 28
        '
        'txtPivaProprietario
        '
        txtPivaProprietario.BackColor = Color.AliceBlue
        txtPivaProprietario.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtPivaProprietario.Location = New Point(164, 140)
        txtPivaProprietario.Name = "txtPivaProprietario"
        txtPivaProprietario.Size = New Size(87, 21)
        txtPivaProprietario.TabIndex = 27
        '
        'Label81
        '
        Label81.AutoSize = True
        Label81.Font = New Font("Calibri", 9.75!, FontStyle.Bold)
        Label81.Location = New Point(127, 88)
        Label81.Name = "Label81"
        Label81.Size = New Size(31, 15)
        Label81.TabIndex = 854
        Label81.Text = "P.iva"
        '
        'Label82
        '
        Label82.AutoSize = True
        Label82.Font = New Font("Calibri", 9.75!, FontStyle.Bold)
        Label82.Location = New Point(253, 88)
        Label82.Name = "Label82"
        Label82.Size = New Size(54, 15)
        Label82.TabIndex = 853
        Label82.Text = "Telefono"
        '
        'txtTelCaricatore
        '
        txtTelCaricatore.BackColor = Color.AliceBlue
        txtTelCaricatore.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtTelCaricatore.Location = New Point(308, 84)
        txtTelCaricatore.Name = "txtTelCaricatore"
        txtTelCaricatore.Size = New Size(110, 21)
        txtTelCaricatore.TabIndex = 21
        '
        'txtPivaCaricatore
        '
        txtPivaCaricatore.BackColor = Color.AliceBlue
        txtPivaCaricatore.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtPivaCaricatore.Location = New Point(164, 84)
        txtPivaCaricatore.Name = "txtPivaCaricatore"
        txtPivaCaricatore.Size = New Size(87, 21)
        txtPivaCaricatore.TabIndex = 20
        '
        'Label75
        '
        Label75.AutoSize = True
        Label75.Font = New Font("Calibri", 9.75!, FontStyle.Bold)
        Label75.Location = New Point(127, 34)
        Label75.Name = "Label75"
        Label75.Size = New Size(31, 15)
        Label75.TabIndex = 850
        Label75.Text = "P.iva"
        '
        'Label80
        '
        Label80.AutoSize = True
        Label80.Font = New Font("Calibri", 9.75!, FontStyle.Bold)
        Label80.Location = New Point(253, 34)
        Label80.Name = "Label80"
        Label80.Size = New Size(54, 15)
        Label80.TabIndex = 849
        Label80.Text = "Telefono"
        '
        'txtTelCommittente
        '
        txtTelCommittente.BackColor = Color.AliceBlue
        txtTelCommittente.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtTelCommittente.Location = New Point(308, 30)
        txtTelCommittente.Name = "txtTelCommittente"
        txtTelCommittente.Size = New Size(110, 21)
        txtTelCommittente.TabIndex = 14
        '
        'txtPivaCommittente
        '
        txtPivaCommittente.BackColor = Color.AliceBlue
        txtPivaCommittente.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtPivaCommittente.Location = New Point(164, 30)
        txtPivaCommittente.Name = "txtPivaCommittente"
        txtPivaCommittente.Size = New Size(87, 21)
        txtPivaCommittente.TabIndex = 13
        '
        'lnkcaricaDatiDestinatarioInProprietario
        '
        lnkcaricaDatiDestinatarioInProprietario.AutoSize = True
        lnkcaricaDatiDestinatarioInProprietario.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lnkcaricaDatiDestinatarioInProprietario.Location = New Point(3, 131)
        lnkcaricaDatiDestinatarioInProprietario.Name = "lnkcaricaDatiDestinatarioInProprietario"
        lnkcaricaDatiDestinatarioInProprietario.Size = New Size(118, 13)
        lnkcaricaDatiDestinatarioInProprietario.TabIndex = 846
        lnkcaricaDatiDestinatarioInProprietario.TabStop = True
        lnkcaricaDatiDestinatarioInProprietario.Text = "Carica Dati Destinatario"
        '
        'lnkcaricaDatiIntestatarioInCaricatore
        '
        lnkcaricaDatiIntestatarioInCaricatore.AutoSize = True
        lnkcaricaDatiIntestatarioInCaricatore.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lnkcaricaDatiIntestatarioInCaricatore.Location = New Point(3, 75)
        lnkcaricaDatiIntestatarioInCaricatore.Name = "lnkcaricaDatiIntestatarioInCaricatore"
        lnkcaricaDatiIntestatarioInCaricatore.Size = New Size(114, 13)
        lnkcaricaDatiIntestatarioInCaricatore.TabIndex = 845
        lnkcaricaDatiIntestatarioInCaricatore.TabStop = True
        lnkcaricaDatiIntestatarioInCaricatore.Text = "Carica Dati Intestatario"
        '
        'lnkcaricaDatiIntestatarioInCommittente
        '
        lnkcaricaDatiIntestatarioInCommittente.AutoSize = True
        lnkcaricaDatiIntestatarioInCommittente.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lnkcaricaDatiIntestatarioInCommittente.Location = New Point(5, 21)
        lnkcaricaDatiIntestatarioInCommittente.Name = "lnkcaricaDatiIntestatarioInCommittente"
        lnkcaricaDatiIntestatarioInCommittente.Size = New Size(114, 13)
        lnkcaricaDatiIntestatarioInCommittente.TabIndex = 844
        lnkcaricaDatiIntestatarioInCommittente.TabStop = True
        lnkcaricaDatiIntestatarioInCommittente.Text = "Carica Dati Intestatario"
        '
        'txtIndirizzoLuogoCarico
        '
        txtIndirizzoLuogoCarico.BackColor = Color.AliceBlue
        txtIndirizzoLuogoCarico.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtIndirizzoLuogoCarico.Location = New Point(420, 179)
        txtIndirizzoLuogoCarico.Name = "txtIndirizzoLuogoCarico"
        txtIndirizzoLuogoCarico.Size = New Size(242, 21)
        txtIndirizzoLuogoCarico.TabIndex = 30
        txtIndirizzoLuogoCarico.Text = "Presso intestatario documento"
        '
        'txtComuneLuogoCarico
        '
        txtComuneLuogoCarico.BackColor = Color.AliceBlue
        txtComuneLuogoCarico.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtComuneLuogoCarico.Location = New Point(663, 179)
        txtComuneLuogoCarico.Name = "txtComuneLuogoCarico"
        txtComuneLuogoCarico.Size = New Size(162, 21)
        txtComuneLuogoCarico.TabIndex = 31
        '
        'txtCapLuogoCarico
        '
        txtCapLuogoCarico.AcceptsReturn = True
        txtCapLuogoCarico.AcceptsTab = True
        txtCapLuogoCarico.BackColor = Color.AliceBlue
        txtCapLuogoCarico.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtCapLuogoCarico.Location = New Point(826, 179)
        txtCapLuogoCarico.MaxLength = 5
        txtCapLuogoCarico.Name = "txtCapLuogoCarico"
        txtCapLuogoCarico.Size = New Size(50, 21)
        txtCapLuogoCarico.TabIndex = 32
        '
        'txtProvLuogoCarico
        '
        txtProvLuogoCarico.AcceptsReturn = True
        txtProvLuogoCarico.AcceptsTab = True
        txtProvLuogoCarico.BackColor = Color.AliceBlue
        txtProvLuogoCarico.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtProvLuogoCarico.Location = New Point(878, 179)
        txtProvLuogoCarico.Name = "txtProvLuogoCarico"
        txtProvLuogoCarico.Size = New Size(45, 21)
        txtProvLuogoCarico.TabIndex = 33
        txtProvLuogoCarico.TextAlign = HorizontalAlignment.Center
        '
        'txtNominativoCompilatore
        '
        txtNominativoCompilatore.BackColor = Color.AliceBlue
        txtNominativoCompilatore.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtNominativoCompilatore.Location = New Point(124, 179)
        txtNominativoCompilatore.Name = "txtNominativoCompilatore"
        txtNominativoCompilatore.Size = New Size(294, 21)
        txtNominativoCompilatore.TabIndex = 29
        '
        'txtIndirizzoProprietario
        '
        txtIndirizzoProprietario.BackColor = Color.AliceBlue
        txtIndirizzoProprietario.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtIndirizzoProprietario.Location = New Point(420, 114)
        txtIndirizzoProprietario.Name = "txtIndirizzoProprietario"
        txtIndirizzoProprietario.Size = New Size(242, 21)
        txtIndirizzoProprietario.TabIndex = 23
        '
        'txtComuneProprietario
        '
        txtComuneProprietario.BackColor = Color.AliceBlue
        txtComuneProprietario.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtComuneProprietario.Location = New Point(663, 114)
        txtComuneProprietario.Name = "txtComuneProprietario"
        txtComuneProprietario.Size = New Size(162, 21)
        txtComuneProprietario.TabIndex = 24
        '
        'btnProprietario
        '
        btnProprietario.BackgroundImage = CType(resources.GetObject("btnProprietario.BackgroundImage"), Image)
        btnProprietario.BackgroundImageLayout = ImageLayout.Stretch
        btnProprietario.Cursor = Cursors.Hand
        btnProprietario.Location = New Point(926, 110)
        btnProprietario.Name = "btnProprietario"
        btnProprietario.Size = New Size(32, 30)
        btnProprietario.TabIndex = 843
        btnProprietario.TabStop = False
        btnProprietario.UseVisualStyleBackColor = True
        '
        'txtCapProprietario
        '
        txtCapProprietario.AcceptsReturn = True
        txtCapProprietario.AcceptsTab = True
        txtCapProprietario.BackColor = Color.AliceBlue
        txtCapProprietario.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtCapProprietario.Location = New Point(826, 114)
        txtCapProprietario.MaxLength = 5
        txtCapProprietario.Name = "txtCapProprietario"
        txtCapProprietario.Size = New Size(50, 21)
        txtCapProprietario.TabIndex = 25
        '
        'txtRagSocProprietario
        '
        txtRagSocProprietario.BackColor = Color.AliceBlue
        txtRagSocProprietario.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtRagSocProprietario.Location = New Point(125, 114)
        txtRagSocProprietario.Name = "txtRagSocProprietario"
        txtRagSocProprietario.Size = New Size(293, 21)
        txtRagSocProprietario.TabIndex = 22
        txtRagSocProprietario.Text = "Come destinatario documento"
        '
        'txtProvProprietario
        '
        txtProvProprietario.AcceptsReturn = True
        txtProvProprietario.AcceptsTab = True
        txtProvProprietario.BackColor = Color.AliceBlue
        txtProvProprietario.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtProvProprietario.Location = New Point(878, 114)
        txtProvProprietario.Name = "txtProvProprietario"
        txtProvProprietario.Size = New Size(45, 21)
        txtProvProprietario.TabIndex = 26
        txtProvProprietario.TextAlign = HorizontalAlignment.Center
        '
        'Label90
        '
        Label90.AutoSize = True
        Label90.Font = New Font("Calibri", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Label90.Location = New Point(23, 116)
        Label90.Name = "Label90"
        Label90.Size = New Size(102, 14)
        Label90.TabIndex = 842
        Label90.Text = "Proprietario Merce:"
        Label90.TextAlign = ContentAlignment.BottomLeft
        '
        'txtIndirizzoCaricatore
        '
        txtIndirizzoCaricatore.BackColor = Color.AliceBlue
        txtIndirizzoCaricatore.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtIndirizzoCaricatore.Location = New Point(420, 59)
        txtIndirizzoCaricatore.Name = "txtIndirizzoCaricatore"
        txtIndirizzoCaricatore.Size = New Size(242, 21)
        txtIndirizzoCaricatore.TabIndex = 16
        '
        'txtComuneCaricatore
        '
        txtComuneCaricatore.BackColor = Color.AliceBlue
        txtComuneCaricatore.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtComuneCaricatore.Location = New Point(663, 59)
        txtComuneCaricatore.Name = "txtComuneCaricatore"
        txtComuneCaricatore.Size = New Size(162, 21)
        txtComuneCaricatore.TabIndex = 17
        '
        'btnCaricatore
        '
        btnCaricatore.BackgroundImage = CType(resources.GetObject("btnCaricatore.BackgroundImage"), Image)
        btnCaricatore.BackgroundImageLayout = ImageLayout.Stretch
        btnCaricatore.Cursor = Cursors.Hand
        btnCaricatore.Location = New Point(926, 57)
        btnCaricatore.Name = "btnCaricatore"
        btnCaricatore.Size = New Size(32, 30)
        btnCaricatore.TabIndex = 841
        btnCaricatore.TabStop = False
        btnCaricatore.UseVisualStyleBackColor = True
        '
        'txtCapCaricatore
        '
        txtCapCaricatore.AcceptsReturn = True
        txtCapCaricatore.AcceptsTab = True
        txtCapCaricatore.BackColor = Color.AliceBlue
        txtCapCaricatore.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtCapCaricatore.Location = New Point(826, 59)
        txtCapCaricatore.MaxLength = 5
        txtCapCaricatore.Name = "txtCapCaricatore"
        txtCapCaricatore.Size = New Size(50, 21)
        txtCapCaricatore.TabIndex = 18
        '
        'txtRagSocCaricatore
        '
        txtRagSocCaricatore.BackColor = Color.AliceBlue
        txtRagSocCaricatore.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtRagSocCaricatore.Location = New Point(125, 59)
    End Sub

End Class
