Partial Class FrmAnagrafiche
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()





        Me.GroupBox11.Controls.Add(Me.Label11)
        Me.GroupBox11.Controls.Add(Me.Label69)
        Me.GroupBox11.Controls.Add(Me.txtRifPersona)
        Me.GroupBox11.Controls.Add(Me.txtTelefonoCL)
        Me.GroupBox11.Controls.Add(Me.Label9)
        Me.GroupBox11.Controls.Add(Me.txtCellulareCL)
        Me.GroupBox11.Controls.Add(Me.Cellulare)
        Me.GroupBox11.Controls.Add(Me.txtEmailCL)
        Me.GroupBox11.Controls.Add(Me.Label10)
        Me.GroupBox11.Controls.Add(Me.txtFaxCL)
        Me.GroupBox11.Controls.Add(Me.Label13)

        Me.GroupBox11.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox11.Location = New System.Drawing.Point(593, 251)
        Me.GroupBox11.Name = "GroupBox11"

        Me.GroupBox11.Size = New System.Drawing.Size(383, 250)

        Me.GroupBox11.TabIndex = 773
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Recapiti"
        '
        'txtSitoWebCL
        '
        Me.txtSitoWebCL.AcceptsReturn = True
        Me.txtSitoWebCL.AcceptsTab = True
        Me.txtSitoWebCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtSitoWebCL.Location = New System.Drawing.Point(66, 160)
        Me.txtSitoWebCL.Name = "txtSitoWebCL"

        Me.txtSitoWebCL.Size = New System.Drawing.Size(304, 22)

        Me.txtSitoWebCL.TabIndex = 769
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label11.Location = New System.Drawing.Point(8, 164)
        Me.Label11.Name = "Label11"

        Me.Label11.Size = New System.Drawing.Size(57, 13)

        Me.Label11.TabIndex = 770
        Me.Label11.Text = "Sito Web:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label69.Location = New System.Drawing.Point(5, 198)
        Me.Label69.Name = "Label69"

        Me.Label69.Size = New System.Drawing.Size(60, 13)

        Me.Label69.TabIndex = 772
        Me.Label69.Text = "Referente:"
        '
        'txtRifPersona
        '
        Me.txtRifPersona.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtRifPersona.Location = New System.Drawing.Point(66, 193)
        Me.txtRifPersona.Name = "txtRifPersona"

        Me.txtRifPersona.Size = New System.Drawing.Size(304, 22)

        Me.txtRifPersona.TabIndex = 771
        '
        'txtTelefonoCL
        '
        Me.txtTelefonoCL.AcceptsReturn = True
        Me.txtTelefonoCL.AcceptsTab = True
        Me.txtTelefonoCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtTelefonoCL.Location = New System.Drawing.Point(66, 28)
        Me.txtTelefonoCL.Name = "txtTelefonoCL"

        Me.txtTelefonoCL.Size = New System.Drawing.Size(304, 22)

        Me.txtTelefonoCL.TabIndex = 39
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label9.Location = New System.Drawing.Point(10, 32)
        Me.Label9.Name = "Label9"

        Me.Label9.Size = New System.Drawing.Size(54, 13)

        Me.Label9.TabIndex = 72
        Me.Label9.Text = "Telefono:"
        '
        'txtCellulareCL
        '
        Me.txtCellulareCL.AcceptsReturn = True
        Me.txtCellulareCL.AcceptsTab = True
        Me.txtCellulareCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtCellulareCL.Location = New System.Drawing.Point(66, 61)
        Me.txtCellulareCL.Name = "txtCellulareCL"

        Me.txtCellulareCL.Size = New System.Drawing.Size(304, 22)

        Me.txtCellulareCL.TabIndex = 40
        '
        'Cellulare
        '
        Me.Cellulare.AutoSize = True
        Me.Cellulare.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Cellulare.Location = New System.Drawing.Point(10, 65)
        Me.Cellulare.Name = "Cellulare"

        Me.Cellulare.Size = New System.Drawing.Size(55, 13)

        Me.Cellulare.TabIndex = 76
        Me.Cellulare.Text = "Cellulare:"
        '
        'txtEmailCL
        '
        Me.txtEmailCL.AcceptsReturn = True
        Me.txtEmailCL.AcceptsTab = True
        Me.txtEmailCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtEmailCL.Location = New System.Drawing.Point(66, 127)
        Me.txtEmailCL.Name = "txtEmailCL"

        Me.txtEmailCL.Size = New System.Drawing.Size(304, 22)

        Me.txtEmailCL.TabIndex = 42
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label10.Location = New System.Drawing.Point(24, 131)
        Me.Label10.Name = "Label10"

        Me.Label10.Size = New System.Drawing.Size(41, 13)

        Me.Label10.TabIndex = 74
        Me.Label10.Text = "E-mail:"
        '
        'txtFaxCL
        '
        Me.txtFaxCL.AcceptsReturn = True
        Me.txtFaxCL.AcceptsTab = True
        Me.txtFaxCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtFaxCL.Location = New System.Drawing.Point(66, 94)
        Me.txtFaxCL.Name = "txtFaxCL"

        Me.txtFaxCL.Size = New System.Drawing.Size(304, 22)

        Me.txtFaxCL.TabIndex = 41
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label13.Location = New System.Drawing.Point(38, 98)
        Me.Label13.Name = "Label13"

        Me.Label13.Size = New System.Drawing.Size(27, 13)

        Me.Label13.TabIndex = 73
        Me.Label13.Text = "Fax:"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox5.Controls.Add(Me.cmbTipologiaSoggetto)

        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 61)
        Me.GroupBox5.Name = "GroupBox5"

        Me.GroupBox5.Size = New System.Drawing.Size(183, 49)

        Me.GroupBox5.TabIndex = 765
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tipologia Soggetto"
        '
        'cmbTipologiaSoggetto
        '
        Me.cmbTipologiaSoggetto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbTipologiaSoggetto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipologiaSoggetto.BackColor = System.Drawing.Color.Yellow
        Me.cmbTipologiaSoggetto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipologiaSoggetto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipologiaSoggetto.FormattingEnabled = True
        Me.cmbTipologiaSoggetto.Items.AddRange(New Object() {"Condominio/Associazione"})

        Me.cmbTipologiaSoggetto.Location = New System.Drawing.Point(8, 19)
        Me.cmbTipologiaSoggetto.Name = "cmbTipologiaSoggetto"

        Me.cmbTipologiaSoggetto.Size = New System.Drawing.Size(167, 21)

        Me.cmbTipologiaSoggetto.TabIndex = 2
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox7.Controls.Add(Me.panImpostazioniFattPAEstero)
        Me.GroupBox7.Controls.Add(Me.btnInfoSoggettoEstero)
        Me.GroupBox7.Controls.Add(Me.VIES)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Controls.Add(Me.dteDataDiNascita)
        Me.GroupBox7.Controls.Add(Me.txtDataNascita)
        Me.GroupBox7.Controls.Add(Me.btnCalcCodFIsc)
        Me.GroupBox7.Controls.Add(Me.Panel3)
        Me.GroupBox7.Controls.Add(Me.txtNazione)
        Me.GroupBox7.Controls.Add(Me.txtRagSocialeCL)
        Me.GroupBox7.Controls.Add(Me.txtCittà)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.btnStato)
        Me.GroupBox7.Controls.Add(Me.lnk_visAnagrConUgualeCF_piva)
        Me.GroupBox7.Controls.Add(Me.lblErrCF)
        Me.GroupBox7.Controls.Add(Me.btnElencoComuni)
        Me.GroupBox7.Controls.Add(Me.lnk_visAnagrConUgualeCF_piva1)
        Me.GroupBox7.Controls.Add(Me.lblErrPiva)
        Me.GroupBox7.Controls.Add(Me.txtNome)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.txtCognome)
        Me.GroupBox7.Controls.Add(Me.txtPIVACL)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.txtIndirizzoCL)
        Me.GroupBox7.Controls.Add(Me.txtCFCL)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.txtCAPCL)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.txtPrCL)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(195, 6)
        Me.GroupBox7.Name = "GroupBox7"

        Me.GroupBox7.Size = New System.Drawing.Size(901, 239)

        Me.GroupBox7.TabIndex = 764
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Dati Fiscali"
        '
        'panImpostazioniFattPAEstero
        '
        Me.panImpostazioniFattPAEstero.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panImpostazioniFattPAEstero.Controls.Add(Me.chkPrivatoNoPiva)
        Me.panImpostazioniFattPAEstero.Controls.Add(Me.chlExtraUE)
        Me.panImpostazioniFattPAEstero.Controls.Add(Me.chkResidenteUE)
        Me.panImpostazioniFattPAEstero.Controls.Add(Me.chlSoggettoEstero)
        Me.panImpostazioniFattPAEstero.Location = New System.Drawing.Point(778, 7)
        Me.panImpostazioniFattPAEstero.Name = "panImpostazioniFattPAEstero"

        Me.panImpostazioniFattPAEstero.Size = New System.Drawing.Size(123, 114)

        Me.panImpostazioniFattPAEstero.TabIndex = 775
        Me.panImpostazioniFattPAEstero.Visible = False
        '
        'chkPrivatoNoPiva
        '
        Me.chkPrivatoNoPiva.AutoSize = True
        Me.chkPrivatoNoPiva.Enabled = False
        Me.chkPrivatoNoPiva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkPrivatoNoPiva.Location = New System.Drawing.Point(3, 84)
        Me.chkPrivatoNoPiva.Name = "chkPrivatoNoPiva"

        Me.chkPrivatoNoPiva.Size = New System.Drawing.Size(116, 17)

        Me.chkPrivatoNoPiva.TabIndex = 775
        Me.chkPrivatoNoPiva.Text = "Privato senza Piva"
        Me.chkPrivatoNoPiva.UseVisualStyleBackColor = True
        '
        'chlExtraUE
        '
        Me.chlExtraUE.AutoSize = True
        Me.chlExtraUE.Enabled = False
        Me.chlExtraUE.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chlExtraUE.Location = New System.Drawing.Point(4, 60)
        Me.chlExtraUE.Name = "chlExtraUE"

        Me.chlExtraUE.Size = New System.Drawing.Size(67, 17)

        Me.chlExtraUE.TabIndex = 774
        Me.chlExtraUE.Text = "Extra UE"
        Me.chlExtraUE.UseVisualStyleBackColor = True
        '
        'chkResidenteUE
        '
        Me.chkResidenteUE.AutoSize = True
        Me.chkResidenteUE.Checked = True
        Me.chkResidenteUE.Enabled = False
        Me.chkResidenteUE.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkResidenteUE.Location = New System.Drawing.Point(4, 37)
        Me.chkResidenteUE.Name = "chkResidenteUE"

        Me.chkResidenteUE.Size = New System.Drawing.Size(106, 17)

        Me.chkResidenteUE.TabIndex = 773
        Me.chkResidenteUE.TabStop = True
        Me.chkResidenteUE.Text = "Residente in UE"
        Me.chkResidenteUE.UseVisualStyleBackColor = True
        '
        'chlSoggettoEstero
        '
        Me.chlSoggettoEstero.AutoSize = True
        Me.chlSoggettoEstero.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chlSoggettoEstero.Location = New System.Drawing.Point(4, 5)
        Me.chlSoggettoEstero.Name = "chlSoggettoEstero"

        Me.chlSoggettoEstero.Size = New System.Drawing.Size(109, 17)

        Me.chlSoggettoEstero.TabIndex = 772
        Me.chlSoggettoEstero.Text = "Soggetto Estero"
        Me.chlSoggettoEstero.UseVisualStyleBackColor = True
        '
        'btnInfoSoggettoEstero
        '
        Me.btnInfoSoggettoEstero.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInfoSoggettoEstero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInfoSoggettoEstero.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInfoSoggettoEstero.ForeColor = System.Drawing.Color.Blue
        Me.btnInfoSoggettoEstero.Image = My.Resources.Resources.help30x33

        Me.btnInfoSoggettoEstero.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInfoSoggettoEstero.Location = New System.Drawing.Point(795, 199)
        Me.btnInfoSoggettoEstero.Name = "btnInfoSoggettoEstero"

        Me.btnInfoSoggettoEstero.Size = New System.Drawing.Size(96, 37)

        Me.btnInfoSoggettoEstero.TabIndex = 772
        Me.btnInfoSoggettoEstero.Text = "Soggetto Estero"
        Me.btnInfoSoggettoEstero.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInfoSoggettoEstero.UseVisualStyleBackColor = False
        '
        'VIES
        '
        Me.VIES.AutoSize = True

        Me.VIES.Location = New System.Drawing.Point(49, 188)
        Me.VIES.Name = "VIES"

        Me.VIES.Size = New System.Drawing.Size(145, 13)

        Me.VIES.TabIndex = 768
        Me.VIES.TabStop = True
        Me.VIES.Text = "Verifica dati sull'IVA (VIES)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label17.Location = New System.Drawing.Point(584, 46)
        Me.Label17.Name = "Label17"

        Me.Label17.Size = New System.Drawing.Size(84, 13)

        Me.Label17.TabIndex = 766
        Me.Label17.Text = "Data di Nascita"
        '
        'dteDataDiNascita
        '
        Me.dteDataDiNascita.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataDiNascita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataDiNascita.Format = System.Windows.Forms.DateTimePickerFormat.[Short]

        Me.dteDataDiNascita.Location = New System.Drawing.Point(751, 41)
        Me.dteDataDiNascita.Name = "dteDataDiNascita"

        Me.dteDataDiNascita.Size = New System.Drawing.Size(17, 22)

        Me.dteDataDiNascita.TabIndex = 767
        Me.dteDataDiNascita.TabStop = False
        '
        'txtDataNascita
        '
        Me.txtDataNascita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtDataNascita.Location = New System.Drawing.Point(670, 41)
        Me.txtDataNascita.Mask = "00/00/0000"
        Me.txtDataNascita.Name = "txtDataNascita"

        Me.txtDataNascita.Size = New System.Drawing.Size(98, 22)

        Me.txtDataNascita.TabIndex = 4
        Me.txtDataNascita.ValidatingType = GetType(Date)
        '
        'btnCalcCodFIsc
        '
        Me.btnCalcCodFIsc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCalcCodFIsc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalcCodFIsc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcCodFIsc.ForeColor = System.Drawing.Color.Green


        Me.btnCalcCodFIsc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCalcCodFIsc.Location = New System.Drawing.Point(694, 156)
        Me.btnCalcCodFIsc.Name = "btnCalcCodFIsc"

        Me.btnCalcCodFIsc.Size = New System.Drawing.Size(94, 37)

        Me.btnCalcCodFIsc.TabIndex = 764
        Me.btnCalcCodFIsc.Text = "Calcola " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cod. fiscale"
        Me.btnCalcCodFIsc.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(
            CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel3.Controls.Add(Me.chkClientePA)
        Me.Panel3.Controls.Add(Me.txtPEC)
        Me.Panel3.Controls.Add(Me.cbdisabilita)
        Me.Panel3.Controls.Add(Me.txtCodUfficioPA)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label72)
        Me.Panel3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.ForeColor = System.Drawing.Color.White
        Me.Panel3.Location = New System.Drawing.Point(4, 204)
        Me.Panel3.Name = "Panel3"

        Me.Panel3.Size = New System.Drawing.Size(784, 32)

        Me.Panel3.TabIndex = 763
        '
        'chkClientePA
        '
        Me.chkClientePA.AutoSize = True
        Me.chkClientePA.BackColor = System.Drawing.Color.Transparent
        Me.chkClientePA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkClientePA.Location = New System.Drawing.Point(456, 8)
        Me.chkClientePA.Name = "chkClientePA"

        Me.chkClientePA.Size = New System.Drawing.Size(158, 17)

        Me.chkClientePA.TabIndex = 15
        Me.chkClientePA.Text = "Pubblica Amministrazione"
        Me.chkClientePA.UseVisualStyleBackColor = False
        '
        'txtPEC
        '
        Me.txtPEC.AcceptsReturn = True
        Me.txtPEC.AcceptsTab = True
        Me.txtPEC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtPEC.Location = New System.Drawing.Point(244, 5)
        Me.txtPEC.Name = "txtPEC"

        Me.txtPEC.Size = New System.Drawing.Size(187, 22)

        Me.txtPEC.TabIndex = 14
        '
        'txtCodUfficioPA
        '
        Me.txtCodUfficioPA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtCodUfficioPA.Location = New System.Drawing.Point(107, 5)
        Me.txtCodUfficioPA.MaxLength = 7
        Me.txtCodUfficioPA.Name = "txtCodUfficioPA"

        Me.txtCodUfficioPA.Size = New System.Drawing.Size(93, 22)

        Me.txtCodUfficioPA.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label15.Location = New System.Drawing.Point(212, 10)
        Me.Label15.Name = "Label15"

        Me.Label15.Size = New System.Drawing.Size(29, 13)

        Me.Label15.TabIndex = 710
        Me.Label15.Text = "PEC:"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label72.Location = New System.Drawing.Point(6, 10)
        Me.Label72.Name = "Label72"

        Me.Label72.Size = New System.Drawing.Size(100, 13)

        Me.Label72.TabIndex = 708
        Me.Label72.Text = "Cod. Destinatario:"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtNazione
        '
        Me.txtNazione.AcceptsReturn = True
        Me.txtNazione.AcceptsTab = True
        Me.txtNazione.BackColor = System.Drawing.SystemColors.Window
        Me.txtNazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtNazione.Location = New System.Drawing.Point(152, 96)
        Me.txtNazione.MaxLength = 50
        Me.txtNazione.Name = "txtNazione"

        Me.txtNazione.Size = New System.Drawing.Size(361, 22)

        Me.txtNazione.TabIndex = 5
        '
        'txtRagSocialeCL
        '
        Me.txtRagSocialeCL.AcceptsReturn = True
        Me.txtRagSocialeCL.AcceptsTab = True
        Me.txtRagSocialeCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtRagSocialeCL.Location = New System.Drawing.Point(152, 13)
        Me.txtRagSocialeCL.MaxLength = 120
        Me.txtRagSocialeCL.Name = "txtRagSocialeCL"

        Me.txtRagSocialeCL.Size = New System.Drawing.Size(616, 22)

        Me.txtRagSocialeCL.TabIndex = 1
        '
        'txtCittà
        '
        Me.txtCittà.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtCittà.Location = New System.Drawing.Point(282, 124)
        Me.txtCittà.MaxLength = 50
        Me.txtCittà.Name = "txtCittà"

        Me.txtCittà.Size = New System.Drawing.Size(323, 22)

        Me.txtCittà.TabIndex = 8
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label39.Location = New System.Drawing.Point(63, 100)
        Me.Label39.Name = "Label39"

        Me.Label39.Size = New System.Drawing.Size(89, 13)

        Me.Label39.TabIndex = 685
        Me.Label39.Text = "Nazione / Stato:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label1.Location = New System.Drawing.Point(60, 18)
        Me.Label1.Name = "Label1"

        Me.Label1.Size = New System.Drawing.Size(92, 13)

        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Ragione Sociale:"
        '
        'btnStato
        '
        Me.btnStato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnStato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStato.ForeColor = System.Drawing.Color.Black
        Me.btnStato.Image = My.Resources.Resources.w10_search_25px

        Me.btnStato.Location = New System.Drawing.Point(515, 91)
        Me.btnStato.Name = "btnStato"

        Me.btnStato.Size = New System.Drawing.Size(30, 30)

        Me.btnStato.TabIndex = 6
        Me.btnStato.TabStop = False
        Me.btnStato.UseVisualStyleBackColor = False
        '
        'lnk_visAnagrConUgualeCF_piva
        '
        Me.lnk_visAnagrConUgualeCF_piva.AutoSize = True
        Me.lnk_visAnagrConUgualeCF_piva.BackColor = System.Drawing.Color.Red
        Me.lnk_visAnagrConUgualeCF_piva.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnk_visAnagrConUgualeCF_piva.ForeColor = System.Drawing.SystemColors.Info

        Me.lnk_visAnagrConUgualeCF_piva.Location = New System.Drawing.Point(524, 186)
        Me.lnk_visAnagrConUgualeCF_piva.Name = "lnk_visAnagrConUgualeCF_piva"

        Me.lnk_visAnagrConUgualeCF_piva.Size = New System.Drawing.Size(166, 13)

        Me.lnk_visAnagrConUgualeCF_piva.TabIndex = 160
        Me.lnk_visAnagrConUgualeCF_piva.Text = "Registrato più volte - visualizza"
        Me.lnk_visAnagrConUgualeCF_piva.Visible = False
        '
        'lblErrCF
        '
        Me.lblErrCF.BackColor = System.Drawing.Color.Red
        Me.lblErrCF.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrCF.ForeColor = System.Drawing.SystemColors.Info

        Me.lblErrCF.Location = New System.Drawing.Point(540, 150)
        Me.lblErrCF.Name = "lblErrCF"

        Me.lblErrCF.Size = New System.Drawing.Size(150, 13)

        Me.lblErrCF.TabIndex = 162
        Me.lblErrCF.Text = "Cod.Fiscale non corrretto"
        Me.lblErrCF.Visible = False
        '
        'btnElencoComuni
        '
        Me.btnElencoComuni.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElencoComuni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElencoComuni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElencoComuni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElencoComuni.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnElencoComuni.ForeColor = System.Drawing.Color.Black
        Me.btnElencoComuni.Image = My.Resources.Resources.w10_search_25px

        Me.btnElencoComuni.Location = New System.Drawing.Point(611, 120)
        Me.btnElencoComuni.Name = "btnElencoComuni"

        Me.btnElencoComuni.Size = New System.Drawing.Size(30, 30)

        Me.btnElencoComuni.TabIndex = 9
        Me.btnElencoComuni.TabStop = False
        Me.btnElencoComuni.UseVisualStyleBackColor = False
        '
        'lnk_visAnagrConUgualeCF_piva1
        '
        Me.lnk_visAnagrConUgualeCF_piva1.AutoSize = True
        Me.lnk_visAnagrConUgualeCF_piva1.BackColor = System.Drawing.Color.Red
        Me.lnk_visAnagrConUgualeCF_piva1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnk_visAnagrConUgualeCF_piva1.ForeColor = System.Drawing.SystemColors.Info

        Me.lnk_visAnagrConUgualeCF_piva1.Location = New System.Drawing.Point(209, 186)
        Me.lnk_visAnagrConUgualeCF_piva1.Name = "lnk_visAnagrConUgualeCF_piva1"

        Me.lnk_visAnagrConUgualeCF_piva1.Size = New System.Drawing.Size(166, 13)

        Me.lnk_visAnagrConUgualeCF_piva1.TabIndex = 161
        Me.lnk_visAnagrConUgualeCF_piva1.Text = "Registrato più volte - visualizza"
        Me.lnk_visAnagrConUgualeCF_piva1.Visible = False
        '
        'lblErrPiva
        '
        Me.lblErrPiva.BackColor = System.Drawing.Color.Red
        Me.lblErrPiva.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblErrPiva.ForeColor = System.Drawing.SystemColors.Info

        Me.lblErrPiva.Location = New System.Drawing.Point(225, 150)
        Me.lblErrPiva.Name = "lblErrPiva"

        Me.lblErrPiva.Size = New System.Drawing.Size(150, 13)

        Me.lblErrPiva.TabIndex = 159
        Me.lblErrPiva.Text = "Partita IVA non corrretta"
        Me.lblErrPiva.Visible = False
        '
        'txtNome
        '
        Me.txtNome.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtNome.Location = New System.Drawing.Point(389, 41)
        Me.txtNome.MaxLength = 50
        Me.txtNome.Name = "txtNome"

        Me.txtNome.Size = New System.Drawing.Size(175, 22)

        Me.txtNome.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(90, 168)
        Me.Label2.Name = "Label2"

        Me.Label2.Size = New System.Drawing.Size(62, 13)

        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Partita IVA:"
        '
        'txtCognome
        '
        Me.txtCognome.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtCognome.Location = New System.Drawing.Point(152, 41)
        Me.txtCognome.MaxLength = 50
        Me.txtCognome.Name = "txtCognome"

        Me.txtCognome.Size = New System.Drawing.Size(175, 22)

        Me.txtCognome.TabIndex = 2
        '
        'txtPIVACL
        '
        Me.txtPIVACL.AcceptsReturn = True
        Me.txtPIVACL.AcceptsTab = True
        Me.txtPIVACL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtPIVACL.Location = New System.Drawing.Point(152, 164)
        Me.txtPIVACL.MaxLength = 20
        Me.txtPIVACL.Name = "txtPIVACL"

        Me.txtPIVACL.Size = New System.Drawing.Size(223, 22)

        Me.txtPIVACL.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label3.Location = New System.Drawing.Point(385, 168)
        Me.Label3.Name = "Label3"

        Me.Label3.Size = New System.Drawing.Size(82, 13)

        Me.Label3.TabIndex = 59
        Me.Label3.Text = "Codice Fiscale:"
        '
        'txtIndirizzoCL
        '
        Me.txtIndirizzoCL.AcceptsReturn = True
        Me.txtIndirizzoCL.AcceptsTab = True
        Me.txtIndirizzoCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtIndirizzoCL.Location = New System.Drawing.Point(152, 68)
        Me.txtIndirizzoCL.MaxLength = 100
        Me.txtIndirizzoCL.Name = "txtIndirizzoCL"

        Me.txtIndirizzoCL.Size = New System.Drawing.Size(616, 22)

        Me.txtIndirizzoCL.TabIndex = 4
        '
        'txtCFCL
        '
        Me.txtCFCL.AcceptsReturn = True
        Me.txtCFCL.AcceptsTab = True
        Me.txtCFCL.BackColor = System.Drawing.SystemColors.Window
        Me.txtCFCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtCFCL.Location = New System.Drawing.Point(467, 164)
        Me.txtCFCL.MaxLength = 20
        Me.txtCFCL.Name = "txtCFCL"

        Me.txtCFCL.Size = New System.Drawing.Size(223, 22)

        Me.txtCFCL.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label4.Location = New System.Drawing.Point(35, 71)
        Me.Label4.Name = "Label4"

        Me.Label4.Size = New System.Drawing.Size(117, 13)

        Me.Label4.TabIndex = 681
        Me.Label4.Text = "Indirizzo sede Legale:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label40.Location = New System.Drawing.Point(92, 44)
        Me.Label40.Name = "Label40"

        Me.Label40.Size = New System.Drawing.Size(60, 13)

        Me.Label40.TabIndex = 165
        Me.Label40.Text = "Cognome:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label44.Location = New System.Drawing.Point(348, 44)
        Me.Label44.Name = "Label44"

        Me.Label44.Size = New System.Drawing.Size(40, 13)

        Me.Label44.TabIndex = 164
        Me.Label44.Text = "Nome:"
        '
        'txtCAPCL
        '
        Me.txtCAPCL.AcceptsReturn = True
        Me.txtCAPCL.AcceptsTab = True
        Me.txtCAPCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtCAPCL.Location = New System.Drawing.Point(152, 125)
        Me.txtCAPCL.MaxLength = 10
        Me.txtCAPCL.Name = "txtCAPCL"

        Me.txtCAPCL.Size = New System.Drawing.Size(86, 22)

        Me.txtCAPCL.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label6.Location = New System.Drawing.Point(248, 129)
        Me.Label6.Name = "Label6"

        Me.Label6.Size = New System.Drawing.Size(34, 13)

        Me.Label6.TabIndex = 683
        Me.Label6.Text = "Città:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label5.Location = New System.Drawing.Point(122, 129)
        Me.Label5.Name = "Label5"

        Me.Label5.Size = New System.Drawing.Size(30, 13)

        Me.Label5.TabIndex = 682
        Me.Label5.Text = "CAP:"
        '
        'txtPrCL
        '
        Me.txtPrCL.AcceptsReturn = True
        Me.txtPrCL.AcceptsTab = True
        Me.txtPrCL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.txtPrCL.Location = New System.Drawing.Point(719, 125)
        Me.txtPrCL.MaxLength = 6
        Me.txtPrCL.Name = "txtPrCL"

        Me.txtPrCL.Size = New System.Drawing.Size(49, 22)

        Me.txtPrCL.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.Label7.Location = New System.Drawing.Point(662, 129)
        Me.Label7.Name = "Label7"

        Me.Label7.Size = New System.Drawing.Size(56, 13)

        Me.Label7.TabIndex = 684
        Me.Label7.Text = "Provincia:"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox4.Controls.Add(Me.lblTipoContatto)
        Me.GroupBox4.Controls.Add(Me.opzFornitore)
        Me.GroupBox4.Controls.Add(Me.opzCliente)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 116)
        Me.GroupBox4.Name = "GroupBox4"

        Me.GroupBox4.Size = New System.Drawing.Size(183, 68)

        Me.GroupBox4.TabIndex = 761
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tipo Contatto"
        '
        'lblTipoContatto
        '
        Me.lblTipoContatto.BackColor = System.Drawing.SystemColors.Info
        Me.lblTipoContatto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.lblTipoContatto.Location = New System.Drawing.Point(18, 19)
        Me.lblTipoContatto.Name = "lblTipoContatto"

        Me.lblTipoContatto.Size = New System.Drawing.Size(140, 13)

        Me.lblTipoContatto.TabIndex = 33
        Me.lblTipoContatto.Text = "Registrato come: "
        '
        'opzFornitore
        '
        Me.opzFornitore.AutoSize = True
        Me.opzFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.opzFornitore.Location = New System.Drawing.Point(93, 42)
        Me.opzFornitore.Name = "opzFornitore"

        Me.opzFornitore.Size = New System.Drawing.Size(74, 17)

        Me.opzFornitore.TabIndex = 12
        Me.opzFornitore.Text = "Fornitore"
        Me.opzFornitore.UseVisualStyleBackColor = True
        '
        'opzCliente
        '
        Me.opzCliente.AutoCheck = False
        Me.opzCliente.AutoSize = True
        Me.opzCliente.BackColor = System.Drawing.Color.LightGray
        Me.opzCliente.Checked = True
        Me.opzCliente.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzCliente.ForeColor = System.Drawing.Color.Black

        Me.opzCliente.Location = New System.Drawing.Point(16, 42)
        Me.opzCliente.Name = "opzCliente"

        Me.opzCliente.Size = New System.Drawing.Size(62, 17)

        Me.opzCliente.TabIndex = 11
        Me.opzCliente.Text = "Cliente"
        Me.opzCliente.UseVisualStyleBackColor = False
        '
        'GroupBox17
        '
        Me.GroupBox17.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox17.Controls.Add(Me.LinkLabel1)
        Me.GroupBox17.Controls.Add(Me.btnCategCliente)
        Me.GroupBox17.Controls.Add(Me.cmbCategNominativo)
        Me.GroupBox17.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox17.Location = New System.Drawing.Point(6, 190)
        Me.GroupBox17.Name = "GroupBox17"

        Me.GroupBox17.Size = New System.Drawing.Size(183, 55)

        Me.GroupBox17.TabIndex = 763
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Categoria"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.LinkLabel1.Location = New System.Drawing.Point(91, 8)
        Me.LinkLabel1.Name = "LinkLabel1"

        Me.LinkLabel1.Size = New System.Drawing.Size(47, 13)

        Me.LinkLabel1.TabIndex = 10
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Annulla"
        '
        'btnCategCliente
        '
        Me.btnCategCliente.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCategCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCategCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCategCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCategCliente.ForeColor = System.Drawing.Color.Black
        Me.btnCategCliente.Image = My.Resources.Resources.w10_search_25px

        Me.btnCategCliente.Location = New System.Drawing.Point(144, 19)
        Me.btnCategCliente.Name = "btnCategCliente"

        Me.btnCategCliente.Size = New System.Drawing.Size(30, 30)

        Me.btnCategCliente.TabIndex = 9
        Me.btnCategCliente.TabStop = False
        Me.btnCategCliente.UseVisualStyleBackColor = False
        '
        'cmbCategNominativo
        '
        Me.cmbCategNominativo.BackColor = System.Drawing.Color.Yellow
        Me.cmbCategNominativo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategNominativo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategNominativo.FormattingEnabled = True

        Me.cmbCategNominativo.Location = New System.Drawing.Point(6, 24)
        Me.cmbCategNominativo.Name = "cmbCategNominativo"

        Me.cmbCategNominativo.Size = New System.Drawing.Size(135, 21)

        Me.cmbCategNominativo.TabIndex = 8
        Me.cmbCategNominativo.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox3.Controls.Add(Me.txtCodCliente)

        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"

        Me.GroupBox3.Size = New System.Drawing.Size(183, 49)

        Me.GroupBox3.TabIndex = 762
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Codice Nominativo"
        '
        'txtCodCliente
        '
        Me.txtCodCliente.AcceptsReturn = True
        Me.txtCodCliente.AcceptsTab = True
        Me.txtCodCliente.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCodCliente.Location = New System.Drawing.Point(8, 19)
        Me.txtCodCliente.Name = "txtCodCliente"

        Me.txtCodCliente.Size = New System.Drawing.Size(167, 23)

        Me.txtCodCliente.TabIndex = 1
        Me.txtCodCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabFatture
        '
        Me.TabFatture.BackColor = System.Drawing.Color.GhostWhite
        Me.TabFatture.Controls.Add(Me.GroupBox8)
        Me.TabFatture.Controls.Add(Me.Label33)
        Me.TabFatture.Controls.Add(Me.txtNumFatt)
        Me.TabFatture.Controls.Add(Me.grp_filtri_elencoDoc)
        Me.TabFatture.Controls.Add(Me.dgElencoDoc)
        Me.TabFatture.Location = New System.Drawing.Point(4, 19)
        Me.TabFatture.Name = "TabFatture"
        Me.TabFatture.Padding = New System.Windows.Forms.Padding(3)

        Me.TabFatture.Size = New System.Drawing.Size(1103, 491)

        Me.TabFatture.TabIndex = 2
        Me.TabFatture.Text = "ELENCO DOCUMENTI"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox8.Controls.Add(Me.chkSkIntervento)
        Me.GroupBox8.Controls.Add(Me.chkRicFiscale)
        Me.GroupBox8.Controls.Add(Me.Panel4)
        Me.GroupBox8.Controls.Add(Me.chkFiltraDDTAcquisto)
        Me.GroupBox8.Controls.Add(Me.chkFiltraNotaAccreditoForn)
        Me.GroupBox8.Controls.Add(Me.chkFiltraDocCaricoMag)
        Me.GroupBox8.Controls.Add(Me.chkFiltraFattFornitore)
        Me.GroupBox8.Controls.Add(Me.chkFiltraOrdineAcq)
        Me.GroupBox8.Controls.Add(Me.lnkSelTuttiiDoc)
        Me.GroupBox8.Controls.Add(Me.Label26)
        Me.GroupBox8.Controls.Add(Me.chkDocScaricoNonFIscale)
        Me.GroupBox8.Controls.Add(Me.chkOrdineVendita)
        Me.GroupBox8.Controls.Add(Me.chkPreventivo)
        Me.GroupBox8.Controls.Add(Me.chkFattProforma)
        Me.GroupBox8.Controls.Add(Me.chkFattVendita)
        Me.GroupBox8.Controls.Add(Me.chkDDT)
        Me.GroupBox8.Controls.Add(Me.chkVenditaBanco)
        Me.GroupBox8.Controls.Add(Me.chkNotaDiCredito)
        Me.GroupBox8.Controls.Add(Me.chkResoAlFornitore)

        Me.GroupBox8.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox8.Location = New System.Drawing.Point(3, 148)
        Me.GroupBox8.Name = "GroupBox8"

        Me.GroupBox8.Size = New System.Drawing.Size(145, 353)

        Me.GroupBox8.TabIndex = 722
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Tipo Documento"
        '
        'chkSkIntervento
        '
        Me.chkSkIntervento.AutoSize = True
        Me.chkSkIntervento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSkIntervento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkSkIntervento.Location = New System.Drawing.Point(3, 208)
        Me.chkSkIntervento.Name = "chkSkIntervento"

        Me.chkSkIntervento.Size = New System.Drawing.Size(119, 17)

        Me.chkSkIntervento.TabIndex = 736
        Me.chkSkIntervento.Text = "Scheda Intervento"
        Me.chkSkIntervento.UseVisualStyleBackColor = True
        '
        'chkRicFiscale
        '
        Me.chkRicFiscale.AutoSize = True
        Me.chkRicFiscale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkRicFiscale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkRicFiscale.Location = New System.Drawing.Point(3, 189)
        Me.chkRicFiscale.Name = "chkRicFiscale"

        Me.chkRicFiscale.Size = New System.Drawing.Size(106, 17)

        Me.chkRicFiscale.TabIndex = 735
        Me.chkRicFiscale.Text = "Ricevuta Fiscale"
        Me.chkRicFiscale.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left

        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(
            CType(CType(203, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(162, Byte), Integer))
        Me.Panel4.Location = New System.Drawing.Point(2, 231)
        Me.Panel4.Name = "Panel4"

        Me.Panel4.Size = New System.Drawing.Size(140, 4)

        Me.Panel4.TabIndex = 734
        '
        'chkFiltraDDTAcquisto
        '
        Me.chkFiltraDDTAcquisto.AutoSize = True
        Me.chkFiltraDDTAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFiltraDDTAcquisto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkFiltraDDTAcquisto.Location = New System.Drawing.Point(3, 289)
        Me.chkFiltraDDTAcquisto.Name = "chkFiltraDDTAcquisto"

        Me.chkFiltraDDTAcquisto.Size = New System.Drawing.Size(130, 17)

        Me.chkFiltraDDTAcquisto.TabIndex = 721
        Me.chkFiltraDDTAcquisto.Text = "Reg. D.D.T. Acquisto"
        Me.chkFiltraDDTAcquisto.UseVisualStyleBackColor = True
        '
        'chkFiltraNotaAccreditoForn
        '
        Me.chkFiltraNotaAccreditoForn.AutoSize = True
        Me.chkFiltraNotaAccreditoForn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFiltraNotaAccreditoForn.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkFiltraNotaAccreditoForn.Location = New System.Drawing.Point(3, 306)
        Me.chkFiltraNotaAccreditoForn.Name = "chkFiltraNotaAccreditoForn"

        Me.chkFiltraNotaAccreditoForn.Size = New System.Drawing.Size(115, 17)

        Me.chkFiltraNotaAccreditoForn.TabIndex = 720
        Me.chkFiltraNotaAccreditoForn.Text = "Nota di Accredito"
        Me.chkFiltraNotaAccreditoForn.UseVisualStyleBackColor = True
        '
        'chkFiltraDocCaricoMag
        '
        Me.chkFiltraDocCaricoMag.AutoSize = True
        Me.chkFiltraDocCaricoMag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFiltraDocCaricoMag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkFiltraDocCaricoMag.Location = New System.Drawing.Point(3, 272)
        Me.chkFiltraDocCaricoMag.Name = "chkFiltraDocCaricoMag"

        Me.chkFiltraDocCaricoMag.Size = New System.Drawing.Size(143, 17)

        Me.chkFiltraDocCaricoMag.TabIndex = 719
        Me.chkFiltraDocCaricoMag.Text = "Doc. Carico Magazzino"
        Me.chkFiltraDocCaricoMag.UseVisualStyleBackColor = True
        '
        'chkFiltraFattFornitore
        '
        Me.chkFiltraFattFornitore.AutoSize = True
        Me.chkFiltraFattFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFiltraFattFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkFiltraFattFornitore.Location = New System.Drawing.Point(3, 255)
        Me.chkFiltraFattFornitore.Name = "chkFiltraFattFornitore"

        Me.chkFiltraFattFornitore.Size = New System.Drawing.Size(142, 17)

        Me.chkFiltraFattFornitore.TabIndex = 718
        Me.chkFiltraFattFornitore.Text = "Reg. Fatt. da Fornitore"
        Me.chkFiltraFattFornitore.UseVisualStyleBackColor = True
        '
        'chkFiltraOrdineAcq
        '
        Me.chkFiltraOrdineAcq.AutoSize = True
        Me.chkFiltraOrdineAcq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFiltraOrdineAcq.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkFiltraOrdineAcq.Location = New System.Drawing.Point(3, 238)
        Me.chkFiltraOrdineAcq.Name = "chkFiltraOrdineAcq"

        Me.chkFiltraOrdineAcq.Size = New System.Drawing.Size(123, 17)

        Me.chkFiltraOrdineAcq.TabIndex = 717
        Me.chkFiltraOrdineAcq.Text = "Ordine di Acquisto"
        Me.chkFiltraOrdineAcq.UseVisualStyleBackColor = True
        '
        'lnkSelTuttiiDoc
        '
        Me.lnkSelTuttiiDoc.AutoSize = True
        Me.lnkSelTuttiiDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.lnkSelTuttiiDoc.Location = New System.Drawing.Point(0, 331)
        Me.lnkSelTuttiiDoc.Name = "lnkSelTuttiiDoc"

        Me.lnkSelTuttiiDoc.Size = New System.Drawing.Size(125, 13)

        Me.lnkSelTuttiiDoc.TabIndex = 716
        Me.lnkSelTuttiiDoc.TabStop = True
        Me.lnkSelTuttiiDoc.Text = "Selez. tutti i documenti"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label26.Location = New System.Drawing.Point(9, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(0, 13)
        Me.Label26.TabIndex = 715
        '
        'chkDocScaricoNonFIscale
        '
        Me.chkDocScaricoNonFIscale.AutoSize = True
        Me.chkDocScaricoNonFIscale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDocScaricoNonFIscale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkDocScaricoNonFIscale.Location = New System.Drawing.Point(3, 113)
        Me.chkDocScaricoNonFIscale.Name = "chkDocScaricoNonFIscale"

        Me.chkDocScaricoNonFIscale.Size = New System.Drawing.Size(147, 17)

        Me.chkDocScaricoNonFIscale.TabIndex = 25
        Me.chkDocScaricoNonFIscale.Text = "Doc. Scarico non fiscale"
        Me.chkDocScaricoNonFIscale.UseVisualStyleBackColor = True
        '
        'chkOrdineVendita
        '
        Me.chkOrdineVendita.AutoSize = True
        Me.chkOrdineVendita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkOrdineVendita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkOrdineVendita.Location = New System.Drawing.Point(3, 75)
        Me.chkOrdineVendita.Name = "chkOrdineVendita"

        Me.chkOrdineVendita.Size = New System.Drawing.Size(117, 17)

        Me.chkOrdineVendita.TabIndex = 24
        Me.chkOrdineVendita.Text = "Ordine di Vendita"
        Me.chkOrdineVendita.UseVisualStyleBackColor = True
        '
        'chkPreventivo
        '
        Me.chkPreventivo.AutoSize = True
        Me.chkPreventivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkPreventivo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkPreventivo.Location = New System.Drawing.Point(3, 94)
        Me.chkPreventivo.Name = "chkPreventivo"

        Me.chkPreventivo.Size = New System.Drawing.Size(79, 17)

        Me.chkPreventivo.TabIndex = 23
        Me.chkPreventivo.Text = "Preventivo"
        Me.chkPreventivo.UseVisualStyleBackColor = True
        '
        'chkFattProforma
        '
        Me.chkFattProforma.AutoSize = True
        Me.chkFattProforma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFattProforma.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkFattProforma.Location = New System.Drawing.Point(3, 56)
        Me.chkFattProforma.Name = "chkFattProforma"

        Me.chkFattProforma.Size = New System.Drawing.Size(113, 17)

        Me.chkFattProforma.TabIndex = 22
        Me.chkFattProforma.Text = "Fatture Proforma"
        Me.chkFattProforma.UseVisualStyleBackColor = True
        '
        'chkFattVendita
        '
        Me.chkFattVendita.AutoSize = True
        Me.chkFattVendita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFattVendita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkFattVendita.Location = New System.Drawing.Point(3, 37)
        Me.chkFattVendita.Name = "chkFattVendita"

        Me.chkFattVendita.Size = New System.Drawing.Size(118, 17)

        Me.chkFattVendita.TabIndex = 17
        Me.chkFattVendita.Text = "Fatture di Vendita"
        Me.chkFattVendita.UseVisualStyleBackColor = True
        '
        'chkDDT
        '
        Me.chkDDT.AutoSize = True
        Me.chkDDT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkDDT.Location = New System.Drawing.Point(3, 18)
        Me.chkDDT.Name = "chkDDT"

        Me.chkDDT.Size = New System.Drawing.Size(55, 17)

        Me.chkDDT.TabIndex = 16
        Me.chkDDT.Text = "D.D.T"
        Me.chkDDT.UseVisualStyleBackColor = True
        '
        'chkVenditaBanco
        '
        Me.chkVenditaBanco.AutoSize = True
        Me.chkVenditaBanco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkVenditaBanco.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkVenditaBanco.Location = New System.Drawing.Point(3, 170)
        Me.chkVenditaBanco.Name = "chkVenditaBanco"

        Me.chkVenditaBanco.Size = New System.Drawing.Size(109, 17)

        Me.chkVenditaBanco.TabIndex = 18
        Me.chkVenditaBanco.Text = "Vendita a Banco"
        Me.chkVenditaBanco.UseVisualStyleBackColor = True
        '
        'chkNotaDiCredito
        '
        Me.chkNotaDiCredito.AutoSize = True
        Me.chkNotaDiCredito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkNotaDiCredito.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkNotaDiCredito.Location = New System.Drawing.Point(3, 151)
        Me.chkNotaDiCredito.Name = "chkNotaDiCredito"

        Me.chkNotaDiCredito.Size = New System.Drawing.Size(105, 17)

        Me.chkNotaDiCredito.TabIndex = 19
        Me.chkNotaDiCredito.Text = "Nota di Credito"
        Me.chkNotaDiCredito.UseVisualStyleBackColor = True
        '
        'chkResoAlFornitore
        '
        Me.chkResoAlFornitore.AutoSize = True
        Me.chkResoAlFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkResoAlFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        Me.chkResoAlFornitore.Location = New System.Drawing.Point(3, 132)
        Me.chkResoAlFornitore.Name = "chkResoAlFornitore"

        Me.chkResoAlFornitore.Size = New System.Drawing.Size(114, 17)

        Me.chkResoAlFornitore.TabIndex = 20
        Me.chkResoAlFornitore.Text = "Reso al Fornitore"
        Me.chkResoAlFornitore.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(995, 452)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(45, 13)
        Me.Label33.TabIndex = 720
        Me.Label33.Text = "N° Doc."
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtNumFatt
        '
        Me.txtNumFatt.BackColor = System.Drawing.SystemColors.Info
        Me.txtNumFatt.Location = New System.Drawing.Point(1045, 447)
        Me.txtNumFatt.Name = "txtNumFatt"
        Me.txtNumFatt.ReadOnly = True
        Me.txtNumFatt.Size = New System.Drawing.Size(55, 22)
        Me.txtNumFatt.TabIndex = 719
        Me.txtNumFatt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grp_filtri_elencoDoc
        '
        Me.grp_filtri_elencoDoc.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grp_filtri_elencoDoc.Controls.Add(Me.lblDate)
        Me.grp_filtri_elencoDoc.Controls.Add(Me.Label16)
        Me.grp_filtri_elencoDoc.Controls.Add(Me.Label52)
        Me.grp_filtri_elencoDoc.Controls.Add(Me.opzEDMeseCorrente)
        Me.grp_filtri_elencoDoc.Controls.Add(Me.opzEDCercaPerDate)
        Me.grp_filtri_elencoDoc.Controls.Add(Me.opzEDFinoAdOggi)
        Me.grp_filtri_elencoDoc.Controls.Add(Me.opzEDGiornoCorr)
        Me.grp_filtri_elencoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.grp_filtri_elencoDoc.Location = New System.Drawing.Point(3, 4)
        Me.grp_filtri_elencoDoc.Name = "grp_filtri_elencoDoc"
        Me.grp_filtri_elencoDoc.Size = New System.Drawing.Size(145, 140)
        Me.grp_filtri_elencoDoc.TabIndex = 718
        Me.grp_filtri_elencoDoc.TabStop = False
        Me.grp_filtri_elencoDoc.Text = "Periodo"
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.Yellow
        Me.lblDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(23, 102)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(99, 30)
        Me.lblDate.TabIndex = 720
        Me.lblDate.Text = "dal 00/00/0000 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "al 00/00/0000"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDate.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label16.Location = New System.Drawing.Point(8, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(0, 13)
        Me.Label16.TabIndex = 719
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label52.Location = New System.Drawing.Point(6, 5)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(0, 13)
        Me.Label52.TabIndex = 718
        '
        'opzEDMeseCorrente
        '
        Me.opzEDMeseCorrente.AutoSize = True
        Me.opzEDMeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzEDMeseCorrente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzEDMeseCorrente.Location = New System.Drawing.Point(4, 44)
        Me.opzEDMeseCorrente.Name = "opzEDMeseCorrente"
        Me.opzEDMeseCorrente.Size = New System.Drawing.Size(98, 17)
        Me.opzEDMeseCorrente.TabIndex = 717
        Me.opzEDMeseCorrente.Text = "Mese corrente"
        Me.opzEDMeseCorrente.UseVisualStyleBackColor = True
        '
        'opzEDCercaPerDate
        '
        Me.opzEDCercaPerDate.AutoSize = True
        Me.opzEDCercaPerDate.Cursor = System.Windows.Forms.Cursors.Hand


    End Sub


End Class
