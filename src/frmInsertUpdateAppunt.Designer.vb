<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsertUpdateAppunt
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
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.lblAl = New System.Windows.Forms.Label()
        Me.dtpAl = New System.Windows.Forms.DateTimePicker()
        Me.lblOra = New System.Windows.Forms.Label()
        Me.cmbOraInizio = New System.Windows.Forms.ComboBox()
        Me.lblOraFine = New System.Windows.Forms.Label()
        Me.cmbOraFine = New System.Windows.Forms.ComboBox()
        Me.lblRisorsa = New System.Windows.Forms.Label()
        Me.cmbRisorsa = New System.Windows.Forms.ComboBox()
        Me.lblAttivita = New System.Windows.Forms.Label()
        Me.cmbAttivita = New System.Windows.Forms.ComboBox()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.cmbCliente = New System.Windows.Forms.ComboBox()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.txtDescrAttivitàEvento = New System.Windows.Forms.TextBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.panPulsanti = New System.Windows.Forms.Panel()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.panPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Location = New System.Drawing.Point(12, 15)
        Me.lblData.Name = "lblData"
        Me.lblData.Text = "Data"
        '
        'dtpData
        '
        Me.dtpData.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpData.Location = New System.Drawing.Point(100, 11)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(110, 22)
        Me.dtpData.TabIndex = 0
        '
        'lblAl
        '
        Me.lblAl.AutoSize = True
        Me.lblAl.Location = New System.Drawing.Point(220, 15)
        Me.lblAl.Name = "lblAl"
        Me.lblAl.Text = "fino al"
        '
        'dtpAl
        '
        Me.dtpAl.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAl.Location = New System.Drawing.Point(265, 11)
        Me.dtpAl.Name = "dtpAl"
        Me.dtpAl.Size = New System.Drawing.Size(110, 22)
        Me.dtpAl.TabIndex = 1
        '
        'lblOra
        '
        Me.lblOra.AutoSize = True
        Me.lblOra.Location = New System.Drawing.Point(12, 47)
        Me.lblOra.Name = "lblOra"
        Me.lblOra.Text = "Dalle ore"
        '
        'cmbOraInizio
        '
        Me.cmbOraInizio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOraInizio.Location = New System.Drawing.Point(100, 43)
        Me.cmbOraInizio.Name = "cmbOraInizio"
        Me.cmbOraInizio.Size = New System.Drawing.Size(80, 23)
        Me.cmbOraInizio.TabIndex = 2
        '
        'lblOraFine
        '
        Me.lblOraFine.AutoSize = True
        Me.lblOraFine.Location = New System.Drawing.Point(220, 47)
        Me.lblOraFine.Name = "lblOraFine"
        Me.lblOraFine.Text = "alle ore"
        '
        'cmbOraFine
        '
        Me.cmbOraFine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOraFine.Location = New System.Drawing.Point(265, 43)
        Me.cmbOraFine.Name = "cmbOraFine"
        Me.cmbOraFine.Size = New System.Drawing.Size(80, 23)
        Me.cmbOraFine.TabIndex = 3
        '
        'lblRisorsa
        '
        Me.lblRisorsa.AutoSize = True
        Me.lblRisorsa.Location = New System.Drawing.Point(12, 79)
        Me.lblRisorsa.Name = "lblRisorsa"
        Me.lblRisorsa.Text = "Risorsa"
        '
        'cmbRisorsa
        '
        Me.cmbRisorsa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRisorsa.Location = New System.Drawing.Point(100, 75)
        Me.cmbRisorsa.Name = "cmbRisorsa"
        Me.cmbRisorsa.Size = New System.Drawing.Size(350, 23)
        Me.cmbRisorsa.TabIndex = 4
        '
        'lblAttivita
        '
        Me.lblAttivita.AutoSize = True
        Me.lblAttivita.Location = New System.Drawing.Point(12, 111)
        Me.lblAttivita.Name = "lblAttivita"
        Me.lblAttivita.Text = "Attività / luogo"
        '
        'cmbAttivita
        '
        Me.cmbAttivita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAttivita.Location = New System.Drawing.Point(100, 107)
        Me.cmbAttivita.Name = "cmbAttivita"
        Me.cmbAttivita.Size = New System.Drawing.Size(350, 23)
        Me.cmbAttivita.TabIndex = 5
        '
        'lblCliente
        '
        Me.lblCliente.AutoSize = True
        Me.lblCliente.Location = New System.Drawing.Point(12, 143)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Text = "Cliente"
        '
        'cmbCliente
        '
        Me.cmbCliente.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCliente.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCliente.Location = New System.Drawing.Point(100, 139)
        Me.cmbCliente.Name = "cmbCliente"
        Me.cmbCliente.Size = New System.Drawing.Size(350, 23)
        Me.cmbCliente.TabIndex = 6
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(12, 175)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Text = "Da svolgere"
        '
        'txtDescrAttivitàEvento
        '
        Me.txtDescrAttivitàEvento.Location = New System.Drawing.Point(100, 171)
        Me.txtDescrAttivitàEvento.Multiline = True
        Me.txtDescrAttivitàEvento.Name = "txtDescrAttivitàEvento"
        Me.txtDescrAttivitàEvento.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescrAttivitàEvento.Size = New System.Drawing.Size(350, 70)
        Me.txtDescrAttivitàEvento.TabIndex = 7
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Location = New System.Drawing.Point(12, 253)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Text = "Note"
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(100, 249)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(350, 46)
        Me.txtNote.TabIndex = 8
        '
        'panPulsanti
        '
        Me.panPulsanti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.panPulsanti.Controls.Add(Me.btnSalva)
        Me.panPulsanti.Controls.Add(Me.btnElimina)
        Me.panPulsanti.Controls.Add(Me.btnAnnulla)
        Me.panPulsanti.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panPulsanti.Name = "panPulsanti"
        Me.panPulsanti.Size = New System.Drawing.Size(464, 44)
        Me.panPulsanti.TabIndex = 9
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Location = New System.Drawing.Point(12, 7)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(100, 30)
        Me.btnSalva.TabIndex = 0
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = False
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnElimina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElimina.Location = New System.Drawing.Point(118, 7)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(100, 30)
        Me.btnElimina.TabIndex = 1
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.UseVisualStyleBackColor = False
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla.Location = New System.Drawing.Point(352, 7)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(100, 30)
        Me.btnAnnulla.TabIndex = 2
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'frmInsertUpdateAppunt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(464, 350)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.dtpData)
        Me.Controls.Add(Me.lblAl)
        Me.Controls.Add(Me.dtpAl)
        Me.Controls.Add(Me.lblOra)
        Me.Controls.Add(Me.cmbOraInizio)
        Me.Controls.Add(Me.lblOraFine)
        Me.Controls.Add(Me.cmbOraFine)
        Me.Controls.Add(Me.lblRisorsa)
        Me.Controls.Add(Me.cmbRisorsa)
        Me.Controls.Add(Me.lblAttivita)
        Me.Controls.Add(Me.cmbAttivita)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.cmbCliente)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.txtDescrAttivitàEvento)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.panPulsanti)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInsertUpdateAppunt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Appuntamento"
        Me.panPulsanti.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAl As System.Windows.Forms.Label
    Friend WithEvents dtpAl As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblOra As System.Windows.Forms.Label
    Friend WithEvents cmbOraInizio As System.Windows.Forms.ComboBox
    Friend WithEvents lblOraFine As System.Windows.Forms.Label
    Friend WithEvents cmbOraFine As System.Windows.Forms.ComboBox
    Friend WithEvents lblRisorsa As System.Windows.Forms.Label
    Friend WithEvents cmbRisorsa As System.Windows.Forms.ComboBox
    Friend WithEvents lblAttivita As System.Windows.Forms.Label
    Friend WithEvents cmbAttivita As System.Windows.Forms.ComboBox
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents cmbCliente As System.Windows.Forms.ComboBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents txtDescrAttivitàEvento As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents panPulsanti As System.Windows.Forms.Panel
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
