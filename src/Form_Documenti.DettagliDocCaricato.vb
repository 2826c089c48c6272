Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Document year, copied unchanged into the Anno cell of every loaded row.
    ''' </summary>
    Private intAnnoDocumento As Integer

    ''' <summary>
    ''' Column indexes into dgDettagli, used as the first argument of the grid indexer when each
    ''' cell of a new row is filled. Other columns (Col_nPos, colIDMagazzino, colUbicazioneMag,
    ''' TotImponibileRicavo and the origin/intent columns) are addressed by name instead.
    ''' </summary>
    Private nCol_IDRiga As Integer
    Private nCol_IDDocumento As Integer
    Private nCol_NumDoc As Integer
    Private nCol_CodArticolo As Integer
    Private nCol_categoria As Integer
    Private nCol_Descrizione As Integer
    Private nCol_UnitàM As Integer
    Private nCol_Quantità As Integer
    Private nCol_Listino As Integer
    Private nCol_PrzUnit4dec As Integer
    Private nCol_PrzIvaEscl As Integer
    Private ncol_PrzIvaIncl As Integer
    Private nCol_Sconto1 As Integer
    Private nCol_Sconto2 As Integer
    Private nCol_Sconto3 As Integer
    Private nCol_TotImponibile As Integer
    Private nCol_TotImposta As Integer
    Private nCol_IDarticolo As Integer
    Private nCol_IDCodIva As Integer
    Private nCol_AliquotaIVA As Integer
    Private nCol_Anno As Integer
    Private nCol_IDCategorie As Integer
    Private nCol_Importo As Integer
    Private ncol_ImportoIvato As Integer
    Private nCol_Provv As Integer
    Private nCol_percentRic As Integer
    Private nCol_prezzoAcquisto As Integer
    Private ncol_przAcquistoIvato As Integer
    Private nCol_CalcRitAcconto As Integer
    Private nCol_Magazzino As Integer
    Private nCol_IDTipoConto As Integer
    Private ncol_TipoConto As Integer
    Private nCol_IDDocIncluso As Integer
    Private nCol_IDTipoDocIncluso As Integer
    Private nCol_ScaricaMagazzino As Integer
    Private ncol_SerialeLotto As Integer
    Private ncol_DataScadLotto As Integer
    Private ncol_IDTipologiaArt As Integer
    Private ncol_Giacenza As Integer
    Private ncol_Taglia As Integer
    Private ncol_Colore As Integer
    Private ncol_IDTaglia As Integer
    Private ncol_IDColore As Integer
    Private ncol_ModListino As Integer
    Private nCol_DataProdLotto As Integer
    Private ncol_IdFornRif As Integer
    Private ncol_NomeFornRif As Integer
    Private ncol_QtaConsegnata As Integer
    Private ncol_QtaDaConsegnare As Integer
    Private nCol_StoricoPrz As Integer
    Private ncol_IDCentroDiCosto As Integer
    Private ncol_CentroDiCosto As Integer
    Private ncol_NumColli As Integer

    ''' <summary>Nuova funzione di caricamento Query SQL ad hoc</summary>
    Public Sub SQLvisDettDocCaricato(ByVal intIDDoc As Integer)
        ' Running totals built across all rows: taxable sold and cost only from rows with a
        ' non-zero IDTipoConto, quantity only from rows whose article type is neither 5 nor 99.
        Dim totVenduto_Imp As Decimal = 0
        Dim totCostoIva As Decimal = 0
        Dim totRicavoIva As Decimal = 0
        Dim totPercRicavo As Decimal = 0
        Dim totQtà As Decimal = 0

        Try
            ' Layout is suspended while rows are appended one by one; the Finally block resumes it
            ' on every exit path, including the early Return and the error path.
            dgDettagli.SuspendLayout()
            Dim NumDecPrz As Integer, NumDecTot As Integer, NumDecQta As Integer
            ' Decimal settings are read once before the loop and reused for every row's formats
            ' and for the final totals.
            NumDecPrz = SQL_intNumDecPrz()
            NumDecTot = SQL_intNumDecTotDoc()
            NumDecQta = SQL_intNumDecQta()

            Dim strQuery As String
            ' Rows are ordered by nPos, so grid order follows the stored position; the document ID
            ' goes in as a typed parameter.
            strQuery = "SELECT * FROM TabDocumenti_Dettaglio " &
                "WHERE IDDocumento = @IDDocumento " &
                "ORDER BY nPos"

            Dim impSpeseIniziali As Decimal

            ' Lettura delle righe del documento tramite SqlDataReader.
            Using dbConn As New SqlClient.SqlConnection(DB_connessione.strConnServer())
                ' Connection, command and reader are all in Using blocks, so they are closed even
                ' when a row throws and control jumps to the Catch.
                Using dbCmd As New SqlClient.SqlCommand(strQuery, dbConn)
                    dbCmd.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = intIDDoc
                    dbConn.Open()

                    Using dbReader As SqlClient.SqlDataReader = dbCmd.ExecuteReader()
                        Do While dbReader.Read()

                            ' The new row's index is taken before Rows.Add, so with N rows already
                            ' in the grid the row added below is addressed as N.
                            Dim nuovaRiga As Integer = dgDettagli.RowCount
                            ' Every numeric ID is converted through DbDecimal and then CInt; a
                            ' value with decimals would be rounded by CInt, and one outside the
                            ' Integer range raises an overflow that ends the load in the Catch.
                            Dim IDRiga As Integer = CInt(DbDecimal(dbReader("IDRiga")))
                            Dim nPos As Integer = CInt(DbDecimal(dbReader("nPos")))
                            Dim IDdoc As Integer = CInt(DbDecimal(dbReader("IDDocumento")))
                            Dim NumeroDDT As String = SafeText(dbReader("NumeroDocumento"))
                            Dim Codice As String = SafeText(dbReader("CodiceArticolo"))
                            Dim Descrizione As String = SafeText(dbReader("Descrizione"))
                            Dim UM As String = SafeText(dbReader("UnitàMisura"))
                            Dim IDArt As Integer = CInt(DbDecimal(dbReader("IDarticolo")))
                            Dim _IDiva As Integer = CInt(DbDecimal(dbReader("IDCodiceIva")))
                            Dim AliquotaIVA As Decimal = DbDecimal(dbReader("AliquotaIVA"))
                            Dim Qta As Decimal = DbDecimal(dbReader("Quantità"))
                            Dim dQtaConsegnata As Decimal = DbDecimal(dbReader("QtaConsegnata"))
                            Dim dQtaDaConsegnare As Decimal = DbDecimal(dbReader("QtaDaConsegnare"))
                            Dim dNumColli As Decimal = DbDecimal(dbReader("NumColli"))
                            Dim Categoria As String = SafeText(dbReader("Categoria"))
                            Dim nuovoListino As Integer = CInt(DbDecimal(dbReader("Listino")))
                            Dim PrezzoUnitario As Decimal = DbDecimal(dbReader("PrezzoUnitario"))
                            Dim Sconto1 As Decimal = DbDecimal(dbReader("Sconto1"))
                            Dim Sconto2 As Decimal = DbDecimal(dbReader("Sconto2"))
                            Dim Sconto3 As Decimal = DbDecimal(dbReader("Sconto3"))
                            Dim TotImponibile As Decimal = DbDecimal(dbReader("TotaleImponibile"))
                            Dim TotImposta As Decimal = DbDecimal(dbReader("TotaleImposta"))
                            Dim nuovoIDMag As Integer = CInt(DbDecimal(dbReader("IDMagazzino")))
                            Dim prezzoAcquisto As Decimal = DbDecimal(dbReader("PrezzoAcquisto"))
                            Dim Provvigione As Decimal = DbDecimal(dbReader("Provvigione"))
                            Dim CalcRitAcc As Boolean = DbBoolean(dbReader("CalcRitAcconto"))
                            ' Scarica is read only for document types 1, 2, 7, 9, 12 and 14; for
                            ' any other type the column is not touched and the flag stays False.
                            Dim bScaricaMag As Boolean = False
                            Select Case intTipoDocumento
                                Case 1, 2, 7, 9, 12, 14
                                    bScaricaMag = DbBoolean(dbReader("Scarica"))
                            End Select

                            Dim IDTipoArticolo As Integer = CInt(DbDecimal(dbReader("IDTipologiaArticolo")))
                            Dim SerialeLotto As String = SafeText(dbReader("SerialeLotto"))
                            Dim DataScadLotto As Date? = ToNullableDate(dbReader("Scadenza"))
                            Dim DataProdLotto As Date? = ToNullableDate(dbReader("DataProduzioneLotto"))
                            Dim nuovoIDCategorie As Integer = CInt(DbDecimal(dbReader("IDCategorie")))
                            Dim nuovoIDtipConto As Integer = CInt(DbDecimal(dbReader("IDTipoConto")))
                            Dim nuovoIDDocIncluso As Integer = CInt(DbDecimal(dbReader("IDDocIncluso")))
                            Dim nuovoIDTipoDocIncluso As Integer = CInt(DbDecimal(dbReader("IDTipoDocIncluso")))
                            Dim nuovoIDtaglia As Integer = CInt(DbDecimal(dbReader("IDTaglia")))
                            Dim nuovoIDcolore As Integer = CInt(DbDecimal(dbReader("IDColore")))
                            Dim Taglia As String = SafeText(dbReader("Taglia"))
                            Dim Colore As String = SafeText(dbReader("Colore"))
                            Dim nuovoIDfornRif As Integer = CInt(DbDecimal(dbReader("IdFornitoreRiferimento")))
                            Dim nomeFornRif As String = SafeText(dbReader("NomeFornitoreRiferimento"))
                            Dim nuovoIDcentrodicosto As Integer = CInt(DbDecimal(dbReader("IDCentroDicosto")))
                            Dim impImponibileRicavo As Decimal = DbDecimal(dbReader("TotImponibileRicavo"))
                            Dim nuovoIDOrigineDDT As Integer = CInt(DbDecimal(dbReader("IDOrigineDDT")))
                            Dim nuovoIDOrigineOrdine As Integer = CInt(DbDecimal(dbReader("IDOrigineOrdine")))

                            ' The markup percentage comes from a separate lookup per row using the
                            ' article ID and the line's price list, so each row costs an extra
                            ' query.
                            Dim Percric As Decimal = SQL_ricavaPercRic(IDArt, nuovoListino)

                            ' Each cell is filled only after Rows.Add has created the row at index
                            ' nuovaRiga.
                            dgDettagli.Rows.Add()
                            dgDettagli("IDOrigineDDT", nuovaRiga).Value = nuovoIDOrigineDDT
                            dgDettagli("IDOrigineOrdine", nuovaRiga).Value = nuovoIDOrigineOrdine
                            dgDettagli(nCol_IDRiga, nuovaRiga).Value = IDRiga
                            dgDettagli("Col_nPos", nuovaRiga).Value = nPos
                            dgDettagli(nCol_IDDocumento, nuovaRiga).Value = IDdoc
                            dgDettagli(nCol_NumDoc, nuovaRiga).Value = NumeroDDT

                            dgDettagli(nCol_CodArticolo, nuovaRiga).Value = Codice
                            dgDettagli(nCol_categoria, nuovaRiga).Value = Categoria
                            dgDettagli(nCol_Descrizione, nuovaRiga).Value = Descrizione
                            dgDettagli(nCol_UnitàM, nuovaRiga).Value = UM

                            dgDettagli(nCol_Quantità, nuovaRiga).Value = Qta
                            dgDettagli(ncol_QtaConsegnata, nuovaRiga).Value = dQtaConsegnata
                            dgDettagli(ncol_QtaDaConsegnare, nuovaRiga).Value = dQtaDaConsegnare
                            ' A zero package count leaves the NumColli cell empty instead of
                            ' showing 0.
                            If dNumColli <> 0 Then
                                dgDettagli(ncol_NumColli, nuovaRiga).Value = dNumColli
                            End If

                            dgDettagli(nCol_Listino, nuovaRiga).Value = nuovoListino
                            dgDettagli(nCol_IDTipoConto, nuovaRiga).Value = nuovoIDtipConto

                            ' Icon choice: a line with no article gets the disabled edit icon when
                            ' its type is 99 or 0, and the enabled one when its type is 5; every
                            ' line with an article ID gets the enabled icon whatever its type.
                            If IDArt = 0 AndAlso IDTipoArticolo = 5 Then
                                dgDettagli("col_ModArticolo", nuovaRiga).Value = My.Resources.edita_InRiga
                            ElseIf IDArt = 0 AndAlso IDTipoArticolo = 99 Then
                                dgDettagli("col_ModArticolo", nuovaRiga).Value = My.Resources.edita_InRigaDIsabled
                            ElseIf IDArt = 0 AndAlso IDTipoArticolo = 0 Then
                                dgDettagli("col_ModArticolo", nuovaRiga).Value = My.Resources.edita_InRigaDIsabled
                            Else
                                dgDettagli("col_ModArticolo", nuovaRiga).Value = My.Resources.edita_InRiga
                            End If

                            ' For type 99 lines the VAT, cost-centre and account-type link cells
                            ' are blanked; for all others each shows either a prompt when its ID
                            ' is 0 or the looked-up description followed by "  (Apri...)".
                            If IDTipoArticolo <> 99 Then
                                If _IDiva = 0 Then
                                    dgDettagli(nCol_AliquotaIVA, nuovaRiga).Value = "Selezionare Aliquota"
                                Else
                                    dgDettagli(nCol_AliquotaIVA, nuovaRiga).Value = SQL_RicavaDescrIva(_IDiva).ToString & "  (Apri...)"
                                End If
                                If nuovoIDcentrodicosto = 0 Then
                                    dgDettagli(ncol_CentroDiCosto, nuovaRiga).Value = "Centri di Costo  (Apri...)"
                                Else
                                    ' The description is fetched with one scalar query per row
                                    ' through cl.sqlScalar_str, then passed through SafeText and
                                    ' trimmed before the "  (Apri...)" suffix is appended.
                                    Dim centroDiCosto As String = SafeText(cl.sqlScalar_str("SELECT Descrizione " &
                        "FROM TabRifCodici " &
                        "WHERE ID = " & nuovoIDcentrodicosto.ToString)).Trim
                                    dgDettagli(ncol_CentroDiCosto, nuovaRiga).Value = centroDiCosto & "  (Apri...)"
                                End If
                                If nuovoIDtipConto = 0 Then
                                    dgDettagli(ncol_TipoConto, nuovaRiga).Value = "Tipo di Conto  (Apri...)"
                                Else
                                    Dim tipoConto As String = SafeText(cl.sqlScalar_str("SELECT Descrizione " &
                        "FROM Tab_TipoConto " &
                        "WHERE IDTipoConto = " & nuovoIDtipConto.ToString)).Trim
                                    dgDettagli(ncol_TipoConto, nuovaRiga).Value = tipoConto & "  (Apri...)"
                                End If

                            Else
                                dgDettagli(nCol_AliquotaIVA, nuovaRiga).Value = ""
                                dgDettagli(ncol_CentroDiCosto, nuovaRiga).Value = ""
                                dgDettagli(ncol_TipoConto, nuovaRiga).Value = ""

                            End If

                            ' Price list, warehouse, shelf location and price-history cells are
                            ' filled only for lines tied to an article; free-text lines (IDArt =
                            ' 0) get empty strings instead.
                            If IDArt <> 0 Then
                                If nuovoListino = 0 Then
                                    dgDettagli(ncol_ModListino, nuovaRiga).Value = "Nessun Listino"
                                Else
                                    dgDettagli(ncol_ModListino, nuovaRiga).Value = RicavaNomeListino(nuovoListino) &
                                    "  (Apri...)"
                                End If
                                If nuovoIDMag = 0 Then
                                    dgDettagli(nCol_Magazzino, nuovaRiga).Value = "Magazzino  (Apri...)"
                                Else
                                    Dim mag As String = SafeText(cl.sqlScalar_str("SELECT Magazzino " &
                        "FROM TabMagazzini " &
                        "WHERE IDMagazzino = " & nuovoIDMag.ToString)).Trim
                                    dgDettagli(nCol_Magazzino, nuovaRiga).Value = mag & "  (Apri...)"
                                End If
                                ' Shelf location depends on both article and warehouse, so a line
                                ' with warehouse 0 still calls FiltraUbicazione with that zero ID.
                                Dim percorsoMag As String = CStr(FiltraUbicazione(IDArt, nuovoIDMag))
                                dgDettagli("colUbicazioneMag", nuovaRiga).Value = percorsoMag
                                dgDettagli(nCol_StoricoPrz, nuovaRiga).Value = "Storico Prezzi"
                            Else
                                dgDettagli(ncol_ModListino, nuovaRiga).Value = ""
                                dgDettagli(nCol_StoricoPrz, nuovaRiga).Value = ""
                                dgDettagli(nCol_Magazzino, nuovaRiga).Value = ""

                            End If
                            dgDettagli(ncol_IDCentroDiCosto, nuovaRiga).Value = nuovoIDcentrodicosto
                            dgDettagli("colIDMagazzino", nuovaRiga).Value = nuovoIDMag

                            dgDettagli(nCol_IDTipoConto, nuovaRiga).Value = nuovoIDtipConto

                            ' The stored unit price is written to both the 4-decimal column and
                            ' the VAT-excluded column; the VAT-included column is derived from it
                            ' through CalcoloIVA using the VAT code ID, not the AliquotaIVA value
                            ' read from the row.
                            dgDettagli(nCol_PrzUnit4dec, nuovaRiga).Value = PrezzoUnitario
                            dgDettagli(nCol_PrzIvaEscl, nuovaRiga).Value = PrezzoUnitario
                            dgDettagli(ncol_PrzIvaIncl, nuovaRiga).Value = CalcoloIVA(PrezzoUnitario, _IDiva)
                            dgDettagli(nCol_Sconto1, nuovaRiga).Value = Sconto1
                            dgDettagli(nCol_Sconto2, nuovaRiga).Value = Sconto2
                            dgDettagli(nCol_Sconto3, nuovaRiga).Value = Sconto3
                            dgDettagli(nCol_TotImponibile, nuovaRiga).Value = TotImponibile
                            dgDettagli(nCol_TotImposta, nuovaRiga).Value = TotImposta
                            dgDettagli(nCol_IDarticolo, nuovaRiga).Value = IDArt
                            dgDettagli(nCol_IDCodIva, nuovaRiga).Value = _IDiva
                            dgDettagli(nCol_Anno, nuovaRiga).Value = intAnnoDocumento
                            dgDettagli(nCol_IDCategorie, nuovaRiga).Value = nuovoIDCategorie
                            dgDettagli(nCol_Provv, nuovaRiga).Value = Provvigione
                            dgDettagli(nCol_percentRic, nuovaRiga).Value = Percric
                            dgDettagli(nCol_prezzoAcquisto, nuovaRiga).Value = prezzoAcquisto
                            ' Purchase price including VAT uses the same VAT code as the sale
                            ' price of the line.
                            dgDettagli(ncol_przAcquistoIvato, nuovaRiga).Value = CalcoloIVA(prezzoAcquisto, _IDiva)
                            dgDettagli(nCol_CalcRitAcconto, nuovaRiga).Value = CalcRitAcc
                            dgDettagli(nCol_IDDocIncluso, nuovaRiga).Value = nuovoIDDocIncluso
                            dgDettagli(nCol_IDTipoDocIncluso, nuovaRiga).Value = nuovoIDTipoDocIncluso
                            dgDettagli(nCol_ScaricaMagazzino, nuovaRiga).Value = bScaricaMag

                            dgDettagli(ncol_SerialeLotto, nuovaRiga).Value = SerialeLotto
                            ' Missing lot dates are written as an empty string so the cell
                            ' displays blank; present ones are stored as Date values.
                            If DataScadLotto.HasValue Then
                                dgDettagli(ncol_DataScadLotto, nuovaRiga).Value = DataScadLotto.Value
                            Else
                                dgDettagli(ncol_DataScadLotto, nuovaRiga).Value = ""
                            End If

                            dgDettagli(ncol_IDTipologiaArt, nuovaRiga).Value = IDTipoArticolo
                            dgDettagli(ncol_IDTaglia, nuovaRiga).Value = nuovoIDtaglia
                            dgDettagli(ncol_IDColore, nuovaRiga).Value = nuovoIDcolore
                            dgDettagli(ncol_Colore, nuovaRiga).Value = Colore
                            dgDettagli(ncol_Taglia, nuovaRiga).Value = Taglia
                            dgDettagli(ncol_IdFornRif, nuovaRiga).Value = nuovoIDfornRif
                            dgDettagli(ncol_NomeFornRif, nuovaRiga).Value = nomeFornRif

                            If DataProdLotto.HasValue Then
                                dgDettagli(nCol_DataProdLotto, nuovaRiga).Value = DataProdLotto.Value
                            Else
                                dgDettagli(nCol_DataProdLotto, nuovaRiga).Value = ""
                            End If
                            dgDettagli("colIDMagazzino", nuovaRiga).Value = nuovoIDMag
                            ' Stock on hand is computed per row from article, warehouse, type,
                            ' size, colour, lot serial, lot dates and reference supplier, with 0
                            ' as the last argument; it is one more lookup per row.
                            dgDettagli(ncol_Giacenza, nuovaRiga).Value = SQL_RicavaGiacenzaArticoloPerTipologiaArt(IDArt, nuovoIDMag, IDTipoArticolo, Taglia, Colore, SerialeLotto, DataScadLotto, DataProdLotto, nuovoIDfornRif, 0)

                            dgDettagli("TotImponibileRicavo", nuovaRiga).Value = impImponibileRicavo

                            ' Display formats use the standard N format; with NumDecPrz = 4 the
                            ' format is "N4", so a price of 12.5 shows with four decimals.
                            dgDettagli(nCol_PrzIvaEscl, nuovaRiga).Style.Format = "N" & NumDecPrz.ToString
                            dgDettagli(ncol_PrzIvaIncl, nuovaRiga).Style.Format = "N" & NumDecPrz.ToString
                            dgDettagli(nCol_TotImponibile, nuovaRiga).Style.Format = "N" & NumDecTot.ToString

                            ' Importo and ImportoIvato receive strings already formatted by
                            ' FormatNumber, not Decimal values, so anything reading them back must
                            ' parse the text.
                            dgDettagli(nCol_Importo, nuovaRiga).Value = FormatNumber(TotImponibile, NumDecTot)
                            dgDettagli(ncol_ImportoIvato, nuovaRiga).Value = FormatNumber(CalcImportoTotaleRiga(TotImponibile, TotImposta), NumDecTot)

                            ' Only lines with an account type count toward cost and sold; cost is
                            ' purchase price times quantity read back from the grid cells, e.g. 10
                            ' × 3 adds 30 to cost while a TotImponibile of 50 adds 50 to sold.
                            If nuovoIDtipConto <> 0 Then
                                Dim prezzoAcq As Decimal = DbDecimal(dgDettagli(nCol_prezzoAcquisto, nuovaRiga).Value)
                                Dim qty As Decimal = DbDecimal(dgDettagli("Quantità", nuovaRiga).Value)
                                totCostoIva = totCostoIva + (prezzoAcq * qty)
                                totVenduto_Imp = totVenduto_Imp + DbDecimal(dgDettagli(nCol_TotImponibile, nuovaRiga).Value)
                            End If
                            ' Lines of type 5 or 99 are left out of the quantity total; every
                            ' other type adds its Quantità.
                            Select Case IDTipoArticolo
                                Case 5, 99
                                Case Else
                                    totQtà = totQtà + DbDecimal(dgDettagli("Quantità", nuovaRiga).Value)

                            End Select

                            ' carico dati istanze in posizione FINALE
                            Dim intIDdicIntento As Integer = CInt(DbDecimal(dbReader("IDDicIntento")))
                            ' Declaration-of-intent data, receipt date and the delivered flag are
                            ' read after all other fields and written to their named columns; a
                            ' missing receipt date becomes an empty cell.
                            Dim NumProtocollo As String = SafeText(dbReader("NumProtocollo"))
                            Dim DataRicevuta As Date? = ToNullableDate(dbReader("DataRicevuta"))
                            dgDettagli("colIDDicIntento", nuovaRiga).Value = intIDdicIntento
                            dgDettagli("colNumProtocollo", nuovaRiga).Value = NumProtocollo
                            If DataRicevuta.HasValue Then
                                dgDettagli("colDataRicevuta", nuovaRiga).Value = DataRicevuta.Value
                            Else
                                dgDettagli("colDataRicevuta", nuovaRiga).Value = ""
                            End If

                            Dim bConsegnato As Boolean = DbBoolean(dbReader("Consegnato"))

                            dgDettagli("colDDTConsegnato", nuovaRiga).Value = bConsegnato

                        Loop
                    End Using
                End Using
            End Using

            ' carico importo spese sul tot venduto

            impSpeseIniziali = DbDecimal(txtImportoSpese.Text)
            ' Document expenses from txtImportoSpese are added to sold before margin is derived,
            ' so they raise both margin and percentage.
            totVenduto_Imp = totVenduto_Imp + impSpeseIniziali
            ' Margin is sold minus cost: with sold 50, cost 30 and expenses 20, sold becomes 70
            ' and margin 40.
            totRicavoIva = totVenduto_Imp - totCostoIva
            ' The percentage is margin over sold times 100, guarded against zero sold; the example
            ' gives 40 / 70 × 100 ≈ 57.14.
            If totVenduto_Imp <> 0 Then totPercRicavo = (totRicavoIva / totVenduto_Imp) * 100 Else totPercRicavo = 0

            ' stampo totali
            txtTotVenduto.Text = FormatNumber(totVenduto_Imp, NumDecTot)
            txtTotCosto.Text = FormatNumber(totCostoIva, NumDecTot)
            txtTotRicavo.Text = FormatNumber(totRicavoIva, NumDecTot)
            ' The percentage is always shown with two decimals plus "%", while the money totals
            ' use NumDecTot and the quantity label uses NumDecQta.
            txtTotPercRIcavo.Text = FormatNumber(totPercRicavo, 2) & "%"
            lblTotQta.Text = "Tot. Qtà: " & FormatNumber(totQtà, NumDecQta)

            ' ricalcolo ritenuta d'acconto se è il caso
            If opzRitenutaAcconto.Checked = True Then
                ' Withholding tax is recalculated from the header totals text; CDec raises on text
                ' that is not a number, which ends in the Catch message. The payment balance is
                ' recalculated afterwards in this branch as well.
                CalcolaRitAcconto(CDec(txtTotImponibile.Text), CDec(txtTotIvato.Text))
                RicalcolaSaldoPagamenti()
            Else
                ' Without withholding tax only the payment balance is recalculated, so both
                ' branches end with RicalcolaSaldoPagamenti.
                RicalcolaSaldoPagamenti()

            End If

            ' Returning inside the Try still runs the Finally block, so the layout is resumed.
            Return
        Catch ex As Exception
            ' Any failure while reading, filling or totalling ends here; rows added before the
            ' failure stay in the grid, and the totals and balance are not updated.
            MessageBox.Show("Si è verificato un errore durante il caricamento delle righe del documento." & Environment.NewLine &
                Environment.NewLine & "ID documento: " & intIDDoc.ToString & Environment.NewLine &
                "Dettaglio tecnico: " & ex.Message, "Evralix", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' ResumeLayout is wrapped in its own Try so an exception there is swallowed and cannot
            ' replace the original error or escape the method.
            Try
                dgDettagli.ResumeLayout()
            Catch
            End Try
        End Try
    End Sub

End Class
