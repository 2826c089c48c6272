<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrimaNotaIVA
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
        Me.opzGiornoCorr = New System.Windows.Forms.RadioButton()
        Me.opzMeseCorr = New System.Windows.Forms.RadioButton()
        Me.opzAnno = New System.Windows.Forms.RadioButton()
        Me.cmbAnno = New System.Windows.Forms.ComboBox()
        Me.opzDate = New System.Windows.Forms.RadioButton()
        Me.dteDataInizio = New System.Windows.Forms.DateTimePicker()
        Me.lblAl = New System.Windows.Forms.Label()
        Me.dteDataFine = New System.Windows.Forms.DateTimePicker()
        Me.lblNumSec = New System.Windows.Forms.Label()
        Me.cmbNumSec = New System.Windows.Forms.ComboBox()
        Me.panTotali = New System.Windows.Forms.Panel()
        Me.lblVenditeT = New System.Windows.Forms.Label()
        Me.lblImponibileVendite = New System.Windows.Forms.Label()
        Me.lblIvaVenditeT = New System.Windows.Forms.Label()
        Me.lblIvaVendite = New System.Windows.Forms.Label()
        Me.lblAcquistiT = New System.Windows.Forms.Label()
        Me.lblImponibileAcquisti = New System.Windows.Forms.Label()
        Me.lblIvaAcquistiT = New System.Windows.Forms.Label()
        Me.lblIvaAcquisti = New System.Windows.Forms.Label()
        Me.lblIvaSospesaT = New System.Windows.Forms.Label()
        Me.lblIvaSospesa = New System.Windows.Forms.Label()
        Me.lblSaldoIvaT = New System.Windows.Forms.Label()
        Me.lblSaldoIva = New System.Windows.Forms.Label()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.dgPrimaNotaIva = New System.Windows.Forms.DataGridView()
        CType(Me.dgPrimaNotaIva, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFiltri.SuspendLayout()
        Me.panTotali.SuspendLayout()
        Me.SuspendLayout()
        '
        'panFiltri
        '
        Me.panFiltri.Controls.Add(Me.cmbNumSec)
        Me.panFiltri.Controls.Add(Me.lblNumSec)
        Me.panFiltri.Controls.Add(Me.dteDataFine)
        Me.panFiltri.Controls.Add(Me.lblAl)
        Me.panFiltri.Controls.Add(Me.dteDataInizio)
        Me.panFiltri.Controls.Add(Me.opzDate)
        Me.panFiltri.Controls.Add(Me.cmbAnno)
        Me.panFiltri.Controls.Add(Me.opzAnno)
        Me.panFiltri.Controls.Add(Me.opzMeseCorr)
        Me.panFiltri.Controls.Add(Me.opzGiornoCorr)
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
        'opzGiornoCorr
        '
        Me.opzGiornoCorr.Location = New System.Drawing.Point(70, 10)
        Me.opzGiornoCorr.Name = "opzGiornoCorr"
        Me.opzGiornoCorr.Size = New System.Drawing.Size(55, 20)
        Me.opzGiornoCorr.TabIndex = 1
        Me.opzGiornoCorr.Text = "Oggi"
        '
        'opzMeseCorr
        '
        Me.opzMeseCorr.Location = New System.Drawing.Point(130, 10)
        Me.opzMeseCorr.Name = "opzMeseCorr"
        Me.opzMeseCorr.Size = New System.Drawing.Size(105, 20)
        Me.opzMeseCorr.TabIndex = 2
        Me.opzMeseCorr.Text = "Mese corrente"
        Me.opzMeseCorr.Checked = True
        '
        'opzAnno
        '
        Me.opzAnno.Location = New System.Drawing.Point(240, 10)
        Me.opzAnno.Name = "opzAnno"
        Me.opzAnno.Size = New System.Drawing.Size(55, 20)
        Me.opzAnno.TabIndex = 3
        Me.opzAnno.Text = "Anno"
        '
        'cmbAnno
        '
        Me.cmbAnno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnno.Location = New System.Drawing.Point(297, 9)
        Me.cmbAnno.Name = "cmbAnno"
        Me.cmbAnno.Size = New System.Drawing.Size(70, 21)
        Me.cmbAnno.TabIndex = 4
        '
        'opzDate
        '
        Me.opzDate.Location = New System.Drawing.Point(380, 10)
        Me.opzDate.Name = "opzDate"
        Me.opzDate.Size = New System.Drawing.Size(45, 20)
        Me.opzDate.TabIndex = 5
        Me.opzDate.Text = "Dal"
        '
        'dteDataInizio
        '
        Me.dteDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDataInizio.Location = New System.Drawing.Point(427, 9)
        Me.dteDataInizio.Name = "dteDataInizio"
        Me.dteDataInizio.Size = New System.Drawing.Size(100, 21)
        Me.dteDataInizio.TabIndex = 6
        '
        'lblAl
        '
        Me.lblAl.Location = New System.Drawing.Point(533, 13)
        Me.lblAl.Name = "lblAl"
        Me.lblAl.AutoSize = True
        Me.lblAl.Text = "al"
        '
        'dteDataFine
        '
        Me.dteDataFine.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDataFine.Location = New System.Drawing.Point(553, 9)
        Me.dteDataFine.Name = "dteDataFine"
        Me.dteDataFine.Size = New System.Drawing.Size(100, 21)
        Me.dteDataFine.TabIndex = 7
        '
        'lblNumSec
        '
        Me.lblNumSec.Location = New System.Drawing.Point(10, 43)
        Me.lblNumSec.Name = "lblNumSec"
        Me.lblNumSec.AutoSize = True
        Me.lblNumSec.Text = "Numerazione:"
        '
        'cmbNumSec
        '
        Me.cmbNumSec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumSec.Location = New System.Drawing.Point(100, 40)
        Me.cmbNumSec.Name = "cmbNumSec"
        Me.cmbNumSec.Size = New System.Drawing.Size(200, 21)
        Me.cmbNumSec.TabIndex = 8
        '
        'panTotali
        '
        Me.panTotali.Controls.Add(Me.btnChiudi)
        Me.panTotali.Controls.Add(Me.lblSaldoIva)
        Me.panTotali.Controls.Add(Me.lblSaldoIvaT)
        Me.panTotali.Controls.Add(Me.lblIvaSospesa)
        Me.panTotali.Controls.Add(Me.lblIvaSospesaT)
        Me.panTotali.Controls.Add(Me.lblIvaAcquisti)
        Me.panTotali.Controls.Add(Me.lblIvaAcquistiT)
        Me.panTotali.Controls.Add(Me.lblImponibileAcquisti)
        Me.panTotali.Controls.Add(Me.lblAcquistiT)
        Me.panTotali.Controls.Add(Me.lblIvaVendite)
        Me.panTotali.Controls.Add(Me.lblIvaVenditeT)
        Me.panTotali.Controls.Add(Me.lblImponibileVendite)
        Me.panTotali.Controls.Add(Me.lblVenditeT)
        Me.panTotali.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panTotali.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panTotali.Location = New System.Drawing.Point(0, 540)
        Me.panTotali.Name = "panTotali"
        Me.panTotali.Size = New System.Drawing.Size(1000, 100)
        Me.panTotali.TabIndex = 9
        '
        'lblVenditeT
        '
        Me.lblVenditeT.Location = New System.Drawing.Point(10, 10)
        Me.lblVenditeT.Name = "lblVenditeT"
        Me.lblVenditeT.AutoSize = True
        Me.lblVenditeT.Text = "Vendite - imponibile:"
        '
        'lblImponibileVendite
        '
        Me.lblImponibileVendite.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblImponibileVendite.Location = New System.Drawing.Point(150, 10)
        Me.lblImponibileVendite.Name = "lblImponibileVendite"
        Me.lblImponibileVendite.Size = New System.Drawing.Size(120, 15)
        '
        'lblIvaVenditeT
        '
        Me.lblIvaVenditeT.Location = New System.Drawing.Point(300, 10)
        Me.lblIvaVenditeT.Name = "lblIvaVenditeT"
        Me.lblIvaVenditeT.AutoSize = True
        Me.lblIvaVenditeT.Text = "IVA a debito:"
        '
        'lblIvaVendite
        '
        Me.lblIvaVendite.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblIvaVendite.Location = New System.Drawing.Point(400, 10)
        Me.lblIvaVendite.Name = "lblIvaVendite"
        Me.lblIvaVendite.Size = New System.Drawing.Size(120, 15)
        '
        'lblAcquistiT
        '
        Me.lblAcquistiT.Location = New System.Drawing.Point(10, 33)
        Me.lblAcquistiT.Name = "lblAcquistiT"
        Me.lblAcquistiT.AutoSize = True
        Me.lblAcquistiT.Text = "Acquisti - imponibile:"
        '
        'lblImponibileAcquisti
        '
        Me.lblImponibileAcquisti.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblImponibileAcquisti.Location = New System.Drawing.Point(150, 33)
        Me.lblImponibileAcquisti.Name = "lblImponibileAcquisti"
        Me.lblImponibileAcquisti.Size = New System.Drawing.Size(120, 15)
        '
        'lblIvaAcquistiT
        '
        Me.lblIvaAcquistiT.Location = New System.Drawing.Point(300, 33)
        Me.lblIvaAcquistiT.Name = "lblIvaAcquistiT"
        Me.lblIvaAcquistiT.AutoSize = True
        Me.lblIvaAcquistiT.Text = "IVA a credito:"
        '
        'lblIvaAcquisti
        '
        Me.lblIvaAcquisti.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblIvaAcquisti.Location = New System.Drawing.Point(400, 33)
        Me.lblIvaAcquisti.Name = "lblIvaAcquisti"
        Me.lblIvaAcquisti.Size = New System.Drawing.Size(120, 15)
        '
        'lblIvaSospesaT
        '
        Me.lblIvaSospesaT.Location = New System.Drawing.Point(10, 56)
        Me.lblIvaSospesaT.Name = "lblIvaSospesaT"
        Me.lblIvaSospesaT.AutoSize = True
        Me.lblIvaSospesaT.Text = "IVA sospesa (esclusa):"
        '
        'lblIvaSospesa
        '
        Me.lblIvaSospesa.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblIvaSospesa.Location = New System.Drawing.Point(150, 56)
        Me.lblIvaSospesa.Name = "lblIvaSospesa"
        Me.lblIvaSospesa.Size = New System.Drawing.Size(120, 15)
        '
        'lblSaldoIvaT
        '
        Me.lblSaldoIvaT.Location = New System.Drawing.Point(300, 56)
        Me.lblSaldoIvaT.Name = "lblSaldoIvaT"
        Me.lblSaldoIvaT.AutoSize = True
        Me.lblSaldoIvaT.Text = "IVA da versare:"
        '
        'lblSaldoIva
        '
        Me.lblSaldoIva.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSaldoIva.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblSaldoIva.Location = New System.Drawing.Point(400, 54)
        Me.lblSaldoIva.Name = "lblSaldoIva"
        Me.lblSaldoIva.Size = New System.Drawing.Size(120, 18)
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.Location = New System.Drawing.Point(880, 58)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 32)
        Me.btnChiudi.TabIndex = 10
        Me.btnChiudi.Text = "Chiudi"
        '
        'dgPrimaNotaIva
        '
        Me.dgPrimaNotaIva.AllowUserToAddRows = False
        Me.dgPrimaNotaIva.AllowUserToDeleteRows = False
        Me.dgPrimaNotaIva.ReadOnly = True
        Me.dgPrimaNotaIva.RowHeadersVisible = False
        Me.dgPrimaNotaIva.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPrimaNotaIva.MultiSelect = False
        Me.dgPrimaNotaIva.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgPrimaNotaIva.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPrimaNotaIva.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgPrimaNotaIva.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgPrimaNotaIva.Location = New System.Drawing.Point(0, 72)
        Me.dgPrimaNotaIva.Name = "dgPrimaNotaIva"
        Me.dgPrimaNotaIva.Size = New System.Drawing.Size(1000, 468)
        Me.dgPrimaNotaIva.TabIndex = 11
        '
        'PrimaNotaIVA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.dgPrimaNotaIva)
        Me.Controls.Add(Me.panTotali)
        Me.Controls.Add(Me.panFiltri)
        Me.CancelButton = Me.btnChiudi
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MinimumSize = New System.Drawing.Size(900, 500)
        Me.Name = "PrimaNotaIVA"
        Me.Text = "Prima Nota IVA"
        CType(Me.dgPrimaNotaIva, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFiltri.ResumeLayout(False)
        Me.panFiltri.PerformLayout()
        Me.panTotali.ResumeLayout(False)
        Me.panTotali.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panFiltri As System.Windows.Forms.Panel
    Friend WithEvents lblPeriodo As System.Windows.Forms.Label
    Friend WithEvents opzGiornoCorr As System.Windows.Forms.RadioButton
    Friend WithEvents opzMeseCorr As System.Windows.Forms.RadioButton
    Friend WithEvents opzAnno As System.Windows.Forms.RadioButton
    Friend WithEvents cmbAnno As System.Windows.Forms.ComboBox
    Friend WithEvents opzDate As System.Windows.Forms.RadioButton
    Friend WithEvents dteDataInizio As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAl As System.Windows.Forms.Label
    Friend WithEvents dteDataFine As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblNumSec As System.Windows.Forms.Label
    Friend WithEvents cmbNumSec As System.Windows.Forms.ComboBox
    Friend WithEvents panTotali As System.Windows.Forms.Panel
    Friend WithEvents lblVenditeT As System.Windows.Forms.Label
    Friend WithEvents lblImponibileVendite As System.Windows.Forms.Label
    Friend WithEvents lblIvaVenditeT As System.Windows.Forms.Label
    Friend WithEvents lblIvaVendite As System.Windows.Forms.Label
    Friend WithEvents lblAcquistiT As System.Windows.Forms.Label
    Friend WithEvents lblImponibileAcquisti As System.Windows.Forms.Label
    Friend WithEvents lblIvaAcquistiT As System.Windows.Forms.Label
    Friend WithEvents lblIvaAcquisti As System.Windows.Forms.Label
    Friend WithEvents lblIvaSospesaT As System.Windows.Forms.Label
    Friend WithEvents lblIvaSospesa As System.Windows.Forms.Label
    Friend WithEvents lblSaldoIvaT As System.Windows.Forms.Label
    Friend WithEvents lblSaldoIva As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents dgPrimaNotaIva As System.Windows.Forms.DataGridView
End Class
