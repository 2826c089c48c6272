<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgScontiFornitore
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
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DlgScontiFornitore))
        Me.opzImportiIvati = New System.Windows.Forms.RadioButton()
        Me.opzPrzIvaEsclusa = New System.Windows.Forms.RadioButton()
        Me.lblArticolo = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.opzUltimi3 = New System.Windows.Forms.RadioButton()
        Me.opzTuttiGliSconti = New System.Windows.Forms.RadioButton()
        Me.opzUltimi5 = New System.Windows.Forms.RadioButton()
        Me.dgElencoSconti = New System.Windows.Forms.DataGridView()
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RagSociale_DescNominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrzListinoCostruttore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrzListinoCostruttoreIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sconto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sconto2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sconto3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrzAcqScontato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrzAcqScontatoIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgElencoSconti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'opzImportiIvati
        '
        Me.opzImportiIvati.AutoSize = True
        Me.opzImportiIvati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzImportiIvati.Location = New System.Drawing.Point(214, 21)
        Me.opzImportiIvati.Name = "opzImportiIvati"
        Me.opzImportiIvati.Size = New System.Drawing.Size(88, 17)
        Me.opzImportiIvati.TabIndex = 165
        Me.opzImportiIvati.Text = "Importi Ivati"
        Me.opzImportiIvati.UseVisualStyleBackColor = True
        '
        'opzPrzIvaEsclusa
        '
        Me.opzPrzIvaEsclusa.AutoSize = True
        Me.opzPrzIvaEsclusa.Checked = True
        Me.opzPrzIvaEsclusa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzPrzIvaEsclusa.Location = New System.Drawing.Point(51, 21)
        Me.opzPrzIvaEsclusa.Name = "opzPrzIvaEsclusa"
        Me.opzPrzIvaEsclusa.Size = New System.Drawing.Size(120, 17)
        Me.opzPrzIvaEsclusa.TabIndex = 164
        Me.opzPrzIvaEsclusa.TabStop = True
        Me.opzPrzIvaEsclusa.Text = "Importi Iva Esclusa"
        Me.opzPrzIvaEsclusa.UseVisualStyleBackColor = True
        '
        'lblArticolo
        '
        Me.lblArticolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblArticolo.BackColor = System.Drawing.Color.Transparent
        Me.lblArticolo.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArticolo.ForeColor = System.Drawing.Color.White
        Me.lblArticolo.Location = New System.Drawing.Point(15, 5)
        Me.lblArticolo.Name = "lblArticolo"
        Me.lblArticolo.Size = New System.Drawing.Size(699, 31)
        Me.lblArticolo.TabIndex = 163
        Me.lblArticolo.Text = "Articolo:"
        Me.lblArticolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox1.Controls.Add(Me.opzUltimi3)
        Me.GroupBox1.Controls.Add(Me.opzTuttiGliSconti)
        Me.GroupBox1.Controls.Add(Me.opzUltimi5)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 51)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(406, 44)
        Me.GroupBox1.TabIndex = 162
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Visualizza"
        '
        'opzUltimi3
        '
        Me.opzUltimi3.AutoSize = True
        Me.opzUltimi3.Checked = True
        Me.opzUltimi3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzUltimi3.Location = New System.Drawing.Point(57, 21)
        Me.opzUltimi3.Name = "opzUltimi3"
        Me.opzUltimi3.Size = New System.Drawing.Size(98, 17)
        Me.opzUltimi3.TabIndex = 162
        Me.opzUltimi3.TabStop = True
        Me.opzUltimi3.Text = "Ultimi 3 sconti"
        Me.opzUltimi3.UseVisualStyleBackColor = True
        '
        'opzTuttiGliSconti
        '
        Me.opzTuttiGliSconti.AutoSize = True
        Me.opzTuttiGliSconti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzTuttiGliSconti.Location = New System.Drawing.Point(281, 21)
        Me.opzTuttiGliSconti.Name = "opzTuttiGliSconti"
        Me.opzTuttiGliSconti.Size = New System.Drawing.Size(99, 17)
        Me.opzTuttiGliSconti.TabIndex = 161
        Me.opzTuttiGliSconti.Text = "Visualizza Tutti"
        Me.opzTuttiGliSconti.UseVisualStyleBackColor = True
        '
        'opzUltimi5
        '
        Me.opzUltimi5.AutoSize = True
        Me.opzUltimi5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzUltimi5.Location = New System.Drawing.Point(169, 21)
        Me.opzUltimi5.Name = "opzUltimi5"
        Me.opzUltimi5.Size = New System.Drawing.Size(98, 17)
        Me.opzUltimi5.TabIndex = 160
        Me.opzUltimi5.Text = "Ultimi 5 sconti"
        Me.opzUltimi5.UseVisualStyleBackColor = True
        '
        'dgElencoSconti
        '
        Me.dgElencoSconti.AllowUserToAddRows = False
        Me.dgElencoSconti.AllowUserToDeleteRows = False
        Me.dgElencoSconti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgElencoSconti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoSconti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElencoSconti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Data, Me.RagSociale_DescNominativo, Me.col_PrzListinoCostruttore, Me.col_PrzListinoCostruttoreIvato, Me.Sconto1, Me.Sconto2, Me.Sconto3, Me.col_PrzAcqScontato, Me.col_PrzAcqScontatoIvato})
        Me.dgElencoSconti.Location = New System.Drawing.Point(4, 100)
        Me.dgElencoSconti.MultiSelect = False
        Me.dgElencoSconti.Name = "dgElencoSconti"
        Me.dgElencoSconti.ReadOnly = True
        Me.dgElencoSconti.RowHeadersVisible = False
        Me.dgElencoSconti.RowHeadersWidth = 4
        Me.dgElencoSconti.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgElencoSconti.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgElencoSconti.Size = New System.Drawing.Size(729, 396)
        Me.dgElencoSconti.TabIndex = 0
        '
        'Data
        '
        Me.Data.DataPropertyName = "DataOperazione"
        DataGridViewCellStyle18.Format = "d"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.Data.DefaultCellStyle = DataGridViewCellStyle18
        Me.Data.HeaderText = "Data Registrazione"
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        Me.Data.Width = 80
        '
        'RagSociale_DescNominativo
        '
        Me.RagSociale_DescNominativo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.RagSociale_DescNominativo.DataPropertyName = "RagSociale_DescNominativo"
        Me.RagSociale_DescNominativo.HeaderText = "Fornitore"
        Me.RagSociale_DescNominativo.Name = "RagSociale_DescNominativo"
        Me.RagSociale_DescNominativo.ReadOnly = True
        '
        'col_PrzListinoCostruttore
        '
        Me.col_PrzListinoCostruttore.DataPropertyName = "PrezzoUnitario"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_PrzListinoCostruttore.DefaultCellStyle = DataGridViewCellStyle1
        Me.col_PrzListinoCostruttore.HeaderText = "Prz. Listino Costruttore (iva escl.)"
        Me.col_PrzListinoCostruttore.Name = "col_PrzListinoCostruttore"
        Me.col_PrzListinoCostruttore.ReadOnly = True
        '
        'col_PrzListinoCostruttoreIvato
        '
        Me.col_PrzListinoCostruttoreIvato.DataPropertyName = "PrzUnitarioIvato"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_PrzListinoCostruttoreIvato.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_PrzListinoCostruttoreIvato.HeaderText = "Prz. Listino Costruttore (ivato)"
        Me.col_PrzListinoCostruttoreIvato.Name = "col_PrzListinoCostruttoreIvato"
        Me.col_PrzListinoCostruttoreIvato.ReadOnly = True
        Me.col_PrzListinoCostruttoreIvato.Visible = False
        '
        'Sconto1
        '
        Me.Sconto1.DataPropertyName = "Sconto1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.Sconto1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Sconto1.HeaderText = "Sc% Ricevuto"
        Me.Sconto1.Name = "Sconto1"
        Me.Sconto1.ReadOnly = True
        Me.Sconto1.Width = 60
        '
        'Sconto2
        '
        Me.Sconto2.DataPropertyName = "Sconto2"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.Sconto2.DefaultCellStyle = DataGridViewCellStyle4
        Me.Sconto2.HeaderText = "Sc.2% "
        Me.Sconto2.Name = "Sconto2"
        Me.Sconto2.ReadOnly = True
        Me.Sconto2.Width = 60
        '
        'Sconto3
        '
        Me.Sconto3.DataPropertyName = "Sconto3"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.Sconto3.DefaultCellStyle = DataGridViewCellStyle5
        Me.Sconto3.HeaderText = "Sc.3% "
        Me.Sconto3.Name = "Sconto3"
        Me.Sconto3.ReadOnly = True
        Me.Sconto3.Width = 60
        '
        'col_PrzAcqScontato
        '
        Me.col_PrzAcqScontato.DataPropertyName = "PrzAcqScontato"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_PrzAcqScontato.DefaultCellStyle = DataGridViewCellStyle6
        Me.col_PrzAcqScontato.HeaderText = "Prz Acquisto Scontato (iva escl.)"
        Me.col_PrzAcqScontato.Name = "col_PrzAcqScontato"
        Me.col_PrzAcqScontato.ReadOnly = True
        '
        'col_PrzAcqScontatoIvato
        '
        Me.col_PrzAcqScontatoIvato.DataPropertyName = "PrzAcqScontatoIvato"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_PrzAcqScontatoIvato.DefaultCellStyle = DataGridViewCellStyle7
        Me.col_PrzAcqScontatoIvato.HeaderText = "Prz Acquisto Scontato (ivato)"
        Me.col_PrzAcqScontatoIvato.Name = "col_PrzAcqScontatoIvato"
        Me.col_PrzAcqScontatoIvato.ReadOnly = True
        Me.col_PrzAcqScontatoIvato.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel4.Controls.Add(Me.lblArticolo)
        Me.Panel4.Location = New System.Drawing.Point(4, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(729, 44)
        Me.Panel4.TabIndex = 726
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.opzImportiIvati)
        Me.GroupBox2.Controls.Add(Me.opzPrzIvaEsclusa)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(416, 51)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(317, 44)
        Me.GroupBox2.TabIndex = 727
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Visualizza importi"
        '
        'DlgScontiFornitore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(739, 500)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgElencoSconti)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DlgScontiFornitore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sconti Ricevuti Dal Fornitore"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgElencoSconti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgElencoSconti As DataGridView
    Friend WithEvents opzTuttiGliSconti As RadioButton
    Friend WithEvents opzUltimi5 As RadioButton
    Friend WithEvents ScontoFornitoreDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PrezzoUnitarioDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents opzUltimi3 As RadioButton
    Friend WithEvents IDArticoloDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents IDFornitoreDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents CategoriaDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents SocietàFDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DataOperazioneDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents CaricatoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ScaricatoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents IDMagazzinoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents CausaleDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents lblArticolo As Label
    Friend WithEvents opzImportiIvati As RadioButton
    Friend WithEvents opzPrzIvaEsclusa As RadioButton
    Friend WithEvents Panel4 As Panel
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Data As DataGridViewTextBoxColumn
    Friend WithEvents RagSociale_DescNominativo As DataGridViewTextBoxColumn
    Friend WithEvents col_PrzListinoCostruttore As DataGridViewTextBoxColumn
    Friend WithEvents col_PrzListinoCostruttoreIvato As DataGridViewTextBoxColumn
    Friend WithEvents Sconto1 As DataGridViewTextBoxColumn
    Friend WithEvents Sconto2 As DataGridViewTextBoxColumn
    Friend WithEvents Sconto3 As DataGridViewTextBoxColumn
    Friend WithEvents col_PrzAcqScontato As DataGridViewTextBoxColumn
    Friend WithEvents col_PrzAcqScontatoIvato As DataGridViewTextBoxColumn
End Class
