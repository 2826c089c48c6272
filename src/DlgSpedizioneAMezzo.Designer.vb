<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgSpedizioneAMezzo
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'DlgSpedizioneAMezzo
        '
        Me.lblDescrizione.Text = "Spedizione a mezzo"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "DlgSpedizioneAMezzo"
        Me.Text = "Spedizione a Mezzo"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
