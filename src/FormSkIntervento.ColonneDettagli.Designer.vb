Partial Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
        'Può essere modificata in Progettazione Windows Form.  
        'Non modificarla nell'editor del codice.
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnSpostaRigaSu.UseVisualStyleBackColor = False
        Me.dgDettagli.AllowDrop = True
        Me.dgDettagli.AllowUserToAddRows = False
        Me.dgDettagli.AllowUserToOrderColumns = True
        Me.dgDettagli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDettagli.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgDettagli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDettagli.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgDettagli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDettagli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDRiga, Me.Col_nPos, Me.IDDocumento, Me.NumDoc, Me.CodArticolo, Me.categoria, Me.colUbicazioneMag, Me.Descrizione, Me.Taglia, Me.Colore, Me.col_ModArticolo, Me.UnitàM, Me.AliquotaIVA, Me.NumColli, Me.Quantità, Me.Listino, Me.ModListino, Me.PrzUnit4dec, Me.PrzIvaEscl, Me.PrzIvaIncl, Me.StoricoPrezzi, Me.StoricoSconti, Me.Sconto1, Me.Sconto2, Me.Sconto3, Me.TotaleImponibile, Me.TotaleImposta, Me.IDarticolo, Me.IDCodIva, Me.Anno, Me.IDCategorie, Me.Importo, Me.ImportoIvato, Me.Provv, Me.percentRic, Me.prezzoAcquisto, Me.przAcquistoIvato, Me.TotImponibileRicavo, Me.CalcRitAcconto, Me.QtaConsegnata, Me.QtaDaConsegnare, Me.Magazzino, Me.colTipoConto, Me.IDTipoConto, Me.CentroDiCosto, Me.IDCentroDiCosto, Me.IDTaglia, Me.IDColore, Me.IDDocIncluso, Me.IDTipoDocIncluso, Me.ScaricaMagazzino, Me.SerialeLotto, Me.DataScadLotto, Me.DataProdLotto, Me.IDTipologiaArt, Me.Giacenza, Me.IdFornRiferimento, Me.NomeFornitoreRif, Me.colIDMagazzino})
        Me.dgDettagli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgDettagli.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgDettagli.Location = New System.Drawing.Point(5, 199)
        Me.dgDettagli.Name = "dgDettagli"
        Me.dgDettagli.RowHeadersWidth = 30
        Me.dgDettagli.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgDettagli.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgDettagli.Size = New System.Drawing.Size(629, 225)
        Me.dgDettagli.TabIndex = 2
        Me.dgDettagli.TabStop = False
        DataGridViewCellStyle19.NullValue = "0"
        Me.IDRiga.DefaultCellStyle = DataGridViewCellStyle19
        Me.IDRiga.HeaderText = "IDRiga"
        Me.IDRiga.Name = "IDRiga"
        Me.IDRiga.Visible = False
        Me.IDRiga.Width = 50
        '
        'Col_nPos
        '
        Me.Col_nPos.HeaderText = "Col_nPos"
        Me.Col_nPos.Name = "Col_nPos"
        Me.Col_nPos.Visible = False
        '
        'IDDocumento
        '
        Me.IDDocumento.HeaderText = "IDDocumento"
        Me.IDDocumento.Name = "IDDocumento"
        Me.IDDocumento.Visible = False
        Me.IDDocumento.Width = 50
        '
        'NumDoc
        '
        Me.NumDoc.HeaderText = "Num. Doc."
        Me.NumDoc.Name = "NumDoc"
        Me.NumDoc.Visible = False
        Me.NumDoc.Width = 80
        '
        'CodArticolo
        '
        Me.CodArticolo.HeaderText = "Cod. Art."
        Me.CodArticolo.Name = "CodArticolo"
        Me.CodArticolo.Width = 80
        '
        'categoria
        '
        Me.categoria.HeaderText = "Categoria"
        Me.categoria.Name = "categoria"
        Me.categoria.Visible = False
        '
        'colUbicazioneMag
        '
        Me.colUbicazioneMag.HeaderText = "Ubicazione Mag."
        Me.colUbicazioneMag.Name = "colUbicazioneMag"
        Me.colUbicazioneMag.ReadOnly = True
        '
        'Descrizione
        '
        Me.Descrizione.HeaderText = "Descrizione"
        Me.Descrizione.MinimumWidth = 100
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Descrizione.Width = 260
        '
        'Taglia
        '
        Me.Taglia.HeaderText = "Taglia"
        Me.Taglia.Name = "Taglia"
        Me.Taglia.ReadOnly = True
        Me.Taglia.Visible = False
        Me.Taglia.Width = 60
        '
        'Colore
        '
        Me.Colore.HeaderText = "Colore"
        Me.Colore.Name = "Colore"
        Me.Colore.ReadOnly = True
        Me.Colore.Visible = False
        Me.Colore.Width = 60
        '
        'col_ModArticolo
        '
        Me.col_ModArticolo.HeaderText = "Edit Art.*"
        Me.col_ModArticolo.Image = My.Resources.Resources.edita_InRiga
        Me.col_ModArticolo.MinimumWidth = 35
        Me.col_ModArticolo.Name = "col_ModArticolo"
        Me.col_ModArticolo.Width = 35
        '
        'UnitàM
        '
        Me.UnitàM.HeaderText = "UM"
        Me.UnitàM.MaxInputLength = 10
        Me.UnitàM.Name = "UnitàM"
        Me.UnitàM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UnitàM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.UnitàM.Width = 40
        '
        'AliquotaIVA
        '
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AliquotaIVA.DefaultCellStyle = DataGridViewCellStyle13
        Me.AliquotaIVA.HeaderText = "Aliq. IVA*"
        Me.AliquotaIVA.Name = "AliquotaIVA"
        Me.AliquotaIVA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AliquotaIVA.Text = "Aliq. IVA"
        Me.AliquotaIVA.ToolTipText = "Aliq. IVA"
        Me.AliquotaIVA.Width = 120
        '
        'NumColli
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NumColli.DefaultCellStyle = DataGridViewCellStyle20
        Me.NumColli.HeaderText = "N.Colli"
        Me.NumColli.Name = "NumColli"
        Me.NumColli.Visible = False
        Me.NumColli.Width = 55
        '
        'Quantità
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.NullValue = "0"
        Me.Quantità.DefaultCellStyle = DataGridViewCellStyle14
        Me.Quantità.HeaderText = "Q.tà"
        Me.Quantità.Name = "Quantità"
        Me.Quantità.Width = 50
        '
        'Listino
        '
        Me.Listino.HeaderText = "IDListino"
        Me.Listino.Name = "Listino"
        Me.Listino.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Listino.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Listino.Visible = False
        Me.Listino.Width = 80
        '
        'ModListino
        '
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ModListino.DefaultCellStyle = DataGridViewCellStyle15
        Me.ModListino.HeaderText = "Listino*"
        Me.ModListino.Name = "ModListino"
        Me.ModListino.Text = "Listino"
        Me.ModListino.ToolTipText = "Listino"
        '
        'PrzUnit4dec
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.NullValue = "0"
        Me.PrzUnit4dec.DefaultCellStyle = DataGridViewCellStyle16
        Me.PrzUnit4dec.HeaderText = "Prz. Unit. iva escl.(campo nascosto)"
        Me.PrzUnit4dec.Name = "PrzUnit4dec"
        Me.PrzUnit4dec.ReadOnly = True
        Me.PrzUnit4dec.Visible = False
        '
        'PrzIvaEscl
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.NullValue = "0"
        Me.PrzIvaEscl.DefaultCellStyle = DataGridViewCellStyle17
        Me.PrzIvaEscl.HeaderText = "Prz. iva escl"
        Me.PrzIvaEscl.Name = "PrzIvaEscl"
        Me.PrzIvaEscl.Width = 80
        '
        'PrzIvaIncl
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.NullValue = "0"
        Me.PrzIvaIncl.DefaultCellStyle = DataGridViewCellStyle32
        Me.PrzIvaIncl.HeaderText = "Prz. iva incl"
        Me.PrzIvaIncl.Name = "PrzIvaIncl"
        Me.PrzIvaIncl.Visible = False
        Me.PrzIvaIncl.Width = 80
        '
        'StoricoPrezzi
        '
        Me.StoricoPrezzi.HeaderText = "Storico Prezzi*"
        Me.StoricoPrezzi.Name = "StoricoPrezzi"
        Me.StoricoPrezzi.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StoricoPrezzi.Text = "Storico Prezzi"
        Me.StoricoPrezzi.ToolTipText = "Storico Prezzi"
        '
        'StoricoSconti
        '
        Me.StoricoSconti.HeaderText = "Storico Sconti Fornitore*"
        Me.StoricoSconti.Name = "StoricoSconti"
        Me.StoricoSconti.Text = "Elenco Sconti"
        Me.StoricoSconti.ToolTipText = "Sconti Fornitore"
        Me.StoricoSconti.UseColumnTextForLinkValue = True
        '
        'Sconto1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.NullValue = "0"
        Me.Sconto1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Sconto1.HeaderText = "Sc.1"
        Me.Sconto1.Name = "Sconto1"
        Me.Sconto1.Width = 40
        '
        'Sconto2
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.NullValue = "0"
        Me.Sconto2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Sconto2.HeaderText = "Sc.2"
        Me.Sconto2.Name = "Sconto2"
        Me.Sconto2.Visible = False
        Me.Sconto2.Width = 40
        '
        'Sconto3
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.NullValue = "0"
        Me.Sconto3.DefaultCellStyle = DataGridViewCellStyle3
        Me.Sconto3.HeaderText = "Sc.3"
        Me.Sconto3.Name = "Sconto3"
        Me.Sconto3.Visible = False
        Me.Sconto3.Width = 40
        '
        'TotaleImponibile
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.NullValue = "0"
        Me.TotaleImponibile.DefaultCellStyle = DataGridViewCellStyle4
        Me.TotaleImponibile.HeaderText = "Tot. Imponibile"
        Me.TotaleImponibile.Name = "TotaleImponibile"
        Me.TotaleImponibile.ReadOnly = True
        Me.TotaleImponibile.Visible = False
        '
        'TotaleImposta
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.NullValue = "0"
        Me.TotaleImposta.DefaultCellStyle = DataGridViewCellStyle5
        Me.TotaleImposta.HeaderText = "Tot. Imposta"
        Me.TotaleImposta.Name = "TotaleImposta"
        Me.TotaleImposta.ReadOnly = True
        Me.TotaleImposta.Visible = False
        '
        'IDarticolo
        '
        Me.IDarticolo.HeaderText = "IDarticolo"
        Me.IDarticolo.Name = "IDarticolo"
        Me.IDarticolo.Visible = False
        '
        'IDCodIva
        '
        Me.IDCodIva.HeaderText = "IDCodiceIva"
        Me.IDCodIva.Name = "IDCodIva"
        Me.IDCodIva.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IDCodIva.Visible = False
        '
        'Anno
        '
        Me.Anno.HeaderText = "Anno"
        Me.Anno.Name = "Anno"
        Me.Anno.Visible = False
        '
        'IDCategorie
        '
        Me.IDCategorie.HeaderText = "IDCategorie"
        Me.IDCategorie.Name = "IDCategorie"
        Me.IDCategorie.Visible = False
        '
        'Importo
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle6.NullValue = "0"
        Me.Importo.DefaultCellStyle = DataGridViewCellStyle6
        Me.Importo.HeaderText = "Importo"
        Me.Importo.Name = "Importo"
        Me.Importo.ReadOnly = True
        Me.Importo.Width = 80
        '
        'ImportoIvato
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle7.NullValue = "0"
        Me.ImportoIvato.DefaultCellStyle = DataGridViewCellStyle7
        Me.ImportoIvato.HeaderText = "Importo ivato"
        Me.ImportoIvato.Name = "ImportoIvato"
        Me.ImportoIvato.Visible = False
        Me.ImportoIvato.Width = 80
        '
        'Provv
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Provv.DefaultCellStyle = DataGridViewCellStyle8
        Me.Provv.HeaderText = "% Provvigione"
        Me.Provv.Name = "Provv"
        Me.Provv.Visible = False
        '
        'percentRic
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.percentRic.DefaultCellStyle = DataGridViewCellStyle9
        Me.percentRic.HeaderText = "% Ricarico"
        Me.percentRic.Name = "percentRic"
        Me.percentRic.Visible = False
        '
        'prezzoAcquisto
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = "0"
        Me.prezzoAcquisto.DefaultCellStyle = DataGridViewCellStyle10
        Me.prezzoAcquisto.HeaderText = "Prz. Acquisto"
        Me.prezzoAcquisto.Name = "prezzoAcquisto"
        Me.prezzoAcquisto.ReadOnly = True
        Me.prezzoAcquisto.Visible = False
        '
        'przAcquistoIvato
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = "0"
        Me.przAcquistoIvato.DefaultCellStyle = DataGridViewCellStyle11
        Me.przAcquistoIvato.HeaderText = "Prz. Acquisto Ivato"
        Me.przAcquistoIvato.Name = "przAcquistoIvato"
        Me.przAcquistoIvato.Visible = False
        Me.przAcquistoIvato.Width = 110
        '
        'TotImponibileRicavo
        '
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle21.Format = "N3"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.TotImponibileRicavo.DefaultCellStyle = DataGridViewCellStyle21
        Me.TotImponibileRicavo.HeaderText = "Tot. Impon. Ricavo"
        Me.TotImponibileRicavo.Name = "TotImponibileRicavo"
        Me.TotImponibileRicavo.ReadOnly = True
        '
        'CalcRitAcconto
        '
        Me.CalcRitAcconto.HeaderText = "Rit.Acconto"
        Me.CalcRitAcconto.Name = "CalcRitAcconto"
        Me.CalcRitAcconto.ReadOnly = True
        Me.CalcRitAcconto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CalcRitAcconto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CalcRitAcconto.Visible = False
        '
        'QtaConsegnata
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = "0"
        Me.QtaConsegnata.DefaultCellStyle = DataGridViewCellStyle22
        Me.QtaConsegnata.HeaderText = "Qtà Consegnata"
        Me.QtaConsegnata.Name = "QtaConsegnata"
        Me.QtaConsegnata.ReadOnly = True
        Me.QtaConsegnata.Visible = False
        '
        'QtaDaConsegnare
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.NullValue = "0"
        Me.QtaDaConsegnare.DefaultCellStyle = DataGridViewCellStyle23
        Me.QtaDaConsegnare.HeaderText = "Qtà Da Consegnare"
        Me.QtaDaConsegnare.Name = "QtaDaConsegnare"
        Me.QtaDaConsegnare.ReadOnly = True
        Me.QtaDaConsegnare.Visible = False
        Me.QtaDaConsegnare.Width = 110
        '
        'Magazzino
        '
        Me.Magazzino.HeaderText = "Magazzino (*)"
        Me.Magazzino.MinimumWidth = 100
        Me.Magazzino.Name = "Magazzino"
        Me.Magazzino.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Magazzino.Text = "Magazzino"
        Me.Magazzino.ToolTipText = "Magazzino"
        Me.Magazzino.Width = 130
        '
        'colTipoConto
        '
        Me.colTipoConto.HeaderText = "Tipo Conto*"
        Me.colTipoConto.Name = "colTipoConto"
        Me.colTipoConto.Text = "Tipo Conto"
        Me.colTipoConto.ToolTipText = "Tipo Conto"
        '
        'IDTipoConto
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.Format = "N0"
        DataGridViewCellStyle24.NullValue = "0"
        Me.IDTipoConto.DefaultCellStyle = DataGridViewCellStyle24
        Me.IDTipoConto.HeaderText = "IDTipoConto"
        Me.IDTipoConto.Name = "IDTipoConto"
        Me.IDTipoConto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IDTipoConto.Visible = False
        '
        'CentroDiCosto
        '
        Me.CentroDiCosto.HeaderText = "Centro di costo*"
        Me.CentroDiCosto.Name = "CentroDiCosto"
        Me.CentroDiCosto.Text = "Centro di costo"
        Me.CentroDiCosto.ToolTipText = "Centro di costo"
        Me.CentroDiCosto.Visible = False
        '
        'IDCentroDiCosto
        '
        DataGridViewCellStyle25.NullValue = "0"
        Me.IDCentroDiCosto.DefaultCellStyle = DataGridViewCellStyle25
        Me.IDCentroDiCosto.HeaderText = "IDCentroDiCosto"
        Me.IDCentroDiCosto.Name = "IDCentroDiCosto"
        Me.IDCentroDiCosto.Visible = False
        '
        'IDTaglia
        '
        DataGridViewCellStyle26.NullValue = "0"
        Me.IDTaglia.DefaultCellStyle = DataGridViewCellStyle26
        Me.IDTaglia.HeaderText = "IDTaglia"
        Me.IDTaglia.Name = "IDTaglia"
        Me.IDTaglia.Visible = False
        '
        'IDColore
        '
        DataGridViewCellStyle27.NullValue = "0"
        Me.IDColore.DefaultCellStyle = DataGridViewCellStyle27
        Me.IDColore.HeaderText = "IDColore"
        Me.IDColore.Name = "IDColore"
        Me.IDColore.Visible = False
        '
        'IDDocIncluso
        '
        DataGridViewCellStyle28.NullValue = "0"
        Me.IDDocIncluso.DefaultCellStyle = DataGridViewCellStyle28
        Me.IDDocIncluso.HeaderText = "IDDoc.Incluso"
        Me.IDDocIncluso.Name = "IDDocIncluso"
        Me.IDDocIncluso.Visible = False
        '
        'IDTipoDocIncluso
        '
        DataGridViewCellStyle29.NullValue = "0"
        Me.IDTipoDocIncluso.DefaultCellStyle = DataGridViewCellStyle29
        Me.IDTipoDocIncluso.HeaderText = "IDTipoDocIncluso"
        Me.IDTipoDocIncluso.Name = "IDTipoDocIncluso"
        Me.IDTipoDocIncluso.Visible = False
        '
        'ScaricaMagazzino
        '
        Me.ScaricaMagazzino.HeaderText = "Movimenta Mag."
        Me.ScaricaMagazzino.Name = "ScaricaMagazzino"
        Me.ScaricaMagazzino.Width = 110
        '
        'SerialeLotto
        '
        Me.SerialeLotto.HeaderText = "Seriale\Lotto"
        Me.SerialeLotto.Name = "SerialeLotto"
        Me.SerialeLotto.ReadOnly = True
        Me.SerialeLotto.Width = 110
        '
        'DataScadLotto
        '
        DataGridViewCellStyle30.Format = "d"
        DataGridViewCellStyle30.NullValue = Nothing
        Me.DataScadLotto.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataScadLotto.HeaderText = "Data Scad. Lotto"
        Me.DataScadLotto.Name = "DataScadLotto"
        Me.DataScadLotto.ReadOnly = True
        '
        'DataProdLotto
        '
        DataGridViewCellStyle31.Format = "d"
        Me.DataProdLotto.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataProdLotto.HeaderText = "Data Prod. Lotto"
        Me.DataProdLotto.Name = "DataProdLotto"
        Me.DataProdLotto.ReadOnly = True
        '
        'IDTipologiaArt
        '
        DataGridViewCellStyle33.Format = "N0"
        DataGridViewCellStyle33.NullValue = "0"
        Me.IDTipologiaArt.DefaultCellStyle = DataGridViewCellStyle33
        Me.IDTipologiaArt.HeaderText = "IDTipologiaArt"
        Me.IDTipologiaArt.Name = "IDTipologiaArt"
        Me.IDTipologiaArt.Visible = False
        '
        'Giacenza
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "N2"
        DataGridViewCellStyle34.NullValue = "0"
        Me.Giacenza.DefaultCellStyle = DataGridViewCellStyle34
        Me.Giacenza.HeaderText = "Giacenza"
        Me.Giacenza.Name = "Giacenza"
        Me.Giacenza.ReadOnly = True
        Me.Giacenza.Visible = False
        '
        'IdFornRiferimento
        '
        Me.IdFornRiferimento.HeaderText = "IDFornRif"
        Me.IdFornRiferimento.Name = "IdFornRiferimento"
        Me.IdFornRiferimento.Visible = False
        '
        'NomeFornitoreRif
        '
        Me.NomeFornitoreRif.HeaderText = "Fornitore di rifer."
        Me.NomeFornitoreRif.Name = "NomeFornitoreRif"
        Me.NomeFornitoreRif.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NomeFornitoreRif.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colIDMagazzino
        '
        Me.colIDMagazzino.HeaderText = "IDMagazzino"
        Me.colIDMagazzino.Name = "colIDMagazzino"
        Me.colIDMagazzino.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnStatoSKLavoro)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.cmbStatoSchedaIntervento)
        Me.Panel1.Controls.Add(Me.Panel11)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.txtValoreCella)
        Me.Panel1.Controls.Add(Me.txtIDTipoDoc)
        Me.Panel1.Controls.Add(Me.btnStatoLavori)
        Me.Panel1.Controls.Add(Me.cmbStatoLavoro)
        Me.Panel1.Controls.Add(Me.Label97)
        Me.Panel1.Controls.Add(Me.cmbResponsabile)
        Me.Panel1.Controls.Add(Me.btnRespTecnico)
        Me.Panel1.Controls.Add(Me.txtIDDoc)
        Me.Panel1.Controls.Add(Me.Label96)
        Me.Panel1.Controls.Add(Me.Label95)
        Me.Panel1.Controls.Add(Me.txtInterventoEseguito)
        Me.Panel1.Controls.Add(Me.Label94)
        Me.Panel1.Controls.Add(Me.txtDifettoRiscontrato)
        Me.Panel1.Controls.Add(Me.ShapeContainer2)
        Me.Panel1.Location = New System.Drawing.Point(640, 200)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(452, 273)
        Me.Panel1.TabIndex = 2
        '
        'btnStatoSKLavoro
        '
        Me.btnStatoSKLavoro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStatoSKLavoro.BackColor = System.Drawing.Color.GhostWhite
        Me.btnStatoSKLavoro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStatoSKLavoro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStatoSKLavoro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStatoSKLavoro.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatoSKLavoro.Image = My.Resources.Resources.w10_search_25px
        Me.btnStatoSKLavoro.Location = New System.Drawing.Point(395, 0)
        Me.btnStatoSKLavoro.Name = "btnStatoSKLavoro"
        Me.btnStatoSKLavoro.Size = New System.Drawing.Size(30, 30)
        Me.btnStatoSKLavoro.TabIndex = 715
        Me.btnStatoSKLavoro.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(60, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(108, 13)
        Me.Label23.TabIndex = 714
        Me.Label23.Text = "Stato Scheda Lavoro"
        '
        'cmbStatoSchedaIntervento
        '
        Me.cmbStatoSchedaIntervento.BackColor = System.Drawing.Color.Lavender
        Me.cmbStatoSchedaIntervento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbStatoSchedaIntervento.DisplayMember = "Magazzino"
        Me.cmbStatoSchedaIntervento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatoSchedaIntervento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatoSchedaIntervento.FormattingEnabled = True
        Me.cmbStatoSchedaIntervento.Location = New System.Drawing.Point(178, 6)
        Me.cmbStatoSchedaIntervento.Name = "cmbStatoSchedaIntervento"
        Me.cmbStatoSchedaIntervento.Size = New System.Drawing.Size(214, 21)
        Me.cmbStatoSchedaIntervento.TabIndex = 713
        Me.cmbStatoSchedaIntervento.ValueMember = "IDMagazzino"
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel11.Controls.Add(Me.dteDataIngresso)
        Me.Panel11.Controls.Add(Me.txtDataIngresso)
        Me.Panel11.Controls.Add(Me.Label99)
        Me.Panel11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel11.Location = New System.Drawing.Point(4, 219)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(190, 45)
        Me.Panel11.TabIndex = 678
        '
        'dteDataIngresso
        '
        Me.dteDataIngresso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dteDataIngresso.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataIngresso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.dteDataIngresso.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataIngresso.Location = New System.Drawing.Point(145, 19)
        Me.dteDataIngresso.Name = "dteDataIngresso"
        Me.dteDataIngresso.Size = New System.Drawing.Size(17, 22)
        Me.dteDataIngresso.TabIndex = 707
        Me.dteDataIngresso.TabStop = False
        '
        'txtDataIngresso
        '
        Me.txtDataIngresso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDataIngresso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtDataIngresso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtDataIngresso.Location = New System.Drawing.Point(61, 19)
        Me.txtDataIngresso.Mask = "00/00/0000"
        Me.txtDataIngresso.Name = "txtDataIngresso"
        Me.txtDataIngresso.Size = New System.Drawing.Size(85, 22)
        Me.txtDataIngresso.TabIndex = 679
        Me.txtDataIngresso.ValidatingType = GetType(Date)
        '
        'Label99
        '
        Me.Label99.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label99.Location = New System.Drawing.Point(63, 2)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(92, 15)
        Me.Label99.TabIndex = 706
        Me.Label99.Text = "DATA INGRESSO"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel5.Controls.Add(Me.dteDataConsegna)
        Me.Panel5.Controls.Add(Me.txtOraConsegna)
        Me.Panel5.Controls.Add(Me.Label100)
        Me.Panel5.Controls.Add(Me.Label98)
        Me.Panel5.Controls.Add(Me.txtDataConsegna)
        Me.Panel5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel5.Location = New System.Drawing.Point(217, 219)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(229, 45)
        Me.Panel5.TabIndex = 680
        '
        'dteDataConsegna
        '
        Me.dteDataConsegna.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dteDataConsegna.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteDataConsegna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.dteDataConsegna.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDataConsegna.Location = New System.Drawing.Point(81, 19)
        Me.dteDataConsegna.Name = "dteDataConsegna"
        Me.dteDataConsegna.Size = New System.Drawing.Size(17, 22)
        Me.dteDataConsegna.TabIndex = 684
        Me.dteDataConsegna.TabStop = False
        '
        'txtOraConsegna
        '
        Me.txtOraConsegna.Location = New System.Drawing.Point(121, 19)
        Me.txtOraConsegna.MaxLength = 6
        Me.txtOraConsegna.Name = "txtOraConsegna"
        Me.txtOraConsegna.Size = New System.Drawing.Size(100, 22)
        Me.txtOraConsegna.TabIndex = 682
        '
        'Label100
        '
        Me.Label100.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label100.AutoSize = True
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label100.Location = New System.Drawing.Point(122, 2)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(96, 15)
        Me.Label100.TabIndex = 709
        Me.Label100.Text = "ORA CONSEGNA"
        '
        'Label98
        '
        Me.Label98.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label98.AutoSize = True
        Me.Label98.BackColor = System.Drawing.Color.Transparent
        Me.Label98.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label98.Location = New System.Drawing.Point(4, 2)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(100, 15)
        Me.Label98.TabIndex = 683
        Me.Label98.Text = "DATA CONSEGNA"
        '
        'txtDataConsegna
        '
        Me.txtDataConsegna.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDataConsegna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtDataConsegna.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtDataConsegna.Location = New System.Drawing.Point(7, 19)
        Me.txtDataConsegna.Mask = "00/00/0000"
        Me.txtDataConsegna.Name = "txtDataConsegna"
        Me.txtDataConsegna.Size = New System.Drawing.Size(75, 22)
        Me.txtDataConsegna.TabIndex = 681
        Me.txtDataConsegna.ValidatingType = GetType(Date)
        '
        'btnStatoLavori
        '
        Me.btnStatoLavori.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStatoLavori.BackColor = System.Drawing.Color.GhostWhite
        Me.btnStatoLavori.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStatoLavori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStatoLavori.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStatoLavori.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatoLavori.Image = My.Resources.Resources.w10_search_25px
        Me.btnStatoLavori.Location = New System.Drawing.Point(405, 186)
        Me.btnStatoLavori.Name = "btnStatoLavori"
        Me.btnStatoLavori.Size = New System.Drawing.Size(30, 30)
        Me.btnStatoLavori.TabIndex = 677
        Me.btnStatoLavori.UseVisualStyleBackColor = False
        '
        'cmbStatoLavoro
        '
        Me.cmbStatoLavoro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbStatoLavoro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbStatoLavoro.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatoLavoro.FormattingEnabled = True
        Me.cmbStatoLavoro.Location = New System.Drawing.Point(236, 190)
        Me.cmbStatoLavoro.Name = "cmbStatoLavoro"
        Me.cmbStatoLavoro.Size = New System.Drawing.Size(168, 21)
        Me.cmbStatoLavoro.TabIndex = 676
        '
        'Label97
        '
        Me.Label97.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.Color.Transparent
        Me.Label97.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(240, 173)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(82, 13)
        Me.Label97.TabIndex = 680
        Me.Label97.Text = "STATO LAVORO"
        '
        'cmbResponsabile
        '
        Me.cmbResponsabile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResponsabile.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbResponsabile.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbResponsabile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbResponsabile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbResponsabile.FormattingEnabled = True
        Me.cmbResponsabile.Location = New System.Drawing.Point(4, 190)
        Me.cmbResponsabile.Name = "cmbResponsabile"
        Me.cmbResponsabile.Size = New System.Drawing.Size(190, 21)
        Me.cmbResponsabile.TabIndex = 674
        '
        'btnRespTecnico
        '
        Me.btnRespTecnico.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRespTecnico.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRespTecnico.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRespTecnico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRespTecnico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRespTecnico.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRespTecnico.Image = My.Resources.Resources.w10_search_25px
        Me.btnRespTecnico.Location = New System.Drawing.Point(197, 186)
        Me.btnRespTecnico.Name = "btnRespTecnico"
        Me.btnRespTecnico.Size = New System.Drawing.Size(30, 30)
        Me.btnRespTecnico.TabIndex = 675
        Me.btnRespTecnico.UseVisualStyleBackColor = False
        '
        'Label96
        '
        Me.Label96.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(8, 173)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(131, 13)
        Me.Label96.TabIndex = 677
        Me.Label96.Text = "RESPONSABILE TECNICO"
        '
        'Label95
        '
        Me.Label95.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label95.AutoSize = True
        Me.Label95.BackColor = System.Drawing.Color.Transparent
        Me.Label95.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(8, 108)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(195, 13)
        Me.Label95.TabIndex = 675
        Me.Label95.Text = "DESCRIZIONE INTERVENTO ESEGUITO"
        '
        'txtInterventoEseguito
        '
        Me.txtInterventoEseguito.AcceptsReturn = True
        Me.txtInterventoEseguito.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInterventoEseguito.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterventoEseguito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtInterventoEseguito.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterventoEseguito.Location = New System.Drawing.Point(4, 125)
        Me.txtInterventoEseguito.Multiline = True
        Me.txtInterventoEseguito.Name = "txtInterventoEseguito"
        Me.txtInterventoEseguito.Size = New System.Drawing.Size(442, 43)
        Me.txtInterventoEseguito.TabIndex = 673
        '
        'Label94
        '
        Me.Label94.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label94.AutoSize = True
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(8, 40)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(122, 13)
        Me.Label94.TabIndex = 673
        Me.Label94.Text = "DIFETTO RISCONTRATO"
        '
        'txtDifettoRiscontrato
        '
        Me.txtDifettoRiscontrato.AcceptsReturn = True
        Me.txtDifettoRiscontrato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDifettoRiscontrato.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDifettoRiscontrato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtDifettoRiscontrato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDifettoRiscontrato.Location = New System.Drawing.Point(4, 58)
        Me.txtDifettoRiscontrato.Multiline = True
        Me.txtDifettoRiscontrato.Name = "txtDifettoRiscontrato"
        Me.txtDifettoRiscontrato.Size = New System.Drawing.Size(442, 46)
        Me.txtDifettoRiscontrato.TabIndex = 672
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(450, 271)
        Me.ShapeContainer2.TabIndex = 712
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 25
        Me.LineShape2.X2 = 439
        Me.LineShape2.Y1 = 29
        Me.LineShape2.Y2 = 29
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(1, 2)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1095, 199)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPage1.Controls.Add(Me.Panel13)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.pannelloInsRapido)
        Me.TabPage1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1087, 173)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Inserimento Righe"
        '
        'Panel13
        '
        Me.Panel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.Label129)
        Me.Panel13.Controls.Add(Me.Label130)
        Me.Panel13.Controls.Add(Me.Label22)
        Me.Panel13.Controls.Add(Me.btnInsDatiVeicoliInDoc)
        Me.Panel13.Controls.Add(Me.Label101)
        Me.Panel13.Controls.Add(Me.Label110)
        Me.Panel13.Controls.Add(Me.Label111)
        Me.Panel13.Controls.Add(Me.txtIDVeicoloCliente)
        Me.Panel13.Controls.Add(Me.txtKMPercorsi)
        Me.Panel13.Controls.Add(Me.btnCancVeicoliAss)
        Me.Panel13.Controls.Add(Me.btnVeicolo)
        Me.Panel13.Controls.Add(Me.Label113)
        Me.Panel13.Controls.Add(Me.txtTelaio)
        Me.Panel13.Controls.Add(Me.Label114)
        Me.Panel13.Controls.Add(Me.txtTarga)
        Me.Panel13.Controls.Add(Me.cmbMarca)
        Me.Panel13.Controls.Add(Me.txtModelloAuto)
        Me.Panel13.Location = New System.Drawing.Point(2, 3)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1083, 60)
        Me.Panel13.TabIndex = 638
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.Color.White
        Me.Label129.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label129.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label129.Location = New System.Drawing.Point(463, 41)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(180, 17)
        Me.Label129.TabIndex = 636
        Me.Label129.Text = "+'Invio' per ricerca"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label130
        '
        Me.Label130.BackColor = System.Drawing.Color.White
        Me.Label130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label130.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label130.Location = New System.Drawing.Point(345, 41)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(117, 17)
        Me.Label130.TabIndex = 635
        Me.Label130.Text = "+'Invio' per ricerca"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(732, 45)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 630
        Me.Label22.Text = "Cancella"
        '
        'btnInsDatiVeicoliInDoc
        '
        Me.btnInsDatiVeicoliInDoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsDatiVeicoliInDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsDatiVeicoliInDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsDatiVeicoliInDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsDatiVeicoliInDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsDatiVeicoliInDoc.ForeColor = System.Drawing.Color.Black
        Me.btnInsDatiVeicoliInDoc.Image = My.Resources.Resources.w10_add_receipt_25px
        Me.btnInsDatiVeicoliInDoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsDatiVeicoliInDoc.Location = New System.Drawing.Point(928, 13)
        Me.btnInsDatiVeicoliInDoc.Name = "btnInsDatiVeicoliInDoc"
        Me.btnInsDatiVeicoliInDoc.Size = New System.Drawing.Size(120, 36)
        Me.btnInsDatiVeicoliInDoc.TabIndex = 634
        Me.btnInsDatiVeicoliInDoc.Text = "Aggiungi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "al doc."
        Me.btnInsDatiVeicoliInDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsDatiVeicoliInDoc.UseVisualStyleBackColor = False
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.BackColor = System.Drawing.Color.Transparent
        Me.Label101.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(463, 6)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(42, 13)
        Me.Label101.TabIndex = 625
        Me.Label101.Text = "TELAIO"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.BackColor = System.Drawing.Color.Transparent
        Me.Label110.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(345, 6)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(40, 13)
        Me.Label110.TabIndex = 624
        Me.Label110.Text = "TARGA"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.BackColor = System.Drawing.Color.Transparent
        Me.Label111.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(0, 6)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(45, 13)
        Me.Label111.TabIndex = 613
        Me.Label111.Text = "MARCA"
        '
        'txtIDVeicoloCliente
        '
        Me.txtIDVeicoloCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDVeicoloCliente.Location = New System.Drawing.Point(779, 20)
        Me.txtIDVeicoloCliente.Name = "txtIDVeicoloCliente"
        Me.txtIDVeicoloCliente.ReadOnly = True
        Me.txtIDVeicoloCliente.Size = New System.Drawing.Size(15, 22)
        Me.txtIDVeicoloCliente.TabIndex = 627
        Me.txtIDVeicoloCliente.TabStop = False
        Me.txtIDVeicoloCliente.Visible = False
        '
        'txtKMPercorsi
        '
        Me.txtKMPercorsi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKMPercorsi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKMPercorsi.Location = New System.Drawing.Point(644, 22)
        Me.txtKMPercorsi.Name = "txtKMPercorsi"
        Me.txtKMPercorsi.Size = New System.Drawing.Size(86, 22)
        Me.txtKMPercorsi.TabIndex = 621
        '
        'btnCancVeicoliAss
        '
        Me.btnCancVeicoliAss.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCancVeicoliAss.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCancVeicoliAss.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancVeicoliAss.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancVeicoliAss.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancVeicoliAss.ForeColor = System.Drawing.Color.Black
        Me.btnCancVeicoliAss.Image = My.Resources.Resources.w10_clear_symbol_25px
        Me.btnCancVeicoliAss.Location = New System.Drawing.Point(735, 18)
        Me.btnCancVeicoliAss.Name = "btnCancVeicoliAss"
        Me.btnCancVeicoliAss.Size = New System.Drawing.Size(44, 26)
        Me.btnCancVeicoliAss.TabIndex = 629
        Me.btnCancVeicoliAss.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancVeicoliAss.UseVisualStyleBackColor = False
        '
        'btnVeicolo
        '
        Me.btnVeicolo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVeicolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVeicolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVeicolo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVeicolo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVeicolo.ForeColor = System.Drawing.Color.Black
        Me.btnVeicolo.Image = My.Resources.Resources.w10_car_25px
        Me.btnVeicolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVeicolo.Location = New System.Drawing.Point(808, 13)
        Me.btnVeicolo.Name = "btnVeicolo"
        Me.btnVeicolo.Size = New System.Drawing.Size(120, 36)
        Me.btnVeicolo.TabIndex = 622
        Me.btnVeicolo.Text = "Veicoli" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Associati"
        Me.btnVeicolo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVeicolo.UseVisualStyleBackColor = False
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.BackColor = System.Drawing.Color.Transparent
        Me.Label113.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(154, 6)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(159, 13)
        Me.Label113.TabIndex = 623
        Me.Label113.Text = "MODELLO AUTO/AUTOMEZZO"
        '
        'txtTelaio
        '
        Me.txtTelaio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelaio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelaio.Location = New System.Drawing.Point(463, 22)
        Me.txtTelaio.Name = "txtTelaio"
        Me.txtTelaio.Size = New System.Drawing.Size(180, 22)
        Me.txtTelaio.TabIndex = 620
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.BackColor = System.Drawing.Color.Transparent
        Me.Label114.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(644, 6)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(77, 13)
        Me.Label114.TabIndex = 626
        Me.Label114.Text = "KM PERCORSI"
        '
        'txtTarga
        '
        Me.txtTarga.AcceptsReturn = True
        Me.txtTarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTarga.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTarga.Location = New System.Drawing.Point(345, 22)
        Me.txtTarga.Name = "txtTarga"
        Me.txtTarga.Size = New System.Drawing.Size(117, 22)
        Me.txtTarga.TabIndex = 619
        '
        'cmbMarca
        '
        Me.cmbMarca.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbMarca.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMarca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMarca.FormattingEnabled = True
        Me.cmbMarca.Location = New System.Drawing.Point(0, 22)
        Me.cmbMarca.Name = "cmbMarca"
        Me.cmbMarca.Size = New System.Drawing.Size(153, 21)
        Me.cmbMarca.TabIndex = 612
        '
        'txtModelloAuto
        '
        Me.txtModelloAuto.AcceptsReturn = True
        Me.txtModelloAuto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModelloAuto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelloAuto.Location = New System.Drawing.Point(154, 22)
        Me.txtModelloAuto.Name = "txtModelloAuto"
        Me.txtModelloAuto.Size = New System.Drawing.Size(190, 22)
        Me.txtModelloAuto.TabIndex = 618
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnInsManuale)
        Me.Panel2.Controls.Add(Me.btnSpeseC)
        Me.Panel2.Controls.Add(Me.btnArticoli)
        Me.Panel2.Controls.Add(Me.btnInsServizi)
        Me.Panel2.Controls.Add(Me.btnRifFattura)
        Me.Panel2.Controls.Add(Me.btnArticoliCLiente)
        Me.Panel2.Controls.Add(Me.cmbCentriDiCosto)
        Me.Panel2.Controls.Add(Me.btnCentriDiCosto)
        Me.Panel2.Controls.Add(Me.lblCentriDiCosto)
        Me.Panel2.Controls.Add(Me.lnkcancellaCentriCosto)
        Me.Panel2.Location = New System.Drawing.Point(2, 66)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1083, 46)
        Me.Panel2.TabIndex = 637
        '
        'btnInsManuale
        '
        Me.btnInsManuale.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsManuale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsManuale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsManuale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsManuale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsManuale.ForeColor = System.Drawing.Color.Black
        Me.btnInsManuale.Image = My.Resources.Resources.w10_insert_button_32px
        Me.btnInsManuale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsManuale.Location = New System.Drawing.Point(124, 6)
        Me.btnInsManuale.Name = "btnInsManuale"
        Me.btnInsManuale.Size = New System.Drawing.Size(120, 36)
        Me.btnInsManuale.TabIndex = 65
        Me.btnInsManuale.Text = "Inserimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Libero"
        Me.btnInsManuale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsManuale.UseVisualStyleBackColor = False
        '
        'btnSpeseC
        '
        Me.btnSpeseC.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSpeseC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSpeseC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSpeseC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSpeseC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpeseC.ForeColor = System.Drawing.Color.Black
        Me.btnSpeseC.Image = My.Resources.Resources.w10_bill_32px
        Me.btnSpeseC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSpeseC.Location = New System.Drawing.Point(244, 6)
        Me.btnSpeseC.Name = "btnSpeseC"
        Me.btnSpeseC.Size = New System.Drawing.Size(120, 36)
        Me.btnSpeseC.TabIndex = 66
        Me.btnSpeseC.Text = "Spese Varie"
        Me.btnSpeseC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSpeseC.UseVisualStyleBackColor = False
        '
        'btnArticoli
        '
        Me.btnArticoli.BackColor = System.Drawing.Color.GhostWhite
        Me.btnArticoli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArticoli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub

End Class
