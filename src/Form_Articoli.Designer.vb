Partial Class Form_Articoli
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()

        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'col_Sconto1
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.Format = "N2"
        DataGridViewCellStyle31.NullValue = "0"
        Me.col_Sconto1.DefaultCellStyle = DataGridViewCellStyle31
        Me.col_Sconto1.HeaderText = "Sc.1%"
        Me.col_Sconto1.Name = "col_Sconto1"
        Me.col_Sconto1.ReadOnly = True
        Me.col_Sconto1.Width = 55
        '
        'Col_Sconto2
        '
        Me.Col_Sconto2.DataPropertyName = "Sconto2"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.Format = "N2"
        DataGridViewCellStyle32.NullValue = "0"
        Me.Col_Sconto2.DefaultCellStyle = DataGridViewCellStyle32
        Me.Col_Sconto2.HeaderText = "Sc.2% "
        Me.Col_Sconto2.Name = "Col_Sconto2"
        Me.Col_Sconto2.ReadOnly = True
        Me.Col_Sconto2.Width = 55
        '
        'Col_Sconto3
        '
        Me.Col_Sconto3.DataPropertyName = "Sconto3"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.Format = "N2"
        DataGridViewCellStyle33.NullValue = "0"
        Me.Col_Sconto3.DefaultCellStyle = DataGridViewCellStyle33
        Me.Col_Sconto3.HeaderText = "Sc.3% "
        Me.Col_Sconto3.Name = "Col_Sconto3"
        Me.Col_Sconto3.ReadOnly = True
        Me.Col_Sconto3.Width = 55
        '
        'col_PrzAcqScontato
        '
        Me.col_PrzAcqScontato.DataPropertyName = "PrzAcqScontato"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.NullValue = "0"
        Me.col_PrzAcqScontato.DefaultCellStyle = DataGridViewCellStyle34
        Me.col_PrzAcqScontato.HeaderText = "Prz Acq. Scontato "
        Me.col_PrzAcqScontato.Name = "col_PrzAcqScontato"
        Me.col_PrzAcqScontato.ReadOnly = True
        Me.col_PrzAcqScontato.Width = 90
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel26.Controls.Add(Me.Label25)
        Me.Panel26.Controls.Add(Me.BtnMarcaArticolo)
        Me.Panel26.Controls.Add(Me.cmbMarcaArticolo)
        Me.Panel26.Controls.Add(Me.txtBarcode)
        Me.Panel26.Controls.Add(Me.Label102)
        Me.Panel26.Controls.Add(Me.txtCodArticolo)
        Me.Panel26.Controls.Add(Me.Label101)
        Me.Panel26.Controls.Add(Me.txtIDArticolo)
        Me.Panel26.Controls.Add(Me.txtCodMultiplo)
        Me.Panel26.Controls.Add(Me.Label52)
        Me.Panel26.Controls.Add(Me.lblErrBarcode)
        Me.Panel26.Controls.Add(Me.Label48)
        Me.Panel26.Controls.Add(Me.lblErrCodArt)
        Me.Panel26.Controls.Add(Me.Label8)
        Me.Panel26.Controls.Add(Me.lnkGeneraBarcode)
        Me.Panel26.Controls.Add(Me.txtCodArtSostituito)
        Me.Panel26.Controls.Add(Me.Label60)
        Me.Panel26.Controls.Add(Me.Label14)
        Me.Panel26.Controls.Add(Me.txtCodFornitore)
        Me.Panel26.Location = New System.Drawing.Point(4, 6)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(1169, 68)
        Me.Panel26.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(327, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 13)
        Me.Label25.TabIndex = 1005
        Me.Label25.Text = "Marca articolo"
        '
        'BtnMarcaArticolo
        '
        Me.BtnMarcaArticolo.BackColor = System.Drawing.Color.GhostWhite
        Me.BtnMarcaArticolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnMarcaArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMarcaArticolo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMarcaArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMarcaArticolo.Image = My.Resources.Resources.w10_search_25px
        Me.BtnMarcaArticolo.Location = New System.Drawing.Point(506, 28)
        Me.BtnMarcaArticolo.Name = "BtnMarcaArticolo"
        Me.BtnMarcaArticolo.Size = New System.Drawing.Size(30, 30)
        Me.BtnMarcaArticolo.TabIndex = 1004
        Me.BtnMarcaArticolo.TabStop = False
        Me.BtnMarcaArticolo.UseVisualStyleBackColor = False
        '
        'cmbMarcaArticolo
        '
        Me.cmbMarcaArticolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMarcaArticolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMarcaArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMarcaArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarcaArticolo.FormattingEnabled = True
        Me.cmbMarcaArticolo.Location = New System.Drawing.Point(327, 34)
        Me.cmbMarcaArticolo.Name = "cmbMarcaArticolo"
        Me.cmbMarcaArticolo.Size = New System.Drawing.Size(177, 21)
        Me.cmbMarcaArticolo.TabIndex = 1
        '
        'txtBarcode
        '
        Me.txtBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarcode.Location = New System.Drawing.Point(63, 34)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(253, 22)
        Me.txtBarcode.TabIndex = 0
        Me.txtBarcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.ForeColor = System.Drawing.Color.Red
        Me.Label102.Location = New System.Drawing.Point(1074, 17)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(18, 13)
        Me.Label102.TabIndex = 1002
        Me.Label102.Text = "(?)"
        Me.ToolTip1.SetToolTip(Me.Label102, "È possibile associare lo stesso codice a più articoli.")
        '
        'txtCodArticolo
        '
        Me.txtCodArticolo.AcceptsReturn = True
        Me.txtCodArticolo.AcceptsTab = True
        Me.txtCodArticolo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodArticolo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodArticolo.Location = New System.Drawing.Point(540, 34)
        Me.txtCodArticolo.Name = "txtCodArticolo"
        Me.txtCodArticolo.Size = New System.Drawing.Size(146, 22)
        Me.txtCodArticolo.TabIndex = 2
        Me.txtCodArticolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(992, 18)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(78, 13)
        Me.Label101.TabIndex = 1001
        Me.Label101.Text = "Cod. Multiplo"
        '
        'txtIDArticolo
        '
        Me.txtIDArticolo.BackColor = System.Drawing.SystemColors.Info
        Me.txtIDArticolo.Enabled = False
        Me.txtIDArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDArticolo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIDArticolo.Location = New System.Drawing.Point(8, 34)
        Me.txtIDArticolo.Name = "txtIDArticolo"
        Me.txtIDArticolo.ReadOnly = True
        Me.txtIDArticolo.Size = New System.Drawing.Size(44, 22)
        Me.txtIDArticolo.TabIndex = 999
        Me.txtIDArticolo.TabStop = False
        Me.txtIDArticolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCodMultiplo
        '
        Me.txtCodMultiplo.AcceptsReturn = True
        Me.txtCodMultiplo.AcceptsTab = True
        Me.txtCodMultiplo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodMultiplo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodMultiplo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodMultiplo.Location = New System.Drawing.Point(990, 34)
        Me.txtCodMultiplo.Name = "txtCodMultiplo"
        Me.txtCodMultiplo.Size = New System.Drawing.Size(132, 22)
        Me.txtCodMultiplo.TabIndex = 5
        Me.txtCodMultiplo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(540, 18)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(71, 13)
        Me.Label52.TabIndex = 999
        Me.Label52.Text = "Cod.Articolo"
        '
        'lblErrBarcode
        '
        Me.lblErrBarcode.BackColor = System.Drawing.Color.Transparent
        Me.lblErrBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrBarcode.ForeColor = System.Drawing.Color.Red
        Me.lblErrBarcode.Location = New System.Drawing.Point(63, 5)
        Me.lblErrBarcode.Name = "lblErrBarcode"
        Me.lblErrBarcode.Size = New System.Drawing.Size(157, 13)
        Me.lblErrBarcode.TabIndex = 999
        Me.lblErrBarcode.Text = "Cod. a barre già presente!"
        Me.lblErrBarcode.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(63, 18)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(81, 13)
        Me.Label48.TabIndex = 999
        Me.Label48.Text = "Codice a Barre"
        '
        'lblErrCodArt
        '
        Me.lblErrCodArt.AutoSize = True
        Me.lblErrCodArt.BackColor = System.Drawing.Color.Transparent
        Me.lblErrCodArt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrCodArt.ForeColor = System.Drawing.Color.Red
        Me.lblErrCodArt.Location = New System.Drawing.Point(540, 5)
        Me.lblErrCodArt.Name = "lblErrCodArt"
        Me.lblErrCodArt.Size = New System.Drawing.Size(144, 13)
        Me.lblErrCodArt.TabIndex = 999
        Me.lblErrCodArt.Text = "Cod. articolo già presente!"
        Me.lblErrCodArt.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 13)
        Me.Label8.TabIndex = 999
        Me.Label8.Text = "ID"
        '
        'lnkGeneraBarcode
        '
        Me.lnkGeneraBarcode.AutoSize = True
        Me.lnkGeneraBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkGeneraBarcode.Location = New System.Drawing.Point(234, 18)
        Me.lnkGeneraBarcode.Name = "lnkGeneraBarcode"
        Me.lnkGeneraBarcode.Size = New System.Drawing.Size(82, 13)
        Me.lnkGeneraBarcode.TabIndex = 999
        Me.lnkGeneraBarcode.TabStop = True
        Me.lnkGeneraBarcode.Text = "Genera Codice"
        '
        'txtCodArtSostituito
        '
        Me.txtCodArtSostituito.AcceptsReturn = True
        Me.txtCodArtSostituito.AcceptsTab = True
        Me.txtCodArtSostituito.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodArtSostituito.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodArtSostituito.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodArtSostituito.Location = New System.Drawing.Point(697, 34)
        Me.txtCodArtSostituito.Name = "txtCodArtSostituito"
        Me.txtCodArtSostituito.Size = New System.Drawing.Size(139, 22)
        Me.txtCodArtSostituito.TabIndex = 3
        Me.txtCodArtSostituito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(847, 18)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(79, 13)
        Me.Label60.TabIndex = 999
        Me.Label60.Text = "Cod.Fornitore"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(697, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(124, 13)
        Me.Label14.TabIndex = 999
        Me.Label14.Text = "Cod.Articolo Sostituito"
        '
        'txtCodFornitore
        '
        Me.txtCodFornitore.AcceptsReturn = True
        Me.txtCodFornitore.AcceptsTab = True
        Me.txtCodFornitore.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodFornitore.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodFornitore.Location = New System.Drawing.Point(847, 34)
        Me.txtCodFornitore.Name = "txtCodFornitore"
        Me.txtCodFornitore.Size = New System.Drawing.Size(132, 22)
        Me.txtCodFornitore.TabIndex = 4
        Me.txtCodFornitore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Controls.Add(Me.pbFotoArt)
        Me.Panel20.Controls.Add(Me.btnDelImage)
        Me.Panel20.Controls.Add(Me.btnInsFoto)
        Me.Panel20.Location = New System.Drawing.Point(645, 334)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(241, 196)
        Me.Panel20.TabIndex = 1016
        '
        'pbFotoArt
        '
        Me.pbFotoArt.BackColor = System.Drawing.Color.White
        Me.pbFotoArt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbFotoArt.Location = New System.Drawing.Point(14, 9)
        Me.pbFotoArt.Name = "pbFotoArt"
        Me.pbFotoArt.Size = New System.Drawing.Size(210, 152)
        Me.pbFotoArt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbFotoArt.TabIndex = 999
        Me.pbFotoArt.TabStop = False
        '
        'btnDelImage
        '
        Me.btnDelImage.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnDelImage.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDelImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelImage.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelImage.ForeColor = System.Drawing.Color.Black
        Me.btnDelImage.Image = My.Resources.Resources.w10_del_logo_waste_16px
        Me.btnDelImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelImage.Location = New System.Drawing.Point(121, 164)
        Me.btnDelImage.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnDelImage.Name = "btnDelImage"
        Me.btnDelImage.Size = New System.Drawing.Size(103, 26)
        Me.btnDelImage.TabIndex = 999
        Me.btnDelImage.TabStop = False
        Me.btnDelImage.Text = "Elimina"
        Me.btnDelImage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelImage.UseVisualStyleBackColor = False
        '
        'btnInsFoto
        '
        Me.btnInsFoto.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnInsFoto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsFoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsFoto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsFoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsFoto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsFoto.ForeColor = System.Drawing.Color.Black
        Me.btnInsFoto.Image = My.Resources.Resources.w10_logo_add_16px
        Me.btnInsFoto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsFoto.Location = New System.Drawing.Point(14, 164)
        Me.btnInsFoto.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnInsFoto.Name = "btnInsFoto"
        Me.btnInsFoto.Size = New System.Drawing.Size(103, 26)
        Me.btnInsFoto.TabIndex = 999
        Me.btnInsFoto.TabStop = False
        Me.btnInsFoto.Text = "Allega Foto"
        Me.btnInsFoto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsFoto.UseVisualStyleBackColor = False
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.cmbUmPeso)
        Me.Panel22.Controls.Add(Me.btnUbicazioni)
        Me.Panel22.Controls.Add(Me.Label20)
        Me.Panel22.Controls.Add(Me.txtPeso)
        Me.Panel22.Controls.Add(Me.cmbMarcaVeicolo)
        Me.Panel22.Controls.Add(Me.txtUbicazione)
        Me.Panel22.Controls.Add(Me.Label76)
        Me.Panel22.Controls.Add(Me.Label55)
        Me.Panel22.Controls.Add(Me.txtSerie)
        Me.Panel22.Controls.Add(Me.cmbUM)
        Me.Panel22.Controls.Add(Me.Label98)
        Me.Panel22.Controls.Add(Me.btnViewUM)
        Me.Panel22.Controls.Add(Me.txtModello)
        Me.Panel22.Controls.Add(Me.Label77)
        Me.Panel22.Controls.Add(Me.BtnModelloArt)
        Me.Panel22.Controls.Add(Me.btnMagAssoc)
        Me.Panel22.Controls.Add(Me.Label43)
        Me.Panel22.Controls.Add(Me.Label100)
        Me.Panel22.Controls.Add(Me.cmbMagAssociato)
        Me.Panel22.Controls.Add(Me.btnViewUM2)
        Me.Panel22.Controls.Add(Me.BtnTipoArt)
        Me.Panel22.Controls.Add(Me.Label4)
        Me.Panel22.Controls.Add(Me.Label99)
        Me.Panel22.Controls.Add(Me.txtMisure)
        Me.Panel22.Controls.Add(Me.txtTipo)
        Me.Panel22.Controls.Add(Me.Label95)
        Me.Panel22.Controls.Add(Me.BtnMarcaVeicolo)
        Me.Panel22.Controls.Add(Me.BtnSerieArt)
        Me.Panel22.Location = New System.Drawing.Point(462, 79)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(424, 160)
        Me.Panel22.TabIndex = 4
        '
        'cmbUmPeso
        '
        Me.cmbUmPeso.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbUmPeso.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUmPeso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbUmPeso.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUmPeso.FormattingEnabled = True
        Me.cmbUmPeso.Location = New System.Drawing.Point(322, 18)
        Me.cmbUmPeso.MaxLength = 10
        Me.cmbUmPeso.Name = "cmbUmPeso"
        Me.cmbUmPeso.Size = New System.Drawing.Size(63, 21)
        Me.cmbUmPeso.TabIndex = 1
        '
        'btnUbicazioni
        '
        Me.btnUbicazioni.BackColor = System.Drawing.Color.GhostWhite
        Me.btnUbicazioni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUbicazioni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUbicazioni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUbicazioni.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUbicazioni.Image = My.Resources.Resources.w10_search_25px
        Me.btnUbicazioni.Location = New System.Drawing.Point(388, 127)
        Me.btnUbicazioni.Name = "btnUbicazioni"
        Me.btnUbicazioni.Size = New System.Drawing.Size(30, 30)
        Me.btnUbicazioni.TabIndex = 999
        Me.btnUbicazioni.TabStop = False
        Me.btnUbicazioni.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(229, 78)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(114, 13)
        Me.Label20.TabIndex = 1012
        Me.Label20.Text = "Magazzino associato"
        '
        'txtPeso
        '
        Me.txtPeso.AcceptsReturn = True
        Me.txtPeso.AcceptsTab = True
        Me.txtPeso.BackColor = System.Drawing.SystemColors.Window
        Me.txtPeso.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPeso.Location = New System.Drawing.Point(229, 18)
        Me.txtPeso.Name = "txtPeso"
        Me.txtPeso.Size = New System.Drawing.Size(91, 22)
        Me.txtPeso.TabIndex = 0
        Me.txtPeso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbMarcaVeicolo
        '
        Me.cmbMarcaVeicolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMarcaVeicolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMarcaVeicolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMarcaVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarcaVeicolo.FormattingEnabled = True
        Me.cmbMarcaVeicolo.Location = New System.Drawing.Point(7, 18)
        Me.cmbMarcaVeicolo.Name = "cmbMarcaVeicolo"
        Me.cmbMarcaVeicolo.Size = New System.Drawing.Size(180, 21)
        Me.cmbMarcaVeicolo.TabIndex = 0
        '
        'txtUbicazione
        '
        Me.txtUbicazione.AcceptsReturn = True
        Me.txtUbicazione.AcceptsTab = True
        Me.txtUbicazione.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtUbicazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbicazione.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUbicazione.Location = New System.Drawing.Point(229, 131)
        Me.txtUbicazione.MaxLength = 3276700
        Me.txtUbicazione.Name = "txtUbicazione"
        Me.txtUbicazione.ReadOnly = True
        Me.txtUbicazione.Size = New System.Drawing.Size(158, 22)
        Me.txtUbicazione.TabIndex = 81
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(229, 4)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(31, 13)
        Me.Label76.TabIndex = 999
        Me.Label76.Text = "Peso"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(228, 116)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(64, 13)
        Me.Label55.TabIndex = 999
        Me.Label55.Text = "Ubicazione"
        '
        'txtSerie
        '
        Me.txtSerie.AcceptsReturn = True
        Me.txtSerie.AcceptsTab = True
        Me.txtSerie.BackColor = System.Drawing.SystemColors.Window
        Me.txtSerie.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSerie.Location = New System.Drawing.Point(7, 131)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(180, 22)
        Me.txtSerie.TabIndex = 3
        Me.txtSerie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbUM
        '
        Me.cmbUM.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbUM.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbUM.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUM.FormattingEnabled = True
        Me.cmbUM.Location = New System.Drawing.Point(322, 55)
        Me.cmbUM.MaxLength = 10
        Me.cmbUM.Name = "cmbUM"
        Me.cmbUM.Size = New System.Drawing.Size(63, 21)
        Me.cmbUM.TabIndex = 3
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(8, 4)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(77, 13)
        Me.Label98.TabIndex = 999
        Me.Label98.Text = "Marca veicolo"
        '
        'btnViewUM
        '
        Me.btnViewUM.BackColor = System.Drawing.Color.GhostWhite
        Me.btnViewUM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViewUM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewUM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewUM.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewUM.Image = My.Resources.Resources.w10_search_25px
        Me.btnViewUM.Location = New System.Drawing.Point(388, 51)
        Me.btnViewUM.Name = "btnViewUM"
        Me.btnViewUM.Size = New System.Drawing.Size(30, 30)
        Me.btnViewUM.TabIndex = 999
        Me.btnViewUM.TabStop = False
        Me.btnViewUM.UseVisualStyleBackColor = False
        '
        'txtModello
        '
        Me.txtModello.AcceptsReturn = True
        Me.txtModello.AcceptsTab = True
        Me.txtModello.BackColor = System.Drawing.SystemColors.Window
        Me.txtModello.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModello.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtModello.Location = New System.Drawing.Point(7, 55)
        Me.txtModello.Name = "txtModello"
        Me.txtModello.Size = New System.Drawing.Size(180, 22)
        Me.txtModello.TabIndex = 1
        Me.txtModello.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(336, 4)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(31, 13)
        Me.Label77.TabIndex = 999
        Me.Label77.Text = "U.M."
        '
        'BtnModelloArt
        '
        Me.BtnModelloArt.BackColor = System.Drawing.Color.GhostWhite
        Me.BtnModelloArt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnModelloArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnModelloArt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnModelloArt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnModelloArt.Image = My.Resources.Resources.w10_search_25px
        Me.BtnModelloArt.Location = New System.Drawing.Point(193, 51)
        Me.BtnModelloArt.Name = "BtnModelloArt"
        Me.BtnModelloArt.Size = New System.Drawing.Size(30, 30)
        Me.BtnModelloArt.TabIndex = 999
        Me.BtnModelloArt.TabStop = False
        Me.BtnModelloArt.UseVisualStyleBackColor = False
        '
        'btnMagAssoc
        '
        Me.btnMagAssoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnMagAssoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMagAssoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMagAssoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMagAssoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMagAssoc.Image = My.Resources.Resources.w10_search_25px
        Me.btnMagAssoc.Location = New System.Drawing.Point(388, 89)
        Me.btnMagAssoc.Name = "btnMagAssoc"
        Me.btnMagAssoc.Size = New System.Drawing.Size(30, 30)
        Me.btnMagAssoc.TabIndex = 1011
        Me.btnMagAssoc.TabStop = False
        Me.btnMagAssoc.UseVisualStyleBackColor = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(229, 41)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(42, 13)
        Me.Label43.TabIndex = 999
        Me.Label43.Text = "Misure"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(8, 116)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(83, 13)
        Me.Label100.TabIndex = 999
        Me.Label100.Text = "Serie cilindrata"
        '
        'cmbMagAssociato
        '
        Me.cmbMagAssociato.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagAssociato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagAssociato.DisplayMember = "Magazzino"
        Me.cmbMagAssociato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagAssociato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMagAssociato.FormattingEnabled = True
        Me.cmbMagAssociato.Location = New System.Drawing.Point(229, 93)
        Me.cmbMagAssociato.Name = "cmbMagAssociato"
        Me.cmbMagAssociato.Size = New System.Drawing.Size(158, 21)
        Me.cmbMagAssociato.TabIndex = 1010
        Me.cmbMagAssociato.TabStop = False
        Me.cmbMagAssociato.ValueMember = "IDMagazzino"
        '
        'btnViewUM2
        '
        Me.btnViewUM2.BackColor = System.Drawing.Color.GhostWhite
        Me.btnViewUM2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViewUM2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewUM2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewUM2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewUM2.Image = My.Resources.Resources.w10_search_25px
        Me.btnViewUM2.Location = New System.Drawing.Point(388, 13)
        Me.btnViewUM2.Name = "btnViewUM2"
        Me.btnViewUM2.Size = New System.Drawing.Size(30, 30)
        Me.btnViewUM2.TabIndex = 999
        Me.btnViewUM2.TabStop = False
        Me.btnViewUM2.UseVisualStyleBackColor = False
        '
        'BtnTipoArt
        '
        Me.BtnTipoArt.BackColor = System.Drawing.Color.GhostWhite
        Me.BtnTipoArt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnTipoArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnTipoArt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTipoArt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTipoArt.Image = My.Resources.Resources.w10_search_25px
        Me.BtnTipoArt.Location = New System.Drawing.Point(193, 89)
        Me.BtnTipoArt.Name = "BtnTipoArt"
        Me.BtnTipoArt.Size = New System.Drawing.Size(30, 30)
        Me.BtnTipoArt.TabIndex = 999
        Me.BtnTipoArt.TabStop = False
        Me.BtnTipoArt.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(335, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 999
        Me.Label4.Text = "U.M."
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(8, 78)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(69, 13)
        Me.Label99.TabIndex = 999
        Me.Label99.Text = "Tipo motore"
        '
        'txtMisure
        '
        Me.txtMisure.AcceptsReturn = True
        Me.txtMisure.AcceptsTab = True
        Me.txtMisure.BackColor = System.Drawing.SystemColors.Window
        Me.txtMisure.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMisure.Location = New System.Drawing.Point(229, 55)
        Me.txtMisure.Name = "txtMisure"
        Me.txtMisure.Size = New System.Drawing.Size(91, 22)
        Me.txtMisure.TabIndex = 2
        Me.txtMisure.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTipo
        '
        Me.txtTipo.AcceptsReturn = True
        Me.txtTipo.AcceptsTab = True
        Me.txtTipo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTipo.Location = New System.Drawing.Point(7, 93)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.Size = New System.Drawing.Size(180, 22)
        Me.txtTipo.TabIndex = 2
        Me.txtTipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(8, 41)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(89, 13)
        Me.Label95.TabIndex = 999
        Me.Label95.Text = "Modello veicolo"
        '
        'BtnMarcaVeicolo
        '
        Me.BtnMarcaVeicolo.BackColor = System.Drawing.Color.GhostWhite
        Me.BtnMarcaVeicolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnMarcaVeicolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMarcaVeicolo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMarcaVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMarcaVeicolo.Image = My.Resources.Resources.w10_search_25px
        Me.BtnMarcaVeicolo.Location = New System.Drawing.Point(193, 13)
        Me.BtnMarcaVeicolo.Name = "BtnMarcaVeicolo"
        Me.BtnMarcaVeicolo.Size = New System.Drawing.Size(30, 30)
        Me.BtnMarcaVeicolo.TabIndex = 999
        Me.BtnMarcaVeicolo.TabStop = False
        Me.BtnMarcaVeicolo.UseVisualStyleBackColor = False
        '
        'BtnSerieArt
        '
        Me.BtnSerieArt.BackColor = System.Drawing.Color.GhostWhite
        Me.BtnSerieArt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnSerieArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSerieArt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSerieArt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSerieArt.Image = My.Resources.Resources.w10_search_25px
        Me.BtnSerieArt.Location = New System.Drawing.Point(193, 127)
        Me.BtnSerieArt.Name = "BtnSerieArt"
        Me.BtnSerieArt.Size = New System.Drawing.Size(30, 30)
        Me.BtnSerieArt.TabIndex = 999
        Me.BtnSerieArt.TabStop = False
        Me.BtnSerieArt.UseVisualStyleBackColor = False
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Controls.Add(Me.txtScForn3)
        Me.Panel21.Controls.Add(Me.lnkCalcolaSconto)
        Me.Panel21.Controls.Add(Me.txtPrzAcqSc)
        Me.Panel21.Controls.Add(Me.lnkCalcolPrzScontato)
        Me.Panel21.Controls.Add(Me.Label94)
        Me.Panel21.Controls.Add(Me.Label5)
        Me.Panel21.Controls.Add(Me.txtPrzAcqScIvato)
        Me.Panel21.Controls.Add(Me.Label93)
        Me.Panel21.Controls.Add(Me.txtScForn1)
        Me.Panel21.Controls.Add(Me.Label89)
        Me.Panel21.Controls.Add(Me.Label90)
        Me.Panel21.Controls.Add(Me.txtScForn2)
        Me.Panel21.Location = New System.Drawing.Point(506, 244)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(380, 85)
        Me.Panel21.TabIndex = 3
        '
        'txtScForn3
        '
        Me.txtScForn3.AcceptsReturn = True
        Me.txtScForn3.AcceptsTab = True
        Me.txtScForn3.BackColor = System.Drawing.Color.OldLace
        Me.txtScForn3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScForn3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtScForn3.Location = New System.Drawing.Point(115, 55)
        Me.txtScForn3.Name = "txtScForn3"
        Me.txtScForn3.Size = New System.Drawing.Size(50, 22)
        Me.txtScForn3.TabIndex = 2
        Me.txtScForn3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnkCalcolaSconto
        '
        Me.lnkCalcolaSconto.AutoSize = True
        Me.lnkCalcolaSconto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCalcolaSconto.Location = New System.Drawing.Point(238, 8)
        Me.lnkCalcolaSconto.Name = "lnkCalcolaSconto"
        Me.lnkCalcolaSconto.Size = New System.Drawing.Size(104, 13)
        Me.lnkCalcolaSconto.TabIndex = 999
        Me.lnkCalcolaSconto.TabStop = True
        Me.lnkCalcolaSconto.Text = "Calcola % Sconto 1"
        '
        'txtPrzAcqSc
        '
        Me.txtPrzAcqSc.AcceptsReturn = True
        Me.txtPrzAcqSc.AcceptsTab = True
        Me.txtPrzAcqSc.BackColor = System.Drawing.Color.OldLace
        Me.txtPrzAcqSc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrzAcqSc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrzAcqSc.Location = New System.Drawing.Point(196, 55)
        Me.txtPrzAcqSc.Name = "txtPrzAcqSc"
        Me.txtPrzAcqSc.Size = New System.Drawing.Size(80, 22)
        Me.txtPrzAcqSc.TabIndex = 3
        Me.txtPrzAcqSc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnkCalcolPrzScontato
        '
        Me.lnkCalcolPrzScontato.AutoSize = True
        Me.lnkCalcolPrzScontato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCalcolPrzScontato.Location = New System.Drawing.Point(4, 9)
        Me.lnkCalcolPrzScontato.Name = "lnkCalcolPrzScontato"
        Me.lnkCalcolPrzScontato.Size = New System.Drawing.Size(180, 13)
        Me.lnkCalcolPrzScontato.TabIndex = 999
        Me.lnkCalcolPrzScontato.TabStop = True
        Me.lnkCalcolPrzScontato.Text = "Calcola Prezzo Scontato Fornitore"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(196, 26)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(76, 26)
        Me.Label94.TabIndex = 999
        Me.Label94.Text = "Prz. Acquisto " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Iva esclusa)"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(122, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 999
        Me.Label5.Text = "%Sc.3"
        '
        'txtPrzAcqScIvato
        '
        Me.txtPrzAcqScIvato.AcceptsReturn = True
        Me.txtPrzAcqScIvato.AcceptsTab = True
        Me.txtPrzAcqScIvato.BackColor = System.Drawing.Color.OldLace
        Me.txtPrzAcqScIvato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrzAcqScIvato.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrzAcqScIvato.Location = New System.Drawing.Point(282, 55)
        Me.txtPrzAcqScIvato.Name = "txtPrzAcqScIvato"
        Me.txtPrzAcqScIvato.Size = New System.Drawing.Size(80, 22)
        Me.txtPrzAcqScIvato.TabIndex = 4
        Me.txtPrzAcqScIvato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(286, 26)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(73, 26)
        Me.Label93.TabIndex = 999
        Me.Label93.Text = "Prz. Acquisto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Iva Inclusa)"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtScForn1
        '
        Me.txtScForn1.AcceptsReturn = True
        Me.txtScForn1.AcceptsTab = True
        Me.txtScForn1.BackColor = System.Drawing.Color.OldLace
        Me.txtScForn1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScForn1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtScForn1.Location = New System.Drawing.Point(11, 55)
        Me.txtScForn1.Name = "txtScForn1"
        Me.txtScForn1.Size = New System.Drawing.Size(50, 22)
        Me.txtScForn1.TabIndex = 0
        Me.txtScForn1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(70, 39)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(36, 13)
        Me.Label89.TabIndex = 999
        Me.Label89.Text = "%Sc.2"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(18, 39)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(36, 13)
        Me.Label90.TabIndex = 999
        Me.Label90.Text = "%Sc.1"
        '
        'txtScForn2
        '
        Me.txtScForn2.AcceptsReturn = True
        Me.txtScForn2.AcceptsTab = True
        Me.txtScForn2.BackColor = System.Drawing.Color.OldLace
        Me.txtScForn2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScForn2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtScForn2.Location = New System.Drawing.Point(63, 55)
        Me.txtScForn2.Name = "txtScForn2"
        Me.txtScForn2.Size = New System.Drawing.Size(50, 22)
        Me.txtScForn2.TabIndex = 1
        Me.txtScForn2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'panMovimentiArticolo
        '
        Me.panMovimentiArticolo.BackColor = System.Drawing.SystemColors.Info
        Me.panMovimentiArticolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panMovimentiArticolo.Controls.Add(Me.btnRettGiacenza)
        Me.panMovimentiArticolo.Controls.Add(Me.btnScaricaMerce)
        Me.panMovimentiArticolo.Controls.Add(Me.btnCaricaMerce)
        Me.panMovimentiArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panMovimentiArticolo.Location = New System.Drawing.Point(892, 490)
        Me.panMovimentiArticolo.Name = "panMovimentiArticolo"
        Me.panMovimentiArticolo.Size = New System.Drawing.Size(281, 40)
        Me.panMovimentiArticolo.TabIndex = 999
        '
        'btnRettGiacenza
        '
        Me.btnRettGiacenza.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRettGiacenza.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRettGiacenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRettGiacenza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRettGiacenza.Location = New System.Drawing.Point(182, 8)
        Me.btnRettGiacenza.Name = "btnRettGiacenza"
        Me.btnRettGiacenza.Size = New System.Drawing.Size(85, 23)
        Me.btnRettGiacenza.TabIndex = 1002
        Me.btnRettGiacenza.Text = "Rettifica"
        Me.btnRettGiacenza.UseVisualStyleBackColor = False
        '
        'btnScaricaMerce
        '
        Me.btnScaricaMerce.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnScaricaMerce.BackColor = System.Drawing.Color.GhostWhite
        Me.btnScaricaMerce.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScaricaMerce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScaricaMerce.Location = New System.Drawing.Point(97, 8)
        Me.btnScaricaMerce.Name = "btnScaricaMerce"
        Me.btnScaricaMerce.Size = New System.Drawing.Size(85, 23)
        Me.btnScaricaMerce.TabIndex = 1001
        Me.btnScaricaMerce.Text = "Scarica"
        Me.btnScaricaMerce.UseVisualStyleBackColor = False
        '
        'btnCaricaMerce
        '
        Me.btnCaricaMerce.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCaricaMerce.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCaricaMerce.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCaricaMerce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCaricaMerce.Location = New System.Drawing.Point(12, 8)
        Me.btnCaricaMerce.Name = "btnCaricaMerce"
        Me.btnCaricaMerce.Size = New System.Drawing.Size(85, 23)
        Me.btnCaricaMerce.TabIndex = 1000
        Me.btnCaricaMerce.Text = "Carica"
        Me.btnCaricaMerce.UseVisualStyleBackColor = False
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel25.Controls.Add(Me.btnViewCat)
        Me.Panel25.Controls.Add(Me.Label28)
        Me.Panel25.Controls.Add(Me.cmbCat)
        Me.Panel25.Controls.Add(Me.Label2)
        Me.Panel25.Controls.Add(Me.txtDescrizione)
        Me.Panel25.Controls.Add(Me.cmbTipologiaArticolo)
        Me.Panel25.Controls.Add(Me.Label3)
        Me.Panel25.Location = New System.Drawing.Point(4, 79)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(451, 160)
        Me.Panel25.TabIndex = 1
        '
        'btnViewCat
        '
        Me.btnViewCat.BackColor = System.Drawing.Color.GhostWhite
        Me.btnViewCat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnViewCat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewCat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewCat.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewCat.Image = My.Resources.Resources.w10_search_25px
        Me.btnViewCat.Location = New System.Drawing.Point(408, 120)
        Me.btnViewCat.Name = "btnViewCat"
        Me.btnViewCat.Size = New System.Drawing.Size(30, 30)
        Me.btnViewCat.TabIndex = 999
        Me.btnViewCat.TabStop = False
        Me.btnViewCat.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 13)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(85, 13)
        Me.Label28.TabIndex = 999
        Me.Label28.Text = "Tipo di Articolo"
        '
        'cmbCat
        '
        Me.cmbCat.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbCat.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCat.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCat.FormattingEnabled = True
        Me.cmbCat.Location = New System.Drawing.Point(8, 126)
        Me.cmbCat.Name = "cmbCat"
        Me.cmbCat.Size = New System.Drawing.Size(394, 21)
        Me.cmbCat.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 999
        Me.Label2.Text = "Categoria"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.AcceptsReturn = True
        Me.txtDescrizione.AcceptsTab = True
        Me.txtDescrizione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescrizione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizione.Location = New System.Drawing.Point(8, 66)
        Me.txtDescrizione.MaxLength = 50
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(430, 22)
        Me.txtDescrizione.TabIndex = 0
        '
        'cmbTipologiaArticolo
        '
        Me.cmbTipologiaArticolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbTipologiaArticolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipologiaArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipologiaArticolo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipologiaArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipologiaArticolo.FormattingEnabled = True
        Me.cmbTipologiaArticolo.Items.AddRange(New Object() {"Articolo con Magazzino", "Articolo Assemblato", "Articolo Con Lotti/Scadenze", "Articolo con Numero Seriale", "Articolo Taglie e Colori", "Articolo/Servizio Senza Magazzino"})
        Me.cmbTipologiaArticolo.Location = New System.Drawing.Point(100, 8)
        Me.cmbTipologiaArticolo.Name = "cmbTipologiaArticolo"
        Me.cmbTipologiaArticolo.Size = New System.Drawing.Size(338, 23)
        Me.cmbTipologiaArticolo.TabIndex = 0
        Me.cmbTipologiaArticolo.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 999
        Me.Label3.Text = "Descrizione"
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.Controls.Add(Me.Panel1)
        Me.Panel24.Controls.Add(Me.txtPrzSc4Dec)
        Me.Panel24.Controls.Add(Me.cmbCodiceIVA)
        Me.Panel24.Controls.Add(Me.txtPrzAcq4Dec)
        Me.Panel24.Controls.Add(Me.Label92)
        Me.Panel24.Controls.Add(Me.btnDescIVA)
        Me.Panel24.Location = New System.Drawing.Point(4, 244)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(497, 85)
        Me.Panel24.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.lblCosto)
        Me.Panel1.Controls.Add(Me.txtPrzListinoCostruttoreIvato)
        Me.Panel1.Controls.Add(Me.txtPrzListinoCostr)
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(223, 14)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(260, 54)
        Me.Panel1.TabIndex = 1000
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Label46.Location = New System.Drawing.Point(138, 2)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(106, 26)
        Me.Label46.TabIndex = 999
        Me.Label46.Text = "Listino Costruttore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(iva inclusa)"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCosto
        '
        Me.lblCosto.BackColor = System.Drawing.Color.Transparent
        Me.lblCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCosto.Location = New System.Drawing.Point(16, 0)
        Me.lblCosto.Name = "lblCosto"
        Me.lblCosto.Size = New System.Drawing.Size(106, 26)
        Me.lblCosto.TabIndex = 999
        Me.lblCosto.Text = "Listino Costruttore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(iva esclusa)"
        Me.lblCosto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtPrzListinoCostruttoreIvato
        '
        Me.txtPrzListinoCostruttoreIvato.AcceptsReturn = True
        Me.txtPrzListinoCostruttoreIvato.AcceptsTab = True
        Me.txtPrzListinoCostruttoreIvato.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrzListinoCostruttoreIvato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtPrzListinoCostruttoreIvato.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrzListinoCostruttoreIvato.Location = New System.Drawing.Point(137, 28)
        Me.txtPrzListinoCostruttoreIvato.Name = "txtPrzListinoCostruttoreIvato"
        Me.txtPrzListinoCostruttoreIvato.Size = New System.Drawing.Size(108, 22)
        Me.txtPrzListinoCostruttoreIvato.TabIndex = 1
        Me.txtPrzListinoCostruttoreIvato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrzListinoCostr
        '
        Me.txtPrzListinoCostr.AcceptsReturn = True
        Me.txtPrzListinoCostr.AcceptsTab = True
        Me.txtPrzListinoCostr.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrzListinoCostr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPrzListinoCostr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtPrzListinoCostr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrzListinoCostr.Location = New System.Drawing.Point(15, 28)
        Me.txtPrzListinoCostr.Name = "txtPrzListinoCostr"
        Me.txtPrzListinoCostr.Size = New System.Drawing.Size(108, 22)
        Me.txtPrzListinoCostr.TabIndex = 0
        Me.txtPrzListinoCostr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrzSc4Dec
        '
        Me.txtPrzSc4Dec.AcceptsReturn = True
        Me.txtPrzSc4Dec.AcceptsTab = True
        Me.txtPrzSc4Dec.BackColor = System.Drawing.SystemColors.Info
    End Sub

End Class
