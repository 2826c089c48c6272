<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportaArticoli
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportaArticoli))
        Me.txtCodExc = New System.Windows.Forms.TextBox()
        Me.btnLeggiExcelEChiudiProcesso = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCerca = New System.Windows.Forms.Button()
        Me.lblCancella = New System.Windows.Forms.LinkLabel()
        Me.txtPercorsoFile = New System.Windows.Forms.TextBox()
        Me.opzVisualizzaFileExcel = New System.Windows.Forms.CheckBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.cmbElencoFogli = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbGiacenza = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbUbicazione = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbUltimoFornitore = New System.Windows.Forms.ComboBox()
        Me.cmbPrzAcqScontato = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lnkAssociaCodiciIva = New System.Windows.Forms.LinkLabel()
        Me.cmbCodiciIva = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lnkAssociaTipologie = New System.Windows.Forms.LinkLabel()
        Me.cmbTipologiaArt = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbCodContropartitaVen = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbCodContropartitaAcq = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbCategoria = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbAliqIva = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbBarcode = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbNote = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbPrzFornitoreImp = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbSconto3 = New System.Windows.Forms.ComboBox()
        Me.cmbSconto2 = New System.Windows.Forms.ComboBox()
        Me.cmbSconto1 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbMisure = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbEcoContributo = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbUM = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbDescrizione = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbCodFornitore = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbCodArticolo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblStatoTrasferimento = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.txtNumRighe = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnImportaDati = New System.Windows.Forms.Button()
        Me.btnCloseArt = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnVisualizzaDati = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCodExc
        '
        Me.txtCodExc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodExc.Location = New System.Drawing.Point(826, 17)
        Me.txtCodExc.Multiline = True
        Me.txtCodExc.Name = "txtCodExc"
        Me.txtCodExc.Size = New System.Drawing.Size(94, 23)
        Me.txtCodExc.TabIndex = 2
        Me.txtCodExc.Visible = False
        '
        'btnLeggiExcelEChiudiProcesso
        '
        Me.btnLeggiExcelEChiudiProcesso.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeggiExcelEChiudiProcesso.Location = New System.Drawing.Point(808, 51)
        Me.btnLeggiExcelEChiudiProcesso.Name = "btnLeggiExcelEChiudiProcesso"
        Me.btnLeggiExcelEChiudiProcesso.Size = New System.Drawing.Size(218, 20)
        Me.btnLeggiExcelEChiudiProcesso.TabIndex = 3
        Me.btnLeggiExcelEChiudiProcesso.Text = "test  scrivi Leggi e chiudi processo"
        Me.btnLeggiExcelEChiudiProcesso.UseVisualStyleBackColor = True
        Me.btnLeggiExcelEChiudiProcesso.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Imposta il percorso del file excel"
        '
        'btnCerca
        '
        Me.btnCerca.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCerca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCerca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCerca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCerca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCerca.Image = My.Resources.Resources.w10_search_25px
        Me.btnCerca.Location = New System.Drawing.Point(440, 24)
        Me.btnCerca.Name = "btnCerca"
        Me.btnCerca.Size = New System.Drawing.Size(30, 30)
        Me.btnCerca.TabIndex = 5
        Me.btnCerca.UseVisualStyleBackColor = False
        '
        'lblCancella
        '
        Me.lblCancella.AutoSize = True
        Me.lblCancella.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancella.Location = New System.Drawing.Point(386, 11)
        Me.lblCancella.Name = "lblCancella"
        Me.lblCancella.Size = New System.Drawing.Size(50, 13)
        Me.lblCancella.TabIndex = 712
        Me.lblCancella.TabStop = True
        Me.lblCancella.Text = "Cancella"
        '
        'txtPercorsoFile
        '
        Me.txtPercorsoFile.BackColor = System.Drawing.Color.White
        Me.txtPercorsoFile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercorsoFile.Location = New System.Drawing.Point(10, 28)
        Me.txtPercorsoFile.Name = "txtPercorsoFile"
        Me.txtPercorsoFile.ReadOnly = True
        Me.txtPercorsoFile.Size = New System.Drawing.Size(426, 22)
        Me.txtPercorsoFile.TabIndex = 4
        '
        'opzVisualizzaFileExcel
        '
        Me.opzVisualizzaFileExcel.AutoSize = True
        Me.opzVisualizzaFileExcel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzVisualizzaFileExcel.Location = New System.Drawing.Point(14, 57)
        Me.opzVisualizzaFileExcel.Name = "opzVisualizzaFileExcel"
        Me.opzVisualizzaFileExcel.Size = New System.Drawing.Size(95, 17)
        Me.opzVisualizzaFileExcel.TabIndex = 714
        Me.opzVisualizzaFileExcel.Text = "VIsualizza file"
        Me.opzVisualizzaFileExcel.UseVisualStyleBackColor = True
        Me.opzVisualizzaFileExcel.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(5, 90)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1075, 268)
        Me.DataGridView1.TabIndex = 2
        '
        'cmbElencoFogli
        '
        Me.cmbElencoFogli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbElencoFogli.FormattingEnabled = True
        Me.cmbElencoFogli.Location = New System.Drawing.Point(478, 29)
        Me.cmbElencoFogli.Name = "cmbElencoFogli"
        Me.cmbElencoFogli.Size = New System.Drawing.Size(185, 21)
        Me.cmbElencoFogli.TabIndex = 718
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(475, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 719
        Me.Label2.Text = "Fogli di Lavoro"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cmbGiacenza)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.cmbUbicazione)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label94)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.cmbUltimoFornitore)
        Me.Panel1.Controls.Add(Me.cmbPrzAcqScontato)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.lnkAssociaCodiciIva)
        Me.Panel1.Controls.Add(Me.cmbCodiciIva)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.lnkAssociaTipologie)
        Me.Panel1.Controls.Add(Me.cmbTipologiaArt)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.cmbCodContropartitaVen)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.cmbCodContropartitaAcq)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.cmbCategoria)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.cmbAliqIva)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.cmbBarcode)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.cmbNote)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.cmbPrzFornitoreImp)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.cmbSconto3)
        Me.Panel1.Controls.Add(Me.cmbSconto2)
        Me.Panel1.Controls.Add(Me.cmbSconto1)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.cmbMisure)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.cmbEcoContributo)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.cmbUM)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.cmbDescrizione)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.cmbCodFornitore)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.cmbCodArticolo)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Location = New System.Drawing.Point(5, 363)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1075, 221)
        Me.Panel1.TabIndex = 3
        '
        'cmbGiacenza
        '
        Me.cmbGiacenza.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbGiacenza.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbGiacenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbGiacenza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGiacenza.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGiacenza.FormattingEnabled = True
        Me.cmbGiacenza.Location = New System.Drawing.Point(690, 175)
        Me.cmbGiacenza.Name = "cmbGiacenza"
        Me.cmbGiacenza.Size = New System.Drawing.Size(120, 21)
        Me.cmbGiacenza.TabIndex = 810
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(690, 159)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 13)
        Me.Label30.TabIndex = 811
        Me.Label30.Text = "Giacenza"
        '
        'cmbUbicazione
        '
        Me.cmbUbicazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbUbicazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbUbicazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbUbicazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUbicazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUbicazione.FormattingEnabled = True
        Me.cmbUbicazione.Location = New System.Drawing.Point(565, 174)
        Me.cmbUbicazione.Name = "cmbUbicazione"
        Me.cmbUbicazione.Size = New System.Drawing.Size(120, 21)
        Me.cmbUbicazione.TabIndex = 808
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(565, 158)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(105, 13)
        Me.Label28.TabIndex = 809
        Me.Label28.Text = "Ubicazione In mag."
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(190, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 13)
        Me.Label12.TabIndex = 807
        Me.Label12.Text = "% Sconto Forn. 2"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(315, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 806
        Me.Label11.Text = "% Sconto Forn. 3"
        '
        'Label94
        '
        Me.Label94.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(815, 83)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(76, 26)
        Me.Label94.TabIndex = 805
        Me.Label94.Text = "Prz. Acquisto " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Iva esclusa)"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(940, 96)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(92, 13)
        Me.Label29.TabIndex = 804
        Me.Label29.Text = "Ultimo Fornitore"
        '
        'cmbUltimoFornitore
        '
        Me.cmbUltimoFornitore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbUltimoFornitore.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbUltimoFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbUltimoFornitore.DropDownHeight = 120
        Me.cmbUltimoFornitore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUltimoFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUltimoFornitore.FormattingEnabled = True
        Me.cmbUltimoFornitore.IntegralHeight = False
        Me.cmbUltimoFornitore.Location = New System.Drawing.Point(940, 112)
        Me.cmbUltimoFornitore.Name = "cmbUltimoFornitore"
        Me.cmbUltimoFornitore.Size = New System.Drawing.Size(120, 21)
        Me.cmbUltimoFornitore.TabIndex = 802
        '
        'cmbPrzAcqScontato
        '
        Me.cmbPrzAcqScontato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPrzAcqScontato.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbPrzAcqScontato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbPrzAcqScontato.DropDownHeight = 120
        Me.cmbPrzAcqScontato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrzAcqScontato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPrzAcqScontato.FormattingEnabled = True
        Me.cmbPrzAcqScontato.IntegralHeight = False
        Me.cmbPrzAcqScontato.Location = New System.Drawing.Point(815, 112)
        Me.cmbPrzAcqScontato.Name = "cmbPrzAcqScontato"
        Me.cmbPrzAcqScontato.Size = New System.Drawing.Size(120, 21)
        Me.cmbPrzAcqScontato.TabIndex = 801
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DarkRed
        Me.Label27.Location = New System.Drawing.Point(389, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(514, 15)
        Me.Label27.TabIndex = 800
        Me.Label27.Text = "* Codice Articolo: selezione obbligatoria per verificare e aggiornare gli articoli" & _
    " già presenti nel Db"
        '
        'lnkAssociaCodiciIva
        '
        Me.lnkAssociaCodiciIva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAssociaCodiciIva.AutoSize = True
        Me.lnkAssociaCodiciIva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAssociaCodiciIva.Location = New System.Drawing.Point(586, 134)
        Me.lnkAssociaCodiciIva.Name = "lnkAssociaCodiciIva"
        Me.lnkAssociaCodiciIva.Size = New System.Drawing.Size(80, 13)
        Me.lnkAssociaCodiciIva.TabIndex = 799
        Me.lnkAssociaCodiciIva.TabStop = True
        Me.lnkAssociaCodiciIva.Text = "Associa Codici"
        '
        'cmbCodiciIva
        '
        Me.cmbCodiciIva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCodiciIva.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbCodiciIva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCodiciIva.DropDownHeight = 120
        Me.cmbCodiciIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodiciIva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodiciIva.FormattingEnabled = True
        Me.cmbCodiciIva.IntegralHeight = False
        Me.cmbCodiciIva.Location = New System.Drawing.Point(690, 112)
        Me.cmbCodiciIva.Name = "cmbCodiciIva"
        Me.cmbCodiciIva.Size = New System.Drawing.Size(120, 21)
        Me.cmbCodiciIva.TabIndex = 14
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(690, 96)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(59, 13)
        Me.Label26.TabIndex = 797
        Me.Label26.Text = "Codice Iva"
        '
        'lnkAssociaTipologie
        '
        Me.lnkAssociaTipologie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAssociaTipologie.AutoSize = True
        Me.lnkAssociaTipologie.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAssociaTipologie.Location = New System.Drawing.Point(444, 198)
        Me.lnkAssociaTipologie.Name = "lnkAssociaTipologie"
        Me.lnkAssociaTipologie.Size = New System.Drawing.Size(95, 13)
        Me.lnkAssociaTipologie.TabIndex = 796
        Me.lnkAssociaTipologie.TabStop = True
        Me.lnkAssociaTipologie.Text = "Associa tipologie"
        '
        'cmbTipologiaArt
        '
        Me.cmbTipologiaArt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbTipologiaArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbTipologiaArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipologiaArt.DropDownHeight = 120
        Me.cmbTipologiaArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipologiaArt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipologiaArt.FormattingEnabled = True
        Me.cmbTipologiaArt.IntegralHeight = False
        Me.cmbTipologiaArt.Location = New System.Drawing.Point(440, 174)
        Me.cmbTipologiaArt.Name = "cmbTipologiaArt"
        Me.cmbTipologiaArt.Size = New System.Drawing.Size(120, 21)
        Me.cmbTipologiaArt.TabIndex = 16
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(440, 158)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(99, 13)
        Me.Label25.TabIndex = 794
        Me.Label25.Text = "Tipologia Articolo"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(192, 195)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 13)
        Me.Label24.TabIndex = 793
        Me.Label24.Text = "Vendite"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(76, 195)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 13)
        Me.Label23.TabIndex = 792
        Me.Label23.Text = "Acquisti"
        '
        'cmbCodContropartitaVen
        '
        Me.cmbCodContropartitaVen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCodContropartitaVen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbCodContropartitaVen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCodContropartitaVen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodContropartitaVen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodContropartitaVen.FormattingEnabled = True
        Me.cmbCodContropartitaVen.Location = New System.Drawing.Point(190, 174)
        Me.cmbCodContropartitaVen.Name = "cmbCodContropartitaVen"
        Me.cmbCodContropartitaVen.Size = New System.Drawing.Size(120, 21)
        Me.cmbCodContropartitaVen.TabIndex = 18
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(190, 158)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(101, 13)
        Me.Label22.TabIndex = 790
        Me.Label22.Text = "Cod.Contropartita"
        '
        'cmbCodContropartitaAcq
        '
        Me.cmbCodContropartitaAcq.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCodContropartitaAcq.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbCodContropartitaAcq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCodContropartitaAcq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodContropartitaAcq.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodContropartitaAcq.FormattingEnabled = True
        Me.cmbCodContropartitaAcq.Location = New System.Drawing.Point(65, 174)
        Me.cmbCodContropartitaAcq.Name = "cmbCodContropartitaAcq"
        Me.cmbCodContropartitaAcq.Size = New System.Drawing.Size(120, 21)
        Me.cmbCodContropartitaAcq.TabIndex = 17
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(58, 158)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(101, 13)
        Me.Label21.TabIndex = 788
        Me.Label21.Text = "Cod.Contropartita" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmbCategoria
        '
        Me.cmbCategoria.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCategoria.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbCategoria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoria.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategoria.FormattingEnabled = True
        Me.cmbCategoria.Location = New System.Drawing.Point(940, 48)
        Me.cmbCategoria.Name = "cmbCategoria"
        Me.cmbCategoria.Size = New System.Drawing.Size(120, 21)
        Me.cmbCategoria.TabIndex = 8
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(941, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(57, 13)
        Me.Label20.TabIndex = 786
        Me.Label20.Text = "Categoria"
        '
        'cmbAliqIva
        '
        Me.cmbAliqIva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbAliqIva.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbAliqIva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbAliqIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAliqIva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAliqIva.FormattingEnabled = True
        Me.cmbAliqIva.Location = New System.Drawing.Point(565, 112)
        Me.cmbAliqIva.Name = "cmbAliqIva"
        Me.cmbAliqIva.Size = New System.Drawing.Size(120, 21)
        Me.cmbAliqIva.TabIndex = 13
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(565, 96)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 13)
        Me.Label18.TabIndex = 784
        Me.Label18.Text = "% Aliquota Iva"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(10, 172)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 13)
        Me.Label19.TabIndex = 783
        Me.Label19.Text = "Colonna:"
        '
        'cmbBarcode
        '
        Me.cmbBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbBarcode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbBarcode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbBarcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBarcode.FormattingEnabled = True
        Me.cmbBarcode.Location = New System.Drawing.Point(315, 48)
        Me.cmbBarcode.Name = "cmbBarcode"
        Me.cmbBarcode.Size = New System.Drawing.Size(120, 21)
        Me.cmbBarcode.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(311, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 746
        Me.Label17.Text = "Barcode"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(10, 114)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 745
        Me.Label16.Text = "Colonna:"
        '
        'cmbNote
        '
        Me.cmbNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbNote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbNote.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNote.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNote.FormattingEnabled = True
        Me.cmbNote.Location = New System.Drawing.Point(315, 174)
        Me.cmbNote.Name = "cmbNote"
        Me.cmbNote.Size = New System.Drawing.Size(120, 21)
        Me.cmbNote.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(315, 158)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 13)
        Me.Label15.TabIndex = 743
        Me.Label15.Text = "Note Articolo"
        '
        'cmbPrzFornitoreImp
        '
        Me.cmbPrzFornitoreImp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPrzFornitoreImp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbPrzFornitoreImp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbPrzFornitoreImp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrzFornitoreImp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPrzFornitoreImp.FormattingEnabled = True
        Me.cmbPrzFornitoreImp.Location = New System.Drawing.Point(440, 112)
        Me.cmbPrzFornitoreImp.Name = "cmbPrzFornitoreImp"
        Me.cmbPrzFornitoreImp.Size = New System.Drawing.Size(120, 21)
        Me.cmbPrzFornitoreImp.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(440, 82)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(98, 31)
        Me.Label14.TabIndex = 741
        Me.Label14.Text = "Prz. Costruttore (iva escl.)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbSconto3
        '
        Me.cmbSconto3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbSconto3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbSconto3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbSconto3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSconto3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSconto3.FormattingEnabled = True
        Me.cmbSconto3.Location = New System.Drawing.Point(315, 112)
        Me.cmbSconto3.Name = "cmbSconto3"
        Me.cmbSconto3.Size = New System.Drawing.Size(120, 21)
        Me.cmbSconto3.TabIndex = 11
        '
        'cmbSconto2
        '
        Me.cmbSconto2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbSconto2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbSconto2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbSconto2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSconto2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSconto2.FormattingEnabled = True
        Me.cmbSconto2.Location = New System.Drawing.Point(190, 112)
        Me.cmbSconto2.Name = "cmbSconto2"
        Me.cmbSconto2.Size = New System.Drawing.Size(120, 21)
        Me.cmbSconto2.TabIndex = 10
        '
        'cmbSconto1
        '
        Me.cmbSconto1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbSconto1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbSconto1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbSconto1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSconto1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSconto1.FormattingEnabled = True
        Me.cmbSconto1.Location = New System.Drawing.Point(65, 112)
        Me.cmbSconto1.Name = "cmbSconto1"
        Me.cmbSconto1.Size = New System.Drawing.Size(120, 21)
        Me.cmbSconto1.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(65, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 13)
        Me.Label10.TabIndex = 735
        Me.Label10.Text = "% Sconto Forn. 1"
        '
        'cmbMisure
        '
        Me.cmbMisure.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMisure.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbMisure.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMisure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMisure.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMisure.FormattingEnabled = True
        Me.cmbMisure.Location = New System.Drawing.Point(815, 48)
        Me.cmbMisure.Name = "cmbMisure"
        Me.cmbMisure.Size = New System.Drawing.Size(120, 21)
        Me.cmbMisure.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(815, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 13)
        Me.Label9.TabIndex = 733
        Me.Label9.Text = "Misure"
        '
        'cmbEcoContributo
        '
        Me.cmbEcoContributo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbEcoContributo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbEcoContributo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbEcoContributo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEcoContributo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEcoContributo.FormattingEnabled = True
        Me.cmbEcoContributo.Location = New System.Drawing.Point(690, 48)
        Me.cmbEcoContributo.Name = "cmbEcoContributo"
        Me.cmbEcoContributo.Size = New System.Drawing.Size(120, 21)
        Me.cmbEcoContributo.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(690, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 13)
        Me.Label8.TabIndex = 731
        Me.Label8.Text = "Eco Contributo"
        '
        'cmbUM
        '
        Me.cmbUM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbUM.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbUM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbUM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUM.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUM.FormattingEnabled = True
        Me.cmbUM.Location = New System.Drawing.Point(565, 48)
        Me.cmbUM.Name = "cmbUM"
        Me.cmbUM.Size = New System.Drawing.Size(120, 21)
        Me.cmbUM.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(565, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 729
        Me.Label7.Text = "Unità di Misura"
        '
        'cmbDescrizione
        '
        Me.cmbDescrizione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbDescrizione.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbDescrizione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbDescrizione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDescrizione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDescrizione.FormattingEnabled = True
        Me.cmbDescrizione.Location = New System.Drawing.Point(440, 48)
        Me.cmbDescrizione.Name = "cmbDescrizione"
        Me.cmbDescrizione.Size = New System.Drawing.Size(120, 21)
        Me.cmbDescrizione.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(440, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 727
        Me.Label6.Text = "Descrizione"
        '
        'cmbCodFornitore
        '
        Me.cmbCodFornitore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCodFornitore.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbCodFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCodFornitore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodFornitore.FormattingEnabled = True
        Me.cmbCodFornitore.Location = New System.Drawing.Point(190, 48)
        Me.cmbCodFornitore.Name = "cmbCodFornitore"
        Me.cmbCodFornitore.Size = New System.Drawing.Size(120, 21)
        Me.cmbCodFornitore.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(188, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 725
        Me.Label5.Text = "CodiceFornitore"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 724
        Me.Label4.Text = "Colonna:"
        '
        'cmbCodArticolo
        '
        Me.cmbCodArticolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCodArticolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbCodArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbCodArticolo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCodArticolo.FormattingEnabled = True
        Me.cmbCodArticolo.Location = New System.Drawing.Point(65, 48)
        Me.cmbCodArticolo.Name = "cmbCodArticolo"
        Me.cmbCodArticolo.Size = New System.Drawing.Size(120, 21)
        Me.cmbCodArticolo.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(69, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 722
        Me.Label3.Text = "Codice Articolo *"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(4, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(173, 17)
        Me.Label13.TabIndex = 721
        Me.Label13.Text = "Associa le colonne ai campi"
        '
        'lblStatoTrasferimento
        '
        Me.lblStatoTrasferimento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatoTrasferimento.AutoSize = True
        Me.lblStatoTrasferimento.ForeColor = System.Drawing.Color.White
        Me.lblStatoTrasferimento.Location = New System.Drawing.Point(61, 5)
        Me.lblStatoTrasferimento.Name = "lblStatoTrasferimento"
        Me.lblStatoTrasferimento.Size = New System.Drawing.Size(106, 13)
        Me.lblStatoTrasferimento.TabIndex = 780
        Me.lblStatoTrasferimento.Text = "Stato trasferimento"
        Me.lblStatoTrasferimento.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(64, 21)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(611, 18)
        Me.ProgressBar1.TabIndex = 779
        Me.ProgressBar1.Visible = False
        '
        'txtNumRighe
        '
        Me.txtNumRighe.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRighe.Location = New System.Drawing.Point(942, 18)
        Me.txtNumRighe.Name = "txtNumRighe"
        Me.txtNumRighe.Size = New System.Drawing.Size(71, 22)
        Me.txtNumRighe.TabIndex = 723
        Me.txtNumRighe.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(1017, 15)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(38, 23)
        Me.Button1.TabIndex = 724
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnImportaDati)
        Me.Panel2.Controls.Add(Me.btnCloseArt)
        Me.Panel2.Controls.Add(Me.ProgressBar1)
        Me.Panel2.Controls.Add(Me.lblStatoTrasferimento)
        Me.Panel2.Location = New System.Drawing.Point(5, 590)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1075, 50)
        Me.Panel2.TabIndex = 725
        '
        'btnImportaDati
        '
        Me.btnImportaDati.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportaDati.BackColor = System.Drawing.Color.GhostWhite
        Me.btnImportaDati.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImportaDati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImportaDati.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportaDati.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportaDati.ForeColor = System.Drawing.Color.Black
        Me.btnImportaDati.Image = My.Resources.Resources.w10_database_import_32px
        Me.btnImportaDati.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImportaDati.Location = New System.Drawing.Point(812, 5)
        Me.btnImportaDati.Name = "btnImportaDati"
        Me.btnImportaDati.Size = New System.Drawing.Size(125, 40)
        Me.btnImportaDati.TabIndex = 837
        Me.btnImportaDati.TabStop = False
        Me.btnImportaDati.Text = "Importa dati"
        Me.btnImportaDati.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImportaDati.UseVisualStyleBackColor = False
        '
        'btnCloseArt
        '
        Me.btnCloseArt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseArt.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCloseArt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCloseArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCloseArt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseArt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseArt.ForeColor = System.Drawing.Color.Black
        Me.btnCloseArt.Image = My.Resources.Resources.win10_exit_32px
        Me.btnCloseArt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseArt.Location = New System.Drawing.Point(937, 5)
        Me.btnCloseArt.Name = "btnCloseArt"
        Me.btnCloseArt.Size = New System.Drawing.Size(125, 40)
        Me.btnCloseArt.TabIndex = 838
        Me.btnCloseArt.TabStop = False
        Me.btnCloseArt.Text = "Chiudi"
        Me.btnCloseArt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCloseArt.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnVisualizzaDati)
        Me.Panel3.Controls.Add(Me.txtCodExc)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.btnLeggiExcelEChiudiProcesso)
        Me.Panel3.Controls.Add(Me.txtNumRighe)
        Me.Panel3.Controls.Add(Me.txtPercorsoFile)
        Me.Panel3.Controls.Add(Me.btnCerca)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.lblCancella)
        Me.Panel3.Controls.Add(Me.cmbElencoFogli)
        Me.Panel3.Controls.Add(Me.opzVisualizzaFileExcel)
        Me.Panel3.Location = New System.Drawing.Point(5, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1075, 81)
        Me.Panel3.TabIndex = 726
        '
        'btnVisualizzaDati
        '
        Me.btnVisualizzaDati.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVisualizzaDati.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisualizzaDati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVisualizzaDati.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisualizzaDati.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisualizzaDati.ForeColor = System.Drawing.Color.Black
        Me.btnVisualizzaDati.Image = My.Resources.Resources.w10_excel_32px
        Me.btnVisualizzaDati.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVisualizzaDati.Location = New System.Drawing.Point(668, 19)
        Me.btnVisualizzaDati.Name = "btnVisualizzaDati"
        Me.btnVisualizzaDati.Size = New System.Drawing.Size(125, 40)
        Me.btnVisualizzaDati.TabIndex = 817
        Me.btnVisualizzaDati.TabStop = False
        Me.btnVisualizzaDati.Text = "Visualizza file" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "da importare"
        Me.btnVisualizzaDati.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVisualizzaDati.UseVisualStyleBackColor = False
        '
        'ImportaArticoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1084, 646)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImportaArticoli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importa Articoli"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtCodExc As TextBox
    Friend WithEvents btnLeggiExcelEChiudiProcesso As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents btnCerca As Button
    Friend WithEvents lblCancella As LinkLabel
    Friend WithEvents txtPercorsoFile As TextBox
    Friend WithEvents opzVisualizzaFileExcel As CheckBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents cmbElencoFogli As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label13 As Label
    Friend WithEvents cmbNote As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents cmbPrzFornitoreImp As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents cmbSconto3 As ComboBox
    Friend WithEvents cmbSconto2 As ComboBox
    Friend WithEvents cmbSconto1 As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents cmbMisure As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents cmbEcoContributo As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cmbUM As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cmbDescrizione As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cmbCodFornitore As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbCodArticolo As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents cmbBarcode As ComboBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txtNumRighe As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents lblStatoTrasferimento As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Label19 As Label
    Friend WithEvents cmbAliqIva As ComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents cmbCategoria As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents cmbCodContropartitaAcq As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents cmbCodContropartitaVen As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents cmbTipologiaArt As ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents lnkAssociaTipologie As LinkLabel
    Friend WithEvents lnkAssociaCodiciIva As LinkLabel
    Friend WithEvents cmbCodiciIva As ComboBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents cmbUltimoFornitore As ComboBox
    Friend WithEvents cmbPrzAcqScontato As ComboBox
    Friend WithEvents Label94 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents cmbUbicazione As ComboBox
    Friend WithEvents Label28 As Label
    Friend WithEvents cmbGiacenza As ComboBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btnImportaDati As Button
    Friend WithEvents btnCloseArt As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btnVisualizzaDati As Button
End Class
