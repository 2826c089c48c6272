<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NuovoMovimentoContabile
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
        Me.lblData = New System.Windows.Forms.Label()
        Me.dteData = New System.Windows.Forms.DateTimePicker()
        Me.opzEntrata = New System.Windows.Forms.RadioButton()
        Me.opzUscita = New System.Windows.Forms.RadioButton()
        Me.lblCassaBanca = New System.Windows.Forms.Label()
        Me.cmbCassaBanca = New System.Windows.Forms.ComboBox()
        Me.lblConto = New System.Windows.Forms.Label()
        Me.cmbConto = New System.Windows.Forms.ComboBox()
        Me.btnPianoConti = New System.Windows.Forms.Button()
        Me.lblNominativo = New System.Windows.Forms.Label()
        Me.cmbNominativo = New System.Windows.Forms.ComboBox()
        Me.lblOperazione = New System.Windows.Forms.Label()
        Me.txtOperazione = New System.Windows.Forms.TextBox()
        Me.lblImporto = New System.Windows.Forms.Label()
        Me.txtImporto = New System.Windows.Forms.TextBox()
        Me.lblTipoPagamento = New System.Windows.Forms.Label()
        Me.cmbTipoPagamento = New System.Windows.Forms.ComboBox()
        Me.lblCodIva = New System.Windows.Forms.Label()
        Me.cmbCodIva = New System.Windows.Forms.ComboBox()
        Me.lblImponibile = New System.Windows.Forms.Label()
        Me.txtImponibile = New System.Windows.Forms.TextBox()
        Me.lblIva = New System.Windows.Forms.Label()
        Me.txtIva = New System.Windows.Forms.TextBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblData
        '
        Me.lblData.Location = New System.Drawing.Point(15, 18)
        Me.lblData.Name = "lblData"
        Me.lblData.AutoSize = True
        Me.lblData.Text = "Data:"
        '
        'dteData
        '
        Me.dteData.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteData.Location = New System.Drawing.Point(130, 15)
        Me.dteData.Name = "dteData"
        Me.dteData.Size = New System.Drawing.Size(110, 21)
        Me.dteData.TabIndex = 0
        '
        'opzEntrata
        '
        Me.opzEntrata.Location = New System.Drawing.Point(270, 16)
        Me.opzEntrata.Name = "opzEntrata"
        Me.opzEntrata.Size = New System.Drawing.Size(80, 20)
        Me.opzEntrata.TabIndex = 1
        Me.opzEntrata.Text = "Entrata"
        Me.opzEntrata.Checked = True
        '
        'opzUscita
        '
        Me.opzUscita.Location = New System.Drawing.Point(355, 16)
        Me.opzUscita.Name = "opzUscita"
        Me.opzUscita.Size = New System.Drawing.Size(80, 20)
        Me.opzUscita.TabIndex = 2
        Me.opzUscita.Text = "Uscita"
        '
        'lblCassaBanca
        '
        Me.lblCassaBanca.Location = New System.Drawing.Point(15, 48)
        Me.lblCassaBanca.Name = "lblCassaBanca"
        Me.lblCassaBanca.AutoSize = True
        Me.lblCassaBanca.Text = "Cassa / banca:"
        '
        'cmbCassaBanca
        '
        Me.cmbCassaBanca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCassaBanca.Location = New System.Drawing.Point(130, 45)
        Me.cmbCassaBanca.Name = "cmbCassaBanca"
        Me.cmbCassaBanca.Size = New System.Drawing.Size(380, 21)
        Me.cmbCassaBanca.TabIndex = 3
        '
        'lblConto
        '
        Me.lblConto.Location = New System.Drawing.Point(15, 78)
        Me.lblConto.Name = "lblConto"
        Me.lblConto.AutoSize = True
        Me.lblConto.Text = "Conto:"
        '
        'cmbConto
        '
        Me.cmbConto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConto.Location = New System.Drawing.Point(130, 75)
        Me.cmbConto.Name = "cmbConto"
        Me.cmbConto.Size = New System.Drawing.Size(345, 21)
        Me.cmbConto.TabIndex = 4
        '
        'btnPianoConti
        '
        Me.btnPianoConti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPianoConti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPianoConti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPianoConti.Location = New System.Drawing.Point(480, 74)
        Me.btnPianoConti.Name = "btnPianoConti"
        Me.btnPianoConti.Size = New System.Drawing.Size(30, 23)
        Me.btnPianoConti.TabIndex = 5
        Me.btnPianoConti.Text = "..."
        '
        'lblNominativo
        '
        Me.lblNominativo.Location = New System.Drawing.Point(15, 108)
        Me.lblNominativo.Name = "lblNominativo"
        Me.lblNominativo.AutoSize = True
        Me.lblNominativo.Text = "Nominativo:"
        '
        'cmbNominativo
        '
        Me.cmbNominativo.Location = New System.Drawing.Point(130, 105)
        Me.cmbNominativo.Name = "cmbNominativo"
        Me.cmbNominativo.Size = New System.Drawing.Size(380, 21)
        Me.cmbNominativo.TabIndex = 6
        '
        'lblOperazione
        '
        Me.lblOperazione.Location = New System.Drawing.Point(15, 138)
        Me.lblOperazione.Name = "lblOperazione"
        Me.lblOperazione.AutoSize = True
        Me.lblOperazione.Text = "Descrizione:"
        '
        'txtOperazione
        '
        Me.txtOperazione.Location = New System.Drawing.Point(130, 135)
        Me.txtOperazione.Name = "txtOperazione"
        Me.txtOperazione.Size = New System.Drawing.Size(380, 21)
        Me.txtOperazione.TabIndex = 7
        '
        'lblImporto
        '
        Me.lblImporto.Location = New System.Drawing.Point(15, 168)
        Me.lblImporto.Name = "lblImporto"
        Me.lblImporto.AutoSize = True
        Me.lblImporto.Text = "Importo:"
        '
        'txtImporto
        '
        Me.txtImporto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtImporto.Location = New System.Drawing.Point(130, 165)
        Me.txtImporto.Name = "txtImporto"
        Me.txtImporto.Size = New System.Drawing.Size(110, 21)
        Me.txtImporto.TabIndex = 8
        '
        'lblTipoPagamento
        '
        Me.lblTipoPagamento.Location = New System.Drawing.Point(255, 168)
        Me.lblTipoPagamento.Name = "lblTipoPagamento"
        Me.lblTipoPagamento.AutoSize = True
        Me.lblTipoPagamento.Text = "Pagamento:"
        '
        'cmbTipoPagamento
        '
        Me.cmbTipoPagamento.Location = New System.Drawing.Point(330, 165)
        Me.cmbTipoPagamento.Name = "cmbTipoPagamento"
        Me.cmbTipoPagamento.Size = New System.Drawing.Size(180, 21)
        Me.cmbTipoPagamento.TabIndex = 9
        '
        'lblCodIva
        '
        Me.lblCodIva.Location = New System.Drawing.Point(15, 198)
        Me.lblCodIva.Name = "lblCodIva"
        Me.lblCodIva.AutoSize = True
        Me.lblCodIva.Text = "IVA:"
        '
        'cmbCodIva
        '
        Me.cmbCodIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodIva.Location = New System.Drawing.Point(130, 195)
        Me.cmbCodIva.Name = "cmbCodIva"
        Me.cmbCodIva.Size = New System.Drawing.Size(200, 21)
        Me.cmbCodIva.TabIndex = 10
        '
        'lblImponibile
        '
        Me.lblImponibile.Location = New System.Drawing.Point(15, 228)
        Me.lblImponibile.Name = "lblImponibile"
        Me.lblImponibile.AutoSize = True
        Me.lblImponibile.Text = "Imponibile:"
        '
        'txtImponibile
        '
        Me.txtImponibile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtImponibile.Location = New System.Drawing.Point(130, 225)
        Me.txtImponibile.Name = "txtImponibile"
        Me.txtImponibile.Size = New System.Drawing.Size(110, 21)
        Me.txtImponibile.TabIndex = 11
        '
        'lblIva
        '
        Me.lblIva.Location = New System.Drawing.Point(255, 228)
        Me.lblIva.Name = "lblIva"
        Me.lblIva.AutoSize = True
        Me.lblIva.Text = "Imposta:"
        '
        'txtIva
        '
        Me.txtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIva.Location = New System.Drawing.Point(330, 225)
        Me.txtIva.Name = "txtIva"
        Me.txtIva.Size = New System.Drawing.Size(110, 21)
        Me.txtIva.TabIndex = 12
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(15, 258)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.AutoSize = True
        Me.lblNote.Text = "Note:"
        '
        'txtNote
        '
        Me.txtNote.Multiline = True
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Location = New System.Drawing.Point(130, 255)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(380, 75)
        Me.txtNote.TabIndex = 13
        '
        'lblInfo
        '
        Me.lblInfo.ForeColor = System.Drawing.Color.DimGray
        Me.lblInfo.Location = New System.Drawing.Point(15, 340)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(495, 40)
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalva.Location = New System.Drawing.Point(15, 395)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(110, 32)
        Me.btnSalva.TabIndex = 14
        Me.btnSalva.Text = "Salva"
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.Location = New System.Drawing.Point(130, 395)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(110, 32)
        Me.btnElimina.TabIndex = 15
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.Visible = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.Location = New System.Drawing.Point(400, 395)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(110, 32)
        Me.btnAnnulla.TabIndex = 16
        Me.btnAnnulla.Text = "Chiudi"
        '
        'NuovoMovimentoContabile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(530, 445)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnElimina)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.txtIva)
        Me.Controls.Add(Me.lblIva)
        Me.Controls.Add(Me.txtImponibile)
        Me.Controls.Add(Me.lblImponibile)
        Me.Controls.Add(Me.cmbCodIva)
        Me.Controls.Add(Me.lblCodIva)
        Me.Controls.Add(Me.cmbTipoPagamento)
        Me.Controls.Add(Me.lblTipoPagamento)
        Me.Controls.Add(Me.txtImporto)
        Me.Controls.Add(Me.lblImporto)
        Me.Controls.Add(Me.txtOperazione)
        Me.Controls.Add(Me.lblOperazione)
        Me.Controls.Add(Me.cmbNominativo)
        Me.Controls.Add(Me.lblNominativo)
        Me.Controls.Add(Me.btnPianoConti)
        Me.Controls.Add(Me.cmbConto)
        Me.Controls.Add(Me.lblConto)
        Me.Controls.Add(Me.cmbCassaBanca)
        Me.Controls.Add(Me.lblCassaBanca)
        Me.Controls.Add(Me.opzUscita)
        Me.Controls.Add(Me.opzEntrata)
        Me.Controls.Add(Me.dteData)
        Me.Controls.Add(Me.lblData)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnAnnulla
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "NuovoMovimentoContabile"
        Me.Text = "Scrittura contabile"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents dteData As System.Windows.Forms.DateTimePicker
    Friend WithEvents opzEntrata As System.Windows.Forms.RadioButton
    Friend WithEvents opzUscita As System.Windows.Forms.RadioButton
    Friend WithEvents lblCassaBanca As System.Windows.Forms.Label
    Friend WithEvents cmbCassaBanca As System.Windows.Forms.ComboBox
    Friend WithEvents lblConto As System.Windows.Forms.Label
    Friend WithEvents cmbConto As System.Windows.Forms.ComboBox
    Friend WithEvents btnPianoConti As System.Windows.Forms.Button
    Friend WithEvents lblNominativo As System.Windows.Forms.Label
    Friend WithEvents cmbNominativo As System.Windows.Forms.ComboBox
    Friend WithEvents lblOperazione As System.Windows.Forms.Label
    Friend WithEvents txtOperazione As System.Windows.Forms.TextBox
    Friend WithEvents lblImporto As System.Windows.Forms.Label
    Friend WithEvents txtImporto As System.Windows.Forms.TextBox
    Friend WithEvents lblTipoPagamento As System.Windows.Forms.Label
    Friend WithEvents cmbTipoPagamento As System.Windows.Forms.ComboBox
    Friend WithEvents lblCodIva As System.Windows.Forms.Label
    Friend WithEvents cmbCodIva As System.Windows.Forms.ComboBox
    Friend WithEvents lblImponibile As System.Windows.Forms.Label
    Friend WithEvents txtImponibile As System.Windows.Forms.TextBox
    Friend WithEvents lblIva As System.Windows.Forms.Label
    Friend WithEvents txtIva As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
