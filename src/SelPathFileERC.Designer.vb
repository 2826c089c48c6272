<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelPathFileERC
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbModRegCassa = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbPortaCom = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodAttivazioneECR = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPercorsoECR = New System.Windows.Forms.TextBox()
        Me.btnSfoglia = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Modello registratore di cassa"
        '
        'cmbModRegCassa
        '
        Me.cmbModRegCassa.Items.AddRange(New Object() {"", "CUSTOM", "DITRON", "EPSON", "OLIVETTI"})
        Me.cmbModRegCassa.Location = New System.Drawing.Point(15, 28)
        Me.cmbModRegCassa.Name = "cmbModRegCassa"
        Me.cmbModRegCassa.Size = New System.Drawing.Size(321, 21)
        Me.cmbModRegCassa.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(346, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Porta COM"
        '
        'cmbPortaCom
        '
        Me.cmbPortaCom.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbPortaCom.Location = New System.Drawing.Point(349, 28)
        Me.cmbPortaCom.Name = "cmbPortaCom"
        Me.cmbPortaCom.Size = New System.Drawing.Size(69, 21)
        Me.cmbPortaCom.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Codice di attivazione"
        '
        'txtCodAttivazioneECR
        '
        Me.txtCodAttivazioneECR.Location = New System.Drawing.Point(15, 74)
        Me.txtCodAttivazioneECR.Name = "txtCodAttivazioneECR"
        Me.txtCodAttivazioneECR.Size = New System.Drawing.Size(403, 22)
        Me.txtCodAttivazioneECR.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Cartella dei file di scambio con la cassa"
        '
        'txtPercorsoECR
        '
        Me.txtPercorsoECR.Location = New System.Drawing.Point(15, 120)
        Me.txtPercorsoECR.Name = "txtPercorsoECR"
        Me.txtPercorsoECR.Size = New System.Drawing.Size(340, 22)
        Me.txtPercorsoECR.TabIndex = 3
        '
        'btnSfoglia
        '
        Me.btnSfoglia.Location = New System.Drawing.Point(361, 119)
        Me.btnSfoglia.Name = "btnSfoglia"
        Me.btnSfoglia.Size = New System.Drawing.Size(57, 24)
        Me.btnSfoglia.TabIndex = 4
        Me.btnSfoglia.Text = "..."
        Me.btnSfoglia.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel4.Controls.Add(Me.btnSalva)
        Me.Panel4.Controls.Add(Me.btnEsci)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 156)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(432, 44)
        Me.Panel4.TabIndex = 5
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Location = New System.Drawing.Point(218, 4)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(100, 36)
        Me.btnSalva.TabIndex = 0
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = False
        '
        'btnEsci
        '
        Me.btnEsci.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEsci.Location = New System.Drawing.Point(324, 4)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(100, 36)
        Me.btnEsci.TabIndex = 1
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.UseVisualStyleBackColor = False
        '
        'SelPathFileERC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(432, 200)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbModRegCassa)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbPortaCom)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCodAttivazioneECR)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPercorsoECR)
        Me.Controls.Add(Me.btnSfoglia)
        Me.Controls.Add(Me.Panel4)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelPathFileERC"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registratore di cassa (ECR)"
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbModRegCassa As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbPortaCom As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodAttivazioneECR As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPercorsoECR As System.Windows.Forms.TextBox
    Friend WithEvents btnSfoglia As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
