<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModCntCosto
    Inherits frmModSceltaRiga

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'frmModCntCosto
        '
        Me.ClientSize = New System.Drawing.Size(434, 361)
        Me.Name = "frmModCntCosto"
        Me.Text = "Centro di costo della riga"
        Me.lblTitolo.Text = "Centro di costo della riga"
        Me.ResumeLayout(False)

    End Sub
End Class
