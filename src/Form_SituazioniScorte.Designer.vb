<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_SituazioniScorte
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
        Me.cmbMagazzino = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbCategoria = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCerca = New System.Windows.Forms.TextBox()
        Me.chkAncheUguale = New System.Windows.Forms.CheckBox()
        Me.dgArticoli = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblNumRec = New System.Windows.Forms.Label()
        Me.btnSelezionaTutti = New System.Windows.Forms.Button()
        Me.btnAnnota = New System.Windows.Forms.Button()
        Me.btnOrdine = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.colSeleziona = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colIDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCategoria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFornitore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colScortaMinima = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGiacenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOrdinata = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDaOrdinare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmbMagazzino)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cmbCategoria)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtCerca)
        Me.Panel1.Controls.Add(Me.chkAncheUguale)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(980, 40)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Magazzino"
        '
        'cmbMagazzino
        '
        Me.cmbMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzino.FormattingEnabled = True
        Me.cmbMagazzino.Location = New System.Drawing.Point(80, 10)
        Me.cmbMagazzino.Name = "cmbMagazzino"
        Me.cmbMagazzino.Size = New System.Drawing.Size(170, 21)
        Me.cmbMagazzino.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(262, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Categoria"
        '
        'cmbCategoria
        '
        Me.cmbCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoria.FormattingEnabled = True
        Me.cmbCategoria.Location = New System.Drawing.Point(326, 10)
        Me.cmbCategoria.Name = "cmbCategoria"
        Me.cmbCategoria.Size = New System.Drawing.Size(160, 21)
        Me.cmbCategoria.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(498, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Cerca"
        '
        'txtCerca
        '
        Me.txtCerca.Location = New System.Drawing.Point(546, 10)
        Me.txtCerca.Name = "txtCerca"
        Me.txtCerca.Size = New System.Drawing.Size(170, 21)
        Me.txtCerca.TabIndex = 5
        '
        'chkAncheUguale
        '
        Me.chkAncheUguale.AutoSize = True
        Me.chkAncheUguale.Location = New System.Drawing.Point(728, 12)
        Me.chkAncheUguale.Name = "chkAncheUguale"
        Me.chkAncheUguale.Size = New System.Drawing.Size(240, 17)
        Me.chkAncheUguale.TabIndex = 6
        Me.chkAncheUguale.Text = "Anche con giacenza pari alla scorta minima"
        '
        'dgArticoli
        '
        Me.dgArticoli.AllowUserToAddRows = False
        Me.dgArticoli.AllowUserToDeleteRows = False
        Me.dgArticoli.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgArticoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgArticoli.RowHeadersVisible = False
        Me.dgArticoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgArticoli.AutoGenerateColumns = False
        Me.dgArticoli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSeleziona, Me.colIDArticolo, Me.colCodice, Me.colDescrizione, Me.colCategoria, Me.colFornitore, Me.colScortaMinima, Me.colGiacenza, Me.colOrdinata, Me.colDaOrdinare})
        Me.dgArticoli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgArticoli.Location = New System.Drawing.Point(0, 40)
        Me.dgArticoli.Name = "dgArticoli"
        Me.dgArticoli.Size = New System.Drawing.Size(980, 490)
        Me.dgArticoli.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblNumRec)
        Me.Panel2.Controls.Add(Me.btnSelezionaTutti)
        Me.Panel2.Controls.Add(Me.btnAnnota)
        Me.Panel2.Controls.Add(Me.btnOrdine)
        Me.Panel2.Controls.Add(Me.btnChiudi)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 530)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(980, 50)
        Me.Panel2.TabIndex = 2
        '
        'lblNumRec
        '
        Me.lblNumRec.AutoSize = True
        Me.lblNumRec.Location = New System.Drawing.Point(10, 18)
        Me.lblNumRec.Name = "lblNumRec"
        Me.lblNumRec.Size = New System.Drawing.Size(120, 15)
        Me.lblNumRec.TabIndex = 0
        Me.lblNumRec.Text = ""
        '
        'btnSelezionaTutti
        '
        Me.btnSelezionaTutti.Location = New System.Drawing.Point(140, 12)
        Me.btnSelezionaTutti.Name = "btnSelezionaTutti"
        Me.btnSelezionaTutti.Size = New System.Drawing.Size(110, 27)
        Me.btnSelezionaTutti.TabIndex = 1
        Me.btnSelezionaTutti.Text = "Seleziona tutti"
        Me.btnSelezionaTutti.UseVisualStyleBackColor = True
        '
        'btnAnnota
        '
        Me.btnAnnota.Location = New System.Drawing.Point(260, 12)
        Me.btnAnnota.Name = "btnAnnota"
        Me.btnAnnota.Size = New System.Drawing.Size(150, 27)
        Me.btnAnnota.TabIndex = 2
        Me.btnAnnota.Text = "Annota da ordinare"
        Me.btnAnnota.UseVisualStyleBackColor = True
        '
        'btnOrdine
        '
        Me.btnOrdine.Location = New System.Drawing.Point(640, 12)
        Me.btnOrdine.Name = "btnOrdine"
        Me.btnOrdine.Size = New System.Drawing.Size(200, 27)
        Me.btnOrdine.TabIndex = 3
        Me.btnOrdine.Text = "Genera ordine al fornitore"
        Me.btnOrdine.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(850, 12)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(120, 27)
        Me.btnChiudi.TabIndex = 4
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'colSeleziona
        '
        Me.colSeleziona.DataPropertyName = "Seleziona"
        Me.colSeleziona.HeaderText = ""
        Me.colSeleziona.Name = "colSeleziona"
        Me.colSeleziona.Width = 30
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
        Me.colCodice.Width = 110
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
        Me.colCategoria.Width = 110
        '
        'colFornitore
        '
        Me.colFornitore.DataPropertyName = "UltimoFornitore"
        Me.colFornitore.HeaderText = "Ultimo fornitore"
        Me.colFornitore.Name = "colFornitore"
        Me.colFornitore.ReadOnly = True
        Me.colFornitore.Width = 140
        '
        'colScortaMinima
        '
        Me.colScortaMinima.DataPropertyName = "QtaMinima"
        Dim colScortaMinimaStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colScortaMinimaStyle.Format = "N2"
        colScortaMinimaStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colScortaMinima.DefaultCellStyle = colScortaMinimaStyle
        Me.colScortaMinima.HeaderText = "Scorta minima"
        Me.colScortaMinima.Name = "colScortaMinima"
        Me.colScortaMinima.ReadOnly = True
        Me.colScortaMinima.Width = 80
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
        'colOrdinata
        '
        Me.colOrdinata.DataPropertyName = "QtaOrdinata"
        Dim colOrdinataStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colOrdinataStyle.Format = "N2"
        colOrdinataStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colOrdinata.DefaultCellStyle = colOrdinataStyle
        Me.colOrdinata.HeaderText = "In ordine"
        Me.colOrdinata.Name = "colOrdinata"
        Me.colOrdinata.ReadOnly = True
        Me.colOrdinata.Width = 80
        '
        'colDaOrdinare
        '
        Me.colDaOrdinare.DataPropertyName = "QtaDaOrdinare"
        Dim colDaOrdinareStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colDaOrdinareStyle.Format = "N2"
        colDaOrdinareStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colDaOrdinare.DefaultCellStyle = colDaOrdinareStyle
        Me.colDaOrdinare.HeaderText = "Da ordinare"
        Me.colDaOrdinare.Name = "colDaOrdinare"
        Me.colDaOrdinare.ReadOnly = True
        Me.colDaOrdinare.Width = 80
        '
        'Form_SituazioniScorte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(980, 580)
        Me.Controls.Add(Me.dgArticoli)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Form_SituazioniScorte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Articoli in esaurimento"
        CType(Me.dgArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbMagazzino As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCerca As System.Windows.Forms.TextBox
    Friend WithEvents chkAncheUguale As System.Windows.Forms.CheckBox
    Friend WithEvents dgArticoli As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblNumRec As System.Windows.Forms.Label
    Friend WithEvents btnSelezionaTutti As System.Windows.Forms.Button
    Friend WithEvents btnAnnota As System.Windows.Forms.Button
    Friend WithEvents btnOrdine As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents colSeleziona As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colIDArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCategoria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFornitore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colScortaMinima As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGiacenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOrdinata As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDaOrdinare As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
