Partial Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtNoteGeneriche.TabIndex = 489
        Me.TabDettagliDocumento.BackColor = System.Drawing.Color.GhostWhite
        Me.TabDettagliDocumento.Controls.Add(Me.dgDettagli)
        Me.TabDettagliDocumento.Controls.Add(Me.lblUtente)
        Me.TabDettagliDocumento.Controls.Add(Me.TabControl2)
        Me.TabDettagliDocumento.Controls.Add(Me.lblNumRighe)
        Me.TabDettagliDocumento.Controls.Add(Me.lblTotQta)
        Me.TabDettagliDocumento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabDettagliDocumento.Location = New System.Drawing.Point(4, 22)
        Me.TabDettagliDocumento.Name = "TabDettagliDocumento"
        Me.TabDettagliDocumento.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDettagliDocumento.Size = New System.Drawing.Size(1098, 462)
        Me.TabDettagliDocumento.TabIndex = 0
        Me.TabDettagliDocumento.Text = "Dettagli Documento"
        '
        'dgDettagli
        '
        Me.dgDettagli.AllowDrop = True
        Me.dgDettagli.AllowUserToAddRows = False
        Me.dgDettagli.AllowUserToOrderColumns = True
        Me.dgDettagli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgDettagli.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgDettagli.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDettagli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDettagli.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgDettagli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDettagli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDRiga, Me.nRiga, Me.IDFattura, Me.NumDoc, Me.CodArticolo, Me.categoria, Me.colUbicazioneMag, Me.Descrizione, Me.Taglia, Me.Colore, Me.col_ModArticolo, Me.UnitàM, Me.AliquotaIVA, Me.Quantità, Me.PrzUnit4dec, Me.PrzIvaEscl, Me.PrzIvaIncl, Me.colCheckListino, Me.Sconto1, Me.Sconto2, Me.Sconto3, Me.TotaleImponibile, Me.TotaleImposta, Me.IDarticolo, Me.IDCodIva, Me.Anno, Me.IDCategorie, Me.Importo, Me.ImportoIvato, Me.Magazzino, Me.colTipoConto, Me.IDTipoConto, Me.CentroDiCosto, Me.IDCentroDiCosto, Me.IDTaglia, Me.IDColore, Me.IDDocIncluso, Me.IDTipoDocIncluso, Me.MovimentaMag, Me.SerialeLotto, Me.DataScadLotto, Me.DataProdLotto, Me.IDTipologiaArt, Me.Giacenza, Me.colIDMagazzino, Me.PrzUnitarioAcquisto, Me.PrzUnitarioAcquistoivato})
        Me.dgDettagli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgDettagli.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgDettagli.Location = New System.Drawing.Point(8, 139)
        Me.dgDettagli.Name = "dgDettagli"
        Me.dgDettagli.RowHeadersWidth = 30
        Me.dgDettagli.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgDettagli.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgDettagli.Size = New System.Drawing.Size(1082, 298)
        Me.dgDettagli.TabIndex = 2
        Me.dgDettagli.TabStop = False
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(1, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1097, 139)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.Controls.Add(Me.pannelloInsRapido)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1089, 113)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Inserimento "
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.btnArticoli)
        Me.Panel5.Controls.Add(Me.lnkcancellaCentriCosto)
        Me.Panel5.Controls.Add(Me.btnNumerazione)
        Me.Panel5.Controls.Add(Me.btnCentriDiCosto)
        Me.Panel5.Controls.Add(Me.cmbNr2)
        Me.Panel5.Controls.Add(Me.Label78)
        Me.Panel5.Controls.Add(Me.lblCentriDiCosto)
        Me.Panel5.Controls.Add(Me.cmbCentriDiCosto)
        Me.Panel5.Controls.Add(Me.btnSpeseC)
        Me.Panel5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel5.Location = New System.Drawing.Point(6, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1077, 46)
        Me.Panel5.TabIndex = 910
        '
        'btnArticoli
        '
        Me.btnArticoli.BackColor = System.Drawing.Color.GhostWhite
        Me.btnArticoli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArticoli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnArticoli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArticoli.ForeColor = System.Drawing.Color.Black
        Me.btnArticoli.Image = My.Resources.Resources.w10_product_32px
        Me.btnArticoli.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnArticoli.Location = New System.Drawing.Point(3, 6)
        Me.btnArticoli.Name = "btnArticoli"
        Me.btnArticoli.Size = New System.Drawing.Size(116, 36)
        Me.btnArticoli.TabIndex = 64
        Me.btnArticoli.Text = "Articoli"
        Me.btnArticoli.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnArticoli.UseVisualStyleBackColor = False
        '
        'lnkcancellaCentriCosto
        '
        Me.lnkcancellaCentriCosto.AutoSize = True
        Me.lnkcancellaCentriCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkcancellaCentriCosto.LinkColor = System.Drawing.Color.Maroon
        Me.lnkcancellaCentriCosto.Location = New System.Drawing.Point(728, 5)
        Me.lnkcancellaCentriCosto.Name = "lnkcancellaCentriCosto"
        Me.lnkcancellaCentriCosto.Size = New System.Drawing.Size(50, 13)
        Me.lnkcancellaCentriCosto.TabIndex = 615
        Me.lnkcancellaCentriCosto.TabStop = True
        Me.lnkcancellaCentriCosto.Text = "Cancella"
        Me.lnkcancellaCentriCosto.Visible = False
        '
        'btnNumerazione
        '
        Me.btnNumerazione.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNumerazione.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNumerazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNumerazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNumerazione.Image = My.Resources.Resources.w10_search_25px
        Me.btnNumerazione.Location = New System.Drawing.Point(1035, 11)
        Me.btnNumerazione.Name = "btnNumerazione"
        Me.btnNumerazione.Size = New System.Drawing.Size(30, 30)
        Me.btnNumerazione.TabIndex = 443
        Me.btnNumerazione.TabStop = False
        Me.btnNumerazione.UseVisualStyleBackColor = False
        Me.btnNumerazione.Visible = False
        '
        'btnCentriDiCosto
        '
        Me.btnCentriDiCosto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCentriDiCosto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCentriDiCosto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCentriDiCosto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCentriDiCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCentriDiCosto.Image = My.Resources.Resources.w10_search_25px
        Me.btnCentriDiCosto.Location = New System.Drawing.Point(787, 13)
        Me.btnCentriDiCosto.Name = "btnCentriDiCosto"
        Me.btnCentriDiCosto.Size = New System.Drawing.Size(30, 30)
        Me.btnCentriDiCosto.TabIndex = 614
        Me.btnCentriDiCosto.TabStop = False
        Me.btnCentriDiCosto.UseVisualStyleBackColor = False
        Me.btnCentriDiCosto.Visible = False
        '
        'cmbNr2
        '
        Me.cmbNr2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbNr2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbNr2.DisplayMember = "IDNumSec"
        Me.cmbNr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNr2.FormattingEnabled = True
        Me.cmbNr2.Location = New System.Drawing.Point(946, 17)
        Me.cmbNr2.Name = "cmbNr2"
        Me.cmbNr2.Size = New System.Drawing.Size(86, 24)
        Me.cmbNr2.TabIndex = 1
        Me.cmbNr2.ValueMember = "IDNumSec"
        Me.cmbNr2.Visible = False
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label78.Location = New System.Drawing.Point(862, 21)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(81, 15)
        Me.Label78.TabIndex = 436
        Me.Label78.Text = "Numerazione"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label78.Visible = False
        '
        'lblCentriDiCosto
        '
        Me.lblCentriDiCosto.AutoSize = True
        Me.lblCentriDiCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCentriDiCosto.ForeColor = System.Drawing.Color.Navy
        Me.lblCentriDiCosto.Location = New System.Drawing.Point(605, 5)
        Me.lblCentriDiCosto.Name = "lblCentriDiCosto"
        Me.lblCentriDiCosto.Size = New System.Drawing.Size(84, 13)
        Me.lblCentriDiCosto.TabIndex = 613
        Me.lblCentriDiCosto.Text = "Centri di Costo"
        Me.lblCentriDiCosto.Visible = False
        '
        'cmbCentriDiCosto
        '
        Me.cmbCentriDiCosto.BackColor = System.Drawing.Color.Lavender
        Me.cmbCentriDiCosto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCentriDiCosto.DisplayMember = "Magazzino"
        Me.cmbCentriDiCosto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCentriDiCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentriDiCosto.FormattingEnabled = True
        Me.cmbCentriDiCosto.Location = New System.Drawing.Point(596, 21)
        Me.cmbCentriDiCosto.Name = "cmbCentriDiCosto"
        Me.cmbCentriDiCosto.Size = New System.Drawing.Size(179, 21)
        Me.cmbCentriDiCosto.TabIndex = 612
        Me.cmbCentriDiCosto.ValueMember = "IDMagazzino"
        Me.cmbCentriDiCosto.Visible = False
        '
        'btnSpeseC
        '
        Me.btnSpeseC.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSpeseC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSpeseC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSpeseC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpeseC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpeseC.ForeColor = System.Drawing.Color.Black
        Me.btnSpeseC.Image = My.Resources.Resources.w10_bill_32px
        Me.btnSpeseC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpeseC.Location = New System.Drawing.Point(119, 6)
        Me.btnSpeseC.Name = "btnSpeseC"
        Me.btnSpeseC.Size = New System.Drawing.Size(116, 36)
        Me.btnSpeseC.TabIndex = 66
        Me.btnSpeseC.Text = "Spese Varie"
        Me.btnSpeseC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSpeseC.UseVisualStyleBackColor = False
        '
        'pannelloInsRapido
        '
        Me.pannelloInsRapido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pannelloInsRapido.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pannelloInsRapido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pannelloInsRapido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pannelloInsRapido.Controls.Add(Me.Label39)
        Me.pannelloInsRapido.Controls.Add(Me.Label128)
        Me.pannelloInsRapido.Controls.Add(Me.txtCodMultiplo)
        Me.pannelloInsRapido.Controls.Add(Me.btnApriDlgArticolo)
        Me.pannelloInsRapido.Controls.Add(Me.txtDescrArticolo)
        Me.pannelloInsRapido.Controls.Add(Me.txtFocusSu)
        Me.pannelloInsRapido.Controls.Add(Me.lblMsgBarcode)
        Me.pannelloInsRapido.Controls.Add(Me.txtPrz4Dec)
        Me.pannelloInsRapido.Controls.Add(Me.txtIDArticolo)
        Me.pannelloInsRapido.Controls.Add(Me.lblPrezzo)
        Me.pannelloInsRapido.Controls.Add(Me.Label69)
        Me.pannelloInsRapido.Controls.Add(Me.btnAggiungiAlDoc)
        Me.pannelloInsRapido.Controls.Add(Me.txtQta)
        Me.pannelloInsRapido.Controls.Add(Me.Label68)
        Me.pannelloInsRapido.Controls.Add(Me.txtBarcode)
        Me.pannelloInsRapido.Controls.Add(Me.Label13)
        Me.pannelloInsRapido.Controls.Add(Me.txtCodArticolo)
        Me.pannelloInsRapido.Controls.Add(Me.Label5)
        Me.pannelloInsRapido.Controls.Add(Me.Label12)
        Me.pannelloInsRapido.Controls.Add(Me.cmbMagazzino)
        Me.pannelloInsRapido.Controls.Add(Me.txtPrezzo)
        Me.pannelloInsRapido.Controls.Add(Me.txtPrezzoIvato)
        Me.pannelloInsRapido.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pannelloInsRapido.Location = New System.Drawing.Point(6, 51)
        Me.pannelloInsRapido.Name = "pannelloInsRapido"
        Me.pannelloInsRapido.Size = New System.Drawing.Size(1077, 58)
        Me.pannelloInsRapido.TabIndex = 71
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.White
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(8, 38)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(110, 15)
        Me.Label39.TabIndex = 910
        Me.Label39.Text = "+'Invio' per ricerca"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.Black
        Me.Label128.Location = New System.Drawing.Point(125, 2)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(89, 13)
        Me.Label128.TabIndex = 721
        Me.Label128.Text = "Codice Multiplo"
        '
        'txtCodMultiplo
        '
        Me.txtCodMultiplo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodMultiplo.Location = New System.Drawing.Point(122, 16)
        Me.txtCodMultiplo.Name = "txtCodMultiplo"
        Me.txtCodMultiplo.Size = New System.Drawing.Size(92, 22)
        Me.txtCodMultiplo.TabIndex = 6
        '
        'btnApriDlgArticolo
        '
        Me.btnApriDlgArticolo.BackColor = System.Drawing.Color.LightGray
        Me.btnApriDlgArticolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnApriDlgArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgArticolo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriDlgArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriDlgArticolo.Location = New System.Drawing.Point(650, 16)
        Me.btnApriDlgArticolo.Name = "btnApriDlgArticolo"
        Me.btnApriDlgArticolo.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgArticolo.TabIndex = 717
        Me.btnApriDlgArticolo.Text = "v"
        Me.btnApriDlgArticolo.UseVisualStyleBackColor = False
        '
        'txtDescrArticolo
        '
        Me.txtDescrArticolo.BackColor = System.Drawing.Color.White
        Me.txtDescrArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrArticolo.Location = New System.Drawing.Point(347, 16)
        Me.txtDescrArticolo.Name = "txtDescrArticolo"
        Me.txtDescrArticolo.ReadOnly = True
        Me.txtDescrArticolo.Size = New System.Drawing.Size(321, 22)
        Me.txtDescrArticolo.TabIndex = 8
        '
        'txtFocusSu
        '
        Me.txtFocusSu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFocusSu.Location = New System.Drawing.Point(533, -2)
        Me.txtFocusSu.Name = "txtFocusSu"
        Me.txtFocusSu.Size = New System.Drawing.Size(56, 22)
        Me.txtFocusSu.TabIndex = 602
        Me.txtFocusSu.Visible = False
        '
        'lblMsgBarcode
        '
        Me.lblMsgBarcode.AutoSize = True
        Me.lblMsgBarcode.BackColor = System.Drawing.Color.Yellow
        Me.lblMsgBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgBarcode.ForeColor = System.Drawing.Color.Red
        Me.lblMsgBarcode.Location = New System.Drawing.Point(223, 39)
        Me.lblMsgBarcode.Name = "lblMsgBarcode"
        Me.lblMsgBarcode.Size = New System.Drawing.Size(113, 13)
        Me.lblMsgBarcode.TabIndex = 598
        Me.lblMsgBarcode.Text = "barcode non trovato"
        Me.lblMsgBarcode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMsgBarcode.Visible = False
        '
        'txtPrz4Dec
        '
        Me.txtPrz4Dec.AcceptsReturn = True
        Me.txtPrz4Dec.AcceptsTab = True
        Me.txtPrz4Dec.BackColor = System.Drawing.SystemColors.Info
        Me.txtPrz4Dec.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrz4Dec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrz4Dec.Location = New System.Drawing.Point(576, -1)
        Me.txtPrz4Dec.Name = "txtPrz4Dec"
        Me.txtPrz4Dec.Size = New System.Drawing.Size(72, 22)
        Me.txtPrz4Dec.TabIndex = 601
        Me.txtPrz4Dec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPrz4Dec.Visible = False
        Me.txtPrz4Dec.WordWrap = False
        '
        'txtIDArticolo
        '
        Me.txtIDArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtIDArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDArticolo.Location = New System.Drawing.Point(461, -4)
        Me.txtIDArticolo.Name = "txtIDArticolo"
        Me.txtIDArticolo.Size = New System.Drawing.Size(66, 22)
        Me.txtIDArticolo.TabIndex = 596
        Me.txtIDArticolo.TabStop = False
        Me.txtIDArticolo.Visible = False
        '
        'lblPrezzo
        '
        Me.lblPrezzo.AutoSize = True
        Me.lblPrezzo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrezzo.ForeColor = System.Drawing.Color.Black
        Me.lblPrezzo.Location = New System.Drawing.Point(729, 2)
        Me.lblPrezzo.Name = "lblPrezzo"
        Me.lblPrezzo.Size = New System.Drawing.Size(40, 13)
        Me.lblPrezzo.TabIndex = 500
        Me.lblPrezzo.Text = "Prezzo"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(672, 2)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(52, 13)
        Me.Label69.TabIndex = 498
        Me.Label69.Text = "Quantità"
        '
        'btnAggiungiAlDoc
        '
        Me.btnAggiungiAlDoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiungiAlDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAggiungiAlDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiungiAlDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungiAlDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiungiAlDoc.ForeColor = System.Drawing.Color.Black
        Me.btnAggiungiAlDoc.Image = My.Resources.Resources.w10_add_receipt_25px
        Me.btnAggiungiAlDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAggiungiAlDoc.Location = New System.Drawing.Point(951, 7)
        Me.btnAggiungiAlDoc.Name = "btnAggiungiAlDoc"
        Me.btnAggiungiAlDoc.Size = New System.Drawing.Size(120, 36)
        Me.btnAggiungiAlDoc.TabIndex = 11
        Me.btnAggiungiAlDoc.Text = "Aggiungi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "al doc."
        Me.btnAggiungiAlDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiungiAlDoc.UseVisualStyleBackColor = False
        '
        'txtQta
        '
        Me.txtQta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQta.Location = New System.Drawing.Point(673, 16)
        Me.txtQta.Name = "txtQta"
        Me.txtQta.Size = New System.Drawing.Size(51, 22)
        Me.txtQta.TabIndex = 9
        Me.txtQta.Text = "1"
        Me.txtQta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Location = New System.Drawing.Point(352, 2)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(109, 13)
        Me.Label68.TabIndex = 496
        Me.Label68.Text = "Descrizione Articolo"
        '
        'txtBarcode
        '
        Me.txtBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarcode.Location = New System.Drawing.Point(218, 16)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(123, 22)
        Me.txtBarcode.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(12, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 463
        Me.Label13.Text = "Codice Articolo"
        '
        'txtCodArticolo
        '
        Me.txtCodArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodArticolo.Location = New System.Drawing.Point(8, 16)
        Me.txtCodArticolo.Name = "txtCodArticolo"
        Me.txtCodArticolo.Size = New System.Drawing.Size(110, 22)
        Me.txtCodArticolo.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(804, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 13)
        Me.Label5.TabIndex = 459
        Me.Label5.Text = "Carica Merce In Magazzino"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(217, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 13)
        Me.Label12.TabIndex = 458
        Me.Label12.Text = "Codice a Barre"
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagazzino.DisplayMember = "Magazzino"
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(804, 17)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(142, 21)
        Me.cmbMagazzino.TabIndex = 11
        Me.cmbMagazzino.ValueMember = "IDMagazzino"
        '
        'txtPrezzo
        '
        Me.txtPrezzo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzo.Location = New System.Drawing.Point(729, 16)
        Me.txtPrezzo.Name = "txtPrezzo"
        Me.txtPrezzo.Size = New System.Drawing.Size(70, 22)
        Me.txtPrezzo.TabIndex = 9
        Me.txtPrezzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrezzoIvato
        '
        Me.txtPrezzoIvato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoIvato.Location = New System.Drawing.Point(729, 16)
        Me.txtPrezzoIvato.Name = "txtPrezzoIvato"
        Me.txtPrezzoIvato.Size = New System.Drawing.Size(70, 22)
        Me.txtPrezzoIvato.TabIndex = 10
        Me.txtPrezzoIvato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPage2.Controls.Add(Me.Panel11)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.Panel7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1089, 113)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = " Spese, Sconti"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel11.Controls.Add(Me.txtInsScInRighe)
        Me.Panel11.Controls.Add(Me.Label1)
        Me.Panel11.Controls.Add(Me.btnSelSconto)
        Me.Panel11.Controls.Add(Me.Label63)
        Me.Panel11.Controls.Add(Me.cmbSelSconto)
        Me.Panel11.Controls.Add(Me.Label126)
        Me.Panel11.Location = New System.Drawing.Point(725, 6)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(356, 100)
        Me.Panel11.TabIndex = 627
        '
        'txtInsScInRighe
        '
        Me.txtInsScInRighe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsScInRighe.Location = New System.Drawing.Point(152, 53)
        Me.txtInsScInRighe.Name = "txtInsScInRighe"
        Me.txtInsScInRighe.Size = New System.Drawing.Size(51, 25)
        Me.txtInsScInRighe.TabIndex = 630
        Me.txtInsScInRighe.Text = "0,0"
        Me.txtInsScInRighe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(206, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 21)
        Me.Label1.TabIndex = 631
        Me.Label1.Text = "%"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnSelSconto
        '
        Me.btnSelSconto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSelSconto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelSconto.Image = My.Resources.Resources.w10_deposit_32px
        Me.btnSelSconto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelSconto.Location = New System.Drawing.Point(235, 47)
        Me.btnSelSconto.Name = "btnSelSconto"
        Me.btnSelSconto.Size = New System.Drawing.Size(99, 37)
        Me.btnSelSconto.TabIndex = 629
        Me.btnSelSconto.Text = "Applica"
        Me.btnSelSconto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSelSconto.UseVisualStyleBackColor = False
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(25, 39)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(56, 13)
        Me.Label63.TabIndex = 628
        Me.Label63.Text = "Seleziona"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbSelSconto
        '
        Me.cmbSelSconto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelSconto.FormattingEnabled = True
        Me.cmbSelSconto.Items.AddRange(New Object() {"Sconto 1", "Sconto 2", "Sconto 3"})
        Me.cmbSelSconto.Location = New System.Drawing.Point(25, 55)
        Me.cmbSelSconto.Name = "cmbSelSconto"
        Me.cmbSelSconto.Size = New System.Drawing.Size(121, 21)
        Me.cmbSelSconto.TabIndex = 627
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.BackColor = System.Drawing.Color.Transparent
        Me.Label126.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label126.Location = New System.Drawing.Point(25, 6)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(306, 17)
        Me.Label126.TabIndex = 626
        Me.Label126.Text = "Sconto applicato su tutte le righe del documento"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Label48)
        Me.Panel4.Controls.Add(Me.txtScontoTot)
        Me.Panel4.Location = New System.Drawing.Point(440, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(279, 100)
        Me.Panel4.TabIndex = 626
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label29.Location = New System.Drawing.Point(7, 4)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(265, 17)
        Me.Label29.TabIndex = 513
        Me.Label29.Text = "Sconto applicato sul totale del documento"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(204, 52)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(23, 21)
        Me.Label48.TabIndex = 444
        Me.Label48.Text = "%"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtScontoTot
        '
        Me.txtScontoTot.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScontoTot.Location = New System.Drawing.Point(77, 50)
        Me.txtScontoTot.Name = "txtScontoTot"
        Me.txtScontoTot.Size = New System.Drawing.Size(124, 25)
        Me.txtScontoTot.TabIndex = 4
        Me.txtScontoTot.Text = "0,0"
        Me.txtScontoTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel7.Controls.Add(Me.Label10)
        Me.Panel7.Controls.Add(Me.txtIdSpesa)
        Me.Panel7.Controls.Add(Me.lmk_AnnullaSpesaAggintiva)
        Me.Panel7.Controls.Add(Me.txtImpostaSpesa)
        Me.Panel7.Controls.Add(Me.btnSpese)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.Label130)
        Me.Panel7.Controls.Add(Me.txtImportoSpese)
        Me.Panel7.Controls.Add(Me.txtSpesa)
        Me.Panel7.Controls.Add(Me.txtAliqIvaSpesa)
        Me.Panel7.Controls.Add(Me.Label38)
        Me.Panel7.Location = New System.Drawing.Point(7, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(427, 100)
        Me.Panel7.TabIndex = 625
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(235, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 613
        Me.Label10.Text = "Imposta"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtIdSpesa
        '
        Me.txtIdSpesa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdSpesa.Location = New System.Drawing.Point(105, 4)
        Me.txtIdSpesa.Name = "txtIdSpesa"
        Me.txtIdSpesa.Size = New System.Drawing.Size(26, 22)
        Me.txtIdSpesa.TabIndex = 613
        Me.txtIdSpesa.TabStop = False
        Me.txtIdSpesa.Visible = False
        '
        'lmk_AnnullaSpesaAggintiva
        '
        Me.lmk_AnnullaSpesaAggintiva.AutoSize = True
        Me.lmk_AnnullaSpesaAggintiva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lmk_AnnullaSpesaAggintiva.Location = New System.Drawing.Point(338, 10)
        Me.lmk_AnnullaSpesaAggintiva.Name = "lmk_AnnullaSpesaAggintiva"
        Me.lmk_AnnullaSpesaAggintiva.Size = New System.Drawing.Size(47, 13)
        Me.lmk_AnnullaSpesaAggintiva.TabIndex = 586
        Me.lmk_AnnullaSpesaAggintiva.TabStop = True
        Me.lmk_AnnullaSpesaAggintiva.Text = "Annulla"
        '
        'txtImpostaSpesa
        '
        Me.txtImpostaSpesa.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtImpostaSpesa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtImpostaSpesa.Location = New System.Drawing.Point(235, 73)
        Me.txtImpostaSpesa.Name = "txtImpostaSpesa"
        Me.txtImpostaSpesa.ReadOnly = True
        Me.txtImpostaSpesa.Size = New System.Drawing.Size(94, 22)
        Me.txtImpostaSpesa.TabIndex = 3
        Me.txtImpostaSpesa.Text = "0,00"
        Me.txtImpostaSpesa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSpese
        '
        Me.btnSpese.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSpese.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSpese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSpese.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpese.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpese.Image = My.Resources.Resources.w10_search_25px
        Me.btnSpese.Location = New System.Drawing.Point(390, 22)
        Me.btnSpese.Name = "btnSpese"
        Me.btnSpese.Size = New System.Drawing.Size(30, 30)
        Me.btnSpese.TabIndex = 510
        Me.btnSpese.TabStop = False
        Me.btnSpese.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(132, 57)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(101, 13)
        Me.Label22.TabIndex = 514
        Me.Label22.Text = "Aliquota Iva Spesa"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(3, 57)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(123, 13)
        Me.Label130.TabIndex = 512
        Me.Label130.Text = "Importo Spese Iva escl."
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtImportoSpese
        '
        Me.txtImportoSpese.BackColor = System.Drawing.SystemColors.Window
        Me.txtImportoSpese.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtImportoSpese.Location = New System.Drawing.Point(3, 73)
        Me.txtImportoSpese.Name = "txtImportoSpese"
        Me.txtImportoSpese.Size = New System.Drawing.Size(124, 22)
        Me.txtImportoSpese.TabIndex = 1
        Me.txtImportoSpese.Text = "0,00"
        Me.txtImportoSpese.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSpesa
        '
        Me.txtSpesa.AcceptsReturn = True
        Me.txtSpesa.AcceptsTab = True
        Me.txtSpesa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpesa.Location = New System.Drawing.Point(3, 27)
        Me.txtSpesa.Name = "txtSpesa"
        Me.txtSpesa.ReadOnly = True
        Me.txtSpesa.Size = New System.Drawing.Size(382, 22)
        Me.txtSpesa.TabIndex = 0
        '
        'txtAliqIvaSpesa
        '
        Me.txtAliqIvaSpesa.BackColor = System.Drawing.SystemColors.Window
        Me.txtAliqIvaSpesa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtAliqIvaSpesa.Location = New System.Drawing.Point(132, 73)
        Me.txtAliqIvaSpesa.Name = "txtAliqIvaSpesa"
        Me.txtAliqIvaSpesa.Size = New System.Drawing.Size(98, 22)
        Me.txtAliqIvaSpesa.TabIndex = 2
        Me.txtAliqIvaSpesa.Text = "0,00"
        Me.txtAliqIvaSpesa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(5, 10)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(96, 13)
        Me.Label38.TabIndex = 511
        Me.Label38.Text = "Spese Aggiuntive"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabDettagliDocumento)
        Me.TabControl1.Controls.Add(Me.TabIndirizzi)
        Me.TabControl1.Controls.Add(Me.TabPageSpedizioni)
        Me.TabControl1.Controls.Add(Me.TabPageScadenzePag)
        Me.TabControl1.Controls.Add(Me.TabPageDocInclusi)
        Me.TabControl1.Controls.Add(Me.TabPageAllegati)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 48)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1106, 488)
        Me.TabControl1.TabIndex = 697
        '
        'TabIndirizzi
        '
        Me.TabIndirizzi.Controls.Add(Me.Panel1)
        Me.TabIndirizzi.Location = New System.Drawing.Point(4, 22)
        Me.TabIndirizzi.Name = "TabIndirizzi"
        Me.TabIndirizzi.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIndirizzi.Size = New System.Drawing.Size(1098, 462)
        Me.TabIndirizzi.TabIndex = 6
        Me.TabIndirizzi.Text = "Indirizzi"
        Me.TabIndirizzi.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.Controls.Add(Me.lbl_IIntestazioneSKIndirizzi)
        Me.Panel1.Controls.Add(Me.pan_AggiornaDatiAnagrafici)
        Me.Panel1.Controls.Add(Me.lnkAggiornaDatiIntestatario)
        Me.Panel1.Controls.Add(Me.lblTipologiaNominativo)
        Me.Panel1.Controls.Add(Me.txtIDTipologiaSoggetto)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.txtTipoContatto)
        Me.Panel1.Controls.Add(Me.btnNazioneD)
        Me.Panel1.Controls.Add(Me.cmbNazione_D)
        Me.Panel1.Controls.Add(Me.txtCittà_D)
        Me.Panel1.Controls.Add(Me.btnComuneD1)
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.LinkRicavaCF)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.txtCF_D)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Controls.Add(Me.txtPIVA_D)
        Me.Panel1.Controls.Add(Me.Label56)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.Label54)
        Me.Panel1.Controls.Add(Me.txtProvincia_D)
        Me.Panel1.Controls.Add(Me.txtCap_D)
        Me.Panel1.Controls.Add(Me.Label52)
        Me.Panel1.Controls.Add(Me.txtIndirizzo_D)
        Me.Panel1.Controls.Add(Me.Label51)
        Me.Panel1.Controls.Add(Me.txtRagSoc_D)
        Me.Panel1.Location = New System.Drawing.Point(13, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1073, 435)
        Me.Panel1.TabIndex = 1
        '
        'lbl_IIntestazioneSKIndirizzi
        '
        Me.lbl_IIntestazioneSKIndirizzi.AutoSize = True
        Me.lbl_IIntestazioneSKIndirizzi.BackColor = System.Drawing.Color.Transparent
        Me.lbl_IIntestazioneSKIndirizzi.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_IIntestazioneSKIndirizzi.Location = New System.Drawing.Point(8, 1)
        Me.lbl_IIntestazioneSKIndirizzi.Name = "lbl_IIntestazioneSKIndirizzi"
        Me.lbl_IIntestazioneSKIndirizzi.Size = New System.Drawing.Size(92, 17)
        Me.lbl_IIntestazioneSKIndirizzi.TabIndex = 721
        Me.lbl_IIntestazioneSKIndirizzi.Text = "Dati Fornitore"
        Me.lbl_IIntestazioneSKIndirizzi.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pan_AggiornaDatiAnagrafici
        '
        Me.pan_AggiornaDatiAnagrafici.BackColor = System.Drawing.SystemColors.Info
        Me.pan_AggiornaDatiAnagrafici.Controls.Add(Me.Label9)
        Me.pan_AggiornaDatiAnagrafici.Controls.Add(Me.lnk_AggiornaDatiAnagrafica)
        Me.pan_AggiornaDatiAnagrafici.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pan_AggiornaDatiAnagrafici.Location = New System.Drawing.Point(3, 356)
        Me.pan_AggiornaDatiAnagrafici.Name = "pan_AggiornaDatiAnagrafici"
        Me.pan_AggiornaDatiAnagrafici.Size = New System.Drawing.Size(231, 60)
        Me.pan_AggiornaDatiAnagrafici.TabIndex = 719
        Me.pan_AggiornaDatiAnagrafici.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(12, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(206, 34)
        Me.Label9.TabIndex = 707
        Me.Label9.Text = "I dati Anagrafici del Destinatario " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sono stati modificati."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lnk_AggiornaDatiAnagrafica
        '
        Me.lnk_AggiornaDatiAnagrafica.AutoSize = True
        Me.lnk_AggiornaDatiAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk_AggiornaDatiAnagrafica.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lnk_AggiornaDatiAnagrafica.LinkColor = System.Drawing.Color.Blue
        Me.lnk_AggiornaDatiAnagrafica.Location = New System.Drawing.Point(37, 40)
        Me.lnk_AggiornaDatiAnagrafica.Name = "lnk_AggiornaDatiAnagrafica"
        Me.lnk_AggiornaDatiAnagrafica.Size = New System.Drawing.Size(156, 17)
        Me.lnk_AggiornaDatiAnagrafica.TabIndex = 706
        Me.lnk_AggiornaDatiAnagrafica.TabStop = True
        Me.lnk_AggiornaDatiAnagrafica.Text = "Aggiorna Dati Anagrafici"
        '
        'lnkAggiornaDatiIntestatario
        '
        Me.lnkAggiornaDatiIntestatario.AutoSize = True
        Me.lnkAggiornaDatiIntestatario.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAggiornaDatiIntestatario.Location = New System.Drawing.Point(346, 18)
        Me.lnkAggiornaDatiIntestatario.Name = "lnkAggiornaDatiIntestatario"
        Me.lnkAggiornaDatiIntestatario.Size = New System.Drawing.Size(119, 13)
        Me.lnkAggiornaDatiIntestatario.TabIndex = 715
        Me.lnkAggiornaDatiIntestatario.TabStop = True
        Me.lnkAggiornaDatiIntestatario.Text = "Apri Scheda Fornitore"
        Me.lnkAggiornaDatiIntestatario.Visible = False
        '
        'lblTipologiaNominativo
        '
        Me.lblTipologiaNominativo.AutoSize = True
        Me.lblTipologiaNominativo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipologiaNominativo.Location = New System.Drawing.Point(333, 320)
        Me.lblTipologiaNominativo.Name = "lblTipologiaNominativo"
        Me.lblTipologiaNominativo.Size = New System.Drawing.Size(66, 13)
        Me.lblTipologiaNominativo.TabIndex = 714
        Me.lblTipologiaNominativo.Text = "IDTipologia"
        Me.lblTipologiaNominativo.Visible = False
        '
        'txtIDTipologiaSoggetto
        '
        Me.txtIDTipologiaSoggetto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDTipologiaSoggetto.Location = New System.Drawing.Point(406, 316)
        Me.txtIDTipologiaSoggetto.Name = "txtIDTipologiaSoggetto"
        Me.txtIDTipologiaSoggetto.Size = New System.Drawing.Size(53, 22)
        Me.txtIDTipologiaSoggetto.TabIndex = 713
        Me.txtIDTipologiaSoggetto.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(318, 360)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(75, 13)
        Me.Label26.TabIndex = 712
        Me.Label26.Text = "TipoContatto"
        Me.Label26.Visible = False
        '
        'txtTipoContatto
        '
        Me.txtTipoContatto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoContatto.Location = New System.Drawing.Point(406, 356)
        Me.txtTipoContatto.Name = "txtTipoContatto"
        Me.txtTipoContatto.Size = New System.Drawing.Size(53, 22)
        Me.txtTipoContatto.TabIndex = 698
        Me.txtTipoContatto.Visible = False
        '
        'btnNazioneD
        '
        Me.btnNazioneD.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNazioneD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNazioneD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNazioneD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNazioneD.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNazioneD.Image = My.Resources.Resources.w10_search_25px
        Me.btnNazioneD.Location = New System.Drawing.Point(434, 161)
        Me.btnNazioneD.Name = "btnNazioneD"
        Me.btnNazioneD.Size = New System.Drawing.Size(30, 30)
        Me.btnNazioneD.TabIndex = 711
        Me.btnNazioneD.TabStop = False
        Me.btnNazioneD.UseVisualStyleBackColor = False
        '
        'cmbNazione_D
        '
        Me.cmbNazione_D.AcceptsReturn = True
        Me.cmbNazione_D.AcceptsTab = True
        Me.cmbNazione_D.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNazione_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNazione_D.Location = New System.Drawing.Point(4, 165)
        Me.cmbNazione_D.Name = "cmbNazione_D"
        Me.cmbNazione_D.Size = New System.Drawing.Size(428, 22)
        Me.cmbNazione_D.TabIndex = 693
        '
        'txtCittà_D
        '
        Me.txtCittà_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCittà_D.Location = New System.Drawing.Point(4, 225)
        Me.txtCittà_D.Name = "txtCittà_D"
        Me.txtCittà_D.Size = New System.Drawing.Size(267, 22)
        Me.txtCittà_D.TabIndex = 694
        '
        'btnComuneD1
        '
        Me.btnComuneD1.BackColor = System.Drawing.Color.GhostWhite
        Me.btnComuneD1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnComuneD1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnComuneD1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComuneD1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComuneD1.Image = My.Resources.Resources.w10_search_25px
        Me.btnComuneD1.Location = New System.Drawing.Point(272, 221)
        Me.btnComuneD1.Name = "btnComuneD1"
        Me.btnComuneD1.Size = New System.Drawing.Size(30, 30)
        Me.btnComuneD1.TabIndex = 709
        Me.btnComuneD1.TabStop = False
        Me.btnComuneD1.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(11, 206)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(152, 13)
        Me.Label55.TabIndex = 708
        Me.Label55.Text = "Città / Comune di Residenza"
        '
        'LinkRicavaCF
        '
        Me.LinkRicavaCF.AutoSize = True
        Me.LinkRicavaCF.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkRicavaCF.Location = New System.Drawing.Point(378, 261)
        Me.LinkRicavaCF.Name = "LinkRicavaCF"
        Me.LinkRicavaCF.Size = New System.Drawing.Size(61, 13)
        Me.LinkRicavaCF.TabIndex = 707
        Me.LinkRicavaCF.TabStop = True
        Me.LinkRicavaCF.Text = "Ricava C.F."
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(256, 263)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(79, 13)
        Me.Label58.TabIndex = 706
        Me.Label58.Text = "Codice Fiscale"
        '
        'txtCF_D
        '
        Me.txtCF_D.AcceptsReturn = True
        Me.txtCF_D.AcceptsTab = True
        Me.txtCF_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCF_D.Location = New System.Drawing.Point(255, 279)
        Me.txtCF_D.Name = "txtCF_D"
        Me.txtCF_D.Size = New System.Drawing.Size(204, 22)
        Me.txtCF_D.TabIndex = 697
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(10, 263)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(59, 13)
        Me.Label57.TabIndex = 705
        Me.Label57.Text = "Partita IVA"
        '
        'txtPIVA_D
        '
        Me.txtPIVA_D.AcceptsReturn = True
        Me.txtPIVA_D.AcceptsTab = True
        Me.txtPIVA_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPIVA_D.Location = New System.Drawing.Point(3, 279)
        Me.txtPIVA_D.Name = "txtPIVA_D"
        Me.txtPIVA_D.Size = New System.Drawing.Size(207, 22)
        Me.txtPIVA_D.TabIndex = 696
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(11, 146)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(86, 13)
        Me.Label56.TabIndex = 704
        Me.Label56.Text = "Nazione / Stato"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(399, 206)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(27, 13)
        Me.Label53.TabIndex = 703
        Me.Label53.Text = "CAP"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(314, 206)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(53, 13)
        Me.Label54.TabIndex = 702
        Me.Label54.Text = "Provincia"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtProvincia_D
        '
        Me.txtProvincia_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvincia_D.Location = New System.Drawing.Point(312, 225)
        Me.txtProvincia_D.Name = "txtProvincia_D"
        Me.txtProvincia_D.Size = New System.Drawing.Size(69, 22)
        Me.txtProvincia_D.TabIndex = 695
        '
        'txtCap_D
        '
        Me.txtCap_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCap_D.Location = New System.Drawing.Point(396, 225)
        Me.txtCap_D.Name = "txtCap_D"
        Me.txtCap_D.Size = New System.Drawing.Size(69, 22)
        Me.txtCap_D.TabIndex = 696
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
    End Sub

End Class
