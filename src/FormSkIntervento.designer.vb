Partial Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.txtNumerazAnno.Location = New System.Drawing.Point(724, 21)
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
        Me.Label74.Location = New System.Drawing.Point(2, 4)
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
        Me.lblListino.Location = New System.Drawing.Point(446, 4)
        Me.lblListino.Name = "lblListino"
        Me.lblListino.Size = New System.Drawing.Size(93, 13)
        Me.lblListino.TabIndex = 452
        Me.lblListino.Text = "Listino Applicato"
        Me.lblListino.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtIDAnagrafica
        '
        Me.txtIDAnagrafica.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDAnagrafica.Location = New System.Drawing.Point(82, 0)
        Me.txtIDAnagrafica.Name = "txtIDAnagrafica"
        Me.txtIDAnagrafica.Size = New System.Drawing.Size(53, 22)
        Me.txtIDAnagrafica.TabIndex = 0
        Me.txtIDAnagrafica.TabStop = False
        Me.txtIDAnagrafica.Visible = False
        '
        'btnNumerazione
        '
        Me.btnNumerazione.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNumerazione.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNumerazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNumerazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNumerazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNumerazione.Image = My.Resources.Resources.w10_search_25px
        Me.btnNumerazione.Location = New System.Drawing.Point(945, 17)
        Me.btnNumerazione.Name = "btnNumerazione"
        Me.btnNumerazione.Size = New System.Drawing.Size(30, 30)
        Me.btnNumerazione.TabIndex = 7
        Me.btnNumerazione.TabStop = False
        Me.btnNumerazione.UseVisualStyleBackColor = False
        '
        'DataDoc
        '
        Me.DataDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DataDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DataDoc.Location = New System.Drawing.Point(983, 21)
        Me.DataDoc.Name = "DataDoc"
        Me.DataDoc.Size = New System.Drawing.Size(112, 22)
        Me.DataDoc.TabIndex = 8
        '
        'txtNumDoc
        '
        Me.txtNumDoc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtNumDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumDoc.Location = New System.Drawing.Point(664, 21)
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
        Me.btnClienti.Location = New System.Drawing.Point(413, 16)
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
        Me.cmbListino.Location = New System.Drawing.Point(446, 22)
        Me.cmbListino.Name = "cmbListino"
        Me.cmbListino.Size = New System.Drawing.Size(111, 21)
        Me.cmbListino.TabIndex = 3
        Me.cmbListino.ValueMember = "IDListino"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.White
        Me.Label77.Location = New System.Drawing.Point(663, 4)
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
        Me.Label78.Location = New System.Drawing.Point(772, 4)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(54, 13)
        Me.Label78.TabIndex = 436
        Me.Label78.Text = "Num.Sec."
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.White
        Me.Label79.Location = New System.Drawing.Point(983, 4)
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
        Me.dteOra.Location = New System.Drawing.Point(1029, 21)
        Me.dteOra.Name = "dteOra"
        Me.dteOra.Size = New System.Drawing.Size(66, 22)
        Me.dteOra.TabIndex = 710
        '
        'panelPulsanti
        '
        Me.panelPulsanti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panelPulsanti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelPulsanti.Controls.Add(Me.btnGeneraOrdineSottoscorta)
        Me.panelPulsanti.Controls.Add(Me.btnHelp)
        Me.panelPulsanti.Controls.Add(Me.btnGeneraFatt)
        Me.panelPulsanti.Controls.Add(Me.btnStampa)
        Me.panelPulsanti.Controls.Add(Me.btnAnteprimaStampa)
        Me.panelPulsanti.Controls.Add(Me.btnInviaMail)
        Me.panelPulsanti.Controls.Add(Me.btnReportPdf)
        Me.panelPulsanti.Controls.Add(Me.Cancel_Button)
        Me.panelPulsanti.Controls.Add(Me.btnRegistra)
        Me.panelPulsanti.Controls.Add(Me.btnNuovo)
        Me.panelPulsanti.Location = New System.Drawing.Point(2, 636)
        Me.panelPulsanti.Name = "panelPulsanti"
        Me.panelPulsanti.Size = New System.Drawing.Size(1103, 44)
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
        Me.btnGeneraOrdineSottoscorta.Location = New System.Drawing.Point(88, 2)
        Me.btnGeneraOrdineSottoscorta.Name = "btnGeneraOrdineSottoscorta"
        Me.btnGeneraOrdineSottoscorta.Size = New System.Drawing.Size(127, 38)
        Me.btnGeneraOrdineSottoscorta.TabIndex = 1002
        Me.btnGeneraOrdineSottoscorta.Text = "Ordina Articoli" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in Sottoscorta"
        Me.btnGeneraOrdineSottoscorta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGeneraOrdineSottoscorta.UseVisualStyleBackColor = False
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
        Me.btnHelp.Location = New System.Drawing.Point(2, 2)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(77, 38)
        Me.btnHelp.TabIndex = 1001
        Me.btnHelp.Text = "Aiuto"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnGeneraFatt
        '
        Me.btnGeneraFatt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGeneraFatt.BackColor = System.Drawing.Color.GhostWhite
        Me.btnGeneraFatt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnGeneraFatt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGeneraFatt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGeneraFatt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGeneraFatt.ForeColor = System.Drawing.Color.Black
        Me.btnGeneraFatt.Image = My.Resources.Resources.w10_file_genDoc_32px
        Me.btnGeneraFatt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGeneraFatt.Location = New System.Drawing.Point(765, 2)
        Me.btnGeneraFatt.Name = "btnGeneraFatt"
        Me.btnGeneraFatt.Size = New System.Drawing.Size(110, 38)
        Me.btnGeneraFatt.TabIndex = 896
        Me.btnGeneraFatt.Text = "Genera" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fattura"
        Me.btnGeneraFatt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGeneraFatt.UseVisualStyleBackColor = False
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
        Me.btnStampa.Location = New System.Drawing.Point(875, 2)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(110, 38)
        Me.btnStampa.TabIndex = 899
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
        Me.btnAnteprimaStampa.Location = New System.Drawing.Point(655, 2)
        Me.btnAnteprimaStampa.Name = "btnAnteprimaStampa"
        Me.btnAnteprimaStampa.Size = New System.Drawing.Size(110, 38)
        Me.btnAnteprimaStampa.TabIndex = 900
        Me.btnAnteprimaStampa.Text = "Anteprima" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di Stampa"
        Me.btnAnteprimaStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnteprimaStampa.UseVisualStyleBackColor = False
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
        Me.btnInviaMail.Location = New System.Drawing.Point(545, 2)
        Me.btnInviaMail.Name = "btnInviaMail"
        Me.btnInviaMail.Size = New System.Drawing.Size(110, 38)
        Me.btnInviaMail.TabIndex = 898
        Me.btnInviaMail.Text = "Crea PDF e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Invia E-mail"
        Me.btnInviaMail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInviaMail.UseVisualStyleBackColor = False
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
        Me.btnReportPdf.Location = New System.Drawing.Point(435, 2)
        Me.btnReportPdf.Name = "btnReportPdf"
        Me.btnReportPdf.Size = New System.Drawing.Size(110, 38)
        Me.btnReportPdf.TabIndex = 897
        Me.btnReportPdf.Text = "Crea PDF"
        Me.btnReportPdf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReportPdf.UseVisualStyleBackColor = False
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
        Me.Cancel_Button.Location = New System.Drawing.Point(985, 2)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(110, 38)
        Me.Cancel_Button.TabIndex = 896
        Me.Cancel_Button.Text = "Chiudi"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cancel_Button.UseVisualStyleBackColor = False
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
        Me.btnRegistra.Location = New System.Drawing.Point(325, 2)
        Me.btnRegistra.Name = "btnRegistra"
        Me.btnRegistra.Size = New System.Drawing.Size(110, 38)
        Me.btnRegistra.TabIndex = 895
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
        Me.btnNuovo.Location = New System.Drawing.Point(215, 2)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 38)
        Me.btnNuovo.TabIndex = 894
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = False
        '
        'txtTotImportoPagamento
        '
        Me.txtTotImportoPagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotImportoPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotImportoPagamento.ForeColor = System.Drawing.Color.Blue
        Me.txtTotImportoPagamento.Location = New System.Drawing.Point(850, 8)
        Me.txtTotImportoPagamento.Name = "txtTotImportoPagamento"
        Me.txtTotImportoPagamento.Size = New System.Drawing.Size(35, 22)
        Me.txtTotImportoPagamento.TabIndex = 456
        Me.txtTotImportoPagamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotImportoPagamento.Visible = False
        '
        'opzIvaPerCassa
        '
        Me.opzIvaPerCassa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.opzIvaPerCassa.AutoSize = True
        Me.opzIvaPerCassa.BackColor = System.Drawing.Color.Lavender
        Me.opzIvaPerCassa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzIvaPerCassa.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzIvaPerCassa.ForeColor = System.Drawing.Color.Black
        Me.opzIvaPerCassa.Location = New System.Drawing.Point(128, 29)
        Me.opzIvaPerCassa.Name = "opzIvaPerCassa"
        Me.opzIvaPerCassa.Size = New System.Drawing.Size(92, 17)
        Me.opzIvaPerCassa.TabIndex = 717
        Me.opzIvaPerCassa.Text = "Iva Per Cassa"
        Me.opzIvaPerCassa.UseVisualStyleBackColor = False
        Me.opzIvaPerCassa.Visible = False
        '
        'txtIDTipoDoc
        '
        Me.txtIDTipoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDTipoDoc.Location = New System.Drawing.Point(359, 37)
        Me.txtIDTipoDoc.Name = "txtIDTipoDoc"
        Me.txtIDTipoDoc.Size = New System.Drawing.Size(16, 22)
        Me.txtIDTipoDoc.TabIndex = 699
        Me.txtIDTipoDoc.Visible = False
        '
        'txtIDDoc
        '
        Me.txtIDDoc.BackColor = System.Drawing.SystemColors.Window
        Me.txtIDDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIDDoc.Location = New System.Drawing.Point(342, 37)
        Me.txtIDDoc.Name = "txtIDDoc"
        Me.txtIDDoc.Size = New System.Drawing.Size(11, 22)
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
        Me.Panel3.Controls.Add(Me.chkMostraCostiRicavi)
        Me.Panel3.Controls.Add(Me.PanelCostiERicavi)
        Me.Panel3.Controls.Add(Me.opzMovimentaMagazzinoSK)
        Me.Panel3.Controls.Add(Me.opzIvaPerCassa)
        Me.Panel3.Controls.Add(Me.lblSplitPayment)
        Me.Panel3.Controls.Add(Me.opzDataProduzLotto)
        Me.Panel3.Controls.Add(Me.txtTotImportoPagamento)
        Me.Panel3.Controls.Add(Me.opzInsPrzIvato)
        Me.Panel3.Controls.Add(Me.txtNettoAPagare)
        Me.Panel3.Controls.Add(Me.lblNettoAPagare)
        Me.Panel3.Controls.Add(Me.txtRitAccontoSuImp)
        Me.Panel3.Controls.Add(Me.lblRitAccontoSuImpon)
        Me.Panel3.Controls.Add(Me.txtTotIvato)
        Me.Panel3.Controls.Add(Me.txtTotIVA)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txtTotImponibile)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Location = New System.Drawing.Point(2, 561)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1103, 73)
        Me.Panel3.TabIndex = 696
        '
        'chkMostraCostiRicavi
        '
        Me.chkMostraCostiRicavi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMostraCostiRicavi.AutoSize = True
        Me.chkMostraCostiRicavi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMostraCostiRicavi.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMostraCostiRicavi.ForeColor = System.Drawing.Color.Black
        Me.chkMostraCostiRicavi.Location = New System.Drawing.Point(128, 53)
        Me.chkMostraCostiRicavi.Name = "chkMostraCostiRicavi"
        Me.chkMostraCostiRicavi.Size = New System.Drawing.Size(126, 17)
        Me.chkMostraCostiRicavi.TabIndex = 914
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
        Me.PanelCostiERicavi.Controls.Add(Me.Label40)
        Me.PanelCostiERicavi.Controls.Add(Me.Label41)
        Me.PanelCostiERicavi.Controls.Add(Me.txtTotRicavo)
        Me.PanelCostiERicavi.Controls.Add(Me.txtTotPercRIcavo)
        Me.PanelCostiERicavi.Controls.Add(Me.Label42)
        Me.PanelCostiERicavi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCostiERicavi.Location = New System.Drawing.Point(260, 5)
        Me.PanelCostiERicavi.Name = "PanelCostiERicavi"
        Me.PanelCostiERicavi.Size = New System.Drawing.Size(271, 62)
        Me.PanelCostiERicavi.TabIndex = 913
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
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(204, 19)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(55, 15)
        Me.Label40.TabIndex = 908
        Me.Label40.Text = "% Ricavo"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(9, 19)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(61, 15)
        Me.Label41.TabIndex = 904
        Me.Label41.Text = "Tot. Costo"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(106, 19)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(65, 15)
        Me.Label42.TabIndex = 906
        Me.Label42.Text = "Tot. Ricavo"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'opzMovimentaMagazzinoSK
        '
        Me.opzMovimentaMagazzinoSK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.opzMovimentaMagazzinoSK.AutoSize = True
        Me.opzMovimentaMagazzinoSK.Checked = True
        Me.opzMovimentaMagazzinoSK.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzMovimentaMagazzinoSK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMovimentaMagazzinoSK.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzMovimentaMagazzinoSK.ForeColor = System.Drawing.Color.Black
        Me.opzMovimentaMagazzinoSK.Location = New System.Drawing.Point(8, 29)
        Me.opzMovimentaMagazzinoSK.Name = "opzMovimentaMagazzinoSK"
        Me.opzMovimentaMagazzinoSK.Size = New System.Drawing.Size(113, 17)
        Me.opzMovimentaMagazzinoSK.TabIndex = 733
        Me.opzMovimentaMagazzinoSK.Text = "Movimenta Mag."
        Me.opzMovimentaMagazzinoSK.UseVisualStyleBackColor = True
        '
        'lblSplitPayment
        '
        Me.lblSplitPayment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSplitPayment.AutoSize = True
        Me.lblSplitPayment.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSplitPayment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSplitPayment.Location = New System.Drawing.Point(995, 1)
        Me.lblSplitPayment.Name = "lblSplitPayment"
        Me.lblSplitPayment.Size = New System.Drawing.Size(81, 15)
        Me.lblSplitPayment.TabIndex = 717
        Me.lblSplitPayment.Text = "Split Payment"
        Me.lblSplitPayment.Visible = False
        '
        'opzDataProduzLotto
        '
        Me.opzDataProduzLotto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.opzDataProduzLotto.AutoSize = True
        Me.opzDataProduzLotto.BackColor = System.Drawing.Color.Lavender
        Me.opzDataProduzLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDataProduzLotto.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzDataProduzLotto.ForeColor = System.Drawing.Color.Black
        Me.opzDataProduzLotto.Location = New System.Drawing.Point(8, 5)
        Me.opzDataProduzLotto.Name = "opzDataProduzLotto"
        Me.opzDataProduzLotto.Size = New System.Drawing.Size(171, 17)
        Me.opzDataProduzLotto.TabIndex = 716
        Me.opzDataProduzLotto.Text = "Data Prod.Lotto = Data Doc."
        Me.ToolTip1.SetToolTip(Me.opzDataProduzLotto, "Per i clienti Abilitati:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Imposta la data di produzione lotto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "uguale alla data del documento cor" & _
        "rente")
        Me.opzDataProduzLotto.UseVisualStyleBackColor = False
        Me.opzDataProduzLotto.Visible = False
        '
        'opzInsPrzIvato
        '
        Me.opzInsPrzIvato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.opzInsPrzIvato.AutoSize = True
        Me.opzInsPrzIvato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzInsPrzIvato.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzInsPrzIvato.ForeColor = System.Drawing.Color.Black
        Me.opzInsPrzIvato.Location = New System.Drawing.Point(8, 53)
        Me.opzInsPrzIvato.Name = "opzInsPrzIvato"
        Me.opzInsPrzIvato.Size = New System.Drawing.Size(80, 17)
        Me.opzInsPrzIvato.TabIndex = 699
        Me.opzInsPrzIvato.Text = "Prezzi Ivati"
        Me.opzInsPrzIvato.UseVisualStyleBackColor = True
        '
        'txtNettoAPagare
        '
        Me.txtNettoAPagare.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNettoAPagare.BackColor = System.Drawing.SystemColors.Window
        Me.txtNettoAPagare.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNettoAPagare.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNettoAPagare.Location = New System.Drawing.Point(995, 44)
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
        Me.lblNettoAPagare.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNettoAPagare.Location = New System.Drawing.Point(995, 27)
        Me.lblNettoAPagare.Name = "lblNettoAPagare"
        Me.lblNettoAPagare.Size = New System.Drawing.Size(77, 13)
        Me.lblNettoAPagare.TabIndex = 698
        Me.lblNettoAPagare.Text = "Totale dovuto"
        Me.lblNettoAPagare.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtRitAccontoSuImp
        '
        Me.txtRitAccontoSuImp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRitAccontoSuImp.BackColor = System.Drawing.SystemColors.Window
        Me.txtRitAccontoSuImp.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRitAccontoSuImp.Location = New System.Drawing.Point(891, 44)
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
        Me.lblRitAccontoSuImpon.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRitAccontoSuImpon.Location = New System.Drawing.Point(881, 13)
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
        Me.txtTotIvato.Location = New System.Drawing.Point(775, 44)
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
        Me.txtTotIVA.Location = New System.Drawing.Point(655, 44)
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
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(538, 27)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(83, 13)
        Me.Label20.TabIndex = 691
        Me.Label20.Text = "Tot. Imponibile"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(775, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 583
        Me.Label2.Text = "Tot. Ivato"
        '
        'txtTotImponibile
        '
        Me.txtTotImponibile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotImponibile.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotImponibile.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotImponibile.Location = New System.Drawing.Point(538, 44)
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
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(655, 27)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 13)
        Me.Label21.TabIndex = 693
        Me.Label21.Text = "Totale IVA"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtValoreCella
        '
        Me.txtValoreCella.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtValoreCella.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValoreCella.Location = New System.Drawing.Point(378, 37)
        Me.txtValoreCella.Name = "txtValoreCella"
        Me.txtValoreCella.Size = New System.Drawing.Size(21, 22)
        Me.txtValoreCella.TabIndex = 704
        Me.txtValoreCella.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabDettagliDocumento)
        Me.TabControl1.Controls.Add(Me.TabIntestazione)
        Me.TabControl1.Controls.Add(Me.TabPageScadenzePag)
        Me.TabControl1.Controls.Add(Me.TabPageDocInclusi)
        Me.TabControl1.Controls.Add(Me.TabPageNote)
        Me.TabControl1.Controls.Add(Me.TabPageSpedizioni)
        Me.TabControl1.Controls.Add(Me.TabPageAllegati)
        Me.TabControl1.Controls.Add(Me.TabOrdineLavoro)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 51)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1106, 503)
        Me.TabControl1.TabIndex = 697
        '
        'TabDettagliDocumento
        '
        Me.TabDettagliDocumento.BackColor = System.Drawing.Color.GhostWhite
        Me.TabDettagliDocumento.Controls.Add(Me.btnCreaListaMagazzino)
        Me.TabDettagliDocumento.Controls.Add(Me.btnInsRigaVuota)
        Me.TabDettagliDocumento.Controls.Add(Me.LblPartiteAperteCliente)
        Me.TabDettagliDocumento.Controls.Add(Me.btnElimina)
        Me.TabDettagliDocumento.Controls.Add(Me.lblNumRighe)
        Me.TabDettagliDocumento.Controls.Add(Me.btnColonne)
        Me.TabDettagliDocumento.Controls.Add(Me.btnSpostaRigaGiù)
        Me.TabDettagliDocumento.Controls.Add(Me.lblTotQta)
        Me.TabDettagliDocumento.Controls.Add(Me.btnSpostaRigaSu)
        Me.TabDettagliDocumento.Controls.Add(Me.dgDettagli)
        Me.TabDettagliDocumento.Controls.Add(Me.Panel1)
        Me.TabDettagliDocumento.Controls.Add(Me.TabControl2)
        Me.TabDettagliDocumento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabDettagliDocumento.Location = New System.Drawing.Point(4, 22)
        Me.TabDettagliDocumento.Name = "TabDettagliDocumento"
        Me.TabDettagliDocumento.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDettagliDocumento.Size = New System.Drawing.Size(1098, 477)
        Me.TabDettagliDocumento.TabIndex = 0
        Me.TabDettagliDocumento.Text = "Dettagli Documento"
        '
        'btnCreaListaMagazzino
        '
        Me.btnCreaListaMagazzino.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCreaListaMagazzino.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCreaListaMagazzino.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCreaListaMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCreaListaMagazzino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreaListaMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnCreaListaMagazzino.ForeColor = System.Drawing.Color.Black
        Me.btnCreaListaMagazzino.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreaListaMagazzino.Location = New System.Drawing.Point(471, 430)
        Me.btnCreaListaMagazzino.Name = "btnCreaListaMagazzino"
        Me.btnCreaListaMagazzino.Size = New System.Drawing.Size(134, 23)
        Me.btnCreaListaMagazzino.TabIndex = 928
        Me.btnCreaListaMagazzino.Text = "Crea Lista Magazzino"
        Me.btnCreaListaMagazzino.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btnCreaListaMagazzino, "Crea lista prodotti da prelevare in magazzino")
        Me.btnCreaListaMagazzino.UseVisualStyleBackColor = False
        '
        'btnInsRigaVuota
        '
        Me.btnInsRigaVuota.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInsRigaVuota.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsRigaVuota.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsRigaVuota.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsRigaVuota.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnInsRigaVuota.ForeColor = System.Drawing.Color.Black
        Me.btnInsRigaVuota.Image = My.Resources.Resources.w10_add_row_20px
        Me.btnInsRigaVuota.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsRigaVuota.Location = New System.Drawing.Point(289, 430)
        Me.btnInsRigaVuota.Name = "btnInsRigaVuota"
        Me.btnInsRigaVuota.Size = New System.Drawing.Size(87, 23)
        Me.btnInsRigaVuota.TabIndex = 913
        Me.btnInsRigaVuota.Text = "Ins. Riga vuota"
        Me.btnInsRigaVuota.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnInsRigaVuota, "Inserisce una riga vuota dalla posizione corrente.")
        Me.btnInsRigaVuota.UseVisualStyleBackColor = False
        '
        'LblPartiteAperteCliente
        '
        Me.LblPartiteAperteCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblPartiteAperteCliente.AutoSize = True
        Me.LblPartiteAperteCliente.BackColor = System.Drawing.Color.Transparent
        Me.LblPartiteAperteCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblPartiteAperteCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblPartiteAperteCliente.ForeColor = System.Drawing.Color.Navy
        Me.LblPartiteAperteCliente.Location = New System.Drawing.Point(353, 458)
        Me.LblPartiteAperteCliente.Name = "LblPartiteAperteCliente"
        Me.LblPartiteAperteCliente.Size = New System.Drawing.Size(148, 15)
        Me.LblPartiteAperteCliente.TabIndex = 927
        Me.LblPartiteAperteCliente.Text = "Tot. Partite Aperte Cliente: "
        '
        'btnElimina
        '
        Me.btnElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnElimina.ForeColor = System.Drawing.Color.Black
        Me.btnElimina.Image = My.Resources.Resources.w10_delete_row_20px
        Me.btnElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnElimina.Location = New System.Drawing.Point(376, 430)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(96, 23)
        Me.btnElimina.TabIndex = 67
        Me.btnElimina.Text = "Canc. Riga"
        Me.btnElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnElimina, "Cancella la riga selezionata.")
        Me.btnElimina.UseVisualStyleBackColor = False
        '
        'lblNumRighe
        '
        Me.lblNumRighe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblNumRighe.AutoSize = True
        Me.lblNumRighe.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumRighe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNumRighe.Location = New System.Drawing.Point(9, 458)
        Me.lblNumRighe.Name = "lblNumRighe"
        Me.lblNumRighe.Size = New System.Drawing.Size(44, 15)
        Me.lblNumRighe.TabIndex = 925
        Me.lblNumRighe.Text = "N.voci:"
        '
        'btnColonne
        '
        Me.btnColonne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnColonne.BackColor = System.Drawing.Color.GhostWhite
        Me.btnColonne.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnColonne.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColonne.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnColonne.ForeColor = System.Drawing.Color.Black
        Me.btnColonne.Image = My.Resources.Resources.w10_table_properties_20px
        Me.btnColonne.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnColonne.Location = New System.Drawing.Point(5, 430)
        Me.btnColonne.Name = "btnColonne"
        Me.btnColonne.Size = New System.Drawing.Size(110, 23)
        Me.btnColonne.TabIndex = 912
        Me.btnColonne.Text = "Imp. Colonne"
        Me.btnColonne.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnColonne.UseVisualStyleBackColor = False
        '
        'btnSpostaRigaGiù
        '
        Me.btnSpostaRigaGiù.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSpostaRigaGiù.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSpostaRigaGiù.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSpostaRigaGiù.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpostaRigaGiù.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnSpostaRigaGiù.ForeColor = System.Drawing.Color.Black
        Me.btnSpostaRigaGiù.Image = My.Resources.Resources.w10_scroll_down_20px
        Me.btnSpostaRigaGiù.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpostaRigaGiù.Location = New System.Drawing.Point(202, 430)
        Me.btnSpostaRigaGiù.Name = "btnSpostaRigaGiù"
        Me.btnSpostaRigaGiù.Size = New System.Drawing.Size(87, 23)
        Me.btnSpostaRigaGiù.TabIndex = 911
        Me.btnSpostaRigaGiù.Text = "Riga Giu"
        Me.btnSpostaRigaGiù.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSpostaRigaGiù.UseVisualStyleBackColor = False
        '
        'lblTotQta
        '
        Me.lblTotQta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotQta.AutoSize = True
        Me.lblTotQta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotQta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotQta.Location = New System.Drawing.Point(191, 458)
        Me.lblTotQta.Name = "lblTotQta"
        Me.lblTotQta.Size = New System.Drawing.Size(52, 15)
        Me.lblTotQta.TabIndex = 926
        Me.lblTotQta.Text = "Tot. Qtà:"
        '
        'btnSpostaRigaSu
        '
        Me.btnSpostaRigaSu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSpostaRigaSu.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSpostaRigaSu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSpostaRigaSu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpostaRigaSu.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.btnSpostaRigaSu.ForeColor = System.Drawing.Color.Black
        Me.btnSpostaRigaSu.Image = My.Resources.Resources.w10_scroll_up_20px
        Me.btnSpostaRigaSu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpostaRigaSu.Location = New System.Drawing.Point(115, 430)
        Me.btnSpostaRigaSu.Name = "btnSpostaRigaSu"
        Me.btnSpostaRigaSu.Size = New System.Drawing.Size(87, 23)
        Me.btnSpostaRigaSu.TabIndex = 910
        Me.btnSpostaRigaSu.Text = "Riga Su"
        Me.btnSpostaRigaSu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    End Sub

End Class
