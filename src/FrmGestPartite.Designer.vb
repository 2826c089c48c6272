<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGestPartite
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
        Me.opzClienti = New System.Windows.Forms.RadioButton()
        Me.opzFornitori = New System.Windows.Forms.RadioButton()
        Me.lblNominativo = New System.Windows.Forms.Label()
        Me.cmbNominativo = New System.Windows.Forms.ComboBox()
        Me.chkSoloAperte = New System.Windows.Forms.CheckBox()
        Me.chkPeriodo = New System.Windows.Forms.CheckBox()
        Me.dteDal = New System.Windows.Forms.DateTimePicker()
        Me.lblAl = New System.Windows.Forms.Label()
        Me.dteAl = New System.Windows.Forms.DateTimePicker()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.panTotali = New System.Windows.Forms.Panel()
        Me.lblTotDareT = New System.Windows.Forms.Label()
        Me.lblTotDare = New System.Windows.Forms.Label()
        Me.lblTotAvereT = New System.Windows.Forms.Label()
        Me.lblTotAvere = New System.Windows.Forms.Label()
        Me.lblSaldoT = New System.Windows.Forms.Label()
        Me.lblSaldo = New System.Windows.Forms.Label()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.dgPartite = New System.Windows.Forms.DataGridView()
        CType(Me.dgPartite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFiltri.SuspendLayout()
        Me.panTotali.SuspendLayout()
        Me.SuspendLayout()
        '
        'panFiltri
        '
        Me.panFiltri.Controls.Add(Me.btnAggiorna)
        Me.panFiltri.Controls.Add(Me.dteAl)
        Me.panFiltri.Controls.Add(Me.lblAl)
        Me.panFiltri.Controls.Add(Me.dteDal)
        Me.panFiltri.Controls.Add(Me.chkPeriodo)
        Me.panFiltri.Controls.Add(Me.chkSoloAperte)
        Me.panFiltri.Controls.Add(Me.cmbNominativo)
        Me.panFiltri.Controls.Add(Me.lblNominativo)
        Me.panFiltri.Controls.Add(Me.opzFornitori)
        Me.panFiltri.Controls.Add(Me.opzClienti)
        Me.panFiltri.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panFiltri.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFiltri.Location = New System.Drawing.Point(0, 0)
        Me.panFiltri.Name = "panFiltri"
        Me.panFiltri.Size = New System.Drawing.Size(950, 72)
        Me.panFiltri.TabIndex = 0
        '
        'opzClienti
        '
        Me.opzClienti.Location = New System.Drawing.Point(10, 10)
        Me.opzClienti.Name = "opzClienti"
        Me.opzClienti.Size = New System.Drawing.Size(70, 20)
        Me.opzClienti.TabIndex = 1
        Me.opzClienti.Text = "Clienti"
        Me.opzClienti.Checked = True
        '
        'opzFornitori
        '
        Me.opzFornitori.Location = New System.Drawing.Point(85, 10)
        Me.opzFornitori.Name = "opzFornitori"
        Me.opzFornitori.Size = New System.Drawing.Size(80, 20)
        Me.opzFornitori.TabIndex = 2
        Me.opzFornitori.Text = "Fornitori"
        '
        'lblNominativo
        '
        Me.lblNominativo.Location = New System.Drawing.Point(180, 13)
        Me.lblNominativo.Name = "lblNominativo"
        Me.lblNominativo.AutoSize = True
        Me.lblNominativo.Text = "Nominativo:"
        '
        'cmbNominativo
        '
        Me.cmbNominativo.Location = New System.Drawing.Point(255, 10)
        Me.cmbNominativo.Name = "cmbNominativo"
        Me.cmbNominativo.Size = New System.Drawing.Size(300, 21)
        Me.cmbNominativo.TabIndex = 3
        '
        'chkSoloAperte
        '
        Me.chkSoloAperte.Location = New System.Drawing.Point(570, 11)
        Me.chkSoloAperte.Name = "chkSoloAperte"
        Me.chkSoloAperte.Size = New System.Drawing.Size(150, 20)
        Me.chkSoloAperte.TabIndex = 4
        Me.chkSoloAperte.Text = "Solo partite aperte"
        '
        'chkPeriodo
        '
        Me.chkPeriodo.Location = New System.Drawing.Point(10, 42)
        Me.chkPeriodo.Name = "chkPeriodo"
        Me.chkPeriodo.Size = New System.Drawing.Size(45, 20)
        Me.chkPeriodo.TabIndex = 5
        Me.chkPeriodo.Text = "Dal"
        '
        'dteDal
        '
        Me.dteDal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDal.Location = New System.Drawing.Point(60, 40)
        Me.dteDal.Name = "dteDal"
        Me.dteDal.Size = New System.Drawing.Size(100, 21)
        Me.dteDal.TabIndex = 6
        '
        'lblAl
        '
        Me.lblAl.Location = New System.Drawing.Point(166, 44)
        Me.lblAl.Name = "lblAl"
        Me.lblAl.AutoSize = True
        Me.lblAl.Text = "al"
        '
        'dteAl
        '
        Me.dteAl.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteAl.Location = New System.Drawing.Point(186, 40)
        Me.dteAl.Name = "dteAl"
        Me.dteAl.Size = New System.Drawing.Size(100, 21)
        Me.dteAl.TabIndex = 7
        '
        'btnAggiorna
        '
        Me.btnAggiorna.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiorna.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiorna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiorna.Location = New System.Drawing.Point(300, 37)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(100, 27)
        Me.btnAggiorna.TabIndex = 8
        Me.btnAggiorna.Text = "Aggiorna"
        '
        'panTotali
        '
        Me.panTotali.Controls.Add(Me.btnChiudi)
        Me.panTotali.Controls.Add(Me.btnStampa)
        Me.panTotali.Controls.Add(Me.lblSaldo)
        Me.panTotali.Controls.Add(Me.lblSaldoT)
        Me.panTotali.Controls.Add(Me.lblTotAvere)
        Me.panTotali.Controls.Add(Me.lblTotAvereT)
        Me.panTotali.Controls.Add(Me.lblTotDare)
        Me.panTotali.Controls.Add(Me.lblTotDareT)
        Me.panTotali.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panTotali.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panTotali.Location = New System.Drawing.Point(0, 545)
        Me.panTotali.Name = "panTotali"
        Me.panTotali.Size = New System.Drawing.Size(950, 75)
        Me.panTotali.TabIndex = 9
        '
        'lblTotDareT
        '
        Me.lblTotDareT.Location = New System.Drawing.Point(10, 10)
        Me.lblTotDareT.Name = "lblTotDareT"
        Me.lblTotDareT.AutoSize = True
        Me.lblTotDareT.Text = "Totale dare:"
        '
        'lblTotDare
        '
        Me.lblTotDare.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTotDare.Location = New System.Drawing.Point(85, 10)
        Me.lblTotDare.Name = "lblTotDare"
        Me.lblTotDare.Size = New System.Drawing.Size(130, 15)
        '
        'lblTotAvereT
        '
        Me.lblTotAvereT.Location = New System.Drawing.Point(240, 10)
        Me.lblTotAvereT.Name = "lblTotAvereT"
        Me.lblTotAvereT.AutoSize = True
        Me.lblTotAvereT.Text = "Totale avere:"
        '
        'lblTotAvere
        '
        Me.lblTotAvere.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTotAvere.Location = New System.Drawing.Point(320, 10)
        Me.lblTotAvere.Name = "lblTotAvere"
        Me.lblTotAvere.Size = New System.Drawing.Size(130, 15)
        '
        'lblSaldoT
        '
        Me.lblSaldoT.Location = New System.Drawing.Point(475, 10)
        Me.lblSaldoT.Name = "lblSaldoT"
        Me.lblSaldoT.AutoSize = True
        Me.lblSaldoT.Text = "Saldo:"
        '
        'lblSaldo
        '
        Me.lblSaldo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSaldo.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblSaldo.Location = New System.Drawing.Point(520, 8)
        Me.lblSaldo.Name = "lblSaldo"
        Me.lblSaldo.Size = New System.Drawing.Size(200, 18)
        '
        'btnStampa
        '
        Me.btnStampa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnStampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStampa.Location = New System.Drawing.Point(10, 35)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(110, 32)
        Me.btnStampa.TabIndex = 10
        Me.btnStampa.Text = "Stampa"
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.Location = New System.Drawing.Point(830, 35)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 32)
        Me.btnChiudi.TabIndex = 11
        Me.btnChiudi.Text = "Chiudi"
        '
        'dgPartite
        '
        Me.dgPartite.AllowUserToAddRows = False
        Me.dgPartite.AllowUserToDeleteRows = False
        Me.dgPartite.ReadOnly = True
        Me.dgPartite.RowHeadersVisible = False
        Me.dgPartite.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPartite.MultiSelect = False
        Me.dgPartite.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgPartite.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPartite.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgPartite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgPartite.Location = New System.Drawing.Point(0, 72)
        Me.dgPartite.Name = "dgPartite"
        Me.dgPartite.Size = New System.Drawing.Size(950, 473)
        Me.dgPartite.TabIndex = 12
        '
        'FrmGestPartite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(950, 620)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.dgPartite)
        Me.Controls.Add(Me.panTotali)
        Me.Controls.Add(Me.panFiltri)
        Me.CancelButton = Me.btnChiudi
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MinimumSize = New System.Drawing.Size(850, 450)
        Me.Name = "FrmGestPartite"
        Me.Text = "Partitario clienti e fornitori"
        CType(Me.dgPartite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFiltri.ResumeLayout(False)
        Me.panFiltri.PerformLayout()
        Me.panTotali.ResumeLayout(False)
        Me.panTotali.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panFiltri As System.Windows.Forms.Panel
    Friend WithEvents opzClienti As System.Windows.Forms.RadioButton
    Friend WithEvents opzFornitori As System.Windows.Forms.RadioButton
    Friend WithEvents lblNominativo As System.Windows.Forms.Label
    Friend WithEvents cmbNominativo As System.Windows.Forms.ComboBox
    Friend WithEvents chkSoloAperte As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeriodo As System.Windows.Forms.CheckBox
    Friend WithEvents dteDal As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAl As System.Windows.Forms.Label
    Friend WithEvents dteAl As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents panTotali As System.Windows.Forms.Panel
    Friend WithEvents lblTotDareT As System.Windows.Forms.Label
    Friend WithEvents lblTotDare As System.Windows.Forms.Label
    Friend WithEvents lblTotAvereT As System.Windows.Forms.Label
    Friend WithEvents lblTotAvere As System.Windows.Forms.Label
    Friend WithEvents lblSaldoT As System.Windows.Forms.Label
    Friend WithEvents lblSaldo As System.Windows.Forms.Label
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents dgPartite As System.Windows.Forms.DataGridView
End Class
