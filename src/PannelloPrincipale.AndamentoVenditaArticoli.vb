Imports System.Text

Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out both grids in article form (code plus description) for the years found in
    ''' TabDocumenti_Dettaglio and detaches their data sources. No rows are loaded here. The columns
    ''' match the ones AndamentoPerAnnoVenditaArticoli later builds when grouping by article.
    ''' </summary>
    Public Sub InizializzaAndamentoPerAnnoVenditaArticoli()

        '** VISUALIZZA PANNELLI LEGENDA E FILTRI
        PanelLegenda.Visible = True
        PanelFiltri.Visible = True

        Dim cont As Integer

        '******************************************************************
        ' CREA LA DATAVIEW CON GLI ANNI PRESENTI NEI DOCUMENTI MEMORIZZATI
        '******************************************************************
        Dim iccntAnni As Integer
        Dim ValoreCampoAnno As Object

        ' Each builder gathers one fragment of the dynamic PIVOT SQL, with one piece appended per
        ' year in ascending order.
        Dim sb1 As StringBuilder = New StringBuilder
        Dim SbAnni1 As StringBuilder = New StringBuilder
        Dim SbAnni2 As StringBuilder = New StringBuilder
        Dim SbfnnulQta As StringBuilder = New StringBuilder

        Dim ArrayAnni As ArrayList = New ArrayList

        Dim dvAnni As New DataSet

        '**************************************************************************************************
        ' IMPOSTO STILE CELLA 
        '**************************************************************************************************
        Dim StyleCell As New DataGridViewCellStyle

        '******************************************************************
        ' AGGIORNA I VALORI NULL A ZERO NELLA QUELLA DEI TOTALI
        '******************************************************************
        AggiornaValoriNulliAnno()

        '**************************************************************************************
        '** CARICA ELENCO VALORI ORDINATI DEGLI ANNI PRESENTI NEI DOCUMENTI MEMORIZZATI
        '**  ( PER CREAZIONE DYNAMIC PIVOT )
        '**************************************************************************************
        Dim _SQLAnni As String = "SELECT TOP (100) PERCENT AnnoDocumento " & _
                                 "FROM TabDocumenti_Dettaglio " & _
                                 "GROUP BY AnnoDocumento " & _
                                 "HAVING (AnnoDocumento <> 0) " & _
                                 "ORDER BY AnnoDocumento"

        ' GROUP BY makes each year appear once, ORDER BY returns the years ascending, and HAVING
        ' drops year 0. The ascending order keeps the grid columns chronological.
        dvAnni = cl._DataSet(_SQLAnni, "Anni")

        ' This is the upper bound of the loop below, Count - 1. When no years are stored it is -1,
        ' the loop adds nothing and ArrayAnni stays empty.
        Dim _NumeroAnni As Integer = (dvAnni.Tables(0).Rows.Count - 1)

        For iRigaAnno As Integer = 0 To _NumeroAnni
            ArrayAnni.Add(dvAnni.Tables(0).Rows(iRigaAnno).Item("AnnoDocumento"))
        Next

        ' Both grids lose their columns and their data source, so a rerun does not add a second
        ' set of year columns after the old ones.
        dgArticoliAndamentoVendita.Columns.Clear()
        dgArticoliAndamentoVendita.DataSource() = Nothing

        dgAndamentoRicavo.Columns.Clear()
        dgAndamentoRicavo.DataSource() = Nothing

        '*******************************
        ' COLONNA CODICE ARTICOLO
        '*******************************
        Dim colCodArt As New DataGridViewTextBoxColumn()
        colCodArt.DataPropertyName() = "CodiceArticolo"
        colCodArt.HeaderText = "Codice Articolo"
        colCodArt.Name = "colCodArt"
        colCodArt.ReadOnly() = True
        colCodArt.Width = 150
        colCodArt.SortMode = DataGridViewColumnSortMode.NotSortable
        dgArticoliAndamentoVendita.Columns.Add(colCodArt)

        '*******************************
        ' COLONNA DESCRIZIONE ARTICOLO
        '*******************************
        Dim colDescr As New DataGridViewTextBoxColumn()
        colDescr.DataPropertyName() = "Descrizione"
        colDescr.HeaderText = "Descrizione"
        colDescr.Name = "colDescr_Andamento"
        colDescr.ReadOnly() = True
        dgArticoliAndamentoVendita.Columns.Add(colDescr)
        colDescr.Width = 350
        colDescr.SortMode = DataGridViewColumnSortMode.NotSortable

        ' cont is reset here so the loop below can count years from 1.
        cont = 0

        '**************************************
        ' CREA COLONNA VUOTA NELLA DATAGRIDVIEW 
        ' SUDDIVISORIA FRA QTA E IMPORTO
        '**************************************
        iccntAnni = ArrayAnni.Count

        Dim colVuota As New DataGridViewTextBoxColumn()
        ' An empty DataPropertyName leaves the spacer unbound, so it never shows data.
        colVuota.DataPropertyName() = ""
        colVuota.HeaderText = ""
        colVuota.Name = "colVuota"
        colVuota.ReadOnly() = True
        ' The width of 500 equals colCodArt (150) plus colDescr (350). This makes the first year
        ' column of the revenue grid start at the same horizontal position as the first year
        ' column of the quantity grid.
        colVuota.Width = 500
        colVuota.SortMode = DataGridViewColumnSortMode.NotSortable
        dgAndamentoRicavo.Columns.Add(colVuota)


        ' With zero years no year or total columns are created, and each grid keeps only its fixed
        ' columns.
        If iccntAnni <> 0 Then

            ' **************************************************************
            ' CREA LE STRINGHE ANNUALI PER L'ESECUZIONE DELLA DYNAMIC PIVOT
            ' **************************************************************
            For Each ValoreCampoAnno In ArrayAnni

                ' cont is the 1-based position of the current year. Comparing it with iccntAnni
                ' finds the last year, which gets no trailing separator in the lists below.
                cont = cont + 1

                '*********************************************************
                '** COSTRUISCE LA STRINGA       SET_COUNT_ANNO
                '*********************************************************
                '** QUESTA ISTRUZIONE:     ISNULL([2019],0)        ELIMINA IL 
                '** VALORE NULLO QUANDO LA COLONNA DELLA DYNAMIC PIVOT
                '** NON HA VALORI. IN QUELL'ANNO
                '*********************************************************
                sb1.Append(", ISNULL([" & ValoreCampoAnno & "],0) AS [" & ValoreCampoAnno & "]")

                '*********************************************************************
                ' COSTRUISCE LA STRINGA  INSERT_COLS_NAMES  INIZIO INSERT INTO INSIEME
                '*********************************************************************
                If cont = iccntAnni Then
                    SbAnni1.Append(ValoreCampoAnno)
                Else
                    SbAnni1.Append(ValoreCampoAnno & ",")
                End If

                '****************************************************************************
                '** COSTRUISCE LA STRINGA  INSERT_COL_NAMES_END  FINE INSERT INTO INSIEME
                '****************************************************************************
                If cont = iccntAnni Then
                    SbAnni2.Append("[" & ValoreCampoAnno & "]")
                Else
                    SbAnni2.Append("[" & ValoreCampoAnno & "], ")
                End If

                '**********************************************************************
                '** COSTRUISCE LA STRINGA  AGG_NULL_QTA: UTILIZZATA PER AGGIORNARE 
                '** VALORI NULLI GENERATI DALLA DYNAMIC PIVOT ( AL VALORE ZERO )
                '**********************************************************************
                If cont = iccntAnni Then
                    SbfnnulQta.Append("ISNULL([" & ValoreCampoAnno & "], 0)")
                Else
                    SbfnnulQta.Append("ISNULL([" & ValoreCampoAnno & "], 0) + ")
                End If

                '**************************************************************************************************
                ' CREA COLONNA DATAGRIDVIEW - ESEGUE BINDING SU CAMPO DATAVIEW
                '**************************************************************************************************
                Dim Col As New TextAndImageColumn()

                ' The column binds to the bare year text because the PIVOT names its output
                ' columns after the years. The Name gets a "col" prefix for lookups by name.
                Col.DataPropertyName() = CStr(ValoreCampoAnno)

                StyleCell.Alignment = DataGridViewContentAlignment.MiddleRight
                ' "n2" shows two decimals with group separators in the current culture. An empty
                ' NullValue leaves null cells blank.
                StyleCell.Format = "n2"
                StyleCell.NullValue = ""

                Col.DefaultCellStyle = StyleCell.Clone()
                Col.HeaderText = CStr(ValoreCampoAnno)
                ' Names such as "col2020" are rebuilt by ConfrontaValori from the same year list
                ' to reach the cells. Changing this prefix breaks the trend arrows.
                Col.Name = CStr("col" & ValoreCampoAnno)
                Col.ReadOnly() = True
                Col.SortMode = DataGridViewColumnSortMode.NotSortable
                Col.Width = 100
                dgArticoliAndamentoVendita.Columns.Add(Col)

                ' The column is looked up again by the name just assigned so that its header text
                ' aligns right, like its cells.
                dgArticoliAndamentoVendita.Columns("col" & ValoreCampoAnno).HeaderCell.Style().Alignment() = DataGridViewContentAlignment.MiddleRight

                '**************************************************************************************************
                ' CREA COLONNA DATAGRIDVIEW - ESEGUE BINDING SU CAMPO DATAVIEW   TOTALI
                '**************************************************************************************************
                Dim Col1 As New TextAndImageColumn()

                ' The revenue year column binds to the same year name, but in the result of the
                ' revenue pivot.
                Col1.DataPropertyName() = CStr(ValoreCampoAnno)

                StyleCell.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The format string comes from RicavaFormattazioneNumeri, fed with the
                ' quantity-decimals parameter and the configured currency type.
                StyleCell.Format = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(ModSQL_TabParametri.SQL_intNumDecQta(), Mod_CreaFileConfig._TipoValuta())
                StyleCell.NullValue = ""

                Col1.DefaultCellStyle = StyleCell.Clone()
                Col1.HeaderText = CStr(ValoreCampoAnno)
                ' The "colRicavo" prefix keeps these names apart from the "col" names of the
                ' quantity grid.
                Col1.Name = CStr("colRicavo" & ValoreCampoAnno)
                Col1.ReadOnly() = True
                Col1.SortMode = DataGridViewColumnSortMode.NotSortable
                Col1.Width = 100
                dgAndamentoRicavo.Columns.Add(Col1)

                dgAndamentoRicavo.Columns("colRicavo" & ValoreCampoAnno).HeaderCell.Style().Alignment() = DataGridViewContentAlignment.MiddleRight

            Next

            '*******************************************
            ' ISERISCE COLONNA DI TOTALE: TOT VENDUTO
            '*******************************************
            Dim colTotVenduto As New DataGridViewTextBoxColumn()
            ' This binds to the TotVenduto alias of the pivot query, the sum of all year columns
            ' in a row.
            colTotVenduto.DataPropertyName() = "TotVenduto"

            StyleCell.Alignment = DataGridViewContentAlignment.MiddleRight
            StyleCell.Format = "n2"
            StyleCell.NullValue = ""
            ' The total column has a bold italic font so the totals stand out from the per-year
            ' figures.
            StyleCell.Font = New Font("Segoe UI Semibold", CType(8.25, Single), FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point, CType(0, Byte))

            colTotVenduto.DefaultCellStyle = StyleCell.Clone()
            colTotVenduto.HeaderText = "Tot. Qtà Venduta"

            colTotVenduto.Name = "colTotVenduto"
            colTotVenduto.ReadOnly() = True

            colTotVenduto.Width = 130
            colTotVenduto.SortMode = DataGridViewColumnSortMode.NotSortable

            dgArticoliAndamentoVendita.Columns.Add(colTotVenduto)

            dgArticoliAndamentoVendita.Columns("colTotVenduto").HeaderCell.Style().Alignment() = DataGridViewContentAlignment.MiddleRight

            '********************************************
            ' ISERISCE COLONNA DI TOTALE: TOT RICAVO
            '********************************************
            Dim colTotRicavo As New DataGridViewTextBoxColumn()
            ' This binds to the TotImponibileRicavo alias of the revenue pivot, the grand total
            ' across all years.
            colTotRicavo.DataPropertyName() = "TotImponibileRicavo"

            StyleCell.Alignment = DataGridViewContentAlignment.MiddleRight
            StyleCell.Format = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(ModSQL_TabParametri.SQL_intNumDecQta(), Mod_CreaFileConfig._TipoValuta())
            StyleCell.NullValue = ""
            StyleCell.Font = New Font("Segoe UI Semibold", CType(8.25, Single), FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point, CType(0, Byte))

            colTotRicavo.DefaultCellStyle = StyleCell
            colTotRicavo.HeaderText = "Tot. Ricavo"

            colTotRicavo.Name = "colTotRicavo"
            colTotRicavo.ReadOnly() = True

            colTotRicavo.Width = 130
            colTotRicavo.SortMode = DataGridViewColumnSortMode.NotSortable

            dgAndamentoRicavo.Columns.Add(colTotRicavo)

            dgAndamentoRicavo.Columns("colTotRicavo").HeaderCell.Style().Alignment() = DataGridViewContentAlignment.MiddleRight

        End If

    End Sub

    ''' <summary>
    ''' Recreates the grid columns for the current grouping option and reads the years again. It
    ''' builds a quantity PIVOT query and a revenue PIVOT query from the year fragments and binds
    ''' their results. It then stores the year list in _NewArrayTrend, calls AvviaThread and passes
    ''' the list to ConfrontaValoriRicavo. When no years exist, it leaves before any query runs.
    ''' </summary>
    Public Sub AndamentoPerAnnoVenditaArticoli()

        '******************************************************************
        ' CREA LE DATAVIEW PER MEMORIZZARE I VALORI PIVOT PER LA GRIGLIA
        '******************************************************************
        Dim iccntAnni As Integer
        Dim ValoreCampoAnno As Object

        Dim sbWhere1 As StringBuilder = New StringBuilder
        Dim sb1 As StringBuilder = New StringBuilder
        Dim SbAnni1 As StringBuilder = New StringBuilder
        Dim SbAnni2 As StringBuilder = New StringBuilder
        Dim SbfnnulQta As StringBuilder = New StringBuilder

        Dim ArrayAnni As ArrayList = New ArrayList

        Dim dvAnni As New DataSet

        '**************************************************************************************************
        ' IMPOSTO STILE CELLA 
        '**************************************************************************************************
        Dim StyleCell As New DataGridViewCellStyle

        '********************************************************************************
        ' CARICA VALORI ORDINATI DEGLI ANNI PRESENTI NEI DOCUMENTI MEMORIZZATI
        '********************************************************************************
        Dim _SQLAnni As String = "SELECT TOP (100) PERCENT AnnoDocumento " & _
                                 "FROM TabDocumenti_Dettaglio " & _
                                 "GROUP BY AnnoDocumento " & _
                                 "HAVING (AnnoDocumento <> 0) " & _
                                 "ORDER BY AnnoDocumento"

        ' The years are read again on every call, so years added since the grids were first laid
        ' out get their own columns.
        dvAnni = cl._DataSet(_SQLAnni, "Anni")

        Dim _NumeroAnni As Integer = (dvAnni.Tables(0).Rows.Count - 1)

        For iRigaAnno As Integer = 0 To _NumeroAnni
            ArrayAnni.Add(dvAnni.Tables(0).Rows(iRigaAnno).Item("AnnoDocumento"))
        Next
        '************************************

        Dim Ordina As String

        '**INIZIO NUOVO
        Dim cont As Integer

        ' Only the columns are cleared here. The DataSource is replaced further down, once the new
        ' columns exist.
        dgArticoliAndamentoVendita.Columns.Clear()

        dgAndamentoRicavo.Columns.Clear()

        ' The grouping option decides the fixed leading columns. If neither option is checked, no
        ' fixed column is added, and the query step later builds no quantity query either.
        If opzRaggruppaPerArticolo.Checked = True Then

            '*******************************
            ' COLONNA CODICE ARTICOLO
            '*******************************
            Dim colCodArt As New DataGridViewTextBoxColumn()
            colCodArt.DataPropertyName() = "CodiceArticolo"
            colCodArt.HeaderText() = "Codice Articolo"
            colCodArt.Name() = "colCodArt"
            colCodArt.ReadOnly() = True
            colCodArt.Width() = 150
            colCodArt.SortMode = DataGridViewColumnSortMode.NotSortable
            dgArticoliAndamentoVendita.Columns.Add(colCodArt)

            '*******************************
            ' COLONNA DESCRIZIONE ARTICOLO
            '*******************************
            Dim colDescr As New DataGridViewTextBoxColumn()
            colDescr.DataPropertyName() = "Descrizione"
            colDescr.HeaderText() = "Descrizione"
            colDescr.Name() = "colDescr_Andamento"
            colDescr.ReadOnly() = True
            colDescr.Width() = 350
            colDescr.SortMode = DataGridViewColumnSortMode.NotSortable
            dgArticoliAndamentoVendita.Columns.Add(colDescr)

        ElseIf opzRaggruppaPerCategoria.Checked = True Then

            '*******************************
            ' COLONNA CATEGORIA
            '*******************************
            Dim colCatDescr As New DataGridViewTextBoxColumn()
            ' This binds to the Categoria alias of the CASE expression, so blank categories show
            ' the placeholder label.
            colCatDescr.DataPropertyName() = "Categoria"
            colCatDescr.HeaderText() = "Categoria"
            colCatDescr.Name() = "colCategoria_Andamento"
            colCatDescr.ReadOnly() = True
            colCatDescr.Width() = 350
            colCatDescr.SortMode = DataGridViewColumnSortMode.NotSortable
            dgArticoliAndamentoVendita.Columns.Add(colCatDescr)

        End If
        '*******************************

        '**************************************
        ' CREA COLONNA VUOTA NELLA DATAGRIDVIEW 
        ' SUDDIVISORIA FRA QTA E IMPORTO
        '**************************************
        Dim colVuota As New DataGridViewTextBoxColumn()
        colVuota.DataPropertyName() = ""
        colVuota.HeaderText() = ""
        colVuota.Name() = "colVuota"
        colVuota.ReadOnly() = True

        ' The spacer width follows the fixed columns of the quantity grid: 150 + 350 = 500 for
        ' code plus description, or 350 for the single Categoria column.
        If opzRaggruppaPerArticolo.Checked Then
            colVuota.Width() = 500
        Else
            colVuota.Width() = 350
        End If

        colVuota.SortMode = DataGridViewColumnSortMode.NotSortable
        dgAndamentoRicavo.Columns.Add(colVuota)
        '**FINE NUOVO

        iccntAnni = ArrayAnni.Count

        cont = 0

        ' The Else branch leaves the method before any query runs. With no years the grids keep
        ' only their headers and neither trend step is reached.
        If iccntAnni <> 0 Then

            ' **************************************************************
            ' CREA LE STRINGHE ANNUALI PER L'ESECUZIONE DELLA DYNAMIC PIVOT
            ' **************************************************************
            For Each ValoreCampoAnno In ArrayAnni

                ' cont is the 1-based position of the current year and is compared with iccntAnni
                ' to spot the last year.
                cont = cont + 1

                '*********************************************************
                '** COSTRUISCE LA STRINGA       SET_COUNT_ANNO
                '*********************************************************
                '** QUESTA ISTRUZIONE:     ISNULL([2019],0)        ELIMINA IL 
                '** VALORE NULLO QUANDO LA COLONNA DELLA DYNAMIC PIVOT
                '** NON HA VALORI. IN QUELL'ANNO
                '*********************************************************
                sb1.Append(", ISNULL([" & ValoreCampoAnno & "],0) AS [" & ValoreCampoAnno & "]")

                '*********************************************************************
                ' COSTRUISCE LA STRINGA  INSERT_COLS_NAMES  INIZIO INSERT INTO INSIEME
                '*********************************************************************
                If cont = iccntAnni Then
                    ' For the years 2019, 2020 and 2021, SbAnni1 ends as "2019,2020,2021". It is
                    ' used unbracketed in the AnnoDocumento IN (...) filter of each inner query.
                    SbAnni1.Append(ValoreCampoAnno)
                Else
                    SbAnni1.Append(ValoreCampoAnno & ",")
                End If

                '****************************************************************************
                '** COSTRUISCE LA STRINGA  INSERT_COL_NAMES_END  FINE INSERT INTO INSIEME
                '****************************************************************************
                If cont = iccntAnni Then
                    ' The same years give "[2019], [2020], [2021]". The brackets are needed
                    ' because the PIVOT IN list names output columns, and these names start with a
                    ' digit.
                    SbAnni2.Append("[" & ValoreCampoAnno & "]")
                Else
                    SbAnni2.Append("[" & ValoreCampoAnno & "], ")
                End If

                '**********************************************************************
                '** COSTRUISCE LA STRINGA  AGG_NULL_QTA: UTILIZZATA PER AGGIORNARE 
                '** VALORI NULLI GENERATI DALLA DYNAMIC PIVOT ( AL VALORE ZERO )
                '**********************************************************************
                If cont = iccntAnni Then
                    ' The same years give "ISNULL([2019], 0) + ISNULL([2020], 0) + ISNULL([2021],
                    ' 0)". It adds a row's year columns into its total, and a missing year counts
                    ' as 0 instead of turning the sum NULL.
                    SbfnnulQta.Append("ISNULL([" & ValoreCampoAnno & "], 0)")
                Else
                    SbfnnulQta.Append("ISNULL([" & ValoreCampoAnno & "], 0) + ")
                End If

                '**************************************************************************************************
                ' CREA COLONNA DATAGRIDVIEW - ESEGUE BINDING SU CAMPO DATAVIEW
                '**************************************************************************************************
                Dim Col As New TextAndImageColumn()

                ' The bare year text matches the column name produced by the PIVOT.
                Col.DataPropertyName() = CStr(ValoreCampoAnno)

                StyleCell.Alignment = DataGridViewContentAlignment.MiddleRight
                StyleCell.Format = "n2"
                StyleCell.NullValue = ""

                Col.DefaultCellStyle = StyleCell.Clone()
                Col.HeaderText = CStr(ValoreCampoAnno)
                ' The "col" & year names must match what ConfrontaValori builds from the same
                ' ArrayAnni.
                Col.Name = CStr("col" & ValoreCampoAnno)
                Col.ReadOnly() = True
                Col.Width() = 100
                Col.SortMode = DataGridViewColumnSortMode.NotSortable
                dgArticoliAndamentoVendita.Columns.Add(Col)

                dgArticoliAndamentoVendita.Columns("col" & ValoreCampoAnno).HeaderCell.Style().Alignment() = DataGridViewContentAlignment.MiddleRight

                '**************************************************************************************************
                ' CREA COLONNA DATAGRIDVIEW - ESEGUE BINDING SU CAMPO DATAVIEW   TOTALI
                '**************************************************************************************************
                Dim Col1 As New TextAndImageColumn()

                ' The revenue year column binds to the matching year column of the revenue pivot.
                Col1.DataPropertyName() = CStr(ValoreCampoAnno)

                StyleCell.Alignment = DataGridViewContentAlignment.MiddleRight
                StyleCell.Format = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(ModSQL_TabParametri.SQL_intNumDecQta(), Mod_CreaFileConfig._TipoValuta())
                StyleCell.NullValue = ""

                Col1.DefaultCellStyle = StyleCell.Clone()
                Col1.HeaderText = CStr(ValoreCampoAnno)
                ' The "colRicavo" prefix keeps these names apart from the "col" year names of the
                ' quantity grid.
                Col1.Name = CStr("colRicavo" & ValoreCampoAnno)
                Col1.ReadOnly() = True
                Col1.SortMode = DataGridViewColumnSortMode.NotSortable
                Col1.Width = 100
                dgAndamentoRicavo.Columns.Add(Col1)

                dgAndamentoRicavo.Columns("colRicavo" & ValoreCampoAnno).HeaderCell.Style().Alignment() = DataGridViewContentAlignment.MiddleRight

            Next

            '*******************************************
            ' ISERISCE COLONNA DI TOTALE: TOT VENDUTO
            '*******************************************
            Dim StyleCellTotVenduto As New DataGridViewCellStyle
            ' TotVenduto gets its own style object at 9 points bold italic, set apart from the
            ' year columns.
            Dim colTotVenduto As New DataGridViewTextBoxColumn()
            colTotVenduto.DataPropertyName() = "TotVenduto"

            StyleCellTotVenduto.Alignment = DataGridViewContentAlignment.MiddleRight
            StyleCellTotVenduto.Format = "n2"
            StyleCellTotVenduto.NullValue = ""
            StyleCellTotVenduto.Font = New Font("Segoe UI Semibold", 9.0!, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point, CType(0, Byte))


            colTotVenduto.DefaultCellStyle = StyleCellTotVenduto
            colTotVenduto.HeaderText = "Tot. Qtà Venduta"
            colTotVenduto.Name() = "colTotVenduto"
            colTotVenduto.ReadOnly() = True

            colTotVenduto.Width = 130

            colTotVenduto.SortMode = DataGridViewColumnSortMode.NotSortable

            dgArticoliAndamentoVendita.Columns.Add(colTotVenduto)

            dgArticoliAndamentoVendita.Columns("colTotVenduto").HeaderCell.Style().Alignment() = DataGridViewContentAlignment.MiddleRight

            '********************************************
            ' ISERISCE COLONNA DI TOTALE: TOT RICAVO
            '********************************************
            Dim colTotRicavo As New DataGridViewTextBoxColumn()
            ' This binds to the TotImponibileRicavo alias of the revenue pivot.
            colTotRicavo.DataPropertyName() = "TotImponibileRicavo"

            StyleCell.Alignment = DataGridViewContentAlignment.MiddleRight
            StyleCell.Format = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(ModSQL_TabParametri.SQL_intNumDecQta(), Mod_CreaFileConfig._TipoValuta())
            StyleCell.NullValue = ""
            StyleCell.Font = New Font("Segoe UI Semibold", CType(8.25, Single), FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point, CType(0, Byte))


            colTotRicavo.DefaultCellStyle = StyleCell
            colTotRicavo.HeaderText = "Tot. Ricavo"

            colTotRicavo.Name() = "colTotRicavo"
            colTotRicavo.ReadOnly() = True

            colTotRicavo.Width = 130
            colTotRicavo.SortMode = DataGridViewColumnSortMode.NotSortable

            dgAndamentoRicavo.Columns.Add(colTotRicavo)

            dgAndamentoRicavo.Columns("colTotRicavo").HeaderCell.Style().Alignment() = DataGridViewContentAlignment.MiddleRight


            ' NomeFam receives the quantity PIVOT query chosen by the grouping option below.
            Dim NomeFam As String

            ' Filters are collected only in article mode, and the same sbWhere1 then goes into
            ' both the quantity and the revenue query.
            If opzRaggruppaPerArticolo.Checked = True Then

                ' Text made only of spaces adds no filter. The clause starts with AND and is
                ' appended after the fixed WHERE conditions. When both boxes are filled, a row
                ' must match both the description and the code. The text passes through
                ' Mod_FunzioniSQL.Apici before it goes inside the quoted literal.
                If Trim(txtDescrizione.Text) <> String.Empty Then
                    If opzCheInizianoPer.Checked = True Then
                        '** IN WHERE VA APPESA ULTERIORE PARTE SQL (SEE NOTE)
                        sbWhere1.Append("AND (Descrizione LIKE '" & Trim(Mod_FunzioniSQL.Apici(txtDescrizione.Text)) & "%')")
                    ElseIf opzCheContengono.Checked = True Then
                        '** IN WHERE VA APPESA ULTERIORE PARTE SQL (SEE NOTE)
                        sbWhere1.Append("AND (Descrizione LIKE '%" & Trim(Mod_FunzioniSQL.Apici(txtDescrizione.Text)) & "%')")
                    ElseIf opzUgualeACodArt.Checked = True Then
                        '** IN WHERE VA APPESA ULTERIORE PARTE SQL (SEE NOTE)
                        sbWhere1.Append("AND (Descrizione = '" & Trim(Mod_FunzioniSQL.Apici(txtDescrizione.Text)) & "')")
                    End If
                End If

                ' The article-code filter follows the same rules and match mode as the description
                ' filter.
                If Trim(txtCodArticolo.Text) <> String.Empty Then
                    If opzCheInizianoPer.Checked = True Then
                        '** IN WHERE VA APPESA ULTERIORE PARTE SQL (SEE NOTE)
                        sbWhere1.Append(" AND (CodiceArticolo LIKE '" & Trim(Mod_FunzioniSQL.Apici(txtCodArticolo.Text)) & "%')")
                    ElseIf opzCheContengono.Checked = True Then
                        '** IN WHERE VA APPESA ULTERIORE PARTE SQL (SEE NOTE)
                        sbWhere1.Append(" AND (CodiceArticolo LIKE '%" & Trim(Mod_FunzioniSQL.Apici(txtCodArticolo.Text)) & "%')")
                    ElseIf opzUgualeACodArt.Checked = True Then
                        '** IN WHERE VA APPESA ULTERIORE PARTE SQL (SEE NOTE)
                        sbWhere1.Append(" AND (CodiceArticolo = '" & Trim(Mod_FunzioniSQL.Apici(txtCodArticolo.Text)) & "')")
                    End If
                End If

            End If

            If opzRaggruppaPerArticolo.Checked = True Then

                ' Ordina is the text appended after ORDER BY at the end of the quantity query.
                If opzOrdinaPerDescizione.Checked = True Then
                    Ordina = "Descrizione"
                ElseIf opzOrdinaPerVenduto.Checked = True Then
                    Ordina = "TotVenduto DESC"
                End If

                ' The inner query sums Quantità per article and year for rows with IDTipoDocumento
                ' 2 or 8, a nonzero IDarticolo and a listed year. PIVOT turns each year into a
                ' column. The outer SELECT wraps each year in ISNULL and adds TotVenduto.
                ' IDarticolo stays in the derived table, so PIVOT also groups by it and keeps
                ' separate rows per IDarticolo.
                NomeFam = "SELECT CodiceArticolo, Descrizione " & sb1.ToString.Substring(0) & ", (" & SbfnnulQta.ToString.Substring(0) & ") AS TotVenduto " &
                    "FROM  (SELECT  TOP (100) PERCENT CodiceArticolo, Descrizione, SUM(Quantità) AS Quantità, IDarticolo, AnnoDocumento  FROM TabDocumenti_Dettaglio  WHERE (IDTipoDocumento IN(2,8)) AND (IDarticolo <> 0) AND (AnnoDocumento IN (" & SbAnni1.ToString.Substring(0) & ")) " & sbWhere1.ToString.Substring(0) & " GROUP BY CodiceArticolo, Descrizione, IDarticolo, AnnoDocumento) AS tmp  " &
                    " PIVOT  (SUM(Quantità)  FOR [AnnoDocumento] IN (" & SbAnni2.ToString.Substring(0) & "))  AS PivotTable  ORDER BY " & Ordina

            ElseIf opzRaggruppaPerCategoria.Checked = True Then

                ' In category mode, the description option orders by the Categoria label.
                If opzOrdinaPerDescizione.Checked = True Then
                    Ordina = "Categoria"
                ElseIf opzOrdinaPerVenduto.Checked = True Then
                    Ordina = "TotVenduto DESC"
                End If


                ' LEN(NULL) yields NULL and LEN ignores trailing spaces. So NULL, empty and
                ' all-blank categories all fall to the ELSE label inside the derived table and
                ' merge into one row, because Categoria is the only grouping column left after the PIVOT.
                NomeFam = "SELECT  Categoria " & sb1.ToString.Substring(0) & ", (" & SbfnnulQta.ToString.Substring(0) & ") AS TotVenduto " &
                    "FROM  (SELECT  TOP (100) PERCENT CASE WHEN LEN(Categoria) > 0 THEN Categoria ELSE '++ SENZA CATEGORIA ++' END AS Categoria, SUM(Quantità) AS Quantità, AnnoDocumento  FROM TabDocumenti_Dettaglio  WHERE (IDTipoDocumento IN(2,8)) AND (IDarticolo <> 0) AND (AnnoDocumento IN (" & SbAnni1.ToString.Substring(0) & ")) " & sbWhere1.ToString.Substring(0) & " GROUP BY CASE WHEN LEN(Categoria) > 0 THEN Categoria ELSE '++ SENZA CATEGORIA ++' END, AnnoDocumento) AS tmp  " &
                    " PIVOT  (SUM(Quantità)  FOR [AnnoDocumento] IN (" & SbAnni2.ToString.Substring(0) & "))  AS PivotTable  ORDER BY " & Ordina

            End If

            Dim Dyn_Pivot_Ricavo As String

            ' The derived table keeps no grouping column besides the year, so the PIVOT returns
            ' exactly one row with the revenue of each year. The leading constant 0 fills the
            ' first position and stays unbound. SbfnnulQta can be reused because it names only
            ' year columns, and here it gives the grand revenue total. Filters from sbWhere1 apply
            ' here as well.
            Dyn_Pivot_Ricavo = "SELECT 0 " & sb1.ToString.Substring(0) & ", (" & SbfnnulQta.ToString.Substring(0) & ") AS TotImponibileRicavo " &
                "FROM  (SELECT  TOP (100) PERCENT SUM(TotImponibileRicavo) AS TotImponibileRicavo, AnnoDocumento  FROM TabDocumenti_Dettaglio  WHERE (IDTipoDocumento IN(2,8)) AND (IDarticolo <> 0) AND (AnnoDocumento IN (" & SbAnni1.ToString.Substring(0) & ")) " & sbWhere1.ToString.Substring(0) & " GROUP BY AnnoDocumento) AS tmp  " &
                " PIVOT  (SUM(TotImponibileRicavo)  FOR [AnnoDocumento] IN (" & SbAnni2.ToString.Substring(0) & "))  AS PivotTable "

            Dim dtDate As DataTable = New DataTable
            ' The quantity pivot's result table comes from cl._DataTable and becomes the data
            ' source of the quantity grid.
            dtDate = cl._DataTable(NomeFam)

            ' AutoGenerateColumns is turned off before DataSource is assigned, so only the
            ' prebuilt columns appear. Each is filled by matching its DataPropertyName to a result
            ' column.
            dgArticoliAndamentoVendita.AutoGenerateColumns = False
            dgArticoliAndamentoVendita.DataSource() = dtDate

            Dim dtRicavo As DataTable = New DataTable
            ' The single revenue row is loaded the same way and bound to the revenue grid below.
            dtRicavo = cl._DataTable(Dyn_Pivot_Ricavo)

            dgAndamentoRicavo.AutoGenerateColumns = False
            dgAndamentoRicavo.DataSource() = dtRicavo

        Else
            Exit Sub

        End If

        ' The current year list goes into _NewArrayTrend before AvviaThread is called, so the
        ' field already holds the years the grids were just built for.
        _NewArrayTrend = ArrayAnni

        Call AvviaThread()
        '*******************************
        Call ConfrontaValoriRicavo(ArrayAnni)

        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.SuppressFinalize(Me)
        GC.Collect()

    End Sub

    ''' <summary>
    ''' For each pair of consecutive years, compares the two cells of every row in
    ''' dgArticoliAndamentoVendita and puts an up, down or equal icon on the later year's cell. The
    ''' first year column never gets an icon. ArrayAnni must be the ascending list used to name the
    ''' "col" &amp; year columns.
    ''' </summary>
    Public Sub ConfrontaValori(ArrayAnni As ArrayList)

        ' cnt indexes the earlier year of the pair being compared, so the later year sits at cnt +
        ' 1.
        Dim cnt As Integer = 0

        For Each pAnno In ArrayAnni

            ' For the years 2019, 2020 and 2021, the first pass compares col2019 with col2020 and
            ' the second compares col2020 with col2021. The third pass raises cnt to 3, which
            ' equals Count, and stops.
            Dim str_cel1 As String = CStr("col" & ArrayAnni(cnt))
            cnt = cnt + 1

            ' N years give N - 1 comparisons. A single year gives none, and an empty list never
            ' enters the loop.
            If (cnt = ArrayAnni.Count) Then
                Exit For
            End If

            Dim str_cel2 As String = CStr("col" & ArrayAnni(cnt))

            ' Every row of the quantity grid is checked for the current pair of year columns.
            For Each el_cel1_cel2 As DataGridViewRow In dgArticoliAndamentoVendita.Rows

                ' The cell values are compared as Object. Because the pivot wraps each year in
                ' ISNULL, a year with no sales holds 0, so 0 followed by 5 shows an up arrow.
                ' Example: col2019 = 5 and col2020 = 8 put the up icon on the 2020 cell.
                If (el_cel1_cel2.Cells(str_cel1).Value < el_cel1_cel2.Cells(str_cel2).Value) Then

                    ' The cast works because every year column of this grid is a
                    ' TextAndImageColumn.
                    Dim cellapic As TextAndImageCell = CType(el_cel1_cel2.Cells(str_cel2), TextAndImageCell)

                    cellapic.Image = My.Resources.up_20px

                ElseIf el_cel1_cel2.Cells(str_cel1).Value > el_cel1_cel2.Cells(str_cel2).Value Then

                    ' Example: col2020 = 8 and col2021 = 3 put the down icon on the 2021 cell.
                    Dim cellapic As TextAndImageCell = CType(el_cel1_cel2.Cells(str_cel2), TextAndImageCell)

                    cellapic.Image = My.Resources.down_20px

                ElseIf el_cel1_cel2.Cells(str_cel1).Value = el_cel1_cel2.Cells(str_cel2).Value Then

                    ' Equal quantities, for example 4 and 4, put the equal-sign icon on the later
                    ' year's cell.
                    Dim cellapic As TextAndImageCell = CType(el_cel1_cel2.Cells(str_cel2), TextAndImageCell)

                    cellapic.Image = My.Resources.equal_sign_20px

                End If

            Next

        Next

    End Sub

End Class
