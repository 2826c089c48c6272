<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserCtrButton
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Me.imgArt = New System.Windows.Forms.PictureBox()
        Me.lblDescrArt = New System.Windows.Forms.Label()
        Me.lblPrzArt = New System.Windows.Forms.Label()
        Me.lblConfigArt = New System.Windows.Forms.Label()
        Me.txtIDArticolo = New System.Windows.Forms.TextBox()
        Me.txtIDCateg = New System.Windows.Forms.TextBox()
        Me.txtIDpulsante = New System.Windows.Forms.TextBox()
        CType(Me.imgArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgArt
        '
        Me.imgArt.Dock = System.Windows.Forms.DockStyle.Top
        Me.imgArt.Location = New System.Drawing.Point(0, 0)
        Me.imgArt.Name = "imgArt"
        Me.imgArt.Size = New System.Drawing.Size(128, 48)
        Me.imgArt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgArt.TabStop = False
        '
        'lblDescrArt
        '
        Me.lblDescrArt.BackColor = System.Drawing.Color.AliceBlue
        Me.lblDescrArt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDescrArt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDescrArt.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDescrArt.Location = New System.Drawing.Point(0, 48)
        Me.lblDescrArt.Name = "lblDescrArt"
        Me.lblDescrArt.Size = New System.Drawing.Size(128, 34)
        Me.lblDescrArt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPrzArt
        '
        Me.lblPrzArt.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPrzArt.Location = New System.Drawing.Point(0, 82)
        Me.lblPrzArt.Name = "lblPrzArt"
        Me.lblPrzArt.Size = New System.Drawing.Size(128, 16)
        Me.lblPrzArt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblConfigArt
        '
        Me.lblConfigArt.BackColor = System.Drawing.Color.Khaki
        Me.lblConfigArt.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblConfigArt.Location = New System.Drawing.Point(0, 98)
        Me.lblConfigArt.Name = "lblConfigArt"
        Me.lblConfigArt.Size = New System.Drawing.Size(128, 14)
        Me.lblConfigArt.Text = "Associa / cambia"
        Me.lblConfigArt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblConfigArt.Visible = False
        '
        'txtIDArticolo
        '
        Me.txtIDArticolo.Name = "txtIDArticolo"
        Me.txtIDArticolo.Visible = False
        '
        'txtIDCateg
        '
        Me.txtIDCateg.Name = "txtIDCateg"
        Me.txtIDCateg.Visible = False
        '
        'txtIDpulsante
        '
        Me.txtIDpulsante.Name = "txtIDpulsante"
        Me.txtIDpulsante.Visible = False
        '
        'UserCtrButton
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lblDescrArt)
        Me.Controls.Add(Me.imgArt)
        Me.Controls.Add(Me.lblPrzArt)
        Me.Controls.Add(Me.lblConfigArt)
        Me.Controls.Add(Me.txtIDArticolo)
        Me.Controls.Add(Me.txtIDCateg)
        Me.Controls.Add(Me.txtIDpulsante)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Margin = New System.Windows.Forms.Padding(3)
        Me.Name = "UserCtrButton"
        Me.Size = New System.Drawing.Size(130, 114)
        CType(Me.imgArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgArt As System.Windows.Forms.PictureBox
    Friend WithEvents lblDescrArt As System.Windows.Forms.Label
    Friend WithEvents lblPrzArt As System.Windows.Forms.Label
    Friend WithEvents lblConfigArt As System.Windows.Forms.Label
    Friend WithEvents txtIDArticolo As System.Windows.Forms.TextBox
    Friend WithEvents txtIDCateg As System.Windows.Forms.TextBox
    Friend WithEvents txtIDpulsante As System.Windows.Forms.TextBox
End Class
