<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ElencoMagazzini
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'ElencoMagazzini
        '
        Me.lblDescrizione.Text = "Magazzino"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "ElencoMagazzini"
        Me.Text = "Elenco Magazzini"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
