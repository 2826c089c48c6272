Partial Class Form_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Documenti))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label25)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label60)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtProvincia_D2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtCap_D2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label61)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label49)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtIndirizzo_D2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtRagSociale_D2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1081, 473)
        Me.SplitContainer1.SplitterDistance = 521
        Me.SplitContainer1.TabIndex = 1
        '
        'btnInfoSoggettoEstero
        '
        Me.btnInfoSoggettoEstero.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInfoSoggettoEstero.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInfoSoggettoEstero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInfoSoggettoEstero.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInfoSoggettoEstero.ForeColor = System.Drawing.Color.Blue
        Me.btnInfoSoggettoEstero.Image = My.Resources.Resources.help30x33
        Me.btnInfoSoggettoEstero.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInfoSoggettoEstero.Location = New System.Drawing.Point(415, 425)
        Me.btnInfoSoggettoEstero.Name = "btnInfoSoggettoEstero"
        Me.btnInfoSoggettoEstero.Size = New System.Drawing.Size(96, 37)
        Me.btnInfoSoggettoEstero.TabIndex = 773
        Me.btnInfoSoggettoEstero.Text = "Soggetto Estero"
        Me.btnInfoSoggettoEstero.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInfoSoggettoEstero.UseVisualStyleBackColor = False
        '
        'btnAggiornaDatiAnagrafici
        '
        Me.btnAggiornaDatiAnagrafici.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiornaDatiAnagrafici.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiornaDatiAnagrafici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiornaDatiAnagrafici.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiornaDatiAnagrafici.ForeColor = System.Drawing.Color.Black
        Me.btnAggiornaDatiAnagrafici.Image = My.Resources.Resources.w10_save_32px
        Me.btnAggiornaDatiAnagrafici.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAggiornaDatiAnagrafici.Location = New System.Drawing.Point(10, 369)
        Me.btnAggiornaDatiAnagrafici.Name = "btnAggiornaDatiAnagrafici"
        Me.btnAggiornaDatiAnagrafici.Size = New System.Drawing.Size(145, 49)
        Me.btnAggiornaDatiAnagrafici.TabIndex = 755
        Me.btnAggiornaDatiAnagrafici.Text = "Aggiorna dati " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Anagrafici"
        Me.btnAggiornaDatiAnagrafici.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiornaDatiAnagrafici.UseVisualStyleBackColor = False
        '
        'txtCodNazione_Committente
        '
        Me.txtCodNazione_Committente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodNazione_Committente.Location = New System.Drawing.Point(409, 157)
        Me.txtCodNazione_Committente.MaxLength = 2
        Me.txtCodNazione_Committente.Name = "txtCodNazione_Committente"
        Me.txtCodNazione_Committente.Size = New System.Drawing.Size(69, 22)
        Me.txtCodNazione_Committente.TabIndex = 3
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(167, 312)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(26, 13)
        Me.Label37.TabIndex = 751
        Me.Label37.Text = "PEC"
        '
        'txtPEC
        '
        Me.txtPEC.AcceptsReturn = True
        Me.txtPEC.AcceptsTab = True
        Me.txtPEC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPEC.Location = New System.Drawing.Point(165, 329)
        Me.txtPEC.MaxLength = 200
        Me.txtPEC.Name = "txtPEC"
        Me.txtPEC.Size = New System.Drawing.Size(350, 22)
        Me.txtPEC.TabIndex = 10
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(412, 138)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(61, 13)
        Me.Label100.TabIndex = 754
        Me.Label100.Text = "Cod. Stato"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtCodiceDestinatario
        '
        Me.txtCodiceDestinatario.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceDestinatario.Location = New System.Drawing.Point(10, 329)
        Me.txtCodiceDestinatario.MaxLength = 7
        Me.txtCodiceDestinatario.Name = "txtCodiceDestinatario"
        Me.txtCodiceDestinatario.Size = New System.Drawing.Size(149, 22)
        Me.txtCodiceDestinatario.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(15, 312)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(107, 13)
        Me.Label15.TabIndex = 750
        Me.Label15.Text = "Codice destinatario"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pan_AggiornaDatiAnagrafici
        '
        Me.pan_AggiornaDatiAnagrafici.BackColor = System.Drawing.SystemColors.Info
        Me.pan_AggiornaDatiAnagrafici.Controls.Add(Me.Label18)
        Me.pan_AggiornaDatiAnagrafici.Controls.Add(Me.lnk_AggiornaDatiAnagrafica)
        Me.pan_AggiornaDatiAnagrafici.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pan_AggiornaDatiAnagrafici.Location = New System.Drawing.Point(9, 420)
        Me.pan_AggiornaDatiAnagrafici.Name = "pan_AggiornaDatiAnagrafici"
        Me.pan_AggiornaDatiAnagrafici.Size = New System.Drawing.Size(376, 44)
        Me.pan_AggiornaDatiAnagrafici.TabIndex = 708
        Me.pan_AggiornaDatiAnagrafici.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(22, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(332, 17)
        Me.Label18.TabIndex = 707
        Me.Label18.Text = "I dati Anagrafici del Destinatario sono stati modificati."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lnk_AggiornaDatiAnagrafica
        '
        Me.lnk_AggiornaDatiAnagrafica.AutoSize = True
        Me.lnk_AggiornaDatiAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk_AggiornaDatiAnagrafica.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnk_AggiornaDatiAnagrafica.LinkColor = System.Drawing.Color.Blue
        Me.lnk_AggiornaDatiAnagrafica.Location = New System.Drawing.Point(94, 22)
        Me.lnk_AggiornaDatiAnagrafica.Name = "lnk_AggiornaDatiAnagrafica"
        Me.lnk_AggiornaDatiAnagrafica.Size = New System.Drawing.Size(156, 17)
        Me.lnk_AggiornaDatiAnagrafica.TabIndex = 706
        Me.lnk_AggiornaDatiAnagrafica.TabStop = True
        Me.lnk_AggiornaDatiAnagrafica.Text = "Aggiorna Dati Anagrafici"
        '
        'lnkApriSkDestinatario
        '
        Me.lnkApriSkDestinatario.AutoSize = True
        Me.lnkApriSkDestinatario.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkApriSkDestinatario.Location = New System.Drawing.Point(381, 4)
        Me.lnkApriSkDestinatario.Name = "lnkApriSkDestinatario"
        Me.lnkApriSkDestinatario.Size = New System.Drawing.Size(130, 13)
        Me.lnkApriSkDestinatario.TabIndex = 703
        Me.lnkApriSkDestinatario.TabStop = True
        Me.lnkApriSkDestinatario.Text = "Apri Scheda Nominativo"
        '
        'opzIvaSospesa
        '
        Me.opzIvaSospesa.AutoSize = True
        Me.opzIvaSospesa.BackColor = System.Drawing.SystemColors.Info
        Me.opzIvaSospesa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzIvaSospesa.Location = New System.Drawing.Point(415, 30)
        Me.opzIvaSospesa.Name = "opzIvaSospesa"
        Me.opzIvaSospesa.Size = New System.Drawing.Size(95, 17)
        Me.opzIvaSospesa.TabIndex = 702
        Me.opzIvaSospesa.Text = "Split Payment"
        Me.opzIvaSospesa.UseVisualStyleBackColor = False
        '
        'txtCittà_D
        '
        Me.txtCittà_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCittà_D.Location = New System.Drawing.Point(10, 218)
        Me.txtCittà_D.Name = "txtCittà_D"
        Me.txtCittà_D.Size = New System.Drawing.Size(308, 22)
        Me.txtCittà_D.TabIndex = 4
        '
        'btnComuneD1
        '
        Me.btnComuneD1.BackColor = System.Drawing.Color.GhostWhite
        Me.btnComuneD1.BackgroundImage = CType(resources.GetObject("btnComuneD1.BackgroundImage"), System.Drawing.Image)
        Me.btnComuneD1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnComuneD1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnComuneD1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComuneD1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComuneD1.Location = New System.Drawing.Point(324, 213)
        Me.btnComuneD1.Name = "btnComuneD1"
        Me.btnComuneD1.Size = New System.Drawing.Size(30, 30)
        Me.btnComuneD1.TabIndex = 683
        Me.btnComuneD1.TabStop = False
        Me.btnComuneD1.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(15, 198)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(152, 13)
        Me.Label55.TabIndex = 682
        Me.Label55.Text = "Città / Comune di Residenza"
        '
        'LinkRicavaCF
        '
        Me.LinkRicavaCF.AutoSize = True
        Me.LinkRicavaCF.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkRicavaCF.Location = New System.Drawing.Point(446, 254)
        Me.LinkRicavaCF.Name = "LinkRicavaCF"
        Me.LinkRicavaCF.Size = New System.Drawing.Size(61, 13)
        Me.LinkRicavaCF.TabIndex = 659
        Me.LinkRicavaCF.TabStop = True
        Me.LinkRicavaCF.Text = "Ricava C.F."
        '
        'btnNazioneD
        '
        Me.btnNazioneD.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNazioneD.BackgroundImage = My.Resources.Resources.w10_search_32px
        Me.btnNazioneD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNazioneD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNazioneD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNazioneD.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNazioneD.Location = New System.Drawing.Point(485, 153)
        Me.btnNazioneD.Name = "btnNazioneD"
        Me.btnNazioneD.Size = New System.Drawing.Size(30, 30)
        Me.btnNazioneD.TabIndex = 686
        Me.btnNazioneD.TabStop = False
        Me.btnNazioneD.UseVisualStyleBackColor = False
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(167, 253)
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
        Me.txtCF_D.Location = New System.Drawing.Point(165, 272)
        Me.txtCF_D.Name = "txtCF_D"
        Me.txtCF_D.Size = New System.Drawing.Size(350, 22)
        Me.txtCF_D.TabIndex = 8
        '
        'cmbNazione_D
        '
        Me.cmbNazione_D.AcceptsReturn = True
        Me.cmbNazione_D.AcceptsTab = True
        Me.cmbNazione_D.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNazione_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNazione_D.Location = New System.Drawing.Point(10, 157)
        Me.cmbNazione_D.Name = "cmbNazione_D"
        Me.cmbNazione_D.Size = New System.Drawing.Size(393, 22)
        Me.cmbNazione_D.TabIndex = 2
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(15, 253)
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
        Me.txtPIVA_D.Size = New System.Drawing.Size(149, 22)
        Me.txtPIVA_D.TabIndex = 7
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(449, 199)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(27, 13)
        Me.Label53.TabIndex = 513
        Me.Label53.Text = "CAP"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(370, 199)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(53, 13)
        Me.Label54.TabIndex = 512
        Me.Label54.Text = "Provincia"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtProvincia_D
        '
        Me.txtProvincia_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvincia_D.Location = New System.Drawing.Point(368, 216)
        Me.txtProvincia_D.Name = "txtProvincia_D"
        Me.txtProvincia_D.Size = New System.Drawing.Size(69, 22)
        Me.txtProvincia_D.TabIndex = 5
        '
        'txtCap_D
        '
        Me.txtCap_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCap_D.Location = New System.Drawing.Point(446, 216)
        Me.txtCap_D.Name = "txtCap_D"
        Me.txtCap_D.Size = New System.Drawing.Size(69, 22)
        Me.txtCap_D.TabIndex = 6
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(15, 85)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(51, 13)
        Me.Label52.TabIndex = 509
        Me.Label52.Text = "Indirizzo"
        '
        'txtIndirizzo_D
        '
        Me.txtIndirizzo_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndirizzo_D.Location = New System.Drawing.Point(10, 104)
        Me.txtIndirizzo_D.MaxLength = 100
        Me.txtIndirizzo_D.Name = "txtIndirizzo_D"
        Me.txtIndirizzo_D.Size = New System.Drawing.Size(505, 22)
        Me.txtIndirizzo_D.TabIndex = 1
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(15, 138)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(86, 13)
        Me.Label56.TabIndex = 517
        Me.Label56.Text = "Nazione / Stato"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(15, 33)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(91, 13)
        Me.Label51.TabIndex = 507
        Me.Label51.Text = "Denominazione "
        '
        'txtRagSoc_D
        '
        Me.txtRagSoc_D.AcceptsReturn = True
        Me.txtRagSoc_D.AcceptsTab = True
        Me.txtRagSoc_D.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRagSoc_D.Location = New System.Drawing.Point(10, 52)
        Me.txtRagSoc_D.Name = "txtRagSoc_D"
        Me.txtRagSoc_D.ReadOnly = True
        Me.txtRagSoc_D.Size = New System.Drawing.Size(505, 22)
        Me.txtRagSoc_D.TabIndex = 0
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label50.Location = New System.Drawing.Point(10, 2)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(109, 17)
        Me.Label50.TabIndex = 506
        Me.Label50.Text = "Dati Destinatario"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'LinkAltriIndirizzi
        '
        Me.LinkAltriIndirizzi.AutoSize = True
        Me.LinkAltriIndirizzi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkAltriIndirizzi.Location = New System.Drawing.Point(339, 86)
        Me.LinkAltriIndirizzi.Name = "LinkAltriIndirizzi"
        Me.LinkAltriIndirizzi.Size = New System.Drawing.Size(163, 13)
        Me.LinkAltriIndirizzi.TabIndex = 682
        Me.LinkAltriIndirizzi.TabStop = True
        Me.LinkAltriIndirizzi.Text = "Altri Indirizzi di Destinazione..."
        '
        'btnNazioneD2
        '
        Me.btnNazioneD2.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNazioneD2.BackgroundImage = My.Resources.Resources.w10_search_32px
        Me.btnNazioneD2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNazioneD2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNazioneD2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNazioneD2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNazioneD2.Location = New System.Drawing.Point(482, 154)
        Me.btnNazioneD2.Name = "btnNazioneD2"
        Me.btnNazioneD2.Size = New System.Drawing.Size(30, 30)
        Me.btnNazioneD2.TabIndex = 690
        Me.btnNazioneD2.TabStop = False
        Me.btnNazioneD2.UseVisualStyleBackColor = False
        '
        'cmbNazione_D2
        '
        Me.cmbNazione_D2.AcceptsReturn = True
        Me.cmbNazione_D2.AcceptsTab = True
        Me.cmbNazione_D2.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNazione_D2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNazione_D2.Location = New System.Drawing.Point(7, 158)
        Me.cmbNazione_D2.Name = "cmbNazione_D2"
        Me.cmbNazione_D2.Size = New System.Drawing.Size(469, 22)
        Me.cmbNazione_D2.TabIndex = 10
        '
        'txtCittà_D2
        '
        Me.txtCittà_D2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCittà_D2.Location = New System.Drawing.Point(7, 217)
        Me.txtCittà_D2.Name = "txtCittà_D2"
        Me.txtCittà_D2.Size = New System.Drawing.Size(300, 22)
        Me.txtCittà_D2.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(445, 200)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 13)
        Me.Label11.TabIndex = 684
        Me.Label11.Text = "CAP"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnComuneD2
        '
        Me.btnComuneD2.BackColor = System.Drawing.Color.GhostWhite
        Me.btnComuneD2.BackgroundImage = CType(resources.GetObject("btnComuneD2.BackgroundImage"), System.Drawing.Image)
        Me.btnComuneD2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnComuneD2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnComuneD2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComuneD2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComuneD2.Location = New System.Drawing.Point(313, 211)
        Me.btnComuneD2.Name = "btnComuneD2"
        Me.btnComuneD2.Size = New System.Drawing.Size(30, 30)
        Me.btnComuneD2.TabIndex = 687
        Me.btnComuneD2.TabStop = False
        Me.btnComuneD2.UseVisualStyleBackColor = False
        '
        'LinkUgualeAlDestinatario
        '
        Me.LinkUgualeAlDestinatario.AutoSize = True
        Me.LinkUgualeAlDestinatario.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkUgualeAlDestinatario.Location = New System.Drawing.Point(310, 30)
        Me.LinkUgualeAlDestinatario.Name = "LinkUgualeAlDestinatario"
        Me.LinkUgualeAlDestinatario.Size = New System.Drawing.Size(195, 17)
        Me.LinkUgualeAlDestinatario.TabIndex = 686
        Me.LinkUgualeAlDestinatario.TabStop = True
        Me.LinkUgualeAlDestinatario.Text = "Imposta Uguale al Destinatario"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label26.Location = New System.Drawing.Point(420, 391)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 15)
        Me.Label26.TabIndex = 687
        Me.Label26.Text = "TipoContatto"
        Me.Label26.Visible = False
        '
        'lblTipologiaNominativo
        '
        Me.lblTipologiaNominativo.AutoSize = True
        Me.lblTipologiaNominativo.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTipologiaNominativo.Location = New System.Drawing.Point(420, 368)
        Me.lblTipologiaNominativo.Name = "lblTipologiaNominativo"
        Me.lblTipologiaNominativo.Size = New System.Drawing.Size(66, 15)
        Me.lblTipologiaNominativo.TabIndex = 689
        Me.lblTipologiaNominativo.Text = "IDTipologia"
        Me.lblTipologiaNominativo.Visible = False
        '
        'txtTipoContatto
        '
        Me.txtTipoContatto.Location = New System.Drawing.Point(361, 387)
        Me.txtTipoContatto.Name = "txtTipoContatto"
        Me.txtTipoContatto.Size = New System.Drawing.Size(53, 22)
        Me.txtTipoContatto.TabIndex = 501
        Me.txtTipoContatto.Visible = False
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(14, 199)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(152, 13)
        Me.Label64.TabIndex = 685
        Me.Label64.Text = "Città / Comune di Residenza"
        '
        'txtIDTipologiaSoggetto
        '
        Me.txtIDTipologiaSoggetto.Location = New System.Drawing.Point(361, 363)
        Me.txtIDTipologiaSoggetto.Name = "txtIDTipologiaSoggetto"
        Me.txtIDTipologiaSoggetto.Size = New System.Drawing.Size(53, 22)
        Me.txtIDTipologiaSoggetto.TabIndex = 688
        Me.txtIDTipologiaSoggetto.Visible = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(13, 33)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(91, 13)
        Me.Label65.TabIndex = 532
        Me.Label65.Text = "Denominazione "
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(11, 140)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 13)
        Me.Label25.TabIndex = 526
        Me.Label25.Text = "Nazione / Stato"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(359, 200)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(53, 13)
        Me.Label60.TabIndex = 522
        Me.Label60.Text = "Provincia"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtProvincia_D2
        '
        Me.txtProvincia_D2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvincia_D2.Location = New System.Drawing.Point(360, 217)
        Me.txtProvincia_D2.Name = "txtProvincia_D2"
        Me.txtProvincia_D2.Size = New System.Drawing.Size(69, 22)
        Me.txtProvincia_D2.TabIndex = 12
        '
        'txtCap_D2
        '
        Me.txtCap_D2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCap_D2.Location = New System.Drawing.Point(443, 217)
        Me.txtCap_D2.Name = "txtCap_D2"
        Me.txtCap_D2.Size = New System.Drawing.Size(69, 22)
        Me.txtCap_D2.TabIndex = 13
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label61.Location = New System.Drawing.Point(13, 85)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(52, 15)
        Me.Label61.TabIndex = 519
        Me.Label61.Text = "Indirizzo"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label49.Location = New System.Drawing.Point(9, 5)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(85, 17)
        Me.Label49.TabIndex = 505
        Me.Label49.Text = "Destinazione"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtIndirizzo_D2
        '
        Me.txtIndirizzo_D2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndirizzo_D2.Location = New System.Drawing.Point(7, 104)
        Me.txtIndirizzo_D2.MaxLength = 100
        Me.txtIndirizzo_D2.Name = "txtIndirizzo_D2"
        Me.txtIndirizzo_D2.Size = New System.Drawing.Size(505, 22)
        Me.txtIndirizzo_D2.TabIndex = 9
        '
        'txtRagSociale_D2
        '
        Me.txtRagSociale_D2.BackColor = System.Drawing.SystemColors.Window
        Me.txtRagSociale_D2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRagSociale_D2.Location = New System.Drawing.Point(7, 52)
        Me.txtRagSociale_D2.Name = "txtRagSociale_D2"
        Me.txtRagSociale_D2.Size = New System.Drawing.Size(505, 22)
        Me.txtRagSociale_D2.TabIndex = 8
        '
        'TabDettagliDocumento
        '
        Me.TabDettagliDocumento.BackColor = System.Drawing.Color.GhostWhite
        Me.TabDettagliDocumento.Controls.Add(Me.LblPartiteAperteCliente)
        Me.TabDettagliDocumento.Controls.Add(Me.lblUtente)
        Me.TabDettagliDocumento.Controls.Add(Me.lblNumRighe)
        Me.TabDettagliDocumento.Controls.Add(Me.lblTotQta)
        Me.TabDettagliDocumento.Controls.Add(Me.dgDettagli)
        Me.TabDettagliDocumento.Controls.Add(Me.PanDettagliOpzioni)
        Me.TabDettagliDocumento.Controls.Add(Me.TabControl2)
        Me.TabDettagliDocumento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabDettagliDocumento.Location = New System.Drawing.Point(4, 22)
        Me.TabDettagliDocumento.Name = "TabDettagliDocumento"
        Me.TabDettagliDocumento.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDettagliDocumento.Size = New System.Drawing.Size(1088, 489)
        Me.TabDettagliDocumento.TabIndex = 0
        Me.TabDettagliDocumento.Text = "Dettagli Documento"
        '
        'LblPartiteAperteCliente
        '
        Me.LblPartiteAperteCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblPartiteAperteCliente.AutoSize = True
        Me.LblPartiteAperteCliente.BackColor = System.Drawing.Color.Transparent
        Me.LblPartiteAperteCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblPartiteAperteCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblPartiteAperteCliente.ForeColor = System.Drawing.Color.Navy
        Me.LblPartiteAperteCliente.Location = New System.Drawing.Point(408, 444)
        Me.LblPartiteAperteCliente.Name = "LblPartiteAperteCliente"
        Me.LblPartiteAperteCliente.Size = New System.Drawing.Size(148, 15)
        Me.LblPartiteAperteCliente.TabIndex = 919
        Me.LblPartiteAperteCliente.Text = "Tot. Partite Aperte Cliente: "
        '
        'lblUtente
        '
        Me.lblUtente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUtente.AutoSize = True
        Me.lblUtente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUtente.Location = New System.Drawing.Point(709, 444)
        Me.lblUtente.Name = "lblUtente"
        Me.lblUtente.Size = New System.Drawing.Size(125, 13)
        Me.lblUtente.TabIndex = 918
        Me.lblUtente.Text = "Documento salvato da:"
        '
        'lblNumRighe
        '
        Me.lblNumRighe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblNumRighe.AutoSize = True
        Me.lblNumRighe.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumRighe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNumRighe.Location = New System.Drawing.Point(5, 442)
        Me.lblNumRighe.Name = "lblNumRighe"
        Me.lblNumRighe.Size = New System.Drawing.Size(44, 15)
        Me.lblNumRighe.TabIndex = 916
        Me.lblNumRighe.Text = "N.voci:"
        '
        'lblTotQta
        '
        Me.lblTotQta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotQta.AutoSize = True
        Me.lblTotQta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotQta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotQta.Location = New System.Drawing.Point(203, 442)
        Me.lblTotQta.Name = "lblTotQta"
        Me.lblTotQta.Size = New System.Drawing.Size(52, 15)
        Me.lblTotQta.TabIndex = 917
        Me.lblTotQta.Text = "Tot. Qtà:"
        '
        'dgDettagli
        '
        Me.dgDettagli.AllowDrop = True
        Me.dgDettagli.AllowUserToAddRows = False
        Me.dgDettagli.AllowUserToOrderColumns = True
        Me.dgDettagli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.dgDettagli.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDettagli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDettagli.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgDettagli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDettagli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDRiga, Me.Col_nPos, Me.IDDocumento, Me.NumDoc, Me.CodArticolo, Me.categoria, Me.colUbicazioneMag, Me.Descrizione, Me.colTarga, Me.Taglia, Me.Colore, Me.col_ModArticolo, Me.UnitàM, Me.AliquotaIVA, Me.colIDDicIntento, Me.colNumProtocollo, Me.colDataRicevuta, Me.NumColli, Me.Quantità, Me.colDDTConsegnato, Me.Listino, Me.ModListino, Me.PrzUnit4dec, Me.PrzIvaEscl, Me.PrzIvaIncl, Me.StoricoPrezzi, Me.Sconto1, Me.Sconto2, Me.Sconto3, Me.TotaleImponibile, Me.TotaleImposta, Me.IDarticolo, Me.IDCodIva, Me.Anno, Me.IDCategorie, Me.Importo, Me.ImportoIvato, Me.Provv, Me.percentRic, Me.prezzoAcquisto, Me.przAcquistoIvato, Me.TotImponibileRicavo, Me.CalcRitAcconto, Me.QtaConsegnata, Me.QtaDaConsegnare, Me.Magazzino, Me.colTipoConto, Me.IDTipoConto, Me.CentroDiCosto, Me.IDCentroDiCosto, Me.IDTaglia, Me.IDColore, Me.IDDocIncluso, Me.IDTipoDocIncluso, Me.ScaricaMagazzino, Me.SerialeLotto, Me.DataScadLotto, Me.DataProdLotto, Me.IDTipologiaArt, Me.Giacenza, Me.IdFornRiferimento, Me.NomeFornitoreRif, Me.colIDMagazzino, Me.StoricoSconti, Me.IDOrigineDDT, Me.IDOrigineOrdine})
        Me.dgDettagli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgDettagli.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgDettagli.Location = New System.Drawing.Point(6, 202)
        Me.dgDettagli.Name = "dgDettagli"
        Me.dgDettagli.RowHeadersWidth = 30
        Me.dgDettagli.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgDettagli.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgDettagli.Size = New System.Drawing.Size(1076, 237)
        Me.dgDettagli.TabIndex = 2
        Me.dgDettagli.TabStop = False
        '
        'PanDettagliOpzioni
        '
        Me.PanDettagliOpzioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanDettagliOpzioni.Controls.Add(Me.btnCreaListaMagazzino)
        Me.PanDettagliOpzioni.Controls.Add(Me.btnCampiFattElttr)
        Me.PanDettagliOpzioni.Controls.Add(Me.btnInsRigaVuota)
        Me.PanDettagliOpzioni.Controls.Add(Me.btnElimina)
        Me.PanDettagliOpzioni.Controls.Add(Me.btnColonne)
        Me.PanDettagliOpzioni.Controls.Add(Me.btnSpostaRigaGiù)
        Me.PanDettagliOpzioni.Controls.Add(Me.btnSpostaRigaSu)
        Me.PanDettagliOpzioni.Controls.Add(Me.opzIvaPerCassa)
        Me.PanDettagliOpzioni.Controls.Add(Me.opzDataProduzLotto)
        Me.PanDettagliOpzioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.PanDettagliOpzioni.Location = New System.Drawing.Point(1, 460)
        Me.PanDettagliOpzioni.Name = "PanDettagliOpzioni"
        Me.PanDettagliOpzioni.Size = New System.Drawing.Size(1082, 26)
        Me.PanDettagliOpzioni.TabIndex = 909
        '
        'btnColonne
        '
        Me.btnColonne.BackColor = System.Drawing.Color.GhostWhite
        Me.btnColonne.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnColonne.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColonne.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnColonne.ForeColor = System.Drawing.Color.Black
        Me.btnColonne.Image = My.Resources.Resources.w10_table_properties_20px
        Me.btnColonne.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnColonne.Location = New System.Drawing.Point(3, 2)
        Me.btnColonne.Name = "btnColonne"
        Me.btnColonne.Size = New System.Drawing.Size(110, 23)
        Me.btnColonne.TabIndex = 724
        Me.btnColonne.Text = "Imp. Colonne"
        Me.btnColonne.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnColonne.UseVisualStyleBackColor = False
        '
        'btnSpostaRigaGiù
        '
        Me.btnSpostaRigaGiù.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSpostaRigaGiù.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSpostaRigaGiù.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpostaRigaGiù.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnSpostaRigaGiù.ForeColor = System.Drawing.Color.Black
        Me.btnSpostaRigaGiù.Image = My.Resources.Resources.w10_scroll_down_20px
        Me.btnSpostaRigaGiù.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpostaRigaGiù.Location = New System.Drawing.Point(200, 2)
        Me.btnSpostaRigaGiù.Name = "btnSpostaRigaGiù"
        Me.btnSpostaRigaGiù.Size = New System.Drawing.Size(87, 23)
        Me.btnSpostaRigaGiù.TabIndex = 723
        Me.btnSpostaRigaGiù.Text = "Riga Giu"
        Me.btnSpostaRigaGiù.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSpostaRigaGiù.UseVisualStyleBackColor = False
        '
        'btnSpostaRigaSu
        '
        Me.btnSpostaRigaSu.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSpostaRigaSu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSpostaRigaSu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpostaRigaSu.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnSpostaRigaSu.ForeColor = System.Drawing.Color.Black
        Me.btnSpostaRigaSu.Image = My.Resources.Resources.w10_scroll_up_20px
        Me.btnSpostaRigaSu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpostaRigaSu.Location = New System.Drawing.Point(113, 2)
        Me.btnSpostaRigaSu.Name = "btnSpostaRigaSu"
        Me.btnSpostaRigaSu.Size = New System.Drawing.Size(87, 23)
        Me.btnSpostaRigaSu.TabIndex = 722
        Me.btnSpostaRigaSu.Text = "Riga Su"
        Me.btnSpostaRigaSu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSpostaRigaSu.UseVisualStyleBackColor = False
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(1, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1087, 204)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.pannelloInsRapido)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1079, 178)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Inserimento Righe"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.btnIncassi)
        Me.Panel5.Controls.Add(Me.btnInsManuale)
        Me.Panel5.Controls.Add(Me.btnSpeseC)
        Me.Panel5.Controls.Add(Me.btnArticoli)
        Me.Panel5.Controls.Add(Me.lnkcancellaCentriCosto)
        Me.Panel5.Controls.Add(Me.btnInsServizi)
        Me.Panel5.Controls.Add(Me.cmbCentriDiCosto)
        Me.Panel5.Controls.Add(Me.btnRifFattura)
        Me.Panel5.Controls.Add(Me.btnArticoliCLiente)
        Me.Panel5.Controls.Add(Me.btnCentriDiCosto)
        Me.Panel5.Controls.Add(Me.lblCentriDiCosto)
        Me.Panel5.Location = New System.Drawing.Point(9, 67)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1060, 46)
        Me.Panel5.TabIndex = 636
        '
        'btnIncassi
        '
        Me.btnIncassi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnIncassi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnIncassi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIncassi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIncassi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIncassi.ForeColor = System.Drawing.Color.Black
        Me.btnIncassi.Image = My.Resources.Resources.w10_money_circulation_32px
        Me.btnIncassi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnIncassi.Location = New System.Drawing.Point(604, 6)
        Me.btnIncassi.Name = "btnIncassi"
        Me.btnIncassi.Size = New System.Drawing.Size(116, 36)
        Me.btnIncassi.TabIndex = 605
        Me.btnIncassi.Text = "Gestione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Incassi"
        Me.btnIncassi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnIncassi.UseVisualStyleBackColor = False
        '
        'btnInsManuale
        '
        Me.btnInsManuale.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsManuale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsManuale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsManuale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsManuale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsManuale.ForeColor = System.Drawing.Color.Black
        Me.btnInsManuale.Image = My.Resources.Resources.w10_insert_button_32px
        Me.btnInsManuale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsManuale.Location = New System.Drawing.Point(124, 6)
        Me.btnInsManuale.Name = "btnInsManuale"
        Me.btnInsManuale.Size = New System.Drawing.Size(120, 36)
        Me.btnInsManuale.TabIndex = 65
        Me.btnInsManuale.Text = "Inserimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Libero"
        Me.btnInsManuale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsManuale.UseVisualStyleBackColor = False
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
        Me.btnSpeseC.Location = New System.Drawing.Point(244, 6)
        Me.btnSpeseC.Name = "btnSpeseC"
        Me.btnSpeseC.Size = New System.Drawing.Size(120, 36)
        Me.btnSpeseC.TabIndex = 66
        Me.btnSpeseC.Text = "Spese Varie"
        Me.btnSpeseC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSpeseC.UseVisualStyleBackColor = False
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
        Me.btnArticoli.Location = New System.Drawing.Point(4, 6)
        Me.btnArticoli.Name = "btnArticoli"
        Me.btnArticoli.Size = New System.Drawing.Size(120, 36)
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
        Me.lnkcancellaCentriCosto.Location = New System.Drawing.Point(863, 2)
        Me.lnkcancellaCentriCosto.Name = "lnkcancellaCentriCosto"
        Me.lnkcancellaCentriCosto.Size = New System.Drawing.Size(50, 13)
        Me.lnkcancellaCentriCosto.TabIndex = 603
        Me.lnkcancellaCentriCosto.TabStop = True
        Me.lnkcancellaCentriCosto.Text = "Cancella"
        Me.lnkcancellaCentriCosto.Visible = False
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
        'cmbCentriDiCosto
        '
        Me.cmbCentriDiCosto.BackColor = System.Drawing.Color.Lavender
        Me.cmbCentriDiCosto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCentriDiCosto.DisplayMember = "Magazzino"
        Me.cmbCentriDiCosto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCentriDiCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCentriDiCosto.FormattingEnabled = True
        Me.cmbCentriDiCosto.Location = New System.Drawing.Point(732, 18)
        Me.cmbCentriDiCosto.Name = "cmbCentriDiCosto"
        Me.cmbCentriDiCosto.Size = New System.Drawing.Size(179, 21)
        Me.cmbCentriDiCosto.TabIndex = 600
        Me.cmbCentriDiCosto.ValueMember = "IDMagazzino"
        Me.cmbCentriDiCosto.Visible = False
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
        'btnCentriDiCosto
        '
        Me.btnCentriDiCosto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCentriDiCosto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCentriDiCosto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCentriDiCosto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCentriDiCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCentriDiCosto.Image = My.Resources.Resources.w10_search_25px
        Me.btnCentriDiCosto.Location = New System.Drawing.Point(915, 11)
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
        Me.lblCentriDiCosto.Location = New System.Drawing.Point(734, 3)
        Me.lblCentriDiCosto.Name = "lblCentriDiCosto"
        Me.lblCentriDiCosto.Size = New System.Drawing.Size(84, 13)
        Me.lblCentriDiCosto.TabIndex = 601
        Me.lblCentriDiCosto.Text = "Centri di Costo"
        Me.lblCentriDiCosto.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label129)
        Me.Panel2.Controls.Add(Me.Label130)
        Me.Panel2.Controls.Add(Me.txtIDVeicoloCliente)
        Me.Panel2.Controls.Add(Me.txtTelaio)
        Me.Panel2.Controls.Add(Me.btnInsDatiVeicoliInDoc)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.Label70)
        Me.Panel2.Controls.Add(Me.Label71)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.cmbMarca)
        Me.Panel2.Controls.Add(Me.btnCancVeicoliAss)
        Me.Panel2.Controls.Add(Me.btnVeicolo)
        Me.Panel2.Controls.Add(Me.Label93)
        Me.Panel2.Controls.Add(Me.txtKMPercorsi)
        Me.Panel2.Controls.Add(Me.txtModelloAuto)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.txtTarga)
        Me.Panel2.Location = New System.Drawing.Point(9, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1060, 60)
        Me.Panel2.TabIndex = 635
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.Color.White
        Me.Label129.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label129.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label129.Location = New System.Drawing.Point(470, 41)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(180, 17)
        Me.Label129.TabIndex = 636
        Me.Label129.Text = "+'Invio' per ricerca"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label130
        '
        Me.Label130.BackColor = System.Drawing.Color.White
        Me.Label130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label130.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label130.Location = New System.Drawing.Point(352, 41)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(117, 17)
        Me.Label130.TabIndex = 635
        Me.Label130.Text = "+'Invio' per ricerca"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtIDVeicoloCliente
        '
        Me.txtIDVeicoloCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDVeicoloCliente.Location = New System.Drawing.Point(786, 20)
        Me.txtIDVeicoloCliente.Name = "txtIDVeicoloCliente"
        Me.txtIDVeicoloCliente.ReadOnly = True
        Me.txtIDVeicoloCliente.Size = New System.Drawing.Size(15, 20)
        Me.txtIDVeicoloCliente.TabIndex = 627
        Me.txtIDVeicoloCliente.TabStop = False
        Me.txtIDVeicoloCliente.Visible = False
        '
        'txtTelaio
        '
        Me.txtTelaio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelaio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelaio.Location = New System.Drawing.Point(470, 20)
        Me.txtTelaio.Name = "txtTelaio"
        Me.txtTelaio.Size = New System.Drawing.Size(180, 22)
        Me.txtTelaio.TabIndex = 620
        '
        'btnInsDatiVeicoliInDoc
        '
        Me.btnInsDatiVeicoliInDoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsDatiVeicoliInDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsDatiVeicoliInDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsDatiVeicoliInDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsDatiVeicoliInDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsDatiVeicoliInDoc.ForeColor = System.Drawing.Color.Black
        Me.btnInsDatiVeicoliInDoc.Image = My.Resources.Resources.w10_add_receipt_25px
    End Sub
End Class
