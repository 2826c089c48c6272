<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_CaricaSerialiLotti
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_CaricaSerialiLotti))
        Me.lblNumSerLotto = New System.Windows.Forms.Label()
        Me.txtLottoSeriale = New System.Windows.Forms.TextBox()
        Me.txtQta = New System.Windows.Forms.TextBox()
        Me.dteDataScad = New System.Windows.Forms.DateTimePicker()
        Me.txtDataScadenza = New System.Windows.Forms.MaskedTextBox()
        Me.lblDataScadenza = New System.Windows.Forms.Label()
        Me.lblDataProduzione = New System.Windows.Forms.Label()
        Me.dteDataProd = New System.Windows.Forms.DateTimePicker()
        Me.txtDataProdLotto = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblGiacenza = New System.Windows.Forms.Label()
        Me.lblErrScadenza = New System.Windows.Forms.Label()
        Me.lblErrLotto = New System.Windows.Forms.Label()
        Me.lblDescrArticolo = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFornitoreRif = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtIDFornitoreRif = New System.Windows.Forms.TextBox()
        Me.lblmagazzino = New System.Windows.Forms.Label()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.txtQtaOrigine = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtGiacenzaLottoSeriale = New System.Windows.Forms.TextBox()
        Me.txtFornitore = New System.Windows.Forms.TextBox()
        Me.txtIDFornitore = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkNonChiudereDopoIns = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtIDTipologiaArt = New System.Windows.Forms.TextBox()
        Me.txtIDArticolo = New System.Windows.Forms.TextBox()
        Me.btnAggiungiAlDoc = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnApriElencoSerialiLotti = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNumSerLotto
        '
        Me.lblNumSerLotto.AutoSize = True
        Me.lblNumSerLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblNumSerLotto.Location = New System.Drawing.Point(7, 38)
        Me.lblNumSerLotto.Name = "lblNumSerLotto"
        Me.lblNumSerLotto.Size = New System.Drawing.Size(105, 13)
        Me.lblNumSerLotto.TabIndex = 578
        Me.lblNumSerLotto.Text = "Num Seriale / Lotto"
        '
        'txtLottoSeriale
        '
        Me.txtLottoSeriale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtLottoSeriale.Location = New System.Drawing.Point(7, 54)
        Me.txtLottoSeriale.Name = "txtLottoSeriale"
        Me.txtLottoSeriale.Size = New System.Drawing.Size(190, 22)
        Me.txtLottoSeriale.TabIndex = 1
        '
        'txtQta
        '
        Me.txtQta.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtQta.Location = New System.Drawing.Point(236, 54)
        Me.txtQta.Name = "txtQta"
        Me.txtQta.Size = New System.Drawing.Size(55, 22)
        Me.txtQta.TabIndex = 2
        Me.txtQta.Text = "1"
        Me.txtQta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dteDataScad
        '
        Me.dteDataScad.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataScad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.dteDataScad.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataScad.Location = New System.Drawing.Point(381, 54)
        Me.dteDataScad.Name = "dteDataScad"
        Me.dteDataScad.Size = New System.Drawing.Size(17, 22)
        Me.dteDataScad.TabIndex = 658
        Me.dteDataScad.TabStop = False
        '
        'txtDataScadenza
        '
        Me.txtDataScadenza.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataScadenza.Location = New System.Drawing.Point(298, 54)
        Me.txtDataScadenza.Mask = "00/00/0000"
        Me.txtDataScadenza.Name = "txtDataScadenza"
        Me.txtDataScadenza.Size = New System.Drawing.Size(98, 22)
        Me.txtDataScadenza.TabIndex = 3
        Me.txtDataScadenza.ValidatingType = GetType(Date)
        '
        'lblDataScadenza
        '
        Me.lblDataScadenza.AutoSize = True
        Me.lblDataScadenza.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblDataScadenza.Location = New System.Drawing.Point(297, 38)
        Me.lblDataScadenza.Name = "lblDataScadenza"
        Me.lblDataScadenza.Size = New System.Drawing.Size(82, 13)
        Me.lblDataScadenza.TabIndex = 659
        Me.lblDataScadenza.Text = "Data Scadenza"
        '
        'lblDataProduzione
        '
        Me.lblDataProduzione.AutoSize = True
        Me.lblDataProduzione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblDataProduzione.Location = New System.Drawing.Point(403, 38)
        Me.lblDataProduzione.Name = "lblDataProduzione"
        Me.lblDataProduzione.Size = New System.Drawing.Size(93, 13)
        Me.lblDataProduzione.TabIndex = 670
        Me.lblDataProduzione.Text = "Data Produzione"
        '
        'dteDataProd
        '
        Me.dteDataProd.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.dteDataProd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataProd.Location = New System.Drawing.Point(487, 53)
        Me.dteDataProd.Name = "dteDataProd"
        Me.dteDataProd.Size = New System.Drawing.Size(17, 22)
        Me.dteDataProd.TabIndex = 669
        Me.dteDataProd.TabStop = False
        '
        'txtDataProdLotto
        '
        Me.txtDataProdLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataProdLotto.Location = New System.Drawing.Point(403, 53)
        Me.txtDataProdLotto.Mask = "00/00/0000"
        Me.txtDataProdLotto.Name = "txtDataProdLotto"
        Me.txtDataProdLotto.Size = New System.Drawing.Size(98, 22)
        Me.txtDataProdLotto.TabIndex = 4
        Me.txtDataProdLotto.ValidatingType = GetType(Date)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(251, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 667
        Me.Label1.Text = "Qta"
        '
        'lblGiacenza
        '
        Me.lblGiacenza.AutoSize = True
        Me.lblGiacenza.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblGiacenza.ForeColor = System.Drawing.Color.DarkRed
        Me.lblGiacenza.Location = New System.Drawing.Point(7, 17)
        Me.lblGiacenza.Name = "lblGiacenza"
        Me.lblGiacenza.Size = New System.Drawing.Size(56, 13)
        Me.lblGiacenza.TabIndex = 666
        Me.lblGiacenza.Text = "Giacenza:"
        '
        'lblErrScadenza
        '
        Me.lblErrScadenza.BackColor = System.Drawing.Color.Yellow
        Me.lblErrScadenza.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblErrScadenza.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblErrScadenza.Location = New System.Drawing.Point(298, 77)
        Me.lblErrScadenza.Name = "lblErrScadenza"
        Me.lblErrScadenza.Size = New System.Drawing.Size(206, 33)
        Me.lblErrScadenza.TabIndex = 665
        Me.lblErrScadenza.Text = "Data Scadenza mancante"
        Me.lblErrScadenza.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblErrScadenza.Visible = False
        '
        'lblErrLotto
        '
        Me.lblErrLotto.BackColor = System.Drawing.Color.Yellow
        Me.lblErrLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblErrLotto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblErrLotto.Location = New System.Drawing.Point(7, 77)
        Me.lblErrLotto.Name = "lblErrLotto"
        Me.lblErrLotto.Size = New System.Drawing.Size(190, 33)
        Me.lblErrLotto.TabIndex = 664
        Me.lblErrLotto.Text = "Num Seriale / Lotto Mancante"
        Me.lblErrLotto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblErrLotto.Visible = False
        '
        'lblDescrArticolo
        '
        Me.lblDescrArticolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblDescrArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblDescrArticolo.ForeColor = System.Drawing.Color.White
        Me.lblDescrArticolo.Location = New System.Drawing.Point(3, 3)
        Me.lblDescrArticolo.Name = "lblDescrArticolo"
        Me.lblDescrArticolo.Size = New System.Drawing.Size(553, 29)
        Me.lblDescrArticolo.TabIndex = 580
        Me.lblDescrArticolo.Text = "Descrizione Articolo"
        Me.lblDescrArticolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(463, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 15)
        Me.Label7.TabIndex = 680
        Me.Label7.Text = "FornitoreRif"
        Me.Label7.Visible = False
        '
        'txtFornitoreRif
        '
        Me.txtFornitoreRif.Location = New System.Drawing.Point(487, 129)
        Me.txtFornitoreRif.Name = "txtFornitoreRif"
        Me.txtFornitoreRif.Size = New System.Drawing.Size(49, 20)
        Me.txtFornitoreRif.TabIndex = 679
        Me.txtFornitoreRif.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(386, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 15)
        Me.Label8.TabIndex = 678
        Me.Label8.Text = "IDFornRif"
        Me.Label8.Visible = False
        '
        'txtIDFornitoreRif
        '
        Me.txtIDFornitoreRif.Location = New System.Drawing.Point(409, 129)
        Me.txtIDFornitoreRif.Name = "txtIDFornitoreRif"
        Me.txtIDFornitoreRif.Size = New System.Drawing.Size(49, 20)
        Me.txtIDFornitoreRif.TabIndex = 677
        Me.txtIDFornitoreRif.Visible = False
        '
        'lblmagazzino
        '
        Me.lblmagazzino.AutoSize = True
        Me.lblmagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblmagazzino.ForeColor = System.Drawing.Color.Black
        Me.lblmagazzino.Location = New System.Drawing.Point(7, 124)
        Me.lblmagazzino.Name = "lblmagazzino"
        Me.lblmagazzino.Size = New System.Drawing.Size(63, 13)
        Me.lblmagazzino.TabIndex = 667
        Me.lblmagazzino.Text = "Magazzino"
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagazzino.DisplayMember = "Magazzino"
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(7, 140)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(283, 21)
        Me.cmbMagazzino.TabIndex = 6
        Me.cmbMagazzino.ValueMember = "IDMagazzino"
        '
        'txtQtaOrigine
        '
        Me.txtQtaOrigine.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtQtaOrigine.Location = New System.Drawing.Point(305, 127)
        Me.txtQtaOrigine.Name = "txtQtaOrigine"
        Me.txtQtaOrigine.Size = New System.Drawing.Size(74, 22)
        Me.txtQtaOrigine.TabIndex = 666
        Me.txtQtaOrigine.Text = "1"
        Me.txtQtaOrigine.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtQtaOrigine.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(308, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 667
        Me.Label4.Text = "Qta Origine"
        Me.Label4.Visible = False
        '
        'txtGiacenzaLottoSeriale
        '
        Me.txtGiacenzaLottoSeriale.Location = New System.Drawing.Point(217, 102)
        Me.txtGiacenzaLottoSeriale.Name = "txtGiacenzaLottoSeriale"
        Me.txtGiacenzaLottoSeriale.Size = New System.Drawing.Size(74, 20)
        Me.txtGiacenzaLottoSeriale.TabIndex = 668
        Me.txtGiacenzaLottoSeriale.Visible = False
        '
        'txtFornitore
        '
        Me.txtFornitore.Location = New System.Drawing.Point(462, 129)
        Me.txtFornitore.Name = "txtFornitore"
        Me.txtFornitore.Size = New System.Drawing.Size(24, 20)
        Me.txtFornitore.TabIndex = 675
        Me.txtFornitore.Visible = False
        '
        'txtIDFornitore
        '
        Me.txtIDFornitore.Location = New System.Drawing.Point(384, 129)
        Me.txtIDFornitore.Name = "txtIDFornitore"
        Me.txtIDFornitore.Size = New System.Drawing.Size(24, 20)
        Me.txtIDFornitore.TabIndex = 673
        Me.txtIDFornitore.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(214, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 677
        Me.Label9.Text = "GiacenzaLotto"
        Me.Label9.Visible = False
        '
        'chkNonChiudereDopoIns
        '
        Me.chkNonChiudereDopoIns.AutoSize = True
        Me.chkNonChiudereDopoIns.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkNonChiudereDopoIns.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkNonChiudereDopoIns.ForeColor = System.Drawing.Color.White
        Me.chkNonChiudereDopoIns.Location = New System.Drawing.Point(180, 14)
        Me.chkNonChiudereDopoIns.Name = "chkNonChiudereDopoIns"
        Me.chkNonChiudereDopoIns.Size = New System.Drawing.Size(191, 17)
        Me.chkNonChiudereDopoIns.TabIndex = 679
        Me.chkNonChiudereDopoIns.Text = "Non chiudere dopo inserimento"
        Me.chkNonChiudereDopoIns.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel3.Controls.Add(Me.txtIDTipologiaArt)
        Me.Panel3.Controls.Add(Me.txtIDArticolo)
        Me.Panel3.Controls.Add(Me.btnAggiungiAlDoc)
        Me.Panel3.Controls.Add(Me.btnClose)
        Me.Panel3.Controls.Add(Me.chkNonChiudereDopoIns)
        Me.Panel3.Location = New System.Drawing.Point(3, 217)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(553, 44)
        Me.Panel3.TabIndex = 681
        '
        'txtIDTipologiaArt
        '
        Me.txtIDTipologiaArt.Location = New System.Drawing.Point(409, 4)
        Me.txtIDTipologiaArt.Name = "txtIDTipologiaArt"
        Me.txtIDTipologiaArt.Size = New System.Drawing.Size(24, 20)
        Me.txtIDTipologiaArt.TabIndex = 681
        Me.txtIDTipologiaArt.Visible = False
        '
        'txtIDArticolo
        '
        Me.txtIDArticolo.Location = New System.Drawing.Point(378, 4)
        Me.txtIDArticolo.Name = "txtIDArticolo"
        Me.txtIDArticolo.Size = New System.Drawing.Size(25, 20)
        Me.txtIDArticolo.TabIndex = 680
        Me.txtIDArticolo.Visible = False
        '
        'btnAggiungiAlDoc
        '
        Me.btnAggiungiAlDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAggiungiAlDoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiungiAlDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAggiungiAlDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiungiAlDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungiAlDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAggiungiAlDoc.ForeColor = System.Drawing.Color.Black
        Me.btnAggiungiAlDoc.Image = My.Resources.Resources.w10_add_32px
        Me.btnAggiungiAlDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAggiungiAlDoc.Location = New System.Drawing.Point(6, 4)
        Me.btnAggiungiAlDoc.Name = "btnAggiungiAlDoc"
        Me.btnAggiungiAlDoc.Size = New System.Drawing.Size(100, 36)
        Me.btnAggiungiAlDoc.TabIndex = 1
        Me.btnAggiungiAlDoc.Text = "Aggiungi"
        Me.btnAggiungiAlDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAggiungiAlDoc.UseVisualStyleBackColor = False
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
        Me.btnClose.Location = New System.Drawing.Point(446, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 36)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Esci"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnApriElencoSerialiLotti
        '
        Me.btnApriElencoSerialiLotti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriElencoSerialiLotti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnApriElencoSerialiLotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriElencoSerialiLotti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriElencoSerialiLotti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriElencoSerialiLotti.Image = My.Resources.Resources.w10_search_25px
        Me.btnApriElencoSerialiLotti.Location = New System.Drawing.Point(199, 50)
        Me.btnApriElencoSerialiLotti.Name = "btnApriElencoSerialiLotti"
        Me.btnApriElencoSerialiLotti.Size = New System.Drawing.Size(30, 30)
        Me.btnApriElencoSerialiLotti.TabIndex = 682
        Me.btnApriElencoSerialiLotti.TabStop = False
        Me.btnApriElencoSerialiLotti.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.dteDataScad)
        Me.Panel2.Controls.Add(Me.lblDataProduzione)
        Me.Panel2.Controls.Add(Me.txtLottoSeriale)
        Me.Panel2.Controls.Add(Me.dteDataProd)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtGiacenzaLottoSeriale)
        Me.Panel2.Controls.Add(Me.txtIDFornitoreRif)
        Me.Panel2.Controls.Add(Me.txtFornitoreRif)
        Me.Panel2.Controls.Add(Me.btnApriElencoSerialiLotti)
        Me.Panel2.Controls.Add(Me.txtFornitore)
        Me.Panel2.Controls.Add(Me.txtIDFornitore)
        Me.Panel2.Controls.Add(Me.lblErrLotto)
        Me.Panel2.Controls.Add(Me.txtDataProdLotto)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtDataScadenza)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txtQta)
        Me.Panel2.Controls.Add(Me.lblGiacenza)
        Me.Panel2.Controls.Add(Me.lblNumSerLotto)
        Me.Panel2.Controls.Add(Me.txtQtaOrigine)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.lblErrScadenza)
        Me.Panel2.Controls.Add(Me.lblDataScadenza)
        Me.Panel2.Controls.Add(Me.cmbMagazzino)
        Me.Panel2.Controls.Add(Me.lblmagazzino)
        Me.Panel2.Location = New System.Drawing.Point(3, 37)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(553, 177)
        Me.Panel2.TabIndex = 684
        '
        'Form_CaricaSerialiLotti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(559, 265)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblDescrArticolo)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_CaricaSerialiLotti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inserimento Num. Seriale / Lotto per l'articolo"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNumSerLotto As Label
    Friend WithEvents txtLottoSeriale As TextBox
    Friend WithEvents txtQta As TextBox
    Friend WithEvents dteDataScad As DateTimePicker
    Friend WithEvents txtDataScadenza As MaskedTextBox
    Friend WithEvents lblDataScadenza As Label
    Friend WithEvents lblmagazzino As Label
    Friend WithEvents cmbMagazzino As ComboBox
    Friend WithEvents lblDescrArticolo As Label
    Friend WithEvents lblErrScadenza As Label
    Friend WithEvents lblErrLotto As Label
    Friend WithEvents txtQtaOrigine As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lblGiacenza As Label
    Friend WithEvents txtGiacenzaLottoSeriale As TextBox
    Friend WithEvents txtFornitore As TextBox
    Friend WithEvents txtIDFornitore As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtFornitoreRif As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtIDFornitoreRif As TextBox
    Friend WithEvents lblDataProduzione As Label
    Friend WithEvents dteDataProd As DateTimePicker
    Friend WithEvents txtDataProdLotto As MaskedTextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents chkNonChiudereDopoIns As CheckBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btnAggiungiAlDoc As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents btnApriElencoSerialiLotti As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txtIDTipologiaArt As TextBox
    Friend WithEvents txtIDArticolo As TextBox
End Class
