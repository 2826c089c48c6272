<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGeneraFattura
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlFiltri = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbTipoDoc = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dteDataInizio = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dteDataFine = New System.Windows.Forms.DateTimePicker()
        Me.btnFiltra = New System.Windows.Forms.Button()
        Me.lnkSelezionaTutto = New System.Windows.Forms.LinkLabel()
        Me.dgDoc = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTotali = New System.Windows.Forms.Label()
        Me.btnGeneraFatt = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        CType(Me.dgDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFiltri.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFiltri
        '
        Me.pnlFiltri.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.cmbTipoDoc, Me.Label2, Me.dteDataInizio, Me.Label3, Me.dteDataFine, Me.btnFiltra, Me.lnkSelezionaTutto})
        Me.pnlFiltri.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFiltri.Name = "pnlFiltri"
        Me.pnlFiltri.Size = New System.Drawing.Size(900, 40)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Text = "Documenti"
        Me.cmbTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDoc.Location = New System.Drawing.Point(76, 9)
        Me.cmbTipoDoc.Name = "cmbTipoDoc"
        Me.cmbTipoDoc.Size = New System.Drawing.Size(200, 21)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(290, 12)
        Me.Label2.Text = "dal"
        Me.dteDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDataInizio.Location = New System.Drawing.Point(318, 9)
        Me.dteDataInizio.Name = "dteDataInizio"
        Me.dteDataInizio.Size = New System.Drawing.Size(100, 20)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(428, 12)
        Me.Label3.Text = "al"
        Me.dteDataFine.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDataFine.Location = New System.Drawing.Point(450, 9)
        Me.dteDataFine.Name = "dteDataFine"
        Me.dteDataFine.Size = New System.Drawing.Size(100, 20)
        Me.btnFiltra.Location = New System.Drawing.Point(562, 7)
        Me.btnFiltra.Name = "btnFiltra"
        Me.btnFiltra.Size = New System.Drawing.Size(80, 25)
        Me.btnFiltra.Text = "Filtra"
        Me.lnkSelezionaTutto.AutoSize = True
        Me.lnkSelezionaTutto.Location = New System.Drawing.Point(660, 12)
        Me.lnkSelezionaTutto.Name = "lnkSelezionaTutto"
        Me.lnkSelezionaTutto.Text = "Seleziona / deseleziona tutto"
        '
        'dgDoc
        '
        Me.dgDoc.AllowUserToAddRows = False
        Me.dgDoc.AllowUserToDeleteRows = False
        Me.dgDoc.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgDoc.BackgroundColor = System.Drawing.Color.White
        Me.dgDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDoc.Name = "dgDoc"
        Me.dgDoc.RowHeadersVisible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTotali, Me.btnGeneraFatt, Me.btnChiudi})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(900, 46)
        Me.lblTotali.AutoSize = True
        Me.lblTotali.Location = New System.Drawing.Point(8, 16)
        Me.lblTotali.Name = "lblTotali"
        Me.btnGeneraFatt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGeneraFatt.Location = New System.Drawing.Point(650, 8)
        Me.btnGeneraFatt.Name = "btnGeneraFatt"
        Me.btnGeneraFatt.Size = New System.Drawing.Size(140, 30)
        Me.btnGeneraFatt.Text = "Genera Fatture"
        Me.btnGeneraFatt.Visible = False
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Location = New System.Drawing.Point(796, 8)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(96, 30)
        Me.btnChiudi.Text = "Chiudi"
        '
        'FrmGeneraFattura
        '
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(900, 520)
        Me.Controls.Add(Me.dgDoc)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlFiltri)
        Me.Name = "FrmGeneraFattura"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Genera Fatture da Documenti"
        CType(Me.dgDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFiltri.ResumeLayout(False)
        Me.pnlFiltri.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlFiltri As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dteDataInizio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dteDataFine As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnFiltra As System.Windows.Forms.Button
    Friend WithEvents lnkSelezionaTutto As System.Windows.Forms.LinkLabel
    Friend WithEvents dgDoc As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTotali As System.Windows.Forms.Label
    Friend WithEvents btnGeneraFatt As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
