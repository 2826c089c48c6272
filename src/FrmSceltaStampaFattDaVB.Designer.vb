<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSceltaStampaFattDaVB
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
        Me.btnAnteprima = New System.Windows.Forms.Button()
        Me.btnPDF = New System.Windows.Forms.Button()
        Me.btnApriFattura = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblInfo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblInfo.ForeColor = System.Drawing.Color.White
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(360, 50)
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAnteprima
        '
        Me.btnAnteprima.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnteprima.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAnteprima.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.btnAnteprima.Location = New System.Drawing.Point(30, 62)
        Me.btnAnteprima.Name = "btnAnteprima"
        Me.btnAnteprima.Size = New System.Drawing.Size(300, 46)
        Me.btnAnteprima.TabIndex = 0
        Me.btnAnteprima.Text = "Anteprima e stampa"
        Me.btnAnteprima.UseVisualStyleBackColor = False
        '
        'btnPDF
        '
        Me.btnPDF.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPDF.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPDF.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.btnPDF.Location = New System.Drawing.Point(30, 116)
        Me.btnPDF.Name = "btnPDF"
        Me.btnPDF.Size = New System.Drawing.Size(300, 46)
        Me.btnPDF.TabIndex = 1
        Me.btnPDF.Text = "Crea PDF / invia per email"
        Me.btnPDF.UseVisualStyleBackColor = False
        '
        'btnApriFattura
        '
        Me.btnApriFattura.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriFattura.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApriFattura.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.btnApriFattura.Location = New System.Drawing.Point(30, 170)
        Me.btnApriFattura.Name = "btnApriFattura"
        Me.btnApriFattura.Size = New System.Drawing.Size(300, 46)
        Me.btnApriFattura.TabIndex = 2
        Me.btnApriFattura.Text = "Apri la fattura"
        Me.btnApriFattura.UseVisualStyleBackColor = False
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnChiudi.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.btnChiudi.Location = New System.Drawing.Point(30, 224)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(300, 46)
        Me.btnChiudi.TabIndex = 3
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'FrmSceltaStampaFattDaVB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(360, 284)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnAnteprima)
        Me.Controls.Add(Me.btnPDF)
        Me.Controls.Add(Me.btnApriFattura)
        Me.Controls.Add(Me.btnChiudi)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSceltaStampaFattDaVB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa fattura"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnAnteprima As System.Windows.Forms.Button
    Friend WithEvents btnPDF As System.Windows.Forms.Button
    Friend WithEvents btnApriFattura As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
