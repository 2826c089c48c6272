<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgCodiciStati
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtCodISO = New System.Windows.Forms.TextBox()
        Me.txtISOalpha3 = New System.Windows.Forms.TextBox()
        Me.txtDescrizioneEN = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtCodISO
        '
        Me.txtCodISO.Name = "txtCodISO"
        '
        'txtISOalpha3
        '
        Me.txtISOalpha3.Name = "txtISOalpha3"
        '
        'txtDescrizioneEN
        '
        Me.txtDescrizioneEN.Name = "txtDescrizioneEN"
        '
        'DlgCodiciStati
        '
        Me.lblDescrizione.Text = "Stato"
        Me.ClientSize = New System.Drawing.Size(560, 500)
        Me.Name = "DlgCodiciStati"
        Me.Text = "Elenco Stati-Codici ISO"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtCodISO As TextBox
    Friend WithEvents txtISOalpha3 As TextBox
    Friend WithEvents txtDescrizioneEN As TextBox
End Class
