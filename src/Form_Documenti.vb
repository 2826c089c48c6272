Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Me.btnInsDatiVeicoliInDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsDatiVeicoliInDoc.Location = New System.Drawing.Point(928, 13)
        Me.btnInsDatiVeicoliInDoc.Name = "btnInsDatiVeicoliInDoc"
        Me.btnInsDatiVeicoliInDoc.Size = New System.Drawing.Size(120, 36)
        Me.btnInsDatiVeicoliInDoc.TabIndex = 634
        Me.btnInsDatiVeicoliInDoc.Text = "Aggiungi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "al doc."
        Me.btnInsDatiVeicoliInDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsDatiVeicoliInDoc.UseVisualStyleBackColor = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(470, 6)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(42, 13)
        Me.Label41.TabIndex = 625
        Me.Label41.Text = "TELAIO"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(352, 6)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(40, 13)
        Me.Label70.TabIndex = 624
        Me.Label70.Text = "TARGA"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(7, 6)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(45, 13)
        Me.Label71.TabIndex = 613
        Me.Label71.Text = "MARCA"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(735, 45)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 631
        Me.Label22.Text = "Cancella"
        '
        'cmbMarca
        '
        Me.cmbMarca.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMarca.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMarca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarca.FormattingEnabled = True
        Me.cmbMarca.Location = New System.Drawing.Point(7, 21)
        Me.cmbMarca.Name = "cmbMarca"
        Me.cmbMarca.Size = New System.Drawing.Size(153, 21)
        Me.cmbMarca.TabIndex = 612
        '
        'btnCancVeicoliAss
        '
        Me.btnCancVeicoliAss.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCancVeicoliAss.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCancVeicoliAss.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancVeicoliAss.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancVeicoliAss.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancVeicoliAss.ForeColor = System.Drawing.Color.Black
        Me.btnCancVeicoliAss.Image = Global.ObveVik.My.Resources.Resources.w10_clear_symbol_25px
        Me.btnCancVeicoliAss.Location = New System.Drawing.Point(738, 18)
        Me.btnCancVeicoliAss.Name = "btnCancVeicoliAss"
        Me.btnCancVeicoliAss.Size = New System.Drawing.Size(44, 26)
        Me.btnCancVeicoliAss.TabIndex = 629
        Me.btnCancVeicoliAss.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancVeicoliAss.UseVisualStyleBackColor = False
        '
        'btnVeicolo
        '
        Me.btnVeicolo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVeicolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVeicolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVeicolo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVeicolo.ForeColor = System.Drawing.Color.Black
        Me.btnVeicolo.Image = Global.ObveVik.My.Resources.Resources.w10_car_25px
        Me.btnVeicolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVeicolo.Location = New System.Drawing.Point(808, 13)
        Me.btnVeicolo.Name = "btnVeicolo"
        Me.btnVeicolo.Size = New System.Drawing.Size(120, 36)
        Me.btnVeicolo.TabIndex = 622
        Me.btnVeicolo.Text = "Veicoli" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Associati"
        Me.btnVeicolo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVeicolo.UseVisualStyleBackColor = False
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(161, 6)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(159, 13)
        Me.Label93.TabIndex = 623
        Me.Label93.Text = "MODELLO AUTO/AUTOMEZZO"
        '
        'txtKMPercorsi
        '
        Me.txtKMPercorsi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKMPercorsi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKMPercorsi.Location = New System.Drawing.Point(651, 20)
        Me.txtKMPercorsi.Name = "txtKMPercorsi"
        Me.txtKMPercorsi.Size = New System.Drawing.Size(86, 22)
        Me.txtKMPercorsi.TabIndex = 621
        '
        'txtModelloAuto
        '
        Me.txtModelloAuto.AcceptsReturn = True
        Me.txtModelloAuto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModelloAuto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelloAuto.Location = New System.Drawing.Point(161, 20)
        Me.txtModelloAuto.Name = "txtModelloAuto"
        Me.txtModelloAuto.Size = New System.Drawing.Size(190, 22)
        Me.txtModelloAuto.TabIndex = 618
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(651, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(77, 13)
        Me.Label19.TabIndex = 626
        Me.Label19.Text = "KM PERCORSI"
        '
        'txtTarga
        '
        Me.txtTarga.AcceptsReturn = True
        Me.txtTarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTarga.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTarga.Location = New System.Drawing.Point(352, 20)
        Me.txtTarga.Name = "txtTarga"
        Me.txtTarga.Size = New System.Drawing.Size(117, 22)
        Me.txtTarga.TabIndex = 619
        '
        'pannelloInsRapido
        '
        Me.pannelloInsRapido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pannelloInsRapido.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pannelloInsRapido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pannelloInsRapido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pannelloInsRapido.Controls.Add(Me.Label94)
        Me.pannelloInsRapido.Controls.Add(Me.Label128)
        Me.pannelloInsRapido.Controls.Add(Me.txtCodMultiplo)
        Me.pannelloInsRapido.Controls.Add(Me.btnApriDlgArticolo)
        Me.pannelloInsRapido.Controls.Add(Me.txtDescrArticolo)
        Me.pannelloInsRapido.Controls.Add(Me.txtFocusSu)
        Me.pannelloInsRapido.Controls.Add(Me.txtPrz4Dec)
        Me.pannelloInsRapido.Controls.Add(Me.lblMsgBarcode)
        Me.pannelloInsRapido.Controls.Add(Me.txtIDArticolo)
        Me.pannelloInsRapido.Controls.Add(Me.lblPrezzo)
        Me.pannelloInsRapido.Controls.Add(Me.Label69)
        Me.pannelloInsRapido.Controls.Add(Me.txtQta)
        Me.pannelloInsRapido.Controls.Add(Me.Label68)
        Me.pannelloInsRapido.Controls.Add(Me.btnAggiungiAlDoc)
        Me.pannelloInsRapido.Controls.Add(Me.txtBarcode)
        Me.pannelloInsRapido.Controls.Add(Me.Label13)
        Me.pannelloInsRapido.Controls.Add(Me.txtCodArticolo)
        Me.pannelloInsRapido.Controls.Add(Me.Label5)
        Me.pannelloInsRapido.Controls.Add(Me.Label12)
        Me.pannelloInsRapido.Controls.Add(Me.cmbMagazzino)
        Me.pannelloInsRapido.Controls.Add(Me.txtPrezzoIvato)
        Me.pannelloInsRapido.Controls.Add(Me.txtPrezzo)
        Me.pannelloInsRapido.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pannelloInsRapido.Location = New System.Drawing.Point(9, 117)
        Me.pannelloInsRapido.Name = "pannelloInsRapido"
        Me.pannelloInsRapido.Size = New System.Drawing.Size(1060, 57)
        Me.pannelloInsRapido.TabIndex = 71
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.BackColor = System.Drawing.Color.White
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label94.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label94.Location = New System.Drawing.Point(2, 38)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(104, 15)
        Me.Label94.TabIndex = 726
        Me.Label94.Text = "+'Invio' per ricerca"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.Black
        Me.Label128.Location = New System.Drawing.Point(111, 2)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(89, 13)
        Me.Label128.TabIndex = 717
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
        Me.btnApriDlgArticolo.TabIndex = 715
        Me.btnApriDlgArticolo.Text = "v"
        Me.btnApriDlgArticolo.UseVisualStyleBackColor = False
        '
        'txtDescrArticolo
        '
        Me.txtDescrArticolo.BackColor = System.Drawing.Color.White
        Me.txtDescrArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrArticolo.Location = New System.Drawing.Point(317, 16)
        Me.txtDescrArticolo.Name = "txtDescrArticolo"
        Me.txtDescrArticolo.ReadOnly = True
        Me.txtDescrArticolo.Size = New System.Drawing.Size(321, 22)
        Me.txtDescrArticolo.TabIndex = 8
        '
        'txtFocusSu
        '
        Me.txtFocusSu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFocusSu.Location = New System.Drawing.Point(497, -1)
        Me.txtFocusSu.Name = "txtFocusSu"
        Me.txtFocusSu.Size = New System.Drawing.Size(56, 22)
        Me.txtFocusSu.TabIndex = 601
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
        Me.lblMsgBarcode.Location = New System.Drawing.Point(202, 39)
        Me.lblMsgBarcode.Name = "lblMsgBarcode"
        Me.lblMsgBarcode.Size = New System.Drawing.Size(113, 13)
        Me.lblMsgBarcode.TabIndex = 598
        Me.lblMsgBarcode.Text = "barcode non trovato"
        Me.lblMsgBarcode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMsgBarcode.Visible = False
        '
        'txtIDArticolo
        '
        Me.txtIDArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtIDArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDArticolo.Location = New System.Drawing.Point(424, -1)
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
        Me.lblPrezzo.Location = New System.Drawing.Point(698, 2)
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
        Me.Label69.Location = New System.Drawing.Point(644, 2)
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
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Location = New System.Drawing.Point(315, 2)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(109, 13)
        Me.Label68.TabIndex = 496
        Me.Label68.Text = "Descrizione Articolo"
        '
        'btnAggiungiAlDoc
        '
        Me.btnAggiungiAlDoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiungiAlDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAggiungiAlDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiungiAlDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungiAlDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiungiAlDoc.ForeColor = System.Drawing.Color.Black
        Me.btnAggiungiAlDoc.Image = Global.ObveVik.My.Resources.Resources.w10_add_receipt_25px
        Me.btnAggiungiAlDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAggiungiAlDoc.Location = New System.Drawing.Point(934, 6)
        Me.btnAggiungiAlDoc.Name = "btnAggiungiAlDoc"
        Me.btnAggiungiAlDoc.Size = New System.Drawing.Size(120, 36)
        Me.btnAggiungiAlDoc.TabIndex = 12
        Me.btnAggiungiAlDoc.Text = "Aggiungi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "al doc."
        Me.btnAggiungiAlDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiungiAlDoc.UseVisualStyleBackColor = False
        '
        'txtBarcode
        '
        Me.txtBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarcode.Location = New System.Drawing.Point(206, 16)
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
        Me.Label5.Location = New System.Drawing.Point(771, 2)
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
        Me.Label12.Location = New System.Drawing.Point(205, 2)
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
        Me.cmbMagazzino.Location = New System.Drawing.Point(771, 17)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(159, 21)
        Me.cmbMagazzino.TabIndex = 11
        Me.cmbMagazzino.ValueMember = "IDMagazzino"
        '
        'txtPrezzoIvato
        '
        Me.txtPrezzoIvato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoIvato.Location = New System.Drawing.Point(698, 16)
        Me.txtPrezzoIvato.Name = "txtPrezzoIvato"
        Me.txtPrezzoIvato.Size = New System.Drawing.Size(70, 22)
        Me.txtPrezzoIvato.TabIndex = 9
        Me.txtPrezzoIvato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrezzo
        '
        Me.txtPrezzo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzo.ForeColor = System.Drawing.Color.Black
        Me.txtPrezzo.Location = New System.Drawing.Point(698, 16)
        Me.txtPrezzo.Name = "txtPrezzo"
        Me.txtPrezzo.Size = New System.Drawing.Size(70, 22)
        Me.txtPrezzo.TabIndex = 10
        Me.txtPrezzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPage2.Controls.Add(Me.Panel12)
        Me.TabPage2.Controls.Add(Me.Panel13)
        Me.TabPage2.Controls.Add(Me.Panel14)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1079, 178)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = " Spese, Sconti su Totale"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel12.Controls.Add(Me.txtInsScInRighe)
        Me.Panel12.Controls.Add(Me.Label1)
        Me.Panel12.Controls.Add(Me.btnSelSconto)
        Me.Panel12.Controls.Add(Me.Label63)
        Me.Panel12.Controls.Add(Me.cmbSelSconto)
        Me.Panel12.Controls.Add(Me.Label8)
        Me.Panel12.Location = New System.Drawing.Point(720, 39)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(356, 100)
        Me.Panel12.TabIndex = 630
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
        Me.btnSelSconto.Image = Global.ObveVik.My.Resources.Resources.w10_deposit_32px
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
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(25, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(306, 17)
        Me.Label8.TabIndex = 626
        Me.Label8.Text = "Sconto applicato su tutte le righe del documento"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel13.Controls.Add(Me.Label38)
        Me.Panel13.Controls.Add(Me.Label48)
        Me.Panel13.Controls.Add(Me.txtScontoTot)
        Me.Panel13.Location = New System.Drawing.Point(435, 39)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(279, 100)
        Me.Panel13.TabIndex = 629
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label38.Location = New System.Drawing.Point(7, 4)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(265, 17)
        Me.Label38.TabIndex = 513
        Me.Label38.Text = "Sconto applicato sul totale del documento"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel14.Controls.Add(Me.Label115)
        Me.Panel14.Controls.Add(Me.txtIdSpesa)
        Me.Panel14.Controls.Add(Me.lblSpesapredefinita)
        Me.Panel14.Controls.Add(Me.lmk_AnnullaSpesaAggintiva)
        Me.Panel14.Controls.Add(Me.txtImpostaSpesa)
        Me.Panel14.Controls.Add(Me.btnSpese)
        Me.Panel14.Controls.Add(Me.Label131)
        Me.Panel14.Controls.Add(Me.Label132)
        Me.Panel14.Controls.Add(Me.txtImportoSpese)
        Me.Panel14.Controls.Add(Me.txtSpesa)
        Me.Panel14.Controls.Add(Me.txtAliqIvaSpesa)
        Me.Panel14.Controls.Add(Me.Label133)
        Me.Panel14.Location = New System.Drawing.Point(2, 39)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(427, 100)
        Me.Panel14.TabIndex = 628
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(235, 57)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(48, 13)
        Me.Label115.TabIndex = 613
        Me.Label115.Text = "Imposta"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        Me.btnSpese.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnSpese.Location = New System.Drawing.Point(390, 22)
        Me.btnSpese.Name = "btnSpese"
        Me.btnSpese.Size = New System.Drawing.Size(30, 30)
        Me.btnSpese.TabIndex = 510
        Me.btnSpese.TabStop = False
        Me.btnSpese.UseVisualStyleBackColor = False
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.Location = New System.Drawing.Point(132, 57)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(101, 13)
        Me.Label131.TabIndex = 514
        Me.Label131.Text = "Aliquota Iva Spesa"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.Location = New System.Drawing.Point(3, 57)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(123, 13)
        Me.Label132.TabIndex = 512
        Me.Label132.Text = "Importo Spese Iva escl."
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.Location = New System.Drawing.Point(5, 10)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(96, 13)
        Me.Label133.TabIndex = 511
        Me.Label133.Text = "Spese Aggiuntive"
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1079, 178)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = " Rit Acconto..."
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.Controls.Add(Me.btnRicalcolaRitenuta)
        Me.Panel1.Controls.Add(Me.txtPercRitAccSuImp)
        Me.Panel1.Controls.Add(Me.Label66)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label67)
        Me.Panel1.Controls.Add(Me.opzRitenutaAcconto)
        Me.Panel1.Controls.Add(Me.txtPercRitAcconto)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Location = New System.Drawing.Point(13, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1053, 166)
        Me.Panel1.TabIndex = 512
        '
        'btnRicalcolaRitenuta
        '
        Me.btnRicalcolaRitenuta.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRicalcolaRitenuta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRicalcolaRitenuta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicalcolaRitenuta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRicalcolaRitenuta.Image = Global.ObveVik.My.Resources.Resources.w10_estimate_32px
        Me.btnRicalcolaRitenuta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRicalcolaRitenuta.Location = New System.Drawing.Point(382, 34)
        Me.btnRicalcolaRitenuta.Name = "btnRicalcolaRitenuta"
        Me.btnRicalcolaRitenuta.Size = New System.Drawing.Size(110, 33)
        Me.btnRicalcolaRitenuta.TabIndex = 511
        Me.btnRicalcolaRitenuta.Text = "Ricalcola"
        Me.btnRicalcolaRitenuta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRicalcolaRitenuta.UseVisualStyleBackColor = False
        '
        'txtPercRitAccSuImp
        '
        Me.txtPercRitAccSuImp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercRitAccSuImp.Location = New System.Drawing.Point(235, 43)
        Me.txtPercRitAccSuImp.Name = "txtPercRitAccSuImp"
        Me.txtPercRitAccSuImp.Size = New System.Drawing.Size(68, 22)
        Me.txtPercRitAccSuImp.TabIndex = 502
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(181, 48)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(16, 13)
        Me.Label66.TabIndex = 503
        Me.Label66.Text = "%"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(214, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 13)
        Me.Label10.TabIndex = 506
        Me.Label10.Text = "sul"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(306, 48)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(74, 13)
        Me.Label67.TabIndex = 504
        Me.Label67.Text = "% imponibile"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'opzRitenutaAcconto
        '
        Me.opzRitenutaAcconto.AutoSize = True
        Me.opzRitenutaAcconto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzRitenutaAcconto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzRitenutaAcconto.Location = New System.Drawing.Point(8, 15)
        Me.opzRitenutaAcconto.Name = "opzRitenutaAcconto"
        Me.opzRitenutaAcconto.Size = New System.Drawing.Size(286, 17)
        Me.opzRitenutaAcconto.TabIndex = 14
        Me.opzRitenutaAcconto.Text = "Ritenuta d'acconto (da attivare nelle singole righe)"
        Me.opzRitenutaAcconto.UseVisualStyleBackColor = True
        '
        'txtPercRitAcconto
        '
        Me.txtPercRitAcconto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercRitAcconto.Location = New System.Drawing.Point(113, 43)
        Me.txtPercRitAcconto.Name = "txtPercRitAcconto"
        Me.txtPercRitAcconto.Size = New System.Drawing.Size(68, 22)
        Me.txtPercRitAcconto.TabIndex = 501
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(27, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 13)
        Me.Label9.TabIndex = 505
        Me.Label9.Text = "Rit.Acconto del"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabDettagliDocumento)
        Me.TabControl1.Controls.Add(Me.TabIntestazione)
        Me.TabControl1.Controls.Add(Me.TabPageScadenzePag)
        Me.TabControl1.Controls.Add(Me.TabPageProvvigioni)
        Me.TabControl1.Controls.Add(Me.TabPageDocInclusi)
        Me.TabControl1.Controls.Add(Me.TabPageNote)
        Me.TabControl1.Controls.Add(Me.TabPageSpedizioni)
        Me.TabControl1.Controls.Add(Me.TabPageAllegati)
        Me.TabControl1.Controls.Add(Me.TabFatturaElettronica)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(5, 51)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1096, 515)
        Me.TabControl1.TabIndex = 697
        '
        'TabFatturaElettronica
        '
        Me.TabFatturaElettronica.BackColor = System.Drawing.Color.GhostWhite
        Me.TabFatturaElettronica.Controls.Add(Me.GroupBox2)
        Me.TabFatturaElettronica.Controls.Add(Me.GroupBox16)
        Me.TabFatturaElettronica.Controls.Add(Me.GroupBox3)
        Me.TabFatturaElettronica.Controls.Add(Me.grp_datiRitenuta)
        Me.TabFatturaElettronica.Controls.Add(Me.grp_datiBollo)
        Me.TabFatturaElettronica.Controls.Add(Me.GroupBox13)
        Me.TabFatturaElettronica.Location = New System.Drawing.Point(4, 22)
        Me.TabFatturaElettronica.Name = "TabFatturaElettronica"
        Me.TabFatturaElettronica.Size = New System.Drawing.Size(1088, 489)
        Me.TabFatturaElettronica.TabIndex = 8
        Me.TabFatturaElettronica.Text = "Fattura Elettronica"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.txtCondizioniPagamento)
        Me.GroupBox2.Controls.Add(Me.cmbModPagamento)
        Me.GroupBox2.Controls.Add(Me.lblDescrModPag)
        Me.GroupBox2.Controls.Add(Me.Label108)
        Me.GroupBox2.Controls.Add(Me.cmbCodiceValuta)
        Me.GroupBox2.Controls.Add(Me.cmbTipoPagamento)
        Me.GroupBox2.Controls.Add(Me.Label107)
        Me.GroupBox2.Controls.Add(Me.lnkAssociaTipoPagamento)
        Me.GroupBox2.Controls.Add(Me.lblCondizioniPagamento)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 283)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(520, 106)
        Me.GroupBox2.TabIndex = 748
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dati Pagamento"
        '
        'txtCondizioniPagamento
        '
        Me.txtCondizioniPagamento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCondizioniPagamento.Location = New System.Drawing.Point(8, 54)
        Me.txtCondizioniPagamento.MaxLength = 200
        Me.txtCondizioniPagamento.Multiline = True
        Me.txtCondizioniPagamento.Name = "txtCondizioniPagamento"
        Me.txtCondizioniPagamento.ReadOnly = True
        Me.txtCondizioniPagamento.Size = New System.Drawing.Size(168, 20)
        Me.txtCondizioniPagamento.TabIndex = 773
        '
        'cmbModPagamento
        '
        Me.cmbModPagamento.AutoSize = True
        Me.cmbModPagamento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModPagamento.Location = New System.Drawing.Point(183, 37)
        Me.cmbModPagamento.Name = "cmbModPagamento"
        Me.cmbModPagamento.Size = New System.Drawing.Size(90, 13)
        Me.cmbModPagamento.TabIndex = 760
        Me.cmbModPagamento.Text = "Tipo Pagamento"
        '
        'lblDescrModPag
        '
        Me.lblDescrModPag.AutoSize = True
        Me.lblDescrModPag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescrModPag.Location = New System.Drawing.Point(183, 76)
        Me.lblDescrModPag.Name = "lblDescrModPag"
        Me.lblDescrModPag.Size = New System.Drawing.Size(19, 13)
        Me.lblDescrModPag.TabIndex = 762
        Me.lblDescrModPag.Text = "---"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(431, 37)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(77, 13)
        Me.Label108.TabIndex = 764
        Me.Label108.Text = "Codice Valuta"
        '
        'cmbCodiceValuta
        '
        Me.cmbCodiceValuta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodiceValuta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodiceValuta.FormattingEnabled = True
        Me.cmbCodiceValuta.Items.AddRange(New Object() {"EUR", "USD", "GBP", "CZK", "CHF", "CNY"})
        Me.cmbCodiceValuta.Location = New System.Drawing.Point(431, 53)
        Me.cmbCodiceValuta.Name = "cmbCodiceValuta"
        Me.cmbCodiceValuta.Size = New System.Drawing.Size(77, 21)
        Me.cmbCodiceValuta.TabIndex = 768
        '
        'cmbTipoPagamento
        '
        Me.cmbTipoPagamento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoPagamento.Location = New System.Drawing.Point(183, 54)
        Me.cmbTipoPagamento.MaxLength = 200
        Me.cmbTipoPagamento.Multiline = True
        Me.cmbTipoPagamento.Name = "cmbTipoPagamento"
        Me.cmbTipoPagamento.ReadOnly = True
        Me.cmbTipoPagamento.Size = New System.Drawing.Size(240, 20)
        Me.cmbTipoPagamento.TabIndex = 770
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(8, 37)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(124, 13)
        Me.Label107.TabIndex = 772
        Me.Label107.Text = "Condizioni Pagamento"
        '
        'lnkAssociaTipoPagamento
        '
        Me.lnkAssociaTipoPagamento.AutoSize = True
        Me.lnkAssociaTipoPagamento.BackColor = System.Drawing.Color.Yellow
        Me.lnkAssociaTipoPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkAssociaTipoPagamento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAssociaTipoPagamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkAssociaTipoPagamento.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkAssociaTipoPagamento.Location = New System.Drawing.Point(288, 37)
        Me.lnkAssociaTipoPagamento.Name = "lnkAssociaTipoPagamento"
        Me.lnkAssociaTipoPagamento.Size = New System.Drawing.Size(131, 13)
        Me.lnkAssociaTipoPagamento.TabIndex = 775
        Me.lnkAssociaTipoPagamento.TabStop = True
        Me.lnkAssociaTipoPagamento.Text = "Associa tipo pagamento"
        Me.lnkAssociaTipoPagamento.Visible = False
        '
        'lblCondizioniPagamento
        '
        Me.lblCondizioniPagamento.AutoSize = True
        Me.lblCondizioniPagamento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondizioniPagamento.Location = New System.Drawing.Point(8, 78)
        Me.lblCondizioniPagamento.Name = "lblCondizioniPagamento"
        Me.lblCondizioniPagamento.Size = New System.Drawing.Size(19, 13)
        Me.lblCondizioniPagamento.TabIndex = 774
        Me.lblCondizioniPagamento.Text = "---"
        '
        'GroupBox16
        '
        Me.GroupBox16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox16.Controls.Add(Me.btnAssociaNatura)
        Me.GroupBox16.Controls.Add(Me.Label104)
        Me.GroupBox16.Controls.Add(Me.cmbEsigibilitàIVA)
        Me.GroupBox16.Controls.Add(Me.GroupBox15)
        Me.GroupBox16.Controls.Add(Me.Label106)
        Me.GroupBox16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox16.Location = New System.Drawing.Point(534, 283)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(538, 106)
        Me.GroupBox16.TabIndex = 747
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Dati Riepilogo"
        '
        'btnAssociaNatura
        '
        Me.btnAssociaNatura.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAssociaNatura.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAssociaNatura.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAssociaNatura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAssociaNatura.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAssociaNatura.ForeColor = System.Drawing.Color.Black
        Me.btnAssociaNatura.Image = Global.ObveVik.My.Resources.Resources.w10_add_32px
        Me.btnAssociaNatura.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAssociaNatura.Location = New System.Drawing.Point(255, 41)
        Me.btnAssociaNatura.Name = "btnAssociaNatura"
        Me.btnAssociaNatura.Size = New System.Drawing.Size(151, 40)
        Me.btnAssociaNatura.TabIndex = 736
        Me.btnAssociaNatura.Text = "Associa Natura"
        Me.btnAssociaNatura.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAssociaNatura.UseVisualStyleBackColor = False
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(20, 35)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(76, 13)
        Me.Label104.TabIndex = 729
        Me.Label104.Text = "Esigibilità IVA"
        '
        'cmbEsigibilitàIVA
        '
        Me.cmbEsigibilitàIVA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbEsigibilitàIVA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEsigibilitàIVA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEsigibilitàIVA.FormattingEnabled = True
        Me.cmbEsigibilitàIVA.Items.AddRange(New Object() {"", "IVA ad esigibilità immediata (I)", "IVA ad esigibilità differita (D)", "scissione dei pagamenti (Split Payment)"})
        Me.cmbEsigibilitàIVA.Location = New System.Drawing.Point(20, 51)
        Me.cmbEsigibilitàIVA.Name = "cmbEsigibilitàIVA"
        Me.cmbEsigibilitàIVA.Size = New System.Drawing.Size(230, 21)
        Me.cmbEsigibilitàIVA.TabIndex = 730
        '
        'GroupBox15
        '
        Me.GroupBox15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox15.BackColor = System.Drawing.SystemColors.Info
        Me.GroupBox15.Controls.Add(Me.chkRitenutaCassa)
        Me.GroupBox15.Controls.Add(Me.txtRitenutaCassa)
        Me.GroupBox15.Controls.Add(Me.Label112)
        Me.GroupBox15.Controls.Add(Me.Label113)
        Me.GroupBox15.Controls.Add(Me.btnTipoCassa)
        Me.GroupBox15.Controls.Add(Me.Label114)
        Me.GroupBox15.Controls.Add(Me.txtRifAmmininstraz)
        Me.GroupBox15.Controls.Add(Me.Label116)
        Me.GroupBox15.Controls.Add(Me.txtAliqContribCassa)
        Me.GroupBox15.Controls.Add(Me.Label117)
        Me.GroupBox15.Controls.Add(Me.txtImponibileCassa)
        Me.GroupBox15.Controls.Add(Me.Label118)
        Me.GroupBox15.Controls.Add(Me.txtImportoCOntrCassa)
        Me.GroupBox15.Controls.Add(Me.Label119)
        Me.GroupBox15.Controls.Add(Me.txtAliqCassaAppart)
        Me.GroupBox15.Controls.Add(Me.Label120)
        Me.GroupBox15.Controls.Add(Me.txtTipoCassa)
        Me.GroupBox15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox15.Location = New System.Drawing.Point(427, 24)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(103, 36)
        Me.GroupBox15.TabIndex = 745
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Dati Cassa Previdenziale"
        Me.GroupBox15.Visible = False
        '
        'chkRitenutaCassa
        '
        Me.chkRitenutaCassa.AutoSize = True
        Me.chkRitenutaCassa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkRitenutaCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRitenutaCassa.Location = New System.Drawing.Point(10, 117)
        Me.chkRitenutaCassa.Name = "chkRitenutaCassa"
        Me.chkRitenutaCassa.Size = New System.Drawing.Size(103, 17)
        Me.chkRitenutaCassa.TabIndex = 729
        Me.chkRitenutaCassa.Text = "Ritenuta cassa:"
        Me.chkRitenutaCassa.UseVisualStyleBackColor = True
        '
        'txtRitenutaCassa
        '
        Me.txtRitenutaCassa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRitenutaCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRitenutaCassa.Location = New System.Drawing.Point(131, 115)
        Me.txtRitenutaCassa.MaxLength = 14
        Me.txtRitenutaCassa.Name = "txtRitenutaCassa"
        Me.txtRitenutaCassa.ReadOnly = True
        Me.txtRitenutaCassa.Size = New System.Drawing.Size(54, 22)
        Me.txtRitenutaCassa.TabIndex = 728
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(488, 71)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(104, 13)
        Me.Label112.TabIndex = 711
        Me.Label112.Text = "al contributo cassa"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(184, 71)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(142, 13)
        Me.Label113.TabIndex = 710
        Me.Label113.Text = "alla cassa di appartenenza"
        '
        'btnTipoCassa
        '
        Me.btnTipoCassa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnTipoCassa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTipoCassa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTipoCassa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub

End Class
