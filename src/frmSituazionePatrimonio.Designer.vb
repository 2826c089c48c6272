<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSituazionePatrimonio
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
        Me.lblAl = New System.Windows.Forms.Label()
        Me.dteAlGiorno = New System.Windows.Forms.DateTimePicker()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.lblAttivitaT = New System.Windows.Forms.Label()
        Me.dgAttivita = New System.Windows.Forms.DataGridView()
        Me.lblPassivitaT = New System.Windows.Forms.Label()
        Me.dgPassivita = New System.Windows.Forms.DataGridView()
        Me.lblTotAttivita = New System.Windows.Forms.Label()
        Me.lblTotPassivita = New System.Windows.Forms.Label()
        Me.lblPatrimonioNetto = New System.Windows.Forms.Label()
        Me.lblNota = New System.Windows.Forms.Label()
        Me.btnChiudi = New System.Windows.Forms.Button()
        CType(Me.dgAttivita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgPassivita, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAl
        '
        Me.lblAl.Location = New System.Drawing.Point(10, 15)
        Me.lblAl.Name = "lblAl"
        Me.lblAl.AutoSize = True
        Me.lblAl.Text = "Situazione al:"
        '
        'dteAlGiorno
        '
        Me.dteAlGiorno.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteAlGiorno.Location = New System.Drawing.Point(100, 12)
        Me.dteAlGiorno.Name = "dteAlGiorno"
        Me.dteAlGiorno.Size = New System.Drawing.Size(110, 21)
        Me.dteAlGiorno.TabIndex = 0
        '
        'btnAggiorna
        '
        Me.btnAggiorna.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiorna.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiorna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiorna.Location = New System.Drawing.Point(225, 8)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(100, 28)
        Me.btnAggiorna.TabIndex = 1
        Me.btnAggiorna.Text = "Aggiorna"
        '
        'lblAttivitaT
        '
        Me.lblAttivitaT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAttivitaT.Location = New System.Drawing.Point(10, 48)
        Me.lblAttivitaT.Name = "lblAttivitaT"
        Me.lblAttivitaT.AutoSize = True
        Me.lblAttivitaT.Text = "ATTIVITÀ"
        '
        'dgAttivita
        '
        Me.dgAttivita.AllowUserToAddRows = False
        Me.dgAttivita.AllowUserToDeleteRows = False
        Me.dgAttivita.ReadOnly = True
        Me.dgAttivita.RowHeadersVisible = False
        Me.dgAttivita.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgAttivita.MultiSelect = False
        Me.dgAttivita.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgAttivita.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgAttivita.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgAttivita.Location = New System.Drawing.Point(10, 68)
        Me.dgAttivita.Name = "dgAttivita"
        Me.dgAttivita.Size = New System.Drawing.Size(385, 360)
        Me.dgAttivita.TabIndex = 2
        '
        'lblPassivitaT
        '
        Me.lblPassivitaT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPassivitaT.Location = New System.Drawing.Point(405, 48)
        Me.lblPassivitaT.Name = "lblPassivitaT"
        Me.lblPassivitaT.AutoSize = True
        Me.lblPassivitaT.Text = "PASSIVITÀ"
        '
        'dgPassivita
        '
        Me.dgPassivita.AllowUserToAddRows = False
        Me.dgPassivita.AllowUserToDeleteRows = False
        Me.dgPassivita.ReadOnly = True
        Me.dgPassivita.RowHeadersVisible = False
        Me.dgPassivita.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPassivita.MultiSelect = False
        Me.dgPassivita.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgPassivita.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPassivita.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgPassivita.Location = New System.Drawing.Point(405, 68)
        Me.dgPassivita.Name = "dgPassivita"
        Me.dgPassivita.Size = New System.Drawing.Size(385, 360)
        Me.dgPassivita.TabIndex = 3
        '
        'lblTotAttivita
        '
        Me.lblTotAttivita.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotAttivita.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTotAttivita.Location = New System.Drawing.Point(10, 435)
        Me.lblTotAttivita.Name = "lblTotAttivita"
        Me.lblTotAttivita.Size = New System.Drawing.Size(385, 18)
        '
        'lblTotPassivita
        '
        Me.lblTotPassivita.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotPassivita.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTotPassivita.Location = New System.Drawing.Point(405, 435)
        Me.lblTotPassivita.Name = "lblTotPassivita"
        Me.lblTotPassivita.Size = New System.Drawing.Size(385, 18)
        '
        'lblPatrimonioNetto
        '
        Me.lblPatrimonioNetto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPatrimonioNetto.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPatrimonioNetto.Location = New System.Drawing.Point(405, 462)
        Me.lblPatrimonioNetto.Name = "lblPatrimonioNetto"
        Me.lblPatrimonioNetto.Size = New System.Drawing.Size(385, 20)
        '
        'lblNota
        '
        Me.lblNota.ForeColor = System.Drawing.Color.DimGray
        Me.lblNota.Location = New System.Drawing.Point(10, 462)
        Me.lblNota.Name = "lblNota"
        Me.lblNota.Size = New System.Drawing.Size(385, 40)
        Me.lblNota.Text = "Cassa e banche dalla prima nota, crediti e debiti dalle rate non saldate," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "rimanenze al prezzo fornitore, IVA dell'anno fino alla data."
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Location = New System.Drawing.Point(680, 500)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 32)
        Me.btnChiudi.TabIndex = 4
        Me.btnChiudi.Text = "Chiudi"
        '
        'frmSituazionePatrimonio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 545)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.lblNota)
        Me.Controls.Add(Me.lblPatrimonioNetto)
        Me.Controls.Add(Me.lblTotPassivita)
        Me.Controls.Add(Me.lblTotAttivita)
        Me.Controls.Add(Me.dgPassivita)
        Me.Controls.Add(Me.lblPassivitaT)
        Me.Controls.Add(Me.dgAttivita)
        Me.Controls.Add(Me.lblAttivitaT)
        Me.Controls.Add(Me.btnAggiorna)
        Me.Controls.Add(Me.dteAlGiorno)
        Me.Controls.Add(Me.lblAl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnChiudi
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmSituazionePatrimonio"
        Me.Text = "Situazione patrimoniale"
        CType(Me.dgAttivita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgPassivita, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblAl As System.Windows.Forms.Label
    Friend WithEvents dteAlGiorno As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents lblAttivitaT As System.Windows.Forms.Label
    Friend WithEvents dgAttivita As System.Windows.Forms.DataGridView
    Friend WithEvents lblPassivitaT As System.Windows.Forms.Label
    Friend WithEvents dgPassivita As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotAttivita As System.Windows.Forms.Label
    Friend WithEvents lblTotPassivita As System.Windows.Forms.Label
    Friend WithEvents lblPatrimonioNetto As System.Windows.Forms.Label
    Friend WithEvents lblNota As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
