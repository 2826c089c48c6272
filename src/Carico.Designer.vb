Partial Class Carico
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Carico))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cmbTipoConto = New System.Windows.Forms.ComboBox()
        Me.txtQtà = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dteDataOperazione = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.opzAggiornaPrezzo = New System.Windows.Forms.CheckBox()
        Me.LabelCarico = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtIDArticolo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.txtCodArticolo = New System.Windows.Forms.TextBox()
        Me.txtIDFornitore = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTotQtàScaricata = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtDataPrimoCarico = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtDataUltimoCarico = New System.Windows.Forms.TextBox()
        Me.txtTotQtàCaricata = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDataUltimoScarico = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtCostoMedio = New System.Windows.Forms.TextBox()
        Me.txtCostoUltimo = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.dteDataProd = New System.Windows.Forms.DateTimePicker()
        Me.txtDataProdLotto = New System.Windows.Forms.MaskedTextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.dteDataScad = New System.Windows.Forms.DateTimePicker()
        Me.txtDataScadenza = New System.Windows.Forms.MaskedTextBox()
        Me.txtLottoSeriale = New System.Windows.Forms.TextBox()
        Me.lblNumSerLotto = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.cmbCodiceIVA = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PanelDettagli = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtQtàDisponibile = New System.Windows.Forms.TextBox()
        Me.panSelezionaArticolo = New System.Windows.Forms.Panel()
        Me.btnApriDlgArticolo = New System.Windows.Forms.Button()
        Me.txtDescrArticolo = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCodBarre = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnRicercaArt = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnApriDlgAnagrafica = New System.Windows.Forms.Button()
        Me.txtFornitore = New System.Windows.Forms.TextBox()
        Me.btnFornitore = New System.Windows.Forms.Button()
        Me.btnMagazzino = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnRegistro = New System.Windows.Forms.Button()
        Me.btnApriElencoSerialiLotti = New System.Windows.Forms.Button()
        Me.btnDescIVA = New System.Windows.Forms.Button()
        Me.Panelpulsanti = New System.Windows.Forms.Panel()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnCarica = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.txtPrzListinoCostrutt4Dec = New System.Windows.Forms.TextBox()
        Me.txtPrzListinoCostruttoreIvato = New System.Windows.Forms.TextBox()
        Me.txtPrzListinoCostr = New System.Windows.Forms.TextBox()
        Me.txtPrzSc4Dec = New System.Windows.Forms.TextBox()
        Me.txtScForn3 = New System.Windows.Forms.TextBox()
        Me.txtScForn2 = New System.Windows.Forms.TextBox()
        Me.txtScForn1 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtPrzAcqScIvato = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtPrzAcqSc = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCalcPrzScontato = New System.Windows.Forms.Button()
        Me.btnCalcPercSconto = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel2.SuspendLayout
        Me.TableLayoutPanel2.SuspendLayout
        Me.PanelDettagli.SuspendLayout
        Me.Panel10.SuspendLayout
        Me.panSelezionaArticolo.SuspendLayout
        Me.Panel3.SuspendLayout
        Me.Panel4.SuspendLayout
        Me.Panelpulsanti.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.Panel5.SuspendLayout
        Me.Panel7.SuspendLayout
        Me.Panel6.SuspendLayout
        Me.Panel8.SuspendLayout
        Me.Panel9.SuspendLayout
        Me.SuspendLayout
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.TextBox3)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.ComboBox3)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.DateTimePicker1)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 100)
        Me.Panel2.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(227, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(304, 15)
        Me.Label2.TabIndex = 124
        Me.Label2.Text = "Registro:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.DisplayMember = "Descrizione"
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = true
        Me.ComboBox1.Location = New System.Drawing.Point(227, 144)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(304, 21)
        Me.ComboBox1.TabIndex = 123
        Me.ComboBox1.ValueMember = "CodiceRegistro"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(95, 127)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 15)
        Me.Label3.TabIndex = 122
        Me.Label3.Text = "Prezzo Fornitore €"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(101, 144)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(85, 20)
        Me.TextBox1.TabIndex = 121
        Me.TextBox1.Text = "0"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 16)
        Me.Label4.TabIndex = 120
        Me.Label4.Text = "Qtà"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(20, 144)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(55, 20)
        Me.TextBox2.TabIndex = 119
        Me.TextBox2.Text = "1"
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ComboBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBox2.DisplayMember = "Descrizione"
        Me.ComboBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.ForeColor = System.Drawing.Color.Blue
        Me.ComboBox2.FormattingEnabled = true
        Me.ComboBox2.Items.AddRange(New Object() {"Codice Articolo", "Codice a Barre"})
        Me.ComboBox2.Location = New System.Drawing.Point(17, 61)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox2.TabIndex = 118
        Me.ComboBox2.ValueMember = "CodiceRegistro"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(191, 83)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(62, 23)
        Me.Button1.TabIndex = 117
        Me.Button1.Text = "Ricerca..."
        Me.Button1.UseVisualStyleBackColor = true
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(259, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 15)
        Me.Label5.TabIndex = 116
        Me.Label5.Text = "Descrizione"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(259, 84)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(272, 20)
        Me.TextBox3.TabIndex = 115
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(17, 84)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(167, 20)
        Me.TextBox4.TabIndex = 114
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(227, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 22)
        Me.Button2.TabIndex = 77
        Me.Button2.TabStop = false
        Me.Button2.UseVisualStyleBackColor = true
        '
        'ComboBox3
        '
        Me.ComboBox3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBox3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox3.DisplayMember = "SocietàF"
        Me.ComboBox3.FormattingEnabled = true
        Me.ComboBox3.Location = New System.Drawing.Point(17, 27)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(209, 21)
        Me.ComboBox3.TabIndex = 75
        Me.ComboBox3.ValueMember = "IDFornitore"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(17, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(201, 12)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "Fornitore"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(409, 26)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(122, 20)
        Me.DateTimePicker1.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(406, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Data Operazione"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel2.Controls.Add(Me.Button3, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Button3
        '
        Me.Button3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button3.Location = New System.Drawing.Point(16, 38)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(67, 23)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "OK"
        '
        'Button4
        '
        Me.Button4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button4.Location = New System.Drawing.Point(76, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(67, 23)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "Annulla"
        '
        'Label37
        '
        Me.Label37.AutoSize = true
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label37.Location = New System.Drawing.Point(10, 7)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(132, 13)
        Me.Label37.TabIndex = 143
        Me.Label37.Text = "Contabilità - Tipo Conto"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbTipoConto
        '
        Me.cmbTipoConto.BackColor = System.Drawing.Color.Lavender
        Me.cmbTipoConto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipoConto.DisplayMember = "Descrizione"
        Me.cmbTipoConto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoConto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbTipoConto.FormattingEnabled = true
        Me.cmbTipoConto.Location = New System.Drawing.Point(8, 24)
        Me.cmbTipoConto.Name = "cmbTipoConto"
        Me.cmbTipoConto.Size = New System.Drawing.Size(168, 21)
        Me.cmbTipoConto.TabIndex = 4
        Me.cmbTipoConto.ValueMember = "CodiceRegistro"
        '
        'txtQtà
        '
        Me.txtQtà.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtà.Location = New System.Drawing.Point(72, 27)
        Me.txtQtà.Name = "txtQtà"
        Me.txtQtà.Size = New System.Drawing.Size(115, 25)
        Me.txtQtà.TabIndex = 7
        Me.txtQtà.Text = "1"
        Me.txtQtà.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 77)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 13)
        Me.Label13.TabIndex = 135
        Me.Label13.Text = "Descrizione"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'dteDataOperazione
        '
        Me.dteDataOperazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dteDataOperazione.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataOperazione.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataOperazione.Location = New System.Drawing.Point(430, 20)
        Me.dteDataOperazione.Name = "dteDataOperazione"
        Me.dteDataOperazione.Size = New System.Drawing.Size(149, 23)
        Me.dteDataOperazione.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = true
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(427, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 130
        Me.Label1.Text = "Data Operazione"
        '
        'opzAggiornaPrezzo
        '
        Me.opzAggiornaPrezzo.AutoSize = true
        Me.opzAggiornaPrezzo.Checked = true
        Me.opzAggiornaPrezzo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzAggiornaPrezzo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAggiornaPrezzo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzAggiornaPrezzo.ForeColor = System.Drawing.Color.Black
        Me.opzAggiornaPrezzo.Location = New System.Drawing.Point(726, 101)
        Me.opzAggiornaPrezzo.Name = "opzAggiornaPrezzo"
        Me.opzAggiornaPrezzo.Size = New System.Drawing.Size(178, 21)
        Me.opzAggiornaPrezzo.TabIndex = 149
        Me.opzAggiornaPrezzo.Text = "Aggiorna Prezzo Acquisto"
        Me.opzAggiornaPrezzo.UseVisualStyleBackColor = true
        '
        'LabelCarico
        '
        Me.LabelCarico.BackColor = System.Drawing.Color.FromArgb(CType(CType(44,Byte),Integer), CType(CType(149,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.LabelCarico.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCarico.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCarico.ForeColor = System.Drawing.Color.White
        Me.LabelCarico.Location = New System.Drawing.Point(2, 4)
        Me.LabelCarico.Name = "LabelCarico"
        Me.LabelCarico.Size = New System.Drawing.Size(935, 20)
        Me.LabelCarico.TabIndex = 170
        Me.LabelCarico.Text = "CARICO MAGAZZINO"
        Me.LabelCarico.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(132, 77)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 18)
        Me.Label9.TabIndex = 172
        Me.Label9.Text = "IDArticolo"
        Me.Label9.Visible = false
        '
        'txtIDArticolo
        '
        Me.txtIDArticolo.BackColor = System.Drawing.SystemColors.Info
        Me.txtIDArticolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIDArticolo.Enabled = false
        Me.txtIDArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDArticolo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIDArticolo.Location = New System.Drawing.Point(192, 73)
        Me.txtIDArticolo.Name = "txtIDArticolo"
        Me.txtIDArticolo.ReadOnly = true
        Me.txtIDArticolo.Size = New System.Drawing.Size(51, 20)
        Me.txtIDArticolo.TabIndex = 171
        Me.txtIDArticolo.TabStop = false
        Me.txtIDArticolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIDArticolo.Visible = false
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label11.Location = New System.Drawing.Point(7, 77)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(139, 13)
        Me.Label11.TabIndex = 178
        Me.Label11.Text = "Magazzino di Riferimento"
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagazzino.DisplayMember = "Magazzino"
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbMagazzino.FormattingEnabled = true
        Me.cmbMagazzino.Location = New System.Drawing.Point(7, 93)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(275, 21)
        Me.cmbMagazzino.TabIndex = 5
        Me.cmbMagazzino.ValueMember = "IDMagazzino"
        '
        'txtCodArticolo
        '
        Me.txtCodArticolo.Location = New System.Drawing.Point(8, 44)
        Me.txtCodArticolo.Name = "txtCodArticolo"
        Me.txtCodArticolo.Size = New System.Drawing.Size(151, 22)
        Me.txtCodArticolo.TabIndex = 2
        '
        'txtIDFornitore
        '
        Me.txtIDFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtIDFornitore.Location = New System.Drawing.Point(104, 19)
        Me.txtIDFornitore.Name = "txtIDFornitore"
        Me.txtIDFornitore.Size = New System.Drawing.Size(51, 22)
        Me.txtIDFornitore.TabIndex = 463
        Me.txtIDFornitore.Visible = false
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label10.Location = New System.Drawing.Point(7, 29)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 13)
        Me.Label10.TabIndex = 175
        Me.Label10.Text = "Fornitore Merce"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtTotQtàScaricata
        '
        Me.txtTotQtàScaricata.AcceptsTab = true
        Me.txtTotQtàScaricata.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotQtàScaricata.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTotQtàScaricata.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotQtàScaricata.Location = New System.Drawing.Point(132, 153)
        Me.txtTotQtàScaricata.Name = "txtTotQtàScaricata"
        Me.txtTotQtàScaricata.ReadOnly = true
        Me.txtTotQtàScaricata.Size = New System.Drawing.Size(115, 22)
        Me.txtTotQtàScaricata.TabIndex = 502
        Me.txtTotQtàScaricata.TabStop = false
        Me.txtTotQtàScaricata.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = true
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label23.Location = New System.Drawing.Point(22, 158)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(107, 13)
        Me.Label23.TabIndex = 503
        Me.Label23.Text = "Qtà Totale Scaricata"
        '
        'txtDataPrimoCarico
        '
        Me.txtDataPrimoCarico.AcceptsTab = true
        Me.txtDataPrimoCarico.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataPrimoCarico.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataPrimoCarico.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDataPrimoCarico.Location = New System.Drawing.Point(132, 21)
        Me.txtDataPrimoCarico.Name = "txtDataPrimoCarico"
        Me.txtDataPrimoCarico.ReadOnly = true
        Me.txtDataPrimoCarico.Size = New System.Drawing.Size(115, 22)
        Me.txtDataPrimoCarico.TabIndex = 488
        Me.txtDataPrimoCarico.TabStop = false
        Me.txtDataPrimoCarico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label21.Location = New System.Drawing.Point(31, 26)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(98, 13)
        Me.Label21.TabIndex = 490
        Me.Label21.Text = "Data Primo Carico"
        '
        'Label24
        '
        Me.Label24.AutoSize = true
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label24.Location = New System.Drawing.Point(26, 70)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(103, 13)
        Me.Label24.TabIndex = 501
        Me.Label24.Text = "Qtà Totale Caricata"
        '
        'txtDataUltimoCarico
        '
        Me.txtDataUltimoCarico.AcceptsReturn = true
        Me.txtDataUltimoCarico.AcceptsTab = true
        Me.txtDataUltimoCarico.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataUltimoCarico.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataUltimoCarico.ForeColor = System.Drawing.Color.Black
        Me.txtDataUltimoCarico.Location = New System.Drawing.Point(132, 43)
        Me.txtDataUltimoCarico.Name = "txtDataUltimoCarico"
        Me.txtDataUltimoCarico.ReadOnly = true
        Me.txtDataUltimoCarico.Size = New System.Drawing.Size(115, 22)
        Me.txtDataUltimoCarico.TabIndex = 489
        Me.txtDataUltimoCarico.TabStop = false
        Me.txtDataUltimoCarico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotQtàCaricata
        '
        Me.txtTotQtàCaricata.AcceptsReturn = true
        Me.txtTotQtàCaricata.AcceptsTab = true
        Me.txtTotQtàCaricata.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotQtàCaricata.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTotQtàCaricata.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotQtàCaricata.Location = New System.Drawing.Point(132, 65)
        Me.txtTotQtàCaricata.Name = "txtTotQtàCaricata"
        Me.txtTotQtàCaricata.ReadOnly = true
        Me.txtTotQtàCaricata.Size = New System.Drawing.Size(115, 22)
        Me.txtTotQtàCaricata.TabIndex = 499
        Me.txtTotQtàCaricata.TabStop = false
        Me.txtTotQtàCaricata.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = true
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label19.Location = New System.Drawing.Point(26, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 13)
        Me.Label19.TabIndex = 491
        Me.Label19.Text = "Data Ultimo Carico"
        '
        'txtDataUltimoScarico
        '
        Me.txtDataUltimoScarico.AcceptsReturn = true
        Me.txtDataUltimoScarico.AcceptsTab = true
        Me.txtDataUltimoScarico.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataUltimoScarico.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataUltimoScarico.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDataUltimoScarico.Location = New System.Drawing.Point(132, 131)
        Me.txtDataUltimoScarico.Name = "txtDataUltimoScarico"
        Me.txtDataUltimoScarico.ReadOnly = true
        Me.txtDataUltimoScarico.Size = New System.Drawing.Size(115, 22)
        Me.txtDataUltimoScarico.TabIndex = 492
        Me.txtDataUltimoScarico.TabStop = false
        Me.txtDataUltimoScarico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label18.Location = New System.Drawing.Point(22, 136)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(107, 13)
        Me.Label18.TabIndex = 493
        Me.Label18.Text = "Data Ultimo Scarico"
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label20.Location = New System.Drawing.Point(7, 114)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(122, 13)
        Me.Label20.TabIndex = 497
        Me.Label20.Text = "Costo Ultimo (Iva escl.)"
        '
        'txtCostoMedio
        '
        Me.txtCostoMedio.AcceptsReturn = true
        Me.txtCostoMedio.AcceptsTab = true
        Me.txtCostoMedio.BackColor = System.Drawing.SystemColors.Info
        Me.txtCostoMedio.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCostoMedio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCostoMedio.Location = New System.Drawing.Point(132, 87)
        Me.txtCostoMedio.Name = "txtCostoMedio"
        Me.txtCostoMedio.ReadOnly = true
        Me.txtCostoMedio.Size = New System.Drawing.Size(115, 22)
        Me.txtCostoMedio.TabIndex = 494
        Me.txtCostoMedio.TabStop = false
        Me.txtCostoMedio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCostoUltimo
        '
        Me.txtCostoUltimo.AcceptsReturn = true
        Me.txtCostoUltimo.AcceptsTab = true
        Me.txtCostoUltimo.BackColor = System.Drawing.SystemColors.Info
        Me.txtCostoUltimo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCostoUltimo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCostoUltimo.Location = New System.Drawing.Point(132, 109)
        Me.txtCostoUltimo.Name = "txtCostoUltimo"
        Me.txtCostoUltimo.ReadOnly = true
        Me.txtCostoUltimo.Size = New System.Drawing.Size(115, 22)
        Me.txtCostoUltimo.TabIndex = 495
        Me.txtCostoUltimo.TabStop = false
        Me.txtCostoUltimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label22.Location = New System.Drawing.Point(8, 92)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(121, 13)
        Me.Label22.TabIndex = 496
        Me.Label22.Text = "Costo Medio (Iva escl.)"
        '
        'dteDataProd
        '
        Me.dteDataProd.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataProd.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.dteDataProd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataProd.Location = New System.Drawing.Point(602, 23)
        Me.dteDataProd.Name = "dteDataProd"
        Me.dteDataProd.Size = New System.Drawing.Size(17, 22)
        Me.dteDataProd.TabIndex = 681
        Me.dteDataProd.TabStop = false
        '
        'txtDataProdLotto
        '
        Me.txtDataProdLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataProdLotto.Location = New System.Drawing.Point(521, 23)
        Me.txtDataProdLotto.Mask = "00/00/0000"
        Me.txtDataProdLotto.Name = "txtDataProdLotto"
        Me.txtDataProdLotto.Size = New System.Drawing.Size(98, 22)
        Me.txtDataProdLotto.TabIndex = 680
        Me.txtDataProdLotto.ValidatingType = GetType(Date)
        '
        'Label91
        '
        Me.Label91.AutoSize = true
        Me.Label91.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label91.Location = New System.Drawing.Point(521, 7)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(91, 13)
        Me.Label91.TabIndex = 682
        Me.Label91.Text = "Data Prod. Lotto"
        '
        'Label42
        '
        Me.Label42.AutoSize = true
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label42.Location = New System.Drawing.Point(414, 7)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(82, 13)
        Me.Label42.TabIndex = 667
        Me.Label42.Text = "Data Scadenza"
        '
        'dteDataScad
        '
        Me.dteDataScad.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataScad.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.dteDataScad.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataScad.Location = New System.Drawing.Point(496, 23)
        Me.dteDataScad.Name = "dteDataScad"
        Me.dteDataScad.Size = New System.Drawing.Size(17, 22)
        Me.dteDataScad.TabIndex = 666
        Me.dteDataScad.TabStop = false
        '
        'txtDataScadenza
        '
        Me.txtDataScadenza.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataScadenza.Location = New System.Drawing.Point(415, 23)
        Me.txtDataScadenza.Mask = "00/00/0000"
        Me.txtDataScadenza.Name = "txtDataScadenza"
        Me.txtDataScadenza.Size = New System.Drawing.Size(98, 22)
        Me.txtDataScadenza.TabIndex = 6
        Me.txtDataScadenza.ValidatingType = GetType(Date)
        '
        'txtLottoSeriale
        '
        Me.txtLottoSeriale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtLottoSeriale.Location = New System.Drawing.Point(229, 23)
        Me.txtLottoSeriale.Name = "txtLottoSeriale"
        Me.txtLottoSeriale.Size = New System.Drawing.Size(135, 22)
        Me.txtLottoSeriale.TabIndex = 5
        '
        'lblNumSerLotto
        '
        Me.lblNumSerLotto.AutoSize = true
        Me.lblNumSerLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblNumSerLotto.Location = New System.Drawing.Point(230, 7)
        Me.lblNumSerLotto.Name = "lblNumSerLotto"
        Me.lblNumSerLotto.Size = New System.Drawing.Size(105, 13)
        Me.lblNumSerLotto.TabIndex = 664
        Me.lblNumSerLotto.Text = "Num Seriale / Lotto"
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label15.Location = New System.Drawing.Point(7, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 13)
        Me.Label15.TabIndex = 683
        Me.Label15.Text = "Note"
        '
        'txtNote
        '
        Me.txtNote.BackColor = System.Drawing.SystemColors.Info
        Me.txtNote.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtNote.Location = New System.Drawing.Point(7, 76)
        Me.txtNote.Multiline = true
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(613, 53)
        Me.txtNote.TabIndex = 0
        '
        'cmbCodiceIVA
        '
        Me.cmbCodiceIVA.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbCodiceIVA.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCodiceIVA.BackColor = System.Drawing.Color.Lavender
        Me.cmbCodiceIVA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCodiceIVA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodiceIVA.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbCodiceIVA.FormattingEnabled = true
        Me.cmbCodiceIVA.Location = New System.Drawing.Point(8, 39)
        Me.cmbCodiceIVA.Name = "cmbCodiceIVA"
        Me.cmbCodiceIVA.Size = New System.Drawing.Size(200, 21)
        Me.cmbCodiceIVA.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label14.Location = New System.Drawing.Point(13, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 13)
        Me.Label14.TabIndex = 536
        Me.Label14.Text = "Aliq. IVA (%)"
        '
        'PanelDettagli
        '
        Me.PanelDettagli.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PanelDettagli.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelDettagli.Controls.Add(Me.Panel10)
        Me.PanelDettagli.Controls.Add(Me.txtTotQtàScaricata)
        Me.PanelDettagli.Controls.Add(Me.txtTotQtàCaricata)
        Me.PanelDettagli.Controls.Add(Me.Label23)
        Me.PanelDettagli.Controls.Add(Me.Label22)
        Me.PanelDettagli.Controls.Add(Me.txtDataPrimoCarico)
        Me.PanelDettagli.Controls.Add(Me.txtCostoUltimo)
        Me.PanelDettagli.Controls.Add(Me.Label21)
        Me.PanelDettagli.Controls.Add(Me.txtCostoMedio)
        Me.PanelDettagli.Controls.Add(Me.Label24)
        Me.PanelDettagli.Controls.Add(Me.Label20)
        Me.PanelDettagli.Controls.Add(Me.txtDataUltimoCarico)
        Me.PanelDettagli.Controls.Add(Me.Label18)
        Me.PanelDettagli.Controls.Add(Me.Label19)
        Me.PanelDettagli.Controls.Add(Me.txtDataUltimoScarico)
        Me.PanelDettagli.Location = New System.Drawing.Point(681, 28)
        Me.PanelDettagli.Name = "PanelDettagli"
        Me.PanelDettagli.Size = New System.Drawing.Size(256, 268)
        Me.PanelDettagli.TabIndex = 464
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(44,Byte),Integer), CType(CType(149,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label26)
        Me.Panel10.Controls.Add(Me.txtQtàDisponibile)
        Me.Panel10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Panel10.ForeColor = System.Drawing.Color.White
        Me.Panel10.Location = New System.Drawing.Point(39, 188)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(176, 48)
        Me.Panel10.TabIndex = 674
        '
        'Label26
        '
        Me.Label26.AutoSize = true
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(57, 1)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 17)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Giacenza"
        '
        'txtQtàDisponibile
        '
        Me.txtQtàDisponibile.AcceptsReturn = true
        Me.txtQtàDisponibile.AcceptsTab = true
        Me.txtQtàDisponibile.BackColor = System.Drawing.SystemColors.Control
        Me.txtQtàDisponibile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtQtàDisponibile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQtàDisponibile.Location = New System.Drawing.Point(30, 21)
        Me.txtQtàDisponibile.Name = "txtQtàDisponibile"
        Me.txtQtàDisponibile.ReadOnly = true
        Me.txtQtàDisponibile.Size = New System.Drawing.Size(115, 22)
        Me.txtQtàDisponibile.TabIndex = 498
        Me.txtQtàDisponibile.TabStop = false
        Me.txtQtàDisponibile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'panSelezionaArticolo
        '
        Me.panSelezionaArticolo.BackColor = System.Drawing.SystemColors.Control
        Me.panSelezionaArticolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panSelezionaArticolo.Controls.Add(Me.btnApriDlgArticolo)
        Me.panSelezionaArticolo.Controls.Add(Me.txtDescrArticolo)
        Me.panSelezionaArticolo.Controls.Add(Me.Label25)
        Me.panSelezionaArticolo.Controls.Add(Me.Label17)
        Me.panSelezionaArticolo.Controls.Add(Me.txtCodBarre)
        Me.panSelezionaArticolo.Controls.Add(Me.Label12)
        Me.panSelezionaArticolo.Controls.Add(Me.btnRicercaArt)
        Me.panSelezionaArticolo.Controls.Add(Me.Label13)
        Me.panSelezionaArticolo.Controls.Add(Me.txtIDArticolo)
        Me.panSelezionaArticolo.Controls.Add(Me.Label9)
        Me.panSelezionaArticolo.Controls.Add(Me.txtCodArticolo)
        Me.panSelezionaArticolo.Location = New System.Drawing.Point(5, 28)
        Me.panSelezionaArticolo.Name = "panSelezionaArticolo"
        Me.panSelezionaArticolo.Size = New System.Drawing.Size(334, 124)
        Me.panSelezionaArticolo.TabIndex = 467
        '
        'btnApriDlgArticolo
        '
        Me.btnApriDlgArticolo.BackColor = System.Drawing.Color.LightGray
        Me.btnApriDlgArticolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnApriDlgArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgArticolo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriDlgArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriDlgArticolo.Location = New System.Drawing.Point(263, 93)
        Me.btnApriDlgArticolo.Name = "btnApriDlgArticolo"
        Me.btnApriDlgArticolo.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgArticolo.TabIndex = 717
        Me.btnApriDlgArticolo.Text = "v"
        Me.btnApriDlgArticolo.UseVisualStyleBackColor = false
        '
        'txtDescrArticolo
        '
        Me.txtDescrArticolo.BackColor = System.Drawing.Color.White
        Me.txtDescrArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrArticolo.Location = New System.Drawing.Point(7, 93)
        Me.txtDescrArticolo.Name = "txtDescrArticolo"
        Me.txtDescrArticolo.ReadOnly = true
        Me.txtDescrArticolo.Size = New System.Drawing.Size(275, 22)
        Me.txtDescrArticolo.TabIndex = 716
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(4, 2)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(33, 13)
        Me.Label25.TabIndex = 464
        Me.Label25.Text = "Filtra"
        '
        'Label17
        '
        Me.Label17.AutoSize = true
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(169, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 13)
        Me.Label17.TabIndex = 463
        Me.Label17.Text = "Codice a Barre"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtCodBarre
        '
        Me.txtCodBarre.Location = New System.Drawing.Point(167, 44)
        Me.txtCodBarre.Name = "txtCodBarre"
        Me.txtCodBarre.Size = New System.Drawing.Size(151, 22)
        Me.txtCodBarre.TabIndex = 462
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 13)
        Me.Label12.TabIndex = 461
        Me.Label12.Text = "Codice Articolo"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnRicercaArt
        '
        Me.btnRicercaArt.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRicercaArt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRicercaArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRicercaArt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaArt.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnRicercaArt.Location = New System.Drawing.Point(288, 88)
        Me.btnRicercaArt.Name = "btnRicercaArt"
        Me.btnRicercaArt.Size = New System.Drawing.Size(30, 30)
        Me.btnRicercaArt.TabIndex = 460
        Me.btnRicercaArt.UseVisualStyleBackColor = false
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnApriDlgAnagrafica)
        Me.Panel3.Controls.Add(Me.txtFornitore)
        Me.Panel3.Controls.Add(Me.btnFornitore)
        Me.Panel3.Controls.Add(Me.cmbMagazzino)
        Me.Panel3.Controls.Add(Me.btnMagazzino)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.txtIDFornitore)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Location = New System.Drawing.Point(342, 28)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(333, 124)
        Me.Panel3.TabIndex = 468
        '
        'btnApriDlgAnagrafica
        '
        Me.btnApriDlgAnagrafica.BackColor = System.Drawing.Color.LightGray
        Me.btnApriDlgAnagrafica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnApriDlgAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgAnagrafica.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriDlgAnagrafica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriDlgAnagrafica.Location = New System.Drawing.Point(263, 43)
        Me.btnApriDlgAnagrafica.Name = "btnApriDlgAnagrafica"
        Me.btnApriDlgAnagrafica.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgAnagrafica.TabIndex = 717
        Me.btnApriDlgAnagrafica.Text = "v"
        Me.btnApriDlgAnagrafica.UseVisualStyleBackColor = false
        '
        'txtFornitore
        '
        Me.txtFornitore.BackColor = System.Drawing.Color.White
        Me.txtFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornitore.Location = New System.Drawing.Point(7, 43)
        Me.txtFornitore.Name = "txtFornitore"
        Me.txtFornitore.ReadOnly = true
        Me.txtFornitore.Size = New System.Drawing.Size(275, 22)
        Me.txtFornitore.TabIndex = 716
        '
        'btnFornitore
        '
        Me.btnFornitore.BackColor = System.Drawing.Color.GhostWhite
        Me.btnFornitore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFornitore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFornitore.ForeColor = System.Drawing.Color.Black
        Me.btnFornitore.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnFornitore.Location = New System.Drawing.Point(287, 40)
        Me.btnFornitore.Name = "btnFornitore"
        Me.btnFornitore.Size = New System.Drawing.Size(30, 28)
        Me.btnFornitore.TabIndex = 715
        Me.btnFornitore.UseVisualStyleBackColor = false
        '
        'btnMagazzino
        '
        Me.btnMagazzino.BackColor = System.Drawing.Color.GhostWhite
        Me.btnMagazzino.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMagazzino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMagazzino.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnMagazzino.Location = New System.Drawing.Point(287, 88)
        Me.btnMagazzino.Name = "btnMagazzino"
        Me.btnMagazzino.Size = New System.Drawing.Size(30, 30)
        Me.btnMagazzino.TabIndex = 684
        Me.btnMagazzino.UseVisualStyleBackColor = false
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.btnRegistro)
        Me.Panel4.Controls.Add(Me.dteDataScad)
        Me.Panel4.Controls.Add(Me.cmbTipoConto)
        Me.Panel4.Controls.Add(Me.Label37)
        Me.Panel4.Controls.Add(Me.btnApriElencoSerialiLotti)
        Me.Panel4.Controls.Add(Me.dteDataProd)
        Me.Panel4.Controls.Add(Me.txtDataProdLotto)
        Me.Panel4.Controls.Add(Me.txtNote)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.Label91)
        Me.Panel4.Controls.Add(Me.txtLottoSeriale)
        Me.Panel4.Controls.Add(Me.lblNumSerLotto)
        Me.Panel4.Controls.Add(Me.txtDataScadenza)
        Me.Panel4.Controls.Add(Me.Label42)
        Me.Panel4.Location = New System.Drawing.Point(5, 156)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(670, 140)
        Me.Panel4.TabIndex = 469
        '
        'btnRegistro
        '
        Me.btnRegistro.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRegistro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRegistro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRegistro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegistro.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnRegistro.Location = New System.Drawing.Point(181, 19)
        Me.btnRegistro.Name = "btnRegistro"
        Me.btnRegistro.Size = New System.Drawing.Size(30, 30)
        Me.btnRegistro.TabIndex = 685
        Me.btnRegistro.UseVisualStyleBackColor = false
        '
        'btnApriElencoSerialiLotti
        '
        Me.btnApriElencoSerialiLotti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriElencoSerialiLotti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnApriElencoSerialiLotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriElencoSerialiLotti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriElencoSerialiLotti.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnApriElencoSerialiLotti.Location = New System.Drawing.Point(368, 19)
        Me.btnApriElencoSerialiLotti.Name = "btnApriElencoSerialiLotti"
        Me.btnApriElencoSerialiLotti.Size = New System.Drawing.Size(30, 30)
        Me.btnApriElencoSerialiLotti.TabIndex = 685
        Me.btnApriElencoSerialiLotti.UseVisualStyleBackColor = false
        '
        'btnDescIVA
        '
        Me.btnDescIVA.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDescIVA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDescIVA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDescIVA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescIVA.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnDescIVA.Location = New System.Drawing.Point(212, 34)
        Me.btnDescIVA.Name = "btnDescIVA"
        Me.btnDescIVA.Size = New System.Drawing.Size(30, 30)
        Me.btnDescIVA.TabIndex = 686
        Me.btnDescIVA.UseVisualStyleBackColor = false
        '
        'Panelpulsanti
        '
        Me.Panelpulsanti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Panelpulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44,Byte),Integer), CType(CType(149,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.Panelpulsanti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelpulsanti.Controls.Add(Me.btnNuovo)
        Me.Panelpulsanti.Controls.Add(Me.btnCarica)
        Me.Panelpulsanti.Controls.Add(Me.Cancel_Button)
        Me.Panelpulsanti.Controls.Add(Me.dteDataOperazione)
        Me.Panelpulsanti.Controls.Add(Me.Label1)
        Me.Panelpulsanti.Location = New System.Drawing.Point(5, 512)
        Me.Panelpulsanti.Name = "Panelpulsanti"
        Me.Panelpulsanti.Size = New System.Drawing.Size(932, 51)
        Me.Panelpulsanti.TabIndex = 470
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.ForeColor = System.Drawing.Color.Black
        Me.btnNuovo.Image = Global.ObveVik.My.Resources.Resources.w10_new_copy_30px
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(592, 3)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 40)
        Me.btnNuovo.TabIndex = 688
        Me.btnNuovo.Text = "Nuovo "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"movimento"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = false
        '
        'btnCarica
        '
        Me.btnCarica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnCarica.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCarica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCarica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCarica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCarica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCarica.ForeColor = System.Drawing.Color.Black
        Me.btnCarica.Image = Global.ObveVik.My.Resources.Resources.w10_movimenta_32px
        Me.btnCarica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCarica.Location = New System.Drawing.Point(702, 3)
        Me.btnCarica.Name = "btnCarica"
        Me.btnCarica.Size = New System.Drawing.Size(110, 40)
        Me.btnCarica.TabIndex = 686
        Me.btnCarica.Text = "Movimenta"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Magazzino"
        Me.btnCarica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCarica.UseVisualStyleBackColor = false
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.BackColor = System.Drawing.Color.GhostWhite
        Me.Cancel_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Cancel_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Button.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.ForeColor = System.Drawing.Color.Black
        Me.Cancel_Button.Image = Global.ObveVik.My.Resources.Resources.win10_exit_32px
        Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_Button.Location = New System.Drawing.Point(812, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(110, 40)
        Me.Cancel_Button.TabIndex = 687
        Me.Cancel_Button.Text = "Chiudi"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cancel_Button.UseVisualStyleBackColor = false
        '
        'txtPrzListinoCostrutt4Dec
        '
        Me.txtPrzListinoCostrutt4Dec.AcceptsReturn = true
        Me.txtPrzListinoCostrutt4Dec.AcceptsTab = true
        Me.txtPrzListinoCostrutt4Dec.BackColor = System.Drawing.SystemColors.Info
        Me.txtPrzListinoCostrutt4Dec.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrzListinoCostrutt4Dec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrzListinoCostrutt4Dec.Location = New System.Drawing.Point(113, 9)
        Me.txtPrzListinoCostrutt4Dec.Name = "txtPrzListinoCostrutt4Dec"
        Me.txtPrzListinoCostrutt4Dec.Size = New System.Drawing.Size(19, 22)
        Me.txtPrzListinoCostrutt4Dec.TabIndex = 606
        Me.txtPrzListinoCostrutt4Dec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPrzListinoCostrutt4Dec.Visible = false
        '
        'txtPrzListinoCostruttoreIvato
        '
        Me.txtPrzListinoCostruttoreIvato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrzListinoCostruttoreIvato.Location = New System.Drawing.Point(135, 34)
        Me.txtPrzListinoCostruttoreIvato.Name = "txtPrzListinoCostruttoreIvato"
        Me.txtPrzListinoCostruttoreIvato.Size = New System.Drawing.Size(107, 22)
        Me.txtPrzListinoCostruttoreIvato.TabIndex = 605
        Me.txtPrzListinoCostruttoreIvato.Text = "0"
        Me.txtPrzListinoCostruttoreIvato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrzListinoCostr
        '
        Me.txtPrzListinoCostr.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrzListinoCostr.Location = New System.Drawing.Point(12, 34)
        Me.txtPrzListinoCostr.Name = "txtPrzListinoCostr"
        Me.txtPrzListinoCostr.Size = New System.Drawing.Size(107, 22)
        Me.txtPrzListinoCostr.TabIndex = 604
        Me.txtPrzListinoCostr.Text = "0"
        Me.txtPrzListinoCostr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrzSc4Dec
        '
        Me.txtPrzSc4Dec.AcceptsReturn = true
        Me.txtPrzSc4Dec.AcceptsTab = true
        Me.txtPrzSc4Dec.BackColor = System.Drawing.Color.White
        Me.txtPrzSc4Dec.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrzSc4Dec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrzSc4Dec.Location = New System.Drawing.Point(112, 9)
        Me.txtPrzSc4Dec.Name = "txtPrzSc4Dec"
        Me.txtPrzSc4Dec.Size = New System.Drawing.Size(25, 22)
        Me.txtPrzSc4Dec.TabIndex = 506
        Me.txtPrzSc4Dec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPrzSc4Dec.Visible = false
        '
        'txtScForn3
        '
        Me.txtScForn3.AcceptsReturn = true
        Me.txtScForn3.AcceptsTab = true
        Me.txtScForn3.BackColor = System.Drawing.SystemColors.Window
        Me.txtScForn3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScForn3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtScForn3.Location = New System.Drawing.Point(120, 33)
        Me.txtScForn3.Name = "txtScForn3"
        Me.txtScForn3.Size = New System.Drawing.Size(50, 22)
        Me.txtScForn3.TabIndex = 504
        Me.txtScForn3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtScForn2
        '
        Me.txtScForn2.AcceptsReturn = true
        Me.txtScForn2.AcceptsTab = true
        Me.txtScForn2.BackColor = System.Drawing.SystemColors.Window
        Me.txtScForn2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScForn2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtScForn2.Location = New System.Drawing.Point(65, 33)
        Me.txtScForn2.Name = "txtScForn2"
        Me.txtScForn2.Size = New System.Drawing.Size(50, 22)
        Me.txtScForn2.TabIndex = 502
        Me.txtScForn2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtScForn1
        '
        Me.txtScForn1.AcceptsReturn = true
        Me.txtScForn1.AcceptsTab = true
        Me.txtScForn1.BackColor = System.Drawing.SystemColors.Window
        Me.txtScForn1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScForn1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtScForn1.Location = New System.Drawing.Point(10, 33)
        Me.txtScForn1.Name = "txtScForn1"
        Me.txtScForn1.Size = New System.Drawing.Size(50, 22)
        Me.txtScForn1.TabIndex = 500
        Me.txtScForn1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label93
        '
        Me.Label93.AutoSize = true
        Me.Label93.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(143, 5)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(73, 26)
        Me.Label93.TabIndex = 499
        Me.Label93.Text = "Prz. Acquisto"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"(Iva Inclusa)"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtPrzAcqScIvato
        '
        Me.txtPrzAcqScIvato.AcceptsReturn = true
        Me.txtPrzAcqScIvato.AcceptsTab = true
        Me.txtPrzAcqScIvato.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrzAcqScIvato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrzAcqScIvato.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrzAcqScIvato.Location = New System.Drawing.Point(125, 34)
        Me.txtPrzAcqScIvato.Name = "txtPrzAcqScIvato"
        Me.txtPrzAcqScIvato.Size = New System.Drawing.Size(107, 22)
        Me.txtPrzAcqScIvato.TabIndex = 498
        Me.txtPrzAcqScIvato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label94
        '
        Me.Label94.AutoSize = true
        Me.Label94.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(21, 5)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(76, 26)
        Me.Label94.TabIndex = 497
        Me.Label94.Text = "Prz. Acquisto "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"(Iva esclusa)"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtPrzAcqSc
        '
        Me.txtPrzAcqSc.AcceptsReturn = true
        Me.txtPrzAcqSc.AcceptsTab = true
        Me.txtPrzAcqSc.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrzAcqSc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrzAcqSc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrzAcqSc.Location = New System.Drawing.Point(10, 34)
        Me.txtPrzAcqSc.Name = "txtPrzAcqSc"
        Me.txtPrzAcqSc.Size = New System.Drawing.Size(106, 22)
        Me.txtPrzAcqSc.TabIndex = 496
        Me.txtPrzAcqSc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnCalcPrzScontato)
        Me.Panel1.Controls.Add(Me.opzAggiornaPrezzo)
        Me.Panel1.Controls.Add(Me.btnCalcPercSconto)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.btnDescIVA)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.cmbCodiceIVA)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Location = New System.Drawing.Point(5, 302)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(932, 127)
        Me.Panel1.TabIndex = 687
        '
        'btnCalcPrzScontato
        '
        Me.btnCalcPrzScontato.BackColor = System.Drawing.Color.FromArgb(CType(CType(44,Byte),Integer), CType(CType(149,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.btnCalcPrzScontato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalcPrzScontato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalcPrzScontato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcPrzScontato.ForeColor = System.Drawing.Color.White
        Me.btnCalcPrzScontato.Image = Global.ObveVik.My.Resources.Resources.w10_white_calculator_22px
        Me.btnCalcPrzScontato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCalcPrzScontato.Location = New System.Drawing.Point(510, 65)
        Me.btnCalcPrzScontato.Name = "btnCalcPrzScontato"
        Me.btnCalcPrzScontato.Size = New System.Drawing.Size(160, 30)
        Me.btnCalcPrzScontato.TabIndex = 1009
        Me.btnCalcPrzScontato.Text = "Calc. Prezzo Scontato"
        Me.btnCalcPrzScontato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCalcPrzScontato.UseVisualStyleBackColor = false
        '
        'btnCalcPercSconto
        '
        Me.btnCalcPercSconto.BackColor = System.Drawing.Color.FromArgb(CType(CType(44,Byte),Integer), CType(CType(149,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.btnCalcPercSconto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalcPercSconto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalcPercSconto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcPercSconto.ForeColor = System.Drawing.Color.White
        Me.btnCalcPercSconto.Image = Global.ObveVik.My.Resources.Resources.w10_white_calculator_22px
        Me.btnCalcPercSconto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCalcPercSconto.Location = New System.Drawing.Point(727, 65)
        Me.btnCalcPercSconto.Name = "btnCalcPercSconto"
        Me.btnCalcPercSconto.Size = New System.Drawing.Size(160, 30)
        Me.btnCalcPercSconto.TabIndex = 1008
        Me.btnCalcPercSconto.Text = "Calcola % di Sconto"
        Me.btnCalcPercSconto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCalcPercSconto.UseVisualStyleBackColor = false
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Info
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.txtPrzAcqScIvato)
        Me.Panel5.Controls.Add(Me.txtPrzSc4Dec)
        Me.Panel5.Controls.Add(Me.Label93)
        Me.Panel5.Controls.Add(Me.txtPrzAcqSc)
        Me.Panel5.Controls.Add(Me.Label94)
        Me.Panel5.Location = New System.Drawing.Point(687, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(240, 60)
        Me.Panel5.TabIndex = 1007
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.Info
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Controls.Add(Me.txtScForn3)
        Me.Panel7.Controls.Add(Me.Label33)
        Me.Panel7.Controls.Add(Me.txtScForn1)
        Me.Panel7.Controls.Add(Me.Label34)
        Me.Panel7.Controls.Add(Me.txtScForn2)
        Me.Panel7.Location = New System.Drawing.Point(502, 4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(176, 60)
        Me.Panel7.TabIndex = 1006
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(125, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 1004
        Me.Label6.Text = "%Sc.3"
        '
        'Label33
        '
        Me.Label33.AutoSize = true
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(70, 19)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(36, 13)
        Me.Label33.TabIndex = 1003
        Me.Label33.Text = "%Sc.2"
        '
        'Label34
        '
        Me.Label34.AutoSize = true
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(16, 17)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(36, 13)
        Me.Label34.TabIndex = 1002
        Me.Label34.Text = "%Sc.1"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(44,Byte),Integer), CType(CType(149,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label31)
        Me.Panel6.Controls.Add(Me.Label32)
        Me.Panel6.Controls.Add(Me.txtPrzListinoCostr)
        Me.Panel6.Controls.Add(Me.txtPrzListinoCostruttoreIvato)
        Me.Panel6.Controls.Add(Me.txtPrzListinoCostrutt4Dec)
        Me.Panel6.ForeColor = System.Drawing.Color.White
        Me.Panel6.Location = New System.Drawing.Point(248, 4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(250, 60)
        Me.Panel6.TabIndex = 1001
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 8!)
        Me.Label31.Location = New System.Drawing.Point(136, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(106, 26)
        Me.Label31.TabIndex = 999
        Me.Label31.Text = "Listino Costruttore"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"(iva inclusa)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(9, 5)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(106, 26)
        Me.Label32.TabIndex = 999
        Me.Label32.Text = "Listino Costruttore"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"(iva esclusa)"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(44,Byte),Integer), CType(CType(149,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label38)
        Me.Panel8.Controls.Add(Me.txtQtà)
        Me.Panel8.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Panel8.ForeColor = System.Drawing.Color.White
        Me.Panel8.Location = New System.Drawing.Point(667, 5)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(256, 60)
        Me.Panel8.TabIndex = 783
        '
        'Label38
        '
        Me.Label38.AutoSize = true
        Me.Label38.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(68, 4)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(112, 20)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Qtà da caricare"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Panel8)
        Me.Panel9.Location = New System.Drawing.Point(5, 435)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(932, 72)
        Me.Panel9.TabIndex = 784
        '
        'Carico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(942, 568)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panelpulsanti)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.panSelezionaArticolo)
        Me.Controls.Add(Me.LabelCarico)
        Me.Controls.Add(Me.PanelDettagli)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.Name = "Carico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Carico"
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        Me.TableLayoutPanel2.ResumeLayout(false)
        Me.PanelDettagli.ResumeLayout(false)
        Me.PanelDettagli.PerformLayout
        Me.Panel10.ResumeLayout(false)
        Me.Panel10.PerformLayout
        Me.panSelezionaArticolo.ResumeLayout(false)
        Me.panSelezionaArticolo.PerformLayout
        Me.Panel3.ResumeLayout(false)
        Me.Panel3.PerformLayout
        Me.Panel4.ResumeLayout(false)
        Me.Panel4.PerformLayout
        Me.Panelpulsanti.ResumeLayout(false)
        Me.Panelpulsanti.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.Panel5.ResumeLayout(false)
        Me.Panel5.PerformLayout
        Me.Panel7.ResumeLayout(false)
        Me.Panel7.PerformLayout
        Me.Panel6.ResumeLayout(false)
        Me.Panel6.PerformLayout
        Me.Panel8.ResumeLayout(false)
        Me.Panel8.PerformLayout
        Me.Panel9.ResumeLayout(false)
        Me.ResumeLayout(false)

    End Sub

End Class
