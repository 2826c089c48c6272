Imports System.ComponentModel
Imports System.Data.SqlClient


Partial Public Class FrmAnagrafiche
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        TabModPagamento.Controls.Add(Me.btnCancPorto)
        TabModPagamento.Controls.Add(Me.opzIvaSospesa)
        TabModPagamento.Controls.Add(Me.Label14)
        TabModPagamento.Controls.Add(Me.cmbTipoListino)
        TabModPagamento.Controls.Add(Me.lblvettore)
        TabModPagamento.Controls.Add(Me.opzSelezionaIVA)
        TabModPagamento.Controls.Add(Me.btnDescrListino)
        TabModPagamento.Controls.Add(Me.Label23)
        TabModPagamento.Controls.Add(Me.lblListino)
        TabModPagamento.Controls.Add(Me.btnCancAgente)
        TabModPagamento.Controls.Add(Me.txtIDPorto)
        TabModPagamento.Controls.Add(Me.txtModPagamento)
        TabModPagamento.Controls.Add(Me.txtPorto)
        TabModPagamento.Controls.Add(Me.lblporto)
        TabModPagamento.Controls.Add(Me.btnPagamenti)
        TabModPagamento.Controls.Add(Me.btnPorto)
        TabModPagamento.Controls.Add(Me.CmbSelezionaIva)
        TabModPagamento.Controls.Add(Me.txtIDSpedizione)
        TabModPagamento.Controls.Add(Me.btnDescIVA)
        TabModPagamento.Controls.Add(Me.txtSpedizioneAMezzo)
        TabModPagamento.Controls.Add(Me.txtAgente)
        TabModPagamento.Controls.Add(Me.txtIDModPagamento)
        TabModPagamento.Controls.Add(Me.btnAgente)
        TabModPagamento.Controls.Add(Me.lblspedizione)
        TabModPagamento.Controls.Add(Me.txtIDAgente)
        TabModPagamento.Controls.Add(Me.btnAMezzo)
        TabModPagamento.Controls.Add(Me.lblAgente)
        TabModPagamento.Location = New System.Drawing.Point(4, 22)
        TabModPagamento.Name = "TabModPagamento"
        TabModPagamento.Padding = New System.Windows.Forms.Padding(3)
        TabModPagamento.Size = New System.Drawing.Size(573, 226)
        TabModPagamento.TabIndex = 0
        TabModPagamento.Text = "Rapporti Commerciali"
        '
        'ckboxAttivaFido
        '
        Me.ckboxAttivaFido.AutoSize = True
        Me.ckboxAttivaFido.Location = New System.Drawing.Point(511, 16)
        Me.ckboxAttivaFido.Name = "ckboxAttivaFido"
        Me.ckboxAttivaFido.Size = New System.Drawing.Size(55, 17)
        Me.ckboxAttivaFido.TabIndex = 701
        Me.ckboxAttivaFido.Text = "Attiva"
        Me.ckboxAttivaFido.UseVisualStyleBackColor = True
        '
        'txtFido
        '
        Me.txtFido.AcceptsReturn = True
        Me.txtFido.AcceptsTab = True
        Me.txtFido.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFido.Location = New System.Drawing.Point(369, 13)
        Me.txtFido.Name = "txtFido"
        Me.txtFido.Size = New System.Drawing.Size(137, 22)
        Me.txtFido.TabIndex = 699
        Me.txtFido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblfido
        '
        Me.lblfido.AutoSize = True
        Me.lblfido.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfido.Location = New System.Drawing.Point(333, 18)
        Me.lblfido.Name = "lblfido"
        Me.lblfido.Size = New System.Drawing.Size(33, 13)
        Me.lblfido.TabIndex = 700
        Me.lblfido.Text = "Fido:"
        '
        'btnCancVettore
        '
        Me.btnCancVettore.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCancVettore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancVettore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancVettore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancVettore.Image = Global.ObveVik.My.Resources.Resources.w10minus_25px
        Me.btnCancVettore.Location = New System.Drawing.Point(476, 185)
        Me.btnCancVettore.Name = "btnCancVettore"
        Me.btnCancVettore.Size = New System.Drawing.Size(30, 30)
        Me.btnCancVettore.TabIndex = 698
        Me.btnCancVettore.TabStop = False
        Me.btnCancVettore.UseVisualStyleBackColor = False
        '
        'txtIDVettore
        '
        Me.txtIDVettore.Location = New System.Drawing.Point(547, 190)
        Me.txtIDVettore.Name = "txtIDVettore"
        Me.txtIDVettore.Size = New System.Drawing.Size(11, 22)
        Me.txtIDVettore.TabIndex = 694
        Me.txtIDVettore.Visible = False
        '
        'btnCancSpediz
        '
        Me.btnCancSpediz.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCancSpediz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancSpediz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancSpediz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancSpediz.Image = Global.ObveVik.My.Resources.Resources.w10minus_25px
        Me.btnCancSpediz.Location = New System.Drawing.Point(476, 127)
        Me.btnCancSpediz.Name = "btnCancSpediz"
        Me.btnCancSpediz.Size = New System.Drawing.Size(30, 30)
        Me.btnCancSpediz.TabIndex = 696
        Me.btnCancSpediz.TabStop = False
        Me.btnCancSpediz.UseVisualStyleBackColor = False
        '
        'txtVettore
        '
        Me.txtVettore.AcceptsReturn = True
        Me.txtVettore.AcceptsTab = True
        Me.txtVettore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtVettore.Location = New System.Drawing.Point(70, 189)
        Me.txtVettore.Name = "txtVettore"
        Me.txtVettore.ReadOnly = True
        Me.txtVettore.Size = New System.Drawing.Size(400, 22)
        Me.txtVettore.TabIndex = 17
        '
        'btnVettore
        '
        Me.btnVettore.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVettore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVettore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVettore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVettore.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnVettore.Location = New System.Drawing.Point(511, 185)
        Me.btnVettore.Name = "btnVettore"
        Me.btnVettore.Size = New System.Drawing.Size(30, 30)
        Me.btnVettore.TabIndex = 18
        Me.btnVettore.TabStop = False
        Me.btnVettore.UseVisualStyleBackColor = False
        '
        'btnCancPorto
        '
        Me.btnCancPorto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCancPorto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancPorto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancPorto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancPorto.Image = Global.ObveVik.My.Resources.Resources.w10minus_25px
        Me.btnCancPorto.Location = New System.Drawing.Point(476, 156)
        Me.btnCancPorto.Name = "btnCancPorto"
        Me.btnCancPorto.Size = New System.Drawing.Size(30, 30)
        Me.btnCancPorto.TabIndex = 697
        Me.btnCancPorto.TabStop = False
        Me.btnCancPorto.UseVisualStyleBackColor = False
        '
        'opzIvaSospesa
        '
        Me.opzIvaSospesa.AutoSize = True
        Me.opzIvaSospesa.BackColor = System.Drawing.Color.Transparent
        Me.opzIvaSospesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.opzIvaSospesa.Location = New System.Drawing.Point(196, 77)
        Me.opzIvaSospesa.Name = "opzIvaSospesa"
        Me.opzIvaSospesa.Size = New System.Drawing.Size(90, 17)
        Me.opzIvaSospesa.TabIndex = 34
        Me.opzIvaSospesa.Text = "Split Payment"
        Me.opzIvaSospesa.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label14.Location = New System.Drawing.Point(20, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 13)
        Me.Label14.TabIndex = 691
        Me.Label14.Text = "Aliquota:"
        '
        'cmbTipoListino
        '
        Me.cmbTipoListino.BackColor = System.Drawing.Color.Yellow
        Me.cmbTipoListino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoListino.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoListino.FormattingEnabled = True
        Me.cmbTipoListino.Location = New System.Drawing.Point(369, 49)
        Me.cmbTipoListino.Name = "cmbTipoListino"
        Me.cmbTipoListino.Size = New System.Drawing.Size(138, 23)
        Me.cmbTipoListino.TabIndex = 29
        Me.cmbTipoListino.TabStop = False
        '
        'lblvettore
        '
        Me.lblvettore.AutoSize = True
        Me.lblvettore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblvettore.Location = New System.Drawing.Point(24, 194)
        Me.lblvettore.Name = "lblvettore"
        Me.lblvettore.Size = New System.Drawing.Size(44, 13)
        Me.lblvettore.TabIndex = 679
        Me.lblvettore.Text = "Vettore:"
        Me.lblvettore.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'opzSelezionaIVA
        '
        Me.opzSelezionaIVA.AutoSize = True
        Me.opzSelezionaIVA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.opzSelezionaIVA.Location = New System.Drawing.Point(80, 77)
        Me.opzSelezionaIVA.Name = "opzSelezionaIVA"
        Me.opzSelezionaIVA.Size = New System.Drawing.Size(109, 17)
        Me.opzSelezionaIVA.TabIndex = 31
        Me.opzSelezionaIVA.Text = "Associa (SI / NO)"
        Me.opzSelezionaIVA.UseVisualStyleBackColor = True
        '
        'btnDescrListino
        '
        Me.btnDescrListino.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDescrListino.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDescrListino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDescrListino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescrListino.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnDescrListino.Location = New System.Drawing.Point(511, 45)
        Me.btnDescrListino.Name = "btnDescrListino"
        Me.btnDescrListino.Size = New System.Drawing.Size(30, 30)
        Me.btnDescrListino.TabIndex = 30
        Me.btnDescrListino.TabStop = False
        Me.btnDescrListino.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label23.Location = New System.Drawing.Point(4, 18)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 13)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "Pagamento:"
        '
        'lblListino
        '
        Me.lblListino.AutoSize = True
        Me.lblListino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblListino.Location = New System.Drawing.Point(326, 54)
        Me.lblListino.Name = "lblListino"
        Me.lblListino.Size = New System.Drawing.Size(40, 13)
        Me.lblListino.TabIndex = 1
        Me.lblListino.Text = "Listino:"
        Me.lblListino.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'btnCancAgente
        '
        Me.btnCancAgente.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCancAgente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancAgente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancAgente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancAgente.Image = Global.ObveVik.My.Resources.Resources.w10minus_25px
        Me.btnCancAgente.Location = New System.Drawing.Point(476, 98)
        Me.btnCancAgente.Name = "btnCancAgente"
        Me.btnCancAgente.Size = New System.Drawing.Size(30, 30)
        Me.btnCancAgente.TabIndex = 695
        Me.btnCancAgente.TabStop = False
        Me.btnCancAgente.UseVisualStyleBackColor = False
        '
        'txtIDPorto
        '
        Me.txtIDPorto.Location = New System.Drawing.Point(544, 161)
        Me.txtIDPorto.Name = "txtIDPorto"
        Me.txtIDPorto.Size = New System.Drawing.Size(11, 22)
        Me.txtIDPorto.TabIndex = 693
        Me.txtIDPorto.Visible = False
        '
        'txtModPagamento
        '
        Me.txtModPagamento.AcceptsReturn = True
        Me.txtModPagamento.AcceptsTab = True
        Me.txtModPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtModPagamento.Location = New System.Drawing.Point(70, 13)
        Me.txtModPagamento.Name = "txtModPagamento"
        Me.txtModPagamento.ReadOnly = True
        Me.txtModPagamento.Size = New System.Drawing.Size(205, 22)
        Me.txtModPagamento.TabIndex = 9
        '
        'txtPorto
        '
        Me.txtPorto.AcceptsReturn = True
        Me.txtPorto.AcceptsTab = True
        Me.txtPorto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtPorto.Location = New System.Drawing.Point(70, 160)
        Me.txtPorto.MaxLength = 5
        Me.txtPorto.Name = "txtPorto"
        Me.txtPorto.ReadOnly = True
        Me.txtPorto.Size = New System.Drawing.Size(400, 22)
        Me.txtPorto.TabIndex = 15
        '
        'lblporto
        '
        Me.lblporto.AutoSize = True
        Me.lblporto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblporto.Location = New System.Drawing.Point(33, 165)
        Me.lblporto.Name = "lblporto"
        Me.lblporto.Size = New System.Drawing.Size(35, 13)
        Me.lblporto.TabIndex = 677
        Me.lblporto.Text = "Porto:"
        Me.lblporto.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnPagamenti
        '
        Me.btnPagamenti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPagamenti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPagamenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPagamenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPagamenti.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnPagamenti.Location = New System.Drawing.Point(276, 10)
        Me.btnPagamenti.Name = "btnPagamenti"
        Me.btnPagamenti.Size = New System.Drawing.Size(30, 30)
        Me.btnPagamenti.TabIndex = 10
        Me.btnPagamenti.UseVisualStyleBackColor = False
        '
        'btnPorto
        '
        Me.btnPorto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPorto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPorto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPorto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPorto.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnPorto.Location = New System.Drawing.Point(511, 156)
        Me.btnPorto.Name = "btnPorto"
        Me.btnPorto.Size = New System.Drawing.Size(30, 30)
        Me.btnPorto.TabIndex = 16
        Me.btnPorto.TabStop = False
        Me.btnPorto.UseVisualStyleBackColor = False
        '
        'CmbSelezionaIva
        '
        Me.CmbSelezionaIva.BackColor = System.Drawing.Color.Yellow
        Me.CmbSelezionaIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSelezionaIva.Enabled = False
        Me.CmbSelezionaIva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSelezionaIva.FormattingEnabled = True
        Me.CmbSelezionaIva.Location = New System.Drawing.Point(70, 49)
        Me.CmbSelezionaIva.Name = "CmbSelezionaIva"
        Me.CmbSelezionaIva.Size = New System.Drawing.Size(205, 23)
        Me.CmbSelezionaIva.TabIndex = 32
        Me.CmbSelezionaIva.TabStop = False
        '
        'txtIDSpedizione
        '
        Me.txtIDSpedizione.Location = New System.Drawing.Point(544, 132)
        Me.txtIDSpedizione.Name = "txtIDSpedizione"
        Me.txtIDSpedizione.Size = New System.Drawing.Size(11, 22)
        Me.txtIDSpedizione.TabIndex = 692
        Me.txtIDSpedizione.Visible = False
        '
        'btnDescIVA
        '
        Me.btnDescIVA.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDescIVA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDescIVA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDescIVA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDescIVA.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnDescIVA.Location = New System.Drawing.Point(276, 45)
        Me.btnDescIVA.Name = "btnDescIVA"
        Me.btnDescIVA.Size = New System.Drawing.Size(30, 30)
        Me.btnDescIVA.TabIndex = 33
        Me.btnDescIVA.TabStop = False
        Me.btnDescIVA.UseVisualStyleBackColor = False
        '
        'txtSpedizioneAMezzo
        '
        Me.txtSpedizioneAMezzo.AcceptsReturn = True
        Me.txtSpedizioneAMezzo.AcceptsTab = True
        Me.txtSpedizioneAMezzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtSpedizioneAMezzo.Location = New System.Drawing.Point(70, 131)
        Me.txtSpedizioneAMezzo.Name = "txtSpedizioneAMezzo"
        Me.txtSpedizioneAMezzo.ReadOnly = True
        Me.txtSpedizioneAMezzo.Size = New System.Drawing.Size(400, 22)
        Me.txtSpedizioneAMezzo.TabIndex = 13
        '
        'txtAgente
        '
        Me.txtAgente.AcceptsReturn = True
        Me.txtAgente.AcceptsTab = True
        Me.txtAgente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtAgente.Location = New System.Drawing.Point(70, 102)
        Me.txtAgente.Name = "txtAgente"
        Me.txtAgente.ReadOnly = True
        Me.txtAgente.Size = New System.Drawing.Size(400, 22)
        Me.txtAgente.TabIndex = 11
        '
        'txtIDModPagamento
        '
        Me.txtIDModPagamento.Location = New System.Drawing.Point(549, 51)
        Me.txtIDModPagamento.Name = "txtIDModPagamento"
        Me.txtIDModPagamento.Size = New System.Drawing.Size(11, 22)
        Me.txtIDModPagamento.TabIndex = 690
        Me.txtIDModPagamento.Visible = False
        '
        'btnAgente
        '
        Me.btnAgente.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAgente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAgente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAgente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAgente.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnAgente.Location = New System.Drawing.Point(511, 98)
        Me.btnAgente.Name = "btnAgente"
        Me.btnAgente.Size = New System.Drawing.Size(30, 30)
        Me.btnAgente.TabIndex = 12
        Me.btnAgente.TabStop = False
        Me.btnAgente.UseVisualStyleBackColor = False
        '
        'lblspedizione
        '
        Me.lblspedizione.AutoSize = True
        Me.lblspedizione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblspedizione.Location = New System.Drawing.Point(6, 136)
        Me.lblspedizione.Name = "lblspedizione"
        Me.lblspedizione.Size = New System.Drawing.Size(62, 13)
        Me.lblspedizione.TabIndex = 673
        Me.lblspedizione.Text = "Spedizione:"
        Me.lblspedizione.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtIDAgente
        '
        Me.txtIDAgente.Location = New System.Drawing.Point(544, 103)
        Me.txtIDAgente.Name = "txtIDAgente"
        Me.txtIDAgente.Size = New System.Drawing.Size(11, 22)
        Me.txtIDAgente.TabIndex = 691
        Me.txtIDAgente.Visible = False
        '
        'btnAMezzo
        '
        Me.btnAMezzo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAMezzo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAMezzo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAMezzo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAMezzo.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnAMezzo.Location = New System.Drawing.Point(511, 127)
        Me.btnAMezzo.Name = "btnAMezzo"
        Me.btnAMezzo.Size = New System.Drawing.Size(30, 30)
        Me.btnAMezzo.TabIndex = 14
        Me.btnAMezzo.TabStop = False
        Me.btnAMezzo.UseVisualStyleBackColor = False
        '
        'lblAgente
        '
        Me.lblAgente.AutoSize = True
        Me.lblAgente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblAgente.Location = New System.Drawing.Point(24, 107)
        Me.lblAgente.Name = "lblAgente"
        Me.lblAgente.Size = New System.Drawing.Size(44, 13)
        Me.lblAgente.TabIndex = 464
        Me.lblAgente.Text = "Agente:"
        Me.lblAgente.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabInfoBancarie
        '
        Me.TabInfoBancarie.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabInfoBancarie.Controls.Add(Me.Label80)
        Me.TabInfoBancarie.Controls.Add(Me.txtCodiceSIA)
        Me.TabInfoBancarie.Controls.Add(Me.Label79)
        Me.TabInfoBancarie.Controls.Add(Me.Label78)
        Me.TabInfoBancarie.Controls.Add(Me.txtBancaPredefinita)
        Me.TabInfoBancarie.Controls.Add(Me.txtIDBanca)
        Me.TabInfoBancarie.Controls.Add(Me.Label8)
        Me.TabInfoBancarie.Controls.Add(Me.Label22)
        Me.TabInfoBancarie.Controls.Add(Me.txtBIC)
        Me.TabInfoBancarie.Controls.Add(Me.txtIBAN)
        Me.TabInfoBancarie.Controls.Add(Me.Label65)
        Me.TabInfoBancarie.Controls.Add(Me.txtCIN)
        Me.TabInfoBancarie.Controls.Add(Me.txtCCNum)
        Me.TabInfoBancarie.Controls.Add(Me.Label21)
        Me.TabInfoBancarie.Controls.Add(Me.txtCAB)
        Me.TabInfoBancarie.Controls.Add(Me.Label19)
        Me.TabInfoBancarie.Controls.Add(Me.Label20)
        Me.TabInfoBancarie.Controls.Add(Me.Label18)
        Me.TabInfoBancarie.Controls.Add(Me.txtABI)
        Me.TabInfoBancarie.Controls.Add(Me.btnBanca)
        Me.TabInfoBancarie.Location = New System.Drawing.Point(4, 22)
        Me.TabInfoBancarie.Name = "TabInfoBancarie"
        Me.TabInfoBancarie.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInfoBancarie.Size = New System.Drawing.Size(573, 226)
        Me.TabInfoBancarie.TabIndex = 1
        Me.TabInfoBancarie.Text = "Informazioni Bancarie"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(377, 118)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(64, 13)
        Me.Label80.TabIndex = 716
        Me.Label80.Text = "Codice SIA:"
        '
        'txtCodiceSIA
        '
        Me.txtCodiceSIA.AcceptsReturn = True
        Me.txtCodiceSIA.AcceptsTab = True
        Me.txtCodiceSIA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceSIA.Location = New System.Drawing.Point(443, 113)
        Me.txtCodiceSIA.MaxLength = 5
        Me.txtCodiceSIA.Name = "txtCodiceSIA"
        Me.txtCodiceSIA.Size = New System.Drawing.Size(84, 22)
        Me.txtCodiceSIA.TabIndex = 715
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(463, 10)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(49, 13)
        Me.Label79.TabIndex = 714
        Me.Label79.Text = "IDBanca"
        Me.Label79.Visible = False
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(69, 27)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(110, 13)
        Me.Label78.TabIndex = 713
        Me.Label78.Text = "BANCA PREDEFINITA"
        '
        'txtBancaPredefinita
        '
        Me.txtBancaPredefinita.BackColor = System.Drawing.Color.White
        Me.txtBancaPredefinita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBancaPredefinita.Location = New System.Drawing.Point(67, 43)
        Me.txtBancaPredefinita.Name = "txtBancaPredefinita"
        Me.txtBancaPredefinita.Size = New System.Drawing.Size(409, 22)
        Me.txtBancaPredefinita.TabIndex = 712
        '
        'txtIDBanca
        '
        Me.txtIDBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDBanca.Location = New System.Drawing.Point(515, 6)
        Me.txtIDBanca.Name = "txtIDBanca"
        Me.txtIDBanca.Size = New System.Drawing.Size(46, 22)
        Me.txtIDBanca.TabIndex = 711
        Me.txtIDBanca.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(25, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 612
        Me.Label8.Text = "Nome:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(31, 83)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 13)
        Me.Label22.TabIndex = 609
        Me.Label22.Text = "IBAN:"
        '
        'txtBIC
        '
        Me.txtBIC.AcceptsReturn = True
        Me.txtBIC.AcceptsTab = True
        Me.txtBIC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBIC.Location = New System.Drawing.Point(310, 152)
        Me.txtBIC.Name = "txtBIC"
        Me.txtBIC.Size = New System.Drawing.Size(166, 22)
        Me.txtBIC.TabIndex = 604
        '
        'txtIBAN
        '
        Me.txtIBAN.AcceptsReturn = True
        Me.txtIBAN.AcceptsTab = True
        Me.txtIBAN.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBAN.Location = New System.Drawing.Point(67, 78)
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.Size = New System.Drawing.Size(409, 22)
        Me.txtIBAN.TabIndex = 603
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(247, 157)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(62, 13)
        Me.Label65.TabIndex = 611
        Me.Label65.Text = "BIC (Swift):"
        '
        'txtCIN
        '
        Me.txtCIN.AcceptsReturn = True
        Me.txtCIN.AcceptsTab = True
        Me.txtCIN.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCIN.Location = New System.Drawing.Point(67, 113)
        Me.txtCIN.MaxLength = 5
        Me.txtCIN.Name = "txtCIN"
        Me.txtCIN.Size = New System.Drawing.Size(63, 22)
        Me.txtCIN.TabIndex = 599
        '
        'txtCCNum
        '
        Me.txtCCNum.AcceptsReturn = True
        Me.txtCCNum.AcceptsTab = True
        Me.txtCCNum.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCNum.Location = New System.Drawing.Point(67, 152)
        Me.txtCCNum.Name = "txtCCNum"
        Me.txtCCNum.Size = New System.Drawing.Size(173, 22)
        Me.txtCCNum.TabIndex = 602
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(19, 157)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 13)
        Me.Label21.TabIndex = 608
        Me.Label21.Text = "C/C Nr.:"
        '
        'txtCAB
        '
        Me.txtCAB.AcceptsReturn = True
        Me.txtCAB.AcceptsTab = True
        Me.txtCAB.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAB.Location = New System.Drawing.Point(297, 113)
        Me.txtCAB.MaxLength = 5
        Me.txtCAB.Name = "txtCAB"
        Me.txtCAB.Size = New System.Drawing.Size(63, 22)
        Me.txtCAB.TabIndex = 601
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(148, 118)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 13)
        Me.Label19.TabIndex = 606
        Me.Label19.Text = "ABI:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(262, 118)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 13)
        Me.Label20.TabIndex = 607
        Me.Label20.Text = "CAB:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(37, 118)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(28, 13)
        Me.Label18.TabIndex = 605
        Me.Label18.Text = "CIN:"
        '
        'txtABI
        '
        Me.txtABI.AcceptsReturn = True
        Me.txtABI.AcceptsTab = True
        Me.txtABI.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtABI.Location = New System.Drawing.Point(179, 113)
        Me.txtABI.MaxLength = 5
        Me.txtABI.Name = "txtABI"
        Me.txtABI.Size = New System.Drawing.Size(63, 22)
        Me.txtABI.TabIndex = 600
        '
        'btnBanca
        '
        Me.btnBanca.BackColor = System.Drawing.Color.GhostWhite
        Me.btnBanca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBanca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBanca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBanca.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnBanca.Location = New System.Drawing.Point(482, 39)
        Me.btnBanca.Name = "btnBanca"
        Me.btnBanca.Size = New System.Drawing.Size(30, 30)
        Me.btnBanca.TabIndex = 598
        Me.btnBanca.UseVisualStyleBackColor = False
        '
        'TabDestMerce
        '
        Me.TabDestMerce.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabDestMerce.Controls.Add(Me.txtIDDestPredef)
        Me.TabDestMerce.Controls.Add(Me.txtDest_Stato)
        Me.TabDestMerce.Controls.Add(Me.Label76)
        Me.TabDestMerce.Controls.Add(Me.Label77)
        Me.TabDestMerce.Controls.Add(Me.btnAltreDestinazioni)
        Me.TabDestMerce.Controls.Add(Me.cmbTipoDestinazione)
        Me.TabDestMerce.Controls.Add(Me.Label50)
        Me.TabDestMerce.Controls.Add(Me.txtDest_Tel2)
        Me.TabDestMerce.Controls.Add(Me.Label70)
        Me.TabDestMerce.Controls.Add(Me.txtDest_Fax)
        Me.TabDestMerce.Controls.Add(Me.Label73)
        Me.TabDestMerce.Controls.Add(Me.txtDest_Tel1)
        Me.TabDestMerce.Controls.Add(Me.txtDest_Città)
        Me.TabDestMerce.Controls.Add(Me.Label47)
        Me.TabDestMerce.Controls.Add(Me.Label48)
        Me.TabDestMerce.Controls.Add(Me.txtDest_Prov)
        Me.TabDestMerce.Controls.Add(Me.txtDest_CAP)
        Me.TabDestMerce.Controls.Add(Me.Label49)
        Me.TabDestMerce.Controls.Add(Me.Label36)
        Me.TabDestMerce.Controls.Add(Me.txtDest_Denominazione)
        Me.TabDestMerce.Controls.Add(Me.Label46)
        Me.TabDestMerce.Controls.Add(Me.txtDest_Indirizzo)
        Me.TabDestMerce.Controls.Add(Me.btnDest_Stato)
        Me.TabDestMerce.Controls.Add(Me.btnTipoDest)
        Me.TabDestMerce.Controls.Add(Me.btnDest_Comuni)
        Me.TabDestMerce.Location = New System.Drawing.Point(4, 22)
        Me.TabDestMerce.Name = "TabDestMerce"
        Me.TabDestMerce.Size = New System.Drawing.Size(573, 226)
        Me.TabDestMerce.TabIndex = 3
        Me.TabDestMerce.Text = "Destinazione merce"
        '
        'txtIDDestPredef
        '
        Me.txtIDDestPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDDestPredef.Location = New System.Drawing.Point(505, 170)
        Me.txtIDDestPredef.Name = "txtIDDestPredef"
        Me.txtIDDestPredef.Size = New System.Drawing.Size(46, 22)
        Me.txtIDDestPredef.TabIndex = 710
        Me.txtIDDestPredef.Visible = False
        '
        'txtDest_Stato
        '
        Me.txtDest_Stato.AcceptsReturn = True
        Me.txtDest_Stato.AcceptsTab = True
        Me.txtDest_Stato.BackColor = System.Drawing.SystemColors.Window
        Me.txtDest_Stato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDest_Stato.Location = New System.Drawing.Point(106, 170)
        Me.txtDest_Stato.Name = "txtDest_Stato"
        Me.txtDest_Stato.Size = New System.Drawing.Size(341, 22)
        Me.txtDest_Stato.TabIndex = 705
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(1, 51)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(102, 13)
        Me.Label76.TabIndex = 704
        Me.Label76.Text = "Tipo Destinazione:"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(15, 174)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(89, 13)
        Me.Label77.TabIndex = 709
        Me.Label77.Text = "Nazione / Stato:"
        '
        'btnAltreDestinazioni
        '
        Me.btnAltreDestinazioni.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAltreDestinazioni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAltreDestinazioni.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAltreDestinazioni.ForeColor = System.Drawing.Color.Green
        Me.btnAltreDestinazioni.Location = New System.Drawing.Point(433, 10)
        Me.btnAltreDestinazioni.Name = "btnAltreDestinazioni"
        Me.btnAltreDestinazioni.Size = New System.Drawing.Size(110, 37)
        Me.btnAltreDestinazioni.TabIndex = 686
        Me.btnAltreDestinazioni.Text = "Altre Destinazioni"
        Me.btnAltreDestinazioni.UseVisualStyleBackColor = False
        '
        'cmbTipoDestinazione
        '
        Me.cmbTipoDestinazione.DisplayMember = "TipoDestinazione"
        Me.cmbTipoDestinazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoDestinazione.FormattingEnabled = True
        Me.cmbTipoDestinazione.Location = New System.Drawing.Point(106, 49)
        Me.cmbTipoDestinazione.Name = "cmbTipoDestinazione"
        Me.cmbTipoDestinazione.Size = New System.Drawing.Size(282, 21)
        Me.cmbTipoDestinazione.TabIndex = 706
        Me.cmbTipoDestinazione.ValueMember = "IDTipoDestinazione"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(403, 145)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(27, 13)
        Me.Label50.TabIndex = 703
        Me.Label50.Text = "Fax:"
        '
        'txtDest_Tel2
        '
        Me.txtDest_Tel2.AcceptsReturn = True
        Me.txtDest_Tel2.AcceptsTab = True
        Me.txtDest_Tel2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDest_Tel2.Location = New System.Drawing.Point(274, 141)
        Me.txtDest_Tel2.Name = "txtDest_Tel2"
        Me.txtDest_Tel2.Size = New System.Drawing.Size(117, 22)
        Me.txtDest_Tel2.TabIndex = 699
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(233, 145)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(35, 13)
        Me.Label70.TabIndex = 702
        Me.Label70.Text = "Tel. 2:"
        '
        'txtDest_Fax
        '
        Me.txtDest_Fax.AcceptsReturn = True
        Me.txtDest_Fax.AcceptsTab = True
        Me.txtDest_Fax.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDest_Fax.Location = New System.Drawing.Point(434, 141)
        Me.txtDest_Fax.Name = "txtDest_Fax"
        Me.txtDest_Fax.Size = New System.Drawing.Size(117, 22)
        Me.txtDest_Fax.TabIndex = 700
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(49, 145)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(54, 13)
        Me.Label73.TabIndex = 701
        Me.Label73.Text = "Telefono:"
        '
        'txtDest_Tel1
        '
        Me.txtDest_Tel1.AcceptsReturn = True
        Me.txtDest_Tel1.AcceptsTab = True
        Me.txtDest_Tel1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDest_Tel1.Location = New System.Drawing.Point(106, 141)
        Me.txtDest_Tel1.Name = "txtDest_Tel1"
        Me.txtDest_Tel1.Size = New System.Drawing.Size(117, 22)
        Me.txtDest_Tel1.TabIndex = 698
        '
        'txtDest_Città
        '
        Me.txtDest_Città.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDest_Città.Location = New System.Drawing.Point(208, 111)
        Me.txtDest_Città.Name = "txtDest_Città"
        Me.txtDest_Città.Size = New System.Drawing.Size(239, 22)
        Me.txtDest_Città.TabIndex = 691
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(74, 116)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(30, 13)
        Me.Label47.TabIndex = 696
        Me.Label47.Text = "CAP:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(484, 116)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(20, 13)
        Me.Label48.TabIndex = 695
        Me.Label48.Text = "Pr:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtDest_Prov
        '
        Me.txtDest_Prov.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDest_Prov.Location = New System.Drawing.Point(505, 111)
        Me.txtDest_Prov.Name = "txtDest_Prov"
        Me.txtDest_Prov.Size = New System.Drawing.Size(46, 22)
        Me.txtDest_Prov.TabIndex = 692
        '
        'txtDest_CAP
        '
        Me.txtDest_CAP.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDest_CAP.Location = New System.Drawing.Point(106, 111)
        Me.txtDest_CAP.Name = "txtDest_CAP"
        Me.txtDest_CAP.Size = New System.Drawing.Size(58, 22)
        Me.txtDest_CAP.TabIndex = 693
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(170, 116)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(34, 13)
        Me.Label49.TabIndex = 694
        Me.Label49.Text = "Città:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(13, 21)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(91, 13)
        Me.Label36.TabIndex = 428
        Me.Label36.Text = "Denominazione:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtDest_Denominazione
        '
        Me.txtDest_Denominazione.BackColor = System.Drawing.Color.White
        Me.txtDest_Denominazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDest_Denominazione.Location = New System.Drawing.Point(106, 19)
        Me.txtDest_Denominazione.Name = "txtDest_Denominazione"
        Me.txtDest_Denominazione.Size = New System.Drawing.Size(321, 22)
        Me.txtDest_Denominazione.TabIndex = 0
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(50, 89)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(54, 13)
        Me.Label46.TabIndex = 5
        Me.Label46.Text = "Indirizzo:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtDest_Indirizzo
        '
        Me.txtDest_Indirizzo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDest_Indirizzo.Location = New System.Drawing.Point(106, 81)
        Me.txtDest_Indirizzo.MaxLength = 100
        Me.txtDest_Indirizzo.Name = "txtDest_Indirizzo"
        Me.txtDest_Indirizzo.Size = New System.Drawing.Size(445, 22)
        Me.txtDest_Indirizzo.TabIndex = 1
        '
        'btnDest_Stato
        '
        Me.btnDest_Stato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDest_Stato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDest_Stato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDest_Stato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDest_Stato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDest_Stato.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnDest_Stato.Location = New System.Drawing.Point(450, 166)
        Me.btnDest_Stato.Name = "btnDest_Stato"
        Me.btnDest_Stato.Size = New System.Drawing.Size(30, 30)
        Me.btnDest_Stato.TabIndex = 708
        Me.btnDest_Stato.UseVisualStyleBackColor = False
        '
        'btnTipoDest
        '
        Me.btnTipoDest.BackColor = System.Drawing.Color.GhostWhite
        Me.btnTipoDest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTipoDest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTipoDest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTipoDest.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTipoDest.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnTipoDest.Location = New System.Drawing.Point(394, 44)
        Me.btnTipoDest.Name = "btnTipoDest"
        Me.btnTipoDest.Size = New System.Drawing.Size(30, 30)
        Me.btnTipoDest.TabIndex = 707
        Me.btnTipoDest.UseVisualStyleBackColor = False
        '
        'btnDest_Comuni
        '
        Me.btnDest_Comuni.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDest_Comuni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDest_Comuni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDest_Comuni.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDest_Comuni.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDest_Comuni.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnDest_Comuni.Location = New System.Drawing.Point(451, 107)
        Me.btnDest_Comuni.Name = "btnDest_Comuni"
        Me.btnDest_Comuni.Size = New System.Drawing.Size(30, 30)
        Me.btnDest_Comuni.TabIndex = 697
        Me.btnDest_Comuni.TabStop = False
        Me.btnDest_Comuni.UseVisualStyleBackColor = False
        '
        'TabDatiPersonali
        '
        Me.TabDatiPersonali.BackColor = System.Drawing.Color.GhostWhite
        Me.TabDatiPersonali.Controls.Add(Me.GroupBox1)
        Me.TabDatiPersonali.Location = New System.Drawing.Point(4, 22)
        Me.TabDatiPersonali.Name = "TabDatiPersonali"
        Me.TabDatiPersonali.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDatiPersonali.Size = New System.Drawing.Size(573, 226)
        Me.TabDatiPersonali.TabIndex = 4
        Me.TabDatiPersonali.Text = "Dati Personali"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.txtLuogoDiNascita)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDocIdentità)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.txtNDocIdentità)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(549, 194)
        Me.GroupBox1.TabIndex = 768
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Info Documento di identità"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(11, 126)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(95, 13)
        Me.Label24.TabIndex = 782
        Me.Label24.Text = "Luogo di nascita:"
        '
        'txtLuogoDiNascita
        '
        Me.txtLuogoDiNascita.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLuogoDiNascita.Location = New System.Drawing.Point(109, 121)
        Me.txtLuogoDiNascita.Name = "txtLuogoDiNascita"
        Me.txtLuogoDiNascita.Size = New System.Drawing.Size(410, 22)
        Me.txtLuogoDiNascita.TabIndex = 781
        '
        'cmbTipoDocIdentità
        '
        Me.cmbTipoDocIdentità.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbTipoDocIdentità.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipoDocIdentità.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoDocIdentità.FormattingEnabled = True
        Me.cmbTipoDocIdentità.Items.AddRange(New Object() {"Carta Identità", "Patente di guida", "Passaporto", "Patente nautica italiana", "Libretto di pensione", "Licenza di porto di armi"})
        Me.cmbTipoDocIdentità.Location = New System.Drawing.Point(109, 34)
        Me.cmbTipoDocIdentità.Name = "cmbTipoDocIdentità"
        Me.cmbTipoDocIdentità.Size = New System.Drawing.Size(410, 21)
        Me.cmbTipoDocIdentità.TabIndex = 1
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(46, 82)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(60, 13)
        Me.Label42.TabIndex = 780
        Me.Label42.Text = "Num.Doc.:"
        '
        'txtNDocIdentità
        '
        Me.txtNDocIdentità.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNDocIdentità.Location = New System.Drawing.Point(109, 77)
        Me.txtNDocIdentità.Name = "txtNDocIdentità"
        Me.txtNDocIdentità.Size = New System.Drawing.Size(410, 22)
        Me.txtNDocIdentità.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(73, 38)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 13)
        Me.Label25.TabIndex = 778
        Me.Label25.Text = "Tipo:"
        '
        'TabAltreInformazioni
        '
        Me.TabAltreInformazioni.BackColor = System.Drawing.Color.GhostWhite
        Me.TabAltreInformazioni.Controls.Add(Me.EscludiDaPartitario)
        Me.TabAltreInformazioni.Controls.Add(Me.opzDataProduzLotto)
        Me.TabAltreInformazioni.Controls.Add(Me.GroupBox16)
        Me.TabAltreInformazioni.Controls.Add(Me.grpCentroDiCostoAssociato)
        Me.TabAltreInformazioni.Location = New System.Drawing.Point(4, 22)
        Me.TabAltreInformazioni.Name = "TabAltreInformazioni"
        Me.TabAltreInformazioni.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAltreInformazioni.Size = New System.Drawing.Size(573, 226)
        Me.TabAltreInformazioni.TabIndex = 2
        Me.TabAltreInformazioni.Text = "Altre Informazioni"
        '
        'EscludiDaPartitario
        '
        Me.EscludiDaPartitario.AutoSize = True
        Me.EscludiDaPartitario.BackColor = System.Drawing.Color.Transparent
        Me.EscludiDaPartitario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EscludiDaPartitario.Location = New System.Drawing.Point(49, 200)
        Me.EscludiDaPartitario.Name = "EscludiDaPartitario"
        Me.EscludiDaPartitario.Size = New System.Drawing.Size(232, 17)
        Me.EscludiDaPartitario.TabIndex = 773
        Me.EscludiDaPartitario.Text = " Escludi nominativo da calcolo partitario"
        Me.EscludiDaPartitario.UseVisualStyleBackColor = False
        Me.EscludiDaPartitario.Visible = False
        '
        'opzDataProduzLotto
        '
        Me.opzDataProduzLotto.AutoSize = True
        Me.opzDataProduzLotto.BackColor = System.Drawing.Color.Transparent
        Me.opzDataProduzLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDataProduzLotto.Location = New System.Drawing.Point(49, 179)
        Me.opzDataProduzLotto.Name = "opzDataProduzLotto"
        Me.opzDataProduzLotto.Size = New System.Drawing.Size(477, 17)
        Me.opzDataProduzLotto.TabIndex = 718
        Me.opzDataProduzLotto.Text = "Stampa nei Documenti Data Produzione Lotto: Imposta uguale alla Data del Documento" &
    ""
        Me.opzDataProduzLotto.UseVisualStyleBackColor = False
        Me.opzDataProduzLotto.Visible = False
        '
        'GroupBox16
        '
        Me.GroupBox16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox16.Controls.Add(Me.txtNoteGeneriche)
        Me.GroupBox16.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox16.Location = New System.Drawing.Point(12, 76)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(549, 100)
        Me.GroupBox16.TabIndex = 767
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Note"
        '
        'txtNoteGeneriche
        '
        Me.txtNoteGeneriche.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoteGeneriche.Location = New System.Drawing.Point(52, 15)
        Me.txtNoteGeneriche.Multiline = True
        Me.txtNoteGeneriche.Name = "txtNoteGeneriche"
        Me.txtNoteGeneriche.Size = New System.Drawing.Size(470, 78)
        Me.txtNoteGeneriche.TabIndex = 771
        '
        'grpCentroDiCostoAssociato
        '
        Me.grpCentroDiCostoAssociato.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grpCentroDiCostoAssociato.Controls.Add(Me.txtDescrizioneCentrDICosto)
        Me.grpCentroDiCostoAssociato.Controls.Add(Me.Label74)
        Me.grpCentroDiCostoAssociato.Controls.Add(Me.lblCentriDiCosto)
        Me.grpCentroDiCostoAssociato.Controls.Add(Me.btnCentriDiCosto)
        Me.grpCentroDiCostoAssociato.Controls.Add(Me.txtCodiceCentroDiCOsto)
        Me.grpCentroDiCostoAssociato.Controls.Add(Me.lnkcancellaCentriCosto)
        Me.grpCentroDiCostoAssociato.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCentroDiCostoAssociato.Location = New System.Drawing.Point(12, 10)
        Me.grpCentroDiCostoAssociato.Name = "grpCentroDiCostoAssociato"
        Me.grpCentroDiCostoAssociato.Size = New System.Drawing.Size(549, 63)
        Me.grpCentroDiCostoAssociato.TabIndex = 766
        Me.grpCentroDiCostoAssociato.TabStop = False
        Me.grpCentroDiCostoAssociato.Text = "Centro di Costo"
        '
        'txtDescrizioneCentrDICosto
        '
        Me.txtDescrizioneCentrDICosto.AcceptsReturn = True
        Me.txtDescrizioneCentrDICosto.AcceptsTab = True
        Me.txtDescrizioneCentrDICosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizioneCentrDICosto.Location = New System.Drawing.Point(232, 33)
        Me.txtDescrizioneCentrDICosto.Name = "txtDescrizioneCentrDICosto"
        Me.txtDescrizioneCentrDICosto.ReadOnly = True
        Me.txtDescrizioneCentrDICosto.Size = New System.Drawing.Size(253, 22)
        Me.txtDescrizioneCentrDICosto.TabIndex = 612
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Location = New System.Drawing.Point(164, 38)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(66, 13)
        Me.Label74.TabIndex = 613
        Me.Label74.Text = "Descrizione"
        '
        'lblCentriDiCosto
        '
        Me.lblCentriDiCosto.AutoSize = True
        Me.lblCentriDiCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCentriDiCosto.ForeColor = System.Drawing.Color.Black
        Me.lblCentriDiCosto.Location = New System.Drawing.Point(6, 38)
        Me.lblCentriDiCosto.Name = "lblCentriDiCosto"
        Me.lblCentriDiCosto.Size = New System.Drawing.Size(42, 13)
        Me.lblCentriDiCosto.TabIndex = 608
        Me.lblCentriDiCosto.Text = "Codice"
        '
        'btnCentriDiCosto
        '
        Me.btnCentriDiCosto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCentriDiCosto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCentriDiCosto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCentriDiCosto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCentriDiCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCentriDiCosto.ForeColor = System.Drawing.Color.Black
        Me.btnCentriDiCosto.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnCentriDiCosto.Location = New System.Drawing.Point(490, 29)
        Me.btnCentriDiCosto.Name = "btnCentriDiCosto"
        Me.btnCentriDiCosto.Size = New System.Drawing.Size(30, 30)
        Me.btnCentriDiCosto.TabIndex = 609
        Me.btnCentriDiCosto.TabStop = False
        Me.btnCentriDiCosto.UseVisualStyleBackColor = False
        '
        'txtCodiceCentroDiCOsto
        '
        Me.txtCodiceCentroDiCOsto.AcceptsReturn = True
        Me.txtCodiceCentroDiCOsto.AcceptsTab = True
        Me.txtCodiceCentroDiCOsto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceCentroDiCOsto.Location = New System.Drawing.Point(52, 33)
        Me.txtCodiceCentroDiCOsto.Name = "txtCodiceCentroDiCOsto"
        Me.txtCodiceCentroDiCOsto.ReadOnly = True
        Me.txtCodiceCentroDiCOsto.Size = New System.Drawing.Size(108, 22)
        Me.txtCodiceCentroDiCOsto.TabIndex = 611
        '
        'lnkcancellaCentriCosto
        '
        Me.lnkcancellaCentriCosto.AutoSize = True
        Me.lnkcancellaCentriCosto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkcancellaCentriCosto.LinkColor = System.Drawing.Color.Blue
        Me.lnkcancellaCentriCosto.Location = New System.Drawing.Point(437, 16)
        Me.lnkcancellaCentriCosto.Name = "lnkcancellaCentriCosto"
        Me.lnkcancellaCentriCosto.Size = New System.Drawing.Size(50, 13)
        Me.lnkcancellaCentriCosto.TabIndex = 610
        Me.lnkcancellaCentriCosto.TabStop = True
        Me.lnkcancellaCentriCosto.Text = "Cancella"
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox11.Controls.Add(Me.txtSitoWebCL)
    End Sub

End Class
