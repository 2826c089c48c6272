<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InsMovCorrisp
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
        Me.lblCodIva = New System.Windows.Forms.Label()
        Me.cmbCodIva = New System.Windows.Forms.ComboBox()
        Me.lblImporto = New System.Windows.Forms.Label()
        Me.txtImporto = New System.Windows.Forms.TextBox()
        Me.lblImponibileT = New System.Windows.Forms.Label()
        Me.lblImponibile = New System.Windows.Forms.Label()
        Me.lblIvaT = New System.Windows.Forms.Label()
        Me.lblIva = New System.Windows.Forms.Label()
        Me.lblCassaBanca = New System.Windows.Forms.Label()
        Me.cmbCassaBanca = New System.Windows.Forms.ComboBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.btnRegistra = New System.Windows.Forms.Button()
        Me.lblElenco = New System.Windows.Forms.Label()
        Me.dgCorrispettivi = New System.Windows.Forms.DataGridView()
        Me.lblTotMese = New System.Windows.Forms.Label()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        CType(Me.dgCorrispettivi, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.dteData.Location = New System.Drawing.Point(170, 15)
        Me.dteData.Name = "dteData"
        Me.dteData.Size = New System.Drawing.Size(110, 21)
        Me.dteData.TabIndex = 0
        '
        'lblCodIva
        '
        Me.lblCodIva.Location = New System.Drawing.Point(15, 48)
        Me.lblCodIva.Name = "lblCodIva"
        Me.lblCodIva.AutoSize = True
        Me.lblCodIva.Text = "Aliquota IVA:"
        '
        'cmbCodIva
        '
        Me.cmbCodIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodIva.Location = New System.Drawing.Point(170, 45)
        Me.cmbCodIva.Name = "cmbCodIva"
        Me.cmbCodIva.Size = New System.Drawing.Size(220, 21)
        Me.cmbCodIva.TabIndex = 1
        '
        'lblImporto
        '
        Me.lblImporto.Location = New System.Drawing.Point(15, 78)
        Me.lblImporto.Name = "lblImporto"
        Me.lblImporto.AutoSize = True
        Me.lblImporto.Text = "Corrispettivo (IVA inclusa):"
        '
        'txtImporto
        '
        Me.txtImporto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtImporto.Location = New System.Drawing.Point(170, 75)
        Me.txtImporto.Name = "txtImporto"
        Me.txtImporto.Size = New System.Drawing.Size(110, 21)
        Me.txtImporto.TabIndex = 2
        '
        'lblImponibileT
        '
        Me.lblImponibileT.Location = New System.Drawing.Point(15, 108)
        Me.lblImponibileT.Name = "lblImponibileT"
        Me.lblImponibileT.AutoSize = True
        Me.lblImponibileT.Text = "Imponibile:"
        '
        'lblImponibile
        '
        Me.lblImponibile.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblImponibile.Location = New System.Drawing.Point(170, 108)
        Me.lblImponibile.Name = "lblImponibile"
        Me.lblImponibile.Size = New System.Drawing.Size(110, 15)
        '
        'lblIvaT
        '
        Me.lblIvaT.Location = New System.Drawing.Point(300, 108)
        Me.lblIvaT.Name = "lblIvaT"
        Me.lblIvaT.AutoSize = True
        Me.lblIvaT.Text = "Imposta:"
        '
        'lblIva
        '
        Me.lblIva.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblIva.Location = New System.Drawing.Point(360, 108)
        Me.lblIva.Name = "lblIva"
        Me.lblIva.Size = New System.Drawing.Size(110, 15)
        '
        'lblCassaBanca
        '
        Me.lblCassaBanca.Location = New System.Drawing.Point(15, 138)
        Me.lblCassaBanca.Name = "lblCassaBanca"
        Me.lblCassaBanca.AutoSize = True
        Me.lblCassaBanca.Text = "Incassato in:"
        '
        'cmbCassaBanca
        '
        Me.cmbCassaBanca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCassaBanca.Location = New System.Drawing.Point(170, 135)
        Me.cmbCassaBanca.Name = "cmbCassaBanca"
        Me.cmbCassaBanca.Size = New System.Drawing.Size(300, 21)
        Me.cmbCassaBanca.TabIndex = 3
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(15, 168)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.AutoSize = True
        Me.lblNote.Text = "Note:"
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(170, 165)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(300, 21)
        Me.txtNote.TabIndex = 4
        '
        'btnRegistra
        '
        Me.btnRegistra.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRegistra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegistra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRegistra.Location = New System.Drawing.Point(170, 197)
        Me.btnRegistra.Name = "btnRegistra"
        Me.btnRegistra.Size = New System.Drawing.Size(110, 32)
        Me.btnRegistra.TabIndex = 5
        Me.btnRegistra.Text = "Registra"
        '
        'lblElenco
        '
        Me.lblElenco.Location = New System.Drawing.Point(15, 245)
        Me.lblElenco.Name = "lblElenco"
        Me.lblElenco.AutoSize = True
        Me.lblElenco.Text = "Corrispettivi registrati nel mese:"
        '
        'dgCorrispettivi
        '
        Me.dgCorrispettivi.AllowUserToAddRows = False
        Me.dgCorrispettivi.AllowUserToDeleteRows = False
        Me.dgCorrispettivi.ReadOnly = True
        Me.dgCorrispettivi.RowHeadersVisible = False
        Me.dgCorrispettivi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCorrispettivi.MultiSelect = False
        Me.dgCorrispettivi.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgCorrispettivi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCorrispettivi.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgCorrispettivi.Location = New System.Drawing.Point(15, 263)
        Me.dgCorrispettivi.Name = "dgCorrispettivi"
        Me.dgCorrispettivi.Size = New System.Drawing.Size(590, 165)
        Me.dgCorrispettivi.TabIndex = 6
        '
        'lblTotMese
        '
        Me.lblTotMese.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotMese.Location = New System.Drawing.Point(15, 443)
        Me.lblTotMese.Name = "lblTotMese"
        Me.lblTotMese.Size = New System.Drawing.Size(300, 18)
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.Location = New System.Drawing.Point(380, 438)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(110, 32)
        Me.btnElimina.TabIndex = 7
        Me.btnElimina.Text = "Elimina"
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Location = New System.Drawing.Point(495, 438)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 32)
        Me.btnChiudi.TabIndex = 8
        Me.btnChiudi.Text = "Chiudi"
        '
        'InsMovCorrisp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(620, 485)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.btnElimina)
        Me.Controls.Add(Me.lblTotMese)
        Me.Controls.Add(Me.dgCorrispettivi)
        Me.Controls.Add(Me.lblElenco)
        Me.Controls.Add(Me.btnRegistra)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.cmbCassaBanca)
        Me.Controls.Add(Me.lblCassaBanca)
        Me.Controls.Add(Me.lblIva)
        Me.Controls.Add(Me.lblIvaT)
        Me.Controls.Add(Me.lblImponibile)
        Me.Controls.Add(Me.lblImponibileT)
        Me.Controls.Add(Me.txtImporto)
        Me.Controls.Add(Me.lblImporto)
        Me.Controls.Add(Me.cmbCodIva)
        Me.Controls.Add(Me.lblCodIva)
        Me.Controls.Add(Me.dteData)
        Me.Controls.Add(Me.lblData)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnChiudi
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "InsMovCorrisp"
        Me.Text = "Registrazione corrispettivi"
        CType(Me.dgCorrispettivi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents dteData As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCodIva As System.Windows.Forms.Label
    Friend WithEvents cmbCodIva As System.Windows.Forms.ComboBox
    Friend WithEvents lblImporto As System.Windows.Forms.Label
    Friend WithEvents txtImporto As System.Windows.Forms.TextBox
    Friend WithEvents lblImponibileT As System.Windows.Forms.Label
    Friend WithEvents lblImponibile As System.Windows.Forms.Label
    Friend WithEvents lblIvaT As System.Windows.Forms.Label
    Friend WithEvents lblIva As System.Windows.Forms.Label
    Friend WithEvents lblCassaBanca As System.Windows.Forms.Label
    Friend WithEvents cmbCassaBanca As System.Windows.Forms.ComboBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents btnRegistra As System.Windows.Forms.Button
    Friend WithEvents lblElenco As System.Windows.Forms.Label
    Friend WithEvents dgCorrispettivi As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotMese As System.Windows.Forms.Label
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
