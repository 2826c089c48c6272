<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAggCateg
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
        Me.lblNumArticoli = New System.Windows.Forms.Label()
        Me.lblCategorie = New System.Windows.Forms.Label()
        Me.dgCategorie = New System.Windows.Forms.DataGridView()
        Me.lblEsito = New System.Windows.Forms.Label()
        Me.btnAssegna = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        CType(Me.dgCategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNumArticoli
        '
        Me.lblNumArticoli.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblNumArticoli.Location = New System.Drawing.Point(15, 12)
        Me.lblNumArticoli.Name = "lblNumArticoli"
        Me.lblNumArticoli.Size = New System.Drawing.Size(450, 15)
        '
        'lblCategorie
        '
        Me.lblCategorie.Location = New System.Drawing.Point(15, 38)
        Me.lblCategorie.Name = "lblCategorie"
        Me.lblCategorie.AutoSize = True
        Me.lblCategorie.Text = "Categoria del negozio web:"
        '
        'dgCategorie
        '
        Me.dgCategorie.AllowUserToAddRows = False
        Me.dgCategorie.AllowUserToDeleteRows = False
        Me.dgCategorie.ReadOnly = True
        Me.dgCategorie.RowHeadersVisible = False
        Me.dgCategorie.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCategorie.MultiSelect = False
        Me.dgCategorie.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgCategorie.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCategorie.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgCategorie.Location = New System.Drawing.Point(15, 56)
        Me.dgCategorie.Name = "dgCategorie"
        Me.dgCategorie.Size = New System.Drawing.Size(450, 230)
        Me.dgCategorie.TabIndex = 0
        '
        'lblEsito
        '
        Me.lblEsito.ForeColor = System.Drawing.Color.DimGray
        Me.lblEsito.Location = New System.Drawing.Point(15, 292)
        Me.lblEsito.Name = "lblEsito"
        Me.lblEsito.Size = New System.Drawing.Size(450, 15)
        '
        'btnAssegna
        '
        Me.btnAssegna.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAssegna.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAssegna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAssegna.Location = New System.Drawing.Point(240, 315)
        Me.btnAssegna.Name = "btnAssegna"
        Me.btnAssegna.Size = New System.Drawing.Size(110, 32)
        Me.btnAssegna.TabIndex = 1
        Me.btnAssegna.Text = "Assegna"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.Location = New System.Drawing.Point(355, 315)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(110, 32)
        Me.btnAnnulla.TabIndex = 2
        Me.btnAnnulla.Text = "Chiudi"
        '
        'frmAggCateg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(480, 360)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnAssegna)
        Me.Controls.Add(Me.lblEsito)
        Me.Controls.Add(Me.dgCategorie)
        Me.Controls.Add(Me.lblCategorie)
        Me.Controls.Add(Me.lblNumArticoli)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnAnnulla
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmAggCateg"
        Me.Text = "Categoria web degli articoli"
        CType(Me.dgCategorie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblNumArticoli As System.Windows.Forms.Label
    Friend WithEvents lblCategorie As System.Windows.Forms.Label
    Friend WithEvents dgCategorie As System.Windows.Forms.DataGridView
    Friend WithEvents lblEsito As System.Windows.Forms.Label
    Friend WithEvents btnAssegna As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
