<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ElencoVeicoliInVendita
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ElencoVeicoliInVendita))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.opzMostraTutti = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.opzVenduto = New System.Windows.Forms.RadioButton()
        Me.opzImpegnato = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.opzCheiniziaPer = New System.Windows.Forms.RadioButton()
        Me.opzCheContiene = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmbFiltraNominativo = New System.Windows.Forms.ComboBox()
        Me.cmbAlimentazione = New System.Windows.Forms.ComboBox()
        Me.lblFiltraPerCliente = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbTipoVeicolo = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbFiltraPerMarca = New System.Windows.Forms.ComboBox()
        Me.btnClienti = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtFiltraPerConducente = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFiltraxModello = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtCercaXTelaio = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCercaXTarga = New System.Windows.Forms.TextBox()
        Me.dgElencoVeicoli = New System.Windows.Forms.DataGridView()
        Me.col_IDVeicoloCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_IDCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Cognome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NominativoProprietario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Marca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ModelloAutomezzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_TipoVeicolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Targa = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.col_Telaio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_InVendita = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.C_Impegnato = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.c_Venduto = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnInserisci_O_GenInContratto = New System.Windows.Forms.Button()
        Me.btnAnteprimaStampa = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.btnSchedaVeicolo = New System.Windows.Forms.Button()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgElencoVeicoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.cmbFiltraNominativo)
        Me.Panel3.Controls.Add(Me.cmbAlimentazione)
        Me.Panel3.Controls.Add(Me.lblFiltraPerCliente)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.cmbTipoVeicolo)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.cmbFiltraPerMarca)
        Me.Panel3.Controls.Add(Me.btnClienti)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.txtFiltraPerConducente)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.txtFiltraxModello)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.txtCercaXTelaio)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.txtCercaXTarga)
        Me.Panel3.Location = New System.Drawing.Point(5, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(275, 609)
        Me.Panel3.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.opzMostraTutti)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.opzVenduto)
        Me.Panel2.Controls.Add(Me.opzImpegnato)
        Me.Panel2.Location = New System.Drawing.Point(8, 413)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(260, 78)
        Me.Panel2.TabIndex = 728
        '
        'opzMostraTutti
        '
        Me.opzMostraTutti.AutoSize = True
        Me.opzMostraTutti.Checked = True
        Me.opzMostraTutti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMostraTutti.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzMostraTutti.ForeColor = System.Drawing.Color.Black
        Me.opzMostraTutti.Location = New System.Drawing.Point(107, 54)
        Me.opzMostraTutti.Name = "opzMostraTutti"
        Me.opzMostraTutti.Size = New System.Drawing.Size(88, 17)
        Me.opzMostraTutti.TabIndex = 594
        Me.opzMostraTutti.TabStop = True
        Me.opzMostraTutti.Text = "Mostra Tutti"
        Me.opzMostraTutti.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 17)
        Me.Label1.TabIndex = 593
        Me.Label1.Text = "STATO VEICOLO IN VENDITA"
        '
        'opzVenduto
        '
        Me.opzVenduto.AutoSize = True
        Me.opzVenduto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzVenduto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzVenduto.ForeColor = System.Drawing.Color.Black
        Me.opzVenduto.Location = New System.Drawing.Point(7, 54)
        Me.opzVenduto.Name = "opzVenduto"
        Me.opzVenduto.Size = New System.Drawing.Size(69, 17)
        Me.opzVenduto.TabIndex = 10
        Me.opzVenduto.Text = "Venduto"
        Me.opzVenduto.UseVisualStyleBackColor = True
        '
        'opzImpegnato
        '
        Me.opzImpegnato.AutoSize = True
        Me.opzImpegnato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzImpegnato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzImpegnato.ForeColor = System.Drawing.Color.Black
        Me.opzImpegnato.Location = New System.Drawing.Point(7, 25)
        Me.opzImpegnato.Name = "opzImpegnato"
        Me.opzImpegnato.Size = New System.Drawing.Size(150, 17)
        Me.opzImpegnato.TabIndex = 9
        Me.opzImpegnato.Text = "In trattativa / Impegnato"
        Me.opzImpegnato.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label35)
        Me.Panel5.Controls.Add(Me.opzCheiniziaPer)
        Me.Panel5.Controls.Add(Me.opzCheContiene)
        Me.Panel5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel5.Location = New System.Drawing.Point(3, 372)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(264, 22)
        Me.Panel5.TabIndex = 6
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(3, 4)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(35, 15)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = " Filtri"
        '
        'opzCheiniziaPer
        '
        Me.opzCheiniziaPer.AutoSize = True
        Me.opzCheiniziaPer.Checked = True
        Me.opzCheiniziaPer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCheiniziaPer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzCheiniziaPer.ForeColor = System.Drawing.Color.Black
        Me.opzCheiniziaPer.Location = New System.Drawing.Point(53, 2)
        Me.opzCheiniziaPer.Name = "opzCheiniziaPer"
        Me.opzCheiniziaPer.Size = New System.Drawing.Size(102, 17)
        Me.opzCheiniziaPer.TabIndex = 7
        Me.opzCheiniziaPer.TabStop = True
        Me.opzCheiniziaPer.Text = "che inizia per..."
        Me.opzCheiniziaPer.UseVisualStyleBackColor = True
        '
        'opzCheContiene
        '
        Me.opzCheContiene.AutoSize = True
        Me.opzCheContiene.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzCheContiene.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzCheContiene.ForeColor = System.Drawing.Color.Black
        Me.opzCheContiene.Location = New System.Drawing.Point(161, 2)
        Me.opzCheContiene.Name = "opzCheContiene"
        Me.opzCheContiene.Size = New System.Drawing.Size(100, 17)
        Me.opzCheContiene.TabIndex = 8
        Me.opzCheContiene.Text = "che contiene..."
        Me.opzCheContiene.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Image = My.Resources.Resources.img_Veicoli_ForSale258x100
        Me.PictureBox1.Location = New System.Drawing.Point(10, 492)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(258, 108)
        Me.PictureBox1.TabIndex = 727
        Me.PictureBox1.TabStop = False
        '
        'cmbFiltraNominativo
        '
        Me.cmbFiltraNominativo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFiltraNominativo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFiltraNominativo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbFiltraNominativo.DisplayMember = "SocietàCL"
        Me.cmbFiltraNominativo.ForeColor = System.Drawing.Color.Black
        Me.cmbFiltraNominativo.FormattingEnabled = True
        Me.cmbFiltraNominativo.Location = New System.Drawing.Point(4, 29)
        Me.cmbFiltraNominativo.Name = "cmbFiltraNominativo"
        Me.cmbFiltraNominativo.Size = New System.Drawing.Size(235, 21)
        Me.cmbFiltraNominativo.TabIndex = 1
        Me.cmbFiltraNominativo.ValueMember = "IDAnagrafica"
        '
        'cmbAlimentazione
        '
        Me.cmbAlimentazione.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbAlimentazione.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAlimentazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAlimentazione.FormattingEnabled = True
        Me.cmbAlimentazione.Items.AddRange(New Object() {"Benzina", "Benzina/Metano", "Benzina/GPL", "Diesel", "Elettrica", "GPL", "Metano"})
        Me.cmbAlimentazione.Location = New System.Drawing.Point(4, 349)
        Me.cmbAlimentazione.Name = "cmbAlimentazione"
        Me.cmbAlimentazione.Size = New System.Drawing.Size(265, 21)
        Me.cmbAlimentazione.TabIndex = 8
        '
        'lblFiltraPerCliente
        '
        Me.lblFiltraPerCliente.AutoSize = True
        Me.lblFiltraPerCliente.BackColor = System.Drawing.Color.Transparent
        Me.lblFiltraPerCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiltraPerCliente.ForeColor = System.Drawing.Color.Black
        Me.lblFiltraPerCliente.Location = New System.Drawing.Point(6, 12)
        Me.lblFiltraPerCliente.Name = "lblFiltraPerCliente"
        Me.lblFiltraPerCliente.Size = New System.Drawing.Size(115, 13)
        Me.lblFiltraPerCliente.TabIndex = 590
        Me.lblFiltraPerCliente.Text = "Filtra per Nominativo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(4, 332)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 596
        Me.Label9.Text = "ALIMENTAZIONE"
        '
        'cmbTipoVeicolo
        '
        Me.cmbTipoVeicolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbTipoVeicolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipoVeicolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipoVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoVeicolo.FormattingEnabled = True
        Me.cmbTipoVeicolo.Items.AddRange(New Object() {"Auto", "Autobus", "Autocarro", "Camper", "Ciclomotore", "Furgoncino", "Furgone", "Imbarcazione", "Mezzo Agricolo", "Motocarro", "Motoscafo", "Natante", "Rimorchio", "Roulotte", "Scooter", "Trattore"})
        Me.cmbTipoVeicolo.Location = New System.Drawing.Point(4, 292)
        Me.cmbTipoVeicolo.Name = "cmbTipoVeicolo"
        Me.cmbTipoVeicolo.Size = New System.Drawing.Size(265, 21)
        Me.cmbTipoVeicolo.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(4, 276)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(225, 13)
        Me.Label8.TabIndex = 594
        Me.Label8.Text = "TIPO VEICOLO( Autovettura, ciclomotore...)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(4, 222)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 592
        Me.Label16.Text = "MARCA"
        '
        'cmbFiltraPerMarca
        '
        Me.cmbFiltraPerMarca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbFiltraPerMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFiltraPerMarca.FormattingEnabled = True
        Me.cmbFiltraPerMarca.Location = New System.Drawing.Point(4, 240)
        Me.cmbFiltraPerMarca.Name = "cmbFiltraPerMarca"
        Me.cmbFiltraPerMarca.Size = New System.Drawing.Size(265, 21)
        Me.cmbFiltraPerMarca.TabIndex = 6
        '
        'btnClienti
        '
        Me.btnClienti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnClienti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClienti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClienti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClienti.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClienti.Image = My.Resources.Resources.w10_search_25px
        Me.btnClienti.Location = New System.Drawing.Point(241, 25)
        Me.btnClienti.Name = "btnClienti"
        Me.btnClienti.Size = New System.Drawing.Size(30, 28)
        Me.btnClienti.TabIndex = 589
        Me.btnClienti.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(4, 64)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(190, 13)
        Me.Label32.TabIndex = 587
        Me.Label32.Text = "Filtra per Proprietario \ Conducente"
        '
        'txtFiltraPerConducente
        '
        Me.txtFiltraPerConducente.AcceptsReturn = True
        Me.txtFiltraPerConducente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiltraPerConducente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltraPerConducente.Location = New System.Drawing.Point(4, 81)
        Me.txtFiltraPerConducente.Name = "txtFiltraPerConducente"
        Me.txtFiltraPerConducente.Size = New System.Drawing.Size(265, 22)
        Me.txtFiltraPerConducente.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(4, 169)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 13)
        Me.Label7.TabIndex = 534
        Me.Label7.Text = "Filtra per Modello"
        '
        'txtFiltraxModello
        '
        Me.txtFiltraxModello.AcceptsReturn = True
        Me.txtFiltraxModello.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiltraxModello.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltraxModello.Location = New System.Drawing.Point(4, 187)
        Me.txtFiltraxModello.Name = "txtFiltraxModello"
        Me.txtFiltraxModello.Size = New System.Drawing.Size(265, 22)
        Me.txtFiltraxModello.TabIndex = 5
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(150, 117)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(101, 13)
        Me.Label20.TabIndex = 529
        Me.Label20.Text = "Filtra per N° Telaio"
        '
        'txtCercaXTelaio
        '
        Me.txtCercaXTelaio.AcceptsReturn = True
        Me.txtCercaXTelaio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCercaXTelaio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCercaXTelaio.Location = New System.Drawing.Point(146, 134)
        Me.txtCercaXTelaio.Name = "txtCercaXTelaio"
        Me.txtCercaXTelaio.Size = New System.Drawing.Size(121, 22)
        Me.txtCercaXTelaio.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(4, 117)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(99, 13)
        Me.Label19.TabIndex = 527
        Me.Label19.Text = "Filtra per N° Targa"
        '
        'txtCercaXTarga
        '
        Me.txtCercaXTarga.AcceptsReturn = True
        Me.txtCercaXTarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCercaXTarga.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCercaXTarga.Location = New System.Drawing.Point(4, 134)
        Me.txtCercaXTarga.Name = "txtCercaXTarga"
        Me.txtCercaXTarga.Size = New System.Drawing.Size(121, 22)
        Me.txtCercaXTarga.TabIndex = 3
        '
        'dgElencoVeicoli
        '
        Me.dgElencoVeicoli.AllowUserToAddRows = False
        Me.dgElencoVeicoli.AllowUserToDeleteRows = False
        Me.dgElencoVeicoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgElencoVeicoli.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoVeicoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElencoVeicoli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_IDVeicoloCliente, Me.col_IDCliente, Me.col_Cognome, Me.col_NominativoProprietario, Me.col_Marca, Me.col_ModelloAutomezzo, Me.col_TipoVeicolo, Me.col_Targa, Me.col_Telaio, Me.C_InVendita, Me.C_Impegnato, Me.c_Venduto})
        Me.dgElencoVeicoli.GridColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoVeicoli.Location = New System.Drawing.Point(284, 5)
        Me.dgElencoVeicoli.MultiSelect = False
        Me.dgElencoVeicoli.Name = "dgElencoVeicoli"
        Me.dgElencoVeicoli.ReadOnly = True
        Me.dgElencoVeicoli.RowHeadersVisible = False
        Me.dgElencoVeicoli.RowHeadersWidth = 4
        Me.dgElencoVeicoli.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgElencoVeicoli.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgElencoVeicoli.RowTemplate.Height = 20
        Me.dgElencoVeicoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgElencoVeicoli.Size = New System.Drawing.Size(805, 557)
        Me.dgElencoVeicoli.TabIndex = 9
        '
        'col_IDVeicoloCliente
        '
        Me.col_IDVeicoloCliente.DataPropertyName = "IDVeicoloCliente"
        Me.col_IDVeicoloCliente.HeaderText = "IDVeicoloCliente"
        Me.col_IDVeicoloCliente.Name = "col_IDVeicoloCliente"
        Me.col_IDVeicoloCliente.ReadOnly = True
        Me.col_IDVeicoloCliente.Visible = False
        '
        'col_IDCliente
        '
        Me.col_IDCliente.DataPropertyName = "IDCliente"
        Me.col_IDCliente.HeaderText = "IDCliente"
        Me.col_IDCliente.Name = "col_IDCliente"
        Me.col_IDCliente.ReadOnly = True
        Me.col_IDCliente.Visible = False
        '
        'col_Cognome
        '
        Me.col_Cognome.DataPropertyName = "Cognome"
        Me.col_Cognome.HeaderText = "Cognome"
        Me.col_Cognome.Name = "col_Cognome"
        Me.col_Cognome.ReadOnly = True
        Me.col_Cognome.Visible = False
        '
        'col_NominativoProprietario
        '
        Me.col_NominativoProprietario.DataPropertyName = "NominativoProprietario"
        Me.col_NominativoProprietario.HeaderText = "Proprietario/Conducente"
        Me.col_NominativoProprietario.Name = "col_NominativoProprietario"
        Me.col_NominativoProprietario.ReadOnly = True
        Me.col_NominativoProprietario.Width = 150
        '
        'col_Marca
        '
        Me.col_Marca.DataPropertyName = "Marca"
        Me.col_Marca.HeaderText = "Marca"
        Me.col_Marca.Name = "col_Marca"
        Me.col_Marca.ReadOnly = True
        '
        'col_ModelloAutomezzo
        '
        Me.col_ModelloAutomezzo.DataPropertyName = "ModelloAutomezzo"
        Me.col_ModelloAutomezzo.HeaderText = "Modello"
        Me.col_ModelloAutomezzo.Name = "col_ModelloAutomezzo"
        Me.col_ModelloAutomezzo.ReadOnly = True
        '
        'col_TipoVeicolo
        '
        Me.col_TipoVeicolo.DataPropertyName = "TipoVeicolo"
        Me.col_TipoVeicolo.HeaderText = "TipoVeicolo"
        Me.col_TipoVeicolo.Name = "col_TipoVeicolo"
        Me.col_TipoVeicolo.ReadOnly = True
        '
        'col_Targa
        '
        Me.col_Targa.DataPropertyName = "Targa"
        Me.col_Targa.HeaderText = "Targa"
        Me.col_Targa.Name = "col_Targa"
        Me.col_Targa.ReadOnly = True
        Me.col_Targa.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_Targa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.col_Targa.Text = "Targa"
        Me.col_Targa.ToolTipText = "Targa"
        '
        'col_Telaio
        '
        Me.col_Telaio.DataPropertyName = "Telaio"
        Me.col_Telaio.HeaderText = "Telaio"
        Me.col_Telaio.Name = "col_Telaio"
        Me.col_Telaio.ReadOnly = True
        '
        'C_InVendita
        '
        Me.C_InVendita.DataPropertyName = "InVendita"
        Me.C_InVendita.HeaderText = "In Vendita"
        Me.C_InVendita.Name = "C_InVendita"
        Me.C_InVendita.ReadOnly = True
        Me.C_InVendita.Visible = False
        Me.C_InVendita.Width = 80
        '
        'C_Impegnato
        '
        Me.C_Impegnato.DataPropertyName = "Impegnato"
        Me.C_Impegnato.HeaderText = "Impegnato"
        Me.C_Impegnato.Name = "C_Impegnato"
        Me.C_Impegnato.ReadOnly = True
        Me.C_Impegnato.Width = 80
        '
        'c_Venduto
        '
        Me.c_Venduto.DataPropertyName = "Venduto"
        Me.c_Venduto.HeaderText = "Venduto"
        Me.c_Venduto.Name = "c_Venduto"
        Me.c_Venduto.ReadOnly = True
        Me.c_Venduto.Width = 80
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnInserisci_O_GenInContratto)
        Me.Panel1.Controls.Add(Me.btnAnteprimaStampa)
        Me.Panel1.Controls.Add(Me.btnNuovo)
        Me.Panel1.Controls.Add(Me.btnChiudi)
        Me.Panel1.Controls.Add(Me.btnSchedaVeicolo)
        Me.Panel1.Location = New System.Drawing.Point(284, 568)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(805, 46)
        Me.Panel1.TabIndex = 148
        '
        'btnInserisci_O_GenInContratto
        '
        Me.btnInserisci_O_GenInContratto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInserisci_O_GenInContratto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInserisci_O_GenInContratto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInserisci_O_GenInContratto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInserisci_O_GenInContratto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInserisci_O_GenInContratto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInserisci_O_GenInContratto.ForeColor = System.Drawing.Color.Black
        Me.btnInserisci_O_GenInContratto.Image = My.Resources.Resources.w10_agreement_contratto_32px
        Me.btnInserisci_O_GenInContratto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInserisci_O_GenInContratto.Location = New System.Drawing.Point(247, 3)
        Me.btnInserisci_O_GenInContratto.Name = "btnInserisci_O_GenInContratto"
        Me.btnInserisci_O_GenInContratto.Size = New System.Drawing.Size(110, 40)
        Me.btnInserisci_O_GenInContratto.TabIndex = 893
        Me.btnInserisci_O_GenInContratto.Text = "Genera" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Contratto"
        Me.btnInserisci_O_GenInContratto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInserisci_O_GenInContratto.UseVisualStyleBackColor = False
        '
        'btnAnteprimaStampa
        '
        Me.btnAnteprimaStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnteprimaStampa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnteprimaStampa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnteprimaStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnteprimaStampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnteprimaStampa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnteprimaStampa.ForeColor = System.Drawing.Color.Black
        Me.btnAnteprimaStampa.Image = My.Resources.Resources.w10_print_file_32px
        Me.btnAnteprimaStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnteprimaStampa.Location = New System.Drawing.Point(357, 3)
        Me.btnAnteprimaStampa.Name = "btnAnteprimaStampa"
        Me.btnAnteprimaStampa.Size = New System.Drawing.Size(110, 40)
        Me.btnAnteprimaStampa.TabIndex = 892
        Me.btnAnteprimaStampa.Text = "Stampa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Elenco"
        Me.btnAnteprimaStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnteprimaStampa.UseVisualStyleBackColor = False
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.ForeColor = System.Drawing.Color.Black
        Me.btnNuovo.Image = My.Resources.Resources.w10_addNewCar_32px
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(467, 3)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 40)
        Me.btnNuovo.TabIndex = 891
        Me.btnNuovo.Text = "Nuovo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Veicolo"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = False
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiudi.ForeColor = System.Drawing.Color.Black
        Me.btnChiudi.Image = My.Resources.Resources.win10_exit_32px
        Me.btnChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChiudi.Location = New System.Drawing.Point(687, 3)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 40)
        Me.btnChiudi.TabIndex = 889
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'btnSchedaVeicolo
        '
        Me.btnSchedaVeicolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSchedaVeicolo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSchedaVeicolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSchedaVeicolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSchedaVeicolo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchedaVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchedaVeicolo.ForeColor = System.Drawing.Color.Black
        Me.btnSchedaVeicolo.Image = My.Resources.Resources.w10_car_insurance_32px
        Me.btnSchedaVeicolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSchedaVeicolo.Location = New System.Drawing.Point(577, 3)
        Me.btnSchedaVeicolo.Name = "btnSchedaVeicolo"
        Me.btnSchedaVeicolo.Size = New System.Drawing.Size(110, 40)
        Me.btnSchedaVeicolo.TabIndex = 538
        Me.btnSchedaVeicolo.Text = "Scheda" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Veicolo"
        Me.btnSchedaVeicolo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSchedaVeicolo.UseVisualStyleBackColor = False
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = "Elimina"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.img_del_in_dg
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 65
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.HeaderText = "Modifica"
        Me.DataGridViewImageColumn2.Image = My.Resources.Resources.edita_InRiga
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.Width = 65
        '
        'ElencoVeicoliInVendita
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1094, 619)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgElencoVeicoli)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "ElencoVeicoliInVendita"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Veicoli in Vendita"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgElencoVeicoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCercaXTarga As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtCercaXTelaio As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFiltraxModello As System.Windows.Forms.TextBox
    Friend WithEvents DataInterventoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaterialeSostituitoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImportoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumDocAssociatoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescrizioneDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents ModelloAutoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDFatturaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDocumentoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeroDocumentoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDocumentoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDClienteDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SocietàCLDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotaleImponibileDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotaleIVADataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotaleIvatoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDVeicoloClienteDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TargaDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TelaioDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MarcaDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDInterventoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDVeicoloClienteDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDClienteDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModelloAutomezzoDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TargaDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatoLavoroDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DifettoRiscontratoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InterventoEseguitoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataConsegnaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaldatoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IDCliente_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MarcaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModelloAutomezzoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoVeicoloDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TargaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TelaioDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgElencoVeicoli As System.Windows.Forms.DataGridView
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtFiltraPerConducente As System.Windows.Forms.TextBox
    Friend WithEvents opzCheContiene As System.Windows.Forms.RadioButton
    Friend WithEvents opzCheiniziaPer As System.Windows.Forms.RadioButton
    Friend WithEvents btnClienti As System.Windows.Forms.Button
    Friend WithEvents lblFiltraPerCliente As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbFiltraPerMarca As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoVeicolo As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbAlimentazione As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents opzVenduto As System.Windows.Forms.RadioButton
    Friend WithEvents opzImpegnato As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents opzMostraTutti As System.Windows.Forms.RadioButton
    Friend WithEvents col_IDVeicoloCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_IDCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Cognome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_NominativoProprietario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Marca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ModelloAutomezzo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_TipoVeicolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Targa As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents col_Telaio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C_InVendita As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents C_Impegnato As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents c_Venduto As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cmbFiltraNominativo As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSchedaVeicolo As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnAnteprimaStampa As System.Windows.Forms.Button
    Friend WithEvents btnInserisci_O_GenInContratto As Button
End Class
