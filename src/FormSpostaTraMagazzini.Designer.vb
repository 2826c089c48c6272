<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSpostaTraMagazzini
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
        Me.grpRiga = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCercaArticolo = New System.Windows.Forms.TextBox()
        Me.btnCercaArticolo = New System.Windows.Forms.Button()
        Me.lblArticolo = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSerialeLotto = New System.Windows.Forms.TextBox()
        Me.btnElencoLotti = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDataScadenza = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtGiacenzaOrigine = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtQta = New System.Windows.Forms.TextBox()
        Me.btnAggiungiRiga = New System.Windows.Forms.Button()
        Me.panTestata = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNumDoc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dteDataDoc = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbMagazzinoDa = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbMagazzinoA = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.dgDettagli = New System.Windows.Forms.DataGridView()
        Me.panPiede = New System.Windows.Forms.Panel()
        Me.lblNumRighe = New System.Windows.Forms.Label()
        Me.btnRimuoviRiga = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnRegistra = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.colIDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIDTipologiaArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSerialeLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colScadenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQuantita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpRiga.SuspendLayout()
        Me.panTestata.SuspendLayout()
        Me.panPiede.SuspendLayout()
        CType(Me.dgDettagli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpRiga
        '
        Me.grpRiga.Controls.Add(Me.Label6)
        Me.grpRiga.Controls.Add(Me.txtCercaArticolo)
        Me.grpRiga.Controls.Add(Me.btnCercaArticolo)
        Me.grpRiga.Controls.Add(Me.lblArticolo)
        Me.grpRiga.Controls.Add(Me.Label7)
        Me.grpRiga.Controls.Add(Me.txtSerialeLotto)
        Me.grpRiga.Controls.Add(Me.btnElencoLotti)
        Me.grpRiga.Controls.Add(Me.Label8)
        Me.grpRiga.Controls.Add(Me.txtDataScadenza)
        Me.grpRiga.Controls.Add(Me.Label9)
        Me.grpRiga.Controls.Add(Me.txtGiacenzaOrigine)
        Me.grpRiga.Controls.Add(Me.Label10)
        Me.grpRiga.Controls.Add(Me.txtQta)
        Me.grpRiga.Controls.Add(Me.btnAggiungiRiga)
        Me.grpRiga.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpRiga.Location = New System.Drawing.Point(0, 70)
        Me.grpRiga.Name = "grpRiga"
        Me.grpRiga.Size = New System.Drawing.Size(860, 100)
        Me.grpRiga.TabIndex = 0
        Me.grpRiga.Text = "Articolo da spostare"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Codice / barcode"
        '
        'txtCercaArticolo
        '
        Me.txtCercaArticolo.Location = New System.Drawing.Point(130, 21)
        Me.txtCercaArticolo.Name = "txtCercaArticolo"
        Me.txtCercaArticolo.Size = New System.Drawing.Size(160, 21)
        Me.txtCercaArticolo.TabIndex = 1
        '
        'btnCercaArticolo
        '
        Me.btnCercaArticolo.Location = New System.Drawing.Point(296, 19)
        Me.btnCercaArticolo.Name = "btnCercaArticolo"
        Me.btnCercaArticolo.Size = New System.Drawing.Size(70, 25)
        Me.btnCercaArticolo.TabIndex = 2
        Me.btnCercaArticolo.Text = "Cerca"
        Me.btnCercaArticolo.UseVisualStyleBackColor = True
        '
        'lblArticolo
        '
        Me.lblArticolo.AutoSize = True
        Me.lblArticolo.Location = New System.Drawing.Point(376, 24)
        Me.lblArticolo.Name = "lblArticolo"
        Me.lblArticolo.Size = New System.Drawing.Size(470, 15)
        Me.lblArticolo.TabIndex = 3
        Me.lblArticolo.Text = ""
        Me.lblArticolo.ForeColor = System.Drawing.Color.Navy
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 15)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Lotto/Seriale"
        '
        'txtSerialeLotto
        '
        Me.txtSerialeLotto.Location = New System.Drawing.Point(90, 55)
        Me.txtSerialeLotto.Name = "txtSerialeLotto"
        Me.txtSerialeLotto.Size = New System.Drawing.Size(120, 21)
        Me.txtSerialeLotto.TabIndex = 5
        '
        'btnElencoLotti
        '
        Me.btnElencoLotti.Location = New System.Drawing.Point(214, 53)
        Me.btnElencoLotti.Name = "btnElencoLotti"
        Me.btnElencoLotti.Size = New System.Drawing.Size(55, 25)
        Me.btnElencoLotti.TabIndex = 6
        Me.btnElencoLotti.Text = "Lotti"
        Me.btnElencoLotti.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(276, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 15)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Scadenza"
        '
        'txtDataScadenza
        '
        Me.txtDataScadenza.Location = New System.Drawing.Point(334, 55)
        Me.txtDataScadenza.Name = "txtDataScadenza"
        Me.txtDataScadenza.Size = New System.Drawing.Size(80, 21)
        Me.txtDataScadenza.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(424, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 15)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Disponibile"
        '
        'txtGiacenzaOrigine
        '
        Me.txtGiacenzaOrigine.Location = New System.Drawing.Point(496, 55)
        Me.txtGiacenzaOrigine.Name = "txtGiacenzaOrigine"
        Me.txtGiacenzaOrigine.Size = New System.Drawing.Size(70, 21)
        Me.txtGiacenzaOrigine.TabIndex = 10
        Me.txtGiacenzaOrigine.ReadOnly = True
        Me.txtGiacenzaOrigine.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGiacenzaOrigine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(578, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 15)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Q.tà"
        '
        'txtQta
        '
        Me.txtQta.Location = New System.Drawing.Point(618, 55)
        Me.txtQta.Name = "txtQta"
        Me.txtQta.Size = New System.Drawing.Size(70, 21)
        Me.txtQta.TabIndex = 12
        Me.txtQta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAggiungiRiga
        '
        Me.btnAggiungiRiga.Location = New System.Drawing.Point(700, 53)
        Me.btnAggiungiRiga.Name = "btnAggiungiRiga"
        Me.btnAggiungiRiga.Size = New System.Drawing.Size(150, 25)
        Me.btnAggiungiRiga.TabIndex = 13
        Me.btnAggiungiRiga.Text = "Aggiungi al documento"
        Me.btnAggiungiRiga.UseVisualStyleBackColor = True
        '
        'panTestata
        '
        Me.panTestata.Controls.Add(Me.Label1)
        Me.panTestata.Controls.Add(Me.txtNumDoc)
        Me.panTestata.Controls.Add(Me.Label2)
        Me.panTestata.Controls.Add(Me.dteDataDoc)
        Me.panTestata.Controls.Add(Me.Label3)
        Me.panTestata.Controls.Add(Me.cmbMagazzinoDa)
        Me.panTestata.Controls.Add(Me.Label4)
        Me.panTestata.Controls.Add(Me.cmbMagazzinoA)
        Me.panTestata.Controls.Add(Me.Label5)
        Me.panTestata.Controls.Add(Me.txtNote)
        Me.panTestata.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTestata.Location = New System.Drawing.Point(0, 0)
        Me.panTestata.Name = "panTestata"
        Me.panTestata.Size = New System.Drawing.Size(860, 70)
        Me.panTestata.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Numero"
        '
        'txtNumDoc
        '
        Me.txtNumDoc.Location = New System.Drawing.Point(80, 9)
        Me.txtNumDoc.Name = "txtNumDoc"
        Me.txtNumDoc.Size = New System.Drawing.Size(70, 21)
        Me.txtNumDoc.TabIndex = 1
        Me.txtNumDoc.ReadOnly = True
        Me.txtNumDoc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtNumDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(162, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Data"
        '
        'dteDataDoc
        '
        Me.dteDataDoc.Location = New System.Drawing.Point(200, 9)
        Me.dteDataDoc.Name = "dteDataDoc"
        Me.dteDataDoc.Size = New System.Drawing.Size(110, 21)
        Me.dteDataDoc.TabIndex = 3
        Me.dteDataDoc.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(326, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Dal magazzino"
        '
        'cmbMagazzinoDa
        '
        Me.cmbMagazzinoDa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzinoDa.FormattingEnabled = True
        Me.cmbMagazzinoDa.Location = New System.Drawing.Point(436, 9)
        Me.cmbMagazzinoDa.Name = "cmbMagazzinoDa"
        Me.cmbMagazzinoDa.Size = New System.Drawing.Size(160, 21)
        Me.cmbMagazzinoDa.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(610, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Al magazzino"
        '
        'cmbMagazzinoA
        '
        Me.cmbMagazzinoA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagazzinoA.FormattingEnabled = True
        Me.cmbMagazzinoA.Location = New System.Drawing.Point(690, 9)
        Me.cmbMagazzinoA.Name = "cmbMagazzinoA"
        Me.cmbMagazzinoA.Size = New System.Drawing.Size(160, 21)
        Me.cmbMagazzinoA.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Note"
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(80, 39)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(770, 21)
        Me.txtNote.TabIndex = 9
        '
        'dgDettagli
        '
        Me.dgDettagli.AllowUserToAddRows = False
        Me.dgDettagli.AllowUserToDeleteRows = False
        Me.dgDettagli.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDettagli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDettagli.RowHeadersVisible = False
        Me.dgDettagli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDettagli.AutoGenerateColumns = False
        Me.dgDettagli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDArticolo, Me.colIDTipologiaArt, Me.colCodice, Me.colDescrizione, Me.colSerialeLotto, Me.colScadenza, Me.colQuantita})
        Me.dgDettagli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDettagli.Location = New System.Drawing.Point(0, 170)
        Me.dgDettagli.Name = "dgDettagli"
        Me.dgDettagli.Size = New System.Drawing.Size(860, 340)
        Me.dgDettagli.TabIndex = 2
        '
        'panPiede
        '
        Me.panPiede.Controls.Add(Me.lblNumRighe)
        Me.panPiede.Controls.Add(Me.btnRimuoviRiga)
        Me.panPiede.Controls.Add(Me.btnElimina)
        Me.panPiede.Controls.Add(Me.btnRegistra)
        Me.panPiede.Controls.Add(Me.btnChiudi)
        Me.panPiede.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panPiede.Location = New System.Drawing.Point(0, 510)
        Me.panPiede.Name = "panPiede"
        Me.panPiede.Size = New System.Drawing.Size(860, 50)
        Me.panPiede.TabIndex = 3
        '
        'lblNumRighe
        '
        Me.lblNumRighe.AutoSize = True
        Me.lblNumRighe.Location = New System.Drawing.Point(10, 18)
        Me.lblNumRighe.Name = "lblNumRighe"
        Me.lblNumRighe.Size = New System.Drawing.Size(120, 15)
        Me.lblNumRighe.TabIndex = 0
        Me.lblNumRighe.Text = ""
        '
        'btnRimuoviRiga
        '
        Me.btnRimuoviRiga.Location = New System.Drawing.Point(140, 12)
        Me.btnRimuoviRiga.Name = "btnRimuoviRiga"
        Me.btnRimuoviRiga.Size = New System.Drawing.Size(110, 27)
        Me.btnRimuoviRiga.TabIndex = 1
        Me.btnRimuoviRiga.Text = "Rimuovi riga"
        Me.btnRimuoviRiga.UseVisualStyleBackColor = True
        '
        'btnElimina
        '
        Me.btnElimina.Location = New System.Drawing.Point(470, 12)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(120, 27)
        Me.btnElimina.TabIndex = 2
        Me.btnElimina.Text = "Elimina documento"
        Me.btnElimina.UseVisualStyleBackColor = True
        '
        'btnRegistra
        '
        Me.btnRegistra.Location = New System.Drawing.Point(600, 12)
        Me.btnRegistra.Name = "btnRegistra"
        Me.btnRegistra.Size = New System.Drawing.Size(120, 27)
        Me.btnRegistra.TabIndex = 3
        Me.btnRegistra.Text = "Registra"
        Me.btnRegistra.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(730, 12)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(120, 27)
        Me.btnChiudi.TabIndex = 4
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'colIDArticolo
        '
        Me.colIDArticolo.DataPropertyName = "IDArticolo"
        Me.colIDArticolo.HeaderText = "IDArticolo"
        Me.colIDArticolo.Name = "colIDArticolo"
        Me.colIDArticolo.ReadOnly = True
        Me.colIDArticolo.Width = 50
        Me.colIDArticolo.Visible = False
        '
        'colIDTipologiaArt
        '
        Me.colIDTipologiaArt.DataPropertyName = "IDTipologiaArticolo"
        Me.colIDTipologiaArt.HeaderText = "IDTipologiaArt"
        Me.colIDTipologiaArt.Name = "colIDTipologiaArt"
        Me.colIDTipologiaArt.ReadOnly = True
        Me.colIDTipologiaArt.Width = 50
        Me.colIDTipologiaArt.Visible = False
        '
        'colCodice
        '
        Me.colCodice.DataPropertyName = "CodiceArticolo"
        Me.colCodice.HeaderText = "Codice"
        Me.colCodice.Name = "colCodice"
        Me.colCodice.ReadOnly = True
        Me.colCodice.Width = 120
        '
        'colDescrizione
        '
        Me.colDescrizione.DataPropertyName = "Descrizione"
        Me.colDescrizione.HeaderText = "Descrizione"
        Me.colDescrizione.Name = "colDescrizione"
        Me.colDescrizione.ReadOnly = True
        Me.colDescrizione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'colSerialeLotto
        '
        Me.colSerialeLotto.DataPropertyName = "SerialeLotto"
        Me.colSerialeLotto.HeaderText = "Lotto / Seriale"
        Me.colSerialeLotto.Name = "colSerialeLotto"
        Me.colSerialeLotto.ReadOnly = True
        Me.colSerialeLotto.Width = 120
        '
        'colScadenza
        '
        Me.colScadenza.DataPropertyName = "Scadenza"
        Me.colScadenza.HeaderText = "Scadenza"
        Me.colScadenza.Name = "colScadenza"
        Me.colScadenza.ReadOnly = True
        Me.colScadenza.Width = 90
        '
        'colQuantita
        '
        Me.colQuantita.DataPropertyName = "Quantità"
        Dim colQuantitaStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        colQuantitaStyle.Format = "N2"
        colQuantitaStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colQuantita.DefaultCellStyle = colQuantitaStyle
        Me.colQuantita.HeaderText = "Quantità"
        Me.colQuantita.Name = "colQuantita"
        Me.colQuantita.ReadOnly = True
        Me.colQuantita.Width = 90
        '
        'FormSpostaTraMagazzini
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(860, 560)
        Me.Controls.Add(Me.dgDettagli)
        Me.Controls.Add(Me.grpRiga)
        Me.Controls.Add(Me.panTestata)
        Me.Controls.Add(Me.panPiede)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FormSpostaTraMagazzini"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Documento Spostamento Merce tra Magazzini"
        CType(Me.dgDettagli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRiga.ResumeLayout(False)
        Me.grpRiga.PerformLayout()
        Me.panTestata.ResumeLayout(False)
        Me.panTestata.PerformLayout()
        Me.panPiede.ResumeLayout(False)
        Me.panPiede.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grpRiga As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCercaArticolo As System.Windows.Forms.TextBox
    Friend WithEvents btnCercaArticolo As System.Windows.Forms.Button
    Friend WithEvents lblArticolo As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSerialeLotto As System.Windows.Forms.TextBox
    Friend WithEvents btnElencoLotti As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDataScadenza As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtGiacenzaOrigine As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtQta As System.Windows.Forms.TextBox
    Friend WithEvents btnAggiungiRiga As System.Windows.Forms.Button
    Friend WithEvents panTestata As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dteDataDoc As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbMagazzinoDa As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbMagazzinoA As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents dgDettagli As System.Windows.Forms.DataGridView
    Friend WithEvents panPiede As System.Windows.Forms.Panel
    Friend WithEvents lblNumRighe As System.Windows.Forms.Label
    Friend WithEvents btnRimuoviRiga As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnRegistra As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents colIDArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIDTipologiaArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSerialeLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colScadenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantita As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
