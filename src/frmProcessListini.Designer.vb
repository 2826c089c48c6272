<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProcessListini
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
        Me.components = New System.ComponentModel.Container()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.dgListini = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pbAggiornamento = New System.Windows.Forms.ProgressBar()
        Me.lblStato = New System.Windows.Forms.Label()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.colIDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colListino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrezzoAttuale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrezzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrezzoIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.dgListini, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblInfo.Location = New System.Drawing.Point(0, 0)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(640, 36)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "I prezzi di acquisto sono cambiati: questi listini si aggiornano automaticamente dal prezzo base."
        Me.lblInfo.AutoSize = False
        Me.lblInfo.Padding = New System.Windows.Forms.Padding(8, 8, 0, 0)
        '
        'dgListini
        '
        Me.dgListini.AllowUserToAddRows = False
        Me.dgListini.AllowUserToDeleteRows = False
        Me.dgListini.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgListini.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgListini.RowHeadersVisible = False
        Me.dgListini.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgListini.AutoGenerateColumns = False
        Me.dgListini.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDArticolo, Me.colCodice, Me.colDescrizione, Me.colListino, Me.colPrezzoAttuale, Me.colPrezzo, Me.colPrezzoIvato})
        Me.dgListini.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgListini.Location = New System.Drawing.Point(0, 36)
        Me.dgListini.Name = "dgListini"
        Me.dgListini.Size = New System.Drawing.Size(640, 290)
        Me.dgListini.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pbAggiornamento)
        Me.Panel1.Controls.Add(Me.lblStato)
        Me.Panel1.Controls.Add(Me.btnAggiorna)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 326)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(640, 54)
        Me.Panel1.TabIndex = 2
        '
        'pbAggiornamento
        '
        Me.pbAggiornamento.Location = New System.Drawing.Point(10, 16)
        Me.pbAggiornamento.Name = "pbAggiornamento"
        Me.pbAggiornamento.Size = New System.Drawing.Size(300, 20)
        Me.pbAggiornamento.TabIndex = 0
        '
        'lblStato
        '
        Me.lblStato.AutoSize = True
        Me.lblStato.Location = New System.Drawing.Point(318, 19)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(60, 15)
        Me.lblStato.TabIndex = 1
        Me.lblStato.Text = ""
        '
        'btnAggiorna
        '
        Me.btnAggiorna.Location = New System.Drawing.Point(440, 14)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(90, 25)
        Me.btnAggiorna.TabIndex = 2
        Me.btnAggiorna.Text = "Aggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(540, 14)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(90, 25)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Text = "Non aggiornare"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'colIDArticolo
        '
        Me.colIDArticolo.DataPropertyName = "IDArticolo"
        Me.colIDArticolo.HeaderText = "ID Art."
        Me.colIDArticolo.Name = "colIDArticolo"
        Me.colIDArticolo.ReadOnly = True
        Me.colIDArticolo.Width = 50
        Me.colIDArticolo.Visible = False
        '
        'colCodice
        '
        Me.colCodice.DataPropertyName = "CodiceArticolo"
        Me.colCodice.HeaderText = "Codice"
        Me.colCodice.Name = "colCodice"
        Me.colCodice.ReadOnly = True
        Me.colCodice.Width = 100
        '
        'colDescrizione
        '
        Me.colDescrizione.DataPropertyName = "Descrizione"
        Me.colDescrizione.HeaderText = "Descrizione"
        Me.colDescrizione.Name = "colDescrizione"
        Me.colDescrizione.ReadOnly = True
        Me.colDescrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'colListino
        '
        Me.colListino.DataPropertyName = "Listino"
        Me.colListino.HeaderText = "Listino"
        Me.colListino.Name = "colListino"
        Me.colListino.ReadOnly = True
        Me.colListino.Width = 120
        '
        'colPrezzoAttuale
        '
        Me.colPrezzoAttuale.DataPropertyName = "PrezzoAttuale"
        Dim colPrezzoAttualeStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colPrezzoAttualeStyle.Format = "N2"
        colPrezzoAttualeStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPrezzoAttuale.DefaultCellStyle = colPrezzoAttualeStyle
        Me.colPrezzoAttuale.HeaderText = "Prezzo attuale"
        Me.colPrezzoAttuale.Name = "colPrezzoAttuale"
        Me.colPrezzoAttuale.ReadOnly = True
        Me.colPrezzoAttuale.Width = 90
        '
        'colPrezzo
        '
        Me.colPrezzo.DataPropertyName = "Prezzo"
        Dim colPrezzoStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colPrezzoStyle.Format = "N2"
        colPrezzoStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPrezzo.DefaultCellStyle = colPrezzoStyle
        Me.colPrezzo.HeaderText = "Nuovo prezzo"
        Me.colPrezzo.Name = "colPrezzo"
        Me.colPrezzo.ReadOnly = True
        Me.colPrezzo.Width = 90
        '
        'colPrezzoIvato
        '
        Me.colPrezzoIvato.DataPropertyName = "PrezzoIvato"
        Dim colPrezzoIvatoStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colPrezzoIvatoStyle.Format = "N2"
        colPrezzoIvatoStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPrezzoIvato.DefaultCellStyle = colPrezzoIvatoStyle
        Me.colPrezzoIvato.HeaderText = "Nuovo ivato"
        Me.colPrezzoIvato.Name = "colPrezzoIvato"
        Me.colPrezzoIvato.ReadOnly = True
        Me.colPrezzoIvato.Width = 90
        '
        'frmProcessListini
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(640, 380)
        Me.Controls.Add(Me.dgListini)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmProcessListini"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aggiornamento listini di vendita"
        Me.ShowInTaskbar = False
        CType(Me.dgListini, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents dgListini As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pbAggiornamento As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStato As System.Windows.Forms.Label
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents colIDArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colListino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrezzoAttuale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrezzo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrezzoIvato As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
