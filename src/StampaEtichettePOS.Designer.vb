<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampaEtichettePOS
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
        Me.grpFoglio = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudColonne = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudRighe = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtLarghezza = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAltezza = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMargineSx = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtMargineSup = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.nudPrimaPosizione = New System.Windows.Forms.NumericUpDown()
        Me.btnSalvaParametri = New System.Windows.Forms.Button()
        Me.chkDescrizione = New System.Windows.Forms.CheckBox()
        Me.chkPrezzo = New System.Windows.Forms.CheckBox()
        Me.btnAggiornaAnteprima = New System.Windows.Forms.Button()
        Me.picAnteprima = New System.Windows.Forms.PictureBox()
        Me.btnPaginaPrec = New System.Windows.Forms.Button()
        Me.lblPagina = New System.Windows.Forms.Label()
        Me.btnPaginaSucc = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCercaArticolo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudNumEtichette = New System.Windows.Forms.NumericUpDown()
        Me.btnAggiungi = New System.Windows.Forms.Button()
        Me.btnRimuovi = New System.Windows.Forms.Button()
        Me.dgEtichette = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblTotEtichette = New System.Windows.Forms.Label()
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
        Me.grpFoglio.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.nudColonne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRighe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPrimaPosizione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAnteprima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNumEtichette, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgEtichette, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panDestra
        '
        Me.panDestra.Controls.Add(Me.grpFoglio)
        Me.panDestra.Controls.Add(Me.picAnteprima)
        Me.panDestra.Controls.Add(Me.btnPaginaPrec)
        Me.panDestra.Controls.Add(Me.lblPagina)
        Me.panDestra.Controls.Add(Me.btnPaginaSucc)
        Me.panDestra.Dock = System.Windows.Forms.DockStyle.Right
        Me.panDestra.Location = New System.Drawing.Point(700, 0)
        Me.panDestra.Name = "panDestra"
        Me.panDestra.Size = New System.Drawing.Size(360, 596)
        Me.panDestra.TabIndex = 0
        '
        'grpFoglio
        '
        Me.grpFoglio.Controls.Add(Me.Label3)
        Me.grpFoglio.Controls.Add(Me.nudColonne)
        Me.grpFoglio.Controls.Add(Me.Label4)
        Me.grpFoglio.Controls.Add(Me.nudRighe)
        Me.grpFoglio.Controls.Add(Me.Label5)
        Me.grpFoglio.Controls.Add(Me.txtLarghezza)
        Me.grpFoglio.Controls.Add(Me.Label6)
        Me.grpFoglio.Controls.Add(Me.txtAltezza)
        Me.grpFoglio.Controls.Add(Me.Label7)
        Me.grpFoglio.Controls.Add(Me.txtMargineSx)
        Me.grpFoglio.Controls.Add(Me.Label8)
        Me.grpFoglio.Controls.Add(Me.txtMargineSup)
        Me.grpFoglio.Controls.Add(Me.Label9)
        Me.grpFoglio.Controls.Add(Me.nudPrimaPosizione)
        Me.grpFoglio.Controls.Add(Me.btnSalvaParametri)
        Me.grpFoglio.Controls.Add(Me.chkDescrizione)
        Me.grpFoglio.Controls.Add(Me.chkPrezzo)
        Me.grpFoglio.Controls.Add(Me.btnAggiornaAnteprima)
        Me.grpFoglio.Location = New System.Drawing.Point(6, 4)
        Me.grpFoglio.Name = "grpFoglio"
        Me.grpFoglio.Size = New System.Drawing.Size(348, 150)
        Me.grpFoglio.TabIndex = 0
        Me.grpFoglio.Text = "Foglio di etichette (misure in mm)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Colonne"
        '
        'nudColonne
        '
        Me.nudColonne.Location = New System.Drawing.Point(70, 21)
        Me.nudColonne.Name = "nudColonne"
        Me.nudColonne.Size = New System.Drawing.Size(50, 21)
        Me.nudColonne.TabIndex = 1
        Me.nudColonne.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudColonne.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudColonne.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(130, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Righe"
        '
        'nudRighe
        '
        Me.nudRighe.Location = New System.Drawing.Point(176, 21)
        Me.nudRighe.Name = "nudRighe"
        Me.nudRighe.Size = New System.Drawing.Size(50, 21)
        Me.nudRighe.TabIndex = 3
        Me.nudRighe.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRighe.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.nudRighe.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Larghezza"
        '
        'txtLarghezza
        '
        Me.txtLarghezza.Location = New System.Drawing.Point(70, 51)
        Me.txtLarghezza.Name = "txtLarghezza"
        Me.txtLarghezza.Size = New System.Drawing.Size(50, 21)
        Me.txtLarghezza.TabIndex = 5
        Me.txtLarghezza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(130, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Altezza"
        '
        'txtAltezza
        '
        Me.txtAltezza.Location = New System.Drawing.Point(176, 51)
        Me.txtAltezza.Name = "txtAltezza"
        Me.txtAltezza.Size = New System.Drawing.Size(50, 21)
        Me.txtAltezza.TabIndex = 7
        Me.txtAltezza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Margine sx"
        '
        'txtMargineSx
        '
        Me.txtMargineSx.Location = New System.Drawing.Point(70, 81)
        Me.txtMargineSx.Name = "txtMargineSx"
        Me.txtMargineSx.Size = New System.Drawing.Size(50, 21)
        Me.txtMargineSx.TabIndex = 9
        Me.txtMargineSx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(130, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 15)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Sup."
        '
        'txtMargineSup
        '
        Me.txtMargineSup.Location = New System.Drawing.Point(176, 81)
        Me.txtMargineSup.Name = "txtMargineSup"
        Me.txtMargineSup.Size = New System.Drawing.Size(50, 21)
        Me.txtMargineSup.TabIndex = 11
        Me.txtMargineSup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 15)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Inizia dalla posizione"
        '
        'nudPrimaPosizione
        '
        Me.nudPrimaPosizione.Location = New System.Drawing.Point(140, 113)
        Me.nudPrimaPosizione.Name = "nudPrimaPosizione"
        Me.nudPrimaPosizione.Size = New System.Drawing.Size(50, 21)
        Me.nudPrimaPosizione.TabIndex = 13
        Me.nudPrimaPosizione.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPrimaPosizione.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.nudPrimaPosizione.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnSalvaParametri
        '
        Me.btnSalvaParametri.Location = New System.Drawing.Point(238, 19)
        Me.btnSalvaParametri.Name = "btnSalvaParametri"
        Me.btnSalvaParametri.Size = New System.Drawing.Size(100, 25)
        Me.btnSalvaParametri.TabIndex = 14
        Me.btnSalvaParametri.Text = "Salva misure"
        Me.btnSalvaParametri.UseVisualStyleBackColor = True
        '
        'chkDescrizione
        '
        Me.chkDescrizione.AutoSize = True
        Me.chkDescrizione.Location = New System.Drawing.Point(238, 53)
        Me.chkDescrizione.Name = "chkDescrizione"
        Me.chkDescrizione.Size = New System.Drawing.Size(100, 17)
        Me.chkDescrizione.TabIndex = 15
        Me.chkDescrizione.Text = "Descrizione"
        Me.chkDescrizione.Checked = True
        '
        'chkPrezzo
        '
        Me.chkPrezzo.AutoSize = True
        Me.chkPrezzo.Location = New System.Drawing.Point(238, 79)
        Me.chkPrezzo.Name = "chkPrezzo"
        Me.chkPrezzo.Size = New System.Drawing.Size(100, 17)
        Me.chkPrezzo.TabIndex = 16
        Me.chkPrezzo.Text = "Prezzo"
        Me.chkPrezzo.Checked = True
        '
        'btnAggiornaAnteprima
        '
        Me.btnAggiornaAnteprima.Location = New System.Drawing.Point(238, 111)
        Me.btnAggiornaAnteprima.Name = "btnAggiornaAnteprima"
        Me.btnAggiornaAnteprima.Size = New System.Drawing.Size(100, 25)
        Me.btnAggiornaAnteprima.TabIndex = 17
        Me.btnAggiornaAnteprima.Text = "Anteprima"
        Me.btnAggiornaAnteprima.UseVisualStyleBackColor = True
        '
        'picAnteprima
        '
        Me.picAnteprima.Location = New System.Drawing.Point(6, 160)
        Me.picAnteprima.Name = "picAnteprima"
        Me.picAnteprima.Size = New System.Drawing.Size(348, 400)
        Me.picAnteprima.TabIndex = 1
        Me.picAnteprima.BackColor = System.Drawing.Color.White
        Me.picAnteprima.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picAnteprima.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'btnPaginaPrec
        '
        Me.btnPaginaPrec.Location = New System.Drawing.Point(6, 566)
        Me.btnPaginaPrec.Name = "btnPaginaPrec"
        Me.btnPaginaPrec.Size = New System.Drawing.Size(30, 25)
        Me.btnPaginaPrec.TabIndex = 2
        Me.btnPaginaPrec.Text = "<"
        Me.btnPaginaPrec.UseVisualStyleBackColor = True
        '
        'lblPagina
        '
        Me.lblPagina.AutoSize = True
        Me.lblPagina.Location = New System.Drawing.Point(44, 571)
        Me.lblPagina.Name = "lblPagina"
        Me.lblPagina.Size = New System.Drawing.Size(120, 15)
        Me.lblPagina.TabIndex = 3
        Me.lblPagina.Text = ""
        '
        'btnPaginaSucc
        '
        Me.btnPaginaSucc.Location = New System.Drawing.Point(170, 566)
        Me.btnPaginaSucc.Name = "btnPaginaSucc"
        Me.btnPaginaSucc.Size = New System.Drawing.Size(30, 25)
        Me.btnPaginaSucc.TabIndex = 4
        Me.btnPaginaSucc.Text = ">"
        Me.btnPaginaSucc.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtCercaArticolo)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.nudNumEtichette)
        Me.Panel1.Controls.Add(Me.btnAggiungi)
        Me.Panel1.Controls.Add(Me.btnRimuovi)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(700, 40)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Codice / barcode"
        '
        'txtCercaArticolo
        '
        Me.txtCercaArticolo.Location = New System.Drawing.Point(120, 10)
        Me.txtCercaArticolo.Name = "txtCercaArticolo"
        Me.txtCercaArticolo.Size = New System.Drawing.Size(170, 21)
        Me.txtCercaArticolo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(300, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Etichette"
        '
        'nudNumEtichette
        '
        Me.nudNumEtichette.Location = New System.Drawing.Point(360, 10)
        Me.nudNumEtichette.Name = "nudNumEtichette"
        Me.nudNumEtichette.Size = New System.Drawing.Size(55, 21)
        Me.nudNumEtichette.TabIndex = 3
        Me.nudNumEtichette.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNumEtichette.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudNumEtichette.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnAggiungi
        '
        Me.btnAggiungi.Location = New System.Drawing.Point(424, 8)
        Me.btnAggiungi.Name = "btnAggiungi"
        Me.btnAggiungi.Size = New System.Drawing.Size(100, 25)
        Me.btnAggiungi.TabIndex = 4
        Me.btnAggiungi.Text = "Aggiungi"
        Me.btnAggiungi.UseVisualStyleBackColor = True
        '
        'btnRimuovi
        '
        Me.btnRimuovi.Location = New System.Drawing.Point(530, 8)
        Me.btnRimuovi.Name = "btnRimuovi"
        Me.btnRimuovi.Size = New System.Drawing.Size(100, 25)
        Me.btnRimuovi.TabIndex = 5
        Me.btnRimuovi.Text = "Rimuovi riga"
        Me.btnRimuovi.UseVisualStyleBackColor = True
        '
        'dgEtichette
        '
        Me.dgEtichette.AllowUserToAddRows = False
        Me.dgEtichette.AllowUserToDeleteRows = False
        Me.dgEtichette.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgEtichette.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgEtichette.RowHeadersVisible = False
        Me.dgEtichette.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgEtichette.AutoGenerateColumns = False
        Me.dgEtichette.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_ID, Me.colStampa, Me.col_NEtichette, Me.col_CodArt, Me.col_Descrizione, Me.col_barcode, Me.col_prezzo, Me.colTaglia, Me.colColore})
        Me.dgEtichette.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEtichette.Location = New System.Drawing.Point(0, 40)
        Me.dgEtichette.Name = "dgEtichette"
        Me.dgEtichette.Size = New System.Drawing.Size(700, 556)
        Me.dgEtichette.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblTotEtichette)
        Me.Panel2.Controls.Add(Me.btnStampa)
        Me.Panel2.Controls.Add(Me.btnChiudi)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 596)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1060, 44)
        Me.Panel2.TabIndex = 3
        '
        'lblTotEtichette
        '
        Me.lblTotEtichette.AutoSize = True
        Me.lblTotEtichette.Location = New System.Drawing.Point(10, 15)
        Me.lblTotEtichette.Name = "lblTotEtichette"
        Me.lblTotEtichette.Size = New System.Drawing.Size(300, 15)
        Me.lblTotEtichette.TabIndex = 0
        Me.lblTotEtichette.Text = ""
        '
        'btnStampa
        '
        Me.btnStampa.Location = New System.Drawing.Point(860, 9)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(90, 27)
        Me.btnStampa.TabIndex = 1
        Me.btnStampa.Text = "Stampa"
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(960, 9)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(90, 27)
        Me.btnChiudi.TabIndex = 2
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
        'StampaEtichettePOS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(1060, 640)
        Me.Controls.Add(Me.dgEtichette)
        Me.Controls.Add(Me.panDestra)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "StampaEtichettePOS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa Etichette su foglio A4"
        CType(Me.nudColonne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRighe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPrimaPosizione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAnteprima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNumEtichette, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgEtichette, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDestra.ResumeLayout(False)
        Me.panDestra.PerformLayout()
        Me.grpFoglio.ResumeLayout(False)
        Me.grpFoglio.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents panDestra As System.Windows.Forms.Panel
    Friend WithEvents grpFoglio As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudColonne As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudRighe As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLarghezza As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAltezza As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMargineSx As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMargineSup As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents nudPrimaPosizione As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSalvaParametri As System.Windows.Forms.Button
    Friend WithEvents chkDescrizione As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrezzo As System.Windows.Forms.CheckBox
    Friend WithEvents btnAggiornaAnteprima As System.Windows.Forms.Button
    Friend WithEvents picAnteprima As System.Windows.Forms.PictureBox
    Friend WithEvents btnPaginaPrec As System.Windows.Forms.Button
    Friend WithEvents lblPagina As System.Windows.Forms.Label
    Friend WithEvents btnPaginaSucc As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCercaArticolo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudNumEtichette As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnAggiungi As System.Windows.Forms.Button
    Friend WithEvents btnRimuovi As System.Windows.Forms.Button
    Friend WithEvents dgEtichette As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTotEtichette As System.Windows.Forms.Label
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
