<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModificaCartella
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
        Me.components = New System.ComponentModel.Container()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.txtNomeCartella = New System.Windows.Forms.TextBox()
        Me.lblPercorso = New System.Windows.Forms.Label()
        Me.txtPercorso = New System.Windows.Forms.TextBox()
        Me.btnSfoglia = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'lblNome
        '
        Me.lblNome.Location = New System.Drawing.Point(15, 18)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.AutoSize = True
        Me.lblNome.Text = "Nome:"
        '
        'txtNomeCartella
        '
        Me.txtNomeCartella.Location = New System.Drawing.Point(80, 15)
        Me.txtNomeCartella.Name = "txtNomeCartella"
        Me.txtNomeCartella.Size = New System.Drawing.Size(365, 21)
        Me.txtNomeCartella.TabIndex = 0
        '
        'lblPercorso
        '
        Me.lblPercorso.Location = New System.Drawing.Point(15, 48)
        Me.lblPercorso.Name = "lblPercorso"
        Me.lblPercorso.AutoSize = True
        Me.lblPercorso.Text = "Cartella:"
        '
        'txtPercorso
        '
        Me.txtPercorso.Location = New System.Drawing.Point(80, 45)
        Me.txtPercorso.Name = "txtPercorso"
        Me.txtPercorso.Size = New System.Drawing.Size(330, 21)
        Me.txtPercorso.TabIndex = 1
        '
        'btnSfoglia
        '
        Me.btnSfoglia.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSfoglia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSfoglia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSfoglia.Location = New System.Drawing.Point(415, 44)
        Me.btnSfoglia.Name = "btnSfoglia"
        Me.btnSfoglia.Size = New System.Drawing.Size(30, 23)
        Me.btnSfoglia.TabIndex = 2
        Me.btnSfoglia.Text = "..."
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalva.Location = New System.Drawing.Point(80, 92)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(110, 32)
        Me.btnSalva.TabIndex = 3
        Me.btnSalva.Text = "Salva"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.Location = New System.Drawing.Point(335, 92)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(110, 32)
        Me.btnAnnulla.TabIndex = 4
        Me.btnAnnulla.Text = "Annulla"
        '
        'FolderBrowserDialog1
        '
        '
        'ModificaCartella
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(460, 140)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.btnSfoglia)
        Me.Controls.Add(Me.txtPercorso)
        Me.Controls.Add(Me.lblPercorso)
        Me.Controls.Add(Me.txtNomeCartella)
        Me.Controls.Add(Me.lblNome)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnSalva
        Me.CancelButton = Me.btnAnnulla
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "ModificaCartella"
        Me.Text = "Modifica cartella"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents txtNomeCartella As System.Windows.Forms.TextBox
    Friend WithEvents lblPercorso As System.Windows.Forms.Label
    Friend WithEvents txtPercorso As System.Windows.Forms.TextBox
    Friend WithEvents btnSfoglia As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
