<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPraArtReso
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
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblPrzVenditaIVATO = New System.Windows.Forms.Label()
        Me.txtPrzVenditaIVATO = New System.Windows.Forms.TextBox()
        Me.lblPrezzoVendita = New System.Windows.Forms.Label()
        Me.txtPrezzoVendita = New System.Windows.Forms.TextBox()
        Me.lblPrzAcq4Dec = New System.Windows.Forms.Label()
        Me.txtPrzAcq4Dec = New System.Windows.Forms.TextBox()
        Me.btnConferma = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblInfo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblInfo.ForeColor = System.Drawing.Color.White
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(400, 36)
        Me.lblInfo.Text = "Prezzo dell'articolo reso"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPrzVenditaIVATO
        '
        Me.lblPrzVenditaIVATO.AutoSize = True
        Me.lblPrzVenditaIVATO.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblPrzVenditaIVATO.Location = New System.Drawing.Point(12, 56)
        Me.lblPrzVenditaIVATO.Name = "lblPrzVenditaIVATO"
        Me.lblPrzVenditaIVATO.Text = "Prezzo IVA inclusa"
        '
        'txtPrzVenditaIVATO
        '
        Me.txtPrzVenditaIVATO.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtPrzVenditaIVATO.Location = New System.Drawing.Point(200, 48)
        Me.txtPrzVenditaIVATO.Name = "txtPrzVenditaIVATO"
        Me.txtPrzVenditaIVATO.Size = New System.Drawing.Size(186, 33)
        Me.txtPrzVenditaIVATO.TabIndex = 0
        Me.txtPrzVenditaIVATO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPrezzoVendita
        '
        Me.lblPrezzoVendita.AutoSize = True
        Me.lblPrezzoVendita.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblPrezzoVendita.Location = New System.Drawing.Point(12, 98)
        Me.lblPrezzoVendita.Name = "lblPrezzoVendita"
        Me.lblPrezzoVendita.Text = "Prezzo IVA esclusa"
        '
        'txtPrezzoVendita
        '
        Me.txtPrezzoVendita.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtPrezzoVendita.Location = New System.Drawing.Point(200, 92)
        Me.txtPrezzoVendita.Name = "txtPrezzoVendita"
        Me.txtPrezzoVendita.Size = New System.Drawing.Size(186, 29)
        Me.txtPrezzoVendita.TabIndex = 1
        Me.txtPrezzoVendita.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPrzAcq4Dec
        '
        Me.lblPrzAcq4Dec.AutoSize = True
        Me.lblPrzAcq4Dec.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblPrzAcq4Dec.Location = New System.Drawing.Point(12, 138)
        Me.lblPrzAcq4Dec.Name = "lblPrzAcq4Dec"
        Me.lblPrzAcq4Dec.Text = "Prezzo unitario (4 decimali)"
        '
        'txtPrzAcq4Dec
        '
        Me.txtPrzAcq4Dec.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtPrzAcq4Dec.Location = New System.Drawing.Point(200, 132)
        Me.txtPrzAcq4Dec.Name = "txtPrzAcq4Dec"
        Me.txtPrzAcq4Dec.Size = New System.Drawing.Size(186, 29)
        Me.txtPrzAcq4Dec.TabIndex = 2
        Me.txtPrzAcq4Dec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnConferma
        '
        Me.btnConferma.BackColor = System.Drawing.Color.LightGreen
        Me.btnConferma.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnConferma.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnConferma.Location = New System.Drawing.Point(140, 176)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(120, 46)
        Me.btnConferma.TabIndex = 3
        Me.btnConferma.Text = "Conferma"
        Me.btnConferma.UseVisualStyleBackColor = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAnnulla.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.btnAnnulla.Location = New System.Drawing.Point(266, 176)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(120, 46)
        Me.btnAnnulla.TabIndex = 4
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'frmPraArtReso
        '
        Me.AcceptButton = Me.btnConferma
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(400, 232)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblPrzVenditaIVATO)
        Me.Controls.Add(Me.txtPrzVenditaIVATO)
        Me.Controls.Add(Me.lblPrezzoVendita)
        Me.Controls.Add(Me.txtPrezzoVendita)
        Me.Controls.Add(Me.lblPrzAcq4Dec)
        Me.Controls.Add(Me.txtPrzAcq4Dec)
        Me.Controls.Add(Me.btnConferma)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPraArtReso"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Articolo reso"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblPrzVenditaIVATO As System.Windows.Forms.Label
    Friend WithEvents txtPrzVenditaIVATO As System.Windows.Forms.TextBox
    Friend WithEvents lblPrezzoVendita As System.Windows.Forms.Label
    Friend WithEvents txtPrezzoVendita As System.Windows.Forms.TextBox
    Friend WithEvents lblPrzAcq4Dec As System.Windows.Forms.Label
    Friend WithEvents txtPrzAcq4Dec As System.Windows.Forms.TextBox
    Friend WithEvents btnConferma As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
