<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAccountPosta
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgAccount = New System.Windows.Forms.DataGridView()
        Me.IDServerPosta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescrizioneAccount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmailMIttente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ServerSMTP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Predefinito = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.grpDettaglio = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescrizioneAccount = New System.Windows.Forms.TextBox()
        Me.chkPredefinito = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEmailMittente = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNomeMittente = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtServerSMTP = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPortaSMTP = New System.Windows.Forms.TextBox()
        Me.chkEnableSSL = New System.Windows.Forms.CheckBox()
        Me.chkCredenziali = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDestinatariPredefiniti = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDestinatariPredefinitiCcn = New System.Windows.Forms.TextBox()
        Me.chkConfermaDiLettura = New System.Windows.Forms.CheckBox()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnConfigura = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        CType(Me.dgAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDettaglio.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgAccount
        '
        Me.dgAccount.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDServerPosta, Me.DescrizioneAccount, Me.EmailMIttente, Me.ServerSMTP, Me.Predefinito})
        Me.dgAccount.AllowUserToAddRows = False
        Me.dgAccount.AllowUserToDeleteRows = False
        Me.dgAccount.ReadOnly = True
        Me.dgAccount.MultiSelect = False
        Me.dgAccount.RowHeadersVisible = False
        Me.dgAccount.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgAccount.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgAccount.AutoGenerateColumns = False
        Me.dgAccount.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgAccount.Location = New System.Drawing.Point(12, 12)
        Me.dgAccount.Name = "dgAccount"
        Me.dgAccount.Size = New System.Drawing.Size(620, 150)
        Me.dgAccount.TabIndex = 1
        '
        'IDServerPosta
        '
        Me.IDServerPosta.DataPropertyName = "IDServerPosta"
        Me.IDServerPosta.HeaderText = "ID"
        Me.IDServerPosta.Name = "IDServerPosta"
        Me.IDServerPosta.ReadOnly = True
        Me.IDServerPosta.Visible = False
        '
        'DescrizioneAccount
        '
        Me.DescrizioneAccount.DataPropertyName = "DescrizioneAccount"
        Me.DescrizioneAccount.HeaderText = "Account"
        Me.DescrizioneAccount.Name = "DescrizioneAccount"
        Me.DescrizioneAccount.ReadOnly = True
        Me.DescrizioneAccount.Width = 160
        '
        'EmailMIttente
        '
        Me.EmailMIttente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.EmailMIttente.DataPropertyName = "EmailMIttente"
        Me.EmailMIttente.HeaderText = "Mittente"
        Me.EmailMIttente.Name = "EmailMIttente"
        Me.EmailMIttente.ReadOnly = True
        '
        'ServerSMTP
        '
        Me.ServerSMTP.DataPropertyName = "ServerSMTP"
        Me.ServerSMTP.HeaderText = "Server SMTP"
        Me.ServerSMTP.Name = "ServerSMTP"
        Me.ServerSMTP.ReadOnly = True
        Me.ServerSMTP.Width = 150
        '
        'Predefinito
        '
        Me.Predefinito.DataPropertyName = "Predefinito"
        Me.Predefinito.HeaderText = "Predefinito"
        Me.Predefinito.Name = "Predefinito"
        Me.Predefinito.ReadOnly = True
        Me.Predefinito.Width = 70
        '
        'grpDettaglio
        '
        Me.grpDettaglio.Controls.Add(Me.Label1)
        Me.grpDettaglio.Controls.Add(Me.txtDescrizioneAccount)
        Me.grpDettaglio.Controls.Add(Me.chkPredefinito)
        Me.grpDettaglio.Controls.Add(Me.Label2)
        Me.grpDettaglio.Controls.Add(Me.txtEmailMittente)
        Me.grpDettaglio.Controls.Add(Me.Label3)
        Me.grpDettaglio.Controls.Add(Me.txtNomeMittente)
        Me.grpDettaglio.Controls.Add(Me.Label4)
        Me.grpDettaglio.Controls.Add(Me.txtServerSMTP)
        Me.grpDettaglio.Controls.Add(Me.Label5)
        Me.grpDettaglio.Controls.Add(Me.txtPortaSMTP)
        Me.grpDettaglio.Controls.Add(Me.chkEnableSSL)
        Me.grpDettaglio.Controls.Add(Me.chkCredenziali)
        Me.grpDettaglio.Controls.Add(Me.Label6)
        Me.grpDettaglio.Controls.Add(Me.txtUsername)
        Me.grpDettaglio.Controls.Add(Me.Label7)
        Me.grpDettaglio.Controls.Add(Me.txtPassword)
        Me.grpDettaglio.Controls.Add(Me.Label8)
        Me.grpDettaglio.Controls.Add(Me.txtDestinatariPredefiniti)
        Me.grpDettaglio.Controls.Add(Me.Label9)
        Me.grpDettaglio.Controls.Add(Me.txtDestinatariPredefinitiCcn)
        Me.grpDettaglio.Controls.Add(Me.chkConfermaDiLettura)
        Me.grpDettaglio.Controls.Add(Me.btnNuovo)
        Me.grpDettaglio.Controls.Add(Me.btnSalva)
        Me.grpDettaglio.Controls.Add(Me.btnElimina)
        Me.grpDettaglio.Location = New System.Drawing.Point(12, 168)
        Me.grpDettaglio.Name = "grpDettaglio"
        Me.grpDettaglio.Size = New System.Drawing.Size(620, 250)
        Me.grpDettaglio.TabIndex = 2
        Me.grpDettaglio.Text = "Account"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Descrizione"
        '
        'txtDescrizioneAccount
        '
        Me.txtDescrizioneAccount.Location = New System.Drawing.Point(126, 21)
        Me.txtDescrizioneAccount.Name = "txtDescrizioneAccount"
        Me.txtDescrizioneAccount.Size = New System.Drawing.Size(200, 20)
        Me.txtDescrizioneAccount.TabIndex = 4
        '
        'chkPredefinito
        '
        Me.chkPredefinito.Location = New System.Drawing.Point(340, 23)
        Me.chkPredefinito.Name = "chkPredefinito"
        Me.chkPredefinito.Size = New System.Drawing.Size(200, 17)
        Me.chkPredefinito.TabIndex = 5
        Me.chkPredefinito.Text = "Account predefinito"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "E-mail mittente"
        '
        'txtEmailMittente
        '
        Me.txtEmailMittente.Location = New System.Drawing.Point(126, 47)
        Me.txtEmailMittente.Name = "txtEmailMittente"
        Me.txtEmailMittente.Size = New System.Drawing.Size(200, 20)
        Me.txtEmailMittente.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(334, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Nome mittente"
        '
        'txtNomeMittente
        '
        Me.txtNomeMittente.Location = New System.Drawing.Point(420, 47)
        Me.txtNomeMittente.Name = "txtNomeMittente"
        Me.txtNomeMittente.Size = New System.Drawing.Size(190, 20)
        Me.txtNomeMittente.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Server SMTP"
        '
        'txtServerSMTP
        '
        Me.txtServerSMTP.Location = New System.Drawing.Point(126, 73)
        Me.txtServerSMTP.Name = "txtServerSMTP"
        Me.txtServerSMTP.Size = New System.Drawing.Size(200, 20)
        Me.txtServerSMTP.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(334, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Porta"
        '
        'txtPortaSMTP
        '
        Me.txtPortaSMTP.Location = New System.Drawing.Point(420, 73)
        Me.txtPortaSMTP.Name = "txtPortaSMTP"
        Me.txtPortaSMTP.Size = New System.Drawing.Size(60, 20)
        Me.txtPortaSMTP.TabIndex = 13
        '
        'chkEnableSSL
        '
        Me.chkEnableSSL.Location = New System.Drawing.Point(490, 75)
        Me.chkEnableSSL.Name = "chkEnableSSL"
        Me.chkEnableSSL.Size = New System.Drawing.Size(120, 17)
        Me.chkEnableSSL.TabIndex = 14
        Me.chkEnableSSL.Text = "SSL/TLS"
        '
        'chkCredenziali
        '
        Me.chkCredenziali.Location = New System.Drawing.Point(13, 101)
        Me.chkCredenziali.Name = "chkCredenziali"
        Me.chkCredenziali.Size = New System.Drawing.Size(300, 17)
        Me.chkCredenziali.TabIndex = 15
        Me.chkCredenziali.Text = "Il server richiede l'autenticazione"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Nome utente"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(126, 123)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(200, 20)
        Me.txtUsername.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(334, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.UseSystemPasswordChar = True
        Me.txtPassword.Location = New System.Drawing.Point(420, 123)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(190, 20)
        Me.txtPassword.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Destinatari predef."
        '
        'txtDestinatariPredefiniti
        '
        Me.txtDestinatariPredefiniti.Location = New System.Drawing.Point(126, 149)
        Me.txtDestinatariPredefiniti.Name = "txtDestinatariPredefiniti"
        Me.txtDestinatariPredefiniti.Size = New System.Drawing.Size(484, 20)
        Me.txtDestinatariPredefiniti.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 178)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Ccn predefiniti"
        '
        'txtDestinatariPredefinitiCcn
        '
        Me.txtDestinatariPredefinitiCcn.Location = New System.Drawing.Point(126, 175)
        Me.txtDestinatariPredefinitiCcn.Name = "txtDestinatariPredefinitiCcn"
        Me.txtDestinatariPredefinitiCcn.Size = New System.Drawing.Size(484, 20)
        Me.txtDestinatariPredefinitiCcn.TabIndex = 23
        '
        'chkConfermaDiLettura
        '
        Me.chkConfermaDiLettura.Location = New System.Drawing.Point(13, 203)
        Me.chkConfermaDiLettura.Name = "chkConfermaDiLettura"
        Me.chkConfermaDiLettura.Size = New System.Drawing.Size(300, 17)
        Me.chkConfermaDiLettura.TabIndex = 24
        Me.chkConfermaDiLettura.Text = "Richiedi conferma di lettura"
        '
        'btnNuovo
        '
        Me.btnNuovo.Location = New System.Drawing.Point(300, 214)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(100, 28)
        Me.btnNuovo.TabIndex = 25
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.Location = New System.Drawing.Point(405, 214)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(100, 28)
        Me.btnSalva.TabIndex = 26
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'btnElimina
        '
        Me.btnElimina.Location = New System.Drawing.Point(510, 214)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(100, 28)
        Me.btnElimina.TabIndex = 27
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.UseVisualStyleBackColor = True
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(12, 426)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(110, 32)
        Me.btnSelect.TabIndex = 28
        Me.btnSelect.Text = "Seleziona"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'btnConfigura
        '
        Me.btnConfigura.Location = New System.Drawing.Point(128, 426)
        Me.btnConfigura.Name = "btnConfigura"
        Me.btnConfigura.Size = New System.Drawing.Size(110, 32)
        Me.btnConfigura.TabIndex = 29
        Me.btnConfigura.Text = "Configura"
        Me.btnConfigura.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.Location = New System.Drawing.Point(532, 426)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(100, 32)
        Me.btnEsci.TabIndex = 30
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'FrmAccountPosta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(644, 470)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.btnConfigura)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.grpDettaglio)
        Me.Controls.Add(Me.dgAccount)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnEsci
        Me.Name = "FrmAccountPosta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Account di posta elettronica"
        CType(Me.dgAccount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDettaglio.ResumeLayout(False)
        Me.grpDettaglio.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgAccount As System.Windows.Forms.DataGridView
    Friend WithEvents IDServerPosta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescrizioneAccount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmailMIttente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ServerSMTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Predefinito As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents grpDettaglio As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescrizioneAccount As System.Windows.Forms.TextBox
    Friend WithEvents chkPredefinito As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEmailMittente As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNomeMittente As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtServerSMTP As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPortaSMTP As System.Windows.Forms.TextBox
    Friend WithEvents chkEnableSSL As System.Windows.Forms.CheckBox
    Friend WithEvents chkCredenziali As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDestinatariPredefiniti As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDestinatariPredefinitiCcn As System.Windows.Forms.TextBox
    Friend WithEvents chkConfermaDiLettura As System.Windows.Forms.CheckBox
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnConfigura As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
