<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Elenco_ComuniRegistrati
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCercaComune = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCercaXCap = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSiglaProv = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRegione = New System.Windows.Forms.TextBox()
        Me.dgGrid = New System.Windows.Forms.DataGridView()
        Me.colIDComune = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colComune = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCAP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSigla = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProvincia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRegione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.dgGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtCercaComune)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtCercaXCap)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtSiglaProv)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtRegione)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 52)
        Me.Panel1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Comune"
        '
        'txtCercaComune
        '
        Me.txtCercaComune.Location = New System.Drawing.Point(12, 24)
        Me.txtCercaComune.Name = "txtCercaComune"
        Me.txtCercaComune.Size = New System.Drawing.Size(240, 22)
        Me.txtCercaComune.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(261, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "C.A.P."
        '
        'txtCercaXCap
        '
        Me.txtCercaXCap.Location = New System.Drawing.Point(264, 24)
        Me.txtCercaXCap.Name = "txtCercaXCap"
        Me.txtCercaXCap.Size = New System.Drawing.Size(78, 22)
        Me.txtCercaXCap.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(351, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Sigla Provincia"
        '
        'txtSiglaProv
        '
        Me.txtSiglaProv.Location = New System.Drawing.Point(354, 24)
        Me.txtSiglaProv.Name = "txtSiglaProv"
        Me.txtSiglaProv.Size = New System.Drawing.Size(78, 22)
        Me.txtSiglaProv.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(441, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Regione"
        '
        'txtRegione
        '
        Me.txtRegione.Location = New System.Drawing.Point(444, 24)
        Me.txtRegione.Name = "txtRegione"
        Me.txtRegione.Size = New System.Drawing.Size(200, 22)
        Me.txtRegione.TabIndex = 4
        '
        'dgGrid
        '
        Me.dgGrid.AllowUserToAddRows = False
        Me.dgGrid.AllowUserToDeleteRows = False
        Me.dgGrid.AllowUserToResizeRows = False
        Me.dgGrid.AutoGenerateColumns = False
        Me.dgGrid.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDComune, Me.colComune, Me.colCAP, Me.colSigla, Me.colProvincia, Me.colRegione})
        Me.dgGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgGrid.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgGrid.Location = New System.Drawing.Point(0, 52)
        Me.dgGrid.MultiSelect = False
        Me.dgGrid.Name = "dgGrid"
        Me.dgGrid.ReadOnly = True
        Me.dgGrid.RowHeadersVisible = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.dgGrid.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgGrid.Size = New System.Drawing.Size(760, 364)
        Me.dgGrid.StandardTab = True
        Me.dgGrid.TabIndex = 5
        '
        'colIDComune
        '
        Me.colIDComune.DataPropertyName = "IDComune"
        Me.colIDComune.HeaderText = "IDComune"
        Me.colIDComune.Name = "colIDComune"
        Me.colIDComune.Visible = False
        '
        'colComune
        '
        Me.colComune.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colComune.DataPropertyName = "Comune"
        Me.colComune.HeaderText = "Comune"
        Me.colComune.Name = "colComune"
        '
        'colCAP
        '
        Me.colCAP.DataPropertyName = "CAP"
        Me.colCAP.HeaderText = "CAP"
        Me.colCAP.Name = "colCAP"
        Me.colCAP.Width = 60
        '
        'colSigla
        '
        Me.colSigla.DataPropertyName = "Sigla"
        Me.colSigla.HeaderText = "Sigla"
        Me.colSigla.Name = "colSigla"
        Me.colSigla.Width = 50
        '
        'colProvincia
        '
        Me.colProvincia.DataPropertyName = "Provincia"
        Me.colProvincia.HeaderText = "Provincia"
        Me.colProvincia.Name = "colProvincia"
        Me.colProvincia.Width = 150
        '
        'colRegione
        '
        Me.colRegione.DataPropertyName = "Regione"
        Me.colRegione.HeaderText = "Regione"
        Me.colRegione.Name = "colRegione"
        Me.colRegione.Width = 150
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel4.Controls.Add(Me.btnOK)
        Me.Panel4.Controls.Add(Me.btnEsci)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 416)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(760, 44)
        Me.Panel4.TabIndex = 6
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.Color.GhostWhite
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Location = New System.Drawing.Point(546, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 36)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "Scegli"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEsci.Location = New System.Drawing.Point(652, 4)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(100, 36)
        Me.btnEsci.TabIndex = 2
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.UseVisualStyleBackColor = False
        '
        'Elenco_ComuniRegistrati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(760, 460)
        Me.Controls.Add(Me.dgGrid)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Elenco_ComuniRegistrati"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Comuni Registrati"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCercaComune As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCercaXCap As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSiglaProv As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRegione As System.Windows.Forms.TextBox
    Friend WithEvents dgGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colIDComune As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colComune As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCAP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSigla As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProvincia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRegione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
