<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgSpese
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtPrezzo = New System.Windows.Forms.TextBox()
        Me.cmbAliquotaIVA = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'txtPrezzo
        '
        Me.txtPrezzo.Name = "txtPrezzo"
        '
        'cmbAliquotaIVA
        '
        Me.cmbAliquotaIVA.Name = "cmbAliquotaIVA"
        Me.cmbAliquotaIVA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        '
        'DlgSpese
        '
        Me.lblDescrizione.Text = "Descrizione"
        Me.ClientSize = New System.Drawing.Size(520, 460)
        Me.Name = "DlgSpese"
        Me.Text = "Spese Documento"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtPrezzo As TextBox
    Friend WithEvents cmbAliquotaIVA As ComboBox
End Class
