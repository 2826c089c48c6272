<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSituazioneAssegni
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
        Me.chkSoloNonIncassati = New System.Windows.Forms.CheckBox()
        Me.colMovimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPagamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSaldato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colDataVersamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIncassato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.panFiltri.SuspendLayout()
        CType(Me.dgRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'opzEntrate, opzUscite, chkPeriodo
        '
        Me.opzEntrate.Text = "Ricevuti"
        Me.opzUscite.Text = "Emessi"
        Me.chkPeriodo.Text = "Versamento dal"
        Me.panFiltri.Controls.Add(Me.chkSoloNonIncassati)
        Me.dgRate.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMovimento, Me.colPagamento, Me.colSaldato, Me.colDataVersamento, Me.colIncassato})
        '
        'chkSoloNonIncassati
        '
        Me.chkSoloNonIncassati.AutoSize = True
        Me.chkSoloNonIncassati.Checked = True
        Me.chkSoloNonIncassati.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSoloNonIncassati.Location = New System.Drawing.Point(640, 8)
        Me.chkSoloNonIncassati.Name = "chkSoloNonIncassati"
        Me.chkSoloNonIncassati.TabIndex = 20
        Me.chkSoloNonIncassati.Text = "Solo assegni non incassati"
        '
        'colMovimento
        '
        Me.colMovimento.DataPropertyName = "Movimento"
        Me.colMovimento.HeaderText = "Assegno"
        Me.colMovimento.Name = "colMovimento"
        Me.colMovimento.ReadOnly = True
        Me.colMovimento.Width = 75
        '
        'colPagamento
        '
        Me.colPagamento.DataPropertyName = "TipoPagamento"
        Me.colPagamento.HeaderText = "Tipo"
        Me.colPagamento.Name = "colPagamento"
        Me.colPagamento.ReadOnly = True
        Me.colPagamento.Width = 120
        '
        'colSaldato
        '
        Me.colSaldato.DataPropertyName = "Saldato"
        Me.colSaldato.HeaderText = "Saldata"
        Me.colSaldato.Name = "colSaldato"
        Me.colSaldato.ReadOnly = True
        Me.colSaldato.Width = 55
        '
        'colDataVersamento
        '
        Me.colDataVersamento.DataPropertyName = "DataVersamentoAssegno"
        Me.colDataVersamento.HeaderText = "Versamento"
        Me.colDataVersamento.Name = "colDataVersamento"
        Me.colDataVersamento.ReadOnly = True
        Me.colDataVersamento.Width = 80
        '
        'colIncassato
        '
        Me.colIncassato.DataPropertyName = "AssegnoIncassato"
        Me.colIncassato.HeaderText = "Incassato"
        Me.colIncassato.Name = "colIncassato"
        Me.colIncassato.ReadOnly = True
        Me.colIncassato.Width = 65
        '
        'btnAzione
        '
        Me.btnAzione.Text = "Stato assegno..."
        '
        'FrmSituazioneAssegni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 556)
        Me.Name = "FrmSituazioneAssegni"
        Me.Text = "Gestione pagamenti con assegni"
        Me.panFiltri.ResumeLayout(False)
        Me.panFiltri.PerformLayout()
        CType(Me.dgRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkSoloNonIncassati As System.Windows.Forms.CheckBox
    Friend WithEvents colMovimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPagamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSaldato As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colDataVersamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIncassato As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
