<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgPorto
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'DlgPorto
        '
        Me.lblDescrizione.Text = "Porto"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "DlgPorto"
        Me.Text = "Porto"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
