<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogAttività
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnDelAll = New System.Windows.Forms.Button()
        Me.btnDelSelezionati = New System.Windows.Forms.Button()
        Me.chkFiltraLogSincronizzazione = New System.Windows.Forms.CheckBox()
        Me.btnCLose = New System.Windows.Forms.Button()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.dgLog = New System.Windows.Forms.DataGridView()
        Me.IDLog = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_FormInteressata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOperazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUtente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCassa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDelete = New System.Windows.Forms.DataGridViewImageColumn()
        Me.LinkAnnullaFiltro = New System.Windows.Forms.LinkLabel()
        Me.cmbOperatore = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtIDUtente = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.panDateRicerca = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dteDataFine = New System.Windows.Forms.DateTimePicker()
        Me.dteDataInizio = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.opzDate = New System.Windows.Forms.RadioButton()
        Me.opzGiornoCorr = New System.Windows.Forms.RadioButton()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3.SuspendLayout()
        CType(Me.dgLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.panDateRicerca.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnDelAll)
        Me.Panel3.Controls.Add(Me.btnDelSelezionati)
        Me.Panel3.Controls.Add(Me.chkFiltraLogSincronizzazione)
        Me.Panel3.Controls.Add(Me.btnCLose)
        Me.Panel3.Controls.Add(Me.btnStampa)
        Me.Panel3.Location = New System.Drawing.Point(3, 561)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(898, 46)
        Me.Panel3.TabIndex = 726
        '
        'btnDelAll
        '
        Me.btnDelAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelAll.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDelAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelAll.ForeColor = System.Drawing.Color.Black
        Me.btnDelAll.Image = My.Resources.Resources.w10_trash_32px
        Me.btnDelAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelAll.Location = New System.Drawing.Point(457, 2)
        Me.btnDelAll.Name = "btnDelAll"
        Me.btnDelAll.Size = New System.Drawing.Size(108, 40)
        Me.btnDelAll.TabIndex = 742
        Me.btnDelAll.TabStop = False
        Me.btnDelAll.Text = "Elimina tutti"
        Me.btnDelAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelAll.UseVisualStyleBackColor = False
        '
        'btnDelSelezionati
        '
        Me.btnDelSelezionati.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelSelezionati.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDelSelezionati.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelSelezionati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelSelezionati.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelSelezionati.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelSelezionati.ForeColor = System.Drawing.Color.Black
        Me.btnDelSelezionati.Image = My.Resources.Resources.w10_delete_row_32px
        Me.btnDelSelezionati.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelSelezionati.Location = New System.Drawing.Point(565, 2)
        Me.btnDelSelezionati.Name = "btnDelSelezionati"
        Me.btnDelSelezionati.Size = New System.Drawing.Size(108, 40)
        Me.btnDelSelezionati.TabIndex = 741
        Me.btnDelSelezionati.TabStop = False
        Me.btnDelSelezionati.Text = "Elimina Log selezionati"
        Me.btnDelSelezionati.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelSelezionati.UseVisualStyleBackColor = False
        '
        'chkFiltraLogSincronizzazione
        '
        Me.chkFiltraLogSincronizzazione.AutoSize = True
        Me.chkFiltraLogSincronizzazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFiltraLogSincronizzazione.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFiltraLogSincronizzazione.ForeColor = System.Drawing.Color.White
        Me.chkFiltraLogSincronizzazione.Location = New System.Drawing.Point(8, 15)
        Me.chkFiltraLogSincronizzazione.Name = "chkFiltraLogSincronizzazione"
        Me.chkFiltraLogSincronizzazione.Size = New System.Drawing.Size(195, 21)
        Me.chkFiltraLogSincronizzazione.TabIndex = 740
        Me.chkFiltraLogSincronizzazione.Text = "Mostra Log Sincronizzazione"
        Me.chkFiltraLogSincronizzazione.UseVisualStyleBackColor = True
        Me.chkFiltraLogSincronizzazione.Visible = False
        '
        'btnCLose
        '
        Me.btnCLose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCLose.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCLose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCLose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCLose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCLose.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCLose.ForeColor = System.Drawing.Color.Black
        Me.btnCLose.Image = My.Resources.Resources.win10_exit_32px
        Me.btnCLose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCLose.Location = New System.Drawing.Point(781, 2)
        Me.btnCLose.Name = "btnCLose"
        Me.btnCLose.Size = New System.Drawing.Size(108, 40)
        Me.btnCLose.TabIndex = 4
        Me.btnCLose.Text = "Chiudi"
        Me.btnCLose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCLose.UseVisualStyleBackColor = False
        '
        'btnStampa
        '
        Me.btnStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStampa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnStampa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStampa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.ForeColor = System.Drawing.Color.Black
        Me.btnStampa.Image = My.Resources.Resources.w10_file_preview_32px
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(673, 2)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(108, 40)
        Me.btnStampa.TabIndex = 739
        Me.btnStampa.TabStop = False
        Me.btnStampa.Text = "Anteprima" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di Stampa"
        Me.btnStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampa.UseVisualStyleBackColor = False
        '
        'dgLog
        '
        Me.dgLog.AllowUserToAddRows = False
        Me.dgLog.AllowUserToDeleteRows = False
        Me.dgLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLog.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLog.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDLog, Me.colData, Me.colOra, Me.col_FormInteressata, Me.colOperazione, Me.colUtente, Me.colCassa, Me.colDelete})
        Me.dgLog.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLog.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgLog.Location = New System.Drawing.Point(3, 79)
        Me.dgLog.Name = "dgLog"
        Me.dgLog.ReadOnly = True
        Me.dgLog.RowHeadersWidth = 20
        Me.dgLog.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgLog.Size = New System.Drawing.Size(898, 480)
        Me.dgLog.TabIndex = 727
        '
        'IDLog
        '
        Me.IDLog.DataPropertyName = "IDLog"
        Me.IDLog.HeaderText = "IDLog"
        Me.IDLog.Name = "IDLog"
        Me.IDLog.ReadOnly = True
        Me.IDLog.Visible = False
        Me.IDLog.Width = 50
        '
        'colData
        '
        Me.colData.DataPropertyName = "Data"
        DataGridViewCellStyle12.Format = "d"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.colData.DefaultCellStyle = DataGridViewCellStyle12
        Me.colData.HeaderText = "Data"
        Me.colData.Name = "colData"
        Me.colData.ReadOnly = True
        Me.colData.Width = 70
        '
        'colOra
        '
        Me.colOra.DataPropertyName = "Ora"
        DataGridViewCellStyle13.Format = "T"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.colOra.DefaultCellStyle = DataGridViewCellStyle13
        Me.colOra.HeaderText = "Ora"
        Me.colOra.Name = "colOra"
        Me.colOra.ReadOnly = True
        Me.colOra.Width = 60
        '
        'col_FormInteressata
        '
        Me.col_FormInteressata.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_FormInteressata.DataPropertyName = "FormInteressata"
        Me.col_FormInteressata.HeaderText = "Form Interessata"
        Me.col_FormInteressata.Name = "col_FormInteressata"
        Me.col_FormInteressata.ReadOnly = True
        '
        'colOperazione
        '
        Me.colOperazione.DataPropertyName = "OperazioneEseguita"
        Me.colOperazione.HeaderText = "Tipo Operazione"
        Me.colOperazione.Name = "colOperazione"
        Me.colOperazione.ReadOnly = True
        Me.colOperazione.Width = 180
        '
        'colUtente
        '
        Me.colUtente.DataPropertyName = "UtenteOperatore"
        Me.colUtente.HeaderText = "Utente - Operatore"
        Me.colUtente.Name = "colUtente"
        Me.colUtente.ReadOnly = True
        Me.colUtente.Width = 150
        '
        'colCassa
        '
        Me.colCassa.DataPropertyName = "Cassa"
        Me.colCassa.HeaderText = "Cassa"
        Me.colCassa.Name = "colCassa"
        Me.colCassa.ReadOnly = True
        Me.colCassa.Width = 80
        '
        'colDelete
        '
        Me.colDelete.HeaderText = "Elimina"
        Me.colDelete.Image = My.Resources.Resources.img_del_in_dg
        Me.colDelete.MinimumWidth = 50
        Me.colDelete.Name = "colDelete"
        Me.colDelete.ReadOnly = True
        Me.colDelete.Visible = False
        Me.colDelete.Width = 50
        '
        'LinkAnnullaFiltro
        '
        Me.LinkAnnullaFiltro.AutoSize = True
        Me.LinkAnnullaFiltro.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkAnnullaFiltro.Location = New System.Drawing.Point(172, 23)
        Me.LinkAnnullaFiltro.Name = "LinkAnnullaFiltro"
        Me.LinkAnnullaFiltro.Size = New System.Drawing.Size(107, 13)
        Me.LinkAnnullaFiltro.TabIndex = 716
        Me.LinkAnnullaFiltro.TabStop = True
        Me.LinkAnnullaFiltro.Text = "Elimina filtro Utenti"
        '
        'cmbOperatore
        '
        Me.cmbOperatore.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbOperatore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbOperatore.DisplayMember = "Magazzino"
        Me.cmbOperatore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperatore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOperatore.ForeColor = System.Drawing.Color.Black
        Me.cmbOperatore.FormattingEnabled = True
        Me.cmbOperatore.Location = New System.Drawing.Point(6, 40)
        Me.cmbOperatore.Name = "cmbOperatore"
        Me.cmbOperatore.Size = New System.Drawing.Size(274, 21)
        Me.cmbOperatore.TabIndex = 715
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtIDUtente)
        Me.GroupBox1.Controls.Add(Me.cmbOperatore)
        Me.GroupBox1.Controls.Add(Me.LinkAnnullaFiltro)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(311, 67)
        Me.GroupBox1.TabIndex = 729
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filtro per Utente / Operatore"
        '
        'txtIDUtente
        '
        Me.txtIDUtente.Location = New System.Drawing.Point(282, 39)
        Me.txtIDUtente.Name = "txtIDUtente"
        Me.txtIDUtente.Size = New System.Drawing.Size(21, 22)
        Me.txtIDUtente.TabIndex = 717
        Me.txtIDUtente.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.panDateRicerca)
        Me.GroupBox2.Controls.Add(Me.opzDate)
        Me.GroupBox2.Controls.Add(Me.opzGiornoCorr)
        Me.GroupBox2.Location = New System.Drawing.Point(320, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(581, 67)
        Me.GroupBox2.TabIndex = 730
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filtro per periodo"
        '
        'panDateRicerca
        '
        Me.panDateRicerca.Controls.Add(Me.Label10)
        Me.panDateRicerca.Controls.Add(Me.dteDataFine)
        Me.panDateRicerca.Controls.Add(Me.dteDataInizio)
        Me.panDateRicerca.Controls.Add(Me.Label9)
        Me.panDateRicerca.Location = New System.Drawing.Point(274, 13)
        Me.panDateRicerca.Name = "panDateRicerca"
        Me.panDateRicerca.Size = New System.Drawing.Size(265, 48)
        Me.panDateRicerca.TabIndex = 569
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.PapayaWhip
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(3, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(116, 15)
        Me.Label10.TabIndex = 565
        Me.Label10.Text = "Data Inizio"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dteDataFine
        '
        Me.dteDataFine.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataFine.Location = New System.Drawing.Point(141, 25)
        Me.dteDataFine.Name = "dteDataFine"
        Me.dteDataFine.Size = New System.Drawing.Size(116, 21)
        Me.dteDataFine.TabIndex = 564
        '
        'dteDataInizio
        '
        Me.dteDataInizio.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataInizio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataInizio.Location = New System.Drawing.Point(3, 25)
        Me.dteDataInizio.Name = "dteDataInizio"
        Me.dteDataInizio.Size = New System.Drawing.Size(116, 21)
        Me.dteDataInizio.TabIndex = 563
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.PapayaWhip
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(141, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 15)
        Me.Label9.TabIndex = 566
        Me.Label9.Text = "Data Fine"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opzDate
        '
        Me.opzDate.AutoSize = True
        Me.opzDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDate.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzDate.Location = New System.Drawing.Point(171, 36)
        Me.opzDate.Name = "opzDate"
        Me.opzDate.Size = New System.Drawing.Size(100, 17)
        Me.opzDate.TabIndex = 568
        Me.opzDate.Text = "Cerca per Date"
        Me.opzDate.UseVisualStyleBackColor = True
        '
        'opzGiornoCorr
        '
        Me.opzGiornoCorr.AutoSize = True
        Me.opzGiornoCorr.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzGiornoCorr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.opzGiornoCorr.Checked = True
        Me.opzGiornoCorr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzGiornoCorr.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzGiornoCorr.ForeColor = System.Drawing.Color.White
        Me.opzGiornoCorr.Location = New System.Drawing.Point(24, 36)
        Me.opzGiornoCorr.Name = "opzGiornoCorr"
        Me.opzGiornoCorr.Size = New System.Drawing.Size(107, 17)
        Me.opzGiornoCorr.TabIndex = 567
        Me.opzGiornoCorr.TabStop = True
        Me.opzGiornoCorr.Text = "Giorno corrente"
        Me.opzGiornoCorr.UseVisualStyleBackColor = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "IDLog"
        DataGridViewCellStyle14.Format = "d"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn1.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Data"
        DataGridViewCellStyle16.Format = "T"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn2.HeaderText = "Ora"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Ora"
        DataGridViewCellStyle17.Format = "T"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn3.HeaderText = "Descrizione attività"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "FormInteressata"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Utente - Operatore"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "OperazioneEseguita"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Cassa"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "UtenteOperatore"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Cassa"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 150
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Cassa"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Cassa"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 80
        '
        'FrmLogAttività
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(904, 611)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgLog)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimizeBox = False
        Me.Name = "FrmLogAttività"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Log Attività"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dgLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.panDateRicerca.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnCLose As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents dgLog As System.Windows.Forms.DataGridView
    Friend WithEvents LinkAnnullaFiltro As LinkLabel
    Friend WithEvents cmbOperatore As ComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents dteDataInizio As DateTimePicker
    Friend WithEvents dteDataFine As DateTimePicker
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents txtIDUtente As TextBox
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents opzGiornoCorr As RadioButton
    Friend WithEvents panDateRicerca As Panel
    Friend WithEvents opzDate As RadioButton
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents IDLog As DataGridViewTextBoxColumn
    Friend WithEvents colData As DataGridViewTextBoxColumn
    Friend WithEvents colOra As DataGridViewTextBoxColumn
    Friend WithEvents col_FormInteressata As DataGridViewTextBoxColumn
    Friend WithEvents colOperazione As DataGridViewTextBoxColumn
    Friend WithEvents colUtente As DataGridViewTextBoxColumn
    Friend WithEvents colCassa As DataGridViewTextBoxColumn
    Friend WithEvents colDelete As DataGridViewImageColumn
    Friend WithEvents chkFiltraLogSincronizzazione As CheckBox
    Friend WithEvents btnDelSelezionati As Button
    Friend WithEvents btnDelAll As Button
End Class
