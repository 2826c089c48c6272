<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpostaAliqIva
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMessaggio = New System.Windows.Forms.Label()
        Me.lblCodIva = New System.Windows.Forms.Label()
        Me.cmbCodIva = New System.Windows.Forms.ComboBox()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMessaggio
        '
        Me.lblMessaggio.Location = New System.Drawing.Point(15, 12)
        Me.lblMessaggio.Name = "lblMessaggio"
        Me.lblMessaggio.Size = New System.Drawing.Size(370, 30)
        Me.lblMessaggio.Text = "Per registrare i corrispettivi occorre l'aliquota IVA predefinita:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sceglierla e salvarla."
        '
        'lblCodIva
        '
        Me.lblCodIva.Location = New System.Drawing.Point(15, 58)
        Me.lblCodIva.Name = "lblCodIva"
        Me.lblCodIva.AutoSize = True
        Me.lblCodIva.Text = "Aliquota IVA:"
        '
        'cmbCodIva
        '
        Me.cmbCodIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodIva.Location = New System.Drawing.Point(110, 55)
        Me.cmbCodIva.Name = "cmbCodIva"
        Me.cmbCodIva.Size = New System.Drawing.Size(275, 21)
        Me.cmbCodIva.TabIndex = 0
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalva.Location = New System.Drawing.Point(110, 97)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(110, 32)
        Me.btnSalva.TabIndex = 1
        Me.btnSalva.Text = "Salva"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.Location = New System.Drawing.Point(275, 97)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(110, 32)
        Me.btnAnnulla.TabIndex = 2
        Me.btnAnnulla.Text = "Annulla"
        '
        'frmImpostaAliqIva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(400, 145)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.cmbCodIva)
        Me.Controls.Add(Me.lblCodIva)
        Me.Controls.Add(Me.lblMessaggio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnSalva
        Me.CancelButton = Me.btnAnnulla
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmImpostaAliqIva"
        Me.Text = "Aliquota IVA predefinita"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessaggio As System.Windows.Forms.Label
    Friend WithEvents lblCodIva As System.Windows.Forms.Label
    Friend WithEvents cmbCodIva As System.Windows.Forms.ComboBox
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
