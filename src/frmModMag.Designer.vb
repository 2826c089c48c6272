<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModMag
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnDescIVA = New System.Windows.Forms.Button()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.btnTipoConto = New System.Windows.Forms.Button()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.btnMagazzino = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodArt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dteDataOperazione = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPrzAcq4Dec = New System.Windows.Forms.TextBox()
        Me.txtQtà = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTipologia = New System.Windows.Forms.TextBox()
        Me.txtImporto = New System.Windows.Forms.TextBox()
        Me.cmbTipoConto = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtImportoIvato = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbCodiceIVA = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnVisDoc = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnDescIVA)
        Me.Panel1.Controls.Add(Me.cmbMagazzino)
        Me.Panel1.Controls.Add(Me.btnTipoConto)
        Me.Panel1.Controls.Add(Me.txtDescrizione)
        Me.Panel1.Controls.Add(Me.btnMagazzino)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtCodArt)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.dteDataOperazione)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtPrzAcq4Dec)
        Me.Panel1.Controls.Add(Me.txtQtà)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txtTipologia)
        Me.Panel1.Controls.Add(Me.txtImporto)
        Me.Panel1.Controls.Add(Me.cmbTipoConto)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.txtImportoIvato)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.cmbCodiceIVA)
        Me.Panel1.Location = New System.Drawing.Point(3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(678, 203)
        Me.Panel1.TabIndex = 694
        '
        'btnDescIVA
        '
        Me.btnDescIVA.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDescIVA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDescIVA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDescIVA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescIVA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDescIVA.Image = My.Resources.Resources.w10_search_25px
        Me.btnDescIVA.Location = New System.Drawing.Point(253, 92)
        Me.btnDescIVA.Name = "btnDescIVA"
        Me.btnDescIVA.Size = New System.Drawing.Size(30, 30)
        Me.btnDescIVA.TabIndex = 697
        Me.btnDescIVA.TabStop = False
        Me.btnDescIVA.UseVisualStyleBackColor = False
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagazzino.DisplayMember = "Magazzino"
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(28, 154)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(219, 21)
        Me.cmbMagazzino.TabIndex = 683
        Me.cmbMagazzino.ValueMember = "IDMagazzino"
        '
        'btnTipoConto
        '
        Me.btnTipoConto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnTipoConto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTipoConto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTipoConto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTipoConto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTipoConto.Image = My.Resources.Resources.w10_search_25px
        Me.btnTipoConto.Location = New System.Drawing.Point(620, 92)
        Me.btnTipoConto.Name = "btnTipoConto"
        Me.btnTipoConto.Size = New System.Drawing.Size(30, 30)
        Me.btnTipoConto.TabIndex = 696
        Me.btnTipoConto.TabStop = False
        Me.btnTipoConto.UseVisualStyleBackColor = False
        '
        'txtDescrizione
        '
        Me.txtDescrizione.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtDescrizione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDescrizione.Location = New System.Drawing.Point(295, 39)
        Me.txtDescrizione.MaxLength = 50
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.ReadOnly = True
        Me.txtDescrizione.Size = New System.Drawing.Size(356, 22)
        Me.txtDescrizione.TabIndex = 572
        '
        'btnMagazzino
        '
        Me.btnMagazzino.BackColor = System.Drawing.Color.GhostWhite
        Me.btnMagazzino.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMagazzino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMagazzino.Image = My.Resources.Resources.w10_search_25px
        Me.btnMagazzino.Location = New System.Drawing.Point(253, 149)
        Me.btnMagazzino.Name = "btnMagazzino"
        Me.btnMagazzino.Size = New System.Drawing.Size(30, 30)
        Me.btnMagazzino.TabIndex = 695
        Me.btnMagazzino.TabStop = False
        Me.btnMagazzino.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(295, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 13)
        Me.Label3.TabIndex = 573
        Me.Label3.Text = "Descrizione Articolo"
        '
        'txtCodArt
        '
        Me.txtCodArt.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCodArt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCodArt.Location = New System.Drawing.Point(161, 39)
        Me.txtCodArt.Name = "txtCodArt"
        Me.txtCodArt.ReadOnly = True
        Me.txtCodArt.Size = New System.Drawing.Size(122, 22)
        Me.txtCodArt.TabIndex = 574
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(161, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 575
        Me.Label1.Text = "Cod. Articolo"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label11.Location = New System.Drawing.Point(28, 137)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(139, 13)
        Me.Label11.TabIndex = 684
        Me.Label11.Text = "Magazzino di Riferimento"
        '
        'dteDataOperazione
        '
        Me.dteDataOperazione.Enabled = False
        Me.dteDataOperazione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.dteDataOperazione.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataOperazione.Location = New System.Drawing.Point(28, 39)
        Me.dteDataOperazione.Name = "dteDataOperazione"
        Me.dteDataOperazione.Size = New System.Drawing.Size(121, 22)
        Me.dteDataOperazione.TabIndex = 576
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(28, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 577
        Me.Label2.Text = "Data Operazione"
        '
        'txtPrzAcq4Dec
        '
        Me.txtPrzAcq4Dec.AcceptsReturn = True
        Me.txtPrzAcq4Dec.AcceptsTab = True
        Me.txtPrzAcq4Dec.BackColor = System.Drawing.SystemColors.Info
        Me.txtPrzAcq4Dec.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtPrzAcq4Dec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrzAcq4Dec.Location = New System.Drawing.Point(644, 3)
        Me.txtPrzAcq4Dec.Name = "txtPrzAcq4Dec"
        Me.txtPrzAcq4Dec.Size = New System.Drawing.Size(31, 22)
        Me.txtPrzAcq4Dec.TabIndex = 691
        Me.txtPrzAcq4Dec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPrzAcq4Dec.Visible = False
        '
        'txtQtà
        '
        Me.txtQtà.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtQtà.Location = New System.Drawing.Point(295, 153)
        Me.txtQtà.Name = "txtQtà"
        Me.txtQtà.Size = New System.Drawing.Size(87, 22)
        Me.txtQtà.TabIndex = 578
        Me.txtQtà.Text = "1"
        Me.txtQtà.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label16.Location = New System.Drawing.Point(312, 137)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 13)
        Me.Label16.TabIndex = 579
        Me.Label16.Text = "Quantità"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(560, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 690
        Me.Label5.Text = "Tipologia"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label17.Location = New System.Drawing.Point(404, 137)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(105, 13)
        Me.Label17.TabIndex = 673
        Me.Label17.Text = "Importo € (Iva escl.)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTipologia
        '
        Me.txtTipologia.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtTipologia.Location = New System.Drawing.Point(552, 96)
        Me.txtTipologia.Name = "txtTipologia"
        Me.txtTipologia.ReadOnly = True
        Me.txtTipologia.Size = New System.Drawing.Size(62, 22)
        Me.txtTipologia.TabIndex = 689
        Me.txtTipologia.TabStop = False
        '
        'txtImporto
        '
        Me.txtImporto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtImporto.Location = New System.Drawing.Point(404, 153)
        Me.txtImporto.Name = "txtImporto"
        Me.txtImporto.Size = New System.Drawing.Size(107, 22)
        Me.txtImporto.TabIndex = 671
        Me.txtImporto.Text = "0"
        Me.txtImporto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbTipoConto
        '
        Me.cmbTipoConto.BackColor = System.Drawing.Color.Lavender
        Me.cmbTipoConto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipoConto.DisplayMember = "Descrizione"
        Me.cmbTipoConto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoConto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbTipoConto.FormattingEnabled = True
        Me.cmbTipoConto.Location = New System.Drawing.Point(295, 97)
        Me.cmbTipoConto.Name = "cmbTipoConto"
        Me.cmbTipoConto.Size = New System.Drawing.Size(250, 21)
        Me.cmbTipoConto.TabIndex = 686
        Me.cmbTipoConto.ValueMember = "CodiceRegistro"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label12.Location = New System.Drawing.Point(527, 137)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 13)
        Me.Label12.TabIndex = 674
        Me.Label12.Text = "Importo Unit. € (Ivato)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label37.Location = New System.Drawing.Point(293, 77)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(226, 17)
        Me.Label37.TabIndex = 687
        Me.Label37.Text = "Contabilità - Tipo Conto"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtImportoIvato
        '
        Me.txtImportoIvato.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtImportoIvato.Location = New System.Drawing.Point(527, 153)
        Me.txtImportoIvato.Name = "txtImportoIvato"
        Me.txtImportoIvato.Size = New System.Drawing.Size(124, 22)
        Me.txtImportoIvato.TabIndex = 672
        Me.txtImportoIvato.Text = "0"
        Me.txtImportoIvato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label14.Location = New System.Drawing.Point(28, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 13)
        Me.Label14.TabIndex = 681
        Me.Label14.Text = "Aliq. IVA (%)"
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
        Me.cmbCodiceIVA.Location = New System.Drawing.Point(28, 97)
        Me.cmbCodiceIVA.Name = "cmbCodiceIVA"
        Me.cmbCodiceIVA.Size = New System.Drawing.Size(219, 21)
        Me.cmbCodiceIVA.TabIndex = 680
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnUpdate)
        Me.Panel2.Controls.Add(Me.btnVisDoc)
        Me.Panel2.Controls.Add(Me.btnAnnulla)
        Me.Panel2.Location = New System.Drawing.Point(3, 209)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(678, 51)
        Me.Panel2.TabIndex = 695
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.BackColor = System.Drawing.Color.GhostWhite
        Me.btnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.Color.Black
        Me.btnUpdate.Image = My.Resources.Resources.w10_viewallegato32
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.Location = New System.Drawing.Point(286, 3)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(127, 40)
        Me.btnUpdate.TabIndex = 751
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "Modifica" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Movimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'btnVisDoc
        '
        Me.btnVisDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVisDoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVisDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVisDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisDoc.ForeColor = System.Drawing.Color.Black
        Me.btnVisDoc.Image = My.Resources.Resources.w10_viewallegato32
        Me.btnVisDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVisDoc.Location = New System.Drawing.Point(413, 3)
        Me.btnVisDoc.Name = "btnVisDoc"
        Me.btnVisDoc.Size = New System.Drawing.Size(127, 40)
        Me.btnVisDoc.TabIndex = 750
        Me.btnVisDoc.TabStop = False
        Me.btnVisDoc.Text = "Visualizza" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Documento"
        Me.btnVisDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVisDoc.UseVisualStyleBackColor = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla.ForeColor = System.Drawing.Color.Black
        Me.btnAnnulla.Image = My.Resources.Resources.w10_export_32px
        Me.btnAnnulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnnulla.Location = New System.Drawing.Point(540, 3)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(127, 40)
        Me.btnAnnulla.TabIndex = 687
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'frmModMag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 261)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmModMag"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modifica movimento"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnDescIVA As System.Windows.Forms.Button
    Friend WithEvents cmbMagazzino As System.Windows.Forms.ComboBox
    Friend WithEvents btnTipoConto As System.Windows.Forms.Button
    Friend WithEvents txtDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents btnMagazzino As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodArt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dteDataOperazione As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPrzAcq4Dec As System.Windows.Forms.TextBox
    Friend WithEvents txtQtà As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTipologia As System.Windows.Forms.TextBox
    Friend WithEvents txtImporto As System.Windows.Forms.TextBox
    Friend WithEvents cmbTipoConto As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtImportoIvato As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbCodiceIVA As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnVisDoc As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
