<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImpostaPercorsoDB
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImpostaPercorsoDB))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPercorso = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnCerca = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnModifica = New System.Windows.Forms.Button()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Imposta il percorso degli archivi"
        '
        'txtPercorso
        '
        Me.txtPercorso.Location = New System.Drawing.Point(12, 38)
        Me.txtPercorso.Multiline = True
        Me.txtPercorso.Name = "txtPercorso"
        Me.txtPercorso.Size = New System.Drawing.Size(388, 40)
        Me.txtPercorso.TabIndex = 4
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnCerca
        '
        Me.btnCerca.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCerca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCerca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCerca.Image = My.Resources.Resources.w10_search_25px
        Me.btnCerca.Location = New System.Drawing.Point(406, 43)
        Me.btnCerca.Name = "btnCerca"
        Me.btnCerca.Size = New System.Drawing.Size(30, 30)
        Me.btnCerca.TabIndex = 9
        Me.btnCerca.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel6.Controls.Add(Me.btnAnnulla)
        Me.Panel6.Controls.Add(Me.btnModifica)
        Me.Panel6.Location = New System.Drawing.Point(4, 84)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(442, 41)
        Me.Panel6.TabIndex = 1004
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.ForeColor = System.Drawing.Color.Black
        Me.btnAnnulla.Image = My.Resources.Resources.w10_exit_22px
        Me.btnAnnulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnnulla.Location = New System.Drawing.Point(347, 5)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(90, 30)
        Me.btnAnnulla.TabIndex = 733
        Me.btnAnnulla.Text = "Esci"
        Me.btnAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'btnModifica
        '
        Me.btnModifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModifica.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModifica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModifica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModifica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModifica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModifica.ForeColor = System.Drawing.Color.Black
        Me.btnModifica.Image = My.Resources.Resources.w10_checkmark_22px
        Me.btnModifica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModifica.Location = New System.Drawing.Point(257, 5)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(90, 30)
        Me.btnModifica.TabIndex = 732
        Me.btnModifica.Text = "Conferma"
        Me.btnModifica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnModifica.UseVisualStyleBackColor = False
        '
        'ImpostaPercorsoDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(453, 130)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.btnCerca)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPercorso)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImpostaPercorsoDB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Imposta Percorso Database"
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents txtPercorso As TextBox
    Friend WithEvents btnCerca As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Panel6 As Panel
    Friend WithEvents btnAnnulla As Button
    Friend WithEvents btnModifica As Button
End Class
