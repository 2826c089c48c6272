<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgRegimiFiscali
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblModalitàPagamento = New System.Windows.Forms.Label()
        Me.txtCodifica = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lblModalitàPagamento
        '
        Me.lblModalitàPagamento.Name = "lblModalitàPagamento"
        Me.lblModalitàPagamento.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblModalitàPagamento.Size = New System.Drawing.Size(560, 36)
        Me.lblModalitàPagamento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblModalitàPagamento.Visible = False
        '
        'txtCodifica
        '
        Me.txtCodifica.Name = "txtCodifica"
        '
        'DlgRegimiFiscali
        '
        Me.lblDescrizione.Text = "Descrizione"
        Me.ClientSize = New System.Drawing.Size(560, 460)
        Me.Controls.Add(Me.lblModalitàPagamento)
        Me.Name = "DlgRegimiFiscali"
        Me.Text = "Codifiche Fattura Elettronica"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblModalitàPagamento As Label
    Friend WithEvents txtCodifica As TextBox
End Class
