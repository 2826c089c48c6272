<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GestIvaRepartiCassa
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtNumReparto = New System.Windows.Forms.TextBox()
        Me.cmbCodiceIva = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'txtNumReparto
        '
        Me.txtNumReparto.Name = "txtNumReparto"
        '
        'cmbCodiceIva
        '
        Me.cmbCodiceIva.Name = "cmbCodiceIva"
        Me.cmbCodiceIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'GestIvaRepartiCassa
        '
        Me.lblDescrizione.Text = "Descrizione reparto"
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Name = "GestIvaRepartiCassa"
        Me.Text = "Reparti cassa - aliquote IVA"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtNumReparto As TextBox
    Friend WithEvents cmbCodiceIva As ComboBox
End Class
