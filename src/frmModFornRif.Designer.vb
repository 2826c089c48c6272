<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModFornRif
    Inherits frmModSceltaRiga

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'frmModFornRif
        '
        Me.ClientSize = New System.Drawing.Size(480, 400)
        Me.Name = "frmModFornRif"
        Me.Text = "Fornitore di riferimento della riga"
        Me.lblTitolo.Text = "Fornitore di riferimento della riga"
        Me.ResumeLayout(False)

    End Sub
End Class
