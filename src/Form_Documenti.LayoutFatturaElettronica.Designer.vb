Partial Class Form_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Documenti))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'btnTipoCassa
        '
        Me.btnTipoCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnTipoCassa.Image = My.Resources.Resources.w10_search_25px
        Me.btnTipoCassa.Location = New System.Drawing.Point(143, 45)
        Me.btnTipoCassa.Name = "btnTipoCassa"
        Me.btnTipoCassa.Size = New System.Drawing.Size(30, 30)
        Me.btnTipoCassa.TabIndex = 709
        Me.btnTipoCassa.TabStop = false
        Me.btnTipoCassa.UseVisualStyleBackColor = false
        '
        'Label114
        '
        Me.Label114.AutoSize = true
        Me.Label114.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label114.Location = New System.Drawing.Point(199, 100)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(155, 13)
        Me.Label114.TabIndex = 27
        Me.Label114.Text = "Riferimento Amministrazione"
        '
        'txtRifAmmininstraz
        '
        Me.txtRifAmmininstraz.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtRifAmmininstraz.Location = New System.Drawing.Point(191, 115)
        Me.txtRifAmmininstraz.MaxLength = 20
        Me.txtRifAmmininstraz.Name = "txtRifAmmininstraz"
        Me.txtRifAmmininstraz.Size = New System.Drawing.Size(324, 22)
        Me.txtRifAmmininstraz.TabIndex = 26
        '
        'Label116
        '
        Me.Label116.AutoSize = true
        Me.Label116.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label116.Location = New System.Drawing.Point(488, 33)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(119, 13)
        Me.Label116.TabIndex = 21
        Me.Label116.Text = "Aliquota (%) applicata"
        '
        'txtAliqContribCassa
        '
        Me.txtAliqContribCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtAliqContribCassa.Location = New System.Drawing.Point(480, 48)
        Me.txtAliqContribCassa.MaxLength = 6
        Me.txtAliqContribCassa.Name = "txtAliqContribCassa"
        Me.txtAliqContribCassa.Size = New System.Drawing.Size(132, 22)
        Me.txtAliqContribCassa.TabIndex = 20
        '
        'Label117
        '
        Me.Label117.AutoSize = true
        Me.Label117.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label117.Location = New System.Drawing.Point(529, 100)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(92, 13)
        Me.Label117.TabIndex = 19
        Me.Label117.Text = "Imponibile cassa"
        '
        'txtImponibileCassa
        '
        Me.txtImponibileCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtImponibileCassa.Location = New System.Drawing.Point(521, 115)
        Me.txtImponibileCassa.MaxLength = 15
        Me.txtImponibileCassa.Name = "txtImponibileCassa"
        Me.txtImponibileCassa.Size = New System.Drawing.Size(118, 22)
        Me.txtImponibileCassa.TabIndex = 18
        '
        'Label118
        '
        Me.Label118.AutoSize = true
        Me.Label118.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label118.Location = New System.Drawing.Point(339, 33)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(136, 13)
        Me.Label118.TabIndex = 17
        Me.Label118.Text = "Importo contributo cassa"
        '
        'txtImportoCOntrCassa
        '
        Me.txtImportoCOntrCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtImportoCOntrCassa.Location = New System.Drawing.Point(343, 48)
        Me.txtImportoCOntrCassa.MaxLength = 15
        Me.txtImportoCOntrCassa.Name = "txtImportoCOntrCassa"
        Me.txtImportoCOntrCassa.Size = New System.Drawing.Size(130, 22)
        Me.txtImportoCOntrCassa.TabIndex = 16
        '
        'Label119
        '
        Me.Label119.AutoSize = true
        Me.Label119.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label119.Location = New System.Drawing.Point(189, 33)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(119, 13)
        Me.Label119.TabIndex = 15
        Me.Label119.Text = "Aliquota (%) applicata"
        '
        'txtAliqCassaAppart
        '
        Me.txtAliqCassaAppart.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtAliqCassaAppart.Location = New System.Drawing.Point(182, 48)
        Me.txtAliqCassaAppart.MaxLength = 6
        Me.txtAliqCassaAppart.Name = "txtAliqCassaAppart"
        Me.txtAliqCassaAppart.Size = New System.Drawing.Size(155, 22)
        Me.txtAliqCassaAppart.TabIndex = 14
        '
        'Label120
        '
        Me.Label120.AutoSize = true
        Me.Label120.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label120.Location = New System.Drawing.Point(24, 33)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(61, 13)
        Me.Label120.TabIndex = 13
        Me.Label120.Text = "Tipo Cassa"
        '
        'txtTipoCassa
        '
        Me.txtTipoCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTipoCassa.Location = New System.Drawing.Point(10, 49)
        Me.txtTipoCassa.MaxLength = 4
        Me.txtTipoCassa.Name = "txtTipoCassa"
        Me.txtTipoCassa.Size = New System.Drawing.Size(129, 22)
        Me.txtTipoCassa.TabIndex = 12
        '
        'Label106
        '
        Me.Label106.AutoSize = true
        Me.Label106.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label106.Location = New System.Drawing.Point(259, 85)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(143, 13)
        Me.Label106.TabIndex = 735
        Me.Label106.Text = "Nei casi di Aliquota Iva = 0"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox3.Controls.Add(Me.Label127)
        Me.GroupBox3.Controls.Add(Me.txtRiferimentoAmministrazione)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(766, 398)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(308, 82)
        Me.GroupBox3.TabIndex = 746
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Cedente / Prestatore"
        '
        'Label127
        '
        Me.Label127.AutoSize = true
        Me.Label127.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label127.Location = New System.Drawing.Point(8, 30)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(145, 13)
        Me.Label127.TabIndex = 780
        Me.Label127.Text = "Cod. identificativo cedente"
        '
        'txtRiferimentoAmministrazione
        '
        Me.txtRiferimentoAmministrazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtRiferimentoAmministrazione.Location = New System.Drawing.Point(8, 46)
        Me.txtRiferimentoAmministrazione.MaxLength = 20
        Me.txtRiferimentoAmministrazione.Name = "txtRiferimentoAmministrazione"
        Me.txtRiferimentoAmministrazione.Size = New System.Drawing.Size(296, 22)
        Me.txtRiferimentoAmministrazione.TabIndex = 778
        '
        'grp_datiRitenuta
        '
        Me.grp_datiRitenuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.grp_datiRitenuta.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grp_datiRitenuta.Controls.Add(Me.lblTipoRitenuta)
        Me.grp_datiRitenuta.Controls.Add(Me.lblINfoRitenuta)
        Me.grp_datiRitenuta.Controls.Add(Me.lblInfoCodici)
        Me.grp_datiRitenuta.Controls.Add(Me.cmbCodiceRit)
        Me.grp_datiRitenuta.Controls.Add(Me.Label121)
        Me.grp_datiRitenuta.Controls.Add(Me.Label122)
        Me.grp_datiRitenuta.Controls.Add(Me.cmbTipoRItenuta)
        Me.grp_datiRitenuta.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grp_datiRitenuta.Location = New System.Drawing.Point(387, 397)
        Me.grp_datiRitenuta.Name = "grp_datiRitenuta"
        Me.grp_datiRitenuta.Size = New System.Drawing.Size(370, 82)
        Me.grp_datiRitenuta.TabIndex = 744
        Me.grp_datiRitenuta.TabStop = false
        Me.grp_datiRitenuta.Text = "Dati RItenuta"
        '
        'lblTipoRitenuta
        '
        Me.lblTipoRitenuta.AutoSize = true
        Me.lblTipoRitenuta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblTipoRitenuta.Location = New System.Drawing.Point(183, 66)
        Me.lblTipoRitenuta.Name = "lblTipoRitenuta"
        Me.lblTipoRitenuta.Size = New System.Drawing.Size(51, 13)
        Me.lblTipoRitenuta.TabIndex = 766
        Me.lblTipoRitenuta.Text = "-----------"
        '
        'lblInfoCodici
        '
        Me.lblInfoCodici.AutoSize = true
        Me.lblInfoCodici.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblInfoCodici.Location = New System.Drawing.Point(104, 52)
        Me.lblInfoCodici.Name = "lblInfoCodici"
        Me.lblInfoCodici.Size = New System.Drawing.Size(63, 13)
        Me.lblInfoCodici.TabIndex = 735
        Me.lblInfoCodici.TabStop = true
        Me.lblInfoCodici.Text = "Info Codici"
        '
        'cmbCodiceRit
        '
        Me.cmbCodiceRit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCodiceRit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodiceRit.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbCodiceRit.FormattingEnabled = true
        Me.cmbCodiceRit.Items.AddRange(New Object() {"", "A", "B", "C", "D", "E", "G", "H", "I", "L", "L1", "M", "M1", "M2", "N", "O", "O1", "P", "Q", "R", "S", "T", "U", "V", "V1", "V2", "W", "X", "Y", "Z"})
        Me.cmbCodiceRit.Location = New System.Drawing.Point(9, 46)
        Me.cmbCodiceRit.Name = "cmbCodiceRit"
        Me.cmbCodiceRit.Size = New System.Drawing.Size(92, 21)
        Me.cmbCodiceRit.TabIndex = 732
        '
        'Label121
        '
        Me.Label121.AutoSize = true
        Me.Label121.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label121.Location = New System.Drawing.Point(9, 31)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(78, 13)
        Me.Label121.TabIndex = 731
        Me.Label121.Text = "Cod. RItenuta"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label122
        '
        Me.Label122.AutoSize = true
        Me.Label122.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label122.Location = New System.Drawing.Point(180, 30)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(76, 13)
        Me.Label122.TabIndex = 733
        Me.Label122.Text = "Tipo Ritenuta"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbTipoRItenuta
        '
        Me.cmbTipoRItenuta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipoRItenuta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoRItenuta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbTipoRItenuta.FormattingEnabled = true
        Me.cmbTipoRItenuta.Items.AddRange(New Object() {"", "RT01", "RT02", "RT03", "RT04", "RT05", "RT06"})
        Me.cmbTipoRItenuta.Location = New System.Drawing.Point(183, 46)
        Me.cmbTipoRItenuta.Name = "cmbTipoRItenuta"
        Me.cmbTipoRItenuta.Size = New System.Drawing.Size(173, 21)
        Me.cmbTipoRItenuta.TabIndex = 734
        '
        'grp_datiBollo
        '
        Me.grp_datiBollo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.grp_datiBollo.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grp_datiBollo.Controls.Add(Me.chkBolloVirtuale)
        Me.grp_datiBollo.Controls.Add(Me.Label109)
        Me.grp_datiBollo.Controls.Add(Me.txtImportoBollo)
        Me.grp_datiBollo.Controls.Add(Me.txtBollaVirtuale)
        Me.grp_datiBollo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grp_datiBollo.Location = New System.Drawing.Point(9, 397)
        Me.grp_datiBollo.Name = "grp_datiBollo"
        Me.grp_datiBollo.Size = New System.Drawing.Size(370, 82)
        Me.grp_datiBollo.TabIndex = 743
        Me.grp_datiBollo.TabStop = false
        Me.grp_datiBollo.Text = "Dati Bollo"
        '
        'chkBolloVirtuale
        '
        Me.chkBolloVirtuale.AutoSize = true
        Me.chkBolloVirtuale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkBolloVirtuale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkBolloVirtuale.Location = New System.Drawing.Point(6, 48)
        Me.chkBolloVirtuale.Name = "chkBolloVirtuale"
        Me.chkBolloVirtuale.Size = New System.Drawing.Size(97, 17)
        Me.chkBolloVirtuale.TabIndex = 12
        Me.chkBolloVirtuale.Text = "Bollo virtuale:"
        Me.chkBolloVirtuale.UseVisualStyleBackColor = true
        '
        'Label109
        '
        Me.Label109.AutoSize = true
        Me.Label109.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label109.Location = New System.Drawing.Point(187, 31)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(78, 13)
        Me.Label109.TabIndex = 11
        Me.Label109.Text = "Importo Bollo"
        '
        'txtImportoBollo
        '
        Me.txtImportoBollo.BackColor = System.Drawing.Color.Gainsboro
        Me.txtImportoBollo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtImportoBollo.Location = New System.Drawing.Point(180, 45)
        Me.txtImportoBollo.MaxLength = 15
        Me.txtImportoBollo.Name = "txtImportoBollo"
        Me.txtImportoBollo.ReadOnly = true
        Me.txtImportoBollo.Size = New System.Drawing.Size(174, 22)
        Me.txtImportoBollo.TabIndex = 10
        '
        'txtBollaVirtuale
        '
        Me.txtBollaVirtuale.BackColor = System.Drawing.Color.Gainsboro
        Me.txtBollaVirtuale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBollaVirtuale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtBollaVirtuale.Location = New System.Drawing.Point(114, 45)
        Me.txtBollaVirtuale.MaxLength = 14
        Me.txtBollaVirtuale.Name = "txtBollaVirtuale"
        Me.txtBollaVirtuale.ReadOnly = true
        Me.txtBollaVirtuale.Size = New System.Drawing.Size(54, 22)
        Me.txtBollaVirtuale.TabIndex = 8
        Me.txtBollaVirtuale.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox13
        '
        Me.GroupBox13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox13.Controls.Add(Me.Label138)
        Me.GroupBox13.Controls.Add(Me.dteDataScadDocRIf)
        Me.GroupBox13.Controls.Add(Me.Label96)
        Me.GroupBox13.Controls.Add(Me.txtPosizInDettDoc_DocRiferimento)
        Me.GroupBox13.Controls.Add(Me.lblInsDichiarazione)
        Me.GroupBox13.Controls.Add(Me.btnInsDocRifFattPA)
        Me.GroupBox13.Controls.Add(Me.Label103)
        Me.GroupBox13.Controls.Add(Me.txtCommessa_DocRiferimento)
        Me.GroupBox13.Controls.Add(Me.Label111)
        Me.GroupBox13.Controls.Add(Me.Label110)
        Me.GroupBox13.Controls.Add(Me.txtCIG_DocRiferimento)
        Me.GroupBox13.Controls.Add(Me.Label126)
        Me.GroupBox13.Controls.Add(Me.txtCUP_DocRiferimento)
        Me.GroupBox13.Controls.Add(Me.dgDocInclusiFattPA)
        Me.GroupBox13.Controls.Add(Me.txtDescrizioneDoc_FattPA)
        Me.GroupBox13.Controls.Add(Me.btnTipoDocFattPa)
        Me.GroupBox13.Controls.Add(Me.btnConfigParametri)
        Me.GroupBox13.Controls.Add(Me.Label137)
        Me.GroupBox13.Controls.Add(Me.txtCodificaTipoDoc_FattPA)
        Me.GroupBox13.Controls.Add(Me.Label124)
        Me.GroupBox13.Controls.Add(Me.Label125)
        Me.GroupBox13.Controls.Add(Me.Label123)
        Me.GroupBox13.Controls.Add(Me.txtIDFattPA)
        Me.GroupBox13.Controls.Add(Me.cmbFormatoTrasmissione)
        Me.GroupBox13.Controls.Add(Me.lnkCausaleDoc)
        Me.GroupBox13.Controls.Add(Me.btnCausaliDoc)
        Me.GroupBox13.Controls.Add(Me.Label105)
        Me.GroupBox13.Controls.Add(Me.txtCausaleDocumento)
        Me.GroupBox13.Controls.Add(Me.Label101)
        Me.GroupBox13.Controls.Add(Me.cmbDocRiferimento)
        Me.GroupBox13.Controls.Add(Me.txtIDNumDoc_Riferimento)
        Me.GroupBox13.Controls.Add(Me.Label102)
        Me.GroupBox13.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.GroupBox13.Location = New System.Drawing.Point(8, 11)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(1063, 266)
        Me.GroupBox13.TabIndex = 742
        Me.GroupBox13.TabStop = false
        '
        'Label138
        '
        Me.Label138.AutoSize = true
        Me.Label138.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label138.Location = New System.Drawing.Point(6, 3)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(175, 17)
        Me.Label138.TabIndex = 965
        Me.Label138.Text = "Info documento elettronico"
        '
        'dteDataScadDocRIf
        '
        Me.dteDataScadDocRIf.CalendarFont = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.dteDataScadDocRIf.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dteDataScadDocRIf.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataScadDocRIf.Location = New System.Drawing.Point(268, 112)
        Me.dteDataScadDocRIf.Name = "dteDataScadDocRIf"
        Me.dteDataScadDocRIf.Size = New System.Drawing.Size(106, 23)
        Me.dteDataScadDocRIf.TabIndex = 956
        Me.dteDataScadDocRIf.TabStop = false
        '
        'Label96
        '
        Me.Label96.AutoSize = true
        Me.Label96.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label96.Location = New System.Drawing.Point(725, 95)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(123, 13)
        Me.Label96.TabIndex = 964
        Me.Label96.Text = "Posiz in Dettaglio Doc."
        '
        'txtPosizInDettDoc_DocRiferimento
        '
        Me.txtPosizInDettDoc_DocRiferimento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtPosizInDettDoc_DocRiferimento.Location = New System.Drawing.Point(724, 112)
        Me.txtPosizInDettDoc_DocRiferimento.Name = "txtPosizInDettDoc_DocRiferimento"
        Me.txtPosizInDettDoc_DocRiferimento.Size = New System.Drawing.Size(124, 22)
        Me.txtPosizInDettDoc_DocRiferimento.TabIndex = 963
        '
        'lblInsDichiarazione
        '
        Me.lblInsDichiarazione.AutoSize = true
        Me.lblInsDichiarazione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblInsDichiarazione.Location = New System.Drawing.Point(860, 89)
        Me.lblInsDichiarazione.Name = "lblInsDichiarazione"
        Me.lblInsDichiarazione.Size = New System.Drawing.Size(48, 13)
        Me.lblInsDichiarazione.TabIndex = 962
        Me.lblInsDichiarazione.Text = "Inserisci"
        Me.lblInsDichiarazione.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnInsDocRifFattPA
        '
        Me.btnInsDocRifFattPA.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsDocRifFattPA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnInsDocRifFattPA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsDocRifFattPA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsDocRifFattPA.Image = My.Resources.Resources.w10_insert_32px
        Me.btnInsDocRifFattPA.Location = New System.Drawing.Point(863, 105)
        Me.btnInsDocRifFattPA.Name = "btnInsDocRifFattPA"
        Me.btnInsDocRifFattPA.Size = New System.Drawing.Size(43, 31)
        Me.btnInsDocRifFattPA.TabIndex = 961
        Me.btnInsDocRifFattPA.UseVisualStyleBackColor = false
        '
        'Label103
        '
        Me.Label103.AutoSize = true
        Me.Label103.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label103.Location = New System.Drawing.Point(609, 95)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(61, 13)
        Me.Label103.TabIndex = 960
        Me.Label103.Text = "Commessa"
        '
        'txtCommessa_DocRiferimento
        '
        Me.txtCommessa_DocRiferimento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCommessa_DocRiferimento.Location = New System.Drawing.Point(608, 112)
        Me.txtCommessa_DocRiferimento.Name = "txtCommessa_DocRiferimento"
        Me.txtCommessa_DocRiferimento.Size = New System.Drawing.Size(110, 22)
        Me.txtCommessa_DocRiferimento.TabIndex = 959
        '
        'Label111
        '
        Me.Label111.AutoSize = true
        Me.Label111.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label111.Location = New System.Drawing.Point(493, 95)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(28, 13)
        Me.Label111.TabIndex = 958
        Me.Label111.Text = "CUP"
        '
        'Label110
        '
        Me.Label110.AutoSize = true
        Me.Label110.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label110.Location = New System.Drawing.Point(384, 95)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(25, 13)
        Me.Label110.TabIndex = 957
        Me.Label110.Text = "CIG"
        '
        'txtCIG_DocRiferimento
        '
        Me.txtCIG_DocRiferimento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCIG_DocRiferimento.Location = New System.Drawing.Point(379, 112)
        Me.txtCIG_DocRiferimento.Name = "txtCIG_DocRiferimento"
        Me.txtCIG_DocRiferimento.Size = New System.Drawing.Size(110, 22)
        Me.txtCIG_DocRiferimento.TabIndex = 954
        '
        'Label126
        '
        Me.Label126.AutoSize = true
        Me.Label126.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label126.Location = New System.Drawing.Point(265, 95)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(109, 13)
        Me.Label126.TabIndex = 953
        Me.Label126.Text = "Data Doc. di riferim."
        '
        'txtCUP_DocRiferimento
        '
        Me.txtCUP_DocRiferimento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCUP_DocRiferimento.Location = New System.Drawing.Point(492, 112)
        Me.txtCUP_DocRiferimento.Name = "txtCUP_DocRiferimento"
        Me.txtCUP_DocRiferimento.Size = New System.Drawing.Size(110, 22)
        Me.txtCUP_DocRiferimento.TabIndex = 955
        '
        'dgDocInclusiFattPA
        '
        Me.dgDocInclusiFattPA.AllowUserToAddRows = false
        Me.dgDocInclusiFattPA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dgDocInclusiFattPA.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDocInclusiFattPA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDocInclusiFattPA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PA_ID, Me.PA_IDDocumento, Me.PA_IDDocIncluso, Me.PA_IDTipoDoc, Me.PA_DescrizioneDoc, Me.PA_NumDoc, Me.PA_DataDoc, Me.PA_NumItem, Me.PA_CodiceCup, Me.PA_CodiceCIG, Me.PA_CodCommessa, Me.colElimina})
        Me.dgDocInclusiFattPA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgDocInclusiFattPA.Location = New System.Drawing.Point(6, 141)
        Me.dgDocInclusiFattPA.Name = "dgDocInclusiFattPA"
        Me.dgDocInclusiFattPA.RowHeadersVisible = false
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.dgDocInclusiFattPA.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgDocInclusiFattPA.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dgDocInclusiFattPA.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgDocInclusiFattPA.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.dgDocInclusiFattPA.Size = New System.Drawing.Size(1039, 120)
        Me.dgDocInclusiFattPA.TabIndex = 782
        '
        'PA_ID
        '
        Me.PA_ID.DataPropertyName = "ID"
        Me.PA_ID.HeaderText = "ID"
        Me.PA_ID.Name = "PA_ID"
        Me.PA_ID.Visible = false
        Me.PA_ID.Width = 50
        '
        'PA_IDDocumento
        '
        Me.PA_IDDocumento.DataPropertyName = "IDDocumento"
        Me.PA_IDDocumento.HeaderText = "IDDocumento"
        Me.PA_IDDocumento.Name = "PA_IDDocumento"
        Me.PA_IDDocumento.Visible = false
        '
        'PA_IDDocIncluso
        '
        Me.PA_IDDocIncluso.DataPropertyName = "IDDocIncluso"
        Me.PA_IDDocIncluso.HeaderText = "IDDocIncluso"
        Me.PA_IDDocIncluso.Name = "PA_IDDocIncluso"
        Me.PA_IDDocIncluso.Visible = false
        '
        'PA_IDTipoDoc
        '
        Me.PA_IDTipoDoc.DataPropertyName = "IDTipoDoc"
        Me.PA_IDTipoDoc.HeaderText = "IDTipoDoc"
        Me.PA_IDTipoDoc.Name = "PA_IDTipoDoc"
        Me.PA_IDTipoDoc.Visible = false
        Me.PA_IDTipoDoc.Width = 80
        '
        'PA_DescrizioneDoc
        '
        Me.PA_DescrizioneDoc.DataPropertyName = "DescrizioneDoc"
        Me.PA_DescrizioneDoc.HeaderText = "Doc. riferimento"
        Me.PA_DescrizioneDoc.Name = "PA_DescrizioneDoc"
        Me.PA_DescrizioneDoc.Width = 200
        '
        'PA_NumDoc
        '
        Me.PA_NumDoc.DataPropertyName = "NumDoc"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PA_NumDoc.DefaultCellStyle = DataGridViewCellStyle9
        Me.PA_NumDoc.HeaderText = "Num. Doc."
        Me.PA_NumDoc.Name = "PA_NumDoc"
        Me.PA_NumDoc.Width = 90
        '
        'PA_DataDoc
        '
        Me.PA_DataDoc.DataPropertyName = "DataDoc"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "d"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.PA_DataDoc.DefaultCellStyle = DataGridViewCellStyle10
        Me.PA_DataDoc.HeaderText = "Data Doc."
        Me.PA_DataDoc.Name = "PA_DataDoc"
        Me.PA_DataDoc.Width = 90
        '
        'PA_NumItem
        '
        Me.PA_NumItem.DataPropertyName = "NumItem"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PA_NumItem.DefaultCellStyle = DataGridViewCellStyle11
        Me.PA_NumItem.HeaderText = "Num Item"
        Me.PA_NumItem.Name = "PA_NumItem"
        Me.PA_NumItem.Width = 90
        '
        'PA_CodiceCup
        '
        Me.PA_CodiceCup.DataPropertyName = "CodiceCup"
        Me.PA_CodiceCup.HeaderText = "Codice Cup"
        Me.PA_CodiceCup.Name = "PA_CodiceCup"
        '
        'PA_CodiceCIG
        '
        Me.PA_CodiceCIG.DataPropertyName = "CodiceCIG"
        Me.PA_CodiceCIG.HeaderText = "Codice CIG"
        Me.PA_CodiceCIG.Name = "PA_CodiceCIG"
        '
        'PA_CodCommessa
        '
        Me.PA_CodCommessa.DataPropertyName = "CodCommessa"
        Me.PA_CodCommessa.HeaderText = "Cod. Commessa"
        Me.PA_CodCommessa.Name = "PA_CodCommessa"
        Me.PA_CodCommessa.Width = 130
        '
        'colElimina
        '
        Me.colElimina.Description = "Alimina la riga selezionata"
        Me.colElimina.HeaderText = "Elimina"
        Me.colElimina.Image = My.Resources.Resources.img_del_in_dg
        Me.colElimina.Name = "colElimina"
        Me.colElimina.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colElimina.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'txtDescrizioneDoc_FattPA
        '
        Me.txtDescrizioneDoc_FattPA.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescrizioneDoc_FattPA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDescrizioneDoc_FattPA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtDescrizioneDoc_FattPA.Location = New System.Drawing.Point(69, 49)
        Me.txtDescrizioneDoc_FattPA.MaxLength = 200
        Me.txtDescrizioneDoc_FattPA.Name = "txtDescrizioneDoc_FattPA"
        Me.txtDescrizioneDoc_FattPA.ReadOnly = true
        Me.txtDescrizioneDoc_FattPA.Size = New System.Drawing.Size(227, 22)
        Me.txtDescrizioneDoc_FattPA.TabIndex = 781
        '
        'btnTipoDocFattPa
        '
        Me.btnTipoDocFattPa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnTipoDocFattPa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTipoDocFattPa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTipoDocFattPa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTipoDocFattPa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnTipoDocFattPa.Image = My.Resources.Resources.w10_search_25px
        Me.btnTipoDocFattPa.Location = New System.Drawing.Point(302, 45)
        Me.btnTipoDocFattPa.Name = "btnTipoDocFattPa"
        Me.btnTipoDocFattPa.Size = New System.Drawing.Size(30, 30)
        Me.btnTipoDocFattPa.TabIndex = 780
        Me.btnTipoDocFattPa.TabStop = false
        Me.btnTipoDocFattPa.UseVisualStyleBackColor = false
        '
        'btnConfigParametri
        '
        Me.btnConfigParametri.BackColor = System.Drawing.Color.GhostWhite
        Me.btnConfigParametri.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConfigParametri.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigParametri.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!)
        Me.btnConfigParametri.ForeColor = System.Drawing.Color.Black
        Me.btnConfigParametri.Image = My.Resources.Resources.w10_administrative_tools_32px
        Me.btnConfigParametri.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfigParametri.Location = New System.Drawing.Point(874, 8)
        Me.btnConfigParametri.Name = "btnConfigParametri"
        Me.btnConfigParametri.Size = New System.Drawing.Size(171, 49)
        Me.btnConfigParametri.TabIndex = 741
        Me.btnConfigParametri.Text = "Impostazioni Fattura Elettronica"
        Me.btnConfigParametri.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConfigParametri.UseVisualStyleBackColor = false
        '
        'Label137
        '
        Me.Label137.AutoSize = true
        Me.Label137.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label137.Location = New System.Drawing.Point(9, 33)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(92, 13)
        Me.Label137.TabIndex = 779
        Me.Label137.Text = "Tipo Documento"
        '
        'txtCodificaTipoDoc_FattPA
        '
        Me.txtCodificaTipoDoc_FattPA.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodificaTipoDoc_FattPA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCodificaTipoDoc_FattPA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCodificaTipoDoc_FattPA.Location = New System.Drawing.Point(9, 49)
        Me.txtCodificaTipoDoc_FattPA.MaxLength = 200
        Me.txtCodificaTipoDoc_FattPA.Name = "txtCodificaTipoDoc_FattPA"
        Me.txtCodificaTipoDoc_FattPA.ReadOnly = true
        Me.txtCodificaTipoDoc_FattPA.Size = New System.Drawing.Size(54, 22)
        Me.txtCodificaTipoDoc_FattPA.TabIndex = 778
        Me.txtCodificaTipoDoc_FattPA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label125
        '
        Me.Label125.AutoSize = true
        Me.Label125.BackColor = System.Drawing.Color.Transparent
        Me.Label125.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label125.ForeColor = System.Drawing.Color.Black
        Me.Label125.Location = New System.Drawing.Point(745, 32)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(56, 13)
        Me.Label125.TabIndex = 727
        Me.Label125.Text = "ID Fatt PA"
        Me.Label125.Visible = false
        '
        'Label123
        '
        Me.Label123.AutoSize = true
        Me.Label123.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label123.Location = New System.Drawing.Point(587, 33)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(117, 13)
        Me.Label123.TabIndex = 766
        Me.Label123.Text = "Formato trasmissione"
        '
        'txtIDFattPA
        '
        Me.txtIDFattPA.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtIDFattPA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtIDFattPA.Location = New System.Drawing.Point(744, 51)
        Me.txtIDFattPA.Name = "txtIDFattPA"
        Me.txtIDFattPA.Size = New System.Drawing.Size(45, 22)
        Me.txtIDFattPA.TabIndex = 726
        Me.txtIDFattPA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIDFattPA.Visible = false
        '
        'cmbFormatoTrasmissione
        '
        Me.cmbFormatoTrasmissione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbFormatoTrasmissione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormatoTrasmissione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbFormatoTrasmissione.FormattingEnabled = true
        Me.cmbFormatoTrasmissione.Items.AddRange(New Object() {"FPR12", "FPA12"})
        Me.cmbFormatoTrasmissione.Location = New System.Drawing.Point(586, 51)
        Me.cmbFormatoTrasmissione.Name = "cmbFormatoTrasmissione"
        Me.cmbFormatoTrasmissione.Size = New System.Drawing.Size(152, 21)
        Me.cmbFormatoTrasmissione.TabIndex = 765
        '
        'lnkCausaleDoc
        '
        Me.lnkCausaleDoc.AutoSize = true
        Me.lnkCausaleDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lnkCausaleDoc.Location = New System.Drawing.Point(493, 33)
        Me.lnkCausaleDoc.Name = "lnkCausaleDoc"
        Me.lnkCausaleDoc.Size = New System.Drawing.Size(50, 13)
        Me.lnkCausaleDoc.TabIndex = 755
        Me.lnkCausaleDoc.TabStop = true
        Me.lnkCausaleDoc.Text = "Cancella"
        '
        'btnCausaliDoc
        '
        Me.btnCausaliDoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCausaliDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCausaliDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCausaliDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCausaliDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnCausaliDoc.Image = My.Resources.Resources.w10_search_25px
        Me.btnCausaliDoc.Location = New System.Drawing.Point(548, 46)
        Me.btnCausaliDoc.Name = "btnCausaliDoc"
        Me.btnCausaliDoc.Size = New System.Drawing.Size(30, 30)
        Me.btnCausaliDoc.TabIndex = 734
        Me.btnCausaliDoc.TabStop = false
        Me.btnCausaliDoc.UseVisualStyleBackColor = false
        '
        'Label105
        '
        Me.Label105.AutoSize = true
        Me.Label105.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label105.Location = New System.Drawing.Point(338, 33)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(110, 13)
        Me.Label105.TabIndex = 733
        Me.Label105.Text = "Causale Documento"
        '
        'txtCausaleDocumento
        '
        Me.txtCausaleDocumento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtCausaleDocumento.Location = New System.Drawing.Point(338, 51)
        Me.txtCausaleDocumento.MaxLength = 200
        Me.txtCausaleDocumento.Multiline = true
        Me.txtCausaleDocumento.Name = "txtCausaleDocumento"
        Me.txtCausaleDocumento.Size = New System.Drawing.Size(208, 20)
        Me.txtCausaleDocumento.TabIndex = 732
        '
        'Label101
        '
        Me.Label101.AutoSize = true
        Me.Label101.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label101.Location = New System.Drawing.Point(9, 95)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(140, 13)
        Me.Label101.TabIndex = 715
        Me.Label101.Text = "Documento di riferimento"
        '
        'cmbDocRiferimento
        '
        Me.cmbDocRiferimento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbDocRiferimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocRiferimento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbDocRiferimento.FormattingEnabled = true
        Me.cmbDocRiferimento.Items.AddRange(New Object() {"", "Ordine di acquisto", "Contratto", "Convenzione", "Ricezione", "Fattura collegata", "Doc. di trasporto"})
        Me.cmbDocRiferimento.Location = New System.Drawing.Point(9, 113)
        Me.cmbDocRiferimento.Name = "cmbDocRiferimento"
        Me.cmbDocRiferimento.Size = New System.Drawing.Size(137, 21)
        Me.cmbDocRiferimento.TabIndex = 716
        '
        'txtIDNumDoc_Riferimento
        '
        Me.txtIDNumDoc_Riferimento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtIDNumDoc_Riferimento.Location = New System.Drawing.Point(152, 113)
        Me.txtIDNumDoc_Riferimento.Name = "txtIDNumDoc_Riferimento"
        Me.txtIDNumDoc_Riferimento.Size = New System.Drawing.Size(110, 22)
        Me.txtIDNumDoc_Riferimento.TabIndex = 717
        '
        'Label102
        '
        Me.Label102.AutoSize = true
        Me.Label102.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label102.Location = New System.Drawing.Point(152, 95)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(97, 13)
        Me.Label102.TabIndex = 718
        Me.Label102.Text = "N° Doc. di riferim."
        '
        'MenuDettagli
        '
        Me.MenuDettagli.BackColor = System.Drawing.SystemColors.Info
        Me.MenuDettagli.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuInfo2, Me.ToolStripSeparator2, Me.MnuImpostaColonne, Me.MnuModRiga, Me.MnuElimina, Me.MnuGiascenzaPerMagazzino, Me.MnuApriArticolo, Me.MnuSpostaRigaSu, Me.MnuSpostaRigaGiù})
        Me.MenuDettagli.Name = "ContextMenuStrip1"
        Me.MenuDettagli.Size = New System.Drawing.Size(234, 186)
        '
        'MnuInfo2
        '
        Me.MnuInfo2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.MnuInfo2.ForeColor = System.Drawing.Color.Crimson
        Me.MnuInfo2.Name = "MnuInfo2"
        Me.MnuInfo2.Size = New System.Drawing.Size(233, 22)
        Me.MnuInfo2.Text = "Articolo Selezionato:"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(230, 6)
        '
        'MnuImpostaColonne
        '
        Me.MnuImpostaColonne.Image = My.Resources.Resources.img_addColonne20x20
        Me.MnuImpostaColonne.Name = "MnuImpostaColonne"
        Me.MnuImpostaColonne.Size = New System.Drawing.Size(233, 22)
        Me.MnuImpostaColonne.Text = "Nascondi / Visualizza Colonne"
        '
        'MnuModRiga
        '
        Me.MnuModRiga.Image = My.Resources.Resources.img_ConfigInDg
        Me.MnuModRiga.Name = "MnuModRiga"
        Me.MnuModRiga.Size = New System.Drawing.Size(233, 22)
        Me.MnuModRiga.Text = "Modifica Riga"
        '
        'MnuElimina
        '
        Me.MnuElimina.Image = My.Resources.Resources.img_del_in_dg
        Me.MnuElimina.Name = "MnuElimina"
        Me.MnuElimina.Size = New System.Drawing.Size(233, 22)
        Me.MnuElimina.Text = "Elimina"
        '
        'MnuGiascenzaPerMagazzino
        '
        Me.MnuGiascenzaPerMagazzino.Image = My.Resources.Resources.img_giacenza20x20
        Me.MnuGiascenzaPerMagazzino.Name = "MnuGiascenzaPerMagazzino"
        Me.MnuGiascenzaPerMagazzino.Size = New System.Drawing.Size(233, 22)
        Me.MnuGiascenzaPerMagazzino.Text = "Giacenza per magazzino"
        '
        'MnuApriArticolo
        '
        Me.MnuApriArticolo.Image = My.Resources.Resources.edita_InRiga
        Me.MnuApriArticolo.Name = "MnuApriArticolo"
        Me.MnuApriArticolo.Size = New System.Drawing.Size(233, 22)
        Me.MnuApriArticolo.Text = "Visualizza / Modifica Articolo"
        '
        'MnuSpostaRigaSu
        '
        Me.MnuSpostaRigaSu.Image = My.Resources.Resources.go_up_20x20
        Me.MnuSpostaRigaSu.Name = "MnuSpostaRigaSu"
        Me.MnuSpostaRigaSu.Size = New System.Drawing.Size(233, 22)
        Me.MnuSpostaRigaSu.Text = "Sposta Su"
        '
        'MnuSpostaRigaGiù
        '
        Me.MnuSpostaRigaGiù.Image = CType(resources.GetObject("MnuSpostaRigaGiù.Image"),System.Drawing.Image)
        Me.MnuSpostaRigaGiù.Name = "MnuSpostaRigaGiù"
        Me.MnuSpostaRigaGiù.Size = New System.Drawing.Size(233, 22)
        Me.MnuSpostaRigaGiù.Text = "Sposta Giù"
        '
        'MnuAltriCampiInFattPA
        '
        Me.MnuAltriCampiInFattPA.BackColor = System.Drawing.SystemColors.Info
        Me.MnuAltriCampiInFattPA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NodoCodArt, Me.NodoAltriDatiGestionali})
        Me.MnuAltriCampiInFattPA.Name = "ContextMenuAnteprima"
        Me.MnuAltriCampiInFattPA.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MnuAltriCampiInFattPA.Size = New System.Drawing.Size(228, 48)
        '
        'NodoCodArt
        '
        Me.NodoCodArt.Name = "NodoCodArt"
        Me.NodoCodArt.Size = New System.Drawing.Size(227, 22)
        Me.NodoCodArt.Text = "2.2.1.3 <CodiceArticolo>"
        '
        'NodoAltriDatiGestionali
        '
        Me.NodoAltriDatiGestionali.Name = "NodoAltriDatiGestionali"
        Me.NodoAltriDatiGestionali.Size = New System.Drawing.Size(227, 22)
        Me.NodoAltriDatiGestionali.Text = "2.2.1.16 <AltriDatiGestionali>"
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.edita_InRiga
        Me.DataGridViewImageColumn1.MinimumWidth = 35
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Width = 35
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle12.NullValue = "0"
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn1.HeaderText = "IDRiga"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = false
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "IDDocumento"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = false
        Me.DataGridViewTextBoxColumn2.Width = 50
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Num. Doc."
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = false
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cod. Art."
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = false
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn5.HeaderText = "Categoria"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = false
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = true
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.Visible = false
        Me.DataGridViewTextBoxColumn6.Width = 260
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "UM"
        Me.DataGridViewTextBoxColumn7.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = true
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 260
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "N.Colli"
        Me.DataGridViewTextBoxColumn8.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = true
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Visible = false
        Me.DataGridViewTextBoxColumn8.Width = 260
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle15.NullValue = "0"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn9.HeaderText = "Q.tà"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = true
        Me.DataGridViewTextBoxColumn9.Visible = false
        Me.DataGridViewTextBoxColumn9.Width = 50
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.NullValue = "0"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn10.HeaderText = "IDListino"
        Me.DataGridViewTextBoxColumn10.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = true
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Visible = false
        Me.DataGridViewTextBoxColumn10.Width = 80
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle17.Format = "N4"
        DataGridViewCellStyle17.NullValue = "0"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn11.HeaderText = "Prz. Unit. iva escl.(campo nascosto)"
        Me.DataGridViewTextBoxColumn11.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = true
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Visible = false
        Me.DataGridViewTextBoxColumn11.Width = 80
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = "0"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn12.HeaderText = "Prz. Listino Costruttore iva escl."
        Me.DataGridViewTextBoxColumn12.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = true
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Visible = false
        Me.DataGridViewTextBoxColumn12.Width = 120
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = "0"
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn13.HeaderText = "Prz. Listino Costruttore iva incl."
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = true
        Me.DataGridViewTextBoxColumn13.Visible = false
        Me.DataGridViewTextBoxColumn13.Width = 120
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle20.NullValue = "0"
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn14.HeaderText = "Sc.1"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = true
        Me.DataGridViewTextBoxColumn14.Visible = false
        Me.DataGridViewTextBoxColumn14.Width = 40
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle21.NullValue = "0"
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn15.HeaderText = "IDCentroDiCosto"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = true
        Me.DataGridViewTextBoxColumn15.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Visible = false
        Me.DataGridViewTextBoxColumn15.Width = 40
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle22.NullValue = "0"
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn16.HeaderText = "Sc.2"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = true
        Me.DataGridViewTextBoxColumn16.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn16.Visible = false
        Me.DataGridViewTextBoxColumn16.Width = 40
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewCellStyle23.NullValue = "0"
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn17.HeaderText = "Sc.3"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = true
        Me.DataGridViewTextBoxColumn17.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Visible = false
        Me.DataGridViewTextBoxColumn17.Width = 40
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle24.NullValue = "0"
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn18.HeaderText = "Tot. Imponibile"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = true
        Me.DataGridViewTextBoxColumn18.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Visible = false
        Me.DataGridViewTextBoxColumn18.Width = 120
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle25.NullValue = "0"
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn19.HeaderText = "Tot. Imposta"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = true
        Me.DataGridViewTextBoxColumn19.Visible = false
        Me.DataGridViewTextBoxColumn19.Width = 40
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.NullValue = "0"
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn20.HeaderText = "IDarticolo"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Visible = false
        Me.DataGridViewTextBoxColumn20.Width = 40
        '
        'DataGridViewTextBoxColumn21
        '
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.NullValue = "0"
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn21.HeaderText = "IDCodiceIva"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn21.Visible = false
        Me.DataGridViewTextBoxColumn21.Width = 40
        '
        'DataGridViewTextBoxColumn22
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.NullValue = "0"
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn22.HeaderText = "Anno"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = true
        Me.DataGridViewTextBoxColumn22.Visible = false
        Me.DataGridViewTextBoxColumn22.Width = 40
        '
        'DataGridViewTextBoxColumn23
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.NullValue = "0"
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn23.HeaderText = "IDCategorie"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = true
        Me.DataGridViewTextBoxColumn23.Visible = false
        Me.DataGridViewTextBoxColumn23.Width = 40
        '
        'DataGridViewTextBoxColumn24
        '
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle30.NullValue = "0"
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn24.HeaderText = "Importo"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = true

End Sub
End Class
