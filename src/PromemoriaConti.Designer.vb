<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PromemoriaConti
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
        Me.lblNominativo = New System.Windows.Forms.Label()
        Me.cmbNominativo = New System.Windows.Forms.ComboBox()
        Me.lblTotali = New System.Windows.Forms.Label()
        Me.dgConti = New System.Windows.Forms.DataGridView()
        Me.colIDConto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAcquistato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSaldato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAvviso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMostraOltre = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.panScheda = New System.Windows.Forms.Panel()
        Me.lblData = New System.Windows.Forms.Label()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.lblDescrizione = New System.Windows.Forms.Label()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.lblAcquistato = New System.Windows.Forms.Label()
        Me.txtAcquistato = New System.Windows.Forms.TextBox()
        Me.lblSaldato = New System.Windows.Forms.Label()
        Me.txtSaldato = New System.Windows.Forms.TextBox()
        Me.chkAvviso = New System.Windows.Forms.CheckBox()
        Me.dtpAvviso = New System.Windows.Forms.DateTimePicker()
        Me.chkMostraOltre = New System.Windows.Forms.CheckBox()
        Me.panPulsanti = New System.Windows.Forms.Panel()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.panTesta.SuspendLayout()
        CType(Me.dgConti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panScheda.SuspendLayout()
        Me.panPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'panTesta
        '
        Me.panTesta.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panTesta.Controls.Add(Me.lblNominativo)
        Me.panTesta.Controls.Add(Me.cmbNominativo)
        Me.panTesta.Controls.Add(Me.lblTotali)
        Me.panTesta.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTesta.ForeColor = System.Drawing.Color.White
        Me.panTesta.Name = "panTesta"
        Me.panTesta.Size = New System.Drawing.Size(784, 62)
        Me.panTesta.TabIndex = 0
        '
        'lblNominativo
        '
        Me.lblNominativo.AutoSize = True
        Me.lblNominativo.Location = New System.Drawing.Point(10, 11)
        Me.lblNominativo.Name = "lblNominativo"
        Me.lblNominativo.Text = "Nominativo"
        '
        'cmbNominativo
        '
        Me.cmbNominativo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbNominativo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbNominativo.Location = New System.Drawing.Point(90, 7)
        Me.cmbNominativo.Name = "cmbNominativo"
        Me.cmbNominativo.Size = New System.Drawing.Size(360, 23)
        Me.cmbNominativo.TabIndex = 0
        '
        'lblTotali
        '
        Me.lblTotali.AutoSize = True
        Me.lblTotali.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotali.Location = New System.Drawing.Point(10, 38)
        Me.lblTotali.Name = "lblTotali"
        Me.lblTotali.Text = ""
        '
        'dgConti
        '
        Me.dgConti.AllowUserToAddRows = False
        Me.dgConti.AllowUserToDeleteRows = False
        Me.dgConti.AutoGenerateColumns = False
        Me.dgConti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgConti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgConti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDConto, Me.colData, Me.colNominativo, Me.colDescrizione, Me.colAcquistato, Me.colSaldato, Me.colAvviso, Me.colMostraOltre})
        Me.dgConti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgConti.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgConti.MultiSelect = False
        Me.dgConti.Name = "dgConti"
        Me.dgConti.ReadOnly = True
        Me.dgConti.RowHeadersWidth = 20
        Me.dgConti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgConti.TabIndex = 1
        '
        'colIDConto
        '
        Me.colIDConto.DataPropertyName = "IDConto"
        Me.colIDConto.Name = "colIDConto"
        Me.colIDConto.Visible = False
        '
        'colData
        '
        Me.colData.DataPropertyName = "Data"
        Me.colData.HeaderText = "Data"
        Me.colData.Name = "colData"
        Me.colData.Width = 80
        '
        'colNominativo
        '
        Me.colNominativo.DataPropertyName = "Nominativo"
        Me.colNominativo.HeaderText = "Nominativo"
        Me.colNominativo.Name = "colNominativo"
        Me.colNominativo.Width = 160
        '
        'colDescrizione
        '
        Me.colDescrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescrizione.DataPropertyName = "Descrizione"
        Me.colDescrizione.HeaderText = "Descrizione"
        Me.colDescrizione.Name = "colDescrizione"
        '
        'colAcquistato
        '
        Me.colAcquistato.DataPropertyName = "TotAcquistato"
        Me.colAcquistato.HeaderText = "Acquistato"
        Me.colAcquistato.Name = "colAcquistato"
        Me.colAcquistato.Width = 85
        '
        'colSaldato
        '
        Me.colSaldato.DataPropertyName = "TotSaldato"
        Me.colSaldato.HeaderText = "Saldato"
        Me.colSaldato.Name = "colSaldato"
        Me.colSaldato.Width = 85
        '
        'colAvviso
        '
        Me.colAvviso.DataPropertyName = "DataAvvisoPromemoria"
        Me.colAvviso.HeaderText = "Avviso il"
        Me.colAvviso.Name = "colAvviso"
        Me.colAvviso.Width = 80
        '
        'colMostraOltre
        '
        Me.colMostraOltre.DataPropertyName = "MostraOltrelaScadenza"
        Me.colMostraOltre.HeaderText = "Anche dopo"
        Me.colMostraOltre.Name = "colMostraOltre"
        Me.colMostraOltre.Width = 70
        '
        'panScheda
        '
        Me.panScheda.BackColor = System.Drawing.Color.AliceBlue
        Me.panScheda.Controls.Add(Me.lblData)
        Me.panScheda.Controls.Add(Me.dtpData)
        Me.panScheda.Controls.Add(Me.lblDescrizione)
        Me.panScheda.Controls.Add(Me.txtDescrizione)
        Me.panScheda.Controls.Add(Me.lblAcquistato)
        Me.panScheda.Controls.Add(Me.txtAcquistato)
        Me.panScheda.Controls.Add(Me.lblSaldato)
        Me.panScheda.Controls.Add(Me.txtSaldato)
        Me.panScheda.Controls.Add(Me.chkAvviso)
        Me.panScheda.Controls.Add(Me.dtpAvviso)
        Me.panScheda.Controls.Add(Me.chkMostraOltre)
        Me.panScheda.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panScheda.Name = "panScheda"
        Me.panScheda.Size = New System.Drawing.Size(784, 92)
        Me.panScheda.TabIndex = 2
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Location = New System.Drawing.Point(10, 10)
        Me.lblData.Name = "lblData"
        Me.lblData.Text = "Data"
        '
        'dtpData
        '
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData.Location = New System.Drawing.Point(90, 6)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(100, 22)
        Me.dtpData.TabIndex = 0
        '
        'lblDescrizione
        '
        Me.lblDescrizione.AutoSize = True
        Me.lblDescrizione.Location = New System.Drawing.Point(200, 10)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Text = "Descrizione"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(275, 6)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(495, 22)
        Me.txtDescrizione.TabIndex = 1
        '
        'lblAcquistato
        '
        Me.lblAcquistato.AutoSize = True
        Me.lblAcquistato.Location = New System.Drawing.Point(10, 38)
        Me.lblAcquistato.Name = "lblAcquistato"
        Me.lblAcquistato.Text = "Acquistato"
        '
        'txtAcquistato
        '
        Me.txtAcquistato.Location = New System.Drawing.Point(90, 34)
        Me.txtAcquistato.Name = "txtAcquistato"
        Me.txtAcquistato.Size = New System.Drawing.Size(100, 22)
        Me.txtAcquistato.TabIndex = 2
        Me.txtAcquistato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSaldato
        '
        Me.lblSaldato.AutoSize = True
        Me.lblSaldato.Location = New System.Drawing.Point(200, 38)
        Me.lblSaldato.Name = "lblSaldato"
        Me.lblSaldato.Text = "Saldato"
        '
        'txtSaldato
        '
        Me.txtSaldato.Location = New System.Drawing.Point(275, 34)
        Me.txtSaldato.Name = "txtSaldato"
        Me.txtSaldato.Size = New System.Drawing.Size(100, 22)
        Me.txtSaldato.TabIndex = 3
        Me.txtSaldato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkAvviso
        '
        Me.chkAvviso.AutoSize = True
        Me.chkAvviso.Location = New System.Drawing.Point(10, 66)
        Me.chkAvviso.Name = "chkAvviso"
        Me.chkAvviso.TabIndex = 4
        Me.chkAvviso.Text = "Avvisami il"
        '
        'dtpAvviso
        '
        Me.dtpAvviso.Enabled = False
        Me.dtpAvviso.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAvviso.Location = New System.Drawing.Point(90, 62)
        Me.dtpAvviso.Name = "dtpAvviso"
        Me.dtpAvviso.Size = New System.Drawing.Size(100, 22)
        Me.dtpAvviso.TabIndex = 5
        '
        'chkMostraOltre
        '
        Me.chkMostraOltre.AutoSize = True
        Me.chkMostraOltre.Enabled = False
        Me.chkMostraOltre.Location = New System.Drawing.Point(200, 66)
        Me.chkMostraOltre.Name = "chkMostraOltre"
        Me.chkMostraOltre.TabIndex = 6
        Me.chkMostraOltre.Text = "Mostra dal giorno dell'avviso in poi (anche oltre la scadenza)"
        '
        'panPulsanti
        '
        Me.panPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panPulsanti.Controls.Add(Me.btnNuovo)
        Me.panPulsanti.Controls.Add(Me.btnSalva)
        Me.panPulsanti.Controls.Add(Me.btnElimina)
        Me.panPulsanti.Controls.Add(Me.btnChiudi)
        Me.panPulsanti.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panPulsanti.Name = "panPulsanti"
        Me.panPulsanti.Size = New System.Drawing.Size(784, 44)
        Me.panPulsanti.TabIndex = 3
        '
        'btnNuovo
        '
        Me.btnNuovo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Location = New System.Drawing.Point(10, 7)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(100, 30)
        Me.btnNuovo.TabIndex = 0
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.UseVisualStyleBackColor = False
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Location = New System.Drawing.Point(116, 7)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(100, 30)
        Me.btnSalva.TabIndex = 1
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = False
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Location = New System.Drawing.Point(222, 7)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(100, 30)
        Me.btnElimina.TabIndex = 2
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.UseVisualStyleBackColor = False
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Location = New System.Drawing.Point(672, 7)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(100, 30)
        Me.btnChiudi.TabIndex = 3
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'PromemoriaConti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(784, 500)
        Me.Controls.Add(Me.dgConti)
        Me.Controls.Add(Me.panScheda)
        Me.Controls.Add(Me.panPulsanti)
        Me.Controls.Add(Me.panTesta)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.MinimumSize = New System.Drawing.Size(700, 400)
        Me.Name = "PromemoriaConti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Promemoria Conti"
        Me.panTesta.ResumeLayout(False)
        Me.panTesta.PerformLayout()
        CType(Me.dgConti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panScheda.ResumeLayout(False)
        Me.panScheda.PerformLayout()
        Me.panPulsanti.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panTesta As System.Windows.Forms.Panel
    Friend WithEvents lblNominativo As System.Windows.Forms.Label
    Friend WithEvents cmbNominativo As System.Windows.Forms.ComboBox
    Friend WithEvents lblTotali As System.Windows.Forms.Label
    Friend WithEvents dgConti As System.Windows.Forms.DataGridView
    Friend WithEvents colIDConto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNominativo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAcquistato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSaldato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAvviso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMostraOltre As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents panScheda As System.Windows.Forms.Panel
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDescrizione As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents lblAcquistato As System.Windows.Forms.Label
    Friend WithEvents txtAcquistato As System.Windows.Forms.TextBox
    Friend WithEvents lblSaldato As System.Windows.Forms.Label
    Friend WithEvents txtSaldato As System.Windows.Forms.TextBox
    Friend WithEvents chkAvviso As System.Windows.Forms.CheckBox
    Friend WithEvents dtpAvviso As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkMostraOltre As System.Windows.Forms.CheckBox
    Friend WithEvents panPulsanti As System.Windows.Forms.Panel
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
