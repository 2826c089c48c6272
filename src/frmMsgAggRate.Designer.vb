<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsgAggRate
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
        Me.LabelMex1 = New System.Windows.Forms.Label()
        Me.LabelMex2 = New System.Windows.Forms.Label()
        Me.btnAggRateSalva = New System.Windows.Forms.Button()
        Me.btnSalvaNoAggRate = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelMex1
        '
        Me.LabelMex1.Location = New System.Drawing.Point(12, 12)
        Me.LabelMex1.Name = "LabelMex1"
        Me.LabelMex1.Size = New System.Drawing.Size(456, 40)
        Me.LabelMex1.Text = "Le rate di pagamento del documento hanno una nota e potrebbero non essere allineate al documento."
        '
        'LabelMex2
        '
        Me.LabelMex2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelMex2.Location = New System.Drawing.Point(12, 56)
        Me.LabelMex2.Name = "LabelMex2"
        Me.LabelMex2.Size = New System.Drawing.Size(456, 36)
        Me.LabelMex2.Text = "Si desidera ricalcolare le rate prima di salvare il documento?"
        '
        'btnAggRateSalva
        '
        Me.btnAggRateSalva.Location = New System.Drawing.Point(12, 104)
        Me.btnAggRateSalva.Name = "btnAggRateSalva"
        Me.btnAggRateSalva.Size = New System.Drawing.Size(170, 32)
        Me.btnAggRateSalva.TabIndex = 0
        Me.btnAggRateSalva.Text = "Ricalcola rate e salva"
        '
        'btnSalvaNoAggRate
        '
        Me.btnSalvaNoAggRate.Location = New System.Drawing.Point(188, 104)
        Me.btnSalvaNoAggRate.Name = "btnSalvaNoAggRate"
        Me.btnSalvaNoAggRate.Size = New System.Drawing.Size(170, 32)
        Me.btnSalvaNoAggRate.TabIndex = 1
        Me.btnSalvaNoAggRate.Text = "Salva senza ricalcolare"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(364, 104)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(104, 32)
        Me.btnAnnulla.TabIndex = 2
        Me.btnAnnulla.Text = "Annulla"
        '
        'frmMsgAggRate
        '
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(480, 148)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelMex1, Me.LabelMex2, Me.btnAggRateSalva, Me.btnSalvaNoAggRate, Me.btnAnnulla})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMsgAggRate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rate di pagamento"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelMex1 As System.Windows.Forms.Label
    Friend WithEvents LabelMex2 As System.Windows.Forms.Label
    Friend WithEvents btnAggRateSalva As System.Windows.Forms.Button
    Friend WithEvents btnSalvaNoAggRate As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
