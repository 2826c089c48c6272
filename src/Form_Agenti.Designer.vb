<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Agenti
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panTesta = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodice = New System.Windows.Forms.TextBox()
        Me.lblIDAgente = New System.Windows.Forms.Label()
        Me.btnCerca = New System.Windows.Forms.Button()
        Me.btnFirst = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.txtPosRec = New System.Windows.Forms.TextBox()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnLast = New System.Windows.Forms.Button()
        Me.lblNumRec = New System.Windows.Forms.Label()
        Me.grpDati = New System.Windows.Forms.GroupBox()
        Me.lblRagSociale = New System.Windows.Forms.Label()
        Me.txtRagSociale = New System.Windows.Forms.TextBox()
        Me.lblCognome = New System.Windows.Forms.Label()
        Me.txtCognome = New System.Windows.Forms.TextBox()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.lblDataNascita = New System.Windows.Forms.Label()
        Me.txtDataNascita = New System.Windows.Forms.TextBox()
        Me.lblLuogoNascita = New System.Windows.Forms.Label()
        Me.txtLuogoNascita = New System.Windows.Forms.TextBox()
        Me.lblCodiceFiscale = New System.Windows.Forms.Label()
        Me.txtCodiceFiscale = New System.Windows.Forms.TextBox()
        Me.lblPiva = New System.Windows.Forms.Label()
        Me.txtPiva = New System.Windows.Forms.TextBox()
        Me.lblIndirizzo = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New System.Windows.Forms.TextBox()
        Me.lblCap = New System.Windows.Forms.Label()
        Me.txtCap = New System.Windows.Forms.TextBox()
        Me.lblCitta = New System.Windows.Forms.Label()
        Me.txtCitta = New System.Windows.Forms.TextBox()
        Me.lblProvincia = New System.Windows.Forms.Label()
        Me.txtProvincia = New System.Windows.Forms.TextBox()
        Me.lblNazione = New System.Windows.Forms.Label()
        Me.txtNazione = New System.Windows.Forms.TextBox()
        Me.lblTelefono = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.lblCellulare = New System.Windows.Forms.Label()
        Me.txtCellulare = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblPEC = New System.Windows.Forms.Label()
        Me.txtPEC = New System.Windows.Forms.TextBox()
        Me.lblIBAN = New System.Windows.Forms.Label()
        Me.txtIBAN = New System.Windows.Forms.TextBox()
        Me.btnCalcolaCF = New System.Windows.Forms.Button()
        Me.lblProvvigione = New System.Windows.Forms.Label()
        Me.txtProvvigione = New System.Windows.Forms.TextBox()
        Me.chkDisabilitato = New System.Windows.Forms.CheckBox()
        Me.lblTipologia = New System.Windows.Forms.Label()
        Me.cmbTipologiaSoggetto = New System.Windows.Forms.ComboBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.grpArticoli = New System.Windows.Forms.GroupBox()
        Me.txtCercaArticolo = New System.Windows.Forms.TextBox()
        Me.lblPercArt = New System.Windows.Forms.Label()
        Me.txtPercArticolo = New System.Windows.Forms.TextBox()
        Me.btnAggiungiArticolo = New System.Windows.Forms.Button()
        Me.btnRimuoviArticolo = New System.Windows.Forms.Button()
        Me.dgArticoliAgente = New System.Windows.Forms.DataGridView()
        Me.grpClienti = New System.Windows.Forms.GroupBox()
        Me.dgClienti = New System.Windows.Forms.DataGridView()
        Me.panPiede = New System.Windows.Forms.Panel()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPercProvv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIDCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCittaCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panTesta.SuspendLayout()
        Me.grpDati.SuspendLayout()
        Me.grpArticoli.SuspendLayout()
        Me.grpClienti.SuspendLayout()
        Me.panPiede.SuspendLayout()
        CType(Me.dgArticoliAgente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgClienti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panTesta
        '
        Me.panTesta.Controls.Add(Me.Label1)
        Me.panTesta.Controls.Add(Me.txtCodice)
        Me.panTesta.Controls.Add(Me.lblIDAgente)
        Me.panTesta.Controls.Add(Me.btnCerca)
        Me.panTesta.Controls.Add(Me.btnFirst)
        Me.panTesta.Controls.Add(Me.btnPrevious)
        Me.panTesta.Controls.Add(Me.txtPosRec)
        Me.panTesta.Controls.Add(Me.btnNext)
        Me.panTesta.Controls.Add(Me.btnLast)
        Me.panTesta.Controls.Add(Me.lblNumRec)
        Me.panTesta.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTesta.Location = New System.Drawing.Point(0, 0)
        Me.panTesta.Name = "panTesta"
        Me.panTesta.Size = New System.Drawing.Size(900, 44)
        Me.panTesta.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Codice"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(58, 11)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Size = New System.Drawing.Size(100, 21)
        Me.txtCodice.TabIndex = 1
        '
        'lblIDAgente
        '
        Me.lblIDAgente.AutoSize = True
        Me.lblIDAgente.Location = New System.Drawing.Point(166, 14)
        Me.lblIDAgente.Name = "lblIDAgente"
        Me.lblIDAgente.Size = New System.Drawing.Size(60, 15)
        Me.lblIDAgente.TabIndex = 2
        Me.lblIDAgente.Text = ""
        '
        'btnCerca
        '
        Me.btnCerca.Location = New System.Drawing.Point(236, 9)
        Me.btnCerca.Name = "btnCerca"
        Me.btnCerca.Size = New System.Drawing.Size(110, 25)
        Me.btnCerca.TabIndex = 3
        Me.btnCerca.Text = "Elenco agenti"
        Me.btnCerca.UseVisualStyleBackColor = True
        '
        'btnFirst
        '
        Me.btnFirst.Location = New System.Drawing.Point(560, 9)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(35, 25)
        Me.btnFirst.TabIndex = 4
        Me.btnFirst.Text = "|<"
        Me.btnFirst.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.Location = New System.Drawing.Point(598, 9)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(35, 25)
        Me.btnPrevious.TabIndex = 5
        Me.btnPrevious.Text = "<"
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'txtPosRec
        '
        Me.txtPosRec.Location = New System.Drawing.Point(636, 11)
        Me.txtPosRec.Name = "txtPosRec"
        Me.txtPosRec.Size = New System.Drawing.Size(110, 21)
        Me.txtPosRec.TabIndex = 6
        Me.txtPosRec.ReadOnly = True
        Me.txtPosRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(749, 9)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(35, 25)
        Me.btnNext.TabIndex = 7
        Me.btnNext.Text = ">"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnLast
        '
        Me.btnLast.Location = New System.Drawing.Point(787, 9)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(35, 25)
        Me.btnLast.TabIndex = 8
        Me.btnLast.Text = ">|"
        Me.btnLast.UseVisualStyleBackColor = True
        '
        'lblNumRec
        '
        Me.lblNumRec.AutoSize = True
        Me.lblNumRec.Location = New System.Drawing.Point(830, 14)
        Me.lblNumRec.Name = "lblNumRec"
        Me.lblNumRec.Size = New System.Drawing.Size(60, 15)
        Me.lblNumRec.TabIndex = 9
        Me.lblNumRec.Text = ""
        '
        'grpDati
        '
        Me.grpDati.Controls.Add(Me.lblRagSociale)
        Me.grpDati.Controls.Add(Me.txtRagSociale)
        Me.grpDati.Controls.Add(Me.lblCognome)
        Me.grpDati.Controls.Add(Me.txtCognome)
        Me.grpDati.Controls.Add(Me.lblNome)
        Me.grpDati.Controls.Add(Me.txtNome)
        Me.grpDati.Controls.Add(Me.lblDataNascita)
        Me.grpDati.Controls.Add(Me.txtDataNascita)
        Me.grpDati.Controls.Add(Me.lblLuogoNascita)
        Me.grpDati.Controls.Add(Me.txtLuogoNascita)
        Me.grpDati.Controls.Add(Me.lblCodiceFiscale)
        Me.grpDati.Controls.Add(Me.txtCodiceFiscale)
        Me.grpDati.Controls.Add(Me.lblPiva)
        Me.grpDati.Controls.Add(Me.txtPiva)
        Me.grpDati.Controls.Add(Me.lblIndirizzo)
        Me.grpDati.Controls.Add(Me.txtIndirizzo)
        Me.grpDati.Controls.Add(Me.lblCap)
        Me.grpDati.Controls.Add(Me.txtCap)
        Me.grpDati.Controls.Add(Me.lblCitta)
        Me.grpDati.Controls.Add(Me.txtCitta)
        Me.grpDati.Controls.Add(Me.lblProvincia)
        Me.grpDati.Controls.Add(Me.txtProvincia)
        Me.grpDati.Controls.Add(Me.lblNazione)
        Me.grpDati.Controls.Add(Me.txtNazione)
        Me.grpDati.Controls.Add(Me.lblTelefono)
        Me.grpDati.Controls.Add(Me.txtTelefono)
        Me.grpDati.Controls.Add(Me.lblCellulare)
        Me.grpDati.Controls.Add(Me.txtCellulare)
        Me.grpDati.Controls.Add(Me.lblEmail)
        Me.grpDati.Controls.Add(Me.txtEmail)
        Me.grpDati.Controls.Add(Me.lblPEC)
        Me.grpDati.Controls.Add(Me.txtPEC)
        Me.grpDati.Controls.Add(Me.lblIBAN)
        Me.grpDati.Controls.Add(Me.txtIBAN)
        Me.grpDati.Controls.Add(Me.btnCalcolaCF)
        Me.grpDati.Controls.Add(Me.lblProvvigione)
        Me.grpDati.Controls.Add(Me.txtProvvigione)
        Me.grpDati.Controls.Add(Me.chkDisabilitato)
        Me.grpDati.Controls.Add(Me.lblTipologia)
        Me.grpDati.Controls.Add(Me.cmbTipologiaSoggetto)
        Me.grpDati.Location = New System.Drawing.Point(8, 50)
        Me.grpDati.Name = "grpDati"
        Me.grpDati.Size = New System.Drawing.Size(520, 420)
        Me.grpDati.TabIndex = 1
        Me.grpDati.Text = "Dati agente"
        '
        'lblRagSociale
        '
        Me.lblRagSociale.AutoSize = True
        Me.lblRagSociale.Location = New System.Drawing.Point(10, 25)
        Me.lblRagSociale.Name = "lblRagSociale"
        Me.lblRagSociale.Size = New System.Drawing.Size(110, 15)
        Me.lblRagSociale.TabIndex = 0
        Me.lblRagSociale.Text = "Ragione sociale"
        '
        'txtRagSociale
        '
        Me.txtRagSociale.Location = New System.Drawing.Point(122, 22)
        Me.txtRagSociale.Name = "txtRagSociale"
        Me.txtRagSociale.Size = New System.Drawing.Size(380, 21)
        Me.txtRagSociale.TabIndex = 1
        '
        'lblCognome
        '
        Me.lblCognome.AutoSize = True
        Me.lblCognome.Location = New System.Drawing.Point(10, 47)
        Me.lblCognome.Name = "lblCognome"
        Me.lblCognome.Size = New System.Drawing.Size(110, 15)
        Me.lblCognome.TabIndex = 2
        Me.lblCognome.Text = "Cognome"
        '
        'txtCognome
        '
        Me.txtCognome.Location = New System.Drawing.Point(122, 44)
        Me.txtCognome.Name = "txtCognome"
        Me.txtCognome.Size = New System.Drawing.Size(180, 21)
        Me.txtCognome.TabIndex = 3
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.Location = New System.Drawing.Point(10, 69)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(110, 15)
        Me.lblNome.TabIndex = 4
        Me.lblNome.Text = "Nome"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(122, 66)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(180, 21)
        Me.txtNome.TabIndex = 5
        '
        'lblDataNascita
        '
        Me.lblDataNascita.AutoSize = True
        Me.lblDataNascita.Location = New System.Drawing.Point(10, 91)
        Me.lblDataNascita.Name = "lblDataNascita"
        Me.lblDataNascita.Size = New System.Drawing.Size(110, 15)
        Me.lblDataNascita.TabIndex = 6
        Me.lblDataNascita.Text = "Data di nascita"
        '
        'txtDataNascita
        '
        Me.txtDataNascita.Location = New System.Drawing.Point(122, 88)
        Me.txtDataNascita.Name = "txtDataNascita"
        Me.txtDataNascita.Size = New System.Drawing.Size(90, 21)
        Me.txtDataNascita.TabIndex = 7
        '
        'lblLuogoNascita
        '
        Me.lblLuogoNascita.AutoSize = True
        Me.lblLuogoNascita.Location = New System.Drawing.Point(10, 113)
        Me.lblLuogoNascita.Name = "lblLuogoNascita"
        Me.lblLuogoNascita.Size = New System.Drawing.Size(110, 15)
        Me.lblLuogoNascita.TabIndex = 8
        Me.lblLuogoNascita.Text = "Luogo di nascita"
        '
        'txtLuogoNascita
        '
        Me.txtLuogoNascita.Location = New System.Drawing.Point(122, 110)
        Me.txtLuogoNascita.Name = "txtLuogoNascita"
        Me.txtLuogoNascita.Size = New System.Drawing.Size(180, 21)
        Me.txtLuogoNascita.TabIndex = 9
        '
        'lblCodiceFiscale
        '
        Me.lblCodiceFiscale.AutoSize = True
        Me.lblCodiceFiscale.Location = New System.Drawing.Point(10, 135)
        Me.lblCodiceFiscale.Name = "lblCodiceFiscale"
        Me.lblCodiceFiscale.Size = New System.Drawing.Size(110, 15)
        Me.lblCodiceFiscale.TabIndex = 10
        Me.lblCodiceFiscale.Text = "Codice fiscale"
        '
        'txtCodiceFiscale
        '
        Me.txtCodiceFiscale.Location = New System.Drawing.Point(122, 132)
        Me.txtCodiceFiscale.Name = "txtCodiceFiscale"
        Me.txtCodiceFiscale.Size = New System.Drawing.Size(180, 21)
        Me.txtCodiceFiscale.TabIndex = 11
        '
        'lblPiva
        '
        Me.lblPiva.AutoSize = True
        Me.lblPiva.Location = New System.Drawing.Point(10, 157)
        Me.lblPiva.Name = "lblPiva"
        Me.lblPiva.Size = New System.Drawing.Size(110, 15)
        Me.lblPiva.TabIndex = 12
        Me.lblPiva.Text = "Partita IVA"
        '
        'txtPiva
        '
        Me.txtPiva.Location = New System.Drawing.Point(122, 154)
        Me.txtPiva.Name = "txtPiva"
        Me.txtPiva.Size = New System.Drawing.Size(180, 21)
        Me.txtPiva.TabIndex = 13
        '
        'lblIndirizzo
        '
        Me.lblIndirizzo.AutoSize = True
        Me.lblIndirizzo.Location = New System.Drawing.Point(10, 179)
        Me.lblIndirizzo.Name = "lblIndirizzo"
        Me.lblIndirizzo.Size = New System.Drawing.Size(110, 15)
        Me.lblIndirizzo.TabIndex = 14
        Me.lblIndirizzo.Text = "Indirizzo"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.Location = New System.Drawing.Point(122, 176)
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Size = New System.Drawing.Size(380, 21)
        Me.txtIndirizzo.TabIndex = 15
        '
        'lblCap
        '
        Me.lblCap.AutoSize = True
        Me.lblCap.Location = New System.Drawing.Point(10, 201)
        Me.lblCap.Name = "lblCap"
        Me.lblCap.Size = New System.Drawing.Size(110, 15)
        Me.lblCap.TabIndex = 16
        Me.lblCap.Text = "CAP"
        '
        'txtCap
        '
        Me.txtCap.Location = New System.Drawing.Point(122, 198)
        Me.txtCap.Name = "txtCap"
        Me.txtCap.Size = New System.Drawing.Size(70, 21)
        Me.txtCap.TabIndex = 17
        '
        'lblCitta
        '
        Me.lblCitta.AutoSize = True
        Me.lblCitta.Location = New System.Drawing.Point(10, 223)
        Me.lblCitta.Name = "lblCitta"
        Me.lblCitta.Size = New System.Drawing.Size(110, 15)
        Me.lblCitta.TabIndex = 18
        Me.lblCitta.Text = "Città"
        '
        'txtCitta
        '
        Me.txtCitta.Location = New System.Drawing.Point(122, 220)
        Me.txtCitta.Name = "txtCitta"
        Me.txtCitta.Size = New System.Drawing.Size(220, 21)
        Me.txtCitta.TabIndex = 19
        '
        'lblProvincia
        '
        Me.lblProvincia.AutoSize = True
        Me.lblProvincia.Location = New System.Drawing.Point(10, 245)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(110, 15)
        Me.lblProvincia.TabIndex = 20
        Me.lblProvincia.Text = "Provincia"
        '
        'txtProvincia
        '
        Me.txtProvincia.Location = New System.Drawing.Point(122, 242)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(50, 21)
        Me.txtProvincia.TabIndex = 21
        '
        'lblNazione
        '
        Me.lblNazione.AutoSize = True
        Me.lblNazione.Location = New System.Drawing.Point(10, 267)
        Me.lblNazione.Name = "lblNazione"
        Me.lblNazione.Size = New System.Drawing.Size(110, 15)
        Me.lblNazione.TabIndex = 22
        Me.lblNazione.Text = "Nazione"
        '
        'txtNazione
        '
        Me.txtNazione.Location = New System.Drawing.Point(122, 264)
        Me.txtNazione.Name = "txtNazione"
        Me.txtNazione.Size = New System.Drawing.Size(180, 21)
        Me.txtNazione.TabIndex = 23
        '
        'lblTelefono
        '
        Me.lblTelefono.AutoSize = True
        Me.lblTelefono.Location = New System.Drawing.Point(10, 289)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(110, 15)
        Me.lblTelefono.TabIndex = 24
        Me.lblTelefono.Text = "Telefono"
        '
        'txtTelefono
        '
        Me.txtTelefono.Location = New System.Drawing.Point(122, 286)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(150, 21)
        Me.txtTelefono.TabIndex = 25
        '
        'lblCellulare
        '
        Me.lblCellulare.AutoSize = True
        Me.lblCellulare.Location = New System.Drawing.Point(10, 311)
        Me.lblCellulare.Name = "lblCellulare"
        Me.lblCellulare.Size = New System.Drawing.Size(110, 15)
        Me.lblCellulare.TabIndex = 26
        Me.lblCellulare.Text = "Cellulare"
        '
        'txtCellulare
        '
        Me.txtCellulare.Location = New System.Drawing.Point(122, 308)
        Me.txtCellulare.Name = "txtCellulare"
        Me.txtCellulare.Size = New System.Drawing.Size(150, 21)
        Me.txtCellulare.TabIndex = 27
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(10, 333)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(110, 15)
        Me.lblEmail.TabIndex = 28
        Me.lblEmail.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(122, 330)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(260, 21)
        Me.txtEmail.TabIndex = 29
        '
        'lblPEC
        '
        Me.lblPEC.AutoSize = True
        Me.lblPEC.Location = New System.Drawing.Point(10, 355)
        Me.lblPEC.Name = "lblPEC"
        Me.lblPEC.Size = New System.Drawing.Size(110, 15)
        Me.lblPEC.TabIndex = 30
        Me.lblPEC.Text = "PEC"
        '
        'txtPEC
        '
        Me.txtPEC.Location = New System.Drawing.Point(122, 352)
        Me.txtPEC.Name = "txtPEC"
        Me.txtPEC.Size = New System.Drawing.Size(260, 21)
        Me.txtPEC.TabIndex = 31
        '
        'lblIBAN
        '
        Me.lblIBAN.AutoSize = True
        Me.lblIBAN.Location = New System.Drawing.Point(10, 377)
        Me.lblIBAN.Name = "lblIBAN"
        Me.lblIBAN.Size = New System.Drawing.Size(110, 15)
        Me.lblIBAN.TabIndex = 32
        Me.lblIBAN.Text = "IBAN"
        '
        'txtIBAN
        '
        Me.txtIBAN.Location = New System.Drawing.Point(122, 374)
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.Size = New System.Drawing.Size(260, 21)
        Me.txtIBAN.TabIndex = 33
        '
        'btnCalcolaCF
        '
        Me.btnCalcolaCF.Location = New System.Drawing.Point(310, 131)
        Me.btnCalcolaCF.Name = "btnCalcolaCF"
        Me.btnCalcolaCF.Size = New System.Drawing.Size(100, 23)
        Me.btnCalcolaCF.TabIndex = 34
        Me.btnCalcolaCF.Text = "Calcola C.F."
        Me.btnCalcolaCF.UseVisualStyleBackColor = True
        '
        'lblProvvigione
        '
        Me.lblProvvigione.AutoSize = True
        Me.lblProvvigione.Location = New System.Drawing.Point(10, 399)
        Me.lblProvvigione.Name = "lblProvvigione"
        Me.lblProvvigione.Size = New System.Drawing.Size(110, 15)
        Me.lblProvvigione.TabIndex = 35
        Me.lblProvvigione.Text = "Provvigione %"
        '
        'txtProvvigione
        '
        Me.txtProvvigione.Location = New System.Drawing.Point(122, 396)
        Me.txtProvvigione.Name = "txtProvvigione"
        Me.txtProvvigione.Size = New System.Drawing.Size(70, 21)
        Me.txtProvvigione.TabIndex = 36
        Me.txtProvvigione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkDisabilitato
        '
        Me.chkDisabilitato.AutoSize = True
        Me.chkDisabilitato.Location = New System.Drawing.Point(210, 398)
        Me.chkDisabilitato.Name = "chkDisabilitato"
        Me.chkDisabilitato.Size = New System.Drawing.Size(100, 17)
        Me.chkDisabilitato.TabIndex = 37
        Me.chkDisabilitato.Text = "Disabilitato"
        '
        'lblTipologia
        '
        Me.lblTipologia.AutoSize = True
        Me.lblTipologia.Location = New System.Drawing.Point(310, 399)
        Me.lblTipologia.Name = "lblTipologia"
        Me.lblTipologia.Size = New System.Drawing.Size(60, 15)
        Me.lblTipologia.TabIndex = 38
        Me.lblTipologia.Text = "Tipologia"
        '
        'cmbTipologiaSoggetto
        '
        Me.cmbTipologiaSoggetto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipologiaSoggetto.FormattingEnabled = True
        Me.cmbTipologiaSoggetto.Location = New System.Drawing.Point(372, 396)
        Me.cmbTipologiaSoggetto.Name = "cmbTipologiaSoggetto"
        Me.cmbTipologiaSoggetto.Size = New System.Drawing.Size(140, 21)
        Me.cmbTipologiaSoggetto.TabIndex = 39
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Location = New System.Drawing.Point(8, 476)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(40, 15)
        Me.lblNote.TabIndex = 2
        Me.lblNote.Text = "Note"
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(52, 474)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(476, 40)
        Me.txtNote.TabIndex = 3
        Me.txtNote.Multiline = True
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'grpArticoli
        '
        Me.grpArticoli.Controls.Add(Me.txtCercaArticolo)
        Me.grpArticoli.Controls.Add(Me.lblPercArt)
        Me.grpArticoli.Controls.Add(Me.txtPercArticolo)
        Me.grpArticoli.Controls.Add(Me.btnAggiungiArticolo)
        Me.grpArticoli.Controls.Add(Me.btnRimuoviArticolo)
        Me.grpArticoli.Controls.Add(Me.dgArticoliAgente)
        Me.grpArticoli.Location = New System.Drawing.Point(536, 50)
        Me.grpArticoli.Name = "grpArticoli"
        Me.grpArticoli.Size = New System.Drawing.Size(356, 260)
        Me.grpArticoli.TabIndex = 4
        Me.grpArticoli.Text = "Provvigioni per articolo"
        '
        'txtCercaArticolo
        '
        Me.txtCercaArticolo.Location = New System.Drawing.Point(8, 20)
        Me.txtCercaArticolo.Name = "txtCercaArticolo"
        Me.txtCercaArticolo.Size = New System.Drawing.Size(120, 21)
        Me.txtCercaArticolo.TabIndex = 0
        '
        'lblPercArt
        '
        Me.lblPercArt.AutoSize = True
        Me.lblPercArt.Location = New System.Drawing.Point(134, 23)
        Me.lblPercArt.Name = "lblPercArt"
        Me.lblPercArt.Size = New System.Drawing.Size(20, 15)
        Me.lblPercArt.TabIndex = 1
        Me.lblPercArt.Text = "%"
        '
        'txtPercArticolo
        '
        Me.txtPercArticolo.Location = New System.Drawing.Point(154, 20)
        Me.txtPercArticolo.Name = "txtPercArticolo"
        Me.txtPercArticolo.Size = New System.Drawing.Size(50, 21)
        Me.txtPercArticolo.TabIndex = 2
        Me.txtPercArticolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAggiungiArticolo
        '
        Me.btnAggiungiArticolo.Location = New System.Drawing.Point(208, 18)
        Me.btnAggiungiArticolo.Name = "btnAggiungiArticolo"
        Me.btnAggiungiArticolo.Size = New System.Drawing.Size(70, 25)
        Me.btnAggiungiArticolo.TabIndex = 3
        Me.btnAggiungiArticolo.Text = "Aggiungi"
        Me.btnAggiungiArticolo.UseVisualStyleBackColor = True
        '
        'btnRimuoviArticolo
        '
        Me.btnRimuoviArticolo.Location = New System.Drawing.Point(280, 18)
        Me.btnRimuoviArticolo.Name = "btnRimuoviArticolo"
        Me.btnRimuoviArticolo.Size = New System.Drawing.Size(70, 25)
        Me.btnRimuoviArticolo.TabIndex = 4
        Me.btnRimuoviArticolo.Text = "Rimuovi"
        Me.btnRimuoviArticolo.UseVisualStyleBackColor = True
        '
        'dgArticoliAgente
        '
        Me.dgArticoliAgente.AllowUserToAddRows = False
        Me.dgArticoliAgente.AllowUserToDeleteRows = False
        Me.dgArticoliAgente.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgArticoliAgente.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgArticoliAgente.RowHeadersVisible = False
        Me.dgArticoliAgente.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgArticoliAgente.AutoGenerateColumns = False
        Me.dgArticoliAgente.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colIDArticolo, Me.colCodice, Me.colDescrizione, Me.colPercProvv})
        Me.dgArticoliAgente.Location = New System.Drawing.Point(8, 48)
        Me.dgArticoliAgente.Name = "dgArticoliAgente"
        Me.dgArticoliAgente.Size = New System.Drawing.Size(342, 204)
        Me.dgArticoliAgente.TabIndex = 5
        '
        'grpClienti
        '
        Me.grpClienti.Controls.Add(Me.dgClienti)
        Me.grpClienti.Location = New System.Drawing.Point(536, 314)
        Me.grpClienti.Name = "grpClienti"
        Me.grpClienti.Size = New System.Drawing.Size(356, 200)
        Me.grpClienti.TabIndex = 5
        Me.grpClienti.Text = "Clienti dell'agente"
        '
        'dgClienti
        '
        Me.dgClienti.AllowUserToAddRows = False
        Me.dgClienti.AllowUserToDeleteRows = False
        Me.dgClienti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgClienti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgClienti.RowHeadersVisible = False
        Me.dgClienti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgClienti.AutoGenerateColumns = False
        Me.dgClienti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDCliente, Me.colCliente, Me.colCittaCliente})
        Me.dgClienti.Location = New System.Drawing.Point(8, 20)
        Me.dgClienti.Name = "dgClienti"
        Me.dgClienti.Size = New System.Drawing.Size(342, 172)
        Me.dgClienti.TabIndex = 0
        '
        'panPiede
        '
        Me.panPiede.Controls.Add(Me.btnNuovo)
        Me.panPiede.Controls.Add(Me.btnElimina)
        Me.panPiede.Controls.Add(Me.btnSalva)
        Me.panPiede.Controls.Add(Me.btnChiudi)
        Me.panPiede.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panPiede.Location = New System.Drawing.Point(0, 520)
        Me.panPiede.Name = "panPiede"
        Me.panPiede.Size = New System.Drawing.Size(900, 44)
        Me.panPiede.TabIndex = 6
        '
        'btnNuovo
        '
        Me.btnNuovo.Location = New System.Drawing.Point(10, 9)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(90, 27)
        Me.btnNuovo.TabIndex = 0
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnElimina
        '
        Me.btnElimina.Location = New System.Drawing.Point(106, 9)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(90, 27)
        Me.btnElimina.TabIndex = 1
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.Location = New System.Drawing.Point(700, 9)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(90, 27)
        Me.btnSalva.TabIndex = 2
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(800, 9)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(90, 27)
        Me.btnChiudi.TabIndex = 3
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Width = 40
        Me.colID.Visible = False
        '
        'colIDArticolo
        '
        Me.colIDArticolo.DataPropertyName = "IDArticolo"
        Me.colIDArticolo.HeaderText = "IDArticolo"
        Me.colIDArticolo.Name = "colIDArticolo"
        Me.colIDArticolo.ReadOnly = True
        Me.colIDArticolo.Width = 40
        Me.colIDArticolo.Visible = False
        '
        'colCodice
        '
        Me.colCodice.DataPropertyName = "CodiceArticolo"
        Me.colCodice.HeaderText = "Codice"
        Me.colCodice.Name = "colCodice"
        Me.colCodice.ReadOnly = True
        Me.colCodice.Width = 80
        '
        'colDescrizione
        '
        Me.colDescrizione.DataPropertyName = "Descrizione"
        Me.colDescrizione.HeaderText = "Descrizione"
        Me.colDescrizione.Name = "colDescrizione"
        Me.colDescrizione.ReadOnly = True
        Me.colDescrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'colPercProvv
        '
        Me.colPercProvv.DataPropertyName = "percProvv"
        Dim colPercProvvStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colPercProvvStyle.Format = "N2"
        colPercProvvStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPercProvv.DefaultCellStyle = colPercProvvStyle
        Me.colPercProvv.HeaderText = "Provv. %"
        Me.colPercProvv.Name = "colPercProvv"
        Me.colPercProvv.Width = 60
        '
        'colIDCliente
        '
        Me.colIDCliente.DataPropertyName = "IDAnagrafica"
        Me.colIDCliente.HeaderText = "ID"
        Me.colIDCliente.Name = "colIDCliente"
        Me.colIDCliente.ReadOnly = True
        Me.colIDCliente.Width = 40
        Me.colIDCliente.Visible = False
        '
        'colCliente
        '
        Me.colCliente.DataPropertyName = "DescrizioneNominativo"
        Me.colCliente.HeaderText = "Cliente"
        Me.colCliente.Name = "colCliente"
        Me.colCliente.ReadOnly = True
        Me.colCliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'colCittaCliente
        '
        Me.colCittaCliente.DataPropertyName = "Città"
        Me.colCittaCliente.HeaderText = "Città"
        Me.colCittaCliente.Name = "colCittaCliente"
        Me.colCittaCliente.ReadOnly = True
        Me.colCittaCliente.Width = 100
        '
        'Form_Agenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(900, 564)
        Me.Controls.Add(Me.panTesta)
        Me.Controls.Add(Me.grpDati)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.grpArticoli)
        Me.Controls.Add(Me.grpClienti)
        Me.Controls.Add(Me.panPiede)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Form_Agenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anagrafica Agenti di vendita"
        Me.MaximizeBox = False
        CType(Me.dgArticoliAgente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgClienti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTesta.ResumeLayout(False)
        Me.panTesta.PerformLayout()
        Me.grpDati.ResumeLayout(False)
        Me.grpDati.PerformLayout()
        Me.grpArticoli.ResumeLayout(False)
        Me.grpArticoli.PerformLayout()
        Me.grpClienti.ResumeLayout(False)
        Me.grpClienti.PerformLayout()
        Me.panPiede.ResumeLayout(False)
        Me.panPiede.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panTesta As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodice As System.Windows.Forms.TextBox
    Friend WithEvents lblIDAgente As System.Windows.Forms.Label
    Friend WithEvents btnCerca As System.Windows.Forms.Button
    Friend WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents txtPosRec As System.Windows.Forms.TextBox
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnLast As System.Windows.Forms.Button
    Friend WithEvents lblNumRec As System.Windows.Forms.Label
    Friend WithEvents grpDati As System.Windows.Forms.GroupBox
    Friend WithEvents lblRagSociale As System.Windows.Forms.Label
    Friend WithEvents txtRagSociale As System.Windows.Forms.TextBox
    Friend WithEvents lblCognome As System.Windows.Forms.Label
    Friend WithEvents txtCognome As System.Windows.Forms.TextBox
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents lblDataNascita As System.Windows.Forms.Label
    Friend WithEvents txtDataNascita As System.Windows.Forms.TextBox
    Friend WithEvents lblLuogoNascita As System.Windows.Forms.Label
    Friend WithEvents txtLuogoNascita As System.Windows.Forms.TextBox
    Friend WithEvents lblCodiceFiscale As System.Windows.Forms.Label
    Friend WithEvents txtCodiceFiscale As System.Windows.Forms.TextBox
    Friend WithEvents lblPiva As System.Windows.Forms.Label
    Friend WithEvents txtPiva As System.Windows.Forms.TextBox
    Friend WithEvents lblIndirizzo As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzo As System.Windows.Forms.TextBox
    Friend WithEvents lblCap As System.Windows.Forms.Label
    Friend WithEvents txtCap As System.Windows.Forms.TextBox
    Friend WithEvents lblCitta As System.Windows.Forms.Label
    Friend WithEvents txtCitta As System.Windows.Forms.TextBox
    Friend WithEvents lblProvincia As System.Windows.Forms.Label
    Friend WithEvents txtProvincia As System.Windows.Forms.TextBox
    Friend WithEvents lblNazione As System.Windows.Forms.Label
    Friend WithEvents txtNazione As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefono As System.Windows.Forms.Label
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents lblCellulare As System.Windows.Forms.Label
    Friend WithEvents txtCellulare As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblPEC As System.Windows.Forms.Label
    Friend WithEvents txtPEC As System.Windows.Forms.TextBox
    Friend WithEvents lblIBAN As System.Windows.Forms.Label
    Friend WithEvents txtIBAN As System.Windows.Forms.TextBox
    Friend WithEvents btnCalcolaCF As System.Windows.Forms.Button
    Friend WithEvents lblProvvigione As System.Windows.Forms.Label
    Friend WithEvents txtProvvigione As System.Windows.Forms.TextBox
    Friend WithEvents chkDisabilitato As System.Windows.Forms.CheckBox
    Friend WithEvents lblTipologia As System.Windows.Forms.Label
    Friend WithEvents cmbTipologiaSoggetto As System.Windows.Forms.ComboBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents grpArticoli As System.Windows.Forms.GroupBox
    Friend WithEvents txtCercaArticolo As System.Windows.Forms.TextBox
    Friend WithEvents lblPercArt As System.Windows.Forms.Label
    Friend WithEvents txtPercArticolo As System.Windows.Forms.TextBox
    Friend WithEvents btnAggiungiArticolo As System.Windows.Forms.Button
    Friend WithEvents btnRimuoviArticolo As System.Windows.Forms.Button
    Friend WithEvents dgArticoliAgente As System.Windows.Forms.DataGridView
    Friend WithEvents grpClienti As System.Windows.Forms.GroupBox
    Friend WithEvents dgClienti As System.Windows.Forms.DataGridView
    Friend WithEvents panPiede As System.Windows.Forms.Panel
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIDArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPercProvv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIDCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCittaCliente As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
