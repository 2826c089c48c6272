Partial Class Form_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle901 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle902 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'btnInsRigaVuota
        '
        Me.btnInsRigaVuota.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsRigaVuota.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsRigaVuota.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsRigaVuota.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnInsRigaVuota.ForeColor = System.Drawing.Color.Black
        Me.btnInsRigaVuota.Image = My.Resources.Resources.w10_add_row_20px
        Me.btnInsRigaVuota.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsRigaVuota.Name = "btnInsRigaVuota"
        Me.btnInsRigaVuota.Size = New System.Drawing.Size(87, 23)
        Me.btnInsRigaVuota.TabIndex = 913
        Me.btnInsRigaVuota.Text = "Ins. Riga vuota"
        Me.btnInsRigaVuota.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnInsRigaVuota, "Inserisce una riga vuota dalla posizione corrente.")
        Me.btnInsRigaVuota.UseVisualStyleBackColor = False
        Me.btnInsRigaVuota.Location = New System.Drawing.Point(287, 2)
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnElimina.ForeColor = System.Drawing.Color.Black
        Me.btnElimina.Image = My.Resources.Resources.w10_delete_row_20px
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(96, 23)
        Me.btnElimina.TabIndex = 67
        Me.btnElimina.Text = "Canc. Riga"
        Me.btnElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnElimina, "Cancella la riga selezionata.")
        Me.btnElimina.UseVisualStyleBackColor = False
        Me.btnElimina.Location = New System.Drawing.Point(374, 2)
        '
        'btnCreaListaMagazzino
        '
        Me.btnCreaListaMagazzino.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCreaListaMagazzino.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCreaListaMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCreaListaMagazzino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreaListaMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnCreaListaMagazzino.ForeColor = System.Drawing.Color.Black
        Me.btnCreaListaMagazzino.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreaListaMagazzino.Name = "btnCreaListaMagazzino"
        Me.btnCreaListaMagazzino.Size = New System.Drawing.Size(134, 23)
        Me.btnCreaListaMagazzino.TabIndex = 928
        Me.btnCreaListaMagazzino.Text = "Crea Lista Magazzino"
        Me.btnCreaListaMagazzino.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnCreaListaMagazzino, "Crea lista prodotti da prelevare in magazzino")
        Me.btnCreaListaMagazzino.UseVisualStyleBackColor = False
        Me.btnCreaListaMagazzino.Location = New System.Drawing.Point(674, 2)
        '
        'btnInsModPagDaElenco
        '
        Me.btnInsModPagDaElenco.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsModPagDaElenco.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnInsModPagDaElenco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsModPagDaElenco.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsModPagDaElenco.Image = My.Resources.Resources.w10_insert_32px
        Me.btnInsModPagDaElenco.Location = New System.Drawing.Point(386, 28)
        Me.btnInsModPagDaElenco.Name = "btnInsModPagDaElenco"
        Me.btnInsModPagDaElenco.Size = New System.Drawing.Size(43, 31)
        Me.btnInsModPagDaElenco.TabIndex = 697
        Me.btnInsModPagDaElenco.UseVisualStyleBackColor = False
        '
        'ContextMenuNoPreviewDDT
        '
        Me.ContextMenuNoPreviewDDT.BackColor = System.Drawing.SystemColors.Info
        Me.ContextMenuNoPreviewDDT.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDDTSenzaPrezziNoPreview, Me.MnuDDTConPrezziNoPreview, Me.StampaDDTClassicosenzaPrezziStatoConsegnaToolStripMenuItem})
        Me.ContextMenuNoPreviewDDT.Name = "ContextMenuNoPreviewDDT"
        Me.ContextMenuNoPreviewDDT.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuNoPreviewDDT.Size = New System.Drawing.Size(330, 70)
        '
        'MnuDDTSenzaPrezziNoPreview
        '
        Me.MnuDDTSenzaPrezziNoPreview.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuDDTSenzaPrezziNoPreview.ForeColor = System.Drawing.Color.Navy
        Me.MnuDDTSenzaPrezziNoPreview.Name = "MnuDDTSenzaPrezziNoPreview"
        Me.MnuDDTSenzaPrezziNoPreview.Size = New System.Drawing.Size(329, 22)
        Me.MnuDDTSenzaPrezziNoPreview.Text = "Stampa D.D.T classico (senza prezzi)"
        '
        'MnuDDTConPrezziNoPreview
        '
        Me.MnuDDTConPrezziNoPreview.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuDDTConPrezziNoPreview.ForeColor = System.Drawing.Color.Navy
        Me.MnuDDTConPrezziNoPreview.Name = "MnuDDTConPrezziNoPreview"
        Me.MnuDDTConPrezziNoPreview.Size = New System.Drawing.Size(329, 22)
        Me.MnuDDTConPrezziNoPreview.Text = "Stampa D.D.T. con prezzi"
        '
        'StampaDDTClassicosenzaPrezziStatoConsegnaToolStripMenuItem
        '
        Me.StampaDDTClassicosenzaPrezziStatoConsegnaToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StampaDDTClassicosenzaPrezziStatoConsegnaToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.StampaDDTClassicosenzaPrezziStatoConsegnaToolStripMenuItem.Name = "StampaDDTClassicosenzaPrezziStatoConsegnaToolStripMenuItem"
        Me.StampaDDTClassicosenzaPrezziStatoConsegnaToolStripMenuItem.Size = New System.Drawing.Size(329, 22)
        Me.StampaDDTClassicosenzaPrezziStatoConsegnaToolStripMenuItem.Text = "Stampa D.D.T. classico (senza prezzi) con stato consegna"
        '
        'ContextMenuAnteprimaDDT
        '
        Me.ContextMenuAnteprimaDDT.BackColor = System.Drawing.SystemColors.Info
        Me.ContextMenuAnteprimaDDT.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDDTClassicoSenzaPrezzi, Me.MnuDDTConPrezzi, Me.MnuDDTClassicoSenzaPrezzi_StatoConsegna})
        Me.ContextMenuAnteprimaDDT.Name = "ContextMenuAnteprimaDDT"
        Me.ContextMenuAnteprimaDDT.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuAnteprimaDDT.Size = New System.Drawing.Size(330, 70)
        '
        'MnuDDTClassicoSenzaPrezzi
        '
        Me.MnuDDTClassicoSenzaPrezzi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MnuDDTClassicoSenzaPrezzi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuDDTClassicoSenzaPrezzi.ForeColor = System.Drawing.Color.Navy
        Me.MnuDDTClassicoSenzaPrezzi.Name = "MnuDDTClassicoSenzaPrezzi"
        Me.MnuDDTClassicoSenzaPrezzi.Size = New System.Drawing.Size(271, 22)
        Me.MnuDDTClassicoSenzaPrezzi.Text = "Stampa D.D.T classico (senza prezzi)"
        '
        'MnuDDTConPrezzi
        '
        Me.MnuDDTConPrezzi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MnuDDTConPrezzi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuDDTConPrezzi.ForeColor = System.Drawing.Color.Navy
        Me.MnuDDTConPrezzi.Name = "MnuDDTConPrezzi"
        Me.MnuDDTConPrezzi.Size = New System.Drawing.Size(271, 22)
        Me.MnuDDTConPrezzi.Text = "Stampa D.D.T. con prezzi"
        '
        'MnuDDTClassicoSenzaPrezzi_StatoConsegna
        '
        Me.MnuDDTClassicoSenzaPrezzi_StatoConsegna.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuDDTClassicoSenzaPrezzi_StatoConsegna.ForeColor = System.Drawing.Color.Navy
        Me.MnuDDTClassicoSenzaPrezzi_StatoConsegna.Name = "MnuDDTClassicoSenzaPrezzi_StatoConsegna"
        Me.MnuDDTClassicoSenzaPrezzi_StatoConsegna.Size = New System.Drawing.Size(329, 22)
        Me.MnuDDTClassicoSenzaPrezzi_StatoConsegna.Text = "Stampa D.D.T. classico (senza prezzi) con stato consegna"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TabPageAllegati
        '
        Me.TabPageAllegati.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPageAllegati.Controls.Add(Me.Panel7)
        Me.TabPageAllegati.Controls.Add(Me.GroupBox1)
        Me.TabPageAllegati.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAllegati.Name = "TabPageAllegati"
        Me.TabPageAllegati.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAllegati.Size = New System.Drawing.Size(1098, 479)
        Me.TabPageAllegati.TabIndex = 7
        Me.TabPageAllegati.Text = "Allegati"
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel7.Controls.Add(Me.btnInsAllegato)
        Me.Panel7.Controls.Add(Me.btnDelAllegato)
        Me.Panel7.Controls.Add(Me.lnk_ApriCartellaPredef)
        Me.Panel7.Controls.Add(Me.btnApriAllegato)
        Me.Panel7.Controls.Add(Me.lnk_visPathPredefinito)
        Me.Panel7.Controls.Add(Me.btnVIsPercorso)
        Me.Panel7.Controls.Add(Me.btnScansiona)
        Me.Panel7.Location = New System.Drawing.Point(9, 427)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1077, 47)
        Me.Panel7.TabIndex = 728
        '
        'btnInsAllegato
        '
        Me.btnInsAllegato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInsAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsAllegato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsAllegato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsAllegato.ForeColor = System.Drawing.Color.Black
        Me.btnInsAllegato.Image = My.Resources.Resources.w10import_32px
        Me.btnInsAllegato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsAllegato.Location = New System.Drawing.Point(10, 5)
        Me.btnInsAllegato.Name = "btnInsAllegato"
        Me.btnInsAllegato.Size = New System.Drawing.Size(110, 36)
        Me.btnInsAllegato.TabIndex = 24
        Me.btnInsAllegato.Text = "Importa"
        Me.btnInsAllegato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsAllegato.UseVisualStyleBackColor = False
        '
        'btnDelAllegato
        '
        Me.btnDelAllegato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDelAllegato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelAllegato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelAllegato.ForeColor = System.Drawing.Color.Black
        Me.btnDelAllegato.Image = My.Resources.Resources.w10_cancel_32px
        Me.btnDelAllegato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelAllegato.Location = New System.Drawing.Point(133, 5)
        Me.btnDelAllegato.Name = "btnDelAllegato"
        Me.btnDelAllegato.Size = New System.Drawing.Size(110, 36)
        Me.btnDelAllegato.TabIndex = 25
        Me.btnDelAllegato.Text = "    Elimina"
        Me.btnDelAllegato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelAllegato.UseVisualStyleBackColor = False
        '
        'lnk_ApriCartellaPredef
        '
        Me.lnk_ApriCartellaPredef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnk_ApriCartellaPredef.AutoSize = True
        Me.lnk_ApriCartellaPredef.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk_ApriCartellaPredef.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnk_ApriCartellaPredef.Location = New System.Drawing.Point(952, 15)
        Me.lnk_ApriCartellaPredef.Name = "lnk_ApriCartellaPredef"
        Me.lnk_ApriCartellaPredef.Size = New System.Drawing.Size(80, 17)
        Me.lnk_ApriCartellaPredef.TabIndex = 722
        Me.lnk_ApriCartellaPredef.TabStop = True
        Me.lnk_ApriCartellaPredef.Text = "Apri Cartella"
        '
        'btnScansiona
        '
        Me.btnScansiona.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnScansiona.BackColor = System.Drawing.Color.GhostWhite
        Me.btnScansiona.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnScansiona.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScansiona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScansiona.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScansiona.ForeColor = System.Drawing.Color.Black
        Me.btnScansiona.Image = My.Resources.Resources.w10_scanner_32px
        Me.btnScansiona.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScansiona.Location = New System.Drawing.Point(502, 5)
        Me.btnScansiona.Name = "btnScansiona"
        Me.btnScansiona.Size = New System.Drawing.Size(110, 36)
        Me.btnScansiona.TabIndex = 706
        Me.btnScansiona.Text = "Acquisisci"
        Me.btnScansiona.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScansiona.UseVisualStyleBackColor = False
        '
        'lnk_visPathPredefinito
        '
        Me.lnk_visPathPredefinito.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnk_visPathPredefinito.AutoSize = True
        Me.lnk_visPathPredefinito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk_visPathPredefinito.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnk_visPathPredefinito.Location = New System.Drawing.Point(743, 15)
        Me.lnk_visPathPredefinito.Name = "lnk_visPathPredefinito"
        Me.lnk_visPathPredefinito.Size = New System.Drawing.Size(194, 17)
        Me.lnk_visPathPredefinito.TabIndex = 721
        Me.lnk_visPathPredefinito.TabStop = True
        Me.lnk_visPathPredefinito.Text = "Visualizza \ Modifica percorso..."
        '
        'btnApriAllegato
        '
        Me.btnApriAllegato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnApriAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriAllegato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnApriAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriAllegato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriAllegato.ForeColor = System.Drawing.Color.Black
        Me.btnApriAllegato.Image = My.Resources.Resources.w10_viewallegato321
        Me.btnApriAllegato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApriAllegato.Location = New System.Drawing.Point(256, 5)
        Me.btnApriAllegato.Name = "btnApriAllegato"
        Me.btnApriAllegato.Size = New System.Drawing.Size(110, 36)
        Me.btnApriAllegato.TabIndex = 26
        Me.btnApriAllegato.Text = "Visualizza"
        Me.btnApriAllegato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnApriAllegato.UseVisualStyleBackColor = False
        '
        'btnVIsPercorso
        '
        Me.btnVIsPercorso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnVIsPercorso.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVIsPercorso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVIsPercorso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVIsPercorso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVIsPercorso.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVIsPercorso.ForeColor = System.Drawing.Color.Black
        Me.btnVIsPercorso.Image = My.Resources.Resources.w10_opened_folder_32px
        Me.btnVIsPercorso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVIsPercorso.Location = New System.Drawing.Point(379, 5)
        Me.btnVIsPercorso.Name = "btnVIsPercorso"
        Me.btnVIsPercorso.Size = New System.Drawing.Size(110, 36)
        Me.btnVIsPercorso.TabIndex = 27
        Me.btnVIsPercorso.Text = "Cartella File"
        Me.btnVIsPercorso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVIsPercorso.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox1.Controls.Add(Me.SplitContainer2)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1077, 414)
        Me.GroupBox1.TabIndex = 727
        Me.GroupBox1.TabStop = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Location = New System.Drawing.Point(6, 14)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgFileAllegati)
        Me.SplitContainer2.Panel2.Controls.Add(Me.PictureBox1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer2.Size = New System.Drawing.Size(1065, 394)
        Me.SplitContainer2.SplitterDistance = 695
        Me.SplitContainer2.TabIndex = 719
        '
        'dgFileAllegati
        '
        Me.dgFileAllegati.AllowUserToAddRows = False
        Me.dgFileAllegati.AllowUserToDeleteRows = False
        Me.dgFileAllegati.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgFileAllegati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFileAllegati.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_IDallegato, Me.col_Percorso, Me.col_NomeFile, Me.col_NomeTabella, Me.col_IDTabella, Me.col_ExpInFattPA})
        Me.dgFileAllegati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgFileAllegati.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgFileAllegati.Location = New System.Drawing.Point(0, 0)
        Me.dgFileAllegati.Name = "dgFileAllegati"
        Me.dgFileAllegati.ReadOnly = True
        DataGridViewCellStyle901.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle901.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle901.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle901.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle901.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle901.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle901.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgFileAllegati.RowHeadersDefaultCellStyle = DataGridViewCellStyle901
        Me.dgFileAllegati.RowHeadersVisible = False
        Me.dgFileAllegati.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgFileAllegati.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgFileAllegati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFileAllegati.Size = New System.Drawing.Size(691, 390)
        Me.dgFileAllegati.TabIndex = 1
        '
        'col_IDallegato
        '
        Me.col_IDallegato.HeaderText = "ID"
        Me.col_IDallegato.Name = "col_IDallegato"
        Me.col_IDallegato.ReadOnly = True
        Me.col_IDallegato.Visible = False
        Me.col_IDallegato.Width = 50
        '
        'col_Percorso
        '
        Me.col_Percorso.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_Percorso.HeaderText = "Percorso Cartella del File"
        Me.col_Percorso.Name = "col_Percorso"
        Me.col_Percorso.ReadOnly = True
        '
        'col_NomeFile
        '
        Me.col_NomeFile.HeaderText = "Nome File"
        Me.col_NomeFile.Name = "col_NomeFile"
        Me.col_NomeFile.ReadOnly = True
        Me.col_NomeFile.Width = 170
        '
        'col_NomeTabella
        '
        Me.col_NomeTabella.HeaderText = "Tabella"
        Me.col_NomeTabella.Name = "col_NomeTabella"
        Me.col_NomeTabella.ReadOnly = True
        Me.col_NomeTabella.Visible = False
        '
        'col_IDTabella
        '
        DataGridViewCellStyle902.NullValue = "0"
        Me.col_IDTabella.DefaultCellStyle = DataGridViewCellStyle902
        Me.col_IDTabella.HeaderText = "IDTabella"
        Me.col_IDTabella.Name = "col_IDTabella"
        Me.col_IDTabella.ReadOnly = True
        Me.col_IDTabella.Visible = False
        '
        'col_ExpInFattPA
        '
        Me.col_ExpInFattPA.HeaderText = "Esporta In Fattura Elettronica"
        Me.col_ExpInFattPA.MinimumWidth = 70
        Me.col_ExpInFattPA.Name = "col_ExpInFattPA"
        Me.col_ExpInFattPA.ReadOnly = True
        Me.col_ExpInFattPA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_ExpInFattPA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.col_ExpInFattPA.Visible = False
        Me.col_ExpInFattPA.Width = 75
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(362, 390)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(362, 390)
        Me.WebBrowser1.TabIndex = 1
        '
        'TabPageSpedizioni
        '
        Me.TabPageSpedizioni.BackColor = SystemColors.ControlLight
        Me.TabPageSpedizioni.Controls.Add(Me.gruppoSkTrasporto)
        Me.TabPageSpedizioni.Controls.Add(Me.GroupBox10)
        Me.TabPageSpedizioni.Location = New Point(4, 22)
        Me.TabPageSpedizioni.Name = "TabPageSpedizioni"
        Me.TabPageSpedizioni.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSpedizioni.Size = New Size(1098, 477)
        Me.TabPageSpedizioni.TabIndex = 2
        Me.TabPageSpedizioni.Text = "Dati Spedizione"
        '
        'gruppoSkTrasporto
        '
        Me.gruppoSkTrasporto.Controls.Add(Me.lblAvvisoTipoReport)
        Me.gruppoSkTrasporto.Controls.Add(Me.Label91)
        Me.gruppoSkTrasporto.Controls.Add(Me.txtIndirizzoVettore)
        Me.gruppoSkTrasporto.Controls.Add(Me.Label92)
        Me.gruppoSkTrasporto.Controls.Add(Me.Label87)
        Me.gruppoSkTrasporto.Controls.Add(Me.txtTelVettore)
        Me.gruppoSkTrasporto.Controls.Add(Me.txtPivaVettore)
        Me.gruppoSkTrasporto.Controls.Add(Me.txtComuneVettore)
        Me.gruppoSkTrasporto.Controls.Add(Me.txtCapVettore)
        Me.gruppoSkTrasporto.Controls.Add(Me.Label86)
        Me.gruppoSkTrasporto.Controls.Add(Me.txtProvinciaVettore)
        Me.gruppoSkTrasporto.Controls.Add(Me.Label89)
        Me.gruppoSkTrasporto.Controls.Add(Me.Label73)
        Me.gruppoSkTrasporto.Controls.Add(Me.Label72)
        Me.gruppoSkTrasporto.Controls.Add(Me.btnVettore)
        Me.gruppoSkTrasporto.Controls.Add(Me.lnkPulisciCampivettore)
        Me.gruppoSkTrasporto.Controls.Add(Me.panSkTrasporto)
        Me.gruppoSkTrasporto.Controls.Add(Me.txtVettore)
        Me.gruppoSkTrasporto.Controls.Add(Me.Label34)
        Me.gruppoSkTrasporto.Controls.Add(Me.ShapeContainer1)
        Me.gruppoSkTrasporto.Location = New Point(6, 124)
        Me.gruppoSkTrasporto.Name = "gruppoSkTrasporto"
        Me.gruppoSkTrasporto.Size = New Size(962, 355)
        Me.gruppoSkTrasporto.TabIndex = 1
        Me.gruppoSkTrasporto.TabStop = False
        Me.gruppoSkTrasporto.Text = "Scheda Trasporto"
		Me.gruppoSkTrasporto.PerformLayout
        '
        'lblAvvisoTipoReport
        '
        Me.lblAvvisoTipoReport.BackColor = SystemColors.Info
        Me.lblAvvisoTipoReport.BorderStyle = BorderStyle.Fixed3D
        Me.lblAvvisoTipoReport.ForeColor = Color.Maroon
        Me.lblAvvisoTipoReport.Location = New Point(-3, 325)
        Me.lblAvvisoTipoReport.Name = "lblAvvisoTipoReport"
        Me.lblAvvisoTipoReport.Size = New Size(965, 32)
        Me.lblAvvisoTipoReport.TabIndex = 881
        Me.lblAvvisoTipoReport.Visible = False
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New Point(124, 60)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New Size(31, 15)
        Me.Label91.TabIndex = 879
        Me.Label91.Text = "P.iva"
        '
        'txtIndirizzoVettore
        '
        Me.txtIndirizzoVettore.BackColor = Color.AliceBlue
        Me.txtIndirizzoVettore.Location = New Point(420, 30)
        Me.txtIndirizzoVettore.Name = "txtIndirizzoVettore"
        Me.txtIndirizzoVettore.Size = New Size(242, 21)
        Me.txtIndirizzoVettore.TabIndex = 2
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New Point(250, 60)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New Size(54, 15)
        Me.Label92.TabIndex = 878
        Me.Label92.Text = "Telefono"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New Point(831, 10)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New Size(29, 15)
        Me.Label87.TabIndex = 877
        Me.Label87.Text = "CAP"
        '
        'txtTelVettore
        '
        Me.txtTelVettore.BackColor = Color.AliceBlue
        Me.txtTelVettore.Location = New Point(305, 56)
        Me.txtTelVettore.Name = "txtTelVettore"
        Me.txtTelVettore.Size = New Size(110, 21)
        Me.txtTelVettore.TabIndex = 7
        '
        'txtPivaVettore
        '
        Me.txtPivaVettore.BackColor = Color.AliceBlue
        Me.txtPivaVettore.Location = New Point(161, 56)
        Me.txtPivaVettore.Name = "txtPivaVettore"
        Me.txtPivaVettore.Size = New Size(87, 21)
        Me.txtPivaVettore.TabIndex = 6
        '
        'txtComuneVettore
        '
        Me.txtComuneVettore.BackColor = Color.AliceBlue
        Me.txtComuneVettore.Location = New Point(663, 30)
        Me.txtComuneVettore.Name = "txtComuneVettore"
        Me.txtComuneVettore.Size = New Size(162, 21)
        Me.txtComuneVettore.TabIndex = 3
        '
        'txtCapVettore
        '
        Me.txtCapVettore.AcceptsReturn = True
        Me.txtCapVettore.AcceptsTab = True
        Me.txtCapVettore.BackColor = Color.AliceBlue
        Me.txtCapVettore.Location = New Point(826, 30)
        Me.txtCapVettore.MaxLength = 5
        Me.txtCapVettore.Name = "txtCapVettore"
        Me.txtCapVettore.Size = New Size(50, 21)
        Me.txtCapVettore.TabIndex = 4
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New Point(644, 10)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New Size(53, 15)
        Me.Label86.TabIndex = 876
        Me.Label86.Text = "Comune"
        '
        'txtProvinciaVettore
        '
        Me.txtProvinciaVettore.AcceptsReturn = True
        Me.txtProvinciaVettore.AcceptsTab = True
        Me.txtProvinciaVettore.BackColor = Color.AliceBlue
        Me.txtProvinciaVettore.Location = New Point(878, 30)
        Me.txtProvinciaVettore.Name = "txtProvinciaVettore"
        Me.txtProvinciaVettore.Size = New Size(45, 21)
        Me.txtProvinciaVettore.TabIndex = 5
        Me.txtProvinciaVettore.TextAlign = HorizontalAlignment.Center
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New Point(875, 10)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New Size(32, 15)
        Me.Label89.TabIndex = 876
        Me.Label89.Text = "Prov"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New Point(418, 10)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New Size(52, 15)
        Me.Label73.TabIndex = 876
        Me.Label73.Text = "Indirizzo"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New Point(122, 10)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New Size(142, 15)
        Me.Label72.TabIndex = 876
        Me.Label72.Text = "Rag.Sociale / Nominativo"
        '
        'btnVettore
        '
        Me.btnVettore.BackgroundImageLayout = ImageLayout.Stretch
        Me.btnVettore.Cursor = Cursors.Hand
        Me.btnVettore.Location = New Point(926, 26)
        Me.btnVettore.Name = "btnVettore"
        Me.btnVettore.Size = New Size(32, 30)
        Me.btnVettore.TabIndex = 818
        Me.btnVettore.TabStop = False
        Me.btnVettore.UseVisualStyleBackColor = True
        '
        'lnkPulisciCampivettore
        '
        Me.lnkPulisciCampivettore.AutoSize = True
        Me.lnkPulisciCampivettore.Location = New Point(43, 44)
        Me.lnkPulisciCampivettore.Name = "lnkPulisciCampivettore"
        Me.lnkPulisciCampivettore.Size = New Size(69, 13)
        Me.lnkPulisciCampivettore.TabIndex = 820
        Me.lnkPulisciCampivettore.TabStop = True
        Me.lnkPulisciCampivettore.Text = "Pulisci Campi"
        '
        'panSkTrasporto
        '
        Me.panSkTrasporto.Controls.Add(Me.lnkCaricaDatiLuogoCaRICO)
        Me.panSkTrasporto.Controls.Add(Me.lnkCaricaDatiDestinazioneInLuogoScarico)
        Me.panSkTrasporto.Controls.Add(Me.lnkPuliscacampidatiCompilatore)
        Me.panSkTrasporto.Controls.Add(Me.txtComuneLuogoScarico)
        Me.panSkTrasporto.Controls.Add(Me.txtCapLuogoScarico)
        Me.panSkTrasporto.Controls.Add(Me.txtProvLuogoScarico)
        Me.panSkTrasporto.Controls.Add(Me.Label28)
        Me.panSkTrasporto.Controls.Add(Me.txtIndirizzoLuogoScarico)
        Me.panSkTrasporto.Controls.Add(Me.lnkPulisciCampiProprietarioMerce)
        Me.panSkTrasporto.Controls.Add(Me.lnkPuliscicampicaricatoreMerce)
        Me.panSkTrasporto.Controls.Add(Me.lnkPuliscicampicommittente)
        Me.panSkTrasporto.Controls.Add(Me.Label83)
        Me.panSkTrasporto.Controls.Add(Me.Label85)
        Me.panSkTrasporto.Controls.Add(Me.txtTelProprietario)
        Me.panSkTrasporto.Controls.Add(Me.txtPivaProprietario)
        Me.panSkTrasporto.Controls.Add(Me.Label81)
        Me.panSkTrasporto.Controls.Add(Me.Label82)
        Me.panSkTrasporto.Controls.Add(Me.txtTelCaricatore)
        Me.panSkTrasporto.Controls.Add(Me.txtPivaCaricatore)
        Me.panSkTrasporto.Controls.Add(Me.Label75)
        Me.panSkTrasporto.Controls.Add(Me.Label80)
        Me.panSkTrasporto.Controls.Add(Me.txtTelCommittente)
        Me.panSkTrasporto.Controls.Add(Me.txtPivaCommittente)
        Me.panSkTrasporto.Controls.Add(Me.lnkcaricaDatiDestinatarioInProprietario)
        Me.panSkTrasporto.Controls.Add(Me.lnkcaricaDatiIntestatarioInCaricatore)
        Me.panSkTrasporto.Controls.Add(Me.lnkcaricaDatiIntestatarioInCommittente)
        Me.panSkTrasporto.Controls.Add(Me.txtIndirizzoLuogoCarico)
        Me.panSkTrasporto.Controls.Add(Me.txtComuneLuogoCarico)
        Me.panSkTrasporto.Controls.Add(Me.txtCapLuogoCarico)
        Me.panSkTrasporto.Controls.Add(Me.txtProvLuogoCarico)
        Me.panSkTrasporto.Controls.Add(Me.txtNominativoCompilatore)
        Me.panSkTrasporto.Controls.Add(Me.txtIndirizzoProprietario)
        Me.panSkTrasporto.Controls.Add(Me.txtComuneProprietario)
        Me.panSkTrasporto.Controls.Add(Me.btnProprietario)
        Me.panSkTrasporto.Controls.Add(Me.txtCapProprietario)
        Me.panSkTrasporto.Controls.Add(Me.txtRagSocProprietario)
        Me.panSkTrasporto.Controls.Add(Me.txtProvProprietario)
        Me.panSkTrasporto.Controls.Add(Me.Label90)
        Me.panSkTrasporto.Controls.Add(Me.txtIndirizzoCaricatore)
        Me.panSkTrasporto.Controls.Add(Me.txtComuneCaricatore)
        Me.panSkTrasporto.Controls.Add(Me.btnCaricatore)
        Me.panSkTrasporto.Controls.Add(Me.txtCapCaricatore)
        Me.panSkTrasporto.Controls.Add(Me.txtRagSocCaricatore)
        Me.panSkTrasporto.Controls.Add(Me.txtProvCaricatore)
        Me.panSkTrasporto.Controls.Add(Me.Label84)
        Me.panSkTrasporto.Controls.Add(Me.txtIndirizzoCommittente)
        Me.panSkTrasporto.Controls.Add(Me.txtCOmuneCommittente)
        Me.panSkTrasporto.Controls.Add(Me.btnCommittente)
        Me.panSkTrasporto.Controls.Add(Me.txtCapCommittente)
        Me.panSkTrasporto.Controls.Add(Me.txtRagSocCommittente)
        Me.panSkTrasporto.Controls.Add(Me.txtProvCommittente)
        Me.panSkTrasporto.Controls.Add(Me.Label59)
        Me.panSkTrasporto.Controls.Add(Me.Label35)
        Me.panSkTrasporto.Location = New Point(0, 80)
        Me.panSkTrasporto.Name = "panSkTrasporto"
        Me.panSkTrasporto.Size = New Size(961, 245)
        Me.panSkTrasporto.TabIndex = 816
        Me.panSkTrasporto.Visible = False
		Me.panSkTrasporto.PerformLayout
        '
        'lnkCaricaDatiLuogoCaRICO
        '
        Me.lnkCaricaDatiLuogoCaRICO.AutoSize = True
        Me.lnkCaricaDatiLuogoCaRICO.BackColor = Color.Transparent
        Me.lnkCaricaDatiLuogoCaRICO.Location = New Point(421, 201)
        Me.lnkCaricaDatiLuogoCaRICO.Name = "lnkCaricaDatiLuogoCaRICO"
        Me.lnkCaricaDatiLuogoCaRICO.Size = New Size(114, 13)
        Me.lnkCaricaDatiLuogoCaRICO.TabIndex = 876
        Me.lnkCaricaDatiLuogoCaRICO.TabStop = True
        Me.lnkCaricaDatiLuogoCaRICO.Text = "Carica Dati Intestatario"
        '
        'lnkCaricaDatiDestinazioneInLuogoScarico
        '
        Me.lnkCaricaDatiDestinazioneInLuogoScarico.AutoSize = True
        Me.lnkCaricaDatiDestinazioneInLuogoScarico.Location = New Point(295, 226)
        Me.lnkCaricaDatiDestinazioneInLuogoScarico.Name = "lnkCaricaDatiDestinazioneInLuogoScarico"
        Me.lnkCaricaDatiDestinazioneInLuogoScarico.Size = New Size(123, 13)
        Me.lnkCaricaDatiDestinazioneInLuogoScarico.TabIndex = 875
        Me.lnkCaricaDatiDestinazioneInLuogoScarico.TabStop = True
        Me.lnkCaricaDatiDestinazioneInLuogoScarico.Text = "Carica Dati Destinazione"
        '
        'lnkPuliscacampidatiCompilatore
        '
        Me.lnkPuliscacampidatiCompilatore.AutoSize = True
        Me.lnkPuliscacampidatiCompilatore.Location = New Point(47, 199)
        Me.lnkPuliscacampidatiCompilatore.Name = "lnkPuliscacampidatiCompilatore"
        Me.lnkPuliscacampidatiCompilatore.Size = New Size(69, 13)
        Me.lnkPuliscacampidatiCompilatore.TabIndex = 874
        Me.lnkPuliscacampidatiCompilatore.TabStop = True
        Me.lnkPuliscacampidatiCompilatore.Text = "Pulisci Campi"
        '
        'txtComuneLuogoScarico
        '
        Me.txtComuneLuogoScarico.BackColor = Color.AliceBlue
        Me.txtComuneLuogoScarico.Location = New Point(663, 218)
        Me.txtComuneLuogoScarico.Name = "txtComuneLuogoScarico"
        Me.txtComuneLuogoScarico.Size = New Size(162, 21)
        Me.txtComuneLuogoScarico.TabIndex = 35
        '
        'txtCapLuogoScarico
        '
        Me.txtCapLuogoScarico.AcceptsReturn = True
        Me.txtCapLuogoScarico.AcceptsTab = True
        Me.txtCapLuogoScarico.BackColor = Color.AliceBlue
        Me.txtCapLuogoScarico.Location = New Point(826, 218)
        Me.txtCapLuogoScarico.MaxLength = 5
        Me.txtCapLuogoScarico.Name = "txtCapLuogoScarico"
        Me.txtCapLuogoScarico.Size = New Size(50, 21)
        Me.txtCapLuogoScarico.TabIndex = 36
        '
        'txtProvLuogoScarico
        '
        Me.txtProvLuogoScarico.AcceptsReturn = True
        Me.txtProvLuogoScarico.AcceptsTab = True
        Me.txtProvLuogoScarico.BackColor = Color.AliceBlue
        Me.txtProvLuogoScarico.Location = New Point(878, 218)
        Me.txtProvLuogoScarico.Name = "txtProvLuogoScarico"
        Me.txtProvLuogoScarico.Size = New Size(45, 21)
        Me.txtProvLuogoScarico.TabIndex = 37
        Me.txtProvLuogoScarico.TextAlign = HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New Point(329, 212)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New Size(88, 14)
        Me.Label28.TabIndex = 863
        Me.Label28.Text = "Luogo di scarico:"
        Me.Label28.TextAlign = ContentAlignment.BottomLeft
        '
        'txtIndirizzoLuogoScarico
        '
        Me.txtIndirizzoLuogoScarico.BackColor = Color.AliceBlue
        Me.txtIndirizzoLuogoScarico.Location = New Point(420, 218)
        Me.txtIndirizzoLuogoScarico.Name = "txtIndirizzoLuogoScarico"
        Me.txtIndirizzoLuogoScarico.Size = New Size(242, 21)
        Me.txtIndirizzoLuogoScarico.TabIndex = 34
        Me.txtIndirizzoLuogoScarico.Text = "Presso destinazione documento"
        '
        'lnkPulisciCampiProprietarioMerce
        '
        Me.lnkPulisciCampiProprietarioMerce.AutoSize = True
        Me.lnkPulisciCampiProprietarioMerce.Location = New Point(50, 146)
        Me.lnkPulisciCampiProprietarioMerce.Name = "lnkPulisciCampiProprietarioMerce"
        Me.lnkPulisciCampiProprietarioMerce.Size = New Size(69, 13)
        Me.lnkPulisciCampiProprietarioMerce.TabIndex = 861
        Me.lnkPulisciCampiProprietarioMerce.TabStop = True
        Me.lnkPulisciCampiProprietarioMerce.Text = "Pulisci Campi"
        '
        'lnkPuliscicampicaricatoreMerce
        '
        Me.lnkPuliscicampicaricatoreMerce.AutoSize = True
        Me.lnkPuliscicampicaricatoreMerce.Location = New Point(47, 90)
        Me.lnkPuliscicampicaricatoreMerce.Name = "lnkPuliscicampicaricatoreMerce"
        Me.lnkPuliscicampicaricatoreMerce.Size = New Size(69, 13)
        Me.lnkPuliscicampicaricatoreMerce.TabIndex = 860
        Me.lnkPuliscicampicaricatoreMerce.TabStop = True
        Me.lnkPuliscicampicaricatoreMerce.Text = "Pulisci Campi"
        '
        'lnkPuliscicampicommittente
        '
        Me.lnkPuliscicampicommittente.AutoSize = True
        Me.lnkPuliscicampicommittente.Location = New Point(50, 36)
        Me.lnkPuliscicampicommittente.Name = "lnkPuliscicampicommittente"
        Me.lnkPuliscicampicommittente.Size = New Size(69, 13)
        Me.lnkPuliscicampicommittente.TabIndex = 859
        Me.lnkPuliscicampicommittente.TabStop = True
        Me.lnkPuliscicampicommittente.Text = "Pulisci Campi"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New Point(127, 144)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New Size(31, 15)
        Me.Label83.TabIndex = 858
        Me.Label83.Text = "P.iva"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New Point(253, 144)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New Size(54, 15)
        Me.Label85.TabIndex = 857
        Me.Label85.Text = "Telefono"
        '
        'txtTelProprietario
        '
        Me.txtTelProprietario.BackColor = Color.AliceBlue
        Me.txtTelProprietario.Location = New Point(308, 140)
        Me.txtTelProprietario.Name = "txtTelProprietario"
        Me.txtTelProprietario.Size = New Size(110, 21)
        Me.txtTelProprietario.TabIndex = 28
        '
        'txtPivaProprietario
        '
        Me.txtPivaProprietario.BackColor = Color.AliceBlue
        Me.txtPivaProprietario.Location = New Point(164, 140)
        Me.txtPivaProprietario.Name = "txtPivaProprietario"
        Me.txtPivaProprietario.Size = New Size(87, 21)
        Me.txtPivaProprietario.TabIndex = 27
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New Point(127, 88)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New Size(31, 15)
        Me.Label81.TabIndex = 854
        Me.Label81.Text = "P.iva"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New Point(253, 88)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New Size(54, 15)
        Me.Label82.TabIndex = 853
        Me.Label82.Text = "Telefono"
        '
        'txtTelCaricatore
        '
        Me.txtTelCaricatore.BackColor = Color.AliceBlue
        Me.txtTelCaricatore.Location = New Point(308, 84)
        Me.txtTelCaricatore.Name = "txtTelCaricatore"
        Me.txtTelCaricatore.Size = New Size(110, 21)
        Me.txtTelCaricatore.TabIndex = 21
        '
        'txtPivaCaricatore
        '
        Me.txtPivaCaricatore.BackColor = Color.AliceBlue
        Me.txtPivaCaricatore.Location = New Point(164, 84)
        Me.txtPivaCaricatore.Name = "txtPivaCaricatore"
        Me.txtPivaCaricatore.Size = New Size(87, 21)
        Me.txtPivaCaricatore.TabIndex = 20
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New Point(127, 34)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New Size(31, 15)
        Me.Label75.TabIndex = 850
        Me.Label75.Text = "P.iva"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New Point(253, 34)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New Size(54, 15)
        Me.Label80.TabIndex = 849
        Me.Label80.Text = "Telefono"
        '
        'txtTelCommittente
        '
        Me.txtTelCommittente.BackColor = Color.AliceBlue
        Me.txtTelCommittente.Location = New Point(308, 30)
        Me.txtTelCommittente.Name = "txtTelCommittente"
        Me.txtTelCommittente.Size = New Size(110, 21)
        Me.txtTelCommittente.TabIndex = 14
        '
        'txtPivaCommittente
        '
        Me.txtPivaCommittente.BackColor = Color.AliceBlue
        Me.txtPivaCommittente.Location = New Point(164, 30)
        Me.txtPivaCommittente.Name = "txtPivaCommittente"
        Me.txtPivaCommittente.Size = New Size(87, 21)
        Me.txtPivaCommittente.TabIndex = 13
        '
        'lnkcaricaDatiDestinatarioInProprietario
        '
        Me.lnkcaricaDatiDestinatarioInProprietario.AutoSize = True
        Me.lnkcaricaDatiDestinatarioInProprietario.Location = New Point(3, 131)
        Me.lnkcaricaDatiDestinatarioInProprietario.Name = "lnkcaricaDatiDestinatarioInProprietario"
        Me.lnkcaricaDatiDestinatarioInProprietario.Size = New Size(118, 13)
        Me.lnkcaricaDatiDestinatarioInProprietario.TabIndex = 846
        Me.lnkcaricaDatiDestinatarioInProprietario.TabStop = True
        Me.lnkcaricaDatiDestinatarioInProprietario.Text = "Carica Dati Destinatario"
        '
        'lnkcaricaDatiIntestatarioInCaricatore
        '
        Me.lnkcaricaDatiIntestatarioInCaricatore.AutoSize = True
        Me.lnkcaricaDatiIntestatarioInCaricatore.Location = New Point(3, 75)
        Me.lnkcaricaDatiIntestatarioInCaricatore.Name = "lnkcaricaDatiIntestatarioInCaricatore"
        Me.lnkcaricaDatiIntestatarioInCaricatore.Size = New Size(114, 13)
        Me.lnkcaricaDatiIntestatarioInCaricatore.TabIndex = 845
        Me.lnkcaricaDatiIntestatarioInCaricatore.TabStop = True
        Me.lnkcaricaDatiIntestatarioInCaricatore.Text = "Carica Dati Intestatario"
        '
        'lnkcaricaDatiIntestatarioInCommittente
        '
        Me.lnkcaricaDatiIntestatarioInCommittente.AutoSize = True
        Me.lnkcaricaDatiIntestatarioInCommittente.Location = New Point(5, 21)
        Me.lnkcaricaDatiIntestatarioInCommittente.Name = "lnkcaricaDatiIntestatarioInCommittente"
        Me.lnkcaricaDatiIntestatarioInCommittente.Size = New Size(114, 13)
        Me.lnkcaricaDatiIntestatarioInCommittente.TabIndex = 844
        Me.lnkcaricaDatiIntestatarioInCommittente.TabStop = True
        Me.lnkcaricaDatiIntestatarioInCommittente.Text = "Carica Dati Intestatario"
        '
        'txtIndirizzoLuogoCarico
        '
        Me.txtIndirizzoLuogoCarico.BackColor = Color.AliceBlue
        Me.txtIndirizzoLuogoCarico.Location = New Point(420, 179)
        Me.txtIndirizzoLuogoCarico.Name = "txtIndirizzoLuogoCarico"
        Me.txtIndirizzoLuogoCarico.Size = New Size(242, 21)
        Me.txtIndirizzoLuogoCarico.TabIndex = 30
        Me.txtIndirizzoLuogoCarico.Text = "Presso intestatario documento"
        '
        'txtComuneLuogoCarico
        '
        Me.txtComuneLuogoCarico.BackColor = Color.AliceBlue
        Me.txtComuneLuogoCarico.Location = New Point(663, 179)
        Me.txtComuneLuogoCarico.Name = "txtComuneLuogoCarico"
        Me.txtComuneLuogoCarico.Size = New Size(162, 21)
        Me.txtComuneLuogoCarico.TabIndex = 31
        '
        'txtCapLuogoCarico
        '
        Me.txtCapLuogoCarico.AcceptsReturn = True
        Me.txtCapLuogoCarico.AcceptsTab = True
        Me.txtCapLuogoCarico.BackColor = Color.AliceBlue
        Me.txtCapLuogoCarico.Location = New Point(826, 179)
        Me.txtCapLuogoCarico.MaxLength = 5
        Me.txtCapLuogoCarico.Name = "txtCapLuogoCarico"
        Me.txtCapLuogoCarico.Size = New Size(50, 21)
        Me.txtCapLuogoCarico.TabIndex = 32
        '
        'txtProvLuogoCarico
        '
        Me.txtProvLuogoCarico.AcceptsReturn = True
        Me.txtProvLuogoCarico.AcceptsTab = True
        Me.txtProvLuogoCarico.BackColor = Color.AliceBlue
        Me.txtProvLuogoCarico.Location = New Point(878, 179)
        Me.txtProvLuogoCarico.Name = "txtProvLuogoCarico"
        Me.txtProvLuogoCarico.Size = New Size(45, 21)
        Me.txtProvLuogoCarico.TabIndex = 33
        Me.txtProvLuogoCarico.TextAlign = HorizontalAlignment.Center
        '
        'txtNominativoCompilatore
        '
        Me.txtNominativoCompilatore.BackColor = Color.AliceBlue
        Me.txtNominativoCompilatore.Location = New Point(124, 179)
        Me.txtNominativoCompilatore.Name = "txtNominativoCompilatore"
        Me.txtNominativoCompilatore.Size = New Size(294, 21)
        Me.txtNominativoCompilatore.TabIndex = 29
        '
        'txtIndirizzoProprietario
        '
        Me.txtIndirizzoProprietario.BackColor = Color.AliceBlue
        Me.txtIndirizzoProprietario.Location = New Point(420, 114)
        Me.txtIndirizzoProprietario.Name = "txtIndirizzoProprietario"
        Me.txtIndirizzoProprietario.Size = New Size(242, 21)
        Me.txtIndirizzoProprietario.TabIndex = 23
        '
        'txtComuneProprietario
        '
        Me.txtComuneProprietario.BackColor = Color.AliceBlue
        Me.txtComuneProprietario.Location = New Point(663, 114)
        Me.txtComuneProprietario.Name = "txtComuneProprietario"
        Me.txtComuneProprietario.Size = New Size(162, 21)
        Me.txtComuneProprietario.TabIndex = 24
        '
        'btnProprietario
        '
        Me.btnProprietario.BackgroundImageLayout = ImageLayout.Stretch
        Me.btnProprietario.Cursor = Cursors.Hand
        Me.btnProprietario.Location = New Point(926, 110)
        Me.btnProprietario.Name = "btnProprietario"
        Me.btnProprietario.Size = New Size(32, 30)
        Me.btnProprietario.TabIndex = 843
        Me.btnProprietario.TabStop = False
        Me.btnProprietario.UseVisualStyleBackColor = True
        '
        'txtCapProprietario
        '
        Me.txtCapProprietario.AcceptsReturn = True
        Me.txtCapProprietario.AcceptsTab = True
        Me.txtCapProprietario.BackColor = Color.AliceBlue
        Me.txtCapProprietario.Location = New Point(826, 114)
        Me.txtCapProprietario.MaxLength = 5
        Me.txtCapProprietario.Name = "txtCapProprietario"
        Me.txtCapProprietario.Size = New Size(50, 21)
        Me.txtCapProprietario.TabIndex = 25
        '
        'txtRagSocProprietario
        '
        Me.txtRagSocProprietario.BackColor = Color.AliceBlue
        Me.txtRagSocProprietario.Location = New Point(125, 114)
        Me.txtRagSocProprietario.Name = "txtRagSocProprietario"
    End Sub

End Class
