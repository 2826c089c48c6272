<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTabRisorsaPlanning
    Inherits DlgTabellaSemplice

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmbTipologia = New System.Windows.Forms.ComboBox()
        Me.txtAttivitaLuogo = New System.Windows.Forms.TextBox()
        Me.txtIndirizzo = New System.Windows.Forms.TextBox()
        Me.txtCitta = New System.Windows.Forms.TextBox()
        Me.txtCap = New System.Windows.Forms.TextBox()
        Me.txtProvincia = New System.Windows.Forms.TextBox()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.txtColore = New System.Windows.Forms.TextBox()
        Me.btnColore = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmbTipologia
        '
        Me.cmbTipologia.Name = "cmbTipologia"
        Me.cmbTipologia.TabIndex = 0
        '
        'txtAttivitaLuogo
        '
        Me.txtAttivitaLuogo.Name = "txtAttivitaLuogo"
        Me.txtAttivitaLuogo.TabIndex = 1
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.TabIndex = 2
        '
        'txtCitta
        '
        Me.txtCitta.Name = "txtCitta"
        Me.txtCitta.TabIndex = 3
        '
        'txtCap
        '
        Me.txtCap.Name = "txtCap"
        Me.txtCap.TabIndex = 4
        '
        'txtProvincia
        '
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.TabIndex = 5
        '
        'txtTelefono
        '
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.TabIndex = 6
        '
        'txtEmail
        '
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.TabIndex = 7
        '
        'txtNote
        '
        Me.txtNote.Name = "txtNote"
        Me.txtNote.TabIndex = 8
        '
        'txtColore
        '
        Me.txtColore.ReadOnly = True
        Me.txtColore.Name = "txtColore"
        Me.txtColore.TabIndex = 9
        '
        'btnColore
        '
        Me.btnColore.BackColor = System.Drawing.Color.GhostWhite
        Me.btnColore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnColore.Name = "btnColore"
        Me.btnColore.TabIndex = 10
        Me.btnColore.Text = "Scegli colore..."
        Me.btnColore.AutoSize = True
        '
        'frmTabRisorsaPlanning
        '
        Me.lblDescrizione.Text = "Nominativo"
        Me.ClientSize = New System.Drawing.Size(620, 640)
        Me.Name = "frmTabRisorsaPlanning"
        Me.Text = "Risorse del planning"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbTipologia As System.Windows.Forms.ComboBox
    Friend WithEvents txtAttivitaLuogo As System.Windows.Forms.TextBox
    Friend WithEvents txtIndirizzo As System.Windows.Forms.TextBox
    Friend WithEvents txtCitta As System.Windows.Forms.TextBox
    Friend WithEvents txtCap As System.Windows.Forms.TextBox
    Friend WithEvents txtProvincia As System.Windows.Forms.TextBox
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents txtColore As System.Windows.Forms.TextBox
    Friend WithEvents btnColore As System.Windows.Forms.Button
End Class
