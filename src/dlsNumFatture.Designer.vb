<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlsNumFatture
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtTipoNumerazione = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtTipoNumerazione
        '
        Me.txtTipoNumerazione.Name = "txtTipoNumerazione"
        '
        'dlsNumFatture
        '
        Me.lblDescrizione.Text = "Descrizione"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "dlsNumFatture"
        Me.Text = "Numerazione Secondaria"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtTipoNumerazione As TextBox
End Class
