<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_InsSerialiLotti_InProduzione
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_InsSerialiLotti_InProduzione))
        Me.lblNumSerLotto = New System.Windows.Forms.Label()
        Me.txtLottoSeriale = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtQta = New System.Windows.Forms.TextBox()
        Me.dteDataScad = New System.Windows.Forms.DateTimePicker()
        Me.txtDataScadenza = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnApriElencoSerialiLotti = New System.Windows.Forms.Button()
        Me.lblErrLotto = New System.Windows.Forms.Label()
        Me.lblErrScadenza = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dteDataProd = New System.Windows.Forms.DateTimePicker()
        Me.txtDataProdLotto = New System.Windows.Forms.MaskedTextBox()
        Me.txtIDArticolo = New System.Windows.Forms.TextBox()
        Me.txtIDTipologiaArt = New System.Windows.Forms.TextBox()
        Me.lblDescrArticolo = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnInsSerialeLotto = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNumSerLotto
        '
        Me.lblNumSerLotto.AutoSize = True
        Me.lblNumSerLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblNumSerLotto.Location = New System.Drawing.Point(6, 15)
        Me.lblNumSerLotto.Name = "lblNumSerLotto"
        Me.lblNumSerLotto.Size = New System.Drawing.Size(105, 13)
        Me.lblNumSerLotto.TabIndex = 578
        Me.lblNumSerLotto.Text = "Num Seriale / Lotto"
        '
        'txtLottoSeriale
        '
        Me.txtLottoSeriale.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtLottoSeriale.Location = New System.Drawing.Point(6, 31)
        Me.txtLottoSeriale.Name = "txtLottoSeriale"
        Me.txtLottoSeriale.Size = New System.Drawing.Size(187, 22)
        Me.txtLottoSeriale.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(246, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 580
        Me.Label1.Text = "Qta"
        '
        'txtQta
        '
        Me.txtQta.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtQta.Location = New System.Drawing.Point(234, 31)
        Me.txtQta.Name = "txtQta"
        Me.txtQta.Size = New System.Drawing.Size(49, 22)
        Me.txtQta.TabIndex = 2
        Me.txtQta.Text = "1"
        Me.txtQta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dteDataScad
        '
        Me.dteDataScad.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataScad.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.dteDataScad.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataScad.Location = New System.Drawing.Point(371, 31)
        Me.dteDataScad.Name = "dteDataScad"
        Me.dteDataScad.Size = New System.Drawing.Size(17, 22)
        Me.dteDataScad.TabIndex = 658
        Me.dteDataScad.TabStop = False
        '
        'txtDataScadenza
        '
        Me.txtDataScadenza.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataScadenza.Location = New System.Drawing.Point(290, 31)
        Me.txtDataScadenza.Mask = "00/00/0000"
        Me.txtDataScadenza.Name = "txtDataScadenza"
        Me.txtDataScadenza.Size = New System.Drawing.Size(98, 22)
        Me.txtDataScadenza.TabIndex = 3
        Me.txtDataScadenza.ValidatingType = GetType(Date)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(287, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 659
        Me.Label2.Text = "Data Scad. Lotto"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.btnApriElencoSerialiLotti)
        Me.GroupBox1.Controls.Add(Me.lblErrLotto)
        Me.GroupBox1.Controls.Add(Me.lblErrScadenza)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.dteDataProd)
        Me.GroupBox1.Controls.Add(Me.txtDataProdLotto)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dteDataScad)
        Me.GroupBox1.Controls.Add(Me.txtLottoSeriale)
        Me.GroupBox1.Controls.Add(Me.lblNumSerLotto)
        Me.GroupBox1.Controls.Add(Me.txtQta)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtDataScadenza)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 31)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(534, 100)
        Me.GroupBox1.TabIndex = 661
        Me.GroupBox1.TabStop = False
        '
        'btnApriElencoSerialiLotti
        '
        Me.btnApriElencoSerialiLotti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriElencoSerialiLotti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnApriElencoSerialiLotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriElencoSerialiLotti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriElencoSerialiLotti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriElencoSerialiLotti.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnApriElencoSerialiLotti.Location = New System.Drawing.Point(198, 27)
        Me.btnApriElencoSerialiLotti.Name = "btnApriElencoSerialiLotti"
        Me.btnApriElencoSerialiLotti.Size = New System.Drawing.Size(30, 30)
        Me.btnApriElencoSerialiLotti.TabIndex = 684
        Me.btnApriElencoSerialiLotti.TabStop = False
        Me.btnApriElencoSerialiLotti.UseVisualStyleBackColor = False
        '
        'lblErrLotto
        '
        Me.lblErrLotto.BackColor = System.Drawing.Color.Yellow
        Me.lblErrLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblErrLotto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblErrLotto.Location = New System.Drawing.Point(6, 55)
        Me.lblErrLotto.Name = "lblErrLotto"
        Me.lblErrLotto.Size = New System.Drawing.Size(187, 33)
        Me.lblErrLotto.TabIndex = 677
        Me.lblErrLotto.Text = "Num Seriale / Lotto Mancante"
        Me.lblErrLotto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblErrLotto.Visible = False
        '
        'lblErrScadenza
        '
        Me.lblErrScadenza.BackColor = System.Drawing.Color.Yellow
        Me.lblErrScadenza.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblErrScadenza.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblErrScadenza.Location = New System.Drawing.Point(290, 55)
        Me.lblErrScadenza.Name = "lblErrScadenza"
        Me.lblErrScadenza.Size = New System.Drawing.Size(217, 33)
        Me.lblErrScadenza.TabIndex = 678
        Me.lblErrScadenza.Text = "Data Scadenza mancante"
        Me.lblErrScadenza.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblErrScadenza.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(409, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 676
        Me.Label5.Text = "Data Prod. Lotto"
        '
        'dteDataProd
        '
        Me.dteDataProd.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataProd.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.dteDataProd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataProd.Location = New System.Drawing.Point(490, 31)
        Me.dteDataProd.Name = "dteDataProd"
        Me.dteDataProd.Size = New System.Drawing.Size(17, 22)
        Me.dteDataProd.TabIndex = 675
        Me.dteDataProd.TabStop = False
        '
        'txtDataProdLotto
        '
        Me.txtDataProdLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDataProdLotto.Location = New System.Drawing.Point(409, 31)
        Me.txtDataProdLotto.Mask = "00/00/0000"
        Me.txtDataProdLotto.Name = "txtDataProdLotto"
        Me.txtDataProdLotto.Size = New System.Drawing.Size(98, 22)
        Me.txtDataProdLotto.TabIndex = 674
        Me.txtDataProdLotto.ValidatingType = GetType(Date)
        '
        'txtIDArticolo
        '
        Me.txtIDArticolo.Location = New System.Drawing.Point(235, 9)
        Me.txtIDArticolo.Name = "txtIDArticolo"
        Me.txtIDArticolo.Size = New System.Drawing.Size(49, 20)
        Me.txtIDArticolo.TabIndex = 662
        Me.txtIDArticolo.Visible = False
        '
        'txtIDTipologiaArt
        '
        Me.txtIDTipologiaArt.Location = New System.Drawing.Point(290, 9)
        Me.txtIDTipologiaArt.Name = "txtIDTipologiaArt"
        Me.txtIDTipologiaArt.Size = New System.Drawing.Size(49, 20)
        Me.txtIDTipologiaArt.TabIndex = 663
        Me.txtIDTipologiaArt.Visible = False
        '
        'lblDescrArticolo
        '
        Me.lblDescrArticolo.BackColor = System.Drawing.SystemColors.Info
        Me.lblDescrArticolo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblDescrArticolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDescrArticolo.Location = New System.Drawing.Point(2, 0)
        Me.lblDescrArticolo.Name = "lblDescrArticolo"
        Me.lblDescrArticolo.Size = New System.Drawing.Size(534, 29)
        Me.lblDescrArticolo.TabIndex = 580
        Me.lblDescrArticolo.Text = "Descrizione Articolo"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel3.Controls.Add(Me.btnInsSerialeLotto)
        Me.Panel3.Controls.Add(Me.btnClose)
        Me.Panel3.Controls.Add(Me.txtIDTipologiaArt)
        Me.Panel3.Controls.Add(Me.txtIDArticolo)
        Me.Panel3.Location = New System.Drawing.Point(2, 133)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(534, 44)
        Me.Panel3.TabIndex = 683
        '
        'btnInsSerialeLotto
        '
        Me.btnInsSerialeLotto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInsSerialeLotto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsSerialeLotto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsSerialeLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsSerialeLotto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsSerialeLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsSerialeLotto.ForeColor = System.Drawing.Color.Black
        Me.btnInsSerialeLotto.Image = Global.ObveVik.My.Resources.Resources.w10_checkmark_32px
        Me.btnInsSerialeLotto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsSerialeLotto.Location = New System.Drawing.Point(6, 4)
        Me.btnInsSerialeLotto.Name = "btnInsSerialeLotto"
        Me.btnInsSerialeLotto.Size = New System.Drawing.Size(100, 36)
        Me.btnInsSerialeLotto.TabIndex = 1
        Me.btnInsSerialeLotto.Text = "Seleziona"
        Me.btnInsSerialeLotto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsSerialeLotto.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.GhostWhite
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = Global.ObveVik.My.Resources.Resources.win10_exit_32px
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(427, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 36)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Esci"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'Form_InsSerialiLotti_InProduzione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(538, 178)
        Me.Controls.Add(Me.lblDescrArticolo)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_InsSerialiLotti_InProduzione"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inserimento Num. Seriale \ Lotto  Articolo in produzione"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNumSerLotto As Label
    Friend WithEvents txtLottoSeriale As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtQta As TextBox
    Friend WithEvents btnInsSerialeLotto As Button
    Friend WithEvents dteDataScad As DateTimePicker
    Friend WithEvents txtDataScadenza As MaskedTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtIDArticolo As TextBox
    Friend WithEvents txtIDTipologiaArt As TextBox
    Friend WithEvents btnClose As Button
    Friend WithEvents btnApriElencoSerialiLotti As Button
    Friend WithEvents lblDescrArticolo As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents dteDataProd As DateTimePicker
    Friend WithEvents txtDataProdLotto As MaskedTextBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btnSeleziona As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents lblErrLotto As Label
    Friend WithEvents lblErrScadenza As Label
End Class
