<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_AttivaLicenza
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
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodMacchina = New System.Windows.Forms.TextBox()
        Me.btnAttiva = New System.Windows.Forms.Button()
        Me.btnAcquista = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitolo
        '
        Me.lblTitolo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitolo.Location = New System.Drawing.Point(12, 12)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(456, 22)
        Me.lblTitolo.TabIndex = 12
        Me.lblTitolo.Text = "Versione demo non attiva"
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 40)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(456, 58)
        Me.lblInfo.TabIndex = 13
        Me.lblInfo.Text = "Il periodo di prova non è attivo o è terminato." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Per continuare a usare il programma attivare la licenza acquistata con il codice di sblocco, oppure richiedere l'acquisto."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Codice identificativo macchina"
        '
        'txtCodMacchina
        '
        Me.txtCodMacchina.ReadOnly = True
        Me.txtCodMacchina.Location = New System.Drawing.Point(12, 121)
        Me.txtCodMacchina.Name = "txtCodMacchina"
        Me.txtCodMacchina.Size = New System.Drawing.Size(456, 20)
        Me.txtCodMacchina.TabIndex = 15
        '
        'btnAttiva
        '
        Me.btnAttiva.Location = New System.Drawing.Point(12, 155)
        Me.btnAttiva.Name = "btnAttiva"
        Me.btnAttiva.Size = New System.Drawing.Size(150, 34)
        Me.btnAttiva.TabIndex = 16
        Me.btnAttiva.Text = "Inserisci codice di sblocco"
        Me.btnAttiva.UseVisualStyleBackColor = True
        '
        'btnAcquista
        '
        Me.btnAcquista.Location = New System.Drawing.Point(168, 155)
        Me.btnAcquista.Name = "btnAcquista"
        Me.btnAcquista.Size = New System.Drawing.Size(150, 34)
        Me.btnAcquista.TabIndex = 17
        Me.btnAcquista.Text = "Richiedi acquisto"
        Me.btnAcquista.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(368, 155)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(100, 34)
        Me.btnChiudi.TabIndex = 18
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'Form_AttivaLicenza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(480, 201)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.btnAcquista)
        Me.Controls.Add(Me.btnAttiva)
        Me.Controls.Add(Me.txtCodMacchina)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTitolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnChiudi
        Me.Name = "Form_AttivaLicenza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Attivazione licenza"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodMacchina As System.Windows.Forms.TextBox
    Friend WithEvents btnAttiva As System.Windows.Forms.Button
    Friend WithEvents btnAcquista As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
