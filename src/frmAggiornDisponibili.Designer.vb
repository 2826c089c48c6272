<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAggiornDisponibili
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
        Me.lblVersioni = New System.Windows.Forms.Label()
        Me.txtInfo = New System.Windows.Forms.TextBox()
        Me.lnkNovita = New System.Windows.Forms.LinkLabel()
        Me.btnInstalla = New System.Windows.Forms.Button()
        Me.btnNonOra = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitolo
        '
        Me.lblTitolo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitolo.Location = New System.Drawing.Point(12, 12)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(456, 22)
        Me.lblTitolo.TabIndex = 9
        Me.lblTitolo.Text = "È disponibile una nuova versione del programma"
        '
        'lblVersioni
        '
        Me.lblVersioni.Location = New System.Drawing.Point(12, 40)
        Me.lblVersioni.Name = "lblVersioni"
        Me.lblVersioni.Size = New System.Drawing.Size(456, 30)
        Me.lblVersioni.TabIndex = 10
        Me.lblVersioni.Text = ""
        '
        'txtInfo
        '
        Me.txtInfo.Multiline = True
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfo.BackColor = System.Drawing.Color.White
        Me.txtInfo.Location = New System.Drawing.Point(12, 74)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.Size = New System.Drawing.Size(456, 130)
        Me.txtInfo.TabIndex = 11
        '
        'lnkNovita
        '
        Me.lnkNovita.Location = New System.Drawing.Point(12, 210)
        Me.lnkNovita.Name = "lnkNovita"
        Me.lnkNovita.Size = New System.Drawing.Size(300, 13)
        Me.lnkNovita.TabIndex = 12
        Me.lnkNovita.Text = "Novità della versione"
        '
        'btnInstalla
        '
        Me.btnInstalla.Location = New System.Drawing.Point(212, 234)
        Me.btnInstalla.Name = "btnInstalla"
        Me.btnInstalla.Size = New System.Drawing.Size(150, 30)
        Me.btnInstalla.TabIndex = 13
        Me.btnInstalla.Text = "Scarica e installa"
        Me.btnInstalla.UseVisualStyleBackColor = True
        '
        'btnNonOra
        '
        Me.btnNonOra.Location = New System.Drawing.Point(368, 234)
        Me.btnNonOra.Name = "btnNonOra"
        Me.btnNonOra.Size = New System.Drawing.Size(100, 30)
        Me.btnNonOra.TabIndex = 14
        Me.btnNonOra.Text = "Non ora"
        Me.btnNonOra.UseVisualStyleBackColor = True
        '
        'frmAggiornDisponibili
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(480, 276)
        Me.Controls.Add(Me.btnNonOra)
        Me.Controls.Add(Me.btnInstalla)
        Me.Controls.Add(Me.lnkNovita)
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.lblVersioni)
        Me.Controls.Add(Me.lblTitolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnNonOra
        Me.Name = "frmAggiornDisponibili"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Aggiornamenti disponibili"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents lblVersioni As System.Windows.Forms.Label
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents lnkNovita As System.Windows.Forms.LinkLabel
    Friend WithEvents btnInstalla As System.Windows.Forms.Button
    Friend WithEvents btnNonOra As System.Windows.Forms.Button
End Class
