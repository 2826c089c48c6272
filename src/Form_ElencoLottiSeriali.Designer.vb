<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ElencoLottiSeriali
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_ElencoLottiSeriali))
        Me.lblNumSerLotto = New System.Windows.Forms.Label()
        Me.txtLottoSeriale = New System.Windows.Forms.TextBox()
        Me.opzRaggruppaPerDataScad = New System.Windows.Forms.CheckBox()
        Me.opzVisFornitori = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.txtIDArticolo = New System.Windows.Forms.TextBox()
        Me.txtIDTipologiaArt = New System.Windows.Forms.TextBox()
        Me.dgElencoSerialiLotti = New System.Windows.Forms.DataGridView()
        Me.IDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialeLotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Giacenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Scadenza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDAnagrafica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fornitore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdForRiferimento_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeFornitoreRiferimento_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataProdLotto_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnSeleziona = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.dgElencoSerialiLotti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNumSerLotto
        '
        Me.lblNumSerLotto.AutoSize = True
        Me.lblNumSerLotto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblNumSerLotto.Location = New System.Drawing.Point(11, 47)
        Me.lblNumSerLotto.Name = "lblNumSerLotto"
        Me.lblNumSerLotto.Size = New System.Drawing.Size(99, 13)
        Me.lblNumSerLotto.TabIndex = 578
        Me.lblNumSerLotto.Text = "Num Seriale / Lotto"
        '
        'txtLottoSeriale
        '
        Me.txtLottoSeriale.Location = New System.Drawing.Point(7, 62)
        Me.txtLottoSeriale.Name = "txtLottoSeriale"
        Me.txtLottoSeriale.Size = New System.Drawing.Size(191, 22)
        Me.txtLottoSeriale.TabIndex = 577
        '
        'opzRaggruppaPerDataScad
        '
        Me.opzRaggruppaPerDataScad.AutoSize = True
        Me.opzRaggruppaPerDataScad.Checked = True
        Me.opzRaggruppaPerDataScad.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzRaggruppaPerDataScad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzRaggruppaPerDataScad.Location = New System.Drawing.Point(262, 47)
        Me.opzRaggruppaPerDataScad.Name = "opzRaggruppaPerDataScad"
        Me.opzRaggruppaPerDataScad.Size = New System.Drawing.Size(160, 17)
        Me.opzRaggruppaPerDataScad.TabIndex = 666
        Me.opzRaggruppaPerDataScad.Text = "Raggruppa per date Scad."
        Me.opzRaggruppaPerDataScad.UseVisualStyleBackColor = True
        '
        'opzVisFornitori
        '
        Me.opzVisFornitori.AutoSize = True
        Me.opzVisFornitori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzVisFornitori.Location = New System.Drawing.Point(262, 66)
        Me.opzVisFornitori.Name = "opzVisFornitori"
        Me.opzVisFornitori.Size = New System.Drawing.Size(174, 17)
        Me.opzVisFornitori.TabIndex = 662
        Me.opzVisFornitori.Text = "Distingui per carico Fornitori"
        Me.opzVisFornitori.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(11, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 661
        Me.Label1.Text = "Descrizione"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(7, 19)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.ReadOnly = True
        Me.txtDescrizione.Size = New System.Drawing.Size(608, 22)
        Me.txtDescrizione.TabIndex = 660
        '
        'txtIDArticolo
        '
        Me.txtIDArticolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtIDArticolo.Location = New System.Drawing.Point(259, 16)
        Me.txtIDArticolo.Name = "txtIDArticolo"
        Me.txtIDArticolo.Size = New System.Drawing.Size(49, 22)
        Me.txtIDArticolo.TabIndex = 662
        Me.txtIDArticolo.Visible = False
        '
        'txtIDTipologiaArt
        '
        Me.txtIDTipologiaArt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtIDTipologiaArt.Location = New System.Drawing.Point(325, 13)
        Me.txtIDTipologiaArt.Name = "txtIDTipologiaArt"
        Me.txtIDTipologiaArt.Size = New System.Drawing.Size(49, 22)
        Me.txtIDTipologiaArt.TabIndex = 663
        Me.txtIDTipologiaArt.Visible = False
        '
        'dgElencoSerialiLotti
        '
        Me.dgElencoSerialiLotti.AllowUserToAddRows = False
        Me.dgElencoSerialiLotti.AllowUserToDeleteRows = False
        Me.dgElencoSerialiLotti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgElencoSerialiLotti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgElencoSerialiLotti.ColumnHeadersHeight = 30
        Me.dgElencoSerialiLotti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDArticolo, Me.SerialeLotto, Me.Giacenza, Me.Scadenza, Me.IDAnagrafica, Me.Fornitore, Me.IdForRiferimento_, Me.NomeFornitoreRiferimento_, Me.DataProdLotto_})
        Me.dgElencoSerialiLotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgElencoSerialiLotti.Location = New System.Drawing.Point(4, 103)
        Me.dgElencoSerialiLotti.MultiSelect = False
        Me.dgElencoSerialiLotti.Name = "dgElencoSerialiLotti"
        Me.dgElencoSerialiLotti.ReadOnly = True
        Me.dgElencoSerialiLotti.RowHeadersVisible = False
        Me.dgElencoSerialiLotti.RowHeadersWidth = 4
        Me.dgElencoSerialiLotti.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgElencoSerialiLotti.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.DarkBlue
        Me.dgElencoSerialiLotti.RowTemplate.Height = 25
        Me.dgElencoSerialiLotti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgElencoSerialiLotti.Size = New System.Drawing.Size(643, 202)
        Me.dgElencoSerialiLotti.TabIndex = 462
        '
        'IDArticolo
        '
        Me.IDArticolo.DataPropertyName = "IDArticolo"
        Me.IDArticolo.HeaderText = "IDArticolo"
        Me.IDArticolo.MinimumWidth = 50
        Me.IDArticolo.Name = "IDArticolo"
        Me.IDArticolo.ReadOnly = True
        Me.IDArticolo.Visible = False
        Me.IDArticolo.Width = 120
        '
        'SerialeLotto
        '
        Me.SerialeLotto.DataPropertyName = "SerialeLotto"
        Me.SerialeLotto.HeaderText = "Lotto"
        Me.SerialeLotto.MinimumWidth = 100
        Me.SerialeLotto.Name = "SerialeLotto"
        Me.SerialeLotto.ReadOnly = True
        '
        'Giacenza
        '
        Me.Giacenza.DataPropertyName = "Giacenza"
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = "0"
        Me.Giacenza.DefaultCellStyle = DataGridViewCellStyle1
        Me.Giacenza.HeaderText = "Giacenza"
        Me.Giacenza.Name = "Giacenza"
        Me.Giacenza.ReadOnly = True
        Me.Giacenza.Width = 70
        '
        'Scadenza
        '
        Me.Scadenza.DataPropertyName = "Scadenza"
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Scadenza.DefaultCellStyle = DataGridViewCellStyle2
        Me.Scadenza.HeaderText = "Scadenza"
        Me.Scadenza.Name = "Scadenza"
        Me.Scadenza.ReadOnly = True
        '
        'IDAnagrafica
        '
        Me.IDAnagrafica.DataPropertyName = "IDAnagraficaFornitore"
        Me.IDAnagrafica.HeaderText = "IDAnagrafica"
        Me.IDAnagrafica.Name = "IDAnagrafica"
        Me.IDAnagrafica.ReadOnly = True
        Me.IDAnagrafica.Visible = False
        Me.IDAnagrafica.Width = 80
        '
        'Fornitore
        '
        Me.Fornitore.DataPropertyName = "UltimoFornitore"
        Me.Fornitore.HeaderText = "Ultimo Fornitore"
        Me.Fornitore.MinimumWidth = 50
        Me.Fornitore.Name = "Fornitore"
        Me.Fornitore.ReadOnly = True
        Me.Fornitore.Width = 160
        '
        'IdForRiferimento_
        '
        Me.IdForRiferimento_.DataPropertyName = "IdFornitoreRiferimento"
        Me.IdForRiferimento_.HeaderText = "IdFornitoreRiferimento"
        Me.IdForRiferimento_.Name = "IdForRiferimento_"
        Me.IdForRiferimento_.ReadOnly = True
        Me.IdForRiferimento_.Visible = False
        '
        'NomeFornitoreRiferimento_
        '
        Me.NomeFornitoreRiferimento_.DataPropertyName = "NomeFornitoreRiferimento"
        Me.NomeFornitoreRiferimento_.HeaderText = "Fornitore di Riferimento"
        Me.NomeFornitoreRiferimento_.MinimumWidth = 50
        Me.NomeFornitoreRiferimento_.Name = "NomeFornitoreRiferimento_"
        Me.NomeFornitoreRiferimento_.ReadOnly = True
        Me.NomeFornitoreRiferimento_.Width = 160
        '
        'DataProdLotto_
        '
        Me.DataProdLotto_.DataPropertyName = "DataProduzioneLotto"
        Me.DataProdLotto_.HeaderText = "Data Prod. Lotto"
        Me.DataProdLotto_.Name = "DataProdLotto_"
        Me.DataProdLotto_.ReadOnly = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel3.Controls.Add(Me.btnSeleziona)
        Me.Panel3.Controls.Add(Me.btnClose)
        Me.Panel3.Controls.Add(Me.txtIDArticolo)
        Me.Panel3.Controls.Add(Me.txtIDTipologiaArt)
        Me.Panel3.Location = New System.Drawing.Point(4, 311)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(643, 44)
        Me.Panel3.TabIndex = 683
        '
        'btnSeleziona
        '
        Me.btnSeleziona.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSeleziona.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSeleziona.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSeleziona.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSeleziona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSeleziona.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSeleziona.ForeColor = System.Drawing.Color.Black
        Me.btnSeleziona.Image = My.Resources.Resources.w10_checkmark_32px
        Me.btnSeleziona.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSeleziona.Location = New System.Drawing.Point(5, 4)
        Me.btnSeleziona.Name = "btnSeleziona"
        Me.btnSeleziona.Size = New System.Drawing.Size(100, 36)
        Me.btnSeleziona.TabIndex = 1
        Me.btnSeleziona.Text = "Seleziona"
        Me.btnSeleziona.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSeleziona.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.GhostWhite
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = My.Resources.Resources.win10_exit_32px
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(536, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 36)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Esci"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.opzRaggruppaPerDataScad)
        Me.Panel1.Controls.Add(Me.txtDescrizione)
        Me.Panel1.Controls.Add(Me.opzVisFornitori)
        Me.Panel1.Controls.Add(Me.lblNumSerLotto)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtLottoSeriale)
        Me.Panel1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(643, 92)
        Me.Panel1.TabIndex = 684
        '
        'Form_ElencoLottiSeriali
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(651, 359)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgElencoSerialiLotti)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_ElencoLottiSeriali"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Seriali / Lotto per l' Articolo"
        CType(Me.dgElencoSerialiLotti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblNumSerLotto As Label
    Friend WithEvents txtLottoSeriale As TextBox
    Friend WithEvents txtIDArticolo As TextBox
    Friend WithEvents txtIDTipologiaArt As TextBox
    Friend WithEvents txtDescrizione As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents dgElencoSerialiLotti As DataGridView
    Friend WithEvents opzVisFornitori As CheckBox
    Friend WithEvents opzRaggruppaPerDataScad As CheckBox
    Friend WithEvents IDArticolo As DataGridViewTextBoxColumn
    Friend WithEvents SerialeLotto As DataGridViewTextBoxColumn
    Friend WithEvents Giacenza As DataGridViewTextBoxColumn
    Friend WithEvents Scadenza As DataGridViewTextBoxColumn
    Friend WithEvents IDAnagrafica As DataGridViewTextBoxColumn
    Friend WithEvents Fornitore As DataGridViewTextBoxColumn
    Friend WithEvents IdForRiferimento_ As DataGridViewTextBoxColumn
    Friend WithEvents NomeFornitoreRiferimento_ As DataGridViewTextBoxColumn
    Friend WithEvents DataProdLotto_ As DataGridViewTextBoxColumn
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btnSeleziona As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents Panel1 As Panel
End Class
