Partial Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PannelloPrincipale))
        Me.ImportaDatiInExcelToolStripMenuItem.Text = "Importa da file Excel"
        Me.ImportaDatiInExcelToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ImportaDatiInExcelToolStripMenuItem.UseVisualStyleBackColor = False
        Me.MnuAnagraficaAgenti.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.MnuAnagraficaAgenti.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuAnagraficaAgenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuAnagraficaAgenti.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuAnagraficaAgenti.ForeColor = System.Drawing.Color.White
        Me.MnuAnagraficaAgenti.Image = Global.ObveVik.My.Resources.Resources.w10_management_64px
        Me.MnuAnagraficaAgenti.Location = New System.Drawing.Point(335, 17)
        Me.MnuAnagraficaAgenti.Name = "MnuAnagraficaAgenti"
        Me.MnuAnagraficaAgenti.Size = New System.Drawing.Size(152, 98)
        Me.MnuAnagraficaAgenti.TabIndex = 34
        Me.MnuAnagraficaAgenti.Text = "Agenti"
        Me.MnuAnagraficaAgenti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MnuAnagraficaAgenti.UseVisualStyleBackColor = False
        '
        'MnuELencoClienti
        '
        Me.MnuELencoClienti.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MnuELencoClienti.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuELencoClienti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuELencoClienti.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuELencoClienti.ForeColor = System.Drawing.Color.White
        Me.MnuELencoClienti.Image = Global.ObveVik.My.Resources.Resources.w10_search_in_list_50px
        Me.MnuELencoClienti.Location = New System.Drawing.Point(20, 226)
        Me.MnuELencoClienti.Name = "MnuELencoClienti"
        Me.MnuELencoClienti.Size = New System.Drawing.Size(309, 98)
        Me.MnuELencoClienti.TabIndex = 33
        Me.MnuELencoClienti.Text = "Elenco Nominativi"
        Me.MnuELencoClienti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MnuELencoClienti.UseVisualStyleBackColor = False
        '
        'btnFornitori
        '
        Me.btnFornitori.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnFornitori.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnFornitori.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFornitori.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnFornitori.ForeColor = System.Drawing.Color.White
        Me.btnFornitori.Image = Global.ObveVik.My.Resources.Resources.w10_supplier_64px
        Me.btnFornitori.Location = New System.Drawing.Point(177, 17)
        Me.btnFornitori.Name = "btnFornitori"
        Me.btnFornitori.Size = New System.Drawing.Size(152, 203)
        Me.btnFornitori.TabIndex = 32
        Me.btnFornitori.Text = "Fornitori"
        Me.btnFornitori.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFornitori.UseVisualStyleBackColor = False
        '
        'btnClienti
        '
        Me.btnClienti.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnClienti.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnClienti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClienti.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnClienti.ForeColor = System.Drawing.Color.White
        Me.btnClienti.Image = Global.ObveVik.My.Resources.Resources.w10_user_64px
        Me.btnClienti.Location = New System.Drawing.Point(20, 17)
        Me.btnClienti.Name = "btnClienti"
        Me.btnClienti.Size = New System.Drawing.Size(152, 203)
        Me.btnClienti.TabIndex = 31
        Me.btnClienti.Text = "Clienti"
        Me.btnClienti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClienti.UseVisualStyleBackColor = False
        '
        'TabPage_Magazzino
        '
        Me.TabPage_Magazzino.AutoScroll = True
        Me.TabPage_Magazzino.BackColor = System.Drawing.Color.White
        Me.TabPage_Magazzino.Controls.Add(Me.panelTastiRicambi)
        Me.TabPage_Magazzino.Controls.Add(Me.ImportaDatiInEscelToolStripMenuItem)
        Me.TabPage_Magazzino.Controls.Add(Me.MnuElencoArticoli)
        Me.TabPage_Magazzino.Controls.Add(Me.btnInventario)
        Me.TabPage_Magazzino.Controls.Add(Me.MnuArtInEsaurimento)
        Me.TabPage_Magazzino.Controls.Add(Me.Mnu_Statistiche)
        Me.TabPage_Magazzino.Controls.Add(Me.btnElencoMovimenti)
        Me.TabPage_Magazzino.Controls.Add(Me.btnArticoli)
        Me.TabPage_Magazzino.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_Magazzino.Name = "TabPage_Magazzino"
        Me.TabPage_Magazzino.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_Magazzino.TabIndex = 5
        Me.TabPage_Magazzino.Text = "Ricambi / Magazzino"
        '
        'panelTastiRicambi
        '
        Me.panelTastiRicambi.Controls.Add(Me.btnVisAllButtonRicambi)
        Me.panelTastiRicambi.Controls.Add(Me.SampaEtichetteToolStripMenuItem)
        Me.panelTastiRicambi.Controls.Add(Me.btnMovCaricoNonFiscale)
        Me.panelTastiRicambi.Controls.Add(Me.MnuDocSpostamentoMerce)
        Me.panelTastiRicambi.Controls.Add(Me.DocDiScaricoNonFiscaleToolStripMenuItem)
        Me.panelTastiRicambi.Controls.Add(Me.btnScaricoArticoloNonFIscale)
        Me.panelTastiRicambi.Controls.Add(Me.MnuTraceLottiSeriali)
        Me.panelTastiRicambi.Controls.Add(Me.btnCaricoArticoloNonFIscale)
        Me.panelTastiRicambi.Controls.Add(Me.MnuStampaListiniPrezzi)
        Me.panelTastiRicambi.Controls.Add(Me.MnuSituazioneLottiScadenze)
        Me.panelTastiRicambi.Location = New System.Drawing.Point(500, 0)
        Me.panelTastiRicambi.Name = "panelTastiRicambi"
        Me.panelTastiRicambi.Size = New System.Drawing.Size(800, 438)
        Me.panelTastiRicambi.TabIndex = 63
        '
        'btnVisAllButtonRicambi
        '
        Me.btnVisAllButtonRicambi.BackColor = System.Drawing.Color.Transparent
        Me.btnVisAllButtonRicambi.BackgroundImage = CType(resources.GetObject("btnVisAllButtonRicambi.BackgroundImage"), System.Drawing.Image)
        Me.btnVisAllButtonRicambi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisAllButtonRicambi.FlatAppearance.BorderSize = 0
        Me.btnVisAllButtonRicambi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisAllButtonRicambi.Location = New System.Drawing.Point(4, 17)
        Me.btnVisAllButtonRicambi.Name = "btnVisAllButtonRicambi"
        Me.btnVisAllButtonRicambi.Size = New System.Drawing.Size(35, 35)
        Me.btnVisAllButtonRicambi.TabIndex = 64
        Me.btnVisAllButtonRicambi.UseVisualStyleBackColor = False
        Me.btnVisAllButtonRicambi.Visible = False
        '
        'SampaEtichetteToolStripMenuItem
        '
        Me.SampaEtichetteToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.SampaEtichetteToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.SampaEtichetteToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SampaEtichetteToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.SampaEtichetteToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.SampaEtichetteToolStripMenuItem.Location = New System.Drawing.Point(540, 122)
        Me.SampaEtichetteToolStripMenuItem.Name = "SampaEtichetteToolStripMenuItem"
        Me.SampaEtichetteToolStripMenuItem.Size = New System.Drawing.Size(152, 98)
        Me.SampaEtichetteToolStripMenuItem.TabIndex = 49
        Me.SampaEtichetteToolStripMenuItem.Text = " Stampa Etichette"
        Me.SampaEtichetteToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'btnMovCaricoNonFiscale
        '
        Me.btnMovCaricoNonFiscale.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnMovCaricoNonFiscale.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnMovCaricoNonFiscale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMovCaricoNonFiscale.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnMovCaricoNonFiscale.ForeColor = System.Drawing.Color.White
        Me.btnMovCaricoNonFiscale.Location = New System.Drawing.Point(379, 17)
        Me.btnMovCaricoNonFiscale.Name = "btnMovCaricoNonFiscale"
        Me.btnMovCaricoNonFiscale.Size = New System.Drawing.Size(152, 98)
        Me.btnMovCaricoNonFiscale.TabIndex = 50
        Me.btnMovCaricoNonFiscale.Text = "Doc. Carico " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "non Fiscale"
        Me.btnMovCaricoNonFiscale.UseVisualStyleBackColor = False
        '
        'MnuDocSpostamentoMerce
        '
        Me.MnuDocSpostamentoMerce.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.MnuDocSpostamentoMerce.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuDocSpostamentoMerce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuDocSpostamentoMerce.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuDocSpostamentoMerce.ForeColor = System.Drawing.Color.White
        Me.MnuDocSpostamentoMerce.Location = New System.Drawing.Point(57, 122)
        Me.MnuDocSpostamentoMerce.Name = "MnuDocSpostamentoMerce"
        Me.MnuDocSpostamentoMerce.Size = New System.Drawing.Size(313, 98)
        Me.MnuDocSpostamentoMerce.TabIndex = 60
        Me.MnuDocSpostamentoMerce.Text = " Doc. di Spostamento Merce"
        Me.MnuDocSpostamentoMerce.UseVisualStyleBackColor = False
        '
        'DocDiScaricoNonFiscaleToolStripMenuItem
        '
        Me.DocDiScaricoNonFiscaleToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.DocDiScaricoNonFiscaleToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.DocDiScaricoNonFiscaleToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DocDiScaricoNonFiscaleToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.DocDiScaricoNonFiscaleToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.DocDiScaricoNonFiscaleToolStripMenuItem.Location = New System.Drawing.Point(540, 17)
        Me.DocDiScaricoNonFiscaleToolStripMenuItem.Name = "DocDiScaricoNonFiscaleToolStripMenuItem"
        Me.DocDiScaricoNonFiscaleToolStripMenuItem.Size = New System.Drawing.Size(152, 98)
        Me.DocDiScaricoNonFiscaleToolStripMenuItem.TabIndex = 51
        Me.DocDiScaricoNonFiscaleToolStripMenuItem.Text = " Doc. Scarico " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "non Fiscale"
        Me.DocDiScaricoNonFiscaleToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'btnScaricoArticoloNonFIscale
        '
        Me.btnScaricoArticoloNonFIscale.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnScaricoArticoloNonFIscale.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnScaricoArticoloNonFIscale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScaricoArticoloNonFIscale.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnScaricoArticoloNonFIscale.ForeColor = System.Drawing.Color.White
        Me.btnScaricoArticoloNonFIscale.Location = New System.Drawing.Point(57, 17)
        Me.btnScaricoArticoloNonFIscale.Name = "btnScaricoArticoloNonFIscale"
        Me.btnScaricoArticoloNonFIscale.Size = New System.Drawing.Size(152, 98)
        Me.btnScaricoArticoloNonFIscale.TabIndex = 52
        Me.btnScaricoArticoloNonFIscale.Text = " Scarico Manuale"
        Me.btnScaricoArticoloNonFIscale.UseVisualStyleBackColor = False
        '
        'MnuTraceLottiSeriali
        '
        Me.MnuTraceLottiSeriali.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.MnuTraceLottiSeriali.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuTraceLottiSeriali.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuTraceLottiSeriali.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuTraceLottiSeriali.ForeColor = System.Drawing.Color.White
        Me.MnuTraceLottiSeriali.Location = New System.Drawing.Point(57, 227)
        Me.MnuTraceLottiSeriali.Name = "MnuTraceLottiSeriali"
        Me.MnuTraceLottiSeriali.Size = New System.Drawing.Size(313, 98)
        Me.MnuTraceLottiSeriali.TabIndex = 58
        Me.MnuTraceLottiSeriali.Text = " Tracciabilità Lotti / Seriali"
        Me.MnuTraceLottiSeriali.UseVisualStyleBackColor = False
        '
        'btnCaricoArticoloNonFIscale
        '
        Me.btnCaricoArticoloNonFIscale.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnCaricoArticoloNonFIscale.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnCaricoArticoloNonFIscale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCaricoArticoloNonFIscale.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnCaricoArticoloNonFIscale.ForeColor = System.Drawing.Color.White
        Me.btnCaricoArticoloNonFIscale.Location = New System.Drawing.Point(218, 17)
        Me.btnCaricoArticoloNonFIscale.Name = "btnCaricoArticoloNonFIscale"
        Me.btnCaricoArticoloNonFIscale.Size = New System.Drawing.Size(152, 98)
        Me.btnCaricoArticoloNonFIscale.TabIndex = 54
        Me.btnCaricoArticoloNonFIscale.Text = " Carico Manuale"
        Me.btnCaricoArticoloNonFIscale.UseVisualStyleBackColor = False
        '
        'MnuStampaListiniPrezzi
        '
        Me.MnuStampaListiniPrezzi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MnuStampaListiniPrezzi.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuStampaListiniPrezzi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuStampaListiniPrezzi.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuStampaListiniPrezzi.ForeColor = System.Drawing.Color.White
        Me.MnuStampaListiniPrezzi.Location = New System.Drawing.Point(379, 122)
        Me.MnuStampaListiniPrezzi.Name = "MnuStampaListiniPrezzi"
        Me.MnuStampaListiniPrezzi.Size = New System.Drawing.Size(152, 98)
        Me.MnuStampaListiniPrezzi.TabIndex = 57
        Me.MnuStampaListiniPrezzi.Text = " Stampa Listini"
        Me.MnuStampaListiniPrezzi.UseVisualStyleBackColor = False
        '
        'MnuSituazioneLottiScadenze
        '
        Me.MnuSituazioneLottiScadenze.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.MnuSituazioneLottiScadenze.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuSituazioneLottiScadenze.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuSituazioneLottiScadenze.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuSituazioneLottiScadenze.ForeColor = System.Drawing.Color.White
        Me.MnuSituazioneLottiScadenze.Location = New System.Drawing.Point(379, 225)
        Me.MnuSituazioneLottiScadenze.Name = "MnuSituazioneLottiScadenze"
        Me.MnuSituazioneLottiScadenze.Size = New System.Drawing.Size(313, 98)
        Me.MnuSituazioneLottiScadenze.TabIndex = 55
        Me.MnuSituazioneLottiScadenze.Text = " Situazione Lotti / Scadenze - Seriali"
        Me.MnuSituazioneLottiScadenze.UseVisualStyleBackColor = False
        '
        'ImportaDatiInEscelToolStripMenuItem
        '
        Me.ImportaDatiInEscelToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.ImportaDatiInEscelToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.ImportaDatiInEscelToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImportaDatiInEscelToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ImportaDatiInEscelToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ImportaDatiInEscelToolStripMenuItem.Image = Global.ObveVik.My.Resources.Resources.w10_microsoft_excel_64px1
        Me.ImportaDatiInEscelToolStripMenuItem.Location = New System.Drawing.Point(174, 329)
        Me.ImportaDatiInEscelToolStripMenuItem.Name = "ImportaDatiInEscelToolStripMenuItem"
        Me.ImportaDatiInEscelToolStripMenuItem.Size = New System.Drawing.Size(313, 98)
        Me.ImportaDatiInEscelToolStripMenuItem.TabIndex = 53
        Me.ImportaDatiInEscelToolStripMenuItem.Text = "Importa da file Excel"
        Me.ImportaDatiInEscelToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ImportaDatiInEscelToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'MnuElencoArticoli
        '
        Me.MnuElencoArticoli.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.MnuElencoArticoli.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuElencoArticoli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuElencoArticoli.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuElencoArticoli.ForeColor = System.Drawing.Color.White
        Me.MnuElencoArticoli.Image = Global.ObveVik.My.Resources.Resources.w10_todo_list_64px
        Me.MnuElencoArticoli.Location = New System.Drawing.Point(20, 122)
        Me.MnuElencoArticoli.Name = "MnuElencoArticoli"
        Me.MnuElencoArticoli.Size = New System.Drawing.Size(152, 98)
        Me.MnuElencoArticoli.TabIndex = 62
        Me.MnuElencoArticoli.Text = "Elenco Ricambi"
        Me.MnuElencoArticoli.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MnuElencoArticoli.UseVisualStyleBackColor = False
        '
        'btnInventario
        '
        Me.btnInventario.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnInventario.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnInventario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInventario.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnInventario.ForeColor = System.Drawing.Color.White
        Me.btnInventario.Image = Global.ObveVik.My.Resources.Resources.w10_warehouse_64px
        Me.btnInventario.Location = New System.Drawing.Point(20, 227)
        Me.btnInventario.Name = "btnInventario"
        Me.btnInventario.Size = New System.Drawing.Size(152, 200)
        Me.btnInventario.TabIndex = 61
        Me.btnInventario.Text = "Inventario"
        Me.btnInventario.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnInventario.UseVisualStyleBackColor = False
        '
        'MnuArtInEsaurimento
        '
        Me.MnuArtInEsaurimento.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MnuArtInEsaurimento.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuArtInEsaurimento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuArtInEsaurimento.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuArtInEsaurimento.ForeColor = System.Drawing.Color.White
        Me.MnuArtInEsaurimento.Image = Global.ObveVik.My.Resources.Resources.decrease_64px
        Me.MnuArtInEsaurimento.Location = New System.Drawing.Point(175, 122)
        Me.MnuArtInEsaurimento.Name = "MnuArtInEsaurimento"
        Me.MnuArtInEsaurimento.Size = New System.Drawing.Size(158, 98)
        Me.MnuArtInEsaurimento.TabIndex = 59
        Me.MnuArtInEsaurimento.Text = "Sottoscorta"
        Me.MnuArtInEsaurimento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MnuArtInEsaurimento.UseVisualStyleBackColor = False
        '
        'Mnu_Statistiche
        '
        Me.Mnu_Statistiche.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.Mnu_Statistiche.ContextMenuStrip = Me.mnuCambiaColore
        Me.Mnu_Statistiche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Mnu_Statistiche.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Mnu_Statistiche.ForeColor = System.Drawing.Color.White
        Me.Mnu_Statistiche.Image = Global.ObveVik.My.Resources.Resources.w10_chart_bar_50px
        Me.Mnu_Statistiche.Location = New System.Drawing.Point(174, 227)
        Me.Mnu_Statistiche.Name = "Mnu_Statistiche"
        Me.Mnu_Statistiche.Size = New System.Drawing.Size(313, 98)
        Me.Mnu_Statistiche.TabIndex = 56
        Me.Mnu_Statistiche.Text = " Statistiche"
        Me.Mnu_Statistiche.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Mnu_Statistiche.UseVisualStyleBackColor = False
        '
        'btnElencoMovimenti
        '
        Me.btnElencoMovimenti.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnElencoMovimenti.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnElencoMovimenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElencoMovimenti.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnElencoMovimenti.ForeColor = System.Drawing.Color.White
        Me.btnElencoMovimenti.Image = Global.ObveVik.My.Resources.Resources.w10_inventory_flow_64px
        Me.btnElencoMovimenti.Location = New System.Drawing.Point(336, 17)
        Me.btnElencoMovimenti.Name = "btnElencoMovimenti"
        Me.btnElencoMovimenti.Size = New System.Drawing.Size(152, 203)
        Me.btnElencoMovimenti.TabIndex = 48
        Me.btnElencoMovimenti.Text = " Elenco Movimenti"
        Me.btnElencoMovimenti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnElencoMovimenti.UseVisualStyleBackColor = False
        '
        'btnArticoli
        '
        Me.btnArticoli.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnArticoli.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnArticoli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnArticoli.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnArticoli.ForeColor = System.Drawing.Color.White
        Me.btnArticoli.Image = Global.ObveVik.My.Resources.Resources.w10_brake_discs_64px
        Me.btnArticoli.Location = New System.Drawing.Point(20, 17)
        Me.btnArticoli.Name = "btnArticoli"
        Me.btnArticoli.Size = New System.Drawing.Size(313, 98)
        Me.btnArticoli.TabIndex = 47
        Me.btnArticoli.Text = "Ricambi"
        Me.btnArticoli.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnArticoli.UseVisualStyleBackColor = False
        '
        'TabPage_DocVendita
        '
        Me.TabPage_DocVendita.AutoScroll = True
        Me.TabPage_DocVendita.BackColor = System.Drawing.Color.White
        Me.TabPage_DocVendita.Controls.Add(Me.panelTastiDocClienti)
        Me.TabPage_DocVendita.Controls.Add(Me.btnPrenventivoVendita)
        Me.TabPage_DocVendita.Controls.Add(Me.btnVBancoDoc)
        Me.TabPage_DocVendita.Controls.Add(Me.MnuVBancoModTouch)
        Me.TabPage_DocVendita.Controls.Add(Me.btnOrdiniCliente)
        Me.TabPage_DocVendita.Controls.Add(Me.btnDDT)
        Me.TabPage_DocVendita.Controls.Add(Me.btnFattAcc)
        Me.TabPage_DocVendita.Controls.Add(Me.btnFattImmediata)
        Me.TabPage_DocVendita.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_DocVendita.Name = "TabPage_DocVendita"
        Me.TabPage_DocVendita.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_DocVendita.TabIndex = 3
        Me.TabPage_DocVendita.Text = "Documenti Clienti"
        '
        'panelTastiDocClienti
        '
        Me.panelTastiDocClienti.Controls.Add(Me.btnFatturaElettronica)
        Me.panelTastiDocClienti.Controls.Add(Me.btnVisAllButtonDocClienti)
        Me.panelTastiDocClienti.Controls.Add(Me.MnuGeneraFattDaDDT)
        Me.panelTastiDocClienti.Controls.Add(Me.MnuDocResoDalCliente)
        Me.panelTastiDocClienti.Controls.Add(Me.btnFattNotaDiAddebito)
        Me.panelTastiDocClienti.Controls.Add(Me.MnuGeneraFattDaOrdine)
        Me.panelTastiDocClienti.Controls.Add(Me.MnuGeneraFattDaPrev)
        Me.panelTastiDocClienti.Controls.Add(Me.btnFattProforma)
        Me.panelTastiDocClienti.Controls.Add(Me.btnFattNotaDiAccredito)
        Me.panelTastiDocClienti.Controls.Add(Me.MnuGeneraFattDaSkIntervento)
        Me.panelTastiDocClienti.Location = New System.Drawing.Point(500, 0)
        Me.panelTastiDocClienti.Name = "panelTastiDocClienti"
        Me.panelTastiDocClienti.Size = New System.Drawing.Size(900, 438)
        Me.panelTastiDocClienti.TabIndex = 64
        '
        'btnFatturaElettronica
        '
        Me.btnFatturaElettronica.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnFatturaElettronica.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnFatturaElettronica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFatturaElettronica.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnFatturaElettronica.ForeColor = System.Drawing.Color.White
        Me.btnFatturaElettronica.Image = Global.ObveVik.My.Resources.Resources.w10_btnfattura_immediata_32px
        Me.btnFatturaElettronica.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnFatturaElettronica.Location = New System.Drawing.Point(535, 17)
        Me.btnFatturaElettronica.Name = "btnFatturaElettronica"
        Me.btnFatturaElettronica.Size = New System.Drawing.Size(152, 203)
        Me.btnFatturaElettronica.TabIndex = 65
        Me.btnFatturaElettronica.Text = "Fattura Elettronica"
        Me.btnFatturaElettronica.UseVisualStyleBackColor = False
        '
        'btnVisAllButtonDocClienti
        '
        Me.btnVisAllButtonDocClienti.BackColor = System.Drawing.Color.Transparent
        Me.btnVisAllButtonDocClienti.BackgroundImage = CType(resources.GetObject("btnVisAllButtonDocClienti.BackgroundImage"), System.Drawing.Image)
        Me.btnVisAllButtonDocClienti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisAllButtonDocClienti.FlatAppearance.BorderSize = 0
        Me.btnVisAllButtonDocClienti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisAllButtonDocClienti.Location = New System.Drawing.Point(4, 17)
        Me.btnVisAllButtonDocClienti.Name = "btnVisAllButtonDocClienti"
        Me.btnVisAllButtonDocClienti.Size = New System.Drawing.Size(35, 35)
        Me.btnVisAllButtonDocClienti.TabIndex = 64
        Me.btnVisAllButtonDocClienti.UseVisualStyleBackColor = False
        Me.btnVisAllButtonDocClienti.Visible = False
        '
        'MnuGeneraFattDaDDT
        '
        Me.MnuGeneraFattDaDDT.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.MnuGeneraFattDaDDT.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuGeneraFattDaDDT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuGeneraFattDaDDT.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuGeneraFattDaDDT.ForeColor = System.Drawing.Color.White
        Me.MnuGeneraFattDaDDT.Location = New System.Drawing.Point(57, 329)
        Me.MnuGeneraFattDaDDT.Name = "MnuGeneraFattDaDDT"
        Me.MnuGeneraFattDaDDT.Size = New System.Drawing.Size(152, 98)
        Me.MnuGeneraFattDaDDT.TabIndex = 26
        Me.MnuGeneraFattDaDDT.Text = " Genera Fattura" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "da DDT"
        Me.MnuGeneraFattDaDDT.UseVisualStyleBackColor = False
        '
        'MnuDocResoDalCliente
        '
        Me.MnuDocResoDalCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.MnuDocResoDalCliente.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuDocResoDalCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuDocResoDalCliente.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuDocResoDalCliente.ForeColor = System.Drawing.Color.White
        Me.MnuDocResoDalCliente.Location = New System.Drawing.Point(57, 17)
        Me.MnuDocResoDalCliente.Name = "MnuDocResoDalCliente"
        Me.MnuDocResoDalCliente.Size = New System.Drawing.Size(313, 98)
        Me.MnuDocResoDalCliente.TabIndex = 22
        Me.MnuDocResoDalCliente.Text = " Reso da Cliente"
        Me.MnuDocResoDalCliente.UseVisualStyleBackColor = False
        '
        'btnFattNotaDiAddebito
        '
        Me.btnFattNotaDiAddebito.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnFattNotaDiAddebito.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnFattNotaDiAddebito.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFattNotaDiAddebito.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnFattNotaDiAddebito.ForeColor = System.Drawing.Color.White
        Me.btnFattNotaDiAddebito.Location = New System.Drawing.Point(377, 122)
        Me.btnFattNotaDiAddebito.Name = "btnFattNotaDiAddebito"
        Me.btnFattNotaDiAddebito.Size = New System.Drawing.Size(152, 98)
        Me.btnFattNotaDiAddebito.TabIndex = 24
        Me.btnFattNotaDiAddebito.Text = " Nota di Addebito"
        Me.btnFattNotaDiAddebito.UseVisualStyleBackColor = False
        '
        'MnuGeneraFattDaOrdine
        '
        Me.MnuGeneraFattDaOrdine.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MnuGeneraFattDaOrdine.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuGeneraFattDaOrdine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuGeneraFattDaOrdine.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuGeneraFattDaOrdine.ForeColor = System.Drawing.Color.White
        Me.MnuGeneraFattDaOrdine.Location = New System.Drawing.Point(377, 227)
        Me.MnuGeneraFattDaOrdine.Name = "MnuGeneraFattDaOrdine"
        Me.MnuGeneraFattDaOrdine.Size = New System.Drawing.Size(152, 98)
        Me.MnuGeneraFattDaOrdine.TabIndex = 17
        Me.MnuGeneraFattDaOrdine.Text = " Genera Fattura" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "da Ordine Cliente"
        Me.MnuGeneraFattDaOrdine.UseVisualStyleBackColor = False
        '
        'MnuGeneraFattDaPrev
        '
        Me.MnuGeneraFattDaPrev.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.MnuGeneraFattDaPrev.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuGeneraFattDaPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuGeneraFattDaPrev.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuGeneraFattDaPrev.ForeColor = System.Drawing.Color.White
        Me.MnuGeneraFattDaPrev.Location = New System.Drawing.Point(217, 329)
        Me.MnuGeneraFattDaPrev.Name = "MnuGeneraFattDaPrev"
        Me.MnuGeneraFattDaPrev.Size = New System.Drawing.Size(312, 98)
        Me.MnuGeneraFattDaPrev.TabIndex = 23
        Me.MnuGeneraFattDaPrev.Text = " Genera Fattura " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "da Preventivo"
        Me.MnuGeneraFattDaPrev.UseVisualStyleBackColor = False
        '
        'btnFattProforma
        '
        Me.btnFattProforma.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnFattProforma.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnFattProforma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFattProforma.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnFattProforma.ForeColor = System.Drawing.Color.White
        Me.btnFattProforma.Location = New System.Drawing.Point(377, 17)
        Me.btnFattProforma.Name = "btnFattProforma"
        Me.btnFattProforma.Size = New System.Drawing.Size(152, 98)
        Me.btnFattProforma.TabIndex = 18
        Me.btnFattProforma.Text = " Fattura Proforma"
        Me.btnFattProforma.UseVisualStyleBackColor = False
        '
        'btnFattNotaDiAccredito
        '
        Me.btnFattNotaDiAccredito.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnFattNotaDiAccredito.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnFattNotaDiAccredito.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFattNotaDiAccredito.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnFattNotaDiAccredito.ForeColor = System.Drawing.Color.White
        Me.btnFattNotaDiAccredito.Location = New System.Drawing.Point(57, 122)
        Me.btnFattNotaDiAccredito.Name = "btnFattNotaDiAccredito"
        Me.btnFattNotaDiAccredito.Size = New System.Drawing.Size(313, 98)
        Me.btnFattNotaDiAccredito.TabIndex = 20
        Me.btnFattNotaDiAccredito.Text = " Nota di Credito"
        Me.btnFattNotaDiAccredito.UseVisualStyleBackColor = False
        '
        'MnuGeneraFattDaSkIntervento
        '
        Me.MnuGeneraFattDaSkIntervento.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MnuGeneraFattDaSkIntervento.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuGeneraFattDaSkIntervento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuGeneraFattDaSkIntervento.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuGeneraFattDaSkIntervento.ForeColor = System.Drawing.Color.White
        Me.MnuGeneraFattDaSkIntervento.Location = New System.Drawing.Point(57, 227)
        Me.MnuGeneraFattDaSkIntervento.Name = "MnuGeneraFattDaSkIntervento"
        Me.MnuGeneraFattDaSkIntervento.Size = New System.Drawing.Size(312, 98)
        Me.MnuGeneraFattDaSkIntervento.TabIndex = 21
        Me.MnuGeneraFattDaSkIntervento.Text = " Genera Fattura da Scheda Intervento"
        Me.MnuGeneraFattDaSkIntervento.UseVisualStyleBackColor = False
        '
        'btnPrenventivoVendita
        '
        Me.btnPrenventivoVendita.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnPrenventivoVendita.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnPrenventivoVendita.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrenventivoVendita.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnPrenventivoVendita.ForeColor = System.Drawing.Color.White
        Me.btnPrenventivoVendita.Image = Global.ObveVik.My.Resources.Resources.w10_new_copy_50px
        Me.btnPrenventivoVendita.Location = New System.Drawing.Point(336, 17)
        Me.btnPrenventivoVendita.Name = "btnPrenventivoVendita"
        Me.btnPrenventivoVendita.Size = New System.Drawing.Size(152, 203)
        Me.btnPrenventivoVendita.TabIndex = 19
        Me.btnPrenventivoVendita.Text = " Preventivo"
        Me.btnPrenventivoVendita.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrenventivoVendita.UseVisualStyleBackColor = False
        '
        'btnVBancoDoc
        '
        Me.btnVBancoDoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnVBancoDoc.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnVBancoDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVBancoDoc.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnVBancoDoc.ForeColor = System.Drawing.Color.White
        Me.btnVBancoDoc.Image = Global.ObveVik.My.Resources.Resources.w10_cash_register_50px
        Me.btnVBancoDoc.Location = New System.Drawing.Point(20, 227)
        Me.btnVBancoDoc.Name = "btnVBancoDoc"
        Me.btnVBancoDoc.Size = New System.Drawing.Size(155, 200)
        Me.btnVBancoDoc.TabIndex = 16
        Me.btnVBancoDoc.Text = " Vendita al Banco"
        Me.btnVBancoDoc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVBancoDoc.UseVisualStyleBackColor = False
        '
        'MnuVBancoModTouch
        '
        Me.MnuVBancoModTouch.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.MnuVBancoModTouch.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuVBancoModTouch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuVBancoModTouch.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuVBancoModTouch.ForeColor = System.Drawing.Color.White
        Me.MnuVBancoModTouch.Image = Global.ObveVik.My.Resources.Resources.w10_natural_user_interface_2_50px
        Me.MnuVBancoModTouch.Location = New System.Drawing.Point(178, 227)
        Me.MnuVBancoModTouch.Name = "MnuVBancoModTouch"
        Me.MnuVBancoModTouch.Size = New System.Drawing.Size(155, 200)
        Me.MnuVBancoModTouch.TabIndex = 15
        Me.MnuVBancoModTouch.Text = " Vendita al Banco Touch Screen"
        Me.MnuVBancoModTouch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MnuVBancoModTouch.UseVisualStyleBackColor = False
        '
        'btnOrdiniCliente
        '
        Me.btnOrdiniCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnOrdiniCliente.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnOrdiniCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOrdiniCliente.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnOrdiniCliente.ForeColor = System.Drawing.Color.White
        Me.btnOrdiniCliente.Image = Global.ObveVik.My.Resources.Resources.w10_purchase_order_50px
        Me.btnOrdiniCliente.Location = New System.Drawing.Point(336, 329)
        Me.btnOrdiniCliente.Name = "btnOrdiniCliente"
        Me.btnOrdiniCliente.Size = New System.Drawing.Size(152, 98)
        Me.btnOrdiniCliente.TabIndex = 14
        Me.btnOrdiniCliente.Text = " Ordine Cliente"
        Me.btnOrdiniCliente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOrdiniCliente.UseVisualStyleBackColor = False
        '
        'btnDDT
        '
        Me.btnDDT.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnDDT.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnDDT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDDT.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnDDT.ForeColor = System.Drawing.Color.White
        Me.btnDDT.Image = Global.ObveVik.My.Resources.Resources.w10_in_transit_50px
        Me.btnDDT.Location = New System.Drawing.Point(336, 227)
        Me.btnDDT.Name = "btnDDT"
        Me.btnDDT.Size = New System.Drawing.Size(152, 98)
        Me.btnDDT.TabIndex = 13
        Me.btnDDT.Text = " D.D.T."
        Me.btnDDT.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDDT.UseVisualStyleBackColor = False
        '
        'btnFattAcc
        '
        Me.btnFattAcc.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnFattAcc.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnFattAcc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFattAcc.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnFattAcc.ForeColor = System.Drawing.Color.White
        Me.btnFattAcc.Image = Global.ObveVik.My.Resources.Resources.w10_travel_document_50px
        Me.btnFattAcc.Location = New System.Drawing.Point(20, 122)
        Me.btnFattAcc.Name = "btnFattAcc"
        Me.btnFattAcc.Size = New System.Drawing.Size(313, 98)
        Me.btnFattAcc.TabIndex = 12
        Me.btnFattAcc.Text = "Fattura Accompagnatoria"
        Me.btnFattAcc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFattAcc.UseVisualStyleBackColor = False
        '
        'btnFattImmediata
        '
        Me.btnFattImmediata.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnFattImmediata.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnFattImmediata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFattImmediata.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnFattImmediata.ForeColor = System.Drawing.Color.White
        Me.btnFattImmediata.Image = Global.ObveVik.My.Resources.Resources.w10_document_50px
        Me.btnFattImmediata.Location = New System.Drawing.Point(20, 17)
        Me.btnFattImmediata.Name = "btnFattImmediata"
        Me.btnFattImmediata.Size = New System.Drawing.Size(313, 98)
        Me.btnFattImmediata.TabIndex = 11
        Me.btnFattImmediata.Text = "Fattura Immediata"
        Me.btnFattImmediata.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFattImmediata.UseVisualStyleBackColor = False
        '
        'TabPage_DocFornitore
        '
        Me.TabPage_DocFornitore.AutoScroll = True
        Me.TabPage_DocFornitore.BackColor = System.Drawing.Color.White
        Me.TabPage_DocFornitore.Controls.Add(Me.btnDDTAcqDaFornitore)
        Me.TabPage_DocFornitore.Controls.Add(Me.panelTastiDocFornitori)
        Me.TabPage_DocFornitore.Controls.Add(Me.btnRegFattCaricoMag)
        Me.TabPage_DocFornitore.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_DocFornitore.Name = "TabPage_DocFornitore"
        Me.TabPage_DocFornitore.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_DocFornitore.TabIndex = 4
        Me.TabPage_DocFornitore.Text = "Documenti Fornitore"
        '
        'btnDDTAcqDaFornitore
        '
        Me.btnDDTAcqDaFornitore.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnDDTAcqDaFornitore.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnDDTAcqDaFornitore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDDTAcqDaFornitore.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnDDTAcqDaFornitore.ForeColor = System.Drawing.Color.White
        Me.btnDDTAcqDaFornitore.Image = Global.ObveVik.My.Resources.Resources.w10_document_delivery_50px
        Me.btnDDTAcqDaFornitore.Location = New System.Drawing.Point(225, 17)
        Me.btnDDTAcqDaFornitore.Name = "btnDDTAcqDaFornitore"
        Me.btnDDTAcqDaFornitore.Size = New System.Drawing.Size(197, 310)
        Me.btnDDTAcqDaFornitore.TabIndex = 29
        Me.btnDDTAcqDaFornitore.Text = "D.D.T. Carico Magazzino "
        Me.btnDDTAcqDaFornitore.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDDTAcqDaFornitore.UseVisualStyleBackColor = False
        '
        'panelTastiDocFornitori
        '
        Me.panelTastiDocFornitori.Controls.Add(Me.btnVisAllButtonDocFornitori)
        Me.panelTastiDocFornitori.Controls.Add(Me.btnOrdiniAcqAlFornitore)
        Me.panelTastiDocFornitori.Controls.Add(Me.MnuRegFattPagAlFornitore)
        Me.panelTastiDocFornitori.Controls.Add(Me.MnuImportaFIleXMLFatture)
        Me.panelTastiDocFornitori.Controls.Add(Me.MnuNotaAccreditoDaFornitore)
        Me.panelTastiDocFornitori.Controls.Add(Me.MnuDocResoAFornitore)
        Me.panelTastiDocFornitori.Location = New System.Drawing.Point(435, 0)
        Me.panelTastiDocFornitori.Name = "panelTastiDocFornitori"
        Me.panelTastiDocFornitori.Size = New System.Drawing.Size(900, 346)
        Me.panelTastiDocFornitori.TabIndex = 64
        '
        'btnVisAllButtonDocFornitori
        '
        Me.btnVisAllButtonDocFornitori.BackColor = System.Drawing.Color.Transparent
        Me.btnVisAllButtonDocFornitori.BackgroundImage = CType(resources.GetObject("btnVisAllButtonDocFornitori.BackgroundImage"), System.Drawing.Image)
        Me.btnVisAllButtonDocFornitori.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisAllButtonDocFornitori.FlatAppearance.BorderSize = 0
        Me.btnVisAllButtonDocFornitori.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisAllButtonDocFornitori.Location = New System.Drawing.Point(4, 17)
        Me.btnVisAllButtonDocFornitori.Name = "btnVisAllButtonDocFornitori"
        Me.btnVisAllButtonDocFornitori.Size = New System.Drawing.Size(35, 35)
        Me.btnVisAllButtonDocFornitori.TabIndex = 64
        Me.btnVisAllButtonDocFornitori.UseVisualStyleBackColor = False
        Me.btnVisAllButtonDocFornitori.Visible = False
        '
        'btnOrdiniAcqAlFornitore
        '
        Me.btnOrdiniAcqAlFornitore.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnOrdiniAcqAlFornitore.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnOrdiniAcqAlFornitore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOrdiniAcqAlFornitore.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnOrdiniAcqAlFornitore.ForeColor = System.Drawing.Color.White
        Me.btnOrdiniAcqAlFornitore.Location = New System.Drawing.Point(381, 122)
        Me.btnOrdiniAcqAlFornitore.Name = "btnOrdiniAcqAlFornitore"
        Me.btnOrdiniAcqAlFornitore.Size = New System.Drawing.Size(171, 98)
        Me.btnOrdiniAcqAlFornitore.TabIndex = 34
        Me.btnOrdiniAcqAlFornitore.Text = " Ordine di Acquisto " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "al Fornitore"
        Me.btnOrdiniAcqAlFornitore.UseVisualStyleBackColor = False
        '
        'MnuRegFattPagAlFornitore
        '
        Me.MnuRegFattPagAlFornitore.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.MnuRegFattPagAlFornitore.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuRegFattPagAlFornitore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuRegFattPagAlFornitore.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuRegFattPagAlFornitore.ForeColor = System.Drawing.Color.White
        Me.MnuRegFattPagAlFornitore.Location = New System.Drawing.Point(60, 17)
        Me.MnuRegFattPagAlFornitore.Name = "MnuRegFattPagAlFornitore"
        Me.MnuRegFattPagAlFornitore.Size = New System.Drawing.Size(152, 203)
        Me.MnuRegFattPagAlFornitore.TabIndex = 31
        Me.MnuRegFattPagAlFornitore.Text = " Fattura Fornitore"
        Me.MnuRegFattPagAlFornitore.UseVisualStyleBackColor = False
        '
        'MnuImportaFIleXMLFatture
        '
        Me.MnuImportaFIleXMLFatture.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.MnuImportaFIleXMLFatture.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuImportaFIleXMLFatture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuImportaFIleXMLFatture.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuImportaFIleXMLFatture.ForeColor = System.Drawing.Color.White
        Me.MnuImportaFIleXMLFatture.Location = New System.Drawing.Point(60, 229)
        Me.MnuImportaFIleXMLFatture.Name = "MnuImportaFIleXMLFatture"
        Me.MnuImportaFIleXMLFatture.Size = New System.Drawing.Size(312, 98)
        Me.MnuImportaFIleXMLFatture.TabIndex = 33
        Me.MnuImportaFIleXMLFatture.Text = " Importa File XML / Fatture Acquisto"
        Me.MnuImportaFIleXMLFatture.UseVisualStyleBackColor = False
        '
        'MnuNotaAccreditoDaFornitore
        '
        Me.MnuNotaAccreditoDaFornitore.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MnuNotaAccreditoDaFornitore.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuNotaAccreditoDaFornitore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuNotaAccreditoDaFornitore.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuNotaAccreditoDaFornitore.ForeColor = System.Drawing.Color.White
        Me.MnuNotaAccreditoDaFornitore.Location = New System.Drawing.Point(381, 17)
        Me.MnuNotaAccreditoDaFornitore.Name = "MnuNotaAccreditoDaFornitore"
        Me.MnuNotaAccreditoDaFornitore.Size = New System.Drawing.Size(171, 98)
        Me.MnuNotaAccreditoDaFornitore.TabIndex = 30
        Me.MnuNotaAccreditoDaFornitore.Text = " Nota di Credito " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fornitore"
        Me.MnuNotaAccreditoDaFornitore.UseVisualStyleBackColor = False
        '
        'MnuDocResoAFornitore
        '
        Me.MnuDocResoAFornitore.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MnuDocResoAFornitore.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuDocResoAFornitore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuDocResoAFornitore.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuDocResoAFornitore.ForeColor = System.Drawing.Color.White
        Me.MnuDocResoAFornitore.Location = New System.Drawing.Point(220, 17)
        Me.MnuDocResoAFornitore.Name = "MnuDocResoAFornitore"
        Me.MnuDocResoAFornitore.Size = New System.Drawing.Size(152, 203)
        Me.MnuDocResoAFornitore.TabIndex = 32
        Me.MnuDocResoAFornitore.Text = " Reso al Fornitore"
        Me.MnuDocResoAFornitore.UseVisualStyleBackColor = False
        '
        'btnRegFattCaricoMag
        '
        Me.btnRegFattCaricoMag.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnRegFattCaricoMag.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnRegFattCaricoMag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegFattCaricoMag.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnRegFattCaricoMag.ForeColor = System.Drawing.Color.White
        Me.btnRegFattCaricoMag.Image = Global.ObveVik.My.Resources.Resources.w10_move_stock_50px
        Me.btnRegFattCaricoMag.Location = New System.Drawing.Point(20, 17)
        Me.btnRegFattCaricoMag.Name = "btnRegFattCaricoMag"
        Me.btnRegFattCaricoMag.Size = New System.Drawing.Size(197, 310)
        Me.btnRegFattCaricoMag.TabIndex = 28
        Me.btnRegFattCaricoMag.Text = "Fattura Carico Magazzino"
        Me.btnRegFattCaricoMag.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRegFattCaricoMag.UseVisualStyleBackColor = False
        '
        'TabPage_Pagamenti
        '
        Me.TabPage_Pagamenti.AutoScroll = True
        Me.TabPage_Pagamenti.BackColor = System.Drawing.Color.White
        Me.TabPage_Pagamenti.Controls.Add(Me.panelTastiPagamenti)
        Me.TabPage_Pagamenti.Controls.Add(Me.btnGestioneDocIncassiUscite)
        Me.TabPage_Pagamenti.Controls.Add(Me.btnScadPagamenti)
        Me.TabPage_Pagamenti.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_Pagamenti.Name = "TabPage_Pagamenti"
        Me.TabPage_Pagamenti.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_Pagamenti.TabIndex = 6
        Me.TabPage_Pagamenti.Text = "Pagamenti"
        '
        'panelTastiPagamenti
        '
        Me.panelTastiPagamenti.Controls.Add(Me.btnVisAllButtonPagamenti)
        Me.panelTastiPagamenti.Controls.Add(Me.btnElencoPagamentoAssegni)
        Me.panelTastiPagamenti.Controls.Add(Me.btnEmissioneRIBA)
        Me.panelTastiPagamenti.Location = New System.Drawing.Point(435, 0)
        Me.panelTastiPagamenti.Name = "panelTastiPagamenti"
        Me.panelTastiPagamenti.Size = New System.Drawing.Size(900, 346)
        Me.panelTastiPagamenti.TabIndex = 68
        '
        'btnVisAllButtonPagamenti
        '
        Me.btnVisAllButtonPagamenti.BackColor = System.Drawing.Color.Transparent
        Me.btnVisAllButtonPagamenti.BackgroundImage = CType(resources.GetObject("btnVisAllButtonPagamenti.BackgroundImage"), System.Drawing.Image)
        Me.btnVisAllButtonPagamenti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisAllButtonPagamenti.FlatAppearance.BorderSize = 0
        Me.btnVisAllButtonPagamenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisAllButtonPagamenti.Location = New System.Drawing.Point(4, 17)
        Me.btnVisAllButtonPagamenti.Name = "btnVisAllButtonPagamenti"
        Me.btnVisAllButtonPagamenti.Size = New System.Drawing.Size(35, 35)
        Me.btnVisAllButtonPagamenti.TabIndex = 65
        Me.btnVisAllButtonPagamenti.UseVisualStyleBackColor = False
        Me.btnVisAllButtonPagamenti.Visible = False
        '
        'btnElencoPagamentoAssegni
        '
        Me.btnElencoPagamentoAssegni.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnElencoPagamentoAssegni.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnElencoPagamentoAssegni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElencoPagamentoAssegni.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnElencoPagamentoAssegni.ForeColor = System.Drawing.Color.White
        Me.btnElencoPagamentoAssegni.Location = New System.Drawing.Point(60, 17)
        Me.btnElencoPagamentoAssegni.Name = "btnElencoPagamentoAssegni"
        Me.btnElencoPagamentoAssegni.Size = New System.Drawing.Size(152, 203)
        Me.btnElencoPagamentoAssegni.TabIndex = 25
        Me.btnElencoPagamentoAssegni.Text = " Gestione Assegni"
        Me.btnElencoPagamentoAssegni.UseVisualStyleBackColor = False
        '
        'btnEmissioneRIBA
        '
        Me.btnEmissioneRIBA.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnEmissioneRIBA.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnEmissioneRIBA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmissioneRIBA.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnEmissioneRIBA.ForeColor = System.Drawing.Color.White
        Me.btnEmissioneRIBA.Location = New System.Drawing.Point(220, 17)
        Me.btnEmissioneRIBA.Name = "btnEmissioneRIBA"
        Me.btnEmissioneRIBA.Size = New System.Drawing.Size(152, 203)
        Me.btnEmissioneRIBA.TabIndex = 24
        Me.btnEmissioneRIBA.Text = " Emissione RI.BA."
        Me.btnEmissioneRIBA.UseVisualStyleBackColor = False
        '
        'btnGestioneDocIncassiUscite
        '
        Me.btnGestioneDocIncassiUscite.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnGestioneDocIncassiUscite.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnGestioneDocIncassiUscite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGestioneDocIncassiUscite.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnGestioneDocIncassiUscite.ForeColor = System.Drawing.Color.White
        Me.btnGestioneDocIncassiUscite.Image = Global.ObveVik.My.Resources.Resources.w10_money_circulation_50px
        Me.btnGestioneDocIncassiUscite.Location = New System.Drawing.Point(225, 17)
        Me.btnGestioneDocIncassiUscite.Name = "btnGestioneDocIncassiUscite"
        Me.btnGestioneDocIncassiUscite.Size = New System.Drawing.Size(197, 310)
        Me.btnGestioneDocIncassiUscite.TabIndex = 67
        Me.btnGestioneDocIncassiUscite.Text = " Doc. Entrate / Uscite"
        Me.btnGestioneDocIncassiUscite.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGestioneDocIncassiUscite.UseVisualStyleBackColor = False
        '
        'btnScadPagamenti
        '
        Me.btnScadPagamenti.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnScadPagamenti.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnScadPagamenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScadPagamenti.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnScadPagamenti.ForeColor = System.Drawing.Color.White
        Me.btnScadPagamenti.Image = Global.ObveVik.My.Resources.Resources.w10_edit_calendar_50px
        Me.btnScadPagamenti.Location = New System.Drawing.Point(20, 17)
        Me.btnScadPagamenti.Name = "btnScadPagamenti"
        Me.btnScadPagamenti.Size = New System.Drawing.Size(197, 310)
        Me.btnScadPagamenti.TabIndex = 66
        Me.btnScadPagamenti.Text = " Scadenze Pagamenti"
        Me.btnScadPagamenti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnScadPagamenti.UseVisualStyleBackColor = False
        '
        'TabPage_Contabilità
        '
        Me.TabPage_Contabilità.AutoScroll = True
        Me.TabPage_Contabilità.BackColor = System.Drawing.Color.White
        Me.TabPage_Contabilità.Controls.Add(Me.btnContiPredefiniti)
        Me.TabPage_Contabilità.Controls.Add(Me.btnLibroContabile)
        Me.TabPage_Contabilità.Controls.Add(Me.btnPianoDeiConti)
        Me.TabPage_Contabilità.Controls.Add(Me.btnBilancio)
        Me.TabPage_Contabilità.Controls.Add(Me.btnScadenzarioIva)
        Me.TabPage_Contabilità.Controls.Add(Me.panelTastiDocContabilità)
        Me.TabPage_Contabilità.Controls.Add(Me.btnPrimaNotaIva)
        Me.TabPage_Contabilità.Controls.Add(Me.btnPrimaNotaContabile)
        Me.TabPage_Contabilità.ImageIndex = 3
        Me.TabPage_Contabilità.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_Contabilità.Name = "TabPage_Contabilità"
        Me.TabPage_Contabilità.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_Contabilità.TabIndex = 8
        Me.TabPage_Contabilità.Text = "Contabilità"
        '
        'btnContiPredefiniti
        '
        Me.btnContiPredefiniti.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnContiPredefiniti.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnContiPredefiniti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContiPredefiniti.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnContiPredefiniti.ForeColor = System.Drawing.Color.White
        Me.btnContiPredefiniti.Image = Global.ObveVik.My.Resources.Resources.binder_50px
        Me.btnContiPredefiniti.Location = New System.Drawing.Point(336, 329)
        Me.btnContiPredefiniti.Name = "btnContiPredefiniti"
        Me.btnContiPredefiniti.Size = New System.Drawing.Size(152, 98)
        Me.btnContiPredefiniti.TabIndex = 68
        Me.btnContiPredefiniti.Text = "Associa Conti"
        Me.btnContiPredefiniti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnContiPredefiniti.UseVisualStyleBackColor = False
        '
        'btnLibroContabile
        '
        Me.btnLibroContabile.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnLibroContabile.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnLibroContabile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLibroContabile.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnLibroContabile.ForeColor = System.Drawing.Color.White
    End Sub

End Class
