<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class prgBarcodeGen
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
        Me.pbGenerazione = New System.Windows.Forms.ProgressBar()
        Me.lblConteggio = New System.Windows.Forms.Label()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(12, 12)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(390, 15)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Generazione dei codici a barre degli articoli selezionati..."
        '
        'pbGenerazione
        '
        Me.pbGenerazione.Location = New System.Drawing.Point(12, 40)
        Me.pbGenerazione.Name = "pbGenerazione"
        Me.pbGenerazione.Size = New System.Drawing.Size(394, 22)
        Me.pbGenerazione.TabIndex = 1
        '
        'lblConteggio
        '
        Me.lblConteggio.AutoSize = True
        Me.lblConteggio.Location = New System.Drawing.Point(12, 72)
        Me.lblConteggio.Name = "lblConteggio"
        Me.lblConteggio.Size = New System.Drawing.Size(390, 15)
        Me.lblConteggio.TabIndex = 2
        Me.lblConteggio.Text = ""
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(321, 110)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(85, 28)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Text = "Interrompi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'prgBarcodeGen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(420, 150)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.pbGenerazione)
        Me.Controls.Add(Me.lblConteggio)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "prgBarcodeGen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generazione codici a barre"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ControlBox = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents pbGenerazione As System.Windows.Forms.ProgressBar
    Friend WithEvents lblConteggio As System.Windows.Forms.Label
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
