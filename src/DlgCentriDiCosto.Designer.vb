<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgCentriDiCosto
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtCodice = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtCodice
        '
        Me.txtCodice.Name = "txtCodice"
        '
        'DlgCentriDiCosto
        '
        Me.lblDescrizione.Text = "Descrizione"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "DlgCentriDiCosto"
        Me.Text = "Centri di Costo"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtCodice As TextBox
End Class
