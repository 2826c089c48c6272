<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCodFiscale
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
        Me.grpCalcolo = New System.Windows.Forms.GroupBox()
        Me.lblCognome = New System.Windows.Forms.Label()
        Me.txtCognome = New System.Windows.Forms.TextBox()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.lblSesso = New System.Windows.Forms.Label()
        Me.opzMaschio = New System.Windows.Forms.RadioButton()
        Me.opzFemmina = New System.Windows.Forms.RadioButton()
        Me.lblDataNascita = New System.Windows.Forms.Label()
        Me.txtDataDiNascita = New System.Windows.Forms.MaskedTextBox()
        Me.lblLuogo = New System.Windows.Forms.Label()
        Me.txtCercaXComune = New System.Windows.Forms.TextBox()
        Me.btnElencoComuni = New System.Windows.Forms.Button()
        Me.lstComuni = New System.Windows.Forms.ListBox()
        Me.lblCodCatastale = New System.Windows.Forms.Label()
        Me.btnCalcola = New System.Windows.Forms.Button()
        Me.lblCodiceFiscale = New System.Windows.Forms.Label()
        Me.txtCodiceFiscale = New System.Windows.Forms.TextBox()
        Me.grpVerifica = New System.Windows.Forms.GroupBox()
        Me.txtCodFIscDaControllare = New System.Windows.Forms.TextBox()
        Me.btnVerificaCF = New System.Windows.Forms.Button()
        Me.lblEsitoVerifica = New System.Windows.Forms.Label()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.grpCalcolo.SuspendLayout()
        Me.grpVerifica.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCalcolo
        '
        Me.grpCalcolo.Controls.Add(Me.txtCodiceFiscale)
        Me.grpCalcolo.Controls.Add(Me.lblCodiceFiscale)
        Me.grpCalcolo.Controls.Add(Me.btnCalcola)
        Me.grpCalcolo.Controls.Add(Me.lblCodCatastale)
        Me.grpCalcolo.Controls.Add(Me.lstComuni)
        Me.grpCalcolo.Controls.Add(Me.btnElencoComuni)
        Me.grpCalcolo.Controls.Add(Me.txtCercaXComune)
        Me.grpCalcolo.Controls.Add(Me.lblLuogo)
        Me.grpCalcolo.Controls.Add(Me.txtDataDiNascita)
        Me.grpCalcolo.Controls.Add(Me.lblDataNascita)
        Me.grpCalcolo.Controls.Add(Me.opzFemmina)
        Me.grpCalcolo.Controls.Add(Me.opzMaschio)
        Me.grpCalcolo.Controls.Add(Me.lblSesso)
        Me.grpCalcolo.Controls.Add(Me.txtNome)
        Me.grpCalcolo.Controls.Add(Me.lblNome)
        Me.grpCalcolo.Controls.Add(Me.txtCognome)
        Me.grpCalcolo.Controls.Add(Me.lblCognome)
        Me.grpCalcolo.Location = New System.Drawing.Point(10, 8)
        Me.grpCalcolo.Name = "grpCalcolo"
        Me.grpCalcolo.Size = New System.Drawing.Size(540, 270)
        Me.grpCalcolo.TabIndex = 0
        Me.grpCalcolo.Text = "Calcolo del codice fiscale"
        '
        'lblCognome
        '
        Me.lblCognome.Location = New System.Drawing.Point(15, 28)
        Me.lblCognome.Name = "lblCognome"
        Me.lblCognome.AutoSize = True
        Me.lblCognome.Text = "Cognome:"
        '
        'txtCognome
        '
        Me.txtCognome.Location = New System.Drawing.Point(125, 25)
        Me.txtCognome.Name = "txtCognome"
        Me.txtCognome.Size = New System.Drawing.Size(250, 21)
        Me.txtCognome.TabIndex = 1
        '
        'lblNome
        '
        Me.lblNome.Location = New System.Drawing.Point(15, 56)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.AutoSize = True
        Me.lblNome.Text = "Nome:"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(125, 53)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(250, 21)
        Me.txtNome.TabIndex = 2
        '
        'lblSesso
        '
        Me.lblSesso.Location = New System.Drawing.Point(15, 84)
        Me.lblSesso.Name = "lblSesso"
        Me.lblSesso.AutoSize = True
        Me.lblSesso.Text = "Sesso:"
        '
        'opzMaschio
        '
        Me.opzMaschio.Location = New System.Drawing.Point(125, 82)
        Me.opzMaschio.Name = "opzMaschio"
        Me.opzMaschio.Size = New System.Drawing.Size(45, 20)
        Me.opzMaschio.TabIndex = 3
        Me.opzMaschio.Text = "M"
        Me.opzMaschio.Checked = True
        '
        'opzFemmina
        '
        Me.opzFemmina.Location = New System.Drawing.Point(175, 82)
        Me.opzFemmina.Name = "opzFemmina"
        Me.opzFemmina.Size = New System.Drawing.Size(45, 20)
        Me.opzFemmina.TabIndex = 4
        Me.opzFemmina.Text = "F"
        '
        'lblDataNascita
        '
        Me.lblDataNascita.Location = New System.Drawing.Point(15, 112)
        Me.lblDataNascita.Name = "lblDataNascita"
        Me.lblDataNascita.AutoSize = True
        Me.lblDataNascita.Text = "Data di nascita:"
        '
        'txtDataDiNascita
        '
        Me.txtDataDiNascita.Mask = "00/00/0000"
        Me.txtDataDiNascita.Location = New System.Drawing.Point(125, 109)
        Me.txtDataDiNascita.Name = "txtDataDiNascita"
        Me.txtDataDiNascita.Size = New System.Drawing.Size(90, 21)
        Me.txtDataDiNascita.TabIndex = 5
        '
        'lblLuogo
        '
        Me.lblLuogo.Location = New System.Drawing.Point(15, 140)
        Me.lblLuogo.Name = "lblLuogo"
        Me.lblLuogo.AutoSize = True
        Me.lblLuogo.Text = "Luogo di nascita:"
        '
        'txtCercaXComune
        '
        Me.txtCercaXComune.Location = New System.Drawing.Point(125, 137)
        Me.txtCercaXComune.Name = "txtCercaXComune"
        Me.txtCercaXComune.Size = New System.Drawing.Size(250, 21)
        Me.txtCercaXComune.TabIndex = 6
        '
        'btnElencoComuni
        '
        Me.btnElencoComuni.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElencoComuni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElencoComuni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElencoComuni.Location = New System.Drawing.Point(380, 136)
        Me.btnElencoComuni.Name = "btnElencoComuni"
        Me.btnElencoComuni.Size = New System.Drawing.Size(30, 23)
        Me.btnElencoComuni.TabIndex = 7
        Me.btnElencoComuni.Text = "..."
        '
        'lstComuni
        '
        Me.lstComuni.Location = New System.Drawing.Point(125, 162)
        Me.lstComuni.Name = "lstComuni"
        Me.lstComuni.Size = New System.Drawing.Size(285, 56)
        Me.lstComuni.TabIndex = 8
        '
        'lblCodCatastale
        '
        Me.lblCodCatastale.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblCodCatastale.Location = New System.Drawing.Point(420, 140)
        Me.lblCodCatastale.Name = "lblCodCatastale"
        Me.lblCodCatastale.Size = New System.Drawing.Size(110, 15)
        '
        'btnCalcola
        '
        Me.btnCalcola.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCalcola.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalcola.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalcola.Location = New System.Drawing.Point(420, 186)
        Me.btnCalcola.Name = "btnCalcola"
        Me.btnCalcola.Size = New System.Drawing.Size(110, 32)
        Me.btnCalcola.TabIndex = 9
        Me.btnCalcola.Text = "Calcola"
        '
        'lblCodiceFiscale
        '
        Me.lblCodiceFiscale.Location = New System.Drawing.Point(15, 235)
        Me.lblCodiceFiscale.Name = "lblCodiceFiscale"
        Me.lblCodiceFiscale.AutoSize = True
        Me.lblCodiceFiscale.Text = "Codice fiscale:"
        '
        'txtCodiceFiscale
        '
        Me.txtCodiceFiscale.ReadOnly = True
        Me.txtCodiceFiscale.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCodiceFiscale.Location = New System.Drawing.Point(125, 230)
        Me.txtCodiceFiscale.Name = "txtCodiceFiscale"
        Me.txtCodiceFiscale.Size = New System.Drawing.Size(200, 21)
        Me.txtCodiceFiscale.TabIndex = 10
        '
        'grpVerifica
        '
        Me.grpVerifica.Controls.Add(Me.lblEsitoVerifica)
        Me.grpVerifica.Controls.Add(Me.btnVerificaCF)
        Me.grpVerifica.Controls.Add(Me.txtCodFIscDaControllare)
        Me.grpVerifica.Location = New System.Drawing.Point(10, 285)
        Me.grpVerifica.Name = "grpVerifica"
        Me.grpVerifica.Size = New System.Drawing.Size(540, 70)
        Me.grpVerifica.TabIndex = 11
        Me.grpVerifica.Text = "Verifica di un codice fiscale"
        '
        'txtCodFIscDaControllare
        '
        Me.txtCodFIscDaControllare.Location = New System.Drawing.Point(15, 28)
        Me.txtCodFIscDaControllare.Name = "txtCodFIscDaControllare"
        Me.txtCodFIscDaControllare.Size = New System.Drawing.Size(200, 21)
        Me.txtCodFIscDaControllare.TabIndex = 12
        '
        'btnVerificaCF
        '
        Me.btnVerificaCF.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVerificaCF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerificaCF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVerificaCF.Location = New System.Drawing.Point(225, 25)
        Me.btnVerificaCF.Name = "btnVerificaCF"
        Me.btnVerificaCF.Size = New System.Drawing.Size(100, 27)
        Me.btnVerificaCF.TabIndex = 13
        Me.btnVerificaCF.Text = "Verifica"
        '
        'lblEsitoVerifica
        '
        Me.lblEsitoVerifica.Location = New System.Drawing.Point(335, 20)
        Me.lblEsitoVerifica.Name = "lblEsitoVerifica"
        Me.lblEsitoVerifica.Size = New System.Drawing.Size(195, 45)
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Location = New System.Drawing.Point(440, 363)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 32)
        Me.btnChiudi.TabIndex = 14
        Me.btnChiudi.Text = "Chiudi"
        '
        'frmCodFiscale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(560, 405)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.grpVerifica)
        Me.Controls.Add(Me.grpCalcolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnChiudi
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmCodFiscale"
        Me.Text = "Calcolo e verifica del codice fiscale"
        Me.grpCalcolo.ResumeLayout(False)
        Me.grpCalcolo.PerformLayout()
        Me.grpVerifica.ResumeLayout(False)
        Me.grpVerifica.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grpCalcolo As System.Windows.Forms.GroupBox
    Friend WithEvents lblCognome As System.Windows.Forms.Label
    Friend WithEvents txtCognome As System.Windows.Forms.TextBox
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents lblSesso As System.Windows.Forms.Label
    Friend WithEvents opzMaschio As System.Windows.Forms.RadioButton
    Friend WithEvents opzFemmina As System.Windows.Forms.RadioButton
    Friend WithEvents lblDataNascita As System.Windows.Forms.Label
    Friend WithEvents txtDataDiNascita As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblLuogo As System.Windows.Forms.Label
    Friend WithEvents txtCercaXComune As System.Windows.Forms.TextBox
    Friend WithEvents btnElencoComuni As System.Windows.Forms.Button
    Friend WithEvents lstComuni As System.Windows.Forms.ListBox
    Friend WithEvents lblCodCatastale As System.Windows.Forms.Label
    Friend WithEvents btnCalcola As System.Windows.Forms.Button
    Friend WithEvents lblCodiceFiscale As System.Windows.Forms.Label
    Friend WithEvents txtCodiceFiscale As System.Windows.Forms.TextBox
    Friend WithEvents grpVerifica As System.Windows.Forms.GroupBox
    Friend WithEvents txtCodFIscDaControllare As System.Windows.Forms.TextBox
    Friend WithEvents btnVerificaCF As System.Windows.Forms.Button
    Friend WithEvents lblEsitoVerifica As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
