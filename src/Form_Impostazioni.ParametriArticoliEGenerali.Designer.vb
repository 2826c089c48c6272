Partial Class Form_Impostazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.lnkPulisciUMPredef.Text = "Cancella"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label119.Location = New System.Drawing.Point(9, 47)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(75, 13)
        Me.Label119.TabIndex = 741
        Me.Label119.Text = "Imposta U.M."
        '
        'btnElencoUm2
        '
        Me.btnElencoUm2.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElencoUm2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElencoUm2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElencoUm2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElencoUm2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnElencoUm2.Image = My.Resources.Resources.w10_search_25px
        Me.btnElencoUm2.Location = New System.Drawing.Point(360, 59)
        Me.btnElencoUm2.Name = "btnElencoUm2"
        Me.btnElencoUm2.Size = New System.Drawing.Size(30, 30)
        Me.btnElencoUm2.TabIndex = 747
        Me.btnElencoUm2.UseVisualStyleBackColor = False
        '
        'btnElencoUm
        '
        Me.btnElencoUm.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElencoUm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElencoUm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElencoUm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElencoUm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnElencoUm.Image = My.Resources.Resources.w10_search_25px
        Me.btnElencoUm.Location = New System.Drawing.Point(162, 59)
        Me.btnElencoUm.Name = "btnElencoUm"
        Me.btnElencoUm.Size = New System.Drawing.Size(30, 30)
        Me.btnElencoUm.TabIndex = 742
        Me.btnElencoUm.UseVisualStyleBackColor = False
        '
        'txtUmPredefPeso
        '
        Me.txtUmPredefPeso.AcceptsReturn = True
        Me.txtUmPredefPeso.AcceptsTab = True
        Me.txtUmPredefPeso.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtUmPredefPeso.Location = New System.Drawing.Point(204, 63)
        Me.txtUmPredefPeso.Name = "txtUmPredefPeso"
        Me.txtUmPredefPeso.ReadOnly = True
        Me.txtUmPredefPeso.Size = New System.Drawing.Size(150, 22)
        Me.txtUmPredefPeso.TabIndex = 746
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.Control
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.txtPathAllegatiImgArticoli)
        Me.Panel9.Controls.Add(Me.Label157)
        Me.Panel9.Controls.Add(Me.Label156)
        Me.Panel9.Controls.Add(Me.btnPathAllegatiArticoli)
        Me.Panel9.Controls.Add(Me.Label155)
        Me.Panel9.Controls.Add(Me.Label154)
        Me.Panel9.Controls.Add(Me.opzParNoCopiaArt)
        Me.Panel9.Controls.Add(Me.opzParPersonalizzArt)
        Me.Panel9.Controls.Add(Me.opzParLocaleArt)
        Me.Panel9.Location = New System.Drawing.Point(411, 407)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(543, 160)
        Me.Panel9.TabIndex = 742
        '
        'txtPathAllegatiImgArticoli
        '
        Me.txtPathAllegatiImgArticoli.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtPathAllegatiImgArticoli.Location = New System.Drawing.Point(10, 111)
        Me.txtPathAllegatiImgArticoli.Multiline = True
        Me.txtPathAllegatiImgArticoli.Name = "txtPathAllegatiImgArticoli"
        Me.txtPathAllegatiImgArticoli.ReadOnly = True
        Me.txtPathAllegatiImgArticoli.Size = New System.Drawing.Size(466, 39)
        Me.txtPathAllegatiImgArticoli.TabIndex = 745
        Me.txtPathAllegatiImgArticoli.Visible = False
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.BackColor = System.Drawing.SystemColors.Info
        Me.Label157.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label157.ForeColor = System.Drawing.Color.Maroon
        Me.Label157.Location = New System.Drawing.Point(151, 27)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(133, 13)
        Me.Label157.TabIndex = 744
        Me.Label157.Text = "Lascia il file dove si trova"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.BackColor = System.Drawing.SystemColors.Info
        Me.Label156.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label156.ForeColor = System.Drawing.Color.Maroon
        Me.Label156.Location = New System.Drawing.Point(151, 90)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(268, 13)
        Me.Label156.TabIndex = 743
        Me.Label156.Text = "Copia file allegato in una cartella scelta dall'utente"
        '
        'btnPathAllegatiArticoli
        '
        Me.btnPathAllegatiArticoli.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPathAllegatiArticoli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPathAllegatiArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPathAllegatiArticoli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPathAllegatiArticoli.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnPathAllegatiArticoli.Image = My.Resources.Resources.w10_search_25px
        Me.btnPathAllegatiArticoli.Location = New System.Drawing.Point(482, 120)
        Me.btnPathAllegatiArticoli.Name = "btnPathAllegatiArticoli"
        Me.btnPathAllegatiArticoli.Size = New System.Drawing.Size(30, 30)
        Me.btnPathAllegatiArticoli.TabIndex = 678
        Me.btnPathAllegatiArticoli.TabStop = False
        Me.btnPathAllegatiArticoli.UseVisualStyleBackColor = False
        Me.btnPathAllegatiArticoli.Visible = False
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.BackColor = System.Drawing.SystemColors.Info
        Me.Label155.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label155.ForeColor = System.Drawing.Color.Maroon
        Me.Label155.Location = New System.Drawing.Point(151, 53)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(276, 26)
        Me.Label155.TabIndex = 740
        Me.Label155.Text = "Copia file allegato in cartella Applicazione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(programma " &
    "e database risiedono su supporto  USB)"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.BackColor = System.Drawing.Color.Transparent
        Me.Label154.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label154.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label154.Location = New System.Drawing.Point(5, 5)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(171, 13)
        Me.Label154.TabIndex = 642
        Me.Label154.Text = "Percorso copia Immagini Articoli"
        '
        'opzParNoCopiaArt
        '
        Me.opzParNoCopiaArt.AutoSize = True
        Me.opzParNoCopiaArt.Checked = True
        Me.opzParNoCopiaArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzParNoCopiaArt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzParNoCopiaArt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzParNoCopiaArt.Location = New System.Drawing.Point(10, 25)
        Me.opzParNoCopiaArt.Name = "opzParNoCopiaArt"
        Me.opzParNoCopiaArt.Size = New System.Drawing.Size(100, 17)
        Me.opzParNoCopiaArt.TabIndex = 641
        Me.opzParNoCopiaArt.TabStop = True
        Me.opzParNoCopiaArt.Text = "Nessuna copia"
        Me.opzParNoCopiaArt.UseVisualStyleBackColor = True
        '
        'opzParPersonalizzArt
        '
        Me.opzParPersonalizzArt.AutoSize = True
        Me.opzParPersonalizzArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzParPersonalizzArt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzParPersonalizzArt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzParPersonalizzArt.Location = New System.Drawing.Point(10, 85)
        Me.opzParPersonalizzArt.Name = "opzParPersonalizzArt"
        Me.opzParPersonalizzArt.Size = New System.Drawing.Size(99, 17)
        Me.opzParPersonalizzArt.TabIndex = 640
        Me.opzParPersonalizzArt.Text = "Personalizzato"
        Me.opzParPersonalizzArt.UseVisualStyleBackColor = True
        '
        'opzParLocaleArt
        '
        Me.opzParLocaleArt.AutoSize = True
        Me.opzParLocaleArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzParLocaleArt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzParLocaleArt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzParLocaleArt.Location = New System.Drawing.Point(10, 56)
        Me.opzParLocaleArt.Name = "opzParLocaleArt"
        Me.opzParLocaleArt.Size = New System.Drawing.Size(104, 17)
        Me.opzParLocaleArt.TabIndex = 639
        Me.opzParLocaleArt.Text = "Percorso Locale"
        Me.opzParLocaleArt.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.SystemColors.Control
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.txtIDCodIva)
        Me.Panel12.Controls.Add(Me.txtAliqIvaPredef)
        Me.Panel12.Controls.Add(Me.Label56)
        Me.Panel12.Controls.Add(Me.btnDescIVA)
        Me.Panel12.Controls.Add(Me.Label69)
        Me.Panel12.Location = New System.Drawing.Point(6, 5)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(399, 110)
        Me.Panel12.TabIndex = 741
        '
        'txtIDCodIva
        '
        Me.txtIDCodIva.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtIDCodIva.Location = New System.Drawing.Point(156, 42)
        Me.txtIDCodIva.Name = "txtIDCodIva"
        Me.txtIDCodIva.Size = New System.Drawing.Size(62, 22)
        Me.txtIDCodIva.TabIndex = 751
        Me.txtIDCodIva.Visible = False
        '
        'txtAliqIvaPredef
        '
        Me.txtAliqIvaPredef.AcceptsReturn = True
        Me.txtAliqIvaPredef.AcceptsTab = True
        Me.txtAliqIvaPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtAliqIvaPredef.Location = New System.Drawing.Point(8, 63)
        Me.txtAliqIvaPredef.Name = "txtAliqIvaPredef"
        Me.txtAliqIvaPredef.ReadOnly = True
        Me.txtAliqIvaPredef.Size = New System.Drawing.Size(346, 22)
        Me.txtAliqIvaPredef.TabIndex = 750
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label56.Location = New System.Drawing.Point(7, 45)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(114, 13)
        Me.Label56.TabIndex = 565
        Me.Label56.Text = "Imposta. Aliq. IVA (%)"
        '
        'btnDescIVA
        '
        Me.btnDescIVA.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDescIVA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDescIVA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDescIVA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescIVA.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnDescIVA.Image = My.Resources.Resources.w10_search_25px
        Me.btnDescIVA.Location = New System.Drawing.Point(360, 59)
        Me.btnDescIVA.Name = "btnDescIVA"
        Me.btnDescIVA.Size = New System.Drawing.Size(30, 30)
        Me.btnDescIVA.TabIndex = 566
        Me.btnDescIVA.UseVisualStyleBackColor = False
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label69.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label69.Location = New System.Drawing.Point(5, 5)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(130, 13)
        Me.Label69.TabIndex = 567
        Me.Label69.Text = "Aliquota Iva Predefinita "
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.SystemColors.Control
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.txtPathArticoliDaOrdinare)
        Me.Panel14.Controls.Add(Me.Label110)
        Me.Panel14.Controls.Add(Me.btnPathArticoliDaOrdinare)
        Me.Panel14.Controls.Add(Me.Label134)
        Me.Panel14.Location = New System.Drawing.Point(7, 457)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(399, 110)
        Me.Panel14.TabIndex = 740
        '
        'txtPathArticoliDaOrdinare
        '
        Me.txtPathArticoliDaOrdinare.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtPathArticoliDaOrdinare.Location = New System.Drawing.Point(8, 52)
        Me.txtPathArticoliDaOrdinare.Multiline = True
        Me.txtPathArticoliDaOrdinare.Name = "txtPathArticoliDaOrdinare"
        Me.txtPathArticoliDaOrdinare.ReadOnly = True
        Me.txtPathArticoliDaOrdinare.Size = New System.Drawing.Size(350, 48)
        Me.txtPathArticoliDaOrdinare.TabIndex = 557
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.BackColor = System.Drawing.Color.Lavender
        Me.Label110.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label110.Location = New System.Drawing.Point(5, 37)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(105, 13)
        Me.Label110.TabIndex = 738
        Me.Label110.Text = "Imposta il percorso"
        '
        'btnPathArticoliDaOrdinare
        '
        Me.btnPathArticoliDaOrdinare.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPathArticoliDaOrdinare.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPathArticoliDaOrdinare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPathArticoliDaOrdinare.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPathArticoliDaOrdinare.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnPathArticoliDaOrdinare.Image = My.Resources.Resources.w10_search_25px
        Me.btnPathArticoliDaOrdinare.Location = New System.Drawing.Point(364, 70)
        Me.btnPathArticoliDaOrdinare.Name = "btnPathArticoliDaOrdinare"
        Me.btnPathArticoliDaOrdinare.Size = New System.Drawing.Size(30, 30)
        Me.btnPathArticoliDaOrdinare.TabIndex = 558
        Me.btnPathArticoliDaOrdinare.TabStop = False
        Me.btnPathArticoliDaOrdinare.UseVisualStyleBackColor = False
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.BackColor = System.Drawing.Color.Transparent
        Me.Label134.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label134.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label134.Location = New System.Drawing.Point(5, 5)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(236, 13)
        Me.Label134.TabIndex = 559
        Me.Label134.Text = "Percorso salvataggio file Articoli da Ordinare"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.Control
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.chkLineeDescrInclusione)
        Me.Panel13.Controls.Add(Me.Panel19)
        Me.Panel13.Controls.Add(Me.chkAbiitaLottiSeriali)
        Me.Panel13.Controls.Add(Me.opzAutoSizeRows)
        Me.Panel13.Controls.Add(Me.lnkImpostaBarcodeSeriale)
        Me.Panel13.Controls.Add(Me.opzMovimentaArtSottoScorta)
        Me.Panel13.Controls.Add(Me.opzCaricoRapArtConSeriale)
        Me.Panel13.Controls.Add(Me.Label136)
        Me.Panel13.Controls.Add(Me.Label42)
        Me.Panel13.Controls.Add(Me.opzIncrQuantitòSullaRiga)
        Me.Panel13.Controls.Add(Me.Label53)
        Me.Panel13.Controls.Add(Me.opzInsLottoConScadImmediata)
        Me.Panel13.Controls.Add(Me.opzDataProduzLotto)
        Me.Panel13.Controls.Add(Me.Label118)
        Me.Panel13.Controls.Add(Me.Label132)
        Me.Panel13.Location = New System.Drawing.Point(411, 5)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(543, 398)
        Me.Panel13.TabIndex = 738
        '
        'chkLineeDescrInclusione
        '
        Me.chkLineeDescrInclusione.AutoSize = True
        Me.chkLineeDescrInclusione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkLineeDescrInclusione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkLineeDescrInclusione.Location = New System.Drawing.Point(292, 161)
        Me.chkLineeDescrInclusione.Name = "chkLineeDescrInclusione"
        Me.chkLineeDescrInclusione.Size = New System.Drawing.Size(219, 17)
        Me.chkLineeDescrInclusione.TabIndex = 758
        Me.chkLineeDescrInclusione.Text = "Nascondi linee descrittive Doc. inclusi"
        Me.chkLineeDescrInclusione.UseVisualStyleBackColor = True
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.SystemColors.Info
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.opzPrzEScAssociati)
        Me.Panel19.Controls.Add(Me.opzPrzListinoEScNominativo)
        Me.Panel19.Controls.Add(Me.opzUltimoPrezzoCliente)
        Me.Panel19.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Panel19.Location = New System.Drawing.Point(12, 29)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(329, 94)
        Me.Panel19.TabIndex = 748
        '
        'opzPrzEScAssociati
        '
        Me.opzPrzEScAssociati.AutoSize = True
        Me.opzPrzEScAssociati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzPrzEScAssociati.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzPrzEScAssociati.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzPrzEScAssociati.Location = New System.Drawing.Point(6, 36)
        Me.opzPrzEScAssociati.Name = "opzPrzEScAssociati"
        Me.opzPrzEScAssociati.Size = New System.Drawing.Size(211, 19)
        Me.opzPrzEScAssociati.TabIndex = 639
        Me.opzPrzEScAssociati.Text = "Prezzo e sconti associati al cliente"
        Me.opzPrzEScAssociati.UseVisualStyleBackColor = True
        '
        'opzPrzListinoEScNominativo
        '
        Me.opzPrzListinoEScNominativo.AutoSize = True
        Me.opzPrzListinoEScNominativo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzPrzListinoEScNominativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzPrzListinoEScNominativo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzPrzListinoEScNominativo.Location = New System.Drawing.Point(6, 9)
        Me.opzPrzListinoEScNominativo.Name = "opzPrzListinoEScNominativo"
        Me.opzPrzListinoEScNominativo.Size = New System.Drawing.Size(259, 19)
        Me.opzPrzListinoEScNominativo.TabIndex = 637
        Me.opzPrzListinoEScNominativo.Text = "Prezzo di listino e sconti associati al cliente"
        Me.opzPrzListinoEScNominativo.UseVisualStyleBackColor = True
        '
        'opzUltimoPrezzoCliente
        '
        Me.opzUltimoPrezzoCliente.AutoSize = True
        Me.opzUltimoPrezzoCliente.Checked = True
        Me.opzUltimoPrezzoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzUltimoPrezzoCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzUltimoPrezzoCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzUltimoPrezzoCliente.Location = New System.Drawing.Point(6, 63)
        Me.opzUltimoPrezzoCliente.Name = "opzUltimoPrezzoCliente"
        Me.opzUltimoPrezzoCliente.Size = New System.Drawing.Size(313, 19)
        Me.opzUltimoPrezzoCliente.TabIndex = 638
        Me.opzUltimoPrezzoCliente.TabStop = True
        Me.opzUltimoPrezzoCliente.Text = "Prezzo e sconti applicati nell'ultima fattura del cliente"
        Me.opzUltimoPrezzoCliente.UseVisualStyleBackColor = True
        '
        'chkAbiitaLottiSeriali
        '
        Me.chkAbiitaLottiSeriali.AutoSize = True
        Me.chkAbiitaLottiSeriali.Checked = True
        Me.chkAbiitaLottiSeriali.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAbiitaLottiSeriali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAbiitaLottiSeriali.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkAbiitaLottiSeriali.Location = New System.Drawing.Point(19, 270)
        Me.chkAbiitaLottiSeriali.Name = "chkAbiitaLottiSeriali"
        Me.chkAbiitaLottiSeriali.Size = New System.Drawing.Size(176, 17)
        Me.chkAbiitaLottiSeriali.TabIndex = 747
        Me.chkAbiitaLottiSeriali.Text = "Abilita gestione Lotti e Seriali"
        Me.chkAbiitaLottiSeriali.UseVisualStyleBackColor = True
        '
        'opzAutoSizeRows
        '
        Me.opzAutoSizeRows.AutoSize = True
        Me.opzAutoSizeRows.Checked = True
        Me.opzAutoSizeRows.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzAutoSizeRows.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAutoSizeRows.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzAutoSizeRows.Location = New System.Drawing.Point(19, 187)
        Me.opzAutoSizeRows.Name = "opzAutoSizeRows"
        Me.opzAutoSizeRows.Size = New System.Drawing.Size(174, 17)
        Me.opzAutoSizeRows.TabIndex = 745
        Me.opzAutoSizeRows.Text = "Adatta righe in base al testo "
        Me.opzAutoSizeRows.UseVisualStyleBackColor = True
        '
        'lnkImpostaBarcodeSeriale
        '
        Me.lnkImpostaBarcodeSeriale.AutoSize = True
        Me.lnkImpostaBarcodeSeriale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnkImpostaBarcodeSeriale.Location = New System.Drawing.Point(259, 367)
        Me.lnkImpostaBarcodeSeriale.Name = "lnkImpostaBarcodeSeriale"
        Me.lnkImpostaBarcodeSeriale.Size = New System.Drawing.Size(100, 13)
        Me.lnkImpostaBarcodeSeriale.TabIndex = 744
        Me.lnkImpostaBarcodeSeriale.TabStop = True
        Me.lnkImpostaBarcodeSeriale.Text = "Imposta parametri"
        Me.lnkImpostaBarcodeSeriale.Visible = False
        '
        'opzMovimentaArtSottoScorta
        '
        Me.opzMovimentaArtSottoScorta.AutoSize = True
        Me.opzMovimentaArtSottoScorta.Checked = True
        Me.opzMovimentaArtSottoScorta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzMovimentaArtSottoScorta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMovimentaArtSottoScorta.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzMovimentaArtSottoScorta.Location = New System.Drawing.Point(19, 210)
        Me.opzMovimentaArtSottoScorta.Name = "opzMovimentaArtSottoScorta"
        Me.opzMovimentaArtSottoScorta.Size = New System.Drawing.Size(246, 17)
        Me.opzMovimentaArtSottoScorta.TabIndex = 630
        Me.opzMovimentaArtSottoScorta.Text = "Abilita Movimentazione articoli sottoscorta"
        Me.opzMovimentaArtSottoScorta.UseVisualStyleBackColor = True
        '
        'opzCaricoRapArtConSeriale
        '
        Me.opzCaricoRapArtConSeriale.AutoSize = True
        Me.opzCaricoRapArtConSeriale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCaricoRapArtConSeriale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzCaricoRapArtConSeriale.Location = New System.Drawing.Point(19, 367)
        Me.opzCaricoRapArtConSeriale.Name = "opzCaricoRapArtConSeriale"
        Me.opzCaricoRapArtConSeriale.Size = New System.Drawing.Size(199, 17)
        Me.opzCaricoRapArtConSeriale.TabIndex = 720
        Me.opzCaricoRapArtConSeriale.Text = "Carico\Scarico  rapido da barcode"
        Me.opzCaricoRapArtConSeriale.UseVisualStyleBackColor = True
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label136.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label136.Location = New System.Drawing.Point(7, 344)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(98, 13)
        Me.Label136.TabIndex = 719
        Me.Label136.Text = "Articoli con seriali"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label42.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label42.Location = New System.Drawing.Point(7, 138)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(191, 13)
        Me.Label42.TabIndex = 587
        Me.Label42.Text = "Inserimento prodotti nei documenti"
        '
        'opzIncrQuantitòSullaRiga
        '
        Me.opzIncrQuantitòSullaRiga.AutoSize = True
        Me.opzIncrQuantitòSullaRiga.Checked = True
        Me.opzIncrQuantitòSullaRiga.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzIncrQuantitòSullaRiga.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzIncrQuantitòSullaRiga.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzIncrQuantitòSullaRiga.Location = New System.Drawing.Point(19, 161)
        Me.opzIncrQuantitòSullaRiga.Name = "opzIncrQuantitòSullaRiga"
        Me.opzIncrQuantitòSullaRiga.Size = New System.Drawing.Size(237, 17)
        Me.opzIncrQuantitòSullaRiga.TabIndex = 586
        Me.opzIncrQuantitòSullaRiga.Text = "Incrementa la Qtà  sulla riga già esistente"
        Me.opzIncrQuantitòSullaRiga.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label53.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label53.Location = New System.Drawing.Point(8, 247)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(151, 13)
        Me.Label53.TabIndex = 589
        Me.Label53.Text = "Articoli con Lotti e Scadenze"
        '
        'opzInsLottoConScadImmediata
        '
        Me.opzInsLottoConScadImmediata.AutoSize = True
        Me.opzInsLottoConScadImmediata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzInsLottoConScadImmediata.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzInsLottoConScadImmediata.Location = New System.Drawing.Point(19, 294)
        Me.opzInsLottoConScadImmediata.Name = "opzInsLottoConScadImmediata"
        Me.opzInsLottoConScadImmediata.Size = New System.Drawing.Size(219, 17)
        Me.opzInsLottoConScadImmediata.TabIndex = 0
        Me.opzInsLottoConScadImmediata.Text = "Proponi lotti con scadenza immediata"
        Me.opzInsLottoConScadImmediata.UseVisualStyleBackColor = True
        '
        'opzDataProduzLotto
        '
        Me.opzDataProduzLotto.AutoSize = True
        Me.opzDataProduzLotto.BackColor = System.Drawing.Color.Transparent
        Me.opzDataProduzLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDataProduzLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzDataProduzLotto.Location = New System.Drawing.Point(292, 270)
        Me.opzDataProduzLotto.Name = "opzDataProduzLotto"
        Me.opzDataProduzLotto.Size = New System.Drawing.Size(235, 17)
        Me.opzDataProduzLotto.TabIndex = 717
        Me.opzDataProduzLotto.Text = "Imposta uguale alla data del Documento"
        Me.opzDataProduzLotto.UseVisualStyleBackColor = False
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.BackColor = System.Drawing.Color.Transparent
        Me.Label118.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label118.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label118.Location = New System.Drawing.Point(5, 5)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(306, 13)
        Me.Label118.TabIndex = 636
        Me.Label118.Text = "Associa % di sconto sugli Articoli nei documenti di vendita"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label132.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label132.Location = New System.Drawing.Point(289, 247)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(136, 13)
        Me.Label132.TabIndex = 718
        Me.Label132.Text = "Data di Produzione Lotto"
        '
        'TabParametrigenerali
        '
        Me.TabParametrigenerali.BackColor = System.Drawing.Color.LightGray
        Me.TabParametrigenerali.Controls.Add(Me.Panel26)
        Me.TabParametrigenerali.Controls.Add(Me.Panel8)
        Me.TabParametrigenerali.Controls.Add(Me.panServizioWeb)
        Me.TabParametrigenerali.Controls.Add(Me.Panel18)
        Me.TabParametrigenerali.Controls.Add(Me.Panel16)
        Me.TabParametrigenerali.Controls.Add(Me.Panel15)
        Me.TabParametrigenerali.Controls.Add(Me.panAvvioProgramma)
        Me.TabParametrigenerali.Controls.Add(Me.Panel10)
        Me.TabParametrigenerali.Location = New System.Drawing.Point(4, 22)
        Me.TabParametrigenerali.Name = "TabParametrigenerali"
        Me.TabParametrigenerali.Padding = New System.Windows.Forms.Padding(3)
        Me.TabParametrigenerali.Size = New System.Drawing.Size(960, 575)
        Me.TabParametrigenerali.TabIndex = 1
        Me.TabParametrigenerali.Text = "Parametri Generali"
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.SystemColors.Control
        Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel26.Controls.Add(Me.Label31)
        Me.Panel26.Controls.Add(Me.Label25)
        Me.Panel26.Controls.Add(Me.cmbTimeout)
        Me.Panel26.Controls.Add(Me.Label30)
        Me.Panel26.Location = New System.Drawing.Point(793, 7)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(161, 98)
        Me.Panel26.TabIndex = 746
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Yellow
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(127, 57)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(18, 13)
        Me.Label31.TabIndex = 768
        Me.Label31.Text = "(?)"
        Me.ToolTip1.SetToolTip(Me.Label31, "Specifica il tempo massimo, in secondi, per la connessione." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Valore predefinito è " &
        "3000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Per connessioni lente aumentare il valore.")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label25.Location = New System.Drawing.Point(39, 39)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(82, 13)
        Me.Label25.TabIndex = 750
        Me.Label25.Text = "Timeout Conn."
        '
        'cmbTimeout
        '
        Me.cmbTimeout.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbTimeout.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTimeout.BackColor = System.Drawing.Color.Lavender
        Me.cmbTimeout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTimeout.DisplayMember = "Descrizione"
        Me.cmbTimeout.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbTimeout.FormattingEnabled = True
        Me.cmbTimeout.Items.AddRange(New Object() {"2000", "3000", "4000", "5000", "6000", "7000", "8000", "9000", "10000", "11000", "12000", "13000", "14000", "15000"})
        Me.cmbTimeout.Location = New System.Drawing.Point(39, 54)
        Me.cmbTimeout.Name = "cmbTimeout"
        Me.cmbTimeout.Size = New System.Drawing.Size(82, 21)
        Me.cmbTimeout.TabIndex = 749
        Me.cmbTimeout.ValueMember = "IDCodiceIva"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label30.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label30.Location = New System.Drawing.Point(17, 5)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(135, 13)
        Me.Label30.TabIndex = 742
        Me.Label30.Text = " T(Max) connessione web"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.txtIDCorrVendita)
        Me.Panel8.Controls.Add(Me.Label27)
        Me.Panel8.Controls.Add(Me.txtCodCorrispVendita)
        Me.Panel8.Controls.Add(Me.txtDescrCorrispV)
        Me.Panel8.Controls.Add(Me.txtIDContoBanca)
        Me.Panel8.Controls.Add(Me.Label35)
        Me.Panel8.Controls.Add(Me.txtContoBanca)
        Me.Panel8.Controls.Add(Me.txtDescrContoBanca)
        Me.Panel8.Controls.Add(Me.txtIDContoCassa)
        Me.Panel8.Controls.Add(Me.Label26)
        Me.Panel8.Controls.Add(Me.txtContoCassa)
        Me.Panel8.Controls.Add(Me.txtDescrContoCassa)
        Me.Panel8.Controls.Add(Me.txtIDContoVendite)
        Me.Panel8.Controls.Add(Me.txtIDContoAcq)
        Me.Panel8.Controls.Add(Me.txtIDContoServizi)
        Me.Panel8.Controls.Add(Me.Label76)
        Me.Panel8.Controls.Add(Me.txtDescrContropVMerce)
        Me.Panel8.Controls.Add(Me.txtCodVenditaMerci)
        Me.Panel8.Controls.Add(Me.Label73)
        Me.Panel8.Controls.Add(Me.txtDescrContropAcqMerce)
        Me.Panel8.Controls.Add(Me.txtCodAcqMerci)
        Me.Panel8.Controls.Add(Me.Label74)
        Me.Panel8.Controls.Add(Me.txtCodVenditaServizi)
        Me.Panel8.Controls.Add(Me.txtDescrContropServ)
        Me.Panel8.Controls.Add(Me.btnContiPredef)
        Me.Panel8.Controls.Add(Me.Label151)
        Me.Panel8.Controls.Add(Me.Label152)
        Me.Panel8.Controls.Add(Me.Label153)
        Me.Panel8.Controls.Add(Me.Label149)
        Me.Panel8.Controls.Add(Me.txtTipologiaECassa)
        Me.Panel8.Controls.Add(Me.btnUscitaCassa)
        Me.Panel8.Controls.Add(Me.Label150)
        Me.Panel8.Controls.Add(Me.txtDescrContropUCassa)
        Me.Panel8.Controls.Add(Me.txtCodContropUCassa)
        Me.Panel8.Controls.Add(Me.txtTipologiaUCassa)
        Me.Panel8.Controls.Add(Me.btnEntrataCassa)
        Me.Panel8.Controls.Add(Me.txtCodContropECassa)
        Me.Panel8.Controls.Add(Me.txtDescrContropECassa)
        Me.Panel8.Controls.Add(Me.Label148)
        Me.Panel8.Controls.Add(Me.txtTipologiaEBanca)
        Me.Panel8.Controls.Add(Me.btnUscitaBanca)
        Me.Panel8.Controls.Add(Me.Label147)
        Me.Panel8.Controls.Add(Me.txtDescrContropUBanca)
        Me.Panel8.Controls.Add(Me.txtCodContropUBanca)
        Me.Panel8.Controls.Add(Me.txtTipologiaUBanca)
        Me.Panel8.Controls.Add(Me.btnEntrataBanca)
        Me.Panel8.Controls.Add(Me.txtCodContropEBanca)
        Me.Panel8.Controls.Add(Me.txtDescrContropEBanca)
        Me.Panel8.Controls.Add(Me.Label146)
        Me.Panel8.Controls.Add(Me.Label72)
        Me.Panel8.Controls.Add(Me.Label71)
        Me.Panel8.Controls.Add(Me.Label70)
        Me.Panel8.Location = New System.Drawing.Point(4, 224)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(414, 348)
        Me.Panel8.TabIndex = 745
        '
        'txtIDCorrVendita
        '
        Me.txtIDCorrVendita.Location = New System.Drawing.Point(359, 165)
        Me.txtIDCorrVendita.Name = "txtIDCorrVendita"
        Me.txtIDCorrVendita.Size = New System.Drawing.Size(43, 22)
        Me.txtIDCorrVendita.TabIndex = 938
        Me.txtIDCorrVendita.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label27.Location = New System.Drawing.Point(21, 170)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(85, 13)
        Me.Label27.TabIndex = 937
        Me.Label27.Text = "Corrisp.vendita"
        '
        'txtCodCorrispVendita
        '
        Me.txtCodCorrispVendita.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodCorrispVendita.Location = New System.Drawing.Point(109, 165)
        Me.txtCodCorrispVendita.Name = "txtCodCorrispVendita"
        Me.txtCodCorrispVendita.ReadOnly = True
        Me.txtCodCorrispVendita.Size = New System.Drawing.Size(67, 22)
        Me.txtCodCorrispVendita.TabIndex = 935
        '
        'txtDescrCorrispV
        '
        Me.txtDescrCorrispV.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDescrCorrispV.Location = New System.Drawing.Point(183, 165)
        Me.txtDescrCorrispV.Name = "txtDescrCorrispV"
        Me.txtDescrCorrispV.ReadOnly = True
        Me.txtDescrCorrispV.Size = New System.Drawing.Size(219, 22)
        Me.txtDescrCorrispV.TabIndex = 936
        '
        'txtIDContoBanca
        '
        Me.txtIDContoBanca.Location = New System.Drawing.Point(359, 115)
        Me.txtIDContoBanca.Name = "txtIDContoBanca"
        Me.txtIDContoBanca.Size = New System.Drawing.Size(43, 22)
        Me.txtIDContoBanca.TabIndex = 934
        Me.txtIDContoBanca.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label35.Location = New System.Drawing.Point(5, 120)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(102, 13)
        Me.Label35.TabIndex = 933
        Me.Label35.Text = "Pagamento: Banca"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContoBanca
        '
        Me.txtContoBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtContoBanca.Location = New System.Drawing.Point(109, 115)
        Me.txtContoBanca.Name = "txtContoBanca"
        Me.txtContoBanca.ReadOnly = True
        Me.txtContoBanca.Size = New System.Drawing.Size(67, 22)
        Me.txtContoBanca.TabIndex = 931
        '
        'txtDescrContoBanca
        '
        Me.txtDescrContoBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDescrContoBanca.Location = New System.Drawing.Point(183, 115)
        Me.txtDescrContoBanca.Name = "txtDescrContoBanca"
        Me.txtDescrContoBanca.ReadOnly = True
        Me.txtDescrContoBanca.Size = New System.Drawing.Size(219, 22)
        Me.txtDescrContoBanca.TabIndex = 932
        '
        'txtIDContoCassa
        '
        Me.txtIDContoCassa.Location = New System.Drawing.Point(359, 90)
        Me.txtIDContoCassa.Name = "txtIDContoCassa"
        Me.txtIDContoCassa.Size = New System.Drawing.Size(43, 22)
        Me.txtIDContoCassa.TabIndex = 930
        Me.txtIDContoCassa.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label26.Location = New System.Drawing.Point(6, 95)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 13)
        Me.Label26.TabIndex = 929
        Me.Label26.Text = "Pagamento: Cassa"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContoCassa
        '
        Me.txtContoCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtContoCassa.Location = New System.Drawing.Point(109, 90)
        Me.txtContoCassa.Name = "txtContoCassa"
        Me.txtContoCassa.ReadOnly = True
        Me.txtContoCassa.Size = New System.Drawing.Size(67, 22)
        Me.txtContoCassa.TabIndex = 927
        '
        'txtDescrContoCassa
        '
        Me.txtDescrContoCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDescrContoCassa.Location = New System.Drawing.Point(183, 90)
        Me.txtDescrContoCassa.Name = "txtDescrContoCassa"
        Me.txtDescrContoCassa.ReadOnly = True
        Me.txtDescrContoCassa.Size = New System.Drawing.Size(219, 22)
        Me.txtDescrContoCassa.TabIndex = 928
        '
        'txtIDContoVendite
        '
        Me.txtIDContoVendite.Location = New System.Drawing.Point(359, 65)
        Me.txtIDContoVendite.Name = "txtIDContoVendite"
        Me.txtIDContoVendite.Size = New System.Drawing.Size(43, 22)
        Me.txtIDContoVendite.TabIndex = 926
        Me.txtIDContoVendite.Visible = False
        '
        'txtIDContoAcq
        '
        Me.txtIDContoAcq.Location = New System.Drawing.Point(359, 40)
        Me.txtIDContoAcq.Name = "txtIDContoAcq"
        Me.txtIDContoAcq.Size = New System.Drawing.Size(43, 22)
        Me.txtIDContoAcq.TabIndex = 924
        Me.txtIDContoAcq.Visible = False
        '
        'txtIDContoServizi
        '
        Me.txtIDContoServizi.Location = New System.Drawing.Point(359, 140)
        Me.txtIDContoServizi.Name = "txtIDContoServizi"
        Me.txtIDContoServizi.Size = New System.Drawing.Size(43, 22)
        Me.txtIDContoServizi.TabIndex = 925
        Me.txtIDContoServizi.Visible = False
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label76.Location = New System.Drawing.Point(25, 70)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(81, 13)
        Me.Label76.TabIndex = 923
        Me.Label76.Text = "Conto Vendita"
        '
        'txtDescrContropVMerce
        '
        Me.txtDescrContropVMerce.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDescrContropVMerce.Location = New System.Drawing.Point(183, 65)
        Me.txtDescrContropVMerce.Name = "txtDescrContropVMerce"
        Me.txtDescrContropVMerce.ReadOnly = True
        Me.txtDescrContropVMerce.Size = New System.Drawing.Size(219, 22)
        Me.txtDescrContropVMerce.TabIndex = 922
        '
        'txtCodVenditaMerci
        '
        Me.txtCodVenditaMerci.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodVenditaMerci.Location = New System.Drawing.Point(109, 65)
        Me.txtCodVenditaMerci.Name = "txtCodVenditaMerci"
        Me.txtCodVenditaMerci.ReadOnly = True
        Me.txtCodVenditaMerci.Size = New System.Drawing.Size(67, 22)
        Me.txtCodVenditaMerci.TabIndex = 917
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label73.Location = New System.Drawing.Point(19, 45)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(87, 13)
        Me.Label73.TabIndex = 919
        Me.Label73.Text = "Conto Acquisto"
        '
        'txtDescrContropAcqMerce
        '
        Me.txtDescrContropAcqMerce.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDescrContropAcqMerce.Location = New System.Drawing.Point(183, 40)
        Me.txtDescrContropAcqMerce.Name = "txtDescrContropAcqMerce"
        Me.txtDescrContropAcqMerce.ReadOnly = True
        Me.txtDescrContropAcqMerce.Size = New System.Drawing.Size(219, 22)
        Me.txtDescrContropAcqMerce.TabIndex = 918
        '
        'txtCodAcqMerci
        '
        Me.txtCodAcqMerci.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodAcqMerci.Location = New System.Drawing.Point(109, 40)
        Me.txtCodAcqMerci.Name = "txtCodAcqMerci"
        Me.txtCodAcqMerci.ReadOnly = True
        Me.txtCodAcqMerci.Size = New System.Drawing.Size(67, 22)
        Me.txtCodAcqMerci.TabIndex = 915
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label74.Location = New System.Drawing.Point(13, 145)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(93, 13)
        Me.Label74.TabIndex = 921
        Me.Label74.Text = "Spese Accessorie"
        '
        'txtCodVenditaServizi
        '
        Me.txtCodVenditaServizi.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodVenditaServizi.Location = New System.Drawing.Point(109, 140)
        Me.txtCodVenditaServizi.Name = "txtCodVenditaServizi"
        Me.txtCodVenditaServizi.ReadOnly = True
        Me.txtCodVenditaServizi.Size = New System.Drawing.Size(67, 22)
        Me.txtCodVenditaServizi.TabIndex = 916
        '
        'txtDescrContropServ
        '
        Me.txtDescrContropServ.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDescrContropServ.Location = New System.Drawing.Point(183, 140)
        Me.txtDescrContropServ.Name = "txtDescrContropServ"
        Me.txtDescrContropServ.ReadOnly = True
        Me.txtDescrContropServ.Size = New System.Drawing.Size(219, 22)
        Me.txtDescrContropServ.TabIndex = 920
        '
        'btnContiPredef
        '
        Me.btnContiPredef.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.btnContiPredef.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnContiPredef.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnContiPredef.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContiPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnContiPredef.ForeColor = System.Drawing.Color.White
        Me.btnContiPredef.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnContiPredef.Location = New System.Drawing.Point(306, 5)
        Me.btnContiPredef.Name = "btnContiPredef"
        Me.btnContiPredef.Size = New System.Drawing.Size(103, 26)
        Me.btnContiPredef.TabIndex = 910
        Me.btnContiPredef.TabStop = False
        Me.btnContiPredef.Text = "Conti Predefiniti"
        Me.btnContiPredef.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnContiPredef.UseVisualStyleBackColor = False
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label151.Location = New System.Drawing.Point(317, 213)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(55, 13)
        Me.Label151.TabIndex = 627
        Me.Label151.Text = "Tipologia"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label152.Location = New System.Drawing.Point(168, 214)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(66, 13)
        Me.Label152.TabIndex = 626
        Me.Label152.Text = "Descrizione"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label153.Location = New System.Drawing.Point(78, 214)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(77, 13)
        Me.Label153.TabIndex = 625
        Me.Label153.Text = "Contropartita"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label149.Location = New System.Drawing.Point(3, 317)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(76, 13)
        Me.Label149.TabIndex = 624
        Me.Label149.Text = "Entrata Cassa"
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtTipologiaECassa
        '
        Me.txtTipologiaECassa.AcceptsReturn = True
        Me.txtTipologiaECassa.AcceptsTab = True
        Me.txtTipologiaECassa.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipologiaECassa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTipologiaECassa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTipologiaECassa.Location = New System.Drawing.Point(320, 317)
        Me.txtTipologiaECassa.MaxLength = 3276700
        Me.txtTipologiaECassa.Name = "txtTipologiaECassa"
        Me.txtTipologiaECassa.ReadOnly = True
        Me.txtTipologiaECassa.Size = New System.Drawing.Size(50, 22)
        Me.txtTipologiaECassa.TabIndex = 623
        Me.txtTipologiaECassa.Text = "Attività"
        Me.txtTipologiaECassa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnUscitaCassa
        '
        Me.btnUscitaCassa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnUscitaCassa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUscitaCassa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUscitaCassa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUscitaCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnUscitaCassa.Image = My.Resources.Resources.w10_search_25px
        Me.btnUscitaCassa.Location = New System.Drawing.Point(372, 285)
        Me.btnUscitaCassa.Name = "btnUscitaCassa"
        Me.btnUscitaCassa.Size = New System.Drawing.Size(30, 30)
        Me.btnUscitaCassa.TabIndex = 619
        Me.btnUscitaCassa.TabStop = False
        Me.btnUscitaCassa.UseVisualStyleBackColor = False
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label150.Location = New System.Drawing.Point(7, 289)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(70, 13)
        Me.Label150.TabIndex = 618
        Me.Label150.Text = "Uscita Cassa"
        Me.Label150.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtDescrContropUCassa
        '
        Me.txtDescrContropUCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDescrContropUCassa.Location = New System.Drawing.Point(154, 289)
        Me.txtDescrContropUCassa.Name = "txtDescrContropUCassa"
        Me.txtDescrContropUCassa.ReadOnly = True
        Me.txtDescrContropUCassa.Size = New System.Drawing.Size(160, 22)
        Me.txtDescrContropUCassa.TabIndex = 617
        Me.txtDescrContropUCassa.Text = "Prelievo denaro dalla cassa"
        '
        'txtCodContropUCassa
        '
        Me.txtCodContropUCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodContropUCassa.Location = New System.Drawing.Point(81, 289)
        Me.txtCodContropUCassa.Name = "txtCodContropUCassa"
        Me.txtCodContropUCassa.ReadOnly = True
        Me.txtCodContropUCassa.Size = New System.Drawing.Size(67, 22)
        Me.txtCodContropUCassa.TabIndex = 614
        Me.txtCodContropUCassa.Text = "UCASSA"
        '
        'txtTipologiaUCassa
        '
        Me.txtTipologiaUCassa.AcceptsReturn = True
        Me.txtTipologiaUCassa.AcceptsTab = True
        Me.txtTipologiaUCassa.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipologiaUCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTipologiaUCassa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTipologiaUCassa.Location = New System.Drawing.Point(320, 289)
        Me.txtTipologiaUCassa.MaxLength = 3276700
        Me.txtTipologiaUCassa.Name = "txtTipologiaUCassa"
        Me.txtTipologiaUCassa.ReadOnly = True
        Me.txtTipologiaUCassa.Size = New System.Drawing.Size(50, 22)
        Me.txtTipologiaUCassa.TabIndex = 621
        Me.txtTipologiaUCassa.Text = "Passività"
        Me.txtTipologiaUCassa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnEntrataCassa
        '
        Me.btnEntrataCassa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEntrataCassa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEntrataCassa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEntrataCassa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEntrataCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnEntrataCassa.Image = My.Resources.Resources.w10_search_25px
        Me.btnEntrataCassa.Location = New System.Drawing.Point(372, 313)
        Me.btnEntrataCassa.Name = "btnEntrataCassa"
        Me.btnEntrataCassa.Size = New System.Drawing.Size(30, 30)
        Me.btnEntrataCassa.TabIndex = 616
        Me.btnEntrataCassa.TabStop = False
        Me.btnEntrataCassa.UseVisualStyleBackColor = False
        '
        'txtCodContropECassa
        '
        Me.txtCodContropECassa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodContropECassa.Location = New System.Drawing.Point(81, 317)
        Me.txtCodContropECassa.Name = "txtCodContropECassa"
        Me.txtCodContropECassa.ReadOnly = True
        Me.txtCodContropECassa.Size = New System.Drawing.Size(67, 22)
        Me.txtCodContropECassa.TabIndex = 613
        Me.txtCodContropECassa.Text = "ECASSA"
        '
        'txtDescrContropECassa
        '
        Me.txtDescrContropECassa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDescrContropECassa.Location = New System.Drawing.Point(154, 317)
        Me.txtDescrContropECassa.Name = "txtDescrContropECassa"
        Me.txtDescrContropECassa.ReadOnly = True
        Me.txtDescrContropECassa.Size = New System.Drawing.Size(160, 22)
        Me.txtDescrContropECassa.TabIndex = 615
        Me.txtDescrContropECassa.Text = "Versamento denaro in cassa"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label148.Location = New System.Drawing.Point(3, 259)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(78, 13)
        Me.Label148.TabIndex = 612
        Me.Label148.Text = "Entrata Banca"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtTipologiaEBanca
        '
        Me.txtTipologiaEBanca.AcceptsReturn = True
        Me.txtTipologiaEBanca.AcceptsTab = True
        Me.txtTipologiaEBanca.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipologiaEBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTipologiaEBanca.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTipologiaEBanca.Location = New System.Drawing.Point(320, 259)
        Me.txtTipologiaEBanca.MaxLength = 3276700
        Me.txtTipologiaEBanca.Name = "txtTipologiaEBanca"
        Me.txtTipologiaEBanca.ReadOnly = True
        Me.txtTipologiaEBanca.Size = New System.Drawing.Size(50, 22)
        Me.txtTipologiaEBanca.TabIndex = 611
        Me.txtTipologiaEBanca.Text = "Attività"
        Me.txtTipologiaEBanca.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnUscitaBanca
        '
        Me.btnUscitaBanca.BackColor = System.Drawing.Color.GhostWhite
        Me.btnUscitaBanca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUscitaBanca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUscitaBanca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUscitaBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnUscitaBanca.Image = My.Resources.Resources.w10_search_25px
        Me.btnUscitaBanca.Location = New System.Drawing.Point(372, 226)
        Me.btnUscitaBanca.Name = "btnUscitaBanca"
        Me.btnUscitaBanca.Size = New System.Drawing.Size(30, 30)
        Me.btnUscitaBanca.TabIndex = 607
        Me.btnUscitaBanca.TabStop = False
        Me.btnUscitaBanca.UseVisualStyleBackColor = False
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label147.Location = New System.Drawing.Point(7, 230)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(72, 13)
        Me.Label147.TabIndex = 606
        Me.Label147.Text = "Uscita Banca"
        Me.Label147.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtDescrContropUBanca
        '
        Me.txtDescrContropUBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDescrContropUBanca.Location = New System.Drawing.Point(154, 230)
        Me.txtDescrContropUBanca.Name = "txtDescrContropUBanca"
        Me.txtDescrContropUBanca.ReadOnly = True
        Me.txtDescrContropUBanca.Size = New System.Drawing.Size(160, 22)
        Me.txtDescrContropUBanca.TabIndex = 605
        Me.txtDescrContropUBanca.Text = "Prelievo dal conto corrente"
        '
        'txtCodContropUBanca
        '
        Me.txtCodContropUBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodContropUBanca.Location = New System.Drawing.Point(81, 230)
        Me.txtCodContropUBanca.Name = "txtCodContropUBanca"
        Me.txtCodContropUBanca.ReadOnly = True
        Me.txtCodContropUBanca.Size = New System.Drawing.Size(67, 22)
        Me.txtCodContropUBanca.TabIndex = 601
        Me.txtCodContropUBanca.Text = "UBANCA"
        '
        'txtTipologiaUBanca
        '
        Me.txtTipologiaUBanca.AcceptsReturn = True
        Me.txtTipologiaUBanca.AcceptsTab = True
        Me.txtTipologiaUBanca.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipologiaUBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTipologiaUBanca.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTipologiaUBanca.Location = New System.Drawing.Point(320, 230)
        Me.txtTipologiaUBanca.MaxLength = 3276700
        Me.txtTipologiaUBanca.Name = "txtTipologiaUBanca"
        Me.txtTipologiaUBanca.ReadOnly = True
        Me.txtTipologiaUBanca.Size = New System.Drawing.Size(50, 22)
        Me.txtTipologiaUBanca.TabIndex = 609
        Me.txtTipologiaUBanca.Text = "Passività"
        Me.txtTipologiaUBanca.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnEntrataBanca
        '
        Me.btnEntrataBanca.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEntrataBanca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEntrataBanca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEntrataBanca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEntrataBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnEntrataBanca.Image = My.Resources.Resources.w10_search_25px
        Me.btnEntrataBanca.Location = New System.Drawing.Point(372, 255)
        Me.btnEntrataBanca.Name = "btnEntrataBanca"
        Me.btnEntrataBanca.Size = New System.Drawing.Size(30, 30)
        Me.btnEntrataBanca.TabIndex = 604
        Me.btnEntrataBanca.TabStop = False
        Me.btnEntrataBanca.UseVisualStyleBackColor = False
        '
        'txtCodContropEBanca
        '
        Me.txtCodContropEBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodContropEBanca.Location = New System.Drawing.Point(81, 259)
        Me.txtCodContropEBanca.Name = "txtCodContropEBanca"
        Me.txtCodContropEBanca.ReadOnly = True
        Me.txtCodContropEBanca.Size = New System.Drawing.Size(67, 22)
        Me.txtCodContropEBanca.TabIndex = 600
        Me.txtCodContropEBanca.Text = "EBANCA"
        '
        'txtDescrContropEBanca
        '
        Me.txtDescrContropEBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDescrContropEBanca.Location = New System.Drawing.Point(154, 259)
        Me.txtDescrContropEBanca.Name = "txtDescrContropEBanca"
        Me.txtDescrContropEBanca.ReadOnly = True
        Me.txtDescrContropEBanca.Size = New System.Drawing.Size(160, 22)
        Me.txtDescrContropEBanca.TabIndex = 602
        Me.txtDescrContropEBanca.Text = "Versamento sul conto corrente"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label146.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label146.Location = New System.Drawing.Point(4, 195)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(257, 13)
        Me.Label146.TabIndex = 599
        Me.Label146.Text = "Contabilità - Conti default movimento Giroconto"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label72.Location = New System.Drawing.Point(188, 24)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(66, 13)
        Me.Label72.TabIndex = 582
        Me.Label72.Text = "Descrizione"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label71.Location = New System.Drawing.Point(103, 24)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(66, 13)
        Me.Label71.TabIndex = 581
        Me.Label71.Text = "Cod. Conto"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
    End Sub
End Class
