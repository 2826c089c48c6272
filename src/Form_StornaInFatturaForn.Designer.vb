<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_StornaInFatturaForn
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
        Me.lblFornitore = New System.Windows.Forms.Label()
        Me.lblNota = New System.Windows.Forms.Label()
        Me.dgFatture = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtImportoOperazione = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dteDataPagamento = New System.Windows.Forms.DateTimePicker()
        Me.btnStorna = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        CType(Me.dgFatture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFornitore
        '
        Me.lblFornitore.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblFornitore.Location = New System.Drawing.Point(12, 9)
        Me.lblFornitore.Name = "lblFornitore"
        Me.lblFornitore.Size = New System.Drawing.Size(760, 20)
        '
        'lblNota
        '
        Me.lblNota.Location = New System.Drawing.Point(12, 31)
        Me.lblNota.Name = "lblNota"
        Me.lblNota.Size = New System.Drawing.Size(760, 20)
        '
        'dgFatture
        '
        Me.dgFatture.AllowUserToAddRows = False
        Me.dgFatture.AllowUserToDeleteRows = False
        Me.dgFatture.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgFatture.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgFatture.BackgroundColor = System.Drawing.Color.White
        Me.dgFatture.Location = New System.Drawing.Point(12, 56)
        Me.dgFatture.MultiSelect = False
        Me.dgFatture.Name = "dgFatture"
        Me.dgFatture.ReadOnly = True
        Me.dgFatture.RowHeadersVisible = False
        Me.dgFatture.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFatture.Size = New System.Drawing.Size(760, 300)
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 371)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Importo da stornare"
        '
        'txtImportoOperazione
        '
        Me.txtImportoOperazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImportoOperazione.Location = New System.Drawing.Point(130, 368)
        Me.txtImportoOperazione.Name = "txtImportoOperazione"
        Me.txtImportoOperazione.Size = New System.Drawing.Size(110, 20)
        Me.txtImportoOperazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(256, 371)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Data"
        '
        'dteDataPagamento
        '
        Me.dteDataPagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dteDataPagamento.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDataPagamento.Location = New System.Drawing.Point(292, 368)
        Me.dteDataPagamento.Name = "dteDataPagamento"
        Me.dteDataPagamento.Size = New System.Drawing.Size(110, 20)
        '
        'btnStorna
        '
        Me.btnStorna.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStorna.Location = New System.Drawing.Point(564, 364)
        Me.btnStorna.Name = "btnStorna"
        Me.btnStorna.Size = New System.Drawing.Size(104, 28)
        Me.btnStorna.Text = "Storna"
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Location = New System.Drawing.Point(674, 364)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(98, 28)
        Me.btnChiudi.Text = "Chiudi"
        '
        'Form_StornaInFatturaForn
        '
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(784, 404)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFornitore, Me.lblNota, Me.dgFatture, Me.Label1, Me.txtImportoOperazione, Me.Label2, Me.dteDataPagamento, Me.btnStorna, Me.btnChiudi})
        Me.MinimizeBox = False
        Me.Name = "Form_StornaInFatturaForn"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Storna nota di accredito nelle fatture del fornitore"
        CType(Me.dgFatture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblFornitore As System.Windows.Forms.Label
    Friend WithEvents lblNota As System.Windows.Forms.Label
    Friend WithEvents dgFatture As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtImportoOperazione As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dteDataPagamento As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnStorna As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
