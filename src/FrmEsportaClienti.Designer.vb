<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEsportaClienti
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.clbColonne = New System.Windows.Forms.CheckedListBox()
        Me.opzExcel = New System.Windows.Forms.RadioButton()
        Me.opzCsv = New System.Windows.Forms.RadioButton()
        Me.lnkTutte = New System.Windows.Forms.LinkLabel()
        Me.btnEsporta = New System.Windows.Forms.Button()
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
        Me.lblInfo.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Colonne da esportare"
        '
        'clbColonne
        '
        Me.clbColonne.Location = New System.Drawing.Point(12, 54)
        Me.clbColonne.Name = "clbColonne"
        Me.clbColonne.Size = New System.Drawing.Size(394, 270)
        Me.clbColonne.TabIndex = 2
        Me.clbColonne.CheckOnClick = True
        '
        'opzExcel
        '
        Me.opzExcel.AutoSize = True
        Me.opzExcel.Location = New System.Drawing.Point(12, 334)
        Me.opzExcel.Name = "opzExcel"
        Me.opzExcel.Size = New System.Drawing.Size(110, 17)
        Me.opzExcel.TabIndex = 3
        Me.opzExcel.Text = "Excel (.xlsx)"
        Me.opzExcel.Checked = True
        '
        'opzCsv
        '
        Me.opzCsv.AutoSize = True
        Me.opzCsv.Location = New System.Drawing.Point(130, 334)
        Me.opzCsv.Name = "opzCsv"
        Me.opzCsv.Size = New System.Drawing.Size(110, 17)
        Me.opzCsv.TabIndex = 4
        Me.opzCsv.Text = "Testo (.csv)"
        '
        'lnkTutte
        '
        Me.lnkTutte.AutoSize = True
        Me.lnkTutte.Location = New System.Drawing.Point(300, 334)
        Me.lnkTutte.Name = "lnkTutte"
        Me.lnkTutte.Size = New System.Drawing.Size(100, 15)
        Me.lnkTutte.TabIndex = 5
        Me.lnkTutte.Text = "Seleziona tutte"
        '
        'btnEsporta
        '
        Me.btnEsporta.Location = New System.Drawing.Point(226, 390)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.Size = New System.Drawing.Size(85, 28)
        Me.btnEsporta.TabIndex = 6
        Me.btnEsporta.Text = "Esporta"
        Me.btnEsporta.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(321, 390)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(85, 28)
        Me.btnAnnulla.TabIndex = 7
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'FrmEsportaClienti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(420, 430)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.clbColonne)
        Me.Controls.Add(Me.opzExcel)
        Me.Controls.Add(Me.opzCsv)
        Me.Controls.Add(Me.lnkTutte)
        Me.Controls.Add(Me.btnEsporta)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FrmEsportaClienti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Esporta Nominativi"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clbColonne As System.Windows.Forms.CheckedListBox
    Friend WithEvents opzExcel As System.Windows.Forms.RadioButton
    Friend WithEvents opzCsv As System.Windows.Forms.RadioButton
    Friend WithEvents lnkTutte As System.Windows.Forms.LinkLabel
    Friend WithEvents btnEsporta As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
