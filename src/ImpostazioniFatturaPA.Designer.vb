<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImpostazioniFatturaPA
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_cmbRegimeFiscale = New System.Windows.Forms.Label()
        Me.cmbRegimeFiscale = New System.Windows.Forms.ComboBox()
        Me.lbl_txtIdTrasmittente = New System.Windows.Forms.Label()
        Me.txtIdTrasmittente = New System.Windows.Forms.TextBox()
        Me.lbl_txtCapitaleSociale = New System.Windows.Forms.Label()
        Me.txtCapitaleSociale = New System.Windows.Forms.TextBox()
        Me.lbl_txtUfficioREA = New System.Windows.Forms.Label()
        Me.txtUfficioREA = New System.Windows.Forms.TextBox()
        Me.lbl_txtNumeroREA = New System.Windows.Forms.Label()
        Me.txtNumeroREA = New System.Windows.Forms.TextBox()
        Me.lbl_txtPEC = New System.Windows.Forms.Label()
        Me.txtPEC = New System.Windows.Forms.TextBox()
        Me.lbl_chkSocioUnico = New System.Windows.Forms.Label()
        Me.chkSocioUnico = New System.Windows.Forms.CheckBox()
        Me.lbl_chkInLiquidazione = New System.Windows.Forms.Label()
        Me.chkInLiquidazione = New System.Windows.Forms.CheckBox()
        Me.lbl_txtCartellaXML = New System.Windows.Forms.Label()
        Me.txtCartellaXML = New System.Windows.Forms.TextBox()
        Me.lbl_txtNumProgressivo = New System.Windows.Forms.Label()
        Me.txtNumProgressivo = New System.Windows.Forms.TextBox()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()

        Me.lbl_cmbRegimeFiscale.AutoSize = True
        Me.lbl_cmbRegimeFiscale.Location = New System.Drawing.Point(12, 15)
        Me.lbl_cmbRegimeFiscale.Name = "lbl_cmbRegimeFiscale"
        Me.lbl_cmbRegimeFiscale.Text = "Regime fiscale (RF)"
        Me.cmbRegimeFiscale.Location = New System.Drawing.Point(210, 12)
        Me.cmbRegimeFiscale.Name = "cmbRegimeFiscale"
        Me.cmbRegimeFiscale.Size = New System.Drawing.Size(300, 21)
        Me.cmbRegimeFiscale.TabIndex = 0
        Me.Controls.Add(Me.lbl_cmbRegimeFiscale)
        Me.Controls.Add(Me.cmbRegimeFiscale)
        Me.lbl_txtIdTrasmittente.AutoSize = True
        Me.lbl_txtIdTrasmittente.Location = New System.Drawing.Point(12, 45)
        Me.lbl_txtIdTrasmittente.Name = "lbl_txtIdTrasmittente"
        Me.lbl_txtIdTrasmittente.Text = "Codice fiscale del trasmittente"
        Me.txtIdTrasmittente.Location = New System.Drawing.Point(210, 42)
        Me.txtIdTrasmittente.Name = "txtIdTrasmittente"
        Me.txtIdTrasmittente.Size = New System.Drawing.Size(300, 21)
        Me.txtIdTrasmittente.TabIndex = 1
        Me.Controls.Add(Me.lbl_txtIdTrasmittente)
        Me.Controls.Add(Me.txtIdTrasmittente)
        Me.lbl_txtCapitaleSociale.AutoSize = True
        Me.lbl_txtCapitaleSociale.Location = New System.Drawing.Point(12, 75)
        Me.lbl_txtCapitaleSociale.Name = "lbl_txtCapitaleSociale"
        Me.lbl_txtCapitaleSociale.Text = "Capitale sociale"
        Me.txtCapitaleSociale.Location = New System.Drawing.Point(210, 72)
        Me.txtCapitaleSociale.Name = "txtCapitaleSociale"
        Me.txtCapitaleSociale.Size = New System.Drawing.Size(300, 21)
        Me.txtCapitaleSociale.TabIndex = 2
        Me.Controls.Add(Me.lbl_txtCapitaleSociale)
        Me.Controls.Add(Me.txtCapitaleSociale)
        Me.lbl_txtUfficioREA.AutoSize = True
        Me.lbl_txtUfficioREA.Location = New System.Drawing.Point(12, 105)
        Me.lbl_txtUfficioREA.Name = "lbl_txtUfficioREA"
        Me.lbl_txtUfficioREA.Text = "Provincia ufficio REA"
        Me.txtUfficioREA.Location = New System.Drawing.Point(210, 102)
        Me.txtUfficioREA.Name = "txtUfficioREA"
        Me.txtUfficioREA.Size = New System.Drawing.Size(300, 21)
        Me.txtUfficioREA.TabIndex = 3
        Me.Controls.Add(Me.lbl_txtUfficioREA)
        Me.Controls.Add(Me.txtUfficioREA)
        Me.lbl_txtNumeroREA.AutoSize = True
        Me.lbl_txtNumeroREA.Location = New System.Drawing.Point(12, 135)
        Me.lbl_txtNumeroREA.Name = "lbl_txtNumeroREA"
        Me.lbl_txtNumeroREA.Text = "Numero REA"
        Me.txtNumeroREA.Location = New System.Drawing.Point(210, 132)
        Me.txtNumeroREA.Name = "txtNumeroREA"
        Me.txtNumeroREA.Size = New System.Drawing.Size(300, 21)
        Me.txtNumeroREA.TabIndex = 4
        Me.Controls.Add(Me.lbl_txtNumeroREA)
        Me.Controls.Add(Me.txtNumeroREA)
        Me.lbl_txtPEC.AutoSize = True
        Me.lbl_txtPEC.Location = New System.Drawing.Point(12, 165)
        Me.lbl_txtPEC.Name = "lbl_txtPEC"
        Me.lbl_txtPEC.Text = "PEC aziendale"
        Me.txtPEC.Location = New System.Drawing.Point(210, 162)
        Me.txtPEC.Name = "txtPEC"
        Me.txtPEC.Size = New System.Drawing.Size(300, 21)
        Me.txtPEC.TabIndex = 5
        Me.Controls.Add(Me.lbl_txtPEC)
        Me.Controls.Add(Me.txtPEC)
        Me.lbl_chkSocioUnico.AutoSize = True
        Me.lbl_chkSocioUnico.Location = New System.Drawing.Point(12, 195)
        Me.lbl_chkSocioUnico.Name = "lbl_chkSocioUnico"
        Me.lbl_chkSocioUnico.Text = "Socio unico"
        Me.chkSocioUnico.Location = New System.Drawing.Point(210, 192)
        Me.chkSocioUnico.Name = "chkSocioUnico"
        Me.chkSocioUnico.Size = New System.Drawing.Size(300, 21)
        Me.chkSocioUnico.TabIndex = 6
        Me.Controls.Add(Me.lbl_chkSocioUnico)
        Me.Controls.Add(Me.chkSocioUnico)
        Me.lbl_chkInLiquidazione.AutoSize = True
        Me.lbl_chkInLiquidazione.Location = New System.Drawing.Point(12, 225)
        Me.lbl_chkInLiquidazione.Name = "lbl_chkInLiquidazione"
        Me.lbl_chkInLiquidazione.Text = "In liquidazione"
        Me.chkInLiquidazione.Location = New System.Drawing.Point(210, 222)
        Me.chkInLiquidazione.Name = "chkInLiquidazione"
        Me.chkInLiquidazione.Size = New System.Drawing.Size(300, 21)
        Me.chkInLiquidazione.TabIndex = 7
        Me.Controls.Add(Me.lbl_chkInLiquidazione)
        Me.Controls.Add(Me.chkInLiquidazione)
        Me.lbl_txtCartellaXML.AutoSize = True
        Me.lbl_txtCartellaXML.Location = New System.Drawing.Point(12, 255)
        Me.lbl_txtCartellaXML.Name = "lbl_txtCartellaXML"
        Me.lbl_txtCartellaXML.Text = "Cartella dei file XML"
        Me.txtCartellaXML.Location = New System.Drawing.Point(210, 252)
        Me.txtCartellaXML.Name = "txtCartellaXML"
        Me.txtCartellaXML.Size = New System.Drawing.Size(300, 21)
        Me.txtCartellaXML.TabIndex = 8
        Me.Controls.Add(Me.lbl_txtCartellaXML)
        Me.Controls.Add(Me.txtCartellaXML)
        Me.lbl_txtNumProgressivo.AutoSize = True
        Me.lbl_txtNumProgressivo.Location = New System.Drawing.Point(12, 285)
        Me.lbl_txtNumProgressivo.Name = "lbl_txtNumProgressivo"
        Me.lbl_txtNumProgressivo.Text = "Progressivo d'invio del documento"
        Me.txtNumProgressivo.Location = New System.Drawing.Point(210, 282)
        Me.txtNumProgressivo.Name = "txtNumProgressivo"
        Me.txtNumProgressivo.Size = New System.Drawing.Size(300, 21)
        Me.txtNumProgressivo.TabIndex = 9
        Me.Controls.Add(Me.lbl_txtNumProgressivo)
        Me.Controls.Add(Me.txtNumProgressivo)
        Me.cmbRegimeFiscale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.btnSalva.Location = New System.Drawing.Point(306, 318)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(98, 28)
        Me.btnSalva.Text = "Salva"
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(412, 318)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(98, 28)
        Me.btnAnnulla.Text = "Annulla"
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.btnAnnulla)
        '
        'ImpostazioniFatturaPA
        '
        Me.AcceptButton = Me.btnSalva
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(524, 358)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImpostazioniFatturaPA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Impostazioni Fattura Elettronica"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_cmbRegimeFiscale As System.Windows.Forms.Label
    Friend WithEvents cmbRegimeFiscale As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtIdTrasmittente As System.Windows.Forms.Label
    Friend WithEvents txtIdTrasmittente As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtCapitaleSociale As System.Windows.Forms.Label
    Friend WithEvents txtCapitaleSociale As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtUfficioREA As System.Windows.Forms.Label
    Friend WithEvents txtUfficioREA As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtNumeroREA As System.Windows.Forms.Label
    Friend WithEvents txtNumeroREA As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPEC As System.Windows.Forms.Label
    Friend WithEvents txtPEC As System.Windows.Forms.TextBox
    Friend WithEvents lbl_chkSocioUnico As System.Windows.Forms.Label
    Friend WithEvents chkSocioUnico As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_chkInLiquidazione As System.Windows.Forms.Label
    Friend WithEvents chkInLiquidazione As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_txtCartellaXML As System.Windows.Forms.Label
    Friend WithEvents txtCartellaXML As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtNumProgressivo As System.Windows.Forms.Label
    Friend WithEvents txtNumProgressivo As System.Windows.Forms.TextBox
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
