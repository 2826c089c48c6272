<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDettRate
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
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.txtDataSaldoDoc = New System.Windows.Forms.TextBox()
        Me.lblDataSaldo = New System.Windows.Forms.Label()
        Me.lblDataSaldo.AutoSize = True
        Me.lblDataSaldo.Location = New System.Drawing.Point(8, 14)
        Me.lblDataSaldo.Text = "Data saldo documento"
        Me.txtDataSaldoDoc.Location = New System.Drawing.Point(140, 11)
        Me.txtDataSaldoDoc.Name = "txtDataSaldoDoc"
        Me.txtDataSaldoDoc.ReadOnly = True
        Me.txtDataSaldoDoc.Size = New System.Drawing.Size(100, 20)
        Me.dgElenco = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lnkModDataSaldo = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        CType(Me.dgElenco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.lblInfo.Size = New System.Drawing.Size(640, 36)
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgElenco
        '
        Me.dgElenco.AllowUserToAddRows = False
        Me.dgElenco.AllowUserToDeleteRows = False
        Me.dgElenco.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgElenco.BackgroundColor = System.Drawing.Color.White
        Me.dgElenco.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgElenco.MultiSelect = False
        Me.dgElenco.Name = "dgElenco"
        Me.dgElenco.ReadOnly = True
        Me.dgElenco.RowHeadersVisible = False
        Me.dgElenco.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel1.Controls.Add(Me.lnkModDataSaldo)
        Me.Panel1.Controls.Add(Me.btnChiudi)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(640, 44)
        '
        'lnkModDataSaldo
        '
        Me.lnkModDataSaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkModDataSaldo.Location = New System.Drawing.Point(426, 8)
        Me.lnkModDataSaldo.Name = "lnkModDataSaldo"
        Me.lnkModDataSaldo.Size = New System.Drawing.Size(104, 28)
        Me.lnkModDataSaldo.Text = "Data saldo..."
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Location = New System.Drawing.Point(536, 8)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(98, 28)
        Me.btnChiudi.Text = "Chiudi"
        '
        'frmDettRate
        '
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(640, 380)
        Me.Controls.Add(Me.dgElenco)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblInfo)
        Me.Panel1.Controls.Add(Me.txtDataSaldoDoc)
        Me.Panel1.Controls.Add(Me.lblDataSaldo)
        Me.MinimizeBox = False
        Me.Name = "frmDettRate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rate di pagamento del documento"
        CType(Me.dgElenco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents txtDataSaldoDoc As System.Windows.Forms.TextBox
    Friend WithEvents lblDataSaldo As System.Windows.Forms.Label
    Friend WithEvents dgElenco As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lnkModDataSaldo As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
