<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVettore
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtIndirizzo = New System.Windows.Forms.TextBox()
        Me.txtCap = New System.Windows.Forms.TextBox()
        Me.txtCitta = New System.Windows.Forms.TextBox()
        Me.txtProvincia = New System.Windows.Forms.TextBox()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.txtPiva = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.Name = "txtIndirizzo"
        '
        'txtCap
        '
        Me.txtCap.Name = "txtCap"
        '
        'txtCitta
        '
        Me.txtCitta.Name = "txtCitta"
        '
        'txtProvincia
        '
        Me.txtProvincia.Name = "txtProvincia"
        '
        'txtTelefono
        '
        Me.txtTelefono.Name = "txtTelefono"
        '
        'txtPiva
        '
        Me.txtPiva.Name = "txtPiva"
        '
        'frmVettore
        '
        Me.lblDescrizione.Text = "Vettore"
        Me.ClientSize = New System.Drawing.Size(600, 540)
        Me.Name = "frmVettore"
        Me.Text = "Elenco Vettori"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtIndirizzo As TextBox
    Friend WithEvents txtCap As TextBox
    Friend WithEvents txtCitta As TextBox
    Friend WithEvents txtProvincia As TextBox
    Friend WithEvents txtTelefono As TextBox
    Friend WithEvents txtPiva As TextBox
End Class
