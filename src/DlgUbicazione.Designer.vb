<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgUbicazione
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panFiltro = New System.Windows.Forms.Panel()
        Me.lblMagazzino = New System.Windows.Forms.Label()
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.cmbPosizione = New System.Windows.Forms.ComboBox()
        Me.panFiltro.SuspendLayout()
        Me.SuspendLayout()
        '
        'panFiltro
        '
        Me.panFiltro.Controls.Add(Me.lblMagazzino)
        Me.panFiltro.Controls.Add(Me.cmbMagazzino)
        Me.panFiltro.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFiltro.Name = "panFiltro"
        Me.panFiltro.Size = New System.Drawing.Size(520, 32)
        '
        'lblMagazzino
        '
        Me.lblMagazzino.AutoSize = True
        Me.lblMagazzino.Location = New System.Drawing.Point(6, 9)
        Me.lblMagazzino.Name = "lblMagazzino"
        Me.lblMagazzino.Text = "Magazzino"
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.Location = New System.Drawing.Point(80, 5)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(250, 21)
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbPosizione
        '
        Me.cmbPosizione.Name = "cmbPosizione"
        Me.cmbPosizione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'DlgUbicazione
        '
        Me.lblDescrizione.Text = "Ubicazione"
        Me.ClientSize = New System.Drawing.Size(520, 480)
        Me.Controls.Add(Me.panFiltro)
        Me.btnOK.Text = "Assegna"
        Me.Name = "DlgUbicazione"
        Me.Text = "Ubicazione In Magazzino"
        Me.panFiltro.ResumeLayout(False)
        Me.panFiltro.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents panFiltro As Panel
    Friend WithEvents lblMagazzino As Label
    Friend WithEvents cmbMagazzino As ComboBox
    Friend WithEvents cmbPosizione As ComboBox
End Class
