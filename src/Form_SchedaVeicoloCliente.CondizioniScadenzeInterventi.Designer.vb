Partial Class Form_SchedaVeicoloCliente
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata tramite Progettazione Windows Form.  
    'Non modificarla tramite l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btn_LatoGuida_4.TabIndex = 49
        Me.btn_LatoGuida_4.Text = "4"
        Me.btn_LatoGuida_4.UseVisualStyleBackColor = False
        Me.btn_LatoGuida_3.BackColor = System.Drawing.Color.Yellow
        Me.btn_LatoGuida_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LatoGuida_3.Location = New System.Drawing.Point(262, 298)
        Me.btn_LatoGuida_3.Name = "btn_LatoGuida_3"
        Me.btn_LatoGuida_3.Size = New System.Drawing.Size(20, 20)
        Me.btn_LatoGuida_3.TabIndex = 48
        Me.btn_LatoGuida_3.Text = "3"
        Me.btn_LatoGuida_3.UseVisualStyleBackColor = False
        Me.btn_LatoGuida_2.BackColor = System.Drawing.Color.Yellow
        Me.btn_LatoGuida_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LatoGuida_2.Location = New System.Drawing.Point(156, 298)
        Me.btn_LatoGuida_2.Name = "btn_LatoGuida_2"
        Me.btn_LatoGuida_2.Size = New System.Drawing.Size(20, 20)
        Me.btn_LatoGuida_2.TabIndex = 47
        Me.btn_LatoGuida_2.Text = "2"
        Me.btn_LatoGuida_2.UseVisualStyleBackColor = False
        Me.btn5_Indietro_sx.BackColor = System.Drawing.Color.Yellow
        Me.btn5_Indietro_sx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn5_Indietro_sx.Location = New System.Drawing.Point(490, 88)
        Me.btn5_Indietro_sx.Name = "btn5_Indietro_sx"
        Me.btn5_Indietro_sx.Size = New System.Drawing.Size(20, 20)
        Me.btn5_Indietro_sx.TabIndex = 46
        Me.btn5_Indietro_sx.Text = "5"
        Me.btn5_Indietro_sx.UseVisualStyleBackColor = False
        Me.btn5_Indietro_dx.BackColor = System.Drawing.Color.Yellow
        Me.btn5_Indietro_dx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn5_Indietro_dx.Location = New System.Drawing.Point(629, 88)
        Me.btn5_Indietro_dx.Name = "btn5_Indietro_dx"
        Me.btn5_Indietro_dx.Size = New System.Drawing.Size(20, 20)
        Me.btn5_Indietro_dx.TabIndex = 45
        Me.btn5_Indietro_dx.Text = "5"
        Me.btn5_Indietro_dx.UseVisualStyleBackColor = False
        Me.btn4_Indietro.BackColor = System.Drawing.Color.Yellow
        Me.btn4_Indietro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn4_Indietro.Location = New System.Drawing.Point(556, 143)
        Me.btn4_Indietro.Name = "btn4_Indietro"
        Me.btn4_Indietro.Size = New System.Drawing.Size(20, 20)
        Me.btn4_Indietro.TabIndex = 44
        Me.btn4_Indietro.Text = "4"
        Me.btn4_Indietro.UseVisualStyleBackColor = False
        Me.btn3_Indietro.BackColor = System.Drawing.Color.Yellow
        Me.btn3_Indietro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn3_Indietro.Location = New System.Drawing.Point(556, 115)
        Me.btn3_Indietro.Name = "btn3_Indietro"
        Me.btn3_Indietro.Size = New System.Drawing.Size(20, 20)
        Me.btn3_Indietro.TabIndex = 43
        Me.btn3_Indietro.Text = "3"
        Me.btn3_Indietro.UseVisualStyleBackColor = False
        Me.btn2_Indietro.BackColor = System.Drawing.Color.Yellow
        Me.btn2_Indietro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn2_Indietro.Location = New System.Drawing.Point(556, 74)
        Me.btn2_Indietro.Name = "btn2_Indietro"
        Me.btn2_Indietro.Size = New System.Drawing.Size(20, 20)
        Me.btn2_Indietro.TabIndex = 42
        Me.btn2_Indietro.Text = "2"
        Me.btn2_Indietro.UseVisualStyleBackColor = False
        Me.btn_LatoGuida_1.BackColor = System.Drawing.Color.Yellow
        Me.btn_LatoGuida_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_LatoGuida_1.Location = New System.Drawing.Point(48, 298)
        Me.btn_LatoGuida_1.Name = "btn_LatoGuida_1"
        Me.btn_LatoGuida_1.Size = New System.Drawing.Size(20, 20)
        Me.btn_LatoGuida_1.TabIndex = 41
        Me.btn_LatoGuida_1.Text = "1"
        Me.btn_LatoGuida_1.UseVisualStyleBackColor = False
        Me.btn1_Indietro.BackColor = System.Drawing.Color.Yellow
        Me.btn1_Indietro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn1_Indietro.Location = New System.Drawing.Point(556, 41)
        Me.btn1_Indietro.Name = "btn1_Indietro"
        Me.btn1_Indietro.Size = New System.Drawing.Size(20, 20)
        Me.btn1_Indietro.TabIndex = 40
        Me.btn1_Indietro.Text = "1"
        Me.btn1_Indietro.UseVisualStyleBackColor = False
        Me.btn5_Avanti_Dx.BackColor = System.Drawing.Color.Yellow
        Me.btn5_Avanti_Dx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn5_Avanti_Dx.Location = New System.Drawing.Point(48, 104)
        Me.btn5_Avanti_Dx.Name = "btn5_Avanti_Dx"
        Me.btn5_Avanti_Dx.Size = New System.Drawing.Size(20, 20)
        Me.btn5_Avanti_Dx.TabIndex = 39
        Me.btn5_Avanti_Dx.Text = "5"
        Me.btn5_Avanti_Dx.UseVisualStyleBackColor = False
        Me.btn5_Avanti_Sx.BackColor = System.Drawing.Color.Yellow
        Me.btn5_Avanti_Sx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn5_Avanti_Sx.Location = New System.Drawing.Point(166, 104)
        Me.btn5_Avanti_Sx.Name = "btn5_Avanti_Sx"
        Me.btn5_Avanti_Sx.Size = New System.Drawing.Size(20, 20)
        Me.btn5_Avanti_Sx.TabIndex = 38
        Me.btn5_Avanti_Sx.Text = "5"
        Me.btn5_Avanti_Sx.UseVisualStyleBackColor = False
        Me.btn4_Avanti.BackColor = System.Drawing.Color.Yellow
        Me.btn4_Avanti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn4_Avanti.Location = New System.Drawing.Point(101, 133)
        Me.btn4_Avanti.Name = "btn4_Avanti"
        Me.btn4_Avanti.Size = New System.Drawing.Size(20, 20)
        Me.btn4_Avanti.TabIndex = 37
        Me.btn4_Avanti.Text = "4"
        Me.btn4_Avanti.UseVisualStyleBackColor = False
        Me.btn3_Avanti.BackColor = System.Drawing.Color.Yellow
        Me.btn3_Avanti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn3_Avanti.Location = New System.Drawing.Point(101, 104)
        Me.btn3_Avanti.Name = "btn3_Avanti"
        Me.btn3_Avanti.Size = New System.Drawing.Size(20, 20)
        Me.btn3_Avanti.TabIndex = 36
        Me.btn3_Avanti.Text = "3"
        Me.btn3_Avanti.UseVisualStyleBackColor = False
        Me.btn2_Avanti.BackColor = System.Drawing.Color.Yellow
        Me.btn2_Avanti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn2_Avanti.Location = New System.Drawing.Point(101, 78)
        Me.btn2_Avanti.Name = "btn2_Avanti"
        Me.btn2_Avanti.Size = New System.Drawing.Size(20, 20)
        Me.btn2_Avanti.TabIndex = 35
        Me.btn2_Avanti.Text = "2"
        Me.btn2_Avanti.UseVisualStyleBackColor = False
        Me.btn1_Avanti.BackColor = System.Drawing.Color.Yellow
        Me.btn1_Avanti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn1_Avanti.Location = New System.Drawing.Point(101, 48)
        Me.btn1_Avanti.Name = "btn1_Avanti"
        Me.btn1_Avanti.Size = New System.Drawing.Size(20, 20)
        Me.btn1_Avanti.TabIndex = 34
        Me.btn1_Avanti.Text = "1"
        Me.btn1_Avanti.UseVisualStyleBackColor = False
        Me.Panel10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label46)
        Me.Panel10.Controls.Add(Me.txtIndietro_5)
        Me.Panel10.Controls.Add(Me.Label47)
        Me.Panel10.Controls.Add(Me.txtIndietro_4)
        Me.Panel10.Controls.Add(Me.Label48)
        Me.Panel10.Controls.Add(Me.txtIndietro_3)
        Me.Panel10.Controls.Add(Me.Label49)
        Me.Panel10.Controls.Add(Me.txtIndietro_2)
        Me.Panel10.Controls.Add(Me.Label50)
        Me.Panel10.Controls.Add(Me.txtIndietro_1)
        Me.Panel10.Location = New System.Drawing.Point(675, 6)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(231, 202)
        Me.Panel10.TabIndex = 32
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(3, 165)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(13, 13)
        Me.Label46.TabIndex = 13
        Me.Label46.Text = "5"
        '
        'txtIndietro_5
        '
        Me.txtIndietro_5.Location = New System.Drawing.Point(22, 165)
        Me.txtIndietro_5.Multiline = True
        Me.txtIndietro_5.Name = "txtIndietro_5"
        Me.txtIndietro_5.Size = New System.Drawing.Size(200, 32)
        Me.txtIndietro_5.TabIndex = 12
        Me.txtIndietro_5.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(3, 125)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(13, 13)
        Me.Label47.TabIndex = 11
        Me.Label47.Text = "4"
        '
        'txtIndietro_4
        '
        Me.txtIndietro_4.Location = New System.Drawing.Point(22, 125)
        Me.txtIndietro_4.Multiline = True
        Me.txtIndietro_4.Name = "txtIndietro_4"
        Me.txtIndietro_4.Size = New System.Drawing.Size(200, 32)
        Me.txtIndietro_4.TabIndex = 10
        Me.txtIndietro_4.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(3, 85)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(13, 13)
        Me.Label48.TabIndex = 9
        Me.Label48.Text = "3"
        '
        'txtIndietro_3
        '
        Me.txtIndietro_3.Location = New System.Drawing.Point(22, 85)
        Me.txtIndietro_3.Multiline = True
        Me.txtIndietro_3.Name = "txtIndietro_3"
        Me.txtIndietro_3.Size = New System.Drawing.Size(200, 32)
        Me.txtIndietro_3.TabIndex = 8
        Me.txtIndietro_3.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(3, 45)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(13, 13)
        Me.Label49.TabIndex = 7
        Me.Label49.Text = "2"
        '
        'txtIndietro_2
        '
        Me.txtIndietro_2.Location = New System.Drawing.Point(22, 45)
        Me.txtIndietro_2.Multiline = True
        Me.txtIndietro_2.Name = "txtIndietro_2"
        Me.txtIndietro_2.Size = New System.Drawing.Size(200, 32)
        Me.txtIndietro_2.TabIndex = 6
        Me.txtIndietro_2.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(3, 5)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(13, 13)
        Me.Label50.TabIndex = 5
        Me.Label50.Text = "1"
        '
        'txtIndietro_1
        '
        Me.txtIndietro_1.Location = New System.Drawing.Point(22, 5)
        Me.txtIndietro_1.Multiline = True
        Me.txtIndietro_1.Name = "txtIndietro_1"
        Me.txtIndietro_1.Size = New System.Drawing.Size(200, 32)
        Me.txtIndietro_1.TabIndex = 4
        Me.txtIndietro_1.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label28)
        Me.Panel9.Controls.Add(Me.txtAvanti_5)
        Me.Panel9.Controls.Add(Me.Label41)
        Me.Panel9.Controls.Add(Me.txtAvanti_4)
        Me.Panel9.Controls.Add(Me.Label42)
        Me.Panel9.Controls.Add(Me.txtAvanti_3)
        Me.Panel9.Controls.Add(Me.Label43)
        Me.Panel9.Controls.Add(Me.txtAvanti_2)
        Me.Panel9.Controls.Add(Me.Label45)
        Me.Panel9.Controls.Add(Me.txtAvanti_1)
        Me.Panel9.Location = New System.Drawing.Point(222, 6)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(231, 202)
        Me.Panel9.TabIndex = 30
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(3, 165)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(13, 13)
        Me.Label28.TabIndex = 13
        Me.Label28.Text = "5"
        '
        'txtAvanti_5
        '
        Me.txtAvanti_5.Location = New System.Drawing.Point(22, 165)
        Me.txtAvanti_5.Multiline = True
        Me.txtAvanti_5.Name = "txtAvanti_5"
        Me.txtAvanti_5.Size = New System.Drawing.Size(200, 32)
        Me.txtAvanti_5.TabIndex = 12
        Me.txtAvanti_5.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(3, 125)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(13, 13)
        Me.Label41.TabIndex = 11
        Me.Label41.Text = "4"
        '
        'txtAvanti_4
        '
        Me.txtAvanti_4.Location = New System.Drawing.Point(22, 125)
        Me.txtAvanti_4.Multiline = True
        Me.txtAvanti_4.Name = "txtAvanti_4"
        Me.txtAvanti_4.Size = New System.Drawing.Size(200, 32)
        Me.txtAvanti_4.TabIndex = 10
        Me.txtAvanti_4.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(3, 85)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(13, 13)
        Me.Label42.TabIndex = 9
        Me.Label42.Text = "3"
        '
        'txtAvanti_3
        '
        Me.txtAvanti_3.Location = New System.Drawing.Point(22, 85)
        Me.txtAvanti_3.Multiline = True
        Me.txtAvanti_3.Name = "txtAvanti_3"
        Me.txtAvanti_3.Size = New System.Drawing.Size(200, 32)
        Me.txtAvanti_3.TabIndex = 8
        Me.txtAvanti_3.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(3, 45)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(13, 13)
        Me.Label43.TabIndex = 7
        Me.Label43.Text = "2"
        '
        'txtAvanti_2
        '
        Me.txtAvanti_2.Location = New System.Drawing.Point(22, 45)
        Me.txtAvanti_2.Multiline = True
        Me.txtAvanti_2.Name = "txtAvanti_2"
        Me.txtAvanti_2.Size = New System.Drawing.Size(200, 32)
        Me.txtAvanti_2.TabIndex = 6
        Me.txtAvanti_2.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(3, 5)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(13, 13)
        Me.Label45.TabIndex = 5
        Me.Label45.Text = "1"
        '
        'txtAvanti_1
        '
        Me.txtAvanti_1.Location = New System.Drawing.Point(22, 5)
        Me.txtAvanti_1.Multiline = True
        Me.txtAvanti_1.Name = "txtAvanti_1"
        Me.txtAvanti_1.Size = New System.Drawing.Size(200, 32)
        Me.txtAvanti_1.TabIndex = 4
        Me.txtAvanti_1.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label51)
        Me.Panel8.Controls.Add(Me.txtLatoPasseggero_6)
        Me.Panel8.Controls.Add(Me.Label29)
        Me.Panel8.Controls.Add(Me.txtLatoPasseggero_5)
        Me.Panel8.Controls.Add(Me.Label30)
        Me.Panel8.Controls.Add(Me.txtLatoPasseggero_4)
        Me.Panel8.Controls.Add(Me.Label38)
        Me.Panel8.Controls.Add(Me.txtLatoPasseggero_3)
        Me.Panel8.Controls.Add(Me.Label39)
        Me.Panel8.Controls.Add(Me.txtLatoPasseggero_2)
        Me.Panel8.Controls.Add(Me.Label40)
        Me.Panel8.Controls.Add(Me.txtLatoPasseggero_1)
        Me.Panel8.Location = New System.Drawing.Point(456, 400)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(450, 131)
        Me.Panel8.TabIndex = 29
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(226, 91)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(13, 13)
        Me.Label51.TabIndex = 15
        Me.Label51.Text = "6"
        '
        'txtLatoPasseggero_6
        '
        Me.txtLatoPasseggero_6.Location = New System.Drawing.Point(245, 91)
        Me.txtLatoPasseggero_6.Multiline = True
        Me.txtLatoPasseggero_6.Name = "txtLatoPasseggero_6"
        Me.txtLatoPasseggero_6.Size = New System.Drawing.Size(200, 32)
        Me.txtLatoPasseggero_6.TabIndex = 14
        Me.txtLatoPasseggero_6.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(3, 91)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(13, 13)
        Me.Label29.TabIndex = 13
        Me.Label29.Text = "5"
        '
        'txtLatoPasseggero_5
        '
        Me.txtLatoPasseggero_5.Location = New System.Drawing.Point(22, 91)
        Me.txtLatoPasseggero_5.Multiline = True
        Me.txtLatoPasseggero_5.Name = "txtLatoPasseggero_5"
        Me.txtLatoPasseggero_5.Size = New System.Drawing.Size(200, 32)
        Me.txtLatoPasseggero_5.TabIndex = 12
        Me.txtLatoPasseggero_5.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(226, 53)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(13, 13)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "4"
        '
        'txtLatoPasseggero_4
        '
        Me.txtLatoPasseggero_4.Location = New System.Drawing.Point(245, 53)
        Me.txtLatoPasseggero_4.Multiline = True
        Me.txtLatoPasseggero_4.Name = "txtLatoPasseggero_4"
        Me.txtLatoPasseggero_4.Size = New System.Drawing.Size(200, 32)
        Me.txtLatoPasseggero_4.TabIndex = 10
        Me.txtLatoPasseggero_4.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 53)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(13, 13)
        Me.Label38.TabIndex = 9
        Me.Label38.Text = "3"
        '
        'txtLatoPasseggero_3
        '
        Me.txtLatoPasseggero_3.Location = New System.Drawing.Point(22, 53)
        Me.txtLatoPasseggero_3.Multiline = True
        Me.txtLatoPasseggero_3.Name = "txtLatoPasseggero_3"
        Me.txtLatoPasseggero_3.Size = New System.Drawing.Size(200, 32)
        Me.txtLatoPasseggero_3.TabIndex = 8
        Me.txtLatoPasseggero_3.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(226, 15)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(13, 13)
        Me.Label39.TabIndex = 7
        Me.Label39.Text = "2"
        '
        'txtLatoPasseggero_2
        '
        Me.txtLatoPasseggero_2.Location = New System.Drawing.Point(245, 15)
        Me.txtLatoPasseggero_2.Multiline = True
        Me.txtLatoPasseggero_2.Name = "txtLatoPasseggero_2"
        Me.txtLatoPasseggero_2.Size = New System.Drawing.Size(200, 32)
        Me.txtLatoPasseggero_2.TabIndex = 6
        Me.txtLatoPasseggero_2.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(3, 18)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(13, 13)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "1"
        '
        'txtLatoPasseggero_1
        '
        Me.txtLatoPasseggero_1.Location = New System.Drawing.Point(22, 15)
        Me.txtLatoPasseggero_1.Multiline = True
        Me.txtLatoPasseggero_1.Name = "txtLatoPasseggero_1"
        Me.txtLatoPasseggero_1.Size = New System.Drawing.Size(200, 32)
        Me.txtLatoPasseggero_1.TabIndex = 4
        Me.txtLatoPasseggero_1.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.txtLatoGuida_6)
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Controls.Add(Me.txtLatoGuida_5)
        Me.Panel7.Controls.Add(Me.Label24)
        Me.Panel7.Controls.Add(Me.txtLatoGuida_4)
        Me.Panel7.Controls.Add(Me.Label25)
        Me.Panel7.Controls.Add(Me.txtLatoGuida_3)
        Me.Panel7.Controls.Add(Me.Label26)
        Me.Panel7.Controls.Add(Me.txtLatoGuida_2)
        Me.Panel7.Controls.Add(Me.Label27)
        Me.Panel7.Controls.Add(Me.txtLatoGuida_1)
        Me.Panel7.Location = New System.Drawing.Point(3, 400)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(450, 131)
        Me.Panel7.TabIndex = 28
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(226, 91)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(13, 13)
        Me.Label22.TabIndex = 15
        Me.Label22.Text = "6"
        '
        'txtLatoGuida_6
        '
        Me.txtLatoGuida_6.Location = New System.Drawing.Point(245, 91)
        Me.txtLatoGuida_6.Multiline = True
        Me.txtLatoGuida_6.Name = "txtLatoGuida_6"
        Me.txtLatoGuida_6.Size = New System.Drawing.Size(200, 32)
        Me.txtLatoGuida_6.TabIndex = 14
        Me.txtLatoGuida_6.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 91)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(13, 13)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "5"
        '
        'txtLatoGuida_5
        '
        Me.txtLatoGuida_5.Location = New System.Drawing.Point(22, 91)
        Me.txtLatoGuida_5.Multiline = True
        Me.txtLatoGuida_5.Name = "txtLatoGuida_5"
        Me.txtLatoGuida_5.Size = New System.Drawing.Size(200, 32)
        Me.txtLatoGuida_5.TabIndex = 12
        Me.txtLatoGuida_5.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(226, 53)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(13, 13)
        Me.Label24.TabIndex = 11
        Me.Label24.Text = "4"
        '
        'txtLatoGuida_4
        '
        Me.txtLatoGuida_4.Location = New System.Drawing.Point(245, 53)
        Me.txtLatoGuida_4.Multiline = True
        Me.txtLatoGuida_4.Name = "txtLatoGuida_4"
        Me.txtLatoGuida_4.Size = New System.Drawing.Size(200, 32)
        Me.txtLatoGuida_4.TabIndex = 10
        Me.txtLatoGuida_4.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 53)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(13, 13)
        Me.Label25.TabIndex = 9
        Me.Label25.Text = "3"
        '
        'txtLatoGuida_3
        '
        Me.txtLatoGuida_3.Location = New System.Drawing.Point(22, 53)
        Me.txtLatoGuida_3.Multiline = True
        Me.txtLatoGuida_3.Name = "txtLatoGuida_3"
        Me.txtLatoGuida_3.Size = New System.Drawing.Size(200, 32)
        Me.txtLatoGuida_3.TabIndex = 8
        Me.txtLatoGuida_3.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(226, 15)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(13, 13)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "2"
        '
        'txtLatoGuida_2
        '
        Me.txtLatoGuida_2.Location = New System.Drawing.Point(245, 15)
        Me.txtLatoGuida_2.Multiline = True
        Me.txtLatoGuida_2.Name = "txtLatoGuida_2"
        Me.txtLatoGuida_2.Size = New System.Drawing.Size(200, 32)
        Me.txtLatoGuida_2.TabIndex = 6
        Me.txtLatoGuida_2.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 18)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(13, 13)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "1"
        '
        'txtLatoGuida_1
        '
        Me.txtLatoGuida_1.Location = New System.Drawing.Point(22, 15)
        Me.txtLatoGuida_1.Multiline = True
        Me.txtLatoGuida_1.Name = "txtLatoGuida_1"
        Me.txtLatoGuida_1.Size = New System.Drawing.Size(200, 32)
        Me.txtLatoGuida_1.TabIndex = 4
        Me.txtLatoGuida_1.Text = "riga1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "riga2"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Image = My.Resources.Resources.AutoIndietro
        Me.PictureBox4.Location = New System.Drawing.Point(456, 6)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(216, 202)
        Me.PictureBox4.TabIndex = 33
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Image = My.Resources.Resources.AutoAvanti
        Me.PictureBox2.Location = New System.Drawing.Point(3, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(216, 202)
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.LatoPasseggero
        Me.PictureBox1.Location = New System.Drawing.Point(456, 213)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(450, 182)
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Image = My.Resources.Resources.LatoGuidatore
        Me.PictureBox3.Location = New System.Drawing.Point(3, 213)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(450, 182)
        Me.PictureBox3.TabIndex = 26
        Me.PictureBox3.TabStop = False
        '
        'TabScadenzeAuto
        '
        Me.TabScadenzeAuto.BackColor = System.Drawing.Color.GhostWhite
        Me.TabScadenzeAuto.Controls.Add(Me.Panel6)
        Me.TabScadenzeAuto.Controls.Add(Me.dgScadenzeVeicoli)
        Me.TabScadenzeAuto.Location = New System.Drawing.Point(4, 22)
        Me.TabScadenzeAuto.Name = "TabScadenzeAuto"
        Me.TabScadenzeAuto.Padding = New System.Windows.Forms.Padding(3)
        Me.TabScadenzeAuto.Size = New System.Drawing.Size(909, 606)
        Me.TabScadenzeAuto.TabIndex = 2
        Me.TabScadenzeAuto.Text = "SCADENZE AUTO"
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.btnAddScadenzaAuto)
        Me.Panel6.Controls.Add(Me.btnTipoScadenza)
        Me.Panel6.Controls.Add(Me.cmbTipoScadenza)
        Me.Panel6.Controls.Add(Me.Label57)
        Me.Panel6.Controls.Add(Me.Label37)
        Me.Panel6.Controls.Add(Me.dteDataScadVeicoli)
        Me.Panel6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(7, 8)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(897, 58)
        Me.Panel6.TabIndex = 620
        '
        'btnAddScadenzaAuto
        '
        Me.btnAddScadenzaAuto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAddScadenzaAuto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddScadenzaAuto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddScadenzaAuto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddScadenzaAuto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddScadenzaAuto.ForeColor = System.Drawing.Color.Black
        Me.btnAddScadenzaAuto.Image = My.Resources.Resources.w10_day_off_32px
        Me.btnAddScadenzaAuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddScadenzaAuto.Location = New System.Drawing.Point(422, 10)
        Me.btnAddScadenzaAuto.Name = "btnAddScadenzaAuto"
        Me.btnAddScadenzaAuto.Size = New System.Drawing.Size(110, 40)
        Me.btnAddScadenzaAuto.TabIndex = 626
        Me.btnAddScadenzaAuto.Text = "Inserisci" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Scadenza"
        Me.btnAddScadenzaAuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddScadenzaAuto.UseVisualStyleBackColor = False
        '
        'btnTipoScadenza
        '
        Me.btnTipoScadenza.BackColor = System.Drawing.Color.GhostWhite
        Me.btnTipoScadenza.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTipoScadenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTipoScadenza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTipoScadenza.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTipoScadenza.Image = My.Resources.Resources.w10_search_25px
        Me.btnTipoScadenza.Location = New System.Drawing.Point(240, 15)
        Me.btnTipoScadenza.Name = "btnTipoScadenza"
        Me.btnTipoScadenza.Size = New System.Drawing.Size(30, 30)
        Me.btnTipoScadenza.TabIndex = 625
        Me.btnTipoScadenza.UseVisualStyleBackColor = False
        '
        'cmbTipoScadenza
        '
        Me.cmbTipoScadenza.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbTipoScadenza.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipoScadenza.BackColor = System.Drawing.Color.Lavender
        Me.cmbTipoScadenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTipoScadenza.DisplayMember = "categoria"
        Me.cmbTipoScadenza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoScadenza.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoScadenza.FormattingEnabled = True
        Me.cmbTipoScadenza.Location = New System.Drawing.Point(3, 20)
        Me.cmbTipoScadenza.Name = "cmbTipoScadenza"
        Me.cmbTipoScadenza.Size = New System.Drawing.Size(231, 21)
        Me.cmbTipoScadenza.TabIndex = 621
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(4, 5)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(80, 13)
        Me.Label57.TabIndex = 622
        Me.Label57.Text = "Tipo Scadenza"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(285, 4)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(82, 13)
        Me.Label37.TabIndex = 624
        Me.Label37.Text = "Data Scadenza"
        '
        'dteDataScadVeicoli
        '
        Me.dteDataScadVeicoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dteDataScadVeicoli.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataScadVeicoli.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataScadVeicoli.Location = New System.Drawing.Point(282, 19)
        Me.dteDataScadVeicoli.Name = "dteDataScadVeicoli"
        Me.dteDataScadVeicoli.Size = New System.Drawing.Size(124, 23)
        Me.dteDataScadVeicoli.TabIndex = 623
        '
        'dgScadenzeVeicoli
        '
        Me.dgScadenzeVeicoli.AllowUserToAddRows = False
        Me.dgScadenzeVeicoli.AllowUserToDeleteRows = False
        Me.dgScadenzeVeicoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgScadenzeVeicoli.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgScadenzeVeicoli.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgScadenzeVeicoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgScadenzeVeicoli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_ID_scad, Me.Col_IDVeicolo_, Me.Col_TipoScadenza_, Me.COl_DataScadenza_, Me.Col_Del, Me.Col_Mod})
        Me.dgScadenzeVeicoli.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgScadenzeVeicoli.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgScadenzeVeicoli.Location = New System.Drawing.Point(7, 71)
        Me.dgScadenzeVeicoli.MultiSelect = False
        Me.dgScadenzeVeicoli.Name = "dgScadenzeVeicoli"
        Me.dgScadenzeVeicoli.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgScadenzeVeicoli.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgScadenzeVeicoli.Size = New System.Drawing.Size(897, 529)
        Me.dgScadenzeVeicoli.TabIndex = 203
        '
        'Col_ID_scad
        '
        Me.Col_ID_scad.DataPropertyName = "ID"
        Me.Col_ID_scad.HeaderText = "ID"
        Me.Col_ID_scad.Name = "Col_ID_scad"
        Me.Col_ID_scad.ReadOnly = True
        Me.Col_ID_scad.Visible = False
        Me.Col_ID_scad.Width = 40
        '
        'Col_IDVeicolo_
        '
        Me.Col_IDVeicolo_.DataPropertyName = "IDVeicolo"
        Me.Col_IDVeicolo_.HeaderText = "IDVeicolo"
        Me.Col_IDVeicolo_.Name = "Col_IDVeicolo_"
        Me.Col_IDVeicolo_.ReadOnly = True
        Me.Col_IDVeicolo_.Visible = False
        Me.Col_IDVeicolo_.Width = 40
        '
        'Col_TipoScadenza_
        '
        Me.Col_TipoScadenza_.DataPropertyName = "TipoScadenza"
        Me.Col_TipoScadenza_.HeaderText = "Tipo Scadenza"
        Me.Col_TipoScadenza_.Name = "Col_TipoScadenza_"
        Me.Col_TipoScadenza_.ReadOnly = True
        Me.Col_TipoScadenza_.Width = 300
        '
        'COl_DataScadenza_
        '
        Me.COl_DataScadenza_.DataPropertyName = "DataScadenza"
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.COl_DataScadenza_.DefaultCellStyle = DataGridViewCellStyle4
        Me.COl_DataScadenza_.HeaderText = "Data Scadenza"
        Me.COl_DataScadenza_.Name = "COl_DataScadenza_"
        Me.COl_DataScadenza_.ReadOnly = True
        Me.COl_DataScadenza_.Width = 130
        '
        'Col_Del
        '
        Me.Col_Del.HeaderText = "Elimina"
        Me.Col_Del.Image = My.Resources.Resources.img_del_in_dg
        Me.Col_Del.Name = "Col_Del"
        Me.Col_Del.ReadOnly = True
        Me.Col_Del.Width = 65
        '
        'Col_Mod
        '
        Me.Col_Mod.HeaderText = "Modifica Data"
        Me.Col_Mod.Image = My.Resources.Resources.edita_InRiga
        Me.Col_Mod.Name = "Col_Mod"
        Me.Col_Mod.ReadOnly = True
        '
        'TabInterventi
        '
        Me.TabInterventi.BackColor = System.Drawing.Color.GhostWhite
        Me.TabInterventi.Controls.Add(Me.Label21)
        Me.TabInterventi.Controls.Add(Me.Panel4)
        Me.TabInterventi.Controls.Add(Me.dgInterventi)
        Me.TabInterventi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabInterventi.Location = New System.Drawing.Point(4, 22)
        Me.TabInterventi.Name = "TabInterventi"
        Me.TabInterventi.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInterventi.Size = New System.Drawing.Size(909, 606)
        Me.TabInterventi.TabIndex = 1
        Me.TabInterventi.Text = "ELENCO INTERVENTI TECNICI "
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label21.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(3, 2)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(900, 39)
        Me.Label21.TabIndex = 156
        Me.Label21.Text = "ELENCO INTERVENTI TECNICI EFFETTUATI SU CIASCUN AUTOMEZZO"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.btnVisualizzaIntervento)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.btnEliminaIntervento)
        Me.Panel4.Controls.Add(Me.btnNuovoIntervento)
        Me.Panel4.Controls.Add(Me.txtNumInterventi)
        Me.Panel4.Location = New System.Drawing.Point(3, 553)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(900, 51)
        Me.Panel4.TabIndex = 155
        '
        'btnVisualizzaIntervento
        '
        Me.btnVisualizzaIntervento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnVisualizzaIntervento.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVisualizzaIntervento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVisualizzaIntervento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVisualizzaIntervento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVisualizzaIntervento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisualizzaIntervento.ForeColor = System.Drawing.Color.Black
        Me.btnVisualizzaIntervento.Image = My.Resources.Resources.w10_sk_intervento_32px
        Me.btnVisualizzaIntervento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVisualizzaIntervento.Location = New System.Drawing.Point(237, 6)
        Me.btnVisualizzaIntervento.Name = "btnVisualizzaIntervento"
        Me.btnVisualizzaIntervento.Size = New System.Drawing.Size(120, 40)
        Me.btnVisualizzaIntervento.TabIndex = 723
        Me.btnVisualizzaIntervento.Text = "Scheda" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Intervento"
        Me.btnVisualizzaIntervento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVisualizzaIntervento.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(755, 22)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(53, 17)
        Me.Label33.TabIndex = 722
        Me.Label33.Text = "N° Doc."
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnEliminaIntervento
        '
        Me.btnEliminaIntervento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEliminaIntervento.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEliminaIntervento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEliminaIntervento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEliminaIntervento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminaIntervento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEliminaIntervento.ForeColor = System.Drawing.Color.Black
        Me.btnEliminaIntervento.Image = My.Resources.Resources.w10_cancel_32px
        Me.btnEliminaIntervento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminaIntervento.Location = New System.Drawing.Point(117, 6)
        Me.btnEliminaIntervento.Name = "btnEliminaIntervento"
        Me.btnEliminaIntervento.Size = New System.Drawing.Size(120, 40)
        Me.btnEliminaIntervento.TabIndex = 722
        Me.btnEliminaIntervento.Text = "Elimina" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "intervento"
        Me.btnEliminaIntervento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEliminaIntervento.UseVisualStyleBackColor = False
        '
        'btnNuovoIntervento
        '
        Me.btnNuovoIntervento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNuovoIntervento.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovoIntervento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNuovoIntervento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovoIntervento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovoIntervento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovoIntervento.ForeColor = System.Drawing.Color.Black
        Me.btnNuovoIntervento.Image = My.Resources.Resources.w10_add_32px
        Me.btnNuovoIntervento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovoIntervento.Location = New System.Drawing.Point(7, 6)
        Me.btnNuovoIntervento.Name = "btnNuovoIntervento"
        Me.btnNuovoIntervento.Size = New System.Drawing.Size(110, 40)
        Me.btnNuovoIntervento.TabIndex = 547
        Me.btnNuovoIntervento.Text = "Nuovo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "intervento"
        Me.btnNuovoIntervento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovoIntervento.UseVisualStyleBackColor = False
        '
        'txtNumInterventi
        '
        Me.txtNumInterventi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNumInterventi.BackColor = System.Drawing.SystemColors.Info
        Me.txtNumInterventi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumInterventi.Location = New System.Drawing.Point(809, 19)
        Me.txtNumInterventi.Name = "txtNumInterventi"
        Me.txtNumInterventi.ReadOnly = True
        Me.txtNumInterventi.Size = New System.Drawing.Size(55, 25)
        Me.txtNumInterventi.TabIndex = 721
        Me.txtNumInterventi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dgInterventi
        '
        Me.dgInterventi.AllowUserToAddRows = False
        Me.dgInterventi.AllowUserToDeleteRows = False
        Me.dgInterventi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgInterventi.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgInterventi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgInterventi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDocumento_14, Me.IDAnagrafica_14, Me.IDVeicoloCliente_14, Me.Numerazione_14, Me.DataDocumento_14, Me.DescrizioneDoc_14, Me.StatoLavoro_14, Me.ResponsabileTecnico, Me.DifettoRiscontrato, Me.InterventoEseguito, Me.DataConsegna, Me.TipoDocumento_14})
        Me.dgInterventi.Location = New System.Drawing.Point(3, 42)
        Me.dgInterventi.MultiSelect = False
        Me.dgInterventi.Name = "dgInterventi"
        Me.dgInterventi.ReadOnly = True
        Me.dgInterventi.RowHeadersWidth = 25
        Me.dgInterventi.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgInterventi.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgInterventi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgInterventi.Size = New System.Drawing.Size(900, 511)
        Me.dgInterventi.TabIndex = 0
        '
        'IDDocumento_14
        '
        Me.IDDocumento_14.DataPropertyName = "IDDocumento"
        Me.IDDocumento_14.HeaderText = "IDDocumento"
        Me.IDDocumento_14.Name = "IDDocumento_14"
        Me.IDDocumento_14.ReadOnly = True
        Me.IDDocumento_14.Visible = False
        '
        'IDAnagrafica_14
        '
        Me.IDAnagrafica_14.DataPropertyName = "IDAnagrafica"
        Me.IDAnagrafica_14.HeaderText = "IDAnagrafica"
        Me.IDAnagrafica_14.Name = "IDAnagrafica_14"
        Me.IDAnagrafica_14.ReadOnly = True
        Me.IDAnagrafica_14.Visible = False
        '
        'IDVeicoloCliente_14
        '
        Me.IDVeicoloCliente_14.DataPropertyName = "IDVeicoloCliente"
        Me.IDVeicoloCliente_14.HeaderText = "IDVeicoloCliente"
        Me.IDVeicoloCliente_14.Name = "IDVeicoloCliente_14"
        Me.IDVeicoloCliente_14.ReadOnly = True
        Me.IDVeicoloCliente_14.Visible = False
        '
        'Numerazione_14
        '
        Me.Numerazione_14.DataPropertyName = "Numerazione"
        Me.Numerazione_14.HeaderText = "Numerazione"
        Me.Numerazione_14.Name = "Numerazione_14"
        Me.Numerazione_14.ReadOnly = True
        Me.Numerazione_14.Width = 80
        '
        'DataDocumento_14
        '
        Me.DataDocumento_14.DataPropertyName = "DataDocumento"
        Me.DataDocumento_14.HeaderText = "Data Doc."
        Me.DataDocumento_14.Name = "DataDocumento_14"
        Me.DataDocumento_14.ReadOnly = True
        '
        'DescrizioneDoc_14
        '
        Me.DescrizioneDoc_14.DataPropertyName = "DescrizioneDoc"
        Me.DescrizioneDoc_14.HeaderText = "Descrizione Doc"
        Me.DescrizioneDoc_14.Name = "DescrizioneDoc_14"
        Me.DescrizioneDoc_14.ReadOnly = True
        Me.DescrizioneDoc_14.Visible = False
        Me.DescrizioneDoc_14.Width = 150
        '
        'StatoLavoro_14
        '
        Me.StatoLavoro_14.DataPropertyName = "StatoLavoro"
        Me.StatoLavoro_14.HeaderText = "Stato Lavoro"
        Me.StatoLavoro_14.Name = "StatoLavoro_14"
        Me.StatoLavoro_14.ReadOnly = True
        Me.StatoLavoro_14.Width = 150
        '
        'ResponsabileTecnico
        '
        Me.ResponsabileTecnico.DataPropertyName = "ResponsabileTecnico"
        Me.ResponsabileTecnico.HeaderText = "Resp. Tecnico"
        Me.ResponsabileTecnico.Name = "ResponsabileTecnico"
        Me.ResponsabileTecnico.ReadOnly = True
        Me.ResponsabileTecnico.Width = 150
        '
        'DifettoRiscontrato
        '
        Me.DifettoRiscontrato.DataPropertyName = "DifettoRiscontrato"
        Me.DifettoRiscontrato.HeaderText = "Difetto Riscontrato"
        Me.DifettoRiscontrato.Name = "DifettoRiscontrato"
        Me.DifettoRiscontrato.ReadOnly = True
        Me.DifettoRiscontrato.Width = 150
        '
        'InterventoEseguito
        '
        Me.InterventoEseguito.DataPropertyName = "InterventoEseguito"
        Me.InterventoEseguito.HeaderText = "Intervento Eseguito"
        Me.InterventoEseguito.Name = "InterventoEseguito"
        Me.InterventoEseguito.ReadOnly = True
        '
        'DataConsegna
        '
        Me.DataConsegna.DataPropertyName = "DataConsegna"
        Me.DataConsegna.HeaderText = "Data Consegna"
        Me.DataConsegna.Name = "DataConsegna"
        Me.DataConsegna.ReadOnly = True
        '
        'TipoDocumento_14
        '
        Me.TipoDocumento_14.DataPropertyName = "TipoDocumento"
        Me.TipoDocumento_14.HeaderText = "TipoDocumento"
        Me.TipoDocumento_14.Name = "TipoDocumento_14"
        Me.TipoDocumento_14.ReadOnly = True
        Me.TipoDocumento_14.Visible = False
        '
        'TabStoricoDettagli
        '
        Me.TabStoricoDettagli.BackColor = System.Drawing.Color.GhostWhite
        Me.TabStoricoDettagli.Controls.Add(Me.Label53)
        Me.TabStoricoDettagli.Controls.Add(Me.dgStorico)
        Me.TabStoricoDettagli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabStoricoDettagli.Location = New System.Drawing.Point(4, 22)
        Me.TabStoricoDettagli.Name = "TabStoricoDettagli"
        Me.TabStoricoDettagli.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStoricoDettagli.Size = New System.Drawing.Size(909, 606)
        Me.TabStoricoDettagli.TabIndex = 5
        Me.TabStoricoDettagli.Text = "STORICO DETTAGLI FATTURE"
        '
        'Label53
        '
        Me.Label53.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Label53.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Location = New System.Drawing.Point(3, 2)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(900, 39)
        Me.Label53.TabIndex = 157
        Me.Label53.Text = "ELENCO DETTAGLI FATTURE - RICAMBI "
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgStorico
        '
        Me.dgStorico.AllowUserToAddRows = False
        Me.dgStorico.AllowUserToDeleteRows = False
        Me.dgStorico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgStorico.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgStorico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgStorico.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Str_AnnoDocumento, Me.Str_IDTipoDocumento, Me.colNomeDoc, Me.Str_NumeroDocumento, Me.Str_RagSociale_Nominativo, Me.Str_DataDocumento, Me.Str_CodiceArticolo, Me.Str_Descrizione, Me.Str_UnitàMisura, Me.Str_Quantità, Me.Str_PrezzoUnitario, Me.Str_Sconto1, Me.Str_Sconto2, Me.Str_Sconto3, Me.Str_AliquotaIVA, Me.Str_TotaleImponibile})
        Me.dgStorico.Location = New System.Drawing.Point(3, 42)
        Me.dgStorico.MultiSelect = False
        Me.dgStorico.Name = "dgStorico"
        Me.dgStorico.ReadOnly = True
        Me.dgStorico.RowHeadersWidth = 25
        Me.dgStorico.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgStorico.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgStorico.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgStorico.Size = New System.Drawing.Size(900, 558)
        Me.dgStorico.TabIndex = 1
        '
        'Str_AnnoDocumento
        '
        Me.Str_AnnoDocumento.DataPropertyName = "AnnoDocumento"
        Me.Str_AnnoDocumento.HeaderText = "Anno"
        Me.Str_AnnoDocumento.Name = "Str_AnnoDocumento"
        Me.Str_AnnoDocumento.ReadOnly = True
        Me.Str_AnnoDocumento.Width = 60
        '
        'Str_IDTipoDocumento
        '
        Me.Str_IDTipoDocumento.DataPropertyName = "IDTipoDocumento"
        Me.Str_IDTipoDocumento.HeaderText = "IDTipoDocumento"
        Me.Str_IDTipoDocumento.Name = "Str_IDTipoDocumento"
        Me.Str_IDTipoDocumento.ReadOnly = True
        Me.Str_IDTipoDocumento.Visible = False
        '
        'colNomeDoc
        '
        Me.colNomeDoc.HeaderText = "Documento"
        Me.colNomeDoc.Name = "colNomeDoc"
        Me.colNomeDoc.ReadOnly = True
        Me.colNomeDoc.Width = 80
        '
        'Str_NumeroDocumento
        '
        Me.Str_NumeroDocumento.DataPropertyName = "NumeroDocumento"
        Me.Str_NumeroDocumento.HeaderText = "Numero"
        Me.Str_NumeroDocumento.Name = "Str_NumeroDocumento"
        Me.Str_NumeroDocumento.ReadOnly = True
        '
        'Str_RagSociale_Nominativo
        '
        Me.Str_RagSociale_Nominativo.DataPropertyName = "RagSociale_Nominativo"
        Me.Str_RagSociale_Nominativo.HeaderText = "Nominativo"
        Me.Str_RagSociale_Nominativo.Name = "Str_RagSociale_Nominativo"
        Me.Str_RagSociale_Nominativo.ReadOnly = True
        Me.Str_RagSociale_Nominativo.Visible = False
        '
        'Str_DataDocumento
        '
        Me.Str_DataDocumento.DataPropertyName = "DataDocumento"
        DataGridViewCellStyle7.Format = "d"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Str_DataDocumento.DefaultCellStyle = DataGridViewCellStyle7
        Me.Str_DataDocumento.HeaderText = "Data"
        Me.Str_DataDocumento.Name = "Str_DataDocumento"
        Me.Str_DataDocumento.ReadOnly = True
        Me.Str_DataDocumento.Width = 70
        '
        'Str_CodiceArticolo
        '
        Me.Str_CodiceArticolo.DataPropertyName = "CodiceArticolo"
        Me.Str_CodiceArticolo.HeaderText = "Codice"
        Me.Str_CodiceArticolo.Name = "Str_CodiceArticolo"
        Me.Str_CodiceArticolo.ReadOnly = True
        Me.Str_CodiceArticolo.Width = 80
        '
        'Str_Descrizione
        '
        Me.Str_Descrizione.DataPropertyName = "Descrizione"
        Me.Str_Descrizione.HeaderText = "Descrizione"
        Me.Str_Descrizione.Name = "Str_Descrizione"
        Me.Str_Descrizione.ReadOnly = True
        '
        'Str_UnitàMisura
        '
        Me.Str_UnitàMisura.DataPropertyName = "UnitàMisura"
        Me.Str_UnitàMisura.HeaderText = "U.M."
        Me.Str_UnitàMisura.Name = "Str_UnitàMisura"
        Me.Str_UnitàMisura.ReadOnly = True
        Me.Str_UnitàMisura.Width = 40
        '
        'Str_Quantità
        '
        Me.Str_Quantità.DataPropertyName = "Quantità"
        Me.Str_Quantità.HeaderText = "Q.tà"
        Me.Str_Quantità.Name = "Str_Quantità"
        Me.Str_Quantità.ReadOnly = True
        Me.Str_Quantità.Width = 40
        '
        'Str_PrezzoUnitario
        '
        Me.Str_PrezzoUnitario.DataPropertyName = "PrezzoUnitario"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Str_PrezzoUnitario.DefaultCellStyle = DataGridViewCellStyle10
        Me.Str_PrezzoUnitario.HeaderText = "Prezzo Unitario"
        Me.Str_PrezzoUnitario.Name = "Str_PrezzoUnitario"
        Me.Str_PrezzoUnitario.ReadOnly = True
        Me.Str_PrezzoUnitario.Width = 70
        '
        'Str_Sconto1
        '
        Me.Str_Sconto1.DataPropertyName = "Sconto1"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "N1"
        DataGridViewCellStyle9.NullValue = "0"
        Me.Str_Sconto1.DefaultCellStyle = DataGridViewCellStyle9
        Me.Str_Sconto1.HeaderText = "Sc.1"
        Me.Str_Sconto1.Name = "Str_Sconto1"
        Me.Str_Sconto1.ReadOnly = True
        Me.Str_Sconto1.Width = 40
        '
        'Str_Sconto2
        '
        Me.Str_Sconto2.DataPropertyName = "Sconto2"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "N1"
        DataGridViewCellStyle8.NullValue = "0"
        Me.Str_Sconto2.DefaultCellStyle = DataGridViewCellStyle8
        Me.Str_Sconto2.HeaderText = "Sc.2"
        Me.Str_Sconto2.Name = "Str_Sconto2"
        Me.Str_Sconto2.ReadOnly = True
        Me.Str_Sconto2.Width = 40
        '
        'Str_Sconto3
        '
        Me.Str_Sconto3.DataPropertyName = "Sconto3"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "N1"
        DataGridViewCellStyle11.NullValue = "0"
        Me.Str_Sconto3.DefaultCellStyle = DataGridViewCellStyle11
        Me.Str_Sconto3.HeaderText = "Sc.3"
        Me.Str_Sconto3.Name = "Str_Sconto3"
        Me.Str_Sconto3.ReadOnly = True
        Me.Str_Sconto3.Width = 40
        '
        'Str_AliquotaIVA
        '
        Me.Str_AliquotaIVA.DataPropertyName = "AliquotaIVA"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.NullValue = "0"
        Me.Str_AliquotaIVA.DefaultCellStyle = DataGridViewCellStyle5
        Me.Str_AliquotaIVA.HeaderText = "IVA"
        Me.Str_AliquotaIVA.Name = "Str_AliquotaIVA"
        Me.Str_AliquotaIVA.ReadOnly = True
        Me.Str_AliquotaIVA.Width = 40
        '
        'Str_TotaleImponibile
        '
        Me.Str_TotaleImponibile.DataPropertyName = "TotaleImponibile"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.Str_TotaleImponibile.DefaultCellStyle = DataGridViewCellStyle6
        Me.Str_TotaleImponibile.HeaderText = "Totale"
        Me.Str_TotaleImponibile.Name = "Str_TotaleImponibile"
        Me.Str_TotaleImponibile.ReadOnly = True
        Me.Str_TotaleImponibile.Width = 70
        '
        'TabElencoDoc
        '
        Me.TabElencoDoc.BackColor = System.Drawing.Color.GhostWhite
    End Sub
End Class
