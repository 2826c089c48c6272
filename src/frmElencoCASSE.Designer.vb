<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmElencoCASSE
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
        Me.dgCasse = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Postazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPostazione = New System.Windows.Forms.TextBox()
        Me.btnAggiungi = New System.Windows.Forms.Button()
        Me.btnScegli = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        CType(Me.dgCasse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgCasse
        '
        Me.dgCasse.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Postazione})
        Me.dgCasse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCasse.AllowUserToAddRows = False
        Me.dgCasse.AllowUserToDeleteRows = False
        Me.dgCasse.ReadOnly = True
        Me.dgCasse.MultiSelect = False
        Me.dgCasse.RowHeadersVisible = False
        Me.dgCasse.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCasse.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgCasse.AutoGenerateColumns = False
        Me.dgCasse.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCasse.Location = New System.Drawing.Point(12, 12)
        Me.dgCasse.Name = "dgCasse"
        Me.dgCasse.Size = New System.Drawing.Size(300, 250)
        Me.dgCasse.TabIndex = 31
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'Postazione
        '
        Me.Postazione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Postazione.DataPropertyName = "Postazione"
        Me.Postazione.HeaderText = "Postazione / cassa"
        Me.Postazione.Name = "Postazione"
        Me.Postazione.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(12, 272)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Postazione"
        '
        'txtPostazione
        '
        Me.txtPostazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPostazione.Location = New System.Drawing.Point(12, 288)
        Me.txtPostazione.Name = "txtPostazione"
        Me.txtPostazione.Size = New System.Drawing.Size(196, 20)
        Me.txtPostazione.TabIndex = 33
        '
        'btnAggiungi
        '
        Me.btnAggiungi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAggiungi.Location = New System.Drawing.Point(214, 286)
        Me.btnAggiungi.Name = "btnAggiungi"
        Me.btnAggiungi.Size = New System.Drawing.Size(98, 24)
        Me.btnAggiungi.TabIndex = 34
        Me.btnAggiungi.Text = "Aggiungi"
        Me.btnAggiungi.UseVisualStyleBackColor = True
        '
        'btnScegli
        '
        Me.btnScegli.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnScegli.Location = New System.Drawing.Point(12, 318)
        Me.btnScegli.Name = "btnScegli"
        Me.btnScegli.Size = New System.Drawing.Size(90, 30)
        Me.btnScegli.TabIndex = 35
        Me.btnScegli.Text = "Scegli"
        Me.btnScegli.UseVisualStyleBackColor = True
        '
        'btnElimina
        '
        Me.btnElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnElimina.Location = New System.Drawing.Point(108, 318)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(90, 30)
        Me.btnElimina.TabIndex = 36
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.Location = New System.Drawing.Point(222, 318)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(90, 30)
        Me.btnEsci.TabIndex = 37
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'frmElencoCASSE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(324, 360)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.btnElimina)
        Me.Controls.Add(Me.btnScegli)
        Me.Controls.Add(Me.btnAggiungi)
        Me.Controls.Add(Me.txtPostazione)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgCasse)
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnEsci
        Me.Name = "frmElencoCASSE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Elenco casse / postazioni"
        CType(Me.dgCasse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgCasse As System.Windows.Forms.DataGridView
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Postazione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPostazione As System.Windows.Forms.TextBox
    Friend WithEvents btnAggiungi As System.Windows.Forms.Button
    Friend WithEvents btnScegli As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
