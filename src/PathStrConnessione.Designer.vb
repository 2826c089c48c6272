<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PathStrConnessione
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtServer = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDatabase = New System.Windows.Forms.TextBox()
        Me.opzAutWindows = New System.Windows.Forms.RadioButton()
        Me.opzAutSQL = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUtente = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.chkServizioMSAzure = New System.Windows.Forms.CheckBox()
        Me.lblEsito = New System.Windows.Forms.Label()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Server (Data Source)"
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(170, 12)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(260, 20)
        Me.txtServer.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Database (archivio principale)"
        '
        'txtDatabase
        '
        Me.txtDatabase.Location = New System.Drawing.Point(170, 38)
        Me.txtDatabase.Name = "txtDatabase"
        Me.txtDatabase.Size = New System.Drawing.Size(260, 20)
        Me.txtDatabase.TabIndex = 4
        '
        'opzAutWindows
        '
        Me.opzAutWindows.Location = New System.Drawing.Point(15, 68)
        Me.opzAutWindows.Name = "opzAutWindows"
        Me.opzAutWindows.Size = New System.Drawing.Size(200, 17)
        Me.opzAutWindows.TabIndex = 5
        Me.opzAutWindows.Text = "Autenticazione di Windows"
        '
        'opzAutSQL
        '
        Me.opzAutSQL.Checked = True
        Me.opzAutSQL.Location = New System.Drawing.Point(230, 68)
        Me.opzAutSQL.Name = "opzAutSQL"
        Me.opzAutSQL.Size = New System.Drawing.Size(200, 17)
        Me.opzAutSQL.TabIndex = 6
        Me.opzAutSQL.Text = "Autenticazione SQL Server"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Utente"
        '
        'txtUtente
        '
        Me.txtUtente.Location = New System.Drawing.Point(170, 94)
        Me.txtUtente.Name = "txtUtente"
        Me.txtUtente.Size = New System.Drawing.Size(260, 20)
        Me.txtUtente.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.UseSystemPasswordChar = True
        Me.txtPassword.Location = New System.Drawing.Point(170, 120)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(260, 20)
        Me.txtPassword.TabIndex = 10
        '
        'chkServizioMSAzure
        '
        Me.chkServizioMSAzure.Location = New System.Drawing.Point(15, 150)
        Me.chkServizioMSAzure.Name = "chkServizioMSAzure"
        Me.chkServizioMSAzure.Size = New System.Drawing.Size(415, 17)
        Me.chkServizioMSAzure.TabIndex = 11
        Me.chkServizioMSAzure.Text = "Database su servizio SQL Azure (date nel formato aaaa/mm/gg)"
        '
        'lblEsito
        '
        Me.lblEsito.Location = New System.Drawing.Point(12, 175)
        Me.lblEsito.Name = "lblEsito"
        Me.lblEsito.Size = New System.Drawing.Size(418, 40)
        Me.lblEsito.TabIndex = 12
        Me.lblEsito.Text = ""
        '
        'btnTest
        '
        Me.btnTest.Location = New System.Drawing.Point(12, 222)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(100, 28)
        Me.btnTest.TabIndex = 13
        Me.btnTest.Text = "Verifica"
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.Location = New System.Drawing.Point(224, 222)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(100, 28)
        Me.btnSalva.TabIndex = 14
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(330, 222)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(100, 28)
        Me.btnAnnulla.TabIndex = 15
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'PathStrConnessione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(442, 262)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.lblEsito)
        Me.Controls.Add(Me.chkServizioMSAzure)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtUtente)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.opzAutSQL)
        Me.Controls.Add(Me.opzAutWindows)
        Me.Controls.Add(Me.txtDatabase)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnSalva
        Me.CancelButton = Me.btnAnnulla
        Me.Name = "PathStrConnessione"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Origine database - connessione al server SQL"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDatabase As System.Windows.Forms.TextBox
    Friend WithEvents opzAutWindows As System.Windows.Forms.RadioButton
    Friend WithEvents opzAutSQL As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUtente As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkServizioMSAzure As System.Windows.Forms.CheckBox
    Friend WithEvents lblEsito As System.Windows.Forms.Label
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
