<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgImpostaScadenzeIVA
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTrimestre = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblGiorno = New System.Windows.Forms.Label()
        Me.nudGiorno = New System.Windows.Forms.NumericUpDown()
        Me.lblMese = New System.Windows.Forms.Label()
        Me.nudMese = New System.Windows.Forms.NumericUpDown()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        CType(Me.nudGiorno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMese, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTrimestre
        '
        Me.lblTrimestre.AutoSize = True
        Me.lblTrimestre.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTrimestre.Location = New System.Drawing.Point(12, 12)
        Me.lblTrimestre.Name = "lblTrimestre"
        Me.lblTrimestre.Text = "Trimestre"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(260, 14)
        Me.lblID.Name = "lblID"
        Me.lblID.Visible = False
        '
        'lblGiorno
        '
        Me.lblGiorno.AutoSize = True
        Me.lblGiorno.Location = New System.Drawing.Point(12, 50)
        Me.lblGiorno.Name = "lblGiorno"
        Me.lblGiorno.Text = "Giorno di scadenza"
        '
        'nudGiorno
        '
        Me.nudGiorno.Location = New System.Drawing.Point(130, 47)
        Me.nudGiorno.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.nudGiorno.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudGiorno.Name = "nudGiorno"
        Me.nudGiorno.Size = New System.Drawing.Size(60, 22)
        Me.nudGiorno.TabIndex = 0
        Me.nudGiorno.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'lblMese
        '
        Me.lblMese.AutoSize = True
        Me.lblMese.Location = New System.Drawing.Point(12, 80)
        Me.lblMese.Name = "lblMese"
        Me.lblMese.Text = "Mese di scadenza"
        '
        'nudMese
        '
        Me.nudMese.Location = New System.Drawing.Point(130, 77)
        Me.nudMese.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudMese.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMese.Name = "nudMese"
        Me.nudMese.Size = New System.Drawing.Size(60, 22)
        Me.nudMese.TabIndex = 1
        Me.nudMese.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnSalva
        '
        Me.btnSalva.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSalva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalva.Image = My.Resources.Resources.w10_save_22px
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalva.Location = New System.Drawing.Point(110, 120)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(81, 30)
        Me.btnSalva.TabIndex = 2
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.UseVisualStyleBackColor = False
        '
        'btnEsci
        '
        Me.btnEsci.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEsci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEsci.Image = My.Resources.Resources.w10_exit_22px
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(197, 120)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(81, 30)
        Me.btnEsci.TabIndex = 3
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = False
        '
        'DlgImpostaScadenzeIVA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(290, 162)
        Me.Controls.Add(Me.lblTrimestre)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblGiorno)
        Me.Controls.Add(Me.nudGiorno)
        Me.Controls.Add(Me.lblMese)
        Me.Controls.Add(Me.nudMese)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.btnEsci)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DlgImpostaScadenzeIVA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scadenza IVA del trimestre"
        CType(Me.nudGiorno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMese, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTrimestre As Label
    Friend WithEvents lblID As Label
    Friend WithEvents lblGiorno As Label
    Friend WithEvents nudGiorno As NumericUpDown
    Friend WithEvents lblMese As Label
    Friend WithEvents nudMese As NumericUpDown
    Friend WithEvents btnSalva As Button
    Friend WithEvents btnEsci As Button
End Class
