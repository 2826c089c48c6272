<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTipoDoc
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlTipi = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'pnlTipi
        '
        Me.pnlTipi.AutoScroll = True
        Me.pnlTipi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTipi.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.pnlTipi.Name = "pnlTipi"
        Me.pnlTipi.Padding = New System.Windows.Forms.Padding(8)
        Me.pnlTipi.WrapContents = False
        '
        'btnChiudi
        '
        Me.btnChiudi.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(320, 30)
        Me.btnChiudi.Text = "Chiudi"
        '
        'frmTipoDoc
        '
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(320, 520)
        Me.Controls.Add(Me.pnlTipi)
        Me.Controls.Add(Me.btnChiudi)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTipoDoc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nuovo documento"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTipi As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
