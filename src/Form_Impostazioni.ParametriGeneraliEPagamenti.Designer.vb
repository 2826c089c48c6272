Partial Class Form_Impostazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label70.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label70.Location = New System.Drawing.Point(4, 3)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(277, 13)
        Me.Label70.TabIndex = 578
        Me.Label70.Text = "Contabilità - Conti default Vendite - Acquisti - Servizi"
        Me.panServizioWeb.BackColor = System.Drawing.SystemColors.Control
        Me.panServizioWeb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panServizioWeb.Controls.Add(Me.lnlSbloccaSincr)
        Me.panServizioWeb.Controls.Add(Me.chkSincEsecuzDopoRegistraz)
        Me.panServizioWeb.Controls.Add(Me.Label23)
        Me.panServizioWeb.Controls.Add(Me.chkSincEsecuzAvvio)
        Me.panServizioWeb.Location = New System.Drawing.Point(590, 7)
        Me.panServizioWeb.Name = "panServizioWeb"
        Me.panServizioWeb.Size = New System.Drawing.Size(201, 98)
        Me.panServizioWeb.TabIndex = 744
        '
        'lnlSbloccaSincr
        '
        Me.lnlSbloccaSincr.AutoSize = True
        Me.lnlSbloccaSincr.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnlSbloccaSincr.Location = New System.Drawing.Point(5, 76)
        Me.lnlSbloccaSincr.Name = "lnlSbloccaSincr"
        Me.lnlSbloccaSincr.Size = New System.Drawing.Size(135, 13)
        Me.lnlSbloccaSincr.TabIndex = 748
        Me.lnlSbloccaSincr.TabStop = True
        Me.lnlSbloccaSincr.Text = "Sblocca Sincronizzazione"
        '
        'chkSincEsecuzDopoRegistraz
        '
        Me.chkSincEsecuzDopoRegistraz.AutoSize = True
        Me.chkSincEsecuzDopoRegistraz.BackColor = System.Drawing.Color.Transparent
        Me.chkSincEsecuzDopoRegistraz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSincEsecuzDopoRegistraz.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkSincEsecuzDopoRegistraz.Location = New System.Drawing.Point(3, 53)
        Me.chkSincEsecuzDopoRegistraz.Name = "chkSincEsecuzDopoRegistraz"
        Me.chkSincEsecuzDopoRegistraz.Size = New System.Drawing.Size(191, 17)
        Me.chkSincEsecuzDopoRegistraz.TabIndex = 747
        Me.chkSincEsecuzDopoRegistraz.Text = "Esegui dopo ogni Registrazione"
        Me.chkSincEsecuzDopoRegistraz.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label23.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label23.Location = New System.Drawing.Point(5, 5)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(144, 13)
        Me.Label23.TabIndex = 746
        Me.Label23.Text = "Sincronizzazione Dati Web"
        '
        'chkSincEsecuzAvvio
        '
        Me.chkSincEsecuzAvvio.AutoSize = True
        Me.chkSincEsecuzAvvio.BackColor = System.Drawing.Color.Transparent
        Me.chkSincEsecuzAvvio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSincEsecuzAvvio.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkSincEsecuzAvvio.Location = New System.Drawing.Point(3, 27)
        Me.chkSincEsecuzAvvio.Name = "chkSincEsecuzAvvio"
        Me.chkSincEsecuzAvvio.Size = New System.Drawing.Size(104, 17)
        Me.chkSincEsecuzAvvio.TabIndex = 745
        Me.chkSincEsecuzAvvio.Text = "Esegui all'avvio"
        Me.chkSincEsecuzAvvio.UseVisualStyleBackColor = False
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.SystemColors.Control
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.Label130)
        Me.Panel18.Controls.Add(Me.Label131)
        Me.Panel18.Controls.Add(Me.txtPathAllegatiDoc)
        Me.Panel18.Controls.Add(Me.btnPathAllegatiDoc)
        Me.Panel18.Controls.Add(Me.Label135)
        Me.Panel18.Controls.Add(Me.Label158)
        Me.Panel18.Controls.Add(Me.opzParNoCopiaDoc)
        Me.Panel18.Controls.Add(Me.opzParPersonalizzDoc)
        Me.Panel18.Controls.Add(Me.opzParLocaleDoc)
        Me.Panel18.Location = New System.Drawing.Point(423, 414)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(531, 158)
        Me.Panel18.TabIndex = 743
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.BackColor = System.Drawing.SystemColors.Info
        Me.Label130.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label130.ForeColor = System.Drawing.Color.Maroon
        Me.Label130.Location = New System.Drawing.Point(142, 29)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(133, 13)
        Me.Label130.TabIndex = 751
        Me.Label130.Text = "Lascia il file dove si trova"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.BackColor = System.Drawing.SystemColors.Info
        Me.Label131.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label131.ForeColor = System.Drawing.Color.Maroon
        Me.Label131.Location = New System.Drawing.Point(142, 92)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(268, 13)
        Me.Label131.TabIndex = 750
        Me.Label131.Text = "Copia file allegato in una cartella scelta dall'utente"
        '
        'txtPathAllegatiDoc
        '
        Me.txtPathAllegatiDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtPathAllegatiDoc.Location = New System.Drawing.Point(9, 113)
        Me.txtPathAllegatiDoc.Multiline = True
        Me.txtPathAllegatiDoc.Name = "txtPathAllegatiDoc"
        Me.txtPathAllegatiDoc.ReadOnly = True
        Me.txtPathAllegatiDoc.Size = New System.Drawing.Size(460, 39)
        Me.txtPathAllegatiDoc.TabIndex = 740
        '
        'btnPathAllegatiDoc
        '
        Me.btnPathAllegatiDoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPathAllegatiDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPathAllegatiDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPathAllegatiDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPathAllegatiDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnPathAllegatiDoc.Image = My.Resources.Resources.w10_search_25px
        Me.btnPathAllegatiDoc.Location = New System.Drawing.Point(475, 122)
        Me.btnPathAllegatiDoc.Name = "btnPathAllegatiDoc"
        Me.btnPathAllegatiDoc.Size = New System.Drawing.Size(30, 30)
        Me.btnPathAllegatiDoc.TabIndex = 741
        Me.btnPathAllegatiDoc.TabStop = False
        Me.btnPathAllegatiDoc.UseVisualStyleBackColor = False
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.BackColor = System.Drawing.SystemColors.Info
        Me.Label135.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label135.ForeColor = System.Drawing.Color.Maroon
        Me.Label135.Location = New System.Drawing.Point(142, 55)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(276, 26)
        Me.Label135.TabIndex = 749
        Me.Label135.Text = "Copia file allegato in cartella Applicazione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(programma e database risiedono s" &
    "u supporto  USB)"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.BackColor = System.Drawing.Color.Transparent
        Me.Label158.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label158.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label158.Location = New System.Drawing.Point(5, 5)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(183, 13)
        Me.Label158.TabIndex = 748
        Me.Label158.Text = "Percorso copia Allegati Documenti"
        '
        'opzParNoCopiaDoc
        '
        Me.opzParNoCopiaDoc.AutoSize = True
        Me.opzParNoCopiaDoc.Checked = True
        Me.opzParNoCopiaDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzParNoCopiaDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzParNoCopiaDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzParNoCopiaDoc.Location = New System.Drawing.Point(5, 27)
        Me.opzParNoCopiaDoc.Name = "opzParNoCopiaDoc"
        Me.opzParNoCopiaDoc.Size = New System.Drawing.Size(100, 17)
        Me.opzParNoCopiaDoc.TabIndex = 747
        Me.opzParNoCopiaDoc.TabStop = True
        Me.opzParNoCopiaDoc.Text = "Nessuna copia"
        Me.opzParNoCopiaDoc.UseVisualStyleBackColor = True
        '
        'opzParPersonalizzDoc
        '
        Me.opzParPersonalizzDoc.AutoSize = True
        Me.opzParPersonalizzDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzParPersonalizzDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzParPersonalizzDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzParPersonalizzDoc.Location = New System.Drawing.Point(5, 87)
        Me.opzParPersonalizzDoc.Name = "opzParPersonalizzDoc"
        Me.opzParPersonalizzDoc.Size = New System.Drawing.Size(99, 17)
        Me.opzParPersonalizzDoc.TabIndex = 746
        Me.opzParPersonalizzDoc.Text = "Personalizzato"
        Me.opzParPersonalizzDoc.UseVisualStyleBackColor = True
        '
        'opzParLocaleDoc
        '
        Me.opzParLocaleDoc.AutoSize = True
        Me.opzParLocaleDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzParLocaleDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzParLocaleDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzParLocaleDoc.Location = New System.Drawing.Point(5, 58)
        Me.opzParLocaleDoc.Name = "opzParLocaleDoc"
        Me.opzParLocaleDoc.Size = New System.Drawing.Size(104, 17)
        Me.opzParLocaleDoc.TabIndex = 745
        Me.opzParLocaleDoc.Text = "Percorso Locale"
        Me.opzParLocaleDoc.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.SystemColors.Control
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.btnParFattElettronica)
        Me.Panel16.Controls.Add(Me.lnkPathFileFatturePA)
        Me.Panel16.Controls.Add(Me.Label133)
        Me.Panel16.Controls.Add(Me.opzModuloFattPA)
        Me.Panel16.Location = New System.Drawing.Point(423, 7)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(164, 98)
        Me.Panel16.TabIndex = 742
        '
        'btnParFattElettronica
        '
        Me.btnParFattElettronica.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.btnParFattElettronica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnParFattElettronica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnParFattElettronica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnParFattElettronica.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnParFattElettronica.ForeColor = System.Drawing.Color.White
        Me.btnParFattElettronica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnParFattElettronica.Location = New System.Drawing.Point(64, 67)
        Me.btnParFattElettronica.Name = "btnParFattElettronica"
        Me.btnParFattElettronica.Size = New System.Drawing.Size(87, 26)
        Me.btnParFattElettronica.TabIndex = 912
        Me.btnParFattElettronica.TabStop = False
        Me.btnParFattElettronica.Text = "Dati Accesso"
        Me.btnParFattElettronica.UseVisualStyleBackColor = False
        '
        'lnkPathFileFatturePA
        '
        Me.lnkPathFileFatturePA.AutoSize = True
        Me.lnkPathFileFatturePA.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnkPathFileFatturePA.Location = New System.Drawing.Point(3, 50)
        Me.lnkPathFileFatturePA.Name = "lnkPathFileFatturePA"
        Me.lnkPathFileFatturePA.Size = New System.Drawing.Size(111, 13)
        Me.lnkPathFileFatturePA.TabIndex = 743
        Me.lnkPathFileFatturePA.TabStop = True
        Me.lnkPathFileFatturePA.Text = "Cartella salvataggio "
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label133.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label133.Location = New System.Drawing.Point(5, 5)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(146, 13)
        Me.Label133.TabIndex = 742
        Me.Label133.Text = "Modulo Fattura Elettronica"
        '
        'opzModuloFattPA
        '
        Me.opzModuloFattPA.AutoSize = True
        Me.opzModuloFattPA.BackColor = System.Drawing.Color.Transparent
        Me.opzModuloFattPA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzModuloFattPA.Enabled = False
        Me.opzModuloFattPA.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzModuloFattPA.Location = New System.Drawing.Point(5, 26)
        Me.opzModuloFattPA.Name = "opzModuloFattPA"
        Me.opzModuloFattPA.Size = New System.Drawing.Size(91, 17)
        Me.opzModuloFattPA.TabIndex = 741
        Me.opzModuloFattPA.Text = "Non Attivato"
        Me.opzModuloFattPA.UseVisualStyleBackColor = False
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.SystemColors.Control
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.chkAvvisaSeTargaNonInserita)
        Me.Panel15.Controls.Add(Me.Label24)
        Me.Panel15.Controls.Add(Me.Panel21)
        Me.Panel15.Controls.Add(Me.Panel5)
        Me.Panel15.Controls.Add(Me.Panel24)
        Me.Panel15.Controls.Add(Me.Label33)
        Me.Panel15.Controls.Add(Me.opzIvaPerCassa)
        Me.Panel15.Controls.Add(Me.Label163)
        Me.Panel15.Controls.Add(Me.txtFormattazTotDoc)
        Me.Panel15.Controls.Add(Me.txtFormattazPrezzo)
        Me.Panel15.Controls.Add(Me.Label162)
        Me.Panel15.Controls.Add(Me.cmbValuta)
        Me.Panel15.Controls.Add(Me.opzCentriDiCosto)
        Me.Panel15.Controls.Add(Me.Label54)
        Me.Panel15.Controls.Add(Me.Label125)
        Me.Panel15.Controls.Add(Me.Label57)
        Me.Panel15.Controls.Add(Me.opzEcoContributo)
        Me.Panel15.Controls.Add(Me.Label39)
        Me.Panel15.Controls.Add(Me.opzAvvisaQtaInferiore)
        Me.Panel15.Controls.Add(Me.txtRitAcconto)
        Me.Panel15.Controls.Add(Me.cmbNumDecTotDoc)
        Me.Panel15.Controls.Add(Me.txtPercorsoFilePDF)
        Me.Panel15.Controls.Add(Me.Label78)
        Me.Panel15.Controls.Add(Me.Label52)
        Me.Panel15.Controls.Add(Me.Label34)
        Me.Panel15.Controls.Add(Me.btnSalvaPathPDF)
        Me.Panel15.Controls.Add(Me.cmbNumDecPrezzi)
        Me.Panel15.Controls.Add(Me.Label77)
        Me.Panel15.Controls.Add(Me.Label79)
        Me.Panel15.Controls.Add(Me.cmbNumDecimaliQta)
        Me.Panel15.Location = New System.Drawing.Point(423, 107)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(531, 306)
        Me.Panel15.TabIndex = 741
        '
        'chkAvvisaSeTargaNonInserita
        '
        Me.chkAvvisaSeTargaNonInserita.AutoSize = True
        Me.chkAvvisaSeTargaNonInserita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAvvisaSeTargaNonInserita.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkAvvisaSeTargaNonInserita.Location = New System.Drawing.Point(12, 59)
        Me.chkAvvisaSeTargaNonInserita.Name = "chkAvvisaSeTargaNonInserita"
        Me.chkAvvisaSeTargaNonInserita.Size = New System.Drawing.Size(266, 17)
        Me.chkAvvisaSeTargaNonInserita.TabIndex = 760
        Me.chkAvvisaSeTargaNonInserita.Text = "Abilita e avvisa se la targa veicoli non è inserita"
        Me.chkAvvisaSeTargaNonInserita.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label24.Location = New System.Drawing.Point(352, 15)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(117, 13)
        Me.Label24.TabIndex = 759
        Me.Label24.Text = "% Ritenuta d'acconto"
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.Black
        Me.Panel21.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Panel21.Location = New System.Drawing.Point(19, 86)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(472, 2)
        Me.Panel21.TabIndex = 758
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Panel5.Location = New System.Drawing.Point(19, 136)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(472, 2)
        Me.Panel5.TabIndex = 757
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.Black
        Me.Panel24.Location = New System.Drawing.Point(19, 242)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(472, 2)
        Me.Panel24.TabIndex = 756
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label33.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label33.Location = New System.Drawing.Point(308, 93)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(142, 13)
        Me.Label33.TabIndex = 753
        Me.Label33.Text = "Esigibilità differita dell'IVA"
        '
        'opzIvaPerCassa
        '
        Me.opzIvaPerCassa.AutoSize = True
        Me.opzIvaPerCassa.BackColor = System.Drawing.Color.Transparent
        Me.opzIvaPerCassa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzIvaPerCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzIvaPerCassa.Location = New System.Drawing.Point(377, 118)
        Me.opzIvaPerCassa.Name = "opzIvaPerCassa"
        Me.opzIvaPerCassa.Size = New System.Drawing.Size(55, 17)
        Me.opzIvaPerCassa.TabIndex = 752
        Me.opzIvaPerCassa.Text = "Attiva"
        Me.opzIvaPerCassa.UseVisualStyleBackColor = False
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label163.Location = New System.Drawing.Point(166, 169)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(81, 13)
        Me.Label163.TabIndex = 743
        Me.Label163.Text = "Formattazione"
        '
        'txtFormattazTotDoc
        '
        Me.txtFormattazTotDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtFormattazTotDoc.Location = New System.Drawing.Point(159, 216)
        Me.txtFormattazTotDoc.Name = "txtFormattazTotDoc"
        Me.txtFormattazTotDoc.ReadOnly = True
        Me.txtFormattazTotDoc.Size = New System.Drawing.Size(123, 22)
        Me.txtFormattazTotDoc.TabIndex = 742
        '
        'txtFormattazPrezzo
        '
        Me.txtFormattazPrezzo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtFormattazPrezzo.Location = New System.Drawing.Point(159, 184)
        Me.txtFormattazPrezzo.Name = "txtFormattazPrezzo"
        Me.txtFormattazPrezzo.ReadOnly = True
        Me.txtFormattazPrezzo.Size = New System.Drawing.Size(123, 22)
        Me.txtFormattazPrezzo.TabIndex = 741
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label162.Location = New System.Drawing.Point(317, 170)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(39, 13)
        Me.Label162.TabIndex = 740
        Me.Label162.Text = "Valuta"
        '
        'cmbValuta
        '
        Me.cmbValuta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbValuta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbValuta.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbValuta.FormattingEnabled = True
        Me.cmbValuta.Items.AddRange(New Object() {"", "€ (Euro)", "$ (Dollaro)", "£ (Sterlina)", "¥ (Yen)", "CHF (Franco Svizzero)", "Fr (Franco Svizzero)"})
        Me.cmbValuta.Location = New System.Drawing.Point(314, 185)
        Me.cmbValuta.Name = "cmbValuta"
        Me.cmbValuta.Size = New System.Drawing.Size(123, 21)
        Me.cmbValuta.TabIndex = 739
        Me.ToolTip1.SetToolTip(Me.cmbValuta, "Si consiglia di utilizzare il numero di 3 decimali" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nella gestio" &
        "ne dei prezzi.")
        '
        'opzCentriDiCosto
        '
        Me.opzCentriDiCosto.AutoSize = True
        Me.opzCentriDiCosto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCentriDiCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzCentriDiCosto.Location = New System.Drawing.Point(213, 116)
        Me.opzCentriDiCosto.Name = "opzCentriDiCosto"
        Me.opzCentriDiCosto.Size = New System.Drawing.Size(59, 17)
        Me.opzCentriDiCosto.TabIndex = 738
        Me.opzCentriDiCosto.Text = "Abilita"
        Me.opzCentriDiCosto.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label54.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label54.Location = New System.Drawing.Point(184, 93)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(84, 13)
        Me.Label54.TabIndex = 737
        Me.Label54.Text = "Centri di Costo"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.BackColor = System.Drawing.Color.Transparent
        Me.Label125.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label125.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label125.Location = New System.Drawing.Point(12, 145)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(231, 13)
        Me.Label125.TabIndex = 630
        Me.Label125.Text = "Impostazione Numeri Decimali e Tipo Valuta"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label57.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label57.Location = New System.Drawing.Point(9, 93)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(114, 13)
        Me.Label57.TabIndex = 597
        Me.Label57.Text = "Eco Contributo RAEE"
        '
        'opzEcoContributo
        '
        Me.opzEcoContributo.AutoSize = True
        Me.opzEcoContributo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzEcoContributo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzEcoContributo.Location = New System.Drawing.Point(64, 116)
        Me.opzEcoContributo.Name = "opzEcoContributo"
        Me.opzEcoContributo.Size = New System.Drawing.Size(59, 17)
        Me.opzEcoContributo.TabIndex = 596
        Me.opzEcoContributo.Text = "Abilita"
        Me.opzEcoContributo.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label39.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label39.Location = New System.Drawing.Point(5, 5)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(118, 13)
        Me.Label39.TabIndex = 537
        Me.Label39.Text = "Documenti di Vendita"
        '
        'opzAvvisaQtaInferiore
        '
        Me.opzAvvisaQtaInferiore.AutoSize = True
        Me.opzAvvisaQtaInferiore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAvvisaQtaInferiore.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzAvvisaQtaInferiore.Location = New System.Drawing.Point(12, 36)
        Me.opzAvvisaQtaInferiore.Name = "opzAvvisaQtaInferiore"
        Me.opzAvvisaQtaInferiore.Size = New System.Drawing.Size(279, 17)
        Me.opzAvvisaQtaInferiore.TabIndex = 558
        Me.opzAvvisaQtaInferiore.Text = "Avvisa se la Qtà inserita supera quella disponibile"
        Me.opzAvvisaQtaInferiore.UseVisualStyleBackColor = True
        '
        'txtRitAcconto
        '
        Me.txtRitAcconto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtRitAcconto.Location = New System.Drawing.Point(358, 34)
        Me.txtRitAcconto.Name = "txtRitAcconto"
        Me.txtRitAcconto.Size = New System.Drawing.Size(100, 22)
        Me.txtRitAcconto.TabIndex = 1
        '
        'cmbNumDecTotDoc
        '
        Me.cmbNumDecTotDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbNumDecTotDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumDecTotDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbNumDecTotDoc.FormattingEnabled = True
        Me.cmbNumDecTotDoc.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.cmbNumDecTotDoc.Location = New System.Drawing.Point(91, 215)
        Me.cmbNumDecTotDoc.Name = "cmbNumDecTotDoc"
        Me.cmbNumDecTotDoc.Size = New System.Drawing.Size(62, 21)
        Me.cmbNumDecTotDoc.TabIndex = 584
        '
        'txtPercorsoFilePDF
        '
        Me.txtPercorsoFilePDF.Location = New System.Drawing.Point(8, 277)
        Me.txtPercorsoFilePDF.Name = "txtPercorsoFilePDF"
        Me.txtPercorsoFilePDF.ReadOnly = True
        Me.txtPercorsoFilePDF.Size = New System.Drawing.Size(460, 22)
        Me.txtPercorsoFilePDF.TabIndex = 4
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label78.Location = New System.Drawing.Point(92, 169)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(64, 13)
        Me.Label78.TabIndex = 579
        Me.Label78.Text = "N. Decimali"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label52.Location = New System.Drawing.Point(8, 254)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(273, 20)
        Me.Label52.TabIndex = 550
        Me.Label52.Text = "Percorso salvataggio Documenti PDF"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label34.Location = New System.Drawing.Point(5, 218)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 13)
        Me.Label34.TabIndex = 585
        Me.Label34.Text = "Tot. Documento"
        '
        'btnSalvaPathPDF
        '
        Me.btnSalvaPathPDF.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalvaPathPDF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSalvaPathPDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalvaPathPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalvaPathPDF.Image = My.Resources.Resources.w10_search_25px
        Me.btnSalvaPathPDF.Location = New System.Drawing.Point(475, 272)
        Me.btnSalvaPathPDF.Name = "btnSalvaPathPDF"
        Me.btnSalvaPathPDF.Size = New System.Drawing.Size(30, 30)
        Me.btnSalvaPathPDF.TabIndex = 552
        Me.btnSalvaPathPDF.TabStop = False
        Me.btnSalvaPathPDF.UseVisualStyleBackColor = False
        '
        'cmbNumDecPrezzi
        '
        Me.cmbNumDecPrezzi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbNumDecPrezzi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumDecPrezzi.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbNumDecPrezzi.FormattingEnabled = True
        Me.cmbNumDecPrezzi.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cmbNumDecPrezzi.Location = New System.Drawing.Point(91, 184)
        Me.cmbNumDecPrezzi.Name = "cmbNumDecPrezzi"
        Me.cmbNumDecPrezzi.Size = New System.Drawing.Size(62, 21)
        Me.cmbNumDecPrezzi.TabIndex = 580
        Me.ToolTip1.SetToolTip(Me.cmbNumDecPrezzi, "Si consiglia di utilizzare il numero di 3 decimali" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nella gestio" &
        "ne dei prezzi.")
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label77.Location = New System.Drawing.Point(50, 188)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(40, 13)
        Me.Label77.TabIndex = 581
        Me.Label77.Text = "Prezzo"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label79.Location = New System.Drawing.Point(291, 220)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(64, 13)
        Me.Label79.TabIndex = 583
        Me.Label79.Text = "N. Dec. Qtà"
        '
        'cmbNumDecimaliQta
        '
        Me.cmbNumDecimaliQta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbNumDecimaliQta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumDecimaliQta.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbNumDecimaliQta.FormattingEnabled = True
        Me.cmbNumDecimaliQta.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.cmbNumDecimaliQta.Location = New System.Drawing.Point(359, 216)
        Me.cmbNumDecimaliQta.Name = "cmbNumDecimaliQta"
        Me.cmbNumDecimaliQta.Size = New System.Drawing.Size(78, 21)
        Me.cmbNumDecimaliQta.TabIndex = 582
        '
        'panAvvioProgramma
        '
        Me.panAvvioProgramma.BackColor = System.Drawing.SystemColors.Control
        Me.panAvvioProgramma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panAvvioProgramma.Controls.Add(Me.lnlPathFileUtente)
        Me.panAvvioProgramma.Controls.Add(Me.chkAvviaRegLogAttività)
        Me.panAvvioProgramma.Controls.Add(Me.chkCheckConnessione)
        Me.panAvvioProgramma.Controls.Add(Me.Label22)
        Me.panAvvioProgramma.Controls.Add(Me.txtNumGGPreavvVeicoli)
        Me.panAvvioProgramma.Controls.Add(Me.opzAvvisaScadenze)
        Me.panAvvioProgramma.Controls.Add(Me.Label59)
        Me.panAvvioProgramma.Controls.Add(Me.txtNumGGPreavvScad)
        Me.panAvvioProgramma.Controls.Add(Me.Label41)
        Me.panAvvioProgramma.Controls.Add(Me.opzLogin)
        Me.panAvvioProgramma.Location = New System.Drawing.Point(4, 7)
        Me.panAvvioProgramma.Name = "panAvvioProgramma"
        Me.panAvvioProgramma.Size = New System.Drawing.Size(414, 139)
        Me.panAvvioProgramma.TabIndex = 740
        '
        'lnlPathFileUtente
        '
        Me.lnlPathFileUtente.AutoSize = True
        Me.lnlPathFileUtente.Location = New System.Drawing.Point(255, 3)
        Me.lnlPathFileUtente.Name = "lnlPathFileUtente"
        Me.lnlPathFileUtente.Size = New System.Drawing.Size(148, 13)
        Me.lnlPathFileUtente.TabIndex = 624
        Me.lnlPathFileUtente.TabStop = True
        Me.lnlPathFileUtente.Text = "Diagnostica file user.config"
        '
        'chkAvviaRegLogAttività
        '
        Me.chkAvviaRegLogAttività.AutoSize = True
        Me.chkAvviaRegLogAttività.BackColor = System.Drawing.Color.Transparent
        Me.chkAvviaRegLogAttività.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAvviaRegLogAttività.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkAvviaRegLogAttività.Location = New System.Drawing.Point(228, 60)
        Me.chkAvviaRegLogAttività.Name = "chkAvviaRegLogAttività"
        Me.chkAvviaRegLogAttività.Size = New System.Drawing.Size(180, 17)
        Me.chkAvviaRegLogAttività.TabIndex = 623
        Me.chkAvviaRegLogAttività.Text = "Avvia registrazione log attività"
        Me.chkAvviaRegLogAttività.UseVisualStyleBackColor = False
        '
        'chkCheckConnessione
        '
        Me.chkCheckConnessione.AutoSize = True
        Me.chkCheckConnessione.BackColor = System.Drawing.Color.Transparent
        Me.chkCheckConnessione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkCheckConnessione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkCheckConnessione.Location = New System.Drawing.Point(228, 24)
        Me.chkCheckConnessione.Name = "chkCheckConnessione"
        Me.chkCheckConnessione.Size = New System.Drawing.Size(135, 30)
        Me.chkCheckConnessione.TabIndex = 622
        Me.chkCheckConnessione.Text = "Invio Fatt. Elettronica" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Verif. connessione"
        Me.chkCheckConnessione.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label22.Location = New System.Drawing.Point(10, 115)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(191, 13)
        Me.Label22.TabIndex = 620
        Me.Label22.Text = "N. giorni preavviso scadenze veicoli:"
        '
        'txtNumGGPreavvVeicoli
        '
        Me.txtNumGGPreavvVeicoli.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtNumGGPreavvVeicoli.Location = New System.Drawing.Point(227, 112)
        Me.txtNumGGPreavvVeicoli.Name = "txtNumGGPreavvVeicoli"
        Me.txtNumGGPreavvVeicoli.Size = New System.Drawing.Size(67, 22)
        Me.txtNumGGPreavvVeicoli.TabIndex = 621
        '
        'opzAvvisaScadenze
        '
        Me.opzAvvisaScadenze.AutoSize = True
        Me.opzAvvisaScadenze.BackColor = System.Drawing.Color.Transparent
        Me.opzAvvisaScadenze.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzAvvisaScadenze.Location = New System.Drawing.Point(11, 60)
        Me.opzAvvisaScadenze.Name = "opzAvvisaScadenze"
        Me.opzAvvisaScadenze.Size = New System.Drawing.Size(148, 17)
        Me.opzAvvisaScadenze.TabIndex = 619
        Me.opzAvvisaScadenze.Text = "Mostra Avviso Scadenze"
        Me.opzAvvisaScadenze.UseVisualStyleBackColor = False
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label59.Location = New System.Drawing.Point(10, 89)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(214, 13)
        Me.Label59.TabIndex = 616
        Me.Label59.Text = "N. giorni preavviso scadenze pagamenti:"
        '
        'txtNumGGPreavvScad
        '
        Me.txtNumGGPreavvScad.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtNumGGPreavvScad.Location = New System.Drawing.Point(227, 86)
        Me.txtNumGGPreavvScad.Name = "txtNumGGPreavvScad"
        Me.txtNumGGPreavvScad.Size = New System.Drawing.Size(67, 22)
        Me.txtNumGGPreavvScad.TabIndex = 617
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label41.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label41.Location = New System.Drawing.Point(5, 5)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(95, 13)
        Me.Label41.TabIndex = 539
        Me.Label41.Text = "Avvio Programma"
        '
        'opzLogin
        '
        Me.opzLogin.AutoSize = True
        Me.opzLogin.BackColor = System.Drawing.Color.Transparent
        Me.opzLogin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzLogin.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzLogin.Location = New System.Drawing.Point(11, 31)
        Me.opzLogin.Name = "opzLogin"
        Me.opzLogin.Size = New System.Drawing.Size(181, 17)
        Me.opzLogin.TabIndex = 0
        Me.opzLogin.Text = "Mostra login per scelta utente"
        Me.opzLogin.UseVisualStyleBackColor = False
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.SystemColors.Control
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label124)
        Me.Panel10.Controls.Add(Me.opzCodFiscaleObbligatorio)
        Me.Panel10.Controls.Add(Me.opzPivaObbligatorio)
        Me.Panel10.Location = New System.Drawing.Point(4, 148)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(414, 73)
        Me.Panel10.TabIndex = 739
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.BackColor = System.Drawing.Color.Transparent
        Me.Label124.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label124.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label124.Location = New System.Drawing.Point(5, 5)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(237, 13)
        Me.Label124.TabIndex = 631
        Me.Label124.Text = "Inserimento Obbligatorio (Clienti e Fornitori)"
        '
        'opzCodFiscaleObbligatorio
        '
        Me.opzCodFiscaleObbligatorio.AutoSize = True
        Me.opzCodFiscaleObbligatorio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCodFiscaleObbligatorio.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzCodFiscaleObbligatorio.Location = New System.Drawing.Point(11, 29)
        Me.opzCodFiscaleObbligatorio.Name = "opzCodFiscaleObbligatorio"
        Me.opzCodFiscaleObbligatorio.Size = New System.Drawing.Size(169, 17)
        Me.opzCodFiscaleObbligatorio.TabIndex = 630
        Me.opzCodFiscaleObbligatorio.Text = "Codice Fiscale in Anagrafica"
        Me.opzCodFiscaleObbligatorio.UseVisualStyleBackColor = True
        '
        'opzPivaObbligatorio
        '
        Me.opzPivaObbligatorio.AutoSize = True
        Me.opzPivaObbligatorio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzPivaObbligatorio.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzPivaObbligatorio.Location = New System.Drawing.Point(11, 51)
        Me.opzPivaObbligatorio.Name = "opzPivaObbligatorio"
        Me.opzPivaObbligatorio.Size = New System.Drawing.Size(147, 17)
        Me.opzPivaObbligatorio.TabIndex = 632
        Me.opzPivaObbligatorio.Text = "Partita Iva in Anagrafica"
        Me.opzPivaObbligatorio.UseVisualStyleBackColor = True
        '
        'TabPagamentiPredefVb
        '
        Me.TabPagamentiPredefVb.BackColor = System.Drawing.Color.LightGray
        Me.TabPagamentiPredefVb.Controls.Add(Me.GroupBox1)
        Me.TabPagamentiPredefVb.Controls.Add(Me.GroupBox19)
        Me.TabPagamentiPredefVb.Controls.Add(Me.GroupBox18)
        Me.TabPagamentiPredefVb.Location = New System.Drawing.Point(4, 22)
        Me.TabPagamentiPredefVb.Name = "TabPagamentiPredefVb"
        Me.TabPagamentiPredefVb.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagamentiPredefVb.Size = New System.Drawing.Size(960, 575)
        Me.TabPagamentiPredefVb.TabIndex = 2
        Me.TabPagamentiPredefVb.Text = "Imp. Pulsanti  Vendita Banco \  Imp. Colori in Doc"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.chkMaxGestPagamenti)
        Me.GroupBox1.Controls.Add(Me.chkMaxArchivioDoc)
        Me.GroupBox1.Controls.Add(Me.chkMaxInventario)
        Me.GroupBox1.Controls.Add(Me.chkMaxMovimentiArticoli)
        Me.GroupBox1.Controls.Add(Me.chkMaxElencoArticoli)
        Me.GroupBox1.Controls.Add(Me.chkMaxRicercaArticoli)
        Me.GroupBox1.Controls.Add(Me.chkMaxDocAcquisti)
        Me.GroupBox1.Controls.Add(Me.chkMaxDocVendita)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 258)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(453, 311)
        Me.GroupBox1.TabIndex = 643
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Imposta apertura maschere a tutto schermo"
        '
        'chkMaxGestPagamenti
        '
        Me.chkMaxGestPagamenti.AutoSize = True
        Me.chkMaxGestPagamenti.Location = New System.Drawing.Point(19, 228)
        Me.chkMaxGestPagamenti.Name = "chkMaxGestPagamenti"
        Me.chkMaxGestPagamenti.Size = New System.Drawing.Size(181, 17)
        Me.chkMaxGestPagamenti.TabIndex = 8
        Me.chkMaxGestPagamenti.Text = "Maschere Gestione Pagamenti"
        Me.chkMaxGestPagamenti.UseVisualStyleBackColor = True
        '
        'chkMaxArchivioDoc
        '
        Me.chkMaxArchivioDoc.AutoSize = True
        Me.chkMaxArchivioDoc.Location = New System.Drawing.Point(19, 88)
        Me.chkMaxArchivioDoc.Name = "chkMaxArchivioDoc"
        Me.chkMaxArchivioDoc.Size = New System.Drawing.Size(178, 17)
        Me.chkMaxArchivioDoc.TabIndex = 6
        Me.chkMaxArchivioDoc.Text = "Maschera Archivio Documenti"
        Me.chkMaxArchivioDoc.UseVisualStyleBackColor = True
        '
        'chkMaxInventario
        '
        Me.chkMaxInventario.AutoSize = True
        Me.chkMaxInventario.Location = New System.Drawing.Point(19, 200)
        Me.chkMaxInventario.Name = "chkMaxInventario"
        Me.chkMaxInventario.Size = New System.Drawing.Size(130, 17)
        Me.chkMaxInventario.TabIndex = 5
        Me.chkMaxInventario.Text = "Maschera Inventario"
        Me.chkMaxInventario.UseVisualStyleBackColor = True
        '
        'chkMaxMovimentiArticoli
        '
        Me.chkMaxMovimentiArticoli.AutoSize = True
        Me.chkMaxMovimentiArticoli.Location = New System.Drawing.Point(19, 172)
        Me.chkMaxMovimentiArticoli.Name = "chkMaxMovimentiArticoli"
        Me.chkMaxMovimentiArticoli.Size = New System.Drawing.Size(171, 17)
        Me.chkMaxMovimentiArticoli.TabIndex = 4
        Me.chkMaxMovimentiArticoli.Text = "Maschera Movimenti Articoli"
        Me.chkMaxMovimentiArticoli.UseVisualStyleBackColor = True
        '
        'chkMaxElencoArticoli
        '
        Me.chkMaxElencoArticoli.AutoSize = True
        Me.chkMaxElencoArticoli.Location = New System.Drawing.Point(19, 144)
        Me.chkMaxElencoArticoli.Name = "chkMaxElencoArticoli"
        Me.chkMaxElencoArticoli.Size = New System.Drawing.Size(151, 17)
        Me.chkMaxElencoArticoli.TabIndex = 3
        Me.chkMaxElencoArticoli.Text = "Maschera Elenco Articoli"
        Me.chkMaxElencoArticoli.UseVisualStyleBackColor = True
        '
        'chkMaxRicercaArticoli
        '
        Me.chkMaxRicercaArticoli.AutoSize = True
        Me.chkMaxRicercaArticoli.Location = New System.Drawing.Point(19, 116)
        Me.chkMaxRicercaArticoli.Name = "chkMaxRicercaArticoli"
        Me.chkMaxRicercaArticoli.Size = New System.Drawing.Size(153, 17)
        Me.chkMaxRicercaArticoli.TabIndex = 2
        Me.chkMaxRicercaArticoli.Text = "Maschera Ricerca Articoli"
        Me.chkMaxRicercaArticoli.UseVisualStyleBackColor = True
        '
        'chkMaxDocAcquisti
        '
        Me.chkMaxDocAcquisti.AutoSize = True
        Me.chkMaxDocAcquisti.Location = New System.Drawing.Point(19, 60)
        Me.chkMaxDocAcquisti.Name = "chkMaxDocAcquisti"
        Me.chkMaxDocAcquisti.Size = New System.Drawing.Size(195, 17)
        Me.chkMaxDocAcquisti.TabIndex = 1
        Me.chkMaxDocAcquisti.Text = "Maschera Documenti di Acquisto"
        Me.chkMaxDocAcquisti.UseVisualStyleBackColor = True
        '
        'chkMaxDocVendita
        '
        Me.chkMaxDocVendita.AutoSize = True
        Me.chkMaxDocVendita.Location = New System.Drawing.Point(19, 32)
        Me.chkMaxDocVendita.Name = "chkMaxDocVendita"
        Me.chkMaxDocVendita.Size = New System.Drawing.Size(189, 17)
        Me.chkMaxDocVendita.TabIndex = 0
        Me.chkMaxDocVendita.Text = "Maschera Documenti di Vendita"
        Me.chkMaxDocVendita.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox19.Controls.Add(Me.lnk_ColPredefDgDoc)
        Me.GroupBox19.Controls.Add(Me.dgTestDoc)
        Me.GroupBox19.Controls.Add(Me.lnkColoreSfondoRighe)
        Me.GroupBox19.Controls.Add(Me.lnkColoreSfondoDoc)
        Me.GroupBox19.Location = New System.Drawing.Point(469, 6)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(485, 563)
        Me.GroupBox19.TabIndex = 640
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Imposta colori Documenti"
        '
        'lnk_ColPredefDgDoc
        '
        Me.lnk_ColPredefDgDoc.AutoSize = True
        Me.lnk_ColPredefDgDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk_ColPredefDgDoc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lnk_ColPredefDgDoc.ForeColor = System.Drawing.Color.Maroon
        Me.lnk_ColPredefDgDoc.LinkColor = System.Drawing.Color.Maroon
        Me.lnk_ColPredefDgDoc.Location = New System.Drawing.Point(12, 213)
        Me.lnk_ColPredefDgDoc.Name = "lnk_ColPredefDgDoc"
        Me.lnk_ColPredefDgDoc.Size = New System.Drawing.Size(215, 17)
        Me.lnk_ColPredefDgDoc.TabIndex = 797
        Me.lnk_ColPredefDgDoc.TabStop = True
        Me.lnk_ColPredefDgDoc.Text = "Imposta configurazione predefinita"
        '
        'dgTestDoc
        '
        Me.dgTestDoc.AllowUserToAddRows = False
        Me.dgTestDoc.AllowUserToDeleteRows = False
        Me.dgTestDoc.BackgroundColor = System.Drawing.SystemColors.HighlightText
        Me.dgTestDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgTestDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colonna1, Me.colonna2, Me.colonna3})
        Me.dgTestDoc.Location = New System.Drawing.Point(18, 19)
        Me.dgTestDoc.Name = "dgTestDoc"
        Me.dgTestDoc.ReadOnly = True
        Me.dgTestDoc.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgTestDoc.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgTestDoc.Size = New System.Drawing.Size(434, 158)
        Me.dgTestDoc.TabIndex = 796
        '
        'colonna1
        '
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.colonna1.DefaultCellStyle = DataGridViewCellStyle2
        Me.colonna1.HeaderText = "Cod. Art."
        Me.colonna1.Name = "colonna1"
        Me.colonna1.ReadOnly = True
        '
        'colonna2
        '
        Me.colonna2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colonna2.HeaderText = "Descrizione"
        Me.colonna2.Name = "colonna2"
        Me.colonna2.ReadOnly = True
        '
        'colonna3
        '
        Me.colonna3.HeaderText = "Prezzo"
        Me.colonna3.Name = "colonna3"
        Me.colonna3.ReadOnly = True
        '
        'lnkColoreSfondoRighe
        '
        Me.lnkColoreSfondoRighe.AutoSize = True
        Me.lnkColoreSfondoRighe.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lnkColoreSfondoRighe.Location = New System.Drawing.Point(312, 184)
        Me.lnkColoreSfondoRighe.Name = "lnkColoreSfondoRighe"
        Me.lnkColoreSfondoRighe.Size = New System.Drawing.Size(140, 17)
        Me.lnkColoreSfondoRighe.TabIndex = 795
        Me.lnkColoreSfondoRighe.TabStop = True
        Me.lnkColoreSfondoRighe.Text = "Seleziona colore righe"
        '
        'lnkColoreSfondoDoc
        '
        Me.lnkColoreSfondoDoc.AutoSize = True
        Me.lnkColoreSfondoDoc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lnkColoreSfondoDoc.Location = New System.Drawing.Point(13, 183)
        Me.lnkColoreSfondoDoc.Name = "lnkColoreSfondoDoc"
        Me.lnkColoreSfondoDoc.Size = New System.Drawing.Size(147, 17)
        Me.lnkColoreSfondoDoc.TabIndex = 794
        Me.lnkColoreSfondoDoc.TabStop = True
        Me.lnkColoreSfondoDoc.Text = "Seleziona colore sfondo"
        '
        'GroupBox18
        '
        Me.GroupBox18.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox18.Controls.Add(Me.lnkCancModPagPredef4)
        Me.GroupBox18.Controls.Add(Me.lnkCancModPagPredef3)
        Me.GroupBox18.Controls.Add(Me.lnkCancModPagPredef2)
        Me.GroupBox18.Controls.Add(Me.lnkCancModPagPredef1)
        Me.GroupBox18.Controls.Add(Me.txtIDModPag4)
        Me.GroupBox18.Controls.Add(Me.txtIDModPag3)
        Me.GroupBox18.Controls.Add(Me.txtIDModPag2)
        Me.GroupBox18.Controls.Add(Me.txtIDModPag1)
        Me.GroupBox18.Controls.Add(Me.txtDescrBtn4ModPagVB)
        Me.GroupBox18.Controls.Add(Me.btnModPagPredef4)
        Me.GroupBox18.Controls.Add(Me.txtDescrBtn3ModPagVB)
        Me.GroupBox18.Controls.Add(Me.Label128)
        Me.GroupBox18.Controls.Add(Me.Label129)
        Me.GroupBox18.Controls.Add(Me.btnModPagPredef3)
        Me.GroupBox18.Controls.Add(Me.txtDescrBtn2ModPagVB)
        Me.GroupBox18.Controls.Add(Me.btnModPagPredef2)
        Me.GroupBox18.Controls.Add(Me.txtDescrBtn1ModPagVB)
        Me.GroupBox18.Controls.Add(Me.Label126)
        Me.GroupBox18.Controls.Add(Me.Label127)
        Me.GroupBox18.Controls.Add(Me.btnModPagPredef1)
        Me.GroupBox18.Location = New System.Drawing.Point(10, 7)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(453, 244)
        Me.GroupBox18.TabIndex = 637
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Impostazione Pulsanti Pagamenti Rapidi Vendita a Banco"
        '
        'lnkCancModPagPredef4
        '
        Me.lnkCancModPagPredef4.AutoSize = True
        Me.lnkCancModPagPredef4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lnkCancModPagPredef4.Location = New System.Drawing.Point(328, 172)
        Me.lnkCancModPagPredef4.Name = "lnkCancModPagPredef4"
        Me.lnkCancModPagPredef4.Size = New System.Drawing.Size(48, 13)
        Me.lnkCancModPagPredef4.TabIndex = 675
        Me.lnkCancModPagPredef4.TabStop = True
        Me.lnkCancModPagPredef4.Text = "Cancella"
        '
        'lnkCancModPagPredef3
        '
        Me.lnkCancModPagPredef3.AutoSize = True
        Me.lnkCancModPagPredef3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lnkCancModPagPredef3.Location = New System.Drawing.Point(328, 127)
        Me.lnkCancModPagPredef3.Name = "lnkCancModPagPredef3"
        Me.lnkCancModPagPredef3.Size = New System.Drawing.Size(48, 13)
        Me.lnkCancModPagPredef3.TabIndex = 674
        Me.lnkCancModPagPredef3.TabStop = True
        Me.lnkCancModPagPredef3.Text = "Cancella"
        '
        'lnkCancModPagPredef2
        '
        Me.lnkCancModPagPredef2.AutoSize = True
        Me.lnkCancModPagPredef2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lnkCancModPagPredef2.Location = New System.Drawing.Point(328, 82)
        Me.lnkCancModPagPredef2.Name = "lnkCancModPagPredef2"
        Me.lnkCancModPagPredef2.Size = New System.Drawing.Size(48, 13)
        Me.lnkCancModPagPredef2.TabIndex = 673
        Me.lnkCancModPagPredef2.TabStop = True
        Me.lnkCancModPagPredef2.Text = "Cancella"
        '
        'lnkCancModPagPredef1
        '
        Me.lnkCancModPagPredef1.AutoSize = True
        Me.lnkCancModPagPredef1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lnkCancModPagPredef1.Location = New System.Drawing.Point(328, 36)
        Me.lnkCancModPagPredef1.Name = "lnkCancModPagPredef1"
        Me.lnkCancModPagPredef1.Size = New System.Drawing.Size(48, 13)
        Me.lnkCancModPagPredef1.TabIndex = 672
        Me.lnkCancModPagPredef1.TabStop = True
        Me.lnkCancModPagPredef1.Text = "Cancella"
        '
        'txtIDModPag4
        '
        Me.txtIDModPag4.AcceptsReturn = True
        Me.txtIDModPag4.AcceptsTab = True
        Me.txtIDModPag4.BackColor = System.Drawing.SystemColors.Control
        Me.txtIDModPag4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtIDModPag4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIDModPag4.Location = New System.Drawing.Point(134, 168)
        Me.txtIDModPag4.MaxLength = 3276700
        Me.txtIDModPag4.Name = "txtIDModPag4"
        Me.txtIDModPag4.ReadOnly = True
        Me.txtIDModPag4.Size = New System.Drawing.Size(50, 20)
        Me.txtIDModPag4.TabIndex = 646
        Me.txtIDModPag4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIDModPag4.Visible = False
        '
        'txtIDModPag3
        '
        Me.txtIDModPag3.AcceptsReturn = True
        Me.txtIDModPag3.AcceptsTab = True
        Me.txtIDModPag3.BackColor = System.Drawing.SystemColors.Control
        Me.txtIDModPag3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtIDModPag3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIDModPag3.Location = New System.Drawing.Point(134, 120)
        Me.txtIDModPag3.MaxLength = 3276700
        Me.txtIDModPag3.Name = "txtIDModPag3"
        Me.txtIDModPag3.ReadOnly = True
        Me.txtIDModPag3.Size = New System.Drawing.Size(50, 20)
        Me.txtIDModPag3.TabIndex = 645
        Me.txtIDModPag3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIDModPag3.Visible = False
        '
        'txtIDModPag2
        '
        Me.txtIDModPag2.AcceptsReturn = True
        Me.txtIDModPag2.AcceptsTab = True
        Me.txtIDModPag2.BackColor = System.Drawing.SystemColors.Control
        Me.txtIDModPag2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtIDModPag2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIDModPag2.Location = New System.Drawing.Point(134, 75)
        Me.txtIDModPag2.MaxLength = 3276700
        Me.txtIDModPag2.Name = "txtIDModPag2"
        Me.txtIDModPag2.ReadOnly = True
        Me.txtIDModPag2.Size = New System.Drawing.Size(50, 20)
        Me.txtIDModPag2.TabIndex = 644
        Me.txtIDModPag2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIDModPag2.Visible = False
        '
        'txtIDModPag1
        '
        Me.txtIDModPag1.AcceptsReturn = True
        Me.txtIDModPag1.AcceptsTab = True
        Me.txtIDModPag1.BackColor = System.Drawing.SystemColors.Control
        Me.txtIDModPag1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtIDModPag1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIDModPag1.Location = New System.Drawing.Point(134, 30)
        Me.txtIDModPag1.MaxLength = 3276700
        Me.txtIDModPag1.Name = "txtIDModPag1"
        Me.txtIDModPag1.ReadOnly = True
        Me.txtIDModPag1.Size = New System.Drawing.Size(50, 20)
        Me.txtIDModPag1.TabIndex = 643
        Me.txtIDModPag1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIDModPag1.Visible = False
        '
        'txtDescrBtn4ModPagVB
        '
        Me.txtDescrBtn4ModPagVB.Location = New System.Drawing.Point(16, 187)
        Me.txtDescrBtn4ModPagVB.MaxLength = 18
        Me.txtDescrBtn4ModPagVB.Name = "txtDescrBtn4ModPagVB"
        Me.txtDescrBtn4ModPagVB.Size = New System.Drawing.Size(369, 22)
        Me.txtDescrBtn4ModPagVB.TabIndex = 640
        '
        'btnModPagPredef4
        '
        Me.btnModPagPredef4.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModPagPredef4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModPagPredef4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModPagPredef4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModPagPredef4.Image = My.Resources.Resources.w10_search_25px
        Me.btnModPagPredef4.Location = New System.Drawing.Point(387, 183)
        Me.btnModPagPredef4.Name = "btnModPagPredef4"
        Me.btnModPagPredef4.Size = New System.Drawing.Size(30, 30)
        Me.btnModPagPredef4.TabIndex = 642
        Me.btnModPagPredef4.TabStop = False
        Me.btnModPagPredef4.UseVisualStyleBackColor = False
        '
        'txtDescrBtn3ModPagVB
        '
        Me.txtDescrBtn3ModPagVB.Location = New System.Drawing.Point(16, 142)
        Me.txtDescrBtn3ModPagVB.MaxLength = 18
        Me.txtDescrBtn3ModPagVB.Name = "txtDescrBtn3ModPagVB"
        Me.txtDescrBtn3ModPagVB.Size = New System.Drawing.Size(369, 22)
        Me.txtDescrBtn3ModPagVB.TabIndex = 637
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(13, 172)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(129, 13)
        Me.Label128.TabIndex = 641
        Me.Label128.Text = "Pulsante 4 - Descrizione"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(13, 127)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(129, 13)
        Me.Label129.TabIndex = 638
        Me.Label129.Text = "Pulsante 3 - Descrizione"
        '
        'btnModPagPredef3
        '
        Me.btnModPagPredef3.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModPagPredef3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModPagPredef3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModPagPredef3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModPagPredef3.Image = My.Resources.Resources.w10_search_25px
        Me.btnModPagPredef3.Location = New System.Drawing.Point(387, 138)
        Me.btnModPagPredef3.Name = "btnModPagPredef3"
        Me.btnModPagPredef3.Size = New System.Drawing.Size(30, 30)
        Me.btnModPagPredef3.TabIndex = 639
        Me.btnModPagPredef3.TabStop = False
        Me.btnModPagPredef3.UseVisualStyleBackColor = False
        '
        'txtDescrBtn2ModPagVB
        '
        Me.txtDescrBtn2ModPagVB.Location = New System.Drawing.Point(16, 97)
        Me.txtDescrBtn2ModPagVB.MaxLength = 18
        Me.txtDescrBtn2ModPagVB.Name = "txtDescrBtn2ModPagVB"
        Me.txtDescrBtn2ModPagVB.Size = New System.Drawing.Size(369, 22)
        Me.txtDescrBtn2ModPagVB.TabIndex = 634
        '
        'btnModPagPredef2
        '
        Me.btnModPagPredef2.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModPagPredef2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModPagPredef2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModPagPredef2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModPagPredef2.Image = My.Resources.Resources.w10_search_25px
        Me.btnModPagPredef2.Location = New System.Drawing.Point(387, 93)
        Me.btnModPagPredef2.Name = "btnModPagPredef2"
        Me.btnModPagPredef2.Size = New System.Drawing.Size(30, 30)
        Me.btnModPagPredef2.TabIndex = 636
        Me.btnModPagPredef2.TabStop = False
        Me.btnModPagPredef2.UseVisualStyleBackColor = False
        '
        'txtDescrBtn1ModPagVB
        '
        Me.txtDescrBtn1ModPagVB.Location = New System.Drawing.Point(16, 52)
        Me.txtDescrBtn1ModPagVB.MaxLength = 18
        Me.txtDescrBtn1ModPagVB.Name = "txtDescrBtn1ModPagVB"
        Me.txtDescrBtn1ModPagVB.Size = New System.Drawing.Size(369, 22)
        Me.txtDescrBtn1ModPagVB.TabIndex = 631
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(13, 82)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(129, 13)
        Me.Label126.TabIndex = 635
        Me.Label126.Text = "Pulsante 2 - Descrizione"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(13, 37)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(129, 13)
        Me.Label127.TabIndex = 632
        Me.Label127.Text = "Pulsante 1 - Descrizione"
        '
        'btnModPagPredef1
        '
        Me.btnModPagPredef1.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModPagPredef1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModPagPredef1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModPagPredef1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModPagPredef1.Image = My.Resources.Resources.w10_search_25px
        Me.btnModPagPredef1.Location = New System.Drawing.Point(387, 48)
        Me.btnModPagPredef1.Name = "btnModPagPredef1"
        Me.btnModPagPredef1.Size = New System.Drawing.Size(30, 30)
        Me.btnModPagPredef1.TabIndex = 633
        Me.btnModPagPredef1.TabStop = False
        Me.btnModPagPredef1.UseVisualStyleBackColor = False
        '
        'TabBarcode
        '
        Me.TabBarcode.BackColor = System.Drawing.Color.LightGray
    End Sub

End Class
