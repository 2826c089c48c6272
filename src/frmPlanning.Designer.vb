<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlanning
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
        Me.panSinistra = New System.Windows.Forms.Panel()
        Me.calGiorno = New System.Windows.Forms.MonthCalendar()
        Me.lblFiltroRisorsa = New System.Windows.Forms.Label()
        Me.cmbFiltroRisorsa = New System.Windows.Forms.ComboBox()
        Me.opzGiorno = New System.Windows.Forms.RadioButton()
        Me.opzSettimana = New System.Windows.Forms.RadioButton()
        Me.opzMese = New System.Windows.Forms.RadioButton()
        Me.btnRisorse = New System.Windows.Forms.Button()
        Me.lblPeriodo = New System.Windows.Forms.Label()
        Me.panDettaglio = New System.Windows.Forms.Panel()
        Me.lblData = New System.Windows.Forms.Label()
        Me.dteData = New System.Windows.Forms.DateTimePicker()
        Me.lblOraInizio = New System.Windows.Forms.Label()
        Me.dtpOraInizio = New System.Windows.Forms.DateTimePicker()
        Me.lblOraFine = New System.Windows.Forms.Label()
        Me.dtpOraFine = New System.Windows.Forms.DateTimePicker()
        Me.lblRisorsa = New System.Windows.Forms.Label()
        Me.cmbRisorsa = New System.Windows.Forms.ComboBox()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.cmbCliente = New System.Windows.Forms.ComboBox()
        Me.lblAttivita = New System.Windows.Forms.Label()
        Me.cmbAttivita = New System.Windows.Forms.ComboBox()
        Me.lblDescrizione = New System.Windows.Forms.Label()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.dgPlanning = New System.Windows.Forms.DataGridView()
        CType(Me.dgPlanning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSinistra.SuspendLayout()
        Me.panDettaglio.SuspendLayout()
        Me.SuspendLayout()
        '
        'panSinistra
        '
        Me.panSinistra.Controls.Add(Me.lblPeriodo)
        Me.panSinistra.Controls.Add(Me.btnRisorse)
        Me.panSinistra.Controls.Add(Me.opzMese)
        Me.panSinistra.Controls.Add(Me.opzSettimana)
        Me.panSinistra.Controls.Add(Me.opzGiorno)
        Me.panSinistra.Controls.Add(Me.cmbFiltroRisorsa)
        Me.panSinistra.Controls.Add(Me.lblFiltroRisorsa)
        Me.panSinistra.Controls.Add(Me.calGiorno)
        Me.panSinistra.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panSinistra.Dock = System.Windows.Forms.DockStyle.Left
        Me.panSinistra.Location = New System.Drawing.Point(0, 0)
        Me.panSinistra.Name = "panSinistra"
        Me.panSinistra.Size = New System.Drawing.Size(250, 500)
        Me.panSinistra.TabIndex = 0
        '
        'calGiorno
        '
        Me.calGiorno.Location = New System.Drawing.Point(10, 10)
        Me.calGiorno.Name = "calGiorno"
        Me.calGiorno.Size = New System.Drawing.Size(230, 162)
        Me.calGiorno.TabIndex = 1
        Me.calGiorno.MaxSelectionCount = 1
        '
        'lblFiltroRisorsa
        '
        Me.lblFiltroRisorsa.Location = New System.Drawing.Point(10, 190)
        Me.lblFiltroRisorsa.Name = "lblFiltroRisorsa"
        Me.lblFiltroRisorsa.AutoSize = True
        Me.lblFiltroRisorsa.Text = "Risorsa:"
        '
        'cmbFiltroRisorsa
        '
        Me.cmbFiltroRisorsa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroRisorsa.Location = New System.Drawing.Point(10, 208)
        Me.cmbFiltroRisorsa.Name = "cmbFiltroRisorsa"
        Me.cmbFiltroRisorsa.Size = New System.Drawing.Size(230, 21)
        Me.cmbFiltroRisorsa.TabIndex = 2
        '
        'opzGiorno
        '
        Me.opzGiorno.Location = New System.Drawing.Point(10, 240)
        Me.opzGiorno.Name = "opzGiorno"
        Me.opzGiorno.Size = New System.Drawing.Size(70, 20)
        Me.opzGiorno.TabIndex = 3
        Me.opzGiorno.Text = "Giorno"
        '
        'opzSettimana
        '
        Me.opzSettimana.Location = New System.Drawing.Point(80, 240)
        Me.opzSettimana.Name = "opzSettimana"
        Me.opzSettimana.Size = New System.Drawing.Size(85, 20)
        Me.opzSettimana.TabIndex = 4
        Me.opzSettimana.Text = "Settimana"
        Me.opzSettimana.Checked = True
        '
        'opzMese
        '
        Me.opzMese.Location = New System.Drawing.Point(170, 240)
        Me.opzMese.Name = "opzMese"
        Me.opzMese.Size = New System.Drawing.Size(70, 20)
        Me.opzMese.TabIndex = 5
        Me.opzMese.Text = "Mese"
        '
        'btnRisorse
        '
        Me.btnRisorse.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRisorse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRisorse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRisorse.Location = New System.Drawing.Point(10, 272)
        Me.btnRisorse.Name = "btnRisorse"
        Me.btnRisorse.Size = New System.Drawing.Size(230, 30)
        Me.btnRisorse.TabIndex = 6
        Me.btnRisorse.Text = "Risorse..."
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPeriodo.Location = New System.Drawing.Point(10, 315)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(230, 40)
        '
        'panDettaglio
        '
        Me.panDettaglio.Controls.Add(Me.btnChiudi)
        Me.panDettaglio.Controls.Add(Me.btnElimina)
        Me.panDettaglio.Controls.Add(Me.btnSalva)
        Me.panDettaglio.Controls.Add(Me.btnNuovo)
        Me.panDettaglio.Controls.Add(Me.txtNote)
        Me.panDettaglio.Controls.Add(Me.lblNote)
        Me.panDettaglio.Controls.Add(Me.txtDescrizione)
        Me.panDettaglio.Controls.Add(Me.lblDescrizione)
        Me.panDettaglio.Controls.Add(Me.cmbAttivita)
        Me.panDettaglio.Controls.Add(Me.lblAttivita)
        Me.panDettaglio.Controls.Add(Me.cmbCliente)
        Me.panDettaglio.Controls.Add(Me.lblCliente)
        Me.panDettaglio.Controls.Add(Me.cmbRisorsa)
        Me.panDettaglio.Controls.Add(Me.lblRisorsa)
        Me.panDettaglio.Controls.Add(Me.dtpOraFine)
        Me.panDettaglio.Controls.Add(Me.lblOraFine)
        Me.panDettaglio.Controls.Add(Me.dtpOraInizio)
        Me.panDettaglio.Controls.Add(Me.lblOraInizio)
        Me.panDettaglio.Controls.Add(Me.dteData)
        Me.panDettaglio.Controls.Add(Me.lblData)
        Me.panDettaglio.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panDettaglio.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panDettaglio.Location = New System.Drawing.Point(250, 500)
        Me.panDettaglio.Name = "panDettaglio"
        Me.panDettaglio.Size = New System.Drawing.Size(750, 150)
        Me.panDettaglio.TabIndex = 7
        '
        'lblData
        '
        Me.lblData.Location = New System.Drawing.Point(10, 13)
        Me.lblData.Name = "lblData"
        Me.lblData.AutoSize = True
        Me.lblData.Text = "Data:"
        '
        'dteData
        '
        Me.dteData.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteData.Location = New System.Drawing.Point(90, 10)
        Me.dteData.Name = "dteData"
        Me.dteData.Size = New System.Drawing.Size(110, 21)
        Me.dteData.TabIndex = 8
        '
        'lblOraInizio
        '
        Me.lblOraInizio.Location = New System.Drawing.Point(215, 13)
        Me.lblOraInizio.Name = "lblOraInizio"
        Me.lblOraInizio.AutoSize = True
        Me.lblOraInizio.Text = "Dalle"
        '
        'dtpOraInizio
        '
        Me.dtpOraInizio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpOraInizio.Location = New System.Drawing.Point(255, 10)
        Me.dtpOraInizio.Name = "dtpOraInizio"
        Me.dtpOraInizio.Size = New System.Drawing.Size(75, 21)
        Me.dtpOraInizio.TabIndex = 9
        Me.dtpOraInizio.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOraInizio.CustomFormat = "HH:mm"
        Me.dtpOraInizio.ShowUpDown = True
        '
        'lblOraFine
        '
        Me.lblOraFine.Location = New System.Drawing.Point(340, 13)
        Me.lblOraFine.Name = "lblOraFine"
        Me.lblOraFine.AutoSize = True
        Me.lblOraFine.Text = "alle"
        '
        'dtpOraFine
        '
        Me.dtpOraFine.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpOraFine.Location = New System.Drawing.Point(375, 10)
        Me.dtpOraFine.Name = "dtpOraFine"
        Me.dtpOraFine.Size = New System.Drawing.Size(75, 21)
        Me.dtpOraFine.TabIndex = 10
        Me.dtpOraFine.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOraFine.CustomFormat = "HH:mm"
        Me.dtpOraFine.ShowUpDown = True
        '
        'lblRisorsa
        '
        Me.lblRisorsa.Location = New System.Drawing.Point(10, 43)
        Me.lblRisorsa.Name = "lblRisorsa"
        Me.lblRisorsa.AutoSize = True
        Me.lblRisorsa.Text = "Risorsa:"
        '
        'cmbRisorsa
        '
        Me.cmbRisorsa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRisorsa.Location = New System.Drawing.Point(90, 40)
        Me.cmbRisorsa.Name = "cmbRisorsa"
        Me.cmbRisorsa.Size = New System.Drawing.Size(250, 21)
        Me.cmbRisorsa.TabIndex = 11
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(355, 43)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.AutoSize = True
        Me.lblCliente.Text = "Cliente:"
        '
        'cmbCliente
        '
        Me.cmbCliente.Location = New System.Drawing.Point(420, 40)
        Me.cmbCliente.Name = "cmbCliente"
        Me.cmbCliente.Size = New System.Drawing.Size(300, 21)
        Me.cmbCliente.TabIndex = 12
        '
        'lblAttivita
        '
        Me.lblAttivita.Location = New System.Drawing.Point(10, 73)
        Me.lblAttivita.Name = "lblAttivita"
        Me.lblAttivita.AutoSize = True
        Me.lblAttivita.Text = "Attività:"
        '
        'cmbAttivita
        '
        Me.cmbAttivita.Location = New System.Drawing.Point(90, 70)
        Me.cmbAttivita.Name = "cmbAttivita"
        Me.cmbAttivita.Size = New System.Drawing.Size(250, 21)
        Me.cmbAttivita.TabIndex = 13
        '
        'lblDescrizione
        '
        Me.lblDescrizione.Location = New System.Drawing.Point(355, 73)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.AutoSize = True
        Me.lblDescrizione.Text = "Da svolgere:"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(420, 70)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(300, 21)
        Me.txtDescrizione.TabIndex = 14
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(10, 103)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.AutoSize = True
        Me.lblNote.Text = "Note:"
        '
        'txtNote
        '
        Me.txtNote.Multiline = True
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Location = New System.Drawing.Point(90, 100)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(630, 40)
        Me.txtNote.TabIndex = 15
        '
        'btnNuovo
        '
        Me.btnNuovo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovo.Location = New System.Drawing.Point(735, 8)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 30)
        Me.btnNuovo.TabIndex = 16
        Me.btnNuovo.Text = "Nuovo"
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalva.Location = New System.Drawing.Point(735, 42)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(110, 30)
        Me.btnSalva.TabIndex = 17
        Me.btnSalva.Text = "Salva"
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.Location = New System.Drawing.Point(735, 76)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(110, 30)
        Me.btnElimina.TabIndex = 18
        Me.btnElimina.Text = "Elimina"
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Location = New System.Drawing.Point(735, 110)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 30)
        Me.btnChiudi.TabIndex = 19
        Me.btnChiudi.Text = "Chiudi"
        '
        'dgPlanning
        '
        Me.dgPlanning.AllowUserToAddRows = False
        Me.dgPlanning.AllowUserToDeleteRows = False
        Me.dgPlanning.ReadOnly = True
        Me.dgPlanning.RowHeadersVisible = False
        Me.dgPlanning.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPlanning.MultiSelect = False
        Me.dgPlanning.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgPlanning.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPlanning.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgPlanning.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgPlanning.Location = New System.Drawing.Point(250, 0)
        Me.dgPlanning.Name = "dgPlanning"
        Me.dgPlanning.Size = New System.Drawing.Size(750, 500)
        Me.dgPlanning.TabIndex = 20
        '
        'frmPlanning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.dgPlanning)
        Me.Controls.Add(Me.panDettaglio)
        Me.Controls.Add(Me.panSinistra)
        Me.CancelButton = Me.btnChiudi
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MinimumSize = New System.Drawing.Size(950, 550)
        Me.Name = "frmPlanning"
        Me.Text = "Planning appuntamenti"
        CType(Me.dgPlanning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSinistra.ResumeLayout(False)
        Me.panSinistra.PerformLayout()
        Me.panDettaglio.ResumeLayout(False)
        Me.panDettaglio.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panSinistra As System.Windows.Forms.Panel
    Friend WithEvents calGiorno As System.Windows.Forms.MonthCalendar
    Friend WithEvents lblFiltroRisorsa As System.Windows.Forms.Label
    Friend WithEvents cmbFiltroRisorsa As System.Windows.Forms.ComboBox
    Friend WithEvents opzGiorno As System.Windows.Forms.RadioButton
    Friend WithEvents opzSettimana As System.Windows.Forms.RadioButton
    Friend WithEvents opzMese As System.Windows.Forms.RadioButton
    Friend WithEvents btnRisorse As System.Windows.Forms.Button
    Friend WithEvents lblPeriodo As System.Windows.Forms.Label
    Friend WithEvents panDettaglio As System.Windows.Forms.Panel
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents dteData As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblOraInizio As System.Windows.Forms.Label
    Friend WithEvents dtpOraInizio As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblOraFine As System.Windows.Forms.Label
    Friend WithEvents dtpOraFine As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblRisorsa As System.Windows.Forms.Label
    Friend WithEvents cmbRisorsa As System.Windows.Forms.ComboBox
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents cmbCliente As System.Windows.Forms.ComboBox
    Friend WithEvents lblAttivita As System.Windows.Forms.Label
    Friend WithEvents cmbAttivita As System.Windows.Forms.ComboBox
    Friend WithEvents lblDescrizione As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents dgPlanning As System.Windows.Forms.DataGridView
End Class
