<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Giroconto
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
        Me.lblDa = New System.Windows.Forms.Label()
        Me.cmbDa = New System.Windows.Forms.ComboBox()
        Me.lblA = New System.Windows.Forms.Label()
        Me.cmbA = New System.Windows.Forms.ComboBox()
        Me.lblImporto = New System.Windows.Forms.Label()
        Me.txtImporto = New System.Windows.Forms.TextBox()
        Me.lblDescrizione = New System.Windows.Forms.Label()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.lblConti = New System.Windows.Forms.Label()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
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
        Me.dteData.Location = New System.Drawing.Point(130, 15)
        Me.dteData.Name = "dteData"
        Me.dteData.Size = New System.Drawing.Size(110, 21)
        Me.dteData.TabIndex = 0
        '
        'lblDa
        '
        Me.lblDa.Location = New System.Drawing.Point(15, 48)
        Me.lblDa.Name = "lblDa"
        Me.lblDa.AutoSize = True
        Me.lblDa.Text = "Preleva da:"
        '
        'cmbDa
        '
        Me.cmbDa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDa.Location = New System.Drawing.Point(130, 45)
        Me.cmbDa.Name = "cmbDa"
        Me.cmbDa.Size = New System.Drawing.Size(310, 21)
        Me.cmbDa.TabIndex = 1
        '
        'lblA
        '
        Me.lblA.Location = New System.Drawing.Point(15, 78)
        Me.lblA.Name = "lblA"
        Me.lblA.AutoSize = True
        Me.lblA.Text = "Versa in:"
        '
        'cmbA
        '
        Me.cmbA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA.Location = New System.Drawing.Point(130, 75)
        Me.cmbA.Name = "cmbA"
        Me.cmbA.Size = New System.Drawing.Size(310, 21)
        Me.cmbA.TabIndex = 2
        '
        'lblImporto
        '
        Me.lblImporto.Location = New System.Drawing.Point(15, 108)
        Me.lblImporto.Name = "lblImporto"
        Me.lblImporto.AutoSize = True
        Me.lblImporto.Text = "Importo:"
        '
        'txtImporto
        '
        Me.txtImporto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtImporto.Location = New System.Drawing.Point(130, 105)
        Me.txtImporto.Name = "txtImporto"
        Me.txtImporto.Size = New System.Drawing.Size(110, 21)
        Me.txtImporto.TabIndex = 3
        '
        'lblDescrizione
        '
        Me.lblDescrizione.Location = New System.Drawing.Point(15, 138)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.AutoSize = True
        Me.lblDescrizione.Text = "Descrizione:"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(130, 135)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(310, 21)
        Me.txtDescrizione.TabIndex = 4
        '
        'lblConti
        '
        Me.lblConti.ForeColor = System.Drawing.Color.DimGray
        Me.lblConti.Location = New System.Drawing.Point(15, 168)
        Me.lblConti.Name = "lblConti"
        Me.lblConti.Size = New System.Drawing.Size(425, 40)
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalva.Location = New System.Drawing.Point(15, 222)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(110, 32)
        Me.btnSalva.TabIndex = 5
        Me.btnSalva.Text = "Salva"
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnElimina.Location = New System.Drawing.Point(130, 222)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(110, 32)
        Me.btnElimina.TabIndex = 6
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.Visible = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.Location = New System.Drawing.Point(330, 222)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(110, 32)
        Me.btnAnnulla.TabIndex = 7
        Me.btnAnnulla.Text = "Chiudi"
        '
        'Giroconto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(460, 270)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnElimina)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.lblConti)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.lblDescrizione)
        Me.Controls.Add(Me.txtImporto)
        Me.Controls.Add(Me.lblImporto)
        Me.Controls.Add(Me.cmbA)
        Me.Controls.Add(Me.lblA)
        Me.Controls.Add(Me.cmbDa)
        Me.Controls.Add(Me.lblDa)
        Me.Controls.Add(Me.dteData)
        Me.Controls.Add(Me.lblData)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnAnnulla
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "Giroconto"
        Me.Text = "Giroconto"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents dteData As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDa As System.Windows.Forms.Label
    Friend WithEvents cmbDa As System.Windows.Forms.ComboBox
    Friend WithEvents lblA As System.Windows.Forms.Label
    Friend WithEvents cmbA As System.Windows.Forms.ComboBox
    Friend WithEvents lblImporto As System.Windows.Forms.Label
    Friend WithEvents txtImporto As System.Windows.Forms.TextBox
    Friend WithEvents lblDescrizione As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents lblConti As System.Windows.Forms.Label
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
