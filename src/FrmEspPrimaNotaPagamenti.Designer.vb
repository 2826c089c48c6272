<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEspPrimaNotaPagamenti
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
        Me.lblNumRecord = New System.Windows.Forms.Label()
        Me.lblFormato = New System.Windows.Forms.Label()
        Me.opzExcel = New System.Windows.Forms.RadioButton()
        Me.opzCsv = New System.Windows.Forms.RadioButton()
        Me.chkSegnaEsportati = New System.Windows.Forms.CheckBox()
        Me.lblEsportati = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        '
        'lblNumRecord
        '
        Me.lblNumRecord.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblNumRecord.Location = New System.Drawing.Point(15, 15)
        Me.lblNumRecord.Name = "lblNumRecord"
        Me.lblNumRecord.Size = New System.Drawing.Size(390, 15)
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(15, 47)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.AutoSize = True
        Me.lblFormato.Text = "Formato:"
        '
        'opzExcel
        '
        Me.opzExcel.Location = New System.Drawing.Point(90, 45)
        Me.opzExcel.Name = "opzExcel"
        Me.opzExcel.Size = New System.Drawing.Size(110, 20)
        Me.opzExcel.TabIndex = 0
        Me.opzExcel.Text = "Excel (.xlsx)"
        Me.opzExcel.Checked = True
        '
        'opzCsv
        '
        Me.opzCsv.Location = New System.Drawing.Point(210, 45)
        Me.opzCsv.Name = "opzCsv"
        Me.opzCsv.Size = New System.Drawing.Size(140, 20)
        Me.opzCsv.TabIndex = 1
        Me.opzCsv.Text = "Testo CSV (;)"
        '
        'chkSegnaEsportati
        '
        Me.chkSegnaEsportati.Location = New System.Drawing.Point(15, 80)
        Me.chkSegnaEsportati.Name = "chkSegnaEsportati"
        Me.chkSegnaEsportati.Size = New System.Drawing.Size(330, 20)
        Me.chkSegnaEsportati.TabIndex = 2
        Me.chkSegnaEsportati.Text = "Segna i movimenti come esportati"
        Me.chkSegnaEsportati.Checked = True
        '
        'lblEsportati
        '
        Me.lblEsportati.ForeColor = System.Drawing.Color.DimGray
        Me.lblEsportati.Location = New System.Drawing.Point(15, 108)
        Me.lblEsportati.Name = "lblEsportati"
        Me.lblEsportati.Size = New System.Drawing.Size(390, 40)
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.GhostWhite
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Location = New System.Drawing.Point(180, 178)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(110, 32)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "Esporta"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.Location = New System.Drawing.Point(295, 178)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(110, 32)
        Me.btnAnnulla.TabIndex = 4
        Me.btnAnnulla.Text = "Annulla"
        '
        'SaveFileDialog1
        '
        '
        'FrmEspPrimaNotaPagamenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(420, 225)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblEsportati)
        Me.Controls.Add(Me.chkSegnaEsportati)
        Me.Controls.Add(Me.opzCsv)
        Me.Controls.Add(Me.opzExcel)
        Me.Controls.Add(Me.lblFormato)
        Me.Controls.Add(Me.lblNumRecord)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnAnnulla
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "FrmEspPrimaNotaPagamenti"
        Me.Text = "Esporta prima nota"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblNumRecord As System.Windows.Forms.Label
    Friend WithEvents lblFormato As System.Windows.Forms.Label
    Friend WithEvents opzExcel As System.Windows.Forms.RadioButton
    Friend WithEvents opzCsv As System.Windows.Forms.RadioButton
    Friend WithEvents chkSegnaEsportati As System.Windows.Forms.CheckBox
    Friend WithEvents lblEsportati As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
