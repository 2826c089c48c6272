Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports Zen.Barcode
Imports System.Management
Imports System.Security.Cryptography


Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VBTouch_Screen))
        Me.btnAbbuono.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbbuono.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAbbuono.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAbbuono.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAbbuono.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAbbuono.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnAbbuono.ForeColor = System.Drawing.Color.Black
        Me.btnAbbuono.Location = New System.Drawing.Point(224, 532)
        Me.btnAbbuono.Name = "btnAbbuono"
        Me.btnAbbuono.Size = New System.Drawing.Size(139, 38)
        Me.btnAbbuono.TabIndex = 739
        Me.btnAbbuono.Tag = "Abbuono"
        Me.btnAbbuono.Text = "Abbuono"
        Me.btnAbbuono.UseVisualStyleBackColor = False
        '
        'txtValoreCella
        '
        Me.txtValoreCella.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtValoreCella.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValoreCella.Location = New System.Drawing.Point(442, 5)
        Me.txtValoreCella.Name = "txtValoreCella"
        Me.txtValoreCella.Size = New System.Drawing.Size(30, 22)
        Me.txtValoreCella.TabIndex = 932
        Me.txtValoreCella.Visible = False
        '
        'opzInsPrzIvato
        '
        Me.opzInsPrzIvato.AutoSize = True
        Me.opzInsPrzIvato.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.opzInsPrzIvato.Checked = True
        Me.opzInsPrzIvato.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzInsPrzIvato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzInsPrzIvato.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.opzInsPrzIvato.ForeColor = System.Drawing.Color.White
        Me.opzInsPrzIvato.Location = New System.Drawing.Point(6, 104)
        Me.opzInsPrzIvato.Name = "opzInsPrzIvato"
        Me.opzInsPrzIvato.Size = New System.Drawing.Size(92, 21)
        Me.opzInsPrzIvato.TabIndex = 699
        Me.opzInsPrzIvato.Text = "Prezzi Ivati"
        Me.opzInsPrzIvato.UseVisualStyleBackColor = False
        Me.opzInsPrzIvato.Visible = False
        '
        'btnResoArticoli
        '
        Me.btnResoArticoli.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnResoArticoli.BackColor = System.Drawing.Color.GhostWhite
        Me.btnResoArticoli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnResoArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResoArticoli.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnResoArticoli.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnResoArticoli.ForeColor = System.Drawing.Color.Black
        Me.btnResoArticoli.Location = New System.Drawing.Point(224, 570)
        Me.btnResoArticoli.Name = "btnResoArticoli"
        Me.btnResoArticoli.Size = New System.Drawing.Size(139, 38)
        Me.btnResoArticoli.TabIndex = 737
        Me.btnResoArticoli.Text = "Reso"
        Me.btnResoArticoli.UseVisualStyleBackColor = False
        '
        'btnAnnullaScontrino
        '
        Me.btnAnnullaScontrino.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAnnullaScontrino.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnullaScontrino.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnnullaScontrino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnullaScontrino.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAnnullaScontrino.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnAnnullaScontrino.ForeColor = System.Drawing.Color.Black
        Me.btnAnnullaScontrino.Location = New System.Drawing.Point(364, 494)
        Me.btnAnnullaScontrino.Name = "btnAnnullaScontrino"
        Me.btnAnnullaScontrino.Size = New System.Drawing.Size(139, 38)
        Me.btnAnnullaScontrino.TabIndex = 735
        Me.btnAnnullaScontrino.Text = "Annulla Scontrino"
        Me.btnAnnullaScontrino.UseVisualStyleBackColor = False
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.BackColor = System.Drawing.Color.Lavender
        Me.cmbMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMagazzino.DisplayMember = "Magazzino"
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(2, 75)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(154, 21)
        Me.cmbMagazzino.TabIndex = 925
        Me.cmbMagazzino.ValueMember = "IDMagazzino"
        '
        'PanTotali
        '
        Me.PanTotali.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanTotali.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PanTotali.Controls.Add(Me.btnRep3)
        Me.PanTotali.Controls.Add(Me.btnRep2)
        Me.PanTotali.Controls.Add(Me.btnRep1)
        Me.PanTotali.Controls.Add(Me.chkAbilitaScritturaInDg)
        Me.PanTotali.Controls.Add(Me.Label34)
        Me.PanTotali.Controls.Add(Me.Label4)
        Me.PanTotali.Controls.Add(Me.btnCOnfig)
        Me.PanTotali.Controls.Add(Me.Label32)
        Me.PanTotali.Controls.Add(Me.lblNumPezzi)
        Me.PanTotali.Controls.Add(Me.lblScontoTot)
        Me.PanTotali.Controls.Add(Me.opzScontrinoOK)
        Me.PanTotali.Controls.Add(Me.lblTotIvato)
        Me.PanTotali.Controls.Add(Me.btnArticoli)
        Me.PanTotali.Controls.Add(Me.btnInsManuale)
        Me.PanTotali.Location = New System.Drawing.Point(3, 301)
        Me.PanTotali.Name = "PanTotali"
        Me.PanTotali.Size = New System.Drawing.Size(503, 115)
        Me.PanTotali.TabIndex = 536
        '
        'btnRep3
        '
        Me.btnRep3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRep3.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRep3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRep3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRep3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRep3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnRep3.ForeColor = System.Drawing.Color.White
        Me.btnRep3.Location = New System.Drawing.Point(429, 61)
        Me.btnRep3.Name = "btnRep3"
        Me.btnRep3.Size = New System.Drawing.Size(70, 50)
        Me.btnRep3.TabIndex = 959
        Me.btnRep3.Tag = "3"
        Me.btnRep3.Text = "Rep 3"
        Me.btnRep3.UseVisualStyleBackColor = False
        '
        'btnRep2
        '
        Me.btnRep2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRep2.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRep2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRep2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRep2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRep2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnRep2.ForeColor = System.Drawing.Color.White
        Me.btnRep2.Location = New System.Drawing.Point(359, 61)
        Me.btnRep2.Name = "btnRep2"
        Me.btnRep2.Size = New System.Drawing.Size(70, 50)
        Me.btnRep2.TabIndex = 958
        Me.btnRep2.Tag = "2"
        Me.btnRep2.Text = "Rep 2"
        Me.btnRep2.UseVisualStyleBackColor = False
        '
        'btnRep1
        '
        Me.btnRep1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRep1.BackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnRep1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRep1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRep1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRep1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnRep1.ForeColor = System.Drawing.Color.White
        Me.btnRep1.Location = New System.Drawing.Point(289, 61)
        Me.btnRep1.Name = "btnRep1"
        Me.btnRep1.Size = New System.Drawing.Size(70, 50)
        Me.btnRep1.TabIndex = 957
        Me.btnRep1.Tag = "1"
        Me.btnRep1.Text = "Rep 1"
        Me.btnRep1.UseVisualStyleBackColor = False
        '
        'chkAbilitaScritturaInDg
        '
        Me.chkAbilitaScritturaInDg.AutoSize = True
        Me.chkAbilitaScritturaInDg.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.chkAbilitaScritturaInDg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAbilitaScritturaInDg.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.chkAbilitaScritturaInDg.ForeColor = System.Drawing.Color.White
        Me.chkAbilitaScritturaInDg.Location = New System.Drawing.Point(6, 5)
        Me.chkAbilitaScritturaInDg.Name = "chkAbilitaScritturaInDg"
        Me.chkAbilitaScritturaInDg.Size = New System.Drawing.Size(120, 21)
        Me.chkAbilitaScritturaInDg.TabIndex = 956
        Me.chkAbilitaScritturaInDg.Text = "Modifica in riga"
        Me.chkAbilitaScritturaInDg.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(330, 4)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(174, 15)
        Me.Label34.TabIndex = 954
        Me.Label34.Text = "TOTALE"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(245, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 15)
        Me.Label4.TabIndex = 953
        Me.Label4.Text = "%Sc. su Tot."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnCOnfig
        '
        Me.btnCOnfig.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCOnfig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCOnfig.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCOnfig.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnCOnfig.ForeColor = System.Drawing.Color.Black
        Me.btnCOnfig.Image = My.Resources.Resources.w10_settings_25px
        Me.btnCOnfig.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCOnfig.Location = New System.Drawing.Point(3, 61)
        Me.btnCOnfig.Name = "btnCOnfig"
        Me.btnCOnfig.Size = New System.Drawing.Size(95, 50)
        Me.btnCOnfig.TabIndex = 955
        Me.btnCOnfig.Text = "Configura"
        Me.btnCOnfig.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCOnfig.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.Color.Black
        Me.Label32.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(159, 4)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(85, 15)
        Me.Label32.TabIndex = 952
        Me.Label32.Text = "N. Pezzi"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblNumPezzi
        '
        Me.lblNumPezzi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblNumPezzi.BackColor = System.Drawing.Color.Black
        Me.lblNumPezzi.Font = New System.Drawing.Font("Segoe UI Semibold", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumPezzi.ForeColor = System.Drawing.Color.LightCyan
        Me.lblNumPezzi.Location = New System.Drawing.Point(159, 20)
        Me.lblNumPezzi.Name = "lblNumPezzi"
        Me.lblNumPezzi.Size = New System.Drawing.Size(85, 39)
        Me.lblNumPezzi.TabIndex = 951
        Me.lblNumPezzi.Text = "0"
        Me.lblNumPezzi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblScontoTot
        '
        Me.lblScontoTot.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblScontoTot.BackColor = System.Drawing.Color.Black
        Me.lblScontoTot.Font = New System.Drawing.Font("Segoe UI Semibold", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScontoTot.ForeColor = System.Drawing.Color.LightCyan
        Me.lblScontoTot.Location = New System.Drawing.Point(245, 20)
        Me.lblScontoTot.Name = "lblScontoTot"
        Me.lblScontoTot.Size = New System.Drawing.Size(84, 39)
        Me.lblScontoTot.TabIndex = 950
        Me.lblScontoTot.Text = "0"
        Me.lblScontoTot.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'opzScontrinoOK
        '
        Me.opzScontrinoOK.AutoCheck = False
        Me.opzScontrinoOK.AutoSize = True
        Me.opzScontrinoOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.opzScontrinoOK.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.opzScontrinoOK.ForeColor = System.Drawing.Color.White
        Me.opzScontrinoOK.Location = New System.Drawing.Point(6, 35)
        Me.opzScontrinoOK.Name = "opzScontrinoOK"
        Me.opzScontrinoOK.Size = New System.Drawing.Size(135, 21)
        Me.opzScontrinoOK.TabIndex = 734
        Me.opzScontrinoOK.Text = "Scontrino Emesso"
        Me.opzScontrinoOK.UseVisualStyleBackColor = False
        '
        'lblTotIvato
        '
        Me.lblTotIvato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotIvato.BackColor = System.Drawing.Color.Black
        Me.lblTotIvato.Font = New System.Drawing.Font("Segoe UI Semibold", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIvato.ForeColor = System.Drawing.Color.LightCyan
        Me.lblTotIvato.Location = New System.Drawing.Point(330, 20)
        Me.lblTotIvato.Name = "lblTotIvato"
        Me.lblTotIvato.Size = New System.Drawing.Size(174, 39)
        Me.lblTotIvato.TabIndex = 949
        Me.lblTotIvato.Text = "0"
        Me.lblTotIvato.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'btnArticoli
        '
        Me.btnArticoli.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnArticoli.BackColor = System.Drawing.Color.GhostWhite
        Me.btnArticoli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArticoli.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnArticoli.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnArticoli.ForeColor = System.Drawing.Color.Black
        Me.btnArticoli.Image = My.Resources.Resources.w10_product_25px
        Me.btnArticoli.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnArticoli.Location = New System.Drawing.Point(98, 61)
        Me.btnArticoli.Name = "btnArticoli"
        Me.btnArticoli.Size = New System.Drawing.Size(95, 50)
        Me.btnArticoli.TabIndex = 736
        Me.btnArticoli.Text = "Articoli"
        Me.btnArticoli.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnArticoli.UseVisualStyleBackColor = False
        '
        'btnInsManuale
        '
        Me.btnInsManuale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInsManuale.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsManuale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsManuale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsManuale.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnInsManuale.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnInsManuale.ForeColor = System.Drawing.Color.Black
        Me.btnInsManuale.Image = My.Resources.Resources.w10_exclusive_product_25px
        Me.btnInsManuale.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnInsManuale.Location = New System.Drawing.Point(193, 61)
        Me.btnInsManuale.Name = "btnInsManuale"
        Me.btnInsManuale.Size = New System.Drawing.Size(95, 50)
        Me.btnInsManuale.TabIndex = 737
        Me.btnInsManuale.Text = "Ins. libero"
        Me.btnInsManuale.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnInsManuale.UseVisualStyleBackColor = False
        '
        'dgDettagli
        '
        Me.dgDettagli.AllowUserToAddRows = False
        Me.dgDettagli.AllowUserToDeleteRows = False
        Me.dgDettagli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDettagli.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.dgDettagli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDettagli.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgDettagli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDettagli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDRiga, Me.Col_nPos, Me.IDDocumento, Me.NumDoc, Me.Quantità, Me.CodArticolo, Me.categoria, Me.colUbicazioneMag, Me.Descrizione, Me.Taglia, Me.Colore, Me.UnitàM, Me.AliquotaIVA, Me.Listino, Me.ModListino, Me.PrzUnit4dec, Me.PrzIvaEscl, Me.PrzIvaIncl, Me.Sconto1, Me.Sconto2, Me.Sconto3, Me.Sconto4, Me.Sconto5, Me.PrzUnitScontato, Me.PrzUnitScontatoIvato, Me.TotaleImponibile, Me.TotaleImposta, Me.IDarticolo, Me.IDCodIva, Me.Anno, Me.IDCategorie, Me.Importo, Me.ImportoIvato, Me.Provv, Me.percentRic, Me.prezzoAcquisto, Me.przAcquistoIvato, Me.TotImponibileRicavo, Me.CalcRitAcconto, Me.Magazzino, Me.colTipoConto, Me.IDTipoConto, Me.IDTaglia, Me.IDColore, Me.IDDocIncluso, Me.IDTipoDocIncluso, Me.ScaricaMagazzino, Me.Giacenza, Me.NumReparto, Me.SerialeLotto, Me.DataScadLotto, Me.DataProdLotto, Me.IDTipologiaArt, Me.IdFornRiferimento, Me.NomeFornitoreRif, Me.Reso, Me.colIDMagazzino})
        Me.dgDettagli.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightCyan
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDettagli.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgDettagli.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgDettagli.Location = New System.Drawing.Point(3, 132)
        Me.dgDettagli.MultiSelect = False
        Me.dgDettagli.Name = "dgDettagli"
        Me.dgDettagli.ReadOnly = True
        Me.dgDettagli.RowHeadersVisible = False
        Me.dgDettagli.RowHeadersWidth = 30
        Me.dgDettagli.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgDettagli.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgDettagli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDettagli.Size = New System.Drawing.Size(463, 167)
        Me.dgDettagli.TabIndex = 535
        Me.dgDettagli.TabStop = False
        '
        'IDRiga
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle7.NullValue = "0"
        Me.IDRiga.DefaultCellStyle = DataGridViewCellStyle7
        Me.IDRiga.HeaderText = "IDRiga"
        Me.IDRiga.Name = "IDRiga"
        Me.IDRiga.ReadOnly = True
        Me.IDRiga.Visible = False
        Me.IDRiga.Width = 50
        '
        'Col_nPos
        '
        Me.Col_nPos.HeaderText = "Col_nPos"
        Me.Col_nPos.Name = "Col_nPos"
        Me.Col_nPos.ReadOnly = True
        Me.Col_nPos.Visible = False
        '
        'IDDocumento
        '
        Me.IDDocumento.HeaderText = "IDFattura"
        Me.IDDocumento.Name = "IDDocumento"
        Me.IDDocumento.ReadOnly = True
        Me.IDDocumento.Visible = False
        Me.IDDocumento.Width = 50
        '
        'NumDoc
        '
        Me.NumDoc.HeaderText = "Num. Doc."
        Me.NumDoc.Name = "NumDoc"
        Me.NumDoc.ReadOnly = True
        Me.NumDoc.Visible = False
        Me.NumDoc.Width = 80
        '
        'Quantità
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "N1"
        DataGridViewCellStyle8.NullValue = "0"
        Me.Quantità.DefaultCellStyle = DataGridViewCellStyle8
        Me.Quantità.HeaderText = "Q.tà"
        Me.Quantità.Name = "Quantità"
        Me.Quantità.ReadOnly = True
        Me.Quantità.Width = 50
        '
        'CodArticolo
        '
        Me.CodArticolo.HeaderText = "Cod. Art."
        Me.CodArticolo.Name = "CodArticolo"
        Me.CodArticolo.ReadOnly = True
        Me.CodArticolo.Visible = False
        Me.CodArticolo.Width = 80
        '
        'categoria
        '
        Me.categoria.HeaderText = "Categoria"
        Me.categoria.Name = "categoria"
        Me.categoria.ReadOnly = True
        Me.categoria.Visible = False
        '
        'colUbicazioneMag
        '
        Me.colUbicazioneMag.HeaderText = "Ubicazione Mag."
        Me.colUbicazioneMag.Name = "colUbicazioneMag"
        Me.colUbicazioneMag.ReadOnly = True
        '
        'Descrizione
        '
        Me.Descrizione.HeaderText = "Descrizione"
        Me.Descrizione.MinimumWidth = 100
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.ReadOnly = True
        Me.Descrizione.Width = 250
        '
        'Taglia
        '
        Me.Taglia.HeaderText = "Taglia"
        Me.Taglia.Name = "Taglia"
        Me.Taglia.ReadOnly = True
        Me.Taglia.Visible = False
        '
        'Colore
        '
        Me.Colore.HeaderText = "Colore"
        Me.Colore.Name = "Colore"
        Me.Colore.ReadOnly = True
        Me.Colore.Visible = False
        '
        'UnitàM
        '
        Me.UnitàM.HeaderText = "UM"
        Me.UnitàM.MaxInputLength = 10
        Me.UnitàM.Name = "UnitàM"
        Me.UnitàM.ReadOnly = True
        Me.UnitàM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UnitàM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.UnitàM.Visible = False
        Me.UnitàM.Width = 40
        '
        'AliquotaIVA
        '
        Me.AliquotaIVA.HeaderText = "Aliq. IVA*"
        Me.AliquotaIVA.Name = "AliquotaIVA"
        Me.AliquotaIVA.ReadOnly = True
        Me.AliquotaIVA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AliquotaIVA.Text = "Aliq. IVA"
        Me.AliquotaIVA.ToolTipText = "Aliq. IVA"
        Me.AliquotaIVA.Visible = False
        '
        'Listino
        '
        Me.Listino.HeaderText = "Listino"
        Me.Listino.Name = "Listino"
        Me.Listino.ReadOnly = True
        Me.Listino.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Listino.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Listino.Visible = False
        Me.Listino.Width = 80
        '
        'ModListino
        '
        Me.ModListino.HeaderText = "Listino"
        Me.ModListino.Name = "ModListino"
        Me.ModListino.ReadOnly = True
        Me.ModListino.Text = "Listino"
        Me.ModListino.ToolTipText = "Listino"
        Me.ModListino.Visible = False
        '
        'PrzUnit4dec
        '
        DataGridViewCellStyle9.NullValue = Nothing
        Me.PrzUnit4dec.DefaultCellStyle = DataGridViewCellStyle9
        Me.PrzUnit4dec.HeaderText = "Prz. Unit. iva escl.(campo nascosto)"
        Me.PrzUnit4dec.Name = "PrzUnit4dec"
        Me.PrzUnit4dec.ReadOnly = True
        Me.PrzUnit4dec.Visible = False
        Me.PrzUnit4dec.Width = 120
        '
        'PrzIvaEscl
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        Me.PrzIvaEscl.DefaultCellStyle = DataGridViewCellStyle11
        Me.PrzIvaEscl.HeaderText = "Prz. iva escl"
        Me.PrzIvaEscl.Name = "PrzIvaEscl"
        Me.PrzIvaEscl.ReadOnly = True
        Me.PrzIvaEscl.Visible = False
        Me.PrzIvaEscl.Width = 80
        '
        'PrzIvaIncl
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.PrzIvaIncl.DefaultCellStyle = DataGridViewCellStyle13
        Me.PrzIvaIncl.HeaderText = "Prz. iva incl"
        Me.PrzIvaIncl.Name = "PrzIvaIncl"
        Me.PrzIvaIncl.ReadOnly = True
        '
        'Sconto1
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.NullValue = "0"
        Me.Sconto1.DefaultCellStyle = DataGridViewCellStyle14
        Me.Sconto1.HeaderText = "Sc.1"
        Me.Sconto1.Name = "Sconto1"
        Me.Sconto1.ReadOnly = True
        Me.Sconto1.Visible = False
        Me.Sconto1.Width = 40
        '
        'Sconto2
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.NullValue = "0"
        Me.Sconto2.DefaultCellStyle = DataGridViewCellStyle15
        Me.Sconto2.HeaderText = "Sc.2"
        Me.Sconto2.Name = "Sconto2"
        Me.Sconto2.ReadOnly = True
        Me.Sconto2.Visible = False
        Me.Sconto2.Width = 40
        '
        'Sconto3
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.NullValue = "0"
        Me.Sconto3.DefaultCellStyle = DataGridViewCellStyle16
        Me.Sconto3.HeaderText = "Sc.3"
        Me.Sconto3.Name = "Sconto3"
        Me.Sconto3.ReadOnly = True
        Me.Sconto3.Visible = False
        Me.Sconto3.Width = 40
        '
        'Sconto4
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.NullValue = "0"
        Me.Sconto4.DefaultCellStyle = DataGridViewCellStyle17
        Me.Sconto4.HeaderText = "Sc.4"
        Me.Sconto4.Name = "Sconto4"
        Me.Sconto4.ReadOnly = True
        Me.Sconto4.Visible = False
        '
        'Sconto5
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.NullValue = "0"
        Me.Sconto5.DefaultCellStyle = DataGridViewCellStyle18
        Me.Sconto5.HeaderText = "Sc.5"
        Me.Sconto5.Name = "Sconto5"
        Me.Sconto5.ReadOnly = True
        Me.Sconto5.Visible = False
        '
        'PrzUnitScontato
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PrzUnitScontato.DefaultCellStyle = DataGridViewCellStyle19
        Me.PrzUnitScontato.HeaderText = "Prz. Unit. Sc."
        Me.PrzUnitScontato.Name = "PrzUnitScontato"
        Me.PrzUnitScontato.ReadOnly = True
        Me.PrzUnitScontato.Visible = False
        Me.PrzUnitScontato.Width = 80
        '
        'PrzUnitScontatoIvato
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PrzUnitScontatoIvato.DefaultCellStyle = DataGridViewCellStyle20
        Me.PrzUnitScontatoIvato.HeaderText = "Prz. Unit. Sc. Ivato"
        Me.PrzUnitScontatoIvato.Name = "PrzUnitScontatoIvato"
        Me.PrzUnitScontatoIvato.ReadOnly = True
        Me.PrzUnitScontatoIvato.Visible = False
        Me.PrzUnitScontatoIvato.Width = 80
        '
        'TotaleImponibile
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.NullValue = "0"
        Me.TotaleImponibile.DefaultCellStyle = DataGridViewCellStyle21
        Me.TotaleImponibile.HeaderText = "Tot. Imponibile"
        Me.TotaleImponibile.Name = "TotaleImponibile"
        Me.TotaleImponibile.ReadOnly = True
        Me.TotaleImponibile.Visible = False
        '
        'TotaleImposta
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.NullValue = "0"
        Me.TotaleImposta.DefaultCellStyle = DataGridViewCellStyle22
        Me.TotaleImposta.HeaderText = "Tot. Imposta"
        Me.TotaleImposta.Name = "TotaleImposta"
        Me.TotaleImposta.ReadOnly = True
        Me.TotaleImposta.Visible = False
        '
        'IDarticolo
        '
        Me.IDarticolo.HeaderText = "IDarticolo"
        Me.IDarticolo.Name = "IDarticolo"
        Me.IDarticolo.ReadOnly = True
        Me.IDarticolo.Visible = False
        '
        'IDCodIva
        '
        Me.IDCodIva.HeaderText = "IDCodiceIva"
        Me.IDCodIva.Name = "IDCodIva"
        Me.IDCodIva.ReadOnly = True
        Me.IDCodIva.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IDCodIva.Visible = False
        '
        'Anno
        '
        Me.Anno.HeaderText = "Anno"
        Me.Anno.Name = "Anno"
        Me.Anno.ReadOnly = True
        Me.Anno.Visible = False
        '
        'IDCategorie
        '
        Me.IDCategorie.HeaderText = "IDCategorie"
        Me.IDCategorie.Name = "IDCategorie"
        Me.IDCategorie.ReadOnly = True
        Me.IDCategorie.Visible = False
        '
        'Importo
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.NullValue = "0"
        Me.Importo.DefaultCellStyle = DataGridViewCellStyle23
        Me.Importo.HeaderText = "Importo"
        Me.Importo.Name = "Importo"
        Me.Importo.ReadOnly = True
        Me.Importo.Visible = False
        '
        'ImportoIvato
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.NullValue = "0"
        Me.ImportoIvato.DefaultCellStyle = DataGridViewCellStyle24
        Me.ImportoIvato.HeaderText = "Importo ivato"
        Me.ImportoIvato.Name = "ImportoIvato"
        Me.ImportoIvato.ReadOnly = True
        Me.ImportoIvato.Visible = False
        '
        'Provv
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Provv.DefaultCellStyle = DataGridViewCellStyle25
        Me.Provv.HeaderText = "% Provvigione"
        Me.Provv.Name = "Provv"
        Me.Provv.ReadOnly = True
        Me.Provv.Visible = False
        '
        'percentRic
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.percentRic.DefaultCellStyle = DataGridViewCellStyle26
        Me.percentRic.HeaderText = "% Ricarico"
        Me.percentRic.Name = "percentRic"
        Me.percentRic.ReadOnly = True
        Me.percentRic.Visible = False
        '
        'prezzoAcquisto
        '
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.NullValue = "0"
        Me.prezzoAcquisto.DefaultCellStyle = DataGridViewCellStyle27
        Me.prezzoAcquisto.HeaderText = "Prz. Acquisto"
        Me.prezzoAcquisto.Name = "prezzoAcquisto"
        Me.prezzoAcquisto.ReadOnly = True
        Me.prezzoAcquisto.Visible = False
        Me.prezzoAcquisto.Width = 80
        '
        'przAcquistoIvato
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = "0"
        Me.przAcquistoIvato.DefaultCellStyle = DataGridViewCellStyle28
        Me.przAcquistoIvato.HeaderText = "Prz. Acq. Ivato"
        Me.przAcquistoIvato.Name = "przAcquistoIvato"
        Me.przAcquistoIvato.ReadOnly = True
        Me.przAcquistoIvato.Visible = False
        Me.przAcquistoIvato.Width = 110
        '
        'TotImponibileRicavo
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N3"
        DataGridViewCellStyle29.NullValue = "0"
        Me.TotImponibileRicavo.DefaultCellStyle = DataGridViewCellStyle29
        Me.TotImponibileRicavo.HeaderText = "Tot. Ricavo Impon."
        Me.TotImponibileRicavo.Name = "TotImponibileRicavo"
        Me.TotImponibileRicavo.ReadOnly = True
        Me.TotImponibileRicavo.Visible = False
        '
        'CalcRitAcconto
        '
        Me.CalcRitAcconto.HeaderText = "Rit.Acconto"
        Me.CalcRitAcconto.Name = "CalcRitAcconto"
        Me.CalcRitAcconto.ReadOnly = True
        Me.CalcRitAcconto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CalcRitAcconto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CalcRitAcconto.Visible = False
        '
        'Magazzino
        '
        Me.Magazzino.HeaderText = "Magazzino(*)"
        Me.Magazzino.MinimumWidth = 100
        Me.Magazzino.Name = "Magazzino"
        Me.Magazzino.ReadOnly = True
        Me.Magazzino.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Magazzino.Text = "Magazzino"
        Me.Magazzino.ToolTipText = "Magazzino"
        Me.Magazzino.Visible = False
        Me.Magazzino.Width = 130
        '
        'colTipoConto
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.Format = "N0"
        DataGridViewCellStyle30.NullValue = "0"
        Me.colTipoConto.DefaultCellStyle = DataGridViewCellStyle30
        Me.colTipoConto.HeaderText = "Tipo Conto(*)"
        Me.colTipoConto.Name = "colTipoConto"
        Me.colTipoConto.ReadOnly = True
        Me.colTipoConto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colTipoConto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colTipoConto.Text = "Tipo Conto"
        Me.colTipoConto.ToolTipText = "Tipo Conto"
        Me.colTipoConto.Visible = False
        '
        'IDTipoConto
        '
        Me.IDTipoConto.HeaderText = "IDTipoConto"
        Me.IDTipoConto.Name = "IDTipoConto"
        Me.IDTipoConto.ReadOnly = True
        Me.IDTipoConto.Visible = False
        '
        'IDTaglia
        '
        DataGridViewCellStyle31.NullValue = "0"
        Me.IDTaglia.DefaultCellStyle = DataGridViewCellStyle31
        Me.IDTaglia.HeaderText = "IDTaglia"
        Me.IDTaglia.Name = "IDTaglia"
        Me.IDTaglia.ReadOnly = True
        Me.IDTaglia.Visible = False
        '
        'IDColore
        '
        DataGridViewCellStyle32.NullValue = "0"
        Me.IDColore.DefaultCellStyle = DataGridViewCellStyle32
        Me.IDColore.HeaderText = "IDColore"
        Me.IDColore.Name = "IDColore"
        Me.IDColore.ReadOnly = True
        Me.IDColore.Visible = False
        '
        'IDDocIncluso
        '
        DataGridViewCellStyle33.NullValue = "0"
        Me.IDDocIncluso.DefaultCellStyle = DataGridViewCellStyle33
        Me.IDDocIncluso.HeaderText = "IDDoc.Incluso"
        Me.IDDocIncluso.Name = "IDDocIncluso"
        Me.IDDocIncluso.ReadOnly = True
        Me.IDDocIncluso.Visible = False
        '
        'IDTipoDocIncluso
        '
        DataGridViewCellStyle34.NullValue = "0"
        Me.IDTipoDocIncluso.DefaultCellStyle = DataGridViewCellStyle34
        Me.IDTipoDocIncluso.HeaderText = "IDTipoDocIncluso"
        Me.IDTipoDocIncluso.Name = "IDTipoDocIncluso"
        Me.IDTipoDocIncluso.ReadOnly = True
        Me.IDTipoDocIncluso.Visible = False
        '
        'ScaricaMagazzino
        '
        Me.ScaricaMagazzino.HeaderText = "Movim. Magazzino"
        Me.ScaricaMagazzino.Name = "ScaricaMagazzino"
        Me.ScaricaMagazzino.ReadOnly = True
        Me.ScaricaMagazzino.Visible = False
        Me.ScaricaMagazzino.Width = 120
        '
        'Giacenza
        '
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.NullValue = "0"
        Me.Giacenza.DefaultCellStyle = DataGridViewCellStyle35
        Me.Giacenza.HeaderText = "Giacenza"
        Me.Giacenza.Name = "Giacenza"
        Me.Giacenza.ReadOnly = True
        Me.Giacenza.Visible = False
        Me.Giacenza.Width = 80
        '
        'NumReparto
        '
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.Format = "N0"
        DataGridViewCellStyle36.NullValue = "1"
        Me.NumReparto.DefaultCellStyle = DataGridViewCellStyle36
        Me.NumReparto.HeaderText = "Reparto"
        Me.NumReparto.Name = "NumReparto"
        Me.NumReparto.ReadOnly = True
        Me.NumReparto.Width = 60
        '
        'SerialeLotto
        '
        Me.SerialeLotto.HeaderText = "Seriale\Lotto"
        Me.SerialeLotto.Name = "SerialeLotto"
        Me.SerialeLotto.ReadOnly = True
        Me.SerialeLotto.Visible = False
        '
        'DataScadLotto
        '
        DataGridViewCellStyle37.Format = "d"
        DataGridViewCellStyle37.NullValue = Nothing
        Me.DataScadLotto.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataScadLotto.HeaderText = "Data Scad. Lotto"
        Me.DataScadLotto.Name = "DataScadLotto"
        Me.DataScadLotto.ReadOnly = True
        Me.DataScadLotto.Visible = False
        Me.DataScadLotto.Width = 120
        '
        'DataProdLotto
        '
        DataGridViewCellStyle38.Format = "d"
        Me.DataProdLotto.DefaultCellStyle = DataGridViewCellStyle38
        Me.DataProdLotto.HeaderText = "Data Prod. Lotto"
        Me.DataProdLotto.Name = "DataProdLotto"
        Me.DataProdLotto.ReadOnly = True
        Me.DataProdLotto.Visible = False
        '
        'IDTipologiaArt
        '
        DataGridViewCellStyle39.Format = "N0"
        DataGridViewCellStyle39.NullValue = "0"
        Me.IDTipologiaArt.DefaultCellStyle = DataGridViewCellStyle39
        Me.IDTipologiaArt.HeaderText = "IDTipologiaArt"
        Me.IDTipologiaArt.Name = "IDTipologiaArt"
        Me.IDTipologiaArt.ReadOnly = True
        Me.IDTipologiaArt.Visible = False
        '
        'IdFornRiferimento
        '
        Me.IdFornRiferimento.HeaderText = "IDFornRif"
        Me.IdFornRiferimento.Name = "IdFornRiferimento"
        Me.IdFornRiferimento.ReadOnly = True
        Me.IdFornRiferimento.Visible = False
        '
        'NomeFornitoreRif
        '
        Me.NomeFornitoreRif.HeaderText = "Fornitore di Rifer."
        Me.NomeFornitoreRif.Name = "NomeFornitoreRif"
        Me.NomeFornitoreRif.ReadOnly = True
        Me.NomeFornitoreRif.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NomeFornitoreRif.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.NomeFornitoreRif.Text = "Fornitore di Rifer."
        Me.NomeFornitoreRif.ToolTipText = "Fornitore di Riferimento"
        Me.NomeFornitoreRif.Visible = False
        '
        'Reso
        '
        Me.Reso.HeaderText = "Reso"
        Me.Reso.Name = "Reso"
        Me.Reso.ReadOnly = True
        '
        'colIDMagazzino
        '
        Me.colIDMagazzino.HeaderText = "IDMagazzino"
        Me.colIDMagazzino.Name = "colIDMagazzino"
        Me.colIDMagazzino.ReadOnly = True
        Me.colIDMagazzino.Visible = False
        '
        'btnCalc_CancellaRiga
        '
        Me.btnCalc_CancellaRiga.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_CancellaRiga.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCalc_CancellaRiga.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_CancellaRiga.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_CancellaRiga.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCalc_CancellaRiga.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_CancellaRiga.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_CancellaRiga.Location = New System.Drawing.Point(224, 494)
        Me.btnCalc_CancellaRiga.Name = "btnCalc_CancellaRiga"
        Me.btnCalc_CancellaRiga.Size = New System.Drawing.Size(139, 38)
        Me.btnCalc_CancellaRiga.TabIndex = 21
        Me.btnCalc_CancellaRiga.Text = "Canc.Riga"
        Me.btnCalc_CancellaRiga.UseVisualStyleBackColor = False
        '
        'btnCalc_Sottrai1Qta
        '
        Me.btnCalc_Sottrai1Qta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Sottrai1Qta.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Sottrai1Qta.BackgroundImage = My.Resources.Resources.oro
        Me.btnCalc_Sottrai1Qta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Sottrai1Qta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Sottrai1Qta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Sottrai1Qta.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Sottrai1Qta.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Sottrai1Qta.Location = New System.Drawing.Point(79, 570)
        Me.btnCalc_Sottrai1Qta.Name = "btnCalc_Sottrai1Qta"
        Me.btnCalc_Sottrai1Qta.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Sottrai1Qta.TabIndex = 18
        Me.btnCalc_Sottrai1Qta.Text = "Rip. -"
        Me.btnCalc_Sottrai1Qta.UseVisualStyleBackColor = False
        '
        'btnCalc_PercSconto
        '
        Me.btnCalc_PercSconto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_PercSconto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCalc_PercSconto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_PercSconto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_PercSconto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCalc_PercSconto.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_PercSconto.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_PercSconto.Location = New System.Drawing.Point(364, 418)
        Me.btnCalc_PercSconto.Name = "btnCalc_PercSconto"
        Me.btnCalc_PercSconto.Size = New System.Drawing.Size(139, 38)
        Me.btnCalc_PercSconto.TabIndex = 14
        Me.btnCalc_PercSconto.Text = "% Sc. Articolo"
        Me.btnCalc_PercSconto.UseVisualStyleBackColor = False
        '
        'btnCalc_ScontoTot
        '
        Me.btnCalc_ScontoTot.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_ScontoTot.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCalc_ScontoTot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_ScontoTot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_ScontoTot.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCalc_ScontoTot.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_ScontoTot.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_ScontoTot.Location = New System.Drawing.Point(364, 456)
        Me.btnCalc_ScontoTot.Name = "btnCalc_ScontoTot"
        Me.btnCalc_ScontoTot.Size = New System.Drawing.Size(139, 38)
        Me.btnCalc_ScontoTot.TabIndex = 16
        Me.btnCalc_ScontoTot.Text = "% Sc. Tot."
        Me.btnCalc_ScontoTot.UseVisualStyleBackColor = False
        '
        'btnCalc_Aggiungi1Qta
        '
        Me.btnCalc_Aggiungi1Qta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Aggiungi1Qta.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Aggiungi1Qta.BackgroundImage = My.Resources.Resources.oro
        Me.btnCalc_Aggiungi1Qta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Aggiungi1Qta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Aggiungi1Qta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Aggiungi1Qta.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Aggiungi1Qta.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Aggiungi1Qta.Location = New System.Drawing.Point(6, 570)
        Me.btnCalc_Aggiungi1Qta.Name = "btnCalc_Aggiungi1Qta"
        Me.btnCalc_Aggiungi1Qta.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Aggiungi1Qta.TabIndex = 17
        Me.btnCalc_Aggiungi1Qta.Text = "Rip. +"
        Me.btnCalc_Aggiungi1Qta.UseVisualStyleBackColor = False
        '
        'btnCalc_Nove
        '
        Me.btnCalc_Nove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Nove.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Nove.BackgroundImage = CType(resources.GetObject("btnCalc_Nove.BackgroundImage"), System.Drawing.Image)
        Me.btnCalc_Nove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Nove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Nove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Nove.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Nove.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Nove.Location = New System.Drawing.Point(152, 418)
        Me.btnCalc_Nove.Name = "btnCalc_Nove"
        Me.btnCalc_Nove.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Nove.TabIndex = 8
        Me.btnCalc_Nove.Tag = "9"
        Me.btnCalc_Nove.Text = "9"
        Me.btnCalc_Nove.UseVisualStyleBackColor = False
        '
        'btnCalc_Cancella
        '
        Me.btnCalc_Cancella.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Cancella.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Cancella.BackgroundImage = CType(resources.GetObject("btnCalc_Cancella.BackgroundImage"), System.Drawing.Image)
        Me.btnCalc_Cancella.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Cancella.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Cancella.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Cancella.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Cancella.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Cancella.Location = New System.Drawing.Point(6, 532)
        Me.btnCalc_Cancella.Name = "btnCalc_Cancella"
        Me.btnCalc_Cancella.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Cancella.TabIndex = 10
        Me.btnCalc_Cancella.Tag = "CL"
        Me.btnCalc_Cancella.Text = "CL"
        Me.btnCalc_Cancella.UseVisualStyleBackColor = False
        '
        'btnCalc_Qta
        '
        Me.btnCalc_Qta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Qta.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCalc_Qta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Qta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Qta.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCalc_Qta.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Qta.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Qta.Location = New System.Drawing.Point(224, 418)
        Me.btnCalc_Qta.Name = "btnCalc_Qta"
        Me.btnCalc_Qta.Size = New System.Drawing.Size(139, 38)
        Me.btnCalc_Qta.TabIndex = 12
        Me.btnCalc_Qta.Text = "Q.tà"
        Me.btnCalc_Qta.UseVisualStyleBackColor = False
        '
        'btnCalc_Uno
        '
        Me.btnCalc_Uno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Uno.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Uno.BackgroundImage = CType(resources.GetObject("btnCalc_Uno.BackgroundImage"), System.Drawing.Image)
        Me.btnCalc_Uno.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Uno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Uno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Uno.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Uno.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Uno.Location = New System.Drawing.Point(6, 494)
        Me.btnCalc_Uno.Name = "btnCalc_Uno"
        Me.btnCalc_Uno.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Uno.TabIndex = 0
        Me.btnCalc_Uno.Tag = "1"
        Me.btnCalc_Uno.Text = "1"
        Me.btnCalc_Uno.UseVisualStyleBackColor = False
        '
        'btnCalc_Prezzo
        '
        Me.btnCalc_Prezzo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Prezzo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCalc_Prezzo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Prezzo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Prezzo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCalc_Prezzo.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Prezzo.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Prezzo.Location = New System.Drawing.Point(224, 456)
        Me.btnCalc_Prezzo.Name = "btnCalc_Prezzo"
        Me.btnCalc_Prezzo.Size = New System.Drawing.Size(139, 38)
        Me.btnCalc_Prezzo.TabIndex = 13
        Me.btnCalc_Prezzo.Text = "Prezzo"
        Me.btnCalc_Prezzo.UseVisualStyleBackColor = False
        '
        'btnCalc_Zero
        '
        Me.btnCalc_Zero.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Zero.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Zero.BackgroundImage = CType(resources.GetObject("btnCalc_Zero.BackgroundImage"), System.Drawing.Image)
        Me.btnCalc_Zero.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Zero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Zero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Zero.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Zero.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Zero.Location = New System.Drawing.Point(79, 532)
        Me.btnCalc_Zero.Name = "btnCalc_Zero"
        Me.btnCalc_Zero.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Zero.TabIndex = 9
        Me.btnCalc_Zero.Tag = "0"
        Me.btnCalc_Zero.Text = "0"
        Me.btnCalc_Zero.UseVisualStyleBackColor = False
        '
        'btnCalc_Due
        '
        Me.btnCalc_Due.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Due.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Due.BackgroundImage = CType(resources.GetObject("btnCalc_Due.BackgroundImage"), System.Drawing.Image)
        Me.btnCalc_Due.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Due.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Due.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Due.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Due.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Due.Location = New System.Drawing.Point(79, 494)
        Me.btnCalc_Due.Name = "btnCalc_Due"
        Me.btnCalc_Due.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Due.TabIndex = 1
        Me.btnCalc_Due.Tag = "2"
        Me.btnCalc_Due.Text = "2"
        Me.btnCalc_Due.UseVisualStyleBackColor = False
        '
        'btnCalc_Virgola
        '
        Me.btnCalc_Virgola.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Virgola.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Virgola.BackgroundImage = CType(resources.GetObject("btnCalc_Virgola.BackgroundImage"), System.Drawing.Image)
        Me.btnCalc_Virgola.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Virgola.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Virgola.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Virgola.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Virgola.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Virgola.Location = New System.Drawing.Point(152, 532)
        Me.btnCalc_Virgola.Name = "btnCalc_Virgola"
        Me.btnCalc_Virgola.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Virgola.TabIndex = 11
        Me.btnCalc_Virgola.Tag = ","
        Me.btnCalc_Virgola.Text = ","
        Me.btnCalc_Virgola.UseVisualStyleBackColor = False
        '
        'btnCalc_Tre
        '
        Me.btnCalc_Tre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Tre.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Tre.BackgroundImage = CType(resources.GetObject("btnCalc_Tre.BackgroundImage"), System.Drawing.Image)
        Me.btnCalc_Tre.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Tre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Tre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Tre.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Tre.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Tre.Location = New System.Drawing.Point(152, 494)
        Me.btnCalc_Tre.Name = "btnCalc_Tre"
        Me.btnCalc_Tre.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Tre.TabIndex = 2
        Me.btnCalc_Tre.Tag = "3"
        Me.btnCalc_Tre.Text = "3"
        Me.btnCalc_Tre.UseVisualStyleBackColor = False
        '
        'btnCalc_Quattro
        '
        Me.btnCalc_Quattro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Quattro.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Quattro.BackgroundImage = CType(resources.GetObject("btnCalc_Quattro.BackgroundImage"), System.Drawing.Image)
        Me.btnCalc_Quattro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Quattro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalc_Quattro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalc_Quattro.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc_Quattro.ForeColor = System.Drawing.Color.Black
        Me.btnCalc_Quattro.Location = New System.Drawing.Point(6, 456)
        Me.btnCalc_Quattro.Name = "btnCalc_Quattro"
        Me.btnCalc_Quattro.Size = New System.Drawing.Size(70, 38)
        Me.btnCalc_Quattro.TabIndex = 3
        Me.btnCalc_Quattro.Tag = "4"
        Me.btnCalc_Quattro.Text = "4"
        Me.btnCalc_Quattro.UseVisualStyleBackColor = False
        '
        'btnCalc_Cinque
        '
        Me.btnCalc_Cinque.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCalc_Cinque.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnCalc_Cinque.BackgroundImage = CType(resources.GetObject("btnCalc_Cinque.BackgroundImage"), System.Drawing.Image)
        Me.btnCalc_Cinque.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCalc_Cinque.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub

End Class
