Partial Class Scarica
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Scarica))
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
        Me.txtIDNominativo = New System.Windows.Forms.TextBox()
        Me.txtFornitore = New System.Windows.Forms.TextBox()
        Me.txtIDFornitore = New System.Windows.Forms.TextBox()
        Me.txtFornitoreRif = New System.Windows.Forms.TextBox()
        Me.txtIDFornitoreRif = New System.Windows.Forms.TextBox()
        Me.opzFornitore = New System.Windows.Forms.RadioButton()
        Me.opzCliente = New System.Windows.Forms.RadioButton()
        Me.LabelCarico = New System.Windows.Forms.Label()
        Me.Panelpulsanti = New System.Windows.Forms.Panel()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnScarica = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.dteDataOperazione = New System.Windows.Forms.DateTimePicker()
        Me.txtPrz4Dec = New System.Windows.Forms.TextBox()
        Me.txtQtà = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnRegistro = New System.Windows.Forms.Button()
        Me.dteDataScad = New System.Windows.Forms.DateTimePicker()
        Me.cmbTipoConto = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.btnApriElencoSerialiLotti = New System.Windows.Forms.Button()
        Me.dteDataProd = New System.Windows.Forms.DateTimePicker()
        Me.txtDataProdLotto = New System.Windows.Forms.MaskedTextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtLottoSeriale = New System.Windows.Forms.TextBox()
        Me.lblNumSerLotto = New System.Windows.Forms.Label()
        Me.txtDataScadenza = New System.Windows.Forms.MaskedTextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtPrezzoUIvato = New System.Windows.Forms.TextBox()
        Me.btnDescIVA = New System.Windows.Forms.Button()
        Me.txtPrezzoU = New System.Windows.Forms.TextBox()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.cmbCodiceIVA = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnApriDlgAnagrafica = New System.Windows.Forms.Button()
        Me.txtNominativo = New System.Windows.Forms.TextBox()
        Me.btnNominativo = New System.Windows.Forms.Button()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.btnMagazzino = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.PanelDettagli = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtQtàDisponibile = New System.Windows.Forms.TextBox()
        Me.txtTotQtàScaricata = New System.Windows.Forms.TextBox()
        Me.txtTotQtàCaricata = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtDataPrimoCarico = New System.Windows.Forms.TextBox()
        Me.txtCostoUltimo = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtCostoMedio = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtDataUltimoCarico = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDataUltimoScarico = New System.Windows.Forms.TextBox()
        Me.panSelezionaArticolo = New System.Windows.Forms.Panel()
        Me.btnApriDlgArticolo = New System.Windows.Forms.Button()
        Me.txtDescrArticolo = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCodBarre = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnRicercaArt = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtIDArticolo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCodArticolo = New System.Windows.Forms.TextBox()
        Me.panScadenze = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panelpulsanti.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelDettagli.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.panSelezionaArticolo.SuspendLayout()
        Me.panScadenze.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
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
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(227, 144)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(304, 21)
        Me.ComboBox1.TabIndex = 123
        Me.ComboBox1.ValueMember = "CodiceRegistro"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.ForeColor = System.Drawing.Color.Blue
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"Codice Articolo", "Codice a Barre"})
        Me.ComboBox2.Location = New System.Drawing.Point(17, 61)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox2.TabIndex = 118
        Me.ComboBox2.ValueMember = "CodiceRegistro"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(191, 83)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(62, 23)
        Me.Button1.TabIndex = 117
        Me.Button1.Text = "Ricerca..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBox3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox3.DisplayMember = "SocietàF"
        Me.ComboBox3.FormattingEnabled = True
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
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(406, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Data Operazione"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Button3, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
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
        'txtIDNominativo
        '
        Me.txtIDNominativo.Location = New System.Drawing.Point(210, 16)
        Me.txtIDNominativo.Name = "txtIDNominativo"
        Me.txtIDNominativo.Size = New System.Drawing.Size(19, 20)
        Me.txtIDNominativo.TabIndex = 463
        Me.txtIDNominativo.Visible = False
        '
        'txtFornitore
        '
        Me.txtFornitore.Location = New System.Drawing.Point(94, 6)
        Me.txtFornitore.Name = "txtFornitore"
        Me.txtFornitore.Size = New System.Drawing.Size(97, 20)
        Me.txtFornitore.TabIndex = 695
        Me.txtFornitore.Visible = False
        '
        'txtIDFornitore
        '
        Me.txtIDFornitore.Location = New System.Drawing.Point(297, 6)
        Me.txtIDFornitore.Name = "txtIDFornitore"
        Me.txtIDFornitore.Size = New System.Drawing.Size(38, 20)
        Me.txtIDFornitore.TabIndex = 693
        Me.txtIDFornitore.Visible = False
        '
        'txtFornitoreRif
        '
        Me.txtFornitoreRif.Location = New System.Drawing.Point(94, 28)
        Me.txtFornitoreRif.Name = "txtFornitoreRif"
        Me.txtFornitoreRif.Size = New System.Drawing.Size(97, 20)
        Me.txtFornitoreRif.TabIndex = 691
        Me.txtFornitoreRif.Visible = False
        '
        'txtIDFornitoreRif
        '
        Me.txtIDFornitoreRif.Location = New System.Drawing.Point(297, 26)
        Me.txtIDFornitoreRif.Name = "txtIDFornitoreRif"
        Me.txtIDFornitoreRif.Size = New System.Drawing.Size(38, 20)
        Me.txtIDFornitoreRif.TabIndex = 689
        Me.txtIDFornitoreRif.Visible = False
        '
        'opzFornitore
        '
        Me.opzFornitore.AutoSize = True
        Me.opzFornitore.BackColor = System.Drawing.Color.Lavender
        Me.opzFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzFornitore.Location = New System.Drawing.Point(87, 17)
        Me.opzFornitore.Name = "opzFornitore"
        Me.opzFornitore.Size = New System.Drawing.Size(62, 17)
        Me.opzFornitore.TabIndex = 466
        Me.opzFornitore.Text = "Fornitori"
        Me.opzFornitore.UseVisualStyleBackColor = False
        '
        'opzCliente
        '
        Me.opzCliente.AutoSize = True
        Me.opzCliente.BackColor = System.Drawing.Color.Lavender
        Me.opzCliente.Checked = True
        Me.opzCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCliente.Location = New System.Drawing.Point(12, 17)
        Me.opzCliente.Name = "opzCliente"
        Me.opzCliente.Size = New System.Drawing.Size(53, 17)
        Me.opzCliente.TabIndex = 465
        Me.opzCliente.TabStop = True
        Me.opzCliente.Text = "Clienti"
        Me.opzCliente.UseVisualStyleBackColor = False
        '
        'LabelCarico
        '
        Me.LabelCarico.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.LabelCarico.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCarico.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelCarico.ForeColor = System.Drawing.Color.White
        Me.LabelCarico.Location = New System.Drawing.Point(4, 4)
        Me.LabelCarico.Name = "LabelCarico"
        Me.LabelCarico.Size = New System.Drawing.Size(947, 20)
        Me.LabelCarico.TabIndex = 467
        Me.LabelCarico.Text = "SCARICO MAGAZZINO"
        Me.LabelCarico.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panelpulsanti
        '
        Me.Panelpulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panelpulsanti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelpulsanti.Controls.Add(Me.btnNuovo)
        Me.Panelpulsanti.Controls.Add(Me.Label30)
        Me.Panelpulsanti.Controls.Add(Me.Label33)
        Me.Panelpulsanti.Controls.Add(Me.Label29)
        Me.Panelpulsanti.Controls.Add(Me.Label27)
        Me.Panelpulsanti.Controls.Add(Me.Label26)
        Me.Panelpulsanti.Controls.Add(Me.btnScarica)
        Me.Panelpulsanti.Controls.Add(Me.Cancel_Button)
        Me.Panelpulsanti.Controls.Add(Me.txtIDFornitore)
        Me.Panelpulsanti.Controls.Add(Me.dteDataOperazione)
        Me.Panelpulsanti.Controls.Add(Me.txtPrz4Dec)
        Me.Panelpulsanti.Controls.Add(Me.txtFornitoreRif)
        Me.Panelpulsanti.Controls.Add(Me.txtIDFornitoreRif)
        Me.Panelpulsanti.Controls.Add(Me.txtFornitore)
        Me.Panelpulsanti.Location = New System.Drawing.Point(4, 358)
        Me.Panelpulsanti.Name = "Panelpulsanti"
        Me.Panelpulsanti.Size = New System.Drawing.Size(947, 51)
        Me.Panelpulsanti.TabIndex = 699
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.ForeColor = System.Drawing.Color.Black
        Me.btnNuovo.Image = My.Resources.Resources.w10_new_copy_30px
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(607, 4)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 40)
        Me.btnNuovo.TabIndex = 699
        Me.btnNuovo.Text = "Nuovo " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "movimento"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(198, 31)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(93, 13)
        Me.Label30.TabIndex = 698
        Me.Label30.Text = "txtIDFornitoreRif"
        Me.Label30.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(437, 5)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(94, 13)
        Me.Label33.TabIndex = 130
        Me.Label33.Text = "Data Operazione"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(8, 30)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(82, 13)
        Me.Label29.TabIndex = 697
        Me.Label29.Text = "txtFornitoreRif"
        Me.Label29.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(212, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 13)
        Me.Label27.TabIndex = 696
        Me.Label27.Text = "txtIDFornitore"
        Me.Label27.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(12, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 13)
        Me.Label26.TabIndex = 687
        Me.Label26.Text = "txtFornitore"
        Me.Label26.Visible = False
        '
        'btnScarica
        '
        Me.btnScarica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScarica.BackColor = System.Drawing.Color.GhostWhite
        Me.btnScarica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnScarica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScarica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScarica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScarica.ForeColor = System.Drawing.Color.Black
        Me.btnScarica.Image = My.Resources.Resources.w10_movimenta_32px
        Me.btnScarica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScarica.Location = New System.Drawing.Point(717, 4)
        Me.btnScarica.Name = "btnScarica"
        Me.btnScarica.Size = New System.Drawing.Size(110, 40)
        Me.btnScarica.TabIndex = 686
        Me.btnScarica.Text = "Movimenta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Magazzino"
        Me.btnScarica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScarica.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.BackColor = System.Drawing.Color.GhostWhite
        Me.Cancel_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Cancel_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Button.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.ForeColor = System.Drawing.Color.Black
        Me.Cancel_Button.Image = My.Resources.Resources.win10_exit_32px
        Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_Button.Location = New System.Drawing.Point(827, 4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(110, 40)
        Me.Cancel_Button.TabIndex = 687
        Me.Cancel_Button.Text = "Chiudi"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'dteDataOperazione
        '
        Me.dteDataOperazione.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataOperazione.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataOperazione.Location = New System.Drawing.Point(440, 21)
        Me.dteDataOperazione.Name = "dteDataOperazione"
        Me.dteDataOperazione.Size = New System.Drawing.Size(148, 23)
        Me.dteDataOperazione.TabIndex = 1
        '
        'txtPrz4Dec
        '
        Me.txtPrz4Dec.AcceptsReturn = True
        Me.txtPrz4Dec.AcceptsTab = True
        Me.txtPrz4Dec.BackColor = System.Drawing.SystemColors.Info
        Me.txtPrz4Dec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrz4Dec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrz4Dec.Location = New System.Drawing.Point(361, 15)
        Me.txtPrz4Dec.Name = "txtPrz4Dec"
        Me.txtPrz4Dec.Size = New System.Drawing.Size(19, 20)
        Me.txtPrz4Dec.TabIndex = 671
        Me.txtPrz4Dec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPrz4Dec.Visible = False
        '
        'txtQtà
        '
        Me.txtQtà.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtà.Location = New System.Drawing.Point(70, 27)
        Me.txtQtà.Name = "txtQtà"
        Me.txtQtà.Size = New System.Drawing.Size(115, 25)
        Me.txtQtà.TabIndex = 7
        Me.txtQtà.Text = "1"
        Me.txtQtà.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.Panel4.Controls.Add(Me.Label91)
        Me.Panel4.Controls.Add(Me.txtLottoSeriale)
        Me.Panel4.Controls.Add(Me.lblNumSerLotto)
        Me.Panel4.Controls.Add(Me.txtDataScadenza)
        Me.Panel4.Controls.Add(Me.Label42)
        Me.Panel4.Location = New System.Drawing.Point(4, 158)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(685, 64)
        Me.Panel4.TabIndex = 698
        '
        'btnRegistro
        '
        Me.btnRegistro.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRegistro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRegistro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRegistro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegistro.Image = My.Resources.Resources.w10_search_25px
        Me.btnRegistro.Location = New System.Drawing.Point(182, 20)
        Me.btnRegistro.Name = "btnRegistro"
        Me.btnRegistro.Size = New System.Drawing.Size(30, 30)
        Me.btnRegistro.TabIndex = 685
        Me.btnRegistro.UseVisualStyleBackColor = False
        '
        'dteDataScad
        '
        Me.dteDataScad.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataScad.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.dteDataScad.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataScad.Location = New System.Drawing.Point(502, 24)
        Me.dteDataScad.Name = "dteDataScad"
        Me.dteDataScad.Size = New System.Drawing.Size(17, 22)
        Me.dteDataScad.TabIndex = 666
        Me.dteDataScad.TabStop = False
        '
        'cmbTipoConto
        '
        Me.cmbTipoConto.BackColor = System.Drawing.Color.Lavender
        Me.cmbTipoConto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipoConto.DisplayMember = "Descrizione"
        Me.cmbTipoConto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoConto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbTipoConto.FormattingEnabled = True
        Me.cmbTipoConto.Location = New System.Drawing.Point(8, 25)
        Me.cmbTipoConto.Name = "cmbTipoConto"
        Me.cmbTipoConto.Size = New System.Drawing.Size(168, 21)
        Me.cmbTipoConto.TabIndex = 4
        Me.cmbTipoConto.ValueMember = "CodiceRegistro"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label37.Location = New System.Drawing.Point(8, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(132, 13)
        Me.Label37.TabIndex = 143
        Me.Label37.Text = "Contabilità - Tipo Conto"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnApriElencoSerialiLotti
        '
        Me.btnApriElencoSerialiLotti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriElencoSerialiLotti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnApriElencoSerialiLotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriElencoSerialiLotti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriElencoSerialiLotti.Image = My.Resources.Resources.w10_search_25px
        Me.btnApriElencoSerialiLotti.Location = New System.Drawing.Point(359, 20)
        Me.btnApriElencoSerialiLotti.Name = "btnApriElencoSerialiLotti"
        Me.btnApriElencoSerialiLotti.Size = New System.Drawing.Size(30, 30)
        Me.btnApriElencoSerialiLotti.TabIndex = 685
        Me.btnApriElencoSerialiLotti.UseVisualStyleBackColor = False
        '
        'dteDataProd
        '
        Me.dteDataProd.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataProd.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.dteDataProd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataProd.Location = New System.Drawing.Point(608, 24)
        Me.dteDataProd.Name = "dteDataProd"
        Me.dteDataProd.Size = New System.Drawing.Size(17, 22)
        Me.dteDataProd.TabIndex = 681
        Me.dteDataProd.TabStop = False
        '
        'txtDataProdLotto
        '
        Me.txtDataProdLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataProdLotto.Location = New System.Drawing.Point(527, 24)
        Me.txtDataProdLotto.Mask = "00/00/0000"
        Me.txtDataProdLotto.Name = "txtDataProdLotto"
        Me.txtDataProdLotto.Size = New System.Drawing.Size(98, 22)
        Me.txtDataProdLotto.TabIndex = 680
        Me.txtDataProdLotto.ValidatingType = GetType(Date)
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label91.Location = New System.Drawing.Point(527, 8)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(91, 13)
        Me.Label91.TabIndex = 682
        Me.Label91.Text = "Data Prod. Lotto"
        '
        'txtLottoSeriale
        '
        Me.txtLottoSeriale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtLottoSeriale.Location = New System.Drawing.Point(220, 24)
        Me.txtLottoSeriale.Name = "txtLottoSeriale"
        Me.txtLottoSeriale.Size = New System.Drawing.Size(135, 22)
        Me.txtLottoSeriale.TabIndex = 5
        '
        'lblNumSerLotto
        '
        Me.lblNumSerLotto.AutoSize = True
        Me.lblNumSerLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblNumSerLotto.Location = New System.Drawing.Point(221, 8)
        Me.lblNumSerLotto.Name = "lblNumSerLotto"
        Me.lblNumSerLotto.Size = New System.Drawing.Size(105, 13)
        Me.lblNumSerLotto.TabIndex = 664
        Me.lblNumSerLotto.Text = "Num Seriale / Lotto"
        '
        'txtDataScadenza
        '
        Me.txtDataScadenza.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataScadenza.Location = New System.Drawing.Point(421, 24)
        Me.txtDataScadenza.Mask = "00/00/0000"
        Me.txtDataScadenza.Name = "txtDataScadenza"
        Me.txtDataScadenza.Size = New System.Drawing.Size(98, 22)
        Me.txtDataScadenza.TabIndex = 6
        Me.txtDataScadenza.ValidatingType = GetType(Date)
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label42.Location = New System.Drawing.Point(420, 8)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(82, 13)
        Me.Label42.TabIndex = 667
        Me.Label42.Text = "Data Scadenza"
        '
        'txtPrezzoUIvato
        '
        Me.txtPrezzoUIvato.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtPrezzoUIvato.Location = New System.Drawing.Point(550, 27)
        Me.txtPrezzoUIvato.Name = "txtPrezzoUIvato"
        Me.txtPrezzoUIvato.Size = New System.Drawing.Size(124, 22)
        Me.txtPrezzoUIvato.TabIndex = 4
        Me.txtPrezzoUIvato.Text = "0"
        Me.txtPrezzoUIvato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnDescIVA
        '
        Me.btnDescIVA.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDescIVA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDescIVA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDescIVA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescIVA.Image = My.Resources.Resources.w10_search_25px
        Me.btnDescIVA.Location = New System.Drawing.Point(378, 19)
        Me.btnDescIVA.Name = "btnDescIVA"
        Me.btnDescIVA.Size = New System.Drawing.Size(30, 30)
        Me.btnDescIVA.TabIndex = 686
        Me.btnDescIVA.UseVisualStyleBackColor = False
        '
        'txtPrezzoU
        '
        Me.txtPrezzoU.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtPrezzoU.Location = New System.Drawing.Point(419, 27)
        Me.txtPrezzoU.Name = "txtPrezzoU"
        Me.txtPrezzoU.Size = New System.Drawing.Size(124, 22)
        Me.txtPrezzoU.TabIndex = 3
        Me.txtPrezzoU.Text = "0"
        Me.txtPrezzoU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNote
        '
        Me.txtNote.BackColor = System.Drawing.SystemColors.Info
        Me.txtNote.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtNote.Location = New System.Drawing.Point(39, 6)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(619, 44)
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
        Me.cmbCodiceIVA.FormattingEnabled = True
        Me.cmbCodiceIVA.Location = New System.Drawing.Point(7, 26)
        Me.cmbCodiceIVA.Name = "cmbCodiceIVA"
        Me.cmbCodiceIVA.Size = New System.Drawing.Size(365, 21)
        Me.cmbCodiceIVA.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnApriDlgAnagrafica)
        Me.Panel3.Controls.Add(Me.txtNominativo)
        Me.Panel3.Controls.Add(Me.btnNominativo)
        Me.Panel3.Controls.Add(Me.cmbMagazzino)
        Me.Panel3.Controls.Add(Me.btnMagazzino)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.opzCliente)
        Me.Panel3.Controls.Add(Me.opzFornitore)
        Me.Panel3.Controls.Add(Me.txtIDNominativo)
        Me.Panel3.Location = New System.Drawing.Point(344, 28)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(345, 124)
        Me.Panel3.TabIndex = 700
        '
        'btnApriDlgAnagrafica
        '
        Me.btnApriDlgAnagrafica.BackColor = System.Drawing.Color.LightGray
        Me.btnApriDlgAnagrafica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnApriDlgAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgAnagrafica.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriDlgAnagrafica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriDlgAnagrafica.Location = New System.Drawing.Point(264, 42)
        Me.btnApriDlgAnagrafica.Name = "btnApriDlgAnagrafica"
        Me.btnApriDlgAnagrafica.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgAnagrafica.TabIndex = 720
        Me.btnApriDlgAnagrafica.Text = "v"
        Me.btnApriDlgAnagrafica.UseVisualStyleBackColor = False
        '
        'txtNominativo
        '
        Me.txtNominativo.BackColor = System.Drawing.Color.White
        Me.txtNominativo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNominativo.Location = New System.Drawing.Point(8, 42)
        Me.txtNominativo.Name = "txtNominativo"
        Me.txtNominativo.ReadOnly = True
        Me.txtNominativo.Size = New System.Drawing.Size(275, 22)
        Me.txtNominativo.TabIndex = 719
        '
        'btnNominativo
        '
        Me.btnNominativo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNominativo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNominativo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNominativo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNominativo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNominativo.ForeColor = System.Drawing.Color.Black
        Me.btnNominativo.Image = My.Resources.Resources.w10_search_25px
        Me.btnNominativo.Location = New System.Drawing.Point(288, 39)
        Me.btnNominativo.Name = "btnNominativo"
        Me.btnNominativo.Size = New System.Drawing.Size(30, 28)
        Me.btnNominativo.TabIndex = 718
        Me.btnNominativo.UseVisualStyleBackColor = False
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagazzino.DisplayMember = "Magazzino"
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(8, 95)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(275, 21)
        Me.cmbMagazzino.TabIndex = 5
        Me.cmbMagazzino.ValueMember = "IDMagazzino"
        '
        'btnMagazzino
        '
        Me.btnMagazzino.BackColor = System.Drawing.Color.GhostWhite
        Me.btnMagazzino.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMagazzino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMagazzino.Image = My.Resources.Resources.w10_search_25px
        Me.btnMagazzino.Location = New System.Drawing.Point(288, 90)
        Me.btnMagazzino.Name = "btnMagazzino"
        Me.btnMagazzino.Size = New System.Drawing.Size(30, 30)
        Me.btnMagazzino.TabIndex = 684
        Me.btnMagazzino.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label28.Location = New System.Drawing.Point(8, 79)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(139, 13)
        Me.Label28.TabIndex = 178
        Me.Label28.Text = "Magazzino di Riferimento"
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
        Me.PanelDettagli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelDettagli.Location = New System.Drawing.Point(695, 28)
        Me.PanelDettagli.Name = "PanelDettagli"
        Me.PanelDettagli.Size = New System.Drawing.Size(256, 260)
        Me.PanelDettagli.TabIndex = 701
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label6)
        Me.Panel10.Controls.Add(Me.txtQtàDisponibile)
        Me.Panel10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Panel10.ForeColor = System.Drawing.Color.White
        Me.Panel10.Location = New System.Drawing.Point(39, 196)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(176, 48)
        Me.Panel10.TabIndex = 673
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(57, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 17)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Giacenza"
        '
        'txtQtàDisponibile
        '
        Me.txtQtàDisponibile.AcceptsReturn = True
        Me.txtQtàDisponibile.AcceptsTab = True
        Me.txtQtàDisponibile.BackColor = System.Drawing.SystemColors.Control
        Me.txtQtàDisponibile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtQtàDisponibile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQtàDisponibile.Location = New System.Drawing.Point(30, 21)
        Me.txtQtàDisponibile.Name = "txtQtàDisponibile"
        Me.txtQtàDisponibile.ReadOnly = True
        Me.txtQtàDisponibile.Size = New System.Drawing.Size(115, 22)
        Me.txtQtàDisponibile.TabIndex = 498
        Me.txtQtàDisponibile.TabStop = False
        Me.txtQtàDisponibile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotQtàScaricata
        '
        Me.txtTotQtàScaricata.AcceptsTab = True
        Me.txtTotQtàScaricata.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotQtàScaricata.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTotQtàScaricata.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotQtàScaricata.Location = New System.Drawing.Point(132, 148)
        Me.txtTotQtàScaricata.Name = "txtTotQtàScaricata"
        Me.txtTotQtàScaricata.ReadOnly = True
        Me.txtTotQtàScaricata.Size = New System.Drawing.Size(115, 22)
        Me.txtTotQtàScaricata.TabIndex = 502
        Me.txtTotQtàScaricata.TabStop = False
        Me.txtTotQtàScaricata.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotQtàCaricata
        '
        Me.txtTotQtàCaricata.AcceptsReturn = True
        Me.txtTotQtàCaricata.AcceptsTab = True
        Me.txtTotQtàCaricata.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotQtàCaricata.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTotQtàCaricata.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotQtàCaricata.Location = New System.Drawing.Point(132, 60)
        Me.txtTotQtàCaricata.Name = "txtTotQtàCaricata"
        Me.txtTotQtàCaricata.ReadOnly = True
        Me.txtTotQtàCaricata.Size = New System.Drawing.Size(115, 22)
        Me.txtTotQtàCaricata.TabIndex = 499
        Me.txtTotQtàCaricata.TabStop = False
        Me.txtTotQtàCaricata.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label23.Location = New System.Drawing.Point(22, 153)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(107, 13)
        Me.Label23.TabIndex = 503
        Me.Label23.Text = "Qtà Totale Scaricata"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label22.Location = New System.Drawing.Point(8, 87)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(121, 13)
        Me.Label22.TabIndex = 496
        Me.Label22.Text = "Costo Medio (Iva escl.)"
        '
        'txtDataPrimoCarico
        '
        Me.txtDataPrimoCarico.AcceptsReturn = True
        Me.txtDataPrimoCarico.AcceptsTab = True
        Me.txtDataPrimoCarico.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataPrimoCarico.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataPrimoCarico.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDataPrimoCarico.Location = New System.Drawing.Point(132, 16)
        Me.txtDataPrimoCarico.Name = "txtDataPrimoCarico"
        Me.txtDataPrimoCarico.ReadOnly = True
        Me.txtDataPrimoCarico.Size = New System.Drawing.Size(115, 22)
        Me.txtDataPrimoCarico.TabIndex = 488
        Me.txtDataPrimoCarico.TabStop = False
        Me.txtDataPrimoCarico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCostoUltimo
        '
        Me.txtCostoUltimo.AcceptsReturn = True
        Me.txtCostoUltimo.AcceptsTab = True
        Me.txtCostoUltimo.BackColor = System.Drawing.SystemColors.Info
        Me.txtCostoUltimo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCostoUltimo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCostoUltimo.Location = New System.Drawing.Point(132, 104)
        Me.txtCostoUltimo.Name = "txtCostoUltimo"
        Me.txtCostoUltimo.ReadOnly = True
        Me.txtCostoUltimo.Size = New System.Drawing.Size(115, 22)
        Me.txtCostoUltimo.TabIndex = 495
        Me.txtCostoUltimo.TabStop = False
        Me.txtCostoUltimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label21.Location = New System.Drawing.Point(31, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(98, 13)
        Me.Label21.TabIndex = 490
        Me.Label21.Text = "Data Primo Carico"
        '
        'txtCostoMedio
        '
        Me.txtCostoMedio.AcceptsReturn = True
        Me.txtCostoMedio.AcceptsTab = True
        Me.txtCostoMedio.BackColor = System.Drawing.SystemColors.Info
        Me.txtCostoMedio.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCostoMedio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCostoMedio.Location = New System.Drawing.Point(132, 82)
        Me.txtCostoMedio.Name = "txtCostoMedio"
        Me.txtCostoMedio.ReadOnly = True
        Me.txtCostoMedio.Size = New System.Drawing.Size(115, 22)
        Me.txtCostoMedio.TabIndex = 494
        Me.txtCostoMedio.TabStop = False
        Me.txtCostoMedio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label24.Location = New System.Drawing.Point(26, 65)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(103, 13)
        Me.Label24.TabIndex = 501
        Me.Label24.Text = "Qtà Totale Caricata"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label20.Location = New System.Drawing.Point(7, 109)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(122, 13)
        Me.Label20.TabIndex = 497
        Me.Label20.Text = "Costo Ultimo (Iva escl.)"
        '
        'txtDataUltimoCarico
        '
        Me.txtDataUltimoCarico.AcceptsReturn = True
        Me.txtDataUltimoCarico.AcceptsTab = True
        Me.txtDataUltimoCarico.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataUltimoCarico.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataUltimoCarico.ForeColor = System.Drawing.Color.Black
        Me.txtDataUltimoCarico.Location = New System.Drawing.Point(132, 38)
        Me.txtDataUltimoCarico.Name = "txtDataUltimoCarico"
        Me.txtDataUltimoCarico.ReadOnly = True
        Me.txtDataUltimoCarico.Size = New System.Drawing.Size(115, 22)
        Me.txtDataUltimoCarico.TabIndex = 489
        Me.txtDataUltimoCarico.TabStop = False
        Me.txtDataUltimoCarico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label18.Location = New System.Drawing.Point(22, 131)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(107, 13)
        Me.Label18.TabIndex = 493
        Me.Label18.Text = "Data Ultimo Scarico"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label19.Location = New System.Drawing.Point(26, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 13)
        Me.Label19.TabIndex = 491
        Me.Label19.Text = "Data Ultimo Carico"
        '
        'txtDataUltimoScarico
        '
        Me.txtDataUltimoScarico.AcceptsReturn = True
        Me.txtDataUltimoScarico.AcceptsTab = True
        Me.txtDataUltimoScarico.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataUltimoScarico.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataUltimoScarico.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDataUltimoScarico.Location = New System.Drawing.Point(132, 126)
        Me.txtDataUltimoScarico.Name = "txtDataUltimoScarico"
        Me.txtDataUltimoScarico.ReadOnly = True
        Me.txtDataUltimoScarico.Size = New System.Drawing.Size(115, 22)
        Me.txtDataUltimoScarico.TabIndex = 492
        Me.txtDataUltimoScarico.TabStop = False
        Me.txtDataUltimoScarico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'panSelezionaArticolo
        '
        Me.panSelezionaArticolo.BackColor = System.Drawing.SystemColors.Control
        Me.panSelezionaArticolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panSelezionaArticolo.Controls.Add(Me.btnApriDlgArticolo)
        Me.panSelezionaArticolo.Controls.Add(Me.txtDescrArticolo)
        Me.panSelezionaArticolo.Controls.Add(Me.Label25)
        Me.panSelezionaArticolo.Controls.Add(Me.Label9)
        Me.panSelezionaArticolo.Controls.Add(Me.txtCodBarre)
        Me.panSelezionaArticolo.Controls.Add(Me.Label10)
        Me.panSelezionaArticolo.Controls.Add(Me.btnRicercaArt)
        Me.panSelezionaArticolo.Controls.Add(Me.Label13)
        Me.panSelezionaArticolo.Controls.Add(Me.txtIDArticolo)
        Me.panSelezionaArticolo.Controls.Add(Me.Label15)
        Me.panSelezionaArticolo.Controls.Add(Me.txtCodArticolo)
        Me.panSelezionaArticolo.Location = New System.Drawing.Point(4, 28)
        Me.panSelezionaArticolo.Name = "panSelezionaArticolo"
        Me.panSelezionaArticolo.Size = New System.Drawing.Size(334, 124)
        Me.panSelezionaArticolo.TabIndex = 702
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
        Me.btnApriDlgArticolo.UseVisualStyleBackColor = False
        '
        'txtDescrArticolo
        '
        Me.txtDescrArticolo.BackColor = System.Drawing.Color.White
        Me.txtDescrArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrArticolo.Location = New System.Drawing.Point(7, 93)
        Me.txtDescrArticolo.Name = "txtDescrArticolo"
        Me.txtDescrArticolo.ReadOnly = True
        Me.txtDescrArticolo.Size = New System.Drawing.Size(275, 22)
        Me.txtDescrArticolo.TabIndex = 716
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(4, 2)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(33, 13)
        Me.Label25.TabIndex = 464
        Me.Label25.Text = "Filtra"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(169, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 13)
        Me.Label9.TabIndex = 463
        Me.Label9.Text = "Codice a Barre"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtCodBarre
        '
        Me.txtCodBarre.Location = New System.Drawing.Point(167, 44)
        Me.txtCodBarre.Name = "txtCodBarre"
        Me.txtCodBarre.Size = New System.Drawing.Size(151, 20)
        Me.txtCodBarre.TabIndex = 462
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 13)
        Me.Label10.TabIndex = 461
        Me.Label10.Text = "Codice Articolo"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnRicercaArt
        '
        Me.btnRicercaArt.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRicercaArt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRicercaArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRicercaArt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRicercaArt.Image = My.Resources.Resources.w10_search_25px
        Me.btnRicercaArt.Location = New System.Drawing.Point(288, 88)
        Me.btnRicercaArt.Name = "btnRicercaArt"
        Me.btnRicercaArt.Size = New System.Drawing.Size(30, 30)
        Me.btnRicercaArt.TabIndex = 460
        Me.btnRicercaArt.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 77)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 13)
        Me.Label13.TabIndex = 135
        Me.Label13.Text = "Descrizione"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtIDArticolo
        '
        Me.txtIDArticolo.BackColor = System.Drawing.SystemColors.Info
        Me.txtIDArticolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIDArticolo.Enabled = False
        Me.txtIDArticolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDArticolo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIDArticolo.Location = New System.Drawing.Point(192, 73)
        Me.txtIDArticolo.Name = "txtIDArticolo"
        Me.txtIDArticolo.ReadOnly = True
        Me.txtIDArticolo.Size = New System.Drawing.Size(51, 20)
        Me.txtIDArticolo.TabIndex = 171
        Me.txtIDArticolo.TabStop = False
        Me.txtIDArticolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIDArticolo.Visible = False
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(132, 77)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 18)
        Me.Label15.TabIndex = 172
        Me.Label15.Text = "IDArticolo"
        Me.Label15.Visible = False
        '
        'txtCodArticolo
        '
        Me.txtCodArticolo.Location = New System.Drawing.Point(8, 44)
        Me.txtCodArticolo.Name = "txtCodArticolo"
        Me.txtCodArticolo.Size = New System.Drawing.Size(151, 20)
        Me.txtCodArticolo.TabIndex = 2
        '
        'panScadenze
        '
        Me.panScadenze.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panScadenze.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panScadenze.Controls.Add(Me.Label32)
        Me.panScadenze.Controls.Add(Me.Label36)
        Me.panScadenze.Controls.Add(Me.txtNote)
        Me.panScadenze.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panScadenze.Location = New System.Drawing.Point(4, 228)
        Me.panScadenze.Name = "panScadenze"
        Me.panScadenze.Size = New System.Drawing.Size(685, 60)
        Me.panScadenze.TabIndex = 780
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(33, 13)
        Me.Label32.TabIndex = 467
        Me.Label32.Text = "Note"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(3, -1)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(0, 13)
        Me.Label36.TabIndex = 656
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.txtPrezzoUIvato)
        Me.Panel1.Controls.Add(Me.cmbCodiceIVA)
        Me.Panel1.Controls.Add(Me.btnDescIVA)
        Me.Panel1.Controls.Add(Me.txtPrezzoU)
        Me.Panel1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(4, 293)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(685, 60)
        Me.Panel1.TabIndex = 781
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(550, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 670
        Me.Label1.Text = "Prezzo Unit. (Ivato)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label31.Location = New System.Drawing.Point(419, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(116, 13)
        Me.Label31.TabIndex = 141
        Me.Label31.Text = "Prezzo Unit. (Iva escl.)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label34.Location = New System.Drawing.Point(8, 8)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(67, 13)
        Me.Label34.TabIndex = 536
        Me.Label34.Text = "Aliq. IVA (%)"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label38)
        Me.Panel5.Controls.Add(Me.txtQtà)
        Me.Panel5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Panel5.ForeColor = System.Drawing.Color.White
        Me.Panel5.Location = New System.Drawing.Point(695, 293)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(256, 60)
        Me.Panel5.TabIndex = 782
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(68, 4)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(118, 20)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Qtà da scaricare"
        '
        'Scarica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(955, 414)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panScadenze)
        Me.Controls.Add(Me.panSelezionaArticolo)
        Me.Controls.Add(Me.PanelDettagli)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panelpulsanti)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.LabelCarico)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Scarica"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scarico Magazzino"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panelpulsanti.ResumeLayout(False)
        Me.Panelpulsanti.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelDettagli.ResumeLayout(False)
        Me.PanelDettagli.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.panSelezionaArticolo.ResumeLayout(False)
        Me.panSelezionaArticolo.PerformLayout()
        Me.panScadenze.ResumeLayout(False)
        Me.panScadenze.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
