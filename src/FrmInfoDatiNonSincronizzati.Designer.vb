<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInfoDatiNonSincronizzati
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
        Me.lblMessaggio = New System.Windows.Forms.Label()
        Me.txtElencoDati = New System.Windows.Forms.TextBox()
        Me.btnCopia = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMessaggio
        '
        Me.lblMessaggio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMessaggio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMessaggio.Location = New System.Drawing.Point(12, 12)
        Me.lblMessaggio.Name = "lblMessaggio"
        Me.lblMessaggio.Size = New System.Drawing.Size(460, 36)
        Me.lblMessaggio.TabIndex = 46
        Me.lblMessaggio.Text = ""
        '
        'txtElencoDati
        '
        Me.txtElencoDati.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtElencoDati.Multiline = True
        Me.txtElencoDati.ReadOnly = True
        Me.txtElencoDati.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtElencoDati.WordWrap = False
        Me.txtElencoDati.BackColor = System.Drawing.Color.White
        Me.txtElencoDati.Location = New System.Drawing.Point(12, 52)
        Me.txtElencoDati.Name = "txtElencoDati"
        Me.txtElencoDati.Size = New System.Drawing.Size(460, 250)
        Me.txtElencoDati.TabIndex = 47
        '
        'btnCopia
        '
        Me.btnCopia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCopia.Location = New System.Drawing.Point(12, 310)
        Me.btnCopia.Name = "btnCopia"
        Me.btnCopia.Size = New System.Drawing.Size(100, 30)
        Me.btnCopia.TabIndex = 48
        Me.btnCopia.Text = "Copia"
        Me.btnCopia.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.Location = New System.Drawing.Point(372, 310)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(100, 30)
        Me.btnChiudi.TabIndex = 49
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'FrmInfoDatiNonSincronizzati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(484, 352)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.btnCopia)
        Me.Controls.Add(Me.txtElencoDati)
        Me.Controls.Add(Me.lblMessaggio)
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnChiudi
        Me.Name = "FrmInfoDatiNonSincronizzati"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dati non sincronizzati"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMessaggio As System.Windows.Forms.Label
    Friend WithEvents txtElencoDati As System.Windows.Forms.TextBox
    Friend WithEvents btnCopia As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
