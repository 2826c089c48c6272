<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgVociLibere
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'DlgVociLibere
        '
        Me.lblDescrizione.Text = "Voce"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "DlgVociLibere"
        Me.Text = "Voci Libere"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
