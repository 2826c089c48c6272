<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArchivioContratti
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArchivioContratti))
        Me.txtNumContratto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNumLIbrettoCircolazione = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtTelaio = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtTarga = New System.Windows.Forms.TextBox()
        Me.txtModelloAuto = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.cmbMarca = New System.Windows.Forms.ComboBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.PanAnagraficaAcquirente = New System.Windows.Forms.Panel()
        Me.txtIDAnagrAcquirente = New System.Windows.Forms.TextBox()
        Me.btnApriDlgAnagraficaAcquirente = New System.Windows.Forms.Button()
        Me.txtCercaXNominativoAcquirente = New System.Windows.Forms.TextBox()
        Me.btnAcquirente = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanAnagraficaVenditore = New System.Windows.Forms.Panel()
        Me.txtIDAnagrVenditore = New System.Windows.Forms.TextBox()
        Me.btnApriDlgAnagraficaVenditore = New System.Windows.Forms.Button()
        Me.txtCercaXNominativoVenditore = New System.Windows.Forms.TextBox()
        Me.btnVenditore = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.opzDate = New System.Windows.Forms.RadioButton()
        Me.panDateRicerca = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dteDataFine = New System.Windows.Forms.DateTimePicker()
        Me.dteDataInizio = New System.Windows.Forms.DateTimePicker()
        Me.opzAnno = New System.Windows.Forms.RadioButton()
        Me.cmbAnno1 = New System.Windows.Forms.ComboBox()
        Me.opzAdOggi = New System.Windows.Forms.RadioButton()
        Me.opzMeseCorrente = New System.Windows.Forms.RadioButton()
        Me.opzGiornoCorr = New System.Windows.Forms.RadioButton()
        Me.dgElencoContratti = New System.Windows.Forms.DataGridView()
        Me.col_IDContratto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NumContratto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Numerazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_DataStipulaContratto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NominativoAcquirente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NominativoVenditore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Marca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ModelloAutomezzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NumTarga = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NumTelaio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NumLIbrettoCircolazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NumCertificatoProprietà = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblNumDoc = New System.Windows.Forms.Label()
        Me.panelPulsanti = New System.Windows.Forms.Panel()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnVisualizzaContratto = New System.Windows.Forms.Button()
        Me.btnStampaElenco = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.btnAnteprimaStampa = New System.Windows.Forms.Button()
        Me.grp_FIltraPeriodo = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanAnagraficaAcquirente.SuspendLayout()
        Me.PanAnagraficaVenditore.SuspendLayout()
        Me.panDateRicerca.SuspendLayout()
        CType(Me.dgElencoContratti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelPulsanti.SuspendLayout()
        Me.grp_FIltraPeriodo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumContratto
        '
        Me.txtNumContratto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumContratto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumContratto.ForeColor = System.Drawing.Color.Black
        Me.txtNumContratto.Location = New System.Drawing.Point(5, 38)
        Me.txtNumContratto.Name = "txtNumContratto"
        Me.txtNumContratto.Size = New System.Drawing.Size(268, 22)
        Me.txtNumContratto.TabIndex = 748
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(8, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 13)
        Me.Label8.TabIndex = 749
        Me.Label8.Text = "Numero Contratto"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 163)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(157, 13)
        Me.Label4.TabIndex = 747
        Me.Label4.Text = "Numero Libretto Circolazione"
        '
        'txtNumLIbrettoCircolazione
        '
        Me.txtNumLIbrettoCircolazione.AcceptsReturn = True
        Me.txtNumLIbrettoCircolazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNumLIbrettoCircolazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLIbrettoCircolazione.ForeColor = System.Drawing.Color.Black
        Me.txtNumLIbrettoCircolazione.Location = New System.Drawing.Point(5, 178)
        Me.txtNumLIbrettoCircolazione.Name = "txtNumLIbrettoCircolazione"
        Me.txtNumLIbrettoCircolazione.Size = New System.Drawing.Size(268, 22)
        Me.txtNumLIbrettoCircolazione.TabIndex = 745
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(141, 114)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(37, 13)
        Me.Label41.TabIndex = 744
        Me.Label41.Text = "Telaio"
        '
        'txtTelaio
        '
        Me.txtTelaio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelaio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelaio.ForeColor = System.Drawing.Color.Black
        Me.txtTelaio.Location = New System.Drawing.Point(136, 131)
        Me.txtTelaio.Name = "txtTelaio"
        Me.txtTelaio.Size = New System.Drawing.Size(137, 22)
        Me.txtTelaio.TabIndex = 742
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(8, 114)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(35, 13)
        Me.Label70.TabIndex = 743
        Me.Label70.Text = "Targa"
        '
        'txtTarga
        '
        Me.txtTarga.AcceptsReturn = True
        Me.txtTarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTarga.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTarga.ForeColor = System.Drawing.Color.Black
        Me.txtTarga.Location = New System.Drawing.Point(5, 131)
        Me.txtTarga.Name = "txtTarga"
        Me.txtTarga.Size = New System.Drawing.Size(120, 22)
        Me.txtTarga.TabIndex = 741
        '
        'txtModelloAuto
        '
        Me.txtModelloAuto.AcceptsReturn = True
        Me.txtModelloAuto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModelloAuto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelloAuto.ForeColor = System.Drawing.Color.Black
        Me.txtModelloAuto.Location = New System.Drawing.Point(136, 84)
        Me.txtModelloAuto.Name = "txtModelloAuto"
        Me.txtModelloAuto.Size = New System.Drawing.Size(137, 22)
        Me.txtModelloAuto.TabIndex = 739
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(141, 68)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(50, 13)
        Me.Label93.TabIndex = 740
        Me.Label93.Text = "Modello"
        '
        'cmbMarca
        '
        Me.cmbMarca.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMarca.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMarca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarca.ForeColor = System.Drawing.Color.Black
        Me.cmbMarca.FormattingEnabled = True
        Me.cmbMarca.Location = New System.Drawing.Point(5, 85)
        Me.cmbMarca.Name = "cmbMarca"
        Me.cmbMarca.Size = New System.Drawing.Size(120, 21)
        Me.cmbMarca.TabIndex = 737
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(8, 68)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(38, 13)
        Me.Label71.TabIndex = 738
        Me.Label71.Text = "Marca"
        '
        'PanAnagraficaAcquirente
        '
        Me.PanAnagraficaAcquirente.BackColor = System.Drawing.SystemColors.Control
        Me.PanAnagraficaAcquirente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanAnagraficaAcquirente.Controls.Add(Me.txtIDAnagrAcquirente)
        Me.PanAnagraficaAcquirente.Controls.Add(Me.btnApriDlgAnagraficaAcquirente)
        Me.PanAnagraficaAcquirente.Controls.Add(Me.txtCercaXNominativoAcquirente)
        Me.PanAnagraficaAcquirente.Controls.Add(Me.btnAcquirente)
        Me.PanAnagraficaAcquirente.Controls.Add(Me.Label2)
        Me.PanAnagraficaAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanAnagraficaAcquirente.Location = New System.Drawing.Point(6, 227)
        Me.PanAnagraficaAcquirente.Name = "PanAnagraficaAcquirente"
        Me.PanAnagraficaAcquirente.Size = New System.Drawing.Size(294, 50)
        Me.PanAnagraficaAcquirente.TabIndex = 568
        '
        'txtIDAnagrAcquirente
        '
        Me.txtIDAnagrAcquirente.Location = New System.Drawing.Point(216, 0)
        Me.txtIDAnagrAcquirente.Name = "txtIDAnagrAcquirente"
        Me.txtIDAnagrAcquirente.Size = New System.Drawing.Size(27, 22)
        Me.txtIDAnagrAcquirente.TabIndex = 715
        Me.txtIDAnagrAcquirente.Visible = False
        '
        'btnApriDlgAnagraficaAcquirente
        '
        Me.btnApriDlgAnagraficaAcquirente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnApriDlgAnagraficaAcquirente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgAnagraficaAcquirente.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriDlgAnagraficaAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriDlgAnagraficaAcquirente.Location = New System.Drawing.Point(228, 21)
        Me.btnApriDlgAnagraficaAcquirente.Name = "btnApriDlgAnagraficaAcquirente"
        Me.btnApriDlgAnagraficaAcquirente.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgAnagraficaAcquirente.TabIndex = 714
        Me.btnApriDlgAnagraficaAcquirente.Text = "v"
        Me.btnApriDlgAnagraficaAcquirente.UseVisualStyleBackColor = True
        '
        'txtCercaXNominativoAcquirente
        '
        Me.txtCercaXNominativoAcquirente.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCercaXNominativoAcquirente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCercaXNominativoAcquirente.Location = New System.Drawing.Point(5, 21)
        Me.txtCercaXNominativoAcquirente.Name = "txtCercaXNominativoAcquirente"
        Me.txtCercaXNominativoAcquirente.ReadOnly = True
        Me.txtCercaXNominativoAcquirente.Size = New System.Drawing.Size(242, 22)
        Me.txtCercaXNominativoAcquirente.TabIndex = 713
        '
        'btnAcquirente
        '
        Me.btnAcquirente.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAcquirente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAcquirente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcquirente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcquirente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcquirente.Image = My.Resources.Resources.w10_search_25px
        Me.btnAcquirente.Location = New System.Drawing.Point(253, 16)
        Me.btnAcquirente.Name = "btnAcquirente"
        Me.btnAcquirente.Size = New System.Drawing.Size(30, 30)
        Me.btnAcquirente.TabIndex = 548
        Me.btnAcquirente.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 13)
        Me.Label2.TabIndex = 561
        Me.Label2.Text = "Nominativo Acquirente"
        '
        'PanAnagraficaVenditore
        '
        Me.PanAnagraficaVenditore.BackColor = System.Drawing.SystemColors.Control
        Me.PanAnagraficaVenditore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanAnagraficaVenditore.Controls.Add(Me.txtIDAnagrVenditore)
        Me.PanAnagraficaVenditore.Controls.Add(Me.btnApriDlgAnagraficaVenditore)
        Me.PanAnagraficaVenditore.Controls.Add(Me.txtCercaXNominativoVenditore)
        Me.PanAnagraficaVenditore.Controls.Add(Me.btnVenditore)
        Me.PanAnagraficaVenditore.Controls.Add(Me.Label1)
        Me.PanAnagraficaVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanAnagraficaVenditore.Location = New System.Drawing.Point(6, 172)
        Me.PanAnagraficaVenditore.Name = "PanAnagraficaVenditore"
        Me.PanAnagraficaVenditore.Size = New System.Drawing.Size(294, 50)
        Me.PanAnagraficaVenditore.TabIndex = 567
        '
        'txtIDAnagrVenditore
        '
        Me.txtIDAnagrVenditore.Location = New System.Drawing.Point(216, 0)
        Me.txtIDAnagrVenditore.Name = "txtIDAnagrVenditore"
        Me.txtIDAnagrVenditore.Size = New System.Drawing.Size(27, 22)
        Me.txtIDAnagrVenditore.TabIndex = 715
        Me.txtIDAnagrVenditore.Visible = False
        '
        'btnApriDlgAnagraficaVenditore
        '
        Me.btnApriDlgAnagraficaVenditore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnApriDlgAnagraficaVenditore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgAnagraficaVenditore.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriDlgAnagraficaVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriDlgAnagraficaVenditore.Location = New System.Drawing.Point(228, 21)
        Me.btnApriDlgAnagraficaVenditore.Name = "btnApriDlgAnagraficaVenditore"
        Me.btnApriDlgAnagraficaVenditore.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgAnagraficaVenditore.TabIndex = 714
        Me.btnApriDlgAnagraficaVenditore.Text = "v"
        Me.btnApriDlgAnagraficaVenditore.UseVisualStyleBackColor = True
        '
        'txtCercaXNominativoVenditore
        '
        Me.txtCercaXNominativoVenditore.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCercaXNominativoVenditore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCercaXNominativoVenditore.Location = New System.Drawing.Point(5, 21)
        Me.txtCercaXNominativoVenditore.Name = "txtCercaXNominativoVenditore"
        Me.txtCercaXNominativoVenditore.ReadOnly = True
        Me.txtCercaXNominativoVenditore.Size = New System.Drawing.Size(242, 22)
        Me.txtCercaXNominativoVenditore.TabIndex = 713
        '
        'btnVenditore
        '
        Me.btnVenditore.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVenditore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVenditore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVenditore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVenditore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVenditore.Image = My.Resources.Resources.w10_search_25px
        Me.btnVenditore.Location = New System.Drawing.Point(253, 16)
        Me.btnVenditore.Name = "btnVenditore"
        Me.btnVenditore.Size = New System.Drawing.Size(30, 30)
        Me.btnVenditore.TabIndex = 548
        Me.btnVenditore.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 13)
        Me.Label1.TabIndex = 561
        Me.Label1.Text = "Nominativo Venditore"
        '
        'opzDate
        '
        Me.opzDate.AutoSize = True
        Me.opzDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzDate.Location = New System.Drawing.Point(5, 75)
        Me.opzDate.Name = "opzDate"
        Me.opzDate.Size = New System.Drawing.Size(153, 17)
        Me.opzDate.TabIndex = 558
        Me.opzDate.Text = "Cerca per Data Contratto"
        Me.opzDate.UseVisualStyleBackColor = True
        '
        'panDateRicerca
        '
        Me.panDateRicerca.Controls.Add(Me.Label9)
        Me.panDateRicerca.Controls.Add(Me.Label10)
        Me.panDateRicerca.Controls.Add(Me.dteDataFine)
        Me.panDateRicerca.Controls.Add(Me.dteDataInizio)
        Me.panDateRicerca.Location = New System.Drawing.Point(5, 105)
        Me.panDateRicerca.Name = "panDateRicerca"
        Me.panDateRicerca.Size = New System.Drawing.Size(253, 40)
        Me.panDateRicerca.TabIndex = 6
        Me.panDateRicerca.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.PapayaWhip
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(136, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 15)
        Me.Label9.TabIndex = 566
        Me.Label9.Text = "Data Fine"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.PapayaWhip
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(19, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 15)
        Me.Label10.TabIndex = 565
        Me.Label10.Text = "Data Inizio"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dteDataFine
        '
        Me.dteDataFine.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataFine.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataFine.Location = New System.Drawing.Point(136, 17)
        Me.dteDataFine.Name = "dteDataFine"
        Me.dteDataFine.Size = New System.Drawing.Size(98, 23)
        Me.dteDataFine.TabIndex = 564
        '
        'dteDataInizio
        '
        Me.dteDataInizio.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataInizio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataInizio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataInizio.Location = New System.Drawing.Point(19, 17)
        Me.dteDataInizio.Name = "dteDataInizio"
        Me.dteDataInizio.Size = New System.Drawing.Size(103, 23)
        Me.dteDataInizio.TabIndex = 563
        '
        'opzAnno
        '
        Me.opzAnno.AutoSize = True
        Me.opzAnno.BackColor = System.Drawing.Color.Transparent
        Me.opzAnno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAnno.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzAnno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzAnno.Location = New System.Drawing.Point(133, 53)
        Me.opzAnno.Name = "opzAnno"
        Me.opzAnno.Size = New System.Drawing.Size(72, 17)
        Me.opzAnno.TabIndex = 3
        Me.opzAnno.Text = "Per Anno"
        Me.opzAnno.UseVisualStyleBackColor = False
        '
        'cmbAnno1
        '
        Me.cmbAnno1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbAnno1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAnno1.FormattingEnabled = True
        Me.cmbAnno1.Items.AddRange(New Object() {"2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030"})
        Me.cmbAnno1.Location = New System.Drawing.Point(205, 53)
        Me.cmbAnno1.Name = "cmbAnno1"
        Me.cmbAnno1.Size = New System.Drawing.Size(71, 21)
        Me.cmbAnno1.TabIndex = 4
        Me.cmbAnno1.Visible = False
        '
        'opzAdOggi
        '
        Me.opzAdOggi.AutoSize = True
        Me.opzAdOggi.BackColor = System.Drawing.Color.Transparent
        Me.opzAdOggi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAdOggi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzAdOggi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzAdOggi.Location = New System.Drawing.Point(5, 52)
        Me.opzAdOggi.Name = "opzAdOggi"
        Me.opzAdOggi.Size = New System.Drawing.Size(93, 17)
        Me.opzAdOggi.TabIndex = 2
        Me.opzAdOggi.Text = "Fino ad Oggi"
        Me.opzAdOggi.UseVisualStyleBackColor = False
        '
        'opzMeseCorrente
        '
        Me.opzMeseCorrente.AutoSize = True
        Me.opzMeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMeseCorrente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzMeseCorrente.Location = New System.Drawing.Point(133, 31)
        Me.opzMeseCorrente.Name = "opzMeseCorrente"
        Me.opzMeseCorrente.Size = New System.Drawing.Size(98, 17)
        Me.opzMeseCorrente.TabIndex = 1
        Me.opzMeseCorrente.Text = "Mese corrente"
        Me.opzMeseCorrente.UseVisualStyleBackColor = True
        '
        'opzGiornoCorr
        '
        Me.opzGiornoCorr.AutoSize = True
        Me.opzGiornoCorr.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.opzGiornoCorr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.opzGiornoCorr.Checked = True
        Me.opzGiornoCorr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzGiornoCorr.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzGiornoCorr.ForeColor = System.Drawing.Color.White
        Me.opzGiornoCorr.Location = New System.Drawing.Point(5, 31)
        Me.opzGiornoCorr.Name = "opzGiornoCorr"
        Me.opzGiornoCorr.Size = New System.Drawing.Size(107, 17)
        Me.opzGiornoCorr.TabIndex = 0
        Me.opzGiornoCorr.TabStop = True
        Me.opzGiornoCorr.Text = "Giorno corrente"
        Me.opzGiornoCorr.UseVisualStyleBackColor = False
        '
        'dgElencoContratti
        '
        Me.dgElencoContratti.AllowUserToAddRows = False
        Me.dgElencoContratti.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgElencoContratti.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgElencoContratti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgElencoContratti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgElencoContratti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgElencoContratti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElencoContratti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_IDContratto, Me.col_NumContratto, Me.col_Numerazione, Me.col_DataStipulaContratto, Me.col_NominativoAcquirente, Me.col_NominativoVenditore, Me.col_Marca, Me.col_ModelloAutomezzo, Me.col_NumTarga, Me.col_NumTelaio, Me.col_NumLIbrettoCircolazione, Me.col_NumCertificatoProprietà})
        Me.dgElencoContratti.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgElencoContratti.Location = New System.Drawing.Point(306, 4)
        Me.dgElencoContratti.Name = "dgElencoContratti"
        Me.dgElencoContratti.ReadOnly = True
        Me.dgElencoContratti.RowHeadersVisible = False
        Me.dgElencoContratti.RowHeadersWidth = 4
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgElencoContratti.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgElencoContratti.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoContratti.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgElencoContratti.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgElencoContratti.RowTemplate.Height = 20
        Me.dgElencoContratti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgElencoContratti.Size = New System.Drawing.Size(673, 579)
        Me.dgElencoContratti.TabIndex = 86
        '
        'col_IDContratto
        '
        Me.col_IDContratto.DataPropertyName = "IDContratto"
        Me.col_IDContratto.HeaderText = "IDContratto"
        Me.col_IDContratto.Name = "col_IDContratto"
        Me.col_IDContratto.ReadOnly = True
        Me.col_IDContratto.Visible = False
        '
        'col_NumContratto
        '
        Me.col_NumContratto.DataPropertyName = "NumContratto"
        Me.col_NumContratto.HeaderText = "Num. Contratto"
        Me.col_NumContratto.Name = "col_NumContratto"
        Me.col_NumContratto.ReadOnly = True
        Me.col_NumContratto.Width = 80
        '
        'col_Numerazione
        '
        Me.col_Numerazione.DataPropertyName = "Numerazione"
        Me.col_Numerazione.HeaderText = "Numerazione"
        Me.col_Numerazione.Name = "col_Numerazione"
        Me.col_Numerazione.ReadOnly = True
        '
        'col_DataStipulaContratto
        '
        Me.col_DataStipulaContratto.DataPropertyName = "DataStipulaContratto"
        Me.col_DataStipulaContratto.HeaderText = "Data Stipula Contratto"
        Me.col_DataStipulaContratto.Name = "col_DataStipulaContratto"
        Me.col_DataStipulaContratto.ReadOnly = True
        '
        'col_NominativoAcquirente
        '
        Me.col_NominativoAcquirente.DataPropertyName = "NominativoAcquirente"
        Me.col_NominativoAcquirente.HeaderText = "Nominativo Acquirente"
        Me.col_NominativoAcquirente.Name = "col_NominativoAcquirente"
        Me.col_NominativoAcquirente.ReadOnly = True
        Me.col_NominativoAcquirente.Width = 150
        '
        'col_NominativoVenditore
        '
        Me.col_NominativoVenditore.DataPropertyName = "NominativoVenditore"
        Me.col_NominativoVenditore.HeaderText = "Nominativo Venditore"
        Me.col_NominativoVenditore.Name = "col_NominativoVenditore"
        Me.col_NominativoVenditore.ReadOnly = True
        Me.col_NominativoVenditore.Width = 150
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
        Me.col_ModelloAutomezzo.HeaderText = "Modello Automezzo"
        Me.col_ModelloAutomezzo.Name = "col_ModelloAutomezzo"
        Me.col_ModelloAutomezzo.ReadOnly = True
        '
        'col_NumTarga
        '
        Me.col_NumTarga.DataPropertyName = "NumTarga"
        Me.col_NumTarga.HeaderText = "Num. Targa"
        Me.col_NumTarga.Name = "col_NumTarga"
        Me.col_NumTarga.ReadOnly = True
        '
        'col_NumTelaio
        '
        Me.col_NumTelaio.DataPropertyName = "NumTelaio"
        Me.col_NumTelaio.HeaderText = "Num. Telaio"
        Me.col_NumTelaio.Name = "col_NumTelaio"
        Me.col_NumTelaio.ReadOnly = True
        '
        'col_NumLIbrettoCircolazione
        '
        Me.col_NumLIbrettoCircolazione.DataPropertyName = "NumLIbrettoCircolazione"
        Me.col_NumLIbrettoCircolazione.HeaderText = "Num. Libretto Circolazione"
        Me.col_NumLIbrettoCircolazione.Name = "col_NumLIbrettoCircolazione"
        Me.col_NumLIbrettoCircolazione.ReadOnly = True
        '
        'col_NumCertificatoProprietà
        '
        Me.col_NumCertificatoProprietà.DataPropertyName = "NumCertificatoProprietà"
        Me.col_NumCertificatoProprietà.HeaderText = "Num. Certificato Proprietà"
        Me.col_NumCertificatoProprietà.Name = "col_NumCertificatoProprietà"
        Me.col_NumCertificatoProprietà.ReadOnly = True
        '
        'lblNumDoc
        '
        Me.lblNumDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblNumDoc.AutoSize = True
        Me.lblNumDoc.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumDoc.ForeColor = System.Drawing.Color.White
        Me.lblNumDoc.Location = New System.Drawing.Point(12, 4)
        Me.lblNumDoc.Name = "lblNumDoc"
        Me.lblNumDoc.Size = New System.Drawing.Size(45, 13)
        Me.lblNumDoc.TabIndex = 748
        Me.lblNumDoc.Text = "N° Doc."
        Me.lblNumDoc.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'panelPulsanti
        '
        Me.panelPulsanti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panelPulsanti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelPulsanti.Controls.Add(Me.lblNumDoc)
        Me.panelPulsanti.Controls.Add(Me.btnElimina)
        Me.panelPulsanti.Controls.Add(Me.btnVisualizzaContratto)
        Me.panelPulsanti.Controls.Add(Me.btnStampaElenco)
        Me.panelPulsanti.Controls.Add(Me.btnChiudi)
        Me.panelPulsanti.Controls.Add(Me.btnAnteprimaStampa)
        Me.panelPulsanti.Location = New System.Drawing.Point(2, 589)
        Me.panelPulsanti.Name = "panelPulsanti"
        Me.panelPulsanti.Size = New System.Drawing.Size(980, 50)
        Me.panelPulsanti.TabIndex = 750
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
        Me.btnElimina.Location = New System.Drawing.Point(754, 4)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(110, 40)
        Me.btnElimina.TabIndex = 751
        Me.btnElimina.TabStop = False
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnElimina.UseVisualStyleBackColor = False
        '
        'btnVisualizzaContratto
        '
        Me.btnVisualizzaContratto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVisualizzaContratto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVisualizzaContratto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisualizzaContratto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVisualizzaContratto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisualizzaContratto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisualizzaContratto.ForeColor = System.Drawing.Color.Black
        Me.btnVisualizzaContratto.Image = My.Resources.Resources.w10_viewallegato32
        Me.btnVisualizzaContratto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVisualizzaContratto.Location = New System.Drawing.Point(644, 4)
        Me.btnVisualizzaContratto.Name = "btnVisualizzaContratto"
        Me.btnVisualizzaContratto.Size = New System.Drawing.Size(110, 40)
        Me.btnVisualizzaContratto.TabIndex = 1003
        Me.btnVisualizzaContratto.TabStop = False
        Me.btnVisualizzaContratto.Text = "Visualizza" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "contratto"
        Me.btnVisualizzaContratto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVisualizzaContratto.UseVisualStyleBackColor = False
        '
        'btnStampaElenco
        '
        Me.btnStampaElenco.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStampaElenco.BackColor = System.Drawing.Color.GhostWhite
        Me.btnStampaElenco.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStampaElenco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStampaElenco.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStampaElenco.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampaElenco.ForeColor = System.Drawing.Color.Black
        Me.btnStampaElenco.Image = My.Resources.Resources.w10_print_file_32px
        Me.btnStampaElenco.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampaElenco.Location = New System.Drawing.Point(534, 4)
        Me.btnStampaElenco.Name = "btnStampaElenco"
        Me.btnStampaElenco.Size = New System.Drawing.Size(110, 40)
        Me.btnStampaElenco.TabIndex = 1001
        Me.btnStampaElenco.Text = "Stampa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "elenco"
        Me.btnStampaElenco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampaElenco.UseVisualStyleBackColor = False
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
        Me.btnChiudi.Location = New System.Drawing.Point(864, 4)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 40)
        Me.btnChiudi.TabIndex = 888
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChiudi.UseVisualStyleBackColor = False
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
        Me.btnAnteprimaStampa.Image = My.Resources.Resources.w10_file_preview_32px
        Me.btnAnteprimaStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnteprimaStampa.Location = New System.Drawing.Point(424, 4)
        Me.btnAnteprimaStampa.Name = "btnAnteprimaStampa"
        Me.btnAnteprimaStampa.Size = New System.Drawing.Size(110, 40)
        Me.btnAnteprimaStampa.TabIndex = 890
        Me.btnAnteprimaStampa.Text = "Anteprima" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di Stampa"
        Me.btnAnteprimaStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnteprimaStampa.UseVisualStyleBackColor = False
        '
        'grp_FIltraPeriodo
        '
        Me.grp_FIltraPeriodo.BackColor = System.Drawing.SystemColors.Control
        Me.grp_FIltraPeriodo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grp_FIltraPeriodo.Controls.Add(Me.opzDate)
        Me.grp_FIltraPeriodo.Controls.Add(Me.Label3)
        Me.grp_FIltraPeriodo.Controls.Add(Me.opzGiornoCorr)
        Me.grp_FIltraPeriodo.Controls.Add(Me.panDateRicerca)
        Me.grp_FIltraPeriodo.Controls.Add(Me.opzMeseCorrente)
        Me.grp_FIltraPeriodo.Controls.Add(Me.opzAnno)
        Me.grp_FIltraPeriodo.Controls.Add(Me.opzAdOggi)
        Me.grp_FIltraPeriodo.Controls.Add(Me.cmbAnno1)
        Me.grp_FIltraPeriodo.Location = New System.Drawing.Point(6, 4)
        Me.grp_FIltraPeriodo.Name = "grp_FIltraPeriodo"
        Me.grp_FIltraPeriodo.Size = New System.Drawing.Size(294, 163)
        Me.grp_FIltraPeriodo.TabIndex = 751
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Filtra periodo"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtNumContratto)
        Me.Panel1.Controls.Add(Me.Label93)
        Me.Panel1.Controls.Add(Me.cmbMarca)
        Me.Panel1.Controls.Add(Me.txtModelloAuto)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label71)
        Me.Panel1.Controls.Add(Me.txtTarga)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label70)
        Me.Panel1.Controls.Add(Me.txtNumLIbrettoCircolazione)
        Me.Panel1.Controls.Add(Me.txtTelaio)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Location = New System.Drawing.Point(6, 282)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(294, 301)
        Me.Panel1.TabIndex = 752
        '
        'ArchivioContratti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(984, 645)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grp_FIltraPeriodo)
        Me.Controls.Add(Me.panelPulsanti)
        Me.Controls.Add(Me.dgElencoContratti)
        Me.Controls.Add(Me.PanAnagraficaVenditore)
        Me.Controls.Add(Me.PanAnagraficaAcquirente)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "ArchivioContratti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Archivio Contratti"
        Me.PanAnagraficaAcquirente.ResumeLayout(False)
        Me.PanAnagraficaAcquirente.PerformLayout()
        Me.PanAnagraficaVenditore.ResumeLayout(False)
        Me.PanAnagraficaVenditore.PerformLayout()
        Me.panDateRicerca.ResumeLayout(False)
        CType(Me.dgElencoContratti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelPulsanti.ResumeLayout(False)
        Me.panelPulsanti.PerformLayout()
        Me.grp_FIltraPeriodo.ResumeLayout(False)
        Me.grp_FIltraPeriodo.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panDateRicerca As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents dteDataFine As DateTimePicker
    Friend WithEvents dteDataInizio As DateTimePicker
    Friend WithEvents opzAnno As RadioButton
    Friend WithEvents cmbAnno1 As ComboBox
    Friend WithEvents opzAdOggi As RadioButton
    Friend WithEvents opzMeseCorrente As RadioButton
    Friend WithEvents opzGiornoCorr As RadioButton
    Friend WithEvents PanAnagraficaVenditore As Panel
    Friend WithEvents txtIDAnagrVenditore As TextBox
    Friend WithEvents btnApriDlgAnagraficaVenditore As Button
    Friend WithEvents txtCercaXNominativoVenditore As TextBox
    Friend WithEvents btnVenditore As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents PanAnagraficaAcquirente As Panel
    Friend WithEvents txtIDAnagrAcquirente As TextBox
    Friend WithEvents btnApriDlgAnagraficaAcquirente As Button
    Friend WithEvents txtCercaXNominativoAcquirente As TextBox
    Friend WithEvents btnAcquirente As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents txtTelaio As TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents txtTarga As TextBox
    Friend WithEvents txtModelloAuto As TextBox
    Friend WithEvents Label93 As Label
    Friend WithEvents cmbMarca As ComboBox
    Friend WithEvents Label71 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtNumLIbrettoCircolazione As TextBox
    Friend WithEvents dgElencoContratti As DataGridView
    Friend WithEvents lblNumDoc As Label
    Friend WithEvents opzDate As RadioButton
    Friend WithEvents txtNumContratto As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents col_IDContratto As DataGridViewTextBoxColumn
    Friend WithEvents col_NumContratto As DataGridViewTextBoxColumn
    Friend WithEvents col_Numerazione As DataGridViewTextBoxColumn
    Friend WithEvents col_DataStipulaContratto As DataGridViewTextBoxColumn
    Friend WithEvents col_NominativoAcquirente As DataGridViewTextBoxColumn
    Friend WithEvents col_NominativoVenditore As DataGridViewTextBoxColumn
    Friend WithEvents col_Marca As DataGridViewTextBoxColumn
    Friend WithEvents col_ModelloAutomezzo As DataGridViewTextBoxColumn
    Friend WithEvents col_NumTarga As DataGridViewTextBoxColumn
    Friend WithEvents col_NumTelaio As DataGridViewTextBoxColumn
    Friend WithEvents col_NumLIbrettoCircolazione As DataGridViewTextBoxColumn
    Friend WithEvents col_NumCertificatoProprietà As DataGridViewTextBoxColumn
    Friend WithEvents panelPulsanti As Panel
    Friend WithEvents btnChiudi As Button
    Friend WithEvents btnAnteprimaStampa As Button
    Friend WithEvents btnStampaElenco As Button
    Friend WithEvents btnElimina As Button
    Friend WithEvents btnVisualizzaContratto As Button
    Friend WithEvents grp_FIltraPeriodo As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Panel1 As Panel
End Class
