<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigVBTouch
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
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblListino = New System.Windows.Forms.Label()
        Me.cmbListino = New System.Windows.Forms.ComboBox()
        Me.lblPagamento = New System.Windows.Forms.Label()
        Me.cmbPagamento = New System.Windows.Forms.ComboBox()
        Me.chkPrezziIvati = New System.Windows.Forms.CheckBox()
        Me.chkSchermoIntero = New System.Windows.Forms.CheckBox()
        Me.chkRicercaTouch = New System.Windows.Forms.CheckBox()
        Me.chkNuovoDocDopoReg = New System.Windows.Forms.CheckBox()
        Me.btnRegistratoreCassa = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblInfo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblInfo.ForeColor = System.Drawing.Color.White
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(460, 36)
        Me.lblInfo.Text = "Configurazione vendita al banco"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblListino
        '
        Me.lblListino.AutoSize = True
        Me.lblListino.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblListino.Location = New System.Drawing.Point(12, 52)
        Me.lblListino.Name = "lblListino"
        Me.lblListino.Text = "Listino predefinito"
        '
        'cmbListino
        '
        Me.cmbListino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListino.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmbListino.Location = New System.Drawing.Point(170, 48)
        Me.cmbListino.Name = "cmbListino"
        Me.cmbListino.Size = New System.Drawing.Size(276, 25)
        Me.cmbListino.TabIndex = 0
        '
        'lblPagamento
        '
        Me.lblPagamento.AutoSize = True
        Me.lblPagamento.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblPagamento.Location = New System.Drawing.Point(12, 86)
        Me.lblPagamento.Name = "lblPagamento"
        Me.lblPagamento.Text = "Pagamento predefinito"
        '
        'cmbPagamento
        '
        Me.cmbPagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPagamento.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmbPagamento.Location = New System.Drawing.Point(170, 82)
        Me.cmbPagamento.Name = "cmbPagamento"
        Me.cmbPagamento.Size = New System.Drawing.Size(276, 25)
        Me.cmbPagamento.TabIndex = 1
        '
        'chkPrezziIvati
        '
        Me.chkPrezziIvati.AutoSize = True
        Me.chkPrezziIvati.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkPrezziIvati.Location = New System.Drawing.Point(15, 122)
        Me.chkPrezziIvati.Name = "chkPrezziIvati"
        Me.chkPrezziIvati.TabIndex = 2
        Me.chkPrezziIvati.Text = "Prezzi IVA inclusa"
        '
        'chkSchermoIntero
        '
        Me.chkSchermoIntero.AutoSize = True
        Me.chkSchermoIntero.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkSchermoIntero.Location = New System.Drawing.Point(15, 150)
        Me.chkSchermoIntero.Name = "chkSchermoIntero"
        Me.chkSchermoIntero.TabIndex = 3
        Me.chkSchermoIntero.Text = "Vendita a schermo intero"
        '
        'chkRicercaTouch
        '
        Me.chkRicercaTouch.AutoSize = True
        Me.chkRicercaTouch.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkRicercaTouch.Location = New System.Drawing.Point(15, 178)
        Me.chkRicercaTouch.Name = "chkRicercaTouch"
        Me.chkRicercaTouch.TabIndex = 4
        Me.chkRicercaTouch.Text = "Ricerca articoli con tastiera a video"
        '
        'chkNuovoDocDopoReg
        '
        Me.chkNuovoDocDopoReg.AutoSize = True
        Me.chkNuovoDocDopoReg.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkNuovoDocDopoReg.Location = New System.Drawing.Point(15, 206)
        Me.chkNuovoDocDopoReg.Name = "chkNuovoDocDopoReg"
        Me.chkNuovoDocDopoReg.TabIndex = 5
        Me.chkNuovoDocDopoReg.Text = "Nuova vendita in automatico dopo ogni registrazione"
        '
        'btnRegistratoreCassa
        '
        Me.btnRegistratoreCassa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRegistratoreCassa.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRegistratoreCassa.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnRegistratoreCassa.Location = New System.Drawing.Point(12, 244)
        Me.btnRegistratoreCassa.Name = "btnRegistratoreCassa"
        Me.btnRegistratoreCassa.Size = New System.Drawing.Size(200, 40)
        Me.btnRegistratoreCassa.TabIndex = 6
        Me.btnRegistratoreCassa.Text = "Registratore di cassa..."
        Me.btnRegistratoreCassa.UseVisualStyleBackColor = False
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSalva.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnSalva.Location = New System.Drawing.Point(212, 300)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(116, 40)
        Me.btnSalva.TabIndex = 7
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAnnulla.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnAnnulla.Location = New System.Drawing.Point(334, 300)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(116, 40)
        Me.btnAnnulla.TabIndex = 8
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'frmConfigVBTouch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(460, 350)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblListino)
        Me.Controls.Add(Me.cmbListino)
        Me.Controls.Add(Me.lblPagamento)
        Me.Controls.Add(Me.cmbPagamento)
        Me.Controls.Add(Me.chkPrezziIvati)
        Me.Controls.Add(Me.chkSchermoIntero)
        Me.Controls.Add(Me.chkRicercaTouch)
        Me.Controls.Add(Me.chkNuovoDocDopoReg)
        Me.Controls.Add(Me.btnRegistratoreCassa)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigVBTouch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configurazione"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblListino As System.Windows.Forms.Label
    Friend WithEvents cmbListino As System.Windows.Forms.ComboBox
    Friend WithEvents lblPagamento As System.Windows.Forms.Label
    Friend WithEvents cmbPagamento As System.Windows.Forms.ComboBox
    Friend WithEvents chkPrezziIvati As System.Windows.Forms.CheckBox
    Friend WithEvents chkSchermoIntero As System.Windows.Forms.CheckBox
    Friend WithEvents chkRicercaTouch As System.Windows.Forms.CheckBox
    Friend WithEvents chkNuovoDocDopoReg As System.Windows.Forms.CheckBox
    Friend WithEvents btnRegistratoreCassa As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
