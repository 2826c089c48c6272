<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_AttivaLicenzaAcquistata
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
        Me.lblStatoDemo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodMacchina = New System.Windows.Forms.TextBox()
        Me.btnCopia = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodSblocco = New System.Windows.Forms.TextBox()
        Me.lblEsito = New System.Windows.Forms.Label()
        Me.btnAttiva = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitolo
        '
        Me.lblTitolo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitolo.Location = New System.Drawing.Point(12, 12)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(456, 22)
        Me.lblTitolo.TabIndex = 1
        Me.lblTitolo.Text = "Attivazione della licenza acquistata"
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 40)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(456, 44)
        Me.lblInfo.TabIndex = 2
        Me.lblInfo.Text = "Inserire il codice di sblocco ricevuto per questo computer. Per ottenerlo comunicare il codice identificativo della macchina indicato qui sotto."
        '
        'lblStatoDemo
        '
        Me.lblStatoDemo.ForeColor = System.Drawing.Color.Red
        Me.lblStatoDemo.Location = New System.Drawing.Point(12, 88)
        Me.lblStatoDemo.Name = "lblStatoDemo"
        Me.lblStatoDemo.Size = New System.Drawing.Size(456, 30)
        Me.lblStatoDemo.TabIndex = 3
        Me.lblStatoDemo.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Codice identificativo macchina"
        '
        'txtCodMacchina
        '
        Me.txtCodMacchina.ReadOnly = True
        Me.txtCodMacchina.Location = New System.Drawing.Point(12, 141)
        Me.txtCodMacchina.Name = "txtCodMacchina"
        Me.txtCodMacchina.Size = New System.Drawing.Size(370, 20)
        Me.txtCodMacchina.TabIndex = 5
        '
        'btnCopia
        '
        Me.btnCopia.Location = New System.Drawing.Point(388, 139)
        Me.btnCopia.Name = "btnCopia"
        Me.btnCopia.Size = New System.Drawing.Size(80, 24)
        Me.btnCopia.TabIndex = 6
        Me.btnCopia.Text = "Copia"
        Me.btnCopia.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 172)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Codice di sblocco"
        '
        'txtCodSblocco
        '
        Me.txtCodSblocco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodSblocco.Location = New System.Drawing.Point(12, 188)
        Me.txtCodSblocco.Name = "txtCodSblocco"
        Me.txtCodSblocco.Size = New System.Drawing.Size(456, 20)
        Me.txtCodSblocco.TabIndex = 8
        '
        'lblEsito
        '
        Me.lblEsito.Location = New System.Drawing.Point(12, 214)
        Me.lblEsito.Name = "lblEsito"
        Me.lblEsito.Size = New System.Drawing.Size(456, 32)
        Me.lblEsito.TabIndex = 9
        Me.lblEsito.Text = ""
        '
        'btnAttiva
        '
        Me.btnAttiva.Location = New System.Drawing.Point(262, 252)
        Me.btnAttiva.Name = "btnAttiva"
        Me.btnAttiva.Size = New System.Drawing.Size(100, 30)
        Me.btnAttiva.TabIndex = 10
        Me.btnAttiva.Text = "Attiva"
        Me.btnAttiva.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(368, 252)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(100, 30)
        Me.btnAnnulla.TabIndex = 11
        Me.btnAnnulla.Text = "Chiudi"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'Form_AttivaLicenzaAcquistata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(480, 294)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnAttiva)
        Me.Controls.Add(Me.lblEsito)
        Me.Controls.Add(Me.txtCodSblocco)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCopia)
        Me.Controls.Add(Me.txtCodMacchina)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblStatoDemo)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTitolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnAttiva
        Me.CancelButton = Me.btnAnnulla
        Me.Name = "Form_AttivaLicenzaAcquistata"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Attiva licenza"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblStatoDemo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodMacchina As System.Windows.Forms.TextBox
    Friend WithEvents btnCopia As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodSblocco As System.Windows.Forms.TextBox
    Friend WithEvents lblEsito As System.Windows.Forms.Label
    Friend WithEvents btnAttiva As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
