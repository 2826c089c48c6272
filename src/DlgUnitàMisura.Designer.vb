<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgUnitàMisura
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtUM = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtUM
        '
        Me.txtUM.Name = "txtUM"
        '
        'DlgUnitàMisura
        '
        Me.lblDescrizione.Text = "Descrizione"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "DlgUnitàMisura"
        Me.Text = "Unità di Misura"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtUM As TextBox
End Class
