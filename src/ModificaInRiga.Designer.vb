<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModificaInRiga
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
        Me.lbl_txtCategoria = New System.Windows.Forms.Label()
        Me.txtCategoria = New System.Windows.Forms.TextBox()
        Me.lbl_cmbMagazzino = New System.Windows.Forms.Label()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.lbl_txtQta = New System.Windows.Forms.Label()
        Me.txtQta = New System.Windows.Forms.TextBox()
        Me.lbl_txtPrzUnit = New System.Windows.Forms.Label()
        Me.txtPrzUnit = New System.Windows.Forms.TextBox()
        Me.lbl_txtPrzIvato = New System.Windows.Forms.Label()
        Me.txtPrzIvato = New System.Windows.Forms.TextBox()
        Me.lbl_cmbIva = New System.Windows.Forms.Label()
        Me.cmbIva = New System.Windows.Forms.ComboBox()
        Me.lbl_txtSc1 = New System.Windows.Forms.Label()
        Me.txtSc1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtSc2 = New System.Windows.Forms.Label()
        Me.txtSc2 = New System.Windows.Forms.TextBox()
        Me.lbl_txtSc3 = New System.Windows.Forms.Label()
        Me.txtSc3 = New System.Windows.Forms.TextBox()
        Me.lbl_cmbTipoConto = New System.Windows.Forms.Label()
        Me.cmbTipoConto = New System.Windows.Forms.ComboBox()
        Me.btnConferma = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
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
        'lbl_txtCategoria
        '
        Me.lbl_txtCategoria.AutoSize = True
        Me.lbl_txtCategoria.Location = New System.Drawing.Point(225, 80)
        Me.lbl_txtCategoria.Name = "lbl_txtCategoria"
        Me.lbl_txtCategoria.Text = "Categoria"
        '
        'txtCategoria
        '
        Me.txtCategoria.Location = New System.Drawing.Point(228, 96)
        Me.txtCategoria.Name = "txtCategoria"
        Me.txtCategoria.Size = New System.Drawing.Size(160, 22)
        Me.txtCategoria.ReadOnly = True
        Me.txtCategoria.TabIndex = 3
        '
        'lbl_cmbMagazzino
        '
        Me.lbl_cmbMagazzino.AutoSize = True
        Me.lbl_cmbMagazzino.Location = New System.Drawing.Point(393, 80)
        Me.lbl_cmbMagazzino.Name = "lbl_cmbMagazzino"
        Me.lbl_cmbMagazzino.Text = "Magazzino"
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.Location = New System.Drawing.Point(396, 96)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.Size = New System.Drawing.Size(172, 21)
        Me.cmbMagazzino.TabIndex = 4
        '
        'lbl_txtQta
        '
        Me.lbl_txtQta.AutoSize = True
        Me.lbl_txtQta.Location = New System.Drawing.Point(9, 126)
        Me.lbl_txtQta.Name = "lbl_txtQta"
        Me.lbl_txtQta.Text = "Quantità"
        '
        'txtQta
        '
        Me.txtQta.Location = New System.Drawing.Point(12, 142)
        Me.txtQta.Name = "txtQta"
        Me.txtQta.Size = New System.Drawing.Size(90, 22)
        Me.txtQta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtQta.TabIndex = 5
        '
        'lbl_txtPrzUnit
        '
        Me.lbl_txtPrzUnit.AutoSize = True
        Me.lbl_txtPrzUnit.Location = New System.Drawing.Point(107, 126)
        Me.lbl_txtPrzUnit.Name = "lbl_txtPrzUnit"
        Me.lbl_txtPrzUnit.Text = "Prezzo IVA escl."
        '
        'txtPrzUnit
        '
        Me.txtPrzUnit.Location = New System.Drawing.Point(110, 142)
        Me.txtPrzUnit.Name = "txtPrzUnit"
        Me.txtPrzUnit.Size = New System.Drawing.Size(110, 22)
        Me.txtPrzUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrzUnit.TabIndex = 6
        '
        'lbl_txtPrzIvato
        '
        Me.lbl_txtPrzIvato.AutoSize = True
        Me.lbl_txtPrzIvato.Location = New System.Drawing.Point(225, 126)
        Me.lbl_txtPrzIvato.Name = "lbl_txtPrzIvato"
        Me.lbl_txtPrzIvato.Text = "Prezzo IVA incl."
        '
        'txtPrzIvato
        '
        Me.txtPrzIvato.Location = New System.Drawing.Point(228, 142)
        Me.txtPrzIvato.Name = "txtPrzIvato"
        Me.txtPrzIvato.Size = New System.Drawing.Size(110, 22)
        Me.txtPrzIvato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrzIvato.TabIndex = 7
        '
        'lbl_cmbIva
        '
        Me.lbl_cmbIva.AutoSize = True
        Me.lbl_cmbIva.Location = New System.Drawing.Point(343, 126)
        Me.lbl_cmbIva.Name = "lbl_cmbIva"
        Me.lbl_cmbIva.Text = "Aliquota IVA"
        '
        'cmbIva
        '
        Me.cmbIva.Location = New System.Drawing.Point(346, 142)
        Me.cmbIva.Name = "cmbIva"
        Me.cmbIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIva.Size = New System.Drawing.Size(222, 21)
        Me.cmbIva.TabIndex = 8
        '
        'lbl_txtSc1
        '
        Me.lbl_txtSc1.AutoSize = True
        Me.lbl_txtSc1.Location = New System.Drawing.Point(9, 172)
        Me.lbl_txtSc1.Name = "lbl_txtSc1"
        Me.lbl_txtSc1.Text = "Sconto 1 %"
        '
        'txtSc1
        '
        Me.txtSc1.Location = New System.Drawing.Point(12, 188)
        Me.txtSc1.Name = "txtSc1"
        Me.txtSc1.Size = New System.Drawing.Size(70, 22)
        Me.txtSc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSc1.TabIndex = 9
        '
        'lbl_txtSc2
        '
        Me.lbl_txtSc2.AutoSize = True
        Me.lbl_txtSc2.Location = New System.Drawing.Point(87, 172)
        Me.lbl_txtSc2.Name = "lbl_txtSc2"
        Me.lbl_txtSc2.Text = "Sconto 2 %"
        '
        'txtSc2
        '
        Me.txtSc2.Location = New System.Drawing.Point(90, 188)
        Me.txtSc2.Name = "txtSc2"
        Me.txtSc2.Size = New System.Drawing.Size(70, 22)
        Me.txtSc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSc2.TabIndex = 10
        '
        'lbl_txtSc3
        '
        Me.lbl_txtSc3.AutoSize = True
        Me.lbl_txtSc3.Location = New System.Drawing.Point(165, 172)
        Me.lbl_txtSc3.Name = "lbl_txtSc3"
        Me.lbl_txtSc3.Text = "Sconto 3 %"
        '
        'txtSc3
        '
        Me.txtSc3.Location = New System.Drawing.Point(168, 188)
        Me.txtSc3.Name = "txtSc3"
        Me.txtSc3.Size = New System.Drawing.Size(70, 22)
        Me.txtSc3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSc3.TabIndex = 11
        '
        'lbl_cmbTipoConto
        '
        Me.lbl_cmbTipoConto.AutoSize = True
        Me.lbl_cmbTipoConto.Location = New System.Drawing.Point(243, 172)
        Me.lbl_cmbTipoConto.Name = "lbl_cmbTipoConto"
        Me.lbl_cmbTipoConto.Text = "Tipo di conto"
        '
        'cmbTipoConto
        '
        Me.cmbTipoConto.Location = New System.Drawing.Point(246, 188)
        Me.cmbTipoConto.Name = "cmbTipoConto"
        Me.cmbTipoConto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoConto.Size = New System.Drawing.Size(322, 21)
        Me.cmbTipoConto.TabIndex = 12
        '
        'btnConferma
        '
        Me.btnConferma.Location = New System.Drawing.Point(374, 226)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(94, 32)
        Me.btnConferma.TabIndex = 20
        Me.btnConferma.Text = "Conferma"
        Me.btnConferma.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(474, 226)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 32)
        Me.btnAnnulla.TabIndex = 21
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'ModificaInRiga
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(580, 270)
        Me.Controls.Add(Me.lbl_txtDescrizione)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.lbl_txtCodArticolo)
        Me.Controls.Add(Me.txtCodArticolo)
        Me.Controls.Add(Me.lbl_txtUM)
        Me.Controls.Add(Me.txtUM)
        Me.Controls.Add(Me.lbl_txtCategoria)
        Me.Controls.Add(Me.txtCategoria)
        Me.Controls.Add(Me.lbl_cmbMagazzino)
        Me.Controls.Add(Me.cmbMagazzino)
        Me.Controls.Add(Me.lbl_txtQta)
        Me.Controls.Add(Me.txtQta)
        Me.Controls.Add(Me.lbl_txtPrzUnit)
        Me.Controls.Add(Me.txtPrzUnit)
        Me.Controls.Add(Me.lbl_txtPrzIvato)
        Me.Controls.Add(Me.txtPrzIvato)
        Me.Controls.Add(Me.lbl_cmbIva)
        Me.Controls.Add(Me.cmbIva)
        Me.Controls.Add(Me.lbl_txtSc1)
        Me.Controls.Add(Me.txtSc1)
        Me.Controls.Add(Me.lbl_txtSc2)
        Me.Controls.Add(Me.txtSc2)
        Me.Controls.Add(Me.lbl_txtSc3)
        Me.Controls.Add(Me.txtSc3)
        Me.Controls.Add(Me.lbl_cmbTipoConto)
        Me.Controls.Add(Me.cmbTipoConto)
        Me.Controls.Add(Me.btnConferma)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ModificaInRiga"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Modifica riga"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_txtDescrizione As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtCodArticolo As System.Windows.Forms.Label
    Friend WithEvents txtCodArticolo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtUM As System.Windows.Forms.Label
    Friend WithEvents txtUM As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtCategoria As System.Windows.Forms.Label
    Friend WithEvents txtCategoria As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cmbMagazzino As System.Windows.Forms.Label
    Friend WithEvents cmbMagazzino As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtQta As System.Windows.Forms.Label
    Friend WithEvents txtQta As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPrzUnit As System.Windows.Forms.Label
    Friend WithEvents txtPrzUnit As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPrzIvato As System.Windows.Forms.Label
    Friend WithEvents txtPrzIvato As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cmbIva As System.Windows.Forms.Label
    Friend WithEvents cmbIva As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_txtSc1 As System.Windows.Forms.Label
    Friend WithEvents txtSc1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtSc2 As System.Windows.Forms.Label
    Friend WithEvents txtSc2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtSc3 As System.Windows.Forms.Label
    Friend WithEvents txtSc3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cmbTipoConto As System.Windows.Forms.Label
    Friend WithEvents cmbTipoConto As System.Windows.Forms.ComboBox
    Friend WithEvents btnConferma As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
