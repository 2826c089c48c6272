<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InfoCodici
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgCodici = New System.Windows.Forms.DataGridView()
        Me.colCodice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnScegli = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        CType(Me.dgCodici, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgCodici
        '
        Me.dgCodici.AllowUserToAddRows = False
        Me.dgCodici.AllowUserToDeleteRows = False
        Me.dgCodici.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgCodici.BackgroundColor = System.Drawing.Color.White
        Me.dgCodici.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCodice, Me.colDescrizione})
        Me.dgCodici.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCodici.MultiSelect = False
        Me.dgCodici.Name = "dgCodici"
        Me.dgCodici.ReadOnly = True
        Me.dgCodici.RowHeadersVisible = False
        Me.dgCodici.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'colCodice
        '
        Me.colCodice.HeaderText = "Codice"
        Me.colCodice.Name = "colCodice"
        Me.colCodice.Width = 60
        '
        'colDescrizione
        '
        Me.colDescrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescrizione.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDescrizione.HeaderText = "Causale del pagamento (ritenuta)"
        Me.colDescrizione.Name = "colDescrizione"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnScegli)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(640, 44)
        '
        'btnScegli
        '
        Me.btnScegli.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScegli.Location = New System.Drawing.Point(432, 8)
        Me.btnScegli.Name = "btnScegli"
        Me.btnScegli.Size = New System.Drawing.Size(98, 28)
        Me.btnScegli.Text = "Scegli"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Location = New System.Drawing.Point(536, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(98, 28)
        Me.btnAnnulla.Text = "Annulla"
        '
        'InfoCodici
        '
        Me.AcceptButton = Me.btnScegli
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.dgCodici)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "InfoCodici"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Codici causale pagamento della ritenuta"
        CType(Me.dgCodici, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgCodici As System.Windows.Forms.DataGridView
    Friend WithEvents colCodice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnScegli As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
