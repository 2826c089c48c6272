<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAggPath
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
        Me.txtPercorsoFile = New System.Windows.Forms.TextBox()
        Me.lblInfoPathSalvataggio = New System.Windows.Forms.Label()
        Me.lnkPathPredefinito = New System.Windows.Forms.LinkLabel()
        Me.lnkAggiorna = New System.Windows.Forms.LinkLabel()
        Me.lnkAnnulla = New System.Windows.Forms.LinkLabel()
        Me.btnSelezionaPath = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtPercorsoFile
        '
        Me.txtPercorsoFile.BackColor = System.Drawing.Color.White
        Me.txtPercorsoFile.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtPercorsoFile.Location = New System.Drawing.Point(12, 24)
        Me.txtPercorsoFile.Multiline = True
        Me.txtPercorsoFile.Name = "txtPercorsoFile"
        Me.txtPercorsoFile.ReadOnly = True
        Me.txtPercorsoFile.Size = New System.Drawing.Size(488, 46)
        Me.txtPercorsoFile.TabIndex = 554
        '
        'lblInfoPathSalvataggio
        '
        Me.lblInfoPathSalvataggio.AutoSize = True
        Me.lblInfoPathSalvataggio.BackColor = System.Drawing.Color.Transparent
        Me.lblInfoPathSalvataggio.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblInfoPathSalvataggio.Location = New System.Drawing.Point(12, 9)
        Me.lblInfoPathSalvataggio.Name = "lblInfoPathSalvataggio"
        Me.lblInfoPathSalvataggio.Size = New System.Drawing.Size(264, 13)
        Me.lblInfoPathSalvataggio.TabIndex = 556
        Me.lblInfoPathSalvataggio.Text = "Imposta il percorso della cartella dove salvare i file"
        '
        'lnkPathPredefinito
        '
        Me.lnkPathPredefinito.AutoSize = True
        Me.lnkPathPredefinito.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkPathPredefinito.Location = New System.Drawing.Point(12, 81)
        Me.lnkPathPredefinito.Name = "lnkPathPredefinito"
        Me.lnkPathPredefinito.Size = New System.Drawing.Size(200, 20)
        Me.lnkPathPredefinito.TabIndex = 682
        Me.lnkPathPredefinito.TabStop = True
        Me.lnkPathPredefinito.Text = "Imposta Percorso Predefinito"
        '
        'lnkAggiorna
        '
        Me.lnkAggiorna.ActiveLinkColor = System.Drawing.Color.Green
        Me.lnkAggiorna.AutoSize = True
        Me.lnkAggiorna.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAggiorna.LinkColor = System.Drawing.Color.Green
        Me.lnkAggiorna.Location = New System.Drawing.Point(391, 73)
        Me.lnkAggiorna.Name = "lnkAggiorna"
        Me.lnkAggiorna.Size = New System.Drawing.Size(56, 15)
        Me.lnkAggiorna.TabIndex = 685
        Me.lnkAggiorna.TabStop = True
        Me.lnkAggiorna.Text = "Aggiorna"
        Me.lnkAggiorna.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'lnkAnnulla
        '
        Me.lnkAnnulla.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lnkAnnulla.AutoSize = True
        Me.lnkAnnulla.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAnnulla.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lnkAnnulla.Location = New System.Drawing.Point(449, 73)
        Me.lnkAnnulla.Name = "lnkAnnulla"
        Me.lnkAnnulla.Size = New System.Drawing.Size(48, 15)
        Me.lnkAnnulla.TabIndex = 686
        Me.lnkAnnulla.TabStop = True
        Me.lnkAnnulla.Text = "Annulla"
        Me.lnkAnnulla.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'btnSelezionaPath
        '
        Me.btnSelezionaPath.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSelezionaPath.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelezionaPath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelezionaPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelezionaPath.Image = My.Resources.Resources.w10_search_25px
        Me.btnSelezionaPath.Location = New System.Drawing.Point(506, 32)
        Me.btnSelezionaPath.Name = "btnSelezionaPath"
        Me.btnSelezionaPath.Size = New System.Drawing.Size(30, 30)
        Me.btnSelezionaPath.TabIndex = 687
        Me.btnSelezionaPath.UseVisualStyleBackColor = False
        Me.btnSelezionaPath.Visible = False
        '
        'FormAggPath
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(540, 105)
        Me.Controls.Add(Me.btnSelezionaPath)
        Me.Controls.Add(Me.lnkAnnulla)
        Me.Controls.Add(Me.lnkAggiorna)
        Me.Controls.Add(Me.lnkPathPredefinito)
        Me.Controls.Add(Me.txtPercorsoFile)
        Me.Controls.Add(Me.lblInfoPathSalvataggio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAggPath"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aggiorna Percorso"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtPercorsoFile As TextBox
    Friend WithEvents lblInfoPathSalvataggio As Label
    Friend WithEvents lnkPathPredefinito As LinkLabel
    Friend WithEvents lnkAggiorna As LinkLabel
    Friend WithEvents lnkAnnulla As LinkLabel
    Friend WithEvents btnSelezionaPath As Button
End Class
