<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPulsantiPagamVB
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
        Me.lblPuls1 = New System.Windows.Forms.Label()
        Me.txtDescr1 = New System.Windows.Forms.TextBox()
        Me.txtIDModPag1 = New System.Windows.Forms.TextBox()
        Me.btnScegli1 = New System.Windows.Forms.Button()
        Me.btnTogli1 = New System.Windows.Forms.Button()
        Me.lblPuls2 = New System.Windows.Forms.Label()
        Me.txtDescr2 = New System.Windows.Forms.TextBox()
        Me.txtIDModPag2 = New System.Windows.Forms.TextBox()
        Me.btnScegli2 = New System.Windows.Forms.Button()
        Me.btnTogli2 = New System.Windows.Forms.Button()
        Me.lblPuls3 = New System.Windows.Forms.Label()
        Me.txtDescr3 = New System.Windows.Forms.TextBox()
        Me.txtIDModPag3 = New System.Windows.Forms.TextBox()
        Me.btnScegli3 = New System.Windows.Forms.Button()
        Me.btnTogli3 = New System.Windows.Forms.Button()
        Me.lblPuls4 = New System.Windows.Forms.Label()
        Me.txtDescr4 = New System.Windows.Forms.TextBox()
        Me.txtIDModPag4 = New System.Windows.Forms.TextBox()
        Me.btnScegli4 = New System.Windows.Forms.Button()
        Me.btnTogli4 = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblInfo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblInfo.ForeColor = System.Drawing.Color.White
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(470, 36)
        Me.lblInfo.Text = "Modalità di pagamento dei pulsanti di pagamento rapido"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPuls1
        '
        Me.lblPuls1.AutoSize = True
        Me.lblPuls1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblPuls1.Location = New System.Drawing.Point(12, 56)
        Me.lblPuls1.Name = "lblPuls1"
        Me.lblPuls1.Text = "Pulsante 1"
        '
        'txtDescr1
        '
        Me.txtDescr1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtDescr1.Location = New System.Drawing.Point(100, 50)
        Me.txtDescr1.MaxLength = 17
        Me.txtDescr1.Name = "txtDescr1"
        Me.txtDescr1.Size = New System.Drawing.Size(220, 27)
        Me.txtDescr1.TabIndex = 0
        '
        'txtIDModPag1
        '
        Me.txtIDModPag1.Location = New System.Drawing.Point(326, 52)
        Me.txtIDModPag1.Name = "txtIDModPag1"
        Me.txtIDModPag1.ReadOnly = True
        Me.txtIDModPag1.Size = New System.Drawing.Size(40, 22)
        Me.txtIDModPag1.TabStop = False
        '
        'btnScegli1
        '
        Me.btnScegli1.BackColor = System.Drawing.Color.GhostWhite
        Me.btnScegli1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnScegli1.Location = New System.Drawing.Point(372, 50)
        Me.btnScegli1.Name = "btnScegli1"
        Me.btnScegli1.Size = New System.Drawing.Size(50, 28)
        Me.btnScegli1.TabIndex = 1
        Me.btnScegli1.Text = "..."
        Me.btnScegli1.UseVisualStyleBackColor = False
        '
        'btnTogli1
        '
        Me.btnTogli1.BackColor = System.Drawing.Color.GhostWhite
        Me.btnTogli1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTogli1.Location = New System.Drawing.Point(428, 50)
        Me.btnTogli1.Name = "btnTogli1"
        Me.btnTogli1.Size = New System.Drawing.Size(30, 28)
        Me.btnTogli1.TabIndex = 2
        Me.btnTogli1.Text = "X"
        Me.btnTogli1.UseVisualStyleBackColor = False
        '
        'lblPuls2
        '
        Me.lblPuls2.AutoSize = True
        Me.lblPuls2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblPuls2.Location = New System.Drawing.Point(12, 100)
        Me.lblPuls2.Name = "lblPuls2"
        Me.lblPuls2.Text = "Pulsante 2"
        '
        'txtDescr2
        '
        Me.txtDescr2.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtDescr2.Location = New System.Drawing.Point(100, 94)
        Me.txtDescr2.MaxLength = 17
        Me.txtDescr2.Name = "txtDescr2"
        Me.txtDescr2.Size = New System.Drawing.Size(220, 27)
        Me.txtDescr2.TabIndex = 3
        '
        'txtIDModPag2
        '
        Me.txtIDModPag2.Location = New System.Drawing.Point(326, 96)
        Me.txtIDModPag2.Name = "txtIDModPag2"
        Me.txtIDModPag2.ReadOnly = True
        Me.txtIDModPag2.Size = New System.Drawing.Size(40, 22)
        Me.txtIDModPag2.TabStop = False
        '
        'btnScegli2
        '
        Me.btnScegli2.BackColor = System.Drawing.Color.GhostWhite
        Me.btnScegli2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnScegli2.Location = New System.Drawing.Point(372, 94)
        Me.btnScegli2.Name = "btnScegli2"
        Me.btnScegli2.Size = New System.Drawing.Size(50, 28)
        Me.btnScegli2.TabIndex = 4
        Me.btnScegli2.Text = "..."
        Me.btnScegli2.UseVisualStyleBackColor = False
        '
        'btnTogli2
        '
        Me.btnTogli2.BackColor = System.Drawing.Color.GhostWhite
        Me.btnTogli2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTogli2.Location = New System.Drawing.Point(428, 94)
        Me.btnTogli2.Name = "btnTogli2"
        Me.btnTogli2.Size = New System.Drawing.Size(30, 28)
        Me.btnTogli2.TabIndex = 5
        Me.btnTogli2.Text = "X"
        Me.btnTogli2.UseVisualStyleBackColor = False
        '
        'lblPuls3
        '
        Me.lblPuls3.AutoSize = True
        Me.lblPuls3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblPuls3.Location = New System.Drawing.Point(12, 144)
        Me.lblPuls3.Name = "lblPuls3"
        Me.lblPuls3.Text = "Pulsante 3"
        '
        'txtDescr3
        '
        Me.txtDescr3.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtDescr3.Location = New System.Drawing.Point(100, 138)
        Me.txtDescr3.MaxLength = 17
        Me.txtDescr3.Name = "txtDescr3"
        Me.txtDescr3.Size = New System.Drawing.Size(220, 27)
        Me.txtDescr3.TabIndex = 6
        '
        'txtIDModPag3
        '
        Me.txtIDModPag3.Location = New System.Drawing.Point(326, 140)
        Me.txtIDModPag3.Name = "txtIDModPag3"
        Me.txtIDModPag3.ReadOnly = True
        Me.txtIDModPag3.Size = New System.Drawing.Size(40, 22)
        Me.txtIDModPag3.TabStop = False
        '
        'btnScegli3
        '
        Me.btnScegli3.BackColor = System.Drawing.Color.GhostWhite
        Me.btnScegli3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnScegli3.Location = New System.Drawing.Point(372, 138)
        Me.btnScegli3.Name = "btnScegli3"
        Me.btnScegli3.Size = New System.Drawing.Size(50, 28)
        Me.btnScegli3.TabIndex = 7
        Me.btnScegli3.Text = "..."
        Me.btnScegli3.UseVisualStyleBackColor = False
        '
        'btnTogli3
        '
        Me.btnTogli3.BackColor = System.Drawing.Color.GhostWhite
        Me.btnTogli3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTogli3.Location = New System.Drawing.Point(428, 138)
        Me.btnTogli3.Name = "btnTogli3"
        Me.btnTogli3.Size = New System.Drawing.Size(30, 28)
        Me.btnTogli3.TabIndex = 8
        Me.btnTogli3.Text = "X"
        Me.btnTogli3.UseVisualStyleBackColor = False
        '
        'lblPuls4
        '
        Me.lblPuls4.AutoSize = True
        Me.lblPuls4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblPuls4.Location = New System.Drawing.Point(12, 188)
        Me.lblPuls4.Name = "lblPuls4"
        Me.lblPuls4.Text = "Pulsante 4"
        '
        'txtDescr4
        '
        Me.txtDescr4.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtDescr4.Location = New System.Drawing.Point(100, 182)
        Me.txtDescr4.MaxLength = 17
        Me.txtDescr4.Name = "txtDescr4"
        Me.txtDescr4.Size = New System.Drawing.Size(220, 27)
        Me.txtDescr4.TabIndex = 9
        '
        'txtIDModPag4
        '
        Me.txtIDModPag4.Location = New System.Drawing.Point(326, 184)
        Me.txtIDModPag4.Name = "txtIDModPag4"
        Me.txtIDModPag4.ReadOnly = True
        Me.txtIDModPag4.Size = New System.Drawing.Size(40, 22)
        Me.txtIDModPag4.TabStop = False
        '
        'btnScegli4
        '
        Me.btnScegli4.BackColor = System.Drawing.Color.GhostWhite
        Me.btnScegli4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnScegli4.Location = New System.Drawing.Point(372, 182)
        Me.btnScegli4.Name = "btnScegli4"
        Me.btnScegli4.Size = New System.Drawing.Size(50, 28)
        Me.btnScegli4.TabIndex = 10
        Me.btnScegli4.Text = "..."
        Me.btnScegli4.UseVisualStyleBackColor = False
        '
        'btnTogli4
        '
        Me.btnTogli4.BackColor = System.Drawing.Color.GhostWhite
        Me.btnTogli4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTogli4.Location = New System.Drawing.Point(428, 182)
        Me.btnTogli4.Name = "btnTogli4"
        Me.btnTogli4.Size = New System.Drawing.Size(30, 28)
        Me.btnTogli4.TabIndex = 11
        Me.btnTogli4.Text = "X"
        Me.btnTogli4.UseVisualStyleBackColor = False
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.LightGreen
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSalva.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnSalva.Location = New System.Drawing.Point(222, 230)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(116, 40)
        Me.btnSalva.TabIndex = 12
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAnnulla.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnAnnulla.Location = New System.Drawing.Point(344, 230)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(116, 40)
        Me.btnAnnulla.TabIndex = 13
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'dlgPulsantiPagamVB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(470, 280)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblPuls1)
        Me.Controls.Add(Me.txtDescr1)
        Me.Controls.Add(Me.txtIDModPag1)
        Me.Controls.Add(Me.btnScegli1)
        Me.Controls.Add(Me.btnTogli1)
        Me.Controls.Add(Me.lblPuls2)
        Me.Controls.Add(Me.txtDescr2)
        Me.Controls.Add(Me.txtIDModPag2)
        Me.Controls.Add(Me.btnScegli2)
        Me.Controls.Add(Me.btnTogli2)
        Me.Controls.Add(Me.lblPuls3)
        Me.Controls.Add(Me.txtDescr3)
        Me.Controls.Add(Me.txtIDModPag3)
        Me.Controls.Add(Me.btnScegli3)
        Me.Controls.Add(Me.btnTogli3)
        Me.Controls.Add(Me.lblPuls4)
        Me.Controls.Add(Me.txtDescr4)
        Me.Controls.Add(Me.txtIDModPag4)
        Me.Controls.Add(Me.btnScegli4)
        Me.Controls.Add(Me.btnTogli4)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPulsantiPagamVB"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pulsanti di pagamento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblPuls1 As System.Windows.Forms.Label
    Friend WithEvents txtDescr1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIDModPag1 As System.Windows.Forms.TextBox
    Friend WithEvents btnScegli1 As System.Windows.Forms.Button
    Friend WithEvents btnTogli1 As System.Windows.Forms.Button
    Friend WithEvents lblPuls2 As System.Windows.Forms.Label
    Friend WithEvents txtDescr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIDModPag2 As System.Windows.Forms.TextBox
    Friend WithEvents btnScegli2 As System.Windows.Forms.Button
    Friend WithEvents btnTogli2 As System.Windows.Forms.Button
    Friend WithEvents lblPuls3 As System.Windows.Forms.Label
    Friend WithEvents txtDescr3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIDModPag3 As System.Windows.Forms.TextBox
    Friend WithEvents btnScegli3 As System.Windows.Forms.Button
    Friend WithEvents btnTogli3 As System.Windows.Forms.Button
    Friend WithEvents lblPuls4 As System.Windows.Forms.Label
    Friend WithEvents txtDescr4 As System.Windows.Forms.TextBox
    Friend WithEvents txtIDModPag4 As System.Windows.Forms.TextBox
    Friend WithEvents btnScegli4 As System.Windows.Forms.Button
    Friend WithEvents btnTogli4 As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
