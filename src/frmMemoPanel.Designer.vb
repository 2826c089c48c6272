<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemoPanel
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
        Me.panBarra = New System.Windows.Forms.Panel()
        Me.btnColore = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.txtTestoNota = New System.Windows.Forms.TextBox()
        Me.panRidimensiona = New System.Windows.Forms.Panel()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.panBarra.SuspendLayout()
        Me.SuspendLayout()
        '
        'panBarra
        '
        Me.panBarra.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panBarra.Controls.Add(Me.btnColore)
        Me.panBarra.Controls.Add(Me.btnElimina)
        Me.panBarra.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.panBarra.Dock = System.Windows.Forms.DockStyle.Top
        Me.panBarra.Location = New System.Drawing.Point(0, 0)
        Me.panBarra.Name = "panBarra"
        Me.panBarra.Size = New System.Drawing.Size(250, 20)
        Me.panBarra.TabIndex = 0
        '
        'btnColore
        '
        Me.btnColore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnColore.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnColore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColore.ForeColor = System.Drawing.Color.White
        Me.btnColore.Name = "btnColore"
        Me.btnColore.Size = New System.Drawing.Size(22, 20)
        Me.btnColore.TabIndex = 0
        Me.btnColore.TabStop = False
        Me.btnColore.Text = "C"
        '
        'btnElimina
        '
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.ForeColor = System.Drawing.Color.White
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(22, 20)
        Me.btnElimina.TabIndex = 1
        Me.btnElimina.TabStop = False
        Me.btnElimina.Text = "X"
        '
        'txtTestoNota
        '
        Me.txtTestoNota.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTestoNota.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTestoNota.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtTestoNota.Location = New System.Drawing.Point(0, 20)
        Me.txtTestoNota.Multiline = True
        Me.txtTestoNota.Name = "txtTestoNota"
        Me.txtTestoNota.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTestoNota.Size = New System.Drawing.Size(250, 222)
        Me.txtTestoNota.TabIndex = 1
        '
        'panRidimensiona
        '
        Me.panRidimensiona.BackColor = System.Drawing.Color.Silver
        Me.panRidimensiona.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.panRidimensiona.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panRidimensiona.Location = New System.Drawing.Point(0, 242)
        Me.panRidimensiona.Name = "panRidimensiona"
        Me.panRidimensiona.Size = New System.Drawing.Size(250, 8)
        Me.panRidimensiona.TabIndex = 2
        '
        'frmMemoPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(250, 250)
        Me.Controls.Add(Me.txtTestoNota)
        Me.Controls.Add(Me.panRidimensiona)
        Me.Controls.Add(Me.panBarra)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(80, 60)
        Me.Name = "frmMemoPanel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.panBarra.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panBarra As System.Windows.Forms.Panel
    Friend WithEvents btnColore As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents txtTestoNota As System.Windows.Forms.TextBox
    Friend WithEvents panRidimensiona As System.Windows.Forms.Panel
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
