<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgCausaliDoc
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtCodifica = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtCodifica
        '
        Me.txtCodifica.Name = "txtCodifica"
        '
        'DlgCausaliDoc
        '
        Me.lblDescrizione.Text = "Descrizione"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "DlgCausaliDoc"
        Me.Text = "Causali Documento"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtCodifica As TextBox
End Class
