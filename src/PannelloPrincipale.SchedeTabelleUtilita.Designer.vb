Partial Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PannelloPrincipale))
        Dim DataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnLibroContabile.Image = My.Resources.Resources.cashbook_50px
        Me.btnLibroContabile.Location = New System.Drawing.Point(20, 122)
        Me.btnLibroContabile.Name = "btnLibroContabile"
        Me.btnLibroContabile.Size = New System.Drawing.Size(155, 200)
        Me.btnLibroContabile.TabIndex = 67
        Me.btnLibroContabile.Text = "Libro Contabile"
        Me.btnLibroContabile.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLibroContabile.UseVisualStyleBackColor = False
        '
        'btnPianoDeiConti
        '
        Me.btnPianoDeiConti.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnPianoDeiConti.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnPianoDeiConti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPianoDeiConti.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnPianoDeiConti.ForeColor = System.Drawing.Color.White
        Me.btnPianoDeiConti.Image = My.Resources.Resources.general_ledger_50px
        Me.btnPianoDeiConti.Location = New System.Drawing.Point(182, 224)
        Me.btnPianoDeiConti.Name = "btnPianoDeiConti"
        Me.btnPianoDeiConti.Size = New System.Drawing.Size(306, 98)
        Me.btnPianoDeiConti.TabIndex = 67
        Me.btnPianoDeiConti.Text = "Piano dei conti"
        Me.btnPianoDeiConti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPianoDeiConti.UseVisualStyleBackColor = False
        '
        'btnBilancio
        '
        Me.btnBilancio.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnBilancio.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnBilancio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBilancio.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnBilancio.ForeColor = System.Drawing.Color.White
        Me.btnBilancio.Image = My.Resources.Resources.customs_clearance_50px
        Me.btnBilancio.Location = New System.Drawing.Point(20, 329)
        Me.btnBilancio.Name = "btnBilancio"
        Me.btnBilancio.Size = New System.Drawing.Size(313, 98)
        Me.btnBilancio.TabIndex = 66
        Me.btnBilancio.Text = "Bilancio"
        Me.btnBilancio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBilancio.UseVisualStyleBackColor = False
        '
        'btnScadenzarioIva
        '
        Me.btnScadenzarioIva.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnScadenzarioIva.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnScadenzarioIva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScadenzarioIva.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnScadenzarioIva.ForeColor = System.Drawing.Color.White
        Me.btnScadenzarioIva.Image = My.Resources.Resources.timesheet_50px
        Me.btnScadenzarioIva.Location = New System.Drawing.Point(336, 17)
        Me.btnScadenzarioIva.Name = "btnScadenzarioIva"
        Me.btnScadenzarioIva.Size = New System.Drawing.Size(152, 98)
        Me.btnScadenzarioIva.TabIndex = 24
        Me.btnScadenzarioIva.Text = "Scadenzario Iva"
        Me.btnScadenzarioIva.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnScadenzarioIva.UseVisualStyleBackColor = False
        '
        'panelTastiDocContabilità
        '
        Me.panelTastiDocContabilità.Controls.Add(Me.btnVisAllButtonContabilità)
        Me.panelTastiDocContabilità.Controls.Add(Me.MnuGestPartite)
        Me.panelTastiDocContabilità.Controls.Add(Me.MnuRegPrimaNotaCorrispettivi)
        Me.panelTastiDocContabilità.Controls.Add(Me.btnSituazionePatrimoniale)
        Me.panelTastiDocContabilità.Controls.Add(Me.MnuGiroconto)
        Me.panelTastiDocContabilità.Location = New System.Drawing.Point(500, 0)
        Me.panelTastiDocContabilità.Name = "panelTastiDocContabilità"
        Me.panelTastiDocContabilità.Size = New System.Drawing.Size(900, 422)
        Me.panelTastiDocContabilità.TabIndex = 65
        '
        'btnVisAllButtonContabilità
        '
        Me.btnVisAllButtonContabilità.BackColor = System.Drawing.Color.Transparent
        Me.btnVisAllButtonContabilità.BackgroundImage = CType(resources.GetObject("btnVisAllButtonContabilità.BackgroundImage"), System.Drawing.Image)
        Me.btnVisAllButtonContabilità.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisAllButtonContabilità.FlatAppearance.BorderSize = 0
        Me.btnVisAllButtonContabilità.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisAllButtonContabilità.Location = New System.Drawing.Point(4, 17)
        Me.btnVisAllButtonContabilità.Name = "btnVisAllButtonContabilità"
        Me.btnVisAllButtonContabilità.Size = New System.Drawing.Size(35, 35)
        Me.btnVisAllButtonContabilità.TabIndex = 64
        Me.btnVisAllButtonContabilità.UseVisualStyleBackColor = False
        Me.btnVisAllButtonContabilità.Visible = False
        '
        'MnuGestPartite
        '
        Me.MnuGestPartite.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.MnuGestPartite.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuGestPartite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuGestPartite.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuGestPartite.ForeColor = System.Drawing.Color.White
        Me.MnuGestPartite.Location = New System.Drawing.Point(60, 123)
        Me.MnuGestPartite.Name = "MnuGestPartite"
        Me.MnuGestPartite.Size = New System.Drawing.Size(312, 98)
        Me.MnuGestPartite.TabIndex = 26
        Me.MnuGestPartite.Text = " Partitario Clienti / Fornitori"
        Me.MnuGestPartite.UseVisualStyleBackColor = False
        '
        'MnuRegPrimaNotaCorrispettivi
        '
        Me.MnuRegPrimaNotaCorrispettivi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MnuRegPrimaNotaCorrispettivi.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuRegPrimaNotaCorrispettivi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuRegPrimaNotaCorrispettivi.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuRegPrimaNotaCorrispettivi.ForeColor = System.Drawing.Color.White
        Me.MnuRegPrimaNotaCorrispettivi.Location = New System.Drawing.Point(60, 17)
        Me.MnuRegPrimaNotaCorrispettivi.Name = "MnuRegPrimaNotaCorrispettivi"
        Me.MnuRegPrimaNotaCorrispettivi.Size = New System.Drawing.Size(152, 98)
        Me.MnuRegPrimaNotaCorrispettivi.TabIndex = 25
        Me.MnuRegPrimaNotaCorrispettivi.Text = " Corrispettivi"
        Me.MnuRegPrimaNotaCorrispettivi.UseVisualStyleBackColor = False
        '
        'btnSituazionePatrimoniale
        '
        Me.btnSituazionePatrimoniale.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnSituazionePatrimoniale.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnSituazionePatrimoniale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSituazionePatrimoniale.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnSituazionePatrimoniale.ForeColor = System.Drawing.Color.White
        Me.btnSituazionePatrimoniale.Location = New System.Drawing.Point(60, 229)
        Me.btnSituazionePatrimoniale.Name = "btnSituazionePatrimoniale"
        Me.btnSituazionePatrimoniale.Size = New System.Drawing.Size(312, 98)
        Me.btnSituazionePatrimoniale.TabIndex = 22
        Me.btnSituazionePatrimoniale.Text = " Situazione " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Patrimoniale"
        Me.btnSituazionePatrimoniale.UseVisualStyleBackColor = False
        '
        'MnuGiroconto
        '
        Me.MnuGiroconto.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.MnuGiroconto.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuGiroconto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuGiroconto.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuGiroconto.ForeColor = System.Drawing.Color.White
        Me.MnuGiroconto.Location = New System.Drawing.Point(220, 17)
        Me.MnuGiroconto.Name = "MnuGiroconto"
        Me.MnuGiroconto.Size = New System.Drawing.Size(152, 98)
        Me.MnuGiroconto.TabIndex = 23
        Me.MnuGiroconto.Text = " Giroconto"
        Me.MnuGiroconto.UseVisualStyleBackColor = False
        '
        'btnPrimaNotaIva
        '
        Me.btnPrimaNotaIva.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnPrimaNotaIva.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnPrimaNotaIva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrimaNotaIva.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnPrimaNotaIva.ForeColor = System.Drawing.Color.White
        Me.btnPrimaNotaIva.Image = My.Resources.Resources.w10_ereader_50px
        Me.btnPrimaNotaIva.Location = New System.Drawing.Point(182, 122)
        Me.btnPrimaNotaIva.Name = "btnPrimaNotaIva"
        Me.btnPrimaNotaIva.Size = New System.Drawing.Size(306, 98)
        Me.btnPrimaNotaIva.TabIndex = 21
        Me.btnPrimaNotaIva.Text = " Prima Nota Iva"
        Me.btnPrimaNotaIva.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrimaNotaIva.UseVisualStyleBackColor = False
        '
        'btnPrimaNotaContabile
        '
        Me.btnPrimaNotaContabile.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnPrimaNotaContabile.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnPrimaNotaContabile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrimaNotaContabile.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnPrimaNotaContabile.ForeColor = System.Drawing.Color.White
        Me.btnPrimaNotaContabile.Image = My.Resources.Resources.w10_book_and_pencil_50px
        Me.btnPrimaNotaContabile.Location = New System.Drawing.Point(20, 17)
        Me.btnPrimaNotaContabile.Name = "btnPrimaNotaContabile"
        Me.btnPrimaNotaContabile.Size = New System.Drawing.Size(313, 98)
        Me.btnPrimaNotaContabile.TabIndex = 20
        Me.btnPrimaNotaContabile.Text = " Prima Nota Cassa / Banca"
        Me.btnPrimaNotaContabile.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrimaNotaContabile.UseVisualStyleBackColor = False
        '
        'TabPage_Tabelle
        '
        Me.TabPage_Tabelle.AutoScroll = True
        Me.TabPage_Tabelle.BackColor = System.Drawing.Color.White
        Me.TabPage_Tabelle.Controls.Add(Me.panelTastiTabelle)
        Me.TabPage_Tabelle.Controls.Add(Me.ListiniToolStripMenuItem)
        Me.TabPage_Tabelle.Controls.Add(Me.MagazziniToolStripMenuItem)
        Me.TabPage_Tabelle.Controls.Add(Me.MnuTaglie)
        Me.TabPage_Tabelle.Controls.Add(Me.CategorieToolStripMenuItem)
        Me.TabPage_Tabelle.Controls.Add(Me.ClientiToolStripMenuItem)
        Me.TabPage_Tabelle.Controls.Add(Me.CodiciIVAToolStripMenuItem)
        Me.TabPage_Tabelle.Controls.Add(Me.MnuColori)
        Me.TabPage_Tabelle.Controls.Add(Me.PagamentoToolStripMenuItem)
        Me.TabPage_Tabelle.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_Tabelle.Name = "TabPage_Tabelle"
        Me.TabPage_Tabelle.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Tabelle.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_Tabelle.TabIndex = 10
        Me.TabPage_Tabelle.Text = "Tabelle"
        '
        'panelTastiTabelle
        '
        Me.panelTastiTabelle.Controls.Add(Me.btnVisAllButtonTabelle)
        Me.panelTastiTabelle.Controls.Add(Me.TipoDEstinazione)
        Me.panelTastiTabelle.Controls.Add(Me.CategorieClienteFornitoriToolStripMenuItem)
        Me.panelTastiTabelle.Controls.Add(Me.TrasportoToolStripMenuItem)
        Me.panelTastiTabelle.Controls.Add(Me.PortoToolStripMenuItem)
        Me.panelTastiTabelle.Controls.Add(Me.StatiToolStripMenuItem)
        Me.panelTastiTabelle.Controls.Add(Me.CausaleTrasportoToolStripMenuItem)
        Me.panelTastiTabelle.Controls.Add(Me.UnitàDiMisuraToolStripMenuItem)
        Me.panelTastiTabelle.Controls.Add(Me.SpedizioneToolStripMenuItem)
        Me.panelTastiTabelle.Location = New System.Drawing.Point(504, 0)
        Me.panelTastiTabelle.Name = "panelTastiTabelle"
        Me.panelTastiTabelle.Size = New System.Drawing.Size(900, 438)
        Me.panelTastiTabelle.TabIndex = 64
        '
        'btnVisAllButtonTabelle
        '
        Me.btnVisAllButtonTabelle.BackColor = System.Drawing.Color.Transparent
        Me.btnVisAllButtonTabelle.BackgroundImage = CType(resources.GetObject("btnVisAllButtonTabelle.BackgroundImage"), System.Drawing.Image)
        Me.btnVisAllButtonTabelle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisAllButtonTabelle.FlatAppearance.BorderSize = 0
        Me.btnVisAllButtonTabelle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisAllButtonTabelle.Location = New System.Drawing.Point(4, 17)
        Me.btnVisAllButtonTabelle.Name = "btnVisAllButtonTabelle"
        Me.btnVisAllButtonTabelle.Size = New System.Drawing.Size(35, 35)
        Me.btnVisAllButtonTabelle.TabIndex = 64
        Me.btnVisAllButtonTabelle.UseVisualStyleBackColor = False
        Me.btnVisAllButtonTabelle.Visible = False
        '
        'TipoDEstinazione
        '
        Me.TipoDEstinazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.TipoDEstinazione.ContextMenuStrip = Me.mnuCambiaColore
        Me.TipoDEstinazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TipoDEstinazione.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TipoDEstinazione.ForeColor = System.Drawing.Color.White
        Me.TipoDEstinazione.Location = New System.Drawing.Point(57, 326)
        Me.TipoDEstinazione.Name = "TipoDEstinazione"
        Me.TipoDEstinazione.Size = New System.Drawing.Size(307, 98)
        Me.TipoDEstinazione.TabIndex = 46
        Me.TipoDEstinazione.Text = " Tipo Destinazione"
        Me.TipoDEstinazione.UseVisualStyleBackColor = False
        '
        'CategorieClienteFornitoriToolStripMenuItem
        '
        Me.CategorieClienteFornitoriToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.CategorieClienteFornitoriToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.CategorieClienteFornitoriToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CategorieClienteFornitoriToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CategorieClienteFornitoriToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.CategorieClienteFornitoriToolStripMenuItem.Location = New System.Drawing.Point(57, 17)
        Me.CategorieClienteFornitoriToolStripMenuItem.Name = "CategorieClienteFornitoriToolStripMenuItem"
        Me.CategorieClienteFornitoriToolStripMenuItem.Size = New System.Drawing.Size(152, 200)
        Me.CategorieClienteFornitoriToolStripMenuItem.TabIndex = 41
        Me.CategorieClienteFornitoriToolStripMenuItem.Text = " Categorie Cliente / Fornitori"
        Me.CategorieClienteFornitoriToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'TrasportoToolStripMenuItem
        '
        Me.TrasportoToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.TrasportoToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.TrasportoToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TrasportoToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TrasportoToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.TrasportoToolStripMenuItem.Location = New System.Drawing.Point(375, 221)
        Me.TrasportoToolStripMenuItem.Name = "TrasportoToolStripMenuItem"
        Me.TrasportoToolStripMenuItem.Size = New System.Drawing.Size(152, 98)
        Me.TrasportoToolStripMenuItem.TabIndex = 45
        Me.TrasportoToolStripMenuItem.Text = " Vettore"
        Me.TrasportoToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'PortoToolStripMenuItem
        '
        Me.PortoToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.PortoToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.PortoToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PortoToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.PortoToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.PortoToolStripMenuItem.Location = New System.Drawing.Point(57, 221)
        Me.PortoToolStripMenuItem.Name = "PortoToolStripMenuItem"
        Me.PortoToolStripMenuItem.Size = New System.Drawing.Size(152, 98)
        Me.PortoToolStripMenuItem.TabIndex = 28
        Me.PortoToolStripMenuItem.Text = " Porto"
        Me.PortoToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'StatiToolStripMenuItem
        '
        Me.StatiToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.StatiToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.StatiToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StatiToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.StatiToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.StatiToolStripMenuItem.Location = New System.Drawing.Point(375, 121)
        Me.StatiToolStripMenuItem.Name = "StatiToolStripMenuItem"
        Me.StatiToolStripMenuItem.Size = New System.Drawing.Size(152, 98)
        Me.StatiToolStripMenuItem.TabIndex = 43
        Me.StatiToolStripMenuItem.Text = " Stati"
        Me.StatiToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'CausaleTrasportoToolStripMenuItem
        '
        Me.CausaleTrasportoToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.CausaleTrasportoToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.CausaleTrasportoToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CausaleTrasportoToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CausaleTrasportoToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.CausaleTrasportoToolStripMenuItem.Location = New System.Drawing.Point(220, 17)
        Me.CausaleTrasportoToolStripMenuItem.Name = "CausaleTrasportoToolStripMenuItem"
        Me.CausaleTrasportoToolStripMenuItem.Size = New System.Drawing.Size(307, 98)
        Me.CausaleTrasportoToolStripMenuItem.TabIndex = 42
        Me.CausaleTrasportoToolStripMenuItem.Text = " Causale Trasporto"
        Me.CausaleTrasportoToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'UnitàDiMisuraToolStripMenuItem
        '
        Me.UnitàDiMisuraToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.UnitàDiMisuraToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.UnitàDiMisuraToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UnitàDiMisuraToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.UnitàDiMisuraToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.UnitàDiMisuraToolStripMenuItem.Location = New System.Drawing.Point(220, 221)
        Me.UnitàDiMisuraToolStripMenuItem.Name = "UnitàDiMisuraToolStripMenuItem"
        Me.UnitàDiMisuraToolStripMenuItem.Size = New System.Drawing.Size(152, 98)
        Me.UnitàDiMisuraToolStripMenuItem.TabIndex = 31
        Me.UnitàDiMisuraToolStripMenuItem.Text = " Unità di Misura"
        Me.UnitàDiMisuraToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'SpedizioneToolStripMenuItem
        '
        Me.SpedizioneToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.SpedizioneToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.SpedizioneToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SpedizioneToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.SpedizioneToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.SpedizioneToolStripMenuItem.Location = New System.Drawing.Point(220, 121)
        Me.SpedizioneToolStripMenuItem.Name = "SpedizioneToolStripMenuItem"
        Me.SpedizioneToolStripMenuItem.Size = New System.Drawing.Size(152, 98)
        Me.SpedizioneToolStripMenuItem.TabIndex = 32
        Me.SpedizioneToolStripMenuItem.Text = " Spedizione"
        Me.SpedizioneToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'ListiniToolStripMenuItem
        '
        Me.ListiniToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.ListiniToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.ListiniToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ListiniToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ListiniToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ListiniToolStripMenuItem.Image = My.Resources.Resources.w10_btnListini_32px
        Me.ListiniToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ListiniToolStripMenuItem.Location = New System.Drawing.Point(20, 221)
        Me.ListiniToolStripMenuItem.Name = "ListiniToolStripMenuItem"
        Me.ListiniToolStripMenuItem.Size = New System.Drawing.Size(152, 98)
        Me.ListiniToolStripMenuItem.TabIndex = 40
        Me.ListiniToolStripMenuItem.Text = " Listini"
        Me.ListiniToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'MagazziniToolStripMenuItem
        '
        Me.MagazziniToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.MagazziniToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.MagazziniToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MagazziniToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MagazziniToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.MagazziniToolStripMenuItem.Image = My.Resources.Resources.w10_btnMagazzini_32px
        Me.MagazziniToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.MagazziniToolStripMenuItem.Location = New System.Drawing.Point(179, 17)
        Me.MagazziniToolStripMenuItem.Name = "MagazziniToolStripMenuItem"
        Me.MagazziniToolStripMenuItem.Size = New System.Drawing.Size(152, 200)
        Me.MagazziniToolStripMenuItem.TabIndex = 39
        Me.MagazziniToolStripMenuItem.Text = " Magazzini"
        Me.MagazziniToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'MnuTaglie
        '
        Me.MnuTaglie.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.MnuTaglie.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuTaglie.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuTaglie.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuTaglie.ForeColor = System.Drawing.Color.White
        Me.MnuTaglie.Image = My.Resources.Resources.w10_btnTaglie_32px
        Me.MnuTaglie.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.MnuTaglie.Location = New System.Drawing.Point(20, 324)
        Me.MnuTaglie.Name = "MnuTaglie"
        Me.MnuTaglie.Size = New System.Drawing.Size(310, 98)
        Me.MnuTaglie.TabIndex = 38
        Me.MnuTaglie.Text = " Taglie"
        Me.MnuTaglie.UseVisualStyleBackColor = False
        '
        'CategorieToolStripMenuItem
        '
        Me.CategorieToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.CategorieToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.CategorieToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CategorieToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CategorieToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.CategorieToolStripMenuItem.Image = My.Resources.Resources.w10_btnCategorie_32px
        Me.CategorieToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CategorieToolStripMenuItem.Location = New System.Drawing.Point(20, 17)
        Me.CategorieToolStripMenuItem.Name = "CategorieToolStripMenuItem"
        Me.CategorieToolStripMenuItem.Size = New System.Drawing.Size(152, 200)
        Me.CategorieToolStripMenuItem.TabIndex = 37
        Me.CategorieToolStripMenuItem.Text = " Categorie"
        Me.CategorieToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'ClientiToolStripMenuItem
        '
        Me.ClientiToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.ClientiToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.ClientiToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClientiToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ClientiToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ClientiToolStripMenuItem.Image = My.Resources.Resources.w10_btnAspettoBeni_32px
        Me.ClientiToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ClientiToolStripMenuItem.Location = New System.Drawing.Point(340, 17)
        Me.ClientiToolStripMenuItem.Name = "ClientiToolStripMenuItem"
        Me.ClientiToolStripMenuItem.Size = New System.Drawing.Size(152, 98)
        Me.ClientiToolStripMenuItem.TabIndex = 36
        Me.ClientiToolStripMenuItem.Text = " Aspetto Beni"
        Me.ClientiToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'CodiciIVAToolStripMenuItem
        '
        Me.CodiciIVAToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.CodiciIVAToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.CodiciIVAToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CodiciIVAToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CodiciIVAToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.CodiciIVAToolStripMenuItem.Image = My.Resources.Resources.w10_dividends_32px
        Me.CodiciIVAToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CodiciIVAToolStripMenuItem.Location = New System.Drawing.Point(340, 119)
        Me.CodiciIVAToolStripMenuItem.Name = "CodiciIVAToolStripMenuItem"
        Me.CodiciIVAToolStripMenuItem.Size = New System.Drawing.Size(152, 98)
        Me.CodiciIVAToolStripMenuItem.TabIndex = 33
        Me.CodiciIVAToolStripMenuItem.Text = " Codici IVA"
        Me.CodiciIVAToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'MnuColori
        '
        Me.MnuColori.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MnuColori.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuColori.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuColori.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuColori.ForeColor = System.Drawing.Color.White
        Me.MnuColori.Image = My.Resources.Resources.w10_btnColori_32px
        Me.MnuColori.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.MnuColori.Location = New System.Drawing.Point(340, 222)
        Me.MnuColori.Name = "MnuColori"
        Me.MnuColori.Size = New System.Drawing.Size(152, 200)
        Me.MnuColori.TabIndex = 29
        Me.MnuColori.Text = " Colori"
        Me.MnuColori.UseVisualStyleBackColor = False
        '
        'PagamentoToolStripMenuItem
        '
        Me.PagamentoToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.PagamentoToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.PagamentoToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PagamentoToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.PagamentoToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.PagamentoToolStripMenuItem.Image = My.Resources.Resources.w10_btnModalitàPagamento_32px
        Me.PagamentoToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.PagamentoToolStripMenuItem.Location = New System.Drawing.Point(179, 221)
        Me.PagamentoToolStripMenuItem.Name = "PagamentoToolStripMenuItem"
        Me.PagamentoToolStripMenuItem.Size = New System.Drawing.Size(152, 98)
        Me.PagamentoToolStripMenuItem.TabIndex = 26
        Me.PagamentoToolStripMenuItem.Text = "Modalità Pagamento"
        Me.PagamentoToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'TabPage_Utilità
        '
        Me.TabPage_Utilità.AutoScroll = True
        Me.TabPage_Utilità.BackColor = System.Drawing.Color.White
        Me.TabPage_Utilità.Controls.Add(Me.panelTastiUtilità)
        Me.TabPage_Utilità.Controls.Add(Me.btnPlanning)
        Me.TabPage_Utilità.Controls.Add(Me.MnuPromemoria)
        Me.TabPage_Utilità.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_Utilità.Name = "TabPage_Utilità"
        Me.TabPage_Utilità.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_Utilità.TabIndex = 2
        Me.TabPage_Utilità.Text = "Utilità"
        '
        'panelTastiUtilità
        '
        Me.panelTastiUtilità.Controls.Add(Me.MnuLogAttività)
        Me.panelTastiUtilità.Controls.Add(Me.btnMemo)
        Me.panelTastiUtilità.Controls.Add(Me.btnVisAllButtonUtilità)
        Me.panelTastiUtilità.Controls.Add(Me.MnuElencoProvvigioni)
        Me.panelTastiUtilità.Controls.Add(Me.btnGestioneUtenti)
        Me.panelTastiUtilità.Controls.Add(Me.GuidaToolStripMenuItem)
        Me.panelTastiUtilità.Controls.Add(Me.MnuEsportaPerDATEV)
        Me.panelTastiUtilità.Controls.Add(Me.AggiornaCategorieToolStripMenuItem)
        Me.panelTastiUtilità.Controls.Add(Me.AggiornaAliquoteToolStripMenuItem)
        Me.panelTastiUtilità.Controls.Add(Me.OrigineDatabaseToolStripMenuItem)
        Me.panelTastiUtilità.Controls.Add(Me.mnuCalcolaCF)
        Me.panelTastiUtilità.Controls.Add(Me.MnuInvioEmail)
        Me.panelTastiUtilità.Controls.Add(Me.MnuCercaAggiornamento)
        Me.panelTastiUtilità.Location = New System.Drawing.Point(435, 0)
        Me.panelTastiUtilità.Name = "panelTastiUtilità"
        Me.panelTastiUtilità.Size = New System.Drawing.Size(900, 436)
        Me.panelTastiUtilità.TabIndex = 64
        '
        'MnuLogAttività
        '
        Me.MnuLogAttività.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.MnuLogAttività.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuLogAttività.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuLogAttività.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuLogAttività.ForeColor = System.Drawing.Color.White
        Me.MnuLogAttività.Location = New System.Drawing.Point(222, 333)
        Me.MnuLogAttività.Name = "MnuLogAttività"
        Me.MnuLogAttività.Size = New System.Drawing.Size(312, 98)
        Me.MnuLogAttività.TabIndex = 66
        Me.MnuLogAttività.Text = "Elenco Log Attività"
        Me.MnuLogAttività.UseVisualStyleBackColor = False
        '
        'btnMemo
        '
        Me.btnMemo.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnMemo.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnMemo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMemo.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnMemo.ForeColor = System.Drawing.Color.White
        Me.btnMemo.Location = New System.Drawing.Point(61, 332)
        Me.btnMemo.Name = "btnMemo"
        Me.btnMemo.Size = New System.Drawing.Size(152, 98)
        Me.btnMemo.TabIndex = 65
        Me.btnMemo.Text = "Memo"
        Me.btnMemo.UseVisualStyleBackColor = False
        '
        'btnVisAllButtonUtilità
        '
        Me.btnVisAllButtonUtilità.BackColor = System.Drawing.Color.Transparent
        Me.btnVisAllButtonUtilità.BackgroundImage = CType(resources.GetObject("btnVisAllButtonUtilità.BackgroundImage"), System.Drawing.Image)
        Me.btnVisAllButtonUtilità.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisAllButtonUtilità.FlatAppearance.BorderSize = 0
        Me.btnVisAllButtonUtilità.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisAllButtonUtilità.Location = New System.Drawing.Point(4, 17)
        Me.btnVisAllButtonUtilità.Name = "btnVisAllButtonUtilità"
        Me.btnVisAllButtonUtilità.Size = New System.Drawing.Size(35, 35)
        Me.btnVisAllButtonUtilità.TabIndex = 64
        Me.btnVisAllButtonUtilità.UseVisualStyleBackColor = False
        Me.btnVisAllButtonUtilità.Visible = False
        '
        'MnuElencoProvvigioni
        '
        Me.MnuElencoProvvigioni.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MnuElencoProvvigioni.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuElencoProvvigioni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuElencoProvvigioni.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuElencoProvvigioni.ForeColor = System.Drawing.Color.White
        Me.MnuElencoProvvigioni.Location = New System.Drawing.Point(222, 122)
        Me.MnuElencoProvvigioni.Name = "MnuElencoProvvigioni"
        Me.MnuElencoProvvigioni.Size = New System.Drawing.Size(312, 98)
        Me.MnuElencoProvvigioni.TabIndex = 37
        Me.MnuElencoProvvigioni.Text = " Liquida Provvigioni Agenti"
        Me.MnuElencoProvvigioni.UseVisualStyleBackColor = False
        '
        'btnGestioneUtenti
        '
        Me.btnGestioneUtenti.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnGestioneUtenti.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnGestioneUtenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGestioneUtenti.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnGestioneUtenti.ForeColor = System.Drawing.Color.White
        Me.btnGestioneUtenti.Location = New System.Drawing.Point(60, 17)
        Me.btnGestioneUtenti.Name = "btnGestioneUtenti"
        Me.btnGestioneUtenti.Size = New System.Drawing.Size(152, 203)
        Me.btnGestioneUtenti.TabIndex = 27
        Me.btnGestioneUtenti.Text = " Gestione Utenti"
        Me.btnGestioneUtenti.UseVisualStyleBackColor = False
        '
        'GuidaToolStripMenuItem
        '
        Me.GuidaToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.GuidaToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.GuidaToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GuidaToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GuidaToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.GuidaToolStripMenuItem.Location = New System.Drawing.Point(60, 229)
        Me.GuidaToolStripMenuItem.Name = "GuidaToolStripMenuItem"
        Me.GuidaToolStripMenuItem.Size = New System.Drawing.Size(152, 98)
        Me.GuidaToolStripMenuItem.TabIndex = 33
        Me.GuidaToolStripMenuItem.Text = " Guida Evralix"
        Me.GuidaToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'MnuEsportaPerDATEV
        '
        Me.MnuEsportaPerDATEV.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MnuEsportaPerDATEV.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuEsportaPerDATEV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuEsportaPerDATEV.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuEsportaPerDATEV.ForeColor = System.Drawing.Color.White
        Me.MnuEsportaPerDATEV.Location = New System.Drawing.Point(382, 229)
        Me.MnuEsportaPerDATEV.Name = "MnuEsportaPerDATEV"
        Me.MnuEsportaPerDATEV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MnuEsportaPerDATEV.Size = New System.Drawing.Size(312, 98)
        Me.MnuEsportaPerDATEV.TabIndex = 36
        Me.MnuEsportaPerDATEV.Text = "Esportazione " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dati per DATEV"
        Me.MnuEsportaPerDATEV.UseVisualStyleBackColor = False
        '
        'AggiornaCategorieToolStripMenuItem
        '
        Me.AggiornaCategorieToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.AggiornaCategorieToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.AggiornaCategorieToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AggiornaCategorieToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.AggiornaCategorieToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.AggiornaCategorieToolStripMenuItem.Location = New System.Drawing.Point(382, 17)
        Me.AggiornaCategorieToolStripMenuItem.Name = "AggiornaCategorieToolStripMenuItem"
        Me.AggiornaCategorieToolStripMenuItem.Size = New System.Drawing.Size(312, 98)
        Me.AggiornaCategorieToolStripMenuItem.TabIndex = 29
        Me.AggiornaCategorieToolStripMenuItem.Text = " Aggiorna Categorie"
        Me.AggiornaCategorieToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'AggiornaAliquoteToolStripMenuItem
        '
        Me.AggiornaAliquoteToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.AggiornaAliquoteToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.AggiornaAliquoteToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AggiornaAliquoteToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.AggiornaAliquoteToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.AggiornaAliquoteToolStripMenuItem.Location = New System.Drawing.Point(222, 17)
        Me.AggiornaAliquoteToolStripMenuItem.Name = "AggiornaAliquoteToolStripMenuItem"
        Me.AggiornaAliquoteToolStripMenuItem.Size = New System.Drawing.Size(152, 98)
        Me.AggiornaAliquoteToolStripMenuItem.TabIndex = 28
        Me.AggiornaAliquoteToolStripMenuItem.Text = " Aggiorna Aliquote"
        Me.AggiornaAliquoteToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'OrigineDatabaseToolStripMenuItem
        '
        Me.OrigineDatabaseToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.OrigineDatabaseToolStripMenuItem.ContextMenuStrip = Me.mnuCambiaColore
        Me.OrigineDatabaseToolStripMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OrigineDatabaseToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.OrigineDatabaseToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.OrigineDatabaseToolStripMenuItem.Location = New System.Drawing.Point(698, 17)
        Me.OrigineDatabaseToolStripMenuItem.Name = "OrigineDatabaseToolStripMenuItem"
        Me.OrigineDatabaseToolStripMenuItem.Size = New System.Drawing.Size(152, 203)
        Me.OrigineDatabaseToolStripMenuItem.TabIndex = 35
        Me.OrigineDatabaseToolStripMenuItem.Text = " Origine  Database"
        Me.OrigineDatabaseToolStripMenuItem.UseVisualStyleBackColor = False
        '
        'mnuCalcolaCF
        '
        Me.mnuCalcolaCF.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.mnuCalcolaCF.ContextMenuStrip = Me.mnuCambiaColore
        Me.mnuCalcolaCF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.mnuCalcolaCF.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.mnuCalcolaCF.ForeColor = System.Drawing.Color.White
        Me.mnuCalcolaCF.Location = New System.Drawing.Point(540, 122)
        Me.mnuCalcolaCF.Name = "mnuCalcolaCF"
        Me.mnuCalcolaCF.Size = New System.Drawing.Size(152, 98)
        Me.mnuCalcolaCF.TabIndex = 32
        Me.mnuCalcolaCF.Text = "Genera " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Codice Fiscale"
        Me.mnuCalcolaCF.UseVisualStyleBackColor = False
        '
        'MnuInvioEmail
        '
        Me.MnuInvioEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.MnuInvioEmail.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuInvioEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuInvioEmail.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuInvioEmail.ForeColor = System.Drawing.Color.White
        Me.MnuInvioEmail.Location = New System.Drawing.Point(222, 229)
        Me.MnuInvioEmail.Name = "MnuInvioEmail"
        Me.MnuInvioEmail.Size = New System.Drawing.Size(152, 98)
        Me.MnuInvioEmail.TabIndex = 34
        Me.MnuInvioEmail.Text = " Invio Email"
        Me.MnuInvioEmail.UseVisualStyleBackColor = False
        '
        'MnuCercaAggiornamento
        '
        Me.MnuCercaAggiornamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.MnuCercaAggiornamento.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuCercaAggiornamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuCercaAggiornamento.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuCercaAggiornamento.ForeColor = System.Drawing.Color.White
        Me.MnuCercaAggiornamento.Location = New System.Drawing.Point(698, 229)
        Me.MnuCercaAggiornamento.Name = "MnuCercaAggiornamento"
        Me.MnuCercaAggiornamento.Size = New System.Drawing.Size(152, 98)
        Me.MnuCercaAggiornamento.TabIndex = 30
        Me.MnuCercaAggiornamento.Text = " Cerca Aggiornamenti Evralix"
        Me.MnuCercaAggiornamento.UseVisualStyleBackColor = False
        '
        'btnPlanning
        '
        Me.btnPlanning.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnPlanning.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnPlanning.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlanning.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnPlanning.ForeColor = System.Drawing.Color.White
        Me.btnPlanning.Image = My.Resources.Resources.w10_baby_calendar_50px
        Me.btnPlanning.Location = New System.Drawing.Point(225, 17)
        Me.btnPlanning.Name = "btnPlanning"
        Me.btnPlanning.Size = New System.Drawing.Size(197, 310)
        Me.btnPlanning.TabIndex = 26
        Me.btnPlanning.Text = " Planning Appuntamenti"
        Me.btnPlanning.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPlanning.UseVisualStyleBackColor = False
        '
        'MnuPromemoria
        '
        Me.MnuPromemoria.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.MnuPromemoria.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuPromemoria.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuPromemoria.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuPromemoria.ForeColor = System.Drawing.Color.White
        Me.MnuPromemoria.Image = My.Resources.Resources.w10_calendar_document_50px
        Me.MnuPromemoria.Location = New System.Drawing.Point(20, 17)
        Me.MnuPromemoria.Name = "MnuPromemoria"
        Me.MnuPromemoria.Size = New System.Drawing.Size(197, 310)
        Me.MnuPromemoria.TabIndex = 25
        Me.MnuPromemoria.Text = " Promemoria Conti"
        Me.MnuPromemoria.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MnuPromemoria.UseVisualStyleBackColor = False
        '
        'TabPage_WebService
        '
        Me.TabPage_WebService.AutoScroll = True
        Me.TabPage_WebService.BackColor = System.Drawing.Color.White
        Me.TabPage_WebService.Controls.Add(Me.MnuCredenzialiSQL)
        Me.TabPage_WebService.Controls.Add(Me.btnInvioSuPrestashop)
        Me.TabPage_WebService.Controls.Add(Me.btnOrdiniWeb)
        Me.TabPage_WebService.Controls.Add(Me.btnSincronizzaTraSedi)
        Me.TabPage_WebService.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_WebService.Name = "TabPage_WebService"
        Me.TabPage_WebService.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_WebService.TabIndex = 9
        Me.TabPage_WebService.Text = "Web Service"
        '
        'MnuCredenzialiSQL
        '
        Me.MnuCredenzialiSQL.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.MnuCredenzialiSQL.ContextMenuStrip = Me.mnuCambiaColore
        Me.MnuCredenzialiSQL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuCredenzialiSQL.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MnuCredenzialiSQL.ForeColor = System.Drawing.Color.White
        Me.MnuCredenzialiSQL.Image = My.Resources.Resources.w10_access_50px
        Me.MnuCredenzialiSQL.Location = New System.Drawing.Point(426, 17)
        Me.MnuCredenzialiSQL.Name = "MnuCredenzialiSQL"
        Me.MnuCredenzialiSQL.Size = New System.Drawing.Size(152, 98)
        Me.MnuCredenzialiSQL.TabIndex = 32
        Me.MnuCredenzialiSQL.Text = "Web Service"
        Me.MnuCredenzialiSQL.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MnuCredenzialiSQL.UseVisualStyleBackColor = False
        '
        'btnInvioSuPrestashop
        '
        Me.btnInvioSuPrestashop.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnInvioSuPrestashop.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnInvioSuPrestashop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvioSuPrestashop.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnInvioSuPrestashop.ForeColor = System.Drawing.Color.White
        Me.btnInvioSuPrestashop.Image = My.Resources.Resources.w10_shopify_50px
        Me.btnInvioSuPrestashop.Location = New System.Drawing.Point(426, 124)
        Me.btnInvioSuPrestashop.Name = "btnInvioSuPrestashop"
        Me.btnInvioSuPrestashop.Size = New System.Drawing.Size(152, 203)
        Me.btnInvioSuPrestashop.TabIndex = 28
        Me.btnInvioSuPrestashop.Text = " E-commerce"
        Me.btnInvioSuPrestashop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnInvioSuPrestashop.UseVisualStyleBackColor = False
        '
        'btnOrdiniWeb
        '
        Me.btnOrdiniWeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.btnOrdiniWeb.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnOrdiniWeb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOrdiniWeb.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnOrdiniWeb.ForeColor = System.Drawing.Color.White
        Me.btnOrdiniWeb.Image = My.Resources.Resources.w10_internet_of_things_50px
        Me.btnOrdiniWeb.Location = New System.Drawing.Point(223, 17)
        Me.btnOrdiniWeb.Name = "btnOrdiniWeb"
        Me.btnOrdiniWeb.Size = New System.Drawing.Size(197, 310)
        Me.btnOrdiniWeb.TabIndex = 27
        Me.btnOrdiniWeb.Text = " Ordini Web"
        Me.btnOrdiniWeb.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOrdiniWeb.UseVisualStyleBackColor = False
        '
        'btnSincronizzaTraSedi
        '
        Me.btnSincronizzaTraSedi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnSincronizzaTraSedi.ContextMenuStrip = Me.mnuCambiaColore
        Me.btnSincronizzaTraSedi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSincronizzaTraSedi.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnSincronizzaTraSedi.ForeColor = System.Drawing.Color.White
        Me.btnSincronizzaTraSedi.Image = My.Resources.Resources.w10_computers_connecting_50px
        Me.btnSincronizzaTraSedi.Location = New System.Drawing.Point(20, 17)
        Me.btnSincronizzaTraSedi.Name = "btnSincronizzaTraSedi"
        Me.btnSincronizzaTraSedi.Size = New System.Drawing.Size(197, 310)
        Me.btnSincronizzaTraSedi.TabIndex = 26
        Me.btnSincronizzaTraSedi.Text = " Sincronizza tra Sedi Distaccate"
        Me.btnSincronizzaTraSedi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSincronizzaTraSedi.UseVisualStyleBackColor = False
        '
        'TabPage_Andamento
        '
        Me.TabPage_Andamento.AutoScroll = True
        Me.TabPage_Andamento.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage_Andamento.Controls.Add(Me.Panel8)
        Me.TabPage_Andamento.Controls.Add(Me.Panel6)
        Me.TabPage_Andamento.Controls.Add(Me.SplitContainer4)
        Me.TabPage_Andamento.Controls.Add(Me.Panel3)
        Me.TabPage_Andamento.Controls.Add(Me.GroupBox2)
        Me.TabPage_Andamento.Controls.Add(Me.GroupBox1)
        Me.TabPage_Andamento.Controls.Add(Me.Chart1)
        Me.TabPage_Andamento.Controls.Add(Me.PBAndamento)
        Me.TabPage_Andamento.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_Andamento.Name = "TabPage_Andamento"
        Me.TabPage_Andamento.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Andamento.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_Andamento.TabIndex = 11
        Me.TabPage_Andamento.Text = "Andamento"
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackColor = System.Drawing.SystemColors.Info
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Location = New System.Drawing.Point(1103, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(10, 332)
        Me.Panel8.TabIndex = 33
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Controls.Add(Me.Label10)
        Me.Panel6.Controls.Add(Me.cmbAnno1)
        Me.Panel6.Controls.Add(Me.opzAdOggi)
        Me.Panel6.Controls.Add(Me.opzAnno1)
        Me.Panel6.Location = New System.Drawing.Point(8, 125)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1088, 29)
        Me.Panel6.TabIndex = 36
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.ckTop10)
        Me.Panel7.Controls.Add(Me.ckTop5)
        Me.Panel7.Controls.Add(Me.ckTop3)
        Me.Panel7.Location = New System.Drawing.Point(12, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(341, 22)
        Me.Panel7.TabIndex = 23
        '
        'ckTop10
        '
        Me.ckTop10.AutoSize = True
        Me.ckTop10.Location = New System.Drawing.Point(133, 2)
        Me.ckTop10.Name = "ckTop10"
        Me.ckTop10.Size = New System.Drawing.Size(57, 19)
        Me.ckTop10.TabIndex = 2
        Me.ckTop10.Text = "Top10"
        Me.ckTop10.UseVisualStyleBackColor = True
        '
        'ckTop5
        '
        Me.ckTop5.AutoSize = True
        Me.ckTop5.Location = New System.Drawing.Point(70, 2)
        Me.ckTop5.Name = "ckTop5"
        Me.ckTop5.Size = New System.Drawing.Size(51, 19)
        Me.ckTop5.TabIndex = 1
        Me.ckTop5.Text = "Top5"
        Me.ckTop5.UseVisualStyleBackColor = True
        '
        'ckTop3
        '
        Me.ckTop3.AutoSize = True
        Me.ckTop3.Checked = True
        Me.ckTop3.Location = New System.Drawing.Point(7, 2)
        Me.ckTop3.Name = "ckTop3"
        Me.ckTop3.Size = New System.Drawing.Size(51, 19)
        Me.ckTop3.TabIndex = 0
        Me.ckTop3.TabStop = True
        Me.ckTop3.Text = "Top3"
        Me.ckTop3.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(370, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(169, 21)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Periodo di riferimento"
        '
        'cmbAnno1
        '
        Me.cmbAnno1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbAnno1.Enabled = False
        Me.cmbAnno1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbAnno1.FormattingEnabled = True
        Me.cmbAnno1.Items.AddRange(New Object() {"2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030"})
        Me.cmbAnno1.Location = New System.Drawing.Point(722, 4)
        Me.cmbAnno1.Name = "cmbAnno1"
        Me.cmbAnno1.Size = New System.Drawing.Size(90, 21)
        Me.cmbAnno1.TabIndex = 21
        '
        'opzAdOggi
        '
        Me.opzAdOggi.AutoSize = True
        Me.opzAdOggi.BackColor = System.Drawing.Color.Transparent
        Me.opzAdOggi.Checked = True
        Me.opzAdOggi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAdOggi.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzAdOggi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzAdOggi.Location = New System.Drawing.Point(545, 6)
        Me.opzAdOggi.Name = "opzAdOggi"
        Me.opzAdOggi.Size = New System.Drawing.Size(93, 17)
        Me.opzAdOggi.TabIndex = 19
        Me.opzAdOggi.TabStop = True
        Me.opzAdOggi.Text = "Fino ad Oggi"
        Me.opzAdOggi.UseVisualStyleBackColor = False
        '
        'opzAnno1
        '
        Me.opzAnno1.AutoSize = True
        Me.opzAnno1.BackColor = System.Drawing.Color.Transparent
        Me.opzAnno1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAnno1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzAnno1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzAnno1.Location = New System.Drawing.Point(644, 6)
        Me.opzAnno1.Name = "opzAnno1"
        Me.opzAnno1.Size = New System.Drawing.Size(72, 17)
        Me.opzAnno1.TabIndex = 20
        Me.opzAnno1.Text = "Per Anno"
        Me.opzAnno1.UseVisualStyleBackColor = False
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer4.Location = New System.Drawing.Point(8, 157)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.SplitContainer5)
        Me.SplitContainer4.Size = New System.Drawing.Size(1088, 145)
        Me.SplitContainer4.SplitterDistance = 592
        Me.SplitContainer4.TabIndex = 35
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgTopArticoli)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblTopArt)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer2.Size = New System.Drawing.Size(592, 145)
        Me.SplitContainer2.SplitterDistance = 79
        Me.SplitContainer2.TabIndex = 23
        '
        'dgTopArticoli
        '
        Me.dgTopArticoli.AllowUserToAddRows = False
        Me.dgTopArticoli.AllowUserToDeleteRows = False
        DataGridViewCellStyle.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.dgTopArticoli.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle
        Me.dgTopArticoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgTopArticoli.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.dgTopArticoli.BorderStyle = System.Windows.Forms.BorderStyle.None
End Sub

End Class
