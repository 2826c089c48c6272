<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTestStati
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormTestStati))
        Me.txtNazione = New System.Windows.Forms.TextBox()
        Me.btnStato = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtCittà = New System.Windows.Forms.TextBox()
        Me.btnElencoComuni = New System.Windows.Forms.Button()
        Me.txtCAPCL = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPrCL = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnCreaDb = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbdatabase = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'txtNazione
        '
        Me.txtNazione.AcceptsReturn = True
        Me.txtNazione.AcceptsTab = True
        Me.txtNazione.BackColor = System.Drawing.SystemColors.Window
        Me.txtNazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNazione.Location = New System.Drawing.Point(104, 81)
        Me.txtNazione.MaxLength = 50
        Me.txtNazione.Name = "txtNazione"
        Me.txtNazione.Size = New System.Drawing.Size(361, 21)
        Me.txtNazione.TabIndex = 686
        Me.txtNazione.Text = "Italia"
        '
        'btnStato
        '
        Me.btnStato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStato.Location = New System.Drawing.Point(466, 76)
        Me.btnStato.Name = "btnStato"
        Me.btnStato.Size = New System.Drawing.Size(32, 30)
        Me.btnStato.TabIndex = 687
        Me.btnStato.TabStop = False
        Me.btnStato.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label39.Location = New System.Drawing.Point(15, 85)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(85, 13)
        Me.Label39.TabIndex = 688
        Me.Label39.Text = "Nazione / Stato:"
        '
        'txtCittà
        '
        Me.txtCittà.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCittà.Location = New System.Drawing.Point(234, 127)
        Me.txtCittà.MaxLength = 50
        Me.txtCittà.Name = "txtCittà"
        Me.txtCittà.Size = New System.Drawing.Size(323, 22)
        Me.txtCittà.TabIndex = 689
        '
        'btnElencoComuni
        '
        Me.btnElencoComuni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnElencoComuni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElencoComuni.Location = New System.Drawing.Point(563, 123)
        Me.btnElencoComuni.Name = "btnElencoComuni"
        Me.btnElencoComuni.Size = New System.Drawing.Size(32, 30)
        Me.btnElencoComuni.TabIndex = 690
        Me.btnElencoComuni.TabStop = False
        Me.btnElencoComuni.UseVisualStyleBackColor = True
        '
        'txtCAPCL
        '
        Me.txtCAPCL.AcceptsReturn = True
        Me.txtCAPCL.AcceptsTab = True
        Me.txtCAPCL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAPCL.Location = New System.Drawing.Point(104, 128)
        Me.txtCAPCL.MaxLength = 10
        Me.txtCAPCL.Name = "txtCAPCL"
        Me.txtCAPCL.Size = New System.Drawing.Size(86, 21)
        Me.txtCAPCL.TabIndex = 692
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6.Location = New System.Drawing.Point(200, 132)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 694
        Me.Label6.Text = "Città:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(69, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 693
        Me.Label5.Text = "CAP:"
        '
        'txtPrCL
        '
        Me.txtPrCL.AcceptsReturn = True
        Me.txtPrCL.AcceptsTab = True
        Me.txtPrCL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrCL.Location = New System.Drawing.Point(671, 128)
        Me.txtPrCL.MaxLength = 6
        Me.txtPrCL.Name = "txtPrCL"
        Me.txtPrCL.Size = New System.Drawing.Size(49, 21)
        Me.txtPrCL.TabIndex = 691
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.Location = New System.Drawing.Point(614, 132)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 695
        Me.Label7.Text = "Provincia:"
        '
        'btnCreaDb
        '
        Me.btnCreaDb.Location = New System.Drawing.Point(459, 207)
        Me.btnCreaDb.Name = "btnCreaDb"
        Me.btnCreaDb.Size = New System.Drawing.Size(75, 23)
        Me.btnCreaDb.TabIndex = 696
        Me.btnCreaDb.Text = "Crea DB"
        Me.btnCreaDb.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(72, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 749
        Me.Label2.Text = "Seleziona Database"
        '
        'cmbdatabase
        '
        Me.cmbdatabase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbdatabase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdatabase.FormattingEnabled = True
        Me.cmbdatabase.Location = New System.Drawing.Point(203, 180)
        Me.cmbdatabase.Name = "cmbdatabase"
        Me.cmbdatabase.Size = New System.Drawing.Size(331, 21)
        Me.cmbdatabase.TabIndex = 748
        '
        'FormTestStati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 288)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbdatabase)
        Me.Controls.Add(Me.btnCreaDb)
        Me.Controls.Add(Me.txtCittà)
        Me.Controls.Add(Me.btnElencoComuni)
        Me.Controls.Add(Me.txtCAPCL)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPrCL)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNazione)
        Me.Controls.Add(Me.btnStato)
        Me.Controls.Add(Me.Label39)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormTestStati"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FormTestStati"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtNazione As TextBox
    Friend WithEvents btnStato As Button
    Friend WithEvents Label39 As Label
    Friend WithEvents txtCittà As TextBox
    Friend WithEvents btnElencoComuni As Button
    Friend WithEvents txtCAPCL As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtPrCL As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents btnCreaDb As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbdatabase As ComboBox
End Class
