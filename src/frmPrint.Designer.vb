<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrint))
        Me.Anteprima = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.Stampa = New System.Windows.Forms.Button()
        Me.Impostazioni = New System.Windows.Forms.Button()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.btnParametri = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Anteprima
        '
        Me.Anteprima.AllowDrop = True
        Me.Anteprima.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Anteprima.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Anteprima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Anteprima.ForeColor = System.Drawing.Color.LightYellow
        Me.Anteprima.Location = New System.Drawing.Point(144, 12)
        Me.Anteprima.Name = "Anteprima"
        Me.Anteprima.Size = New System.Drawing.Size(104, 43)
        Me.Anteprima.TabIndex = 2
        Me.Anteprima.Text = "Stampa da anteprima"
        Me.Anteprima.UseVisualStyleBackColor = True
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Stampa
        '
        Me.Stampa.AllowDrop = True
        Me.Stampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Stampa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Stampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Stampa.ForeColor = System.Drawing.Color.LightYellow
        Me.Stampa.Location = New System.Drawing.Point(266, 12)
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(104, 43)
        Me.Stampa.TabIndex = 3
        Me.Stampa.Text = "Stampa diretta"
        Me.Stampa.UseVisualStyleBackColor = True
        '
        'Impostazioni
        '
        Me.Impostazioni.AllowDrop = True
        Me.Impostazioni.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Impostazioni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Impostazioni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Impostazioni.ForeColor = System.Drawing.Color.LightYellow
        Me.Impostazioni.Location = New System.Drawing.Point(22, 12)
        Me.Impostazioni.Name = "Impostazioni"
        Me.Impostazioni.Size = New System.Drawing.Size(104, 43)
        Me.Impostazioni.TabIndex = 4
        Me.Impostazioni.Text = "Imposta pagina"
        Me.Impostazioni.UseVisualStyleBackColor = True
        '
        'btnParametri
        '
        Me.btnParametri.AllowDrop = True
        Me.btnParametri.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnParametri.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnParametri.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnParametri.ForeColor = System.Drawing.Color.LightYellow
        Me.btnParametri.Location = New System.Drawing.Point(388, 12)
        Me.btnParametri.Name = "btnParametri"
        Me.btnParametri.Size = New System.Drawing.Size(104, 43)
        Me.btnParametri.TabIndex = 5
        Me.btnParametri.Text = "Configura"
        Me.btnParametri.UseVisualStyleBackColor = True
        '
        'frmPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(532, 69)
        Me.Controls.Add(Me.btnParametri)
        Me.Controls.Add(Me.Impostazioni)
        Me.Controls.Add(Me.Stampa)
        Me.Controls.Add(Me.Anteprima)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa report"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Anteprima As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Stampa As System.Windows.Forms.Button
    Friend WithEvents Impostazioni As System.Windows.Forms.Button
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents btnParametri As System.Windows.Forms.Button

End Class
