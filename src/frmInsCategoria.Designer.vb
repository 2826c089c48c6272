<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsCategoria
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
        Me.lblMenu = New System.Windows.Forms.Label()
        Me.lblMenuPadre = New System.Windows.Forms.Label()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.txtNomeCategoria = New System.Windows.Forms.TextBox()
        Me.lblCategoriaLocale = New System.Windows.Forms.Label()
        Me.cmbCategoriaLocale = New System.Windows.Forms.ComboBox()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMenu
        '
        Me.lblMenu.Location = New System.Drawing.Point(15, 18)
        Me.lblMenu.Name = "lblMenu"
        Me.lblMenu.AutoSize = True
        Me.lblMenu.Text = "Menu:"
        '
        'lblMenuPadre
        '
        Me.lblMenuPadre.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMenuPadre.Location = New System.Drawing.Point(120, 18)
        Me.lblMenuPadre.Name = "lblMenuPadre"
        Me.lblMenuPadre.Size = New System.Drawing.Size(325, 15)
        '
        'lblNome
        '
        Me.lblNome.Location = New System.Drawing.Point(15, 48)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.AutoSize = True
        Me.lblNome.Text = "Categoria:"
        '
        'txtNomeCategoria
        '
        Me.txtNomeCategoria.Location = New System.Drawing.Point(120, 45)
        Me.txtNomeCategoria.Name = "txtNomeCategoria"
        Me.txtNomeCategoria.Size = New System.Drawing.Size(325, 21)
        Me.txtNomeCategoria.TabIndex = 0
        '
        'lblCategoriaLocale
        '
        Me.lblCategoriaLocale.Location = New System.Drawing.Point(15, 78)
        Me.lblCategoriaLocale.Name = "lblCategoriaLocale"
        Me.lblCategoriaLocale.AutoSize = True
        Me.lblCategoriaLocale.Text = "Categoria locale:"
        '
        'cmbCategoriaLocale
        '
        Me.cmbCategoriaLocale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoriaLocale.Location = New System.Drawing.Point(120, 75)
        Me.cmbCategoriaLocale.Name = "cmbCategoriaLocale"
        Me.cmbCategoriaLocale.Size = New System.Drawing.Size(325, 21)
        Me.cmbCategoriaLocale.TabIndex = 1
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalva.Location = New System.Drawing.Point(120, 108)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(110, 32)
        Me.btnSalva.TabIndex = 2
        Me.btnSalva.Text = "Salva"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.Location = New System.Drawing.Point(335, 108)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(110, 32)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Text = "Annulla"
        '
        'frmInsCategoria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(460, 150)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.cmbCategoriaLocale)
        Me.Controls.Add(Me.lblCategoriaLocale)
        Me.Controls.Add(Me.txtNomeCategoria)
        Me.Controls.Add(Me.lblNome)
        Me.Controls.Add(Me.lblMenuPadre)
        Me.Controls.Add(Me.lblMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnSalva
        Me.CancelButton = Me.btnAnnulla
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmInsCategoria"
        Me.Text = "Nuova categoria web"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMenu As System.Windows.Forms.Label
    Friend WithEvents lblMenuPadre As System.Windows.Forms.Label
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents txtNomeCategoria As System.Windows.Forms.TextBox
    Friend WithEvents lblCategoriaLocale As System.Windows.Forms.Label
    Friend WithEvents cmbCategoriaLocale As System.Windows.Forms.ComboBox
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
