<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_popup_OrdiniArrivo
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
        Me.lblNUmOrdiniInArrivo = New System.Windows.Forms.Label()
        Me.lblTesto = New System.Windows.Forms.Label()
        Me.btnApri = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitolo
        '
        Me.lblTitolo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitolo.Location = New System.Drawing.Point(12, 10)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(276, 22)
        Me.lblTitolo.TabIndex = 41
        Me.lblTitolo.Text = "Ordini web in arrivo"
        '
        'lblNUmOrdiniInArrivo
        '
        Me.lblNUmOrdiniInArrivo.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.lblNUmOrdiniInArrivo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNUmOrdiniInArrivo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNUmOrdiniInArrivo.Location = New System.Drawing.Point(12, 36)
        Me.lblNUmOrdiniInArrivo.Name = "lblNUmOrdiniInArrivo"
        Me.lblNUmOrdiniInArrivo.Size = New System.Drawing.Size(80, 40)
        Me.lblNUmOrdiniInArrivo.TabIndex = 42
        Me.lblNUmOrdiniInArrivo.Text = "0"
        '
        'lblTesto
        '
        Me.lblTesto.Location = New System.Drawing.Point(98, 42)
        Me.lblTesto.Name = "lblTesto"
        Me.lblTesto.Size = New System.Drawing.Size(190, 30)
        Me.lblTesto.TabIndex = 43
        Me.lblTesto.Text = "ordini da importare"
        '
        'btnApri
        '
        Me.btnApri.Location = New System.Drawing.Point(12, 84)
        Me.btnApri.Name = "btnApri"
        Me.btnApri.Size = New System.Drawing.Size(130, 30)
        Me.btnApri.TabIndex = 44
        Me.btnApri.Text = "Apri ordini web"
        Me.btnApri.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(188, 84)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(100, 30)
        Me.btnChiudi.TabIndex = 45
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'Form_popup_OrdiniArrivo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(300, 126)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.btnApri)
        Me.Controls.Add(Me.lblTesto)
        Me.Controls.Add(Me.lblNUmOrdiniInArrivo)
        Me.Controls.Add(Me.lblTitolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.ShowInTaskbar = False
        Me.Name = "Form_popup_OrdiniArrivo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ordini web"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents lblNUmOrdiniInArrivo As System.Windows.Forms.Label
    Friend WithEvents lblTesto As System.Windows.Forms.Label
    Friend WithEvents btnApri As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
