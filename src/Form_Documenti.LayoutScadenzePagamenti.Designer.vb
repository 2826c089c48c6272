Partial Class Form_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblAgente.Name = "lblAgente"
        Me.lblAgente.Size = New System.Drawing.Size(44, 13)
        Me.lblAgente.TabIndex = 465
        Me.lblAgente.Text = "Agente"
        Me.lblAgente.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnAgente
        '
        Me.btnAgente.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAgente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAgente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAgente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAgente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgente.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnAgente.Location = New System.Drawing.Point(362, 25)
        Me.btnAgente.Name = "btnAgente"
        Me.btnAgente.Size = New System.Drawing.Size(32, 30)
        Me.btnAgente.TabIndex = 466
        Me.btnAgente.TabStop = False
        Me.btnAgente.UseVisualStyleBackColor = False
        '
        'lnk_AnnllaAgente
        '
        Me.lnk_AnnllaAgente.AutoSize = True
        Me.lnk_AnnllaAgente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnk_AnnllaAgente.Location = New System.Drawing.Point(309, 12)
        Me.lnk_AnnllaAgente.Name = "lnk_AnnllaAgente"
        Me.lnk_AnnllaAgente.Size = New System.Drawing.Size(47, 13)
        Me.lnk_AnnllaAgente.TabIndex = 586
        Me.lnk_AnnllaAgente.TabStop = True
        Me.lnk_AnnllaAgente.Text = "Annulla"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(17, 8)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(152, 21)
        Me.Label99.TabIndex = 511
        Me.Label99.Text = "Provvigioni agenti"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.btnCalcolaProvv)
        Me.Panel6.Controls.Add(Me.txtTotProvvPercArticoli)
        Me.Panel6.Controls.Add(Me.Label45)
        Me.Panel6.Controls.Add(Me.txtDataLiquidazione)
        Me.Panel6.Controls.Add(Me.dteDataLiquidazione)
        Me.Panel6.Controls.Add(Me.opzLiquidata)
        Me.Panel6.Controls.Add(Me.lblDataLiquidazione)
        Me.Panel6.Controls.Add(Me.Label44)
        Me.Panel6.Controls.Add(Me.txtTotProvvPercAgente)
        Me.Panel6.Controls.Add(Me.Label47)
        Me.Panel6.Controls.Add(Me.Label42)
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Controls.Add(Me.Label39)
        Me.Panel6.Controls.Add(Me.txtTotImpDocumento)
        Me.Panel6.Controls.Add(Me.Label40)
        Me.Panel6.Controls.Add(Me.txtPercProvvAgente)
        Me.Panel6.Location = New System.Drawing.Point(16, 102)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1055, 371)
        Me.Panel6.TabIndex = 463
        '
        'btnCalcolaProvv
        '
        Me.btnCalcolaProvv.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCalcolaProvv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalcolaProvv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalcolaProvv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalcolaProvv.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcolaProvv.ForeColor = System.Drawing.Color.Black
        Me.btnCalcolaProvv.Image = Global.ObveVik.My.Resources.Resources.w10_estimates_32px
        Me.btnCalcolaProvv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCalcolaProvv.Location = New System.Drawing.Point(507, 195)
        Me.btnCalcolaProvv.Name = "btnCalcolaProvv"
        Me.btnCalcolaProvv.Size = New System.Drawing.Size(110, 40)
        Me.btnCalcolaProvv.TabIndex = 466
        Me.btnCalcolaProvv.Text = "Calcola Provvigioni"
        Me.btnCalcolaProvv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCalcolaProvv.UseVisualStyleBackColor = False
        '
        'txtTotProvvPercArticoli
        '
        Me.txtTotProvvPercArticoli.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotProvvPercArticoli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotProvvPercArticoli.Location = New System.Drawing.Point(305, 134)
        Me.txtTotProvvPercArticoli.Name = "txtTotProvvPercArticoli"
        Me.txtTotProvvPercArticoli.ReadOnly = True
        Me.txtTotProvvPercArticoli.Size = New System.Drawing.Size(165, 22)
        Me.txtTotProvvPercArticoli.TabIndex = 465
        Me.txtTotProvvPercArticoli.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(302, 115)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(128, 13)
        Me.Label45.TabIndex = 464
        Me.Label45.Text = "Tot. Provvigione Dovuta"
        '
        'txtDataLiquidazione
        '
        Me.txtDataLiquidazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDataLiquidazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataLiquidazione.Location = New System.Drawing.Point(460, 44)
        Me.txtDataLiquidazione.Name = "txtDataLiquidazione"
        Me.txtDataLiquidazione.ReadOnly = True
        Me.txtDataLiquidazione.Size = New System.Drawing.Size(149, 22)
        Me.txtDataLiquidazione.TabIndex = 463
        '
        'dteDataLiquidazione
        '
        Me.dteDataLiquidazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dteDataLiquidazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataLiquidazione.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataLiquidazione.Location = New System.Drawing.Point(610, 44)
        Me.dteDataLiquidazione.Name = "dteDataLiquidazione"
        Me.dteDataLiquidazione.Size = New System.Drawing.Size(19, 22)
        Me.dteDataLiquidazione.TabIndex = 462
        '
        'opzLiquidata
        '
        Me.opzLiquidata.AutoSize = True
        Me.opzLiquidata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzLiquidata.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzLiquidata.Location = New System.Drawing.Point(389, 49)
        Me.opzLiquidata.Name = "opzLiquidata"
        Me.opzLiquidata.Size = New System.Drawing.Size(15, 14)
        Me.opzLiquidata.TabIndex = 461
        Me.opzLiquidata.UseVisualStyleBackColor = True
        '
        'lblDataLiquidazione
        '
        Me.lblDataLiquidazione.AutoSize = True
        Me.lblDataLiquidazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataLiquidazione.Location = New System.Drawing.Point(478, 26)
        Me.lblDataLiquidazione.Name = "lblDataLiquidazione"
        Me.lblDataLiquidazione.Size = New System.Drawing.Size(100, 13)
        Me.lblDataLiquidazione.TabIndex = 460
        Me.lblDataLiquidazione.Text = "Data Liquidazione"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(367, 26)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(55, 13)
        Me.Label44.TabIndex = 459
        Me.Label44.Text = "Liquidata"
        '
        'txtTotProvvPercAgente
        '
        Me.txtTotProvvPercAgente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotProvvPercAgente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotProvvPercAgente.Location = New System.Drawing.Point(305, 207)
        Me.txtTotProvvPercAgente.Name = "txtTotProvvPercAgente"
        Me.txtTotProvvPercAgente.ReadOnly = True
        Me.txtTotProvvPercAgente.Size = New System.Drawing.Size(165, 22)
        Me.txtTotProvvPercAgente.TabIndex = 457
        Me.txtTotProvvPercAgente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(46, 139)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(225, 13)
        Me.Label47.TabIndex = 458
        Me.Label47.Text = "Calcolo Provvigione su Percentuale Articoli"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(45, 208)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(226, 13)
        Me.Label42.TabIndex = 458
        Me.Label42.Text = "Calcolo Provvigione su Percentuale Agente"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(13, 25)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(79, 13)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "% Provvigione"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(146, 26)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(146, 13)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "Tot. Imponibile Documento"
        '
        'txtTotImpDocumento
        '
        Me.txtTotImpDocumento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotImpDocumento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotImpDocumento.Location = New System.Drawing.Point(149, 45)
        Me.txtTotImpDocumento.Name = "txtTotImpDocumento"
        Me.txtTotImpDocumento.ReadOnly = True
        Me.txtTotImpDocumento.Size = New System.Drawing.Size(165, 22)
        Me.txtTotImpDocumento.TabIndex = 456
        Me.txtTotImpDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(302, 188)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(128, 13)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "Tot. Provvigione Dovuta"
        '
        'txtPercProvvAgente
        '
        Me.txtPercProvvAgente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercProvvAgente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercProvvAgente.Location = New System.Drawing.Point(16, 44)
        Me.txtPercProvvAgente.Name = "txtPercProvvAgente"
        Me.txtPercProvvAgente.ReadOnly = True
        Me.txtPercProvvAgente.Size = New System.Drawing.Size(87, 22)
        Me.txtPercProvvAgente.TabIndex = 455
        Me.txtPercProvvAgente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPageScadenzePag
        '
        Me.TabPageScadenzePag.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPageScadenzePag.Controls.Add(Me.panelInsScadenzeEPagamenti)
        Me.TabPageScadenzePag.Controls.Add(Me.Panel9)
        Me.TabPageScadenzePag.Controls.Add(Me.PanTotaliRate)
        Me.TabPageScadenzePag.Controls.Add(Me.panelScadenze)
        Me.TabPageScadenzePag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TabPageScadenzePag.Location = New System.Drawing.Point(4, 22)
        Me.TabPageScadenzePag.Name = "TabPageScadenzePag"
        Me.TabPageScadenzePag.Size = New System.Drawing.Size(1088, 489)
        Me.TabPageScadenzePag.TabIndex = 3
        Me.TabPageScadenzePag.Text = "Scadenze Pagamenti"
        '
        'panelInsScadenzeEPagamenti
        '
        Me.panelInsScadenzeEPagamenti.BackColor = System.Drawing.SystemColors.ControlLight
        Me.panelInsScadenzeEPagamenti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.chkFattEmessa)
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.Label88)
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.lblFatturaEmessa)
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.btnAggiungiPagamento)
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.BtnFatturaEmessa)
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.btnModificaPagamento)
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.opzStampaPagamentiAggiornati)
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.btnEliminaPagamento)
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.opzStampaPagPrimaRegistrazione)
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.btnAcconto)
        Me.panelInsScadenzeEPagamenti.Location = New System.Drawing.Point(451, 5)
        Me.panelInsScadenzeEPagamenti.Name = "panelInsScadenzeEPagamenti"
        Me.panelInsScadenzeEPagamenti.Size = New System.Drawing.Size(630, 110)
        Me.panelInsScadenzeEPagamenti.TabIndex = 483
        '
        'chkFattEmessa
        '
        Me.chkFattEmessa.AutoSize = True
        Me.chkFattEmessa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFattEmessa.Location = New System.Drawing.Point(442, 84)
        Me.chkFattEmessa.Name = "chkFattEmessa"
        Me.chkFattEmessa.Size = New System.Drawing.Size(15, 14)
        Me.chkFattEmessa.TabIndex = 711
        Me.chkFattEmessa.UseVisualStyleBackColor = True
        Me.chkFattEmessa.Visible = False
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(3, 2)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(220, 13)
        Me.Label88.TabIndex = 0
        Me.Label88.Text = "Inserimento libero scadenze e pagamenti"
        '
        'lblFatturaEmessa
        '
        Me.lblFatturaEmessa.AutoSize = True
        Me.lblFatturaEmessa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblFatturaEmessa.Location = New System.Drawing.Point(439, 61)
        Me.lblFatturaEmessa.Name = "lblFatturaEmessa"
        Me.lblFatturaEmessa.Size = New System.Drawing.Size(80, 13)
        Me.lblFatturaEmessa.TabIndex = 710
        Me.lblFatturaEmessa.Text = "Fattura Emessa"
        '
        'btnAggiungiPagamento
        '
        Me.btnAggiungiPagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAggiungiPagamento.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiungiPagamento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAggiungiPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiungiPagamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungiPagamento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiungiPagamento.ForeColor = System.Drawing.Color.Black
        Me.btnAggiungiPagamento.Image = Global.ObveVik.My.Resources.Resources.w10_time_limit_32px
        Me.btnAggiungiPagamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAggiungiPagamento.Location = New System.Drawing.Point(151, 20)
        Me.btnAggiungiPagamento.Name = "btnAggiungiPagamento"
        Me.btnAggiungiPagamento.Size = New System.Drawing.Size(120, 40)
        Me.btnAggiungiPagamento.TabIndex = 449
        Me.btnAggiungiPagamento.Text = "Aggiungi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Scadenza"
        Me.btnAggiungiPagamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiungiPagamento.UseVisualStyleBackColor = False
        '
        'BtnFatturaEmessa
        '
        Me.BtnFatturaEmessa.BackColor = System.Drawing.Color.White
        Me.BtnFatturaEmessa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnFatturaEmessa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnFatturaEmessa.Image = Global.ObveVik.My.Resources.Resources.img_SelectFalse
        Me.BtnFatturaEmessa.Location = New System.Drawing.Point(466, 76)
        Me.BtnFatturaEmessa.Name = "BtnFatturaEmessa"
        Me.BtnFatturaEmessa.Size = New System.Drawing.Size(30, 30)
        Me.BtnFatturaEmessa.TabIndex = 709
        Me.BtnFatturaEmessa.UseVisualStyleBackColor = False
        Me.BtnFatturaEmessa.Visible = False
        '
        'btnModificaPagamento
        '
        Me.btnModificaPagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnModificaPagamento.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModificaPagamento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModificaPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModificaPagamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModificaPagamento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModificaPagamento.ForeColor = System.Drawing.Color.Black
        Me.btnModificaPagamento.Image = Global.ObveVik.My.Resources.Resources.w10_edit_property_32px
        Me.btnModificaPagamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModificaPagamento.Location = New System.Drawing.Point(271, 20)
        Me.btnModificaPagamento.Name = "btnModificaPagamento"
        Me.btnModificaPagamento.Size = New System.Drawing.Size(120, 40)
        Me.btnModificaPagamento.TabIndex = 450
        Me.btnModificaPagamento.Text = "Modifica"
        Me.btnModificaPagamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnModificaPagamento.UseVisualStyleBackColor = False
        '
        'opzStampaPagamentiAggiornati
        '
        Me.opzStampaPagamentiAggiornati.AutoSize = True
        Me.opzStampaPagamentiAggiornati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzStampaPagamentiAggiornati.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzStampaPagamentiAggiornati.Location = New System.Drawing.Point(35, 88)
        Me.opzStampaPagamentiAggiornati.Name = "opzStampaPagamentiAggiornati"
        Me.opzStampaPagamentiAggiornati.Size = New System.Drawing.Size(231, 17)
        Me.opzStampaPagamentiAggiornati.TabIndex = 708
        Me.opzStampaPagamentiAggiornati.Text = "Stampa in Fattura pagamenti aggiornati"
        Me.opzStampaPagamentiAggiornati.UseVisualStyleBackColor = True
        Me.opzStampaPagamentiAggiornati.Visible = False
        '
        'btnEliminaPagamento
        '
        Me.btnEliminaPagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEliminaPagamento.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEliminaPagamento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEliminaPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEliminaPagamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminaPagamento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEliminaPagamento.ForeColor = System.Drawing.Color.Black
        Me.btnEliminaPagamento.Image = Global.ObveVik.My.Resources.Resources.w10_cancel_32px
        Me.btnEliminaPagamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminaPagamento.Location = New System.Drawing.Point(391, 20)
        Me.btnEliminaPagamento.Name = "btnEliminaPagamento"
        Me.btnEliminaPagamento.Size = New System.Drawing.Size(120, 40)
        Me.btnEliminaPagamento.TabIndex = 451
        Me.btnEliminaPagamento.Text = "Elimina"
        Me.btnEliminaPagamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEliminaPagamento.UseVisualStyleBackColor = False
        '
        'opzStampaPagPrimaRegistrazione
        '
        Me.opzStampaPagPrimaRegistrazione.AutoSize = True
        Me.opzStampaPagPrimaRegistrazione.Checked = True
        Me.opzStampaPagPrimaRegistrazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzStampaPagPrimaRegistrazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzStampaPagPrimaRegistrazione.Location = New System.Drawing.Point(35, 63)
        Me.opzStampaPagPrimaRegistrazione.Name = "opzStampaPagPrimaRegistrazione"
        Me.opzStampaPagPrimaRegistrazione.Size = New System.Drawing.Size(305, 17)
        Me.opzStampaPagPrimaRegistrazione.TabIndex = 707
        Me.opzStampaPagPrimaRegistrazione.TabStop = True
        Me.opzStampaPagPrimaRegistrazione.Text = "Stampa i pagamenti della fattura emessa e consegnata"
        Me.opzStampaPagPrimaRegistrazione.UseVisualStyleBackColor = True
        Me.opzStampaPagPrimaRegistrazione.Visible = False
        '
        'btnAcconto
        '
        Me.btnAcconto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAcconto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAcconto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAcconto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcconto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcconto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcconto.ForeColor = System.Drawing.Color.Black
        Me.btnAcconto.Image = Global.ObveVik.My.Resources.Resources.w10_deposit_32px
        Me.btnAcconto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAcconto.Location = New System.Drawing.Point(31, 20)
        Me.btnAcconto.Name = "btnAcconto"
        Me.btnAcconto.Size = New System.Drawing.Size(120, 40)
        Me.btnAcconto.TabIndex = 452
        Me.btnAcconto.Text = "Inserisci" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Acconto"
        Me.btnAcconto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAcconto.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label95)
        Me.Panel9.Controls.Add(Me.cmbPagamento)
        Me.Panel9.Controls.Add(Me.txtBancaAzienda)
        Me.Panel9.Controls.Add(Me.btnInsModPagDaElenco)
        Me.Panel9.Controls.Add(Me.txtIDBancaNs)
        Me.Panel9.Controls.Add(Me.btnPagamento)
        Me.Panel9.Controls.Add(Me.btnBanca)
        Me.Panel9.Controls.Add(Me.Label33)
        Me.Panel9.Controls.Add(Me.lblBancaRifAzienda)
        Me.Panel9.Location = New System.Drawing.Point(10, 5)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(435, 110)
        Me.Panel9.TabIndex = 495
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(381, 9)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(48, 13)
        Me.Label95.TabIndex = 693
        Me.Label95.Text = "Inserisci"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbPagamento
        '
        Me.cmbPagamento.BackColor = System.Drawing.Color.Lavender
        Me.cmbPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbPagamento.DisplayMember = "descrizione"
        Me.cmbPagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPagamento.FormattingEnabled = True
        Me.cmbPagamento.Location = New System.Drawing.Point(8, 30)
        Me.cmbPagamento.Name = "cmbPagamento"
        Me.cmbPagamento.Size = New System.Drawing.Size(340, 24)
        Me.cmbPagamento.TabIndex = 425
        Me.cmbPagamento.ValueMember = "IDModPagamento"
        '
        'txtBancaAzienda
        '
        Me.txtBancaAzienda.AcceptsReturn = True
        Me.txtBancaAzienda.AcceptsTab = True
        Me.txtBancaAzienda.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtBancaAzienda.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtBancaAzienda.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBancaAzienda.Location = New System.Drawing.Point(8, 75)
        Me.txtBancaAzienda.MaxLength = 3276700
        Me.txtBancaAzienda.Name = "txtBancaAzienda"
        Me.txtBancaAzienda.ReadOnly = True
        Me.txtBancaAzienda.Size = New System.Drawing.Size(340, 22)
        Me.txtBancaAzienda.TabIndex = 692
        '
        'txtIDBancaNs
        '
        Me.txtIDBancaNs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDBancaNs.Location = New System.Drawing.Point(388, 72)
        Me.txtIDBancaNs.Name = "txtIDBancaNs"
        Me.txtIDBancaNs.Size = New System.Drawing.Size(35, 20)
        Me.txtIDBancaNs.TabIndex = 691
        Me.txtIDBancaNs.Visible = False
        '
        'btnPagamento
        '
        Me.btnPagamento.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPagamento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPagamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPagamento.ForeColor = System.Drawing.Color.Black
        Me.btnPagamento.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnPagamento.Location = New System.Drawing.Point(350, 26)
        Me.btnPagamento.Name = "btnPagamento"
        Me.btnPagamento.Size = New System.Drawing.Size(30, 30)
        Me.btnPagamento.TabIndex = 439
        Me.btnPagamento.UseVisualStyleBackColor = False
        '
        'btnBanca
        '
        Me.btnBanca.BackColor = System.Drawing.Color.GhostWhite
        Me.btnBanca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBanca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBanca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBanca.ForeColor = System.Drawing.Color.Black
        Me.btnBanca.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnBanca.Location = New System.Drawing.Point(350, 69)
        Me.btnBanca.Name = "btnBanca"
        Me.btnBanca.Size = New System.Drawing.Size(30, 30)
        Me.btnBanca.TabIndex = 690
        Me.btnBanca.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(5, 12)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(191, 13)
        Me.Label33.TabIndex = 589
        Me.Label33.Text = "Seleziona la Modalità di Pagamento"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblBancaRifAzienda
        '
        Me.lblBancaRifAzienda.AutoSize = True
        Me.lblBancaRifAzienda.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBancaRifAzienda.Location = New System.Drawing.Point(5, 57)
        Me.lblBancaRifAzienda.Name = "lblBancaRifAzienda"
        Me.lblBancaRifAzienda.Size = New System.Drawing.Size(117, 13)
        Me.lblBancaRifAzienda.TabIndex = 689
        Me.lblBancaRifAzienda.Text = "Banca Rif. ns Azienda"
        '
        'PanTotaliRate
        '
        Me.PanTotaliRate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanTotaliRate.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PanTotaliRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanTotaliRate.Controls.Add(Me.Label76)
        Me.PanTotaliRate.Controls.Add(Me.txtTotImportoRate)
        Me.PanTotaliRate.Controls.Add(Me.lblNotaRate)
        Me.PanTotaliRate.Controls.Add(Me.Label3)
        Me.PanTotaliRate.Controls.Add(Me.txtAcconto)
        Me.PanTotaliRate.Controls.Add(Me.panStatoDoc)
        Me.PanTotaliRate.Controls.Add(Me.Label7)
        Me.PanTotaliRate.Controls.Add(Me.Label6)
        Me.PanTotaliRate.Controls.Add(Me.txtSaldato)
        Me.PanTotaliRate.Controls.Add(Me.txtDaSaldare)
        Me.PanTotaliRate.Location = New System.Drawing.Point(12, 406)
        Me.PanTotaliRate.Name = "PanTotaliRate"
        Me.PanTotaliRate.Size = New System.Drawing.Size(1065, 71)
        Me.PanTotaliRate.TabIndex = 494
        '
        'Label76
        '
        Me.Label76.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(460, 12)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(95, 13)
        Me.Label76.TabIndex = 904
        Me.Label76.Text = "Tot. Importo Rate"
        '
        'txtTotImportoRate
        '
        Me.txtTotImportoRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotImportoRate.BackColor = System.Drawing.Color.GhostWhite
        Me.txtTotImportoRate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotImportoRate.ForeColor = System.Drawing.Color.Blue
        Me.txtTotImportoRate.Location = New System.Drawing.Point(459, 30)
        Me.txtTotImportoRate.Name = "txtTotImportoRate"
        Me.txtTotImportoRate.ReadOnly = True
        Me.txtTotImportoRate.Size = New System.Drawing.Size(99, 22)
        Me.txtTotImportoRate.TabIndex = 903
        Me.txtTotImportoRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNotaRate
        '
        Me.lblNotaRate.AutoSize = True
        Me.lblNotaRate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotaRate.ForeColor = System.Drawing.Color.Blue
        Me.lblNotaRate.Location = New System.Drawing.Point(4, 4)
        Me.lblNotaRate.Name = "lblNotaRate"
        Me.lblNotaRate.Size = New System.Drawing.Size(275, 17)
        Me.lblNotaRate.TabIndex = 902
        Me.lblNotaRate.Text = "Tot. rate è maggiore del Tot. del documento"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(367, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 665
        Me.Label3.Text = "Tot. Acconto"
        '
        'txtAcconto
        '
        Me.txtAcconto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAcconto.BackColor = System.Drawing.Color.GhostWhite
        Me.txtAcconto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcconto.ForeColor = System.Drawing.Color.Blue
        Me.txtAcconto.Location = New System.Drawing.Point(353, 30)
        Me.txtAcconto.Name = "txtAcconto"
        Me.txtAcconto.ReadOnly = True
        Me.txtAcconto.Size = New System.Drawing.Size(99, 22)
        Me.txtAcconto.TabIndex = 664
        Me.txtAcconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'panStatoDoc
        '
        Me.panStatoDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panStatoDoc.Controls.Add(Me.txtDataSaldoDoc)
        Me.panStatoDoc.Controls.Add(Me.lnkCancellaDataSaldo)
        Me.panStatoDoc.Controls.Add(Me.Label43)
        Me.panStatoDoc.Controls.Add(Me.linkModDataSaldoDoc)
        Me.panStatoDoc.Controls.Add(Me.panInfoPagDoc)
        Me.panStatoDoc.Location = New System.Drawing.Point(780, -1)
        Me.panStatoDoc.Name = "panStatoDoc"
        Me.panStatoDoc.Size = New System.Drawing.Size(288, 70)
        Me.panStatoDoc.TabIndex = 663
        '
        'txtDataSaldoDoc
        '
        Me.txtDataSaldoDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDataSaldoDoc.BackColor = System.Drawing.Color.GhostWhite
        Me.txtDataSaldoDoc.Enabled = False
        Me.txtDataSaldoDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataSaldoDoc.Location = New System.Drawing.Point(8, 29)
        Me.txtDataSaldoDoc.Mask = "00/00/0000"
        Me.txtDataSaldoDoc.Name = "txtDataSaldoDoc"
        Me.txtDataSaldoDoc.Size = New System.Drawing.Size(99, 23)
        Me.txtDataSaldoDoc.TabIndex = 658
        Me.txtDataSaldoDoc.ValidatingType = GetType(Date)
        '
        'lnkCancellaDataSaldo
        '
        Me.lnkCancellaDataSaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkCancellaDataSaldo.AutoSize = True
        Me.lnkCancellaDataSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCancellaDataSaldo.Location = New System.Drawing.Point(58, 53)
        Me.lnkCancellaDataSaldo.Name = "lnkCancellaDataSaldo"
        Me.lnkCancellaDataSaldo.Size = New System.Drawing.Size(48, 13)
        Me.lnkCancellaDataSaldo.TabIndex = 662
        Me.lnkCancellaDataSaldo.TabStop = True
        Me.lnkCancellaDataSaldo.Text = "Cancella"
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(8, 11)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(89, 13)
        Me.Label43.TabIndex = 659
        Me.Label43.Text = "Data Saldo Doc."
        '
        'linkModDataSaldoDoc
        '
        Me.linkModDataSaldoDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.linkModDataSaldoDoc.AutoSize = True
        Me.linkModDataSaldoDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkModDataSaldoDoc.Location = New System.Drawing.Point(4, 53)
        Me.linkModDataSaldoDoc.Name = "linkModDataSaldoDoc"
        Me.linkModDataSaldoDoc.Size = New System.Drawing.Size(49, 13)
        Me.linkModDataSaldoDoc.TabIndex = 660
        Me.linkModDataSaldoDoc.TabStop = True
        Me.linkModDataSaldoDoc.Text = "Aggiorna"
        '
        'panInfoPagDoc
        '
        Me.panInfoPagDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panInfoPagDoc.BackColor = System.Drawing.Color.LightSalmon
        Me.panInfoPagDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panInfoPagDoc.Controls.Add(Me.opzDocSaldato)
        Me.panInfoPagDoc.Controls.Add(Me.Label62)
        Me.panInfoPagDoc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panInfoPagDoc.Location = New System.Drawing.Point(125, 13)
        Me.panInfoPagDoc.Name = "panInfoPagDoc"
        Me.panInfoPagDoc.Size = New System.Drawing.Size(144, 45)
        Me.panInfoPagDoc.TabIndex = 651
        '
        'opzDocSaldato
        '
        Me.opzDocSaldato.AutoSize = True
        Me.opzDocSaldato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDocSaldato.Enabled = False
        Me.opzDocSaldato.Location = New System.Drawing.Point(37, 23)
        Me.opzDocSaldato.Name = "opzDocSaldato"
        Me.opzDocSaldato.Size = New System.Drawing.Size(71, 21)
        Me.opzDocSaldato.TabIndex = 639
        Me.opzDocSaldato.TabStop = False
        Me.opzDocSaldato.Text = "Saldato"
        Me.opzDocSaldato.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(9, 5)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(123, 13)
        Me.Label62.TabIndex = 627
        Me.Label62.Text = "Stato Pagamento Doc."
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(689, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 586
        Me.Label7.Text = "Da Saldare"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(591, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 585
        Me.Label6.Text = "Saldato"
        '
        'txtSaldato
        '
        Me.txtSaldato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSaldato.BackColor = System.Drawing.Color.GhostWhite
        Me.txtSaldato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaldato.ForeColor = System.Drawing.Color.Green
        Me.txtSaldato.Location = New System.Drawing.Point(565, 30)
        Me.txtSaldato.Name = "txtSaldato"
        Me.txtSaldato.ReadOnly = True
        Me.txtSaldato.Size = New System.Drawing.Size(99, 22)
        Me.txtSaldato.TabIndex = 452
        Me.txtSaldato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDaSaldare
        '
        Me.txtDaSaldare.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDaSaldare.BackColor = System.Drawing.Color.GhostWhite
        Me.txtDaSaldare.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaSaldare.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDaSaldare.Location = New System.Drawing.Point(671, 30)
        Me.txtDaSaldare.Name = "txtDaSaldare"
        Me.txtDaSaldare.ReadOnly = True
        Me.txtDaSaldare.Size = New System.Drawing.Size(99, 22)
        Me.txtDaSaldare.TabIndex = 454
        Me.txtDaSaldare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'panelScadenze
        '
        Me.panelScadenze.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelScadenze.Controls.Add(Me.dgRatePagamenti)
        Me.panelScadenze.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelScadenze.Location = New System.Drawing.Point(10, 115)
        Me.panelScadenze.Name = "panelScadenze"
        Me.panelScadenze.Size = New System.Drawing.Size(1071, 285)
        Me.panelScadenze.TabIndex = 492
        Me.panelScadenze.TabStop = False
        '
        'dgRatePagamenti
        '
        Me.dgRatePagamenti.AllowUserToAddRows = False
        Me.dgRatePagamenti.AllowUserToDeleteRows = False
        Me.dgRatePagamenti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgRatePagamenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRatePagamenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgIDPagamento, Me.dgIDDocumento, Me.dgIDModPagamento, Me.dgDataRata, Me.dgDataPagamento, Me.dgImportoRata, Me.dgDescrizionePagamento, Me.dgTipoPagamento, Me.dgAcconto, Me.dgSaldato, Me.dgEntrata, Me.dgUscita, Me.dgTipoDocumento, Me.dgDescrizioneDoc, Me.dgNumeroDocumento, Me.dgImportoDocumento, Me.dgIDAnagrafica, Me.dgIDFornitore, Me.dgRagSociale, Me.dgDataFattura, Me.dgAccreditoInConto, Me.dgTipoConto, Me.dgBloccato, Me.dgImportoSaldato, Me.dgImportoResiduo, Me.dgIDBancaNominativo, Me.dgIDBancaAzienda, Me.dgDescrBancaAzienda, Me.dgDescrbancaNominativo, Me.dgNote, Me.ColDataVersAssegni, Me.ColAssegnoIncassato, Me.colRibaEmessa})
        Me.dgRatePagamenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgRatePagamenti.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgRatePagamenti.Location = New System.Drawing.Point(3, 18)
        Me.dgRatePagamenti.MultiSelect = False
        Me.dgRatePagamenti.Name = "dgRatePagamenti"
        Me.dgRatePagamenti.ReadOnly = True
        Me.dgRatePagamenti.RowHeadersVisible = False
        Me.dgRatePagamenti.RowHeadersWidth = 4
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgRatePagamenti.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgRatePagamenti.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgRatePagamenti.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgRatePagamenti.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgRatePagamenti.RowTemplate.Height = 20
        Me.dgRatePagamenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgRatePagamenti.Size = New System.Drawing.Size(1065, 264)
        Me.dgRatePagamenti.TabIndex = 482
        '
        'dgIDPagamento
        '
        Me.dgIDPagamento.HeaderText = "IDPagamento"
        Me.dgIDPagamento.Name = "dgIDPagamento"
        Me.dgIDPagamento.ReadOnly = True
        Me.dgIDPagamento.Visible = False
        '
        'dgIDDocumento
        '
        Me.dgIDDocumento.HeaderText = "IDDocumento"
        Me.dgIDDocumento.Name = "dgIDDocumento"
        Me.dgIDDocumento.ReadOnly = True
        Me.dgIDDocumento.Visible = False
        '
        'dgIDModPagamento
        '
        Me.dgIDModPagamento.HeaderText = "IDModPagamento"
        Me.dgIDModPagamento.Name = "dgIDModPagamento"
        Me.dgIDModPagamento.ReadOnly = True
        Me.dgIDModPagamento.Visible = False
        '
        'dgDataRata
        '
        DataGridViewCellStyle11.Format = "d"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.dgDataRata.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgDataRata.HeaderText = "Data Scad. Rata"
        Me.dgDataRata.Name = "dgDataRata"
        Me.dgDataRata.ReadOnly = True
        Me.dgDataRata.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgDataRata.Width = 110
        '
        'dgDataPagamento
        '
        DataGridViewCellStyle12.Format = "d"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.dgDataPagamento.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgDataPagamento.HeaderText = "Data Pagamento"
        Me.dgDataPagamento.Name = "dgDataPagamento"
        Me.dgDataPagamento.ReadOnly = True
        Me.dgDataPagamento.Width = 120
        '
        'dgImportoRata
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.dgImportoRata.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgImportoRata.HeaderText = "Importo Rata"
        Me.dgImportoRata.Name = "dgImportoRata"
        Me.dgImportoRata.ReadOnly = True
        Me.dgImportoRata.Width = 110
        '
        'dgDescrizionePagamento
        '
        Me.dgDescrizionePagamento.HeaderText = "Descrizione Pagamento"
        Me.dgDescrizionePagamento.Name = "dgDescrizionePagamento"
        Me.dgDescrizionePagamento.ReadOnly = True
        Me.dgDescrizionePagamento.Visible = False
        Me.dgDescrizionePagamento.Width = 150
        '
        'dgTipoPagamento
        '
        Me.dgTipoPagamento.HeaderText = "Tipo Pagamento"
        Me.dgTipoPagamento.Name = "dgTipoPagamento"
        Me.dgTipoPagamento.ReadOnly = True
        '
        'dgAcconto
        '
        Me.dgAcconto.HeaderText = "Acconto"
        Me.dgAcconto.Name = "dgAcconto"
        Me.dgAcconto.ReadOnly = True
        Me.dgAcconto.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgAcconto.Width = 60
        '
        'dgSaldato
        '
        Me.dgSaldato.FalseValue = "False"
        Me.dgSaldato.HeaderText = "Saldato"
        Me.dgSaldato.Name = "dgSaldato"
        Me.dgSaldato.ReadOnly = True
        Me.dgSaldato.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgSaldato.TrueValue = "True"
        Me.dgSaldato.Width = 60
        '
        'dgEntrata
        '
        Me.dgEntrata.HeaderText = "Entrata"
        Me.dgEntrata.Name = "dgEntrata"
        Me.dgEntrata.ReadOnly = True
        Me.dgEntrata.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgEntrata.Width = 60
        '
        'dgUscita
        '
        Me.dgUscita.HeaderText = "Uscita"
        Me.dgUscita.Name = "dgUscita"
        Me.dgUscita.ReadOnly = True
        Me.dgUscita.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgUscita.Width = 60
        '
        'dgTipoDocumento
        '
        Me.dgTipoDocumento.HeaderText = "TipoDocumento"
        Me.dgTipoDocumento.Name = "dgTipoDocumento"
        Me.dgTipoDocumento.ReadOnly = True
        Me.dgTipoDocumento.Visible = False
        '
        'dgDescrizioneDoc
        '
        Me.dgDescrizioneDoc.HeaderText = "DescrizioneDoc"
        Me.dgDescrizioneDoc.Name = "dgDescrizioneDoc"
        Me.dgDescrizioneDoc.ReadOnly = True
        Me.dgDescrizioneDoc.Visible = False
        Me.dgDescrizioneDoc.Width = 150
        '
        'dgNumeroDocumento
        '
        Me.dgNumeroDocumento.HeaderText = "NumeroDocumento"
        Me.dgNumeroDocumento.Name = "dgNumeroDocumento"
        Me.dgNumeroDocumento.ReadOnly = True
        Me.dgNumeroDocumento.Visible = False
        '
        'dgImportoDocumento
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.dgImportoDocumento.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgImportoDocumento.HeaderText = "ImportoDocumento"
        Me.dgImportoDocumento.Name = "dgImportoDocumento"
        Me.dgImportoDocumento.ReadOnly = True
        Me.dgImportoDocumento.Visible = False
        '
        'dgIDAnagrafica
        '
        Me.dgIDAnagrafica.HeaderText = "IDAnagrafica"
        Me.dgIDAnagrafica.Name = "dgIDAnagrafica"
        Me.dgIDAnagrafica.ReadOnly = True
        Me.dgIDAnagrafica.Visible = False
        '
        'dgIDFornitore
        '
        Me.dgIDFornitore.HeaderText = "IDFornitore"
        Me.dgIDFornitore.Name = "dgIDFornitore"
        Me.dgIDFornitore.ReadOnly = True
        Me.dgIDFornitore.Visible = False
        '
        'dgRagSociale
        '
        Me.dgRagSociale.HeaderText = "RagSociale"
        Me.dgRagSociale.Name = "dgRagSociale"
        Me.dgRagSociale.ReadOnly = True
        Me.dgRagSociale.Visible = False
        '
        'dgDataFattura
        '
        Me.dgDataFattura.HeaderText = "DataFattura"
        Me.dgDataFattura.Name = "dgDataFattura"
        Me.dgDataFattura.ReadOnly = True
        Me.dgDataFattura.Visible = False
        '
        'dgAccreditoInConto
        '
        Me.dgAccreditoInConto.HeaderText = "Accredito In Conto"
        Me.dgAccreditoInConto.Name = "dgAccreditoInConto"
        Me.dgAccreditoInConto.ReadOnly = True
        Me.dgAccreditoInConto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgAccreditoInConto.Width = 110
        '
        'dgTipoConto
        '
        DataGridViewCellStyle15.NullValue = "0"
        Me.dgTipoConto.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgTipoConto.HeaderText = "TipoConto"
        Me.dgTipoConto.Name = "dgTipoConto"
        Me.dgTipoConto.ReadOnly = True
        '
        'dgBloccato
        '
        Me.dgBloccato.HeaderText = "Bloccato"
        Me.dgBloccato.Name = "dgBloccato"
        Me.dgBloccato.ReadOnly = True
        Me.dgBloccato.Visible = False
        '
        'dgImportoSaldato
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0"
        Me.dgImportoSaldato.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgImportoSaldato.HeaderText = "Importo Saldato"
        Me.dgImportoSaldato.Name = "dgImportoSaldato"
        Me.dgImportoSaldato.ReadOnly = True
        Me.dgImportoSaldato.Width = 120
        '
        'dgImportoResiduo
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = "0"
        Me.dgImportoResiduo.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgImportoResiduo.HeaderText = "Imp. Rata Residuo"
        Me.dgImportoResiduo.Name = "dgImportoResiduo"
        Me.dgImportoResiduo.ReadOnly = True
        Me.dgImportoResiduo.Visible = False
        '
        'dgIDBancaNominativo
        '
        Me.dgIDBancaNominativo.HeaderText = "IDBancaNominativo"
        Me.dgIDBancaNominativo.Name = "dgIDBancaNominativo"
        Me.dgIDBancaNominativo.ReadOnly = True
        Me.dgIDBancaNominativo.Visible = False
        '
        'dgIDBancaAzienda
        '
        Me.dgIDBancaAzienda.HeaderText = "IDBancaAzienda"
        Me.dgIDBancaAzienda.Name = "dgIDBancaAzienda"
        Me.dgIDBancaAzienda.ReadOnly = True
        Me.dgIDBancaAzienda.Visible = False
        '
        'dgDescrBancaAzienda
        '
        Me.dgDescrBancaAzienda.HeaderText = "Dati Banca Ns. Azienda"
        Me.dgDescrBancaAzienda.Name = "dgDescrBancaAzienda"
        Me.dgDescrBancaAzienda.ReadOnly = True
        Me.dgDescrBancaAzienda.Width = 200
        '
        'dgDescrbancaNominativo
        '
        Me.dgDescrbancaNominativo.HeaderText = "Dati Banca Cliente"
        Me.dgDescrbancaNominativo.Name = "dgDescrbancaNominativo"
        Me.dgDescrbancaNominativo.ReadOnly = True
        Me.dgDescrbancaNominativo.Width = 200
        '
        'dgNote
        '
        Me.dgNote.HeaderText = "Note"
        Me.dgNote.Name = "dgNote"
        Me.dgNote.ReadOnly = True
        Me.dgNote.Width = 300
        '
        'ColDataVersAssegni
        '
        Me.ColDataVersAssegni.HeaderText = "Data versamento assegni"
        Me.ColDataVersAssegni.Name = "ColDataVersAssegni"
        Me.ColDataVersAssegni.ReadOnly = True
        '
        'ColAssegnoIncassato
        '
        Me.ColAssegnoIncassato.HeaderText = "Assegno Incassato"
        Me.ColAssegnoIncassato.Name = "ColAssegnoIncassato"
        Me.ColAssegnoIncassato.ReadOnly = True
        '
        'colRibaEmessa
        '
        Me.colRibaEmessa.HeaderText = "Riba Emessa"
        Me.colRibaEmessa.Name = "colRibaEmessa"
        Me.colRibaEmessa.ReadOnly = True
        '
        'TabIntestazione
        '
        Me.TabIntestazione.BackColor = System.Drawing.Color.GhostWhite
        Me.TabIntestazione.Controls.Add(Me.SplitContainer1)
        Me.TabIntestazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabIntestazione.Location = New System.Drawing.Point(4, 22)
        Me.TabIntestazione.Name = "TabIntestazione"
        Me.TabIntestazione.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIntestazione.Size = New System.Drawing.Size(1088, 489)
        Me.TabIntestazione.TabIndex = 1
        Me.TabIntestazione.Text = "Intestazione"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 10)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnInfoSoggettoEstero)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnAggiornaDatiAnagrafici)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCodNazione_Committente)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label37)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtPEC)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label100)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCodiceDestinatario)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label15)
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan_AggiornaDatiAnagrafici)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lnkApriSkDestinatario)
        Me.SplitContainer1.Panel1.Controls.Add(Me.opzIvaSospesa)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCittà_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnComuneD1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label55)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LinkRicavaCF)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnNazioneD)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label58)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCF_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbNazione_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label57)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtPIVA_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label53)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label54)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtProvincia_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCap_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label52)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtIndirizzo_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label56)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label51)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtRagSoc_D)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label50)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SplitContainer1.Panel2.Controls.Add(Me.LinkAltriIndirizzi)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnNazioneD2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmbNazione_D2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtCittà_D2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label11)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnComuneD2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LinkUgualeAlDestinatario)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label26)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblTipologiaNominativo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtTipoContatto)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label64)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtIDTipologiaSoggetto)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label65)
    End Sub

End Class
