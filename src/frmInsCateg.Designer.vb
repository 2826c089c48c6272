<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsCateg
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
        Me.lstCategorie = New System.Windows.Forms.ListBox()
        Me.btnAssocia = New System.Windows.Forms.Button()
        Me.btnRimuovi = New System.Windows.Forms.Button()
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
        Me.lblInfo.Size = New System.Drawing.Size(380, 50)
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstCategorie
        '
        Me.lstCategorie.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lstCategorie.IntegralHeight = False
        Me.lstCategorie.ItemHeight = 21
        Me.lstCategorie.Location = New System.Drawing.Point(10, 58)
        Me.lstCategorie.Name = "lstCategorie"
        Me.lstCategorie.Size = New System.Drawing.Size(360, 260)
        Me.lstCategorie.TabIndex = 0
        '
        'btnAssocia
        '
        Me.btnAssocia.BackColor = System.Drawing.Color.LightGreen
        Me.btnAssocia.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAssocia.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnAssocia.Location = New System.Drawing.Point(10, 326)
        Me.btnAssocia.Name = "btnAssocia"
        Me.btnAssocia.Size = New System.Drawing.Size(116, 46)
        Me.btnAssocia.TabIndex = 1
        Me.btnAssocia.Text = "Associa"
        Me.btnAssocia.UseVisualStyleBackColor = False
        '
        'btnRimuovi
        '
        Me.btnRimuovi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRimuovi.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRimuovi.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnRimuovi.Location = New System.Drawing.Point(132, 326)
        Me.btnRimuovi.Name = "btnRimuovi"
        Me.btnRimuovi.Size = New System.Drawing.Size(116, 46)
        Me.btnRimuovi.TabIndex = 2
        Me.btnRimuovi.Text = "Togli associazione"
        Me.btnRimuovi.UseVisualStyleBackColor = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAnnulla.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnAnnulla.Location = New System.Drawing.Point(254, 326)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(116, 46)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'frmInsCateg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(380, 382)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lstCategorie)
        Me.Controls.Add(Me.btnAssocia)
        Me.Controls.Add(Me.btnRimuovi)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInsCateg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Categoria del pulsante"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lstCategorie As System.Windows.Forms.ListBox
    Friend WithEvents btnAssocia As System.Windows.Forms.Button
    Friend WithEvents btnRimuovi As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
