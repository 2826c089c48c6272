<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportaInAnagrafica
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
        Me.panColonne = New System.Windows.Forms.Panel()
        Me.lblColonne = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPercorsoFile = New System.Windows.Forms.TextBox()
        Me.btnSfoglia = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbFoglio = New System.Windows.Forms.ComboBox()
        Me.opzClienti = New System.Windows.Forms.RadioButton()
        Me.opzFornitori = New System.Windows.Forms.RadioButton()
        Me.chkSaltaEsistenti = New System.Windows.Forms.CheckBox()
        Me.lblCodice = New System.Windows.Forms.Label()
        Me.cmbCodice = New System.Windows.Forms.ComboBox()
        Me.lblRagSociale = New System.Windows.Forms.Label()
        Me.cmbRagSociale = New System.Windows.Forms.ComboBox()
        Me.lblCognome = New System.Windows.Forms.Label()
        Me.cmbCognome = New System.Windows.Forms.ComboBox()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.cmbNome = New System.Windows.Forms.ComboBox()
        Me.lblPiva = New System.Windows.Forms.Label()
        Me.cmbPiva = New System.Windows.Forms.ComboBox()
        Me.lblCodiceFiscale = New System.Windows.Forms.Label()
        Me.cmbCodiceFiscale = New System.Windows.Forms.ComboBox()
        Me.lblIndirizzo = New System.Windows.Forms.Label()
        Me.cmbIndirizzo = New System.Windows.Forms.ComboBox()
        Me.lblCap = New System.Windows.Forms.Label()
        Me.cmbCap = New System.Windows.Forms.ComboBox()
        Me.lblCitta = New System.Windows.Forms.Label()
        Me.cmbCitta = New System.Windows.Forms.ComboBox()
        Me.lblProvincia = New System.Windows.Forms.Label()
        Me.cmbProvincia = New System.Windows.Forms.ComboBox()
        Me.lblNazione = New System.Windows.Forms.Label()
        Me.cmbNazione = New System.Windows.Forms.ComboBox()
        Me.lblTelefono = New System.Windows.Forms.Label()
        Me.cmbTelefono = New System.Windows.Forms.ComboBox()
        Me.lblCellulare = New System.Windows.Forms.Label()
        Me.cmbCellulare = New System.Windows.Forms.ComboBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.cmbFax = New System.Windows.Forms.ComboBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.cmbEmail = New System.Windows.Forms.ComboBox()
        Me.lblPEC = New System.Windows.Forms.Label()
        Me.cmbPEC = New System.Windows.Forms.ComboBox()
        Me.lblSitoWeb = New System.Windows.Forms.Label()
        Me.cmbSitoWeb = New System.Windows.Forms.ComboBox()
        Me.lblCodUfficioPA = New System.Windows.Forms.Label()
        Me.cmbCodUfficioPA = New System.Windows.Forms.ComboBox()
        Me.lblIBAN = New System.Windows.Forms.Label()
        Me.cmbIBAN = New System.Windows.Forms.ComboBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.cmbNote = New System.Windows.Forms.ComboBox()
        Me.dgExcel = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pbImportazione = New System.Windows.Forms.ProgressBar()
        Me.lblEsito = New System.Windows.Forms.Label()
        Me.btnImporta = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.panColonne.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panColonne
        '
        Me.panColonne.Controls.Add(Me.lblColonne)
        Me.panColonne.Controls.Add(Me.lblCodice)
        Me.panColonne.Controls.Add(Me.cmbCodice)
        Me.panColonne.Controls.Add(Me.lblRagSociale)
        Me.panColonne.Controls.Add(Me.cmbRagSociale)
        Me.panColonne.Controls.Add(Me.lblCognome)
        Me.panColonne.Controls.Add(Me.cmbCognome)
        Me.panColonne.Controls.Add(Me.lblNome)
        Me.panColonne.Controls.Add(Me.cmbNome)
        Me.panColonne.Controls.Add(Me.lblPiva)
        Me.panColonne.Controls.Add(Me.cmbPiva)
        Me.panColonne.Controls.Add(Me.lblCodiceFiscale)
        Me.panColonne.Controls.Add(Me.cmbCodiceFiscale)
        Me.panColonne.Controls.Add(Me.lblIndirizzo)
        Me.panColonne.Controls.Add(Me.cmbIndirizzo)
        Me.panColonne.Controls.Add(Me.lblCap)
        Me.panColonne.Controls.Add(Me.cmbCap)
        Me.panColonne.Controls.Add(Me.lblCitta)
        Me.panColonne.Controls.Add(Me.cmbCitta)
        Me.panColonne.Controls.Add(Me.lblProvincia)
        Me.panColonne.Controls.Add(Me.cmbProvincia)
        Me.panColonne.Controls.Add(Me.lblNazione)
        Me.panColonne.Controls.Add(Me.cmbNazione)
        Me.panColonne.Controls.Add(Me.lblTelefono)
        Me.panColonne.Controls.Add(Me.cmbTelefono)
        Me.panColonne.Controls.Add(Me.lblCellulare)
        Me.panColonne.Controls.Add(Me.cmbCellulare)
        Me.panColonne.Controls.Add(Me.lblFax)
        Me.panColonne.Controls.Add(Me.cmbFax)
        Me.panColonne.Controls.Add(Me.lblEmail)
        Me.panColonne.Controls.Add(Me.cmbEmail)
        Me.panColonne.Controls.Add(Me.lblPEC)
        Me.panColonne.Controls.Add(Me.cmbPEC)
        Me.panColonne.Controls.Add(Me.lblSitoWeb)
        Me.panColonne.Controls.Add(Me.cmbSitoWeb)
        Me.panColonne.Controls.Add(Me.lblCodUfficioPA)
        Me.panColonne.Controls.Add(Me.cmbCodUfficioPA)
        Me.panColonne.Controls.Add(Me.lblIBAN)
        Me.panColonne.Controls.Add(Me.cmbIBAN)
        Me.panColonne.Controls.Add(Me.lblNote)
        Me.panColonne.Controls.Add(Me.cmbNote)
        Me.panColonne.Dock = System.Windows.Forms.DockStyle.Left
        Me.panColonne.Location = New System.Drawing.Point(0, 70)
        Me.panColonne.Name = "panColonne"
        Me.panColonne.Size = New System.Drawing.Size(300, 500)
        Me.panColonne.TabIndex = 0
        Me.panColonne.AutoScroll = True
        '
        'lblColonne
        '
        Me.lblColonne.AutoSize = True
        Me.lblColonne.Location = New System.Drawing.Point(8, 6)
        Me.lblColonne.Name = "lblColonne"
        Me.lblColonne.Size = New System.Drawing.Size(280, 15)
        Me.lblColonne.TabIndex = 0
        Me.lblColonne.Text = "Colonna del file per ogni campo:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtPercorsoFile)
        Me.Panel1.Controls.Add(Me.btnSfoglia)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cmbFoglio)
        Me.Panel1.Controls.Add(Me.opzClienti)
        Me.Panel1.Controls.Add(Me.opzFornitori)
        Me.Panel1.Controls.Add(Me.chkSaltaEsistenti)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 70)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "File Excel"
        '
        'txtPercorsoFile
        '
        Me.txtPercorsoFile.Location = New System.Drawing.Point(72, 11)
        Me.txtPercorsoFile.Name = "txtPercorsoFile"
        Me.txtPercorsoFile.Size = New System.Drawing.Size(480, 21)
        Me.txtPercorsoFile.TabIndex = 1
        Me.txtPercorsoFile.ReadOnly = True
        '
        'btnSfoglia
        '
        Me.btnSfoglia.Location = New System.Drawing.Point(558, 9)
        Me.btnSfoglia.Name = "btnSfoglia"
        Me.btnSfoglia.Size = New System.Drawing.Size(80, 25)
        Me.btnSfoglia.TabIndex = 2
        Me.btnSfoglia.Text = "Sfoglia..."
        Me.btnSfoglia.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(650, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Foglio"
        '
        'cmbFoglio
        '
        Me.cmbFoglio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFoglio.FormattingEnabled = True
        Me.cmbFoglio.Location = New System.Drawing.Point(694, 11)
        Me.cmbFoglio.Name = "cmbFoglio"
        Me.cmbFoglio.Size = New System.Drawing.Size(150, 21)
        Me.cmbFoglio.TabIndex = 4
        '
        'opzClienti
        '
        Me.opzClienti.AutoSize = True
        Me.opzClienti.Location = New System.Drawing.Point(10, 44)
        Me.opzClienti.Name = "opzClienti"
        Me.opzClienti.Size = New System.Drawing.Size(70, 17)
        Me.opzClienti.TabIndex = 5
        Me.opzClienti.Text = "Clienti"
        Me.opzClienti.Checked = True
        '
        'opzFornitori
        '
        Me.opzFornitori.AutoSize = True
        Me.opzFornitori.Location = New System.Drawing.Point(90, 44)
        Me.opzFornitori.Name = "opzFornitori"
        Me.opzFornitori.Size = New System.Drawing.Size(80, 17)
        Me.opzFornitori.TabIndex = 6
        Me.opzFornitori.Text = "Fornitori"
        '
        'chkSaltaEsistenti
        '
        Me.chkSaltaEsistenti.AutoSize = True
        Me.chkSaltaEsistenti.Location = New System.Drawing.Point(190, 44)
        Me.chkSaltaEsistenti.Name = "chkSaltaEsistenti"
        Me.chkSaltaEsistenti.Size = New System.Drawing.Size(420, 17)
        Me.chkSaltaEsistenti.TabIndex = 7
        Me.chkSaltaEsistenti.Text = "Non importare i nominativi già presenti (stessa partita IVA o codice fiscale)"
        Me.chkSaltaEsistenti.Checked = True
        '
        'lblCodice
        '
        Me.lblCodice.AutoSize = True
        Me.lblCodice.Location = New System.Drawing.Point(8, 31)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(110, 15)
        Me.lblCodice.TabIndex = 1
        Me.lblCodice.Text = "Codice"
        '
        'cmbCodice
        '
        Me.cmbCodice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodice.FormattingEnabled = True
        Me.cmbCodice.Location = New System.Drawing.Point(120, 28)
        Me.cmbCodice.Name = "cmbCodice"
        Me.cmbCodice.Size = New System.Drawing.Size(160, 21)
        Me.cmbCodice.TabIndex = 2
        '
        'lblRagSociale
        '
        Me.lblRagSociale.AutoSize = True
        Me.lblRagSociale.Location = New System.Drawing.Point(8, 55)
        Me.lblRagSociale.Name = "lblRagSociale"
        Me.lblRagSociale.Size = New System.Drawing.Size(110, 15)
        Me.lblRagSociale.TabIndex = 3
        Me.lblRagSociale.Text = "Ragione sociale"
        '
        'cmbRagSociale
        '
        Me.cmbRagSociale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRagSociale.FormattingEnabled = True
        Me.cmbRagSociale.Location = New System.Drawing.Point(120, 52)
        Me.cmbRagSociale.Name = "cmbRagSociale"
        Me.cmbRagSociale.Size = New System.Drawing.Size(160, 21)
        Me.cmbRagSociale.TabIndex = 4
        '
        'lblCognome
        '
        Me.lblCognome.AutoSize = True
        Me.lblCognome.Location = New System.Drawing.Point(8, 79)
        Me.lblCognome.Name = "lblCognome"
        Me.lblCognome.Size = New System.Drawing.Size(110, 15)
        Me.lblCognome.TabIndex = 5
        Me.lblCognome.Text = "Cognome"
        '
        'cmbCognome
        '
        Me.cmbCognome.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCognome.FormattingEnabled = True
        Me.cmbCognome.Location = New System.Drawing.Point(120, 76)
        Me.cmbCognome.Name = "cmbCognome"
        Me.cmbCognome.Size = New System.Drawing.Size(160, 21)
        Me.cmbCognome.TabIndex = 6
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.Location = New System.Drawing.Point(8, 103)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(110, 15)
        Me.lblNome.TabIndex = 7
        Me.lblNome.Text = "Nome"
        '
        'cmbNome
        '
        Me.cmbNome.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNome.FormattingEnabled = True
        Me.cmbNome.Location = New System.Drawing.Point(120, 100)
        Me.cmbNome.Name = "cmbNome"
        Me.cmbNome.Size = New System.Drawing.Size(160, 21)
        Me.cmbNome.TabIndex = 8
        '
        'lblPiva
        '
        Me.lblPiva.AutoSize = True
        Me.lblPiva.Location = New System.Drawing.Point(8, 127)
        Me.lblPiva.Name = "lblPiva"
        Me.lblPiva.Size = New System.Drawing.Size(110, 15)
        Me.lblPiva.TabIndex = 9
        Me.lblPiva.Text = "Partita IVA"
        '
        'cmbPiva
        '
        Me.cmbPiva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPiva.FormattingEnabled = True
        Me.cmbPiva.Location = New System.Drawing.Point(120, 124)
        Me.cmbPiva.Name = "cmbPiva"
        Me.cmbPiva.Size = New System.Drawing.Size(160, 21)
        Me.cmbPiva.TabIndex = 10
        '
        'lblCodiceFiscale
        '
        Me.lblCodiceFiscale.AutoSize = True
        Me.lblCodiceFiscale.Location = New System.Drawing.Point(8, 151)
        Me.lblCodiceFiscale.Name = "lblCodiceFiscale"
        Me.lblCodiceFiscale.Size = New System.Drawing.Size(110, 15)
        Me.lblCodiceFiscale.TabIndex = 11
        Me.lblCodiceFiscale.Text = "Codice fiscale"
        '
        'cmbCodiceFiscale
        '
        Me.cmbCodiceFiscale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodiceFiscale.FormattingEnabled = True
        Me.cmbCodiceFiscale.Location = New System.Drawing.Point(120, 148)
        Me.cmbCodiceFiscale.Name = "cmbCodiceFiscale"
        Me.cmbCodiceFiscale.Size = New System.Drawing.Size(160, 21)
        Me.cmbCodiceFiscale.TabIndex = 12
        '
        'lblIndirizzo
        '
        Me.lblIndirizzo.AutoSize = True
        Me.lblIndirizzo.Location = New System.Drawing.Point(8, 175)
        Me.lblIndirizzo.Name = "lblIndirizzo"
        Me.lblIndirizzo.Size = New System.Drawing.Size(110, 15)
        Me.lblIndirizzo.TabIndex = 13
        Me.lblIndirizzo.Text = "Indirizzo"
        '
        'cmbIndirizzo
        '
        Me.cmbIndirizzo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndirizzo.FormattingEnabled = True
        Me.cmbIndirizzo.Location = New System.Drawing.Point(120, 172)
        Me.cmbIndirizzo.Name = "cmbIndirizzo"
        Me.cmbIndirizzo.Size = New System.Drawing.Size(160, 21)
        Me.cmbIndirizzo.TabIndex = 14
        '
        'lblCap
        '
        Me.lblCap.AutoSize = True
        Me.lblCap.Location = New System.Drawing.Point(8, 199)
        Me.lblCap.Name = "lblCap"
        Me.lblCap.Size = New System.Drawing.Size(110, 15)
        Me.lblCap.TabIndex = 15
        Me.lblCap.Text = "CAP"
        '
        'cmbCap
        '
        Me.cmbCap.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCap.FormattingEnabled = True
        Me.cmbCap.Location = New System.Drawing.Point(120, 196)
        Me.cmbCap.Name = "cmbCap"
        Me.cmbCap.Size = New System.Drawing.Size(160, 21)
        Me.cmbCap.TabIndex = 16
        '
        'lblCitta
        '
        Me.lblCitta.AutoSize = True
        Me.lblCitta.Location = New System.Drawing.Point(8, 223)
        Me.lblCitta.Name = "lblCitta"
        Me.lblCitta.Size = New System.Drawing.Size(110, 15)
        Me.lblCitta.TabIndex = 17
        Me.lblCitta.Text = "Città"
        '
        'cmbCitta
        '
        Me.cmbCitta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCitta.FormattingEnabled = True
        Me.cmbCitta.Location = New System.Drawing.Point(120, 220)
        Me.cmbCitta.Name = "cmbCitta"
        Me.cmbCitta.Size = New System.Drawing.Size(160, 21)
        Me.cmbCitta.TabIndex = 18
        '
        'lblProvincia
        '
        Me.lblProvincia.AutoSize = True
        Me.lblProvincia.Location = New System.Drawing.Point(8, 247)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(110, 15)
        Me.lblProvincia.TabIndex = 19
        Me.lblProvincia.Text = "Provincia"
        '
        'cmbProvincia
        '
        Me.cmbProvincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvincia.FormattingEnabled = True
        Me.cmbProvincia.Location = New System.Drawing.Point(120, 244)
        Me.cmbProvincia.Name = "cmbProvincia"
        Me.cmbProvincia.Size = New System.Drawing.Size(160, 21)
        Me.cmbProvincia.TabIndex = 20
        '
        'lblNazione
        '
        Me.lblNazione.AutoSize = True
        Me.lblNazione.Location = New System.Drawing.Point(8, 271)
        Me.lblNazione.Name = "lblNazione"
        Me.lblNazione.Size = New System.Drawing.Size(110, 15)
        Me.lblNazione.TabIndex = 21
        Me.lblNazione.Text = "Nazione"
        '
        'cmbNazione
        '
        Me.cmbNazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNazione.FormattingEnabled = True
        Me.cmbNazione.Location = New System.Drawing.Point(120, 268)
        Me.cmbNazione.Name = "cmbNazione"
        Me.cmbNazione.Size = New System.Drawing.Size(160, 21)
        Me.cmbNazione.TabIndex = 22
        '
        'lblTelefono
        '
        Me.lblTelefono.AutoSize = True
        Me.lblTelefono.Location = New System.Drawing.Point(8, 295)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(110, 15)
        Me.lblTelefono.TabIndex = 23
        Me.lblTelefono.Text = "Telefono"
        '
        'cmbTelefono
        '
        Me.cmbTelefono.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTelefono.FormattingEnabled = True
        Me.cmbTelefono.Location = New System.Drawing.Point(120, 292)
        Me.cmbTelefono.Name = "cmbTelefono"
        Me.cmbTelefono.Size = New System.Drawing.Size(160, 21)
        Me.cmbTelefono.TabIndex = 24
        '
        'lblCellulare
        '
        Me.lblCellulare.AutoSize = True
        Me.lblCellulare.Location = New System.Drawing.Point(8, 319)
        Me.lblCellulare.Name = "lblCellulare"
        Me.lblCellulare.Size = New System.Drawing.Size(110, 15)
        Me.lblCellulare.TabIndex = 25
        Me.lblCellulare.Text = "Cellulare"
        '
        'cmbCellulare
        '
        Me.cmbCellulare.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCellulare.FormattingEnabled = True
        Me.cmbCellulare.Location = New System.Drawing.Point(120, 316)
        Me.cmbCellulare.Name = "cmbCellulare"
        Me.cmbCellulare.Size = New System.Drawing.Size(160, 21)
        Me.cmbCellulare.TabIndex = 26
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.Location = New System.Drawing.Point(8, 343)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(110, 15)
        Me.lblFax.TabIndex = 27
        Me.lblFax.Text = "Fax"
        '
        'cmbFax
        '
        Me.cmbFax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFax.FormattingEnabled = True
        Me.cmbFax.Location = New System.Drawing.Point(120, 340)
        Me.cmbFax.Name = "cmbFax"
        Me.cmbFax.Size = New System.Drawing.Size(160, 21)
        Me.cmbFax.TabIndex = 28
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(8, 367)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(110, 15)
        Me.lblEmail.TabIndex = 29
        Me.lblEmail.Text = "Email"
        '
        'cmbEmail
        '
        Me.cmbEmail.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmail.FormattingEnabled = True
        Me.cmbEmail.Location = New System.Drawing.Point(120, 364)
        Me.cmbEmail.Name = "cmbEmail"
        Me.cmbEmail.Size = New System.Drawing.Size(160, 21)
        Me.cmbEmail.TabIndex = 30
        '
        'lblPEC
        '
        Me.lblPEC.AutoSize = True
        Me.lblPEC.Location = New System.Drawing.Point(8, 391)
        Me.lblPEC.Name = "lblPEC"
        Me.lblPEC.Size = New System.Drawing.Size(110, 15)
        Me.lblPEC.TabIndex = 31
        Me.lblPEC.Text = "PEC"
        '
        'cmbPEC
        '
        Me.cmbPEC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPEC.FormattingEnabled = True
        Me.cmbPEC.Location = New System.Drawing.Point(120, 388)
        Me.cmbPEC.Name = "cmbPEC"
        Me.cmbPEC.Size = New System.Drawing.Size(160, 21)
        Me.cmbPEC.TabIndex = 32
        '
        'lblSitoWeb
        '
        Me.lblSitoWeb.AutoSize = True
        Me.lblSitoWeb.Location = New System.Drawing.Point(8, 415)
        Me.lblSitoWeb.Name = "lblSitoWeb"
        Me.lblSitoWeb.Size = New System.Drawing.Size(110, 15)
        Me.lblSitoWeb.TabIndex = 33
        Me.lblSitoWeb.Text = "Sito web"
        '
        'cmbSitoWeb
        '
        Me.cmbSitoWeb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSitoWeb.FormattingEnabled = True
        Me.cmbSitoWeb.Location = New System.Drawing.Point(120, 412)
        Me.cmbSitoWeb.Name = "cmbSitoWeb"
        Me.cmbSitoWeb.Size = New System.Drawing.Size(160, 21)
        Me.cmbSitoWeb.TabIndex = 34
        '
        'lblCodUfficioPA
        '
        Me.lblCodUfficioPA.AutoSize = True
        Me.lblCodUfficioPA.Location = New System.Drawing.Point(8, 439)
        Me.lblCodUfficioPA.Name = "lblCodUfficioPA"
        Me.lblCodUfficioPA.Size = New System.Drawing.Size(110, 15)
        Me.lblCodUfficioPA.TabIndex = 35
        Me.lblCodUfficioPA.Text = "Cod. destinatario"
        '
        'cmbCodUfficioPA
        '
        Me.cmbCodUfficioPA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodUfficioPA.FormattingEnabled = True
        Me.cmbCodUfficioPA.Location = New System.Drawing.Point(120, 436)
        Me.cmbCodUfficioPA.Name = "cmbCodUfficioPA"
        Me.cmbCodUfficioPA.Size = New System.Drawing.Size(160, 21)
        Me.cmbCodUfficioPA.TabIndex = 36
        '
        'lblIBAN
        '
        Me.lblIBAN.AutoSize = True
        Me.lblIBAN.Location = New System.Drawing.Point(8, 463)
        Me.lblIBAN.Name = "lblIBAN"
        Me.lblIBAN.Size = New System.Drawing.Size(110, 15)
        Me.lblIBAN.TabIndex = 37
        Me.lblIBAN.Text = "IBAN"
        '
        'cmbIBAN
        '
        Me.cmbIBAN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIBAN.FormattingEnabled = True
        Me.cmbIBAN.Location = New System.Drawing.Point(120, 460)
        Me.cmbIBAN.Name = "cmbIBAN"
        Me.cmbIBAN.Size = New System.Drawing.Size(160, 21)
        Me.cmbIBAN.TabIndex = 38
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Location = New System.Drawing.Point(8, 487)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(110, 15)
        Me.lblNote.TabIndex = 39
        Me.lblNote.Text = "Note"
        '
        'cmbNote
        '
        Me.cmbNote.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNote.FormattingEnabled = True
        Me.cmbNote.Location = New System.Drawing.Point(120, 484)
        Me.cmbNote.Name = "cmbNote"
        Me.cmbNote.Size = New System.Drawing.Size(160, 21)
        Me.cmbNote.TabIndex = 40
        '
        'dgExcel
        '
        Me.dgExcel.AllowUserToAddRows = False
        Me.dgExcel.AllowUserToDeleteRows = False
        Me.dgExcel.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgExcel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgExcel.RowHeadersVisible = False
        Me.dgExcel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgExcel.AutoGenerateColumns = False
        Me.dgExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgExcel.Location = New System.Drawing.Point(300, 70)
        Me.dgExcel.Name = "dgExcel"
        Me.dgExcel.Size = New System.Drawing.Size(700, 500)
        Me.dgExcel.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.pbImportazione)
        Me.Panel2.Controls.Add(Me.lblEsito)
        Me.Panel2.Controls.Add(Me.btnImporta)
        Me.Panel2.Controls.Add(Me.btnChiudi)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 570)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1000, 44)
        Me.Panel2.TabIndex = 3
        '
        'pbImportazione
        '
        Me.pbImportazione.Location = New System.Drawing.Point(10, 13)
        Me.pbImportazione.Name = "pbImportazione"
        Me.pbImportazione.Size = New System.Drawing.Size(300, 18)
        Me.pbImportazione.TabIndex = 0
        '
        'lblEsito
        '
        Me.lblEsito.AutoSize = True
        Me.lblEsito.Location = New System.Drawing.Point(320, 15)
        Me.lblEsito.Name = "lblEsito"
        Me.lblEsito.Size = New System.Drawing.Size(460, 15)
        Me.lblEsito.TabIndex = 1
        Me.lblEsito.Text = ""
        '
        'btnImporta
        '
        Me.btnImporta.Location = New System.Drawing.Point(800, 9)
        Me.btnImporta.Name = "btnImporta"
        Me.btnImporta.Size = New System.Drawing.Size(90, 27)
        Me.btnImporta.TabIndex = 2
        Me.btnImporta.Text = "Importa"
        Me.btnImporta.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(900, 9)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(90, 27)
        Me.btnChiudi.TabIndex = 3
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'ImportaInAnagrafica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(1000, 614)
        Me.Controls.Add(Me.dgExcel)
        Me.Controls.Add(Me.panColonne)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ImportaInAnagrafica"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importa nominativi da Excel"
        CType(Me.dgExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panColonne.ResumeLayout(False)
        Me.panColonne.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panColonne As System.Windows.Forms.Panel
    Friend WithEvents lblColonne As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPercorsoFile As System.Windows.Forms.TextBox
    Friend WithEvents btnSfoglia As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbFoglio As System.Windows.Forms.ComboBox
    Friend WithEvents opzClienti As System.Windows.Forms.RadioButton
    Friend WithEvents opzFornitori As System.Windows.Forms.RadioButton
    Friend WithEvents chkSaltaEsistenti As System.Windows.Forms.CheckBox
    Friend WithEvents lblCodice As System.Windows.Forms.Label
    Friend WithEvents cmbCodice As System.Windows.Forms.ComboBox
    Friend WithEvents lblRagSociale As System.Windows.Forms.Label
    Friend WithEvents cmbRagSociale As System.Windows.Forms.ComboBox
    Friend WithEvents lblCognome As System.Windows.Forms.Label
    Friend WithEvents cmbCognome As System.Windows.Forms.ComboBox
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents cmbNome As System.Windows.Forms.ComboBox
    Friend WithEvents lblPiva As System.Windows.Forms.Label
    Friend WithEvents cmbPiva As System.Windows.Forms.ComboBox
    Friend WithEvents lblCodiceFiscale As System.Windows.Forms.Label
    Friend WithEvents cmbCodiceFiscale As System.Windows.Forms.ComboBox
    Friend WithEvents lblIndirizzo As System.Windows.Forms.Label
    Friend WithEvents cmbIndirizzo As System.Windows.Forms.ComboBox
    Friend WithEvents lblCap As System.Windows.Forms.Label
    Friend WithEvents cmbCap As System.Windows.Forms.ComboBox
    Friend WithEvents lblCitta As System.Windows.Forms.Label
    Friend WithEvents cmbCitta As System.Windows.Forms.ComboBox
    Friend WithEvents lblProvincia As System.Windows.Forms.Label
    Friend WithEvents cmbProvincia As System.Windows.Forms.ComboBox
    Friend WithEvents lblNazione As System.Windows.Forms.Label
    Friend WithEvents cmbNazione As System.Windows.Forms.ComboBox
    Friend WithEvents lblTelefono As System.Windows.Forms.Label
    Friend WithEvents cmbTelefono As System.Windows.Forms.ComboBox
    Friend WithEvents lblCellulare As System.Windows.Forms.Label
    Friend WithEvents cmbCellulare As System.Windows.Forms.ComboBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents cmbFax As System.Windows.Forms.ComboBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents cmbEmail As System.Windows.Forms.ComboBox
    Friend WithEvents lblPEC As System.Windows.Forms.Label
    Friend WithEvents cmbPEC As System.Windows.Forms.ComboBox
    Friend WithEvents lblSitoWeb As System.Windows.Forms.Label
    Friend WithEvents cmbSitoWeb As System.Windows.Forms.ComboBox
    Friend WithEvents lblCodUfficioPA As System.Windows.Forms.Label
    Friend WithEvents cmbCodUfficioPA As System.Windows.Forms.ComboBox
    Friend WithEvents lblIBAN As System.Windows.Forms.Label
    Friend WithEvents cmbIBAN As System.Windows.Forms.ComboBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents cmbNote As System.Windows.Forms.ComboBox
    Friend WithEvents dgExcel As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pbImportazione As System.Windows.Forms.ProgressBar
    Friend WithEvents lblEsito As System.Windows.Forms.Label
    Friend WithEvents btnImporta As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
