<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RettificaGiacenza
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
        Me.components = New System.ComponentModel.Container()
        Me.lblArticolo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtGiacenzaAttuale = New System.Windows.Forms.TextBox()
        Me.grpLotto = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLottoSeriale = New System.Windows.Forms.TextBox()
        Me.btnElencoLotti = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDataScadenza = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDataProdLotto = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtGiacenzaLottoSeriale = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNuovaGiacenza = New System.Windows.Forms.TextBox()
        Me.lblDifferenza = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dteDataOperazione = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.btnRegistra = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.grpLotto.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblArticolo
        '
        Me.lblArticolo.AutoSize = True
        Me.lblArticolo.Location = New System.Drawing.Point(12, 12)
        Me.lblArticolo.Name = "lblArticolo"
        Me.lblArticolo.Size = New System.Drawing.Size(440, 15)
        Me.lblArticolo.TabIndex = 0
        Me.lblArticolo.Text = ""
        Me.lblArticolo.ForeColor = System.Drawing.Color.Navy
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Magazzino"
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(140, 39)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(200, 21)
        Me.cmbMagazzino.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Giacenza attuale"
        '
        'txtGiacenzaAttuale
        '
        Me.txtGiacenzaAttuale.Location = New System.Drawing.Point(140, 69)
        Me.txtGiacenzaAttuale.Name = "txtGiacenzaAttuale"
        Me.txtGiacenzaAttuale.Size = New System.Drawing.Size(100, 21)
        Me.txtGiacenzaAttuale.TabIndex = 4
        Me.txtGiacenzaAttuale.ReadOnly = True
        Me.txtGiacenzaAttuale.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGiacenzaAttuale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpLotto
        '
        Me.grpLotto.Controls.Add(Me.Label3)
        Me.grpLotto.Controls.Add(Me.txtLottoSeriale)
        Me.grpLotto.Controls.Add(Me.btnElencoLotti)
        Me.grpLotto.Controls.Add(Me.Label4)
        Me.grpLotto.Controls.Add(Me.txtDataScadenza)
        Me.grpLotto.Controls.Add(Me.Label5)
        Me.grpLotto.Controls.Add(Me.txtDataProdLotto)
        Me.grpLotto.Controls.Add(Me.Label6)
        Me.grpLotto.Controls.Add(Me.txtGiacenzaLottoSeriale)
        Me.grpLotto.Location = New System.Drawing.Point(12, 100)
        Me.grpLotto.Name = "grpLotto"
        Me.grpLotto.Size = New System.Drawing.Size(440, 110)
        Me.grpLotto.TabIndex = 5
        Me.grpLotto.Text = "Lotto / Seriale"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Lotto / Seriale"
        '
        'txtLottoSeriale
        '
        Me.txtLottoSeriale.Location = New System.Drawing.Point(128, 21)
        Me.txtLottoSeriale.Name = "txtLottoSeriale"
        Me.txtLottoSeriale.Size = New System.Drawing.Size(180, 21)
        Me.txtLottoSeriale.TabIndex = 1
        '
        'btnElencoLotti
        '
        Me.btnElencoLotti.Location = New System.Drawing.Point(314, 19)
        Me.btnElencoLotti.Name = "btnElencoLotti"
        Me.btnElencoLotti.Size = New System.Drawing.Size(110, 25)
        Me.btnElencoLotti.TabIndex = 2
        Me.btnElencoLotti.Text = "Elenco lotti"
        Me.btnElencoLotti.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Scadenza"
        '
        'txtDataScadenza
        '
        Me.txtDataScadenza.Location = New System.Drawing.Point(128, 49)
        Me.txtDataScadenza.Name = "txtDataScadenza"
        Me.txtDataScadenza.Size = New System.Drawing.Size(90, 21)
        Me.txtDataScadenza.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(226, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Produzione"
        '
        'txtDataProdLotto
        '
        Me.txtDataProdLotto.Location = New System.Drawing.Point(314, 49)
        Me.txtDataProdLotto.Name = "txtDataProdLotto"
        Me.txtDataProdLotto.Size = New System.Drawing.Size(90, 21)
        Me.txtDataProdLotto.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Giacenza del lotto"
        '
        'txtGiacenzaLottoSeriale
        '
        Me.txtGiacenzaLottoSeriale.Location = New System.Drawing.Point(128, 77)
        Me.txtGiacenzaLottoSeriale.Name = "txtGiacenzaLottoSeriale"
        Me.txtGiacenzaLottoSeriale.Size = New System.Drawing.Size(90, 21)
        Me.txtGiacenzaLottoSeriale.TabIndex = 8
        Me.txtGiacenzaLottoSeriale.ReadOnly = True
        Me.txtGiacenzaLottoSeriale.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGiacenzaLottoSeriale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 224)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 15)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Nuova giacenza"
        '
        'txtNuovaGiacenza
        '
        Me.txtNuovaGiacenza.Location = New System.Drawing.Point(140, 221)
        Me.txtNuovaGiacenza.Name = "txtNuovaGiacenza"
        Me.txtNuovaGiacenza.Size = New System.Drawing.Size(100, 21)
        Me.txtNuovaGiacenza.TabIndex = 7
        Me.txtNuovaGiacenza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDifferenza
        '
        Me.lblDifferenza.AutoSize = True
        Me.lblDifferenza.Location = New System.Drawing.Point(250, 224)
        Me.lblDifferenza.Name = "lblDifferenza"
        Me.lblDifferenza.Size = New System.Drawing.Size(200, 15)
        Me.lblDifferenza.TabIndex = 8
        Me.lblDifferenza.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 254)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 15)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Data operazione"
        '
        'dteDataOperazione
        '
        Me.dteDataOperazione.Location = New System.Drawing.Point(140, 251)
        Me.dteDataOperazione.Name = "dteDataOperazione"
        Me.dteDataOperazione.Size = New System.Drawing.Size(120, 21)
        Me.dteDataOperazione.TabIndex = 10
        Me.dteDataOperazione.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 284)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 15)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Note"
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(140, 281)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(312, 21)
        Me.txtNote.TabIndex = 12
        '
        'btnRegistra
        '
        Me.btnRegistra.Location = New System.Drawing.Point(272, 360)
        Me.btnRegistra.Name = "btnRegistra"
        Me.btnRegistra.Size = New System.Drawing.Size(85, 28)
        Me.btnRegistra.TabIndex = 13
        Me.btnRegistra.Text = "Registra"
        Me.btnRegistra.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(367, 360)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(85, 28)
        Me.btnChiudi.TabIndex = 14
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'RettificaGiacenza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(470, 400)
        Me.Controls.Add(Me.lblArticolo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbMagazzino)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtGiacenzaAttuale)
        Me.Controls.Add(Me.grpLotto)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNuovaGiacenza)
        Me.Controls.Add(Me.lblDifferenza)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.dteDataOperazione)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.btnRegistra)
        Me.Controls.Add(Me.btnChiudi)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "RettificaGiacenza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rettifica Giacenza"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.grpLotto.ResumeLayout(False)
        Me.grpLotto.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblArticolo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbMagazzino As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtGiacenzaAttuale As System.Windows.Forms.TextBox
    Friend WithEvents grpLotto As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLottoSeriale As System.Windows.Forms.TextBox
    Friend WithEvents btnElencoLotti As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDataScadenza As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDataProdLotto As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtGiacenzaLottoSeriale As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNuovaGiacenza As System.Windows.Forms.TextBox
    Friend WithEvents lblDifferenza As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dteDataOperazione As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents btnRegistra As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
