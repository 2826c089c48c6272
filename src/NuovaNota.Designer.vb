<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NuovaNota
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
        Me.lblData = New System.Windows.Forms.Label()
        Me.dteData = New System.Windows.Forms.DateTimePicker()
        Me.chkEseguito = New System.Windows.Forms.CheckBox()
        Me.lblOggetto = New System.Windows.Forms.Label()
        Me.txtOggetto = New System.Windows.Forms.TextBox()
        Me.lblTesto = New System.Windows.Forms.Label()
        Me.txtTesto = New System.Windows.Forms.TextBox()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblData
        '
        Me.lblData.Location = New System.Drawing.Point(15, 18)
        Me.lblData.Name = "lblData"
        Me.lblData.AutoSize = True
        Me.lblData.Text = "Data:"
        '
        'dteData
        '
        Me.dteData.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteData.Location = New System.Drawing.Point(100, 15)
        Me.dteData.Name = "dteData"
        Me.dteData.Size = New System.Drawing.Size(110, 21)
        Me.dteData.TabIndex = 0
        '
        'chkEseguito
        '
        Me.chkEseguito.Location = New System.Drawing.Point(230, 16)
        Me.chkEseguito.Name = "chkEseguito"
        Me.chkEseguito.Size = New System.Drawing.Size(100, 20)
        Me.chkEseguito.TabIndex = 1
        Me.chkEseguito.Text = "Eseguito"
        '
        'lblOggetto
        '
        Me.lblOggetto.Location = New System.Drawing.Point(15, 48)
        Me.lblOggetto.Name = "lblOggetto"
        Me.lblOggetto.AutoSize = True
        Me.lblOggetto.Text = "Oggetto:"
        '
        'txtOggetto
        '
        Me.txtOggetto.Location = New System.Drawing.Point(100, 45)
        Me.txtOggetto.Name = "txtOggetto"
        Me.txtOggetto.Size = New System.Drawing.Size(365, 21)
        Me.txtOggetto.TabIndex = 2
        '
        'lblTesto
        '
        Me.lblTesto.Location = New System.Drawing.Point(15, 78)
        Me.lblTesto.Name = "lblTesto"
        Me.lblTesto.AutoSize = True
        Me.lblTesto.Text = "Testo:"
        '
        'txtTesto
        '
        Me.txtTesto.Multiline = True
        Me.txtTesto.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTesto.Location = New System.Drawing.Point(100, 75)
        Me.txtTesto.Name = "txtTesto"
        Me.txtTesto.Size = New System.Drawing.Size(365, 190)
        Me.txtTesto.TabIndex = 3
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalva.Location = New System.Drawing.Point(100, 283)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(110, 32)
        Me.btnSalva.TabIndex = 4
        Me.btnSalva.Text = "Salva"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.Location = New System.Drawing.Point(355, 283)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(110, 32)
        Me.btnAnnulla.TabIndex = 5
        Me.btnAnnulla.Text = "Annulla"
        '
        'NuovaNota
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(480, 330)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.txtTesto)
        Me.Controls.Add(Me.lblTesto)
        Me.Controls.Add(Me.txtOggetto)
        Me.Controls.Add(Me.lblOggetto)
        Me.Controls.Add(Me.chkEseguito)
        Me.Controls.Add(Me.dteData)
        Me.Controls.Add(Me.lblData)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnAnnulla
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "NuovaNota"
        Me.Text = "Promemoria"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents dteData As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkEseguito As System.Windows.Forms.CheckBox
    Friend WithEvents lblOggetto As System.Windows.Forms.Label
    Friend WithEvents txtOggetto As System.Windows.Forms.TextBox
    Friend WithEvents lblTesto As System.Windows.Forms.Label
    Friend WithEvents txtTesto As System.Windows.Forms.TextBox
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
