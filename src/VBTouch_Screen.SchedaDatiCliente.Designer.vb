Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VBTouch_Screen))
        Me.btnCalc_Cinque.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Cinque.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Cinque.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Cinque.Location = New System.Drawing.Point(79, 456)
        Me.btnCalc_Cinque.Name = "btnCalc_Cinque"
        Me.btnCalc_Cinque.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Cinque.TabIndex = 4
        Me.btnCalc_Cinque.Tag = "5"
        Me.btnCalc_Cinque.Text = "5"
        Me.btnCalc_Cinque.UseVisualStyleBackColor = False
        '
        'btnCalc_Sei
        '
        Me.btnCalc_Sei.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Sei.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Sei.BackgroundImage = CType(resources.GetObject("btnCalc_Sei.BackgroundImage"), System.Drawing.Image)
        Me.btnCalc_Sei.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Sei.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Sei.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Sei.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Sei.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Sei.Location = New System.Drawing.Point(152, 456)
        Me.btnCalc_Sei.Name = "btnCalc_Sei"
        Me.btnCalc_Sei.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Sei.TabIndex = 5
        Me.btnCalc_Sei.Tag = "6"
        Me.btnCalc_Sei.Text = "6"
        Me.btnCalc_Sei.UseVisualStyleBackColor = False
        '
        'btnCalc_Sette
        '
        Me.btnCalc_Sette.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Sette.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Sette.BackgroundImage = CType(resources.GetObject("btnCalc_Sette.BackgroundImage"), System.Drawing.Image)
        Me.btnCalc_Sette.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Sette.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Sette.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Sette.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Sette.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Sette.Location = New System.Drawing.Point(6, 418)
        Me.btnCalc_Sette.Name = "btnCalc_Sette"
        Me.btnCalc_Sette.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Sette.TabIndex = 6
        Me.btnCalc_Sette.Tag = "7"
        Me.btnCalc_Sette.Text = "7"
        Me.btnCalc_Sette.UseVisualStyleBackColor = False
        '
        'btnCalc_Otto
        '
        Me.btnCalc_Otto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Otto.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Otto.BackgroundImage = CType(resources.GetObject("btnCalc_Otto.BackgroundImage"), System.Drawing.Image)
        Me.btnCalc_Otto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Otto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Otto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Otto.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Otto.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Otto.Location = New System.Drawing.Point(79, 418)
        Me.btnCalc_Otto.Name = "btnCalc_Otto"
        Me.btnCalc_Otto.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Otto.TabIndex = 7
        Me.btnCalc_Otto.Tag = "8"
        Me.btnCalc_Otto.Text = "8"
        Me.btnCalc_Otto.UseVisualStyleBackColor = False
        '
        'btnUp
        '
        Me.btnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp.AutoEllipsis = True
        Me.btnUp.BackColor = System.Drawing.Color.LightGray
        Me.btnUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUp.Font = New System.Drawing.Font("Wingdings", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnUp.ForeColor = System.Drawing.Color.DarkRed
        Me.btnUp.Location = New System.Drawing.Point(465, 132)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(40, 82)
        Me.btnUp.TabIndex = 950
        Me.btnUp.Text = "é"
        Me.btnUp.UseVisualStyleBackColor = False
        '
        'btnDown
        '
        Me.btnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown.AutoEllipsis = True
        Me.btnDown.BackColor = System.Drawing.Color.LightGray
        Me.btnDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDown.Font = New System.Drawing.Font("Wingdings", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnDown.ForeColor = System.Drawing.Color.DarkRed
        Me.btnDown.Location = New System.Drawing.Point(465, 217)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(40, 82)
        Me.btnDown.TabIndex = 951
        Me.btnDown.Text = "ê"
        Me.btnDown.UseVisualStyleBackColor = False
        '
        'chkConfigPulsanti
        '
        Me.chkConfigPulsanti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkConfigPulsanti.AutoSize = True
        Me.chkConfigPulsanti.BackColor = System.Drawing.SystemColors.Info
        Me.chkConfigPulsanti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkConfigPulsanti.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkConfigPulsanti.ForeColor = System.Drawing.Color.Navy
        Me.chkConfigPulsanti.Location = New System.Drawing.Point(5, 11)
        Me.chkConfigPulsanti.Name = "chkConfigPulsanti"
        Me.chkConfigPulsanti.Size = New System.Drawing.Size(115, 38)
        Me.chkConfigPulsanti.TabIndex = 0
        Me.chkConfigPulsanti.Text = "Configurazione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tasti prodotti"
        Me.chkConfigPulsanti.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnGeneraOrdineSottoscorta)
        Me.Panel2.Controls.Add(Me.btnSchedaNote)
        Me.Panel2.Controls.Add(Me.chkConfigPulsanti)
        Me.Panel2.Controls.Add(Me.btnDatiCliente)
        Me.Panel2.Controls.Add(Me.btnHelp)
        Me.Panel2.Controls.Add(Me.btnChiudi)
        Me.Panel2.Controls.Add(Me.btnPagamentiDoc)
        Me.Panel2.Location = New System.Drawing.Point(521, 664)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(682, 62)
        Me.Panel2.TabIndex = 727
        '
        'btnGeneraOrdineSottoscorta
        '
        Me.btnGeneraOrdineSottoscorta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGeneraOrdineSottoscorta.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnGeneraOrdineSottoscorta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGeneraOrdineSottoscorta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGeneraOrdineSottoscorta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGeneraOrdineSottoscorta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGeneraOrdineSottoscorta.ForeColor = System.Drawing.Color.Black
        Me.btnGeneraOrdineSottoscorta.Image = My.Resources.Resources.w10_decrease_32_black
        Me.btnGeneraOrdineSottoscorta.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGeneraOrdineSottoscorta.Location = New System.Drawing.Point(430, 2)
        Me.btnGeneraOrdineSottoscorta.Name = "btnGeneraOrdineSottoscorta"
        Me.btnGeneraOrdineSottoscorta.Size = New System.Drawing.Size(79, 55)
        Me.btnGeneraOrdineSottoscorta.TabIndex = 1002
        Me.btnGeneraOrdineSottoscorta.Text = "Sottoscorta"
        Me.btnGeneraOrdineSottoscorta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGeneraOrdineSottoscorta.UseVisualStyleBackColor = False
        '
        'btnSchedaNote
        '
        Me.btnSchedaNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSchedaNote.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSchedaNote.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchedaNote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSchedaNote.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSchedaNote.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnSchedaNote.ForeColor = System.Drawing.Color.Black
        Me.btnSchedaNote.Image = My.Resources.Resources.w10_note_30px
        Me.btnSchedaNote.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSchedaNote.Location = New System.Drawing.Point(319, 2)
        Me.btnSchedaNote.Name = "btnSchedaNote"
        Me.btnSchedaNote.Size = New System.Drawing.Size(111, 55)
        Me.btnSchedaNote.TabIndex = 904
        Me.btnSchedaNote.Text = "Note e Doc Inclusi"
        Me.btnSchedaNote.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSchedaNote.UseVisualStyleBackColor = False
        '
        'btnDatiCliente
        '
        Me.btnDatiCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDatiCliente.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDatiCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDatiCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDatiCliente.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDatiCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnDatiCliente.ForeColor = System.Drawing.Color.Black
        Me.btnDatiCliente.Image = My.Resources.Resources.w10_customer_30px
        Me.btnDatiCliente.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDatiCliente.Location = New System.Drawing.Point(222, 2)
        Me.btnDatiCliente.Name = "btnDatiCliente"
        Me.btnDatiCliente.Size = New System.Drawing.Size(97, 55)
        Me.btnDatiCliente.TabIndex = 899
        Me.btnDatiCliente.Text = "Dati Cliente"
        Me.btnDatiCliente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDatiCliente.UseVisualStyleBackColor = False
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnHelp.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnHelp.ForeColor = System.Drawing.Color.Black
        Me.btnHelp.Image = My.Resources.Resources.w10_user_manual_30px
        Me.btnHelp.Location = New System.Drawing.Point(509, 2)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(74, 55)
        Me.btnHelp.TabIndex = 897
        Me.btnHelp.Text = "Aiuto"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnChiudi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnChiudi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnChiudi.ForeColor = System.Drawing.Color.Black
        Me.btnChiudi.Image = My.Resources.Resources.win10_exit_32px
        Me.btnChiudi.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnChiudi.Location = New System.Drawing.Point(583, 2)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(94, 55)
        Me.btnChiudi.TabIndex = 743
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'btnPagamentiDoc
        '
        Me.btnPagamentiDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPagamentiDoc.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPagamentiDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPagamentiDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPagamentiDoc.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPagamentiDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnPagamentiDoc.ForeColor = System.Drawing.Color.Black
        Me.btnPagamentiDoc.Image = My.Resources.Resources.w10_invoice_paid_30px
        Me.btnPagamentiDoc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPagamentiDoc.Location = New System.Drawing.Point(125, 2)
        Me.btnPagamentiDoc.Name = "btnPagamentiDoc"
        Me.btnPagamentiDoc.Size = New System.Drawing.Size(97, 55)
        Me.btnPagamentiDoc.TabIndex = 898
        Me.btnPagamentiDoc.Text = "Pagamenti"
        Me.btnPagamentiDoc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPagamentiDoc.UseVisualStyleBackColor = False
        '
        'lblArt1
        '
        Me.lblArt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblArt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArt1.Location = New System.Drawing.Point(-1, 0)
        Me.lblArt1.Name = "lblArt1"
        Me.lblArt1.Size = New System.Drawing.Size(150, 51)
        Me.lblArt1.TabIndex = 0
        Me.lblArt1.Text = "ARTICOLO DI PROVA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblArt1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnStampa
        '
        Me.btnStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStampa.BackColor = System.Drawing.SystemColors.Info
        Me.btnStampa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStampa.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStampa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnStampa.Location = New System.Drawing.Point(194, 620)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(88, 50)
        Me.btnStampa.TabIndex = 696
        Me.btnStampa.Text = "Stampa Doc."
        Me.btnStampa.UseVisualStyleBackColor = False
        '
        'FlowLayoutPanelArt
        '
        Me.FlowLayoutPanelArt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanelArt.AutoScroll = True
        Me.FlowLayoutPanelArt.BackColor = System.Drawing.Color.LightGray
        Me.FlowLayoutPanelArt.Location = New System.Drawing.Point(129, 3)
        Me.FlowLayoutPanelArt.Name = "FlowLayoutPanelArt"
        Me.FlowLayoutPanelArt.Size = New System.Drawing.Size(537, 569)
        Me.FlowLayoutPanelArt.TabIndex = 723
        '
        'btnCfg15
        '
        Me.btnCfg15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnCfg15.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg15.Location = New System.Drawing.Point(134, 211)
        Me.btnCfg15.Name = "btnCfg15"
        Me.btnCfg15.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg15.TabIndex = 15
        Me.btnCfg15.Tag = "15"
        Me.btnCfg15.Text = "...."
        Me.btnCfg15.UseVisualStyleBackColor = False
        '
        'btnCfg14
        '
        Me.btnCfg14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnCfg14.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg14.Location = New System.Drawing.Point(134, 159)
        Me.btnCfg14.Name = "btnCfg14"
        Me.btnCfg14.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg14.TabIndex = 14
        Me.btnCfg14.Tag = "14"
        Me.btnCfg14.Text = "...."
        Me.btnCfg14.UseVisualStyleBackColor = False
        '
        'btnCfg13
        '
        Me.btnCfg13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnCfg13.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg13.Location = New System.Drawing.Point(134, 107)
        Me.btnCfg13.Name = "btnCfg13"
        Me.btnCfg13.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg13.TabIndex = 13
        Me.btnCfg13.Tag = "13"
        Me.btnCfg13.Text = "...."
        Me.btnCfg13.UseVisualStyleBackColor = False
        '
        'btnCfg12
        '
        Me.btnCfg12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnCfg12.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg12.Location = New System.Drawing.Point(134, 55)
        Me.btnCfg12.Name = "btnCfg12"
        Me.btnCfg12.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg12.TabIndex = 12
        Me.btnCfg12.Tag = "12"
        Me.btnCfg12.Text = "...."
        Me.btnCfg12.UseVisualStyleBackColor = False
        '
        'btnCfg11
        '
        Me.btnCfg11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg11.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCfg11.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg11.Location = New System.Drawing.Point(134, 3)
        Me.btnCfg11.Name = "btnCfg11"
        Me.btnCfg11.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg11.TabIndex = 11
        Me.btnCfg11.Tag = "11"
        Me.btnCfg11.Text = "........"
        Me.btnCfg11.UseVisualStyleBackColor = False
        '
        'btnCfg10
        '
        Me.btnCfg10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnCfg10.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg10.Location = New System.Drawing.Point(3, 471)
        Me.btnCfg10.Name = "btnCfg10"
        Me.btnCfg10.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg10.TabIndex = 10
        Me.btnCfg10.Tag = "10"
        Me.btnCfg10.Text = "........"
        Me.btnCfg10.UseVisualStyleBackColor = False
        '
        'btnCfg09
        '
        Me.btnCfg09.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg09.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg09.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg09.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg09.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnCfg09.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg09.Location = New System.Drawing.Point(3, 419)
        Me.btnCfg09.Name = "btnCfg09"
        Me.btnCfg09.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg09.TabIndex = 9
        Me.btnCfg09.Tag = "9"
        Me.btnCfg09.Text = "........"
        Me.btnCfg09.UseVisualStyleBackColor = False
        '
        'btnCfg08
        '
        Me.btnCfg08.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg08.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg08.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg08.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnCfg08.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg08.Location = New System.Drawing.Point(3, 367)
        Me.btnCfg08.Name = "btnCfg08"
        Me.btnCfg08.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg08.TabIndex = 8
        Me.btnCfg08.Tag = "8"
        Me.btnCfg08.Text = "........"
        Me.btnCfg08.UseVisualStyleBackColor = False
        '
        'btnCfg07
        '
        Me.btnCfg07.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg07.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg07.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg07.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnCfg07.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg07.Location = New System.Drawing.Point(3, 315)
        Me.btnCfg07.Name = "btnCfg07"
        Me.btnCfg07.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg07.TabIndex = 7
        Me.btnCfg07.Tag = "7"
        Me.btnCfg07.Text = "........"
        Me.btnCfg07.UseVisualStyleBackColor = False
        '
        'btnCfg06
        '
        Me.btnCfg06.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg06.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg06.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg06.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnCfg06.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg06.Location = New System.Drawing.Point(3, 263)
        Me.btnCfg06.Name = "btnCfg06"
        Me.btnCfg06.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg06.TabIndex = 6
        Me.btnCfg06.Tag = "6"
        Me.btnCfg06.Text = "........"
        Me.btnCfg06.UseVisualStyleBackColor = False
        '
        'btnCfg05
        '
        Me.btnCfg05.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg05.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg05.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg05.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnCfg05.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg05.Location = New System.Drawing.Point(3, 211)
        Me.btnCfg05.Name = "btnCfg05"
        Me.btnCfg05.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg05.TabIndex = 5
        Me.btnCfg05.Tag = "5"
        Me.btnCfg05.Text = "........"
        Me.btnCfg05.UseVisualStyleBackColor = False
        '
        'btnCfg04
        '
        Me.btnCfg04.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg04.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg04.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg04.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnCfg04.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg04.Location = New System.Drawing.Point(3, 159)
        Me.btnCfg04.Name = "btnCfg04"
        Me.btnCfg04.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg04.TabIndex = 4
        Me.btnCfg04.Tag = "4"
        Me.btnCfg04.Text = "........"
        Me.btnCfg04.UseVisualStyleBackColor = False
        '
        'btnCfg03
        '
        Me.btnCfg03.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg03.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg03.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnCfg03.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg03.Location = New System.Drawing.Point(3, 107)
        Me.btnCfg03.Name = "btnCfg03"
        Me.btnCfg03.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg03.TabIndex = 3
        Me.btnCfg03.Tag = "3"
        Me.btnCfg03.Text = "........"
        Me.btnCfg03.UseVisualStyleBackColor = False
        '
        'btnCfg02
        '
        Me.btnCfg02.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg02.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg02.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnCfg02.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg02.Location = New System.Drawing.Point(3, 55)
        Me.btnCfg02.Name = "btnCfg02"
        Me.btnCfg02.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg02.TabIndex = 2
        Me.btnCfg02.Tag = "2"
        Me.btnCfg02.Text = "........"
        Me.btnCfg02.UseVisualStyleBackColor = False
        '
        'btnCfg01
        '
        Me.btnCfg01.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCfg01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCfg01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCfg01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCfg01.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnCfg01.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnCfg01.Location = New System.Drawing.Point(3, 3)
        Me.btnCfg01.Name = "btnCfg01"
        Me.btnCfg01.Size = New System.Drawing.Size(125, 46)
        Me.btnCfg01.TabIndex = 1
        Me.btnCfg01.Tag = "1"
        Me.btnCfg01.Text = "........"
        Me.btnCfg01.UseVisualStyleBackColor = False
        '
        'FlowLayoutPanelCateg
        '
        Me.FlowLayoutPanelCateg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanelCateg.BackColor = System.Drawing.Color.LightGray
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg01)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg02)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg03)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg04)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg05)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg06)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg07)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg08)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg09)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg10)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg11)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg12)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg13)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg14)
        Me.FlowLayoutPanelCateg.Controls.Add(Me.btnCfg15)
        Me.FlowLayoutPanelCateg.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelCateg.Location = New System.Drawing.Point(0, 3)
        Me.FlowLayoutPanelCateg.Name = "FlowLayoutPanelCateg"
        Me.FlowLayoutPanelCateg.Size = New System.Drawing.Size(128, 569)
        Me.FlowLayoutPanelCateg.TabIndex = 726
        '
        'TabConfigurazione
        '
        Me.TabConfigurazione.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabConfigurazione.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabConfigurazione.Controls.Add(Me.TabProdotti)
        Me.TabConfigurazione.Controls.Add(Me.TabPageDatiCliente)
        Me.TabConfigurazione.Controls.Add(Me.TabDatiPagamento)
        Me.TabConfigurazione.Controls.Add(Me.TabPageNoteDoc)
        Me.TabConfigurazione.Location = New System.Drawing.Point(3, 6)
        Me.TabConfigurazione.Name = "TabConfigurazione"
        Me.TabConfigurazione.SelectedIndex = 0
        Me.TabConfigurazione.Size = New System.Drawing.Size(677, 604)
        Me.TabConfigurazione.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabConfigurazione.TabIndex = 728
        '
        'TabProdotti
        '
        Me.TabProdotti.Controls.Add(Me.FlowLayoutPanelCateg)
        Me.TabProdotti.Controls.Add(Me.FlowLayoutPanelArt)
        Me.TabProdotti.Location = New System.Drawing.Point(4, 25)
        Me.TabProdotti.Name = "TabProdotti"
        Me.TabProdotti.Padding = New System.Windows.Forms.Padding(3)
        Me.TabProdotti.Size = New System.Drawing.Size(669, 575)
        Me.TabProdotti.TabIndex = 0
        Me.TabProdotti.Text = "Inserimento Prodotti"
        Me.TabProdotti.UseVisualStyleBackColor = True
        '
        'TabPageDatiCliente
        '
        Me.TabPageDatiCliente.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPageDatiCliente.Controls.Add(Me.GroupBox4)
        Me.TabPageDatiCliente.Controls.Add(Me.GroupBox3)
        Me.TabPageDatiCliente.Location = New System.Drawing.Point(4, 25)
        Me.TabPageDatiCliente.Name = "TabPageDatiCliente"
        Me.TabPageDatiCliente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDatiCliente.Size = New System.Drawing.Size(669, 575)
        Me.TabPageDatiCliente.TabIndex = 1
        Me.TabPageDatiCliente.Text = "Dati Cliente"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox4.Controls.Add(Me.btnAggiornaDatiAnagrafici)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.txtPEC)
        Me.GroupBox4.Controls.Add(Me.txtPIVA_D)
        Me.GroupBox4.Controls.Add(Me.lnkApriSkDestinatario)
        Me.GroupBox4.Controls.Add(Me.Label57)
        Me.GroupBox4.Controls.Add(Me.txtCF_D)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Controls.Add(Me.LinkRicavaCF)
        Me.GroupBox4.Controls.Add(Me.pan_AggiornaDatiAnagrafici)
        Me.GroupBox4.Controls.Add(Me.txtCodNazione_Committente)
        Me.GroupBox4.Controls.Add(Me.opzIvaSospesa)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Controls.Add(Me.Label99)
        Me.GroupBox4.Controls.Add(Me.txtRagSoc_D)
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me.txtCittà_D)
        Me.GroupBox4.Controls.Add(Me.txtIndirizzo_D)
        Me.GroupBox4.Controls.Add(Me.Label55)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Controls.Add(Me.txtCodiceDestinatario)
        Me.GroupBox4.Controls.Add(Me.Label54)
        Me.GroupBox4.Controls.Add(Me.cmbNazione_D)
        Me.GroupBox4.Controls.Add(Me.txtProvincia_D)
        Me.GroupBox4.Controls.Add(Me.btnNazioneD)
        Me.GroupBox4.Controls.Add(Me.txtCap_D)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.btnComuneD1)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(657, 390)
        Me.GroupBox4.TabIndex = 930
        Me.GroupBox4.TabStop = False
        '
        'btnAggiornaDatiAnagrafici
        '
        Me.btnAggiornaDatiAnagrafici.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiornaDatiAnagrafici.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiornaDatiAnagrafici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiornaDatiAnagrafici.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiornaDatiAnagrafici.ForeColor = System.Drawing.Color.Black
        Me.btnAggiornaDatiAnagrafici.Image = My.Resources.Resources.w10_save_32px
        Me.btnAggiornaDatiAnagrafici.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAggiornaDatiAnagrafici.Location = New System.Drawing.Point(6, 335)
        Me.btnAggiornaDatiAnagrafici.Name = "btnAggiornaDatiAnagrafici"
        Me.btnAggiornaDatiAnagrafici.Size = New System.Drawing.Size(145, 49)
        Me.btnAggiornaDatiAnagrafici.TabIndex = 931
        Me.btnAggiornaDatiAnagrafici.Text = "Aggiorna dati Anagrafici"
        Me.btnAggiornaDatiAnagrafici.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiornaDatiAnagrafici.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 17)
        Me.Label1.TabIndex = 929
        Me.Label1.Text = "Dati Destinatario"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtPEC
        '
        Me.txtPEC.AcceptsReturn = True
        Me.txtPEC.AcceptsTab = True
        Me.txtPEC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPEC.Location = New System.Drawing.Point(158, 303)
        Me.txtPEC.MaxLength = 200
        Me.txtPEC.Name = "txtPEC"
        Me.txtPEC.Size = New System.Drawing.Size(323, 22)
        Me.txtPEC.TabIndex = 753
        '
        'txtPIVA_D
        '
        Me.txtPIVA_D.AcceptsReturn = True
        Me.txtPIVA_D.AcceptsTab = True
        Me.txtPIVA_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPIVA_D.Location = New System.Drawing.Point(6, 253)
        Me.txtPIVA_D.Name = "txtPIVA_D"
        Me.txtPIVA_D.Size = New System.Drawing.Size(149, 22)
        Me.txtPIVA_D.TabIndex = 750
        '
        'lnkApriSkDestinatario
        '
        Me.lnkApriSkDestinatario.AutoSize = True
        Me.lnkApriSkDestinatario.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lnkApriSkDestinatario.Location = New System.Drawing.Point(495, 5)
        Me.lnkApriSkDestinatario.Name = "lnkApriSkDestinatario"
        Me.lnkApriSkDestinatario.Size = New System.Drawing.Size(149, 17)
        Me.lnkApriSkDestinatario.TabIndex = 767
        Me.lnkApriSkDestinatario.TabStop = True
        Me.lnkApriSkDestinatario.Text = "Apri Scheda Nominativo"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(8, 238)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(59, 13)
        Me.Label57.TabIndex = 760
        Me.Label57.Text = "Partita IVA"
        '
        'txtCF_D
        '
        Me.txtCF_D.AcceptsReturn = True
        Me.txtCF_D.AcceptsTab = True
        Me.txtCF_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCF_D.Location = New System.Drawing.Point(158, 253)
        Me.txtCF_D.Name = "txtCF_D"
        Me.txtCF_D.Size = New System.Drawing.Size(323, 22)
        Me.txtCF_D.TabIndex = 751
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(160, 238)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(79, 13)
        Me.Label58.TabIndex = 761
        Me.Label58.Text = "Codice Fiscale"
        '
        'LinkRicavaCF
        '
        Me.LinkRicavaCF.AutoSize = True
        Me.LinkRicavaCF.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkRicavaCF.Location = New System.Drawing.Point(382, 238)
        Me.LinkRicavaCF.Name = "LinkRicavaCF"
        Me.LinkRicavaCF.Size = New System.Drawing.Size(61, 13)
        Me.LinkRicavaCF.TabIndex = 762
        Me.LinkRicavaCF.TabStop = True
        Me.LinkRicavaCF.Text = "Ricava C.F."
        '
        'pan_AggiornaDatiAnagrafici
        '
        Me.pan_AggiornaDatiAnagrafici.BackColor = System.Drawing.SystemColors.Info
        Me.pan_AggiornaDatiAnagrafici.Controls.Add(Me.Label18)
        Me.pan_AggiornaDatiAnagrafici.Controls.Add(Me.lnk_AggiornaDatiAnagrafica)
        Me.pan_AggiornaDatiAnagrafici.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pan_AggiornaDatiAnagrafici.Location = New System.Drawing.Point(372, 331)
        Me.pan_AggiornaDatiAnagrafici.Name = "pan_AggiornaDatiAnagrafici"
        Me.pan_AggiornaDatiAnagrafici.Size = New System.Drawing.Size(272, 57)
        Me.pan_AggiornaDatiAnagrafici.TabIndex = 768
        Me.pan_AggiornaDatiAnagrafici.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(45, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(183, 30)
        Me.Label18.TabIndex = 707
        Me.Label18.Text = "I dati Anagrafici del Destinatario " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sono stati modificati."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lnk_AggiornaDatiAnagrafica
        '
        Me.lnk_AggiornaDatiAnagrafica.AutoSize = True
        Me.lnk_AggiornaDatiAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk_AggiornaDatiAnagrafica.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnk_AggiornaDatiAnagrafica.LinkColor = System.Drawing.Color.Blue
        Me.lnk_AggiornaDatiAnagrafica.Location = New System.Drawing.Point(10, 34)
        Me.lnk_AggiornaDatiAnagrafica.Name = "lnk_AggiornaDatiAnagrafica"
        Me.lnk_AggiornaDatiAnagrafica.Size = New System.Drawing.Size(252, 17)
        Me.lnk_AggiornaDatiAnagrafica.TabIndex = 706
        Me.lnk_AggiornaDatiAnagrafica.TabStop = True
        Me.lnk_AggiornaDatiAnagrafica.Text = "Aggiorna Dati Anagrafici nel documento"
        Me.lnk_AggiornaDatiAnagrafica.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCodNazione_Committente
        '
        Me.txtCodNazione_Committente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodNazione_Committente.Location = New System.Drawing.Point(376, 203)
        Me.txtCodNazione_Committente.MaxLength = 2
        Me.txtCodNazione_Committente.Name = "txtCodNazione_Committente"
        Me.txtCodNazione_Committente.Size = New System.Drawing.Size(69, 22)
        Me.txtCodNazione_Committente.TabIndex = 749
        '
        'opzIvaSospesa
        '
        Me.opzIvaSospesa.AutoSize = True
        Me.opzIvaSospesa.BackColor = System.Drawing.Color.Lavender
        Me.opzIvaSospesa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzIvaSospesa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzIvaSospesa.Location = New System.Drawing.Point(537, 32)
        Me.opzIvaSospesa.Name = "opzIvaSospesa"
        Me.opzIvaSospesa.Size = New System.Drawing.Size(95, 17)
        Me.opzIvaSospesa.TabIndex = 766
        Me.opzIvaSospesa.Text = "Split Payment"
        Me.opzIvaSospesa.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(160, 287)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(26, 13)
        Me.Label37.TabIndex = 771
        Me.Label37.Text = "PEC"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(9, 36)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(91, 13)
        Me.Label51.TabIndex = 755
        Me.Label51.Text = "Denominazione "
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(379, 186)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(61, 13)
        Me.Label99.TabIndex = 769
        Me.Label99.Text = "Cod. Stato"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtRagSoc_D
        '
        Me.txtRagSoc_D.AcceptsReturn = True
        Me.txtRagSoc_D.AcceptsTab = True
        Me.txtRagSoc_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRagSoc_D.Location = New System.Drawing.Point(6, 53)
        Me.txtRagSoc_D.Name = "txtRagSoc_D"
        Me.txtRagSoc_D.ReadOnly = True
        Me.txtRagSoc_D.Size = New System.Drawing.Size(640, 22)
        Me.txtRagSoc_D.TabIndex = 743
        Me.txtRagSoc_D.TabStop = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(6, 84)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(51, 13)
        Me.Label52.TabIndex = 756
        Me.Label52.Text = "Indirizzo"
        '
        'txtCittà_D
        '
        Me.txtCittà_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCittà_D.Location = New System.Drawing.Point(6, 153)
        Me.txtCittà_D.Name = "txtCittà_D"
        Me.txtCittà_D.Size = New System.Drawing.Size(439, 22)
        Me.txtCittà_D.TabIndex = 745
        '
        'txtIndirizzo_D
        '
        Me.txtIndirizzo_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndirizzo_D.Location = New System.Drawing.Point(6, 103)
        Me.txtIndirizzo_D.MaxLength = 100
        Me.txtIndirizzo_D.Name = "txtIndirizzo_D"
        Me.txtIndirizzo_D.Size = New System.Drawing.Size(640, 22)
        Me.txtIndirizzo_D.TabIndex = 744
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(6, 136)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(152, 13)
        Me.Label55.TabIndex = 763
        Me.Label55.Text = "Città / Comune di Residenza"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 287)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(107, 13)
        Me.Label15.TabIndex = 770
        Me.Label15.Text = "Codice destinatario"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(577, 136)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(27, 13)
        Me.Label53.TabIndex = 758
        Me.Label53.Text = "CAP"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtCodiceDestinatario
        '
        Me.txtCodiceDestinatario.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceDestinatario.Location = New System.Drawing.Point(6, 303)
        Me.txtCodiceDestinatario.MaxLength = 7
        Me.txtCodiceDestinatario.Name = "txtCodiceDestinatario"
        Me.txtCodiceDestinatario.Size = New System.Drawing.Size(149, 22)
        Me.txtCodiceDestinatario.TabIndex = 752
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(492, 136)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(53, 13)
        Me.Label54.TabIndex = 757
        Me.Label54.Text = "Provincia"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbNazione_D
        '
        Me.cmbNazione_D.AcceptsReturn = True
        Me.cmbNazione_D.AcceptsTab = True
        Me.cmbNazione_D.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNazione_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNazione_D.Location = New System.Drawing.Point(6, 203)
        Me.cmbNazione_D.Name = "cmbNazione_D"
        Me.cmbNazione_D.Size = New System.Drawing.Size(352, 22)
        Me.cmbNazione_D.TabIndex = 748
        '
        'txtProvincia_D
        '
        Me.txtProvincia_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvincia_D.Location = New System.Drawing.Point(490, 153)
        Me.txtProvincia_D.Name = "txtProvincia_D"
        Me.txtProvincia_D.Size = New System.Drawing.Size(69, 22)
        Me.txtProvincia_D.TabIndex = 746
        '
        'btnNazioneD
        '
        Me.btnNazioneD.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNazioneD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNazioneD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNazioneD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNazioneD.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNazioneD.Image = My.Resources.Resources.w10_search_25px
        Me.btnNazioneD.Location = New System.Drawing.Point(449, 199)
        Me.btnNazioneD.Name = "btnNazioneD"
        Me.btnNazioneD.Size = New System.Drawing.Size(30, 30)
        Me.btnNazioneD.TabIndex = 765
        Me.btnNazioneD.TabStop = False
        Me.btnNazioneD.UseVisualStyleBackColor = False
        '
        'txtCap_D
        '
        Me.txtCap_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCap_D.Location = New System.Drawing.Point(574, 153)
        Me.txtCap_D.Name = "txtCap_D"
        Me.txtCap_D.Size = New System.Drawing.Size(70, 22)
        Me.txtCap_D.TabIndex = 747
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(7, 185)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(86, 13)
        Me.Label56.TabIndex = 759
        Me.Label56.Text = "Nazione / Stato"
        '
        'btnComuneD1
        '
        Me.btnComuneD1.BackColor = System.Drawing.Color.GhostWhite
        Me.btnComuneD1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnComuneD1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnComuneD1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComuneD1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComuneD1.Image = My.Resources.Resources.w10_search_25px
        Me.btnComuneD1.Location = New System.Drawing.Point(449, 149)
        Me.btnComuneD1.Name = "btnComuneD1"
        Me.btnComuneD1.Size = New System.Drawing.Size(30, 30)
        Me.btnComuneD1.TabIndex = 764
        Me.btnComuneD1.TabStop = False
        Me.btnComuneD1.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox3.Controls.Add(Me.btnCancVeicoliAss)
        Me.GroupBox3.Controls.Add(Me.btnVeicolo)
        Me.GroupBox3.Controls.Add(Me.btnTornaSchedaPulsanti)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.cmbMarca)
        Me.GroupBox3.Controls.Add(Me.txtPrezzoIvato)
        Me.GroupBox3.Controls.Add(Me.txtPrezzo)
        Me.GroupBox3.Controls.Add(Me.txtIDTipologiaSoggetto)
        Me.GroupBox3.Controls.Add(Me.txtModelloAuto)
        Me.GroupBox3.Controls.Add(Me.txtTipoContatto)
        Me.GroupBox3.Controls.Add(Me.Label93)
        Me.GroupBox3.Controls.Add(Me.txtIDVeicoloCliente)
        Me.GroupBox3.Controls.Add(Me.Label71)
        Me.GroupBox3.Controls.Add(Me.txtKMPercorsi)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.txtTelaio)
        Me.GroupBox3.Controls.Add(Me.txtTarga)
        Me.GroupBox3.Controls.Add(Me.Label70)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label95)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 401)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(657, 168)
        Me.GroupBox3.TabIndex = 929
        Me.GroupBox3.TabStop = False
        '
        'btnCancVeicoliAss
        '
        Me.btnCancVeicoliAss.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCancVeicoliAss.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCancVeicoliAss.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancVeicoliAss.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancVeicoliAss.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancVeicoliAss.ForeColor = System.Drawing.Color.Black
        Me.btnCancVeicoliAss.Image = My.Resources.Resources.w10_clear_symbol_25px
        Me.btnCancVeicoliAss.Location = New System.Drawing.Point(472, 85)
        Me.btnCancVeicoliAss.Name = "btnCancVeicoliAss"
        Me.btnCancVeicoliAss.Size = New System.Drawing.Size(44, 26)
        Me.btnCancVeicoliAss.TabIndex = 932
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
        Me.btnVeicolo.Image = My.Resources.Resources.w10_car_25px
        Me.btnVeicolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVeicolo.Location = New System.Drawing.Point(525, 79)
        Me.btnVeicolo.Name = "btnVeicolo"
        Me.btnVeicolo.Size = New System.Drawing.Size(120, 36)
        Me.btnVeicolo.TabIndex = 931
        Me.btnVeicolo.Text = "Veicoli" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Associati"
        Me.btnVeicolo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVeicolo.UseVisualStyleBackColor = False
        '
        'btnTornaSchedaPulsanti
        '
        Me.btnTornaSchedaPulsanti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTornaSchedaPulsanti.BackColor = System.Drawing.Color.White
        Me.btnTornaSchedaPulsanti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTornaSchedaPulsanti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTornaSchedaPulsanti.Image = My.Resources.Resources.w10_return_32px
        Me.btnTornaSchedaPulsanti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTornaSchedaPulsanti.Location = New System.Drawing.Point(0, 121)
        Me.btnTornaSchedaPulsanti.Name = "btnTornaSchedaPulsanti"
        Me.btnTornaSchedaPulsanti.Size = New System.Drawing.Size(144, 46)
        Me.btnTornaSchedaPulsanti.TabIndex = 930
        Me.btnTornaSchedaPulsanti.Text = "Scheda pulsanti"
        Me.btnTornaSchedaPulsanti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTornaSchedaPulsanti.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(469, 69)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 13)
        Me.Label24.TabIndex = 737
        Me.Label24.Text = "Cancella"
        '
        'cmbMarca
        '
        Me.cmbMarca.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMarca.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMarca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarca.FormattingEnabled = True
        Me.cmbMarca.Location = New System.Drawing.Point(6, 23)
        Me.cmbMarca.Name = "cmbMarca"
        Me.cmbMarca.Size = New System.Drawing.Size(169, 21)
        Me.cmbMarca.TabIndex = 710
        '
        'txtPrezzoIvato
        '
        Me.txtPrezzoIvato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzoIvato.Location = New System.Drawing.Point(234, 130)
        Me.txtPrezzoIvato.Name = "txtPrezzoIvato"
        Me.txtPrezzoIvato.Size = New System.Drawing.Size(15, 22)
        Me.txtPrezzoIvato.TabIndex = 927
        Me.txtPrezzoIvato.Visible = False
        '
        'txtPrezzo
        '
        Me.txtPrezzo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzo.Location = New System.Drawing.Point(210, 130)
        Me.txtPrezzo.Name = "txtPrezzo"
    End Sub

End Class
