<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStatisticheArticoli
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
        Me.dteDal = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dteAl = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbCategoria = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCerca = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbOrdinaPer = New System.Windows.Forms.ComboBox()
        Me.btnFiltra = New System.Windows.Forms.Button()
        Me.dgStatistiche = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblTotali = New System.Windows.Forms.Label()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.colIDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCategoria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNumVendite = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQtaVenduta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQtaResa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFatturato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrezzoMedio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMargine = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUltimaVendita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgStatistiche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dteDal)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.dteAl)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cmbCategoria)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtCerca)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.cmbOrdinaPer)
        Me.Panel1.Controls.Add(Me.btnFiltra)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 44)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Dal"
        '
        'dteDal
        '
        Me.dteDal.Location = New System.Drawing.Point(38, 12)
        Me.dteDal.Name = "dteDal"
        Me.dteDal.Size = New System.Drawing.Size(100, 21)
        Me.dteDal.TabIndex = 1
        Me.dteDal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(146, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "al"
        '
        'dteAl
        '
        Me.dteAl.Location = New System.Drawing.Point(168, 12)
        Me.dteAl.Name = "dteAl"
        Me.dteAl.Size = New System.Drawing.Size(100, 21)
        Me.dteAl.TabIndex = 3
        Me.dteAl.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(280, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Categoria"
        '
        'cmbCategoria
        '
        Me.cmbCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoria.FormattingEnabled = True
        Me.cmbCategoria.Location = New System.Drawing.Point(342, 12)
        Me.cmbCategoria.Name = "cmbCategoria"
        Me.cmbCategoria.Size = New System.Drawing.Size(150, 21)
        Me.cmbCategoria.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(504, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Cerca"
        '
        'txtCerca
        '
        Me.txtCerca.Location = New System.Drawing.Point(546, 12)
        Me.txtCerca.Name = "txtCerca"
        Me.txtCerca.Size = New System.Drawing.Size(140, 21)
        Me.txtCerca.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(698, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Ordina per"
        '
        'cmbOrdinaPer
        '
        Me.cmbOrdinaPer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrdinaPer.FormattingEnabled = True
        Me.cmbOrdinaPer.Location = New System.Drawing.Point(760, 12)
        Me.cmbOrdinaPer.Name = "cmbOrdinaPer"
        Me.cmbOrdinaPer.Size = New System.Drawing.Size(130, 21)
        Me.cmbOrdinaPer.TabIndex = 9
        '
        'btnFiltra
        '
        Me.btnFiltra.Location = New System.Drawing.Point(900, 10)
        Me.btnFiltra.Name = "btnFiltra"
        Me.btnFiltra.Size = New System.Drawing.Size(90, 25)
        Me.btnFiltra.TabIndex = 10
        Me.btnFiltra.Text = "Calcola"
        Me.btnFiltra.UseVisualStyleBackColor = True
        '
        'dgStatistiche
        '
        Me.dgStatistiche.AllowUserToAddRows = False
        Me.dgStatistiche.AllowUserToDeleteRows = False
        Me.dgStatistiche.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgStatistiche.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgStatistiche.RowHeadersVisible = False
        Me.dgStatistiche.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgStatistiche.AutoGenerateColumns = False
        Me.dgStatistiche.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDArticolo, Me.colCodice, Me.colDescrizione, Me.colCategoria, Me.colNumVendite, Me.colQtaVenduta, Me.colQtaResa, Me.colFatturato, Me.colPrezzoMedio, Me.colCosto, Me.colMargine, Me.colUltimaVendita})
        Me.dgStatistiche.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgStatistiche.Location = New System.Drawing.Point(0, 44)
        Me.dgStatistiche.Name = "dgStatistiche"
        Me.dgStatistiche.Size = New System.Drawing.Size(1000, 512)
        Me.dgStatistiche.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblTotali)
        Me.Panel2.Controls.Add(Me.btnChiudi)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 556)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1000, 44)
        Me.Panel2.TabIndex = 2
        '
        'lblTotali
        '
        Me.lblTotali.AutoSize = True
        Me.lblTotali.Location = New System.Drawing.Point(10, 15)
        Me.lblTotali.Name = "lblTotali"
        Me.lblTotali.Size = New System.Drawing.Size(850, 15)
        Me.lblTotali.TabIndex = 0
        Me.lblTotali.Text = ""
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(900, 9)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(90, 27)
        Me.btnChiudi.TabIndex = 1
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'colIDArticolo
        '
        Me.colIDArticolo.DataPropertyName = "IDArticolo"
        Me.colIDArticolo.HeaderText = "ID"
        Me.colIDArticolo.Name = "colIDArticolo"
        Me.colIDArticolo.ReadOnly = True
        Me.colIDArticolo.Width = 40
        Me.colIDArticolo.Visible = False
        '
        'colCodice
        '
        Me.colCodice.DataPropertyName = "CodiceArticolo"
        Me.colCodice.HeaderText = "Codice"
        Me.colCodice.Name = "colCodice"
        Me.colCodice.ReadOnly = True
        Me.colCodice.Width = 100
        '
        'colDescrizione
        '
        Me.colDescrizione.DataPropertyName = "Descrizione"
        Me.colDescrizione.HeaderText = "Descrizione"
        Me.colDescrizione.Name = "colDescrizione"
        Me.colDescrizione.ReadOnly = True
        Me.colDescrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'colCategoria
        '
        Me.colCategoria.DataPropertyName = "categoria"
        Me.colCategoria.HeaderText = "Categoria"
        Me.colCategoria.Name = "colCategoria"
        Me.colCategoria.ReadOnly = True
        Me.colCategoria.Width = 100
        '
        'colNumVendite
        '
        Me.colNumVendite.DataPropertyName = "NumVendite"
        Dim colNumVenditeStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colNumVenditeStyle.Format = "N0"
        colNumVenditeStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colNumVendite.DefaultCellStyle = colNumVenditeStyle
        Me.colNumVendite.HeaderText = "N. vendite"
        Me.colNumVendite.Name = "colNumVendite"
        Me.colNumVendite.ReadOnly = True
        Me.colNumVendite.Width = 70
        '
        'colQtaVenduta
        '
        Me.colQtaVenduta.DataPropertyName = "QtaVenduta"
        Dim colQtaVendutaStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colQtaVendutaStyle.Format = "N2"
        colQtaVendutaStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQtaVenduta.DefaultCellStyle = colQtaVendutaStyle
        Me.colQtaVenduta.HeaderText = "Qtà venduta"
        Me.colQtaVenduta.Name = "colQtaVenduta"
        Me.colQtaVenduta.ReadOnly = True
        Me.colQtaVenduta.Width = 80
        '
        'colQtaResa
        '
        Me.colQtaResa.DataPropertyName = "QtaResa"
        Dim colQtaResaStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colQtaResaStyle.Format = "N2"
        colQtaResaStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQtaResa.DefaultCellStyle = colQtaResaStyle
        Me.colQtaResa.HeaderText = "Qtà resa"
        Me.colQtaResa.Name = "colQtaResa"
        Me.colQtaResa.ReadOnly = True
        Me.colQtaResa.Width = 70
        '
        'colFatturato
        '
        Me.colFatturato.DataPropertyName = "Fatturato"
        Dim colFatturatoStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colFatturatoStyle.Format = "N2"
        colFatturatoStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colFatturato.DefaultCellStyle = colFatturatoStyle
        Me.colFatturato.HeaderText = "Fatturato"
        Me.colFatturato.Name = "colFatturato"
        Me.colFatturato.ReadOnly = True
        Me.colFatturato.Width = 90
        '
        'colPrezzoMedio
        '
        Me.colPrezzoMedio.DataPropertyName = "PrezzoMedio"
        Dim colPrezzoMedioStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colPrezzoMedioStyle.Format = "N2"
        colPrezzoMedioStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPrezzoMedio.DefaultCellStyle = colPrezzoMedioStyle
        Me.colPrezzoMedio.HeaderText = "Prezzo medio"
        Me.colPrezzoMedio.Name = "colPrezzoMedio"
        Me.colPrezzoMedio.ReadOnly = True
        Me.colPrezzoMedio.Width = 80
        '
        'colCosto
        '
        Me.colCosto.DataPropertyName = "Costo"
        Dim colCostoStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colCostoStyle.Format = "N2"
        colCostoStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colCosto.DefaultCellStyle = colCostoStyle
        Me.colCosto.HeaderText = "Costo"
        Me.colCosto.Name = "colCosto"
        Me.colCosto.ReadOnly = True
        Me.colCosto.Width = 90
        '
        'colMargine
        '
        Me.colMargine.DataPropertyName = "Margine"
        Dim colMargineStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colMargineStyle.Format = "N2"
        colMargineStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colMargine.DefaultCellStyle = colMargineStyle
        Me.colMargine.HeaderText = "Margine"
        Me.colMargine.Name = "colMargine"
        Me.colMargine.ReadOnly = True
        Me.colMargine.Width = 90
        '
        'colUltimaVendita
        '
        Me.colUltimaVendita.DataPropertyName = "UltimaVendita"
        Dim colUltimaVenditaStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colUltimaVenditaStyle.Format = "d"
        Me.colUltimaVendita.DefaultCellStyle = colUltimaVenditaStyle
        Me.colUltimaVendita.HeaderText = "Ultima vendita"
        Me.colUltimaVendita.Name = "colUltimaVendita"
        Me.colUltimaVendita.ReadOnly = True
        Me.colUltimaVendita.Width = 85
        '
        'FrmStatisticheArticoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.AcceptButton = Me.btnFiltra
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.dgStatistiche)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FrmStatisticheArticoli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Statistiche di vendita per articolo"
        CType(Me.dgStatistiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dteDal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dteAl As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCerca As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbOrdinaPer As System.Windows.Forms.ComboBox
    Friend WithEvents btnFiltra As System.Windows.Forms.Button
    Friend WithEvents dgStatistiche As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTotali As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents colIDArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCategoria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNumVendite As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQtaVenduta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQtaResa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFatturato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrezzoMedio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMargine As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUltimaVendita As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
