<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgTipoConto
    Inherits DlgTabellaSemplice

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panFiltro = New System.Windows.Forms.Panel()
        Me.lblFiltro = New System.Windows.Forms.Label()
        Me.cmbTipologia = New System.Windows.Forms.ComboBox()
        Me.txtCodConto1 = New System.Windows.Forms.TextBox()
        Me.txtCodConto2 = New System.Windows.Forms.TextBox()
        Me.cmbTipologiaConto = New System.Windows.Forms.ComboBox()
        Me.cmbLivelloB = New System.Windows.Forms.ComboBox()
        Me.cmbLivelloC = New System.Windows.Forms.ComboBox()
        Me.cmbLivelloD = New System.Windows.Forms.ComboBox()
        Me.txtCodContropartita = New System.Windows.Forms.TextBox()
        Me.chkVisibile = New System.Windows.Forms.CheckBox()
        Me.panFiltro.SuspendLayout()
        Me.SuspendLayout()
        '
        'panFiltro
        '
        Me.panFiltro.Controls.Add(Me.lblFiltro)
        Me.panFiltro.Controls.Add(Me.cmbTipologia)
        Me.panFiltro.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFiltro.Name = "panFiltro"
        Me.panFiltro.Size = New System.Drawing.Size(640, 32)
        '
        'lblFiltro
        '
        Me.lblFiltro.AutoSize = True
        Me.lblFiltro.Location = New System.Drawing.Point(6, 9)
        Me.lblFiltro.Name = "lblFiltro"
        Me.lblFiltro.Text = "Tipologia"
        '
        'cmbTipologia
        '
        Me.cmbTipologia.Items.AddRange(New Object() {"", "Ricavo", "Costo", "Attività", "Passività"})
        Me.cmbTipologia.Location = New System.Drawing.Point(70, 5)
        Me.cmbTipologia.Name = "cmbTipologia"
        Me.cmbTipologia.Size = New System.Drawing.Size(160, 21)
        Me.cmbTipologia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'txtCodConto1
        '
        Me.txtCodConto1.Name = "txtCodConto1"
        '
        'txtCodConto2
        '
        Me.txtCodConto2.Name = "txtCodConto2"
        '
        'cmbTipologiaConto
        '
        Me.cmbTipologiaConto.Items.AddRange(New Object() {"Ricavo", "Costo", "Attività", "Passività"})
        Me.cmbTipologiaConto.Name = "cmbTipologiaConto"
        Me.cmbTipologiaConto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbLivelloB
        '
        Me.cmbLivelloB.Name = "cmbLivelloB"
        Me.cmbLivelloB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbLivelloC
        '
        Me.cmbLivelloC.Name = "cmbLivelloC"
        Me.cmbLivelloC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbLivelloD
        '
        Me.cmbLivelloD.Name = "cmbLivelloD"
        Me.cmbLivelloD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'txtCodContropartita
        '
        Me.txtCodContropartita.Name = "txtCodContropartita"
        '
        'chkVisibile
        '
        Me.chkVisibile.Name = "chkVisibile"
        Me.chkVisibile.Text = "Visibile negli elenchi"
        Me.chkVisibile.AutoSize = True
        '
        'DlgTipoConto
        '
        Me.lblDescrizione.Text = "Descrizione"
        Me.ClientSize = New System.Drawing.Size(640, 620)
        Me.Controls.Add(Me.panFiltro)
        Me.btnOK.Text = "Scegli"
        Me.Name = "DlgTipoConto"
        Me.Text = "Contabilità - Tipologia Conto"
        Me.panFiltro.ResumeLayout(False)
        Me.panFiltro.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents panFiltro As Panel
    Friend WithEvents lblFiltro As Label
    Friend WithEvents cmbTipologia As ComboBox
    Friend WithEvents txtCodConto1 As TextBox
    Friend WithEvents txtCodConto2 As TextBox
    Friend WithEvents cmbTipologiaConto As ComboBox
    Friend WithEvents cmbLivelloB As ComboBox
    Friend WithEvents cmbLivelloC As ComboBox
    Friend WithEvents cmbLivelloD As ComboBox
    Friend WithEvents txtCodContropartita As TextBox
    Friend WithEvents chkVisibile As CheckBox
End Class
