<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModListini
    Inherits frmModSceltaRiga

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'frmModListini
        '
        Me.ClientSize = New System.Drawing.Size(520, 361)
        Me.Name = "frmModListini"
        Me.Text = "Listino della riga"
        Me.lblTitolo.Text = "Listino della riga"
        Me.ResumeLayout(False)

    End Sub
End Class
