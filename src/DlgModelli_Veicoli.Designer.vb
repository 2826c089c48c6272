<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DlgModelli_Veicoli
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DlgModelli_Veicoli))
        Me.dgElencoModelli = New System.Windows.Forms.DataGridView()
        Me.IDModello = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Marca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModelloVeicolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cavalli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valvole = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cilindrata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipomotore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kilowatt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDMarca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alimentazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmbMarca = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtModelloAuto = New System.Windows.Forms.TextBox()
        Me.grpFiltri = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTipoMotore = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCilindrata = New System.Windows.Forms.TextBox()
        Me.TabVeicoliSchedaClienteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnModifica = New System.Windows.Forms.Button()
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAlimentazione = New System.Windows.Forms.TextBox()
        CType(Me.dgElencoModelli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFiltri.SuspendLayout()
        CType(Me.TabVeicoliSchedaClienteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgElencoModelli
        '
        Me.dgElencoModelli.AllowUserToAddRows = False
        Me.dgElencoModelli.AllowUserToDeleteRows = False
        Me.dgElencoModelli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgElencoModelli.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoModelli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElencoModelli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDModello, Me.Marca, Me.ModelloVeicolo, Me.Cavalli, Me.Valvole, Me.Cilindrata, Me.Tipomotore, Me.Kilowatt, Me.IDMarca, Me.Alimentazione})
        Me.dgElencoModelli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgElencoModelli.Location = New System.Drawing.Point(5, 73)
        Me.dgElencoModelli.MultiSelect = False
        Me.dgElencoModelli.Name = "dgElencoModelli"
        Me.dgElencoModelli.ReadOnly = True
        Me.dgElencoModelli.RowHeadersVisible = False
        Me.dgElencoModelli.RowHeadersWidth = 4
        Me.dgElencoModelli.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgElencoModelli.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgElencoModelli.RowTemplate.Height = 20
        Me.dgElencoModelli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgElencoModelli.Size = New System.Drawing.Size(969, 301)
        Me.dgElencoModelli.TabIndex = 0
        '
        'IDModello
        '
        Me.IDModello.DataPropertyName = "IDModello"
        Me.IDModello.HeaderText = "IDModello"
        Me.IDModello.Name = "IDModello"
        Me.IDModello.ReadOnly = True
        Me.IDModello.Visible = False
        '
        'Marca
        '
        Me.Marca.DataPropertyName = "Marca"
        Me.Marca.HeaderText = "Marca"
        Me.Marca.Name = "Marca"
        Me.Marca.ReadOnly = True
        Me.Marca.Width = 200
        '
        'ModelloVeicolo
        '
        Me.ModelloVeicolo.DataPropertyName = "ModelloVeicolo"
        Me.ModelloVeicolo.HeaderText = "Modello"
        Me.ModelloVeicolo.Name = "ModelloVeicolo"
        Me.ModelloVeicolo.ReadOnly = True
        Me.ModelloVeicolo.Width = 200
        '
        'Cavalli
        '
        Me.Cavalli.DataPropertyName = "Cavalli"
        Me.Cavalli.HeaderText = "Cavalli"
        Me.Cavalli.Name = "Cavalli"
        Me.Cavalli.ReadOnly = True
        Me.Cavalli.Width = 80
        '
        'Valvole
        '
        Me.Valvole.DataPropertyName = "Valvole"
        Me.Valvole.HeaderText = "Valvole"
        Me.Valvole.Name = "Valvole"
        Me.Valvole.ReadOnly = True
        Me.Valvole.Width = 80
        '
        'Cilindrata
        '
        Me.Cilindrata.DataPropertyName = "Cilindrata"
        Me.Cilindrata.HeaderText = "Cilindrata"
        Me.Cilindrata.Name = "Cilindrata"
        Me.Cilindrata.ReadOnly = True
        '
        'Tipomotore
        '
        Me.Tipomotore.DataPropertyName = "Tipomotore"
        Me.Tipomotore.HeaderText = "Tipo Motore"
        Me.Tipomotore.Name = "Tipomotore"
        Me.Tipomotore.ReadOnly = True
        '
        'Kilowatt
        '
        Me.Kilowatt.DataPropertyName = "Kilowatt"
        Me.Kilowatt.HeaderText = "Kilowatt"
        Me.Kilowatt.Name = "Kilowatt"
        Me.Kilowatt.ReadOnly = True
        '
        'IDMarca
        '
        Me.IDMarca.DataPropertyName = "IDMarca"
        Me.IDMarca.HeaderText = "IDMarca"
        Me.IDMarca.Name = "IDMarca"
        Me.IDMarca.ReadOnly = True
        Me.IDMarca.Visible = False
        '
        'Alimentazione
        '
        Me.Alimentazione.DataPropertyName = "Alimentazione"
        Me.Alimentazione.HeaderText = "Alimentazione"
        Me.Alimentazione.Name = "Alimentazione"
        Me.Alimentazione.ReadOnly = True
        '
        'cmbMarca
        '
        Me.cmbMarca.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMarca.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMarca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarca.FormattingEnabled = True
        Me.cmbMarca.Location = New System.Drawing.Point(17, 35)
        Me.cmbMarca.Name = "cmbMarca"
        Me.cmbMarca.Size = New System.Drawing.Size(170, 21)
        Me.cmbMarca.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(19, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 535
        Me.Label16.Text = "MARCA"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(196, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 13)
        Me.Label1.TabIndex = 537
        Me.Label1.Text = "MODELLO VEICOLO"
        '
        'txtModelloAuto
        '
        Me.txtModelloAuto.AcceptsReturn = True
        Me.txtModelloAuto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModelloAuto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtModelloAuto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelloAuto.Location = New System.Drawing.Point(196, 34)
        Me.txtModelloAuto.Name = "txtModelloAuto"
        Me.txtModelloAuto.Size = New System.Drawing.Size(173, 22)
        Me.txtModelloAuto.TabIndex = 1
        '
        'grpFiltri
        '
        Me.grpFiltri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFiltri.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grpFiltri.Controls.Add(Me.Label4)
        Me.grpFiltri.Controls.Add(Me.txtAlimentazione)
        Me.grpFiltri.Controls.Add(Me.Label3)
        Me.grpFiltri.Controls.Add(Me.txtTipoMotore)
        Me.grpFiltri.Controls.Add(Me.Label2)
        Me.grpFiltri.Controls.Add(Me.txtCilindrata)
        Me.grpFiltri.Controls.Add(Me.Label16)
        Me.grpFiltri.Controls.Add(Me.cmbMarca)
        Me.grpFiltri.Controls.Add(Me.Label1)
        Me.grpFiltri.Controls.Add(Me.txtModelloAuto)
        Me.grpFiltri.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpFiltri.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.grpFiltri.Location = New System.Drawing.Point(4, 7)
        Me.grpFiltri.Name = "grpFiltri"
        Me.grpFiltri.Size = New System.Drawing.Size(969, 60)
        Me.grpFiltri.TabIndex = 568
        Me.grpFiltri.TabStop = False
        Me.grpFiltri.Text = "Ricerca"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(563, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 541
        Me.Label3.Text = "TIPO MOTORE"
        '
        'txtTipoMotore
        '
        Me.txtTipoMotore.AcceptsReturn = True
        Me.txtTipoMotore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTipoMotore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtTipoMotore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoMotore.Location = New System.Drawing.Point(560, 34)
        Me.txtTipoMotore.Name = "txtTipoMotore"
        Me.txtTipoMotore.Size = New System.Drawing.Size(173, 22)
        Me.txtTipoMotore.TabIndex = 540
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(384, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 539
        Me.Label2.Text = "CILINDRATA"
        '
        'txtCilindrata
        '
        Me.txtCilindrata.AcceptsReturn = True
        Me.txtCilindrata.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCilindrata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtCilindrata.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCilindrata.Location = New System.Drawing.Point(378, 34)
        Me.txtCilindrata.Name = "txtCilindrata"
        Me.txtCilindrata.Size = New System.Drawing.Size(173, 22)
        Me.txtCilindrata.TabIndex = 538
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel2.Controls.Add(Me.btnNuovo)
        Me.Panel2.Controls.Add(Me.btnEsci)
        Me.Panel2.Controls.Add(Me.btnOK)
        Me.Panel2.Controls.Add(Me.btnElimina)
        Me.Panel2.Controls.Add(Me.btnModifica)
        Me.Panel2.Location = New System.Drawing.Point(4, 380)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(969, 44)
        Me.Panel2.TabIndex = 725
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
        Me.btnNuovo.Image = My.Resources.Resources.w10_add_32px
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(522, 2)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 40)
        Me.btnNuovo.TabIndex = 890
        Me.btnNuovo.Text = "Nuovo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "modello"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = False
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEsci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEsci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEsci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEsci.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.ForeColor = System.Drawing.Color.Black
        Me.btnEsci.Image = My.Resources.Resources.win10_exit_32px
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(852, 2)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(110, 40)
        Me.btnEsci.TabIndex = 889
        Me.btnEsci.Text = "Chiudi"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.Color.GhostWhite
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Image = My.Resources.Resources.w10_checked_32px
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(412, 2)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(110, 40)
        Me.btnOK.TabIndex = 470
        Me.btnOK.Text = "Seleziona"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnElimina
        '
        Me.btnElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnElimina.ForeColor = System.Drawing.Color.Black
        Me.btnElimina.Image = My.Resources.Resources.w10_trash_32px
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnElimina.Location = New System.Drawing.Point(742, 2)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(110, 40)
        Me.btnElimina.TabIndex = 726
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnElimina.UseVisualStyleBackColor = False
        '
        'btnModifica
        '
        Me.btnModifica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModifica.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModifica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModifica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModifica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModifica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModifica.ForeColor = System.Drawing.Color.Black
        Me.btnModifica.Image = My.Resources.Resources.w10_edit_property_32px
        Me.btnModifica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModifica.Location = New System.Drawing.Point(632, 2)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(110, 40)
        Me.btnModifica.TabIndex = 721
        Me.btnModifica.Text = "Modifica"
        Me.btnModifica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnModifica.UseVisualStyleBackColor = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "IDModello"
        Me.DataGridViewTextBoxColumn1.HeaderText = "IDModello"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Marca"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Marca"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "ModelloVeicolo"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Modello"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 200
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Cavalli"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cavalli"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Valvole"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Valvole"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Cilindrata"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Cilindrata"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Tipomotore"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Tipo Motore"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Kilowatt"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Kilowatt"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "IDMarca"
        Me.DataGridViewTextBoxColumn9.HeaderText = "IDMarca"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Alimentazione"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Alimentazione"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(742, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 543
        Me.Label4.Text = "ALIMENTAZIONE"
        '
        'txtAlimentazione
        '
        Me.txtAlimentazione.AcceptsReturn = True
        Me.txtAlimentazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAlimentazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtAlimentazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlimentazione.Location = New System.Drawing.Point(742, 35)
        Me.txtAlimentazione.Name = "txtAlimentazione"
        Me.txtAlimentazione.Size = New System.Drawing.Size(173, 22)
        Me.txtAlimentazione.TabIndex = 542
        '
        'DlgModelli_Veicoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(978, 429)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.grpFiltri)
        Me.Controls.Add(Me.dgElencoModelli)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DlgModelli_Veicoli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Modelli Veicoli"
        CType(Me.dgElencoModelli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFiltri.ResumeLayout(False)
        Me.grpFiltri.PerformLayout()
        CType(Me.TabVeicoliSchedaClienteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgElencoModelli As DataGridView
    Friend WithEvents TabVeicoliSchedaClienteBindingSource As BindingSource
    Friend WithEvents IDVeicoloClienteDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents IDClienteDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents MarcaDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ModelloAutomezzoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TipoVeicoloDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents AlimentazioneDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TargaDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TelaioDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents KmPercorsiDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents KmLitroDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ColoreDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents CilindrataDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ImmatricolazioneDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents cmbMarca As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtModelloAuto As TextBox
    Friend WithEvents grpFiltri As GroupBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btnOK As Button
    Friend WithEvents btnModifica As Button
    Friend WithEvents btnElimina As Button
    Friend WithEvents btnEsci As Button
    Friend WithEvents btnNuovo As Button
    Friend WithEvents IDModello As DataGridViewTextBoxColumn
    Friend WithEvents Marca As DataGridViewTextBoxColumn
    Friend WithEvents ModelloVeicolo As DataGridViewTextBoxColumn
    Friend WithEvents Cavalli As DataGridViewTextBoxColumn
    Friend WithEvents Valvole As DataGridViewTextBoxColumn
    Friend WithEvents Cilindrata As DataGridViewTextBoxColumn
    Friend WithEvents Tipomotore As DataGridViewTextBoxColumn
    Friend WithEvents Kilowatt As DataGridViewTextBoxColumn
    Friend WithEvents IDMarca As DataGridViewTextBoxColumn
    Friend WithEvents Alimentazione As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents Label3 As Label
    Friend WithEvents txtTipoMotore As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtCilindrata As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtAlimentazione As TextBox
End Class
