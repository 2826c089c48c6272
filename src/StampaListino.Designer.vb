<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampaListino
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbListino = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbCategoria = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCerca = New System.Windows.Forms.TextBox()
        Me.chkPrezziIvati = New System.Windows.Forms.CheckBox()
        Me.chkSoloConPrezzo = New System.Windows.Forms.CheckBox()
        Me.btnAnteprima = New System.Windows.Forms.Button()
        Me.rptListino = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmbListino)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cmbCategoria)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtCerca)
        Me.Panel1.Controls.Add(Me.chkPrezziIvati)
        Me.Panel1.Controls.Add(Me.chkSoloConPrezzo)
        Me.Panel1.Controls.Add(Me.btnAnteprima)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(960, 44)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Listino"
        '
        'cmbListino
        '
        Me.cmbListino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListino.FormattingEnabled = True
        Me.cmbListino.Location = New System.Drawing.Point(58, 12)
        Me.cmbListino.Name = "cmbListino"
        Me.cmbListino.Size = New System.Drawing.Size(170, 21)
        Me.cmbListino.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(240, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Categoria"
        '
        'cmbCategoria
        '
        Me.cmbCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoria.FormattingEnabled = True
        Me.cmbCategoria.Location = New System.Drawing.Point(302, 12)
        Me.cmbCategoria.Name = "cmbCategoria"
        Me.cmbCategoria.Size = New System.Drawing.Size(160, 21)
        Me.cmbCategoria.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(474, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Cerca"
        '
        'txtCerca
        '
        Me.txtCerca.Location = New System.Drawing.Point(520, 12)
        Me.txtCerca.Name = "txtCerca"
        Me.txtCerca.Size = New System.Drawing.Size(140, 21)
        Me.txtCerca.TabIndex = 5
        '
        'chkPrezziIvati
        '
        Me.chkPrezziIvati.AutoSize = True
        Me.chkPrezziIvati.Location = New System.Drawing.Point(672, 14)
        Me.chkPrezziIvati.Name = "chkPrezziIvati"
        Me.chkPrezziIvati.Size = New System.Drawing.Size(90, 17)
        Me.chkPrezziIvati.TabIndex = 6
        Me.chkPrezziIvati.Text = "Prezzi ivati"
        '
        'chkSoloConPrezzo
        '
        Me.chkSoloConPrezzo.AutoSize = True
        Me.chkSoloConPrezzo.Location = New System.Drawing.Point(766, 14)
        Me.chkSoloConPrezzo.Name = "chkSoloConPrezzo"
        Me.chkSoloConPrezzo.Size = New System.Drawing.Size(90, 17)
        Me.chkSoloConPrezzo.TabIndex = 7
        Me.chkSoloConPrezzo.Text = "Solo con prezzo"
        Me.chkSoloConPrezzo.Checked = True
        '
        'btnAnteprima
        '
        Me.btnAnteprima.Location = New System.Drawing.Point(862, 10)
        Me.btnAnteprima.Name = "btnAnteprima"
        Me.btnAnteprima.Size = New System.Drawing.Size(88, 25)
        Me.btnAnteprima.TabIndex = 8
        Me.btnAnteprima.Text = "Anteprima"
        Me.btnAnteprima.UseVisualStyleBackColor = True
        '
        'rptListino
        '
        Me.rptListino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rptListino.Location = New System.Drawing.Point(0, 44)
        Me.rptListino.Name = "rptListino"
        Me.rptListino.Size = New System.Drawing.Size(960, 576)
        Me.rptListino.TabIndex = 1
        '
        'StampaListino
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.AcceptButton = Me.btnAnteprima
        Me.ClientSize = New System.Drawing.Size(960, 620)
        Me.Controls.Add(Me.rptListino)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "StampaListino"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa Listini Prezzi"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbListino As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCerca As System.Windows.Forms.TextBox
    Friend WithEvents chkPrezziIvati As System.Windows.Forms.CheckBox
    Friend WithEvents chkSoloConPrezzo As System.Windows.Forms.CheckBox
    Friend WithEvents btnAnteprima As System.Windows.Forms.Button
    Friend WithEvents rptListino As Microsoft.Reporting.WinForms.ReportViewer
End Class
