<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgCausaleTrasporto
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'DlgCausaleTrasporto
        '
        Me.lblDescrizione.Text = "Causale"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "DlgCausaleTrasporto"
        Me.Text = "Causale Trasporto"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
