<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelezionaUtenti
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgUtenti = New System.Windows.Forms.DataGridView()
        Me.IDUtente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeUtente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnScegli = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        CType(Me.dgUtenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgUtenti
        '
        Me.dgUtenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDUtente, Me.Nominativo, Me.NomeUtente})
        Me.dgUtenti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgUtenti.AllowUserToAddRows = False
        Me.dgUtenti.AllowUserToDeleteRows = False
        Me.dgUtenti.ReadOnly = True
        Me.dgUtenti.MultiSelect = False
        Me.dgUtenti.RowHeadersVisible = False
        Me.dgUtenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgUtenti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgUtenti.AutoGenerateColumns = False
        Me.dgUtenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgUtenti.Location = New System.Drawing.Point(12, 12)
        Me.dgUtenti.Name = "dgUtenti"
        Me.dgUtenti.Size = New System.Drawing.Size(360, 300)
        Me.dgUtenti.TabIndex = 18
        '
        'IDUtente
        '
        Me.IDUtente.DataPropertyName = "IDUtente"
        Me.IDUtente.HeaderText = "ID"
        Me.IDUtente.Name = "IDUtente"
        Me.IDUtente.ReadOnly = True
        Me.IDUtente.Visible = False
        '
        'Nominativo
        '
        Me.Nominativo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nominativo.DataPropertyName = "Nominativo"
        Me.Nominativo.HeaderText = "Nominativo"
        Me.Nominativo.Name = "Nominativo"
        Me.Nominativo.ReadOnly = True
        '
        'NomeUtente
        '
        Me.NomeUtente.DataPropertyName = "NomeUtente"
        Me.NomeUtente.HeaderText = "Nome utente"
        Me.NomeUtente.Name = "NomeUtente"
        Me.NomeUtente.ReadOnly = True
        Me.NomeUtente.Width = 110
        '
        'btnScegli
        '
        Me.btnScegli.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnScegli.Location = New System.Drawing.Point(12, 320)
        Me.btnScegli.Name = "btnScegli"
        Me.btnScegli.Size = New System.Drawing.Size(90, 30)
        Me.btnScegli.TabIndex = 19
        Me.btnScegli.Text = "Scegli"
        Me.btnScegli.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.Location = New System.Drawing.Point(282, 320)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(90, 30)
        Me.btnEsci.TabIndex = 20
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'SelezionaUtenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(384, 362)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.btnScegli)
        Me.Controls.Add(Me.dgUtenti)
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnEsci
        Me.Name = "SelezionaUtenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Elenco Utenti/Dipendenti"
        CType(Me.dgUtenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgUtenti As System.Windows.Forms.DataGridView
    Friend WithEvents IDUtente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nominativo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomeUtente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnScegli As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
