<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgAspettoBeni
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'DlgAspettoBeni
        '
        Me.lblDescrizione.Text = "Aspetto dei beni"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "DlgAspettoBeni"
        Me.Text = "Aspetto dei Colli"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
