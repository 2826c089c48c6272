Partial Class Form_Articoli
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modifcata in Progettazione Windows Form.  
    'Non modificare nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()

        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Me.panelPulsanti.Controls.Add(Me.txtPathFIleImmagine_Cover)
        Me.panelPulsanti.Controls.Add(Me.btnCreaBarcode)
        Me.panelPulsanti.Controls.Add(Me.btnChiudi)
        Me.panelPulsanti.Controls.Add(Me.btnRegArt)
        Me.panelPulsanti.Controls.Add(Me.btnCopiaInArchivi)
        Me.panelPulsanti.Controls.Add(Me.btnElimina)
        Me.panelPulsanti.Controls.Add(Me.MnuInseriscieDuplica)
        Me.panelPulsanti.Controls.Add(Me.btnNuovoArt)
        Me.panelPulsanti.Location = New System.Drawing.Point(5, 646)
        Me.panelPulsanti.Name = "panelPulsanti"
        Me.panelPulsanti.Size = New System.Drawing.Size(1181, 44)
        Me.panelPulsanti.TabIndex = 0
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BackColor = System.Drawing.Color.GhostWhite
        Me.btnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.Color.Black
        Me.btnHelp.Image = My.Resources.Resources.w10_user_manual_32px
        Me.btnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.Location = New System.Drawing.Point(4, 1)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(77, 40)
        Me.btnHelp.TabIndex = 999
        Me.btnHelp.Text = "Aiuto"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHelp.UseVisualStyleBackColor = False
        Me.btnHelp.Visible = False
        '
        'txtNomeFileImmagine_Cover
        '
        Me.txtNomeFileImmagine_Cover.AcceptsReturn = True
        Me.txtNomeFileImmagine_Cover.AcceptsTab = True
        Me.txtNomeFileImmagine_Cover.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeFileImmagine_Cover.Location = New System.Drawing.Point(116, 18)
        Me.txtNomeFileImmagine_Cover.Name = "txtNomeFileImmagine_Cover"
        Me.txtNomeFileImmagine_Cover.ReadOnly = True
        Me.txtNomeFileImmagine_Cover.Size = New System.Drawing.Size(36, 21)
        Me.txtNomeFileImmagine_Cover.TabIndex = 999
        Me.txtNomeFileImmagine_Cover.Visible = False
        '
        'txtPathFIleImmagine_Cover
        '
        Me.txtPathFIleImmagine_Cover.AcceptsReturn = True
        Me.txtPathFIleImmagine_Cover.AcceptsTab = True
        Me.txtPathFIleImmagine_Cover.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathFIleImmagine_Cover.Location = New System.Drawing.Point(116, -4)
        Me.txtPathFIleImmagine_Cover.Name = "txtPathFIleImmagine_Cover"
        Me.txtPathFIleImmagine_Cover.ReadOnly = True
        Me.txtPathFIleImmagine_Cover.Size = New System.Drawing.Size(36, 21)
        Me.txtPathFIleImmagine_Cover.TabIndex = 999
        Me.txtPathFIleImmagine_Cover.Visible = False
        '
        'btnCreaBarcode
        '
        Me.btnCreaBarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCreaBarcode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCreaBarcode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCreaBarcode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreaBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreaBarcode.ForeColor = System.Drawing.Color.Black
        Me.btnCreaBarcode.Image = My.Resources.Resources.w10_barcode_32px
        Me.btnCreaBarcode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreaBarcode.Location = New System.Drawing.Point(813, 1)
        Me.btnCreaBarcode.Name = "btnCreaBarcode"
        Me.btnCreaBarcode.Size = New System.Drawing.Size(110, 40)
        Me.btnCreaBarcode.TabIndex = 4
        Me.btnCreaBarcode.Text = "Crea " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Barcode"
        Me.btnCreaBarcode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCreaBarcode.UseVisualStyleBackColor = False
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiudi.ForeColor = System.Drawing.Color.Black
        Me.btnChiudi.Image = My.Resources.Resources.win10_exit_32px
        Me.btnChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChiudi.Location = New System.Drawing.Point(1033, 1)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 40)
        Me.btnChiudi.TabIndex = 6
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'btnRegArt
        '
        Me.btnRegArt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRegArt.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRegArt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRegArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRegArt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegArt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegArt.ForeColor = System.Drawing.Color.Black
        Me.btnRegArt.Image = My.Resources.Resources.w10_save_close_32px
        Me.btnRegArt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRegArt.Location = New System.Drawing.Point(483, 1)
        Me.btnRegArt.Name = "btnRegArt"
        Me.btnRegArt.Size = New System.Drawing.Size(110, 40)
        Me.btnRegArt.TabIndex = 1
        Me.btnRegArt.Text = "Salva"
        Me.btnRegArt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRegArt.UseVisualStyleBackColor = False
        '
        'btnCopiaInArchivi
        '
        Me.btnCopiaInArchivi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCopiaInArchivi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopiaInArchivi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCopiaInArchivi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopiaInArchivi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopiaInArchivi.ForeColor = System.Drawing.Color.Black
        Me.btnCopiaInArchivi.Image = My.Resources.Resources.w10_database_daily_export_32px
        Me.btnCopiaInArchivi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopiaInArchivi.Location = New System.Drawing.Point(923, 1)
        Me.btnCopiaInArchivi.Name = "btnCopiaInArchivi"
        Me.btnCopiaInArchivi.Size = New System.Drawing.Size(110, 40)
        Me.btnCopiaInArchivi.TabIndex = 5
        Me.btnCopiaInArchivi.Text = "Copia in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Archivi"
        Me.btnCopiaInArchivi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCopiaInArchivi.UseVisualStyleBackColor = False
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnElimina.ForeColor = System.Drawing.Color.Black
        Me.btnElimina.Image = My.Resources.Resources.w10_trash_32px
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnElimina.Location = New System.Drawing.Point(703, 1)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(110, 40)
        Me.btnElimina.TabIndex = 3
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnElimina.UseVisualStyleBackColor = False
        '
        'MnuInseriscieDuplica
        '
        Me.MnuInseriscieDuplica.BackColor = System.Drawing.Color.GhostWhite
        Me.MnuInseriscieDuplica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MnuInseriscieDuplica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MnuInseriscieDuplica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuInseriscieDuplica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MnuInseriscieDuplica.ForeColor = System.Drawing.Color.Black
        Me.MnuInseriscieDuplica.Image = My.Resources.Resources.w10_duplicate_32px
        Me.MnuInseriscieDuplica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MnuInseriscieDuplica.Location = New System.Drawing.Point(593, 1)
        Me.MnuInseriscieDuplica.Name = "MnuInseriscieDuplica"
        Me.MnuInseriscieDuplica.Size = New System.Drawing.Size(110, 40)
        Me.MnuInseriscieDuplica.TabIndex = 2
        Me.MnuInseriscieDuplica.Text = "Inserisci " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e Duplica"
        Me.MnuInseriscieDuplica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MnuInseriscieDuplica.UseVisualStyleBackColor = False
        '
        'btnNuovoArt
        '
        Me.btnNuovoArt.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovoArt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNuovoArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovoArt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovoArt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovoArt.ForeColor = System.Drawing.Color.Black
        Me.btnNuovoArt.Image = My.Resources.Resources.w10_add_32px
        Me.btnNuovoArt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovoArt.Location = New System.Drawing.Point(373, 1)
        Me.btnNuovoArt.Name = "btnNuovoArt"
        Me.btnNuovoArt.Size = New System.Drawing.Size(110, 40)
        Me.btnNuovoArt.TabIndex = 0
        Me.btnNuovoArt.Text = "Nuovo"
        Me.btnNuovoArt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovoArt.UseVisualStyleBackColor = False
        '
        'txtRiordino
        '
        Me.txtRiordino.AcceptsReturn = True
        Me.txtRiordino.AcceptsTab = True
        Me.txtRiordino.BackColor = System.Drawing.SystemColors.Window
        Me.txtRiordino.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtRiordino.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRiordino.Location = New System.Drawing.Point(135, 24)
        Me.txtRiordino.Name = "txtRiordino"
        Me.txtRiordino.Size = New System.Drawing.Size(115, 27)
        Me.txtRiordino.TabIndex = 1000
        Me.txtRiordino.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Categoria"
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "Categoria"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 90
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "CodiceArticolo"
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.HeaderText = "CodiceArticolo"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Categoria"
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.NullValue = "0"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn3.HeaderText = "Categoria"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 165
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Descrizione"
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn4.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Sconto2"
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn5.HeaderText = "Sc.2% "
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Sconto3"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn7.HeaderText = "Sc.3% "
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "PrzAcqScontato"
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.NullValue = "0"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn8.HeaderText = "Prz Acquisto Scontato "
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 165
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn9.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        Me.DataGridViewTextBoxColumn9.Width = 30
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "IDArticolo"
        Me.DataGridViewTextBoxColumn10.HeaderText = "IDArticolo"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        Me.DataGridViewTextBoxColumn10.Width = 80
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Barcode"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Codice a barre"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "NPezzi"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = "0"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn12.HeaderText = "N.Pezzi per conf."
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.Width = 80
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "IDMovArticoli"
        Me.DataGridViewTextBoxColumn13.HeaderText = "IDMovArticoli"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "IDArticolo"
        Me.DataGridViewTextBoxColumn14.HeaderText = "IDArticolo"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "IDcategorie"
        Me.DataGridViewTextBoxColumn15.HeaderText = "IDcategorie"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "DataOperazione"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Data Operazione"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 80
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Categoria"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Categoria"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "RagSociale_DescNominativo"
        Me.DataGridViewTextBoxColumn18.HeaderText = "Fornitore"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Width = 200
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "Sconto1"
        DataGridViewCellStyle9.Format = "N1"
        DataGridViewCellStyle9.NullValue = "0"
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn19.HeaderText = "% Sc. 1 Ricevuto"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 60
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "Sconto2"
        DataGridViewCellStyle10.Format = "N1"
        DataGridViewCellStyle10.NullValue = "0"
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn20.HeaderText = "% Sc. 2 Ricevuto"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Width = 60
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "Sconto3"
        DataGridViewCellStyle11.Format = "N1"
        DataGridViewCellStyle11.NullValue = "0"
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn21.HeaderText = "% Sc. 3 Ricevuto"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Width = 60
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "PrzAcqScontato"
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0"
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn22.HeaderText = "Prz Acq. Scontato (Iva.escl.)"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "Caricato"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn23.HeaderText = "Qtà Acquistata"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "Scaricato"
        Me.DataGridViewTextBoxColumn24.HeaderText = "Scaricato"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Visible = False
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "IDMagazzino"
        Me.DataGridViewTextBoxColumn25.HeaderText = "IDMagazzino"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Visible = False
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn26.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Visible = False
        Me.DataGridViewTextBoxColumn26.Width = 40
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "Descrizione"
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.GhostWhite
        Me.DataGridViewTextBoxColumn27.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn27.HeaderText = "Nome Listino"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "IDArticolo"
        Me.DataGridViewTextBoxColumn28.HeaderText = "IDArticolo"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.Visible = False
        Me.DataGridViewTextBoxColumn28.Width = 60
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "Prezzo"
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.InactiveBorder
        DataGridViewCellStyle15.Format = "N4"
        DataGridViewCellStyle15.NullValue = "0.0000"
        Me.DataGridViewTextBoxColumn29.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn29.HeaderText = "Prezzo"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn29.Visible = False
        Me.DataGridViewTextBoxColumn29.Width = 60
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "Prezzo"
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0.00"
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridViewTextBoxColumn30.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn30.HeaderText = "Prz. Iva Esclusa"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn30.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "PrezzoIvato"
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = "0.00"
        Me.DataGridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn31.HeaderText = "Prz. Iva Inclusa"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "percRicarico"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = "0"
        Me.DataGridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn32.HeaderText = "% Ricarico"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn32.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.DataPropertyName = "ImportoFisso"
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = "0"
        Me.DataGridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn33.HeaderText = "Ric. Importo Fisso Iva Escl."
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn33.Visible = False
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.DataPropertyName = "sconto1"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle20.Format = "N0"
        DataGridViewCellStyle20.NullValue = "0"
        Me.DataGridViewTextBoxColumn34.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn34.HeaderText = "% Sconto"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn34.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn34.Visible = False
        Me.DataGridViewTextBoxColumn34.Width = 60
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.DataPropertyName = "sconto2"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle21.Format = "N1"
        DataGridViewCellStyle21.NullValue = "0"
        Me.DataGridViewTextBoxColumn35.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn35.HeaderText = "sc.2"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn35.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn35.Visible = False
        Me.DataGridViewTextBoxColumn35.Width = 50
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.DataPropertyName = "sconto3"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle22.Format = "N1"
        DataGridViewCellStyle22.NullValue = "0"
        Me.DataGridViewTextBoxColumn36.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn36.HeaderText = "sc.3"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        Me.DataGridViewTextBoxColumn36.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn36.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn36.Visible = False
        Me.DataGridViewTextBoxColumn36.Width = 50
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.DataPropertyName = "IDPrzBase"
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.GhostWhite
        Me.DataGridViewTextBoxColumn37.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn37.HeaderText = "ID Prz Base"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        Me.DataGridViewTextBoxColumn37.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn37.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn37.Visible = False
        Me.DataGridViewTextBoxColumn37.Width = 50
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.DataPropertyName = "IDListino"
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.GhostWhite
        Me.DataGridViewTextBoxColumn38.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn38.HeaderText = "IDListino"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        Me.DataGridViewTextBoxColumn38.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn38.Visible = False
        Me.DataGridViewTextBoxColumn38.Width = 50
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.DataPropertyName = "IDCodiceIva"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn39.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn39.HeaderText = "ID CodIva"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.Visible = False
        Me.DataGridViewTextBoxColumn39.Width = 65
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.DataPropertyName = "IDMovArticoli"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn40.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn40.HeaderText = "IDMovArticoli"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.Visible = False
        Me.DataGridViewTextBoxColumn40.Width = 65
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.DataPropertyName = "IDArticolo"
        Me.DataGridViewTextBoxColumn41.HeaderText = "IDArticolo"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        Me.DataGridViewTextBoxColumn41.Visible = False
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.DataPropertyName = "DataOperazione"
        DataGridViewCellStyle27.Format = "d"
        DataGridViewCellStyle27.NullValue = Nothing
        Me.DataGridViewTextBoxColumn42.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn42.HeaderText = "Data Operazione"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        Me.DataGridViewTextBoxColumn42.Visible = False
        Me.DataGridViewTextBoxColumn42.Width = 80
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.DataPropertyName = "IDcategorie"
        DataGridViewCellStyle28.Format = "d"
        DataGridViewCellStyle28.NullValue = Nothing
        Me.DataGridViewTextBoxColumn43.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn43.HeaderText = "IDcategorie"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        Me.DataGridViewTextBoxColumn43.Visible = False
        Me.DataGridViewTextBoxColumn43.Width = 80
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.DataPropertyName = "CodiceArticolo"
        Me.DataGridViewTextBoxColumn44.HeaderText = "Cod.Articolo"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        Me.DataGridViewTextBoxColumn44.Visible = False
        Me.DataGridViewTextBoxColumn44.Width = 80
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.DataPropertyName = "categoria"
        Me.DataGridViewTextBoxColumn45.HeaderText = "Categoria"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        Me.DataGridViewTextBoxColumn45.Visible = False
        Me.DataGridViewTextBoxColumn45.Width = 150
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.DataPropertyName = "Scaricato"
        DataGridViewCellStyle29.Format = "N2"
        DataGridViewCellStyle29.NullValue = "0"
        Me.DataGridViewTextBoxColumn46.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn46.HeaderText = "Qtà Venduta"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        Me.DataGridViewTextBoxColumn46.Width = 70
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.DataPropertyName = "Caricato"
        DataGridViewCellStyle30.Format = "N2"
        DataGridViewCellStyle30.NullValue = "0"
        Me.DataGridViewTextBoxColumn47.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn47.HeaderText = "Qta Acquistata"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        Me.DataGridViewTextBoxColumn47.Visible = False
        Me.DataGridViewTextBoxColumn47.Width = 70
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.DataPropertyName = "IDAnagrafica"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "N2"
        DataGridViewCellStyle31.NullValue = "0"
        Me.DataGridViewTextBoxColumn48.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewTextBoxColumn48.HeaderText = "IDAnagrafica"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.ReadOnly = True
        Me.DataGridViewTextBoxColumn48.Visible = False
        Me.DataGridViewTextBoxColumn48.Width = 70
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.DataPropertyName = "PrezzoUnitario"
        DataGridViewCellStyle32.Format = "N2"
        DataGridViewCellStyle32.NullValue = "0"
        Me.DataGridViewTextBoxColumn49.DefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridViewTextBoxColumn49.HeaderText = "Prezzo Vendita (iva escl.)"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.ReadOnly = True
        Me.DataGridViewTextBoxColumn49.Visible = False
        Me.DataGridViewTextBoxColumn49.Width = 110
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.DataPropertyName = "PrzAcqScontato"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn50.DefaultCellStyle = DataGridViewCellStyle33
        Me.DataGridViewTextBoxColumn50.HeaderText = "Prezzo Acquisto (iva escl.)"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.ReadOnly = True
        Me.DataGridViewTextBoxColumn50.Visible = False
        Me.DataGridViewTextBoxColumn50.Width = 110
        '
        'DataGridViewTextBoxColumn51
        '
        Me.DataGridViewTextBoxColumn51.DataPropertyName = "IDRegistro"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn51.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridViewTextBoxColumn51.HeaderText = "IDRegistro"
        Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        Me.DataGridViewTextBoxColumn51.ReadOnly = True
        Me.DataGridViewTextBoxColumn51.Visible = False
        Me.DataGridViewTextBoxColumn51.Width = 110
        '
        'DataGridViewTextBoxColumn52
        '
        Me.DataGridViewTextBoxColumn52.DataPropertyName = "AliqIva"
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.NullValue = "0"
        Me.DataGridViewTextBoxColumn52.DefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridViewTextBoxColumn52.HeaderText = "Aliq.Iva"
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        Me.DataGridViewTextBoxColumn52.ReadOnly = True
        Me.DataGridViewTextBoxColumn52.Visible = False
        Me.DataGridViewTextBoxColumn52.Width = 60
        '
        'DataGridViewTextBoxColumn53
        '
        Me.DataGridViewTextBoxColumn53.DataPropertyName = "RagSociale_DescNominativo"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle36.Format = "N2"
        DataGridViewCellStyle36.NullValue = "0"
        Me.DataGridViewTextBoxColumn53.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn53.HeaderText = "Rag.Sociale/Nominativo"
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        Me.DataGridViewTextBoxColumn53.ReadOnly = True
        Me.DataGridViewTextBoxColumn53.Width = 200
        '
        'DataGridViewTextBoxColumn54
        '
        Me.DataGridViewTextBoxColumn54.DataPropertyName = "Causale"
        Me.DataGridViewTextBoxColumn54.HeaderText = "Causale"
        Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        Me.DataGridViewTextBoxColumn54.ReadOnly = True
        Me.DataGridViewTextBoxColumn54.Visible = False
        Me.DataGridViewTextBoxColumn54.Width = 200
        '
        'DataGridViewTextBoxColumn55
        '
        Me.DataGridViewTextBoxColumn55.DataPropertyName = "AnnoDocumento"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle37.Format = "N2"
        DataGridViewCellStyle37.NullValue = "0"
        Me.DataGridViewTextBoxColumn55.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn55.HeaderText = "Anno"
        Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        Me.DataGridViewTextBoxColumn55.ReadOnly = True
        Me.DataGridViewTextBoxColumn55.Visible = False
        Me.DataGridViewTextBoxColumn55.Width = 60
        '
        'DataGridViewTextBoxColumn56
        '
        Me.DataGridViewTextBoxColumn56.DataPropertyName = "IDDocumento"
        DataGridViewCellStyle38.Format = "N0"
        DataGridViewCellStyle38.NullValue = "0"
        Me.DataGridViewTextBoxColumn56.DefaultCellStyle = DataGridViewCellStyle38
        Me.DataGridViewTextBoxColumn56.HeaderText = "IDDocumento"
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        Me.DataGridViewTextBoxColumn56.ReadOnly = True
        Me.DataGridViewTextBoxColumn56.Visible = False
        Me.DataGridViewTextBoxColumn56.Width = 200
        '
        'DataGridViewTextBoxColumn57
        '
        Me.DataGridViewTextBoxColumn57.DataPropertyName = "IDTipoDoc"
        DataGridViewCellStyle39.Format = "N0"
        DataGridViewCellStyle39.NullValue = "0"
        Me.DataGridViewTextBoxColumn57.DefaultCellStyle = DataGridViewCellStyle39
        Me.DataGridViewTextBoxColumn57.HeaderText = "IDTipoDoc"
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        Me.DataGridViewTextBoxColumn57.ReadOnly = True
        Me.DataGridViewTextBoxColumn57.Visible = False
        Me.DataGridViewTextBoxColumn57.Width = 200
        '
        'DataGridViewTextBoxColumn58
        '
        Me.DataGridViewTextBoxColumn58.DataPropertyName = "IDMagazzino"
        Me.DataGridViewTextBoxColumn58.HeaderText = "IDMagazzino"
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        Me.DataGridViewTextBoxColumn58.ReadOnly = True
        Me.DataGridViewTextBoxColumn58.Visible = False
        Me.DataGridViewTextBoxColumn58.Width = 200
        '
        'DataGridViewTextBoxColumn59
        '
        Me.DataGridViewTextBoxColumn59.DataPropertyName = "IDArtAssemblato"
        DataGridViewCellStyle40.Format = "N0"
        DataGridViewCellStyle40.NullValue = "0"
        Me.DataGridViewTextBoxColumn59.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn59.HeaderText = "IDArtAssemblato"
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        Me.DataGridViewTextBoxColumn59.ReadOnly = True
        Me.DataGridViewTextBoxColumn59.Visible = False
        Me.DataGridViewTextBoxColumn59.Width = 150
        '
        'DataGridViewTextBoxColumn60
        '
        Me.DataGridViewTextBoxColumn60.DataPropertyName = "IDUtente"
        DataGridViewCellStyle41.Format = "N0"
        DataGridViewCellStyle41.NullValue = "0"
        Me.DataGridViewTextBoxColumn60.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewTextBoxColumn60.HeaderText = "IDUtente"
        Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        Me.DataGridViewTextBoxColumn60.ReadOnly = True
        Me.DataGridViewTextBoxColumn60.Visible = False
        '
        'DataGridViewTextBoxColumn61
        '
        Me.DataGridViewTextBoxColumn61.DataPropertyName = "IDAliqIva"
        DataGridViewCellStyle42.Format = "N0"
        DataGridViewCellStyle42.NullValue = "0"
        Me.DataGridViewTextBoxColumn61.DefaultCellStyle = DataGridViewCellStyle42
        Me.DataGridViewTextBoxColumn61.HeaderText = "IDAliqIva"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        Me.DataGridViewTextBoxColumn61.ReadOnly = True
        Me.DataGridViewTextBoxColumn61.Visible = False
        '
        'DataGridViewTextBoxColumn62
        '
        Me.DataGridViewTextBoxColumn62.DataPropertyName = "IDAliqIva"
        DataGridViewCellStyle43.Format = "N1"
        DataGridViewCellStyle43.NullValue = "0"
        Me.DataGridViewTextBoxColumn62.DefaultCellStyle = DataGridViewCellStyle43
        Me.DataGridViewTextBoxColumn62.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        Me.DataGridViewTextBoxColumn62.ReadOnly = True
        Me.DataGridViewTextBoxColumn62.Visible = False
        Me.DataGridViewTextBoxColumn62.Width = 40
        '
        'DataGridViewTextBoxColumn63
        '
        Me.DataGridViewTextBoxColumn63.DataPropertyName = "IDUtente"
        DataGridViewCellStyle44.Format = "N1"
        DataGridViewCellStyle44.NullValue = "0"
        Me.DataGridViewTextBoxColumn63.DefaultCellStyle = DataGridViewCellStyle44
        Me.DataGridViewTextBoxColumn63.HeaderText = "IDArticolo"
        Me.DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        Me.DataGridViewTextBoxColumn63.ReadOnly = True
        Me.DataGridViewTextBoxColumn63.Visible = False
        Me.DataGridViewTextBoxColumn63.Width = 40
        '
        'DataGridViewTextBoxColumn64
        '
        Me.DataGridViewTextBoxColumn64.DataPropertyName = "IDAliqIva"
        Me.DataGridViewTextBoxColumn64.HeaderText = "IDArtProd"
        Me.DataGridViewTextBoxColumn64.Name = "DataGridViewTextBoxColumn64"
        Me.DataGridViewTextBoxColumn64.ReadOnly = True
        Me.DataGridViewTextBoxColumn64.Visible = False
        '
        'DataGridViewTextBoxColumn65
        '
        Me.DataGridViewTextBoxColumn65.DataPropertyName = "IDAliqIva"
        DataGridViewCellStyle45.Format = "N1"
        DataGridViewCellStyle45.NullValue = "0"
        Me.DataGridViewTextBoxColumn65.DefaultCellStyle = DataGridViewCellStyle45
        Me.DataGridViewTextBoxColumn65.HeaderText = "CodArticolo"
        Me.DataGridViewTextBoxColumn65.Name = "DataGridViewTextBoxColumn65"
        Me.DataGridViewTextBoxColumn65.ReadOnly = True
        Me.DataGridViewTextBoxColumn65.Visible = False
        Me.DataGridViewTextBoxColumn65.Width = 80
        '
        'DataGridViewTextBoxColumn66
        '
        Me.DataGridViewTextBoxColumn66.DataPropertyName = "IDAliqIva"
        DataGridViewCellStyle46.Format = "N1"
        DataGridViewCellStyle46.NullValue = "0"
        Me.DataGridViewTextBoxColumn66.DefaultCellStyle = DataGridViewCellStyle46
        Me.DataGridViewTextBoxColumn66.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn66.Name = "DataGridViewTextBoxColumn66"
        Me.DataGridViewTextBoxColumn66.ReadOnly = True
        Me.DataGridViewTextBoxColumn66.Visible = False
        Me.DataGridViewTextBoxColumn66.Width = 300
        '
        'DataGridViewTextBoxColumn67
        '
        DataGridViewCellStyle47.Format = "N2"
        DataGridViewCellStyle47.NullValue = "0"
        Me.DataGridViewTextBoxColumn67.DefaultCellStyle = DataGridViewCellStyle47
        Me.DataGridViewTextBoxColumn67.HeaderText = "Qtà  per prod,"
        Me.DataGridViewTextBoxColumn67.Name = "DataGridViewTextBoxColumn67"
        Me.DataGridViewTextBoxColumn67.ReadOnly = True
        Me.DataGridViewTextBoxColumn67.Visible = False
        Me.DataGridViewTextBoxColumn67.Width = 300
        '
        'DataGridViewTextBoxColumn68
        '
        DataGridViewCellStyle48.Format = "N3"
        DataGridViewCellStyle48.NullValue = "0"
        Me.DataGridViewTextBoxColumn68.DefaultCellStyle = DataGridViewCellStyle48
        Me.DataGridViewTextBoxColumn68.HeaderText = "Prz. Iva escl."
        Me.DataGridViewTextBoxColumn68.Name = "DataGridViewTextBoxColumn68"
        Me.DataGridViewTextBoxColumn68.ReadOnly = True
        Me.DataGridViewTextBoxColumn68.Visible = False
        Me.DataGridViewTextBoxColumn68.Width = 80
        '
        'DataGridViewTextBoxColumn69
        '
        DataGridViewCellStyle49.Format = "N3"
        DataGridViewCellStyle49.NullValue = "0"
        Me.DataGridViewTextBoxColumn69.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewTextBoxColumn69.HeaderText = "Prz. Ivato"
        Me.DataGridViewTextBoxColumn69.Name = "DataGridViewTextBoxColumn69"
        Me.DataGridViewTextBoxColumn69.ReadOnly = True
        Me.DataGridViewTextBoxColumn69.Visible = False
        Me.DataGridViewTextBoxColumn69.Width = 110
        '
        'DataGridViewTextBoxColumn70
        '
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle50.Format = "N3"
        DataGridViewCellStyle50.NullValue = "0"
        Me.DataGridViewTextBoxColumn70.DefaultCellStyle = DataGridViewCellStyle50
        Me.DataGridViewTextBoxColumn70.HeaderText = "IDCodiceIva"
        Me.DataGridViewTextBoxColumn70.Name = "DataGridViewTextBoxColumn70"
        Me.DataGridViewTextBoxColumn70.ReadOnly = True
        Me.DataGridViewTextBoxColumn70.Visible = False
        Me.DataGridViewTextBoxColumn70.Width = 110
        '
        'DataGridViewTextBoxColumn71
        '
        DataGridViewCellStyle51.NullValue = "0"
        Me.DataGridViewTextBoxColumn71.DefaultCellStyle = DataGridViewCellStyle51
        Me.DataGridViewTextBoxColumn71.HeaderText = "IDTipoConto"
        Me.DataGridViewTextBoxColumn71.Name = "DataGridViewTextBoxColumn71"
        Me.DataGridViewTextBoxColumn71.ReadOnly = True
        Me.DataGridViewTextBoxColumn71.Visible = False
        Me.DataGridViewTextBoxColumn71.Width = 300
        '
        'DataGridViewTextBoxColumn72
        '
        DataGridViewCellStyle52.Format = "N1"
        DataGridViewCellStyle52.NullValue = "0"
        Me.DataGridViewTextBoxColumn72.DefaultCellStyle = DataGridViewCellStyle52
        Me.DataGridViewTextBoxColumn72.HeaderText = "Qta Disp."
        Me.DataGridViewTextBoxColumn72.Name = "DataGridViewTextBoxColumn72"
        Me.DataGridViewTextBoxColumn72.ReadOnly = True
        Me.DataGridViewTextBoxColumn72.Visible = False
        Me.DataGridViewTextBoxColumn72.Width = 60
        '
        'DataGridViewTextBoxColumn73
        '
        DataGridViewCellStyle53.Format = "N1"
        DataGridViewCellStyle53.NullValue = "0"
        Me.DataGridViewTextBoxColumn73.DefaultCellStyle = DataGridViewCellStyle53
        Me.DataGridViewTextBoxColumn73.HeaderText = "Qtà da Ordinare"
        Me.DataGridViewTextBoxColumn73.Name = "DataGridViewTextBoxColumn73"
        Me.DataGridViewTextBoxColumn73.ReadOnly = True
        Me.DataGridViewTextBoxColumn73.Visible = False
        Me.DataGridViewTextBoxColumn73.Width = 60
        '
        'DataGridViewTextBoxColumn74
        '
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle54.Format = "N1"
        DataGridViewCellStyle54.NullValue = "0"
        Me.DataGridViewTextBoxColumn74.DefaultCellStyle = DataGridViewCellStyle54
        Me.DataGridViewTextBoxColumn74.HeaderText = "IDCategoria"
        Me.DataGridViewTextBoxColumn74.Name = "DataGridViewTextBoxColumn74"
        Me.DataGridViewTextBoxColumn74.ReadOnly = True
        Me.DataGridViewTextBoxColumn74.Visible = False
        Me.DataGridViewTextBoxColumn74.Width = 60
        '
        'DataGridViewTextBoxColumn75
        '
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle55.Format = "N1"
        DataGridViewCellStyle55.NullValue = "0"
        Me.DataGridViewTextBoxColumn75.DefaultCellStyle = DataGridViewCellStyle55
        Me.DataGridViewTextBoxColumn75.HeaderText = "IDTipologia"
        Me.DataGridViewTextBoxColumn75.Name = "DataGridViewTextBoxColumn75"
        Me.DataGridViewTextBoxColumn75.ReadOnly = True
        Me.DataGridViewTextBoxColumn75.Visible = False
        Me.DataGridViewTextBoxColumn75.Width = 60
        '
        'DataGridViewTextBoxColumn76
        '
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle56.Format = "N1"
        DataGridViewCellStyle56.NullValue = "0"
        Me.DataGridViewTextBoxColumn76.DefaultCellStyle = DataGridViewCellStyle56
        Me.DataGridViewTextBoxColumn76.HeaderText = "Fornitore"
        Me.DataGridViewTextBoxColumn76.Name = "DataGridViewTextBoxColumn76"
        Me.DataGridViewTextBoxColumn76.ReadOnly = True
        Me.DataGridViewTextBoxColumn76.Visible = False
        Me.DataGridViewTextBoxColumn76.Width = 140
        '
        'DataGridViewTextBoxColumn77
        '
        Me.DataGridViewTextBoxColumn77.DataPropertyName = "IDArticolo"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle57.Format = "N1"
        DataGridViewCellStyle57.NullValue = "0"
        Me.DataGridViewTextBoxColumn77.DefaultCellStyle = DataGridViewCellStyle57
        Me.DataGridViewTextBoxColumn77.HeaderText = "IDArticolo"
        Me.DataGridViewTextBoxColumn77.Name = "DataGridViewTextBoxColumn77"
        Me.DataGridViewTextBoxColumn77.ReadOnly = True
        Me.DataGridViewTextBoxColumn77.Visible = False
        Me.DataGridViewTextBoxColumn77.Width = 140
        '
        'DataGridViewTextBoxColumn78
        '
        Me.DataGridViewTextBoxColumn78.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn78.DataPropertyName = "SerialeLotto"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle58.Format = "N1"
        DataGridViewCellStyle58.NullValue = "0"
        Me.DataGridViewTextBoxColumn78.DefaultCellStyle = DataGridViewCellStyle58
        Me.DataGridViewTextBoxColumn78.HeaderText = "Lotto"
        Me.DataGridViewTextBoxColumn78.Name = "DataGridViewTextBoxColumn78"
        Me.DataGridViewTextBoxColumn78.ReadOnly = True
        Me.DataGridViewTextBoxColumn78.Visible = False
        '
        'DataGridViewTextBoxColumn79
        '
        Me.DataGridViewTextBoxColumn79.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn79.DataPropertyName = "UM"
        Me.DataGridViewTextBoxColumn79.HeaderText = "UM"
        Me.DataGridViewTextBoxColumn79.Name = "DataGridViewTextBoxColumn79"
        Me.DataGridViewTextBoxColumn79.ReadOnly = True
        Me.DataGridViewTextBoxColumn79.Visible = False
        '
        'DataGridViewTextBoxColumn80
        '
        Me.DataGridViewTextBoxColumn80.DataPropertyName = "Giacenza"
        DataGridViewCellStyle59.Format = "N1"
        DataGridViewCellStyle59.NullValue = "0"
        Me.DataGridViewTextBoxColumn80.DefaultCellStyle = DataGridViewCellStyle59
        Me.DataGridViewTextBoxColumn80.HeaderText = "Giacenza"
        Me.DataGridViewTextBoxColumn80.Name = "DataGridViewTextBoxColumn80"
        Me.DataGridViewTextBoxColumn80.ReadOnly = True
        Me.DataGridViewTextBoxColumn80.Visible = False
        Me.DataGridViewTextBoxColumn80.Width = 60
        '
        'DataGridViewTextBoxColumn81
        '
        Me.DataGridViewTextBoxColumn81.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn81.DataPropertyName = "Scadenza"
        DataGridViewCellStyle60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle60.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle60.Format = "d"
        DataGridViewCellStyle60.NullValue = Nothing
        DataGridViewCellStyle60.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle60.SelectionForeColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn81.DefaultCellStyle = DataGridViewCellStyle60
        Me.DataGridViewTextBoxColumn81.HeaderText = "Scadenza"
        Me.DataGridViewTextBoxColumn81.Name = "DataGridViewTextBoxColumn81"
        Me.DataGridViewTextBoxColumn81.ReadOnly = True
        Me.DataGridViewTextBoxColumn81.Visible = False
        '
        'DataGridViewTextBoxColumn82
        '
        Me.DataGridViewTextBoxColumn82.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn82.DataPropertyName = "IDAnagraficaFornitore"

    End Sub

End Class
