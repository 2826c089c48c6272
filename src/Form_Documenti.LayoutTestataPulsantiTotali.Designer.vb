Partial Class Form_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Documenti))
        CType(Me.dgDocInclusiFattPA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuDettagli.SuspendLayout()
        Me.MnuAltriCampiInFattPA.SuspendLayout()
        CType(Me.TabMagazziniBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabTipoContoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabellaCodiciIvaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabcalcPesoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DTRigheDocumentoBindingSource
        '
        Me.DTRigheDocumentoBindingSource.DataMember = "DTRigheDocumento"
        Me.DTRigheDocumentoBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.lnk_ClienteGenerico)
        Me.Panel8.Controls.Add(Me.btnApriDlgNumSec)
        Me.Panel8.Controls.Add(Me.cmbNr2)
        Me.Panel8.Controls.Add(Me.btnApriDlgAnagrafica)
        Me.Panel8.Controls.Add(Me.lblRifOrdineCliente)
        Me.Panel8.Controls.Add(Me.txtRifOrdineCliente)
        Me.Panel8.Controls.Add(Me.lblRegNuovo)
        Me.Panel8.Controls.Add(Me.txtNumerazAnno)
        Me.Panel8.Controls.Add(Me.Label74)
        Me.Panel8.Controls.Add(Me.lblListino)
        Me.Panel8.Controls.Add(Me.txtIDAnagrafica)
        Me.Panel8.Controls.Add(Me.DataDoc)
        Me.Panel8.Controls.Add(Me.btnNumerazione)
        Me.Panel8.Controls.Add(Me.txtNumDoc)
        Me.Panel8.Controls.Add(Me.btnClienti)
        Me.Panel8.Controls.Add(Me.cmbListino)
        Me.Panel8.Controls.Add(Me.Label77)
        Me.Panel8.Controls.Add(Me.Label78)
        Me.Panel8.Controls.Add(Me.Label79)
        Me.Panel8.Controls.Add(Me.dteOra)
        Me.Panel8.Controls.Add(Me.txtNomInModifica)
        Me.Panel8.Location = New System.Drawing.Point(3, 1)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1100, 48)
        Me.Panel8.TabIndex = 12
        '
        'lnk_ClienteGenerico
        '
        Me.lnk_ClienteGenerico.AutoSize = True
        Me.lnk_ClienteGenerico.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnk_ClienteGenerico.ForeColor = System.Drawing.Color.White
        Me.lnk_ClienteGenerico.LinkColor = System.Drawing.Color.White
        Me.lnk_ClienteGenerico.Location = New System.Drawing.Point(134, 4)
        Me.lnk_ClienteGenerico.Name = "lnk_ClienteGenerico"
        Me.lnk_ClienteGenerico.Size = New System.Drawing.Size(136, 13)
        Me.lnk_ClienteGenerico.TabIndex = 717
        Me.lnk_ClienteGenerico.TabStop = True
        Me.lnk_ClienteGenerico.Text = "Imposta Cliente Generico"
        Me.lnk_ClienteGenerico.Visible = False
        '
        'btnApriDlgNumSec
        '
        Me.btnApriDlgNumSec.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnApriDlgNumSec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnApriDlgNumSec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgNumSec.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriDlgNumSec.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriDlgNumSec.Location = New System.Drawing.Point(904, 21)
        Me.btnApriDlgNumSec.Name = "btnApriDlgNumSec"
        Me.btnApriDlgNumSec.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgNumSec.TabIndex = 716
        Me.btnApriDlgNumSec.Text = "v"
        Me.btnApriDlgNumSec.UseVisualStyleBackColor = False
        '
        'cmbNr2
        '
        Me.cmbNr2.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbNr2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNr2.Location = New System.Drawing.Point(836, 21)
        Me.cmbNr2.Name = "cmbNr2"
        Me.cmbNr2.ReadOnly = True
        Me.cmbNr2.Size = New System.Drawing.Size(68, 22)
        Me.cmbNr2.TabIndex = 714
        '
        'btnApriDlgAnagrafica
        '
        Me.btnApriDlgAnagrafica.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnApriDlgAnagrafica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnApriDlgAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriDlgAnagrafica.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriDlgAnagrafica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriDlgAnagrafica.Location = New System.Drawing.Point(418, 21)
        Me.btnApriDlgAnagrafica.Name = "btnApriDlgAnagrafica"
        Me.btnApriDlgAnagrafica.Size = New System.Drawing.Size(19, 22)
        Me.btnApriDlgAnagrafica.TabIndex = 713
        Me.btnApriDlgAnagrafica.Text = "v"
        Me.btnApriDlgAnagrafica.UseVisualStyleBackColor = False
        '
        'lblRifOrdineCliente
        '
        Me.lblRifOrdineCliente.AutoSize = True
        Me.lblRifOrdineCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRifOrdineCliente.ForeColor = System.Drawing.Color.White
        Me.lblRifOrdineCliente.Location = New System.Drawing.Point(625, 4)
        Me.lblRifOrdineCliente.Name = "lblRifOrdineCliente"
        Me.lblRifOrdineCliente.Size = New System.Drawing.Size(102, 13)
        Me.lblRifOrdineCliente.TabIndex = 712
        Me.lblRifOrdineCliente.Text = "Rif. Ordine Cliente"
        Me.lblRifOrdineCliente.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblRifOrdineCliente.Visible = False
        '
        'txtRifOrdineCliente
        '
        Me.txtRifOrdineCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRifOrdineCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRifOrdineCliente.Location = New System.Drawing.Point(625, 21)
        Me.txtRifOrdineCliente.MaxLength = 50
        Me.txtRifOrdineCliente.Name = "txtRifOrdineCliente"
        Me.txtRifOrdineCliente.Size = New System.Drawing.Size(98, 22)
        Me.txtRifOrdineCliente.TabIndex = 711
        Me.txtRifOrdineCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRifOrdineCliente.Visible = False
        '
        'lblRegNuovo
        '
        Me.lblRegNuovo.AutoSize = True
        Me.lblRegNuovo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegNuovo.ForeColor = System.Drawing.Color.White
        Me.lblRegNuovo.LinkColor = System.Drawing.Color.White
        Me.lblRegNuovo.Location = New System.Drawing.Point(318, 4)
        Me.lblRegNuovo.Name = "lblRegNuovo"
        Me.lblRegNuovo.Size = New System.Drawing.Size(95, 13)
        Me.lblRegNuovo.TabIndex = 704
        Me.lblRegNuovo.TabStop = True
        Me.lblRegNuovo.Text = "Registra Nuovo..."
        '
        'txtNumerazAnno
        '
        Me.txtNumerazAnno.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtNumerazAnno.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumerazAnno.Location = New System.Drawing.Point(789, 21)
        Me.txtNumerazAnno.Name = "txtNumerazAnno"
        Me.txtNumerazAnno.ReadOnly = True
        Me.txtNumerazAnno.Size = New System.Drawing.Size(44, 22)
        Me.txtNumerazAnno.TabIndex = 5
        Me.txtNumerazAnno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.White
        Me.Label74.Location = New System.Drawing.Point(7, 4)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(66, 13)
        Me.Label74.TabIndex = 583
        Me.Label74.Text = "Nominativo"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblListino
        '
        Me.lblListino.AutoSize = True
        Me.lblListino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListino.ForeColor = System.Drawing.Color.White
        Me.lblListino.Location = New System.Drawing.Point(486, 4)
        Me.lblListino.Name = "lblListino"
        Me.lblListino.Size = New System.Drawing.Size(93, 13)
        Me.lblListino.TabIndex = 452
        Me.lblListino.Text = "Listino Applicato"
        Me.lblListino.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtIDAnagrafica
        '
        Me.txtIDAnagrafica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDAnagrafica.Location = New System.Drawing.Point(87, 0)
        Me.txtIDAnagrafica.Name = "txtIDAnagrafica"
        Me.txtIDAnagrafica.Size = New System.Drawing.Size(22, 22)
        Me.txtIDAnagrafica.TabIndex = 0
        Me.txtIDAnagrafica.TabStop = False
        Me.txtIDAnagrafica.Visible = False
        '
        'DataDoc
        '
        Me.DataDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DataDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DataDoc.Location = New System.Drawing.Point(965, 21)
        Me.DataDoc.Name = "DataDoc"
        Me.DataDoc.Size = New System.Drawing.Size(112, 22)
        Me.DataDoc.TabIndex = 8
        '
        'btnNumerazione
        '
        Me.btnNumerazione.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNumerazione.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNumerazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNumerazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNumerazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNumerazione.Image = My.Resources.Resources.w10_search_25px
        Me.btnNumerazione.Location = New System.Drawing.Point(925, 16)
        Me.btnNumerazione.Name = "btnNumerazione"
        Me.btnNumerazione.Size = New System.Drawing.Size(30, 30)
        Me.btnNumerazione.TabIndex = 7
        Me.btnNumerazione.TabStop = False
        Me.btnNumerazione.UseVisualStyleBackColor = False
        '
        'txtNumDoc
        '
        Me.txtNumDoc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtNumDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumDoc.Location = New System.Drawing.Point(729, 21)
        Me.txtNumDoc.Name = "txtNumDoc"
        Me.txtNumDoc.Size = New System.Drawing.Size(60, 22)
        Me.txtNumDoc.TabIndex = 4
        Me.txtNumDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnClienti
        '
        Me.btnClienti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnClienti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClienti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClienti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClienti.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClienti.Image = My.Resources.Resources.w10_search_25px
        Me.btnClienti.Location = New System.Drawing.Point(438, 16)
        Me.btnClienti.Name = "btnClienti"
        Me.btnClienti.Size = New System.Drawing.Size(30, 30)
        Me.btnClienti.TabIndex = 2
        Me.btnClienti.TabStop = False
        Me.btnClienti.UseVisualStyleBackColor = False
        '
        'cmbListino
        '
        Me.cmbListino.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbListino.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbListino.BackColor = System.Drawing.Color.Lavender
        Me.cmbListino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbListino.DisplayMember = "Descrizione"
        Me.cmbListino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbListino.FormattingEnabled = True
        Me.cmbListino.Location = New System.Drawing.Point(486, 22)
        Me.cmbListino.Name = "cmbListino"
        Me.cmbListino.Size = New System.Drawing.Size(130, 21)
        Me.cmbListino.TabIndex = 3
        Me.cmbListino.ValueMember = "IDListino"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.White
        Me.Label77.Location = New System.Drawing.Point(728, 4)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(57, 13)
        Me.Label77.TabIndex = 433
        Me.Label77.Text = "Num.Doc."
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.White
        Me.Label78.Location = New System.Drawing.Point(835, 4)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(75, 13)
        Me.Label78.TabIndex = 436
        Me.Label78.Text = "Numerazione"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.White
        Me.Label79.Location = New System.Drawing.Point(964, 4)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(94, 13)
        Me.Label79.TabIndex = 438
        Me.Label79.Text = "Data Documento"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'dteOra
        '
        Me.dteOra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dteOra.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteOra.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dteOra.Location = New System.Drawing.Point(1011, 21)
        Me.dteOra.Name = "dteOra"
        Me.dteOra.Size = New System.Drawing.Size(66, 22)
        Me.dteOra.TabIndex = 710
        '
        'txtNomInModifica
        '
        Me.txtNomInModifica.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtNomInModifica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomInModifica.Location = New System.Drawing.Point(7, 21)
        Me.txtNomInModifica.Name = "txtNomInModifica"
        Me.txtNomInModifica.ReadOnly = True
        Me.txtNomInModifica.Size = New System.Drawing.Size(430, 22)
        Me.txtNomInModifica.TabIndex = 0
        '
        'panelPulsanti
        '
        Me.panelPulsanti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panelPulsanti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelPulsanti.Controls.Add(Me.btnGeneraOrdineSottoscorta)
        Me.panelPulsanti.Controls.Add(Me.btnHelp)
        Me.panelPulsanti.Controls.Add(Me.btnCReaFatturaPA)
        Me.panelPulsanti.Controls.Add(Me.Cancel_Button)
        Me.panelPulsanti.Controls.Add(Me.btnStampa)
        Me.panelPulsanti.Controls.Add(Me.btnAnteprimaStampa)
        Me.panelPulsanti.Controls.Add(Me.btnReportPdf)
        Me.panelPulsanti.Controls.Add(Me.btnInviaMail)
        Me.panelPulsanti.Controls.Add(Me.btnRegistra)
        Me.panelPulsanti.Controls.Add(Me.btnNuovo)
        Me.panelPulsanti.Location = New System.Drawing.Point(3, 635)
        Me.panelPulsanti.Name = "panelPulsanti"
        Me.panelPulsanti.Size = New System.Drawing.Size(1100, 44)
        Me.panelPulsanti.TabIndex = 660
        '
        'btnGeneraOrdineSottoscorta
        '
        Me.btnGeneraOrdineSottoscorta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGeneraOrdineSottoscorta.BackColor = System.Drawing.Color.GhostWhite
        Me.btnGeneraOrdineSottoscorta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGeneraOrdineSottoscorta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGeneraOrdineSottoscorta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGeneraOrdineSottoscorta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGeneraOrdineSottoscorta.ForeColor = System.Drawing.Color.Black
        Me.btnGeneraOrdineSottoscorta.Image = My.Resources.Resources.w10_decrease_32_black
        Me.btnGeneraOrdineSottoscorta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGeneraOrdineSottoscorta.Location = New System.Drawing.Point(86, 2)
        Me.btnGeneraOrdineSottoscorta.Name = "btnGeneraOrdineSottoscorta"
        Me.btnGeneraOrdineSottoscorta.Size = New System.Drawing.Size(127, 38)
        Me.btnGeneraOrdineSottoscorta.TabIndex = 1001
        Me.btnGeneraOrdineSottoscorta.Text = "Ordina Articoli" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in Sottoscorta"
        Me.btnGeneraOrdineSottoscorta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGeneraOrdineSottoscorta.UseVisualStyleBackColor = False
        Me.btnGeneraOrdineSottoscorta.Visible = False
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
        Me.btnHelp.Location = New System.Drawing.Point(9, 2)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(77, 38)
        Me.btnHelp.TabIndex = 1000
        Me.btnHelp.Text = "Aiuto"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnCReaFatturaPA
        '
        Me.btnCReaFatturaPA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCReaFatturaPA.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCReaFatturaPA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCReaFatturaPA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCReaFatturaPA.Enabled = False
        Me.btnCReaFatturaPA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCReaFatturaPA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCReaFatturaPA.ForeColor = System.Drawing.Color.Black
        Me.btnCReaFatturaPA.Image = My.Resources.Resources.w10_xml_transformer_32px
        Me.btnCReaFatturaPA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCReaFatturaPA.Location = New System.Drawing.Point(433, 2)
        Me.btnCReaFatturaPA.Name = "btnCReaFatturaPA"
        Me.btnCReaFatturaPA.Size = New System.Drawing.Size(110, 38)
        Me.btnCReaFatturaPA.TabIndex = 887
        Me.btnCReaFatturaPA.Text = "Fattura Elettronica"
        Me.btnCReaFatturaPA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCReaFatturaPA.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.BackColor = System.Drawing.Color.GhostWhite
        Me.Cancel_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Cancel_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Button.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.ForeColor = System.Drawing.Color.Black
        Me.Cancel_Button.Image = My.Resources.Resources.win10_exit_32px
        Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_Button.Location = New System.Drawing.Point(983, 2)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(110, 38)
        Me.Cancel_Button.TabIndex = 888
        Me.Cancel_Button.Text = "Chiudi"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'btnStampa
        '
        Me.btnStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStampa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnStampa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStampa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.ForeColor = System.Drawing.Color.Black
        Me.btnStampa.Image = My.Resources.Resources.w10print_32px
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(873, 2)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(110, 38)
        Me.btnStampa.TabIndex = 889
        Me.btnStampa.Text = "Stampa"
        Me.btnStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampa.UseVisualStyleBackColor = False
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
        Me.btnAnteprimaStampa.Location = New System.Drawing.Point(763, 2)
        Me.btnAnteprimaStampa.Name = "btnAnteprimaStampa"
        Me.btnAnteprimaStampa.Size = New System.Drawing.Size(110, 38)
        Me.btnAnteprimaStampa.TabIndex = 890
        Me.btnAnteprimaStampa.Text = "Anteprima" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di Stampa"
        Me.btnAnteprimaStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnteprimaStampa.UseVisualStyleBackColor = False
        '
        'btnReportPdf
        '
        Me.btnReportPdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReportPdf.BackColor = System.Drawing.Color.GhostWhite
        Me.btnReportPdf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReportPdf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReportPdf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReportPdf.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReportPdf.ForeColor = System.Drawing.Color.Black
        Me.btnReportPdf.Image = My.Resources.Resources.w10_pdf_32px
        Me.btnReportPdf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReportPdf.Location = New System.Drawing.Point(653, 2)
        Me.btnReportPdf.Name = "btnReportPdf"
        Me.btnReportPdf.Size = New System.Drawing.Size(110, 38)
        Me.btnReportPdf.TabIndex = 891
        Me.btnReportPdf.Text = "Crea PDF"
        Me.btnReportPdf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReportPdf.UseVisualStyleBackColor = False
        '
        'btnInviaMail
        '
        Me.btnInviaMail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInviaMail.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInviaMail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInviaMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInviaMail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInviaMail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInviaMail.ForeColor = System.Drawing.Color.Black
        Me.btnInviaMail.Image = My.Resources.Resources.w10_email_pdf_32px
        Me.btnInviaMail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInviaMail.Location = New System.Drawing.Point(543, 2)
        Me.btnInviaMail.Name = "btnInviaMail"
        Me.btnInviaMail.Size = New System.Drawing.Size(110, 38)
        Me.btnInviaMail.TabIndex = 892
        Me.btnInviaMail.Text = "Crea PDF e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Invia E-mail"
        Me.btnInviaMail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInviaMail.UseVisualStyleBackColor = False
        '
        'btnRegistra
        '
        Me.btnRegistra.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRegistra.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRegistra.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRegistra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRegistra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegistra.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegistra.ForeColor = System.Drawing.Color.Black
        Me.btnRegistra.Image = My.Resources.Resources.w10_save_close_32px
        Me.btnRegistra.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRegistra.Location = New System.Drawing.Point(323, 2)
        Me.btnRegistra.Name = "btnRegistra"
        Me.btnRegistra.Size = New System.Drawing.Size(110, 38)
        Me.btnRegistra.TabIndex = 893
        Me.btnRegistra.Text = "Registra"
        Me.btnRegistra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRegistra.UseVisualStyleBackColor = False
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.ForeColor = System.Drawing.Color.Black
        Me.btnNuovo.Image = My.Resources.Resources.w10_new_copy_32px
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(213, 2)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 38)
        Me.btnNuovo.TabIndex = 667
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = False
        '
        'opzIvaPerCassa
        '
        Me.opzIvaPerCassa.AutoSize = True
        Me.opzIvaPerCassa.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.opzIvaPerCassa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzIvaPerCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzIvaPerCassa.ForeColor = System.Drawing.Color.White
        Me.opzIvaPerCassa.Location = New System.Drawing.Point(987, 5)
        Me.opzIvaPerCassa.Name = "opzIvaPerCassa"
        Me.opzIvaPerCassa.Size = New System.Drawing.Size(91, 17)
        Me.opzIvaPerCassa.TabIndex = 717
        Me.opzIvaPerCassa.Text = "Iva Per Cassa"
        Me.opzIvaPerCassa.UseVisualStyleBackColor = False
        Me.opzIvaPerCassa.Visible = False
        '
        'txtIDTipoDoc
        '
        Me.txtIDTipoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDTipoDoc.Location = New System.Drawing.Point(742, 5)
        Me.txtIDTipoDoc.Name = "txtIDTipoDoc"
        Me.txtIDTipoDoc.Size = New System.Drawing.Size(12, 22)
        Me.txtIDTipoDoc.TabIndex = 699
        Me.txtIDTipoDoc.Visible = False
        '
        'txtIDDoc
        '
        Me.txtIDDoc.BackColor = System.Drawing.SystemColors.Window
        Me.txtIDDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIDDoc.Location = New System.Drawing.Point(729, 5)
        Me.txtIDDoc.Name = "txtIDDoc"
        Me.txtIDDoc.Size = New System.Drawing.Size(12, 22)
        Me.txtIDDoc.TabIndex = 666
        Me.txtIDDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIDDoc.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.chkArrotonda)
        Me.Panel3.Controls.Add(Me.chkMostraCostiRicavi)
        Me.Panel3.Controls.Add(Me.PanelCostiERicavi)
        Me.Panel3.Controls.Add(Me.lblSplitPayment)
        Me.Panel3.Controls.Add(Me.txtIDTipoDoc)
        Me.Panel3.Controls.Add(Me.txtValoreCella)
        Me.Panel3.Controls.Add(Me.opzMovimentaMagazzino)
        Me.Panel3.Controls.Add(Me.opzInsPrzIvato)
        Me.Panel3.Controls.Add(Me.txtTotImportoPagamento)
        Me.Panel3.Controls.Add(Me.txtNettoAPagare)
        Me.Panel3.Controls.Add(Me.lblNettoAPagare)
        Me.Panel3.Controls.Add(Me.txtRitAccontoSuImp)
        Me.Panel3.Controls.Add(Me.txtIDDoc)
        Me.Panel3.Controls.Add(Me.lblRitAccontoSuImpon)
        Me.Panel3.Controls.Add(Me.txtTotIvato)
        Me.Panel3.Controls.Add(Me.txtTotIVA)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txtTotImponibile)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Location = New System.Drawing.Point(3, 566)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1100, 66)
        Me.Panel3.TabIndex = 696
        '
        'chkArrotonda
        '
        Me.chkArrotonda.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkArrotonda.AutoSize = True
        Me.chkArrotonda.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.chkArrotonda.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkArrotonda.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkArrotonda.ForeColor = System.Drawing.Color.White
        Me.chkArrotonda.Location = New System.Drawing.Point(774, 3)
        Me.chkArrotonda.Name = "chkArrotonda"
        Me.chkArrotonda.Size = New System.Drawing.Size(80, 17)
        Me.chkArrotonda.TabIndex = 914
        Me.chkArrotonda.Text = "Arrotonda"
        Me.chkArrotonda.UseVisualStyleBackColor = False
        Me.chkArrotonda.Visible = False
        '
        'chkMostraCostiRicavi
        '
        Me.chkMostraCostiRicavi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMostraCostiRicavi.AutoSize = True
        Me.chkMostraCostiRicavi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMostraCostiRicavi.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMostraCostiRicavi.ForeColor = System.Drawing.Color.Black
        Me.chkMostraCostiRicavi.Location = New System.Drawing.Point(9, 45)
        Me.chkMostraCostiRicavi.Name = "chkMostraCostiRicavi"
        Me.chkMostraCostiRicavi.Size = New System.Drawing.Size(126, 17)
        Me.chkMostraCostiRicavi.TabIndex = 913
        Me.chkMostraCostiRicavi.Text = "Mostra Costi/Ricavi"
        Me.chkMostraCostiRicavi.UseVisualStyleBackColor = True
        '
        'PanelCostiERicavi
        '
        Me.PanelCostiERicavi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCostiERicavi.BackColor = System.Drawing.SystemColors.Info
        Me.PanelCostiERicavi.Controls.Add(Me.txtTotVenduto)
        Me.PanelCostiERicavi.Controls.Add(Me.txtTotRicavo_zero)
        Me.PanelCostiERicavi.Controls.Add(Me.txtTotPercRIcavo_Zero)
        Me.PanelCostiERicavi.Controls.Add(Me.txtTotCosto_Zero)
        Me.PanelCostiERicavi.Controls.Add(Me.txtTotCosto)
        Me.PanelCostiERicavi.Controls.Add(Me.Label98)
        Me.PanelCostiERicavi.Controls.Add(Me.Label23)
        Me.PanelCostiERicavi.Controls.Add(Me.txtTotRicavo)
        Me.PanelCostiERicavi.Controls.Add(Me.txtTotPercRIcavo)
        Me.PanelCostiERicavi.Controls.Add(Me.Label97)
        Me.PanelCostiERicavi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCostiERicavi.Location = New System.Drawing.Point(267, 1)
        Me.PanelCostiERicavi.Name = "PanelCostiERicavi"
        Me.PanelCostiERicavi.Size = New System.Drawing.Size(271, 62)
        Me.PanelCostiERicavi.TabIndex = 912
        '
        'txtTotVenduto
        '
        Me.txtTotVenduto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotVenduto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotVenduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtTotVenduto.Location = New System.Drawing.Point(0, -1)
        Me.txtTotVenduto.Name = "txtTotVenduto"
        Me.txtTotVenduto.ReadOnly = True
        Me.txtTotVenduto.Size = New System.Drawing.Size(52, 23)
        Me.txtTotVenduto.TabIndex = 913
        Me.txtTotVenduto.TabStop = False
        Me.txtTotVenduto.Text = "0,00"
        Me.txtTotVenduto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotVenduto.Visible = False
        '
        'txtTotRicavo_zero
        '
        Me.txtTotRicavo_zero.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotRicavo_zero.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotRicavo_zero.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotRicavo_zero.Location = New System.Drawing.Point(106, 36)
        Me.txtTotRicavo_zero.Name = "txtTotRicavo_zero"
        Me.txtTotRicavo_zero.ReadOnly = True
        Me.txtTotRicavo_zero.Size = New System.Drawing.Size(92, 25)
        Me.txtTotRicavo_zero.TabIndex = 910
        Me.txtTotRicavo_zero.TabStop = False
        Me.txtTotRicavo_zero.Text = "0,00"
        Me.txtTotRicavo_zero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotPercRIcavo_Zero
        '
        Me.txtTotPercRIcavo_Zero.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotPercRIcavo_Zero.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotPercRIcavo_Zero.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotPercRIcavo_Zero.Location = New System.Drawing.Point(204, 36)
        Me.txtTotPercRIcavo_Zero.Name = "txtTotPercRIcavo_Zero"
        Me.txtTotPercRIcavo_Zero.ReadOnly = True
        Me.txtTotPercRIcavo_Zero.Size = New System.Drawing.Size(62, 25)
        Me.txtTotPercRIcavo_Zero.TabIndex = 911
        Me.txtTotPercRIcavo_Zero.TabStop = False
        Me.txtTotPercRIcavo_Zero.Text = "0,00"
        Me.txtTotPercRIcavo_Zero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotCosto_Zero
        '
        Me.txtTotCosto_Zero.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotCosto_Zero.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotCosto_Zero.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotCosto_Zero.Location = New System.Drawing.Point(9, 36)
        Me.txtTotCosto_Zero.Name = "txtTotCosto_Zero"
        Me.txtTotCosto_Zero.ReadOnly = True
        Me.txtTotCosto_Zero.Size = New System.Drawing.Size(92, 25)
        Me.txtTotCosto_Zero.TabIndex = 909
        Me.txtTotCosto_Zero.TabStop = False
        Me.txtTotCosto_Zero.Text = "0,00"
        Me.txtTotCosto_Zero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotCosto
        '
        Me.txtTotCosto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotCosto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotCosto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtTotCosto.Location = New System.Drawing.Point(9, 36)
        Me.txtTotCosto.Name = "txtTotCosto"
        Me.txtTotCosto.ReadOnly = True
        Me.txtTotCosto.Size = New System.Drawing.Size(92, 23)
        Me.txtTotCosto.TabIndex = 903
        Me.txtTotCosto.TabStop = False
        Me.txtTotCosto.Text = "0,00"
        Me.txtTotCosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label98
        '
        Me.Label98.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(204, 19)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(55, 15)
        Me.Label98.TabIndex = 908
        Me.Label98.Text = "% Ricavo"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(9, 19)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 15)
        Me.Label23.TabIndex = 904
        Me.Label23.Text = "Tot. Costo"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtTotRicavo
        '
        Me.txtTotRicavo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotRicavo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotRicavo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtTotRicavo.Location = New System.Drawing.Point(106, 36)
        Me.txtTotRicavo.Name = "txtTotRicavo"
        Me.txtTotRicavo.ReadOnly = True
        Me.txtTotRicavo.Size = New System.Drawing.Size(92, 23)
        Me.txtTotRicavo.TabIndex = 905
        Me.txtTotRicavo.TabStop = False
        Me.txtTotRicavo.Text = "0,00"
        Me.txtTotRicavo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotPercRIcavo
        '
        Me.txtTotPercRIcavo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotPercRIcavo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotPercRIcavo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtTotPercRIcavo.Location = New System.Drawing.Point(204, 36)
        Me.txtTotPercRIcavo.Name = "txtTotPercRIcavo"
        Me.txtTotPercRIcavo.ReadOnly = True
        Me.txtTotPercRIcavo.Size = New System.Drawing.Size(62, 23)
        Me.txtTotPercRIcavo.TabIndex = 907
        Me.txtTotPercRIcavo.TabStop = False
        Me.txtTotPercRIcavo.Text = "0,00"
        Me.txtTotPercRIcavo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label97
        '
        Me.Label97.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(106, 19)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(65, 15)
        Me.Label97.TabIndex = 906
        Me.Label97.Text = "Tot. Ricavo"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblSplitPayment
        '
        Me.lblSplitPayment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSplitPayment.AutoSize = True
        Me.lblSplitPayment.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSplitPayment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSplitPayment.Location = New System.Drawing.Point(996, 1)
        Me.lblSplitPayment.Name = "lblSplitPayment"
        Me.lblSplitPayment.Size = New System.Drawing.Size(81, 15)
        Me.lblSplitPayment.TabIndex = 717
        Me.lblSplitPayment.Text = "Split Payment"
        Me.lblSplitPayment.Visible = False
        '
        'txtValoreCella
        '
        Me.txtValoreCella.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtValoreCella.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValoreCella.Location = New System.Drawing.Point(756, 4)
        Me.txtValoreCella.Name = "txtValoreCella"
        Me.txtValoreCella.Size = New System.Drawing.Size(12, 22)
        Me.txtValoreCella.TabIndex = 704
        Me.txtValoreCella.Visible = False
        '
        'opzMovimentaMagazzino
        '
        Me.opzMovimentaMagazzino.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.opzMovimentaMagazzino.AutoSize = True
        Me.opzMovimentaMagazzino.Checked = True
        Me.opzMovimentaMagazzino.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzMovimentaMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMovimentaMagazzino.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzMovimentaMagazzino.ForeColor = System.Drawing.Color.Black
        Me.opzMovimentaMagazzino.Location = New System.Drawing.Point(9, 7)
        Me.opzMovimentaMagazzino.Name = "opzMovimentaMagazzino"
        Me.opzMovimentaMagazzino.Size = New System.Drawing.Size(113, 17)
        Me.opzMovimentaMagazzino.TabIndex = 700
        Me.opzMovimentaMagazzino.Text = "Movimenta Mag."
        Me.opzMovimentaMagazzino.UseVisualStyleBackColor = True
        '
        'opzInsPrzIvato
        '
        Me.opzInsPrzIvato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.opzInsPrzIvato.AutoSize = True
        Me.opzInsPrzIvato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzInsPrzIvato.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzInsPrzIvato.ForeColor = System.Drawing.Color.Black
        Me.opzInsPrzIvato.Location = New System.Drawing.Point(9, 26)
        Me.opzInsPrzIvato.Name = "opzInsPrzIvato"
        Me.opzInsPrzIvato.Size = New System.Drawing.Size(80, 17)
        Me.opzInsPrzIvato.TabIndex = 699
        Me.opzInsPrzIvato.Text = "Prezzi Ivati"
        Me.opzInsPrzIvato.UseVisualStyleBackColor = True
        '
        'txtTotImportoPagamento
        '
        Me.txtTotImportoPagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotImportoPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotImportoPagamento.ForeColor = System.Drawing.Color.Blue
        Me.txtTotImportoPagamento.Location = New System.Drawing.Point(213, 26)
        Me.txtTotImportoPagamento.Name = "txtTotImportoPagamento"
        Me.txtTotImportoPagamento.Size = New System.Drawing.Size(36, 22)
        Me.txtTotImportoPagamento.TabIndex = 456
        Me.txtTotImportoPagamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotImportoPagamento.Visible = False
        '
        'txtNettoAPagare
        '
        Me.txtNettoAPagare.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNettoAPagare.BackColor = System.Drawing.SystemColors.Window
        Me.txtNettoAPagare.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNettoAPagare.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNettoAPagare.Location = New System.Drawing.Point(995, 37)
        Me.txtNettoAPagare.Name = "txtNettoAPagare"
        Me.txtNettoAPagare.ReadOnly = True
        Me.txtNettoAPagare.Size = New System.Drawing.Size(98, 25)
        Me.txtNettoAPagare.TabIndex = 697
        Me.txtNettoAPagare.TabStop = False
        Me.txtNettoAPagare.Text = "0,00"
        Me.txtNettoAPagare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNettoAPagare
        '
        Me.lblNettoAPagare.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNettoAPagare.AutoSize = True
        Me.lblNettoAPagare.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNettoAPagare.Location = New System.Drawing.Point(995, 20)
        Me.lblNettoAPagare.Name = "lblNettoAPagare"
        Me.lblNettoAPagare.Size = New System.Drawing.Size(80, 15)
        Me.lblNettoAPagare.TabIndex = 698
        Me.lblNettoAPagare.Text = "Totale dovuto"
        Me.lblNettoAPagare.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtRitAccontoSuImp
        '
        Me.txtRitAccontoSuImp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRitAccontoSuImp.BackColor = System.Drawing.SystemColors.Window
        Me.txtRitAccontoSuImp.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRitAccontoSuImp.Location = New System.Drawing.Point(891, 37)
        Me.txtRitAccontoSuImp.Name = "txtRitAccontoSuImp"
        Me.txtRitAccontoSuImp.ReadOnly = True
        Me.txtRitAccontoSuImp.Size = New System.Drawing.Size(98, 25)
        Me.txtRitAccontoSuImp.TabIndex = 695
        Me.txtRitAccontoSuImp.TabStop = False
        Me.txtRitAccontoSuImp.Text = "0,00"
        Me.txtRitAccontoSuImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRitAccontoSuImpon
        '
        Me.lblRitAccontoSuImpon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRitAccontoSuImpon.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblRitAccontoSuImpon.Location = New System.Drawing.Point(880, 6)
        Me.lblRitAccontoSuImpon.Name = "lblRitAccontoSuImpon"
        Me.lblRitAccontoSuImpon.Size = New System.Drawing.Size(113, 27)
        Me.lblRitAccontoSuImpon.TabIndex = 696
        Me.lblRitAccontoSuImpon.Text = "Rit.Acconto (%) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "su Tot Impon."
        Me.lblRitAccontoSuImpon.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtTotIvato
        '
        Me.txtTotIvato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotIvato.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotIvato.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotIvato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTotIvato.Location = New System.Drawing.Point(775, 37)
        Me.txtTotIvato.Name = "txtTotIvato"
        Me.txtTotIvato.ReadOnly = True
        Me.txtTotIvato.Size = New System.Drawing.Size(110, 25)
        Me.txtTotIvato.TabIndex = 6
        Me.txtTotIvato.Text = "0,00"
        Me.txtTotIvato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotIVA
        '
        Me.txtTotIVA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotIVA.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotIVA.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotIVA.Location = New System.Drawing.Point(661, 37)
        Me.txtTotIVA.Name = "txtTotIVA"
        Me.txtTotIVA.ReadOnly = True
        Me.txtTotIVA.Size = New System.Drawing.Size(110, 25)
        Me.txtTotIVA.TabIndex = 692
        Me.txtTotIVA.TabStop = False
        Me.txtTotIVA.Text = "0,00"
        Me.txtTotIVA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(544, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 15)
        Me.Label20.TabIndex = 691
        Me.Label20.Text = "Tot. Imponibile"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(775, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 15)
        Me.Label2.TabIndex = 583
        Me.Label2.Text = "Tot. Ivato"
        '
        'txtTotImponibile
        '
        Me.txtTotImponibile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotImponibile.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotImponibile.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotImponibile.Location = New System.Drawing.Point(544, 37)
        Me.txtTotImponibile.Name = "txtTotImponibile"
        Me.txtTotImponibile.ReadOnly = True
        Me.txtTotImponibile.Size = New System.Drawing.Size(110, 25)
        Me.txtTotImponibile.TabIndex = 690
        Me.txtTotImponibile.TabStop = False
        Me.txtTotImponibile.Text = "0,00"
        Me.txtTotImponibile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(661, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 15)
        Me.Label21.TabIndex = 693
        Me.Label21.Text = "Totale IVA"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'opzDataProduzLotto
        '
        Me.opzDataProduzLotto.AutoSize = True
        Me.opzDataProduzLotto.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.opzDataProduzLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDataProduzLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzDataProduzLotto.ForeColor = System.Drawing.Color.White
        Me.opzDataProduzLotto.Location = New System.Drawing.Point(812, 5)
        Me.opzDataProduzLotto.Name = "opzDataProduzLotto"
        Me.opzDataProduzLotto.Size = New System.Drawing.Size(171, 17)
        Me.opzDataProduzLotto.TabIndex = 716
        Me.opzDataProduzLotto.Text = "Data Prod.Lotto = Data Doc."
        Me.ToolTip1.SetToolTip(Me.opzDataProduzLotto, "Per i clienti Abilitati:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Imposta la data di produzione lotto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "uguale all" &
        "a data del documento corrente")
        Me.opzDataProduzLotto.UseVisualStyleBackColor = False
        Me.opzDataProduzLotto.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'lblINfoRitenuta
        '
        Me.lblINfoRitenuta.AutoSize = True
        Me.lblINfoRitenuta.BackColor = System.Drawing.Color.Yellow
        Me.lblINfoRitenuta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblINfoRitenuta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblINfoRitenuta.ForeColor = System.Drawing.Color.Blue
        Me.lblINfoRitenuta.Location = New System.Drawing.Point(337, 33)
        Me.lblINfoRitenuta.Name = "lblINfoRitenuta"
        Me.lblINfoRitenuta.Size = New System.Drawing.Size(18, 13)
        Me.lblINfoRitenuta.TabIndex = 736
        Me.lblINfoRitenuta.Text = "(?)"
        Me.ToolTip1.SetToolTip(Me.lblINfoRitenuta, resources.GetString("lblINfoRitenuta.ToolTip"))
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.BackColor = System.Drawing.Color.Yellow
        Me.Label124.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label124.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.Color.Blue
        Me.Label124.Location = New System.Drawing.Point(719, 36)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(18, 13)
        Me.Label124.TabIndex = 767
        Me.Label124.Text = "(?)"
        Me.ToolTip1.SetToolTip(Me.Label124, "FPA12 per fattura verso la PA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FPR12 per fattura verso privati")
        '
        'btnCampiFattElttr
        '
        Me.btnCampiFattElttr.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCampiFattElttr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCampiFattElttr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCampiFattElttr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCampiFattElttr.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnCampiFattElttr.ForeColor = System.Drawing.Color.Black
        Me.btnCampiFattElttr.Image = My.Resources.Resources.w10_add_row_20px
        Me.btnCampiFattElttr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCampiFattElttr.Location = New System.Drawing.Point(470, 2)
        Me.btnCampiFattElttr.Name = "btnCampiFattElttr"
        Me.btnCampiFattElttr.Size = New System.Drawing.Size(202, 23)
        Me.btnCampiFattElttr.TabIndex = 735
        Me.btnCampiFattElttr.Text = "Agg. Campi in Fatt. Elettronica"
        Me.btnCampiFattElttr.TextAlign = System.Drawing.ContentAlignment.MiddleRight

    End Sub
End Class
