Partial Class Form_SchedaVeicoloCliente
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'btnInsFoto
        '
        Me.btnInsFoto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsFoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsFoto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsFoto.ForeColor = System.Drawing.Color.Black
        Me.btnInsFoto.Image = Global.ObveVik.My.Resources.Resources.w10_logo_add_16px
        Me.btnInsFoto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsFoto.Location = New System.Drawing.Point(114, 248)
        Me.btnInsFoto.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnInsFoto.Name = "btnInsFoto"
        Me.btnInsFoto.Size = New System.Drawing.Size(103, 26)
        Me.btnInsFoto.TabIndex = 1000
        Me.btnInsFoto.TabStop = False
        Me.btnInsFoto.Text = "Allega Foto"
        Me.btnInsFoto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsFoto.UseVisualStyleBackColor = False
        '
        'pbFotoAuto
        '
        Me.pbFotoAuto.BackColor = System.Drawing.Color.White
        Me.pbFotoAuto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbFotoAuto.Location = New System.Drawing.Point(8, 24)
        Me.pbFotoAuto.Name = "pbFotoAuto"
        Me.pbFotoAuto.Size = New System.Drawing.Size(290, 220)
        Me.pbFotoAuto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbFotoAuto.TabIndex = 190
        Me.pbFotoAuto.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtAlimentazione)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtKmLitro)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtCilindrata)
        Me.Panel1.Controls.Add(Me.txtValvole)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label65)
        Me.Panel1.Controls.Add(Me.Label66)
        Me.Panel1.Controls.Add(Me.txtCavalli)
        Me.Panel1.Controls.Add(Me.txtKilowatt)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.txtAssi)
        Me.Panel1.Controls.Add(Me.Label61)
        Me.Panel1.Controls.Add(Me.txtOmologazioneGas)
        Me.Panel1.Controls.Add(Me.Label62)
        Me.Panel1.Controls.Add(Me.txtOmologazioneGancioTraino)
        Me.Panel1.Controls.Add(Me.Label63)
        Me.Panel1.Controls.Add(Me.txtMassaComplessiva)
        Me.Panel1.Controls.Add(Me.Label59)
        Me.Panel1.Controls.Add(Me.txtTara)
        Me.Panel1.Controls.Add(Me.Label60)
        Me.Panel1.Controls.Add(Me.txtMassaRimorchiabile)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Location = New System.Drawing.Point(6, 491)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(897, 107)
        Me.Panel1.TabIndex = 21
        '
        'txtAlimentazione
        '
        Me.txtAlimentazione.AcceptsReturn = True
        Me.txtAlimentazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAlimentazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlimentazione.Location = New System.Drawing.Point(260, 72)
        Me.txtAlimentazione.MaxLength = 20
        Me.txtAlimentazione.Name = "txtAlimentazione"
        Me.txtAlimentazione.Size = New System.Drawing.Size(120, 22)
        Me.txtAlimentazione.TabIndex = 28
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(260, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 167
        Me.Label9.Text = "ALIMENTAZIONE"
        '
        'txtKmLitro
        '
        Me.txtKmLitro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKmLitro.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKmLitro.Location = New System.Drawing.Point(260, 26)
        Me.txtKmLitro.MaxLength = 20
        Me.txtKmLitro.Name = "txtKmLitro"
        Me.txtKmLitro.Size = New System.Drawing.Size(120, 22)
        Me.txtKmLitro.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(262, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 169
        Me.Label10.Text = "KM/LITRO"
        '
        'txtCilindrata
        '
        Me.txtCilindrata.AcceptsReturn = True
        Me.txtCilindrata.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCilindrata.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCilindrata.Location = New System.Drawing.Point(131, 72)
        Me.txtCilindrata.MaxLength = 30
        Me.txtCilindrata.Name = "txtCilindrata"
        Me.txtCilindrata.Size = New System.Drawing.Size(115, 22)
        Me.txtCilindrata.TabIndex = 27
        '
        'txtValvole
        '
        Me.txtValvole.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValvole.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValvole.Location = New System.Drawing.Point(14, 26)
        Me.txtValvole.MaxLength = 20
        Me.txtValvole.Name = "txtValvole"
        Me.txtValvole.Size = New System.Drawing.Size(103, 22)
        Me.txtValvole.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(135, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 173
        Me.Label12.Text = "CILINDRATA (cc)"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(20, 56)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(46, 13)
        Me.Label65.TabIndex = 735
        Me.Label65.Text = "CAVALLI"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(21, 10)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(51, 13)
        Me.Label66.TabIndex = 737
        Me.Label66.Text = "VALVOLE"
        '
        'txtCavalli
        '
        Me.txtCavalli.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCavalli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCavalli.Location = New System.Drawing.Point(14, 72)
        Me.txtCavalli.MaxLength = 20
        Me.txtCavalli.Name = "txtCavalli"
        Me.txtCavalli.Size = New System.Drawing.Size(103, 22)
        Me.txtCavalli.TabIndex = 26
        '
        'txtKilowatt
        '
        Me.txtKilowatt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKilowatt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKilowatt.Location = New System.Drawing.Point(131, 26)
        Me.txtKilowatt.MaxLength = 20
        Me.txtKilowatt.Name = "txtKilowatt"
        Me.txtKilowatt.Size = New System.Drawing.Size(115, 22)
        Me.txtKilowatt.TabIndex = 21
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(136, 10)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(83, 13)
        Me.Label36.TabIndex = 205
        Me.Label36.Text = "KILOWATT (kW)"
        '
        'txtAssi
        '
        Me.txtAssi.AcceptsReturn = True
        Me.txtAssi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAssi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssi.Location = New System.Drawing.Point(762, 72)
        Me.txtAssi.MaxLength = 30
        Me.txtAssi.Name = "txtAssi"
        Me.txtAssi.Size = New System.Drawing.Size(122, 22)
        Me.txtAssi.TabIndex = 31
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.SystemColors.Info
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(768, 56)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(27, 13)
        Me.Label61.TabIndex = 166
        Me.Label61.Text = "Assi"
        '
        'txtOmologazioneGas
        '
        Me.txtOmologazioneGas.AcceptsReturn = True
        Me.txtOmologazioneGas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOmologazioneGas.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOmologazioneGas.Location = New System.Drawing.Point(578, 72)
        Me.txtOmologazioneGas.MaxLength = 30
        Me.txtOmologazioneGas.Name = "txtOmologazioneGas"
        Me.txtOmologazioneGas.Size = New System.Drawing.Size(170, 22)
        Me.txtOmologazioneGas.TabIndex = 30
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.SystemColors.Info
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(580, 56)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(105, 13)
        Me.Label62.TabIndex = 164
        Me.Label62.Text = "Omologazione Gas"
        '
        'txtOmologazioneGancioTraino
        '
        Me.txtOmologazioneGancioTraino.AcceptsReturn = True
        Me.txtOmologazioneGancioTraino.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOmologazioneGancioTraino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOmologazioneGancioTraino.Location = New System.Drawing.Point(394, 72)
        Me.txtOmologazioneGancioTraino.MaxLength = 30
        Me.txtOmologazioneGancioTraino.Name = "txtOmologazioneGancioTraino"
        Me.txtOmologazioneGancioTraino.Size = New System.Drawing.Size(170, 22)
        Me.txtOmologazioneGancioTraino.TabIndex = 29
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.SystemColors.Info
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(398, 56)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(156, 13)
        Me.Label63.TabIndex = 162
        Me.Label63.Text = "Omologazione Gancio Traino"
        '
        'txtMassaComplessiva
        '
        Me.txtMassaComplessiva.AcceptsReturn = True
        Me.txtMassaComplessiva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMassaComplessiva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMassaComplessiva.Location = New System.Drawing.Point(762, 26)
        Me.txtMassaComplessiva.MaxLength = 30
        Me.txtMassaComplessiva.Name = "txtMassaComplessiva"
        Me.txtMassaComplessiva.Size = New System.Drawing.Size(122, 22)
        Me.txtMassaComplessiva.TabIndex = 25
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.SystemColors.Info
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(768, 10)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(105, 13)
        Me.Label59.TabIndex = 160
        Me.Label59.Text = "Massa Complessiva"
        '
        'txtTara
        '
        Me.txtTara.AcceptsReturn = True
        Me.txtTara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTara.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTara.Location = New System.Drawing.Point(578, 26)
        Me.txtTara.MaxLength = 30
        Me.txtTara.Name = "txtTara"
        Me.txtTara.Size = New System.Drawing.Size(170, 22)
        Me.txtTara.TabIndex = 24
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.SystemColors.Info
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(580, 10)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(154, 13)
        Me.Label60.TabIndex = 158
        Me.Label60.Text = "TARA (Massa veicolo a vuoto)"
        '
        'txtMassaRimorchiabile
        '
        Me.txtMassaRimorchiabile.AcceptsReturn = True
        Me.txtMassaRimorchiabile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMassaRimorchiabile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMassaRimorchiabile.Location = New System.Drawing.Point(394, 26)
        Me.txtMassaRimorchiabile.MaxLength = 30
        Me.txtMassaRimorchiabile.Name = "txtMassaRimorchiabile"
        Me.txtMassaRimorchiabile.Size = New System.Drawing.Size(170, 22)
        Me.txtMassaRimorchiabile.TabIndex = 23
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.SystemColors.Info
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(398, 10)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(112, 13)
        Me.Label58.TabIndex = 156
        Me.Label58.Text = "Massa Rimorchiabile"
        '
        'PanNominativo
        '
        Me.PanNominativo.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PanNominativo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanNominativo.Controls.Add(Me.lnkDatiContattoCliente)
        Me.PanNominativo.Controls.Add(Me.txtIDAnagrafica)
        Me.PanNominativo.Controls.Add(Me.txtNomInModifica)
        Me.PanNominativo.Controls.Add(Me.btnApriDlgAnagrafica)
        Me.PanNominativo.Controls.Add(Me.btnNominativo)
        Me.PanNominativo.Controls.Add(Me.Label74)
        Me.PanNominativo.Controls.Add(Me.Label5)
        Me.PanNominativo.Location = New System.Drawing.Point(8, 6)
        Me.PanNominativo.Name = "PanNominativo"
        Me.PanNominativo.Size = New System.Drawing.Size(581, 58)
        Me.PanNominativo.TabIndex = 0
        '
        'lnkDatiContattoCliente
        '
        Me.lnkDatiContattoCliente.AutoSize = True
        Me.lnkDatiContattoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkDatiContattoCliente.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDatiContattoCliente.Location = New System.Drawing.Point(463, 2)
        Me.lnkDatiContattoCliente.Name = "lnkDatiContattoCliente"
        Me.lnkDatiContattoCliente.Size = New System.Drawing.Size(111, 13)
        Me.lnkDatiContattoCliente.TabIndex = 720
        Me.lnkDatiContattoCliente.TabStop = True
        Me.lnkDatiContattoCliente.Text = "Dati Contatto Ciente"
        '
        'txtIDAnagrafica
        '
        Me.txtIDAnagrafica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDAnagrafica.Location = New System.Drawing.Point(114, 3)
        Me.txtIDAnagrafica.Name = "txtIDAnagrafica"
        Me.txtIDAnagrafica.Size = New System.Drawing.Size(30, 22)
        Me.txtIDAnagrafica.TabIndex = 719
        Me.txtIDAnagrafica.Visible = False
        '
        'txtNomInModifica
        '
        Me.txtNomInModifica.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtNomInModifica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomInModifica.Location = New System.Drawing.Point(8, 25)
        Me.txtNomInModifica.Name = "txtNomInModifica"
        Me.txtNomInModifica.ReadOnly = True
        Me.txtNomInModifica.Size = New System.Drawing.Size(466, 22)
        Me.txtNomInModifica.TabIndex = 1
        '
        'btnApriDlgAnagrafica
        '
        Me.btnApriDlgAnagrafica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnApriDlgAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgAnagrafica.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriDlgAnagrafica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriDlgAnagrafica.Location = New System.Drawing.Point(473, 25)
        Me.btnApriDlgAnagrafica.Name = "btnApriDlgAnagrafica"
        Me.btnApriDlgAnagrafica.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgAnagrafica.TabIndex = 718
        Me.btnApriDlgAnagrafica.TabStop = False
        Me.btnApriDlgAnagrafica.Text = "v"
        Me.btnApriDlgAnagrafica.UseVisualStyleBackColor = True
        '
        'btnNominativo
        '
        Me.btnNominativo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNominativo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNominativo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNominativo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNominativo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNominativo.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnNominativo.Location = New System.Drawing.Point(500, 21)
        Me.btnNominativo.Name = "btnNominativo"
        Me.btnNominativo.Size = New System.Drawing.Size(30, 30)
        Me.btnNominativo.TabIndex = 715
        Me.btnNominativo.TabStop = False
        Me.btnNominativo.UseVisualStyleBackColor = False
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(9, 7)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(66, 13)
        Me.Label74.TabIndex = 0
        Me.Label74.Text = "Nominativo"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(149, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 159
        Me.Label5.Text = "IDAnagrafica"
        Me.Label5.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lnkRicercaTipoVeicolo)
        Me.Panel2.Controls.Add(Me.btnSKTipoVeicolo)
        Me.Panel2.Controls.Add(Me.Label77)
        Me.Panel2.Controls.Add(Me.txtCodTipoVeicolo)
        Me.Panel2.Controls.Add(Me.txtCodTrasmissione)
        Me.Panel2.Controls.Add(Me.Label69)
        Me.Panel2.Controls.Add(Me.txtAnno)
        Me.Panel2.Controls.Add(Me.txtColore)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label73)
        Me.Panel2.Controls.Add(Me.txtCodModello)
        Me.Panel2.Controls.Add(Me.Label72)
        Me.Panel2.Controls.Add(Me.Label67)
        Me.Panel2.Controls.Add(Me.txtColoreTetto)
        Me.Panel2.Controls.Add(Me.txtImmatricolazione)
        Me.Panel2.Controls.Add(Me.txtTipomotore)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.btnCodTariffa)
        Me.Panel2.Controls.Add(Me.txtModelloAuto)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.cmbTipoVeicolo)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.btnModello)
        Me.Panel2.Controls.Add(Me.Label68)
        Me.Panel2.Controls.Add(Me.cmbCodTariffa)
        Me.Panel2.Controls.Add(Me.btnMarca)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.txtPneumatici)
        Me.Panel2.Controls.Add(Me.cmbMarca)
        Me.Panel2.Controls.Add(Me.Label64)
        Me.Panel2.Controls.Add(Me.Label55)
        Me.Panel2.Controls.Add(Me.lblErrTelaio)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label54)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lblErrTarga)
        Me.Panel2.Controls.Add(Me.txtKMPercorsi)
        Me.Panel2.Controls.Add(Me.txtProprietario)
        Me.Panel2.Controls.Add(Me.txtTelaio)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtNumCertificatoDiProprietà)
        Me.Panel2.Controls.Add(Me.txtNumLibrettoCircolazione)
        Me.Panel2.Controls.Add(Me.txtTarga)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(7, 70)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(582, 415)
        Me.Panel2.TabIndex = 12
        '
        'lnkRicercaTipoVeicolo
        '
        Me.lnkRicercaTipoVeicolo.AutoSize = True
        Me.lnkRicercaTipoVeicolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkRicercaTipoVeicolo.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkRicercaTipoVeicolo.Location = New System.Drawing.Point(272, 238)
        Me.lnkRicercaTipoVeicolo.Name = "lnkRicercaTipoVeicolo"
        Me.lnkRicercaTipoVeicolo.Size = New System.Drawing.Size(98, 13)
        Me.lnkRicercaTipoVeicolo.TabIndex = 753
        Me.lnkRicercaTipoVeicolo.TabStop = True
        Me.lnkRicercaTipoVeicolo.Text = "(Click  per ricerca)"
        '
        'btnSKTipoVeicolo
        '
        Me.btnSKTipoVeicolo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSKTipoVeicolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSKTipoVeicolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSKTipoVeicolo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSKTipoVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSKTipoVeicolo.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnSKTipoVeicolo.Location = New System.Drawing.Point(543, 211)
        Me.btnSKTipoVeicolo.Name = "btnSKTipoVeicolo"
        Me.btnSKTipoVeicolo.Size = New System.Drawing.Size(30, 30)
        Me.btnSKTipoVeicolo.TabIndex = 752
        Me.btnSKTipoVeicolo.TabStop = False
        Me.btnSKTipoVeicolo.UseVisualStyleBackColor = False
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(275, 200)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(89, 13)
        Me.Label77.TabIndex = 751
        Me.Label77.Text = "COD. TIPO VEIC."
        '
        'txtCodTipoVeicolo
        '
        Me.txtCodTipoVeicolo.AcceptsReturn = True
        Me.txtCodTipoVeicolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodTipoVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodTipoVeicolo.Location = New System.Drawing.Point(274, 216)
        Me.txtCodTipoVeicolo.MaxLength = 30
        Me.txtCodTipoVeicolo.Name = "txtCodTipoVeicolo"
        Me.txtCodTipoVeicolo.Size = New System.Drawing.Size(90, 22)
        Me.txtCodTipoVeicolo.TabIndex = 12
        '
        'txtCodTrasmissione
        '
        Me.txtCodTrasmissione.AcceptsReturn = True
        Me.txtCodTrasmissione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodTrasmissione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodTrasmissione.Location = New System.Drawing.Point(9, 118)
        Me.txtCodTrasmissione.MaxLength = 100
        Me.txtCodTrasmissione.Name = "txtCodTrasmissione"
        Me.txtCodTrasmissione.Size = New System.Drawing.Size(251, 22)
        Me.txtCodTrasmissione.TabIndex = 6
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(11, 104)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(98, 13)
        Me.Label69.TabIndex = 204
        Me.Label69.Text = "Cod. Trasmissione"
        '
        'txtAnno
        '
        Me.txtAnno.AcceptsReturn = True
        Me.txtAnno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnno.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnno.Location = New System.Drawing.Point(274, 166)
        Me.txtAnno.MaxLength = 100
        Me.txtAnno.Name = "txtAnno"
        Me.txtAnno.Size = New System.Drawing.Size(267, 22)
        Me.txtAnno.TabIndex = 9
        '
        'txtColore
        '
        Me.txtColore.AcceptsReturn = True
        Me.txtColore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtColore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColore.Location = New System.Drawing.Point(9, 374)
        Me.txtColore.MaxLength = 50
        Me.txtColore.Name = "txtColore"
        Me.txtColore.Size = New System.Drawing.Size(196, 22)
        Me.txtColore.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(277, 151)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 13)
        Me.Label11.TabIndex = 747
        Me.Label11.Text = "Anno"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(11, 360)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(83, 13)
        Me.Label73.TabIndex = 208
        Me.Label73.Text = "Colore Esterno"
        '
        'txtCodModello
        '
        Me.txtCodModello.AcceptsReturn = True
        Me.txtCodModello.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodModello.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodModello.Location = New System.Drawing.Point(274, 69)
        Me.txtCodModello.MaxLength = 100
        Me.txtCodModello.Name = "txtCodModello"
        Me.txtCodModello.Size = New System.Drawing.Size(267, 22)
        Me.txtCodModello.TabIndex = 5
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(214, 360)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(69, 13)
        Me.Label72.TabIndex = 206
        Me.Label72.Text = "Colore Tetto"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(11, 55)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(65, 13)
        Me.Label67.TabIndex = 749
        Me.Label67.Text = "Cod. Tariffa"
        '
        'txtColoreTetto
        '
        Me.txtColoreTetto.AcceptsReturn = True
        Me.txtColoreTetto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtColoreTetto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColoreTetto.Location = New System.Drawing.Point(212, 374)
        Me.txtColoreTetto.MaxLength = 100
        Me.txtColoreTetto.Name = "txtColoreTetto"
        Me.txtColoreTetto.Size = New System.Drawing.Size(178, 22)
        Me.txtColoreTetto.TabIndex = 19
        '
        'txtImmatricolazione
        '
        Me.txtImmatricolazione.AcceptsReturn = True
        Me.txtImmatricolazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImmatricolazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImmatricolazione.Location = New System.Drawing.Point(9, 167)
        Me.txtImmatricolazione.MaxLength = 50
        Me.txtImmatricolazione.Name = "txtImmatricolazione"
        Me.txtImmatricolazione.Size = New System.Drawing.Size(251, 22)
        Me.txtImmatricolazione.TabIndex = 8
        '
        'txtTipomotore
        '
        Me.txtTipomotore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTipomotore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipomotore.Location = New System.Drawing.Point(274, 118)
        Me.txtTipomotore.MaxLength = 20
        Me.txtTipomotore.Name = "txtTipomotore"
        Me.txtTipomotore.Size = New System.Drawing.Size(267, 22)
        Me.txtTipomotore.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(11, 151)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(111, 13)
        Me.Label17.TabIndex = 198
        Me.Label17.Text = "IMMATRICOLAZIONE"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(277, 104)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(72, 13)
        Me.Label34.TabIndex = 206
        Me.Label34.Text = "Cod. Motore"
        '
        'btnCodTariffa
        '
        Me.btnCodTariffa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCodTariffa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCodTariffa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCodTariffa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCodTariffa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCodTariffa.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnCodTariffa.Location = New System.Drawing.Point(229, 65)
        Me.btnCodTariffa.Name = "btnCodTariffa"
        Me.btnCodTariffa.Size = New System.Drawing.Size(30, 30)
        Me.btnCodTariffa.TabIndex = 202
        Me.btnCodTariffa.TabStop = False
        Me.btnCodTariffa.UseVisualStyleBackColor = False
        '
        'txtModelloAuto
        '
        Me.txtModelloAuto.AcceptsReturn = True
        Me.txtModelloAuto.AcceptsTab = True
        Me.txtModelloAuto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModelloAuto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelloAuto.Location = New System.Drawing.Point(274, 21)
        Me.txtModelloAuto.MaxLength = 50
        Me.txtModelloAuto.Name = "txtModelloAuto"
        Me.txtModelloAuto.Size = New System.Drawing.Size(267, 22)
        Me.txtModelloAuto.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(371, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 165
        Me.Label8.Text = "TIPO VEICOLO"
        '
        'cmbTipoVeicolo
        '
        Me.cmbTipoVeicolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbTipoVeicolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipoVeicolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipoVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoVeicolo.FormattingEnabled = True
        Me.cmbTipoVeicolo.Location = New System.Drawing.Point(370, 217)
        Me.cmbTipoVeicolo.Name = "cmbTipoVeicolo"
        Me.cmbTipoVeicolo.Size = New System.Drawing.Size(171, 21)
        Me.cmbTipoVeicolo.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(276, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 13)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "MODELLO AUTO/AUTOMEZZO"
        '
        'btnModello
        '
        Me.btnModello.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModello.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModello.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModello.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModello.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModello.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnModello.Location = New System.Drawing.Point(543, 17)
        Me.btnModello.Name = "btnModello"
        Me.btnModello.Size = New System.Drawing.Size(30, 30)
        Me.btnModello.TabIndex = 733
        Me.btnModello.TabStop = False
        Me.btnModello.UseVisualStyleBackColor = False
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(277, 55)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(77, 13)
        Me.Label68.TabIndex = 201
        Me.Label68.Text = "Cod. Modello"
        '
        'cmbCodTariffa
        '
        Me.cmbCodTariffa.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbCodTariffa.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCodTariffa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCodTariffa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodTariffa.FormattingEnabled = True
        Me.cmbCodTariffa.Location = New System.Drawing.Point(9, 70)
        Me.cmbCodTariffa.MaxLength = 100
        Me.cmbCodTariffa.Name = "cmbCodTariffa"
        Me.cmbCodTariffa.Size = New System.Drawing.Size(218, 21)
        Me.cmbCodTariffa.TabIndex = 4
        '
        'btnMarca
        '
        Me.btnMarca.BackColor = System.Drawing.Color.GhostWhite
        Me.btnMarca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMarca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMarca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMarca.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnMarca.Location = New System.Drawing.Point(229, 17)
        Me.btnMarca.Name = "btnMarca"
        Me.btnMarca.Size = New System.Drawing.Size(30, 30)
        Me.btnMarca.TabIndex = 199
        Me.btnMarca.TabStop = False
        Me.btnMarca.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(11, 5)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 195
        Me.Label16.Text = "MARCA"
        '
        'txtPneumatici
        '
        Me.txtPneumatici.AcceptsReturn = True
        Me.txtPneumatici.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPneumatici.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPneumatici.Location = New System.Drawing.Point(396, 325)
        Me.txtPneumatici.MaxLength = 30
        Me.txtPneumatici.Name = "txtPneumatici"
        Me.txtPneumatici.Size = New System.Drawing.Size(171, 22)
        Me.txtPneumatici.TabIndex = 17
        '
        'cmbMarca
        '
        Me.cmbMarca.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMarca.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMarca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarca.FormattingEnabled = True
        Me.cmbMarca.Location = New System.Drawing.Point(9, 22)
        Me.cmbMarca.Name = "cmbMarca"
        Me.cmbMarca.Size = New System.Drawing.Size(218, 21)
        Me.cmbMarca.TabIndex = 2
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(397, 310)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(69, 13)
        Me.Label64.TabIndex = 745
        Me.Label64.Text = "PNEUMATICI"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(11, 261)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(160, 13)
        Me.Label55.TabIndex = 730
        Me.Label55.Text = "N° CERTIFICATO DI PROPRIETA'"
        '
        'lblErrTelaio
        '
        Me.lblErrTelaio.BackColor = System.Drawing.Color.Red
        Me.lblErrTelaio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrTelaio.ForeColor = System.Drawing.SystemColors.Info
        Me.lblErrTelaio.Location = New System.Drawing.Point(146, 238)
        Me.lblErrTelaio.Name = "lblErrTelaio"
        Me.lblErrTelaio.Size = New System.Drawing.Size(113, 13)
        Me.lblErrTelaio.TabIndex = 161
        Me.lblErrTelaio.Text = "Telaio già presente"
        Me.lblErrTelaio.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 310)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(157, 13)
        Me.Label6.TabIndex = 161
        Me.Label6.Text = "PROPRIETARIO/CONDUCENTE"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(214, 261)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(162, 13)
        Me.Label54.TabIndex = 728
        Me.Label54.Text = "N° LIBRETTO DI CIRCOLAZIONE"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(397, 261)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 157
        Me.Label3.Text = "KM PERCORSI"
        '
        'lblErrTarga
        '
        Me.lblErrTarga.BackColor = System.Drawing.Color.Red
        Me.lblErrTarga.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrTarga.ForeColor = System.Drawing.SystemColors.Info
        Me.lblErrTarga.Location = New System.Drawing.Point(9, 238)
        Me.lblErrTarga.Name = "lblErrTarga"
        Me.lblErrTarga.Size = New System.Drawing.Size(113, 13)
        Me.lblErrTarga.TabIndex = 160
        Me.lblErrTarga.Text = "Targa già presente"
        Me.lblErrTarga.Visible = False
        '
        'txtKMPercorsi
        '
        Me.txtKMPercorsi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKMPercorsi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKMPercorsi.Location = New System.Drawing.Point(396, 276)
        Me.txtKMPercorsi.MaxLength = 20
        Me.txtKMPercorsi.Name = "txtKMPercorsi"
        Me.txtKMPercorsi.Size = New System.Drawing.Size(171, 22)
        Me.txtKMPercorsi.TabIndex = 15
        '
        'txtProprietario
        '
        Me.txtProprietario.AcceptsReturn = True
        Me.txtProprietario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProprietario.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProprietario.Location = New System.Drawing.Point(9, 325)
        Me.txtProprietario.MaxLength = 50
        Me.txtProprietario.Name = "txtProprietario"
        Me.txtProprietario.Size = New System.Drawing.Size(381, 22)
        Me.txtProprietario.TabIndex = 16
        '
        'txtTelaio
        '
        Me.txtTelaio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelaio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelaio.Location = New System.Drawing.Point(146, 216)
        Me.txtTelaio.MaxLength = 17
        Me.txtTelaio.Name = "txtTelaio"
        Me.txtTelaio.Size = New System.Drawing.Size(113, 22)
        Me.txtTelaio.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(148, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "TELAIO"
        '
        'txtNumCertificatoDiProprietà
        '
        Me.txtNumCertificatoDiProprietà.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNumCertificatoDiProprietà.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCertificatoDiProprietà.Location = New System.Drawing.Point(9, 276)
        Me.txtNumCertificatoDiProprietà.MaxLength = 30
        Me.txtNumCertificatoDiProprietà.Name = "txtNumCertificatoDiProprietà"
        Me.txtNumCertificatoDiProprietà.Size = New System.Drawing.Size(198, 22)
        Me.txtNumCertificatoDiProprietà.TabIndex = 13
        '
        'txtNumLibrettoCircolazione
        '
        Me.txtNumLibrettoCircolazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNumLibrettoCircolazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLibrettoCircolazione.Location = New System.Drawing.Point(212, 276)
        Me.txtNumLibrettoCircolazione.MaxLength = 30
        Me.txtNumLibrettoCircolazione.Name = "txtNumLibrettoCircolazione"
        Me.txtNumLibrettoCircolazione.Size = New System.Drawing.Size(178, 22)
        Me.txtNumLibrettoCircolazione.TabIndex = 14
        '
        'txtTarga
        '
        Me.txtTarga.AcceptsReturn = True
        Me.txtTarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTarga.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTarga.Location = New System.Drawing.Point(9, 216)
        Me.txtTarga.MaxLength = 30
        Me.txtTarga.Name = "txtTarga"
        Me.txtTarga.Size = New System.Drawing.Size(113, 22)
        Me.txtTarga.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 154
        Me.Label4.Text = "TARGA"
        '
        'TabCondizioniVeicolo
        '
        Me.TabCondizioniVeicolo.BackColor = System.Drawing.Color.GhostWhite
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn_LatoPasseggero_6)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn_LatoPasseggero_5)
        Me.TabCondizioniVeicolo.Controls.Add(Me.txtNote)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn_LatoPasseggero_4)
        Me.TabCondizioniVeicolo.Controls.Add(Me.Label15)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn_LatoPasseggero_3)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn_LatoPasseggero_2)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn_LatoPasseggero_1)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn_LatoGuida_6)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn_LatoGuida_5)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn_LatoGuida_4)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn_LatoGuida_3)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn_LatoGuida_2)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn5_Indietro_sx)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn5_Indietro_dx)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn4_Indietro)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn3_Indietro)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn2_Indietro)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn_LatoGuida_1)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn1_Indietro)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn5_Avanti_Dx)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn5_Avanti_Sx)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn4_Avanti)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn3_Avanti)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn2_Avanti)
        Me.TabCondizioniVeicolo.Controls.Add(Me.btn1_Avanti)
        Me.TabCondizioniVeicolo.Controls.Add(Me.Panel10)
        Me.TabCondizioniVeicolo.Controls.Add(Me.Panel9)
        Me.TabCondizioniVeicolo.Controls.Add(Me.Panel8)
        Me.TabCondizioniVeicolo.Controls.Add(Me.Panel7)
        Me.TabCondizioniVeicolo.Controls.Add(Me.PictureBox4)
        Me.TabCondizioniVeicolo.Controls.Add(Me.PictureBox2)
        Me.TabCondizioniVeicolo.Controls.Add(Me.PictureBox1)
        Me.TabCondizioniVeicolo.Controls.Add(Me.PictureBox3)
        Me.TabCondizioniVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabCondizioniVeicolo.Location = New System.Drawing.Point(4, 22)
        Me.TabCondizioniVeicolo.Name = "TabCondizioniVeicolo"
        Me.TabCondizioniVeicolo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCondizioniVeicolo.Size = New System.Drawing.Size(909, 606)
        Me.TabCondizioniVeicolo.TabIndex = 4
        Me.TabCondizioniVeicolo.Text = "CONDIZIONI VEICOLO"
        '
        'btn_LatoPasseggero_6
        '
        Me.btn_LatoPasseggero_6.BackColor = System.Drawing.Color.Yellow
        Me.btn_LatoPasseggero_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LatoPasseggero_6.Location = New System.Drawing.Point(736, 260)
        Me.btn_LatoPasseggero_6.Name = "btn_LatoPasseggero_6"
        Me.btn_LatoPasseggero_6.Size = New System.Drawing.Size(20, 20)
        Me.btn_LatoPasseggero_6.TabIndex = 57
        Me.btn_LatoPasseggero_6.Text = "6"
        Me.btn_LatoPasseggero_6.UseVisualStyleBackColor = False
        '
        'btn_LatoPasseggero_5
        '
        Me.btn_LatoPasseggero_5.BackColor = System.Drawing.Color.Yellow
        Me.btn_LatoPasseggero_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LatoPasseggero_5.Location = New System.Drawing.Point(847, 298)
        Me.btn_LatoPasseggero_5.Name = "btn_LatoPasseggero_5"
        Me.btn_LatoPasseggero_5.Size = New System.Drawing.Size(20, 20)
        Me.btn_LatoPasseggero_5.TabIndex = 56
        Me.btn_LatoPasseggero_5.Text = "5"
        Me.btn_LatoPasseggero_5.UseVisualStyleBackColor = False
        '
        'txtNote
        '
        Me.txtNote.AcceptsReturn = True
        Me.txtNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Location = New System.Drawing.Point(45, 534)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(857, 64)
        Me.txtNote.TabIndex = 28
        '
        'btn_LatoPasseggero_4
        '
        Me.btn_LatoPasseggero_4.BackColor = System.Drawing.Color.Yellow
        Me.btn_LatoPasseggero_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LatoPasseggero_4.Location = New System.Drawing.Point(826, 343)
        Me.btn_LatoPasseggero_4.Name = "btn_LatoPasseggero_4"
        Me.btn_LatoPasseggero_4.Size = New System.Drawing.Size(20, 20)
        Me.btn_LatoPasseggero_4.TabIndex = 55
        Me.btn_LatoPasseggero_4.Text = "4"
        Me.btn_LatoPasseggero_4.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 534)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 17)
        Me.Label15.TabIndex = 179
        Me.Label15.Text = "NOTE"
        '
        'btn_LatoPasseggero_3
        '
        Me.btn_LatoPasseggero_3.BackColor = System.Drawing.Color.Yellow
        Me.btn_LatoPasseggero_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LatoPasseggero_3.Location = New System.Drawing.Point(736, 298)
        Me.btn_LatoPasseggero_3.Name = "btn_LatoPasseggero_3"
        Me.btn_LatoPasseggero_3.Size = New System.Drawing.Size(20, 20)
        Me.btn_LatoPasseggero_3.TabIndex = 54
        Me.btn_LatoPasseggero_3.Text = "3"
        Me.btn_LatoPasseggero_3.UseVisualStyleBackColor = False
        '
        'btn_LatoPasseggero_2
        '
        Me.btn_LatoPasseggero_2.BackColor = System.Drawing.Color.Yellow
        Me.btn_LatoPasseggero_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LatoPasseggero_2.Location = New System.Drawing.Point(629, 298)
        Me.btn_LatoPasseggero_2.Name = "btn_LatoPasseggero_2"
        Me.btn_LatoPasseggero_2.Size = New System.Drawing.Size(20, 20)
        Me.btn_LatoPasseggero_2.TabIndex = 53
        Me.btn_LatoPasseggero_2.Text = "2"
        Me.btn_LatoPasseggero_2.UseVisualStyleBackColor = False
        '
        'btn_LatoPasseggero_1
        '
        Me.btn_LatoPasseggero_1.BackColor = System.Drawing.Color.Yellow
        Me.btn_LatoPasseggero_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LatoPasseggero_1.Location = New System.Drawing.Point(504, 283)
        Me.btn_LatoPasseggero_1.Name = "btn_LatoPasseggero_1"
        Me.btn_LatoPasseggero_1.Size = New System.Drawing.Size(20, 20)
        Me.btn_LatoPasseggero_1.TabIndex = 52
        Me.btn_LatoPasseggero_1.Text = "1"
        Me.btn_LatoPasseggero_1.UseVisualStyleBackColor = False
        '
        'btn_LatoGuida_6
        '
        Me.btn_LatoGuida_6.BackColor = System.Drawing.Color.Yellow
        Me.btn_LatoGuida_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LatoGuida_6.Location = New System.Drawing.Point(276, 218)
        Me.btn_LatoGuida_6.Name = "btn_LatoGuida_6"
        Me.btn_LatoGuida_6.Size = New System.Drawing.Size(20, 20)
        Me.btn_LatoGuida_6.TabIndex = 51
        Me.btn_LatoGuida_6.Text = "6"
        Me.btn_LatoGuida_6.UseVisualStyleBackColor = False
        '
        'btn_LatoGuida_5
        '
        Me.btn_LatoGuida_5.BackColor = System.Drawing.Color.Yellow
        Me.btn_LatoGuida_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LatoGuida_5.Location = New System.Drawing.Point(338, 240)
        Me.btn_LatoGuida_5.Name = "btn_LatoGuida_5"
        Me.btn_LatoGuida_5.Size = New System.Drawing.Size(20, 20)
        Me.btn_LatoGuida_5.TabIndex = 50
        Me.btn_LatoGuida_5.Text = "5"
        Me.btn_LatoGuida_5.UseVisualStyleBackColor = False
        '
        'btn_LatoGuida_4
        '
        Me.btn_LatoGuida_4.BackColor = System.Drawing.Color.Yellow
        Me.btn_LatoGuida_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LatoGuida_4.Location = New System.Drawing.Point(390, 283)
        Me.btn_LatoGuida_4.Name = "btn_LatoGuida_4"
        Me.btn_LatoGuida_4.Size = New System.Drawing.Size(20, 20)
    End Sub

End Class
