<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfoHelp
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfoHelp))
        Me.lblErrEmail = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRichiestaInformazioni = New System.Windows.Forms.TextBox()
        Me.lblMsg2 = New System.Windows.Forms.Label()
        Me.lblErroreMessaggio = New System.Windows.Forms.Label()
        Me.ErrorEmail = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ErrorNominativo = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnInvia = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblMsg3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRichiestaInfo = New System.Windows.Forms.Label()
        CType(Me.ErrorEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorNominativo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblErrEmail
        '
        Me.lblErrEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblErrEmail.AutoSize = True
        Me.lblErrEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrEmail.ForeColor = System.Drawing.Color.DarkRed
        Me.lblErrEmail.Location = New System.Drawing.Point(15, 327)
        Me.lblErrEmail.Name = "lblErrEmail"
        Me.lblErrEmail.Size = New System.Drawing.Size(45, 17)
        Me.lblErrEmail.TabIndex = 902
        Me.lblErrEmail.Text = "Errore"
        Me.lblErrEmail.Visible = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(15, 280)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(265, 17)
        Me.Label6.TabIndex = 901
        Me.Label6.Text = "Indirizzo e mail su cui ricevere la risposta (*)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(13, 300)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(478, 25)
        Me.txtEmail.TabIndex = 897
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Italic)
        Me.Label3.Location = New System.Drawing.Point(8, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 18)
        Me.Label3.TabIndex = 900
        '
        'txtRichiestaInformazioni
        '
        Me.txtRichiestaInformazioni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRichiestaInformazioni.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRichiestaInformazioni.Location = New System.Drawing.Point(13, 78)
        Me.txtRichiestaInformazioni.Multiline = True
        Me.txtRichiestaInformazioni.Name = "txtRichiestaInformazioni"
        Me.txtRichiestaInformazioni.Size = New System.Drawing.Size(478, 161)
        Me.txtRichiestaInformazioni.TabIndex = 896
        '
        'lblMsg2
        '
        Me.lblMsg2.AutoSize = True
        Me.lblMsg2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblMsg2.Location = New System.Drawing.Point(12, 59)
        Me.lblMsg2.Name = "lblMsg2"
        Me.lblMsg2.Size = New System.Drawing.Size(73, 17)
        Me.lblMsg2.TabIndex = 903
        Me.lblMsg2.Text = "Messaggio"
        Me.lblMsg2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblErroreMessaggio
        '
        Me.lblErroreMessaggio.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblErroreMessaggio.AutoSize = True
        Me.lblErroreMessaggio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErroreMessaggio.ForeColor = System.Drawing.Color.DarkRed
        Me.lblErroreMessaggio.Location = New System.Drawing.Point(17, 242)
        Me.lblErroreMessaggio.Name = "lblErroreMessaggio"
        Me.lblErroreMessaggio.Size = New System.Drawing.Size(45, 17)
        Me.lblErroreMessaggio.TabIndex = 904
        Me.lblErroreMessaggio.Text = "Errore"
        Me.lblErroreMessaggio.Visible = False
        '
        'ErrorEmail
        '
        Me.ErrorEmail.ContainerControl = Me
        '
        'ErrorNominativo
        '
        Me.ErrorNominativo.ContainerControl = Me
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnInvia)
        Me.Panel1.Controls.Add(Me.Cancel_Button)
        Me.Panel1.Location = New System.Drawing.Point(5, 388)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(502, 58)
        Me.Panel1.TabIndex = 906
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(207, 51)
        Me.Label2.TabIndex = 910
        Me.Label2.Text = "Contatti::" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "E-mail: info@assistenza-officina.example" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cell. 000/ 0000000 - 000/ 0000001"
        '
        'btnInvia
        '
        Me.btnInvia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInvia.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInvia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInvia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInvia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvia.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvia.ForeColor = System.Drawing.Color.Black
        Me.btnInvia.Image = My.Resources.Resources.w10_send_email_32px
        Me.btnInvia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInvia.Location = New System.Drawing.Point(277, 8)
        Me.btnInvia.Name = "btnInvia"
        Me.btnInvia.Size = New System.Drawing.Size(110, 40)
        Me.btnInvia.TabIndex = 909
        Me.btnInvia.Text = "Invia " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "rchiesta"
        Me.btnInvia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInvia.UseVisualStyleBackColor = False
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
        Me.Cancel_Button.Location = New System.Drawing.Point(387, 8)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(110, 40)
        Me.Cancel_Button.TabIndex = 908
        Me.Cancel_Button.Text = "Chiudi"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'lblMsg3
        '
        Me.lblMsg3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMsg3.AutoSize = True
        Me.lblMsg3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblMsg3.Location = New System.Drawing.Point(8, 360)
        Me.lblMsg3.Name = "lblMsg3"
        Me.lblMsg3.Size = New System.Drawing.Size(335, 16)
        Me.lblMsg3.TabIndex = 907
        Me.lblMsg3.Text = "(*) Riceverete le informazioni all'indirizzo email indicato."
        Me.lblMsg3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel4.Controls.Add(Me.PictureBox2)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Location = New System.Drawing.Point(5, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(502, 44)
        Me.Panel4.TabIndex = 908
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.w10_white_ask_question_32px
        Me.PictureBox2.Location = New System.Drawing.Point(448, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(38, 36)
        Me.PictureBox2.TabIndex = 910
        Me.PictureBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(83, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(337, 30)
        Me.Label1.TabIndex = 909
        Me.Label1.Text = "Richiesta informazioni argomento"
        '
        'lblRichiestaInfo
        '
        Me.lblRichiestaInfo.AutoSize = True
        Me.lblRichiestaInfo.Location = New System.Drawing.Point(236, 52)
        Me.lblRichiestaInfo.Name = "lblRichiestaInfo"
        Me.lblRichiestaInfo.Size = New System.Drawing.Size(28, 13)
        Me.lblRichiestaInfo.TabIndex = 909
        Me.lblRichiestaInfo.Text = "Info"
        Me.lblRichiestaInfo.Visible = False
        '
        'frmInfoHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(512, 452)
        Me.Controls.Add(Me.lblRichiestaInfo)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.lblMsg3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblErroreMessaggio)
        Me.Controls.Add(Me.lblMsg2)
        Me.Controls.Add(Me.lblErrEmail)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtRichiestaInformazioni)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInfoHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informazioni Guida"
        CType(Me.ErrorEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorNominativo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblErrEmail As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtRichiestaInformazioni As TextBox
    Friend WithEvents lblMsg2 As Label
    Friend WithEvents lblErroreMessaggio As Label
    Friend WithEvents ErrorEmail As ErrorProvider
    Friend WithEvents ErrorNominativo As ErrorProvider
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblMsg3 As Label
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents btnInvia As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lblRichiestaInfo As Label
End Class
