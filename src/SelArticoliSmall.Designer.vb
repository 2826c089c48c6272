<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelArticoliSmall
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
        Me.opzCheContengono = New System.Windows.Forms.RadioButton()
        Me.opzCheInizianoPer = New System.Windows.Forms.RadioButton()
        Me.cmbCategoria = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodArticolo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgArticoli = New System.Windows.Forms.DataGridView()
        Me.colIDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblNumRec = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.dgArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.opzCheContengono)
        Me.Panel1.Controls.Add(Me.opzCheInizianoPer)
        Me.Panel1.Controls.Add(Me.cmbCategoria)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtDescrizione)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtCodArticolo)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 52)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Codice"
        '
        'txtCodArticolo
        '
        Me.txtCodArticolo.Location = New System.Drawing.Point(12, 24)
        Me.txtCodArticolo.Name = "txtCodArticolo"
        Me.txtCodArticolo.Size = New System.Drawing.Size(120, 22)
        Me.txtCodArticolo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(141, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Descrizione"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(144, 24)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(260, 22)
        Me.txtDescrizione.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(413, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Categoria"
        '
        'cmbCategoria
        '
        Me.cmbCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoria.Location = New System.Drawing.Point(416, 24)
        Me.cmbCategoria.Name = "cmbCategoria"
        Me.cmbCategoria.Size = New System.Drawing.Size(160, 21)
        Me.cmbCategoria.TabIndex = 3
        '
        'opzCheInizianoPer
        '
        Me.opzCheInizianoPer.AutoSize = True
        Me.opzCheInizianoPer.Location = New System.Drawing.Point(590, 8)
        Me.opzCheInizianoPer.Name = "opzCheInizianoPer"
        Me.opzCheInizianoPer.TabIndex = 4
        Me.opzCheInizianoPer.Text = "Che iniziano per"
        '
        'opzCheContengono
        '
        Me.opzCheContengono.AutoSize = True
        Me.opzCheContengono.Checked = True
        Me.opzCheContengono.Location = New System.Drawing.Point(590, 28)
        Me.opzCheContengono.Name = "opzCheContengono"
        Me.opzCheContengono.TabIndex = 5
        Me.opzCheContengono.TabStop = True
        Me.opzCheContengono.Text = "Che contengono"
        '
        'dgArticoli
        '
        Me.dgArticoli.AllowUserToAddRows = False
        Me.dgArticoli.AllowUserToDeleteRows = False
        Me.dgArticoli.AllowUserToResizeRows = False
        Me.dgArticoli.AutoGenerateColumns = False
        Me.dgArticoli.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgArticoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgArticoli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDArticolo, Me.colCodice, Me.colDescrizione, Me.colUM, Me.colBarcode})
        Me.dgArticoli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgArticoli.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgArticoli.Location = New System.Drawing.Point(0, 52)
        Me.dgArticoli.MultiSelect = False
        Me.dgArticoli.Name = "dgArticoli"
        Me.dgArticoli.ReadOnly = True
        Me.dgArticoli.RowHeadersVisible = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.dgArticoli.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgArticoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgArticoli.Size = New System.Drawing.Size(760, 344)
        Me.dgArticoli.StandardTab = True
        Me.dgArticoli.TabIndex = 6
        '
        'colIDArticolo
        '
        Me.colIDArticolo.DataPropertyName = "IDArticolo"
        Me.colIDArticolo.HeaderText = "ID"
        Me.colIDArticolo.Name = "colIDArticolo"
        Me.colIDArticolo.Visible = False
        '
        'colCodice
        '
        Me.colCodice.DataPropertyName = "CodiceArticolo"
        Me.colCodice.HeaderText = "Codice"
        Me.colCodice.Name = "colCodice"
        Me.colCodice.Width = 120
        '
        'colDescrizione
        '
        Me.colDescrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescrizione.DataPropertyName = "Descrizione"
        Me.colDescrizione.HeaderText = "Descrizione"
        Me.colDescrizione.Name = "colDescrizione"
        '
        'colUM
        '
        Me.colUM.DataPropertyName = "UM"
        Me.colUM.HeaderText = "U.M."
        Me.colUM.Name = "colUM"
        Me.colUM.Width = 50
        '
        'colBarcode
        '
        Me.colBarcode.DataPropertyName = "Barcode"
        Me.colBarcode.HeaderText = "Codice a barre"
        Me.colBarcode.Name = "colBarcode"
        Me.colBarcode.Width = 120
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel4.Controls.Add(Me.lblNumRec)
        Me.Panel4.Controls.Add(Me.btnOK)
        Me.Panel4.Controls.Add(Me.btnEsci)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 396)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(760, 44)
        Me.Panel4.TabIndex = 7
        '
        'lblNumRec
        '
        Me.lblNumRec.AutoSize = True
        Me.lblNumRec.ForeColor = System.Drawing.Color.White
        Me.lblNumRec.Location = New System.Drawing.Point(9, 15)
        Me.lblNumRec.Name = "lblNumRec"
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
        'SelArticoliSmall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(760, 440)
        Me.Controls.Add(Me.dgArticoli)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelArticoliSmall"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Articoli"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodArticolo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents opzCheInizianoPer As System.Windows.Forms.RadioButton
    Friend WithEvents opzCheContengono As System.Windows.Forms.RadioButton
    Friend WithEvents dgArticoli As System.Windows.Forms.DataGridView
    Friend WithEvents colIDArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBarcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblNumRec As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
