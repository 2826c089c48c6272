<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReimpostaXML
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
        Me.grpCreato = New System.Windows.Forms.GroupBox()
        Me.opzCreatoSI = New System.Windows.Forms.RadioButton()
        Me.opzCreatoNO = New System.Windows.Forms.RadioButton()
        Me.grpInviato = New System.Windows.Forms.GroupBox()
        Me.opzInviatoSI = New System.Windows.Forms.RadioButton()
        Me.opzInviatoNO = New System.Windows.Forms.RadioButton()
        Me.grpConsegnato = New System.Windows.Forms.GroupBox()
        Me.opzConsegnatoSI = New System.Windows.Forms.RadioButton()
        Me.opzConsegnatoNo = New System.Windows.Forms.RadioButton()
        Me.grpStampato = New System.Windows.Forms.GroupBox()
        Me.opzStampatoSI = New System.Windows.Forms.RadioButton()
        Me.opzStampatoNo = New System.Windows.Forms.RadioButton()
        Me.btnConferma = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.grpCreato.Text = "XML creato"
        Me.grpCreato.Location = New System.Drawing.Point(12, 12)
        Me.grpCreato.Size = New System.Drawing.Size(180, 48)
        Me.grpInviato.Text = "XML inviato"
        Me.grpInviato.Location = New System.Drawing.Point(200, 12)
        Me.grpInviato.Size = New System.Drawing.Size(180, 48)
        Me.grpConsegnato.Text = "XML consegnato"
        Me.grpConsegnato.Location = New System.Drawing.Point(12, 68)
        Me.grpConsegnato.Size = New System.Drawing.Size(180, 48)
        Me.grpStampato.Text = "Documento stampato"
        Me.grpStampato.Location = New System.Drawing.Point(200, 68)
        Me.grpStampato.Size = New System.Drawing.Size(180, 48)
        Me.opzCreatoSI.Name = "opzCreatoSI"
        Me.opzCreatoNO.Name = "opzCreatoNO"
        Me.opzInviatoSI.Name = "opzInviatoSI"
        Me.opzInviatoNO.Name = "opzInviatoNO"
        Me.opzConsegnatoSI.Name = "opzConsegnatoSI"
        Me.opzConsegnatoNo.Name = "opzConsegnatoNo"
        Me.opzStampatoSI.Name = "opzStampatoSI"
        Me.opzStampatoNo.Name = "opzStampatoNo"
        For Each o As System.Windows.Forms.RadioButton In New System.Windows.Forms.RadioButton() {Me.opzCreatoSI, Me.opzInviatoSI, Me.opzConsegnatoSI, Me.opzStampatoSI}
            o.Text = "SI"
            o.AutoSize = True
            o.Location = New System.Drawing.Point(16, 20)
        Next
        For Each o As System.Windows.Forms.RadioButton In New System.Windows.Forms.RadioButton() {Me.opzCreatoNO, Me.opzInviatoNO, Me.opzConsegnatoNo, Me.opzStampatoNo}
            o.Text = "NO"
            o.AutoSize = True
            o.Location = New System.Drawing.Point(90, 20)
        Next
        Me.grpCreato.Controls.AddRange(New System.Windows.Forms.Control() {Me.opzCreatoSI, Me.opzCreatoNO})
        Me.grpInviato.Controls.AddRange(New System.Windows.Forms.Control() {Me.opzInviatoSI, Me.opzInviatoNO})
        Me.grpConsegnato.Controls.AddRange(New System.Windows.Forms.Control() {Me.opzConsegnatoSI, Me.opzConsegnatoNo})
        Me.grpStampato.Controls.AddRange(New System.Windows.Forms.Control() {Me.opzStampatoSI, Me.opzStampatoNo})
        '
        'btnConferma
        '
        Me.btnConferma.Location = New System.Drawing.Point(178, 128)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(98, 28)
        Me.btnConferma.Text = "Conferma"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(282, 128)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(98, 28)
        Me.btnAnnulla.Text = "Annulla"
        '
        'frmReimpostaXML
        '
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(392, 168)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpCreato, Me.grpInviato, Me.grpConsegnato, Me.grpStampato, Me.btnConferma, Me.btnAnnulla})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReimpostaXML"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reimposta stato fattura elettronica"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpCreato As System.Windows.Forms.GroupBox
    Friend WithEvents opzCreatoSI As System.Windows.Forms.RadioButton
    Friend WithEvents opzCreatoNO As System.Windows.Forms.RadioButton
    Friend WithEvents grpInviato As System.Windows.Forms.GroupBox
    Friend WithEvents opzInviatoSI As System.Windows.Forms.RadioButton
    Friend WithEvents opzInviatoNO As System.Windows.Forms.RadioButton
    Friend WithEvents grpConsegnato As System.Windows.Forms.GroupBox
    Friend WithEvents opzConsegnatoSI As System.Windows.Forms.RadioButton
    Friend WithEvents opzConsegnatoNo As System.Windows.Forms.RadioButton
    Friend WithEvents grpStampato As System.Windows.Forms.GroupBox
    Friend WithEvents opzStampatoSI As System.Windows.Forms.RadioButton
    Friend WithEvents opzStampatoNo As System.Windows.Forms.RadioButton
    Friend WithEvents btnConferma As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
