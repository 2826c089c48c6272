<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmElencoRate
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
        Me.panFiltri = New System.Windows.Forms.Panel()
        Me.opzTutte = New System.Windows.Forms.RadioButton()
        Me.opzEntrate = New System.Windows.Forms.RadioButton()
        Me.opzUscite = New System.Windows.Forms.RadioButton()
        Me.chkPeriodo = New System.Windows.Forms.CheckBox()
        Me.dtpDal = New System.Windows.Forms.DateTimePicker()
        Me.lblAl = New System.Windows.Forms.Label()
        Me.dtpAl = New System.Windows.Forms.DateTimePicker()
        Me.lblCerca = New System.Windows.Forms.Label()
        Me.txtCerca = New System.Windows.Forms.TextBox()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.dgRate = New System.Windows.Forms.DataGridView()
        Me.colIDPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIDDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTipoDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colScadenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImporto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panPulsanti = New System.Windows.Forms.Panel()
        Me.lblTotali = New System.Windows.Forms.Label()
        Me.btnAzione = New System.Windows.Forms.Button()
        Me.btnApriDocumento = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.panFiltri.SuspendLayout()
        CType(Me.dgRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'panFiltri
        '
        Me.panFiltri.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panFiltri.Controls.Add(Me.opzTutte)
        Me.panFiltri.Controls.Add(Me.opzEntrate)
        Me.panFiltri.Controls.Add(Me.opzUscite)
        Me.panFiltri.Controls.Add(Me.chkPeriodo)
        Me.panFiltri.Controls.Add(Me.dtpDal)
        Me.panFiltri.Controls.Add(Me.lblAl)
        Me.panFiltri.Controls.Add(Me.dtpAl)
        Me.panFiltri.Controls.Add(Me.lblCerca)
        Me.panFiltri.Controls.Add(Me.txtCerca)
        Me.panFiltri.Controls.Add(Me.btnAggiorna)
        Me.panFiltri.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFiltri.ForeColor = System.Drawing.Color.White
        Me.panFiltri.Location = New System.Drawing.Point(0, 0)
        Me.panFiltri.Name = "panFiltri"
        Me.panFiltri.Size = New System.Drawing.Size(984, 64)
        Me.panFiltri.TabIndex = 0
        '
        'opzTutte
        '
        Me.opzTutte.AutoSize = True
        Me.opzTutte.Checked = True
        Me.opzTutte.Location = New System.Drawing.Point(10, 8)
        Me.opzTutte.Name = "opzTutte"
        Me.opzTutte.TabIndex = 0
        Me.opzTutte.TabStop = True
        Me.opzTutte.Text = "Tutte"
        '
        'opzEntrate
        '
        Me.opzEntrate.AutoSize = True
        Me.opzEntrate.Location = New System.Drawing.Point(80, 8)
        Me.opzEntrate.Name = "opzEntrate"
        Me.opzEntrate.TabIndex = 1
        Me.opzEntrate.Text = "Entrate"
        '
        'opzUscite
        '
        Me.opzUscite.AutoSize = True
        Me.opzUscite.Location = New System.Drawing.Point(190, 8)
        Me.opzUscite.Name = "opzUscite"
        Me.opzUscite.TabIndex = 2
        Me.opzUscite.Text = "Uscite"
        '
        'chkPeriodo
        '
        Me.chkPeriodo.AutoSize = True
        Me.chkPeriodo.Location = New System.Drawing.Point(300, 8)
        Me.chkPeriodo.Name = "chkPeriodo"
        Me.chkPeriodo.TabIndex = 3
        Me.chkPeriodo.Text = "Periodo dal"
        '
        'dtpDal
        '
        Me.dtpDal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDal.Location = New System.Drawing.Point(400, 5)
        Me.dtpDal.Name = "dtpDal"
        Me.dtpDal.Size = New System.Drawing.Size(100, 22)
        Me.dtpDal.TabIndex = 4
        '
        'lblAl
        '
        Me.lblAl.AutoSize = True
        Me.lblAl.Location = New System.Drawing.Point(506, 9)
        Me.lblAl.Name = "lblAl"
        Me.lblAl.Text = "al"
        '
        'dtpAl
        '
        Me.dtpAl.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAl.Location = New System.Drawing.Point(526, 5)
        Me.dtpAl.Name = "dtpAl"
        Me.dtpAl.Size = New System.Drawing.Size(100, 22)
        Me.dtpAl.TabIndex = 5
        '
        'lblCerca
        '
        Me.lblCerca.AutoSize = True
        Me.lblCerca.Location = New System.Drawing.Point(10, 38)
        Me.lblCerca.Name = "lblCerca"
        Me.lblCerca.Text = "Nominativo"
        '
        'txtCerca
        '
        Me.txtCerca.Location = New System.Drawing.Point(80, 35)
        Me.txtCerca.Name = "txtCerca"
        Me.txtCerca.Size = New System.Drawing.Size(300, 22)
        Me.txtCerca.TabIndex = 7
        '
        'btnAggiorna
        '
        Me.btnAggiorna.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiorna.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiorna.ForeColor = System.Drawing.Color.Black
        Me.btnAggiorna.Location = New System.Drawing.Point(390, 33)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(90, 26)
        Me.btnAggiorna.TabIndex = 8
        Me.btnAggiorna.Text = "Aggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = False
        '
        'dgRate
        '
        Me.dgRate.AllowUserToAddRows = False
        Me.dgRate.AllowUserToDeleteRows = False
        Me.dgRate.AutoGenerateColumns = False
        Me.dgRate.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgRate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRate.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDPagamento, Me.colIDDocumento, Me.colTipoDocumento, Me.colScadenza, Me.colNominativo, Me.colDocumento, Me.colImporto})
        Me.dgRate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgRate.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgRate.Location = New System.Drawing.Point(0, 64)
        Me.dgRate.Name = "dgRate"
        Me.dgRate.ReadOnly = True
        Me.dgRate.RowHeadersWidth = 20
        Me.dgRate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgRate.Size = New System.Drawing.Size(984, 446)
        Me.dgRate.TabIndex = 1
        '
        'colIDPagamento
        '
        Me.colIDPagamento.DataPropertyName = "IDPagamento"
        Me.colIDPagamento.Name = "colIDPagamento"
        Me.colIDPagamento.ReadOnly = True
        Me.colIDPagamento.Visible = False
        '
        'colIDDocumento
        '
        Me.colIDDocumento.DataPropertyName = "IDDocumento"
        Me.colIDDocumento.Name = "colIDDocumento"
        Me.colIDDocumento.ReadOnly = True
        Me.colIDDocumento.Visible = False
        '
        'colTipoDocumento
        '
        Me.colTipoDocumento.DataPropertyName = "TipoDocumento"
        Me.colTipoDocumento.Name = "colTipoDocumento"
        Me.colTipoDocumento.ReadOnly = True
        Me.colTipoDocumento.Visible = False
        '
        'colScadenza
        '
        Me.colScadenza.DataPropertyName = "DataScadenzaRata"
        Me.colScadenza.HeaderText = "Scadenza"
        Me.colScadenza.Name = "colScadenza"
        Me.colScadenza.ReadOnly = True
        Me.colScadenza.Width = 80
        '
        'colNominativo
        '
        Me.colNominativo.DataPropertyName = "RagSociale_Nominativo"
        Me.colNominativo.HeaderText = "Nominativo"
        Me.colNominativo.Name = "colNominativo"
        Me.colNominativo.ReadOnly = True
        Me.colNominativo.Width = 200
        '
        'colDocumento
        '
        Me.colDocumento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDocumento.DataPropertyName = "DescrizioneDoc"
        Me.colDocumento.HeaderText = "Documento"
        Me.colDocumento.Name = "colDocumento"
        Me.colDocumento.ReadOnly = True
        '
        'colImporto
        '
        Me.colImporto.DataPropertyName = "ImportoRata"
        Me.colImporto.HeaderText = "Importo rata"
        Me.colImporto.Name = "colImporto"
        Me.colImporto.ReadOnly = True
        Me.colImporto.Width = 90
        '
        'panPulsanti
        '
        Me.panPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panPulsanti.Controls.Add(Me.lblTotali)
        Me.panPulsanti.Controls.Add(Me.btnAzione)
        Me.panPulsanti.Controls.Add(Me.btnApriDocumento)
        Me.panPulsanti.Controls.Add(Me.btnChiudi)
        Me.panPulsanti.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panPulsanti.Location = New System.Drawing.Point(0, 510)
        Me.panPulsanti.Name = "panPulsanti"
        Me.panPulsanti.Size = New System.Drawing.Size(984, 46)
        Me.panPulsanti.TabIndex = 2
        '
        'lblTotali
        '
        Me.lblTotali.AutoSize = True
        Me.lblTotali.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotali.ForeColor = System.Drawing.Color.White
        Me.lblTotali.Location = New System.Drawing.Point(10, 14)
        Me.lblTotali.Name = "lblTotali"
        Me.lblTotali.Text = ""
        '
        'btnAzione
        '
        Me.btnAzione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAzione.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAzione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAzione.Location = New System.Drawing.Point(560, 8)
        Me.btnAzione.Name = "btnAzione"
        Me.btnAzione.Size = New System.Drawing.Size(160, 30)
        Me.btnAzione.TabIndex = 0
        Me.btnAzione.Text = ""
        Me.btnAzione.UseVisualStyleBackColor = False
        '
        'btnApriDocumento
        '
        Me.btnApriDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApriDocumento.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriDocumento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriDocumento.Location = New System.Drawing.Point(726, 8)
        Me.btnApriDocumento.Name = "btnApriDocumento"
        Me.btnApriDocumento.Size = New System.Drawing.Size(140, 30)
        Me.btnApriDocumento.TabIndex = 1
        Me.btnApriDocumento.Text = "Apri documento"
        Me.btnApriDocumento.UseVisualStyleBackColor = False
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Location = New System.Drawing.Point(872, 8)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(100, 30)
        Me.btnChiudi.TabIndex = 2
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'FrmElencoRate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(984, 556)
        Me.Controls.Add(Me.dgRate)
        Me.Controls.Add(Me.panPulsanti)
        Me.Controls.Add(Me.panFiltri)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.MinimumSize = New System.Drawing.Size(800, 400)
        Me.Name = "FrmElencoRate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco rate"
        Me.panFiltri.ResumeLayout(False)
        Me.panFiltri.PerformLayout()
        CType(Me.dgRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPulsanti.ResumeLayout(False)
        Me.panPulsanti.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panFiltri As System.Windows.Forms.Panel
    Friend WithEvents opzTutte As System.Windows.Forms.RadioButton
    Friend WithEvents opzEntrate As System.Windows.Forms.RadioButton
    Friend WithEvents opzUscite As System.Windows.Forms.RadioButton
    Friend WithEvents chkPeriodo As System.Windows.Forms.CheckBox
    Friend WithEvents dtpDal As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAl As System.Windows.Forms.Label
    Friend WithEvents dtpAl As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCerca As System.Windows.Forms.Label
    Friend WithEvents txtCerca As System.Windows.Forms.TextBox
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents dgRate As System.Windows.Forms.DataGridView
    Friend WithEvents colIDPagamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIDDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTipoDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colScadenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNominativo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colImporto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents panPulsanti As System.Windows.Forms.Panel
    Friend WithEvents lblTotali As System.Windows.Forms.Label
    Friend WithEvents btnAzione As System.Windows.Forms.Button
    Friend WithEvents btnApriDocumento As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
