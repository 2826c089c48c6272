<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgCategoriaClienti
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'DlgCategoriaClienti
        '
        Me.lblDescrizione.Text = "Categoria"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "DlgCategoriaClienti"
        Me.Text = "Categorie Clienti / Fornitori"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
