Partial Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.btnArticoli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArticoli.ForeColor = System.Drawing.Color.Black
        Me.btnArticoli.Image = My.Resources.Resources.w10_product_32px
        Me.btnArticoli.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnArticoli.Location = New System.Drawing.Point(4, 6)
        Me.btnArticoli.Name = "btnArticoli"
        Me.btnArticoli.Size = New System.Drawing.Size(120, 36)
        Me.btnArticoli.TabIndex = 64
        Me.btnArticoli.Text = "Articoli"
        Me.btnArticoli.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnArticoli.UseVisualStyleBackColor = False
        '
        'btnInsServizi
        '
        Me.btnInsServizi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsServizi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsServizi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsServizi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsServizi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsServizi.ForeColor = System.Drawing.Color.Black
        Me.btnInsServizi.Image = My.Resources.Resources.w10_request_service_32px
        Me.btnInsServizi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsServizi.Location = New System.Drawing.Point(364, 6)
        Me.btnInsServizi.Name = "btnInsServizi"
        Me.btnInsServizi.Size = New System.Drawing.Size(120, 36)
        Me.btnInsServizi.TabIndex = 68
        Me.btnInsServizi.Text = "Servizi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "/ Interventi"
        Me.btnInsServizi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsServizi.UseVisualStyleBackColor = False
        '
        'btnRifFattura
        '
        Me.btnRifFattura.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRifFattura.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRifFattura.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRifFattura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRifFattura.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRifFattura.ForeColor = System.Drawing.Color.Black
        Me.btnRifFattura.Location = New System.Drawing.Point(951, 6)
        Me.btnRifFattura.Name = "btnRifFattura"
        Me.btnRifFattura.Size = New System.Drawing.Size(104, 36)
        Me.btnRifFattura.TabIndex = 72
        Me.btnRifFattura.Text = "Rif.Fatt. Emesse"
        Me.btnRifFattura.UseVisualStyleBackColor = False
        Me.btnRifFattura.Visible = False
        '
        'btnArticoliCLiente
        '
        Me.btnArticoliCLiente.BackColor = System.Drawing.Color.GhostWhite
        Me.btnArticoliCLiente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArticoliCLiente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArticoliCLiente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnArticoliCLiente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArticoliCLiente.ForeColor = System.Drawing.Color.Black
        Me.btnArticoliCLiente.Image = My.Resources.Resources.w10_product_32px
        Me.btnArticoliCLiente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnArticoliCLiente.Location = New System.Drawing.Point(484, 6)
        Me.btnArticoliCLiente.Name = "btnArticoliCLiente"
        Me.btnArticoliCLiente.Size = New System.Drawing.Size(120, 36)
        Me.btnArticoliCLiente.TabIndex = 70
        Me.btnArticoliCLiente.Text = "Articoli" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Associati"
        Me.btnArticoliCLiente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnArticoliCLiente.UseVisualStyleBackColor = False
        '
        'cmbCentriDiCosto
        '
        Me.cmbCentriDiCosto.BackColor = System.Drawing.Color.Lavender
        Me.cmbCentriDiCosto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCentriDiCosto.DisplayMember = "Magazzino"
        Me.cmbCentriDiCosto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCentriDiCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentriDiCosto.FormattingEnabled = True
        Me.cmbCentriDiCosto.Location = New System.Drawing.Point(727, 19)
        Me.cmbCentriDiCosto.Name = "cmbCentriDiCosto"
        Me.cmbCentriDiCosto.Size = New System.Drawing.Size(179, 21)
        Me.cmbCentriDiCosto.TabIndex = 600
        Me.cmbCentriDiCosto.ValueMember = "IDMagazzino"
        Me.cmbCentriDiCosto.Visible = False
        '
        'btnCentriDiCosto
        '
        Me.btnCentriDiCosto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCentriDiCosto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCentriDiCosto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCentriDiCosto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCentriDiCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCentriDiCosto.Image = My.Resources.Resources.w10_search_25px
        Me.btnCentriDiCosto.Location = New System.Drawing.Point(910, 14)
        Me.btnCentriDiCosto.Name = "btnCentriDiCosto"
        Me.btnCentriDiCosto.Size = New System.Drawing.Size(30, 30)
        Me.btnCentriDiCosto.TabIndex = 602
        Me.btnCentriDiCosto.TabStop = False
        Me.btnCentriDiCosto.UseVisualStyleBackColor = False
        Me.btnCentriDiCosto.Visible = False
        '
        'lblCentriDiCosto
        '
        Me.lblCentriDiCosto.AutoSize = True
        Me.lblCentriDiCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCentriDiCosto.ForeColor = System.Drawing.Color.Navy
        Me.lblCentriDiCosto.Location = New System.Drawing.Point(731, 4)
        Me.lblCentriDiCosto.Name = "lblCentriDiCosto"
        Me.lblCentriDiCosto.Size = New System.Drawing.Size(84, 13)
        Me.lblCentriDiCosto.TabIndex = 601
        Me.lblCentriDiCosto.Text = "Centri di Costo"
        Me.lblCentriDiCosto.Visible = False
        '
        'lnkcancellaCentriCosto
        '
        Me.lnkcancellaCentriCosto.AutoSize = True
        Me.lnkcancellaCentriCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkcancellaCentriCosto.LinkColor = System.Drawing.Color.Maroon
        Me.lnkcancellaCentriCosto.Location = New System.Drawing.Point(851, 4)
        Me.lnkcancellaCentriCosto.Name = "lnkcancellaCentriCosto"
        Me.lnkcancellaCentriCosto.Size = New System.Drawing.Size(50, 13)
        Me.lnkcancellaCentriCosto.TabIndex = 603
        Me.lnkcancellaCentriCosto.TabStop = True
        Me.lnkcancellaCentriCosto.Text = "Cancella"
        Me.lnkcancellaCentriCosto.Visible = False
        '
        'pannelloInsRapido
        '
        Me.pannelloInsRapido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pannelloInsRapido.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pannelloInsRapido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pannelloInsRapido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pannelloInsRapido.Controls.Add(Me.Label109)
        Me.pannelloInsRapido.Controls.Add(Me.Label128)
        Me.pannelloInsRapido.Controls.Add(Me.txtCodMultiplo)
        Me.pannelloInsRapido.Controls.Add(Me.btnApriDlgArticolo)
        Me.pannelloInsRapido.Controls.Add(Me.txtDescrArticolo)
        Me.pannelloInsRapido.Controls.Add(Me.txtFocusSu)
        Me.pannelloInsRapido.Controls.Add(Me.txtPrz4Dec)
        Me.pannelloInsRapido.Controls.Add(Me.lblMsgBarcode)
        Me.pannelloInsRapido.Controls.Add(Me.lblPrezzo)
        Me.pannelloInsRapido.Controls.Add(Me.Label69)
        Me.pannelloInsRapido.Controls.Add(Me.txtQta)
        Me.pannelloInsRapido.Controls.Add(Me.btnAggiungiAlDoc)
        Me.pannelloInsRapido.Controls.Add(Me.Label68)
        Me.pannelloInsRapido.Controls.Add(Me.txtBarcode)
        Me.pannelloInsRapido.Controls.Add(Me.Label13)
        Me.pannelloInsRapido.Controls.Add(Me.txtCodArticolo)
        Me.pannelloInsRapido.Controls.Add(Me.Label5)
        Me.pannelloInsRapido.Controls.Add(Me.Label12)
        Me.pannelloInsRapido.Controls.Add(Me.cmbMagazzino)
        Me.pannelloInsRapido.Controls.Add(Me.txtIDArticolo)
        Me.pannelloInsRapido.Controls.Add(Me.txtPrezzo)
        Me.pannelloInsRapido.Controls.Add(Me.txtPrezzoIvato)
        Me.pannelloInsRapido.Location = New System.Drawing.Point(2, 115)
        Me.pannelloInsRapido.Name = "pannelloInsRapido"
        Me.pannelloInsRapido.Size = New System.Drawing.Size(1083, 55)
        Me.pannelloInsRapido.TabIndex = 71
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.BackColor = System.Drawing.Color.White
        Me.Label109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label109.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label109.Location = New System.Drawing.Point(2, 38)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(104, 15)
        Me.Label109.TabIndex = 726
        Me.Label109.Text = "+'Invio' per ricerca"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.Black
        Me.Label128.Location = New System.Drawing.Point(111, 2)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(89, 13)
        Me.Label128.TabIndex = 719
        Me.Label128.Text = "Codice Multiplo"
        '
        'txtCodMultiplo
        '
        Me.txtCodMultiplo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodMultiplo.Location = New System.Drawing.Point(109, 16)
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
        Me.btnApriDlgArticolo.Location = New System.Drawing.Point(619, 16)
        Me.btnApriDlgArticolo.Name = "btnApriDlgArticolo"
        Me.btnApriDlgArticolo.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgArticolo.TabIndex = 716
        Me.btnApriDlgArticolo.Text = "v"
        Me.btnApriDlgArticolo.UseVisualStyleBackColor = False
        '
        'txtDescrArticolo
        '
        Me.txtDescrArticolo.BackColor = System.Drawing.Color.White
        Me.txtDescrArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrArticolo.Location = New System.Drawing.Point(316, 16)
        Me.txtDescrArticolo.Name = "txtDescrArticolo"
        Me.txtDescrArticolo.ReadOnly = True
        Me.txtDescrArticolo.Size = New System.Drawing.Size(321, 22)
        Me.txtDescrArticolo.TabIndex = 8
        '
        'txtFocusSu
        '
        Me.txtFocusSu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFocusSu.Location = New System.Drawing.Point(497, -5)
        Me.txtFocusSu.Name = "txtFocusSu"
        Me.txtFocusSu.Size = New System.Drawing.Size(56, 22)
        Me.txtFocusSu.TabIndex = 602
        Me.txtFocusSu.Visible = False
        '
        'txtPrz4Dec
        '
        Me.txtPrz4Dec.AcceptsReturn = True
        Me.txtPrz4Dec.AcceptsTab = True
        Me.txtPrz4Dec.BackColor = System.Drawing.SystemColors.Info
        Me.txtPrz4Dec.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrz4Dec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrz4Dec.Location = New System.Drawing.Point(567, -1)
        Me.txtPrz4Dec.Name = "txtPrz4Dec"
        Me.txtPrz4Dec.Size = New System.Drawing.Size(72, 22)
        Me.txtPrz4Dec.TabIndex = 599
        Me.txtPrz4Dec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPrz4Dec.Visible = False
        '
        'lblMsgBarcode
        '
        Me.lblMsgBarcode.AutoSize = True
        Me.lblMsgBarcode.BackColor = System.Drawing.Color.Yellow
        Me.lblMsgBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgBarcode.ForeColor = System.Drawing.Color.Red
        Me.lblMsgBarcode.Location = New System.Drawing.Point(200, 39)
        Me.lblMsgBarcode.Name = "lblMsgBarcode"
        Me.lblMsgBarcode.Size = New System.Drawing.Size(113, 13)
        Me.lblMsgBarcode.TabIndex = 598
        Me.lblMsgBarcode.Text = "barcode non trovato"
        Me.lblMsgBarcode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMsgBarcode.Visible = False
        '
        'lblPrezzo
        '
        Me.lblPrezzo.AutoSize = True
        Me.lblPrezzo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrezzo.ForeColor = System.Drawing.Color.Black
        Me.lblPrezzo.Location = New System.Drawing.Point(702, 2)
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
        Me.Label69.Location = New System.Drawing.Point(643, 2)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(52, 13)
        Me.Label69.TabIndex = 498
        Me.Label69.Text = "Quantità"
        '
        'txtQta
        '
        Me.txtQta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQta.Location = New System.Drawing.Point(644, 16)
        Me.txtQta.Name = "txtQta"
        Me.txtQta.Size = New System.Drawing.Size(51, 22)
        Me.txtQta.TabIndex = 9
        Me.txtQta.Text = "1"
        Me.txtQta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.btnAggiungiAlDoc.Location = New System.Drawing.Point(925, 8)
        Me.btnAggiungiAlDoc.Name = "btnAggiungiAlDoc"
        Me.btnAggiungiAlDoc.Size = New System.Drawing.Size(120, 36)
        Me.btnAggiungiAlDoc.TabIndex = 12
        Me.btnAggiungiAlDoc.Text = "Aggiungi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "al doc."
        Me.btnAggiungiAlDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiungiAlDoc.UseVisualStyleBackColor = False
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Location = New System.Drawing.Point(314, 2)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(109, 13)
        Me.Label68.TabIndex = 496
        Me.Label68.Text = "Descrizione Articolo"
        '
        'txtBarcode
        '
        Me.txtBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarcode.Location = New System.Drawing.Point(204, 16)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(107, 22)
        Me.txtBarcode.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(2, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 463
        Me.Label13.Text = "Codice Articolo"
        '
        'txtCodArticolo
        '
        Me.txtCodArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodArticolo.Location = New System.Drawing.Point(2, 16)
        Me.txtCodArticolo.Name = "txtCodArticolo"
        Me.txtCodArticolo.Size = New System.Drawing.Size(104, 22)
        Me.txtCodArticolo.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(778, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 13)
        Me.Label5.TabIndex = 459
        Me.Label5.Text = "Magazzino di riferimento"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(203, 2)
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
        Me.cmbMagazzino.Location = New System.Drawing.Point(778, 17)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(140, 21)
        Me.cmbMagazzino.TabIndex = 11
        Me.cmbMagazzino.ValueMember = "IDMagazzino"
        '
        'txtIDArticolo
        '
        Me.txtIDArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtIDArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDArticolo.Location = New System.Drawing.Point(429, -1)
        Me.txtIDArticolo.Name = "txtIDArticolo"
        Me.txtIDArticolo.Size = New System.Drawing.Size(66, 22)
        Me.txtIDArticolo.TabIndex = 596
        Me.txtIDArticolo.TabStop = False
        Me.txtIDArticolo.Visible = False
        '
        'txtPrezzo
        '
        Me.txtPrezzo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzo.Location = New System.Drawing.Point(702, 16)
        Me.txtPrezzo.Name = "txtPrezzo"
        Me.txtPrezzo.Size = New System.Drawing.Size(70, 22)
        Me.txtPrezzo.TabIndex = 10
        Me.txtPrezzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrezzoIvato
        '
        Me.txtPrezzoIvato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoIvato.Location = New System.Drawing.Point(702, 16)
        Me.txtPrezzoIvato.Name = "txtPrezzoIvato"
        Me.txtPrezzoIvato.Size = New System.Drawing.Size(70, 22)
        Me.txtPrezzoIvato.TabIndex = 9
        Me.txtPrezzoIvato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPage2.Controls.Add(Me.Panel14)
        Me.TabPage2.Controls.Add(Me.Panel15)
        Me.TabPage2.Controls.Add(Me.Panel16)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1087, 173)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = " Spese, Sconti su Totale"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel14.Controls.Add(Me.txtInsScInRighe)
        Me.Panel14.Controls.Add(Me.Label1)
        Me.Panel14.Controls.Add(Me.btnSelSconto)
        Me.Panel14.Controls.Add(Me.Label63)
        Me.Panel14.Controls.Add(Me.cmbSelSconto)
        Me.Panel14.Controls.Add(Me.Label126)
        Me.Panel14.Location = New System.Drawing.Point(713, 36)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(346, 100)
        Me.Panel14.TabIndex = 630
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
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel15.Controls.Add(Me.Label29)
        Me.Panel15.Controls.Add(Me.Label48)
        Me.Panel15.Controls.Add(Me.txtScontoTot)
        Me.Panel15.Location = New System.Drawing.Point(428, 36)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(279, 100)
        Me.Panel15.TabIndex = 629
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
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel16.Controls.Add(Me.Label8)
        Me.Panel16.Controls.Add(Me.txtIdSpesa)
        Me.Panel16.Controls.Add(Me.lblSpesapredefinita)
        Me.Panel16.Controls.Add(Me.lmk_AnnullaSpesaAggintiva)
        Me.Panel16.Controls.Add(Me.txtImpostaSpesa)
        Me.Panel16.Controls.Add(Me.btnSpese)
        Me.Panel16.Controls.Add(Me.Label19)
        Me.Panel16.Controls.Add(Me.Label38)
        Me.Panel16.Controls.Add(Me.txtImportoSpese)
        Me.Panel16.Controls.Add(Me.txtSpesa)
        Me.Panel16.Controls.Add(Me.txtAliqIvaSpesa)
        Me.Panel16.Controls.Add(Me.Label39)
        Me.Panel16.Location = New System.Drawing.Point(5, 36)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(416, 100)
        Me.Panel16.TabIndex = 628
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(235, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 613
        Me.Label8.Text = "Imposta"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'lblSpesapredefinita
        '
        Me.lblSpesapredefinita.AutoSize = True
        Me.lblSpesapredefinita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpesapredefinita.Location = New System.Drawing.Point(167, 10)
        Me.lblSpesapredefinita.Name = "lblSpesapredefinita"
        Me.lblSpesapredefinita.Size = New System.Drawing.Size(138, 13)
        Me.lblSpesapredefinita.TabIndex = 612
        Me.lblSpesapredefinita.TabStop = True
        Me.lblSpesapredefinita.Text = "Imposta come predefinita"
        '
        'lmk_AnnullaSpesaAggintiva
        '
        Me.lmk_AnnullaSpesaAggintiva.AutoSize = True
        Me.lmk_AnnullaSpesaAggintiva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lmk_AnnullaSpesaAggintiva.Location = New System.Drawing.Point(331, 10)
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
        Me.btnSpese.Location = New System.Drawing.Point(383, 22)
        Me.btnSpese.Name = "btnSpese"
        Me.btnSpese.Size = New System.Drawing.Size(30, 30)
        Me.btnSpese.TabIndex = 510
        Me.btnSpese.TabStop = False
        Me.btnSpese.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(132, 57)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 13)
        Me.Label19.TabIndex = 514
        Me.Label19.Text = "Aliquota Iva Spesa"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(3, 57)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(123, 13)
        Me.Label38.TabIndex = 512
        Me.Label38.Text = "Importo Spese Iva escl."
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        Me.txtSpesa.Size = New System.Drawing.Size(375, 22)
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
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(5, 10)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(96, 13)
        Me.Label39.TabIndex = 511
        Me.Label39.Text = "Spese Aggiuntive"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPage3.Controls.Add(Me.Panel7)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1087, 173)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = " Rit Acconto..."
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel7.Controls.Add(Me.btnRicalcolaRitenuta)
        Me.Panel7.Controls.Add(Me.Label10)
        Me.Panel7.Controls.Add(Me.Label9)
        Me.Panel7.Controls.Add(Me.Label67)
        Me.Panel7.Controls.Add(Me.txtPercRitAccSuImp)
        Me.Panel7.Controls.Add(Me.Label66)
        Me.Panel7.Controls.Add(Me.txtPercRitAcconto)
        Me.Panel7.Controls.Add(Me.opzRitenutaAcconto)
        Me.Panel7.Location = New System.Drawing.Point(8, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1071, 161)
        Me.Panel7.TabIndex = 499
        '
        'btnRicalcolaRitenuta
        '
        Me.btnRicalcolaRitenuta.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRicalcolaRitenuta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRicalcolaRitenuta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicalcolaRitenuta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicalcolaRitenuta.Image = My.Resources.Resources.w10_estimate_32px
        Me.btnRicalcolaRitenuta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRicalcolaRitenuta.Location = New System.Drawing.Point(376, 42)
        Me.btnRicalcolaRitenuta.Name = "btnRicalcolaRitenuta"
        Me.btnRicalcolaRitenuta.Size = New System.Drawing.Size(110, 33)
        Me.btnRicalcolaRitenuta.TabIndex = 520
        Me.btnRicalcolaRitenuta.Text = "Ricalcola"
        Me.btnRicalcolaRitenuta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicalcolaRitenuta.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label10.Location = New System.Drawing.Point(211, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 13)
        Me.Label10.TabIndex = 506
        Me.Label10.Text = "sul"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label9.Location = New System.Drawing.Point(28, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 13)
        Me.Label9.TabIndex = 505
        Me.Label9.Text = "Rit.Acconto del"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label67
        '
        Me.Label67.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label67.Location = New System.Drawing.Point(303, 52)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(64, 13)
        Me.Label67.TabIndex = 504
        Me.Label67.Text = "% imponibile"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtPercRitAccSuImp
        '
        Me.txtPercRitAccSuImp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPercRitAccSuImp.Location = New System.Drawing.Point(232, 47)
        Me.txtPercRitAccSuImp.Name = "txtPercRitAccSuImp"
        Me.txtPercRitAccSuImp.Size = New System.Drawing.Size(68, 22)
        Me.txtPercRitAccSuImp.TabIndex = 502
        '
        'Label66
        '
        Me.Label66.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label66.Location = New System.Drawing.Point(178, 52)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(15, 13)
        Me.Label66.TabIndex = 503
        Me.Label66.Text = "%"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtPercRitAcconto
        '
        Me.txtPercRitAcconto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPercRitAcconto.Location = New System.Drawing.Point(110, 47)
        Me.txtPercRitAcconto.Name = "txtPercRitAcconto"
        Me.txtPercRitAcconto.Size = New System.Drawing.Size(68, 22)
        Me.txtPercRitAcconto.TabIndex = 501
        '
        'opzRitenutaAcconto
        '
        Me.opzRitenutaAcconto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.opzRitenutaAcconto.AutoSize = True
        Me.opzRitenutaAcconto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzRitenutaAcconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzRitenutaAcconto.Location = New System.Drawing.Point(9, 19)
        Me.opzRitenutaAcconto.Name = "opzRitenutaAcconto"
        Me.opzRitenutaAcconto.Size = New System.Drawing.Size(262, 17)
        Me.opzRitenutaAcconto.TabIndex = 14
        Me.opzRitenutaAcconto.Text = "Ritenuta d'acconto (da attivare nelle singole righe)"
        Me.opzRitenutaAcconto.UseVisualStyleBackColor = True
        '
        'TabIntestazione
        '
        Me.TabIntestazione.BackColor = System.Drawing.Color.GhostWhite
        Me.TabIntestazione.Controls.Add(Me.SplitContainer1)
        Me.TabIntestazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabIntestazione.Location = New System.Drawing.Point(4, 22)
        Me.TabIntestazione.Name = "TabIntestazione"
        Me.TabIntestazione.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIntestazione.Size = New System.Drawing.Size(1098, 477)
        Me.TabIntestazione.TabIndex = 1
        Me.TabIntestazione.Text = "Intestazione"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(4, 12)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label50)
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan_AggiornaDatiAnagrafici)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label15)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtFax_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lnkAggiornaDatiIntestatario)
        Me.SplitContainer1.Panel1.Controls.Add(Me.opzIvaSospesa)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label37)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtTelefono_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnNazioneD)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCittà_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnComuneD1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbNazione_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label55)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LinkRicavaCF)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label58)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCF_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label57)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtPIVA_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label53)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label54)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label56)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtProvincia_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCap_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label52)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtIndirizzo_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label51)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtRagSoc_D)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label49)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LinkAltriIndirizzi)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnNazioneD2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmbNazione_D2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtCittà_D2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label11)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnComuneD2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblTipologiaNominativo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LinkUgualeAlDestinatario)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtIDTipologiaSoggetto)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label64)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label26)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label65)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtTipoContatto)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label25)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label60)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtProvincia_D2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtCap_D2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label61)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtIndirizzo_D2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtRagSociale_D2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1066, 454)
        Me.SplitContainer1.SplitterDistance = 529
        Me.SplitContainer1.TabIndex = 1
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(3, 3)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(109, 17)
        Me.Label50.TabIndex = 708
        Me.Label50.Text = "Dati Destinatario"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pan_AggiornaDatiAnagrafici
        '
        Me.pan_AggiornaDatiAnagrafici.BackColor = System.Drawing.SystemColors.Info
        Me.pan_AggiornaDatiAnagrafici.Controls.Add(Me.Label18)
        Me.pan_AggiornaDatiAnagrafici.Controls.Add(Me.lnk_AggiornaDatiAnagrafica)
        Me.pan_AggiornaDatiAnagrafici.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pan_AggiornaDatiAnagrafici.Location = New System.Drawing.Point(273, 364)
        Me.pan_AggiornaDatiAnagrafici.Name = "pan_AggiornaDatiAnagrafici"
        Me.pan_AggiornaDatiAnagrafici.Size = New System.Drawing.Size(224, 60)
        Me.pan_AggiornaDatiAnagrafici.TabIndex = 709
        Me.pan_AggiornaDatiAnagrafici.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(206, 34)
        Me.Label18.TabIndex = 707
        Me.Label18.Text = "I dati Anagrafici del Destinatario " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sono stati modificati." &
    ""
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lnk_AggiornaDatiAnagrafica
        '
        Me.lnk_AggiornaDatiAnagrafica.AutoSize = True
        Me.lnk_AggiornaDatiAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk_AggiornaDatiAnagrafica.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnk_AggiornaDatiAnagrafica.LinkColor = System.Drawing.Color.Blue
        Me.lnk_AggiornaDatiAnagrafica.Location = New System.Drawing.Point(31, 40)
        Me.lnk_AggiornaDatiAnagrafica.Name = "lnk_AggiornaDatiAnagrafica"
        Me.lnk_AggiornaDatiAnagrafica.Size = New System.Drawing.Size(162, 17)
        Me.lnk_AggiornaDatiAnagrafica.TabIndex = 706
        Me.lnk_AggiornaDatiAnagrafica.TabStop = True
        Me.lnk_AggiornaDatiAnagrafica.Text = "Aggiorna Dati Anagrafici"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(266, 306)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 13)
        Me.Label15.TabIndex = 705
        Me.Label15.Text = "Fax"
        '
        'txtFax_D
        '
        Me.txtFax_D.AcceptsReturn = True
        Me.txtFax_D.AcceptsTab = True
        Me.txtFax_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax_D.Location = New System.Drawing.Point(267, 322)
        Me.txtFax_D.Name = "txtFax_D"
        Me.txtFax_D.Size = New System.Drawing.Size(246, 22)
        Me.txtFax_D.TabIndex = 9
        '
        'lnkAggiornaDatiIntestatario
        '
        Me.lnkAggiornaDatiIntestatario.AutoSize = True
        Me.lnkAggiornaDatiIntestatario.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAggiornaDatiIntestatario.Location = New System.Drawing.Point(296, 5)
        Me.lnkAggiornaDatiIntestatario.Name = "lnkAggiornaDatiIntestatario"
        Me.lnkAggiornaDatiIntestatario.Size = New System.Drawing.Size(130, 13)
        Me.lnkAggiornaDatiIntestatario.TabIndex = 703
        Me.lnkAggiornaDatiIntestatario.TabStop = True
        Me.lnkAggiornaDatiIntestatario.Text = "Apri Scheda Nominativo"
        '
        'opzIvaSospesa
        '
        Me.opzIvaSospesa.AutoSize = True
        Me.opzIvaSospesa.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.opzIvaSospesa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzIvaSospesa.Location = New System.Drawing.Point(13, 350)
        Me.opzIvaSospesa.Name = "opzIvaSospesa"
        Me.opzIvaSospesa.Size = New System.Drawing.Size(111, 43)
        Me.opzIvaSospesa.TabIndex = 702
        Me.opzIvaSospesa.Text = "Split Payment " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "per Enti pubblici" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ex Iv" & 
    "a Sospesa)"
        Me.opzIvaSospesa.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(15, 306)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(51, 13)
        Me.Label37.TabIndex = 691
        Me.Label37.Text = "Telefono"
        '
        'txtTelefono_D
        '
        Me.txtTelefono_D.AcceptsReturn = True
        Me.txtTelefono_D.AcceptsTab = True
        Me.txtTelefono_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono_D.Location = New System.Drawing.Point(10, 322)
        Me.txtTelefono_D.Name = "txtTelefono_D"
        Me.txtTelefono_D.Size = New System.Drawing.Size(246, 22)
        Me.txtTelefono_D.TabIndex = 8
        '
        'btnNazioneD
        '
        Me.btnNazioneD.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNazioneD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNazioneD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNazioneD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNazioneD.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNazioneD.Image = My.Resources.Resources.w10_search_25px
        Me.btnNazioneD.Location = New System.Drawing.Point(485, 152)
        Me.btnNazioneD.Name = "btnNazioneD"
        Me.btnNazioneD.Size = New System.Drawing.Size(30, 30)
        Me.btnNazioneD.TabIndex = 686
        Me.btnNazioneD.TabStop = False
        Me.btnNazioneD.UseVisualStyleBackColor = False
        '
        'txtCittà_D
        '
        Me.txtCittà_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCittà_D.Location = New System.Drawing.Point(10, 216)
        Me.txtCittà_D.Name = "txtCittà_D"
        Me.txtCittà_D.Size = New System.Drawing.Size(310, 22)
        Me.txtCittà_D.TabIndex = 3
        '
        'btnComuneD1
        '
        Me.btnComuneD1.BackColor = System.Drawing.Color.GhostWhite
        Me.btnComuneD1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnComuneD1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnComuneD1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComuneD1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComuneD1.Image = My.Resources.Resources.w10_search_25px
        Me.btnComuneD1.Location = New System.Drawing.Point(324, 212)
        Me.btnComuneD1.Name = "btnComuneD1"
        Me.btnComuneD1.Size = New System.Drawing.Size(30, 30)
        Me.btnComuneD1.TabIndex = 683
        Me.btnComuneD1.TabStop = False
        Me.btnComuneD1.UseVisualStyleBackColor = False
        '
        'cmbNazione_D
        '
        Me.cmbNazione_D.AcceptsReturn = True
        Me.cmbNazione_D.AcceptsTab = True
        Me.cmbNazione_D.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNazione_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNazione_D.Location = New System.Drawing.Point(10, 156)
        Me.cmbNazione_D.Name = "cmbNazione_D"
        Me.cmbNazione_D.Size = New System.Drawing.Size(469, 22)
        Me.cmbNazione_D.TabIndex = 2
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(15, 199)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(152, 13)
        Me.Label55.TabIndex = 682
        Me.Label55.Text = "Città / Comune di Residenza"
        '
        'LinkRicavaCF
        '
        Me.LinkRicavaCF.AutoSize = True
        Me.LinkRicavaCF.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkRicavaCF.Location = New System.Drawing.Point(447, 255)
        Me.LinkRicavaCF.Name = "LinkRicavaCF"
        Me.LinkRicavaCF.Size = New System.Drawing.Size(61, 13)
        Me.LinkRicavaCF.TabIndex = 659
        Me.LinkRicavaCF.TabStop = True
        Me.LinkRicavaCF.Text = "Ricava C.F."
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(267, 255)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(79, 13)
        Me.Label58.TabIndex = 521
        Me.Label58.Text = "Codice Fiscale"
        '
        'txtCF_D
        '
        Me.txtCF_D.AcceptsReturn = True
        Me.txtCF_D.AcceptsTab = True
        Me.txtCF_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCF_D.Location = New System.Drawing.Point(267, 272)
        Me.txtCF_D.Name = "txtCF_D"
        Me.txtCF_D.Size = New System.Drawing.Size(246, 22)
        Me.txtCF_D.TabIndex = 7
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(15, 255)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(59, 13)
        Me.Label57.TabIndex = 519
        Me.Label57.Text = "Partita IVA"
        '
        'txtPIVA_D
        '
        Me.txtPIVA_D.AcceptsReturn = True
        Me.txtPIVA_D.AcceptsTab = True
        Me.txtPIVA_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPIVA_D.Location = New System.Drawing.Point(10, 272)
        Me.txtPIVA_D.Name = "txtPIVA_D"
        Me.txtPIVA_D.Size = New System.Drawing.Size(246, 22)
        Me.txtPIVA_D.TabIndex = 6
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(447, 200)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(27, 13)
        Me.Label53.TabIndex = 513
        Me.Label53.Text = "CAP"
        '
    End Sub

End Class
