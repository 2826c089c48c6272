<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GenFattSelezionate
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
        Me.lblCartella = New System.Windows.Forms.Label()
        Me.txtCartella = New System.Windows.Forms.TextBox()
        Me.btnSfoglia = New System.Windows.Forms.Button()
        Me.dgDocumenti = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkInviaSdI = New System.Windows.Forms.CheckBox()
        Me.btnGenera = New System.Windows.Forms.Button()
        Me.btnApriCartella = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        CType(Me.dgDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCartella
        '
        Me.lblCartella.AutoSize = True
        Me.lblCartella.Location = New System.Drawing.Point(12, 15)
        Me.lblCartella.Name = "lblCartella"
        Me.lblCartella.Text = "Cartella dei file XML"
        '
        'txtCartella
        '
        Me.txtCartella.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCartella.Location = New System.Drawing.Point(130, 12)
        Me.txtCartella.Name = "txtCartella"
        Me.txtCartella.Size = New System.Drawing.Size(560, 20)
        '
        'btnSfoglia
        '
        Me.btnSfoglia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSfoglia.Location = New System.Drawing.Point(696, 10)
        Me.btnSfoglia.Name = "btnSfoglia"
        Me.btnSfoglia.Size = New System.Drawing.Size(76, 24)
        Me.btnSfoglia.Text = "Sfoglia..."
        '
        'dgDocumenti
        '
        Me.dgDocumenti.AllowUserToAddRows = False
        Me.dgDocumenti.AllowUserToDeleteRows = False
        Me.dgDocumenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDocumenti.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgDocumenti.BackgroundColor = System.Drawing.Color.White
        Me.dgDocumenti.Location = New System.Drawing.Point(12, 42)
        Me.dgDocumenti.Name = "dgDocumenti"
        Me.dgDocumenti.ReadOnly = True
        Me.dgDocumenti.RowHeadersVisible = False
        Me.dgDocumenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDocumenti.Size = New System.Drawing.Size(760, 330)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel1.Controls.Add(Me.chkInviaSdI)
        Me.Panel1.Controls.Add(Me.btnGenera)
        Me.Panel1.Controls.Add(Me.btnApriCartella)
        Me.Panel1.Controls.Add(Me.btnChiudi)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(784, 46)
        '
        'chkInviaSdI
        '
        Me.chkInviaSdI.AutoSize = True
        Me.chkInviaSdI.Location = New System.Drawing.Point(12, 14)
        Me.chkInviaSdI.Name = "chkInviaSdI"
        Me.chkInviaSdI.Text = "Invia al Sistema di Interscambio (servizio FatturaPro)"
        '
        'btnGenera
        '
        Me.btnGenera.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGenera.Location = New System.Drawing.Point(452, 8)
        Me.btnGenera.Name = "btnGenera"
        Me.btnGenera.Size = New System.Drawing.Size(110, 30)
        Me.btnGenera.Text = "Genera XML"
        '
        'btnApriCartella
        '
        Me.btnApriCartella.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApriCartella.Location = New System.Drawing.Point(568, 8)
        Me.btnApriCartella.Name = "btnApriCartella"
        Me.btnApriCartella.Size = New System.Drawing.Size(100, 30)
        Me.btnApriCartella.Text = "Apri cartella"
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Location = New System.Drawing.Point(674, 8)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(98, 30)
        Me.btnChiudi.Text = "Chiudi"
        '
        'GenFattSelezionate
        '
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(784, 430)
        Me.Controls.Add(Me.lblCartella)
        Me.Controls.Add(Me.txtCartella)
        Me.Controls.Add(Me.btnSfoglia)
        Me.Controls.Add(Me.dgDocumenti)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "GenFattSelezionate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Genera Fatture Elettroniche"
        CType(Me.dgDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblCartella As System.Windows.Forms.Label
    Friend WithEvents txtCartella As System.Windows.Forms.TextBox
    Friend WithEvents btnSfoglia As System.Windows.Forms.Button
    Friend WithEvents dgDocumenti As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkInviaSdI As System.Windows.Forms.CheckBox
    Friend WithEvents btnGenera As System.Windows.Forms.Button
    Friend WithEvents btnApriCartella As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
