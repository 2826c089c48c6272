<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Elenco_ModPagamento
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkPredefinito = New System.Windows.Forms.CheckBox()
        Me.cmbAccreditoIn = New System.Windows.Forms.ComboBox()
        Me.chkPagamentoImmediato = New System.Windows.Forms.CheckBox()
        Me.cmbTipoPagamento = New System.Windows.Forms.ComboBox()
        Me.cmbBanca = New System.Windows.Forms.ComboBox()
        Me.chkOpzGiorniAdd = New System.Windows.Forms.CheckBox()
        Me.txtGiorniAdd = New System.Windows.Forms.TextBox()
        Me.panRate = New System.Windows.Forms.Panel()
        Me.dgRate = New System.Windows.Forms.DataGridView()
        Me.txtGiorniScad = New System.Windows.Forms.TextBox()
        Me.chkFineMese = New System.Windows.Forms.CheckBox()
        Me.btnAggiungiRata = New System.Windows.Forms.Button()
        Me.btnEliminaRata = New System.Windows.Forms.Button()
        CType(Me.dgRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panRate.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkPredefinito
        '
        Me.chkPredefinito.Name = "chkPredefinito"
        Me.chkPredefinito.AutoSize = True
        '
        'cmbAccreditoIn
        '
        Me.cmbAccreditoIn.Items.AddRange(New Object() {"Cassa", "Banca"})
        Me.cmbAccreditoIn.Name = "cmbAccreditoIn"
        Me.cmbAccreditoIn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'chkPagamentoImmediato
        '
        Me.chkPagamentoImmediato.Name = "chkPagamentoImmediato"
        Me.chkPagamentoImmediato.AutoSize = True
        '
        'cmbTipoPagamento
        '
        Me.cmbTipoPagamento.Name = "cmbTipoPagamento"
        Me.cmbTipoPagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        '
        'cmbBanca
        '
        Me.cmbBanca.Name = "cmbBanca"
        Me.cmbBanca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'chkOpzGiorniAdd
        '
        Me.chkOpzGiorniAdd.Name = "chkOpzGiorniAdd"
        Me.chkOpzGiorniAdd.Text = "Giorni in più dopo il fine mese"
        Me.chkOpzGiorniAdd.AutoSize = True
        '
        'txtGiorniAdd
        '
        Me.txtGiorniAdd.Name = "txtGiorniAdd"
        '
        'panRate
        '
        Me.panRate.Controls.Add(Me.dgRate)
        Me.panRate.Controls.Add(Me.txtGiorniScad)
        Me.panRate.Controls.Add(Me.chkFineMese)
        Me.panRate.Controls.Add(Me.btnAggiungiRata)
        Me.panRate.Controls.Add(Me.btnEliminaRata)
        Me.panRate.Name = "panRate"
        Me.panRate.Size = New System.Drawing.Size(520, 130)
        '
        'dgRate
        '
        Me.dgRate.AllowUserToAddRows = False
        Me.dgRate.AllowUserToDeleteRows = False
        Me.dgRate.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgRate.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgRate.Location = New System.Drawing.Point(0, 0)
        Me.dgRate.MultiSelect = False
        Me.dgRate.Name = "dgRate"
        Me.dgRate.ReadOnly = True
        Me.dgRate.RowHeadersVisible = False
        Me.dgRate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgRate.Size = New System.Drawing.Size(300, 126)
        '
        'txtGiorniScad
        '
        Me.txtGiorniScad.Location = New System.Drawing.Point(310, 4)
        Me.txtGiorniScad.Name = "txtGiorniScad"
        Me.txtGiorniScad.Size = New System.Drawing.Size(50, 22)
        '
        'chkFineMese
        '
        Me.chkFineMese.Location = New System.Drawing.Point(370, 6)
        Me.chkFineMese.Name = "chkFineMese"
        Me.chkFineMese.Text = "fine mese"
        Me.chkFineMese.AutoSize = True
        '
        'btnAggiungiRata
        '
        Me.btnAggiungiRata.Location = New System.Drawing.Point(310, 34)
        Me.btnAggiungiRata.Name = "btnAggiungiRata"
        Me.btnAggiungiRata.Size = New System.Drawing.Size(140, 26)
        Me.btnAggiungiRata.Text = "Aggiungi scadenza"
        Me.btnAggiungiRata.UseVisualStyleBackColor = True
        '
        'btnEliminaRata
        '
        Me.btnEliminaRata.Location = New System.Drawing.Point(310, 66)
        Me.btnEliminaRata.Name = "btnEliminaRata"
        Me.btnEliminaRata.Size = New System.Drawing.Size(140, 26)
        Me.btnEliminaRata.Text = "Elimina scadenza"
        Me.btnEliminaRata.UseVisualStyleBackColor = True
        '
        'Elenco_ModPagamento
        '
        Me.lblDescrizione.Text = "Descrizione"
        Me.ClientSize = New System.Drawing.Size(680, 680)
        Me.btnOK.Text = "Seleziona"
        Me.Name = "Elenco_ModPagamento"
        Me.Text = "Modalità di Pagamento"
        CType(Me.dgRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panRate.ResumeLayout(False)
        Me.panRate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents chkPredefinito As CheckBox
    Friend WithEvents cmbAccreditoIn As ComboBox
    Friend WithEvents chkPagamentoImmediato As CheckBox
    Friend WithEvents cmbTipoPagamento As ComboBox
    Friend WithEvents cmbBanca As ComboBox
    Friend WithEvents chkOpzGiorniAdd As CheckBox
    Friend WithEvents txtGiorniAdd As TextBox
    Friend WithEvents panRate As Panel
    Friend WithEvents dgRate As DataGridView
    Friend WithEvents txtGiorniScad As TextBox
    Friend WithEvents chkFineMese As CheckBox
    Friend WithEvents btnAggiungiRata As Button
    Friend WithEvents btnEliminaRata As Button
End Class
