<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class msgConferma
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
        Me.chkNonVisMsgDocPrzIvati = New System.Windows.Forms.CheckBox()
        Me.btnSi = New System.Windows.Forms.Button()
        Me.btnNo = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMessaggio
        '
        Me.lblMessaggio.Location = New System.Drawing.Point(12, 12)
        Me.lblMessaggio.Name = "lblMessaggio"
        Me.lblMessaggio.Size = New System.Drawing.Size(396, 96)
        Me.lblMessaggio.Text = "Il documento è stato compilato con i prezzi IVA inclusa." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Gli imponibili sono ricavati scorporando l'IVA, per cui i totali possono differire di qualche centesimo dai prezzi IVA inclusa inseriti." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Salvare il documento?"
        '
        'chkNonVisMsgDocPrzIvati
        '
        Me.chkNonVisMsgDocPrzIvati.AutoSize = True
        Me.chkNonVisMsgDocPrzIvati.Location = New System.Drawing.Point(15, 118)
        Me.chkNonVisMsgDocPrzIvati.Name = "chkNonVisMsgDocPrzIvati"
        Me.chkNonVisMsgDocPrzIvati.TabIndex = 2
        Me.chkNonVisMsgDocPrzIvati.Text = "Non mostrare più questo messaggio"
        Me.chkNonVisMsgDocPrzIvati.UseVisualStyleBackColor = True
        '
        'btnSi
        '
        Me.btnSi.Location = New System.Drawing.Point(226, 142)
        Me.btnSi.Name = "btnSi"
        Me.btnSi.Size = New System.Drawing.Size(88, 30)
        Me.btnSi.TabIndex = 0
        Me.btnSi.Text = "Sì, salva"
        Me.btnSi.UseVisualStyleBackColor = True
        '
        'btnNo
        '
        Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnNo.Location = New System.Drawing.Point(320, 142)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(88, 30)
        Me.btnNo.TabIndex = 1
        Me.btnNo.Text = "No"
        Me.btnNo.UseVisualStyleBackColor = True
        '
        'msgConferma
        '
        Me.AcceptButton = Me.btnSi
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnNo
        Me.ClientSize = New System.Drawing.Size(420, 184)
        Me.Controls.Add(Me.lblMessaggio)
        Me.Controls.Add(Me.chkNonVisMsgDocPrzIvati)
        Me.Controls.Add(Me.btnSi)
        Me.Controls.Add(Me.btnNo)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "msgConferma"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Documento con prezzi IVA inclusa"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessaggio As System.Windows.Forms.Label
    Friend WithEvents chkNonVisMsgDocPrzIvati As System.Windows.Forms.CheckBox
    Friend WithEvents btnSi As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
End Class
