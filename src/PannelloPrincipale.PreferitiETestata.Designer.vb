Partial Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PannelloPrincipale))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(255, 255, 128)
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgArticoliAndamentoVendita.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgArticoliAndamentoVendita.EnableHeadersVisualStyles = False
        Me.dgArticoliAndamentoVendita.GridColor = System.Drawing.Color.FromArgb(243, 244, 246)
        Me.dgArticoliAndamentoVendita.Location = New System.Drawing.Point(5, 148)
        Me.dgArticoliAndamentoVendita.Name = "dgArticoliAndamentoVendita"
        Me.dgArticoliAndamentoVendita.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgArticoliAndamentoVendita.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgArticoliAndamentoVendita.RowHeadersVisible = False
        Me.dgArticoliAndamentoVendita.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgArticoliAndamentoVendita.Size = New System.Drawing.Size(824, 80)
        Me.dgArticoliAndamentoVendita.TabIndex = 938
        '
        'Panel9
        '
        Me.Panel9.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel9.BackColor = System.Drawing.SystemColors.Info
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Location = New System.Drawing.Point(1103, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(10, 332)
        Me.Panel9.TabIndex = 924
        '
        'PanelLegenda
        '
        Me.PanelLegenda.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PanelLegenda.BackColor = System.Drawing.SystemColors.Info
        Me.PanelLegenda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLegenda.Controls.Add(Me.Label8)
        Me.PanelLegenda.Controls.Add(Me.Label7)
        Me.PanelLegenda.Controls.Add(Me.Label6)
        Me.PanelLegenda.Controls.Add(Me.Label5)
        Me.PanelLegenda.Controls.Add(Me.PictureBoxUguale)
        Me.PanelLegenda.Controls.Add(Me.PictureBoxUp)
        Me.PanelLegenda.Controls.Add(Me.PictureBoxDown)
        Me.PanelLegenda.ForeColor = System.Drawing.SystemColors.Info
        Me.PanelLegenda.Location = New System.Drawing.Point(844, 150)
        Me.PanelLegenda.Name = "PanelLegenda"
        Me.PanelLegenda.Size = New System.Drawing.Size(253, 103)
        Me.PanelLegenda.TabIndex = 920
        Me.PanelLegenda.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(27, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(193, 15)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "uguale rispetto all'anno precedente"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(27, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(192, 15)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "in calo rispetto all'anno precedente"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(27, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(218, 15)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "in aumento rispetto all'anno precedente"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(97, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 17)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Legenda"
        '
        'PictureBoxUguale
        '
        Me.PictureBoxUguale.Image = My.Resources.Resources.equal_sign_20px
        Me.PictureBoxUguale.Location = New System.Drawing.Point(3, 74)
        Me.PictureBoxUguale.Name = "PictureBoxUguale"
        Me.PictureBoxUguale.Size = New System.Drawing.Size(20, 20)
        Me.PictureBoxUguale.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxUguale.TabIndex = 2
        Me.PictureBoxUguale.TabStop = False
        '
        'PictureBoxUp
        '
        Me.PictureBoxUp.Image = My.Resources.Resources.up_20px
        Me.PictureBoxUp.Location = New System.Drawing.Point(3, 26)
        Me.PictureBoxUp.Name = "PictureBoxUp"
        Me.PictureBoxUp.Size = New System.Drawing.Size(20, 20)
        Me.PictureBoxUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxUp.TabIndex = 0
        Me.PictureBoxUp.TabStop = False
        '
        'PictureBoxDown
        '
        Me.PictureBoxDown.Image = My.Resources.Resources.down_20px
        Me.PictureBoxDown.Location = New System.Drawing.Point(3, 50)
        Me.PictureBoxDown.Name = "PictureBoxDown"
        Me.PictureBoxDown.Size = New System.Drawing.Size(20, 20)
        Me.PictureBoxDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxDown.TabIndex = 1
        Me.PictureBoxDown.TabStop = False
        '
        'PBAndamentoArt
        '
        Me.PBAndamentoArt.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.PBAndamentoArt.BackColor = System.Drawing.Color.FromArgb(97, 97, 98)
        Me.PBAndamentoArt.Image = My.Resources.Resources.back_to_50px
        Me.PBAndamentoArt.Location = New System.Drawing.Point(1113, 0)
        Me.PBAndamentoArt.Name = "PBAndamentoArt"
        Me.PBAndamentoArt.Size = New System.Drawing.Size(40, 331)
        Me.PBAndamentoArt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBAndamentoArt.TabIndex = 918
        Me.PBAndamentoArt.TabStop = False
        '
        'TabPage_Preferiti
        '
        Me.TabPage_Preferiti.Controls.Add(Me.BtnBloccaPulsanti)
        Me.TabPage_Preferiti.Controls.Add(Me.CheckBoxBloccaPulsanti)
        Me.TabPage_Preferiti.Controls.Add(Me.lblButtonSelect)
        Me.TabPage_Preferiti.Controls.Add(Me.panPreferiti)
        Me.TabPage_Preferiti.Controls.Add(Me.Label4)
        Me.TabPage_Preferiti.Location = New System.Drawing.Point(4, 54)
        Me.TabPage_Preferiti.Name = "TabPage_Preferiti"
        Me.TabPage_Preferiti.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Preferiti.Size = New System.Drawing.Size(1156, 331)
        Me.TabPage_Preferiti.TabIndex = 12
        Me.TabPage_Preferiti.Text = "Preferiti"
        '
        'BtnBloccaPulsanti
        '
        Me.BtnBloccaPulsanti.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.BtnBloccaPulsanti.BackColor = System.Drawing.Color.White
        Me.BtnBloccaPulsanti.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnBloccaPulsanti.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        Me.BtnBloccaPulsanti.ForeColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.BtnBloccaPulsanti.Image = My.Resources.Resources.lock_24px
        Me.BtnBloccaPulsanti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBloccaPulsanti.Location = New System.Drawing.Point(3, 298)
        Me.BtnBloccaPulsanti.Name = "BtnBloccaPulsanti"
        Me.BtnBloccaPulsanti.Size = New System.Drawing.Size(147, 30)
        Me.BtnBloccaPulsanti.TabIndex = 765
        Me.BtnBloccaPulsanti.Text = "Pulsanti bloccati"
        Me.BtnBloccaPulsanti.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnBloccaPulsanti.UseVisualStyleBackColor = False
        Me.BtnBloccaPulsanti.Visible = False
        '
        'CheckBoxBloccaPulsanti
        '
        Me.CheckBoxBloccaPulsanti.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxBloccaPulsanti.AutoSize = True
        Me.CheckBoxBloccaPulsanti.BackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.CheckBoxBloccaPulsanti.Checked = True
        Me.CheckBoxBloccaPulsanti.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxBloccaPulsanti.ForeColor = System.Drawing.Color.White
        Me.CheckBoxBloccaPulsanti.Location = New System.Drawing.Point(157, 305)
        Me.CheckBoxBloccaPulsanti.Name = "CheckBoxBloccaPulsanti"
        Me.CheckBoxBloccaPulsanti.Size = New System.Drawing.Size(106, 19)
        Me.CheckBoxBloccaPulsanti.TabIndex = 764
        Me.CheckBoxBloccaPulsanti.Text = "Blocca Pulsanti"
        Me.CheckBoxBloccaPulsanti.UseVisualStyleBackColor = False
        Me.CheckBoxBloccaPulsanti.Visible = False
        '
        'lblButtonSelect
        '
        Me.lblButtonSelect.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lblButtonSelect.AutoSize = True
        Me.lblButtonSelect.Location = New System.Drawing.Point(454, 311)
        Me.lblButtonSelect.Name = "lblButtonSelect"
        Me.lblButtonSelect.Size = New System.Drawing.Size(87, 15)
        Me.lblButtonSelect.TabIndex = 10
        Me.lblButtonSelect.Text = "lblButtonSelect"
        Me.lblButtonSelect.Visible = False
        '
        'panPreferiti
        '
        Me.panPreferiti.AllowDrop = True
        Me.panPreferiti.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.panPreferiti.AutoScroll = True
        Me.panPreferiti.BackColor = System.Drawing.Color.Gainsboro
        Me.panPreferiti.ContextMenuStrip = Me.ContextMenuStripAddBtn
        Me.panPreferiti.Controls.Add(Me.lblMsgPreferiti)
        Me.panPreferiti.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.panPreferiti.Location = New System.Drawing.Point(2, 4)
        Me.panPreferiti.Name = "panPreferiti"
        Me.panPreferiti.Size = New System.Drawing.Size(1153, 288)
        Me.panPreferiti.TabIndex = 7
        '
        'ContextMenuStripAddBtn
        '
        Me.ContextMenuStripAddBtn.BackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.ContextMenuStripAddBtn.ImageScalingSize = New System.Drawing.Size(25, 25)
        Me.ContextMenuStripAddBtn.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiungiPulsanteToolStripMenuItem, Me.AggiungiCartellaToolStripMenuItem, Me.AggiungiNotaToolStripMenuItem})
        Me.ContextMenuStripAddBtn.Name = "ContextMenuStripAddBtn"
        Me.ContextMenuStripAddBtn.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuStripAddBtn.Size = New System.Drawing.Size(197, 100)
        '
        'AggiungiPulsanteToolStripMenuItem
        '
        Me.AggiungiPulsanteToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.AggiungiPulsanteToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.AggiungiPulsanteToolStripMenuItem.Image = My.Resources.Resources.w10_add_Bianco_32px
        Me.AggiungiPulsanteToolStripMenuItem.Name = "AggiungiPulsanteToolStripMenuItem"
        Me.AggiungiPulsanteToolStripMenuItem.Size = New System.Drawing.Size(196, 32)
        Me.AggiungiPulsanteToolStripMenuItem.Text = "Nuovo Pulsante"
        '
        'AggiungiCartellaToolStripMenuItem
        '
        Me.AggiungiCartellaToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.AggiungiCartellaToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.AggiungiCartellaToolStripMenuItem.Image = My.Resources.Resources.w10_Cartella_Bianco_32px
        Me.AggiungiCartellaToolStripMenuItem.Name = "AggiungiCartellaToolStripMenuItem"
        Me.AggiungiCartellaToolStripMenuItem.Size = New System.Drawing.Size(196, 32)
        Me.AggiungiCartellaToolStripMenuItem.Text = "Nuova Cartella"
        '
        'AggiungiNotaToolStripMenuItem
        '
        Me.AggiungiNotaToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.AggiungiNotaToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.AggiungiNotaToolStripMenuItem.Image = My.Resources.Resources.w10_Memo_Bianco_32px
        Me.AggiungiNotaToolStripMenuItem.Name = "AggiungiNotaToolStripMenuItem"
        Me.AggiungiNotaToolStripMenuItem.Size = New System.Drawing.Size(196, 32)
        Me.AggiungiNotaToolStripMenuItem.Text = "Aggiungi Nota"
        '
        'lblMsgPreferiti
        '
        Me.lblMsgPreferiti.AutoSize = True
        Me.lblMsgPreferiti.BackColor = System.Drawing.SystemColors.Info
        Me.lblMsgPreferiti.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgPreferiti.Location = New System.Drawing.Point(4, 4)
        Me.lblMsgPreferiti.Name = "lblMsgPreferiti"
        Me.lblMsgPreferiti.Size = New System.Drawing.Size(402, 100)
        Me.lblMsgPreferiti.TabIndex = 0
        Me.lblMsgPreferiti.Text = "In questo spazio (con il tasto destro del mouse) è possibile:" & vbCrLf & vbCrLf & "- Aggiungere pulsanti (collegamento a procedure)." & vbCrLf & "- Inserire collegamenti a cartelle esterne." & vbCrLf & "- Inserire delle note." & vbCrLf
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(798, 311)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(354, 15)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Usa il tasto destro del mouse per aggiungere o eliminare pulsanti. "
        '
        'ImageListTabControl
        '
        Me.ImageListTabControl.ImageStream = CType(resources.GetObject("ImageListTabControl.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListTabControl.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListTabControl.Images.SetKeyName(0, "w10_product_32px.png")
        Me.ImageListTabControl.Images.SetKeyName(1, "w10_utilità_32px.png")
        Me.ImageListTabControl.Images.SetKeyName(2, "w10_webservice_32px.png")
        Me.ImageListTabControl.Images.SetKeyName(3, "w10_contabilità_32px.png")
        Me.ImageListTabControl.Images.SetKeyName(4, "w10_pagamenti_32px.png")
        Me.ImageListTabControl.Images.SetKeyName(5, "w10_doc_fornitori_32px.png")
        Me.ImageListTabControl.Images.SetKeyName(6, "w10_doc_clienti_32px.png")
        Me.ImageListTabControl.Images.SetKeyName(7, "w10_car_32px.png")
        Me.ImageListTabControl.Images.SetKeyName(8, "w10_clienti_32px.png")
        Me.ImageListTabControl.Images.SetKeyName(9, "w10_piston_32px.png")
        Me.ImageListTabControl.Images.SetKeyName(10, "w10_home_32px.png")
        Me.ImageListTabControl.Images.SetKeyName(11, "w10_table_40px.png")
        Me.ImageListTabControl.Images.SetKeyName(12, "w10_graph_32px.png")
        Me.ImageListTabControl.Images.SetKeyName(13, "w10_add_to_favorites_32px.png")
        '
        'lblNomeArchivio
        '
        Me.lblNomeArchivio.AutoSize = True
        Me.lblNomeArchivio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeArchivio.ForeColor = System.Drawing.Color.White
        Me.lblNomeArchivio.Location = New System.Drawing.Point(69, 32)
        Me.lblNomeArchivio.Name = "lblNomeArchivio"
        Me.lblNomeArchivio.Size = New System.Drawing.Size(145, 17)
        Me.lblNomeArchivio.TabIndex = 6
        Me.lblNomeArchivio.Text = "Archivio:"
        '
        'lblUtentecorrente
        '
        Me.lblUtentecorrente.AutoSize = True
        Me.lblUtentecorrente.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUtentecorrente.ForeColor = System.Drawing.Color.White
        Me.lblUtentecorrente.Location = New System.Drawing.Point(69, 51)
        Me.lblUtentecorrente.Name = "lblUtentecorrente"
        Me.lblUtentecorrente.Size = New System.Drawing.Size(90, 17)
        Me.lblUtentecorrente.TabIndex = 5
        Me.lblUtentecorrente.Text = "Utente corrente"
        '
        'PanelTestata
        '
        Me.PanelTestata.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.PanelTestata.BackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.PanelTestata.Controls.Add(Me.Button3)
        Me.PanelTestata.Controls.Add(Me.Button1)
        Me.PanelTestata.Controls.Add(Me.lblDemo)
        Me.PanelTestata.Controls.Add(Me.panScadAggiornamenti)
        Me.PanelTestata.Controls.Add(Me.lblAziendaCorrente)
        Me.PanelTestata.Controls.Add(Me.lblNomeVersioneSelezionata)
        Me.PanelTestata.Controls.Add(Me.PictureBox1)
        Me.PanelTestata.Controls.Add(Me.lblNomeArchivio)
        Me.PanelTestata.Controls.Add(Me.lblUtentecorrente)
        Me.PanelTestata.Location = New System.Drawing.Point(20, 13)
        Me.PanelTestata.Name = "PanelTestata"
        Me.PanelTestata.Size = New System.Drawing.Size(1234, 80)
        Me.PanelTestata.TabIndex = 735
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(497, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 754
        Me.Button3.Text = "Test errore"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(490, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 22)
        Me.Button1.TabIndex = 749
        Me.Button1.Text = "Test Email"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'lblDemo
        '
        Me.lblDemo.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lblDemo.BackColor = System.Drawing.Color.LightGray
        Me.lblDemo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemo.Location = New System.Drawing.Point(578, 3)
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Size = New System.Drawing.Size(338, 74)
        Me.lblDemo.TabIndex = 746
        Me.lblDemo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDemo.Visible = False
        '
        'panScadAggiornamenti
        '
        Me.panScadAggiornamenti.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.panScadAggiornamenti.BackColor = System.Drawing.Color.White
        Me.panScadAggiornamenti.Controls.Add(Me.btnRichiestaPerRinnovo)
        Me.panScadAggiornamenti.Controls.Add(Me.lblMsgServizioScaduto)
        Me.panScadAggiornamenti.Controls.Add(Me.MetroLabel56)
        Me.panScadAggiornamenti.Controls.Add(Me.lblDataScadRinnovo)
        Me.panScadAggiornamenti.Location = New System.Drawing.Point(922, 3)
        Me.panScadAggiornamenti.Name = "panScadAggiornamenti"
        Me.panScadAggiornamenti.Size = New System.Drawing.Size(309, 74)
        Me.panScadAggiornamenti.TabIndex = 7
        '
        'btnRichiestaPerRinnovo
        '
        Me.btnRichiestaPerRinnovo.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnRichiestaPerRinnovo.Image = My.Resources.Resources.w10email_send_32px
        Me.btnRichiestaPerRinnovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRichiestaPerRinnovo.Location = New System.Drawing.Point(141, 28)
        Me.btnRichiestaPerRinnovo.Name = "btnRichiestaPerRinnovo"
        Me.btnRichiestaPerRinnovo.Size = New System.Drawing.Size(150, 40)
        Me.btnRichiestaPerRinnovo.TabIndex = 1
        Me.btnRichiestaPerRinnovo.Text = "Inoltra richiesta" & vbCrLf & "di rinnovo"
        Me.btnRichiestaPerRinnovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRichiestaPerRinnovo.Visible = False
        '
        'lblMsgServizioScaduto
        '
        Me.lblMsgServizioScaduto.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lblMsgServizioScaduto.AutoSize = True
        Me.lblMsgServizioScaduto.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgServizioScaduto.ForeColor = System.Drawing.Color.Red
        Me.lblMsgServizioScaduto.Location = New System.Drawing.Point(17, 49)
        Me.lblMsgServizioScaduto.Name = "lblMsgServizioScaduto"
        Me.lblMsgServizioScaduto.Size = New System.Drawing.Size(55, 17)
        Me.lblMsgServizioScaduto.TabIndex = 3
        Me.lblMsgServizioScaduto.Text = "Scaduto"
        Me.lblMsgServizioScaduto.Visible = False
        '
        'MetroLabel56
        '
        Me.MetroLabel56.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.MetroLabel56.AutoSize = True
        Me.MetroLabel56.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroLabel56.Location = New System.Drawing.Point(17, 7)
        Me.MetroLabel56.Name = "MetroLabel56"
        Me.MetroLabel56.Size = New System.Drawing.Size(274, 17)
        Me.MetroLabel56.TabIndex = 0
        Me.MetroLabel56.Text = "Scadenza servizio assistenza e aggiornamenti"
        '
        'lblDataScadRinnovo
        '
        Me.lblDataScadRinnovo.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lblDataScadRinnovo.AutoSize = True
        Me.lblDataScadRinnovo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataScadRinnovo.ForeColor = System.Drawing.Color.Red
        Me.lblDataScadRinnovo.Location = New System.Drawing.Point(17, 28)
        Me.lblDataScadRinnovo.Name = "lblDataScadRinnovo"
        Me.lblDataScadRinnovo.Size = New System.Drawing.Size(58, 17)
        Me.lblDataScadRinnovo.TabIndex = 2
        Me.lblDataScadRinnovo.Text = "----------"
        Me.lblDataScadRinnovo.Visible = False
        '
        'lblAziendaCorrente
        '
        Me.lblAziendaCorrente.AutoSize = True
        Me.lblAziendaCorrente.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAziendaCorrente.ForeColor = System.Drawing.Color.White
        Me.lblAziendaCorrente.Location = New System.Drawing.Point(67, 7)
        Me.lblAziendaCorrente.Name = "lblAziendaCorrente"
        Me.lblAziendaCorrente.Size = New System.Drawing.Size(222, 25)
        Me.lblAziendaCorrente.TabIndex = 4
        Me.lblAziendaCorrente.Text = "Azienda:"
        '
        'lblNomeVersioneSelezionata
        '
        Me.lblNomeVersioneSelezionata.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lblNomeVersioneSelezionata.AutoSize = True
        Me.lblNomeVersioneSelezionata.BackColor = System.Drawing.Color.Transparent
        Me.lblNomeVersioneSelezionata.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeVersioneSelezionata.ForeColor = System.Drawing.Color.White
        Me.lblNomeVersioneSelezionata.Location = New System.Drawing.Point(290, 51)
        Me.lblNomeVersioneSelezionata.Name = "lblNomeVersioneSelezionata"
        Me.lblNomeVersioneSelezionata.Size = New System.Drawing.Size(194, 25)
        Me.lblNomeVersioneSelezionata.TabIndex = 748
        Me.lblNomeVersioneSelezionata.Text = "** Versione Smart **"
        Me.lblNomeVersioneSelezionata.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNomeVersioneSelezionata.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Logo_con_sfondo_bianco_Autofficina
        Me.PictureBox1.Location = New System.Drawing.Point(11, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 743
        Me.PictureBox1.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.Panel4.Location = New System.Drawing.Point(81, 626)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1173, 51)
        Me.Panel4.TabIndex = 736
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1274, 5)
        Me.Panel5.TabIndex = 7
        '
        'TimerDissolvenza
        '
        Me.TimerDissolvenza.Interval = 10
        '
        'TimerAggiornamenti
        '
        Me.TimerAggiornamenti.Interval = 800
        '
        'TimerVerificaLicenza
        '
        Me.TimerVerificaLicenza.Interval = 600000
        '
        'TimerUltimaSincr
        '
        Me.TimerUltimaSincr.Interval = 6000
        '
        'TimerScadAssist
        '
        Me.TimerScadAssist.Interval = 600
        '
        'TimerOrdiniWeb
        '
        Me.TimerOrdiniWeb.Interval = 300000
        '
        'PanVersioneSincr
        '
        Me.PanVersioneSincr.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.PanVersioneSincr.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.PanVersioneSincr.Location = New System.Drawing.Point(90, 580)
        Me.PanVersioneSincr.Name = "PanVersioneSincr"
        '
        'PanVersioneSincr.Panel1
        '
        Me.PanVersioneSincr.Panel1.Controls.Add(Me.lblWebDatabase)
        '
        'PanVersioneSincr.Panel2
        '
        Me.PanVersioneSincr.Panel2.Controls.Add(Me.lblLastSincr)
        Me.PanVersioneSincr.Size = New System.Drawing.Size(1019, 23)
        Me.PanVersioneSincr.SplitterDistance = 616
        Me.PanVersioneSincr.TabIndex = 750
        Me.PanVersioneSincr.Visible = False
        '
        'lblWebDatabase
        '
        Me.lblWebDatabase.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lblWebDatabase.AutoSize = True
        Me.lblWebDatabase.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDatabase.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.lblWebDatabase.Location = New System.Drawing.Point(5, 4)
        Me.lblWebDatabase.Name = "lblWebDatabase"
        Me.lblWebDatabase.Size = New System.Drawing.Size(184, 15)
        Me.lblWebDatabase.TabIndex = 563
        Me.lblWebDatabase.Text = "versione servizio Web attivo"
        '
        'lblLastSincr
        '
        Me.lblLastSincr.AutoSize = True
        Me.lblLastSincr.BackColor = System.Drawing.Color.Yellow
        Me.lblLastSincr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastSincr.Location = New System.Drawing.Point(3, 4)
        Me.lblLastSincr.Name = "lblLastSincr"
        Me.lblLastSincr.Size = New System.Drawing.Size(211, 15)
        Me.lblLastSincr.TabIndex = 748
        Me.lblLastSincr.Text = "Ultima sincronizzazione eseguita da: " & vbCrLf
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Image = My.Resources.Resources.w10_shutdown_32_bianco_px
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(11, 516)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(192, 50)
        Me.btnClose.TabIndex = 752
        Me.btnClose.Text = "Chiudi Applicazione"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnClose, "Chiudi Applicazione")
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lnkFatturaPro
        '
        Me.lnkFatturaPro.BackColor = System.Drawing.Color.Transparent
        Me.lnkFatturaPro.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.lnkFatturaPro.FlatAppearance.BorderSize = 0
        Me.lnkFatturaPro.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.lnkFatturaPro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.lnkFatturaPro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.lnkFatturaPro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lnkFatturaPro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkFatturaPro.ForeColor = System.Drawing.Color.White
        Me.lnkFatturaPro.Image = My.Resources.Resources.w10_upload_to_the_cloud_32Whitepx
        Me.lnkFatturaPro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkFatturaPro.Location = New System.Drawing.Point(11, 416)
        Me.lnkFatturaPro.Name = "lnkFatturaPro"
        Me.lnkFatturaPro.Size = New System.Drawing.Size(192, 50)
        Me.lnkFatturaPro.TabIndex = 746
        Me.lnkFatturaPro.Text = "Accesso alla piattaforma FatturaPro"
        Me.lnkFatturaPro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lnkFatturaPro, "Accesso alla piattaforma FatturaPro")
        Me.lnkFatturaPro.UseVisualStyleBackColor = False
        '
        'MnuAggiornamentiDisponibili
        '
        Me.MnuAggiornamentiDisponibili.BackColor = System.Drawing.Color.Transparent
        Me.MnuAggiornamentiDisponibili.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuAggiornamentiDisponibili.FlatAppearance.BorderSize = 0
        Me.MnuAggiornamentiDisponibili.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuAggiornamentiDisponibili.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuAggiornamentiDisponibili.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuAggiornamentiDisponibili.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuAggiornamentiDisponibili.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MnuAggiornamentiDisponibili.ForeColor = System.Drawing.Color.White
        Me.MnuAggiornamentiDisponibili.Image = My.Resources.Resources.w10_downloads_32Whitepx
        Me.MnuAggiornamentiDisponibili.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MnuAggiornamentiDisponibili.Location = New System.Drawing.Point(11, 466)
        Me.MnuAggiornamentiDisponibili.Name = "MnuAggiornamentiDisponibili"
        Me.MnuAggiornamentiDisponibili.Size = New System.Drawing.Size(192, 50)
        Me.MnuAggiornamentiDisponibili.TabIndex = 745
        Me.MnuAggiornamentiDisponibili.Tag = "white"
        Me.MnuAggiornamentiDisponibili.Text = "Nuovo Aggiornamento Disponibile"
        Me.MnuAggiornamentiDisponibili.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.MnuAggiornamentiDisponibili, "Nuovo Aggiornamento Disponibile")
        Me.MnuAggiornamentiDisponibili.UseVisualStyleBackColor = False
        Me.MnuAggiornamentiDisponibili.Visible = False
        '
        'MnuAttivaSoftware
        '
        Me.MnuAttivaSoftware.BackColor = System.Drawing.Color.Transparent
        Me.MnuAttivaSoftware.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuAttivaSoftware.FlatAppearance.BorderSize = 0
        Me.MnuAttivaSoftware.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuAttivaSoftware.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuAttivaSoftware.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuAttivaSoftware.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuAttivaSoftware.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MnuAttivaSoftware.ForeColor = System.Drawing.Color.White
        Me.MnuAttivaSoftware.Image = My.Resources.Resources.w10key_32Whitepx
        Me.MnuAttivaSoftware.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MnuAttivaSoftware.Location = New System.Drawing.Point(11, 366)
        Me.MnuAttivaSoftware.Name = "MnuAttivaSoftware"
        Me.MnuAttivaSoftware.Size = New System.Drawing.Size(192, 50)
        Me.MnuAttivaSoftware.TabIndex = 744
        Me.MnuAttivaSoftware.Text = "Attiva Software"
        Me.MnuAttivaSoftware.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.MnuAttivaSoftware, "Attiva Software")
        Me.MnuAttivaSoftware.UseVisualStyleBackColor = False
        '
        'btnImpostazioni
        '
        Me.btnImpostazioni.BackColor = System.Drawing.Color.Transparent
        Me.btnImpostazioni.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnImpostazioni.FlatAppearance.BorderSize = 0
        Me.btnImpostazioni.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnImpostazioni.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnImpostazioni.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnImpostazioni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImpostazioni.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImpostazioni.ForeColor = System.Drawing.Color.White
        Me.btnImpostazioni.Image = My.Resources.Resources.w10settings_32Whitepx
        Me.btnImpostazioni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImpostazioni.Location = New System.Drawing.Point(11, 316)
        Me.btnImpostazioni.Name = "btnImpostazioni"
        Me.btnImpostazioni.Size = New System.Drawing.Size(192, 50)
        Me.btnImpostazioni.TabIndex = 739
        Me.btnImpostazioni.Text = "Impostazioni"
        Me.btnImpostazioni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnImpostazioni, "Impostazioni")
        Me.btnImpostazioni.UseVisualStyleBackColor = False
        '
        'btnArchvioDoc
        '
        Me.btnArchvioDoc.BackColor = System.Drawing.Color.Transparent
        Me.btnArchvioDoc.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnArchvioDoc.FlatAppearance.BorderSize = 0
        Me.btnArchvioDoc.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnArchvioDoc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnArchvioDoc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnArchvioDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnArchvioDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArchvioDoc.ForeColor = System.Drawing.Color.White
        Me.btnArchvioDoc.Image = My.Resources.Resources.w10Archiviodoc_32Whitepx
        Me.btnArchvioDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnArchvioDoc.Location = New System.Drawing.Point(11, 266)
        Me.btnArchvioDoc.Name = "btnArchvioDoc"
        Me.btnArchvioDoc.Size = New System.Drawing.Size(192, 50)
        Me.btnArchvioDoc.TabIndex = 738
        Me.btnArchvioDoc.Text = "Archivio Documenti"
        Me.btnArchvioDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnArchvioDoc, "Archivio Documenti")
        Me.btnArchvioDoc.UseVisualStyleBackColor = False
        '
        'MnuGestioneMultiazienda
        '
        Me.MnuGestioneMultiazienda.BackColor = System.Drawing.Color.Transparent
        Me.MnuGestioneMultiazienda.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuGestioneMultiazienda.FlatAppearance.BorderSize = 0
        Me.MnuGestioneMultiazienda.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuGestioneMultiazienda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuGestioneMultiazienda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuGestioneMultiazienda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuGestioneMultiazienda.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MnuGestioneMultiazienda.ForeColor = System.Drawing.Color.White
        Me.MnuGestioneMultiazienda.Image = My.Resources.Resources.w10_shop_32Whitepx
        Me.MnuGestioneMultiazienda.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MnuGestioneMultiazienda.Location = New System.Drawing.Point(11, 216)
        Me.MnuGestioneMultiazienda.Name = "MnuGestioneMultiazienda"
        Me.MnuGestioneMultiazienda.Size = New System.Drawing.Size(192, 50)
        Me.MnuGestioneMultiazienda.TabIndex = 737
        Me.MnuGestioneMultiazienda.Text = "Multi Azienda"
        Me.MnuGestioneMultiazienda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.MnuGestioneMultiazienda, "Multi Azienda")
        Me.MnuGestioneMultiazienda.UseVisualStyleBackColor = False
        '
        'btnElencoScadenze
        '
        Me.btnElencoScadenze.BackColor = System.Drawing.Color.Transparent
        Me.btnElencoScadenze.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnElencoScadenze.FlatAppearance.BorderSize = 0
        Me.btnElencoScadenze.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnElencoScadenze.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnElencoScadenze.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnElencoScadenze.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElencoScadenze.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnElencoScadenze.ForeColor = System.Drawing.Color.White
        Me.btnElencoScadenze.Image = My.Resources.Resources.w10calendar_document_32Whitepx
        Me.btnElencoScadenze.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnElencoScadenze.Location = New System.Drawing.Point(11, 166)
        Me.btnElencoScadenze.Name = "btnElencoScadenze"
        Me.btnElencoScadenze.Size = New System.Drawing.Size(192, 50)
        Me.btnElencoScadenze.TabIndex = 736
        Me.btnElencoScadenze.Text = "Gestione Scadenze"
        Me.btnElencoScadenze.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnElencoScadenze, "Gestione Scadenze")
        Me.btnElencoScadenze.UseVisualStyleBackColor = False
        '
        'btnTeleassistenza
        '
        Me.btnTeleassistenza.BackColor = System.Drawing.Color.Transparent
        Me.btnTeleassistenza.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnTeleassistenza.FlatAppearance.BorderSize = 0
        Me.btnTeleassistenza.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnTeleassistenza.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnTeleassistenza.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnTeleassistenza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTeleassistenza.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTeleassistenza.ForeColor = System.Drawing.Color.White
        Me.btnTeleassistenza.Image = My.Resources.Resources.w10_customer_support_32Whitepx
        Me.btnTeleassistenza.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTeleassistenza.Location = New System.Drawing.Point(11, 116)
        Me.btnTeleassistenza.Name = "btnTeleassistenza"
        Me.btnTeleassistenza.Size = New System.Drawing.Size(192, 50)
        Me.btnTeleassistenza.TabIndex = 735
        Me.btnTeleassistenza.Text = "Teleassistenza"
        Me.btnTeleassistenza.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnTeleassistenza, "Teleassistenza")
        Me.btnTeleassistenza.UseVisualStyleBackColor = False
        '
        'MnuBackupDb
        '
        Me.MnuBackupDb.BackColor = System.Drawing.Color.Transparent
        Me.MnuBackupDb.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuBackupDb.FlatAppearance.BorderSize = 0
        Me.MnuBackupDb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuBackupDb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.MnuBackupDb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MnuBackupDb.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MnuBackupDb.ForeColor = System.Drawing.Color.White
        Me.MnuBackupDb.Image = My.Resources.Resources.w10_data_backup_32Whitepx
        Me.MnuBackupDb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MnuBackupDb.Location = New System.Drawing.Point(11, 66)
        Me.MnuBackupDb.Name = "MnuBackupDb"
        Me.MnuBackupDb.Size = New System.Drawing.Size(192, 50)
        Me.MnuBackupDb.TabIndex = 734
        Me.MnuBackupDb.Text = "Backup Archivi"
        Me.MnuBackupDb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.MnuBackupDb, "Backup Archivi")
        Me.MnuBackupDb.UseVisualStyleBackColor = False
        '
        'btnyoutube
        '
        Me.btnyoutube.BackColor = System.Drawing.Color.Transparent
        Me.btnyoutube.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnyoutube.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnyoutube.FlatAppearance.BorderSize = 0
        Me.btnyoutube.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnyoutube.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnyoutube.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnyoutube.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnyoutube.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnyoutube.ForeColor = System.Drawing.Color.White
        Me.btnyoutube.Image = My.Resources.Resources.YouTube_32px
        Me.btnyoutube.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnyoutube.Location = New System.Drawing.Point(227, 24)
        Me.btnyoutube.Name = "btnyoutube"
        Me.btnyoutube.Size = New System.Drawing.Size(35, 35)
        Me.btnyoutube.TabIndex = 753
        Me.btnyoutube.Tag = "white"
        Me.btnyoutube.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnyoutube, "YouTube")
        Me.btnyoutube.UseVisualStyleBackColor = False
        '
        'btnlinkedin
        '
        Me.btnlinkedin.BackColor = System.Drawing.Color.Transparent
        Me.btnlinkedin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnlinkedin.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnlinkedin.FlatAppearance.BorderSize = 0
        Me.btnlinkedin.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnlinkedin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnlinkedin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnlinkedin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnlinkedin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnlinkedin.ForeColor = System.Drawing.Color.White
        Me.btnlinkedin.Image = My.Resources.Resources.linkedin_32px
        Me.btnlinkedin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlinkedin.Location = New System.Drawing.Point(186, 24)
        Me.btnlinkedin.Name = "btnlinkedin"
        Me.btnlinkedin.Size = New System.Drawing.Size(35, 35)
        Me.btnlinkedin.TabIndex = 747
        Me.btnlinkedin.Tag = "white"
        Me.btnlinkedin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnlinkedin, "LinkedIn")
        Me.btnlinkedin.UseVisualStyleBackColor = False
        '
        'btnFacebook
        '
        Me.btnFacebook.BackColor = System.Drawing.Color.Transparent
        Me.btnFacebook.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFacebook.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnFacebook.FlatAppearance.BorderSize = 0
        Me.btnFacebook.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnFacebook.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnFacebook.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnFacebook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFacebook.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFacebook.ForeColor = System.Drawing.Color.White
        Me.btnFacebook.Image = My.Resources.Resources.facebook_32px
        Me.btnFacebook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFacebook.Location = New System.Drawing.Point(104, 24)
        Me.btnFacebook.Name = "btnFacebook"
        Me.btnFacebook.Size = New System.Drawing.Size(35, 35)
        Me.btnFacebook.TabIndex = 746
        Me.btnFacebook.Tag = "white"
        Me.btnFacebook.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnFacebook, "Facebook")
        Me.btnFacebook.UseVisualStyleBackColor = False
        '
        'btnInstagram
        '
        Me.btnInstagram.BackColor = System.Drawing.Color.Transparent
        Me.btnInstagram.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInstagram.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnInstagram.FlatAppearance.BorderSize = 0
        Me.btnInstagram.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnInstagram.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnInstagram.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnInstagram.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInstagram.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInstagram.ForeColor = System.Drawing.Color.White
        Me.btnInstagram.Image = My.Resources.Resources.Instagram_32px
        Me.btnInstagram.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInstagram.Location = New System.Drawing.Point(145, 24)
        Me.btnInstagram.Name = "btnInstagram"
        Me.btnInstagram.Size = New System.Drawing.Size(35, 35)
        Me.btnInstagram.TabIndex = 746
        Me.btnInstagram.Tag = "white"
        Me.btnInstagram.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnInstagram, "Instagram")
        Me.btnInstagram.UseVisualStyleBackColor = False
        '
        'btnWhatsapp
        '
        Me.btnWhatsapp.BackColor = System.Drawing.Color.Transparent
        Me.btnWhatsapp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWhatsapp.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnWhatsapp.FlatAppearance.BorderSize = 0
        Me.btnWhatsapp.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnWhatsapp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnWhatsapp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(44, 149, 207)
        Me.btnWhatsapp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWhatsapp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWhatsapp.ForeColor = System.Drawing.Color.White
        Me.btnWhatsapp.Image = My.Resources.Resources.whatsapp_32px
        Me.btnWhatsapp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWhatsapp.Location = New System.Drawing.Point(63, 24)
        Me.btnWhatsapp.Name = "btnWhatsapp"
        Me.btnWhatsapp.Size = New System.Drawing.Size(35, 35)
        Me.btnWhatsapp.TabIndex = 746
        Me.btnWhatsapp.Tag = "white"
        Me.btnWhatsapp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnWhatsapp, "Whatsapp")
        Me.btnWhatsapp.UseVisualStyleBackColor = False
        '
        'LBL_Preferiti
        '
        Me.LBL_Preferiti.AutoSize = True
        Me.LBL_Preferiti.BackColor = System.Drawing.Color.White
        Me.LBL_Preferiti.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        Me.LBL_Preferiti.ForeColor = System.Drawing.Color.FromArgb(0, 179, 219)
        Me.LBL_Preferiti.Location = New System.Drawing.Point(44, 19)
        Me.LBL_Preferiti.Name = "LBL_Preferiti"
        Me.LBL_Preferiti.Size = New System.Drawing.Size(58, 17)
        Me.LBL_Preferiti.TabIndex = 5
        Me.LBL_Preferiti.Text = "Preferiti"
        '
        'LBL_Andamento
        '
        Me.LBL_Andamento.AutoSize = True
        Me.LBL_Andamento.BackColor = System.Drawing.Color.White
        Me.LBL_Andamento.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        Me.LBL_Andamento.ForeColor = System.Drawing.Color.FromArgb(0, 179, 219)
        Me.LBL_Andamento.Location = New System.Drawing.Point(33, 19)
        Me.LBL_Andamento.Name = "LBL_Andamento"
        Me.LBL_Andamento.Size = New System.Drawing.Size(80, 17)
        Me.LBL_Andamento.TabIndex = 4
        Me.LBL_Andamento.Text = "Andamento"
        '
        'LBL_PanPrincipale
        '
        Me.LBL_PanPrincipale.AutoSize = True
        Me.LBL_PanPrincipale.BackColor = System.Drawing.Color.White
        Me.LBL_PanPrincipale.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        Me.LBL_PanPrincipale.ForeColor = System.Drawing.Color.FromArgb(0, 179, 219)
        Me.LBL_PanPrincipale.Location = New System.Drawing.Point(33, 19)
        Me.LBL_PanPrincipale.Name = "LBL_PanPrincipale"
        Me.LBL_PanPrincipale.Size = New System.Drawing.Size(76, 17)
        Me.LBL_PanPrincipale.TabIndex = 1
        Me.LBL_PanPrincipale.Text = "Dashboard"
        '
        'PanelDash
        '
        Me.PanelDash.Controls.Add(Me.LBL_PanPrincipale)
        Me.PanelDash.Controls.Add(Me.PB_PanPrincipale2)
        Me.PanelDash.Location = New System.Drawing.Point(4, 3)
        Me.PanelDash.Name = "PanelDash"
        Me.PanelDash.Size = New System.Drawing.Size(118, 49)
        Me.PanelDash.TabIndex = 751
        '
        'PB_PanPrincipale2
        '
        Me.PB_PanPrincipale2.BackColor = System.Drawing.Color.White
        Me.PB_PanPrincipale2.Image = My.Resources.Resources.w10_dashboard_layout_24_azzurropx
        Me.PB_PanPrincipale2.Location = New System.Drawing.Point(6, 15)
        Me.PB_PanPrincipale2.Name = "PB_PanPrincipale2"
        Me.PB_PanPrincipale2.Size = New System.Drawing.Size(24, 24)
        Me.PB_PanPrincipale2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB_PanPrincipale2.TabIndex = 6
        Me.PB_PanPrincipale2.TabStop = False
        '
        'PanelAndamento
        '
        Me.PanelAndamento.Controls.Add(Me.LBL_Andamento)
        Me.PanelAndamento.Controls.Add(Me.PB_Andamento2)
        Me.PanelAndamento.Location = New System.Drawing.Point(127, 3)
        Me.PanelAndamento.Name = "PanelAndamento"
        Me.PanelAndamento.Size = New System.Drawing.Size(118, 49)
        Me.PanelAndamento.TabIndex = 752
        '
        'PB_Andamento2
        '
        Me.PB_Andamento2.BackColor = System.Drawing.Color.White
        Me.PB_Andamento2.Image = My.Resources.Resources.w10_graph_24_azzurropx
        Me.PB_Andamento2.Location = New System.Drawing.Point(6, 15)
        Me.PB_Andamento2.Name = "PB_Andamento2"
        Me.PB_Andamento2.Size = New System.Drawing.Size(24, 24)
        Me.PB_Andamento2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB_Andamento2.TabIndex = 7
        Me.PB_Andamento2.TabStop = False
        '
        'PanelPreferiti
        '
        Me.PanelPreferiti.Controls.Add(Me.LBL_Preferiti)
        Me.PanelPreferiti.Controls.Add(Me.PB_Preferiti2)
        Me.PanelPreferiti.Location = New System.Drawing.Point(250, 3)
        Me.PanelPreferiti.Name = "PanelPreferiti"
        Me.PanelPreferiti.Size = New System.Drawing.Size(118, 49)
        Me.PanelPreferiti.TabIndex = 753
        '
        'PB_Preferiti2
        '
        Me.PB_Preferiti2.BackColor = System.Drawing.Color.White
        Me.PB_Preferiti2.Image = My.Resources.Resources.w10_preferiti_24_azzurropx
        Me.PB_Preferiti2.Location = New System.Drawing.Point(17, 15)
        Me.PB_Preferiti2.Name = "PB_Preferiti2"
        Me.PB_Preferiti2.Size = New System.Drawing.Size(24, 24)
        Me.PB_Preferiti2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB_Preferiti2.TabIndex = 8
        Me.PB_Preferiti2.TabStop = False
        '
        'PanelBTnPanel
        '
        Me.PanelBTnPanel.BackColor = System.Drawing.Color.FromArgb(0, 179, 219)
        Me.PanelBTnPanel.Location = New System.Drawing.Point(4, 51)
        Me.PanelBTnPanel.Name = "PanelBTnPanel"
        Me.PanelBTnPanel.Size = New System.Drawing.Size(118, 5)
        Me.PanelBTnPanel.TabIndex = 754
        '
        'PanelPulsantiSottoTestata
        '
        Me.PanelPulsantiSottoTestata.Controls.Add(Me.PanBackupDb)
        Me.PanelPulsantiSottoTestata.Controls.Add(Me.PanelTabelle)
        Me.PanelPulsantiSottoTestata.Controls.Add(Me.PanelDash)
        Me.PanelPulsantiSottoTestata.Controls.Add(Me.PanelAndamento)
        Me.PanelPulsantiSottoTestata.Controls.Add(Me.PanelBTnPanel)
        Me.PanelPulsantiSottoTestata.Controls.Add(Me.PanelPreferiti)
        Me.PanelPulsantiSottoTestata.Controls.Add(Me.Panel1)
        Me.PanelPulsantiSottoTestata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelPulsantiSottoTestata.Location = New System.Drawing.Point(90, 96)
        Me.PanelPulsantiSottoTestata.Name = "PanelPulsantiSottoTestata"
        Me.PanelPulsantiSottoTestata.Size = New System.Drawing.Size(623, 59)
        Me.PanelPulsantiSottoTestata.TabIndex = 755
        '
        'PanBackupDb
        '
        Me.PanBackupDb.Controls.Add(Me.LBL_BackupDB)
        Me.PanBackupDb.Location = New System.Drawing.Point(497, 4)
    End Sub
End Class
