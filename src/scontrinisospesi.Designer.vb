<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class scontrinisospesi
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
        Me.panTesta = New System.Windows.Forms.Panel()
        Me.lblData = New System.Windows.Forms.Label()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.chkTutteLeDate = New System.Windows.Forms.CheckBox()
        Me.dgSospesi = New System.Windows.Forms.DataGridView()
        Me.colIDDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCassa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panPulsanti = New System.Windows.Forms.Panel()
        Me.btnRichiama = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.panTesta.SuspendLayout()
        CType(Me.dgSospesi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'panTesta
        '
        Me.panTesta.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.panTesta.Controls.Add(Me.lblData)
        Me.panTesta.Controls.Add(Me.dtpData)
        Me.panTesta.Controls.Add(Me.chkTutteLeDate)
        Me.panTesta.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTesta.ForeColor = System.Drawing.Color.White
        Me.panTesta.Name = "panTesta"
        Me.panTesta.Size = New System.Drawing.Size(684, 48)
        Me.panTesta.TabIndex = 0
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblData.Location = New System.Drawing.Point(10, 14)
        Me.lblData.Name = "lblData"
        Me.lblData.Text = "Vendite sospese del"
        '
        'dtpData
        '
        Me.dtpData.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData.Location = New System.Drawing.Point(160, 10)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(130, 27)
        Me.dtpData.TabIndex = 0
        '
        'chkTutteLeDate
        '
        Me.chkTutteLeDate.AutoSize = True
        Me.chkTutteLeDate.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.chkTutteLeDate.Location = New System.Drawing.Point(310, 12)
        Me.chkTutteLeDate.Name = "chkTutteLeDate"
        Me.chkTutteLeDate.TabIndex = 1
        Me.chkTutteLeDate.Text = "Tutte le date"
        '
        'dgSospesi
        '
        Me.dgSospesi.AllowUserToAddRows = False
        Me.dgSospesi.AllowUserToDeleteRows = False
        Me.dgSospesi.AutoGenerateColumns = False
        Me.dgSospesi.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgSospesi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSospesi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDDocumento, Me.colNumero, Me.colData, Me.colOra, Me.colCliente, Me.colTotale, Me.colCassa})
        Me.dgSospesi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgSospesi.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.dgSospesi.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgSospesi.MultiSelect = False
        Me.dgSospesi.Name = "dgSospesi"
        Me.dgSospesi.ReadOnly = True
        Me.dgSospesi.RowHeadersVisible = False
        Me.dgSospesi.RowTemplate.Height = 34
        Me.dgSospesi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgSospesi.TabIndex = 1
        '
        'colIDDocumento
        '
        Me.colIDDocumento.DataPropertyName = "IDDocumento"
        Me.colIDDocumento.Name = "colIDDocumento"
        Me.colIDDocumento.Visible = False
        '
        'colNumero
        '
        Me.colNumero.DataPropertyName = "Numerazione"
        Me.colNumero.HeaderText = "Numero"
        Me.colNumero.Name = "colNumero"
        Me.colNumero.Width = 110
        '
        'colData
        '
        Me.colData.DataPropertyName = "DataDocumento"
        Me.colData.HeaderText = "Data"
        Me.colData.Name = "colData"
        Me.colData.Width = 100
        '
        'colOra
        '
        Me.colOra.DataPropertyName = "Ora"
        Me.colOra.HeaderText = "Ora"
        Me.colOra.Name = "colOra"
        Me.colOra.Width = 70
        '
        'colCliente
        '
        Me.colCliente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colCliente.DataPropertyName = "RagSociale_Nominativo"
        Me.colCliente.HeaderText = "Cliente"
        Me.colCliente.Name = "colCliente"
        '
        'colTotale
        '
        Me.colTotale.DataPropertyName = "TotaleIvato"
        Me.colTotale.HeaderText = "Totale"
        Me.colTotale.Name = "colTotale"
        Me.colTotale.Width = 100
        '
        'colCassa
        '
        Me.colCassa.DataPropertyName = "IDCassa"
        Me.colCassa.HeaderText = "Cassa"
        Me.colCassa.Name = "colCassa"
        Me.colCassa.Width = 70
        '
        'panPulsanti
        '
        Me.panPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.panPulsanti.Controls.Add(Me.btnRichiama)
        Me.panPulsanti.Controls.Add(Me.btnChiudi)
        Me.panPulsanti.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panPulsanti.Name = "panPulsanti"
        Me.panPulsanti.Size = New System.Drawing.Size(684, 66)
        Me.panPulsanti.TabIndex = 2
        '
        'btnRichiama
        '
        Me.btnRichiama.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRichiama.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRichiama.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRichiama.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnRichiama.Location = New System.Drawing.Point(352, 8)
        Me.btnRichiama.Name = "btnRichiama"
        Me.btnRichiama.Size = New System.Drawing.Size(190, 50)
        Me.btnRichiama.TabIndex = 0
        Me.btnRichiama.Text = "Richiama vendita"
        Me.btnRichiama.UseVisualStyleBackColor = False
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnChiudi.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnChiudi.Location = New System.Drawing.Point(552, 8)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(120, 50)
        Me.btnChiudi.TabIndex = 1
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'scontrinisospesi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(684, 461)
        Me.Controls.Add(Me.dgSospesi)
        Me.Controls.Add(Me.panPulsanti)
        Me.Controls.Add(Me.panTesta)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "scontrinisospesi"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vendite sospese"
        Me.panTesta.ResumeLayout(False)
        Me.panTesta.PerformLayout()
        CType(Me.dgSospesi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPulsanti.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panTesta As System.Windows.Forms.Panel
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkTutteLeDate As System.Windows.Forms.CheckBox
    Friend WithEvents dgSospesi As System.Windows.Forms.DataGridView
    Friend WithEvents colIDDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCassa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents panPulsanti As System.Windows.Forms.Panel
    Friend WithEvents btnRichiama As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
