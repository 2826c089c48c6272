<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_TipoDestinazione
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Form_TipoDestinazione
        '
        Me.lblDescrizione.Text = "Tipo destinazione"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "Form_TipoDestinazione"
        Me.Text = "Tipo Destinazione"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
