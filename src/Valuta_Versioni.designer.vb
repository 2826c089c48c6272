<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Valuta_Versioni
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Valuta_Versioni))
        Me.Label2 = New Label()
        Me.lblEnterprise1 = New Label()
        Me.lblEnterprise2 = New Label()
        Me.lblEnterprise3 = New Label()
        Me.lblFull1 = New Label()
        Me.lblFull2 = New Label()
        Me.lblFull3 = New Label()
        Me.lblSmart1 = New Label()
        Me.lblSmart2 = New Label()
        Me.lblSmart3 = New Label()
        Me.Button2 = New Button()
        Me.btnVerSmart = New Panel()
        Me.btnVerFull = New Panel()
        Me.btnVerEnterprise = New Panel()
        Me.PictureBox1 = New PictureBox()
        Me.PictureBox2 = New PictureBox()
        Me.Label3 = New Label()
        Me.btnVerSmart.SuspendLayout()
        Me.btnVerFull.SuspendLayout()
        Me.btnVerEnterprise.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = Color.Transparent
        Me.Label2.Font = New Font("Segoe UI Semibold", 15.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label2.Location = New Point(358, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New Size(351, 30)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Scegli la versione demo da valutare"
        '
        'lblEnterprise1
        '
        Me.lblEnterprise1.AutoSize = True
        Me.lblEnterprise1.BackColor = Color.Transparent
        Me.lblEnterprise1.Font = New Font("Segoe UI Semibold", 20.25!, CType((FontStyle.Bold Or FontStyle.Italic), FontStyle))
        Me.lblEnterprise1.ForeColor = Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblEnterprise1.Location = New Point(45, -3)
        Me.lblEnterprise1.Name = "lblEnterprise1"
        Me.lblEnterprise1.Size = New Size(138, 37)
        Me.lblEnterprise1.TabIndex = 18
        Me.lblEnterprise1.Text = "Enterprise"
        '
        'lblEnterprise2
        '
        Me.lblEnterprise2.AutoSize = True
        Me.lblEnterprise2.BackColor = Color.Transparent
        Me.lblEnterprise2.Font = New Font("Segoe UI", 9.75!, CType((FontStyle.Italic Or FontStyle.Underline), FontStyle), GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnterprise2.ForeColor = Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblEnterprise2.Location = New Point(9, 34)
        Me.lblEnterprise2.Name = "lblEnterprise2"
        Me.lblEnterprise2.Size = New Size(214, 17)
        Me.lblEnterprise2.TabIndex = 19
        Me.lblEnterprise2.Text = "Soluzione completa con tutti i moduli"
        '
        'lblEnterprise3
        '
        Me.lblEnterprise3.AutoSize = True
        Me.lblEnterprise3.BackColor = Color.Transparent
        Me.lblEnterprise3.Cursor = Cursors.Hand
        Me.lblEnterprise3.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnterprise3.Location = New Point(14, 62)
        Me.lblEnterprise3.Name = "lblEnterprise3"
        Me.lblEnterprise3.Size = New Size(200, 105)
        Me.lblEnterprise3.TabIndex = 20
        Me.lblEnterprise3.Text = "Tutte le caratteristiche della Full " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ed in più: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Modulo Vendita a banco con " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "grafica touch screen " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Modulo Planning Appuntamenti o " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Attività" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Modulo Statistiche vendita"
        Me.lblEnterprise3.TextAlign = ContentAlignment.MiddleLeft
        '
        'lblFull1
        '
        Me.lblFull1.AutoSize = True
        Me.lblFull1.BackColor = Color.Transparent
        Me.lblFull1.Font = New Font("Segoe UI Semibold", 20.25!, CType((FontStyle.Bold Or FontStyle.Italic), FontStyle))
        Me.lblFull1.ForeColor = Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblFull1.Location = New Point(80, -3)
        Me.lblFull1.Name = "lblFull1"
        Me.lblFull1.Size = New Size(63, 37)
        Me.lblFull1.TabIndex = 14
        Me.lblFull1.Text = "Full"
        '
        'lblFull2
        '
        Me.lblFull2.AutoSize = True
        Me.lblFull2.BackColor = Color.Transparent
        Me.lblFull2.Font = New Font("Segoe UI", 9.75!, CType((FontStyle.Italic Or FontStyle.Underline), FontStyle), GraphicsUnit.Point, CType(0, Byte))
        Me.lblFull2.ForeColor = Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblFull2.Location = New Point(6, 32)
        Me.lblFull2.Name = "lblFull2"
        Me.lblFull2.Size = New Size(218, 17)
        Me.lblFull2.TabIndex = 15
        Me.lblFull2.Text = "Soluzione ideale per Imprese e Negozi"
        '
        'lblFull3
        '
        Me.lblFull3.AutoSize = True
        Me.lblFull3.BackColor = Color.Transparent
        Me.lblFull3.Cursor = Cursors.Hand
        Me.lblFull3.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.lblFull3.Location = New Point(3, 62)
        Me.lblFull3.Name = "lblFull3"
        Me.lblFull3.Size = New Size(223, 210)
        Me.lblFull3.TabIndex = 16
        Me.lblFull3.Text = resources.GetString("lblFull3.Text")
        Me.lblFull3.TextAlign = ContentAlignment.MiddleLeft
        '
        'lblSmart1
        '
        Me.lblSmart1.AutoSize = True
        Me.lblSmart1.BackColor = Color.Transparent
        Me.lblSmart1.Font = New Font("Segoe UI Semibold", 20.25!, CType((FontStyle.Bold Or FontStyle.Italic), FontStyle), GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmart1.ForeColor = Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblSmart1.Location = New Point(70, -3)
        Me.lblSmart1.Name = "lblSmart1"
        Me.lblSmart1.Size = New Size(89, 37)
        Me.lblSmart1.TabIndex = 10
        Me.lblSmart1.Text = "Smart"
        '
        'lblSmart2
        '
        Me.lblSmart2.AutoSize = True
        Me.lblSmart2.BackColor = Color.Transparent
        Me.lblSmart2.Font = New Font("Segoe UI", 9.75!, CType((FontStyle.Italic Or FontStyle.Underline), FontStyle), GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmart2.ForeColor = Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblSmart2.Location = New Point(17, 33)
        Me.lblSmart2.Name = "lblSmart2"
        Me.lblSmart2.Size = New Size(202, 17)
        Me.lblSmart2.TabIndex = 11
        Me.lblSmart2.Text = "Soluzione ideale per piccole attività"
        '
        'lblSmart3
        '
        Me.lblSmart3.AutoSize = True
        Me.lblSmart3.BackColor = Color.White
        Me.lblSmart3.Cursor = Cursors.Hand
        Me.lblSmart3.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmart3.Location = New Point(15, 62)
        Me.lblSmart3.Name = "lblSmart3"
        Me.lblSmart3.Size = New Size(204, 285)
        Me.lblSmart3.TabIndex = 12
        Me.lblSmart3.Text = resources.GetString("lblSmart3.Text")
        Me.lblSmart3.TextAlign = ContentAlignment.MiddleLeft
        '
        'Button2
        '
        Me.Button2.Location = New Point(272, 36)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New Size(256, 410)
        Me.Button2.TabIndex = 26
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnVerSmart
        '
        Me.btnVerSmart.BackColor = Color.White
        Me.btnVerSmart.BorderStyle = BorderStyle.FixedSingle
        Me.btnVerSmart.Controls.Add(Me.lblSmart1)
        Me.btnVerSmart.Controls.Add(Me.lblSmart2)
        Me.btnVerSmart.Controls.Add(Me.lblSmart3)
        Me.btnVerSmart.Cursor = Cursors.Hand
        Me.btnVerSmart.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerSmart.Location = New Point(12, 87)
        Me.btnVerSmart.Name = "btnVerSmart"
        Me.btnVerSmart.Size = New Size(230, 408)
        Me.btnVerSmart.TabIndex = 23
        '
        'btnVerFull
        '
        Me.btnVerFull.BackColor = Color.White
        Me.btnVerFull.BorderStyle = BorderStyle.FixedSingle
        Me.btnVerFull.Controls.Add(Me.lblFull2)
        Me.btnVerFull.Controls.Add(Me.lblFull1)
        Me.btnVerFull.Controls.Add(Me.lblFull3)
        Me.btnVerFull.Cursor = Cursors.Hand
        Me.btnVerFull.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerFull.Location = New Point(247, 87)
        Me.btnVerFull.Name = "btnVerFull"
        Me.btnVerFull.Size = New Size(230, 408)
        Me.btnVerFull.TabIndex = 24
        '
        'btnVerEnterprise
        '
        Me.btnVerEnterprise.BackColor = Color.White
        Me.btnVerEnterprise.BorderStyle = BorderStyle.FixedSingle
        Me.btnVerEnterprise.Controls.Add(Me.lblEnterprise1)
        Me.btnVerEnterprise.Controls.Add(Me.lblEnterprise2)
        Me.btnVerEnterprise.Controls.Add(Me.lblEnterprise3)
        Me.btnVerEnterprise.Cursor = Cursors.Hand
        Me.btnVerEnterprise.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerEnterprise.Location = New Point(482, 87)
        Me.btnVerEnterprise.Name = "btnVerEnterprise"
        Me.btnVerEnterprise.Size = New Size(230, 408)
        Me.btnVerEnterprise.TabIndex = 18
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.logowall2
        Me.PictureBox1.Location = New Point(3, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New Size(350, 70)
        Me.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 727
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left), AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.footer_ObveVik
        Me.PictureBox2.Location = New Point(1, 524)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New Size(720, 47)
        Me.PictureBox2.SizeMode = PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 728
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = SystemColors.Info
        Me.Label3.Font = New Font("Segoe UI", 9.75!, FontStyle.Italic, GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = Color.Black
        Me.Label3.Location = New Point(4, 499)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New Size(717, 34)
        Me.Label3.TabIndex = 729
        Me.Label3.Text = "Nota: I Moduli Vendita a Banco, Statistiche e Planning già presenti nella versione" &
    " Enterprise, possono essere acquistati separatamente anche per le altre versioni" &
    "."
        Me.Label3.TextAlign = ContentAlignment.MiddleLeft
        '
        'Valuta_Versioni
        '
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = Color.White
        Me.BackgroundImageLayout = ImageLayout.Stretch
        Me.ClientSize = New Size(724, 575)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnVerEnterprise)
        Me.Controls.Add(Me.btnVerFull)
        Me.Controls.Add(Me.btnVerSmart)
        Me.Controls.Add(Me.Label2)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Me.Name = "Valuta_Versioni"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.btnVerSmart.ResumeLayout(False)
        Me.btnVerSmart.PerformLayout()
        Me.btnVerFull.ResumeLayout(False)
        Me.btnVerFull.PerformLayout()
        Me.btnVerEnterprise.ResumeLayout(False)
        Me.btnVerEnterprise.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As Label
    Friend WithEvents lblSmart3 As Label
    Friend WithEvents lblSmart2 As Label
    Friend WithEvents lblSmart1 As Label
    Friend WithEvents lblFull3 As Label
    Friend WithEvents lblFull2 As Label
    Friend WithEvents lblFull1 As Label
    Friend WithEvents lblEnterprise3 As Label
    Friend WithEvents lblEnterprise2 As Label
    Friend WithEvents lblEnterprise1 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents btnVerSmart As Panel
    Friend WithEvents btnVerFull As Panel
    Friend WithEvents btnVerEnterprise As Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
