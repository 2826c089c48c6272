<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEsportaRIBA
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
        Me.lblBanca = New System.Windows.Forms.Label()
        Me.cmbBanca = New System.Windows.Forms.ComboBox()
        Me.chkIncludiEmesse = New System.Windows.Forms.CheckBox()
        Me.colSeleziona = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colBanca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmessa = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.panFiltri.SuspendLayout()
        CType(Me.dgRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'opzTutte, opzEntrate, opzUscite, chkPeriodo, dgRate
        '
        Me.opzTutte.Visible = False
        Me.opzEntrate.Visible = False
        Me.opzUscite.Visible = False
        Me.opzEntrate.Checked = True
        Me.chkPeriodo.Text = "Scadenza dal"
        Me.dgRate.ReadOnly = False
        Me.dgRate.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.panFiltri.Controls.Add(Me.lblBanca)
        Me.panFiltri.Controls.Add(Me.cmbBanca)
        Me.panFiltri.Controls.Add(Me.chkIncludiEmesse)
        Me.dgRate.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSeleziona, Me.colBanca, Me.colEmessa})
        '
        'lblBanca
        '
        Me.lblBanca.AutoSize = True
        Me.lblBanca.Location = New System.Drawing.Point(10, 9)
        Me.lblBanca.Name = "lblBanca"
        Me.lblBanca.Text = "Banca"
        '
        'cmbBanca
        '
        Me.cmbBanca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBanca.Location = New System.Drawing.Point(60, 5)
        Me.cmbBanca.Name = "cmbBanca"
        Me.cmbBanca.Size = New System.Drawing.Size(230, 23)
        Me.cmbBanca.TabIndex = 19
        '
        'chkIncludiEmesse
        '
        Me.chkIncludiEmesse.AutoSize = True
        Me.chkIncludiEmesse.Location = New System.Drawing.Point(640, 8)
        Me.chkIncludiEmesse.Name = "chkIncludiEmesse"
        Me.chkIncludiEmesse.TabIndex = 20
        Me.chkIncludiEmesse.Text = "Mostra anche le Ri.Ba. già emesse"
        '
        'colSeleziona
        '
        Me.colSeleziona.DataPropertyName = "Seleziona"
        Me.colSeleziona.HeaderText = "Emetti"
        Me.colSeleziona.Name = "colSeleziona"
        Me.colSeleziona.Width = 50
        Me.colSeleziona.DisplayIndex = 0
        '
        'colBanca
        '
        Me.colBanca.DataPropertyName = "BancaDebitore"
        Me.colBanca.HeaderText = "Banca del debitore (ABI - CAB)"
        Me.colBanca.Name = "colBanca"
        Me.colBanca.ReadOnly = True
        Me.colBanca.Width = 220
        '
        'colEmessa
        '
        Me.colEmessa.DataPropertyName = "RibaEmessa"
        Me.colEmessa.HeaderText = "Emessa"
        Me.colEmessa.Name = "colEmessa"
        Me.colEmessa.ReadOnly = True
        Me.colEmessa.Width = 55
        '
        'btnAzione
        '
        Me.btnAzione.Text = "Crea file Ri.Ba..."
        '
        'FrmEsportaRIBA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 556)
        Me.Name = "FrmEsportaRIBA"
        Me.Text = "Emissione Ri.Ba."
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SaveFileDialog1.DefaultExt = "txt"
        Me.SaveFileDialog1.Filter = "File Ri.Ba. CBI (*.txt)|*.txt|Tutti i file (*.*)|*.*"
        Me.SaveFileDialog1.Title = "Salva il file Ri.Ba."
        Me.panFiltri.ResumeLayout(False)
        Me.panFiltri.PerformLayout()
        CType(Me.dgRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblBanca As System.Windows.Forms.Label
    Friend WithEvents cmbBanca As System.Windows.Forms.ComboBox
    Friend WithEvents chkIncludiEmesse As System.Windows.Forms.CheckBox
    Friend WithEvents colSeleziona As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colBanca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEmessa As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
