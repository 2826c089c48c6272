<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScadenzarioIVA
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
        Me.lblAnno = New System.Windows.Forms.Label()
        Me.cmbAnno = New System.Windows.Forms.ComboBox()
        Me.lblNumSec = New System.Windows.Forms.Label()
        Me.cmbNr2 = New System.Windows.Forms.ComboBox()
        Me.btnNumSec = New System.Windows.Forms.Button()
        Me.panPulsanti = New System.Windows.Forms.Panel()
        Me.btnImpostaScadenza = New System.Windows.Forms.Button()
        Me.lblNota = New System.Windows.Forms.Label()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.dgScadenze = New System.Windows.Forms.DataGridView()
        CType(Me.dgScadenze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFiltri.SuspendLayout()
        Me.panPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'panFiltri
        '
        Me.panFiltri.Controls.Add(Me.btnNumSec)
        Me.panFiltri.Controls.Add(Me.cmbNr2)
        Me.panFiltri.Controls.Add(Me.lblNumSec)
        Me.panFiltri.Controls.Add(Me.cmbAnno)
        Me.panFiltri.Controls.Add(Me.lblAnno)
        Me.panFiltri.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panFiltri.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFiltri.Location = New System.Drawing.Point(0, 0)
        Me.panFiltri.Name = "panFiltri"
        Me.panFiltri.Size = New System.Drawing.Size(900, 42)
        Me.panFiltri.TabIndex = 0
        '
        'lblAnno
        '
        Me.lblAnno.Location = New System.Drawing.Point(10, 13)
        Me.lblAnno.Name = "lblAnno"
        Me.lblAnno.AutoSize = True
        Me.lblAnno.Text = "Anno:"
        '
        'cmbAnno
        '
        Me.cmbAnno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnno.Location = New System.Drawing.Point(50, 10)
        Me.cmbAnno.Name = "cmbAnno"
        Me.cmbAnno.Size = New System.Drawing.Size(80, 21)
        Me.cmbAnno.TabIndex = 1
        '
        'lblNumSec
        '
        Me.lblNumSec.Location = New System.Drawing.Point(150, 13)
        Me.lblNumSec.Name = "lblNumSec"
        Me.lblNumSec.AutoSize = True
        Me.lblNumSec.Text = "Numerazione:"
        '
        'cmbNr2
        '
        Me.cmbNr2.Items.AddRange(New Object() {"Tutte", "con Numer.Sec.", "senza Numer.Sec."})
        Me.cmbNr2.Location = New System.Drawing.Point(232, 10)
        Me.cmbNr2.Name = "cmbNr2"
        Me.cmbNr2.Size = New System.Drawing.Size(170, 21)
        Me.cmbNr2.TabIndex = 2
        '
        'btnNumSec
        '
        Me.btnNumSec.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNumSec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNumSec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNumSec.Location = New System.Drawing.Point(407, 9)
        Me.btnNumSec.Name = "btnNumSec"
        Me.btnNumSec.Size = New System.Drawing.Size(30, 23)
        Me.btnNumSec.TabIndex = 3
        Me.btnNumSec.Text = "..."
        '
        'panPulsanti
        '
        Me.panPulsanti.Controls.Add(Me.btnChiudi)
        Me.panPulsanti.Controls.Add(Me.lblNota)
        Me.panPulsanti.Controls.Add(Me.btnImpostaScadenza)
        Me.panPulsanti.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panPulsanti.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panPulsanti.Location = New System.Drawing.Point(0, 330)
        Me.panPulsanti.Name = "panPulsanti"
        Me.panPulsanti.Size = New System.Drawing.Size(900, 50)
        Me.panPulsanti.TabIndex = 4
        '
        'btnImpostaScadenza
        '
        Me.btnImpostaScadenza.BackColor = System.Drawing.Color.GhostWhite
        Me.btnImpostaScadenza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImpostaScadenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImpostaScadenza.Location = New System.Drawing.Point(10, 9)
        Me.btnImpostaScadenza.Name = "btnImpostaScadenza"
        Me.btnImpostaScadenza.Size = New System.Drawing.Size(140, 32)
        Me.btnImpostaScadenza.TabIndex = 5
        Me.btnImpostaScadenza.Text = "Imposta scadenza"
        '
        'lblNota
        '
        Me.lblNota.ForeColor = System.Drawing.Color.DimGray
        Me.lblNota.Location = New System.Drawing.Point(160, 12)
        Me.lblNota.Name = "lblNota"
        Me.lblNota.Size = New System.Drawing.Size(600, 30)
        Me.lblNota.Text = "Il credito IVA di un trimestre si porta in detrazione nei trimestri seguenti." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Le scadenze non impostate sono quelle di legge dei versamenti trimestrali."
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.Location = New System.Drawing.Point(780, 9)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 32)
        Me.btnChiudi.TabIndex = 6
        Me.btnChiudi.Text = "Chiudi"
        '
        'dgScadenze
        '
        Me.dgScadenze.AllowUserToAddRows = False
        Me.dgScadenze.AllowUserToDeleteRows = False
        Me.dgScadenze.ReadOnly = True
        Me.dgScadenze.RowHeadersVisible = False
        Me.dgScadenze.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgScadenze.MultiSelect = False
        Me.dgScadenze.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgScadenze.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgScadenze.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgScadenze.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgScadenze.Location = New System.Drawing.Point(0, 42)
        Me.dgScadenze.Name = "dgScadenze"
        Me.dgScadenze.Size = New System.Drawing.Size(900, 288)
        Me.dgScadenze.TabIndex = 7
        '
        'ScadenzarioIVA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(900, 380)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.dgScadenze)
        Me.Controls.Add(Me.panPulsanti)
        Me.Controls.Add(Me.panFiltri)
        Me.CancelButton = Me.btnChiudi
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "ScadenzarioIVA"
        Me.Text = "Scadenzario IVA"
        CType(Me.dgScadenze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFiltri.ResumeLayout(False)
        Me.panFiltri.PerformLayout()
        Me.panPulsanti.ResumeLayout(False)
        Me.panPulsanti.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panFiltri As System.Windows.Forms.Panel
    Friend WithEvents lblAnno As System.Windows.Forms.Label
    Friend WithEvents cmbAnno As System.Windows.Forms.ComboBox
    Friend WithEvents lblNumSec As System.Windows.Forms.Label
    Friend WithEvents cmbNr2 As System.Windows.Forms.ComboBox
    Friend WithEvents btnNumSec As System.Windows.Forms.Button
    Friend WithEvents panPulsanti As System.Windows.Forms.Panel
    Friend WithEvents btnImpostaScadenza As System.Windows.Forms.Button
    Friend WithEvents lblNota As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents dgScadenze As System.Windows.Forms.DataGridView
End Class
