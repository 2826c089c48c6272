<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgBanche
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtIBAN = New System.Windows.Forms.TextBox()
        Me.txtABI = New System.Windows.Forms.TextBox()
        Me.txtCAB = New System.Windows.Forms.TextBox()
        Me.txtCCNum = New System.Windows.Forms.TextBox()
        Me.txtCIN = New System.Windows.Forms.TextBox()
        Me.txtBIC = New System.Windows.Forms.TextBox()
        Me.txtCodiceSIA = New System.Windows.Forms.TextBox()
        Me.txtHomeBanking = New System.Windows.Forms.TextBox()
        Me.cmbConto = New System.Windows.Forms.ComboBox()
        Me.chkPredefinito = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'txtIBAN
        '
        Me.txtIBAN.Name = "txtIBAN"
        '
        'txtABI
        '
        Me.txtABI.Name = "txtABI"
        '
        'txtCAB
        '
        Me.txtCAB.Name = "txtCAB"
        '
        'txtCCNum
        '
        Me.txtCCNum.Name = "txtCCNum"
        '
        'txtCIN
        '
        Me.txtCIN.Name = "txtCIN"
        '
        'txtBIC
        '
        Me.txtBIC.Name = "txtBIC"
        '
        'txtCodiceSIA
        '
        Me.txtCodiceSIA.Name = "txtCodiceSIA"
        '
        'txtHomeBanking
        '
        Me.txtHomeBanking.Name = "txtHomeBanking"
        '
        'cmbConto
        '
        Me.cmbConto.Name = "cmbConto"
        Me.cmbConto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'chkPredefinito
        '
        Me.chkPredefinito.Name = "chkPredefinito"
        Me.chkPredefinito.AutoSize = True
        '
        'DlgBanche
        '
        Me.lblDescrizione.Text = "Banca"
        Me.ClientSize = New System.Drawing.Size(600, 560)
        Me.Name = "DlgBanche"
        Me.Text = "Elenco Banche"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtIBAN As TextBox
    Friend WithEvents txtABI As TextBox
    Friend WithEvents txtCAB As TextBox
    Friend WithEvents txtCCNum As TextBox
    Friend WithEvents txtCIN As TextBox
    Friend WithEvents txtBIC As TextBox
    Friend WithEvents txtCodiceSIA As TextBox
    Friend WithEvents txtHomeBanking As TextBox
    Friend WithEvents cmbConto As ComboBox
    Friend WithEvents chkPredefinito As CheckBox
End Class
