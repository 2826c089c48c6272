<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModMagazzini
    Inherits frmModSceltaRiga

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'frmModMagazzini
        '
        Me.ClientSize = New System.Drawing.Size(434, 361)
        Me.Name = "frmModMagazzini"
        Me.Text = "Magazzino della riga"
        Me.lblTitolo.Text = "Magazzino della riga"
        Me.ResumeLayout(False)

    End Sub
End Class
