Partial Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form. 
    'Non modificarla negli editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PannelloPrincipale))
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        PanBackupDb.Name = "PanBackupDb"
        PanBackupDb.Size = New System.Drawing.Size(118, 49)
        PanBackupDb.TabIndex = 768
        '
        'LBL_BackupDB
        '
        LBL_BackupDB.AutoSize = True
        LBL_BackupDB.BackColor = System.Drawing.Color.White
        LBL_BackupDB.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        LBL_BackupDB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
        LBL_BackupDB.Location = New System.Drawing.Point(11, 18)
        LBL_BackupDB.Name = "LBL_BackupDB"
        LBL_BackupDB.Size = New System.Drawing.Size(100, 17)
        LBL_BackupDB.TabIndex = 5
        LBL_BackupDB.Text = "Backup Archivi"
        '
        'PanelTabelle
        '
        PanelTabelle.Controls.Add(LBL_Tabelle)
        PanelTabelle.Controls.Add(PB_Tabelle2)
        PanelTabelle.Location = New System.Drawing.Point(373, 3)
        PanelTabelle.Name = "PanelTabelle"
        PanelTabelle.Size = New System.Drawing.Size(118, 49)
        PanelTabelle.TabIndex = 767
        '
        'LBL_Tabelle
        '
        LBL_Tabelle.AutoSize = True
        LBL_Tabelle.BackColor = System.Drawing.Color.White
        LBL_Tabelle.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        LBL_Tabelle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
        LBL_Tabelle.Location = New System.Drawing.Point(44, 19)
        LBL_Tabelle.Name = "LBL_Tabelle"
        LBL_Tabelle.Size = New System.Drawing.Size(54, 17)
        LBL_Tabelle.TabIndex = 5
        LBL_Tabelle.Text = "Tabelle"
        '
        'PB_Tabelle2
        '
        PB_Tabelle2.BackColor = System.Drawing.Color.White
        PB_Tabelle2.Image = My.Resources.Resources.w10_table_24px
        PB_Tabelle2.Location = New System.Drawing.Point(17, 15)
        PB_Tabelle2.Name = "PB_Tabelle2"
        PB_Tabelle2.Size = New System.Drawing.Size(24, 24)
        PB_Tabelle2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PB_Tabelle2.TabIndex = 8
        PB_Tabelle2.TabStop = False
        '
        'Panel1
        '
        Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Panel1.Location = New System.Drawing.Point(4, 51)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(487, 5)
        Panel1.TabIndex = 756
        '
        'btnCambiaVersione
        '
        btnCambiaVersione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btnCambiaVersione.BackColor = System.Drawing.SystemColors.Info
        btnCambiaVersione.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnCambiaVersione.Cursor = System.Windows.Forms.Cursors.Hand
        btnCambiaVersione.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnCambiaVersione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        btnCambiaVersione.Location = New System.Drawing.Point(719, 94)
        btnCambiaVersione.Name = "btnCambiaVersione"
        btnCambiaVersione.Size = New System.Drawing.Size(116, 65)
        btnCambiaVersione.TabIndex = 747
        btnCambiaVersione.Text = "Scegli Versione Dimostrativa"
        btnCambiaVersione.UseVisualStyleBackColor = False
        btnCambiaVersione.Visible = False
        '
        'ContextMenuStripDelCartella
        '
        ContextMenuStripDelCartella.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        ContextMenuStripDelCartella.ImageScalingSize = New System.Drawing.Size(25, 25)
        ContextMenuStripDelCartella.Items.AddRange(New System.Windows.Forms.ToolStripItem() {EliminaCartellaToolStripMenuItem, ModificaToolStripMenuItem})
        ContextMenuStripDelCartella.Name = "ContextMenuStripAddBtn"
        ContextMenuStripDelCartella.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        ContextMenuStripDelCartella.Size = New System.Drawing.Size(195, 68)
        '
        'EliminaCartellaToolStripMenuItem
        '
        EliminaCartellaToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EliminaCartellaToolStripMenuItem.ForeColor = System.Drawing.Color.White
        EliminaCartellaToolStripMenuItem.Image = My.Resources.Resources.w10minus_Bianco32px
        EliminaCartellaToolStripMenuItem.Name = "EliminaCartellaToolStripMenuItem"
        EliminaCartellaToolStripMenuItem.Size = New System.Drawing.Size(194, 32)
        EliminaCartellaToolStripMenuItem.Text = "Elimina Cartella"
        '
        'ModificaToolStripMenuItem
        '
        ModificaToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ModificaToolStripMenuItem.ForeColor = System.Drawing.Color.White
        ModificaToolStripMenuItem.Image = My.Resources.Resources.w10_edit_Bianco_32px
        ModificaToolStripMenuItem.Name = "ModificaToolStripMenuItem"
        ModificaToolStripMenuItem.Size = New System.Drawing.Size(194, 32)
        ModificaToolStripMenuItem.Text = "Modifica"
        '
        'PanelPositionButton
        '
        PanelPositionButton.BackColor = System.Drawing.Color.White
        PanelPositionButton.Location = New System.Drawing.Point(0, 66)
        PanelPositionButton.Name = "PanelPositionButton"
        PanelPositionButton.Size = New System.Drawing.Size(5, 50)
        PanelPositionButton.TabIndex = 748
        PanelPositionButton.Visible = False
        '
        'PanelBtSinistro
        '
        PanelBtSinistro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        PanelBtSinistro.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(99, Byte), Integer))
        PanelBtSinistro.Controls.Add(btnClose)
        PanelBtSinistro.Controls.Add(btnOpenMenu)
        PanelBtSinistro.Controls.Add(PanelPositionButton)
        PanelBtSinistro.Controls.Add(lnkFatturaPro)
        PanelBtSinistro.Controls.Add(MnuAggiornamentiDisponibili)
        PanelBtSinistro.Controls.Add(MnuAttivaSoftware)
        PanelBtSinistro.Controls.Add(btnImpostazioni)
        PanelBtSinistro.Controls.Add(btnArchvioDoc)
        PanelBtSinistro.Controls.Add(MnuGestioneMultiazienda)
        PanelBtSinistro.Controls.Add(btnElencoScadenze)
        PanelBtSinistro.Controls.Add(btnTeleassistenza)
        PanelBtSinistro.Controls.Add(MnuBackupDb)
        PanelBtSinistro.Controls.Add(btnCloseMenu)
        PanelBtSinistro.Cursor = System.Windows.Forms.Cursors.Hand
        PanelBtSinistro.Location = New System.Drawing.Point(20, 94)
        PanelBtSinistro.Name = "PanelBtSinistro"
        PanelBtSinistro.Size = New System.Drawing.Size(64, 583)
        PanelBtSinistro.TabIndex = 733
        '
        'btnOpenMenu
        '
        btnOpenMenu.BackColor = System.Drawing.Color.Transparent
        btnOpenMenu.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        btnOpenMenu.FlatAppearance.BorderSize = 0
        btnOpenMenu.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        btnOpenMenu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        btnOpenMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnOpenMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnOpenMenu.ForeColor = System.Drawing.Color.White
        btnOpenMenu.Image = My.Resources.Resources.menu_expand_double_32
        btnOpenMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        btnOpenMenu.Location = New System.Drawing.Point(11, 16)
        btnOpenMenu.Name = "btnOpenMenu"
        btnOpenMenu.Size = New System.Drawing.Size(36, 36)
        btnOpenMenu.TabIndex = 750
        btnOpenMenu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        btnOpenMenu.UseVisualStyleBackColor = False
        '
        'btnCloseMenu
        '
        btnCloseMenu.BackColor = System.Drawing.Color.Transparent
        btnCloseMenu.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        btnCloseMenu.FlatAppearance.BorderSize = 0
        btnCloseMenu.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        btnCloseMenu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        btnCloseMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnCloseMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnCloseMenu.ForeColor = System.Drawing.Color.White
        btnCloseMenu.Image = My.Resources.Resources.menu_collapse_double_32
        btnCloseMenu.Location = New System.Drawing.Point(11, 16)
        btnCloseMenu.Name = "btnCloseMenu"
        btnCloseMenu.Size = New System.Drawing.Size(36, 36)
        btnCloseMenu.TabIndex = 751
        btnCloseMenu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        btnCloseMenu.UseVisualStyleBackColor = False
        '
        'lblOrdiniClienti
        '
        lblOrdiniClienti.AutoSize = True
        lblOrdiniClienti.BackColor = System.Drawing.Color.White
        lblOrdiniClienti.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        lblOrdiniClienti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
        lblOrdiniClienti.Location = New System.Drawing.Point(39, 6)
        lblOrdiniClienti.Name = "lblOrdiniClienti"
        lblOrdiniClienti.Size = New System.Drawing.Size(166, 17)
        lblOrdiniClienti.TabIndex = 756
        lblOrdiniClienti.Text = "Ordini clienti da evadere:"
        '
        'lblOrdiniFornitori
        '
        lblOrdiniFornitori.AutoSize = True
        lblOrdiniFornitori.BackColor = System.Drawing.Color.White
        lblOrdiniFornitori.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        lblOrdiniFornitori.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
        lblOrdiniFornitori.Location = New System.Drawing.Point(39, 36)
        lblOrdiniFornitori.Name = "lblOrdiniFornitori"
        lblOrdiniFornitori.Size = New System.Drawing.Size(178, 17)
        lblOrdiniFornitori.TabIndex = 758
        lblOrdiniFornitori.Text = "Ordini fornitori da evadere:"
        '
        'Panel11
        '
        Panel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel11.Controls.Add(lblSchedeLavoro)
        Panel11.Controls.Add(PictureBox4)
        Panel11.Controls.Add(PictureBox2)
        Panel11.Controls.Add(lblOrdiniFornitori)
        Panel11.Controls.Add(lblOrdiniClienti)
        Panel11.Controls.Add(PictureBox3)
        Panel11.Location = New System.Drawing.Point(942, 96)
        Panel11.Name = "Panel11"
        Panel11.Size = New System.Drawing.Size(309, 90)
        Panel11.TabIndex = 760
        '
        'lblSchedeLavoro
        '
        lblSchedeLavoro.AutoSize = True
        lblSchedeLavoro.BackColor = System.Drawing.Color.White
        lblSchedeLavoro.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        lblSchedeLavoro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
        lblSchedeLavoro.Location = New System.Drawing.Point(39, 66)
        lblSchedeLavoro.Name = "lblSchedeLavoro"
        lblSchedeLavoro.Size = New System.Drawing.Size(141, 17)
        lblSchedeLavoro.TabIndex = 760
        lblSchedeLavoro.Text = "Schede lavoro aperte:"
        '
        'PictureBox4
        '
        PictureBox4.BackColor = System.Drawing.Color.White
        PictureBox4.Image = My.Resources.Resources.car_service_24px
        PictureBox4.Location = New System.Drawing.Point(7, 62)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New System.Drawing.Size(24, 24)
        PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox4.TabIndex = 761
        PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        PictureBox2.BackColor = System.Drawing.Color.White
        PictureBox2.Image = My.Resources.Resources.wi10_order_24px
        PictureBox2.Location = New System.Drawing.Point(7, 2)
        PictureBox2.Name = "PictureBox2"
        PictureBox2.Size = New System.Drawing.Size(24, 24)
        PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox2.TabIndex = 757
        PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        PictureBox3.BackColor = System.Drawing.Color.White
        PictureBox3.Image = My.Resources.Resources.file_delivery_24px
        PictureBox3.Location = New System.Drawing.Point(7, 32)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New System.Drawing.Size(24, 24)
        PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox3.TabIndex = 759
        PictureBox3.TabStop = False
        '
        'panVersion
        '
        panVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        panVersion.Controls.Add(lblVersioneSO)
        panVersion.Controls.Add(lblVersione)
        panVersion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        panVersion.Location = New System.Drawing.Point(90, 606)
        panVersion.Name = "panVersion"
        panVersion.Size = New System.Drawing.Size(384, 17)
        panVersion.TabIndex = 761
        '
        'lblVersioneSO
        '
        lblVersioneSO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        lblVersioneSO.AutoSize = True
        lblVersioneSO.BackColor = System.Drawing.Color.Transparent
        lblVersioneSO.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        lblVersioneSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        lblVersioneSO.Location = New System.Drawing.Point(120, 0)
        lblVersioneSO.Name = "lblVersioneSO"
        lblVersioneSO.Size = New System.Drawing.Size(15, 17)
        lblVersioneSO.TabIndex = 761
        lblVersioneSO.Text = "0"
        lblVersioneSO.UseMnemonic = False
        '
        'lblVersione
        '
        lblVersione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        lblVersione.AutoSize = True
        lblVersione.BackColor = System.Drawing.Color.Transparent
        lblVersione.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        lblVersione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        lblVersione.Location = New System.Drawing.Point(3, 0)
        lblVersione.Name = "lblVersione"
        lblVersione.Size = New System.Drawing.Size(61, 17)
        lblVersione.TabIndex = 760
        lblVersione.Text = "Versione:"
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.DataPropertyName = "CodiceArticolo"
        DataGridViewTextBoxColumn1.HeaderText = "Codice Articolo"
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Width = 105
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn2.DataPropertyName = "Descrizione"
        DataGridViewTextBoxColumn2.HeaderText = "Descrizione"
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewTextBoxColumn3.DataPropertyName = "Quantità"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "n2"
        DataGridViewCellStyle12.NullValue = "0"
        DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle12
        DataGridViewTextBoxColumn3.HeaderText = "Quantità Venduta"
        DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        DataGridViewTextBoxColumn3.ReadOnly = True
        DataGridViewTextBoxColumn3.Width = 114
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewTextBoxColumn4.DataPropertyName = "TotaleImponibile"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "n2"
        DataGridViewCellStyle13.NullValue = "0"
        DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle13
        DataGridViewTextBoxColumn4.HeaderText = "Totale Imponibile"
        DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        DataGridViewTextBoxColumn4.ReadOnly = True
        DataGridViewTextBoxColumn4.Width = 113
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewTextBoxColumn5.DataPropertyName = "TotImponibileRicavo"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = "0"
        DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle14
        DataGridViewTextBoxColumn5.HeaderText = "Tot. Imponibile Ricavo"
        DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        DataGridViewTextBoxColumn5.ReadOnly = True
        DataGridViewTextBoxColumn5.Width = 136
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn6.DataPropertyName = "RagSociale_Nominativo"
        DataGridViewTextBoxColumn6.HeaderText = "Nominativo"
        DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewTextBoxColumn7.DataPropertyName = "TotaleImponibile"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "n2"
        DataGridViewCellStyle15.NullValue = "0"
        DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle15
        DataGridViewTextBoxColumn7.HeaderText = "Totale Imponibile"
        DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        DataGridViewTextBoxColumn7.ReadOnly = True
        DataGridViewTextBoxColumn7.Width = 113
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewTextBoxColumn8.DataPropertyName = "TotaleRicavo"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0"
        DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle16
        DataGridViewTextBoxColumn8.HeaderText = "Tot. Imponibile Ricavo"
        DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        DataGridViewTextBoxColumn8.ReadOnly = True
        DataGridViewTextBoxColumn8.Width = 136
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewTextBoxColumn10.DataPropertyName = "TotaleImponibile"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "n2"
        DataGridViewCellStyle17.NullValue = "0"
        DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle17
        DataGridViewTextBoxColumn10.HeaderText = "Totale Acquistato"
        DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        DataGridViewTextBoxColumn10.ReadOnly = True
        DataGridViewTextBoxColumn10.Width = 113
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewTextBoxColumn12.DataPropertyName = "TotaleSaldoResiduo"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "n2"
        DataGridViewCellStyle18.NullValue = "0"
        DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle18
        DataGridViewTextBoxColumn12.HeaderText = "Totale Avere"
        DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        DataGridViewTextBoxColumn12.ReadOnly = True
        DataGridViewTextBoxColumn12.Width = 96
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewTextBoxColumn14.DataPropertyName = "TotaleSaldoResiduo"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "n2"
        DataGridViewCellStyle19.NullValue = "0"
        DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle19
        DataGridViewTextBoxColumn14.HeaderText = "Totale Dare"
        DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        DataGridViewTextBoxColumn14.ReadOnly = True
        DataGridViewTextBoxColumn14.Width = 90
        '
        'MnuAcquistaSoftware
        '
        MnuAcquistaSoftware.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        MnuAcquistaSoftware.BackColor = System.Drawing.Color.White
        MnuAcquistaSoftware.Cursor = System.Windows.Forms.Cursors.Hand
        MnuAcquistaSoftware.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MnuAcquistaSoftware.Image = CType(resources.GetObject("MnuAcquistaSoftware.Image"), System.Drawing.Image)
        MnuAcquistaSoftware.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        MnuAcquistaSoftware.Location = New System.Drawing.Point(835, 94)
        MnuAcquistaSoftware.Name = "MnuAcquistaSoftware"
        MnuAcquistaSoftware.Size = New System.Drawing.Size(101, 65)
        MnuAcquistaSoftware.TabIndex = 770
        MnuAcquistaSoftware.Text = "Info per Acquisto"
        MnuAcquistaSoftware.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        MnuAcquistaSoftware.UseVisualStyleBackColor = False
        MnuAcquistaSoftware.Visible = False
        '
        'Panel2
        '
        Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Panel2.BackgroundImage = My.Resources.Resources.footer_ObveVik
        Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Panel2.Controls.Add(btnyoutube)
        Panel2.Controls.Add(btnlinkedin)
        Panel2.Controls.Add(btnFacebook)
        Panel2.Controls.Add(btnInstagram)
        Panel2.Controls.Add(btnWhatsapp)
        Panel2.Location = New System.Drawing.Point(320, 609)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(934, 68)
        Panel2.TabIndex = 734
        '
        'PannelloPrincipale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(1274, 691)
        Me.Controls.Add(MnuAcquistaSoftware)
        Me.Controls.Add(panVersion)
        Me.Controls.Add(Panel11)
        Me.Controls.Add(PanelBtSinistro)
        Me.Controls.Add(PanelPulsantiSottoTestata)
        Me.Controls.Add(PanVersioneSincr)
        Me.Controls.Add(Panel5)
        Me.Controls.Add(btnCambiaVersione)
        Me.Controls.Add(Panel2)
        Me.Controls.Add(PanelTestata)
        Me.Controls.Add(TabControl1)
        Me.Controls.Add(Panel4)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PannelloPrincipale"
        Me.Opacity = 0.0R
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        TabControl1.ResumeLayout(False)
        TabPage_Desk.ResumeLayout(False)
        mnuCambiaColore.ResumeLayout(False)
        TabPage_Veicoli.ResumeLayout(False)
        TabPage_Anagrafiche.ResumeLayout(False)
        TabPage_Magazzino.ResumeLayout(False)
        panelTastiRicambi.ResumeLayout(False)
        TabPage_DocVendita.ResumeLayout(False)
        panelTastiDocClienti.ResumeLayout(False)
        TabPage_DocFornitore.ResumeLayout(False)
        panelTastiDocFornitori.ResumeLayout(False)
        TabPage_Pagamenti.ResumeLayout(False)
        panelTastiPagamenti.ResumeLayout(False)
        TabPage_Contabilità.ResumeLayout(False)
        panelTastiDocContabilità.ResumeLayout(False)
        TabPage_Tabelle.ResumeLayout(False)
        panelTastiTabelle.ResumeLayout(False)
        TabPage_Utilità.ResumeLayout(False)
        panelTastiUtilità.ResumeLayout(False)
        TabPage_WebService.ResumeLayout(False)
        TabPage_Andamento.ResumeLayout(False)
        Panel6.ResumeLayout(False)
        Panel6.PerformLayout()
        Panel7.ResumeLayout(False)
        Panel7.PerformLayout()
        SplitContainer4.Panel1.ResumeLayout(False)
        SplitContainer4.Panel2.ResumeLayout(False)
        CType(SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        SplitContainer4.ResumeLayout(False)
        SplitContainer2.Panel1.ResumeLayout(False)
        SplitContainer2.Panel1.PerformLayout()
        SplitContainer2.Panel2.ResumeLayout(False)
        CType(SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        SplitContainer2.ResumeLayout(False)
        CType(dgTopArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        SplitContainer3.Panel1.ResumeLayout(False)
        SplitContainer3.Panel1.PerformLayout()
        SplitContainer3.Panel2.ResumeLayout(False)
        SplitContainer3.Panel2.PerformLayout()
        CType(SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        SplitContainer3.ResumeLayout(False)
        CType(dgTopClienti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dgTopFornitori, System.ComponentModel.ISupportInitialize).EndInit()
        SplitContainer5.Panel1.ResumeLayout(False)
        SplitContainer5.Panel1.PerformLayout()
        SplitContainer5.Panel2.ResumeLayout(False)
        SplitContainer5.Panel2.PerformLayout()
        CType(SplitContainer5, System.ComponentModel.ISupportInitialize).EndInit()
        SplitContainer5.ResumeLayout(False)
        CType(dgTotCrediti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dgTotDebiti, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox2.ResumeLayout(False)
        GroupBox2.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        CType(Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PBAndamento, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage_FlussiArticoli.ResumeLayout(False)
        TabPage_FlussiArticoli.PerformLayout()
        CType(dgAndamentoRicavo, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox4.ResumeLayout(False)
        GroupBox4.PerformLayout()
        PanelFiltri.ResumeLayout(False)
        PanelFiltri.PerformLayout()
        PanelFiltriArt.ResumeLayout(False)
        PanelFiltriArt.PerformLayout()
        GroupBox3.ResumeLayout(False)
        GroupBox3.PerformLayout()
        CType(dgArticoliAndamentoVendita, System.ComponentModel.ISupportInitialize).EndInit()
        PanelLegenda.ResumeLayout(False)
        PanelLegenda.PerformLayout()
        CType(PictureBoxUguale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBoxUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBoxDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PBAndamentoArt, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage_Preferiti.ResumeLayout(False)
        TabPage_Preferiti.PerformLayout()
        panPreferiti.ResumeLayout(False)
        panPreferiti.PerformLayout()
        ContextMenuStripAddBtn.ResumeLayout(False)
        PanelTestata.ResumeLayout(False)
        PanelTestata.PerformLayout()
        panScadAggiornamenti.ResumeLayout(False)
        panScadAggiornamenti.PerformLayout()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        PanVersioneSincr.Panel1.ResumeLayout(False)
        PanVersioneSincr.Panel1.PerformLayout()
        PanVersioneSincr.Panel2.ResumeLayout(False)
        PanVersioneSincr.Panel2.PerformLayout()
        CType(PanVersioneSincr, System.ComponentModel.ISupportInitialize).EndInit()
        PanVersioneSincr.ResumeLayout(False)
        PanelDash.ResumeLayout(False)
        PanelDash.PerformLayout()
        CType(PB_PanPrincipale2, System.ComponentModel.ISupportInitialize).EndInit()
        PanelAndamento.ResumeLayout(False)
        PanelAndamento.PerformLayout()
        CType(PB_Andamento2, System.ComponentModel.ISupportInitialize).EndInit()
        PanelPreferiti.ResumeLayout(False)
        PanelPreferiti.PerformLayout()
        CType(PB_Preferiti2, System.ComponentModel.ISupportInitialize).EndInit()
        PanelPulsantiSottoTestata.ResumeLayout(False)
        PanBackupDb.ResumeLayout(False)
        PanBackupDb.PerformLayout()
        PanelTabelle.ResumeLayout(False)
        PanelTabelle.PerformLayout()
        CType(PB_Tabelle2, System.ComponentModel.ISupportInitialize).EndInit()
        ContextMenuStripDelCartella.ResumeLayout(False)
        PanelBtSinistro.ResumeLayout(False)
        Panel11.ResumeLayout(False)
        Panel11.PerformLayout()
        CType(PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        panVersion.ResumeLayout(False)
        panVersion.PerformLayout()
        Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
