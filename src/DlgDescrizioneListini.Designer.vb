<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgDescrizioneListini
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkAbilitato = New System.Windows.Forms.CheckBox()
        Me.chkAggAutomDaPrzBase = New System.Windows.Forms.CheckBox()
        Me.txtRicarico = New System.Windows.Forms.TextBox()
        Me.txtSconto = New System.Windows.Forms.TextBox()
        Me.chkAssociaAliquota = New System.Windows.Forms.CheckBox()
        Me.cmbCodIvaAssociata = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'chkAbilitato
        '
        Me.chkAbilitato.Name = "chkAbilitato"
        Me.chkAbilitato.AutoSize = True
        '
        'chkAggAutomDaPrzBase
        '
        Me.chkAggAutomDaPrzBase.Name = "chkAggAutomDaPrzBase"
        Me.chkAggAutomDaPrzBase.AutoSize = True
        '
        'txtRicarico
        '
        Me.txtRicarico.Name = "txtRicarico"
        '
        'txtSconto
        '
        Me.txtSconto.Name = "txtSconto"
        '
        'chkAssociaAliquota
        '
        Me.chkAssociaAliquota.Name = "chkAssociaAliquota"
        Me.chkAssociaAliquota.AutoSize = True
        '
        'cmbCodIvaAssociata
        '
        Me.cmbCodIvaAssociata.Name = "cmbCodIvaAssociata"
        Me.cmbCodIvaAssociata.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'DlgDescrizioneListini
        '
        Me.lblDescrizione.Text = "Descrizione"
        Me.ClientSize = New System.Drawing.Size(560, 500)
        Me.Name = "DlgDescrizioneListini"
        Me.Text = "Descrizione Listini"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents chkAbilitato As CheckBox
    Friend WithEvents chkAggAutomDaPrzBase As CheckBox
    Friend WithEvents txtRicarico As TextBox
    Friend WithEvents txtSconto As TextBox
    Friend WithEvents chkAssociaAliquota As CheckBox
    Friend WithEvents cmbCodIvaAssociata As ComboBox
End Class
