<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiagnosticaConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtDiagnostica = New System.Windows.Forms.TextBox()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.btnCopia = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtDiagnostica
        '
        Me.txtDiagnostica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiagnostica.Multiline = True
        Me.txtDiagnostica.ReadOnly = True
        Me.txtDiagnostica.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDiagnostica.WordWrap = False
        Me.txtDiagnostica.BackColor = System.Drawing.Color.White
        Me.txtDiagnostica.Font = New System.Drawing.Font("Consolas", 9.0!)
        Me.txtDiagnostica.Location = New System.Drawing.Point(12, 12)
        Me.txtDiagnostica.Name = "txtDiagnostica"
        Me.txtDiagnostica.Size = New System.Drawing.Size(660, 380)
        Me.txtDiagnostica.TabIndex = 44
        '
        'btnAggiorna
        '
        Me.btnAggiorna.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAggiorna.Location = New System.Drawing.Point(12, 400)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(100, 30)
        Me.btnAggiorna.TabIndex = 45
        Me.btnAggiorna.Text = "Aggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'btnCopia
        '
        Me.btnCopia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCopia.Location = New System.Drawing.Point(118, 400)
        Me.btnCopia.Name = "btnCopia"
        Me.btnCopia.Size = New System.Drawing.Size(100, 30)
        Me.btnCopia.TabIndex = 46
        Me.btnCopia.Text = "Copia"
        Me.btnCopia.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.Location = New System.Drawing.Point(572, 400)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(100, 30)
        Me.btnChiudi.TabIndex = 47
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'frmDiagnosticaConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(684, 442)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.btnCopia)
        Me.Controls.Add(Me.btnAggiorna)
        Me.Controls.Add(Me.txtDiagnostica)
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnChiudi
        Me.Name = "frmDiagnosticaConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Diagnostica file di configurazione"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtDiagnostica As System.Windows.Forms.TextBox
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents btnCopia As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
