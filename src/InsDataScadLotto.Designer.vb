<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InsDataScadLotto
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
        Me.lblLotto = New System.Windows.Forms.Label()
        Me.txtLottoSeriale = New System.Windows.Forms.TextBox()
        Me.btnElencoLotti = New System.Windows.Forms.Button()
        Me.lblTipoData = New System.Windows.Forms.Label()
        Me.txtDataScadenza = New System.Windows.Forms.TextBox()
        Me.dteData = New System.Windows.Forms.DateTimePicker()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblArticolo
        '
        Me.lblArticolo.AutoSize = True
        Me.lblArticolo.Location = New System.Drawing.Point(12, 12)
        Me.lblArticolo.Name = "lblArticolo"
        Me.lblArticolo.Size = New System.Drawing.Size(390, 15)
        Me.lblArticolo.TabIndex = 0
        Me.lblArticolo.Text = ""
        Me.lblArticolo.ForeColor = System.Drawing.Color.Navy
        '
        'lblLotto
        '
        Me.lblLotto.AutoSize = True
        Me.lblLotto.Location = New System.Drawing.Point(12, 44)
        Me.lblLotto.Name = "lblLotto"
        Me.lblLotto.Size = New System.Drawing.Size(90, 15)
        Me.lblLotto.TabIndex = 1
        Me.lblLotto.Text = "Lotto / Seriale"
        '
        'txtLottoSeriale
        '
        Me.txtLottoSeriale.Location = New System.Drawing.Point(120, 41)
        Me.txtLottoSeriale.Name = "txtLottoSeriale"
        Me.txtLottoSeriale.Size = New System.Drawing.Size(190, 21)
        Me.txtLottoSeriale.TabIndex = 2
        '
        'btnElencoLotti
        '
        Me.btnElencoLotti.Location = New System.Drawing.Point(316, 39)
        Me.btnElencoLotti.Name = "btnElencoLotti"
        Me.btnElencoLotti.Size = New System.Drawing.Size(90, 25)
        Me.btnElencoLotti.TabIndex = 3
        Me.btnElencoLotti.Text = "Elenco lotti"
        Me.btnElencoLotti.UseVisualStyleBackColor = True
        '
        'lblTipoData
        '
        Me.lblTipoData.AutoSize = True
        Me.lblTipoData.Location = New System.Drawing.Point(12, 78)
        Me.lblTipoData.Name = "lblTipoData"
        Me.lblTipoData.Size = New System.Drawing.Size(90, 15)
        Me.lblTipoData.TabIndex = 4
        Me.lblTipoData.Text = "Data Scadenza"
        '
        'txtDataScadenza
        '
        Me.txtDataScadenza.Location = New System.Drawing.Point(120, 75)
        Me.txtDataScadenza.Name = "txtDataScadenza"
        Me.txtDataScadenza.Size = New System.Drawing.Size(100, 21)
        Me.txtDataScadenza.TabIndex = 5
        '
        'dteData
        '
        Me.dteData.Location = New System.Drawing.Point(226, 75)
        Me.dteData.Name = "dteData"
        Me.dteData.Size = New System.Drawing.Size(18, 21)
        Me.dteData.TabIndex = 6
        Me.dteData.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 110)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(390, 30)
        Me.lblInfo.TabIndex = 7
        Me.lblInfo.Text = ""
        Me.lblInfo.AutoSize = False
        Me.lblInfo.ForeColor = System.Drawing.Color.DimGray
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(226, 170)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 25)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "Conferma"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(321, 170)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(85, 25)
        Me.btnAnnulla.TabIndex = 9
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'InsDataScadLotto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(420, 210)
        Me.Controls.Add(Me.lblArticolo)
        Me.Controls.Add(Me.lblLotto)
        Me.Controls.Add(Me.txtLottoSeriale)
        Me.Controls.Add(Me.btnElencoLotti)
        Me.Controls.Add(Me.lblTipoData)
        Me.Controls.Add(Me.txtDataScadenza)
        Me.Controls.Add(Me.dteData)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "InsDataScadLotto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data del lotto"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblArticolo As System.Windows.Forms.Label
    Friend WithEvents lblLotto As System.Windows.Forms.Label
    Friend WithEvents txtLottoSeriale As System.Windows.Forms.TextBox
    Friend WithEvents btnElencoLotti As System.Windows.Forms.Button
    Friend WithEvents lblTipoData As System.Windows.Forms.Label
    Friend WithEvents txtDataScadenza As System.Windows.Forms.TextBox
    Friend WithEvents dteData As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
