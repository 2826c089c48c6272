<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContiPredefiniti
    Inherits DlgTabellaSemplice

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmbConto = New System.Windows.Forms.ComboBox()
        Me.btnPianoConti = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmbConto
        '
        Me.cmbConto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConto.Name = "cmbConto"
        Me.cmbConto.TabIndex = 0
        '
        'btnPianoConti
        '
        Me.btnPianoConti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPianoConti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPianoConti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPianoConti.Name = "btnPianoConti"
        Me.btnPianoConti.TabIndex = 1
        Me.btnPianoConti.Text = "Piano dei conti..."
        Me.btnPianoConti.AutoSize = True
        '
        'frmContiPredefiniti
        '
        Me.lblDescrizione.Text = "Operazione"
        Me.ClientSize = New System.Drawing.Size(640, 560)
        Me.Name = "frmContiPredefiniti"
        Me.Text = "Contabilità - Conti predefiniti delle operazioni"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbConto As System.Windows.Forms.ComboBox
    Friend WithEvents btnPianoConti As System.Windows.Forms.Button
End Class
