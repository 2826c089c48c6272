<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInviaEmailPerAcquisto
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNominativo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPartitaIva = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbVersione = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkModuloVB = New System.Windows.Forms.CheckBox()
        Me.chkModuloSV = New System.Windows.Forms.CheckBox()
        Me.chkModuloPL = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.lblErrore = New System.Windows.Forms.Label()
        Me.btnInvia = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitolo
        '
        Me.lblTitolo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitolo.Location = New System.Drawing.Point(12, 12)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(456, 22)
        Me.lblTitolo.TabIndex = 19
        Me.lblTitolo.Text = "Richiesta di acquisto della licenza"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Ragione sociale (*)"
        '
        'txtNominativo
        '
        Me.txtNominativo.Location = New System.Drawing.Point(148, 42)
        Me.txtNominativo.Name = "txtNominativo"
        Me.txtNominativo.Size = New System.Drawing.Size(320, 20)
        Me.txtNominativo.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Partita IVA"
        '
        'txtPartitaIva
        '
        Me.txtPartitaIva.Location = New System.Drawing.Point(148, 68)
        Me.txtPartitaIva.Name = "txtPartitaIva"
        Me.txtPartitaIva.Size = New System.Drawing.Size(160, 20)
        Me.txtPartitaIva.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "E-mail (*)"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(148, 94)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(320, 20)
        Me.txtEmail.TabIndex = 25
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Telefono"
        '
        'txtTelefono
        '
        Me.txtTelefono.Location = New System.Drawing.Point(148, 120)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(160, 20)
        Me.txtTelefono.TabIndex = 27
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Versione"
        '
        'cmbVersione
        '
        Me.cmbVersione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVersione.Location = New System.Drawing.Point(148, 146)
        Me.cmbVersione.Name = "cmbVersione"
        Me.cmbVersione.Size = New System.Drawing.Size(200, 21)
        Me.cmbVersione.TabIndex = 29
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 177)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Moduli"
        '
        'chkModuloVB
        '
        Me.chkModuloVB.Location = New System.Drawing.Point(148, 176)
        Me.chkModuloVB.Name = "chkModuloVB"
        Me.chkModuloVB.Size = New System.Drawing.Size(110, 17)
        Me.chkModuloVB.TabIndex = 31
        Me.chkModuloVB.Text = "Vendita al banco"
        '
        'chkModuloSV
        '
        Me.chkModuloSV.Location = New System.Drawing.Point(262, 176)
        Me.chkModuloSV.Name = "chkModuloSV"
        Me.chkModuloSV.Size = New System.Drawing.Size(90, 17)
        Me.chkModuloSV.TabIndex = 32
        Me.chkModuloSV.Text = "Statistiche"
        '
        'chkModuloPL
        '
        Me.chkModuloPL.Location = New System.Drawing.Point(356, 176)
        Me.chkModuloPL.Name = "chkModuloPL"
        Me.chkModuloPL.Size = New System.Drawing.Size(90, 17)
        Me.chkModuloPL.TabIndex = 33
        Me.chkModuloPL.Text = "Planning"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 203)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Note"
        '
        'txtNote
        '
        Me.txtNote.Multiline = True
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Location = New System.Drawing.Point(148, 200)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(320, 70)
        Me.txtNote.TabIndex = 35
        '
        'lblErrore
        '
        Me.lblErrore.ForeColor = System.Drawing.Color.Red
        Me.lblErrore.Location = New System.Drawing.Point(12, 276)
        Me.lblErrore.Name = "lblErrore"
        Me.lblErrore.Size = New System.Drawing.Size(456, 20)
        Me.lblErrore.TabIndex = 36
        Me.lblErrore.Text = ""
        '
        'btnInvia
        '
        Me.btnInvia.Location = New System.Drawing.Point(262, 300)
        Me.btnInvia.Name = "btnInvia"
        Me.btnInvia.Size = New System.Drawing.Size(100, 30)
        Me.btnInvia.TabIndex = 37
        Me.btnInvia.Text = "Invia richiesta"
        Me.btnInvia.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(368, 300)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(100, 30)
        Me.btnAnnulla.TabIndex = 38
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'FormInviaEmailPerAcquisto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(480, 342)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnInvia)
        Me.Controls.Add(Me.lblErrore)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkModuloPL)
        Me.Controls.Add(Me.chkModuloSV)
        Me.Controls.Add(Me.chkModuloVB)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbVersione)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTelefono)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPartitaIva)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNominativo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTitolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnAnnulla
        Me.Name = "FormInviaEmailPerAcquisto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Acquista il software"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNominativo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPartitaIva As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbVersione As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkModuloVB As System.Windows.Forms.CheckBox
    Friend WithEvents chkModuloSV As System.Windows.Forms.CheckBox
    Friend WithEvents chkModuloPL As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents lblErrore As System.Windows.Forms.Label
    Friend WithEvents btnInvia As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
