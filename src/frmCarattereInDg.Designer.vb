<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCarattereInDg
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
        Me.cmbNomeFont = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numDimFont = New System.Windows.Forms.NumericUpDown()
        Me.lblAnteprima = New System.Windows.Forms.Label()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        CType(Me.numDimFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Carattere"
        '
        'cmbNomeFont
        '
        Me.cmbNomeFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNomeFont.Location = New System.Drawing.Point(15, 28)
        Me.cmbNomeFont.Name = "cmbNomeFont"
        Me.cmbNomeFont.Size = New System.Drawing.Size(240, 21)
        Me.cmbNomeFont.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(264, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Dimensione"
        '
        'numDimFont
        '
        Me.numDimFont.DecimalPlaces = 1
        Me.numDimFont.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.numDimFont.Location = New System.Drawing.Point(267, 28)
        Me.numDimFont.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numDimFont.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.numDimFont.Name = "numDimFont"
        Me.numDimFont.Size = New System.Drawing.Size(70, 22)
        Me.numDimFont.TabIndex = 1
        Me.numDimFont.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'lblAnteprima
        '
        Me.lblAnteprima.BackColor = System.Drawing.Color.White
        Me.lblAnteprima.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnteprima.Location = New System.Drawing.Point(15, 60)
        Me.lblAnteprima.Name = "lblAnteprima"
        Me.lblAnteprima.Size = New System.Drawing.Size(322, 50)
        Me.lblAnteprima.Text = "Articolo 0123 - Descrizione di prova"
        Me.lblAnteprima.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSalva
        '
        Me.btnSalva.Location = New System.Drawing.Point(161, 120)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(85, 30)
        Me.btnSalva.TabIndex = 2
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Location = New System.Drawing.Point(252, 120)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(85, 30)
        Me.btnEsci.TabIndex = 3
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'frmCarattereInDg
        '
        Me.AcceptButton = Me.btnSalva
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(352, 162)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbNomeFont)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numDimFont)
        Me.Controls.Add(Me.lblAnteprima)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.btnEsci)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCarattereInDg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Carattere dell'elenco"
        CType(Me.numDimFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbNomeFont As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numDimFont As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAnteprima As System.Windows.Forms.Label
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
