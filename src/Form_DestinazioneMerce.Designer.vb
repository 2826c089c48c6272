<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_DestinazioneMerce
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblIDCliente = New System.Windows.Forms.Label()
        Me.txtIndirizzo2 = New System.Windows.Forms.TextBox()
        Me.txtCAP2 = New System.Windows.Forms.TextBox()
        Me.txtCitta2 = New System.Windows.Forms.TextBox()
        Me.txtProvincia2 = New System.Windows.Forms.TextBox()
        Me.txtNazione2 = New System.Windows.Forms.TextBox()
        Me.cmbTipoDestinazione = New System.Windows.Forms.ComboBox()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.txtTelefono2 = New System.Windows.Forms.TextBox()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.btnPredefinita = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblIDCliente
        '
        Me.lblIDCliente.Name = "lblIDCliente"
        Me.lblIDCliente.Visible = False
        '
        'txtIndirizzo2
        '
        Me.txtIndirizzo2.Name = "txtIndirizzo2"
        '
        'txtCAP2
        '
        Me.txtCAP2.Name = "txtCAP2"
        '
        'txtCitta2
        '
        Me.txtCitta2.Name = "txtCitta2"
        '
        'txtProvincia2
        '
        Me.txtProvincia2.Name = "txtProvincia2"
        '
        'txtNazione2
        '
        Me.txtNazione2.Name = "txtNazione2"
        '
        'cmbTipoDestinazione
        '
        Me.cmbTipoDestinazione.Name = "cmbTipoDestinazione"
        Me.cmbTipoDestinazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        '
        'txtTelefono
        '
        Me.txtTelefono.Name = "txtTelefono"
        '
        'txtTelefono2
        '
        Me.txtTelefono2.Name = "txtTelefono2"
        '
        'txtFax
        '
        Me.txtFax.Name = "txtFax"
        '
        'btnPredefinita
        '
        Me.btnPredefinita.Name = "btnPredefinita"
        Me.btnPredefinita.AutoSize = True
        Me.btnPredefinita.Text = "Imposta come destinazione predefinita"
        Me.btnPredefinita.UseVisualStyleBackColor = True
        '
        'Form_DestinazioneMerce
        '
        Me.lblDescrizione.Text = "Ragione sociale"
        Me.ClientSize = New System.Drawing.Size(640, 600)
        Me.Controls.Add(Me.lblIDCliente)
        Me.Name = "Form_DestinazioneMerce"
        Me.Text = "Destinazioni Merce"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblIDCliente As Label
    Friend WithEvents txtIndirizzo2 As TextBox
    Friend WithEvents txtCAP2 As TextBox
    Friend WithEvents txtCitta2 As TextBox
    Friend WithEvents txtProvincia2 As TextBox
    Friend WithEvents txtNazione2 As TextBox
    Friend WithEvents cmbTipoDestinazione As ComboBox
    Friend WithEvents txtTelefono As TextBox
    Friend WithEvents txtTelefono2 As TextBox
    Friend WithEvents txtFax As TextBox
    Friend WithEvents btnPredefinita As Button
End Class
