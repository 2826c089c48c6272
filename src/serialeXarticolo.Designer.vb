<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class serialeXarticolo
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
        Me.txtCercaArticolo = New System.Windows.Forms.TextBox()
        Me.btnCercaArticolo = New System.Windows.Forms.Button()
        Me.lblArticolo = New System.Windows.Forms.Label()
        Me.dgSeriali = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkSoloDisponibili = New System.Windows.Forms.CheckBox()
        Me.lblNumRec = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.colSerialeLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colScadenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDataProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrimoCarico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGiacenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgSeriali, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtCercaArticolo)
        Me.Panel1.Controls.Add(Me.btnCercaArticolo)
        Me.Panel1.Controls.Add(Me.lblArticolo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(640, 62)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Articolo (codice o barcode):"
        '
        'txtCercaArticolo
        '
        Me.txtCercaArticolo.Location = New System.Drawing.Point(166, 9)
        Me.txtCercaArticolo.Name = "txtCercaArticolo"
        Me.txtCercaArticolo.Size = New System.Drawing.Size(180, 21)
        Me.txtCercaArticolo.TabIndex = 1
        '
        'btnCercaArticolo
        '
        Me.btnCercaArticolo.Location = New System.Drawing.Point(352, 7)
        Me.btnCercaArticolo.Name = "btnCercaArticolo"
        Me.btnCercaArticolo.Size = New System.Drawing.Size(75, 25)
        Me.btnCercaArticolo.TabIndex = 2
        Me.btnCercaArticolo.Text = "Cerca"
        Me.btnCercaArticolo.UseVisualStyleBackColor = True
        '
        'lblArticolo
        '
        Me.lblArticolo.AutoSize = True
        Me.lblArticolo.Location = New System.Drawing.Point(10, 40)
        Me.lblArticolo.Name = "lblArticolo"
        Me.lblArticolo.Size = New System.Drawing.Size(600, 15)
        Me.lblArticolo.TabIndex = 3
        Me.lblArticolo.Text = ""
        Me.lblArticolo.ForeColor = System.Drawing.Color.Navy
        '
        'dgSeriali
        '
        Me.dgSeriali.AllowUserToAddRows = False
        Me.dgSeriali.AllowUserToDeleteRows = False
        Me.dgSeriali.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgSeriali.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSeriali.RowHeadersVisible = False
        Me.dgSeriali.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgSeriali.AutoGenerateColumns = False
        Me.dgSeriali.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSerialeLotto, Me.colScadenza, Me.colDataProd, Me.colPrimoCarico, Me.colGiacenza})
        Me.dgSeriali.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgSeriali.Location = New System.Drawing.Point(0, 62)
        Me.dgSeriali.Name = "dgSeriali"
        Me.dgSeriali.Size = New System.Drawing.Size(640, 314)
        Me.dgSeriali.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkSoloDisponibili)
        Me.Panel2.Controls.Add(Me.lblNumRec)
        Me.Panel2.Controls.Add(Me.btnOK)
        Me.Panel2.Controls.Add(Me.btnEsci)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 376)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(640, 44)
        Me.Panel2.TabIndex = 2
        '
        'chkSoloDisponibili
        '
        Me.chkSoloDisponibili.AutoSize = True
        Me.chkSoloDisponibili.Location = New System.Drawing.Point(10, 14)
        Me.chkSoloDisponibili.Name = "chkSoloDisponibili"
        Me.chkSoloDisponibili.Size = New System.Drawing.Size(150, 17)
        Me.chkSoloDisponibili.TabIndex = 0
        Me.chkSoloDisponibili.Text = "Solo con giacenza"
        Me.chkSoloDisponibili.Checked = True
        '
        'lblNumRec
        '
        Me.lblNumRec.AutoSize = True
        Me.lblNumRec.Location = New System.Drawing.Point(170, 15)
        Me.lblNumRec.Name = "lblNumRec"
        Me.lblNumRec.Size = New System.Drawing.Size(100, 15)
        Me.lblNumRec.TabIndex = 1
        Me.lblNumRec.Text = ""
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(450, 10)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 25)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "Seleziona"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.Location = New System.Drawing.Point(545, 10)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(85, 25)
        Me.btnEsci.TabIndex = 3
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'colSerialeLotto
        '
        Me.colSerialeLotto.DataPropertyName = "SerialeLotto"
        Me.colSerialeLotto.HeaderText = "Lotto / Seriale"
        Me.colSerialeLotto.Name = "colSerialeLotto"
        Me.colSerialeLotto.ReadOnly = True
        Me.colSerialeLotto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'colScadenza
        '
        Me.colScadenza.DataPropertyName = "Scadenza"
        Dim colScadenzaStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colScadenzaStyle.Format = "d"
        Me.colScadenza.DefaultCellStyle = colScadenzaStyle
        Me.colScadenza.HeaderText = "Scadenza"
        Me.colScadenza.Name = "colScadenza"
        Me.colScadenza.ReadOnly = True
        Me.colScadenza.Width = 90
        '
        'colDataProd
        '
        Me.colDataProd.DataPropertyName = "DataProduzioneLotto"
        Dim colDataProdStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colDataProdStyle.Format = "d"
        Me.colDataProd.DefaultCellStyle = colDataProdStyle
        Me.colDataProd.HeaderText = "Produzione"
        Me.colDataProd.Name = "colDataProd"
        Me.colDataProd.ReadOnly = True
        Me.colDataProd.Width = 90
        '
        'colPrimoCarico
        '
        Me.colPrimoCarico.DataPropertyName = "PrimoCarico"
        Dim colPrimoCaricoStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colPrimoCaricoStyle.Format = "d"
        Me.colPrimoCarico.DefaultCellStyle = colPrimoCaricoStyle
        Me.colPrimoCarico.HeaderText = "Primo carico"
        Me.colPrimoCarico.Name = "colPrimoCarico"
        Me.colPrimoCarico.ReadOnly = True
        Me.colPrimoCarico.Width = 90
        '
        'colGiacenza
        '
        Me.colGiacenza.DataPropertyName = "Giacenza"
        Dim colGiacenzaStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colGiacenzaStyle.Format = "N2"
        colGiacenzaStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colGiacenza.DefaultCellStyle = colGiacenzaStyle
        Me.colGiacenza.HeaderText = "Giacenza"
        Me.colGiacenza.Name = "colGiacenza"
        Me.colGiacenza.ReadOnly = True
        Me.colGiacenza.Width = 80
        '
        'serialeXarticolo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.AcceptButton = Me.btnCercaArticolo
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.Controls.Add(Me.dgSeriali)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "serialeXarticolo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lotti e seriali dell'articolo"
        Me.ShowInTaskbar = False
        CType(Me.dgSeriali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCercaArticolo As System.Windows.Forms.TextBox
    Friend WithEvents btnCercaArticolo As System.Windows.Forms.Button
    Friend WithEvents lblArticolo As System.Windows.Forms.Label
    Friend WithEvents dgSeriali As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkSoloDisponibili As System.Windows.Forms.CheckBox
    Friend WithEvents lblNumRec As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents colSerialeLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colScadenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDataProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrimoCarico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGiacenza As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
