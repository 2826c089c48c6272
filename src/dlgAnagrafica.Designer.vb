<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAnagrafica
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtCercaXRagSociale = New System.Windows.Forms.TextBox()
        Me.dgElencoNominativi = New System.Windows.Forms.DataGridView()
        Me.colIDAnagrafica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCitta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblNumRec = New System.Windows.Forms.Label()
        CType(Me.dgElencoNominativi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCercaXRagSociale
        '
        Me.txtCercaXRagSociale.BackColor = System.Drawing.Color.LightYellow
        Me.txtCercaXRagSociale.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtCercaXRagSociale.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtCercaXRagSociale.Location = New System.Drawing.Point(0, 0)
        Me.txtCercaXRagSociale.Name = "txtCercaXRagSociale"
        Me.txtCercaXRagSociale.Size = New System.Drawing.Size(300, 23)
        Me.txtCercaXRagSociale.TabIndex = 0
        '
        'dgElencoNominativi
        '
        Me.dgElencoNominativi.AllowUserToAddRows = False
        Me.dgElencoNominativi.AllowUserToDeleteRows = False
        Me.dgElencoNominativi.AllowUserToResizeRows = False
        Me.dgElencoNominativi.AutoGenerateColumns = False
        Me.dgElencoNominativi.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoNominativi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElencoNominativi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDAnagrafica, Me.colDescrizione, Me.colCitta})
        Me.dgElencoNominativi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgElencoNominativi.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgElencoNominativi.Location = New System.Drawing.Point(0, 23)
        Me.dgElencoNominativi.MultiSelect = False
        Me.dgElencoNominativi.Name = "dgElencoNominativi"
        Me.dgElencoNominativi.ReadOnly = True
        Me.dgElencoNominativi.RowHeadersVisible = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.dgElencoNominativi.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgElencoNominativi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgElencoNominativi.Size = New System.Drawing.Size(300, 261)
        Me.dgElencoNominativi.StandardTab = True
        Me.dgElencoNominativi.TabIndex = 1
        '
        'colIDAnagrafica
        '
        Me.colIDAnagrafica.DataPropertyName = "IDAnagrafica"
        Me.colIDAnagrafica.HeaderText = "ID"
        Me.colIDAnagrafica.Name = "colIDAnagrafica"
        Me.colIDAnagrafica.ReadOnly = True
        Me.colIDAnagrafica.Visible = False
        '
        'colDescrizione
        '
        Me.colDescrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescrizione.DataPropertyName = "DescrizioneNominativo"
        Me.colDescrizione.HeaderText = "Rag Sociale"
        Me.colDescrizione.Name = "colDescrizione"
        Me.colDescrizione.ReadOnly = True
        '
        'colCitta
        '
        Me.colCitta.DataPropertyName = "Città"
        Me.colCitta.HeaderText = "Città"
        Me.colCitta.Name = "colCitta"
        Me.colCitta.ReadOnly = True
        Me.colCitta.Width = 90
        '
        'lblNumRec
        '
        Me.lblNumRec.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblNumRec.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblNumRec.ForeColor = System.Drawing.Color.White
        Me.lblNumRec.Location = New System.Drawing.Point(0, 284)
        Me.lblNumRec.Name = "lblNumRec"
        Me.lblNumRec.Size = New System.Drawing.Size(300, 16)
        Me.lblNumRec.TabIndex = 2
        Me.lblNumRec.Text = "Invio = scegli   Esc = chiudi"
        '
        'dlgAnagrafica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(300, 300)
        Me.Controls.Add(Me.dgElencoNominativi)
        Me.Controls.Add(Me.lblNumRec)
        Me.Controls.Add(Me.txtCercaXRagSociale)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAnagrafica"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ricerca Nominativo"
        CType(Me.dgElencoNominativi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCercaXRagSociale As System.Windows.Forms.TextBox
    Friend WithEvents dgElencoNominativi As System.Windows.Forms.DataGridView
    Friend WithEvents colIDAnagrafica As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCitta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblNumRec As System.Windows.Forms.Label
End Class
