<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgTipoScadenzeVeicoli
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'DlgTipoScadenzeVeicoli
        '
        Me.lblDescrizione.Text = "Tipo scadenza"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "DlgTipoScadenzeVeicoli"
        Me.Text = "Tipi di scadenza veicoli"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
