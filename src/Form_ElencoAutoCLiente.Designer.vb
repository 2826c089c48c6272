<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ElencoAutoCLiente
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
    'Non modificarla utilizzando l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_ElencoAutoCLiente))
        Me.dgElencoAuto = New System.Windows.Forms.DataGridView()
        Me.IDVeicoloCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cognome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NominativoProprietario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Marca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModelloAutomezzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoVeicolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alimentazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Targa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Telaio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KmPercorsi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KmLitro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cilindrata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataAcquisto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrezzoAcquisto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Immatricolazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Note = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Foto = New System.Windows.Forms.DataGridViewImageColumn()
        Me.IDVeicoloCliente_old = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDCliente_old = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtCercaXTelaio = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCercaXTarga = New System.Windows.Forms.TextBox()
        Me.cmbMarca = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtModelloAuto = New System.Windows.Forms.TextBox()
        Me.txtIDCliente = New System.Windows.Forms.TextBox()
        Me.lblFornitore = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtIDVeicoloCliente = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.btnModifica = New System.Windows.Forms.Button()
        Me.TabVeicoliSchedaClienteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.dgElencoAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.TabVeicoliSchedaClienteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgElencoAuto
        '
        Me.dgElencoAuto.AllowUserToAddRows = False
        Me.dgElencoAuto.AllowUserToDeleteRows = False
        Me.dgElencoAuto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgElencoAuto.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoAuto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElencoAuto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDVeicoloCliente, Me.IDCliente, Me.Cognome, Me.NominativoProprietario, Me.Marca, Me.ModelloAutomezzo, Me.TipoVeicolo, Me.Alimentazione, Me.Targa, Me.Telaio, Me.KmPercorsi, Me.KmLitro, Me.Colore, Me.Cilindrata, Me.DataAcquisto, Me.PrezzoAcquisto, Me.Immatricolazione, Me.Note, Me.Foto, Me.IDVeicoloCliente_old, Me.IDCliente_old})
        Me.dgElencoAuto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgElencoAuto.Location = New System.Drawing.Point(5, 117)
        Me.dgElencoAuto.MultiSelect = False
        Me.dgElencoAuto.Name = "dgElencoAuto"
        Me.dgElencoAuto.ReadOnly = True
        Me.dgElencoAuto.RowHeadersVisible = False
        Me.dgElencoAuto.RowHeadersWidth = 4
        Me.dgElencoAuto.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgElencoAuto.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgElencoAuto.RowTemplate.Height = 20
        Me.dgElencoAuto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgElencoAuto.Size = New System.Drawing.Size(909, 387)
        Me.dgElencoAuto.TabIndex = 0
        '
        'IDVeicoloCliente
        '
        Me.IDVeicoloCliente.DataPropertyName = "IDVeicoloCliente"
        Me.IDVeicoloCliente.HeaderText = "IDVeicoloCliente"
        Me.IDVeicoloCliente.Name = "IDVeicoloCliente"
        Me.IDVeicoloCliente.ReadOnly = True
        Me.IDVeicoloCliente.Visible = False
        '
        'IDCliente
        '
        Me.IDCliente.DataPropertyName = "IDCliente"
        Me.IDCliente.HeaderText = "IDCliente"
        Me.IDCliente.Name = "IDCliente"
        Me.IDCliente.ReadOnly = True
        Me.IDCliente.Visible = False
        '
        'Cognome
        '
        Me.Cognome.DataPropertyName = "Cognome"
        Me.Cognome.HeaderText = "Cognome"
        Me.Cognome.Name = "Cognome"
        Me.Cognome.ReadOnly = True
        Me.Cognome.Visible = False
        '
        'NominativoProprietario
        '
        Me.NominativoProprietario.DataPropertyName = "NominativoProprietario"
        Me.NominativoProprietario.HeaderText = "NominativoProprietario"
        Me.NominativoProprietario.Name = "NominativoProprietario"
        Me.NominativoProprietario.ReadOnly = True
        Me.NominativoProprietario.Visible = False
        '
        'Marca
        '
        Me.Marca.DataPropertyName = "Marca"
        Me.Marca.HeaderText = "Marca"
        Me.Marca.Name = "Marca"
        Me.Marca.ReadOnly = True
        '
        'ModelloAutomezzo
        '
        Me.ModelloAutomezzo.DataPropertyName = "ModelloAutomezzo"
        Me.ModelloAutomezzo.HeaderText = "Modello"
        Me.ModelloAutomezzo.Name = "ModelloAutomezzo"
        Me.ModelloAutomezzo.ReadOnly = True
        '
        'TipoVeicolo
        '
        Me.TipoVeicolo.DataPropertyName = "TipoVeicolo"
        Me.TipoVeicolo.HeaderText = "TipoVeicolo"
        Me.TipoVeicolo.Name = "TipoVeicolo"
        Me.TipoVeicolo.ReadOnly = True
        Me.TipoVeicolo.Visible = False
        '
        'Alimentazione
        '
        Me.Alimentazione.DataPropertyName = "Alimentazione"
        Me.Alimentazione.HeaderText = "Alimentazione"
        Me.Alimentazione.Name = "Alimentazione"
        Me.Alimentazione.ReadOnly = True
        '
        'Targa
        '
        Me.Targa.DataPropertyName = "Targa"
        Me.Targa.HeaderText = "Targa"
        Me.Targa.Name = "Targa"
        Me.Targa.ReadOnly = True
        '
        'Telaio
        '
        Me.Telaio.DataPropertyName = "Telaio"
        Me.Telaio.HeaderText = "Telaio"
        Me.Telaio.Name = "Telaio"
        Me.Telaio.ReadOnly = True
        '
        'KmPercorsi
        '
        Me.KmPercorsi.DataPropertyName = "KmPercorsi"
        Me.KmPercorsi.HeaderText = "KmPercorsi"
        Me.KmPercorsi.Name = "KmPercorsi"
        Me.KmPercorsi.ReadOnly = True
        '
        'KmLitro
        '
        Me.KmLitro.DataPropertyName = "KmLitro"
        Me.KmLitro.HeaderText = "KmLitro"
        Me.KmLitro.Name = "KmLitro"
        Me.KmLitro.ReadOnly = True
        '
        'Colore
        '
        Me.Colore.DataPropertyName = "Colore"
        Me.Colore.HeaderText = "Colore"
        Me.Colore.Name = "Colore"
        Me.Colore.ReadOnly = True
        '
        'Cilindrata
        '
        Me.Cilindrata.DataPropertyName = "Cilindrata"
        Me.Cilindrata.HeaderText = "Cilindrata"
        Me.Cilindrata.Name = "Cilindrata"
        Me.Cilindrata.ReadOnly = True
        '
        'DataAcquisto
        '
        Me.DataAcquisto.DataPropertyName = "DataAcquisto"
        Me.DataAcquisto.HeaderText = "DataAcquisto"
        Me.DataAcquisto.Name = "DataAcquisto"
        Me.DataAcquisto.ReadOnly = True
        Me.DataAcquisto.Visible = False
        '
        'PrezzoAcquisto
        '
        Me.PrezzoAcquisto.DataPropertyName = "PrezzoAcquisto"
        Me.PrezzoAcquisto.HeaderText = "PrezzoAcquisto"
        Me.PrezzoAcquisto.Name = "PrezzoAcquisto"
        Me.PrezzoAcquisto.ReadOnly = True
        Me.PrezzoAcquisto.Visible = False
        '
        'Immatricolazione
        '
        Me.Immatricolazione.DataPropertyName = "Immatricolazione"
        Me.Immatricolazione.HeaderText = "Immatricolazione"
        Me.Immatricolazione.Name = "Immatricolazione"
        Me.Immatricolazione.ReadOnly = True
        Me.Immatricolazione.Visible = False
        '
        'Note
        '
        Me.Note.DataPropertyName = "Note"
        Me.Note.HeaderText = "Note"
        Me.Note.Name = "Note"
        Me.Note.ReadOnly = True
        Me.Note.Visible = False
        '
        'Foto
        '
        Me.Foto.DataPropertyName = "Foto"
        Me.Foto.HeaderText = "Foto"
        Me.Foto.Name = "Foto"
        Me.Foto.ReadOnly = True
        Me.Foto.Visible = False
        '
        'IDVeicoloCliente_old
        '
        Me.IDVeicoloCliente_old.DataPropertyName = "IDVeicoloCliente_old"
        Me.IDVeicoloCliente_old.HeaderText = "IDVeicoloCliente_old"
        Me.IDVeicoloCliente_old.Name = "IDVeicoloCliente_old"
        Me.IDVeicoloCliente_old.ReadOnly = True
        Me.IDVeicoloCliente_old.Visible = False
        '
        'IDCliente_old
        '
        Me.IDCliente_old.DataPropertyName = "IDCliente_old"
        Me.IDCliente_old.HeaderText = "IDCliente_old"
        Me.IDCliente_old.Name = "IDCliente_old"
        Me.IDCliente_old.ReadOnly = True
        Me.IDCliente_old.Visible = False
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(617, 28)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(101, 13)
        Me.Label20.TabIndex = 533
        Me.Label20.Text = "Filtra per N° Telaio"
        '
        'txtCercaXTelaio
        '
        Me.txtCercaXTelaio.AcceptsReturn = True
        Me.txtCercaXTelaio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCercaXTelaio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtCercaXTelaio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCercaXTelaio.Location = New System.Drawing.Point(607, 44)
        Me.txtCercaXTelaio.Name = "txtCercaXTelaio"
        Me.txtCercaXTelaio.Size = New System.Drawing.Size(119, 22)
        Me.txtCercaXTelaio.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(481, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(99, 13)
        Me.Label19.TabIndex = 531
        Me.Label19.Text = "Filtra per N° Targa"
        '
        'txtCercaXTarga
        '
        Me.txtCercaXTarga.AcceptsReturn = True
        Me.txtCercaXTarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCercaXTarga.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtCercaXTarga.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCercaXTarga.Location = New System.Drawing.Point(475, 44)
        Me.txtCercaXTarga.Name = "txtCercaXTarga"
        Me.txtCercaXTarga.Size = New System.Drawing.Size(119, 22)
        Me.txtCercaXTarga.TabIndex = 2
        '
        'cmbMarca
        '
        Me.cmbMarca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarca.FormattingEnabled = True
        Me.cmbMarca.Location = New System.Drawing.Point(9, 45)
        Me.cmbMarca.Name = "cmbMarca"
        Me.cmbMarca.Size = New System.Drawing.Size(220, 21)
        Me.cmbMarca.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(11, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 535
        Me.Label16.Text = "MARCA"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(245, 28)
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
        Me.txtModelloAuto.Location = New System.Drawing.Point(242, 44)
        Me.txtModelloAuto.Name = "txtModelloAuto"
        Me.txtModelloAuto.Size = New System.Drawing.Size(220, 22)
        Me.txtModelloAuto.TabIndex = 1
        '
        'txtIDCliente
        '
        Me.txtIDCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDCliente.Location = New System.Drawing.Point(364, 21)
        Me.txtIDCliente.Name = "txtIDCliente"
        Me.txtIDCliente.Size = New System.Drawing.Size(37, 22)
        Me.txtIDCliente.TabIndex = 538
        Me.txtIDCliente.Visible = False
        '
        'lblFornitore
        '
        Me.lblFornitore.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFornitore.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFornitore.Location = New System.Drawing.Point(176, 5)
        Me.lblFornitore.Name = "lblFornitore"
        Me.lblFornitore.Size = New System.Drawing.Size(634, 25)
        Me.lblFornitore.TabIndex = 542
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(163, 17)
        Me.Label2.TabIndex = 543
        Me.Label2.Text = "ELENCO VEICOLI CLIENTE:"
        '
        'Label66
        '
        Me.Label66.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(54, 16)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(74, 15)
        Me.Label66.TabIndex = 580
        Me.Label66.Text = "Cod. Veicolo"
        Me.Label66.Visible = False
        '
        'txtIDVeicoloCliente
        '
        Me.txtIDVeicoloCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtIDVeicoloCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDVeicoloCliente.Location = New System.Drawing.Point(134, 12)
        Me.txtIDVeicoloCliente.Name = "txtIDVeicoloCliente"
        Me.txtIDVeicoloCliente.ReadOnly = True
        Me.txtIDVeicoloCliente.Size = New System.Drawing.Size(53, 22)
        Me.txtIDVeicoloCliente.TabIndex = 7
        Me.txtIDVeicoloCliente.TabStop = False
        Me.txtIDVeicoloCliente.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnNuovo)
        Me.Panel1.Controls.Add(Me.btnElimina)
        Me.Panel1.Controls.Add(Me.btnEsci)
        Me.Panel1.Controls.Add(Me.Label66)
        Me.Panel1.Controls.Add(Me.btnModifica)
        Me.Panel1.Controls.Add(Me.txtIDVeicoloCliente)
        Me.Panel1.Location = New System.Drawing.Point(5, 509)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(909, 46)
        Me.Panel1.TabIndex = 569
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.Color.GhostWhite
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Image = My.Resources.Resources.w10_insert_32px
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(341, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(110, 40)
        Me.btnOK.TabIndex = 892
        Me.btnOK.Text = "Aggiungi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "al Doc"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.UseVisualStyleBackColor = False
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
        Me.btnNuovo.Location = New System.Drawing.Point(451, 3)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 40)
        Me.btnNuovo.TabIndex = 891
        Me.btnNuovo.Text = "Nuovo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Veicolo"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = False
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
        Me.btnElimina.Image = My.Resources.Resources.w10_DeleteCar_32px
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnElimina.Location = New System.Drawing.Point(671, 3)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(120, 40)
        Me.btnElimina.TabIndex = 890
        Me.btnElimina.Text = "Elimina" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Veicolo"
        Me.btnElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnElimina.UseVisualStyleBackColor = False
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
        Me.btnEsci.Location = New System.Drawing.Point(791, 3)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(110, 40)
        Me.btnEsci.TabIndex = 889
        Me.btnEsci.Text = "Chiudi"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = False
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
        Me.btnModifica.Image = My.Resources.Resources.w10_car_insurance_32px
        Me.btnModifica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModifica.Location = New System.Drawing.Point(561, 3)
        Me.btnModifica.Name = "btnModifica"
        Me.btnModifica.Size = New System.Drawing.Size(110, 40)
        Me.btnModifica.TabIndex = 538
        Me.btnModifica.Text = "Scheda" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Veicolo"
        Me.btnModifica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnModifica.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txtCercaXTelaio)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.txtCercaXTarga)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.txtModelloAuto)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.cmbMarca)
        Me.Panel2.Controls.Add(Me.txtIDCliente)
        Me.Panel2.Location = New System.Drawing.Point(5, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(909, 74)
        Me.Panel2.TabIndex = 570
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Ricerca Veicolo"
        '
        'Form_ElencoAutoCLiente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(919, 560)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblFornitore)
        Me.Controls.Add(Me.dgElencoAuto)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_ElencoAutoCLiente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Auto Cliente"
        CType(Me.dgElencoAuto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.TabVeicoliSchedaClienteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgElencoAuto As System.Windows.Forms.DataGridView
    Friend WithEvents TabVeicoliSchedaClienteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents IDVeicoloClienteDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDClienteDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MarcaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModelloAutomezzoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoVeicoloDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlimentazioneDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TargaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TelaioDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KmPercorsiDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KmLitroDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColoreDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CilindrataDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImmatricolazioneDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtCercaXTelaio As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCercaXTarga As System.Windows.Forms.TextBox
    Friend WithEvents cmbMarca As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtModelloAuto As System.Windows.Forms.TextBox
    Friend WithEvents txtIDCliente As System.Windows.Forms.TextBox
    Friend WithEvents lblFornitore As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtIDVeicoloCliente As System.Windows.Forms.TextBox
    Friend WithEvents IDVeicoloCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cognome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NominativoProprietario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Marca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModelloAutomezzo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoVeicolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Alimentazione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Targa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telaio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KmPercorsi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KmLitro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cilindrata As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataAcquisto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrezzoAcquisto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Immatricolazione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Note As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Foto As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents IDVeicoloCliente_old As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDCliente_old As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents btnModifica As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label3 As Label
End Class
