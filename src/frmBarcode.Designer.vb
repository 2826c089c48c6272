<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBarcode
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
        Me.panDestra = New System.Windows.Forms.Panel()
        Me.picBarcode = New System.Windows.Forms.PictureBox()
        Me.grpEtichetta = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLarghezza = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAltezza = New System.Windows.Forms.TextBox()
        Me.chkDescrizione = New System.Windows.Forms.CheckBox()
        Me.chkPrezzo = New System.Windows.Forms.CheckBox()
        Me.btnSalvaParametri = New System.Windows.Forms.Button()
        Me.btnGeneraBarcode = New System.Windows.Forms.Button()
        Me.btnElencoEtichette = New System.Windows.Forms.Button()
        Me.lblSelezionati = New System.Windows.Forms.Label()
        Me.lblArticolo = New System.Windows.Forms.Label()
        Me.dgBarcode = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.col_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStampa = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_NEtichette = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_CodArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_prezzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTaglia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colColore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panDestra.SuspendLayout()
        Me.grpEtichetta.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panDestra
        '
        Me.panDestra.Controls.Add(Me.picBarcode)
        Me.panDestra.Controls.Add(Me.grpEtichetta)
        Me.panDestra.Controls.Add(Me.btnGeneraBarcode)
        Me.panDestra.Controls.Add(Me.btnElencoEtichette)
        Me.panDestra.Controls.Add(Me.lblSelezionati)
        Me.panDestra.Dock = System.Windows.Forms.DockStyle.Right
        Me.panDestra.Location = New System.Drawing.Point(640, 0)
        Me.panDestra.Name = "panDestra"
        Me.panDestra.Size = New System.Drawing.Size(320, 476)
        Me.panDestra.TabIndex = 0
        '
        'picBarcode
        '
        Me.picBarcode.Location = New System.Drawing.Point(6, 8)
        Me.picBarcode.Name = "picBarcode"
        Me.picBarcode.Size = New System.Drawing.Size(306, 200)
        Me.picBarcode.TabIndex = 0
        Me.picBarcode.BackColor = System.Drawing.Color.White
        Me.picBarcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picBarcode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'grpEtichetta
        '
        Me.grpEtichetta.Controls.Add(Me.Label1)
        Me.grpEtichetta.Controls.Add(Me.txtLarghezza)
        Me.grpEtichetta.Controls.Add(Me.Label2)
        Me.grpEtichetta.Controls.Add(Me.txtAltezza)
        Me.grpEtichetta.Controls.Add(Me.chkDescrizione)
        Me.grpEtichetta.Controls.Add(Me.chkPrezzo)
        Me.grpEtichetta.Controls.Add(Me.btnSalvaParametri)
        Me.grpEtichetta.Location = New System.Drawing.Point(6, 216)
        Me.grpEtichetta.Name = "grpEtichetta"
        Me.grpEtichetta.Size = New System.Drawing.Size(306, 110)
        Me.grpEtichetta.TabIndex = 1
        Me.grpEtichetta.Text = "Etichetta (mm)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Larghezza"
        '
        'txtLarghezza
        '
        Me.txtLarghezza.Location = New System.Drawing.Point(76, 23)
        Me.txtLarghezza.Name = "txtLarghezza"
        Me.txtLarghezza.Size = New System.Drawing.Size(50, 21)
        Me.txtLarghezza.TabIndex = 1
        Me.txtLarghezza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(140, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Altezza"
        '
        'txtAltezza
        '
        Me.txtAltezza.Location = New System.Drawing.Point(190, 23)
        Me.txtAltezza.Name = "txtAltezza"
        Me.txtAltezza.Size = New System.Drawing.Size(50, 21)
        Me.txtAltezza.TabIndex = 3
        Me.txtAltezza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkDescrizione
        '
        Me.chkDescrizione.AutoSize = True
        Me.chkDescrizione.Location = New System.Drawing.Point(10, 56)
        Me.chkDescrizione.Name = "chkDescrizione"
        Me.chkDescrizione.Size = New System.Drawing.Size(100, 17)
        Me.chkDescrizione.TabIndex = 4
        Me.chkDescrizione.Text = "Descrizione"
        Me.chkDescrizione.Checked = True
        '
        'chkPrezzo
        '
        Me.chkPrezzo.AutoSize = True
        Me.chkPrezzo.Location = New System.Drawing.Point(120, 56)
        Me.chkPrezzo.Name = "chkPrezzo"
        Me.chkPrezzo.Size = New System.Drawing.Size(80, 17)
        Me.chkPrezzo.TabIndex = 5
        Me.chkPrezzo.Text = "Prezzo"
        Me.chkPrezzo.Checked = True
        '
        'btnSalvaParametri
        '
        Me.btnSalvaParametri.Location = New System.Drawing.Point(10, 78)
        Me.btnSalvaParametri.Name = "btnSalvaParametri"
        Me.btnSalvaParametri.Size = New System.Drawing.Size(110, 25)
        Me.btnSalvaParametri.TabIndex = 6
        Me.btnSalvaParametri.Text = "Salva misure"
        Me.btnSalvaParametri.UseVisualStyleBackColor = True
        '
        'btnGeneraBarcode
        '
        Me.btnGeneraBarcode.Location = New System.Drawing.Point(6, 336)
        Me.btnGeneraBarcode.Name = "btnGeneraBarcode"
        Me.btnGeneraBarcode.Size = New System.Drawing.Size(150, 27)
        Me.btnGeneraBarcode.TabIndex = 2
        Me.btnGeneraBarcode.Text = "Genera barcode"
        Me.btnGeneraBarcode.UseVisualStyleBackColor = True
        '
        'btnElencoEtichette
        '
        Me.btnElencoEtichette.Location = New System.Drawing.Point(162, 336)
        Me.btnElencoEtichette.Name = "btnElencoEtichette"
        Me.btnElencoEtichette.Size = New System.Drawing.Size(150, 27)
        Me.btnElencoEtichette.TabIndex = 3
        Me.btnElencoEtichette.Text = "Elenco etichette"
        Me.btnElencoEtichette.UseVisualStyleBackColor = True
        '
        'lblSelezionati
        '
        Me.lblSelezionati.AutoSize = True
        Me.lblSelezionati.Location = New System.Drawing.Point(6, 376)
        Me.lblSelezionati.Name = "lblSelezionati"
        Me.lblSelezionati.Size = New System.Drawing.Size(300, 15)
        Me.lblSelezionati.TabIndex = 4
        Me.lblSelezionati.Text = ""
        '
        'lblArticolo
        '
        Me.lblArticolo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblArticolo.Location = New System.Drawing.Point(0, 0)
        Me.lblArticolo.Name = "lblArticolo"
        Me.lblArticolo.Size = New System.Drawing.Size(640, 30)
        Me.lblArticolo.TabIndex = 1
        Me.lblArticolo.Text = ""
        Me.lblArticolo.AutoSize = False
        Me.lblArticolo.ForeColor = System.Drawing.Color.Navy
        Me.lblArticolo.Padding = New System.Windows.Forms.Padding(8, 8, 0, 0)
        '
        'dgBarcode
        '
        Me.dgBarcode.AllowUserToAddRows = False
        Me.dgBarcode.AllowUserToDeleteRows = False
        Me.dgBarcode.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgBarcode.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgBarcode.RowHeadersVisible = False
        Me.dgBarcode.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgBarcode.AutoGenerateColumns = False
        Me.dgBarcode.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_ID, Me.colStampa, Me.col_NEtichette, Me.col_CodArt, Me.col_Descrizione, Me.col_barcode, Me.col_prezzo, Me.colTaglia, Me.colColore})
        Me.dgBarcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgBarcode.Location = New System.Drawing.Point(0, 30)
        Me.dgBarcode.Name = "dgBarcode"
        Me.dgBarcode.Size = New System.Drawing.Size(640, 446)
        Me.dgBarcode.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnStampa)
        Me.Panel2.Controls.Add(Me.btnChiudi)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 476)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(960, 44)
        Me.Panel2.TabIndex = 3
        '
        'btnStampa
        '
        Me.btnStampa.Location = New System.Drawing.Point(760, 9)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(90, 27)
        Me.btnStampa.TabIndex = 0
        Me.btnStampa.Text = "Stampa"
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(860, 9)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(90, 27)
        Me.btnChiudi.TabIndex = 1
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'col_ID
        '
        Me.col_ID.DataPropertyName = "ID"
        Me.col_ID.HeaderText = "ID"
        Me.col_ID.Name = "col_ID"
        Me.col_ID.ReadOnly = True
        Me.col_ID.Width = 40
        Me.col_ID.Visible = False
        '
        'colStampa
        '
        Me.colStampa.DataPropertyName = "SelezionatoPerStampa"
        Me.colStampa.HeaderText = "Stampa"
        Me.colStampa.Name = "colStampa"
        Me.colStampa.Width = 50
        '
        'col_NEtichette
        '
        Me.col_NEtichette.DataPropertyName = "nEticDaStampare"
        Dim col_NEtichetteStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        col_NEtichetteStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_NEtichette.DefaultCellStyle = col_NEtichetteStyle
        Me.col_NEtichette.HeaderText = "N. etic."
        Me.col_NEtichette.Name = "col_NEtichette"
        Me.col_NEtichette.Width = 55
        '
        'col_CodArt
        '
        Me.col_CodArt.DataPropertyName = "CodiceArticolo"
        Me.col_CodArt.HeaderText = "Codice"
        Me.col_CodArt.Name = "col_CodArt"
        Me.col_CodArt.ReadOnly = True
        Me.col_CodArt.Width = 90
        '
        'col_Descrizione
        '
        Me.col_Descrizione.DataPropertyName = "Descrizione"
        Me.col_Descrizione.HeaderText = "Descrizione"
        Me.col_Descrizione.Name = "col_Descrizione"
        Me.col_Descrizione.ReadOnly = True
        Me.col_Descrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'col_barcode
        '
        Me.col_barcode.DataPropertyName = "Barcode"
        Me.col_barcode.HeaderText = "Barcode"
        Me.col_barcode.Name = "col_barcode"
        Me.col_barcode.ReadOnly = True
        Me.col_barcode.Width = 110
        '
        'col_prezzo
        '
        Me.col_prezzo.DataPropertyName = "PrezzoUnitario"
        Dim col_prezzoStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        col_prezzoStyle.Format = "N2"
        col_prezzoStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_prezzo.DefaultCellStyle = col_prezzoStyle
        Me.col_prezzo.HeaderText = "Prezzo"
        Me.col_prezzo.Name = "col_prezzo"
        Me.col_prezzo.Width = 70
        '
        'colTaglia
        '
        Me.colTaglia.DataPropertyName = "Taglia"
        Me.colTaglia.HeaderText = "Taglia"
        Me.colTaglia.Name = "colTaglia"
        Me.colTaglia.ReadOnly = True
        Me.colTaglia.Width = 50
        '
        'colColore
        '
        Me.colColore.DataPropertyName = "Colore"
        Me.colColore.HeaderText = "Colore"
        Me.colColore.Name = "colColore"
        Me.colColore.ReadOnly = True
        Me.colColore.Width = 60
        '
        'frmBarcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(960, 520)
        Me.Controls.Add(Me.dgBarcode)
        Me.Controls.Add(Me.panDestra)
        Me.Controls.Add(Me.lblArticolo)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmBarcode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Crea e Stampa Barcode"
        CType(Me.picBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDestra.ResumeLayout(False)
        Me.panDestra.PerformLayout()
        Me.grpEtichetta.ResumeLayout(False)
        Me.grpEtichetta.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panDestra As System.Windows.Forms.Panel
    Friend WithEvents picBarcode As System.Windows.Forms.PictureBox
    Friend WithEvents grpEtichetta As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLarghezza As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAltezza As System.Windows.Forms.TextBox
    Friend WithEvents chkDescrizione As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrezzo As System.Windows.Forms.CheckBox
    Friend WithEvents btnSalvaParametri As System.Windows.Forms.Button
    Friend WithEvents btnGeneraBarcode As System.Windows.Forms.Button
    Friend WithEvents btnElencoEtichette As System.Windows.Forms.Button
    Friend WithEvents lblSelezionati As System.Windows.Forms.Label
    Friend WithEvents lblArticolo As System.Windows.Forms.Label
    Friend WithEvents dgBarcode As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents col_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStampa As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_NEtichette As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_CodArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Descrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_prezzo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaglia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colColore As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
