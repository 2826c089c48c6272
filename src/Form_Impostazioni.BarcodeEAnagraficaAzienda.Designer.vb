Partial Class Form_Impostazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.TabBarcode.Controls.Add(Me.Panel17)
        Me.TabBarcode.Location = New System.Drawing.Point(4, 22)
        Me.TabBarcode.Name = "TabBarcode"
        Me.TabBarcode.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBarcode.Size = New System.Drawing.Size(960, 575)
        Me.TabBarcode.TabIndex = 3
        Me.TabBarcode.Text = "Gestione Codici a Barre"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.SystemColors.Control
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.Label169)
        Me.Panel17.Controls.Add(Me.chkInsRapidoBarcodeInDOc)
        Me.Panel17.Controls.Add(Me.lblSoloNumeri)
        Me.Panel17.Controls.Add(Me.panSpecBarcode)
        Me.Panel17.Controls.Add(Me.imgBarcode)
        Me.Panel17.Controls.Add(Me.Label138)
        Me.Panel17.Controls.Add(Me.cmbTipoBarcode)
        Me.Panel17.Controls.Add(Me.lblBarcodeBase)
        Me.Panel17.Controls.Add(Me.txtBarcodePartenza)
        Me.Panel17.Controls.Add(Me.opzBarcodeAutom)
        Me.Panel17.Controls.Add(Me.Label137)
        Me.Panel17.Location = New System.Drawing.Point(6, 6)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(948, 563)
        Me.Panel17.TabIndex = 744
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.BackColor = System.Drawing.SystemColors.Info
        Me.Label169.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label169.ForeColor = System.Drawing.Color.Maroon
        Me.Label169.Location = New System.Drawing.Point(9, 169)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(293, 26)
        Me.Label169.TabIndex = 743
        Me.Label169.Text = "Se non è selezionata l'Articolo verrà inserito nelle righe " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dopo aver scelto la quantità"
        '
        'chkInsRapidoBarcodeInDOc
        '
        Me.chkInsRapidoBarcodeInDOc.AutoSize = True
        Me.chkInsRapidoBarcodeInDOc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkInsRapidoBarcodeInDOc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkInsRapidoBarcodeInDOc.Location = New System.Drawing.Point(8, 146)
        Me.chkInsRapidoBarcodeInDOc.Name = "chkInsRapidoBarcodeInDOc"
        Me.chkInsRapidoBarcodeInDOc.Size = New System.Drawing.Size(241, 17)
        Me.chkInsRapidoBarcodeInDOc.TabIndex = 742
        Me.chkInsRapidoBarcodeInDOc.Text = "Inserimento rapido Articoli nei Documenti"
        Me.chkInsRapidoBarcodeInDOc.UseVisualStyleBackColor = True
        '
        'lblSoloNumeri
        '
        Me.lblSoloNumeri.AutoSize = True
        Me.lblSoloNumeri.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblSoloNumeri.ForeColor = System.Drawing.Color.Brown
        Me.lblSoloNumeri.Location = New System.Drawing.Point(272, 109)
        Me.lblSoloNumeri.Name = "lblSoloNumeri"
        Me.lblSoloNumeri.Size = New System.Drawing.Size(70, 13)
        Me.lblSoloNumeri.TabIndex = 625
        Me.lblSoloNumeri.Text = "Solo Numeri"
        Me.lblSoloNumeri.Visible = False
        '
        'panSpecBarcode
        '
        Me.panSpecBarcode.BackColor = System.Drawing.SystemColors.Info
        Me.panSpecBarcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panSpecBarcode.Controls.Add(Me.lblInfoBarcode)
        Me.panSpecBarcode.Location = New System.Drawing.Point(410, 130)
        Me.panSpecBarcode.Name = "panSpecBarcode"
        Me.panSpecBarcode.Size = New System.Drawing.Size(395, 256)
        Me.panSpecBarcode.TabIndex = 624
        '
        'lblInfoBarcode
        '
        Me.lblInfoBarcode.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoBarcode.Location = New System.Drawing.Point(8, 10)
        Me.lblInfoBarcode.Name = "lblInfoBarcode"
        Me.lblInfoBarcode.Size = New System.Drawing.Size(377, 232)
        Me.lblInfoBarcode.TabIndex = 0
        Me.lblInfoBarcode.Text = "Specifiche Barcode"
        '
        'imgBarcode
        '
        Me.imgBarcode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.imgBarcode.Location = New System.Drawing.Point(410, 25)
        Me.imgBarcode.Name = "imgBarcode"
        Me.imgBarcode.Size = New System.Drawing.Size(278, 92)
        Me.imgBarcode.TabIndex = 623
        Me.imgBarcode.TabStop = False
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label138.Location = New System.Drawing.Point(9, 70)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(74, 13)
        Me.Label138.TabIndex = 622
        Me.Label138.Text = "Tipo Codifica"
        '
        'cmbTipoBarcode
        '
        Me.cmbTipoBarcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbTipoBarcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipoBarcode.BackColor = System.Drawing.Color.Lavender
        Me.cmbTipoBarcode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipoBarcode.DisplayMember = "Descrizione"
        Me.cmbTipoBarcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbTipoBarcode.FormattingEnabled = True
        Me.cmbTipoBarcode.Location = New System.Drawing.Point(9, 86)
        Me.cmbTipoBarcode.Name = "cmbTipoBarcode"
        Me.cmbTipoBarcode.Size = New System.Drawing.Size(211, 21)
        Me.cmbTipoBarcode.TabIndex = 621
        Me.cmbTipoBarcode.ValueMember = "IDCodiceIva"
        '
        'lblBarcodeBase
        '
        Me.lblBarcodeBase.AutoSize = True
        Me.lblBarcodeBase.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblBarcodeBase.Location = New System.Drawing.Point(235, 70)
        Me.lblBarcodeBase.Name = "lblBarcodeBase"
        Me.lblBarcodeBase.Size = New System.Drawing.Size(67, 13)
        Me.lblBarcodeBase.TabIndex = 620
        Me.lblBarcodeBase.Text = "codice fisso"
        Me.lblBarcodeBase.Visible = False
        '
        'txtBarcodePartenza
        '
        Me.txtBarcodePartenza.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtBarcodePartenza.Location = New System.Drawing.Point(238, 86)
        Me.txtBarcodePartenza.MaxLength = 5
        Me.txtBarcodePartenza.Name = "txtBarcodePartenza"
        Me.txtBarcodePartenza.Size = New System.Drawing.Size(134, 22)
        Me.txtBarcodePartenza.TabIndex = 619
        Me.txtBarcodePartenza.Visible = False
        '
        'opzBarcodeAutom
        '
        Me.opzBarcodeAutom.AutoSize = True
        Me.opzBarcodeAutom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzBarcodeAutom.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzBarcodeAutom.Location = New System.Drawing.Point(9, 38)
        Me.opzBarcodeAutom.Name = "opzBarcodeAutom"
        Me.opzBarcodeAutom.Size = New System.Drawing.Size(156, 17)
        Me.opzBarcodeAutom.TabIndex = 618
        Me.opzBarcodeAutom.Text = "Genera Automaticamente"
        Me.opzBarcodeAutom.UseVisualStyleBackColor = True
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label137.Location = New System.Drawing.Point(4, 0)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(179, 21)
        Me.Label137.TabIndex = 579
        Me.Label137.Text = "Gestione Codice a Barre "
        '
        'TabAnagrafica
        '
        Me.TabAnagrafica.BackColor = System.Drawing.Color.LightGray
        Me.TabAnagrafica.Controls.Add(Me.Panel1)
        Me.TabAnagrafica.Controls.Add(Me.Panel11)
        Me.TabAnagrafica.Controls.Add(Me.Panel6)
        Me.TabAnagrafica.Controls.Add(Me.Panel4)
        Me.TabAnagrafica.Controls.Add(Me.Panel3)
        Me.TabAnagrafica.Location = New System.Drawing.Point(4, 44)
        Me.TabAnagrafica.Name = "TabAnagrafica"
        Me.TabAnagrafica.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAnagrafica.Size = New System.Drawing.Size(980, 615)
        Me.TabAnagrafica.TabIndex = 0
        Me.TabAnagrafica.Text = "ANAGRAFICA AZIENDA"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnConfigurazione)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.txtPEC)
        Me.Panel1.Controls.Add(Me.Label143)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.TxtTelefono2)
        Me.Panel1.Controls.Add(Me.txtCodNazione)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.btnNazioneD2)
        Me.Panel1.Controls.Add(Me.txtSitoWeb)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtNazione)
        Me.Panel1.Controls.Add(Me.txtEmail)
        Me.Panel1.Controls.Add(Me.Label144)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtFax)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtTelefono1)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtPr)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtCittà)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtCAP)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtIndirizzo)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtRagSociale)
        Me.Panel1.Location = New System.Drawing.Point(3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(665, 240)
        Me.Panel1.TabIndex = 898
        '
        'btnConfigurazione
        '
        Me.btnConfigurazione.BackColor = System.Drawing.Color.GhostWhite
        Me.btnConfigurazione.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnConfigurazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConfigurazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigurazione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnConfigurazione.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnConfigurazione.Image = Global.ObveVik.My.Resources.Resources.w10_mail_configuration_32px
        Me.btnConfigurazione.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfigurazione.Location = New System.Drawing.Point(503, 110)
        Me.btnConfigurazione.Name = "btnConfigurazione"
        Me.btnConfigurazione.Size = New System.Drawing.Size(142, 36)
        Me.btnConfigurazione.TabIndex = 918
        Me.btnConfigurazione.Text = "Configura posta"
        Me.btnConfigurazione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConfigurazione.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label32.Location = New System.Drawing.Point(251, 99)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(26, 13)
        Me.Label32.TabIndex = 717
        Me.Label32.Text = "PEC"
        '
        'txtPEC
        '
        Me.txtPEC.AcceptsReturn = True
        Me.txtPEC.AcceptsTab = True
        Me.txtPEC.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtPEC.Location = New System.Drawing.Point(249, 117)
        Me.txtPEC.Name = "txtPEC"
        Me.txtPEC.Size = New System.Drawing.Size(230, 22)
        Me.txtPEC.TabIndex = 6
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label143.Location = New System.Drawing.Point(582, 189)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(61, 13)
        Me.Label143.TabIndex = 715
        Me.Label143.Text = "Cod. Stato"
        Me.Label143.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label21.Location = New System.Drawing.Point(147, 55)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(60, 13)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "Telefono 2"
        '
        'TxtTelefono2
        '
        Me.TxtTelefono2.AcceptsReturn = True
        Me.TxtTelefono2.AcceptsTab = True
        Me.TxtTelefono2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.TxtTelefono2.Location = New System.Drawing.Point(150, 71)
        Me.TxtTelefono2.Name = "TxtTelefono2"
        Me.TxtTelefono2.Size = New System.Drawing.Size(136, 22)
        Me.TxtTelefono2.TabIndex = 2
        '
        'txtCodNazione
        '
        Me.txtCodNazione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodNazione.Location = New System.Drawing.Point(585, 208)
        Me.txtCodNazione.MaxLength = 10
        Me.txtCodNazione.Name = "txtCodNazione"
        Me.txtCodNazione.Size = New System.Drawing.Size(60, 22)
        Me.txtCodNazione.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label11.Location = New System.Drawing.Point(432, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Sito Web"
        '
        'btnNazioneD2
        '
        Me.btnNazioneD2.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNazioneD2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNazioneD2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNazioneD2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNazioneD2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnNazioneD2.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnNazioneD2.Location = New System.Drawing.Point(528, 204)
        Me.btnNazioneD2.Name = "btnNazioneD2"
        Me.btnNazioneD2.Size = New System.Drawing.Size(30, 30)
        Me.btnNazioneD2.TabIndex = 713
        Me.btnNazioneD2.TabStop = False
        Me.btnNazioneD2.UseVisualStyleBackColor = False
        '
        'txtSitoWeb
        '
        Me.txtSitoWeb.AcceptsReturn = True
        Me.txtSitoWeb.AcceptsTab = True
        Me.txtSitoWeb.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtSitoWeb.Location = New System.Drawing.Point(430, 71)
        Me.txtSitoWeb.Name = "txtSitoWeb"
        Me.txtSitoWeb.Size = New System.Drawing.Size(215, 22)
        Me.txtSitoWeb.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label10.Location = New System.Drawing.Point(10, 99)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "E-mail"
        '
        'txtNazione
        '
        Me.txtNazione.AcceptsReturn = True
        Me.txtNazione.AcceptsTab = True
        Me.txtNazione.BackColor = System.Drawing.SystemColors.Window
        Me.txtNazione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtNazione.Location = New System.Drawing.Point(374, 208)
        Me.txtNazione.MaxLength = 50
        Me.txtNazione.Name = "txtNazione"
        Me.txtNazione.ReadOnly = True
        Me.txtNazione.Size = New System.Drawing.Size(151, 22)
        Me.txtNazione.TabIndex = 11
        '
        'txtEmail
        '
        Me.txtEmail.AcceptsReturn = True
        Me.txtEmail.AcceptsTab = True
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtEmail.Location = New System.Drawing.Point(8, 117)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(230, 22)
        Me.txtEmail.TabIndex = 5
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label144.Location = New System.Drawing.Point(381, 189)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(86, 13)
        Me.Label144.TabIndex = 711
        Me.Label144.Text = "Nazione / Stato"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label9.Location = New System.Drawing.Point(287, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Fax"
        '
        'txtFax
        '
        Me.txtFax.AcceptsReturn = True
        Me.txtFax.AcceptsTab = True
        Me.txtFax.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtFax.Location = New System.Drawing.Point(290, 71)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(136, 22)
        Me.txtFax.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label8.Location = New System.Drawing.Point(12, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Telefono"
        '
        'txtTelefono1
        '
        Me.txtTelefono1.AcceptsReturn = True
        Me.txtTelefono1.AcceptsTab = True
        Me.txtTelefono1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTelefono1.Location = New System.Drawing.Point(10, 72)
        Me.txtTelefono1.Name = "txtTelefono1"
        Me.txtTelefono1.Size = New System.Drawing.Size(136, 22)
        Me.txtTelefono1.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label7.Location = New System.Drawing.Point(246, 189)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Provincia"
        '
        'txtPr
        '
        Me.txtPr.AcceptsReturn = True
        Me.txtPr.AcceptsTab = True
        Me.txtPr.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtPr.Location = New System.Drawing.Point(244, 207)
        Me.txtPr.Name = "txtPr"
        Me.txtPr.Size = New System.Drawing.Size(59, 22)
        Me.txtPr.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label6.Location = New System.Drawing.Point(10, 189)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Città"
        '
        'txtCittà
        '
        Me.txtCittà.AcceptsReturn = True
        Me.txtCittà.AcceptsTab = True
        Me.txtCittà.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCittà.Location = New System.Drawing.Point(8, 207)
        Me.txtCittà.Name = "txtCittà"
        Me.txtCittà.Size = New System.Drawing.Size(230, 22)
        Me.txtCittà.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(311, 189)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "CAP"
        '
        'txtCAP
        '
        Me.txtCAP.AcceptsReturn = True
        Me.txtCAP.AcceptsTab = True
        Me.txtCAP.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCAP.Location = New System.Drawing.Point(309, 207)
        Me.txtCAP.MaxLength = 5
        Me.txtCAP.Name = "txtCAP"
        Me.txtCAP.Size = New System.Drawing.Size(59, 22)
        Me.txtCAP.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(10, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Indirizzo Sede Legale"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.AcceptsReturn = True
        Me.txtIndirizzo.AcceptsTab = True
        Me.txtIndirizzo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtIndirizzo.Location = New System.Drawing.Point(8, 162)
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Size = New System.Drawing.Size(637, 22)
        Me.txtIndirizzo.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(14, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Ragione Sociale/Descrizione"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtRagSociale
        '
        Me.txtRagSociale.AcceptsReturn = True
        Me.txtRagSociale.AcceptsTab = True
        Me.txtRagSociale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtRagSociale.Location = New System.Drawing.Point(12, 27)
        Me.txtRagSociale.Name = "txtRagSociale"
        Me.txtRagSociale.Size = New System.Drawing.Size(633, 22)
        Me.txtRagSociale.TabIndex = 0
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.SystemColors.Control
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Label170)
        Me.Panel11.Controls.Add(Me.txtCodIBAN)
        Me.Panel11.Controls.Add(Me.btnBanca)
        Me.Panel11.Controls.Add(Me.Label171)
        Me.Panel11.Controls.Add(Me.txtBanca)
        Me.Panel11.Location = New System.Drawing.Point(5, 528)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(971, 84)
        Me.Panel11.TabIndex = 897
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label170.Location = New System.Drawing.Point(528, 4)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(73, 13)
        Me.Label170.TabIndex = 653
        Me.Label170.Text = "Codice IBAN:"
        Me.Label170.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtCodIBAN
        '
        Me.txtCodIBAN.AcceptsReturn = True
        Me.txtCodIBAN.AcceptsTab = True
        Me.txtCodIBAN.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodIBAN.Location = New System.Drawing.Point(531, 23)
        Me.txtCodIBAN.Name = "txtCodIBAN"
        Me.txtCodIBAN.ReadOnly = True
        Me.txtCodIBAN.Size = New System.Drawing.Size(281, 22)
        Me.txtCodIBAN.TabIndex = 652
        '
        'btnBanca
        '
        Me.btnBanca.BackColor = System.Drawing.Color.GhostWhite
        Me.btnBanca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBanca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBanca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnBanca.ForeColor = System.Drawing.Color.Black
        Me.btnBanca.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnBanca.Location = New System.Drawing.Point(817, 19)
        Me.btnBanca.Name = "btnBanca"
        Me.btnBanca.Size = New System.Drawing.Size(30, 30)
        Me.btnBanca.TabIndex = 651
        Me.btnBanca.TabStop = False
        Me.btnBanca.UseVisualStyleBackColor = False
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label171.Location = New System.Drawing.Point(7, 5)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(110, 13)
        Me.Label171.TabIndex = 650
        Me.Label171.Text = "BANCA PREDEFINITA"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtBanca
        '
        Me.txtBanca.AcceptsReturn = True
        Me.txtBanca.AcceptsTab = True
        Me.txtBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtBanca.Location = New System.Drawing.Point(10, 23)
        Me.txtBanca.Name = "txtBanca"
        Me.txtBanca.ReadOnly = True
        Me.txtBanca.Size = New System.Drawing.Size(519, 22)
        Me.txtBanca.TabIndex = 649
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.btnImpostaFattElett)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.txtCapitaleSociale)
        Me.Panel6.Controls.Add(Me.Label37)
        Me.Panel6.Controls.Add(Me.txtAmministratore)
        Me.Panel6.Controls.Add(Me.Label17)
        Me.Panel6.Controls.Add(Me.txtAttività)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.txtPIVA)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.txtNumCCIAA)
        Me.Panel6.Controls.Add(Me.lblCF)
        Me.Panel6.Controls.Add(Me.txtCF)
        Me.Panel6.Location = New System.Drawing.Point(5, 430)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(971, 97)
        Me.Panel6.TabIndex = 4
        '
        'btnImpostaFattElett
        '
        Me.btnImpostaFattElett.BackColor = System.Drawing.Color.GhostWhite
        Me.btnImpostaFattElett.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImpostaFattElett.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImpostaFattElett.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImpostaFattElett.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnImpostaFattElett.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnImpostaFattElett.Image = Global.ObveVik.My.Resources.Resources.w10_administrative_tools_32px
        Me.btnImpostaFattElett.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImpostaFattElett.Location = New System.Drawing.Point(803, 51)
        Me.btnImpostaFattElett.Name = "btnImpostaFattElett"
        Me.btnImpostaFattElett.Size = New System.Drawing.Size(142, 36)
        Me.btnImpostaFattElett.TabIndex = 924
        Me.btnImpostaFattElett.Text = "Config. Fattura" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Elettronica"
        Me.btnImpostaFattElett.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImpostaFattElett.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label15.Location = New System.Drawing.Point(522, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 13)
        Me.Label15.TabIndex = 918
        Me.Label15.Text = "Capitale Sociale"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtCapitaleSociale
        '
        Me.txtCapitaleSociale.AcceptsReturn = True
        Me.txtCapitaleSociale.AcceptsTab = True
        Me.txtCapitaleSociale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCapitaleSociale.Location = New System.Drawing.Point(518, 22)
        Me.txtCapitaleSociale.Name = "txtCapitaleSociale"
        Me.txtCapitaleSociale.Size = New System.Drawing.Size(161, 22)
        Me.txtCapitaleSociale.TabIndex = 3
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label37.Location = New System.Drawing.Point(353, 53)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(85, 13)
        Me.Label37.TabIndex = 13
        Me.Label37.Text = "Amministratore"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtAmministratore
        '
        Me.txtAmministratore.AcceptsReturn = True
        Me.txtAmministratore.AcceptsTab = True
        Me.txtAmministratore.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtAmministratore.Location = New System.Drawing.Point(351, 69)
        Me.txtAmministratore.Name = "txtAmministratore"
        Me.txtAmministratore.Size = New System.Drawing.Size(193, 22)
        Me.txtAmministratore.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label17.Location = New System.Drawing.Point(9, 51)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 13)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "Settore / Attività"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtAttività
        '
        Me.txtAttività.AcceptsReturn = True
        Me.txtAttività.AcceptsTab = True
        Me.txtAttività.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtAttività.Location = New System.Drawing.Point(7, 69)
        Me.txtAttività.Name = "txtAttività"
        Me.txtAttività.Size = New System.Drawing.Size(338, 22)
        Me.txtAttività.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(11, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Partita IVA"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtPIVA
        '
        Me.txtPIVA.AcceptsReturn = True
        Me.txtPIVA.AcceptsTab = True
        Me.txtPIVA.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtPIVA.Location = New System.Drawing.Point(9, 22)
        Me.txtPIVA.Name = "txtPIVA"
        Me.txtPIVA.Size = New System.Drawing.Size(165, 22)
        Me.txtPIVA.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label16.Location = New System.Drawing.Point(349, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(152, 13)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Num. R.E.A  / Num. C.C.I.A.A."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtNumCCIAA
        '
        Me.txtNumCCIAA.AcceptsReturn = True
        Me.txtNumCCIAA.AcceptsTab = True
        Me.txtNumCCIAA.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtNumCCIAA.Location = New System.Drawing.Point(351, 22)
        Me.txtNumCCIAA.Name = "txtNumCCIAA"
        Me.txtNumCCIAA.Size = New System.Drawing.Size(161, 22)
        Me.txtNumCCIAA.TabIndex = 2
        '
        'lblCF
        '
        Me.lblCF.AutoSize = True
        Me.lblCF.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblCF.Location = New System.Drawing.Point(181, 6)
        Me.lblCF.Name = "lblCF"
        Me.lblCF.Size = New System.Drawing.Size(79, 13)
        Me.lblCF.TabIndex = 5
        Me.lblCF.Text = "Codice Fiscale"
        Me.lblCF.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtCF
        '
        Me.txtCF.AcceptsReturn = True
        Me.txtCF.AcceptsTab = True
        Me.txtCF.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCF.Location = New System.Drawing.Point(180, 22)
        Me.txtCF.Name = "txtCF"
        Me.txtCF.Size = New System.Drawing.Size(165, 22)
        Me.txtCF.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label50)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.txtFax_Sede2)
        Me.Panel4.Controls.Add(Me.txtTelefono_Sede2)
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.txtProvincia_Sede2)
        Me.Panel4.Controls.Add(Me.Label47)
        Me.Panel4.Controls.Add(Me.txtCittà_Sede2)
        Me.Panel4.Controls.Add(Me.Label48)
        Me.Panel4.Controls.Add(Me.txtCap_Sede2)
        Me.Panel4.Controls.Add(Me.Label49)
        Me.Panel4.Controls.Add(Me.txtIndirizzo_Sede2)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.txtFax_Sede1)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.txtTelefono_Sede1)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.txtProvincia_Sede1)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.txtCittà_Sede1)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.txtCAP_Sede1)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.txtIndirizzo_Sede1)
        Me.Panel4.Location = New System.Drawing.Point(5, 243)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(971, 185)
        Me.Panel4.TabIndex = 3
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label50.Location = New System.Drawing.Point(12, 139)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(60, 13)
        Me.Label50.TabIndex = 37
        Me.Label50.Text = "Telefono 1"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label20.Location = New System.Drawing.Point(184, 139)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 13)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "Fax"
        '
        'txtFax_Sede2
        '
        Me.txtFax_Sede2.AcceptsReturn = True
        Me.txtFax_Sede2.AcceptsTab = True
        Me.txtFax_Sede2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtFax_Sede2.Location = New System.Drawing.Point(180, 154)
        Me.txtFax_Sede2.Name = "txtFax_Sede2"
        Me.txtFax_Sede2.Size = New System.Drawing.Size(165, 22)
        Me.txtFax_Sede2.TabIndex = 11
        '
        'txtTelefono_Sede2
        '
        Me.txtTelefono_Sede2.AcceptsReturn = True
        Me.txtTelefono_Sede2.AcceptsTab = True
        Me.txtTelefono_Sede2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTelefono_Sede2.Location = New System.Drawing.Point(9, 154)
        Me.txtTelefono_Sede2.Name = "txtTelefono_Sede2"
        Me.txtTelefono_Sede2.Size = New System.Drawing.Size(165, 22)
        Me.txtTelefono_Sede2.TabIndex = 10
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label46.Location = New System.Drawing.Point(694, 96)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(53, 13)
        Me.Label46.TabIndex = 35
        Me.Label46.Text = "Provincia"
        '
        'txtProvincia_Sede2
        '
        Me.txtProvincia_Sede2.AcceptsReturn = True
        Me.txtProvincia_Sede2.AcceptsTab = True
        Me.txtProvincia_Sede2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtProvincia_Sede2.Location = New System.Drawing.Point(692, 112)
        Me.txtProvincia_Sede2.Name = "txtProvincia_Sede2"
        Me.txtProvincia_Sede2.Size = New System.Drawing.Size(59, 22)
        Me.txtProvincia_Sede2.TabIndex = 8
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label47.Location = New System.Drawing.Point(470, 96)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(31, 13)
        Me.Label47.TabIndex = 34
        Me.Label47.Text = "Città"
        '
        'txtCittà_Sede2
        '
        Me.txtCittà_Sede2.AcceptsReturn = True
        Me.txtCittà_Sede2.AcceptsTab = True
        Me.txtCittà_Sede2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCittà_Sede2.Location = New System.Drawing.Point(468, 112)
        Me.txtCittà_Sede2.Name = "txtCittà_Sede2"
        Me.txtCittà_Sede2.Size = New System.Drawing.Size(218, 22)
        Me.txtCittà_Sede2.TabIndex = 7
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label48.Location = New System.Drawing.Point(759, 96)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(27, 13)
        Me.Label48.TabIndex = 33
        Me.Label48.Text = "CAP"
        '
        'txtCap_Sede2
        '
        Me.txtCap_Sede2.AcceptsReturn = True
        Me.txtCap_Sede2.AcceptsTab = True
        Me.txtCap_Sede2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCap_Sede2.Location = New System.Drawing.Point(757, 112)
        Me.txtCap_Sede2.Name = "txtCap_Sede2"
        Me.txtCap_Sede2.Size = New System.Drawing.Size(59, 22)
        Me.txtCap_Sede2.TabIndex = 9
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label49.Location = New System.Drawing.Point(12, 95)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(88, 13)
        Me.Label49.TabIndex = 31
        Me.Label49.Text = "Indirizzo Sede 2"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtIndirizzo_Sede2
        '
        Me.txtIndirizzo_Sede2.AcceptsReturn = True
        Me.txtIndirizzo_Sede2.AcceptsTab = True
        Me.txtIndirizzo_Sede2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtIndirizzo_Sede2.Location = New System.Drawing.Point(10, 112)
        Me.txtIndirizzo_Sede2.Name = "txtIndirizzo_Sede2"
        Me.txtIndirizzo_Sede2.Size = New System.Drawing.Size(452, 22)
        Me.txtIndirizzo_Sede2.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label18.Location = New System.Drawing.Point(184, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 13)
        Me.Label18.TabIndex = 25
        Me.Label18.Text = "Fax"
        '
        'txtFax_Sede1
        '
        Me.txtFax_Sede1.AcceptsReturn = True
        Me.txtFax_Sede1.AcceptsTab = True
        Me.txtFax_Sede1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtFax_Sede1.Location = New System.Drawing.Point(180, 65)
        Me.txtFax_Sede1.Name = "txtFax_Sede1"
        Me.txtFax_Sede1.Size = New System.Drawing.Size(165, 22)
        Me.txtFax_Sede1.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label19.Location = New System.Drawing.Point(11, 49)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 13)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "Telefono 1"
        '
        'txtTelefono_Sede1
        '
        Me.txtTelefono_Sede1.AcceptsReturn = True
        Me.txtTelefono_Sede1.AcceptsTab = True
        Me.txtTelefono_Sede1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTelefono_Sede1.Location = New System.Drawing.Point(9, 65)
        Me.txtTelefono_Sede1.Name = "txtTelefono_Sede1"
        Me.txtTelefono_Sede1.Size = New System.Drawing.Size(165, 22)
        Me.txtTelefono_Sede1.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(694, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Provincia"
        '
        'txtProvincia_Sede1
        '
        Me.txtProvincia_Sede1.AcceptsReturn = True
        Me.txtProvincia_Sede1.AcceptsTab = True
        Me.txtProvincia_Sede1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtProvincia_Sede1.Location = New System.Drawing.Point(692, 23)
        Me.txtProvincia_Sede1.Name = "txtProvincia_Sede1"
        Me.txtProvincia_Sede1.Size = New System.Drawing.Size(59, 22)
        Me.txtProvincia_Sede1.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label12.Location = New System.Drawing.Point(470, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Città"
        '
        'txtCittà_Sede1
        '
        Me.txtCittà_Sede1.AcceptsReturn = True
        Me.txtCittà_Sede1.AcceptsTab = True
        Me.txtCittà_Sede1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCittà_Sede1.Location = New System.Drawing.Point(468, 23)
        Me.txtCittà_Sede1.Name = "txtCittà_Sede1"
        Me.txtCittà_Sede1.Size = New System.Drawing.Size(218, 22)
        Me.txtCittà_Sede1.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label13.Location = New System.Drawing.Point(759, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 13)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "CAP"
        '
        'txtCAP_Sede1
        '
        Me.txtCAP_Sede1.AcceptsReturn = True
        Me.txtCAP_Sede1.AcceptsTab = True
        Me.txtCAP_Sede1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCAP_Sede1.Location = New System.Drawing.Point(757, 23)
        Me.txtCAP_Sede1.Name = "txtCAP_Sede1"
        Me.txtCAP_Sede1.Size = New System.Drawing.Size(59, 22)
        Me.txtCAP_Sede1.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label14.Location = New System.Drawing.Point(12, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 13)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "Indirizzo Sede 1"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtIndirizzo_Sede1
        '
        Me.txtIndirizzo_Sede1.AcceptsReturn = True
        Me.txtIndirizzo_Sede1.AcceptsTab = True
        Me.txtIndirizzo_Sede1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtIndirizzo_Sede1.Location = New System.Drawing.Point(10, 23)
        Me.txtIndirizzo_Sede1.Name = "txtIndirizzo_Sede1"
        Me.txtIndirizzo_Sede1.Size = New System.Drawing.Size(452, 22)
        Me.txtIndirizzo_Sede1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txtNomeFileLogo)
        Me.Panel3.Controls.Add(Me.opzCopiaLogoLocale)
        Me.Panel3.Controls.Add(Me.btnDelImage)
        Me.Panel3.Controls.Add(Me.btnApriFile)
        Me.Panel3.Controls.Add(Me.imgLogo)
        Me.Panel3.Controls.Add(Me.txtPathFIleLogo)
        Me.Panel3.Location = New System.Drawing.Point(671, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(305, 240)
        Me.Panel3.TabIndex = 2
        '
        'txtNomeFileLogo
        '
        Me.txtNomeFileLogo.AcceptsReturn = True
        Me.txtNomeFileLogo.AcceptsTab = True
        Me.txtNomeFileLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeFileLogo.Location = New System.Drawing.Point(11, 162)
        Me.txtNomeFileLogo.Name = "txtNomeFileLogo"
        Me.txtNomeFileLogo.ReadOnly = True
        Me.txtNomeFileLogo.Size = New System.Drawing.Size(30, 21)
        Me.txtNomeFileLogo.TabIndex = 595
        Me.txtNomeFileLogo.Visible = False
        '
        'opzCopiaLogoLocale
        '
        Me.opzCopiaLogoLocale.AutoSize = True
        Me.opzCopiaLogoLocale.BackColor = System.Drawing.SystemColors.Info
        Me.opzCopiaLogoLocale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCopiaLogoLocale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzCopiaLogoLocale.Location = New System.Drawing.Point(10, 208)
        Me.opzCopiaLogoLocale.Name = "opzCopiaLogoLocale"
        Me.opzCopiaLogoLocale.Size = New System.Drawing.Size(277, 30)
        Me.opzCopiaLogoLocale.TabIndex = 594
        Me.opzCopiaLogoLocale.Text = "Copia immagine in locale" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Necessario se il programma risiede s" & _
    "u supporto USB)"
        Me.opzCopiaLogoLocale.UseVisualStyleBackColor = False
        '
        'btnDelImage
        '
        Me.btnDelImage.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDelImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelImage.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnDelImage.ForeColor = System.Drawing.Color.Black
        Me.btnDelImage.Image = Global.ObveVik.My.Resources.Resources.w10_del_logo_waste_16px
        Me.btnDelImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelImage.Location = New System.Drawing.Point(163, 160)
        Me.btnDelImage.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnDelImage.Name = "btnDelImage"
        Me.btnDelImage.Size = New System.Drawing.Size(72, 26)
        Me.btnDelImage.TabIndex = 1
        Me.btnDelImage.TabStop = False
        Me.btnDelImage.Text = "Elimina"
        Me.btnDelImage.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnDelImage.UseVisualStyleBackColor = False
        '
        'btnApriFile
        '
        Me.btnApriFile.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnApriFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriFile.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnApriFile.ForeColor = System.Drawing.Color.Black
        Me.btnApriFile.Image = Global.ObveVik.My.Resources.Resources.w10_logo_add_16px
        Me.btnApriFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApriFile.Location = New System.Drawing.Point(56, 160)
        Me.btnApriFile.Name = "btnApriFile"
        Me.btnApriFile.Size = New System.Drawing.Size(103, 26)
        Me.btnApriFile.TabIndex = 0
        Me.btnApriFile.TabStop = False
        Me.btnApriFile.Text = "Carica Logo"
        Me.btnApriFile.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnApriFile.UseVisualStyleBackColor = False
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.imgLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgLogo.ImageLocation = ""
        Me.imgLogo.Location = New System.Drawing.Point(54, 7)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(185, 150)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgLogo.TabIndex = 0
        Me.imgLogo.TabStop = False
        '
        'txtPathFIleLogo
        '
        Me.txtPathFIleLogo.AcceptsReturn = True
        Me.txtPathFIleLogo.AcceptsTab = True
        Me.txtPathFIleLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathFIleLogo.Location = New System.Drawing.Point(10, 187)
        Me.txtPathFIleLogo.Name = "txtPathFIleLogo"
        Me.txtPathFIleLogo.ReadOnly = True
        Me.txtPathFIleLogo.Size = New System.Drawing.Size(270, 21)
        Me.txtPathFIleLogo.TabIndex = 3
        '
        'TabPannelloImpostazioni
        '
        Me.TabPannelloImpostazioni.Controls.Add(Me.TabAnagrafica)
        Me.TabPannelloImpostazioni.Controls.Add(Me.TabImpostazioni)
        Me.TabPannelloImpostazioni.Controls.Add(Me.TabImpostazioneListini)
        Me.TabPannelloImpostazioni.Controls.Add(Me.TabImpostazioniDoc)
        Me.TabPannelloImpostazioni.ItemSize = New System.Drawing.Size(130, 40)
        Me.TabPannelloImpostazioni.Location = New System.Drawing.Point(4, 0)
        Me.TabPannelloImpostazioni.Name = "TabPannelloImpostazioni"
        Me.TabPannelloImpostazioni.SelectedIndex = 0
        Me.TabPannelloImpostazioni.Size = New System.Drawing.Size(988, 663)
        Me.TabPannelloImpostazioni.TabIndex = 5
        '
        'TabImpostazioniDoc
        '
        Me.TabImpostazioniDoc.BackColor = System.Drawing.Color.LightGray
        Me.TabImpostazioniDoc.Controls.Add(Me.TabControl2)
        Me.TabImpostazioniDoc.Location = New System.Drawing.Point(4, 44)
        Me.TabImpostazioniDoc.Name = "TabImpostazioniDoc"
        Me.TabImpostazioniDoc.Padding = New System.Windows.Forms.Padding(3)
        Me.TabImpostazioniDoc.Size = New System.Drawing.Size(980, 615)
        Me.TabImpostazioniDoc.TabIndex = 7
        Me.TabImpostazioniDoc.Text = "IMPOST.DOCUMENTI"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPageDoc)
        Me.TabControl2.Controls.Add(Me.TabParametriReport)
        Me.TabControl2.Location = New System.Drawing.Point(4, 5)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(969, 604)
        Me.TabControl2.TabIndex = 758
        '
        'TabPageDoc
        '
        Me.TabPageDoc.Controls.Add(Me.dgElencoDoc)
        Me.TabPageDoc.Controls.Add(Me.Panel20)
        Me.TabPageDoc.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDoc.Name = "TabPageDoc"
        Me.TabPageDoc.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDoc.Size = New System.Drawing.Size(961, 578)
        Me.TabPageDoc.TabIndex = 0
        Me.TabPageDoc.Text = "Documenti"
        Me.TabPageDoc.UseVisualStyleBackColor = True
        '
        'dgElencoDoc
        '
        Me.dgElencoDoc.AllowUserToAddRows = False
        Me.dgElencoDoc.AllowUserToDeleteRows = False
        Me.dgElencoDoc.AllowUserToResizeRows = False
        Me.dgElencoDoc.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgElencoDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElencoDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_IDTipoDocumento, Me.col_Descrizione})
        Me.dgElencoDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgElencoDoc.Location = New System.Drawing.Point(6, 6)
        Me.dgElencoDoc.MultiSelect = False
        Me.dgElencoDoc.Name = "dgElencoDoc"
        Me.dgElencoDoc.ReadOnly = True
        Me.dgElencoDoc.RowHeadersVisible = False
        Me.dgElencoDoc.Size = New System.Drawing.Size(223, 566)
        Me.dgElencoDoc.TabIndex = 758
        '
        'col_IDTipoDocumento
        '
        Me.col_IDTipoDocumento.DataPropertyName = "IDTipoDocumento"
        Me.col_IDTipoDocumento.HeaderText = "IDTipoDocumento"
        Me.col_IDTipoDocumento.Name = "col_IDTipoDocumento"
        Me.col_IDTipoDocumento.ReadOnly = True
        Me.col_IDTipoDocumento.Visible = False
        '
        'col_Descrizione
        '
        Me.col_Descrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_Descrizione.DataPropertyName = "Descrizione"
        Me.col_Descrizione.HeaderText = "Tipo Documento"
        Me.col_Descrizione.Name = "col_Descrizione"
        Me.col_Descrizione.ReadOnly = True
        Me.col_Descrizione.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.SystemColors.Control
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Controls.Add(Me.Panel35)
        Me.Panel20.Controls.Add(Me.chkNumSecObbligatoria)
        Me.Panel20.Controls.Add(Me.chkHiddenColOrdV)
        Me.Panel20.Controls.Add(Me.txtIntestazioneDocStampa)
        Me.Panel20.Controls.Add(Me.chkModalitàTouch)
        Me.Panel20.Controls.Add(Me.chkStessaNumerazFatture)
        Me.Panel20.Controls.Add(Me.chkSalvaModifDocSenzaConferma)
        Me.Panel20.Controls.Add(Me.opzVisColNumColli)
        Me.Panel20.Controls.Add(Me.txtNoteGenPredef)
        Me.Panel20.Controls.Add(Me.lblInsNoteAggiuntive)
        Me.Panel20.Controls.Add(Me.del_noteAggiuntive)
        Me.Panel20.Controls.Add(Me.lblInsNotePiePagina)
        Me.Panel20.Controls.Add(Me.btnNoteGenerali)
        Me.Panel20.Controls.Add(Me.lblListinoPredef)
        Me.Panel20.Controls.Add(Me.btnGestReparti)
        Me.Panel20.Controls.Add(Me.txtNotePredefPiePagina)
        Me.Panel20.Controls.Add(Me.pan_RegCassa)
        Me.Panel20.Controls.Add(Me.chk_AggPrzAcq)
        Me.Panel20.Controls.Add(Me.opzMOstraSkInteroVB)
        Me.Panel20.Controls.Add(Me.lnkCancPagPredVB)
        Me.Panel20.Controls.Add(Me.btnPagPredefVB)
        Me.Panel20.Controls.Add(Me.lblPagPredefVB)
        Me.Panel20.Controls.Add(Me.cmbPagPredefVB)
        Me.Panel20.Controls.Add(Me.opzNascondiDataProdLotto)
        Me.Panel20.Controls.Add(Me.opzNascondiDataScadLotto)
        Me.Panel20.Controls.Add(Me.pan_opzRegFattFornitore)
        Me.Panel20.Controls.Add(Me.bitNonVisTotIvatiInStampa)
        Me.Panel20.Controls.Add(Me.del_piePagina)
        Me.Panel20.Controls.Add(Me.bitVisIntestazioneAzienda)
        Me.Panel20.Controls.Add(Me.cmbListinoPredef)
        Me.Panel20.Controls.Add(Me.btnNotePièDiPagina)
        Me.Panel20.Controls.Add(Me.opzAttivaListinoPredFatt)
        Me.Panel20.Controls.Add(Me.opzVisPrzIvati)
        Me.Panel20.Controls.Add(Me.txtNumFattPA)
        Me.Panel20.Controls.Add(Me.btnNUmFattPA)
        Me.Panel20.Controls.Add(Me.lnk_ImpPredefIntestazione)
        Me.Panel20.Controls.Add(Me.lblNUmFattPA)
        Me.Panel20.Controls.Add(Me.Label179)
        Me.Panel20.Controls.Add(Me.btnNumerazDoc)
        Me.Panel20.Controls.Add(Me.cmbNr2)
        Me.Panel20.Controls.Add(Me.lblNumPredef)
        Me.Panel20.Location = New System.Drawing.Point(232, 6)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(729, 566)
        Me.Panel20.TabIndex = 754
        '
        'Panel35
        '
        Me.Panel35.BackColor = System.Drawing.SystemColors.Info
        Me.Panel35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel35.Controls.Add(Me.btnSaveLayout)
        Me.Panel35.Controls.Add(Me.cmbLayoutPrint)
        Me.Panel35.Controls.Add(Me.Label51)
        Me.Panel35.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Panel35.Location = New System.Drawing.Point(447, 215)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(264, 78)
        Me.Panel35.TabIndex = 937
        '
        'btnSaveLayout
        '
        Me.btnSaveLayout.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSaveLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveLayout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveLayout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveLayout.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnSaveLayout.ForeColor = System.Drawing.Color.Black
        Me.btnSaveLayout.Location = New System.Drawing.Point(172, 44)
        Me.btnSaveLayout.Name = "btnSaveLayout"
        Me.btnSaveLayout.Size = New System.Drawing.Size(86, 26)
        Me.btnSaveLayout.TabIndex = 920
        Me.btnSaveLayout.Text = "Salva Layout"
        Me.btnSaveLayout.UseVisualStyleBackColor = False
        '
        'cmbLayoutPrint
        '
        Me.cmbLayoutPrint.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbLayoutPrint.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLayoutPrint.BackColor = System.Drawing.Color.Lavender
        Me.cmbLayoutPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbLayoutPrint.DisplayMember = "Descrizione"
        Me.cmbLayoutPrint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLayoutPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbLayoutPrint.FormattingEnabled = True
        Me.cmbLayoutPrint.Items.AddRange(New Object() {"Layout standard (righe verticali continue)", "Layout con righe verticali compatte"})
        Me.cmbLayoutPrint.Location = New System.Drawing.Point(4, 21)
        Me.cmbLayoutPrint.Name = "cmbLayoutPrint"
        Me.cmbLayoutPrint.Size = New System.Drawing.Size(254, 21)
        Me.cmbLayoutPrint.TabIndex = 720
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label51.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label51.Location = New System.Drawing.Point(4, 4)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(86, 13)
        Me.Label51.TabIndex = 719
        Me.Label51.Text = "Layout del report"
        '
        'chkNumSecObbligatoria
        '
        Me.chkNumSecObbligatoria.AutoSize = True
        Me.chkNumSecObbligatoria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkNumSecObbligatoria.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkNumSecObbligatoria.Location = New System.Drawing.Point(7, 273)
        Me.chkNumSecObbligatoria.Name = "chkNumSecObbligatoria"
        Me.chkNumSecObbligatoria.Size = New System.Drawing.Size(220, 17)
        Me.chkNumSecObbligatoria.TabIndex = 936
        Me.chkNumSecObbligatoria.Text = "Numerazione secondaria obbligatoria"
        Me.chkNumSecObbligatoria.UseVisualStyleBackColor = False
        Me.chkNumSecObbligatoria.Visible = False
        '
        'chkHiddenColOrdV
        '
        Me.chkHiddenColOrdV.AutoSize = True
        Me.chkHiddenColOrdV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkHiddenColOrdV.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkHiddenColOrdV.Location = New System.Drawing.Point(158, 96)
        Me.chkHiddenColOrdV.Name = "chkHiddenColOrdV"
    End Sub
End Class
