<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAggAliquote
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbIvaAttuale = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbIvaNuova = New System.Windows.Forms.ComboBox()
        Me.grpPrezzi = New System.Windows.Forms.GroupBox()
        Me.opzMantieniNetti = New System.Windows.Forms.RadioButton()
        Me.opzMantieniIvati = New System.Windows.Forms.RadioButton()
        Me.lblConteggio = New System.Windows.Forms.Label()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.grpPrezzi.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sostituisce un codice IVA con un altro negli articoli e nei listini, ricalcolando i prezzi."
        Me.Label1.AutoSize = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Codice IVA attuale"
        '
        'cmbIvaAttuale
        '
        Me.cmbIvaAttuale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIvaAttuale.FormattingEnabled = True
        Me.cmbIvaAttuale.Location = New System.Drawing.Point(150, 49)
        Me.cmbIvaAttuale.Name = "cmbIvaAttuale"
        Me.cmbIvaAttuale.Size = New System.Drawing.Size(300, 21)
        Me.cmbIvaAttuale.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Nuovo codice IVA"
        '
        'cmbIvaNuova
        '
        Me.cmbIvaNuova.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIvaNuova.FormattingEnabled = True
        Me.cmbIvaNuova.Location = New System.Drawing.Point(150, 81)
        Me.cmbIvaNuova.Name = "cmbIvaNuova"
        Me.cmbIvaNuova.Size = New System.Drawing.Size(300, 21)
        Me.cmbIvaNuova.TabIndex = 4
        '
        'grpPrezzi
        '
        Me.grpPrezzi.Controls.Add(Me.opzMantieniNetti)
        Me.grpPrezzi.Controls.Add(Me.opzMantieniIvati)
        Me.grpPrezzi.Location = New System.Drawing.Point(12, 114)
        Me.grpPrezzi.Name = "grpPrezzi"
        Me.grpPrezzi.Size = New System.Drawing.Size(438, 76)
        Me.grpPrezzi.TabIndex = 5
        Me.grpPrezzi.Text = "Prezzi dei listini"
        '
        'opzMantieniNetti
        '
        Me.opzMantieniNetti.AutoSize = True
        Me.opzMantieniNetti.Location = New System.Drawing.Point(12, 22)
        Me.opzMantieniNetti.Name = "opzMantieniNetti"
        Me.opzMantieniNetti.Size = New System.Drawing.Size(400, 17)
        Me.opzMantieniNetti.TabIndex = 0
        Me.opzMantieniNetti.Text = "Mantieni i prezzi netti (ricalcola i prezzi ivati)"
        Me.opzMantieniNetti.Checked = True
        '
        'opzMantieniIvati
        '
        Me.opzMantieniIvati.AutoSize = True
        Me.opzMantieniIvati.Location = New System.Drawing.Point(12, 46)
        Me.opzMantieniIvati.Name = "opzMantieniIvati"
        Me.opzMantieniIvati.Size = New System.Drawing.Size(400, 17)
        Me.opzMantieniIvati.TabIndex = 1
        Me.opzMantieniIvati.Text = "Mantieni i prezzi ivati (ricalcola i prezzi netti)"
        '
        'lblConteggio
        '
        Me.lblConteggio.AutoSize = True
        Me.lblConteggio.Location = New System.Drawing.Point(12, 202)
        Me.lblConteggio.Name = "lblConteggio"
        Me.lblConteggio.Size = New System.Drawing.Size(440, 15)
        Me.lblConteggio.TabIndex = 6
        Me.lblConteggio.Text = ""
        '
        'btnAggiorna
        '
        Me.btnAggiorna.Location = New System.Drawing.Point(270, 258)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(85, 28)
        Me.btnAggiorna.TabIndex = 7
        Me.btnAggiorna.Text = "Aggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(365, 258)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(85, 28)
        Me.btnChiudi.TabIndex = 8
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'FormAggAliquote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(470, 300)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbIvaAttuale)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbIvaNuova)
        Me.Controls.Add(Me.grpPrezzi)
        Me.Controls.Add(Me.lblConteggio)
        Me.Controls.Add(Me.btnAggiorna)
        Me.Controls.Add(Me.btnChiudi)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FormAggAliquote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aggiorna Aliquote IVA"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.grpPrezzi.ResumeLayout(False)
        Me.grpPrezzi.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbIvaAttuale As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbIvaNuova As System.Windows.Forms.ComboBox
    Friend WithEvents grpPrezzi As System.Windows.Forms.GroupBox
    Friend WithEvents opzMantieniNetti As System.Windows.Forms.RadioButton
    Friend WithEvents opzMantieniIvati As System.Windows.Forms.RadioButton
    Friend WithEvents lblConteggio As System.Windows.Forms.Label
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
