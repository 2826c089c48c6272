<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrimaNotaContabile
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
        Me.lblPeriodo = New System.Windows.Forms.Label()
        Me.opzMeseCorrente = New System.Windows.Forms.RadioButton()
        Me.opzAnno = New System.Windows.Forms.RadioButton()
        Me.cmbAnno = New System.Windows.Forms.ComboBox()
        Me.opzDate = New System.Windows.Forms.RadioButton()
        Me.dteDataInizio = New System.Windows.Forms.DateTimePicker()
        Me.lblAl = New System.Windows.Forms.Label()
        Me.dteDataFine = New System.Windows.Forms.DateTimePicker()
        Me.lblCassaBanca = New System.Windows.Forms.Label()
        Me.cmbCassaBanca = New System.Windows.Forms.ComboBox()
        Me.lblCerca = New System.Windows.Forms.Label()
        Me.txtCerca = New System.Windows.Forms.TextBox()
        Me.panTotali = New System.Windows.Forms.Panel()
        Me.lblSaldoInizialeT = New System.Windows.Forms.Label()
        Me.lblSaldoIniziale = New System.Windows.Forms.Label()
        Me.lblTotEntrateT = New System.Windows.Forms.Label()
        Me.lblTotEntrate = New System.Windows.Forms.Label()
        Me.lblTotUsciteT = New System.Windows.Forms.Label()
        Me.lblTotUscite = New System.Windows.Forms.Label()
        Me.lblSaldoT = New System.Windows.Forms.Label()
        Me.lblSaldo = New System.Windows.Forms.Label()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnGiroconto = New System.Windows.Forms.Button()
        Me.btnModifica = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnEsporta = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.dgPrimaNota = New System.Windows.Forms.DataGridView()
        CType(Me.dgPrimaNota, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFiltri.SuspendLayout()
        Me.panTotali.SuspendLayout()
        Me.SuspendLayout()
        '
        'panFiltri
        '
        Me.panFiltri.Controls.Add(Me.txtCerca)
        Me.panFiltri.Controls.Add(Me.lblCerca)
        Me.panFiltri.Controls.Add(Me.cmbCassaBanca)
        Me.panFiltri.Controls.Add(Me.lblCassaBanca)
        Me.panFiltri.Controls.Add(Me.dteDataFine)
        Me.panFiltri.Controls.Add(Me.lblAl)
        Me.panFiltri.Controls.Add(Me.dteDataInizio)
        Me.panFiltri.Controls.Add(Me.opzDate)
        Me.panFiltri.Controls.Add(Me.cmbAnno)
        Me.panFiltri.Controls.Add(Me.opzAnno)
        Me.panFiltri.Controls.Add(Me.opzMeseCorrente)
        Me.panFiltri.Controls.Add(Me.lblPeriodo)
        Me.panFiltri.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panFiltri.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFiltri.Location = New System.Drawing.Point(0, 0)
        Me.panFiltri.Name = "panFiltri"
        Me.panFiltri.Size = New System.Drawing.Size(1000, 72)
        Me.panFiltri.TabIndex = 0
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(10, 13)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.AutoSize = True
        Me.lblPeriodo.Text = "Periodo:"
        '
        'opzMeseCorrente
        '
        Me.opzMeseCorrente.Location = New System.Drawing.Point(70, 10)
        Me.opzMeseCorrente.Name = "opzMeseCorrente"
        Me.opzMeseCorrente.Size = New System.Drawing.Size(110, 20)
        Me.opzMeseCorrente.TabIndex = 1
        Me.opzMeseCorrente.Text = "Mese corrente"
        Me.opzMeseCorrente.Checked = True
        '
        'opzAnno
        '
        Me.opzAnno.Location = New System.Drawing.Point(185, 10)
        Me.opzAnno.Name = "opzAnno"
        Me.opzAnno.Size = New System.Drawing.Size(55, 20)
        Me.opzAnno.TabIndex = 2
        Me.opzAnno.Text = "Anno"
        '
        'cmbAnno
        '
        Me.cmbAnno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnno.Location = New System.Drawing.Point(242, 9)
        Me.cmbAnno.Name = "cmbAnno"
        Me.cmbAnno.Size = New System.Drawing.Size(70, 21)
        Me.cmbAnno.TabIndex = 3
        '
        'opzDate
        '
        Me.opzDate.Location = New System.Drawing.Point(325, 10)
        Me.opzDate.Name = "opzDate"
        Me.opzDate.Size = New System.Drawing.Size(45, 20)
        Me.opzDate.TabIndex = 4
        Me.opzDate.Text = "Dal"
        '
        'dteDataInizio
        '
        Me.dteDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDataInizio.Location = New System.Drawing.Point(372, 9)
        Me.dteDataInizio.Name = "dteDataInizio"
        Me.dteDataInizio.Size = New System.Drawing.Size(100, 21)
        Me.dteDataInizio.TabIndex = 5
        '
        'lblAl
        '
        Me.lblAl.Location = New System.Drawing.Point(478, 13)
        Me.lblAl.Name = "lblAl"
        Me.lblAl.AutoSize = True
        Me.lblAl.Text = "al"
        '
        'dteDataFine
        '
        Me.dteDataFine.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDataFine.Location = New System.Drawing.Point(498, 9)
        Me.dteDataFine.Name = "dteDataFine"
        Me.dteDataFine.Size = New System.Drawing.Size(100, 21)
        Me.dteDataFine.TabIndex = 6
        '
        'lblCassaBanca
        '
        Me.lblCassaBanca.Location = New System.Drawing.Point(10, 43)
        Me.lblCassaBanca.Name = "lblCassaBanca"
        Me.lblCassaBanca.AutoSize = True
        Me.lblCassaBanca.Text = "Cassa / banca:"
        '
        'cmbCassaBanca
        '
        Me.cmbCassaBanca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCassaBanca.Location = New System.Drawing.Point(100, 40)
        Me.cmbCassaBanca.Name = "cmbCassaBanca"
        Me.cmbCassaBanca.Size = New System.Drawing.Size(240, 21)
        Me.cmbCassaBanca.TabIndex = 7
        '
        'lblCerca
        '
        Me.lblCerca.Location = New System.Drawing.Point(355, 43)
        Me.lblCerca.Name = "lblCerca"
        Me.lblCerca.AutoSize = True
        Me.lblCerca.Text = "Cerca:"
        '
        'txtCerca
        '
        Me.txtCerca.Location = New System.Drawing.Point(400, 40)
        Me.txtCerca.Name = "txtCerca"
        Me.txtCerca.Size = New System.Drawing.Size(198, 21)
        Me.txtCerca.TabIndex = 8
        '
        'panTotali
        '
        Me.panTotali.Controls.Add(Me.btnChiudi)
        Me.panTotali.Controls.Add(Me.btnEsporta)
        Me.panTotali.Controls.Add(Me.btnElimina)
        Me.panTotali.Controls.Add(Me.btnModifica)
        Me.panTotali.Controls.Add(Me.btnGiroconto)
        Me.panTotali.Controls.Add(Me.btnNuovo)
        Me.panTotali.Controls.Add(Me.lblSaldo)
        Me.panTotali.Controls.Add(Me.lblSaldoT)
        Me.panTotali.Controls.Add(Me.lblTotUscite)
        Me.panTotali.Controls.Add(Me.lblTotUsciteT)
        Me.panTotali.Controls.Add(Me.lblTotEntrate)
        Me.panTotali.Controls.Add(Me.lblTotEntrateT)
        Me.panTotali.Controls.Add(Me.lblSaldoIniziale)
        Me.panTotali.Controls.Add(Me.lblSaldoInizialeT)
        Me.panTotali.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panTotali.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panTotali.Location = New System.Drawing.Point(0, 560)
        Me.panTotali.Name = "panTotali"
        Me.panTotali.Size = New System.Drawing.Size(1000, 80)
        Me.panTotali.TabIndex = 9
        '
        'lblSaldoInizialeT
        '
        Me.lblSaldoInizialeT.Location = New System.Drawing.Point(10, 10)
        Me.lblSaldoInizialeT.Name = "lblSaldoInizialeT"
        Me.lblSaldoInizialeT.AutoSize = True
        Me.lblSaldoInizialeT.Text = "Saldo iniziale:"
        '
        'lblSaldoIniziale
        '
        Me.lblSaldoIniziale.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblSaldoIniziale.Location = New System.Drawing.Point(95, 10)
        Me.lblSaldoIniziale.Name = "lblSaldoIniziale"
        Me.lblSaldoIniziale.Size = New System.Drawing.Size(130, 15)
        '
        'lblTotEntrateT
        '
        Me.lblTotEntrateT.Location = New System.Drawing.Point(245, 10)
        Me.lblTotEntrateT.Name = "lblTotEntrateT"
        Me.lblTotEntrateT.AutoSize = True
        Me.lblTotEntrateT.Text = "Totale entrate:"
        '
        'lblTotEntrate
        '
        Me.lblTotEntrate.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblTotEntrate.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTotEntrate.Location = New System.Drawing.Point(330, 10)
        Me.lblTotEntrate.Name = "lblTotEntrate"
        Me.lblTotEntrate.Size = New System.Drawing.Size(130, 15)
        '
        'lblTotUsciteT
        '
        Me.lblTotUsciteT.Location = New System.Drawing.Point(480, 10)
        Me.lblTotUsciteT.Name = "lblTotUsciteT"
        Me.lblTotUsciteT.AutoSize = True
        Me.lblTotUsciteT.Text = "Totale uscite:"
        '
        'lblTotUscite
        '
        Me.lblTotUscite.ForeColor = System.Drawing.Color.DarkRed
        Me.lblTotUscite.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTotUscite.Location = New System.Drawing.Point(565, 10)
        Me.lblTotUscite.Name = "lblTotUscite"
        Me.lblTotUscite.Size = New System.Drawing.Size(130, 15)
        '
        'lblSaldoT
        '
        Me.lblSaldoT.Location = New System.Drawing.Point(715, 10)
        Me.lblSaldoT.Name = "lblSaldoT"
        Me.lblSaldoT.AutoSize = True
        Me.lblSaldoT.Text = "Saldo finale:"
        '
        'lblSaldo
        '
        Me.lblSaldo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSaldo.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblSaldo.Location = New System.Drawing.Point(790, 8)
        Me.lblSaldo.Name = "lblSaldo"
        Me.lblSaldo.Size = New System.Drawing.Size(150, 18)
        '
        'btnNuovo
        '
        Me.btnNuovo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovo.Location = New System.Drawing.Point(10, 38)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 32)
        Me.btnNuovo.TabIndex = 10
        Me.btnNuovo.Text = "Nuova scrittura"
        '
        'btnGiroconto
        '
        Me.btnGiroconto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnGiroconto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGiroconto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGiroconto.Location = New System.Drawing.Point(125, 38)
        Me.btnGiroconto.Name = "btnGiroconto"
        Me.btnGiroconto.Size = New System.Drawing.Size(110, 32)
        Me.btnGiroconto.TabIndex = 11
        Me.btnGiroconto.Text = "Giroconto"
        '
        'btnModifica
        '
        Me.btnModifica.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModifica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModifica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModifica.Location = New System.Drawing.Point(240, 38)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(110, 32)
        Me.btnModifica.TabIndex = 12
        Me.btnModifica.Text = "Dettaglio"
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.Location = New System.Drawing.Point(355, 38)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(110, 32)
        Me.btnElimina.TabIndex = 13
        Me.btnElimina.Text = "Elimina"
        '
        'btnEsporta
        '
        Me.btnEsporta.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEsporta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEsporta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEsporta.Location = New System.Drawing.Point(470, 38)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.Size = New System.Drawing.Size(110, 32)
        Me.btnEsporta.TabIndex = 14
        Me.btnEsporta.Text = "Esporta"
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.Location = New System.Drawing.Point(880, 38)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 32)
        Me.btnChiudi.TabIndex = 15
        Me.btnChiudi.Text = "Chiudi"
        '
        'dgPrimaNota
        '
        Me.dgPrimaNota.AllowUserToAddRows = False
        Me.dgPrimaNota.AllowUserToDeleteRows = False
        Me.dgPrimaNota.ReadOnly = True
        Me.dgPrimaNota.RowHeadersVisible = False
        Me.dgPrimaNota.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPrimaNota.MultiSelect = True
        Me.dgPrimaNota.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgPrimaNota.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPrimaNota.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgPrimaNota.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgPrimaNota.Location = New System.Drawing.Point(0, 72)
        Me.dgPrimaNota.Name = "dgPrimaNota"
        Me.dgPrimaNota.Size = New System.Drawing.Size(1000, 488)
        Me.dgPrimaNota.TabIndex = 16
        '
        'PrimaNotaContabile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.dgPrimaNota)
        Me.Controls.Add(Me.panTotali)
        Me.Controls.Add(Me.panFiltri)
        Me.CancelButton = Me.btnChiudi
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MinimumSize = New System.Drawing.Size(900, 500)
        Me.Name = "PrimaNotaContabile"
        Me.Text = "Prima Nota Contabile"
        CType(Me.dgPrimaNota, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFiltri.ResumeLayout(False)
        Me.panFiltri.PerformLayout()
        Me.panTotali.ResumeLayout(False)
        Me.panTotali.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panFiltri As System.Windows.Forms.Panel
    Friend WithEvents lblPeriodo As System.Windows.Forms.Label
    Friend WithEvents opzMeseCorrente As System.Windows.Forms.RadioButton
    Friend WithEvents opzAnno As System.Windows.Forms.RadioButton
    Friend WithEvents cmbAnno As System.Windows.Forms.ComboBox
    Friend WithEvents opzDate As System.Windows.Forms.RadioButton
    Friend WithEvents dteDataInizio As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAl As System.Windows.Forms.Label
    Friend WithEvents dteDataFine As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCassaBanca As System.Windows.Forms.Label
    Friend WithEvents cmbCassaBanca As System.Windows.Forms.ComboBox
    Friend WithEvents lblCerca As System.Windows.Forms.Label
    Friend WithEvents txtCerca As System.Windows.Forms.TextBox
    Friend WithEvents panTotali As System.Windows.Forms.Panel
    Friend WithEvents lblSaldoInizialeT As System.Windows.Forms.Label
    Friend WithEvents lblSaldoIniziale As System.Windows.Forms.Label
    Friend WithEvents lblTotEntrateT As System.Windows.Forms.Label
    Friend WithEvents lblTotEntrate As System.Windows.Forms.Label
    Friend WithEvents lblTotUsciteT As System.Windows.Forms.Label
    Friend WithEvents lblTotUscite As System.Windows.Forms.Label
    Friend WithEvents lblSaldoT As System.Windows.Forms.Label
    Friend WithEvents lblSaldo As System.Windows.Forms.Label
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnGiroconto As System.Windows.Forms.Button
    Friend WithEvents btnModifica As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnEsporta As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents dgPrimaNota As System.Windows.Forms.DataGridView
End Class
