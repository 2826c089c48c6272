<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmModifLottoSeriale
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmModifLottoSeriale))
        Me.lblNumSerLotto = New System.Windows.Forms.Label()
        Me.txtLottoSeriale = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtQtaDaRettificare = New System.Windows.Forms.TextBox()
        Me.dteDataScad = New System.Windows.Forms.DateTimePicker()
        Me.txtDataScadenza = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDescrArticolo = New System.Windows.Forms.Label()
        Me.dteDataOperazione = New System.Windows.Forms.DateTimePicker()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.dgMovimenti = New System.Windows.Forms.DataGridView()
        Me.IDMovArticoli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOperazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialeLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Scadenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Caricato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Scaricato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDMagazzino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDTipologiaArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnELimina = New System.Windows.Forms.Button()
        Me.btnModificaMov = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        CType(Me.dgMovimenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNumSerLotto
        '
        Me.lblNumSerLotto.AutoSize = True
        Me.lblNumSerLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumSerLotto.Location = New System.Drawing.Point(11, 9)
        Me.lblNumSerLotto.Name = "lblNumSerLotto"
        Me.lblNumSerLotto.Size = New System.Drawing.Size(105, 13)
        Me.lblNumSerLotto.TabIndex = 578
        Me.lblNumSerLotto.Text = "Num Seriale / Lotto"
        '
        'txtLottoSeriale
        '
        Me.txtLottoSeriale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLottoSeriale.Location = New System.Drawing.Point(3, 25)
        Me.txtLottoSeriale.Name = "txtLottoSeriale"
        Me.txtLottoSeriale.Size = New System.Drawing.Size(198, 22)
        Me.txtLottoSeriale.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(253, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 580
        Me.Label1.Text = "Giacenza"
        '
        'txtQtaDaRettificare
        '
        Me.txtQtaDaRettificare.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtaDaRettificare.Location = New System.Drawing.Point(247, 25)
        Me.txtQtaDaRettificare.Name = "txtQtaDaRettificare"
        Me.txtQtaDaRettificare.Size = New System.Drawing.Size(73, 22)
        Me.txtQtaDaRettificare.TabIndex = 2
        Me.txtQtaDaRettificare.Text = "1"
        Me.txtQtaDaRettificare.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dteDataScad
        '
        Me.dteDataScad.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataScad.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataScad.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataScad.Location = New System.Drawing.Point(418, 25)
        Me.dteDataScad.Name = "dteDataScad"
        Me.dteDataScad.Size = New System.Drawing.Size(17, 22)
        Me.dteDataScad.TabIndex = 658
        Me.dteDataScad.TabStop = False
        '
        'txtDataScadenza
        '
        Me.txtDataScadenza.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataScadenza.Location = New System.Drawing.Point(337, 25)
        Me.txtDataScadenza.Mask = "00/00/0000"
        Me.txtDataScadenza.Name = "txtDataScadenza"
        Me.txtDataScadenza.Size = New System.Drawing.Size(98, 22)
        Me.txtDataScadenza.TabIndex = 3
        Me.txtDataScadenza.ValidatingType = GetType(Date)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(334, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 659
        Me.Label2.Text = "Data Scad. Lotto"
        '
        'lblDescrArticolo
        '
        Me.lblDescrArticolo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescrArticolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDescrArticolo.Location = New System.Drawing.Point(7, 14)
        Me.lblDescrArticolo.Name = "lblDescrArticolo"
        Me.lblDescrArticolo.Size = New System.Drawing.Size(468, 27)
        Me.lblDescrArticolo.TabIndex = 580
        Me.lblDescrArticolo.Text = "Descrizione Articolo"
        Me.lblDescrArticolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dteDataOperazione
        '
        Me.dteDataOperazione.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataOperazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataOperazione.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataOperazione.Location = New System.Drawing.Point(4, 26)
        Me.dteDataOperazione.Name = "dteDataOperazione"
        Me.dteDataOperazione.Size = New System.Drawing.Size(195, 22)
        Me.dteDataOperazione.TabIndex = 581
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(9, 9)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(94, 13)
        Me.Label58.TabIndex = 582
        Me.Label58.Text = "Data Operazione"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(248, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 669
        Me.Label10.Text = "Magazzino"
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagazzino.DisplayMember = "Magazzino"
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(241, 26)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(234, 21)
        Me.cmbMagazzino.TabIndex = 668
        Me.cmbMagazzino.ValueMember = "IDMagazzino"
        '
        'dgMovimenti
        '
        Me.dgMovimenti.AllowUserToAddRows = False
        Me.dgMovimenti.AllowUserToDeleteRows = False
        Me.dgMovimenti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgMovimenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgMovimenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDMovArticoli, Me.IDArticolo, Me.DataOperazione, Me.SerialeLotto, Me.Scadenza, Me.Caricato, Me.Scaricato, Me.IDMagazzino, Me.IDTipologiaArticolo})
        Me.dgMovimenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgMovimenti.GridColor = System.Drawing.Color.Gainsboro
        Me.dgMovimenti.Location = New System.Drawing.Point(6, 188)
        Me.dgMovimenti.Name = "dgMovimenti"
        Me.dgMovimenti.ReadOnly = True
        Me.dgMovimenti.RowHeadersWidth = 21
        Me.dgMovimenti.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgMovimenti.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgMovimenti.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgMovimenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgMovimenti.Size = New System.Drawing.Size(480, 217)
        Me.dgMovimenti.TabIndex = 672
        '
        'IDMovArticoli
        '
        Me.IDMovArticoli.DataPropertyName = "IDMovArticoli"
        Me.IDMovArticoli.HeaderText = "IDMovArticoli"
        Me.IDMovArticoli.Name = "IDMovArticoli"
        Me.IDMovArticoli.ReadOnly = True
        Me.IDMovArticoli.Visible = False
        Me.IDMovArticoli.Width = 60
        '
        'IDArticolo
        '
        Me.IDArticolo.DataPropertyName = "IDArticolo"
        Me.IDArticolo.HeaderText = "IDArticolo"
        Me.IDArticolo.Name = "IDArticolo"
        Me.IDArticolo.ReadOnly = True
        Me.IDArticolo.Visible = False
        Me.IDArticolo.Width = 60
        '
        'DataOperazione
        '
        Me.DataOperazione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataOperazione.DataPropertyName = "DataOperazione"
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataOperazione.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataOperazione.HeaderText = "Data Operazione"
        Me.DataOperazione.Name = "DataOperazione"
        Me.DataOperazione.ReadOnly = True
        '
        'SerialeLotto
        '
        Me.SerialeLotto.DataPropertyName = "SerialeLotto"
        Me.SerialeLotto.HeaderText = "SerialeLotto"
        Me.SerialeLotto.Name = "SerialeLotto"
        Me.SerialeLotto.ReadOnly = True
        Me.SerialeLotto.Width = 120
        '
        'Scadenza
        '
        Me.Scadenza.DataPropertyName = "Scadenza"
        Me.Scadenza.HeaderText = "Scadenza"
        Me.Scadenza.Name = "Scadenza"
        Me.Scadenza.ReadOnly = True
        '
        'Caricato
        '
        Me.Caricato.DataPropertyName = "Caricato"
        Me.Caricato.HeaderText = "Caricato"
        Me.Caricato.Name = "Caricato"
        Me.Caricato.ReadOnly = True
        Me.Caricato.Width = 60
        '
        'Scaricato
        '
        Me.Scaricato.DataPropertyName = "Scaricato"
        Me.Scaricato.HeaderText = "Scaricato"
        Me.Scaricato.Name = "Scaricato"
        Me.Scaricato.ReadOnly = True
        Me.Scaricato.Width = 60
        '
        'IDMagazzino
        '
        Me.IDMagazzino.DataPropertyName = "IDMagazzino"
        Me.IDMagazzino.HeaderText = "IDMagazzino"
        Me.IDMagazzino.Name = "IDMagazzino"
        Me.IDMagazzino.ReadOnly = True
        Me.IDMagazzino.Visible = False
        Me.IDMagazzino.Width = 60
        '
        'IDTipologiaArticolo
        '
        Me.IDTipologiaArticolo.DataPropertyName = "IDTipologiaArticolo"
        Me.IDTipologiaArticolo.HeaderText = "IDTipologiaArticolo"
        Me.IDTipologiaArticolo.Name = "IDTipologiaArticolo"
        Me.IDTipologiaArticolo.ReadOnly = True
        Me.IDTipologiaArticolo.Visible = False
        Me.IDTipologiaArticolo.Width = 50
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel4.Controls.Add(Me.btnELimina)
        Me.Panel4.Controls.Add(Me.btnModificaMov)
        Me.Panel4.Controls.Add(Me.btnClose)
        Me.Panel4.Location = New System.Drawing.Point(6, 410)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(480, 44)
        Me.Panel4.TabIndex = 726
        '
        'btnELimina
        '
        Me.btnELimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnELimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnELimina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnELimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnELimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnELimina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnELimina.ForeColor = System.Drawing.Color.Black
        Me.btnELimina.Image = My.Resources.Resources.w10_cancel_32px
        Me.btnELimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnELimina.Location = New System.Drawing.Point(275, 4)
        Me.btnELimina.Name = "btnELimina"
        Me.btnELimina.Size = New System.Drawing.Size(100, 36)
        Me.btnELimina.TabIndex = 474
        Me.btnELimina.Text = "Elimina"
        Me.btnELimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnELimina.UseVisualStyleBackColor = False
        '
        'btnModificaMov
        '
        Me.btnModificaMov.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModificaMov.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModificaMov.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModificaMov.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModificaMov.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModificaMov.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModificaMov.ForeColor = System.Drawing.Color.Black
        Me.btnModificaMov.Image = My.Resources.Resources.w10_save_close_32px
        Me.btnModificaMov.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModificaMov.Location = New System.Drawing.Point(175, 4)
        Me.btnModificaMov.Name = "btnModificaMov"
        Me.btnModificaMov.Size = New System.Drawing.Size(100, 36)
        Me.btnModificaMov.TabIndex = 473
        Me.btnModificaMov.Text = "Salva"
        Me.btnModificaMov.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnModificaMov.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.GhostWhite
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = My.Resources.Resources.win10_exit_32px
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(375, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 36)
        Me.btnClose.TabIndex = 472
        Me.btnClose.Text = "Esci"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblDescrArticolo)
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 59)
        Me.Panel1.TabIndex = 728
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtDataScadenza)
        Me.Panel2.Controls.Add(Me.dteDataScad)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txtLottoSeriale)
        Me.Panel2.Controls.Add(Me.txtQtaDaRettificare)
        Me.Panel2.Controls.Add(Me.lblNumSerLotto)
        Me.Panel2.Location = New System.Drawing.Point(5, 68)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(480, 55)
        Me.Panel2.TabIndex = 729
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.dteDataOperazione)
        Me.Panel3.Controls.Add(Me.cmbMagazzino)
        Me.Panel3.Controls.Add(Me.Label58)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Location = New System.Drawing.Point(5, 129)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(480, 55)
        Me.Panel3.TabIndex = 729
        '
        'FrmModifLottoSeriale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(490, 457)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.dgMovimenti)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmModifLottoSeriale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dettaglio Movimenti Articolo "
        CType(Me.dgMovimenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNumSerLotto As Label
    Friend WithEvents txtLottoSeriale As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtQtaDaRettificare As TextBox
    Friend WithEvents dteDataScad As DateTimePicker
    Friend WithEvents txtDataScadenza As MaskedTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lblDescrArticolo As Label
    Friend WithEvents dteDataOperazione As DateTimePicker
    Friend WithEvents Label58 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents cmbMagazzino As ComboBox
    Friend WithEvents dgMovimenti As DataGridView
    Friend WithEvents IDMovArticoli As DataGridViewTextBoxColumn
    Friend WithEvents IDArticolo As DataGridViewTextBoxColumn
    Friend WithEvents DataOperazione As DataGridViewTextBoxColumn
    Friend WithEvents SerialeLotto As DataGridViewTextBoxColumn
    Friend WithEvents Scadenza As DataGridViewTextBoxColumn
    Friend WithEvents Caricato As DataGridViewTextBoxColumn
    Friend WithEvents Scaricato As DataGridViewTextBoxColumn
    Friend WithEvents IDMagazzino As DataGridViewTextBoxColumn
    Friend WithEvents IDTipologiaArticolo As DataGridViewTextBoxColumn
    Friend WithEvents Panel4 As Panel
    Friend WithEvents btnClose As Button
    Friend WithEvents btnELimina As Button
    Friend WithEvents btnModificaMov As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
End Class
