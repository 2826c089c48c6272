<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InsArticoliManuale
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
        Me.lbl_txtDescrizione = New System.Windows.Forms.Label()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.lbl_txtCodArticolo = New System.Windows.Forms.Label()
        Me.txtCodArticolo = New System.Windows.Forms.TextBox()
        Me.lbl_txtUM = New System.Windows.Forms.Label()
        Me.txtUM = New System.Windows.Forms.TextBox()
        Me.lbl_txtQta = New System.Windows.Forms.Label()
        Me.txtQta = New System.Windows.Forms.TextBox()
        Me.lbl_txtSconto1 = New System.Windows.Forms.Label()
        Me.txtSconto1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtPrezzo = New System.Windows.Forms.Label()
        Me.txtPrezzo = New System.Windows.Forms.TextBox()
        Me.lbl_txtPrezzoIvato = New System.Windows.Forms.Label()
        Me.txtPrezzoIvato = New System.Windows.Forms.TextBox()
        Me.lbl_cmbIva = New System.Windows.Forms.Label()
        Me.cmbIva = New System.Windows.Forms.ComboBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnInserisci = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_txtDescrizione
        '
        Me.lbl_txtDescrizione.AutoSize = True
        Me.lbl_txtDescrizione.Location = New System.Drawing.Point(9, 8)
        Me.lbl_txtDescrizione.Name = "lbl_txtDescrizione"
        Me.lbl_txtDescrizione.Text = "Descrizione"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(12, 24)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Multiline = True
        Me.txtDescrizione.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescrizione.Size = New System.Drawing.Size(556, 52)
        Me.txtDescrizione.TabIndex = 0
        '
        'lbl_txtCodArticolo
        '
        Me.lbl_txtCodArticolo.AutoSize = True
        Me.lbl_txtCodArticolo.Location = New System.Drawing.Point(9, 80)
        Me.lbl_txtCodArticolo.Name = "lbl_txtCodArticolo"
        Me.lbl_txtCodArticolo.Text = "Codice"
        '
        'txtCodArticolo
        '
        Me.txtCodArticolo.Location = New System.Drawing.Point(12, 96)
        Me.txtCodArticolo.Name = "txtCodArticolo"
        Me.txtCodArticolo.Size = New System.Drawing.Size(140, 22)
        Me.txtCodArticolo.TabIndex = 1
        '
        'lbl_txtUM
        '
        Me.lbl_txtUM.AutoSize = True
        Me.lbl_txtUM.Location = New System.Drawing.Point(157, 80)
        Me.lbl_txtUM.Name = "lbl_txtUM"
        Me.lbl_txtUM.Text = "U.M."
        '
        'txtUM
        '
        Me.txtUM.Location = New System.Drawing.Point(160, 96)
        Me.txtUM.Name = "txtUM"
        Me.txtUM.Size = New System.Drawing.Size(60, 22)
        Me.txtUM.TabIndex = 2
        '
        'lbl_txtQta
        '
        Me.lbl_txtQta.AutoSize = True
        Me.lbl_txtQta.Location = New System.Drawing.Point(225, 80)
        Me.lbl_txtQta.Name = "lbl_txtQta"
        Me.lbl_txtQta.Text = "Quantità"
        '
        'txtQta
        '
        Me.txtQta.Location = New System.Drawing.Point(228, 96)
        Me.txtQta.Name = "txtQta"
        Me.txtQta.Size = New System.Drawing.Size(80, 22)
        Me.txtQta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtQta.TabIndex = 3
        '
        'lbl_txtSconto1
        '
        Me.lbl_txtSconto1.AutoSize = True
        Me.lbl_txtSconto1.Location = New System.Drawing.Point(313, 80)
        Me.lbl_txtSconto1.Name = "lbl_txtSconto1"
        Me.lbl_txtSconto1.Text = "Sconto %"
        '
        'txtSconto1
        '
        Me.txtSconto1.Location = New System.Drawing.Point(316, 96)
        Me.txtSconto1.Name = "txtSconto1"
        Me.txtSconto1.Size = New System.Drawing.Size(70, 22)
        Me.txtSconto1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSconto1.TabIndex = 4
        '
        'lbl_txtPrezzo
        '
        Me.lbl_txtPrezzo.AutoSize = True
        Me.lbl_txtPrezzo.Location = New System.Drawing.Point(9, 126)
        Me.lbl_txtPrezzo.Name = "lbl_txtPrezzo"
        Me.lbl_txtPrezzo.Text = "Prezzo IVA escl."
        '
        'txtPrezzo
        '
        Me.txtPrezzo.Location = New System.Drawing.Point(12, 142)
        Me.txtPrezzo.Name = "txtPrezzo"
        Me.txtPrezzo.Size = New System.Drawing.Size(120, 22)
        Me.txtPrezzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrezzo.TabIndex = 5
        '
        'lbl_txtPrezzoIvato
        '
        Me.lbl_txtPrezzoIvato.AutoSize = True
        Me.lbl_txtPrezzoIvato.Location = New System.Drawing.Point(137, 126)
        Me.lbl_txtPrezzoIvato.Name = "lbl_txtPrezzoIvato"
        Me.lbl_txtPrezzoIvato.Text = "Prezzo IVA incl."
        '
        'txtPrezzoIvato
        '
        Me.txtPrezzoIvato.Location = New System.Drawing.Point(140, 142)
        Me.txtPrezzoIvato.Name = "txtPrezzoIvato"
        Me.txtPrezzoIvato.Size = New System.Drawing.Size(120, 22)
        Me.txtPrezzoIvato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrezzoIvato.TabIndex = 6
        '
        'lbl_cmbIva
        '
        Me.lbl_cmbIva.AutoSize = True
        Me.lbl_cmbIva.Location = New System.Drawing.Point(265, 126)
        Me.lbl_cmbIva.Name = "lbl_cmbIva"
        Me.lbl_cmbIva.Text = "Aliquota IVA"
        '
        'cmbIva
        '
        Me.cmbIva.Location = New System.Drawing.Point(268, 142)
        Me.cmbIva.Name = "cmbIva"
        Me.cmbIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIva.Size = New System.Drawing.Size(300, 21)
        Me.cmbIva.TabIndex = 7
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblInfo.Location = New System.Drawing.Point(9, 188)
        Me.lblInfo.Name = "lblInfo"
        '
        'btnInserisci
        '
        Me.btnInserisci.Location = New System.Drawing.Point(374, 180)
        Me.btnInserisci.Name = "btnInserisci"
        Me.btnInserisci.Size = New System.Drawing.Size(94, 32)
        Me.btnInserisci.TabIndex = 20
        Me.btnInserisci.Text = "Inserisci"
        Me.btnInserisci.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Location = New System.Drawing.Point(474, 180)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(94, 32)
        Me.btnEsci.TabIndex = 21
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'InsArticoliManuale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(580, 224)
        Me.Controls.Add(Me.lbl_txtDescrizione)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.lbl_txtCodArticolo)
        Me.Controls.Add(Me.txtCodArticolo)
        Me.Controls.Add(Me.lbl_txtUM)
        Me.Controls.Add(Me.txtUM)
        Me.Controls.Add(Me.lbl_txtQta)
        Me.Controls.Add(Me.txtQta)
        Me.Controls.Add(Me.lbl_txtSconto1)
        Me.Controls.Add(Me.txtSconto1)
        Me.Controls.Add(Me.lbl_txtPrezzo)
        Me.Controls.Add(Me.txtPrezzo)
        Me.Controls.Add(Me.lbl_txtPrezzoIvato)
        Me.Controls.Add(Me.txtPrezzoIvato)
        Me.Controls.Add(Me.lbl_cmbIva)
        Me.Controls.Add(Me.cmbIva)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnInserisci)
        Me.Controls.Add(Me.btnEsci)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InsArticoliManuale"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inserimento Libero"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_txtDescrizione As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtCodArticolo As System.Windows.Forms.Label
    Friend WithEvents txtCodArticolo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtUM As System.Windows.Forms.Label
    Friend WithEvents txtUM As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtQta As System.Windows.Forms.Label
    Friend WithEvents txtQta As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtSconto1 As System.Windows.Forms.Label
    Friend WithEvents txtSconto1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPrezzo As System.Windows.Forms.Label
    Friend WithEvents txtPrezzo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPrezzoIvato As System.Windows.Forms.Label
    Friend WithEvents txtPrezzoIvato As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cmbIva As System.Windows.Forms.Label
    Friend WithEvents cmbIva As System.Windows.Forms.ComboBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnInserisci As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
