<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IntroLogAttività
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
        Me.chkAvviaRegLogAttività = New System.Windows.Forms.CheckBox()
        Me.chkNonMostrare = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitolo
        '
        Me.lblTitolo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitolo.Location = New System.Drawing.Point(12, 12)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(456, 22)
        Me.lblTitolo.TabIndex = 4
        Me.lblTitolo.Text = "Registro delle attività"
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 40)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(456, 70)
        Me.lblInfo.TabIndex = 5
        Me.lblInfo.Text = "Il programma può registrare le operazioni svolte dagli utenti (apertura, registrazione ed eliminazione di documenti e anagrafiche) nel registro delle attività, consultabile dal menu Utilità - Log attività." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "La registrazione si attiva qui o nelle impostazioni generali."
        '
        'chkAvviaRegLogAttività
        '
        Me.chkAvviaRegLogAttività.Location = New System.Drawing.Point(15, 116)
        Me.chkAvviaRegLogAttività.Name = "chkAvviaRegLogAttività"
        Me.chkAvviaRegLogAttività.Size = New System.Drawing.Size(450, 17)
        Me.chkAvviaRegLogAttività.TabIndex = 6
        Me.chkAvviaRegLogAttività.Text = "Attiva la registrazione delle attività"
        '
        'chkNonMostrare
        '
        Me.chkNonMostrare.Location = New System.Drawing.Point(15, 139)
        Me.chkNonMostrare.Name = "chkNonMostrare"
        Me.chkNonMostrare.Size = New System.Drawing.Size(450, 17)
        Me.chkNonMostrare.TabIndex = 7
        Me.chkNonMostrare.Text = "Non mostrare più questo messaggio"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(368, 165)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 30)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'IntroLogAttività
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(480, 207)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkNonMostrare)
        Me.Controls.Add(Me.chkAvviaRegLogAttività)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTitolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.Name = "IntroLogAttività"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Registro attività"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents chkAvviaRegLogAttività As System.Windows.Forms.CheckBox
    Friend WithEvents chkNonMostrare As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
