<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelTipoDocFattPA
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.opzFIMM = New System.Windows.Forms.RadioButton()
        Me.opzFACC = New System.Windows.Forms.RadioButton()
        Me.opzFNDA = New System.Windows.Forms.RadioButton()
        Me.opzNotaCredito = New System.Windows.Forms.RadioButton()
        Me.btnConferma = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Tipo di documento della fattura elettronica:"
        '
        'opzFIMM
        '
        Me.opzFIMM.AutoSize = True
        Me.opzFIMM.Checked = True
        Me.opzFIMM.Location = New System.Drawing.Point(24, 40)
        Me.opzFIMM.Name = "opzFIMM"
        Me.opzFIMM.TabIndex = 0
        Me.opzFIMM.TabStop = True
        Me.opzFIMM.Text = "Fattura Immediata (TD01)"
        '
        'opzFACC
        '
        Me.opzFACC.AutoSize = True
        Me.opzFACC.Location = New System.Drawing.Point(24, 66)
        Me.opzFACC.Name = "opzFACC"
        Me.opzFACC.TabIndex = 1
        Me.opzFACC.Text = "Fattura Accompagnatoria (TD01)"
        '
        'opzFNDA
        '
        Me.opzFNDA.AutoSize = True
        Me.opzFNDA.Location = New System.Drawing.Point(24, 92)
        Me.opzFNDA.Name = "opzFNDA"
        Me.opzFNDA.TabIndex = 2
        Me.opzFNDA.Text = "Nota di Debito (TD05)"
        '
        'opzNotaCredito
        '
        Me.opzNotaCredito.AutoSize = True
        Me.opzNotaCredito.Location = New System.Drawing.Point(24, 118)
        Me.opzNotaCredito.Name = "opzNotaCredito"
        Me.opzNotaCredito.TabIndex = 3
        Me.opzNotaCredito.Text = "Nota di Credito (TD04)"
        '
        'btnConferma
        '
        Me.btnConferma.Location = New System.Drawing.Point(114, 156)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(98, 28)
        Me.btnConferma.TabIndex = 4
        Me.btnConferma.Text = "Conferma"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(218, 156)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(98, 28)
        Me.btnAnnulla.TabIndex = 5
        Me.btnAnnulla.Text = "Annulla"
        '
        'frmSelTipoDocFattPA
        '
        Me.AcceptButton = Me.btnConferma
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(330, 196)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.opzFIMM, Me.opzFACC, Me.opzFNDA, Me.opzNotaCredito, Me.btnConferma, Me.btnAnnulla})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelTipoDocFattPA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nuova Fattura Elettronica"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents opzFIMM As System.Windows.Forms.RadioButton
    Friend WithEvents opzFACC As System.Windows.Forms.RadioButton
    Friend WithEvents opzFNDA As System.Windows.Forms.RadioButton
    Friend WithEvents opzNotaCredito As System.Windows.Forms.RadioButton
    Friend WithEvents btnConferma As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
