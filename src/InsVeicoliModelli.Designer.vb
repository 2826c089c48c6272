<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InsVeicoliModelli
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InsVeicoliModelli))
        Me.txtIDModello = New System.Windows.Forms.TextBox()
        Me.txtCilindrata = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbMarca = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtValvole = New System.Windows.Forms.TextBox()
        Me.txtCavalli = New System.Windows.Forms.TextBox()
        Me.txtTipomotore = New System.Windows.Forms.TextBox()
        Me.txtKilowatt = New System.Windows.Forms.TextBox()
        Me.txtModelloAuto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.grpFiltri = New System.Windows.Forms.Panel()
        Me.txtAlimentazione = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel6.SuspendLayout()
        Me.grpFiltri.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtIDModello
        '
        Me.txtIDModello.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDModello.Location = New System.Drawing.Point(67, 9)
        Me.txtIDModello.Name = "txtIDModello"
        Me.txtIDModello.ReadOnly = True
        Me.txtIDModello.Size = New System.Drawing.Size(53, 22)
        Me.txtIDModello.TabIndex = 7
        Me.txtIDModello.TabStop = False
        Me.txtIDModello.Visible = False
        '
        'txtCilindrata
        '
        Me.txtCilindrata.AcceptsReturn = True
        Me.txtCilindrata.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCilindrata.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCilindrata.Location = New System.Drawing.Point(203, 201)
        Me.txtCilindrata.MaxLength = 30
        Me.txtCilindrata.Name = "txtCilindrata"
        Me.txtCilindrata.Size = New System.Drawing.Size(171, 22)
        Me.txtCilindrata.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 535
        Me.Label16.Text = "Marca"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(206, 184)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 13)
        Me.Label12.TabIndex = 550
        Me.Label12.Text = "Cilindrata (cc)"
        '
        'cmbMarca
        '
        Me.cmbMarca.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMarca.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMarca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarca.FormattingEnabled = True
        Me.cmbMarca.Location = New System.Drawing.Point(10, 35)
        Me.cmbMarca.Name = "cmbMarca"
        Me.cmbMarca.Size = New System.Drawing.Size(170, 21)
        Me.cmbMarca.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 537
        Me.Label1.Text = "Modello Veicolo"
        '
        'txtValvole
        '
        Me.txtValvole.AcceptsReturn = True
        Me.txtValvole.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValvole.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtValvole.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValvole.Location = New System.Drawing.Point(10, 147)
        Me.txtValvole.Name = "txtValvole"
        Me.txtValvole.Size = New System.Drawing.Size(173, 22)
        Me.txtValvole.TabIndex = 4
        '
        'txtCavalli
        '
        Me.txtCavalli.AcceptsReturn = True
        Me.txtCavalli.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCavalli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtCavalli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCavalli.Location = New System.Drawing.Point(203, 147)
        Me.txtCavalli.Name = "txtCavalli"
        Me.txtCavalli.Size = New System.Drawing.Size(173, 22)
        Me.txtCavalli.TabIndex = 5
        '
        'txtTipomotore
        '
        Me.txtTipomotore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTipomotore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipomotore.Location = New System.Drawing.Point(203, 93)
        Me.txtTipomotore.MaxLength = 20
        Me.txtTipomotore.Name = "txtTipomotore"
        Me.txtTipomotore.Size = New System.Drawing.Size(173, 22)
        Me.txtTipomotore.TabIndex = 3
        '
        'txtKilowatt
        '
        Me.txtKilowatt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKilowatt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKilowatt.Location = New System.Drawing.Point(10, 201)
        Me.txtKilowatt.MaxLength = 20
        Me.txtKilowatt.Name = "txtKilowatt"
        Me.txtKilowatt.Size = New System.Drawing.Size(171, 22)
        Me.txtKilowatt.TabIndex = 6
        '
        'txtModelloAuto
        '
        Me.txtModelloAuto.AcceptsReturn = True
        Me.txtModelloAuto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModelloAuto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtModelloAuto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelloAuto.Location = New System.Drawing.Point(10, 93)
        Me.txtModelloAuto.Name = "txtModelloAuto"
        Me.txtModelloAuto.Size = New System.Drawing.Size(173, 22)
        Me.txtModelloAuto.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(206, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 542
        Me.Label3.Text = "Cavalli"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(206, 77)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 13)
        Me.Label34.TabIndex = 548
        Me.Label34.Text = "Tipo Motore"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(12, 184)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(75, 13)
        Me.Label36.TabIndex = 547
        Me.Label36.Text = "Kilowatt (kW)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 544
        Me.Label4.Text = "Valvole"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel6.Controls.Add(Me.btnNuovo)
        Me.Panel6.Controls.Add(Me.btnSave)
        Me.Panel6.Controls.Add(Me.btnEsci)
        Me.Panel6.Location = New System.Drawing.Point(5, 244)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(405, 46)
        Me.Panel6.TabIndex = 1004
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.ForeColor = System.Drawing.Color.Black
        Me.btnNuovo.Image = My.Resources.Resources.w10_add_32px
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(68, 3)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 40)
        Me.btnNuovo.TabIndex = 1007
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Image = My.Resources.Resources.w10_save_32px
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(178, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(110, 40)
        Me.btnSave.TabIndex = 1006
        Me.btnSave.Text = "Salva"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEsci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEsci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEsci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEsci.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.ForeColor = System.Drawing.Color.Black
        Me.btnEsci.Image = My.Resources.Resources.win10_exit_32px
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(288, 3)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(110, 40)
        Me.btnEsci.TabIndex = 1005
        Me.btnEsci.Text = "Chiudi"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = False
        '
        'grpFiltri
        '
        Me.grpFiltri.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grpFiltri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grpFiltri.Controls.Add(Me.txtAlimentazione)
        Me.grpFiltri.Controls.Add(Me.Label2)
        Me.grpFiltri.Controls.Add(Me.txtIDModello)
        Me.grpFiltri.Controls.Add(Me.txtTipomotore)
        Me.grpFiltri.Controls.Add(Me.txtCilindrata)
        Me.grpFiltri.Controls.Add(Me.Label4)
        Me.grpFiltri.Controls.Add(Me.Label16)
        Me.grpFiltri.Controls.Add(Me.Label36)
        Me.grpFiltri.Controls.Add(Me.Label12)
        Me.grpFiltri.Controls.Add(Me.Label34)
        Me.grpFiltri.Controls.Add(Me.cmbMarca)
        Me.grpFiltri.Controls.Add(Me.Label3)
        Me.grpFiltri.Controls.Add(Me.Label1)
        Me.grpFiltri.Controls.Add(Me.txtModelloAuto)
        Me.grpFiltri.Controls.Add(Me.txtValvole)
        Me.grpFiltri.Controls.Add(Me.txtKilowatt)
        Me.grpFiltri.Controls.Add(Me.txtCavalli)
        Me.grpFiltri.Location = New System.Drawing.Point(5, 5)
        Me.grpFiltri.Name = "grpFiltri"
        Me.grpFiltri.Size = New System.Drawing.Size(405, 235)
        Me.grpFiltri.TabIndex = 1005
        '
        'txtAlimentazione
        '
        Me.txtAlimentazione.AcceptsReturn = True
        Me.txtAlimentazione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAlimentazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlimentazione.Location = New System.Drawing.Point(203, 36)
        Me.txtAlimentazione.MaxLength = 20
        Me.txtAlimentazione.Name = "txtAlimentazione"
        Me.txtAlimentazione.Size = New System.Drawing.Size(173, 22)
        Me.txtAlimentazione.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(206, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 552
        Me.Label2.Text = "Alimentazione"
        '
        'InsVeicoliModelli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(415, 294)
        Me.Controls.Add(Me.grpFiltri)
        Me.Controls.Add(Me.Panel6)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InsVeicoliModelli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inserimento nuovo modello"
        Me.Panel6.ResumeLayout(False)
        Me.grpFiltri.ResumeLayout(False)
        Me.grpFiltri.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label4 As Label
    Friend WithEvents txtValvole As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtCavalli As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents cmbMarca As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtModelloAuto As TextBox
    Friend WithEvents txtIDModello As TextBox
    Friend WithEvents txtTipomotore As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents txtKilowatt As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents txtCilindrata As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Panel6 As Panel
    Friend WithEvents btnNuovo As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents btnEsci As Button
    Friend WithEvents grpFiltri As Panel
    Friend WithEvents txtAlimentazione As TextBox
    Friend WithEvents Label2 As Label
End Class
