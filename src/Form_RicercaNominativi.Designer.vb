<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_RicercaNominativi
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
        Me.opzCheContiene = New System.Windows.Forms.RadioButton()
        Me.opzCheIniziaPer = New System.Windows.Forms.RadioButton()
        Me.txtCercaNominativo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgGrid = New System.Windows.Forms.DataGridView()
        Me.colIDAnagrafica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIndirizzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCitta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProvincia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPiva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTelefono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblNumRec = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.dgGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.opzCheContiene)
        Me.Panel1.Controls.Add(Me.opzCheIniziaPer)
        Me.Panel1.Controls.Add(Me.txtCercaNominativo)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(884, 52)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cerca (nominativo, codice, P.IVA)"
        '
        'txtCercaNominativo
        '
        Me.txtCercaNominativo.Location = New System.Drawing.Point(12, 24)
        Me.txtCercaNominativo.Name = "txtCercaNominativo"
        Me.txtCercaNominativo.Size = New System.Drawing.Size(380, 22)
        Me.txtCercaNominativo.TabIndex = 1
        '
        'opzCheContiene
        '
        Me.opzCheContiene.AutoSize = True
        Me.opzCheContiene.Checked = True
        Me.opzCheContiene.Location = New System.Drawing.Point(405, 26)
        Me.opzCheContiene.Name = "opzCheContiene"
        Me.opzCheContiene.Size = New System.Drawing.Size(75, 17)
        Me.opzCheContiene.TabIndex = 2
        Me.opzCheContiene.TabStop = True
        Me.opzCheContiene.Text = "Contiene"
        '
        'opzCheIniziaPer
        '
        Me.opzCheIniziaPer.AutoSize = True
        Me.opzCheIniziaPer.Location = New System.Drawing.Point(490, 26)
        Me.opzCheIniziaPer.Name = "opzCheIniziaPer"
        Me.opzCheIniziaPer.Size = New System.Drawing.Size(75, 17)
        Me.opzCheIniziaPer.TabIndex = 3
        Me.opzCheIniziaPer.Text = "Inizia per"
        '
        'dgGrid
        '
        Me.dgGrid.AllowUserToAddRows = False
        Me.dgGrid.AllowUserToDeleteRows = False
        Me.dgGrid.AllowUserToResizeRows = False
        Me.dgGrid.AutoGenerateColumns = False
        Me.dgGrid.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDAnagrafica, Me.colCodice, Me.colDescrizione, Me.colIndirizzo, Me.colCitta, Me.colProvincia, Me.colPiva, Me.colTelefono})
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
        Me.dgGrid.Size = New System.Drawing.Size(884, 363)
        Me.dgGrid.StandardTab = True
        Me.dgGrid.TabIndex = 4
        '
        'colIDAnagrafica
        '
        Me.colIDAnagrafica.DataPropertyName = "IDAnagrafica"
        Me.colIDAnagrafica.HeaderText = "ID"
        Me.colIDAnagrafica.Name = "colIDAnagrafica"
        Me.colIDAnagrafica.Visible = False
        '
        'colCodice
        '
        Me.colCodice.DataPropertyName = "Codice"
        Me.colCodice.HeaderText = "Codice"
        Me.colCodice.Name = "colCodice"
        Me.colCodice.Width = 70
        '
        'colDescrizione
        '
        Me.colDescrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescrizione.DataPropertyName = "DescrizioneNominativo"
        Me.colDescrizione.HeaderText = "Nominativo"
        Me.colDescrizione.Name = "colDescrizione"
        '
        'colIndirizzo
        '
        Me.colIndirizzo.DataPropertyName = "Indirizzo"
        Me.colIndirizzo.HeaderText = "Indirizzo"
        Me.colIndirizzo.Name = "colIndirizzo"
        Me.colIndirizzo.Width = 170
        '
        'colCitta
        '
        Me.colCitta.DataPropertyName = "Città"
        Me.colCitta.HeaderText = "Città"
        Me.colCitta.Name = "colCitta"
        Me.colCitta.Width = 120
        '
        'colProvincia
        '
        Me.colProvincia.DataPropertyName = "Provincia"
        Me.colProvincia.HeaderText = "Prov."
        Me.colProvincia.Name = "colProvincia"
        Me.colProvincia.Width = 40
        '
        'colPiva
        '
        Me.colPiva.DataPropertyName = "Piva"
        Me.colPiva.HeaderText = "P.IVA"
        Me.colPiva.Name = "colPiva"
        Me.colPiva.Width = 95
        '
        'colTelefono
        '
        Me.colTelefono.DataPropertyName = "Telefono"
        Me.colTelefono.HeaderText = "Telefono"
        Me.colTelefono.Name = "colTelefono"
        Me.colTelefono.Width = 90
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel4.Controls.Add(Me.lblNumRec)
        Me.Panel4.Controls.Add(Me.btnOK)
        Me.Panel4.Controls.Add(Me.btnEsci)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 415)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(884, 44)
        Me.Panel4.TabIndex = 5
        '
        'lblNumRec
        '
        Me.lblNumRec.AutoSize = True
        Me.lblNumRec.ForeColor = System.Drawing.Color.White
        Me.lblNumRec.Location = New System.Drawing.Point(9, 15)
        Me.lblNumRec.Name = "lblNumRec"
        Me.lblNumRec.Size = New System.Drawing.Size(0, 13)
        Me.lblNumRec.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.Color.GhostWhite
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Location = New System.Drawing.Point(670, 4)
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
        Me.btnEsci.Location = New System.Drawing.Point(776, 4)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(100, 36)
        Me.btnEsci.TabIndex = 2
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.UseVisualStyleBackColor = False
        '
        'Form_RicercaNominativi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(884, 459)
        Me.Controls.Add(Me.dgGrid)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_RicercaNominativi"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Nominativi"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCercaNominativo As System.Windows.Forms.TextBox
    Friend WithEvents opzCheContiene As System.Windows.Forms.RadioButton
    Friend WithEvents opzCheIniziaPer As System.Windows.Forms.RadioButton
    Friend WithEvents dgGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colIDAnagrafica As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIndirizzo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCitta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProvincia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPiva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTelefono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblNumRec As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
