<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEsportaDocXDatev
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
        Me.components = New System.ComponentModel.Container()
        Me.panFiltri = New System.Windows.Forms.Panel()
        Me.lblTipoDoc = New System.Windows.Forms.Label()
        Me.cmbTipoDoc = New System.Windows.Forms.ComboBox()
        Me.lblDal = New System.Windows.Forms.Label()
        Me.dteDal = New System.Windows.Forms.DateTimePicker()
        Me.lblAl = New System.Windows.Forms.Label()
        Me.dteAl = New System.Windows.Forms.DateTimePicker()
        Me.chkSoloNonEsportati = New System.Windows.Forms.CheckBox()
        Me.lblBerater = New System.Windows.Forms.Label()
        Me.txtBerater = New System.Windows.Forms.TextBox()
        Me.lblMandant = New System.Windows.Forms.Label()
        Me.txtMandant = New System.Windows.Forms.TextBox()
        Me.lblLunghezzaConti = New System.Windows.Forms.Label()
        Me.txtLunghezzaConti = New System.Windows.Forms.TextBox()
        Me.lblContoRicavi = New System.Windows.Forms.Label()
        Me.txtContoRicavi = New System.Windows.Forms.TextBox()
        Me.lblContoAcquisti = New System.Windows.Forms.Label()
        Me.txtContoAcquisti = New System.Windows.Forms.TextBox()
        Me.lblNota = New System.Windows.Forms.Label()
        Me.panPulsanti = New System.Windows.Forms.Panel()
        Me.lblNumDoc = New System.Windows.Forms.Label()
        Me.chkSegnaEsportati = New System.Windows.Forms.CheckBox()
        Me.btnEsporta = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.dgDocumenti = New System.Windows.Forms.DataGridView()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.dgDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFiltri.SuspendLayout()
        Me.panPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'panFiltri
        '
        Me.panFiltri.Controls.Add(Me.lblNota)
        Me.panFiltri.Controls.Add(Me.txtContoAcquisti)
        Me.panFiltri.Controls.Add(Me.lblContoAcquisti)
        Me.panFiltri.Controls.Add(Me.txtContoRicavi)
        Me.panFiltri.Controls.Add(Me.lblContoRicavi)
        Me.panFiltri.Controls.Add(Me.txtLunghezzaConti)
        Me.panFiltri.Controls.Add(Me.lblLunghezzaConti)
        Me.panFiltri.Controls.Add(Me.txtMandant)
        Me.panFiltri.Controls.Add(Me.lblMandant)
        Me.panFiltri.Controls.Add(Me.txtBerater)
        Me.panFiltri.Controls.Add(Me.lblBerater)
        Me.panFiltri.Controls.Add(Me.chkSoloNonEsportati)
        Me.panFiltri.Controls.Add(Me.dteAl)
        Me.panFiltri.Controls.Add(Me.lblAl)
        Me.panFiltri.Controls.Add(Me.dteDal)
        Me.panFiltri.Controls.Add(Me.lblDal)
        Me.panFiltri.Controls.Add(Me.cmbTipoDoc)
        Me.panFiltri.Controls.Add(Me.lblTipoDoc)
        Me.panFiltri.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panFiltri.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFiltri.Location = New System.Drawing.Point(0, 0)
        Me.panFiltri.Name = "panFiltri"
        Me.panFiltri.Size = New System.Drawing.Size(920, 100)
        Me.panFiltri.TabIndex = 0
        '
        'lblTipoDoc
        '
        Me.lblTipoDoc.Location = New System.Drawing.Point(10, 13)
        Me.lblTipoDoc.Name = "lblTipoDoc"
        Me.lblTipoDoc.AutoSize = True
        Me.lblTipoDoc.Text = "Documenti:"
        '
        'cmbTipoDoc
        '
        Me.cmbTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDoc.Location = New System.Drawing.Point(90, 10)
        Me.cmbTipoDoc.Name = "cmbTipoDoc"
        Me.cmbTipoDoc.Size = New System.Drawing.Size(260, 21)
        Me.cmbTipoDoc.TabIndex = 1
        '
        'lblDal
        '
        Me.lblDal.Location = New System.Drawing.Point(365, 13)
        Me.lblDal.Name = "lblDal"
        Me.lblDal.AutoSize = True
        Me.lblDal.Text = "Dal"
        '
        'dteDal
        '
        Me.dteDal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDal.Location = New System.Drawing.Point(392, 10)
        Me.dteDal.Name = "dteDal"
        Me.dteDal.Size = New System.Drawing.Size(100, 21)
        Me.dteDal.TabIndex = 2
        '
        'lblAl
        '
        Me.lblAl.Location = New System.Drawing.Point(500, 13)
        Me.lblAl.Name = "lblAl"
        Me.lblAl.AutoSize = True
        Me.lblAl.Text = "al"
        '
        'dteAl
        '
        Me.dteAl.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteAl.Location = New System.Drawing.Point(520, 10)
        Me.dteAl.Name = "dteAl"
        Me.dteAl.Size = New System.Drawing.Size(100, 21)
        Me.dteAl.TabIndex = 3
        '
        'chkSoloNonEsportati
        '
        Me.chkSoloNonEsportati.Location = New System.Drawing.Point(635, 11)
        Me.chkSoloNonEsportati.Name = "chkSoloNonEsportati"
        Me.chkSoloNonEsportati.Size = New System.Drawing.Size(170, 20)
        Me.chkSoloNonEsportati.TabIndex = 4
        Me.chkSoloNonEsportati.Text = "Solo non ancora esportati"
        Me.chkSoloNonEsportati.Checked = True
        '
        'lblBerater
        '
        Me.lblBerater.Location = New System.Drawing.Point(10, 45)
        Me.lblBerater.Name = "lblBerater"
        Me.lblBerater.AutoSize = True
        Me.lblBerater.Text = "Consulente (Beraternummer):"
        '
        'txtBerater
        '
        Me.txtBerater.Location = New System.Drawing.Point(175, 42)
        Me.txtBerater.Name = "txtBerater"
        Me.txtBerater.Size = New System.Drawing.Size(80, 21)
        Me.txtBerater.TabIndex = 5
        '
        'lblMandant
        '
        Me.lblMandant.Location = New System.Drawing.Point(270, 45)
        Me.lblMandant.Name = "lblMandant"
        Me.lblMandant.AutoSize = True
        Me.lblMandant.Text = "Cliente (Mandantennummer):"
        '
        'txtMandant
        '
        Me.txtMandant.Location = New System.Drawing.Point(435, 42)
        Me.txtMandant.Name = "txtMandant"
        Me.txtMandant.Size = New System.Drawing.Size(80, 21)
        Me.txtMandant.TabIndex = 6
        '
        'lblLunghezzaConti
        '
        Me.lblLunghezzaConti.Location = New System.Drawing.Point(530, 45)
        Me.lblLunghezzaConti.Name = "lblLunghezzaConti"
        Me.lblLunghezzaConti.AutoSize = True
        Me.lblLunghezzaConti.Text = "Cifre conti:"
        '
        'txtLunghezzaConti
        '
        Me.txtLunghezzaConti.Location = New System.Drawing.Point(605, 42)
        Me.txtLunghezzaConti.Name = "txtLunghezzaConti"
        Me.txtLunghezzaConti.Size = New System.Drawing.Size(40, 21)
        Me.txtLunghezzaConti.TabIndex = 7
        Me.txtLunghezzaConti.Text = "4"
        '
        'lblContoRicavi
        '
        Me.lblContoRicavi.Location = New System.Drawing.Point(10, 75)
        Me.lblContoRicavi.Name = "lblContoRicavi"
        Me.lblContoRicavi.AutoSize = True
        Me.lblContoRicavi.Text = "Conto ricavi:"
        '
        'txtContoRicavi
        '
        Me.txtContoRicavi.Location = New System.Drawing.Point(90, 72)
        Me.txtContoRicavi.Name = "txtContoRicavi"
        Me.txtContoRicavi.Size = New System.Drawing.Size(80, 21)
        Me.txtContoRicavi.TabIndex = 8
        Me.txtContoRicavi.Text = "8400"
        '
        'lblContoAcquisti
        '
        Me.lblContoAcquisti.Location = New System.Drawing.Point(185, 75)
        Me.lblContoAcquisti.Name = "lblContoAcquisti"
        Me.lblContoAcquisti.AutoSize = True
        Me.lblContoAcquisti.Text = "Conto acquisti:"
        '
        'txtContoAcquisti
        '
        Me.txtContoAcquisti.Location = New System.Drawing.Point(280, 72)
        Me.txtContoAcquisti.Name = "txtContoAcquisti"
        Me.txtContoAcquisti.Size = New System.Drawing.Size(80, 21)
        Me.txtContoAcquisti.TabIndex = 9
        Me.txtContoAcquisti.Text = "3400"
        '
        'lblNota
        '
        Me.lblNota.ForeColor = System.Drawing.Color.DimGray
        Me.lblNota.Location = New System.Drawing.Point(375, 75)
        Me.lblNota.Name = "lblNota"
        Me.lblNota.Size = New System.Drawing.Size(530, 15)
        Me.lblNota.Text = "Conti personali: clienti 10000 + codice nominativo, fornitori 70000 + codice nominativo."
        '
        'panPulsanti
        '
        Me.panPulsanti.Controls.Add(Me.btnChiudi)
        Me.panPulsanti.Controls.Add(Me.btnEsporta)
        Me.panPulsanti.Controls.Add(Me.chkSegnaEsportati)
        Me.panPulsanti.Controls.Add(Me.lblNumDoc)
        Me.panPulsanti.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panPulsanti.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panPulsanti.Location = New System.Drawing.Point(0, 570)
        Me.panPulsanti.Name = "panPulsanti"
        Me.panPulsanti.Size = New System.Drawing.Size(920, 50)
        Me.panPulsanti.TabIndex = 10
        '
        'lblNumDoc
        '
        Me.lblNumDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblNumDoc.Location = New System.Drawing.Point(10, 17)
        Me.lblNumDoc.Name = "lblNumDoc"
        Me.lblNumDoc.Size = New System.Drawing.Size(250, 15)
        '
        'chkSegnaEsportati
        '
        Me.chkSegnaEsportati.Location = New System.Drawing.Point(270, 15)
        Me.chkSegnaEsportati.Name = "chkSegnaEsportati"
        Me.chkSegnaEsportati.Size = New System.Drawing.Size(230, 20)
        Me.chkSegnaEsportati.TabIndex = 11
        Me.chkSegnaEsportati.Text = "Segna i documenti come esportati"
        Me.chkSegnaEsportati.Checked = True
        '
        'btnEsporta
        '
        Me.btnEsporta.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEsporta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEsporta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEsporta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsporta.Location = New System.Drawing.Point(680, 9)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.Size = New System.Drawing.Size(110, 32)
        Me.btnEsporta.TabIndex = 12
        Me.btnEsporta.Text = "Esporta"
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.Location = New System.Drawing.Point(800, 9)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 32)
        Me.btnChiudi.TabIndex = 13
        Me.btnChiudi.Text = "Chiudi"
        '
        'dgDocumenti
        '
        Me.dgDocumenti.AllowUserToAddRows = False
        Me.dgDocumenti.AllowUserToDeleteRows = False
        Me.dgDocumenti.ReadOnly = True
        Me.dgDocumenti.RowHeadersVisible = False
        Me.dgDocumenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDocumenti.MultiSelect = False
        Me.dgDocumenti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDocumenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDocumenti.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgDocumenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDocumenti.Location = New System.Drawing.Point(0, 100)
        Me.dgDocumenti.Name = "dgDocumenti"
        Me.dgDocumenti.Size = New System.Drawing.Size(920, 470)
        Me.dgDocumenti.TabIndex = 14
        '
        'SaveFileDialog1
        '
        '
        'FrmEsportaDocXDatev
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(920, 620)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.dgDocumenti)
        Me.Controls.Add(Me.panPulsanti)
        Me.Controls.Add(Me.panFiltri)
        Me.CancelButton = Me.btnChiudi
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MinimumSize = New System.Drawing.Size(850, 450)
        Me.Name = "FrmEsportaDocXDatev"
        Me.Text = "Esportazione documenti per DATEV"
        CType(Me.dgDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFiltri.ResumeLayout(False)
        Me.panFiltri.PerformLayout()
        Me.panPulsanti.ResumeLayout(False)
        Me.panPulsanti.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panFiltri As System.Windows.Forms.Panel
    Friend WithEvents lblTipoDoc As System.Windows.Forms.Label
    Friend WithEvents cmbTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents lblDal As System.Windows.Forms.Label
    Friend WithEvents dteDal As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAl As System.Windows.Forms.Label
    Friend WithEvents dteAl As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkSoloNonEsportati As System.Windows.Forms.CheckBox
    Friend WithEvents lblBerater As System.Windows.Forms.Label
    Friend WithEvents txtBerater As System.Windows.Forms.TextBox
    Friend WithEvents lblMandant As System.Windows.Forms.Label
    Friend WithEvents txtMandant As System.Windows.Forms.TextBox
    Friend WithEvents lblLunghezzaConti As System.Windows.Forms.Label
    Friend WithEvents txtLunghezzaConti As System.Windows.Forms.TextBox
    Friend WithEvents lblContoRicavi As System.Windows.Forms.Label
    Friend WithEvents txtContoRicavi As System.Windows.Forms.TextBox
    Friend WithEvents lblContoAcquisti As System.Windows.Forms.Label
    Friend WithEvents txtContoAcquisti As System.Windows.Forms.TextBox
    Friend WithEvents lblNota As System.Windows.Forms.Label
    Friend WithEvents panPulsanti As System.Windows.Forms.Panel
    Friend WithEvents lblNumDoc As System.Windows.Forms.Label
    Friend WithEvents chkSegnaEsportati As System.Windows.Forms.CheckBox
    Friend WithEvents btnEsporta As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents dgDocumenti As System.Windows.Forms.DataGridView
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
