<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModAliquote
    Inherits frmModSceltaRiga

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'frmModAliquote
        '
        Me.ClientSize = New System.Drawing.Size(434, 361)
        Me.Name = "frmModAliquote"
        Me.Text = "Aliquota IVA della riga"
        Me.lblTitolo.Text = "Aliquota IVA della riga"
        Me.ResumeLayout(False)

    End Sub
End Class
