Imports Microsoft.VisualBasic.PowerPacks
Imports System.Data.SqlClient
Imports ObveVik.Modulo_IvaPredefinita
Imports ObveVik.Mod_FunzioniSQL
Imports ObveVik.Mod_TabCodiciIva
Imports System.Windows.Forms.DataVisualization.Charting
Imports ObveVik.ModuloFunzioniVarie2
Imports ObveVik.ModSQL_TabParametri

Partial Public Class VBTouch_Screen
    Inherits Form

#Region "Funzioni e Subs"

    ''' <summary>
    ''' For each row of the first table in DSDettagli, the method reads the source line's values and
    ''' appends one row to dgDettagli with those values. DBNull becomes 0, an empty string or
    ''' Nothing wherever the code checks for it. CalcoliInDettagli then recomputes the new row, and
    ''' after the last row RicalcolaSaldoPagamenti updates the payment balance once. Every row is
    ''' tagged with the included document's ID and type so that EliminaDocIncluso can later find and
    ''' remove exactly these lines.
    ''' </summary>
    Sub SQL_InsDettagliDocIncluso(DSDettagli As DataSet, intIDDocIncluso As Integer, intIDTipoDocIncluso As Integer, strDescrizioneDocIncluso As String)

        ' nRow indexes the source table, while intnRow further down is the grid position of the
        ' row being added. The two differ whenever dgDettagli already held lines.
        Dim nRow As Integer = 0
        Dim new_Value As Object
        Dim new_Value1 As Object

        Dim decTotImponibile As Decimal
        Dim decTotImposta As Decimal
        Dim decTotale As Decimal
        Dim sinPrezzoVendutoOnline As Single
        Dim bitCalcRitAcconto As Boolean
        Dim bitScaricaMagDocIncluso As Boolean
        Dim intIDCategorie As Integer
        Dim intIDTipoConto As Integer
        Dim intIDTipologiaArt As Integer
        Dim intAliquotaIVA_include As Boolean
        Dim strSerialeLotto As String
        Dim strDataProdLotto As String
        Dim strDataScadLotto As String
        Dim strRigaDato As String
        Dim strEvaso As String
        Dim strCodArt As String
        Dim strCategoria As String
        Dim dataDataScadLotto As DataRow
        Dim dataDataProdLotto As DataRow
        Dim NumColli As Integer
        Dim singQta As Single
        Dim intIDListino As Integer
        Dim decPrezzoUnit As Decimal
        Dim singSconto1 As Single
        Dim singSconto2 As Single
        Dim singSconto3 As Single
        Dim singAliquotaIva As Single
        Dim strDescrizioneArticolo As String
        Dim strUnitàMisura As String
        Dim intIDCodiceIva As Integer
        Dim decImponibileCalcolatoInDettagli As Decimal
        Dim decImpostaCalcolatoInDettagli As Decimal
        Dim decImportoRR As Decimal
        Dim bitRitAcconto As Boolean
        Dim intIDMagazz As Integer
        Dim singPrezzoAcquisto As Single
        Dim singPercProvv As Single
        Dim strCodAliquotaRitAcconto As String
        Dim decImporto As Decimal
        Dim intIDCentroDiCosto As Integer
        Dim intIDListinoDiProvenienza As Integer
        Dim singPercRic As Single
        Dim dblTotImponibileRicavo As Decimal
        Dim intnRow As Integer
        Dim intReparto As Integer
        Dim IDRIga As Integer
        Dim IDDocDaInserire As Integer

        For nRow = 0 To DSDettagli.Tables(0).Rows.Count - 1

            ' NumColli is declared outside the loop and is assigned only when the column is not
            ' DBNull. A null therefore keeps the value from the previous source row, or 0 on the
            ' first row.
            If DSDettagli.Tables(0).Rows(nRow)("NumColli") Is DBNull.Value Then
            Else
                NumColli = DSDettagli.Tables(0).Rows(nRow)("NumColli")
            End If

            IDRIga = DSDettagli.Tables(0).Rows(nRow)("IDRiga")

            ' intIDTipoDocIncluso is the same for the whole call. For types other than those
            ' tested here, 6 and 5, IDDocDaInserire stays 0 on every row. The Scarica flag is read
            ' only for types 1, 8, 14 and 16, so for all other types bitScaricaMagDocIncluso stays
            ' False.
            If intIDTipoDocIncluso = 1 Or intIDTipoDocIncluso = 8 Or intIDTipoDocIncluso = 14 Or intIDTipoDocIncluso = 16 Then
                IDDocDaInserire = DSDettagli.Tables(0).Rows(nRow)("IDDocumento")
                bitScaricaMagDocIncluso = CBool(DSDettagli.Tables(0).Rows(nRow)("Scarica"))

            ElseIf intIDTipoDocIncluso = 6 Then
                IDDocDaInserire = DSDettagli.Tables(0).Rows(nRow)("IDDocumento")
            ElseIf intIDTipoDocIncluso = 5 Then
                IDDocDaInserire = DSDettagli.Tables(0).Rows(nRow)("IDDocumento")
            End If

            strCodArt = DSDettagli.Tables(0).Rows(nRow)("CodiceArticolo")

            If DSDettagli.Tables(0).Rows(nRow)("Categoria") Is DBNull.Value Then
                strCategoria = ""
            Else
                strCategoria = DSDettagli.Tables(0).Rows(nRow)("Categoria")
            End If

            strDescrizioneArticolo = DSDettagli.Tables(0).Rows(nRow)("Descrizione")

            If DSDettagli.Tables(0).Rows(nRow)("IDarticolo") Is DBNull.Value Then
                ' intIDArticolo is not declared in this method, so it is a class-level field. Each
                ' row overwrites it, and the last row's value remains after the loop. A value of 0
                ' marks a line without an article and leads to the blank listino and warehouse
                ' cells below.
                intIDArticolo = 0
            Else
                intIDArticolo = DSDettagli.Tables(0).Rows(nRow)("IDarticolo")
            End If

            strUnitàMisura = DSDettagli.Tables(0).Rows(nRow)("UnitàMisura")
            intIDCodiceIva = DSDettagli.Tables(0).Rows(nRow)("IDCodiceIva")
            singAliquotaIva = DSDettagli.Tables(0).Rows(nRow)("AliquotaIVA")

            ' For source types 4 and 5 the residual QtaDaConsegnare is carried over instead of the
            ' full Quantità. For example, 10 pieces with 4 already delivered brings 6 into the new
            ' document.
            If intIDTipoDocIncluso = 4 Or intIDTipoDocIncluso = 5 Then
                singQta = DSDettagli.Tables(0).Rows(nRow)("QtaDaConsegnare")
            Else
                singQta = DSDettagli.Tables(0).Rows(nRow)("Quantità")
            End If

            intIDListino = DSDettagli.Tables(0).Rows(nRow)("Listino")

            decPrezzoUnit = DSDettagli.Tables(0).Rows(nRow)("PrezzoUnitario")
            singSconto1 = DSDettagli.Tables(0).Rows(nRow)("Sconto1")
            singSconto2 = DSDettagli.Tables(0).Rows(nRow)("Sconto2")
            singSconto3 = DSDettagli.Tables(0).Rows(nRow)("Sconto3")
            decTotImponibile = DSDettagli.Tables(0).Rows(nRow)("TotaleImponibile")
            decTotImposta = DSDettagli.Tables(0).Rows(nRow)("TotaleImposta")
            singPrezzoAcquisto = DSDettagli.Tables(0).Rows(nRow)("PrezzoAcquisto")
            singPercProvv = DSDettagli.Tables(0).Rows(nRow)("Provvigione")

            If DSDettagli.Tables(0).Rows(nRow)("CalcRitAcconto") Is DBNull.Value Then
                bitCalcRitAcconto = False
            Else
                bitCalcRitAcconto = DSDettagli.Tables(0).Rows(nRow)("CalcRitAcconto")
            End If

            intIDMagazz = DSDettagli.Tables(0).Rows(nRow)("IDMagazzino")

            If DSDettagli.Tables(0).Rows(nRow)("IDCategorie") Is DBNull.Value Then
                intIDCategorie = 0
            Else
                intIDCategorie = DSDettagli.Tables(0).Rows(nRow)("IDCategorie")
            End If

            If DSDettagli.Tables(0).Rows(nRow)("IDTipoConto") Is DBNull.Value Then
                intIDTipoConto = 0
            Else
                intIDTipoConto = DSDettagli.Tables(0).Rows(nRow)("IDTipoConto")
            End If

            If DSDettagli.Tables(0).Rows(nRow)("IDTipologiaArticolo") Is DBNull.Value Then
                intIDTipologiaArt = 0
            Else
                intIDTipologiaArt = DSDettagli.Tables(0).Rows(nRow)("IDTipologiaArticolo")
            End If

            If DSDettagli.Tables(0).Rows(nRow)("SerialeLotto") Is DBNull.Value Then
                strSerialeLotto = ""
            Else
                strSerialeLotto = DSDettagli.Tables(0).Rows(nRow)("SerialeLotto")
            End If

            ' Null lot dates become Nothing rather than an empty string, and that Nothing is what
            ' the date cells receive below.
            If DSDettagli.Tables(0).Rows(nRow)("Scadenza") Is DBNull.Value Then
                strDataScadLotto = Nothing
            Else
                strDataScadLotto = DSDettagli.Tables(0).Rows(nRow)("Scadenza")
            End If

            If DSDettagli.Tables(0).Rows(nRow)("DataProduzioneLotto") Is DBNull.Value Then
                strDataProdLotto = Nothing
            Else
                strDataProdLotto = DSDettagli.Tables(0).Rows(nRow)("DataProduzioneLotto")
            End If

            ' Like NumColli, intIDCentroDiCosto is assigned only when the column is non-null, so a
            ' null keeps the previous row's value.
            If DSDettagli.Tables(0).Rows(nRow)("IDCentroDicosto") Is DBNull.Value Then
            Else
                intIDCentroDiCosto = DSDettagli.Tables(0).Rows(nRow)("IDCentroDicosto")
            End If
            ' This is looked up per row from the article and the listino. The call still runs when
            ' intIDArticolo is 0.
            singPercRic = SQL_ricavaPercRic(intIDArticolo, intIDListino)

            If DSDettagli.Tables(0).Rows(nRow)("TotImponibileRicavo") Is DBNull.Value Then
                dblTotImponibileRicavo = 0
            Else
                dblTotImponibileRicavo = DSDettagli.Tables(0).Rows(nRow)("TotImponibileRicavo")
            End If

            ' The index is taken from RowCount before Rows.Add, so every cell write below targets
            ' the row being appended.
            intnRow = dgDettagli.RowCount
            dgDettagli.Rows.Add()
            dgDettagli(nCol_IDRiga, intnRow).Value = IDRIga
            dgDettagli(nCol_IDDocumento, intnRow).Value = IDDocDaInserire
            ' NumDoc joins the trimmed number, year and suffix boxes of the document being edited,
            ' not of the source document. For example, "12", "24" and "A" give "1224A".
            dgDettagli(nCol_NumDoc, intnRow).Value = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text)
            dgDettagli(nCol_CodArticolo, intnRow).Value = strCodArt
            dgDettagli(nCol_categoria, intnRow).Value = strCategoria
            dgDettagli(nCol_Descrizione, intnRow).Value = strDescrizioneArticolo
            dgDettagli(nCol_UnitàM, intnRow).Value = strUnitàMisura
            dgDettagli(nCol_Listino, intnRow).Value = intIDListino

            ' Lines of tipologia 99 get empty VAT and account cells. All other lines show either
            ' the VAT description or a prompt, plus the account description read from
            ' Tab_TipoConto, each followed by "  (Apri...)".
            If intIDTipologiaArt <> 99 Then

                'Aliquota IVA
                If intIDCodiceIva = 0 Then
                    dgDettagli(nCol_AliquotaIVA, intnRow).Value = "Selezionare Aliquota"
                Else
                    dgDettagli(nCol_AliquotaIVA, intnRow).Value = SQL_RicavaDescrIva(intIDCodiceIva).ToString & "  (Apri...)"
                End If

                'TIPO DI CONTO
                If intIDTipoConto = 0 Then
                    dgDettagli(ncol_TipoConto, intnRow).Value = "Tipo di Conto  (Apri...)"
                Else
                    Dim strDescTipoConto As String
                    strDescTipoConto = Trim(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto ='" & intIDTipoConto & "'"))
                    dgDettagli(ncol_TipoConto, intnRow).Value = strDescTipoConto & "  (Apri...)"
                End If

            Else
                dgDettagli(nCol_AliquotaIVA, intnRow).Value = ""
                dgDettagli(ncol_TipoConto, intnRow).Value = ""

            End If

            ' The listino, warehouse and location cells are filled only for lines tied to an
            ' article. FiltraUbicazione receives the article and the warehouse read from the
            ' source row.
            If intIDArticolo <> 0 Then

                'LISTINO
                If intIDListino = 0 Then
                    dgDettagli(ncol_ModListino, intnRow).Value = "Nessun Listino"
                Else
                    dgDettagli(ncol_ModListino, intnRow).Value = RicavaNomeListino(intIDListino) & "  (Apri...)"
                End If

                'Magazzino
                If intIDMagazz = 0 Then
                    dgDettagli(nCol_Magazzino, intnRow).Value = "Magazzino  (Apri...)"
                Else
                    Dim strDescMag As String
                    strDescMag = Trim(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino ='" & intIDMagazz & "'"))
                    dgDettagli(nCol_Magazzino, intnRow).Value = strDescMag & "  (Apri...)"
                End If

                'UBICAZIONE
                Dim strUbicazione As String
                strUbicazione = FiltraUbicazione(intIDArticolo, intIDMagazz)
                dgDettagli("colUbicazioneMag", intnRow).Value = strUbicazione

            Else
                dgDettagli(ncol_ModListino, intnRow).Value = ""
                dgDettagli(nCol_Magazzino, intnRow).Value = ""
            End If

            ' The warehouse ID and TotImponibileRicavo are stored for every row, whether or not it
            ' has an article.
            dgDettagli("colIDMagazzino", intnRow).Value = intIDMagazz
            dgDettagli("TotImponibileRicavo", intnRow).Value = dblTotImponibileRicavo
            Dim intNumDecQta = SQL_intNumDecQta()
            ' The quantity is stored as text, formatted with SQL_intNumDecQta decimals under the
            ' current culture. For example, 2.5 with 2 decimals becomes "2.50" or "2,50".
            dgDettagli(nCol_Quantità, intnRow).Value = Convert.ToString(FormatNumber(singQta, intNumDecQta))
            dgDettagli(nCol_PrzUnit4dec, intnRow).Value = decPrezzoUnit
            ' The unit price fills both the 4-decimal column and the VAT-excluded column
            ' unchanged. Only the VAT-included column is derived, by CalcoloIVA from the price and
            ' the VAT code.
            dgDettagli(nCol_PrzIvaEscl, intnRow).Value = decPrezzoUnit
            dgDettagli(ncol_PrzIvaIncl, intnRow).Value = CalcoloIVA(decPrezzoUnit, intIDCodiceIva)
            dgDettagli(nCol_Sconto1, intnRow).Value = singSconto1
            dgDettagli(nCol_Sconto2, intnRow).Value = singSconto2
            dgDettagli(nCol_Sconto3, intnRow).Value = singSconto3
            dgDettagli(nCol_TotImponibile, intnRow).Value = decTotImponibile
            dgDettagli(nCol_TotImposta, intnRow).Value = decTotImposta

            dgDettagli(nCol_IDarticolo, intnRow).Value = intIDArticolo
            dgDettagli(nCol_IDCodIva, intnRow).Value = intIDCodiceIva

            ' The reparto number is derived from the VAT code rather than read from the source
            ' row.
            intReparto = SQL_RicavaNumReparto(intIDCodiceIva)
            dgDettagli(ncol_NumReparto, intnRow).Value = intReparto

            ' intAnnoDocumento is a class-level field, and CollectionArtSottoScorta sets it from
            ' DataDoc. The year written here is whatever value the field last held.
            dgDettagli(nCol_Anno, intnRow).Value = intAnnoDocumento
            dgDettagli(nCol_IDCategorie, intnRow).Value = intIDCategorie
            dgDettagli(nCol_Provv, intnRow).Value = singPercProvv
            dgDettagli(nCol_percentRic, intnRow).Value = singPercRic
            dgDettagli(nCol_prezzoAcquisto, intnRow).Value = singPrezzoAcquisto
            dgDettagli(nCol_CalcRitAcconto, intnRow).Value = bitCalcRitAcconto
            dgDettagli(nCol_IDTipoConto, intnRow).Value = intIDTipoConto
            ' These two columns tag the line with the included document. EliminaDocIncluso removes
            ' grid lines by matching exactly this pair.
            dgDettagli(nCol_IDDocIncluso, intnRow).Value = intIDDocIncluso
            dgDettagli(nCol_IDTipoDocIncluso, intnRow).Value = intIDTipoDocIncluso

            ' The warehouse flag is inverted: a source line with Scarica True is added with
            ' ScaricaMagazzino False, and the reverse. For types other than 1, 8, 14 and 16 the
            ' flag stays False, so those lines always get True.
            If bitScaricaMagDocIncluso Then
                dgDettagli(nCol_ScaricaMagazzino, intnRow).Value = False
            Else
                dgDettagli(nCol_ScaricaMagazzino, intnRow).Value = True
            End If

            ' The two formatting calls run before the lot values are written just below. They take
            ' only the row index and the tipologia as input.
            FormattaCellaLottiEScadenze(intnRow, intIDTipologiaArt)
            FormattaCellaPrezziEImporti(intnRow)

            dgDettagli(ncol_SerialeLotto, intnRow).Value = strSerialeLotto
            dgDettagli(ncol_DataScadLotto, intnRow).Value = strDataScadLotto
            dgDettagli(ncol_IDTipologiaArt, intnRow).Value = intIDTipologiaArt
            dgDettagli(nCol_DataProdLotto, intnRow).Value = strDataProdLotto

            ' CalcoliInDettagli runs only after every cell of the row is written, so it sees the
            ' final quantity, prices, discounts, VAT code and lot values.
            CalcoliInDettagli(intnRow)

            intnRow += 1

        Next

        ' This runs once after all lines have been added, not once per row.
        RicalcolaSaldoPagamenti()

    End Sub
    ''' <summary>
    ''' The function scans dgDocInclusi for a row whose column 1 (included document ID) and column 2
    ''' (its type), as laid out by FiltraDocInclusi, both match. It returns True on the first hit.
    ''' With no match or an empty grid, Esiste is never assigned, so the function returns Nothing,
    ''' which a Boolean test reads as False.
    ''' </summary>
    Function VerificaInsDocInDoc(intIDDocIncluso As Integer, intIDTipoDocIncluso As Integer)

        Dim i As Integer = 0
        Dim Esiste

        Do Until i = dgDocInclusi.RowCount
            If dgDocInclusi(1, i).Value = intIDDocIncluso And dgDocInclusi(2, i).Value = intIDTipoDocIncluso Then
                Esiste = True
                Exit Do
            End If
            i = i + 1
        Loop

        Return Esiste

    End Function


    ''' <summary>
    ''' Only a click in column index 11 whose "Elimina" cell is selected removes the included
    ''' document. An empty grid exits at once, and any exception is shown in a message box.
    ''' </summary>
    Private Sub dgDocInclusi_CellClick(sender As Object, e As DataGridViewCellEventArgs)

        Try
            If dgDocInclusi.Rows.Count = 0 Then
                Exit Sub
            End If
            Dim cell As DataGridViewCell = Me.dgDocInclusi.CurrentCell
            Dim columnIndex As Integer = cell.ColumnIndex
            Dim rowIndex As Integer = cell.RowIndex

            If columnIndex = 11 Then
                If dgDocInclusi.Rows(rowIndex).Cells("Elimina").Selected = True Then
                    EliminaDocIncluso()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' EliminaDocIncluso already recalculates the totals, and CalcoloTotali runs once more here.
    ''' The cell-click path does not make this extra call.
    ''' </summary>
    Private Sub btnEscludiSelezionato_Click(sender As Object, e As EventArgs)
        EliminaDocIncluso()
        CalcoloTotali()

    End Sub
    ''' <summary>
    ''' The method removes the included document on the current row of dgDocInclusi, together with
    ''' every dgDettagli line tagged with its ID and type, then refreshes totals and instalments.
    ''' The ID and type must be read before RemoveAt, because the row is gone afterwards.
    ''' </summary>
    Sub EliminaDocIncluso()

        If dgDocInclusi.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim cell As DataGridViewCell = Me.dgDocInclusi.CurrentCell
        Dim columnIndex As Integer = cell.ColumnIndex
        Dim rowIndex As Integer = cell.RowIndex

        Dim intnRowDett As Integer
        Dim intcolIDDocIncluso As Integer
        Dim inRowSelezionato As Integer
        Dim intnRow As Integer
        Dim intIDDocIncluso As Integer
        Dim intIDTipoDocIncluso As Integer

        ' Lines are removed through the selection, so multi-row, full-row selection has to be
        ' switched on before matching rows are marked.
        dgDettagli.MultiSelect = True
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        intIDDocIncluso = dgDocInclusi(1, rowIndex).Value
        intIDTipoDocIncluso = dgDocInclusi(2, rowIndex).Value

        dgDocInclusi.Rows.RemoveAt(rowIndex)

        ' The loop walks every detail line and compares the pair that SQL_InsDettagliDocIncluso
        ' stored in nCol_IDDocIncluso and nCol_IDTipoDocIncluso. Lines whose pair differs are
        ' deselected, so they survive the removal below.
        Do While intnRowDett < dgDettagli.RowCount

            intcolIDDocIncluso = dgDettagli(nCol_IDDocIncluso, intnRowDett).Value
            Dim intColIDTipoDocIncluso As Integer = dgDettagli(nCol_IDTipoDocIncluso, intnRowDett).Value

            If intcolIDDocIncluso = intIDDocIncluso And intColIDTipoDocIncluso = intIDTipoDocIncluso Then
                inRowSelezionato = dgDettagli(nCol_IDRiga, intnRowDett).RowIndex
                dgDettagli.Rows(inRowSelezionato).Selected = True
            Else
                inRowSelezionato = dgDettagli(nCol_IDRiga, intnRowDett).RowIndex
                dgDettagli.Rows(inRowSelezionato).Selected = False
            End If

            intnRowDett = intnRowDett + 1
        Loop

        For Each dRow As DataGridViewRow In dgDettagli.SelectedRows
            intnRow = dRow.Index
            dgDettagli.Rows.RemoveAt(intnRow)
        Next dRow

        ' Once the lines are gone, the selection mode goes back to row-header selection.
        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect

        ' When no lines are left, the instalment grid is emptied too, so the branch below takes
        ' the path without instalments.
        If dgDettagli.RowCount = 0 Then
            dgRatePagamenti.Rows.Clear()
        End If


        If dgRatePagamenti.RowCount = 0 Then
            CalcoloTotali()
            RicalcolaSaldoPagamenti()
        Else
            ' When instalments remain, Registra decides what happens next. If it is set,
            ' InserisciRateInCollection rebuilds the instalments; otherwise only the payment
            ' balance is recalculated.
            CalcoloTotali()

            If Registra Then
                InserisciRateInCollection()
            Else
                RicalcolaSaldoPagamenti()
            End If

        End If

    End Sub

    ''' <summary>
    ''' The method rebuilds dgDocInclusi from DSTabDocGenerati for the given document and type.
    ''' Column layout: 0 selection flag (always 0), 1 included document ID, 2 its type, 3 company
    ''' name, 4 description, 5 numbering, 6 date, 7 anagrafica ID, 8 and 9 the host document ID and
    ''' type, 10 net to pay. VerificaInsDocInDoc, EliminaDocIncluso and ScriviRifDocIncluso read
    ''' columns 1 and 2 by index.
    ''' </summary>
    Sub FiltraDocInclusi(intIDDoc As Integer, intTipoDoc As Integer)
        ' Clearing first means a repeated call replaces the list instead of appending duplicates.
        dgDocInclusi.Rows.Clear()


        Dim ds As DataSet = DSTabDocGenerati(intIDDoc, intTipoDoc)
        For nRow = 0 To ds.Tables(0).Rows.Count - 1
            Dim Selezionato As Integer = 0
            Dim intIDDocIncluso As Integer
            Dim intTipoDocIncluso As Integer
            Dim strRagSociale As String
            Dim strDescrizioneDocIncluso As String
            Dim strNumerazione As String
            Dim StrDataDocumento As String
            Dim intIDAnagrafica As Integer
            Dim decNetto As Decimal

            strDescrizioneDocIncluso = ds.Tables(0).Rows(nRow)("DescrizioneDoc")
            strNumerazione = ds.Tables(0).Rows(nRow)("Numerazione")
            StrDataDocumento = ds.Tables(0).Rows(nRow)("DataDocumento")

            intIDDocIncluso = ds.Tables(0).Rows(nRow)("IDDocIncluso")
            intTipoDocIncluso = ds.Tables(0).Rows(nRow)("IDTipoDocIncluso")
            strRagSociale = ds.Tables(0).Rows(nRow)("RagSociale_Nominativo")
            intIDAnagrafica = ds.Tables(0).Rows(nRow)("IDAnagrafica")

            decNetto = ds.Tables(0).Rows(nRow)("NettoAPagare")

            Dim IntNRow As Integer = 0
            IntNRow = dgDocInclusi.RowCount

            dgDocInclusi.Rows.Add()
            dgDocInclusi(0, IntNRow).Value = Selezionato
            dgDocInclusi(1, IntNRow).Value = intIDDocIncluso
            dgDocInclusi(2, IntNRow).Value = intTipoDocIncluso
            dgDocInclusi(3, IntNRow).Value = strRagSociale
            dgDocInclusi(4, IntNRow).Value = strDescrizioneDocIncluso
            dgDocInclusi(5, IntNRow).Value = strNumerazione
            dgDocInclusi(6, IntNRow).Value = StrDataDocumento
            dgDocInclusi(7, IntNRow).Value = intIDAnagrafica
            dgDocInclusi(8, IntNRow).Value = intIDDoc
            dgDocInclusi(9, IntNRow).Value = intTipoDoc

            dgDocInclusi(10, IntNRow).Value = decNetto

            IntNRow = IntNRow + 1

        Next

    End Sub


    ''' <summary>
    ''' The method applies the effects of the saved document to the documents it includes. It reads
    ''' lines from TabDocumenti_Dettaglio, so the document's details must already be written to the
    ''' database. Pass one adds the billed quantities to the source lines. Pass two updates each
    ''' included document's state and closes those with nothing left to deliver. The order matters,
    ''' because the closing check relies on the QtaDaConsegnare values that pass one has just
    ''' updated.
    ''' </summary>
    Sub ScriviRifDocIncluso(intIDDoc As Integer, intIDTipoDoc As Integer)

        Dim intIDDocDoc As Integer = intIDDoc
        Dim intTipoDoc As Integer = intIDTipoDoc
        Dim intIDDocIncluso As Integer
        Dim intIDTipoDocIncluso As Integer
        Dim strStatoEmissFattura As String
        Dim nRow As Integer = 0

        If dgDocInclusi.RowCount = 0 Then
            Exit Sub
        End If

        'AGGIORNA LA QTA RESIDUA SUL D.D.T. DA INSERIRE IN FATTURA
        Dim strSelect As String = " WHERE IDDocumento = '" & intIDDoc & "' AND IDArticolo <> 0 AND IDDocIncluso <> 0"
        ' Only lines with both an article and a nonzero IDDocIncluso are loaded.
        Dim ds As DataSet = SQL_DSTabDocumentoDettaglio(strSelect, Nothing)

        For nRow = 0 To ds.Tables(0).Rows.Count - 1
            Dim intDDocIncluso As Integer = ds.Tables(0).Rows(nRow)("IDDocIncluso")
            Dim intIDArticolo As Integer = ds.Tables(0).Rows(nRow)("IDArticolo")
            Dim singQta As Single = ds.Tables(0).Rows(nRow)("Quantità")
            intIDTipoDocIncluso = ds.Tables(0).Rows(nRow)("IDTipoDocIncluso")

            ' Only lines from types 4 and 5 update delivered quantities. For example, a line of 6
            ' pieces adds 6 to QtaConsegnata on the source line for the same article.
            If intIDTipoDocIncluso = 4 Or intIDTipoDocIncluso = 5 Then
                AggiornaDettagliQtaInDocInclusi(intDDocIncluso, intIDArticolo, singQta)
            End If

        Next


        ' nRow is reset because the For loop above left it at the detail table's row count.
        nRow = 0
        Do Until nRow = dgDocInclusi.RowCount
            intIDDocIncluso = dgDocInclusi(1, nRow).Value
            intIDTipoDocIncluso = dgDocInclusi(2, nRow).Value

            ' The state text is "più Documenti" when the included document is referenced by more
            ' than one document, and strDescrizioneDocumento otherwise. It is passed on together
            ' with the host document's ID and type.
            strStatoEmissFattura = ScriviStatoDocINcluso(intIDDocIncluso, intIDTipoDocIncluso)

            SQL_ReimpostaStatoEmissioneFattura(intIDDocIncluso, intIDTipoDocIncluso, strStatoEmissFattura, intIDDocDoc, intTipoDoc)

            'SE L'ORDINE è COMPLETATO...
            If intIDTipoDocIncluso = 4 Or intIDTipoDocIncluso = 5 Then
                'SE NON CI SONO PIù ART DA EMETTERE ALLORA CONCLUDI L'ORDINE

                Dim solQtaDaCons As Single = SQL_SommaQtaDaConsegnare(intIDDocIncluso)
                ' The total from SQL_SommaQtaDaConsegnare for the included document is compared
                ' with 0, and at zero or below its Evaso flag is set to True. For example, 10
                ' ordered, 4 delivered earlier and 6 now gives 0, which closes it.
                If solQtaDaCons <= 0 Then
                    Dim Sql_s As String

                    Using SqlConnectionTS As New SqlConnection(DB_connessione.strConnServer)
                    SqlConnectionTS.Open()
                    Sql_s = "UPDATE TabDocumenti SET [Evaso] = 'True' WHERE IDDocumento = @IDDocumento"
                    Dim Sql_cmTS As New SqlCommand(Sql_s, SqlConnectionTS)
                    Sql_cmTS.Parameters.AddWithValue("@IDDocumento", intIDDocIncluso)
                    Sql_cmTS.ExecuteNonQuery()
                    SqlConnectionTS.Close()
                    End Using
                End If
            End If
            nRow = nRow + 1
        Loop

    End Sub
    ''' <summary>
    ''' The function groups the TabDocumenti_Dettaglio lines that reference the given included
    ''' document and type by host document and type. More than one group means the document has been
    ''' pulled into several documents, so "più Documenti" is returned. One or zero groups return
    ''' strDescrizioneDocumento, a class-level field. Because ScriviRifDocIncluso runs on saved
    ''' lines, the current document already counts as one group.
    ''' </summary>
    Function ScriviStatoDocINcluso(intIDDocIncluso As Integer, intIDTipoDocIncluso As Integer) As String

        Dim Sql_strDD As String
        Dim Sql_cmDD As SqlCommand
        Dim ds_TD As DataSet = New DataSet
        Dim SqlConnectionDD As SqlConnection = New SqlConnection(DB_connessione.strConnServer)

        Dim strDescrDocInclusi As String

        Dim SqlSelect As String = "SELECT IDDocumento, IDTipoDocumento, IDDocIncluso, IDTipoDocIncluso" & _
                                   " FROM  TabDocumenti_Dettaglio" & _
                                   " GROUP BY IDDocumento, IDTipoDocumento, IDDocIncluso, IDTipoDocIncluso HAVING (IDDocIncluso = @IDDocIncluso) AND (IDTipoDocIncluso = @IDTipoDocIncluso)"

        Dim Da_dd As New SqlDataAdapter(SqlSelect, SqlConnectionDD)
        Da_dd.SelectCommand.Parameters.AddWithValue("@IDDocIncluso", intIDDocIncluso)
        Da_dd.SelectCommand.Parameters.AddWithValue("@IDTipoDocIncluso", intIDTipoDocIncluso)

        Try
            SqlConnectionDD.Open()
            Da_dd.Fill(ds_TD, "TabDocumenti_Dettaglio")
        Finally
            SqlConnectionDD.Close()
            SqlConnectionDD.Dispose()
        End Try

        ' For example, lines in documents 10 and 12 that both include document 7 give two rows, so
        ' the result is "più Documenti".
        If ds_TD.Tables("TabDocumenti_Dettaglio").Rows.Count > 1 Then
            strDescrDocInclusi = "più Documenti"
        Else
            strDescrDocInclusi = strDescrizioneDocumento
        End If

        Return strDescrDocInclusi

    End Function


    ''' <summary>
    ''' The method adds the newly billed quantity to the delivered quantity of the source line and
    ''' recomputes what remains. If several lines of the source document share the article, each in
    ''' turn takes what it still has to receive and the last one takes the rest; each line is
    ''' updated by its own IDRiga.
    ''' </summary>
    Sub AggiornaDettagliQtaInDocInclusi(intIDDocIncluso As Integer, inIDArt As Integer, valQtaInFattura As Single)

        Dim singQtaConsegnata As Single
        Dim singQta As Single
        Dim strSelect As String = " WHERE IDDocumento = '" & intIDDocIncluso & "' AND IDArticolo = '" & inIDArt & "'"
        Dim ds As DataSet = SQL_DSTabDocumentoDettaglio(strSelect, "nPos, IDRiga")

        For nRow = 0 To ds.Tables(0).Rows.Count - 1
            singQtaConsegnata = ds.Tables(0).Rows(nRow)("QtaConsegnata")
            singQta = ds.Tables(0).Rows(nRow)("Quantità")

            Dim nuovaQtaConsegnata As Single
            Dim nuovaQtaDaConsegnare As Single

            ' Worked example: Quantità 10, QtaConsegnata 4 and valQtaInFattura 6 give QtaConsegnata 10
            ' and QtaDaConsegnare 0. With no matching line nothing is updated.
            nuovaQtaConsegnata = singQtaConsegnata + If(nRow = ds.Tables(0).Rows.Count - 1, valQtaInFattura, Math.Min(valQtaInFattura, Math.Max(singQta - singQtaConsegnata, 0)))
            valQtaInFattura -= nuovaQtaConsegnata - singQtaConsegnata
            nuovaQtaDaConsegnare = singQta - nuovaQtaConsegnata

            Dim SqlAggDocD As String = "UPDATE TabDocumenti_Dettaglio SET [QtaConsegnata] = @QtaConsegnata ,[QtaDaConsegnare] = @QtaDaConsegnare " & " WHERE IDRiga = @IDRiga"

            ' The Using block disposes of the connection even if ExecuteNonQuery throws.
            Using SqlConnection1 As New SqlConnection(DB_connessione.strConnServer)
                Dim command As New SqlCommand(SqlAggDocD, SqlConnection1)
                command.Parameters.AddWithValue("@QtaConsegnata", nuovaQtaConsegnata)
                command.Parameters.AddWithValue("@QtaDaConsegnare", nuovaQtaDaConsegnare)
                command.Parameters.AddWithValue("@IDRiga", ds.Tables(0).Rows(nRow)("IDRiga"))
                SqlConnection1.Open()
                command.ExecuteNonQuery()
                SqlConnection1.Close()
            End Using
        Next

    End Sub

    Private Sub btnVeicolo_Click_1(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' When bitEliminaArtSottoscortaDalDoc is True, the method removes from dgDettagli the lines
    ''' whose Col_nPos value is in the collection, then refreshes instalments and totals. When the
    ''' flag is False it does nothing. Any exception is caught and its message is shown.
    ''' </summary>
    Sub ConfermaCreazioneOrdine(bitEliminaArtSottoscortaDalDoc As Boolean, collectionArtInSottoscortaSelezionati As Collection)

        Dim nRow As Integer
        Dim i As Integer

        Try
            If bitEliminaArtSottoscortaDalDoc Then

                nRow = dgDettagli.RowCount

                ' For each position, the inner loop advances only when the current row is kept,
                ' because RemoveAt shifts the next row into the same index. This also removes
                ' every row that shares the position.
                For Each item In collectionArtInSottoscortaSelezionati
                    nRow = 0
                    Do Until nRow = dgDettagli.RowCount
                        i = dgDettagli("Col_nPos", nRow).Value
                        If item = i Then
                            dgDettagli.Rows.RemoveAt(nRow)
                        Else
                            nRow = nRow + 1
                        End If
                    Loop
                    nRow = 0
                Next

                ' When no lines are left, the instalments are cleared. The totals are computed
                ' in any case at the end.
                If dgDettagli.RowCount = 0 Then
                    dgRatePagamenti.Rows.Clear()
                End If


                If dgRatePagamenti.RowCount <> 0 Then
                    ' With instalments present, totals are computed, InserisciRateInCollection
                    ' runs when Registra is set, and the totals are computed again.
                    CalcoloTotali()

                    If Registra Then
                        InserisciRateInCollection()
                    End If

                End If

                CalcoloTotali()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Update_nPos_inRow runs before GeneraOrdineDaArtSottoscorta is called with True.
    ''' ConfermaCreazioneOrdine later matches lines by their Col_nPos value.
    ''' </summary>
    Private Sub btnGeneraOrdineSottoscorta_Click(sender As Object, e As EventArgs)
        Update_nPos_inRow()
        GeneraOrdineDaArtSottoscorta(True)
    End Sub

    ''' <summary>
    ''' The function returns the dgDettagli row indexes of stock lines that would end at or below
    ''' the article's minimum quantity. The collection is empty when intTipoDocumento is neither 2
    ''' nor 8, or when the grid has no lines.
    ''' </summary>
    Function CollectionArtSottoScorta() As Collection

        Dim itemToAdd As String
        Dim cArtSottoScorta As New Collection

        If intTipoDocumento <> 2 And intTipoDocumento <> 8 Then
            CollectionArtSottoScorta = cArtSottoScorta
            Exit Function
        End If

        If dgDettagli.RowCount = 0 Then
            CollectionArtSottoScorta = cArtSottoScorta
            Exit Function
        End If

        cArtSottoScorta.Clear()
        Dim nRowDett As Integer
        Dim singGiacenzaArticolo As Decimal
        Dim singQtaMinima As Decimal
        Dim intIDArticoloFinale As Integer
        Dim intIDMagazzDett As Integer
        Dim intIDArticolo As Integer
        Dim intIDTipologiaArt As Integer
        Dim decDaImpegnareOrdinare As Decimal
        Dim bitScaricaMagazzino As Boolean
        Dim decQtaLotto As Decimal

        ' As a side effect this sets the class-level intAnnoDocumento from DataDoc. Text that
        ' cannot convert to a Date throws here.
        Dim dtDataDoc As Date = DataDoc.Text
        intAnnoDocumento = dtDataDoc.Year

        Do Until nRowDett = dgDettagli.RowCount
            intIDArticolo = dgDettagli("IDarticolo", nRowDett).Value
            intIDTipologiaArt = dgDettagli("IDTipologiaArt", nRowDett).Value
            bitScaricaMagazzino = dgDettagli(nCol_ScaricaMagazzino, nRowDett).Value

            ' Only lines that have an article, a tipologia other than 99 or 5, and warehouse
            ' unloading enabled are checked.
            If intIDArticolo <> 0 And intIDTipologiaArt <> 99 And intIDTipologiaArt <> 5 And bitScaricaMagazzino Then

                intIDMagazzDett = dgDettagli("colIDMagazzino", nRowDett).Value
                ' When the quantity cell holds the formatted text written by
                ' SQL_InsDettagliDocIncluso, it is converted back to Decimal here under the
                ' current culture.
                decQtaLotto = dgDettagli(nCol_Quantità, nRowDett).Value
                singGiacenzaArticolo = SQL_RicavaGiacenzaArticolo(intIDArticolo, intIDMagazzDett)
                singQtaMinima = cl._sqlScalar_dbl("SELECT QtàMinima FROM ARTICOLI WHERE IDArticolo ='" & intIDArticolo & "'")
                decDaImpegnareOrdinare = SQL_RicavaQtàimpegnata_ordinata(intIDArticolo, intIDMagazzDett, 4)

                ' A minimum of 0 disables the check. Otherwise the line is flagged when stock plus
                ' the quantity from SQL_RicavaQtàimpegnata_ordinata minus this line's quantity is
                ' at or below the minimum. For example, stock 10, 2 from that call, quantity 5 and
                ' minimum 8 give 7, so the row is flagged.
                If singQtaMinima <> 0 Then
                    If singGiacenzaArticolo + decDaImpegnareOrdinare - decQtaLotto <= singQtaMinima Then
                        ' The collection stores row indexes, not article IDs, so they stay valid
                        ' only until rows are added to or removed from dgDettagli.
                        cArtSottoScorta.Add(nRowDett)
                    End If
                End If
            End If
            nRowDett = nRowDett + 1
        Loop

        CollectionArtSottoScorta = cArtSottoScorta

    End Function

#End Region

End Class
