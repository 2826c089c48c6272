<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SituazionePagamenti
    Inherits FrmElencoRate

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
        Me.chkMostraSaldate = New System.Windows.Forms.CheckBox()
        Me.colMovimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSaldato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colDataPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panFiltri.SuspendLayout()
        CType(Me.dgRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'opzEntrate, opzUscite, chkPeriodo
        '
        Me.opzEntrate.Text = "Da incassare"
        Me.opzUscite.Text = "Da pagare"
        Me.chkPeriodo.Text = "Scadenza dal"
        Me.panFiltri.Controls.Add(Me.chkMostraSaldate)
        Me.dgRate.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMovimento, Me.colPagamento, Me.colSaldato, Me.colDataPagamento})
        '
        'chkMostraSaldate
        '
        Me.chkMostraSaldate.AutoSize = True
        Me.chkMostraSaldate.Location = New System.Drawing.Point(640, 8)
        Me.chkMostraSaldate.Name = "chkMostraSaldate"
        Me.chkMostraSaldate.TabIndex = 20
        Me.chkMostraSaldate.Text = "Mostra anche le rate saldate"
        '
        'colMovimento
        '
        Me.colMovimento.DataPropertyName = "Movimento"
        Me.colMovimento.HeaderText = "Tipo"
        Me.colMovimento.Name = "colMovimento"
        Me.colMovimento.ReadOnly = True
        Me.colMovimento.Width = 85
        '
        'colPagamento
        '
        Me.colPagamento.DataPropertyName = "DescrizionePagamento"
        Me.colPagamento.HeaderText = "Pagamento"
        Me.colPagamento.Name = "colPagamento"
        Me.colPagamento.ReadOnly = True
        Me.colPagamento.Width = 150
        '
        'colSaldato
        '
        Me.colSaldato.DataPropertyName = "Saldato"
        Me.colSaldato.HeaderText = "Saldata"
        Me.colSaldato.Name = "colSaldato"
        Me.colSaldato.ReadOnly = True
        Me.colSaldato.Width = 55
        '
        'colDataPagamento
        '
        Me.colDataPagamento.DataPropertyName = "DataPagamento"
        Me.colDataPagamento.HeaderText = "Pagata il"
        Me.colDataPagamento.Name = "colDataPagamento"
        Me.colDataPagamento.ReadOnly = True
        Me.colDataPagamento.Width = 80
        '
        'btnAzione
        '
        Me.btnAzione.Text = "Imposta pagato..."
        '
        'SituazionePagamenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 556)
        Me.Name = "SituazionePagamenti"
        Me.Text = "Scadenze Pagamenti"
        Me.panFiltri.ResumeLayout(False)
        Me.panFiltri.PerformLayout()
        CType(Me.dgRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkMostraSaldate As System.Windows.Forms.CheckBox
    Friend WithEvents colMovimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPagamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSaldato As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colDataPagamento As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
