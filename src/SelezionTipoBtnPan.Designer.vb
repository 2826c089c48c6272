<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelezionTipoBtnPan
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
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Scheda Veicolo")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Scheda Intervento Tecnico")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Catalogo Veicoli")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gestione Contratti")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gestione Veicoli", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4})
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Clienti")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fornitori")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Agenti")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Elenco Nominativi")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Anagrafiche", New System.Windows.Forms.TreeNode() {TreeNode6, TreeNode7, TreeNode8, TreeNode9})
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ricambi")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Elenco Ricambi")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Inventario")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Elenco Movimenti")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Articoli in Esaurimento")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Statistiche")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ricambi / Magazzino", New System.Windows.Forms.TreeNode() {TreeNode11, TreeNode12, TreeNode13, TreeNode14, TreeNode15, TreeNode16})
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fattura Immediata")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fattura Accompagnatoria")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Preventivo")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vendita al Banco")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vendita al Banco Touch Screen")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("D.D.T.")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ordine Cliente")
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fattura Elettronica")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Genera Fattura da Ordine")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Documenti Cliente", New System.Windows.Forms.TreeNode() {TreeNode18, TreeNode19, TreeNode20, TreeNode21, TreeNode22, TreeNode23, TreeNode24, TreeNode25, TreeNode26})
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fattura Carico Magazzino")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("D.D.T. Carico Magazzino ")
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ordini Acquisto Fornitore")
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fattura Fornitore")
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reso al Fornitore")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Nota di Credito Fornitore")
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Documenti Fornitore", New System.Windows.Forms.TreeNode() {TreeNode28, TreeNode29, TreeNode30, TreeNode31, TreeNode32, TreeNode33})
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Scadenze Pagamenti")
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Doc. Entrate / Uscite")
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gestione Assegni")
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Emissione RI.BA.")
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pagamenti", New System.Windows.Forms.TreeNode() {TreeNode35, TreeNode36, TreeNode37, TreeNode38})
        Dim TreeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Prima Nota Contabile")
        Dim TreeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Prima Nota Iva")
        Dim TreeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Scadenzario Iva")
        Dim TreeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Corrispettivi")
        Dim TreeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Giroconto")
        Dim TreeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Partitario Clienti / Fornitori")
        Dim TreeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Situazione Patrimoniale")
        Dim TreeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Contabilità", New System.Windows.Forms.TreeNode() {TreeNode40, TreeNode41, TreeNode42, TreeNode43, TreeNode44, TreeNode45, TreeNode46})
        Dim TreeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Promemoria Conti")
        Dim TreeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Planning Appuntamenti")
        Dim TreeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gestione Utenti")
        Dim TreeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Liquida Provvigioni")
        Dim TreeNode52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Memo")
        Dim TreeNode53 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invio Email")
        Dim TreeNode54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guida Evralix")
        Dim TreeNode55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Elenco Log Attività")
        Dim TreeNode56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Utilità", New System.Windows.Forms.TreeNode() {TreeNode48, TreeNode49, TreeNode50, TreeNode51, TreeNode52, TreeNode53, TreeNode54, TreeNode55})
        Dim TreeNode57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sincronizza tra Sedi Distaccate")
        Dim TreeNode58 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ordini Web")
        Dim TreeNode59 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("E-commerce")
        Dim TreeNode60 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Web Service", New System.Windows.Forms.TreeNode() {TreeNode57, TreeNode58, TreeNode59})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelezionTipoBtnPan))
        Me.TreeViewElencoPulsanti = New System.Windows.Forms.TreeView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.BtnAddPulsante = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeViewElencoPulsanti
        '
        Me.TreeViewElencoPulsanti.BackColor = System.Drawing.Color.White
        Me.TreeViewElencoPulsanti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewElencoPulsanti.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.TreeViewElencoPulsanti.Indent = 40
        Me.TreeViewElencoPulsanti.ItemHeight = 37
        Me.TreeViewElencoPulsanti.LineColor = System.Drawing.Color.Silver
        Me.TreeViewElencoPulsanti.Location = New System.Drawing.Point(0, 0)
        Me.TreeViewElencoPulsanti.Name = "TreeViewElencoPulsanti"
        TreeNode1.Checked = True
        TreeNode1.Name = "btnSchedaVeicolo "
        TreeNode1.Text = "Scheda Veicolo"
        TreeNode2.Name = "btnSkIntervento"
        TreeNode2.Text = "Scheda Intervento Tecnico"
        TreeNode3.Name = "btnVeicoliInVendita"
        TreeNode3.Text = "Catalogo Veicoli"
        TreeNode4.Name = "btnGestioneContratti"
        TreeNode4.Text = "Gestione Contratti"
        TreeNode5.Checked = True
        TreeNode5.Name = "Nodo0"
        TreeNode5.Tag = "0"
        TreeNode5.Text = "Gestione Veicoli"
        TreeNode6.Name = "btnClienti"
        TreeNode6.Text = "Clienti"
        TreeNode7.Name = "btnFornitori "
        TreeNode7.Text = "Fornitori"
        TreeNode8.Name = "MnuAnagraficaAgenti "
        TreeNode8.Text = "Agenti"
        TreeNode9.Name = "MnuELencoClienti "
        TreeNode9.Text = "Elenco Nominativi"
        TreeNode10.Name = "Nodo4"
        TreeNode10.Tag = "0"
        TreeNode10.Text = "Anagrafiche"
        TreeNode11.Name = "btnArticoli "
        TreeNode11.Text = "Ricambi"
        TreeNode12.Name = "MnuElencoArticoli"
        TreeNode12.Text = "Elenco Ricambi"
        TreeNode13.Name = "btnInventario "
        TreeNode13.Text = "Inventario"
        TreeNode14.Name = "btnElencoMovimenti "
        TreeNode14.Text = "Elenco Movimenti"
        TreeNode15.Name = "MnuArtInEsaurimento "
        TreeNode15.Text = "Articoli in Esaurimento"
        TreeNode16.Name = "Mnu_Statistiche "
        TreeNode16.Text = "Statistiche"
        TreeNode17.Name = "Nodo9"
        TreeNode17.Tag = "0"
        TreeNode17.Text = "Ricambi / Magazzino"
        TreeNode18.Name = "btnFattImmediata "
        TreeNode18.Text = "Fattura Immediata"
        TreeNode19.Name = "btnFattAcc"
        TreeNode19.Text = "Fattura Accompagnatoria"
        TreeNode20.Name = "btnPrenventivoVendita "
        TreeNode20.Text = "Preventivo"
        TreeNode21.Name = "btnVBancoDoc "
        TreeNode21.Text = "Vendita al Banco"
        TreeNode22.Name = "MnuVBancoModTouch "
        TreeNode22.Text = "Vendita al Banco Touch Screen"
        TreeNode23.Name = "btnDDT"
        TreeNode23.Text = "D.D.T."
        TreeNode24.Name = "btnOrdiniCliente"
        TreeNode24.Text = "Ordine Cliente"
        TreeNode25.Name = "btnFatturaElettronica"
        TreeNode25.Text = "Fattura Elettronica"
        TreeNode26.Name = "MnuGeneraFattDaOrdine"
        TreeNode26.Text = "Genera Fattura da Ordine"
        TreeNode27.Name = "Nodo15"
        TreeNode27.Tag = "0"
        TreeNode27.Text = "Documenti Cliente"
        TreeNode28.Name = "btnRegFattCaricoMag "
        TreeNode28.Text = "Fattura Carico Magazzino"
        TreeNode29.Name = "btnDDTAcqDaFornitore "
        TreeNode29.Text = "D.D.T. Carico Magazzino "
        TreeNode30.Name = "btnOrdiniAcqAlFornitore"
        TreeNode30.Text = "Ordini Acquisto Fornitore"
        TreeNode31.Name = "MnuRegFattPagAlFornitore"
        TreeNode31.Text = "Fattura Fornitore"
        TreeNode32.Name = "MnuDocResoAFornitore"
        TreeNode32.Text = "Reso al Fornitore"
        TreeNode33.Name = "MnuNotaAccreditoDaFornitore"
        TreeNode33.Text = "Nota di Credito Fornitore"
        TreeNode34.Name = "Nodo23"
        TreeNode34.Tag = "0"
        TreeNode34.Text = "Documenti Fornitore"
        TreeNode35.Name = "btnScadPagamenti"
        TreeNode35.Text = "Scadenze Pagamenti"
        TreeNode36.Name = "btnGestioneDocIncassiUscite"
        TreeNode36.Text = "Doc. Entrate / Uscite"
        TreeNode37.Name = "btnElencoPagamentoAssegni"
        TreeNode37.Text = "Gestione Assegni"
        TreeNode38.Name = "btnEmissioneRIBA"
        TreeNode38.Text = "Emissione RI.BA."
        TreeNode39.Name = "Nodo26"
        TreeNode39.Tag = "0"
        TreeNode39.Text = "Pagamenti"
        TreeNode40.Name = "btnPrimaNotaContabile"
        TreeNode40.Text = "Prima Nota Contabile"
        TreeNode41.Name = "btnPrimaNotaIva"
        TreeNode41.Text = "Prima Nota Iva"
        TreeNode42.Name = "btnScadenzarioIva"
        TreeNode42.Text = "Scadenzario Iva"
        TreeNode43.Name = "MnuRegPrimaNotaCorrispettivi"
        TreeNode43.Text = "Corrispettivi"
        TreeNode44.Name = "MnuGiroconto"
        TreeNode44.Text = "Giroconto"
        TreeNode45.Name = "MnuGestPartite"
        TreeNode45.Text = "Partitario Clienti / Fornitori"
        TreeNode46.Name = "btnSituazionePatrimoniale"
        TreeNode46.Text = "Situazione Patrimoniale"
        TreeNode47.Name = "Nodo30"
        TreeNode47.Tag = "0"
        TreeNode47.Text = "Contabilità"
        TreeNode48.Name = "MnuPromemoria"
        TreeNode48.Text = "Promemoria Conti"
        TreeNode49.Name = "btnPlanning"
        TreeNode49.Text = "Planning Appuntamenti"
        TreeNode50.Name = "btnGestioneUtenti"
        TreeNode50.Text = "Gestione Utenti"
        TreeNode51.Name = "MnuElencoProvvigioni"
        TreeNode51.Text = "Liquida Provvigioni"
        TreeNode52.Name = "btnMemo"
        TreeNode52.Text = "Memo"
        TreeNode53.Name = "MnuInvioEmail"
        TreeNode53.Text = "Invio Email"
        TreeNode54.Name = "GuidaToolStripMenuItem"
        TreeNode54.Text = "Guida Evralix"
        TreeNode55.Name = "MnuLogAttività"
        TreeNode55.Text = "Elenco Log Attività"
        TreeNode56.Name = "Nodo33"
        TreeNode56.Tag = "0"
        TreeNode56.Text = "Utilità"
        TreeNode57.Name = "btnSincronizzaTraSedi"
        TreeNode57.Text = "Sincronizza tra Sedi Distaccate"
        TreeNode58.Name = "btnOrdiniWeb"
        TreeNode58.Text = "Ordini Web"
        TreeNode59.Name = "btnInvioSuPrestashop"
        TreeNode59.Text = "E-commerce"
        TreeNode60.Name = "Nodo36"
        TreeNode60.Tag = "0"
        TreeNode60.Text = "Web Service"
        Me.TreeViewElencoPulsanti.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode5, TreeNode10, TreeNode17, TreeNode27, TreeNode34, TreeNode39, TreeNode47, TreeNode56, TreeNode60})
        Me.TreeViewElencoPulsanti.Size = New System.Drawing.Size(436, 370)
        Me.TreeViewElencoPulsanti.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.TreeViewElencoPulsanti)
        Me.Panel1.Location = New System.Drawing.Point(8, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(436, 370)
        Me.Panel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnEsci)
        Me.Panel2.Controls.Add(Me.BtnAddPulsante)
        Me.Panel2.Location = New System.Drawing.Point(8, 389)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(436, 54)
        Me.Panel2.TabIndex = 729
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.BackColor = System.Drawing.Color.White
        Me.btnEsci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEsci.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.btnEsci.Image = My.Resources.win10_exit_32px
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(319, 5)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(110, 40)
        Me.btnEsci.TabIndex = 729
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = False
        '
        'BtnAddPulsante
        '
        Me.BtnAddPulsante.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAddPulsante.BackColor = System.Drawing.Color.White
        Me.BtnAddPulsante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddPulsante.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddPulsante.Image = My.Resources.w10plus___32px
        Me.BtnAddPulsante.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAddPulsante.Location = New System.Drawing.Point(209, 5)
        Me.BtnAddPulsante.Name = "BtnAddPulsante"
        Me.BtnAddPulsante.Size = New System.Drawing.Size(110, 40)
        Me.BtnAddPulsante.TabIndex = 728
        Me.BtnAddPulsante.Text = "Aggiungi"
        Me.BtnAddPulsante.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddPulsante.UseVisualStyleBackColor = False
        '
        'SelezionTipoBtnPan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(452, 448)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SelezionTipoBtnPan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleziona Pulsante"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeViewElencoPulsanti As System.Windows.Forms.TreeView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnAddPulsante As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
