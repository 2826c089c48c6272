<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgSerialiLotti = New System.Windows.Forms.DataGridView()
        Me.IDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodiceArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDcategorie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.categoria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._SerialeLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Giacenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Scadenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UltimoFornitore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialeLottoPadre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.dgSerialiLotti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(30, 23)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgSerialiLotti)
        Me.Panel1.Location = New System.Drawing.Point(5, 66)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(514, 279)
        Me.Panel1.TabIndex = 1
        '
        'dgSerialiLotti
        '
        Me.dgSerialiLotti.AllowUserToAddRows = False
        Me.dgSerialiLotti.AllowUserToDeleteRows = False
        Me.dgSerialiLotti.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgSerialiLotti.ColumnHeadersHeight = 30
        Me.dgSerialiLotti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDArticolo, Me.CodiceArticolo, Me.Descrizione, Me.IDcategorie, Me.categoria, Me.UM, Me._SerialeLotto, Me._Giacenza, Me._Scadenza, Me.UltimoFornitore, Me.SerialeLottoPadre})
        Me.dgSerialiLotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgSerialiLotti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgSerialiLotti.Location = New System.Drawing.Point(0, 0)
        Me.dgSerialiLotti.MultiSelect = False
        Me.dgSerialiLotti.Name = "dgSerialiLotti"
        Me.dgSerialiLotti.ReadOnly = True
        Me.dgSerialiLotti.RowHeadersVisible = False
        Me.dgSerialiLotti.RowHeadersWidth = 4
        Me.dgSerialiLotti.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgSerialiLotti.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.DarkBlue
        Me.dgSerialiLotti.RowTemplate.Height = 25
        Me.dgSerialiLotti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgSerialiLotti.Size = New System.Drawing.Size(514, 279)
        Me.dgSerialiLotti.TabIndex = 464
        '
        'IDArticolo
        '
        Me.IDArticolo.DataPropertyName = "IDArticolo"
        Me.IDArticolo.HeaderText = "IDArticolo"
        Me.IDArticolo.Name = "IDArticolo"
        Me.IDArticolo.ReadOnly = True
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.DataPropertyName = "CodiceArticolo"
        Me.CodiceArticolo.HeaderText = "Cod. Articolo"
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.ReadOnly = True
        '
        'Descrizione
        '
        Me.Descrizione.DataPropertyName = "Descrizione"
        Me.Descrizione.HeaderText = "Descrizione"
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.ReadOnly = True
        Me.Descrizione.Width = 200
        '
        'IDcategorie
        '
        Me.IDcategorie.DataPropertyName = "IDcategorie"
        Me.IDcategorie.HeaderText = "IDcategorie"
        Me.IDcategorie.Name = "IDcategorie"
        Me.IDcategorie.ReadOnly = True
        Me.IDcategorie.Visible = False
        Me.IDcategorie.Width = 80
        '
        'categoria
        '
        Me.categoria.DataPropertyName = "categoria"
        Me.categoria.HeaderText = "Categoria"
        Me.categoria.Name = "categoria"
        Me.categoria.ReadOnly = True
        Me.categoria.Width = 150
        '
        'UM
        '
        Me.UM.DataPropertyName = "UM"
        Me.UM.HeaderText = "UM"
        Me.UM.Name = "UM"
        Me.UM.ReadOnly = True
        Me.UM.Width = 60
        '
        '_SerialeLotto
        '
        Me._SerialeLotto.DataPropertyName = "SerialeLotto"
        Me._SerialeLotto.HeaderText = "Seriale / Lotto"
        Me._SerialeLotto.Name = "_SerialeLotto"
        Me._SerialeLotto.ReadOnly = True
        '
        '_Giacenza
        '
        Me._Giacenza.DataPropertyName = "Giacenza"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Format = "N1"
        DataGridViewCellStyle1.NullValue = "0"
        Me._Giacenza.DefaultCellStyle = DataGridViewCellStyle1
        Me._Giacenza.HeaderText = "Giacenza"
        Me._Giacenza.Name = "_Giacenza"
        Me._Giacenza.ReadOnly = True
        Me._Giacenza.Width = 80
        '
        '_Scadenza
        '
        Me._Scadenza.DataPropertyName = "Scadenza"
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me._Scadenza.DefaultCellStyle = DataGridViewCellStyle2
        Me._Scadenza.HeaderText = "Scadenza"
        Me._Scadenza.Name = "_Scadenza"
        Me._Scadenza.ReadOnly = True
        '
        'UltimoFornitore
        '
        Me.UltimoFornitore.DataPropertyName = "UltimoFornitore"
        Me.UltimoFornitore.HeaderText = "UltimoFornitore"
        Me.UltimoFornitore.Name = "UltimoFornitore"
        Me.UltimoFornitore.ReadOnly = True
        Me.UltimoFornitore.Width = 150
        '
        'SerialeLottoPadre
        '
        Me.SerialeLottoPadre.DataPropertyName = "SerialeLottoPadre"
        Me.SerialeLottoPadre.HeaderText = "SerialeLottoPadre"
        Me.SerialeLottoPadre.Name = "SerialeLottoPadre"
        Me.SerialeLottoPadre.ReadOnly = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(522, 370)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgSerialiLotti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents dgSerialiLotti As DataGridView
    Friend WithEvents IDArticolo As DataGridViewTextBoxColumn
    Friend WithEvents CodiceArticolo As DataGridViewTextBoxColumn
    Friend WithEvents Descrizione As DataGridViewTextBoxColumn
    Friend WithEvents IDcategorie As DataGridViewTextBoxColumn
    Friend WithEvents categoria As DataGridViewTextBoxColumn
    Friend WithEvents UM As DataGridViewTextBoxColumn
    Friend WithEvents _SerialeLotto As DataGridViewTextBoxColumn
    Friend WithEvents _Giacenza As DataGridViewTextBoxColumn
    Friend WithEvents _Scadenza As DataGridViewTextBoxColumn
    Friend WithEvents UltimoFornitore As DataGridViewTextBoxColumn
    Friend WithEvents SerialeLottoPadre As DataGridViewTextBoxColumn
End Class
