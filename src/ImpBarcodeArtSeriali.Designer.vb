<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImpBarcodeArtSeriali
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImpBarcodeArtSeriali))
        Me.txtPercorsoFile = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panAggInDoc = New System.Windows.Forms.Panel()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.lnkAggiorna = New System.Windows.Forms.Button()
        Me.btnSelezionaPath = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPercorsoFile
        '
        Me.txtPercorsoFile.BackColor = System.Drawing.Color.White
        Me.txtPercorsoFile.Location = New System.Drawing.Point(12, 24)
        Me.txtPercorsoFile.Multiline = True
        Me.txtPercorsoFile.Name = "txtPercorsoFile"
        Me.txtPercorsoFile.ReadOnly = True
        Me.txtPercorsoFile.Size = New System.Drawing.Size(488, 42)
        Me.txtPercorsoFile.TabIndex = 554
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(12, 9)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(264, 13)
        Me.Label51.TabIndex = 556
        Me.Label51.Text = "Imposta il percorso della cartella dove salvare i file"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel2.Controls.Add(Me.panAggInDoc)
        Me.Panel2.Controls.Add(Me.btnAnnulla)
        Me.Panel2.Controls.Add(Me.lnkAggiorna)
        Me.Panel2.Location = New System.Drawing.Point(5, 89)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(541, 44)
        Me.Panel2.TabIndex = 725
        '
        'panAggInDoc
        '
        Me.panAggInDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panAggInDoc.Location = New System.Drawing.Point(4, 3)
        Me.panAggInDoc.Name = "panAggInDoc"
        Me.panAggInDoc.Size = New System.Drawing.Size(117, 39)
        Me.panAggInDoc.TabIndex = 4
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
        Me.btnAnnulla.Image = My.Resources.Resources.w10_return_22px
        Me.btnAnnulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnnulla.Location = New System.Drawing.Point(435, 4)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(100, 36)
        Me.btnAnnulla.TabIndex = 4
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'lnkAggiorna
        '
        Me.lnkAggiorna.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkAggiorna.BackColor = System.Drawing.Color.GhostWhite
        Me.lnkAggiorna.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lnkAggiorna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkAggiorna.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lnkAggiorna.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAggiorna.ForeColor = System.Drawing.Color.Black
        Me.lnkAggiorna.Image = My.Resources.Resources.w10_save_close_32px
        Me.lnkAggiorna.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkAggiorna.Location = New System.Drawing.Point(335, 4)
        Me.lnkAggiorna.Name = "lnkAggiorna"
        Me.lnkAggiorna.Size = New System.Drawing.Size(100, 36)
        Me.lnkAggiorna.TabIndex = 2
        Me.lnkAggiorna.Text = "Salva"
        Me.lnkAggiorna.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lnkAggiorna.UseVisualStyleBackColor = False
        '
        'btnSelezionaPath
        '
        Me.btnSelezionaPath.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSelezionaPath.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelezionaPath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelezionaPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelezionaPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelezionaPath.Image = My.Resources.Resources.w10_search_25px
        Me.btnSelezionaPath.Location = New System.Drawing.Point(506, 36)
        Me.btnSelezionaPath.Name = "btnSelezionaPath"
        Me.btnSelezionaPath.Size = New System.Drawing.Size(30, 30)
        Me.btnSelezionaPath.TabIndex = 726
        Me.btnSelezionaPath.TabStop = False
        Me.btnSelezionaPath.UseVisualStyleBackColor = False
        '
        'ImpBarcodeArtSeriali
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(550, 138)
        Me.Controls.Add(Me.btnSelezionaPath)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtPercorsoFile)
        Me.Controls.Add(Me.Label51)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImpBarcodeArtSeriali"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aggiorna Percorso"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPercorsoFile As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents panAggInDoc As Panel
    Friend WithEvents btnAnnulla As Button
    Friend WithEvents lnkAggiorna As Button
    Friend WithEvents btnSelezionaPath As Button
End Class
