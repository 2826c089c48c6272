<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgNoteDocumenti
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'DlgNoteDocumenti
        '
        Me.lblDescrizione.Text = "Nota"
        Me.txtDescrizione.Multiline = True
        Me.txtDescrizione.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescrizione.Size = New System.Drawing.Size(400, 90)
        Me.btnOK.Text = "Inserisci"
        Me.ClientSize = New System.Drawing.Size(520, 460)
        Me.Name = "DlgNoteDocumenti"
        Me.Text = "Voci Note Aggiuntive"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
