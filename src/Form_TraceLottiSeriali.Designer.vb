<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_TraceLottiSeriali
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
    'Può essere modificato in modalità Progettazione  Windows Form.  
    'Non modificarlo nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_TraceLottiSeriali))
        Me.PanRicerche = New System.Windows.Forms.Panel()
        Me.btnElencoSeriali = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtutti = New System.Windows.Forms.RadioButton()
        Me.rbcinquanta = New System.Windows.Forms.RadioButton()
        Me.rbcento = New System.Windows.Forms.RadioButton()
        Me.rbdieci = New System.Windows.Forms.RadioButton()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblDescrLottoPadre = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLottoSeriale = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.opzMostraComponenti = New System.Windows.Forms.RadioButton()
        Me.opzMostraElemPadre = New System.Windows.Forms.RadioButton()
        Me.dgSerialiLotti = New System.Windows.Forms.DataGridView()
        Me.IDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodiceArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDcategorie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.categoria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._SerialeLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Giacenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Causale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Scadenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataProdLotto_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._NomeFornitoreRiferimento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialeLottoPadre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._DataOperazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.txtTracciabilità = New System.Windows.Forms.TextBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanRicerche.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgSerialiLotti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanRicerche
        '
        Me.PanRicerche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanRicerche.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PanRicerche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanRicerche.Controls.Add(Me.btnElencoSeriali)
        Me.PanRicerche.Controls.Add(Me.GroupBox1)
        Me.PanRicerche.Controls.Add(Me.LinkLabel1)
        Me.PanRicerche.Controls.Add(Me.lblDescrLottoPadre)
        Me.PanRicerche.Controls.Add(Me.Label1)
        Me.PanRicerche.Controls.Add(Me.txtLottoSeriale)
        Me.PanRicerche.Location = New System.Drawing.Point(2, 3)
        Me.PanRicerche.Name = "PanRicerche"
        Me.PanRicerche.Size = New System.Drawing.Size(920, 78)
        Me.PanRicerche.TabIndex = 501
        '
        'btnElencoSeriali
        '
        Me.btnElencoSeriali.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElencoSeriali.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElencoSeriali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElencoSeriali.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElencoSeriali.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnElencoSeriali.Image = My.Resources.Resources.w10_search_25px
        Me.btnElencoSeriali.Location = New System.Drawing.Point(447, 32)
        Me.btnElencoSeriali.Name = "btnElencoSeriali"
        Me.btnElencoSeriali.Size = New System.Drawing.Size(30, 30)
        Me.btnElencoSeriali.TabIndex = 685
        Me.btnElencoSeriali.TabStop = False
        Me.btnElencoSeriali.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtutti)
        Me.GroupBox1.Controls.Add(Me.rbcinquanta)
        Me.GroupBox1.Controls.Add(Me.rbcento)
        Me.GroupBox1.Controls.Add(Me.rbdieci)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 66)
        Me.GroupBox1.TabIndex = 587
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Visualizza i primi:"
        '
        'rbtutti
        '
        Me.rbtutti.AutoSize = True
        Me.rbtutti.Location = New System.Drawing.Point(104, 43)
        Me.rbtutti.Name = "rbtutti"
        Me.rbtutti.Size = New System.Drawing.Size(49, 17)
        Me.rbtutti.TabIndex = 3
        Me.rbtutti.Text = "Tutti"
        Me.rbtutti.UseVisualStyleBackColor = True
        '
        'rbcinquanta
        '
        Me.rbcinquanta.AutoSize = True
        Me.rbcinquanta.Location = New System.Drawing.Point(104, 19)
        Me.rbcinquanta.Name = "rbcinquanta"
        Me.rbcinquanta.Size = New System.Drawing.Size(37, 17)
        Me.rbcinquanta.TabIndex = 2
        Me.rbcinquanta.Text = "50"
        Me.rbcinquanta.UseVisualStyleBackColor = True
        '
        'rbcento
        '
        Me.rbcento.AutoSize = True
        Me.rbcento.Location = New System.Drawing.Point(8, 43)
        Me.rbcento.Name = "rbcento"
        Me.rbcento.Size = New System.Drawing.Size(43, 17)
        Me.rbcento.TabIndex = 1
        Me.rbcento.Text = "100"
        Me.rbcento.UseVisualStyleBackColor = True
        '
        'rbdieci
        '
        Me.rbdieci.AutoSize = True
        Me.rbdieci.Checked = True
        Me.rbdieci.Location = New System.Drawing.Point(8, 19)
        Me.rbdieci.Name = "rbdieci"
        Me.rbdieci.Size = New System.Drawing.Size(37, 17)
        Me.rbdieci.TabIndex = 0
        Me.rbdieci.TabStop = True
        Me.rbdieci.Text = "10"
        Me.rbdieci.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LinkLabel1.Location = New System.Drawing.Point(394, 21)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(47, 13)
        Me.LinkLabel1.TabIndex = 586
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Annulla"
        '
        'lblDescrLottoPadre
        '
        Me.lblDescrLottoPadre.AutoSize = True
        Me.lblDescrLottoPadre.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblDescrLottoPadre.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDescrLottoPadre.Location = New System.Drawing.Point(495, 41)
        Me.lblDescrLottoPadre.Name = "lblDescrLottoPadre"
        Me.lblDescrLottoPadre.Size = New System.Drawing.Size(66, 13)
        Me.lblDescrLottoPadre.TabIndex = 585
        Me.lblDescrLottoPadre.Text = "Lotto Padre"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(210, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 584
        Me.Label1.Text = "Num Lotto \ Seriale"
        '
        'txtLottoSeriale
        '
        Me.txtLottoSeriale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtLottoSeriale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtLottoSeriale.Location = New System.Drawing.Point(213, 36)
        Me.txtLottoSeriale.Name = "txtLottoSeriale"
        Me.txtLottoSeriale.Size = New System.Drawing.Size(230, 22)
        Me.txtLottoSeriale.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.opzMostraComponenti)
        Me.Panel3.Controls.Add(Me.opzMostraElemPadre)
        Me.Panel3.Location = New System.Drawing.Point(2, 85)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(660, 32)
        Me.Panel3.TabIndex = 734
        '
        'opzMostraComponenti
        '
        Me.opzMostraComponenti.AutoSize = True
        Me.opzMostraComponenti.Checked = True
        Me.opzMostraComponenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMostraComponenti.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzMostraComponenti.Location = New System.Drawing.Point(13, 8)
        Me.opzMostraComponenti.Name = "opzMostraComponenti"
        Me.opzMostraComponenti.Size = New System.Drawing.Size(214, 17)
        Me.opzMostraComponenti.TabIndex = 729
        Me.opzMostraComponenti.TabStop = True
        Me.opzMostraComponenti.Text = "Mostra prodotti che lo compongono"
        Me.opzMostraComponenti.UseVisualStyleBackColor = True
        '
        'opzMostraElemPadre
        '
        Me.opzMostraElemPadre.AutoSize = True
        Me.opzMostraElemPadre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMostraElemPadre.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzMostraElemPadre.Location = New System.Drawing.Point(234, 8)
        Me.opzMostraElemPadre.Name = "opzMostraElemPadre"
        Me.opzMostraElemPadre.Size = New System.Drawing.Size(222, 17)
        Me.opzMostraElemPadre.TabIndex = 730
        Me.opzMostraElemPadre.Text = "Mostra in quale prodotto è contenuto"
        Me.opzMostraElemPadre.UseVisualStyleBackColor = True
        '
        'dgSerialiLotti
        '
        Me.dgSerialiLotti.AllowUserToAddRows = False
        Me.dgSerialiLotti.AllowUserToDeleteRows = False
        Me.dgSerialiLotti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgSerialiLotti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgSerialiLotti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgSerialiLotti.ColumnHeadersHeight = 30
        Me.dgSerialiLotti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDArticolo, Me.CodiceArticolo, Me.Descrizione, Me.IDcategorie, Me.categoria, Me.UM, Me._SerialeLotto, Me._Giacenza, Me._Causale, Me._Scadenza, Me.DataProdLotto_, Me._NomeFornitoreRiferimento, Me.SerialeLottoPadre, Me._DataOperazione})
        Me.dgSerialiLotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgSerialiLotti.Location = New System.Drawing.Point(2, 117)
        Me.dgSerialiLotti.MultiSelect = False
        Me.dgSerialiLotti.Name = "dgSerialiLotti"
        Me.dgSerialiLotti.ReadOnly = True
        Me.dgSerialiLotti.RowHeadersVisible = False
        Me.dgSerialiLotti.RowHeadersWidth = 4
        Me.dgSerialiLotti.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgSerialiLotti.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.DarkBlue
        Me.dgSerialiLotti.RowTemplate.Height = 25
        Me.dgSerialiLotti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgSerialiLotti.Size = New System.Drawing.Size(660, 319)
        Me.dgSerialiLotti.TabIndex = 463
        '
        'IDArticolo
        '
        Me.IDArticolo.DataPropertyName = "IDArticolo"
        Me.IDArticolo.HeaderText = "IDArticolo"
        Me.IDArticolo.Name = "IDArticolo"
        Me.IDArticolo.ReadOnly = True
        Me.IDArticolo.Visible = False
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.DataPropertyName = "CodiceArticolo"
        Me.CodiceArticolo.HeaderText = "Cod. Articolo"
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.ReadOnly = True
        Me.CodiceArticolo.Width = 120
        '
        'Descrizione
        '
        Me.Descrizione.DataPropertyName = "Descrizione"
        Me.Descrizione.HeaderText = "Descrizione"
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.ReadOnly = True
        Me.Descrizione.Width = 200
        '
        'IDcategorie
        '
        Me.IDcategorie.DataPropertyName = "IDcategorie"
        Me.IDcategorie.HeaderText = "IDcategorie"
        Me.IDcategorie.Name = "IDcategorie"
        Me.IDcategorie.ReadOnly = True
        Me.IDcategorie.Visible = False
        Me.IDcategorie.Width = 80
        '
        'categoria
        '
        Me.categoria.DataPropertyName = "categoria"
        Me.categoria.HeaderText = "Categoria"
        Me.categoria.Name = "categoria"
        Me.categoria.ReadOnly = True
        Me.categoria.Visible = False
        Me.categoria.Width = 150
        '
        'UM
        '
        Me.UM.DataPropertyName = "UM"
        Me.UM.HeaderText = "UM"
        Me.UM.Name = "UM"
        Me.UM.ReadOnly = True
        Me.UM.Width = 40
        '
        '_SerialeLotto
        '
        Me._SerialeLotto.DataPropertyName = "SerialeLotto"
        Me._SerialeLotto.HeaderText = "Seriale / Lotto"
        Me._SerialeLotto.Name = "_SerialeLotto"
        Me._SerialeLotto.ReadOnly = True
        '
        '_Giacenza
        '
        Me._Giacenza.DataPropertyName = "Giacenza"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "N1"
        DataGridViewCellStyle2.NullValue = "0"
        Me._Giacenza.DefaultCellStyle = DataGridViewCellStyle2
        Me._Giacenza.HeaderText = "Movimento"
        Me._Giacenza.Name = "_Giacenza"
        Me._Giacenza.ReadOnly = True
        Me._Giacenza.Width = 80
        '
        '_Causale
        '
        Me._Causale.DataPropertyName = "Causale"
        Me._Causale.HeaderText = "Causale"
        Me._Causale.Name = "_Causale"
        Me._Causale.ReadOnly = True
        Me._Causale.Width = 200
        '
        '_Scadenza
        '
        Me._Scadenza.DataPropertyName = "Scadenza"
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me._Scadenza.DefaultCellStyle = DataGridViewCellStyle3
        Me._Scadenza.HeaderText = "Scadenza"
        Me._Scadenza.Name = "_Scadenza"
        Me._Scadenza.ReadOnly = True
        Me._Scadenza.Width = 85
        '
        'DataProdLotto_
        '
        Me.DataProdLotto_.DataPropertyName = "DataProduzioneLotto"
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Blue
        Me.DataProdLotto_.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataProdLotto_.HeaderText = "Data Produzione"
        Me.DataProdLotto_.Name = "DataProdLotto_"
        Me.DataProdLotto_.ReadOnly = True
        Me.DataProdLotto_.Width = 85
        '
        '_NomeFornitoreRiferimento
        '
        Me._NomeFornitoreRiferimento.DataPropertyName = "NomeFornitoreRiferimento"
        Me._NomeFornitoreRiferimento.HeaderText = "Fornitore Di Riferimento"
        Me._NomeFornitoreRiferimento.Name = "_NomeFornitoreRiferimento"
        Me._NomeFornitoreRiferimento.ReadOnly = True
        Me._NomeFornitoreRiferimento.Width = 160
        '
        'SerialeLottoPadre
        '
        Me.SerialeLottoPadre.DataPropertyName = "SerialeLottoPadre"
        Me.SerialeLottoPadre.HeaderText = "SerialeLottoPadre"
        Me.SerialeLottoPadre.Name = "SerialeLottoPadre"
        Me.SerialeLottoPadre.ReadOnly = True
        '
        '_DataOperazione
        '
        Me._DataOperazione.DataPropertyName = "DataOperazione"
        Me._DataOperazione.HeaderText = "Data Operazione"
        Me._DataOperazione.Name = "_DataOperazione"
        Me._DataOperazione.ReadOnly = True
        Me._DataOperazione.Width = 85
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Cancel_Button)
        Me.Panel2.Controls.Add(Me.btnStampa)
        Me.Panel2.Location = New System.Drawing.Point(2, 442)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(920, 52)
        Me.Panel2.TabIndex = 503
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
        Me.Cancel_Button.Location = New System.Drawing.Point(804, 4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(110, 40)
        Me.Cancel_Button.TabIndex = 764
        Me.Cancel_Button.TabStop = False
        Me.Cancel_Button.Text = "Chiudi"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cancel_Button.UseVisualStyleBackColor = False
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
        Me.btnStampa.Location = New System.Drawing.Point(694, 4)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(110, 40)
        Me.btnStampa.TabIndex = 765
        Me.btnStampa.TabStop = False
        Me.btnStampa.Text = "Anteprima" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di Stampa"
        Me.btnStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampa.UseVisualStyleBackColor = False
        '
        'txtTracciabilità
        '
        Me.txtTracciabilità.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTracciabilità.BackColor = System.Drawing.SystemColors.Info
        Me.txtTracciabilità.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTracciabilità.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTracciabilità.Location = New System.Drawing.Point(662, 85)
        Me.txtTracciabilità.Multiline = True
        Me.txtTracciabilità.Name = "txtTracciabilità"
        Me.txtTracciabilità.ReadOnly = True
        Me.txtTracciabilità.Size = New System.Drawing.Size(260, 351)
        Me.txtTracciabilità.TabIndex = 504
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "IDArticolo"
        Me.DataGridViewTextBoxColumn1.HeaderText = "IDArticolo"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "CodiceArticolo"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Cod. Articolo"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Descrizione"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 200
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "IDcategorie"
        Me.DataGridViewTextBoxColumn4.HeaderText = "IDcategorie"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "categoria"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Categoria"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 150
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "UM"
        Me.DataGridViewTextBoxColumn6.HeaderText = "UM"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 40
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "SerialeLotto"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Seriale / Lotto"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Giacenza"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "N1"
        DataGridViewCellStyle5.NullValue = "0"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn8.HeaderText = "Movimento"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 80
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Causale"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Causale"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 200
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Scadenza"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn10.HeaderText = "Scadenza"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 85
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "DataProduzioneLotto"
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn11.HeaderText = "Data Produzione"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 85
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "NomeFornitoreRiferimento"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Fornitore Di Riferimento"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 160
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "SerialeLottoPadre"
        Me.DataGridViewTextBoxColumn13.HeaderText = "SerialeLottoPadre"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "DataOperazione"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Data Operazione"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Width = 85
        '
        'Form_TraceLottiSeriali
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(924, 497)
        Me.Controls.Add(Me.dgSerialiLotti)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.txtTracciabilità)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PanRicerche)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_TraceLottiSeriali"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tracciabilità Lotti Seriali"
        Me.PanRicerche.ResumeLayout(False)
        Me.PanRicerche.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dgSerialiLotti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanRicerche As System.Windows.Forms.Panel
    Friend WithEvents txtLottoSeriale As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dgSerialiLotti As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents opzMostraComponenti As System.Windows.Forms.RadioButton
    Friend WithEvents opzMostraElemPadre As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDescrLottoPadre As System.Windows.Forms.Label
    Friend WithEvents txtTracciabilità As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtutti As System.Windows.Forms.RadioButton
    Friend WithEvents rbcinquanta As System.Windows.Forms.RadioButton
    Friend WithEvents rbcento As System.Windows.Forms.RadioButton
    Friend WithEvents rbdieci As System.Windows.Forms.RadioButton
    Friend WithEvents IDArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodiceArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDcategorie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents categoria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _SerialeLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Giacenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Causale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Scadenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataProdLotto_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _NomeFornitoreRiferimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialeLottoPadre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _DataOperazione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents btnElencoSeriali As System.Windows.Forms.Button
End Class
