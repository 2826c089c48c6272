<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Memo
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
        Me.opzDaEseguire = New System.Windows.Forms.RadioButton()
        Me.opzTutti = New System.Windows.Forms.RadioButton()
        Me.dgMemo = New System.Windows.Forms.DataGridView()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnModifica = New System.Windows.Forms.Button()
        Me.btnEseguito = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        CType(Me.dgMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'opzDaEseguire
        '
        Me.opzDaEseguire.Location = New System.Drawing.Point(10, 10)
        Me.opzDaEseguire.Name = "opzDaEseguire"
        Me.opzDaEseguire.Size = New System.Drawing.Size(100, 20)
        Me.opzDaEseguire.TabIndex = 0
        Me.opzDaEseguire.Text = "Da eseguire"
        Me.opzDaEseguire.Checked = True
        '
        'opzTutti
        '
        Me.opzTutti.Location = New System.Drawing.Point(115, 10)
        Me.opzTutti.Name = "opzTutti"
        Me.opzTutti.Size = New System.Drawing.Size(60, 20)
        Me.opzTutti.TabIndex = 1
        Me.opzTutti.Text = "Tutti"
        '
        'dgMemo
        '
        Me.dgMemo.AllowUserToAddRows = False
        Me.dgMemo.AllowUserToDeleteRows = False
        Me.dgMemo.ReadOnly = True
        Me.dgMemo.RowHeadersVisible = False
        Me.dgMemo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgMemo.MultiSelect = False
        Me.dgMemo.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgMemo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgMemo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgMemo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgMemo.Location = New System.Drawing.Point(10, 38)
        Me.dgMemo.Name = "dgMemo"
        Me.dgMemo.Size = New System.Drawing.Size(740, 385)
        Me.dgMemo.TabIndex = 2
        '
        'btnNuovo
        '
        Me.btnNuovo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.Location = New System.Drawing.Point(10, 435)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 32)
        Me.btnNuovo.TabIndex = 3
        Me.btnNuovo.Text = "Nuovo"
        '
        'btnModifica
        '
        Me.btnModifica.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModifica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModifica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnModifica.Location = New System.Drawing.Point(125, 435)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(110, 32)
        Me.btnModifica.TabIndex = 4
        Me.btnModifica.Text = "Modifica"
        '
        'btnEseguito
        '
        Me.btnEseguito.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEseguito.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEseguito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEseguito.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEseguito.Location = New System.Drawing.Point(240, 435)
        Me.btnEseguito.Name = "btnEseguito"
        Me.btnEseguito.Size = New System.Drawing.Size(110, 32)
        Me.btnEseguito.TabIndex = 5
        Me.btnEseguito.Text = "Eseguito / da fare"
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnElimina.Location = New System.Drawing.Point(355, 435)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(110, 32)
        Me.btnElimina.TabIndex = 6
        Me.btnElimina.Text = "Elimina"
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.Location = New System.Drawing.Point(640, 435)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 32)
        Me.btnChiudi.TabIndex = 7
        Me.btnChiudi.Text = "Chiudi"
        '
        'Memo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.btnElimina)
        Me.Controls.Add(Me.btnEseguito)
        Me.Controls.Add(Me.btnModifica)
        Me.Controls.Add(Me.btnNuovo)
        Me.Controls.Add(Me.dgMemo)
        Me.Controls.Add(Me.opzTutti)
        Me.Controls.Add(Me.opzDaEseguire)
        Me.CancelButton = Me.btnChiudi
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MinimumSize = New System.Drawing.Size(600, 350)
        Me.Name = "Memo"
        Me.Text = "Promemoria"
        CType(Me.dgMemo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents opzDaEseguire As System.Windows.Forms.RadioButton
    Friend WithEvents opzTutti As System.Windows.Forms.RadioButton
    Friend WithEvents dgMemo As System.Windows.Forms.DataGridView
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnModifica As System.Windows.Forms.Button
    Friend WithEvents btnEseguito As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
