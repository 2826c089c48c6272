<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSubtotaleVB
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
        Me.lblTitTotale = New System.Windows.Forms.Label()
        Me.lblTotale = New System.Windows.Forms.Label()
        Me.lblTitPagamento = New System.Windows.Forms.Label()
        Me.lblPagamentoSelezionato = New System.Windows.Forms.Label()
        Me.btnCambiaPagamento = New System.Windows.Forms.Button()
        Me.lblTitContante = New System.Windows.Forms.Label()
        Me.txtContante = New System.Windows.Forms.TextBox()
        Me.btnEuro5 = New System.Windows.Forms.Button()
        Me.btnEuro10 = New System.Windows.Forms.Button()
        Me.btnEuro20 = New System.Windows.Forms.Button()
        Me.btnEuro50 = New System.Windows.Forms.Button()
        Me.btnEuro100 = New System.Windows.Forms.Button()
        Me.btnImportoEsatto = New System.Windows.Forms.Button()
        Me.lblTitResto = New System.Windows.Forms.Label()
        Me.lblResto = New System.Windows.Forms.Label()
        Me.lblCFPIVA = New System.Windows.Forms.Label()
        Me.txtCFPIVA = New System.Windows.Forms.TextBox()
        Me.panPulsanti = New System.Windows.Forms.Panel()
        Me.btnScontrino = New System.Windows.Forms.Button()
        Me.btnScontrinoParlante = New System.Windows.Forms.Button()
        Me.btnFattura = New System.Windows.Forms.Button()
        Me.btnSospendi = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.panPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitTotale
        '
        Me.lblTitTotale.AutoSize = True
        Me.lblTitTotale.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitTotale.Location = New System.Drawing.Point(16, 18)
        Me.lblTitTotale.Name = "lblTitTotale"
        Me.lblTitTotale.Text = "TOTALE"
        '
        'lblTotale
        '
        Me.lblTotale.BackColor = System.Drawing.Color.Black
        Me.lblTotale.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotale.ForeColor = System.Drawing.Color.Lime
        Me.lblTotale.Location = New System.Drawing.Point(190, 10)
        Me.lblTotale.Name = "lblTotale"
        Me.lblTotale.Size = New System.Drawing.Size(330, 48)
        Me.lblTotale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitPagamento
        '
        Me.lblTitPagamento.AutoSize = True
        Me.lblTitPagamento.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblTitPagamento.Location = New System.Drawing.Point(16, 76)
        Me.lblTitPagamento.Name = "lblTitPagamento"
        Me.lblTitPagamento.Text = "Pagamento"
        '
        'lblPagamentoSelezionato
        '
        Me.lblPagamentoSelezionato.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPagamentoSelezionato.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblPagamentoSelezionato.Location = New System.Drawing.Point(190, 70)
        Me.lblPagamentoSelezionato.Name = "lblPagamentoSelezionato"
        Me.lblPagamentoSelezionato.Size = New System.Drawing.Size(230, 32)
        Me.lblPagamentoSelezionato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCambiaPagamento
        '
        Me.btnCambiaPagamento.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCambiaPagamento.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCambiaPagamento.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnCambiaPagamento.Location = New System.Drawing.Point(426, 70)
        Me.btnCambiaPagamento.Name = "btnCambiaPagamento"
        Me.btnCambiaPagamento.Size = New System.Drawing.Size(94, 32)
        Me.btnCambiaPagamento.TabIndex = 0
        Me.btnCambiaPagamento.Text = "Cambia..."
        Me.btnCambiaPagamento.UseVisualStyleBackColor = False
        '
        'lblTitContante
        '
        Me.lblTitContante.AutoSize = True
        Me.lblTitContante.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblTitContante.Location = New System.Drawing.Point(16, 124)
        Me.lblTitContante.Name = "lblTitContante"
        Me.lblTitContante.Text = "Contante ricevuto"
        '
        'txtContante
        '
        Me.txtContante.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold)
        Me.txtContante.Location = New System.Drawing.Point(190, 116)
        Me.txtContante.Name = "txtContante"
        Me.txtContante.Size = New System.Drawing.Size(330, 39)
        Me.txtContante.TabIndex = 1
        Me.txtContante.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnEuro5
        '
        Me.btnEuro5.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEuro5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEuro5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnEuro5.Location = New System.Drawing.Point(190, 162)
        Me.btnEuro5.Name = "btnEuro5"
        Me.btnEuro5.Size = New System.Drawing.Size(50, 40)
        Me.btnEuro5.TabIndex = 2
        Me.btnEuro5.Tag = "5"
        Me.btnEuro5.Text = "5"
        Me.btnEuro5.UseVisualStyleBackColor = False
        '
        'btnEuro10
        '
        Me.btnEuro10.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEuro10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEuro10.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnEuro10.Location = New System.Drawing.Point(246, 162)
        Me.btnEuro10.Name = "btnEuro10"
        Me.btnEuro10.Size = New System.Drawing.Size(50, 40)
        Me.btnEuro10.TabIndex = 3
        Me.btnEuro10.Tag = "10"
        Me.btnEuro10.Text = "10"
        Me.btnEuro10.UseVisualStyleBackColor = False
        '
        'btnEuro20
        '
        Me.btnEuro20.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEuro20.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEuro20.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnEuro20.Location = New System.Drawing.Point(302, 162)
        Me.btnEuro20.Name = "btnEuro20"
        Me.btnEuro20.Size = New System.Drawing.Size(50, 40)
        Me.btnEuro20.TabIndex = 4
        Me.btnEuro20.Tag = "20"
        Me.btnEuro20.Text = "20"
        Me.btnEuro20.UseVisualStyleBackColor = False
        '
        'btnEuro50
        '
        Me.btnEuro50.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEuro50.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEuro50.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnEuro50.Location = New System.Drawing.Point(358, 162)
        Me.btnEuro50.Name = "btnEuro50"
        Me.btnEuro50.Size = New System.Drawing.Size(50, 40)
        Me.btnEuro50.TabIndex = 5
        Me.btnEuro50.Tag = "50"
        Me.btnEuro50.Text = "50"
        Me.btnEuro50.UseVisualStyleBackColor = False
        '
        'btnEuro100
        '
        Me.btnEuro100.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEuro100.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEuro100.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnEuro100.Location = New System.Drawing.Point(414, 162)
        Me.btnEuro100.Name = "btnEuro100"
        Me.btnEuro100.Size = New System.Drawing.Size(50, 40)
        Me.btnEuro100.TabIndex = 6
        Me.btnEuro100.Tag = "100"
        Me.btnEuro100.Text = "100"
        Me.btnEuro100.UseVisualStyleBackColor = False
        '
        'btnImportoEsatto
        '
        Me.btnImportoEsatto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnImportoEsatto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnImportoEsatto.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnImportoEsatto.Location = New System.Drawing.Point(470, 162)
        Me.btnImportoEsatto.Name = "btnImportoEsatto"
        Me.btnImportoEsatto.Size = New System.Drawing.Size(50, 40)
        Me.btnImportoEsatto.TabIndex = 7
        Me.btnImportoEsatto.Text = "="
        Me.btnImportoEsatto.UseVisualStyleBackColor = False
        '
        'lblTitResto
        '
        Me.lblTitResto.AutoSize = True
        Me.lblTitResto.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitResto.Location = New System.Drawing.Point(16, 222)
        Me.lblTitResto.Name = "lblTitResto"
        Me.lblTitResto.Text = "RESTO"
        '
        'lblResto
        '
        Me.lblResto.BackColor = System.Drawing.Color.Black
        Me.lblResto.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold)
        Me.lblResto.ForeColor = System.Drawing.Color.Yellow
        Me.lblResto.Location = New System.Drawing.Point(190, 212)
        Me.lblResto.Name = "lblResto"
        Me.lblResto.Size = New System.Drawing.Size(330, 48)
        Me.lblResto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCFPIVA
        '
        Me.lblCFPIVA.AutoSize = True
        Me.lblCFPIVA.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblCFPIVA.Location = New System.Drawing.Point(16, 282)
        Me.lblCFPIVA.Name = "lblCFPIVA"
        Me.lblCFPIVA.Text = "C.F. / P.IVA cliente"
        '
        'txtCFPIVA
        '
        Me.txtCFPIVA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCFPIVA.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtCFPIVA.Location = New System.Drawing.Point(190, 276)
        Me.txtCFPIVA.MaxLength = 16
        Me.txtCFPIVA.Name = "txtCFPIVA"
        Me.txtCFPIVA.Size = New System.Drawing.Size(330, 27)
        Me.txtCFPIVA.TabIndex = 8
        '
        'panPulsanti
        '
        Me.panPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.panPulsanti.Controls.Add(Me.btnScontrino)
        Me.panPulsanti.Controls.Add(Me.btnScontrinoParlante)
        Me.panPulsanti.Controls.Add(Me.btnFattura)
        Me.panPulsanti.Controls.Add(Me.btnSospendi)
        Me.panPulsanti.Controls.Add(Me.btnAnnulla)
        Me.panPulsanti.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panPulsanti.Name = "panPulsanti"
        Me.panPulsanti.Size = New System.Drawing.Size(540, 76)
        Me.panPulsanti.TabIndex = 9
        '
        'btnScontrino
        '
        Me.btnScontrino.BackColor = System.Drawing.Color.LightGreen
        Me.btnScontrino.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnScontrino.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnScontrino.Location = New System.Drawing.Point(8, 10)
        Me.btnScontrino.Name = "btnScontrino"
        Me.btnScontrino.Size = New System.Drawing.Size(100, 56)
        Me.btnScontrino.TabIndex = 0
        Me.btnScontrino.Text = "Scontrino"
        Me.btnScontrino.UseVisualStyleBackColor = False
        '
        'btnScontrinoParlante
        '
        Me.btnScontrinoParlante.BackColor = System.Drawing.Color.GhostWhite
        Me.btnScontrinoParlante.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnScontrinoParlante.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnScontrinoParlante.Location = New System.Drawing.Point(114, 10)
        Me.btnScontrinoParlante.Name = "btnScontrinoParlante"
        Me.btnScontrinoParlante.Size = New System.Drawing.Size(100, 56)
        Me.btnScontrinoParlante.TabIndex = 1
        Me.btnScontrinoParlante.Text = "Scontrino parlante"
        Me.btnScontrinoParlante.UseVisualStyleBackColor = False
        '
        'btnFattura
        '
        Me.btnFattura.BackColor = System.Drawing.Color.GhostWhite
        Me.btnFattura.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFattura.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnFattura.Location = New System.Drawing.Point(220, 10)
        Me.btnFattura.Name = "btnFattura"
        Me.btnFattura.Size = New System.Drawing.Size(100, 56)
        Me.btnFattura.TabIndex = 2
        Me.btnFattura.Text = "Fattura (ECR)"
        Me.btnFattura.UseVisualStyleBackColor = False
        '
        'btnSospendi
        '
        Me.btnSospendi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSospendi.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSospendi.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnSospendi.Location = New System.Drawing.Point(326, 10)
        Me.btnSospendi.Name = "btnSospendi"
        Me.btnSospendi.Size = New System.Drawing.Size(100, 56)
        Me.btnSospendi.TabIndex = 3
        Me.btnSospendi.Text = "Sospendi (senza scontrino)"
        Me.btnSospendi.UseVisualStyleBackColor = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAnnulla.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnAnnulla.Location = New System.Drawing.Point(432, 10)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(100, 56)
        Me.btnAnnulla.TabIndex = 4
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'frmSubtotaleVB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(540, 400)
        Me.Controls.Add(Me.lblTitTotale)
        Me.Controls.Add(Me.lblTotale)
        Me.Controls.Add(Me.lblTitPagamento)
        Me.Controls.Add(Me.lblPagamentoSelezionato)
        Me.Controls.Add(Me.btnCambiaPagamento)
        Me.Controls.Add(Me.lblTitContante)
        Me.Controls.Add(Me.txtContante)
        Me.Controls.Add(Me.btnEuro5)
        Me.Controls.Add(Me.btnEuro10)
        Me.Controls.Add(Me.btnEuro20)
        Me.Controls.Add(Me.btnEuro50)
        Me.Controls.Add(Me.btnEuro100)
        Me.Controls.Add(Me.btnImportoEsatto)
        Me.Controls.Add(Me.lblTitResto)
        Me.Controls.Add(Me.lblResto)
        Me.Controls.Add(Me.lblCFPIVA)
        Me.Controls.Add(Me.txtCFPIVA)
        Me.Controls.Add(Me.panPulsanti)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSubtotaleVB"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Subtotale e pagamento"
        Me.panPulsanti.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitTotale As System.Windows.Forms.Label
    Friend WithEvents lblTotale As System.Windows.Forms.Label
    Friend WithEvents lblTitPagamento As System.Windows.Forms.Label
    Friend WithEvents lblPagamentoSelezionato As System.Windows.Forms.Label
    Friend WithEvents btnCambiaPagamento As System.Windows.Forms.Button
    Friend WithEvents lblTitContante As System.Windows.Forms.Label
    Friend WithEvents txtContante As System.Windows.Forms.TextBox
    Friend WithEvents btnEuro5 As System.Windows.Forms.Button
    Friend WithEvents btnEuro10 As System.Windows.Forms.Button
    Friend WithEvents btnEuro20 As System.Windows.Forms.Button
    Friend WithEvents btnEuro50 As System.Windows.Forms.Button
    Friend WithEvents btnEuro100 As System.Windows.Forms.Button
    Friend WithEvents btnImportoEsatto As System.Windows.Forms.Button
    Friend WithEvents lblTitResto As System.Windows.Forms.Label
    Friend WithEvents lblResto As System.Windows.Forms.Label
    Friend WithEvents lblCFPIVA As System.Windows.Forms.Label
    Friend WithEvents txtCFPIVA As System.Windows.Forms.TextBox
    Friend WithEvents panPulsanti As System.Windows.Forms.Panel
    Friend WithEvents btnScontrino As System.Windows.Forms.Button
    Friend WithEvents btnScontrinoParlante As System.Windows.Forms.Button
    Friend WithEvents btnFattura As System.Windows.Forms.Button
    Friend WithEvents btnSospendi As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
