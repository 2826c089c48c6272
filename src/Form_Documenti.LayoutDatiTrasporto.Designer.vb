Partial Class Form_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtRagSocProprietario.Size = New System.Drawing.Size(293, 21)
        Me.txtRagSocProprietario.TabIndex = 22
        Me.txtRagSocProprietario.Text = "Come destinatario documento"
        '
        'txtProvProprietario
        '
        Me.txtProvProprietario.AcceptsReturn = True
        Me.txtProvProprietario.AcceptsTab = True
        Me.txtProvProprietario.BackColor = System.Drawing.Color.AliceBlue
        Me.txtProvProprietario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvProprietario.Location = New System.Drawing.Point(889, 114)
        Me.txtProvProprietario.Name = "txtProvProprietario"
        Me.txtProvProprietario.Size = New System.Drawing.Size(45, 21)
        Me.txtProvProprietario.TabIndex = 26
        Me.txtProvProprietario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(23, 116)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(105, 13)
        Me.Label90.TabIndex = 842
        Me.Label90.Text = "Proprietario Merce:"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtIndirizzoCaricatore
        '
        Me.txtIndirizzoCaricatore.BackColor = System.Drawing.Color.AliceBlue
        Me.txtIndirizzoCaricatore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndirizzoCaricatore.Location = New System.Drawing.Point(431, 59)
        Me.txtIndirizzoCaricatore.Name = "txtIndirizzoCaricatore"
        Me.txtIndirizzoCaricatore.Size = New System.Drawing.Size(242, 22)
        Me.txtIndirizzoCaricatore.TabIndex = 16
        '
        'txtComuneCaricatore
        '
        Me.txtComuneCaricatore.BackColor = System.Drawing.Color.AliceBlue
        Me.txtComuneCaricatore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComuneCaricatore.Location = New System.Drawing.Point(674, 59)
        Me.txtComuneCaricatore.Name = "txtComuneCaricatore"
        Me.txtComuneCaricatore.Size = New System.Drawing.Size(162, 22)
        Me.txtComuneCaricatore.TabIndex = 17
        '
        'btnCaricatore
        '
        Me.btnCaricatore.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCaricatore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCaricatore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCaricatore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCaricatore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCaricatore.Image = My.Resources.Resources.w10_search_25px
        Me.btnCaricatore.Location = New System.Drawing.Point(937, 57)
        Me.btnCaricatore.Name = "btnCaricatore"
        Me.btnCaricatore.Size = New System.Drawing.Size(30, 30)
        Me.btnCaricatore.TabIndex = 841
        Me.btnCaricatore.TabStop = False
        Me.btnCaricatore.UseVisualStyleBackColor = False
        '
        'txtCapCaricatore
        '
        Me.txtCapCaricatore.AcceptsReturn = True
        Me.txtCapCaricatore.AcceptsTab = True
        Me.txtCapCaricatore.BackColor = System.Drawing.Color.AliceBlue
        Me.txtCapCaricatore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapCaricatore.Location = New System.Drawing.Point(837, 59)
        Me.txtCapCaricatore.MaxLength = 5
        Me.txtCapCaricatore.Name = "txtCapCaricatore"
        Me.txtCapCaricatore.Size = New System.Drawing.Size(50, 22)
        Me.txtCapCaricatore.TabIndex = 18
        '
        'txtRagSocCaricatore
        '
        Me.txtRagSocCaricatore.BackColor = System.Drawing.Color.AliceBlue
        Me.txtRagSocCaricatore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRagSocCaricatore.Location = New System.Drawing.Point(136, 59)
        Me.txtRagSocCaricatore.Name = "txtRagSocCaricatore"
        Me.txtRagSocCaricatore.Size = New System.Drawing.Size(293, 22)
        Me.txtRagSocCaricatore.TabIndex = 15
        Me.txtRagSocCaricatore.Text = "Come intestatario documento"
        '
        'txtProvCaricatore
        '
        Me.txtProvCaricatore.AcceptsReturn = True
        Me.txtProvCaricatore.AcceptsTab = True
        Me.txtProvCaricatore.BackColor = System.Drawing.Color.AliceBlue
        Me.txtProvCaricatore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvCaricatore.Location = New System.Drawing.Point(890, 59)
        Me.txtProvCaricatore.Name = "txtProvCaricatore"
        Me.txtProvCaricatore.Size = New System.Drawing.Size(45, 22)
        Me.txtProvCaricatore.TabIndex = 19
        Me.txtProvCaricatore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(62, 62)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(62, 13)
        Me.Label84.TabIndex = 840
        Me.Label84.Text = "Caricatore:"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtIndirizzoCommittente
        '
        Me.txtIndirizzoCommittente.BackColor = System.Drawing.Color.AliceBlue
        Me.txtIndirizzoCommittente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndirizzoCommittente.Location = New System.Drawing.Point(431, 5)
        Me.txtIndirizzoCommittente.Name = "txtIndirizzoCommittente"
        Me.txtIndirizzoCommittente.Size = New System.Drawing.Size(242, 22)
        Me.txtIndirizzoCommittente.TabIndex = 9
        '
        'txtCOmuneCommittente
        '
        Me.txtCOmuneCommittente.BackColor = System.Drawing.Color.AliceBlue
        Me.txtCOmuneCommittente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOmuneCommittente.Location = New System.Drawing.Point(674, 5)
        Me.txtCOmuneCommittente.Name = "txtCOmuneCommittente"
        Me.txtCOmuneCommittente.Size = New System.Drawing.Size(162, 22)
        Me.txtCOmuneCommittente.TabIndex = 10
        '
        'btnCommittente
        '
        Me.btnCommittente.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCommittente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCommittente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCommittente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCommittente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCommittente.Image = My.Resources.Resources.w10_search_25px
        Me.btnCommittente.Location = New System.Drawing.Point(937, 1)
        Me.btnCommittente.Name = "btnCommittente"
        Me.btnCommittente.Size = New System.Drawing.Size(30, 30)
        Me.btnCommittente.TabIndex = 839
        Me.btnCommittente.TabStop = False
        Me.btnCommittente.UseVisualStyleBackColor = False
        '
        'txtCapCommittente
        '
        Me.txtCapCommittente.AcceptsReturn = True
        Me.txtCapCommittente.AcceptsTab = True
        Me.txtCapCommittente.BackColor = System.Drawing.Color.AliceBlue
        Me.txtCapCommittente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapCommittente.Location = New System.Drawing.Point(837, 5)
        Me.txtCapCommittente.MaxLength = 5
        Me.txtCapCommittente.Name = "txtCapCommittente"
        Me.txtCapCommittente.Size = New System.Drawing.Size(50, 22)
        Me.txtCapCommittente.TabIndex = 11
        '
        'txtRagSocCommittente
        '
        Me.txtRagSocCommittente.BackColor = System.Drawing.Color.AliceBlue
        Me.txtRagSocCommittente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRagSocCommittente.Location = New System.Drawing.Point(136, 5)
        Me.txtRagSocCommittente.Name = "txtRagSocCommittente"
        Me.txtRagSocCommittente.Size = New System.Drawing.Size(293, 22)
        Me.txtRagSocCommittente.TabIndex = 8
        Me.txtRagSocCommittente.Text = "Come intestatario documento"
        '
        'txtProvCommittente
        '
        Me.txtProvCommittente.AcceptsReturn = True
        Me.txtProvCommittente.AcceptsTab = True
        Me.txtProvCommittente.BackColor = System.Drawing.Color.AliceBlue
        Me.txtProvCommittente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvCommittente.Location = New System.Drawing.Point(889, 5)
        Me.txtProvCommittente.Name = "txtProvCommittente"
        Me.txtProvCommittente.Size = New System.Drawing.Size(45, 22)
        Me.txtProvCommittente.TabIndex = 12
        Me.txtProvCommittente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(3, 171)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(123, 26)
        Me.Label59.TabIndex = 838
        Me.Label59.Text = "Dati del Compilatore / " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          Luogo di carico:"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(47, 6)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(76, 13)
        Me.Label35.TabIndex = 837
        Me.Label35.Text = "Committente:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtVettore
        '
        Me.txtVettore.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVettore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVettore.Location = New System.Drawing.Point(136, 30)
        Me.txtVettore.Name = "txtVettore"
        Me.txtVettore.Size = New System.Drawing.Size(293, 22)
        Me.txtVettore.TabIndex = 1
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(80, 30)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 13)
        Me.Label34.TabIndex = 819
        Me.Label34.Text = "Vettore:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 21)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1061, 336)
        Me.ShapeContainer1.TabIndex = 880
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 27
        Me.LineShape1.X2 = 920
        Me.LineShape1.Y1 = 7
        Me.LineShape1.Y2 = 7
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox10.Controls.Add(Me.opzCalcolaColliAut)
        Me.GroupBox10.Controls.Add(Me.btnCalcolaNColli)
        Me.GroupBox10.Controls.Add(Me.btnCalcolaPeso)
        Me.GroupBox10.Controls.Add(Me.opzStampaSchedaTrasporto)
        Me.GroupBox10.Controls.Add(Me.btnOraAttuale)
        Me.GroupBox10.Controls.Add(Me.Label14)
        Me.GroupBox10.Controls.Add(Me.Label46)
        Me.GroupBox10.Controls.Add(Me.txtOraTrasporto)
        Me.GroupBox10.Controls.Add(Me.btnAMezzo)
        Me.GroupBox10.Controls.Add(Me.btnCausale)
        Me.GroupBox10.Controls.Add(Me.cmbAMezzo)
        Me.GroupBox10.Controls.Add(Me.Label24)
        Me.GroupBox10.Controls.Add(Me.btnAspetto)
        Me.GroupBox10.Controls.Add(Me.Label36)
        Me.GroupBox10.Controls.Add(Me.cmbCausale)
        Me.GroupBox10.Controls.Add(Me.Label27)
        Me.GroupBox10.Controls.Add(Me.dteInizioTrasporto)
        Me.GroupBox10.Controls.Add(Me.cmbAspetto)
        Me.GroupBox10.Controls.Add(Me.cmbPorto)
        Me.GroupBox10.Controls.Add(Me.Label30)
        Me.GroupBox10.Controls.Add(Me.btnPorto)
        Me.GroupBox10.Controls.Add(Me.Label32)
        Me.GroupBox10.Controls.Add(Me.txtPeso)
        Me.GroupBox10.Controls.Add(Me.Label31)
        Me.GroupBox10.Controls.Add(Me.txtNumColli)
        Me.GroupBox10.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox10.Location = New System.Drawing.Point(9, 5)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(1067, 111)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Informazioni Spedizione"
        '
        'opzCalcolaColliAut
        '
        Me.opzCalcolaColliAut.AutoSize = True
        Me.opzCalcolaColliAut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCalcolaColliAut.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzCalcolaColliAut.Location = New System.Drawing.Point(779, 72)
        Me.opzCalcolaColliAut.Name = "opzCalcolaColliAut"
        Me.opzCalcolaColliAut.Size = New System.Drawing.Size(179, 17)
        Me.opzCalcolaColliAut.TabIndex = 825
        Me.opzCalcolaColliAut.Text = "Calcola colli automaticamente"
        Me.opzCalcolaColliAut.UseVisualStyleBackColor = True
        '
        'btnCalcolaNColli
        '
        Me.btnCalcolaNColli.AutoSize = True
        Me.btnCalcolaNColli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcolaNColli.Location = New System.Drawing.Point(625, 67)
        Me.btnCalcolaNColli.Name = "btnCalcolaNColli"
        Me.btnCalcolaNColli.Size = New System.Drawing.Size(44, 13)
        Me.btnCalcolaNColli.TabIndex = 822
        Me.btnCalcolaNColli.TabStop = True
        Me.btnCalcolaNColli.Text = "Calcola"
        Me.btnCalcolaNColli.Visible = False
        '
        'btnCalcolaPeso
        '
        Me.btnCalcolaPeso.AutoSize = True
        Me.btnCalcolaPeso.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcolaPeso.Location = New System.Drawing.Point(731, 67)
        Me.btnCalcolaPeso.Name = "btnCalcolaPeso"
        Me.btnCalcolaPeso.Size = New System.Drawing.Size(44, 13)
        Me.btnCalcolaPeso.TabIndex = 821
        Me.btnCalcolaPeso.TabStop = True
        Me.btnCalcolaPeso.Text = "Calcola"
        '
        'opzStampaSchedaTrasporto
        '
        Me.opzStampaSchedaTrasporto.AutoSize = True
        Me.opzStampaSchedaTrasporto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzStampaSchedaTrasporto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzStampaSchedaTrasporto.Location = New System.Drawing.Point(779, 91)
        Me.opzStampaSchedaTrasporto.Name = "opzStampaSchedaTrasporto"
        Me.opzStampaSchedaTrasporto.Size = New System.Drawing.Size(198, 17)
        Me.opzStampaSchedaTrasporto.TabIndex = 817
        Me.opzStampaSchedaTrasporto.Text = "Abilita e stampa scheda trasporto"
        Me.opzStampaSchedaTrasporto.UseVisualStyleBackColor = True
        '
        'btnOraAttuale
        '
        Me.btnOraAttuale.BackColor = System.Drawing.Color.GhostWhite
        Me.btnOraAttuale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOraAttuale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOraAttuale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOraAttuale.Image = My.Resources.Resources.w10_clock_settings_25px
        Me.btnOraAttuale.Location = New System.Drawing.Point(839, 37)
        Me.btnOraAttuale.Name = "btnOraAttuale"
        Me.btnOraAttuale.Size = New System.Drawing.Size(30, 30)
        Me.btnOraAttuale.TabIndex = 509
        Me.btnOraAttuale.TabStop = False
        Me.btnOraAttuale.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(19, 65)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 15)
        Me.Label14.TabIndex = 508
        Me.Label14.Text = "Porto"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(754, 26)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(26, 13)
        Me.Label46.TabIndex = 501
        Me.Label46.Text = "Ora"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtOraTrasporto
        '
        Me.txtOraTrasporto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOraTrasporto.Location = New System.Drawing.Point(750, 41)
        Me.txtOraTrasporto.Name = "txtOraTrasporto"
        Me.txtOraTrasporto.Size = New System.Drawing.Size(87, 22)
        Me.txtOraTrasporto.TabIndex = 488
        '
        'btnAMezzo
        '
        Me.btnAMezzo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAMezzo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAMezzo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAMezzo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAMezzo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAMezzo.Image = My.Resources.Resources.w10_search_25px
        Me.btnAMezzo.Location = New System.Drawing.Point(232, 34)
        Me.btnAMezzo.Name = "btnAMezzo"
        Me.btnAMezzo.Size = New System.Drawing.Size(30, 30)
        Me.btnAMezzo.TabIndex = 502
        Me.btnAMezzo.TabStop = False
        Me.btnAMezzo.UseVisualStyleBackColor = False
        '
        'btnCausale
        '
        Me.btnCausale.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCausale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCausale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCausale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCausale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCausale.Image = My.Resources.Resources.w10_search_25px
        Me.btnCausale.Location = New System.Drawing.Point(521, 34)
        Me.btnCausale.Name = "btnCausale"
        Me.btnCausale.Size = New System.Drawing.Size(30, 30)
        Me.btnCausale.TabIndex = 503
        Me.btnCausale.TabStop = False
        Me.btnCausale.UseVisualStyleBackColor = False
        '
        'cmbAMezzo
        '
        Me.cmbAMezzo.DisplayMember = "Descrizione"
        Me.cmbAMezzo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAMezzo.FormattingEnabled = True
        Me.cmbAMezzo.Location = New System.Drawing.Point(18, 38)
        Me.cmbAMezzo.Name = "cmbAMezzo"
        Me.cmbAMezzo.Size = New System.Drawing.Size(211, 21)
        Me.cmbAMezzo.TabIndex = 485
        Me.cmbAMezzo.ValueMember = "IDAmezzo"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(19, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(117, 13)
        Me.Label24.TabIndex = 499
        Me.Label24.Text = "Spedizione a mezzo..."
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnAspetto
        '
        Me.btnAspetto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAspetto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAspetto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAspetto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAspetto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAspetto.Image = My.Resources.Resources.w10_search_25px
        Me.btnAspetto.Location = New System.Drawing.Point(521, 77)
        Me.btnAspetto.Name = "btnAspetto"
        Me.btnAspetto.Size = New System.Drawing.Size(30, 30)
        Me.btnAspetto.TabIndex = 506
        Me.btnAspetto.TabStop = False
        Me.btnAspetto.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(579, 24)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(116, 13)
        Me.Label36.TabIndex = 498
        Me.Label36.Text = "Data  inizio trasporto"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbCausale
        '
        Me.cmbCausale.DisplayMember = "CausaleTrasporto"
        Me.cmbCausale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCausale.FormattingEnabled = True
        Me.cmbCausale.Location = New System.Drawing.Point(306, 38)
        Me.cmbCausale.Name = "cmbCausale"
        Me.cmbCausale.Size = New System.Drawing.Size(212, 21)
        Me.cmbCausale.TabIndex = 486
        Me.cmbCausale.ValueMember = "IDCausale"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(304, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(98, 13)
        Me.Label27.TabIndex = 500
        Me.Label27.Text = "Causale Trasporto"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'dteInizioTrasporto
        '
        Me.dteInizioTrasporto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteInizioTrasporto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteInizioTrasporto.Location = New System.Drawing.Point(576, 41)
        Me.dteInizioTrasporto.Name = "dteInizioTrasporto"
        Me.dteInizioTrasporto.Size = New System.Drawing.Size(140, 22)
        Me.dteInizioTrasporto.TabIndex = 487
        '
        'cmbAspetto
        '
        Me.cmbAspetto.DisplayMember = "AspettoBeni"
        Me.cmbAspetto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAspetto.FormattingEnabled = True
        Me.cmbAspetto.Location = New System.Drawing.Point(307, 81)
        Me.cmbAspetto.Name = "cmbAspetto"
        Me.cmbAspetto.Size = New System.Drawing.Size(211, 21)
        Me.cmbAspetto.TabIndex = 491
        Me.cmbAspetto.ValueMember = "IDAspettoBeni"
        '
        'cmbPorto
        '
        Me.cmbPorto.DisplayMember = "Descrizione"
        Me.cmbPorto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPorto.FormattingEnabled = True
        Me.cmbPorto.Location = New System.Drawing.Point(18, 81)
        Me.cmbPorto.Name = "cmbPorto"
        Me.cmbPorto.Size = New System.Drawing.Size(211, 21)
        Me.cmbPorto.TabIndex = 489
        Me.cmbPorto.ValueMember = "IDPorto"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(304, 65)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 13)
        Me.Label30.TabIndex = 494
        Me.Label30.Text = "Aspetto colli..."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnPorto
        '
        Me.btnPorto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPorto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPorto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPorto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPorto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPorto.Image = My.Resources.Resources.w10_search_25px
        Me.btnPorto.Location = New System.Drawing.Point(232, 77)
        Me.btnPorto.Name = "btnPorto"
        Me.btnPorto.Size = New System.Drawing.Size(30, 30)
        Me.btnPorto.TabIndex = 504
        Me.btnPorto.TabStop = False
        Me.btnPorto.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(687, 65)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(31, 13)
        Me.Label32.TabIndex = 496
        Me.Label32.Text = "Peso"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtPeso
        '
        Me.txtPeso.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeso.Location = New System.Drawing.Point(683, 81)
        Me.txtPeso.Name = "txtPeso"
        Me.txtPeso.Size = New System.Drawing.Size(87, 22)
        Me.txtPeso.TabIndex = 493
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(574, 65)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(44, 13)
        Me.Label31.TabIndex = 495
        Me.Label31.Text = "N. Colli"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtNumColli
        '
        Me.txtNumColli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumColli.Location = New System.Drawing.Point(574, 81)
        Me.txtNumColli.Name = "txtNumColli"
        Me.txtNumColli.Size = New System.Drawing.Size(93, 22)
        Me.txtNumColli.TabIndex = 492
        '
        'TabPageNote
        '
        Me.TabPageNote.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPageNote.Controls.Add(Me.GroupBox11)
        Me.TabPageNote.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNote.Name = "TabPageNote"
        Me.TabPageNote.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNote.Size = New System.Drawing.Size(1088, 489)
        Me.TabPageNote.TabIndex = 6
        Me.TabPageNote.Text = "Note / Voci Libere"
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox11.Controls.Add(Me.del_Libero3)
        Me.GroupBox11.Controls.Add(Me.txtLibero3)
        Me.GroupBox11.Controls.Add(Me.btnLibero3)
        Me.GroupBox11.Controls.Add(Me.Label136)
        Me.GroupBox11.Controls.Add(Me.del_Libero2)
        Me.GroupBox11.Controls.Add(Me.txtLibero2)
        Me.GroupBox11.Controls.Add(Me.btnLibero2)
        Me.GroupBox11.Controls.Add(Me.Label135)
        Me.GroupBox11.Controls.Add(Me.del_Libero1)
        Me.GroupBox11.Controls.Add(Me.txtLibero1)
        Me.GroupBox11.Controls.Add(Me.btnLibero1)
        Me.GroupBox11.Controls.Add(Me.Label134)
        Me.GroupBox11.Controls.Add(Me.del_noteFattV)
        Me.GroupBox11.Controls.Add(Me.del_piePagFattv)
        Me.GroupBox11.Controls.Add(Me.cmbNotePieDiPagina)
        Me.GroupBox11.Controls.Add(Me.btnNotePièDiPagina)
        Me.GroupBox11.Controls.Add(Me.Label16)
        Me.GroupBox11.Controls.Add(Me.Label17)
        Me.GroupBox11.Controls.Add(Me.btnNoteDoc)
        Me.GroupBox11.Controls.Add(Me.txtNoteGeneriche)
        Me.GroupBox11.Location = New System.Drawing.Point(15, 18)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(1056, 452)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Note e Voci LIbere"
        '
        'del_Libero3
        '
        Me.del_Libero3.AutoSize = True
        Me.del_Libero3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.del_Libero3.Location = New System.Drawing.Point(800, 343)
        Me.del_Libero3.Name = "del_Libero3"
        Me.del_Libero3.Size = New System.Drawing.Size(50, 13)
        Me.del_Libero3.TabIndex = 766
        Me.del_Libero3.TabStop = True
        Me.del_Libero3.Text = "Cancella"
        '
        'txtLibero3
        '
        Me.txtLibero3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLibero3.Location = New System.Drawing.Point(22, 360)
        Me.txtLibero3.Name = "txtLibero3"
        Me.txtLibero3.Size = New System.Drawing.Size(824, 22)
        Me.txtLibero3.TabIndex = 763
        '
        'btnLibero3
        '
        Me.btnLibero3.BackColor = System.Drawing.Color.GhostWhite
        Me.btnLibero3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLibero3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLibero3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLibero3.Image = My.Resources.Resources.w10_search_25px
        Me.btnLibero3.Location = New System.Drawing.Point(850, 353)
        Me.btnLibero3.Name = "btnLibero3"
        Me.btnLibero3.Size = New System.Drawing.Size(30, 30)
        Me.btnLibero3.TabIndex = 765
        Me.btnLibero3.TabStop = False
        Me.btnLibero3.UseVisualStyleBackColor = False
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.Location = New System.Drawing.Point(24, 344)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(87, 13)
        Me.Label136.TabIndex = 764
        Me.Label136.Text = "Campo LIbero 3"
        Me.Label136.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'del_Libero2
        '
        Me.del_Libero2.AutoSize = True
        Me.del_Libero2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.del_Libero2.Location = New System.Drawing.Point(798, 289)
        Me.del_Libero2.Name = "del_Libero2"
        Me.del_Libero2.Size = New System.Drawing.Size(50, 13)
        Me.del_Libero2.TabIndex = 762
        Me.del_Libero2.TabStop = True
        Me.del_Libero2.Text = "Cancella"
        '
        'txtLibero2
        '
        Me.txtLibero2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLibero2.Location = New System.Drawing.Point(22, 305)
        Me.txtLibero2.Name = "txtLibero2"
        Me.txtLibero2.Size = New System.Drawing.Size(824, 22)
        Me.txtLibero2.TabIndex = 759
        '
        'btnLibero2
        '
        Me.btnLibero2.BackColor = System.Drawing.Color.GhostWhite
        Me.btnLibero2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLibero2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLibero2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLibero2.Image = My.Resources.Resources.w10_search_25px
        Me.btnLibero2.Location = New System.Drawing.Point(850, 299)
        Me.btnLibero2.Name = "btnLibero2"
        Me.btnLibero2.Size = New System.Drawing.Size(30, 30)
        Me.btnLibero2.TabIndex = 761
        Me.btnLibero2.TabStop = False
        Me.btnLibero2.UseVisualStyleBackColor = False
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.Location = New System.Drawing.Point(22, 290)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(87, 13)
        Me.Label135.TabIndex = 760
        Me.Label135.Text = "Campo LIbero 2"
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'del_Libero1
        '
        Me.del_Libero1.AutoSize = True
        Me.del_Libero1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.del_Libero1.Location = New System.Drawing.Point(800, 234)
        Me.del_Libero1.Name = "del_Libero1"
        Me.del_Libero1.Size = New System.Drawing.Size(50, 13)
        Me.del_Libero1.TabIndex = 758
        Me.del_Libero1.TabStop = True
        Me.del_Libero1.Text = "Cancella"
        '
        'txtLibero1
        '
        Me.txtLibero1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLibero1.Location = New System.Drawing.Point(22, 250)
        Me.txtLibero1.Name = "txtLibero1"
        Me.txtLibero1.Size = New System.Drawing.Size(824, 22)
        Me.txtLibero1.TabIndex = 755
        '
        'btnLibero1
        '
        Me.btnLibero1.BackColor = System.Drawing.Color.GhostWhite
        Me.btnLibero1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLibero1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLibero1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLibero1.Image = My.Resources.Resources.w10_search_25px
        Me.btnLibero1.Location = New System.Drawing.Point(850, 242)
        Me.btnLibero1.Name = "btnLibero1"
        Me.btnLibero1.Size = New System.Drawing.Size(30, 30)
        Me.btnLibero1.TabIndex = 757
        Me.btnLibero1.TabStop = False
        Me.btnLibero1.UseVisualStyleBackColor = False
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.Location = New System.Drawing.Point(24, 233)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(87, 13)
        Me.Label134.TabIndex = 756
        Me.Label134.Text = "Campo LIbero 1"
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'del_noteFattV
        '
        Me.del_noteFattV.AutoSize = True
        Me.del_noteFattV.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.del_noteFattV.Location = New System.Drawing.Point(798, 23)
        Me.del_noteFattV.Name = "del_noteFattV"
        Me.del_noteFattV.Size = New System.Drawing.Size(50, 13)
        Me.del_noteFattV.TabIndex = 754
        Me.del_noteFattV.TabStop = True
        Me.del_noteFattV.Text = "Cancella"
        '
        'del_piePagFattv
        '
        Me.del_piePagFattv.AutoSize = True
        Me.del_piePagFattv.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.del_piePagFattv.Location = New System.Drawing.Point(798, 143)
        Me.del_piePagFattv.Name = "del_piePagFattv"
        Me.del_piePagFattv.Size = New System.Drawing.Size(50, 13)
        Me.del_piePagFattv.TabIndex = 753
        Me.del_piePagFattv.TabStop = True
        Me.del_piePagFattv.Text = "Cancella"
        '
        'cmbNotePieDiPagina
        '
        Me.cmbNotePieDiPagina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNotePieDiPagina.Location = New System.Drawing.Point(22, 159)
        Me.cmbNotePieDiPagina.Name = "cmbNotePieDiPagina"
        Me.cmbNotePieDiPagina.Size = New System.Drawing.Size(824, 22)
        Me.cmbNotePieDiPagina.TabIndex = 2
        '
        'btnNotePièDiPagina
        '
        Me.btnNotePièDiPagina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNotePièDiPagina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNotePièDiPagina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNotePièDiPagina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNotePièDiPagina.Image = My.Resources.Resources.w10_search_25px
        Me.btnNotePièDiPagina.Location = New System.Drawing.Point(850, 151)
        Me.btnNotePièDiPagina.Name = "btnNotePièDiPagina"
        Me.btnNotePièDiPagina.Size = New System.Drawing.Size(30, 30)
        Me.btnNotePièDiPagina.TabIndex = 494
        Me.btnNotePièDiPagina.TabStop = False
        Me.btnNotePièDiPagina.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(22, 142)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(176, 13)
        Me.Label16.TabIndex = 493
        Me.Label16.Text = "Inserimento Note a piè di pagina"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(21, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(154, 13)
        Me.Label17.TabIndex = 491
        Me.Label17.Text = "Inserimento Note aggiuntive"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnNoteDoc
        '
        Me.btnNoteDoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNoteDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNoteDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNoteDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNoteDoc.Image = My.Resources.Resources.w10_search_25px
        Me.btnNoteDoc.Location = New System.Drawing.Point(850, 39)
        Me.btnNoteDoc.Name = "btnNoteDoc"
        Me.btnNoteDoc.Size = New System.Drawing.Size(30, 30)
        Me.btnNoteDoc.TabIndex = 490
        Me.btnNoteDoc.TabStop = False
        Me.btnNoteDoc.UseVisualStyleBackColor = False
        '
        'txtNoteGeneriche
        '
        Me.txtNoteGeneriche.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoteGeneriche.Location = New System.Drawing.Point(22, 39)
        Me.txtNoteGeneriche.Multiline = True
        Me.txtNoteGeneriche.Name = "txtNoteGeneriche"
        Me.txtNoteGeneriche.Size = New System.Drawing.Size(824, 76)
        Me.txtNoteGeneriche.TabIndex = 1
        '
        'TabPageDocInclusi
        '
        Me.TabPageDocInclusi.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPageDocInclusi.Controls.Add(Me.Label4)
        Me.TabPageDocInclusi.Controls.Add(Me.GroupBox5)
        Me.TabPageDocInclusi.Controls.Add(Me.GroupBox4)
        Me.TabPageDocInclusi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TabPageDocInclusi.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDocInclusi.Name = "TabPageDocInclusi"
        Me.TabPageDocInclusi.Size = New System.Drawing.Size(1088, 489)
        Me.TabPageDocInclusi.TabIndex = 5
        Me.TabPageDocInclusi.Text = "Documenti Inclusi"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 21)
        Me.Label4.TabIndex = 510
        Me.Label4.Text = "Elenco Documenti"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox5.Controls.Add(Me.ToolStrip1)
        Me.GroupBox5.Controls.Add(Me.btnEscludiSelezionato)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(18, 407)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1053, 63)
        Me.GroupBox5.TabIndex = 509
        Me.GroupBox5.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripIncludiDoc})
        Me.ToolStrip1.Location = New System.Drawing.Point(7, 17)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(138, 37)
        Me.ToolStrip1.TabIndex = 512
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripIncludiDoc
        '
        Me.ToolStripIncludiDoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ToolStripIncludiDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ToolStripIncludiDoc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripIncludiDoc.DoubleClickEnabled = True
        Me.ToolStripIncludiDoc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuIncludiFattura, Me.MnuIncludiFatturaProforma, Me.MnuIncludiDDT, Me.MnuIncludiPrev, Me.MnuIncludiOrdine, Me.MnuIncludiOrdineAlFornitore, Me.MnuSkIntervento})
        Me.ToolStripIncludiDoc.ForeColor = System.Drawing.Color.Black
        Me.ToolStripIncludiDoc.Image = My.Resources.Resources.w10_AddAlDoc_min
        Me.ToolStripIncludiDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripIncludiDoc.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripIncludiDoc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripIncludiDoc.Name = "ToolStripIncludiDoc"
        Me.ToolStripIncludiDoc.Size = New System.Drawing.Size(135, 34)
        Me.ToolStripIncludiDoc.Text = "Includi Doc."
        Me.ToolStripIncludiDoc.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'MnuIncludiFattura
        '
        Me.MnuIncludiFattura.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MnuIncludiFattura.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MnuIncludiFattura.ForeColor = System.Drawing.Color.DarkBlue
        Me.MnuIncludiFattura.Name = "MnuIncludiFattura"
        Me.MnuIncludiFattura.Size = New System.Drawing.Size(208, 22)
        Me.MnuIncludiFattura.Text = "Fattura di Vendita"
        '
        'MnuIncludiFatturaProforma
        '
        Me.MnuIncludiFatturaProforma.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MnuIncludiFatturaProforma.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MnuIncludiFatturaProforma.ForeColor = System.Drawing.Color.DarkBlue
        Me.MnuIncludiFatturaProforma.Name = "MnuIncludiFatturaProforma"
        Me.MnuIncludiFatturaProforma.Size = New System.Drawing.Size(208, 22)
        Me.MnuIncludiFatturaProforma.Text = "Fattura Proforma"
        '
        'MnuIncludiDDT
        '
        Me.MnuIncludiDDT.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MnuIncludiDDT.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MnuIncludiDDT.ForeColor = System.Drawing.Color.DarkBlue
        Me.MnuIncludiDDT.Name = "MnuIncludiDDT"
        Me.MnuIncludiDDT.Size = New System.Drawing.Size(208, 22)
        Me.MnuIncludiDDT.Text = "Documento di Trasporto"
        '
        'MnuIncludiPrev
        '
        Me.MnuIncludiPrev.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MnuIncludiPrev.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MnuIncludiPrev.ForeColor = System.Drawing.Color.DarkBlue
        Me.MnuIncludiPrev.Name = "MnuIncludiPrev"
        Me.MnuIncludiPrev.Size = New System.Drawing.Size(208, 22)
        Me.MnuIncludiPrev.Text = "Preventivo Cliente"
        '
        'MnuIncludiOrdine
        '
        Me.MnuIncludiOrdine.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MnuIncludiOrdine.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MnuIncludiOrdine.ForeColor = System.Drawing.Color.DarkBlue
        Me.MnuIncludiOrdine.Name = "MnuIncludiOrdine"
        Me.MnuIncludiOrdine.Size = New System.Drawing.Size(208, 22)
        Me.MnuIncludiOrdine.Text = "Ordine Cliente"
        '
        'MnuIncludiOrdineAlFornitore
        '
        Me.MnuIncludiOrdineAlFornitore.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MnuIncludiOrdineAlFornitore.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MnuIncludiOrdineAlFornitore.ForeColor = System.Drawing.Color.DarkBlue
        Me.MnuIncludiOrdineAlFornitore.Name = "MnuIncludiOrdineAlFornitore"
        Me.MnuIncludiOrdineAlFornitore.Size = New System.Drawing.Size(208, 22)
        Me.MnuIncludiOrdineAlFornitore.Text = "Ordini Al Fornitore"
        '
        'MnuSkIntervento
        '
        Me.MnuSkIntervento.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MnuSkIntervento.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MnuSkIntervento.ForeColor = System.Drawing.Color.DarkBlue
        Me.MnuSkIntervento.Name = "MnuSkIntervento"
        Me.MnuSkIntervento.Size = New System.Drawing.Size(208, 22)
        Me.MnuSkIntervento.Text = "Scheda Intervento"
        '
        'btnEscludiSelezionato
        '
        Me.btnEscludiSelezionato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEscludiSelezionato.BackColor = System.Drawing.Color.White
        Me.btnEscludiSelezionato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEscludiSelezionato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEscludiSelezionato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEscludiSelezionato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEscludiSelezionato.ForeColor = System.Drawing.Color.Black
        Me.btnEscludiSelezionato.Image = My.Resources.Resources.w10_EscludiNelDoc_min
        Me.btnEscludiSelezionato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEscludiSelezionato.Location = New System.Drawing.Point(147, 17)
        Me.btnEscludiSelezionato.Name = "btnEscludiSelezionato"
        Me.btnEscludiSelezionato.Size = New System.Drawing.Size(129, 37)
        Me.btnEscludiSelezionato.TabIndex = 451
        Me.btnEscludiSelezionato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEscludiSelezionato.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox4.Controls.Add(Me.Panel10)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(18, 32)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1053, 357)
        Me.GroupBox4.TabIndex = 508
        Me.GroupBox4.TabStop = False
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.Controls.Add(Me.dgDocInclusi)
        Me.Panel10.Location = New System.Drawing.Point(9, 17)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1034, 334)
        Me.Panel10.TabIndex = 0
        '
        'dgDocInclusi
        '
        Me.dgDocInclusi.AllowUserToAddRows = False
        Me.dgDocInclusi.AllowUserToDeleteRows = False
        Me.dgDocInclusi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDocInclusi.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDocInclusi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDocInclusi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDRifDoc, Me.IDDocIncl, Me.IDTipoDocIncl, Me.RagioneSociale, Me.DescrizioneDocumento, Me.NumDocIncluso, Me.DataDocIncluso, Me.IDClienteDoc, Me.IDDoc, Me.IDTipoDoc, Me.ImportoIvato_, Me.Elimina})
        Me.dgDocInclusi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgDocInclusi.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgDocInclusi.Location = New System.Drawing.Point(0, 0)
        Me.dgDocInclusi.MultiSelect = False
        Me.dgDocInclusi.Name = "dgDocInclusi"
        Me.dgDocInclusi.ReadOnly = True
        Me.dgDocInclusi.RowHeadersVisible = False
        Me.dgDocInclusi.RowHeadersWidth = 4
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgDocInclusi.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDocInclusi.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgDocInclusi.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgDocInclusi.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgDocInclusi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDocInclusi.Size = New System.Drawing.Size(1034, 334)
        Me.dgDocInclusi.TabIndex = 482
        '
        'IDRifDoc
        '
        Me.IDRifDoc.HeaderText = "IDRifDoc"
        Me.IDRifDoc.Name = "IDRifDoc"
        Me.IDRifDoc.ReadOnly = True
        Me.IDRifDoc.Visible = False
        '
        'IDDocIncl
        '
        Me.IDDocIncl.HeaderText = "IDDocIncluso"
        Me.IDDocIncl.Name = "IDDocIncl"
        Me.IDDocIncl.ReadOnly = True
        Me.IDDocIncl.Visible = False
        '
        'IDTipoDocIncl
        '
        Me.IDTipoDocIncl.HeaderText = "IDTipoDocIncluso"
        Me.IDTipoDocIncl.Name = "IDTipoDocIncl"
        Me.IDTipoDocIncl.ReadOnly = True
        Me.IDTipoDocIncl.Visible = False
        '
        'RagioneSociale
        '
        Me.RagioneSociale.HeaderText = "Nominativo"
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.ReadOnly = True
        Me.RagioneSociale.Width = 300
        '
        'DescrizioneDocumento
        '
        Me.DescrizioneDocumento.HeaderText = "Descrizione Doc."
        Me.DescrizioneDocumento.Name = "DescrizioneDocumento"
        Me.DescrizioneDocumento.ReadOnly = True
        Me.DescrizioneDocumento.Width = 330
        '
        'NumDocIncluso
        '
        Me.NumDocIncluso.HeaderText = "N° Doc"
        Me.NumDocIncluso.Name = "NumDocIncluso"
        Me.NumDocIncluso.ReadOnly = True
        '
        'DataDocIncluso
        '
        Me.DataDocIncluso.HeaderText = "Data Doc."
        Me.DataDocIncluso.Name = "DataDocIncluso"
        Me.DataDocIncluso.ReadOnly = True
        '
        'IDClienteDoc
        '
        DataGridViewCellStyle2.NullValue = "0"
        Me.IDClienteDoc.DefaultCellStyle = DataGridViewCellStyle2
        Me.IDClienteDoc.HeaderText = "IDAnagrafica"
        Me.IDClienteDoc.Name = "IDClienteDoc"
        Me.IDClienteDoc.ReadOnly = True
        Me.IDClienteDoc.Visible = False
        '
        'IDDoc
        '
        Me.IDDoc.HeaderText = "IDDoc"
        Me.IDDoc.Name = "IDDoc"
        Me.IDDoc.ReadOnly = True
        Me.IDDoc.Visible = False
        '
        'IDTipoDoc
        '
        Me.IDTipoDoc.HeaderText = "IDTipoDoc"
        Me.IDTipoDoc.Name = "IDTipoDoc"
        Me.IDTipoDoc.ReadOnly = True
        Me.IDTipoDoc.Visible = False
        '
        'ImportoIvato_
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.ImportoIvato_.DefaultCellStyle = DataGridViewCellStyle3
        Me.ImportoIvato_.HeaderText = "Importo Ivato"
        Me.ImportoIvato_.Name = "ImportoIvato_"
        Me.ImportoIvato_.ReadOnly = True
        '
        'Elimina
        '
        Me.Elimina.HeaderText = "Elimina"
        Me.Elimina.Name = "Elimina"
        Me.Elimina.ReadOnly = True
        Me.Elimina.Text = "Elimina"
        Me.Elimina.ToolTipText = "Elimina"
        Me.Elimina.UseColumnTextForButtonValue = True
        '
        'TabPageProvvigioni
        '
        Me.TabPageProvvigioni.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPageProvvigioni.Controls.Add(Me.Panel11)
        Me.TabPageProvvigioni.Controls.Add(Me.Label99)
        Me.TabPageProvvigioni.Controls.Add(Me.Panel6)
        Me.TabPageProvvigioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TabPageProvvigioni.Location = New System.Drawing.Point(4, 22)
        Me.TabPageProvvigioni.Name = "TabPageProvvigioni"
        Me.TabPageProvvigioni.Size = New System.Drawing.Size(1088, 489)
        Me.TabPageProvvigioni.TabIndex = 4
        Me.TabPageProvvigioni.Text = "Provvigioni Agenti"
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.txtAgenteInModifica)
        Me.Panel11.Controls.Add(Me.txtIDAgente)
        Me.Panel11.Controls.Add(Me.lblAgente)
        Me.Panel11.Controls.Add(Me.btnAgente)
        Me.Panel11.Controls.Add(Me.lnk_AnnllaAgente)
        Me.Panel11.Location = New System.Drawing.Point(16, 32)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1055, 65)
        Me.Panel11.TabIndex = 705
        '
        'txtAgenteInModifica
        '
        Me.txtAgenteInModifica.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtAgenteInModifica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgenteInModifica.Location = New System.Drawing.Point(17, 29)
        Me.txtAgenteInModifica.Name = "txtAgenteInModifica"
        Me.txtAgenteInModifica.ReadOnly = True
        Me.txtAgenteInModifica.Size = New System.Drawing.Size(343, 22)
        Me.txtAgenteInModifica.TabIndex = 704
        '
        'txtIDAgente
        '
        Me.txtIDAgente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDAgente.Location = New System.Drawing.Point(259, 1)
        Me.txtIDAgente.Name = "txtIDAgente"
        Me.txtIDAgente.Size = New System.Drawing.Size(53, 22)
        Me.txtIDAgente.TabIndex = 587
        Me.txtIDAgente.Visible = False
        '
        'lblAgente
        '
        Me.lblAgente.AutoSize = True
        Me.lblAgente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgente.Location = New System.Drawing.Point(14, 13)
    End Sub

End Class
