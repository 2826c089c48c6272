<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgElencoServizi_Descrizione
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'DlgElencoServizi_Descrizione
        '
        Me.lblDescrizione.Text = "Descrizione servizio"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "DlgElencoServizi_Descrizione"
        Me.Text = "Descrizione servizi"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
