<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_AggiornaDatiProdotto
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
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.chkCategoria = New System.Windows.Forms.CheckBox()
        Me.cmbCategoria = New System.Windows.Forms.ComboBox()
        Me.chkCodiceIva = New System.Windows.Forms.CheckBox()
        Me.cmbCodiceIva = New System.Windows.Forms.ComboBox()
        Me.chkFornitore = New System.Windows.Forms.CheckBox()
        Me.cmbFornitore = New System.Windows.Forms.ComboBox()
        Me.chkMagazzino = New System.Windows.Forms.CheckBox()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.chkMarca = New System.Windows.Forms.CheckBox()
        Me.txtMarca = New System.Windows.Forms.TextBox()
        Me.chkUM = New System.Windows.Forms.CheckBox()
        Me.txtUM = New System.Windows.Forms.TextBox()
        Me.chkScortaMinima = New System.Windows.Forms.CheckBox()
        Me.txtScortaMinima = New System.Windows.Forms.TextBox()
        Me.chkQtaRiordino = New System.Windows.Forms.CheckBox()
        Me.txtQtaRiordino = New System.Windows.Forms.TextBox()
        Me.pbAggiornamento = New System.Windows.Forms.ProgressBar()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(12, 12)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(460, 15)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = ""
        '
        'chkCategoria
        '
        Me.chkCategoria.AutoSize = True
        Me.chkCategoria.Location = New System.Drawing.Point(12, 42)
        Me.chkCategoria.Name = "chkCategoria"
        Me.chkCategoria.Size = New System.Drawing.Size(160, 17)
        Me.chkCategoria.TabIndex = 1
        Me.chkCategoria.Text = "Categoria"
        '
        'cmbCategoria
        '
        Me.cmbCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoria.FormattingEnabled = True
        Me.cmbCategoria.Location = New System.Drawing.Point(180, 40)
        Me.cmbCategoria.Name = "cmbCategoria"
        Me.cmbCategoria.Size = New System.Drawing.Size(290, 21)
        Me.cmbCategoria.TabIndex = 2
        '
        'chkCodiceIva
        '
        Me.chkCodiceIva.AutoSize = True
        Me.chkCodiceIva.Location = New System.Drawing.Point(12, 72)
        Me.chkCodiceIva.Name = "chkCodiceIva"
        Me.chkCodiceIva.Size = New System.Drawing.Size(160, 17)
        Me.chkCodiceIva.TabIndex = 3
        Me.chkCodiceIva.Text = "Codice IVA"
        '
        'cmbCodiceIva
        '
        Me.cmbCodiceIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCodiceIva.FormattingEnabled = True
        Me.cmbCodiceIva.Location = New System.Drawing.Point(180, 70)
        Me.cmbCodiceIva.Name = "cmbCodiceIva"
        Me.cmbCodiceIva.Size = New System.Drawing.Size(290, 21)
        Me.cmbCodiceIva.TabIndex = 4
        '
        'chkFornitore
        '
        Me.chkFornitore.AutoSize = True
        Me.chkFornitore.Location = New System.Drawing.Point(12, 102)
        Me.chkFornitore.Name = "chkFornitore"
        Me.chkFornitore.Size = New System.Drawing.Size(160, 17)
        Me.chkFornitore.TabIndex = 5
        Me.chkFornitore.Text = "Fornitore"
        '
        'cmbFornitore
        '
        Me.cmbFornitore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFornitore.FormattingEnabled = True
        Me.cmbFornitore.Location = New System.Drawing.Point(180, 100)
        Me.cmbFornitore.Name = "cmbFornitore"
        Me.cmbFornitore.Size = New System.Drawing.Size(290, 21)
        Me.cmbFornitore.TabIndex = 6
        '
        'chkMagazzino
        '
        Me.chkMagazzino.AutoSize = True
        Me.chkMagazzino.Location = New System.Drawing.Point(12, 132)
        Me.chkMagazzino.Name = "chkMagazzino"
        Me.chkMagazzino.Size = New System.Drawing.Size(160, 17)
        Me.chkMagazzino.TabIndex = 7
        Me.chkMagazzino.Text = "Magazzino associato"
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(180, 130)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(290, 21)
        Me.cmbMagazzino.TabIndex = 8
        '
        'chkMarca
        '
        Me.chkMarca.AutoSize = True
        Me.chkMarca.Location = New System.Drawing.Point(12, 162)
        Me.chkMarca.Name = "chkMarca"
        Me.chkMarca.Size = New System.Drawing.Size(160, 17)
        Me.chkMarca.TabIndex = 9
        Me.chkMarca.Text = "Marca"
        '
        'txtMarca
        '
        Me.txtMarca.Location = New System.Drawing.Point(180, 160)
        Me.txtMarca.Name = "txtMarca"
        Me.txtMarca.Size = New System.Drawing.Size(290, 21)
        Me.txtMarca.TabIndex = 10
        '
        'chkUM
        '
        Me.chkUM.AutoSize = True
        Me.chkUM.Location = New System.Drawing.Point(12, 192)
        Me.chkUM.Name = "chkUM"
        Me.chkUM.Size = New System.Drawing.Size(160, 17)
        Me.chkUM.TabIndex = 11
        Me.chkUM.Text = "Unità di misura"
        '
        'txtUM
        '
        Me.txtUM.Location = New System.Drawing.Point(180, 190)
        Me.txtUM.Name = "txtUM"
        Me.txtUM.Size = New System.Drawing.Size(100, 21)
        Me.txtUM.TabIndex = 12
        '
        'chkScortaMinima
        '
        Me.chkScortaMinima.AutoSize = True
        Me.chkScortaMinima.Location = New System.Drawing.Point(12, 222)
        Me.chkScortaMinima.Name = "chkScortaMinima"
        Me.chkScortaMinima.Size = New System.Drawing.Size(160, 17)
        Me.chkScortaMinima.TabIndex = 13
        Me.chkScortaMinima.Text = "Scorta minima"
        '
        'txtScortaMinima
        '
        Me.txtScortaMinima.Location = New System.Drawing.Point(180, 220)
        Me.txtScortaMinima.Name = "txtScortaMinima"
        Me.txtScortaMinima.Size = New System.Drawing.Size(100, 21)
        Me.txtScortaMinima.TabIndex = 14
        '
        'chkQtaRiordino
        '
        Me.chkQtaRiordino.AutoSize = True
        Me.chkQtaRiordino.Location = New System.Drawing.Point(12, 252)
        Me.chkQtaRiordino.Name = "chkQtaRiordino"
        Me.chkQtaRiordino.Size = New System.Drawing.Size(160, 17)
        Me.chkQtaRiordino.TabIndex = 15
        Me.chkQtaRiordino.Text = "Qtà di riordino"
        '
        'txtQtaRiordino
        '
        Me.txtQtaRiordino.Location = New System.Drawing.Point(180, 250)
        Me.txtQtaRiordino.Name = "txtQtaRiordino"
        Me.txtQtaRiordino.Size = New System.Drawing.Size(100, 21)
        Me.txtQtaRiordino.TabIndex = 16
        '
        'pbAggiornamento
        '
        Me.pbAggiornamento.Location = New System.Drawing.Point(12, 286)
        Me.pbAggiornamento.Name = "pbAggiornamento"
        Me.pbAggiornamento.Size = New System.Drawing.Size(458, 16)
        Me.pbAggiornamento.TabIndex = 17
        '
        'btnAggiorna
        '
        Me.btnAggiorna.Location = New System.Drawing.Point(290, 312)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(85, 28)
        Me.btnAggiorna.TabIndex = 18
        Me.btnAggiorna.Text = "Aggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(385, 312)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(85, 28)
        Me.btnChiudi.TabIndex = 19
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'Form_AggiornaDatiProdotto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(484, 352)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.chkCategoria)
        Me.Controls.Add(Me.cmbCategoria)
        Me.Controls.Add(Me.chkCodiceIva)
        Me.Controls.Add(Me.cmbCodiceIva)
        Me.Controls.Add(Me.chkFornitore)
        Me.Controls.Add(Me.cmbFornitore)
        Me.Controls.Add(Me.chkMagazzino)
        Me.Controls.Add(Me.cmbMagazzino)
        Me.Controls.Add(Me.chkMarca)
        Me.Controls.Add(Me.txtMarca)
        Me.Controls.Add(Me.chkUM)
        Me.Controls.Add(Me.txtUM)
        Me.Controls.Add(Me.chkScortaMinima)
        Me.Controls.Add(Me.txtScortaMinima)
        Me.Controls.Add(Me.chkQtaRiordino)
        Me.Controls.Add(Me.txtQtaRiordino)
        Me.Controls.Add(Me.pbAggiornamento)
        Me.Controls.Add(Me.btnAggiorna)
        Me.Controls.Add(Me.btnChiudi)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Form_AggiornaDatiProdotto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aggiorna dati degli articoli selezionati"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents chkCategoria As System.Windows.Forms.CheckBox
    Friend WithEvents cmbCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents chkCodiceIva As System.Windows.Forms.CheckBox
    Friend WithEvents cmbCodiceIva As System.Windows.Forms.ComboBox
    Friend WithEvents chkFornitore As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFornitore As System.Windows.Forms.ComboBox
    Friend WithEvents chkMagazzino As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMagazzino As System.Windows.Forms.ComboBox
    Friend WithEvents chkMarca As System.Windows.Forms.CheckBox
    Friend WithEvents txtMarca As System.Windows.Forms.TextBox
    Friend WithEvents chkUM As System.Windows.Forms.CheckBox
    Friend WithEvents txtUM As System.Windows.Forms.TextBox
    Friend WithEvents chkScortaMinima As System.Windows.Forms.CheckBox
    Friend WithEvents txtScortaMinima As System.Windows.Forms.TextBox
    Friend WithEvents chkQtaRiordino As System.Windows.Forms.CheckBox
    Friend WithEvents txtQtaRiordino As System.Windows.Forms.TextBox
    Friend WithEvents pbAggiornamento As System.Windows.Forms.ProgressBar
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
