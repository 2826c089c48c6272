<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgCodiciIva
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtCodiceIva = New System.Windows.Forms.TextBox()
        Me.txtAliquotaIva = New System.Windows.Forms.TextBox()
        Me.cmbNatura = New System.Windows.Forms.ComboBox()
        Me.chkPredefinita = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'txtCodiceIva
        '
        Me.txtCodiceIva.Name = "txtCodiceIva"
        '
        'txtAliquotaIva
        '
        Me.txtAliquotaIva.Name = "txtAliquotaIva"
        '
        'cmbNatura
        '
        Me.cmbNatura.Name = "cmbNatura"
        Me.cmbNatura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        '
        'chkPredefinita
        '
        Me.chkPredefinita.Name = "chkPredefinita"
        Me.chkPredefinita.AutoSize = True
        '
        'DlgCodiciIva
        '
        Me.lblDescrizione.Text = "Descrizione"
        Me.ClientSize = New System.Drawing.Size(560, 480)
        Me.Name = "DlgCodiciIva"
        Me.Text = "Codici IVA"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtCodiceIva As TextBox
    Friend WithEvents txtAliquotaIva As TextBox
    Friend WithEvents cmbNatura As ComboBox
    Friend WithEvents chkPredefinita As CheckBox
End Class
