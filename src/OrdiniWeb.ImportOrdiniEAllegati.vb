Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Text

Partial Public Class OrdiniWeb
    Inherits Form

    ''' <summary>
    ''' Runs on the BackgroundWorker thread and imports every web order whose Importato flag is null
    ''' or 0. Each order is handled in its own Try. The code checks for an existing local copy,
    ''' resolves the customer and detail rows, registers a type 5 sales document and its rows
    ''' locally, and only then marks the web order as imported. A failing order is recorded and
    ''' counted without stopping the loop. The summary text goes to e.Result, which BackgroundWorker
    ''' hands to its RunWorkerCompleted handler.
    ''' </summary>
    Private Sub thread_import_DoWork(sender As Object, e As DoWorkEventArgs) Handles thread_import.DoWork
        ' Collects one message per failed order. They are appended to the summary only at the end,
        ' so nothing is shown to the user while the loop runs.
        Dim Errori As New List(Of String)()
        Dim Importati As Integer = 0
        ' Counts both orders already present locally and orders that failed, so Importati plus
        ' Saltati equals the orders actually visited. Example: 10 pending orders with 7 imported,
        ' 2 already present and 1 failing give "Importati: 7 / 10 - Saltati: 3", followed by one
        ' error line.
        Dim Saltati As Integer = 0
        ' Loop index over the pending orders. It is also the value passed to ReportProgress, so
        ' progress arrives as a zero-based order index rather than a percentage.
        Dim Righe As Integer = 0

        Try

            ' Shared form state set before any query. The message field is cleared so that text
            ' left from a previous run cannot be mistaken for this one.
            _ImportInCorso = True
            _messaggioErroreImport = ""

            ' =====================================================
            ' LETTURA ORDINI WEB DAL DATABASE ORFANO
            ' =====================================================

            Dim dsOrdiniWeb As New DataSet()
            ' Reads the whole pending set once. Orders flagged by this loop while it runs are not
            ' removed from this DataSet.
            dsOrdiniWeb = cloud._Dataset(
                "SELECT * FROM Ordini WHERE ISNULL(Importato, 0) = 0",
                "Ordini"
            )

            ' Kept in a form field so the total is available outside this method. It is also the
            ' denominator in the final summary.
            _totOrdiniDaImportare = dsOrdiniWeb.Tables(0).Rows.Count

            ' An empty set ends the work at once with a plain message, and no progress is
            ' reported.
            If _totOrdiniDaImportare = 0 Then
                e.Result = "Nessun ordine web da importare."
                Exit Sub
            End If

            For Righe = 0 To dsOrdiniWeb.Tables(0).Rows.Count - 1

                ' Cancellation is only checked between orders, so an order already started always
                ' runs to its end. The order at which cancellation is seen gets no progress
                ' report, because its Try with the Finally has not been entered yet.
                If thread_import.CancellationPending Then
                    e.Cancel = True
                    Exit For
                End If

                Dim rOrdineWeb As DataRow = dsOrdiniWeb.Tables(0).Rows(Righe)

                Dim intIDOrdineWeb As Integer = DbInteger(rOrdineWeb("IDOrdine"))

                Try

                    ' Because this check is inside the per-order Try, an invalid ID becomes an
                    ' error entry and a skip instead of ending the whole import.
                    If intIDOrdineWeb <= 0 Then
                        Throw New ApplicationException("ID ordine web non valido.")
                    End If

                    ' ===================================
                    ' CONTROLLO ANTI-DUPLICATO
                    ' ===================================
                    If EsisteOrdineWebLocale(intIDOrdineWeb) Then
                        ' An order that already has a local document is only flagged on the web
                        ' side, so it is not read again on the next run and no second document is
                        ' created. Continue For still passes through the Finally, so progress is
                        ' reported for it too.
                        MarcaOrdineWebComeImportato(intIDOrdineWeb)
                        Saltati += 1
                        Continue For
                    End If

                    ' ===================================
                    ' DATI ORDINE
                    ' ===================================
                    Dim strCodCliente As String = SafeText(rOrdineWeb("CodCliente")).Trim()
                    ' The order date is mandatory because the document date, the time string and
                    ' the numbering year are all derived from it below.
                    Dim datDataOrdine As Date? = ToNullableDate(rOrdineWeb("DataOrdine"))

                    If Not datDataOrdine.HasValue Then
                        Throw New ApplicationException("Data ordine non valida o mancante.")
                    End If

                    ' ===================================
                    ' RECUPERA CLIENTE
                    ' ===================================
                    Dim cliente As DatiClienteOrdineWeb =
                        RecuperaClienteOrdineWeb(strCodCliente)

                    ' The customer code is trimmed before lookup. An unknown code fails only this
                    ' order, which stays unflagged and is read again on the next run.
                    If cliente Is Nothing Then
                        Throw New ApplicationException(
                            "Cliente locale non trovato. Codice cliente: " & strCodCliente
                        )
                    End If

                    ' ===================================
                    ' CARICA RIGHE ORDINE
                    ' ===================================
                    Dim dsDettagli As New DataSet()
                    dsDettagli = cloud._Dataset(
                        "SELECT * FROM OrdiniDettagli WHERE IDOrdine = " & intIDOrdineWeb,
                        "OrdiniDettagli"
                    )

                    ' An order with no detail rows is rejected before any local write, so no empty
                    ' document header is created for it.
                    If dsDettagli Is Nothing OrElse dsDettagli.Tables.Count = 0 OrElse dsDettagli.Tables(0).Rows.Count = 0 Then
                        Throw New ApplicationException("Ordine senza righe dettaglio.")
                    End If

                    ' The web order total is used unchanged as the goods total, the amount to pay
                    ' and the taxable total of the local document. The separate taxable and tax
                    ' sums are computed from the detail rows further down.
                    Dim dblTotaleOrdineWeb As Decimal = DbDecimal(rOrdineWeb("TotOrdine"))

                    ' The attachment count and the bit flags below are not passed to the document
                    ' header. They are stored by AggiornaDatiOrdineWebLocale together with the
                    ' local numbering once the document exists.
                    Dim intNumAllegati As Integer = DbInteger(rOrdineWeb("NumAllegati"))

                    Dim strNote As String = SafeText(rOrdineWeb("Note"))

                    Dim blnCheckComanda As Boolean = DbBoolean(rOrdineWeb("bitComanda"))
                    Dim blnCheckUrgente As Boolean = DbBoolean(rOrdineWeb("bitUrgente"))
                    Dim blnCheckOriginali As Boolean = DbBoolean(rOrdineWeb("bitOriginali"))
                    Dim blnCheckNonUrgente As Boolean = DbBoolean(rOrdineWeb("bitNonUrgente"))
                    Dim blnCheckPreventivo As Boolean = DbBoolean(rOrdineWeb("bitPreventivo"))
                    Dim blnCheckDiConcorrenza As Boolean = DbBoolean(rOrdineWeb("bitDiConcorrenza"))

                    ' Vehicle data is copied as text into the document header arguments.
                    Dim strMarca As String = SafeText(rOrdineWeb("marca"))
                    Dim strModello As String = SafeText(rOrdineWeb("modello"))
                    Dim strTarga As String = SafeText(rOrdineWeb("targa"))
                    Dim strTelaio As String = SafeText(rOrdineWeb("telaio"))

                    ' ===================================
                    ' DATI LOCALI
                    ' ===================================

                    ' DOCUMENTI: gestione multicassa
                    Dim m As Integer

                    ' Variabili di gestione Doc.
                    Dim dblTotaleMerce As Decimal = dblTotaleOrdineWeb
                    Dim dblTotaleDaPagare As Decimal = dblTotaleOrdineWeb
                    Dim dblTotImponibile As Decimal = dblTotaleOrdineWeb

                    ' Example: an order timestamp at 14:05:30 gives dataDoc with the time removed,
                    ' OraDoc "14:05:30", and anno equal to the order's year, which also selects
                    ' the numbering series.
                    Dim dataDoc As Date = datDataOrdine.Value.Date
                    Dim OraDoc As String = datDataOrdine.Value.ToString("HH:mm:ss")
                    Dim anno As Integer = datDataOrdine.Value.Year

                    ' Default warehouse read from the parameters table and reused for every detail
                    ' row of this order.
                    Dim IDMagazzino As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)

                    ' ====== Definizione del Documento ======
                    Dim TipoDocumento As Integer = TIPO_DOCUMENTO_ORDINE_VENDITA
                    ' The values from here down are fixed defaults. No shipping, discount,
                    ' withholding, down payment or rounding is carried over from the web order.
                    Dim DestinazioneMerce As Integer = 0
                    Dim strswift As String = ""
                    Dim strIBAN As String = ""
                    Dim strABI As String = ""
                    Dim DataEsterno As Date? = Nothing
                    Dim strNumOriginale As String = ""
                    Dim ImportoFattura As Integer = 0
                    Dim Arrotondamento As Decimal = 0
                    Dim OperazioneDDT As Boolean = False
                    Dim NumDocEsterno As String = Nothing
                    Dim blnAnticipo As Boolean = False
                    ' The bank flagged Predefinito = 1 is attached to every imported document.
                    Dim IDBanca As Integer = cl._sqlScalar_int("SELECT IDBanca FROM TabBanche WHERE Predefinito = 1", Nothing)
                    Dim CostoSped As Decimal = 0
                    Dim Conto As Decimal = 0
                    Dim PercSconto As Decimal = 0
                    Dim Sconto As Decimal = 0
                    Dim TotSconti As Decimal = 0
                    Dim Acconto As Decimal = 0
                    Dim PercRitAcc As Decimal = 0
                    Dim TotRitAcc As Decimal = 0
                    Dim SpeseIncasso As Decimal = 0
                    Dim NumRitAcc As String = ""
                    Dim DataMandato As Decimal = 0
                    Dim CambioLavoro As Decimal = 0
                    Dim idMagazzinoPreStampa As Integer = 0
                    Dim PrendiInCaricoMerce As Boolean = False
                    Dim TrasferitoInArchiviStorici As Boolean = False
                    Dim NumeroDocOUT As String = ""
                    Dim ImportoRitenuta As Decimal = 0

                    ' The customer category is looked up locally by customer ID and written into
                    ' the header.
                    Dim IDCategoriaCliente As Integer = SQL_RecuperaIDCategoriaCliente(cliente.IDCliente)

                    ' ====== Documento progressivo =====
                    Dim cassa As String = Trim(_IdentificativoCASSA())
                    ' The payment mode is fixed at 0 and its description is read for that ID, so
                    ' every imported document carries the same payment text.
                    Dim idModPagamento As Integer = 0
                    Dim NomeModPagamento As String = cl.sqlScalar_str("SELECT descrizione FROM TabModalitaPagamento WHERE IDModPagamento = " & idModPagamento)
                    ' NumDoc is the next progressive number for this year and document type. The
                    ' full numbering appends "/" and the year, so number 42 becomes "42/" followed
                    ' by the year.
                    Dim NumDoc As String = CStr(SQL_NuovoNumeroDoc(anno, NumDocEsterno, TipoDocumento))
                    Dim aCodaNumDoc As String = "/" & Convert.ToString(anno)
                    Dim NumeroDoc As String = Trim(NumDoc) + aCodaNumDoc
                    ' Taxable and tax sums are recomputed from the web detail rows, separately
                    ' from TotOrdine, and passed to the header alongside it.
                    Dim dblSommaImponibile As Decimal = cloud._scalar_dec("SELECT SUM(TotImponibile) AS SommaImponibile FROM OrdiniDettagli WHERE IDOrdine = " & intIDOrdineWeb)
                    Dim dblSommaImposta As Decimal = cloud._scalar_dec("SELECT SUM(TotImposta) AS SommaImposta FROM OrdiniDettagli WHERE IDOrdine = " & intIDOrdineWeb)
                    Dim FuoriFattura As Boolean = False
                    Dim strComment1 As String = ""
                    Dim strComment2 As String = ""
                    Dim strComment3 As String = ""
                    Dim NCommessaCli As String = ""
                    Dim AddDelivery As String = ""
                    Dim varMatricola As String = ""
                    Dim km As Integer = 0

                    ' CONTROLLO ANTI DOPPIONI
                    If _VerificaNumerazioneEsistente(NumeroDoc, 0, TipoDocumento, True, anno) = 1 Then
                        Dim prossimoNumero As Integer = SQL_NuovoNumeroDoc(anno, NumDocEsterno, TipoDocumento)
                        NumeroDoc = Convert.ToString(prossimoNumero) & aCodaNumDoc
                        NumDoc = Convert.ToString(prossimoNumero)
                    End If

                    m = 0
                    ' Registers the document header. The customer's name and address fields are
                    ' passed twice, so both address groups of the document carry the same customer
                    ' data. NumDoc must be numeric text, since it is converted with
                    ' Convert.ToInt32.
                    SQL_RegistraNuovoDoc(TipoDocumento, "",
                                                              cliente.IDCliente,
                                                              cliente.IDTipoContatto,
                                                              cliente.IDTipologiaNominativo,
                                                              Trim(cliente.RagioneSociale),
                                                              Trim(cliente.Indirizzo),
                                                              Trim(cliente.Citta),
                                                              Trim(cliente.Provincia),
                                                              Trim(cliente.Cap),
                                                              Trim(cliente.Nazione),
                                                              Trim(cliente.Piva),
                                                              Trim(cliente.CodiceFiscale),
                                                              Trim(cliente.RagioneSociale),
                                                              Trim(cliente.Indirizzo),
                                                              Trim(cliente.Citta),
                                                              Trim(cliente.Provincia),
                                                              Trim(cliente.Cap),
                                                              Trim(cliente.Nazione),
                                                              DestinazioneMerce,
                                                              Convert.ToInt32(Trim(NumDoc)),
                                                              NumDocEsterno,
                                                              NumeroDoc,
                                                              anno,
                                                              dataDoc,
                                                              NomeModPagamento,
                                                              "",
                                                              "",
                                                              "",
                                                              "",
                                                              "",
                                                              Trim(strIBAN),
                                                              Convert.ToSingle(Conto), dblSommaImponibile, dblSommaImposta, dblTotImponibile, dblTotaleDaPagare, strABI, Trim(strNote), DataEsterno, strNumOriginale, idModPagamento, VariabiliGlobali.intIDUtenteConnesso, ImportoFattura, Trim(strswift), PercSconto, Sconto, Trim(NumRitAcc), PercRitAcc, TotRitAcc, Convert.ToSingle(DataMandato), Convert.ToSingle(CambioLavoro), Convert.ToSingle(SpeseIncasso), Convert.ToSingle(TotSconti), Convert.ToSingle(Acconto), Arrotondamento, dblTotaleMerce, CostoSped, OperazioneDDT, "", Nothing, "", Nothing, cassa, OraDoc, False, IDCategoriaCliente, PrendiInCaricoMerce, TrasferitoInArchiviStorici, idMagazzinoPreStampa, NumeroDocOUT, strComment1, strComment2, strComment3, NCommessaCli, AddDelivery, km, strMarca, strModello, strTarga, varMatricola, strTelaio, IDBanca, Nothing, Nothing, FuoriFattura, ImportoRitenuta, 0 / 100, blnAnticipo, "", "", "", "", "", "", "", "", m, "")


                    ' =====================================================
                    ' RECUPERA ID DOCUMENTO LOCALE APPENA CREATO
                    ' =====================================================
                    Dim intIDDocLocale As Integer = cl._sqlScalar_int(
                        "SELECT MAX(IDDocumento) AS UltimoIDReg FROM TabDocumenti " &
                        "WHERE TipoDocumento = " & TipoDocumento &
                        " AND Numerazione = '" & Apici(NumeroDoc) & "'", Nothing
                    )

                    ' The new ID is found again by type and numbering, taking the highest match. A
                    ' result of 0 or less fails the order before any row, web data or flag is
                    ' stored.
                    If intIDDocLocale <= 0 Then
                        Throw New ApplicationException(
                            "Documento locale non registrato correttamente. Numerazione: " & NumeroDoc
                        )
                    End If

                    ' =====================================================
                    ' AGGIORNA DATI ORDINI WEB DAL DATABASE ORFANO
                    ' =====================================================
                    AggiornaDatiOrdineWebLocale(intIDOrdineWeb, intNumAllegati, blnCheckComanda, blnCheckUrgente, blnCheckOriginali, blnCheckNonUrgente, blnCheckPreventivo, blnCheckDiConcorrenza, NumeroDoc)

                    ' =====================================================
                    ' IMPORTA RIGHE
                    ' =====================================================
                    For r As Integer = 0 To dsDettagli.Tables(0).Rows.Count - 1

                        ' Rows are inserted one by one with no transaction around the header and
                        ' rows. If a row fails, the header, the data saved by
                        ' AggiornaDatiOrdineWebLocale and any earlier rows remain. The order is
                        ' left unflagged, so the next run evaluates it again through
                        ' EsisteOrdineWebLocale.
                        Dim rDettaglioWeb As DataRow =
                            dsDettagli.Tables(0).Rows(r)

                        Dim intIDArticoloLocale As Integer =
                            DbInteger(rDettaglioWeb("IDArticoloLocale"))

                        ' Every web row must point to a local article. The check runs per row, so
                        ' the error can come after earlier rows were already written.
                        If intIDArticoloLocale <= 0 Then
                            Throw New ApplicationException(
                                "Riga ordine senza ID articolo locale. Riga web: " & (r + 1)
                            )
                        End If

                        ' ===================================
                        ' CARICA ARTICOLO LOCALE
                        ' ===================================
                        Dim dsArticolo As New DataSet()
                        ' Description, category, unit, VAT code, article type and supplier data
                        ' come from the local article record. Quantity, price, VAT rate, totals
                        ' and discount come from the web row.
                        dsArticolo = cl._DataSet(
                            "SELECT Descrizione, IDcategorie, UM, IDCodiceIva, IDTipologiaArticolo, " &
                            "PrezzoFornitore, IDAnagraficaFornitore, UltimoFornitore " &
                            "FROM ARTICOLI " &
                            "WHERE IDArticolo = " & intIDArticoloLocale,
                            "ARTICOLI"
                        )

                        ' An article ID with no local record fails the whole order, with that ID
                        ' in the message.
                        If dsArticolo.Tables(0).Rows.Count = 0 Then
                            Throw New ApplicationException(
                                "Articolo locale non trovato. IDArticolo: " & intIDArticoloLocale
                            )
                        End If

                        Dim rArt As DataRow = dsArticolo.Tables(0).Rows(0)

                        ' The article code is taken from the web row, not from the local article.
                        Dim strCodArtDett As String = SafeText(rDettaglioWeb("CodArt"))
                        Dim strDescrizione As String = SafeText(rArt("Descrizione"))
                        Dim intIDCategoria As Integer = DbInteger(rArt("IDcategorie"))
                        ' The category name is resolved by the article's category ID and stored as
                        ' text in the row.
                        Dim strCategoria As String = cl.sqlScalar_str("SELECT categoria FROM categorie WHERE IDcategorie = " & intIDCategoria).ToString()
                        Dim strUM As String = SafeText(rArt("UM"))
                        Dim intIDCodiceIva As Integer = DbInteger(rArt("IDCodiceIva"))
                        Dim intIDTipologiaArticolo As Integer = DbInteger(rArt("IDTipologiaArticolo"))
                        Dim dblPrezzoForn As Decimal = DbDecimal(rArt("PrezzoFornitore"))
                        Dim intIdFornitore As Integer = DbInteger(rArt("IDAnagraficaFornitore"))
                        Dim strUltimoFornitore As String = SafeText(rArt("UltimoFornitore"))
                        ' The column name contains an accented letter, so it must match the web
                        ' table exactly.
                        Dim dblQtaArt As Decimal = DbDecimal(rDettaglioWeb("Quantità"))
                        Dim dblAliquotaIva As Decimal = DbDecimal(rDettaglioWeb("AliquotaIva"))
                        ' Price list, unit price without VAT and the row totals are used as sent
                        ' by the web order; no recalculation is done here.
                        Dim intIDListino As Integer = DbInteger(rDettaglioWeb("IDListinoLocale"))
                        Dim dblPrezzoSenzaIva As Decimal = DbDecimal(rDettaglioWeb("PrzUnitario"))
                        Dim totImposta As Decimal = DbDecimal(rDettaglioWeb("TotImposta"))
                        Dim totImponibile As Decimal = DbDecimal(rDettaglioWeb("TotImponibile"))
                        Dim dblSconto1 As Decimal = DbDecimal(rDettaglioWeb("Sconto"))

                        ' ===================================
                        ' DEFINIZIONI TEMPORANEE
                        ' ===================================
                        Dim IDPrevent As Integer = 0
                        ' From here on, the row gets fixed defaults: no employee, serial, promo
                        ' code, labour hours or extra cost.
                        Dim intIDDipendente As Integer = 0
                        Dim Serial As String = ""
                        Dim CodSconto As String = ""
                        Dim dblSconto As Decimal = 0
                        Dim dblSconto2 As Decimal = 0
                        Dim NumeroRiga As Integer = 0
                        Dim Posizione As Integer = 0
                        Dim CostoPersonalizzato As Boolean = False
                        Dim IDListino_Code As Boolean = True
                        Dim ScontoCodPromo As Decimal = 0
                        Dim CostoManodopera As Decimal = 0
                        ' The same quantity is passed in both quantity positions of the row
                        ' registration.
                        Dim dblQta As Decimal = dblQtaArt
                        Dim Script As String = ""
                        Dim DataOrdineDett As Date? = Nothing
                        Dim DataConsegnaDett As Date? = Nothing
                        Dim PromoCode As Boolean = False
                        Dim UnitaOreManodopera As Decimal = 0
                        Dim CostoExtra As Decimal = 0
                        ' The sales account is read from the parameters table again for every row.
                        Dim IDContoDett As Integer = cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)
                        Dim percSc1 As Single = 0
                        Dim AttivaOrdineUF As Boolean = False
                        Dim IDOrdineUF As Integer = 0
                        Dim NoteDettaglio As String = Nothing

                        ' ===================================
                        ' INSERISCI RIGA DETTAGLIO
                        ' ===================================
                        SQL_RegistraDettagliDoc(
                            intIDDocLocale, TipoDocumento, NumeroDoc, strCodArtDett, strDescrizione, strCategoria, strUM, dblAliquotaIva, Convert.ToSingle(dblQtaArt), intIDListino, dblPrezzoSenzaIva, 0, Convert.ToSingle(dblSconto1), Convert.ToSingle(dblSconto), Convert.ToSingle(dblSconto2), totImposta, totImponibile, intIDArticoloLocale, intIDCodiceIva, anno, intIDCategoria, Convert.ToSingle(ScontoCodPromo), dblPrezzoForn, Convert.ToSingle(UnitaOreManodopera), PromoCode, IDMagazzino, IDContoDett, NumeroRiga, Posizione, IDListino_Code, CostoPersonalizzato, Script, DataOrdineDett, intIDTipologiaArticolo, 0, IDPrevent, intIDDipendente, Serial, CodSconto, intIdFornitore, strUltimoFornitore, DataConsegnaDett, Convert.ToSingle(CostoManodopera), Convert.ToSingle(dblQta), idMagazzinoPreStampa, AttivaOrdineUF, percSc1, FuoriFattura,
                            CostoExtra, cliente.IDCliente, IDOrdineUF, NoteDettaglio, Nothing, 0, 0, 0, 0, False)

                    Next r

                    ' =====================================================
                    ' MARCA ORDINE WEB IMPORTATO
                    ' =====================================================
                    MarcaOrdineWebComeImportato(intIDOrdineWeb)

                    ' An order is counted as imported only after all its rows and the web flag
                    ' succeeded. Because marking comes last, a failure at any earlier step leaves
                    ' the order pending on the web side.
                    Importati += 1

                Catch exOrdine As Exception

                    ' The message includes the web order ID so a failed order can be traced; the
                    ' exception text is used as is.
                    Errori.Add(
                        "Ordine web ID " & intIDOrdineWeb & ": " &
                        exOrdine.Message
                    )

                    ' Failures share the Saltati counter with already-present orders, so the
                    ' summary tells them apart only through the error list.
                    Saltati += 1

                Finally

                    ' Runs for imported, already-present and failed orders alike. The value is the
                    ' zero-based index, so the third order reports 2.
                    thread_import.ReportProgress(Righe)

                End Try

            Next Righe

            ' =====================================================
            ' RISULTATO FINALE
            ' =====================================================
            Dim sb As New StringBuilder()

            ' The summary shows imported orders over the total pending, then the skipped count if
            ' any, then one line per error.
            sb.Append("Importazione completata. Importati: ")
            sb.Append(Importati)
            sb.Append(" / ")
            ' The total is the count read at the start, so after a cancellation it still shows
            ' every pending order, not only the ones visited.
            sb.Append(_totOrdiniDaImportare)

            If Saltati > 0 Then
                sb.Append(" - Saltati: ")
                sb.Append(Saltati)
            End If

            If Errori.Count > 0 Then

                sb.AppendLine()
                sb.AppendLine("Errori:")

                For Each er In Errori
                    sb.AppendLine("- " & er)
                Next

            End If

            e.Result = sb.ToString()

        Catch ex As Exception
            ' Any error outside the per-order handling, such as the initial query, is rewrapped
            ' with the original as inner exception. Thrown from DoWork, it reaches the completed
            ' handler as the event's Error.
            Throw New ApplicationException(
                "Errore generale durante l'importazione ordini web: " &
                ex.Message,
                ex
            )
        End Try
    End Sub

    Sub AllegatiWeb(ByVal intIDOrdineWeb As Integer, ByVal intAnno As Integer, ByVal strNumDoc As String, ByVal strCodCliente As String, ByVal intIDDocLocale As Integer)
        ' ======================================================================================
        '       LOGICA SCARICO ALLEGATI
        ' ======================================================================================
        Try
            Dim ds As New DataSet()
            ds = cloud._Dataset("SELECT NomeAllegato, PathFileAllegato FROM TabAllegati WHERE IDOrdine = '" & intIDOrdineWeb & "'", "TabAllegati")

            Dim i As Integer
            For i = 0 To ds.Tables(0).Rows.Count - 1

                Dim nomefile As String = ds.Tables(0).Rows(i)("NomeAllegato").ToString()
                Dim pathFileAllegato As String = ds.Tables(0).Rows(i)("PathFileAllegato").ToString()

            Next


        Catch ex As Exception
            Return ' In caso di errore, interrompi l'esecuzione

        End Try
    End Sub

    ''' <summary>
    ''' Handles clicks on the order grid. The view column opens the local sales document, and the
    ''' attachments column starts downloading that order's attachments.
    ''' </summary>
    Private Sub dgOrdini_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgOrdini.CellContentClick

        If dgOrdini.Rows.Count = 0 Then Exit Sub

        Dim rig As Integer = dgOrdini.CurrentRow.Index
        Dim col As Integer = dgOrdini.CurrentCell.ColumnIndex

        If dgOrdini.RowCount = 0 Then Exit Sub

        ' The IDOrdine column holds the local document ID, opened as document type 5 to match what
        ' the import registers. colIDOrdineWeb holds the web order ID used for the attachment
        ' query.
        Dim _IDDocumento As Integer = dgOrdini("IDOrdine", rig).Value
        Dim _intIDOrdineWeb As Integer = dgOrdini("colIDOrdineWeb", rig).Value
        Dim _CodCliente As String = dgOrdini("CodCliente", rig).Value

        ' Comparing column indexes decides which button was hit; a click on any other column does
        ' nothing.
        If dgOrdini.Rows.Item(rig).Cells("Visualizza").ColumnIndex = col Then
            AperturaForm.ApriDocumentoDiVendita(Me, _IDDocumento, TIPO_DOCUMENTO_ORDINE_VENDITA, Nothing)
        End If

        If dgOrdini.Rows.Item(rig).Cells("colDownAllegati").ColumnIndex = col Then
            DownAllegati(_intIDOrdineWeb, _IDDocumento)
        End If

    End Sub

    ''' <summary>
    ''' Downloads the attachments of one web order using five WebClients, W1 to W5, each tied to its
    ''' own label, progress bar and status label. Attachments are assigned to slots in query order:
    ''' the first valid row goes to slot 1, and so on.
    ''' </summary>
    Sub DownAllegati(intIDOrdineWeb As Integer, intIDOrdineLocale As Integer)
        ' Nasconde le label e azzera le barre di avanzamento
        prgAll1.Value = 0
        lblAllegato1.Visible = False
        prgAll1.Visible = False
        lblStatus1.Visible = False
        prgAll2.Value = 0
        lblAllegato2.Visible = False
        prgAll2.Visible = False
        lblStatus2.Visible = False
        prgAll3.Value = 0
        lblAllegato3.Visible = False
        prgAll3.Visible = False
        lblStatus3.Visible = False
        prgAll4.Value = 0
        lblAllegato4.Visible = False
        prgAll4.Visible = False
        lblStatus4.Visible = False
        prgAll5.Value = 0
        lblAllegato5.Visible = False
        prgAll5.Visible = False
        lblStatus5.Visible = False
        ' ======================================================================================
        '       LOGICA SCARICO ALLEGATI
        ' ======================================================================================
        ' Se il folder non esiste, crealo
        Dim list As Integer = 1


        ' Per lo scarico degli allegati, iteriamo tramite ID dentro la tabella TabAllegati, ci salviamo i percorsi degli allegati e poi li scarichiamo
        Dim ds As New DataSet()
        ' Reads all attachment rows for the web order. NumOrdine and CodCliente from each row
        ' define both the local folder and the web path.
        ds = cloud._Dataset("SELECT * FROM TabAllegati where IDOrdine ='" & intIDOrdineWeb & "'", "TabAllegati")
        Dim i As Integer
        For i = 0 To ds.Tables(0).Rows.Count - 1
            Dim nomefile As String = ds.Tables(0).Rows(i)("NomeAllegato").ToString()
            Dim pathFileAllegato As String = ds.Tables(0).Rows(i)("PathFileAllegato").ToString()
            Dim _NumDoc As String = ds.Tables(0).Rows(i)("NumOrdine").ToString()
            Dim _CodCliente As String = ds.Tables(0).Rows(i)("CodCliente").ToString()
            ' Rows whose names could break or leave the folder path are skipped. Continue For also
            ' skips list += 1, so a rejected row does not use up a slot.
            If Not NomeElementoPercorsoValido(_CodCliente) OrElse Not NomeElementoPercorsoValido(_NumDoc) OrElse Not NomeElementoPercorsoValido(nomefile) Then Continue For
            Dim strCartellaAllegati As String = _pathAllegati
            strCartellaAllegati += "\" & _CodCliente
            ' Folder layout is _pathAllegati\CodCliente\NumOrdine, and each level is created if
            ' missing.
            If Not Directory.Exists(strCartellaAllegati) Then Directory.CreateDirectory(strCartellaAllegati)
            strCartellaAllegati += "\" & _NumDoc
            If Not Directory.Exists(strCartellaAllegati) Then Directory.CreateDirectory(strCartellaAllegati)

            Dim nomeUnivocoFile As String = Path.Combine(strCartellaAllegati, nomefile)
            ' The slot is chosen by position: row n goes to Wn only if that client is not already
            ' downloading. A busy slot means that attachment is not downloaded in this call, and
            ' rows past the fifth match no branch at all. Example: three attachments with W2 still
            ' busy start downloads only on W1 and W3.
            If Not W1.IsBusy = True And list = 1 Then
                lblAllegato1.Visible = True
                prgAll1.Visible = True
                lblStatus1.Visible = True
                _AllegatiWeb(_NumDoc, _CodCliente, nomefile, list, intIDOrdineLocale)
            End If
            If Not W2.IsBusy = True And list = 2 Then
                lblAllegato2.Visible = True
                prgAll2.Visible = True
                lblStatus2.Visible = True
                _AllegatiWeb(_NumDoc, _CodCliente, nomefile, list, intIDOrdineLocale)
            End If
            If Not W3.IsBusy = True And list = 3 Then
                lblAllegato3.Visible = True
                prgAll3.Visible = True
                lblStatus3.Visible = True
                _AllegatiWeb(_NumDoc, _CodCliente, nomefile, list, intIDOrdineLocale)
            End If
            If Not W4.IsBusy = True And list = 4 Then
                lblAllegato4.Visible = True
                prgAll4.Visible = True
                lblStatus4.Visible = True
                _AllegatiWeb(_NumDoc, _CodCliente, nomefile, list, intIDOrdineLocale)
            End If
            If Not W5.IsBusy = True And list = 5 Then
                lblAllegato5.Visible = True
                prgAll5.Visible = True
                lblStatus5.Visible = True
                _AllegatiWeb(_NumDoc, _CodCliente, nomefile, list, intIDOrdineLocale)
            End If

            ' Advances once per valid row, whether or not a download was started.
            list += 1
        Next
    End Sub


    ''' <summary>
    ''' Builds the local path and the web URL for one attachment and starts an asynchronous download
    ''' on the WebClient picked by count. It then records the file for the local document if it is
    ''' not recorded yet.
    ''' </summary>
    Sub _AllegatiWeb(ByVal strNumDoc As String, ByVal strCodCliente As String, ByVal nomefile As String, ByVal count As Integer, intIDOrdineLocale As Integer)


        Dim _NumDoc As String = Trim(strNumDoc)
        Dim _CodCliente As String = Trim(strCodCliente)
        ' Code and number are trimmed and validated again here, because this method builds the
        ' path on its own from its arguments.
        If Not NomeElementoPercorsoValido(_CodCliente) OrElse Not NomeElementoPercorsoValido(_NumDoc) Then Exit Sub
        ' Verifichiamo se il PATH completo esiste. Altrimenti lo creiamo
        Dim strCartellaAllegati As String = _pathAllegati
        strCartellaAllegati += "\" & _CodCliente
        If Not Directory.Exists(strCartellaAllegati) Then Directory.CreateDirectory(strCartellaAllegati)

        strCartellaAllegati += "\" & _NumDoc
        If Not Directory.Exists(strCartellaAllegati) Then Directory.CreateDirectory(strCartellaAllegati)

        ' The stored file, the URL and the registered name use the name as read; the escaped copy
        ' is used only in the record query.
        Dim nomefileSql As String = Apici(nomefile)
        If Not NomeElementoPercorsoValido(nomefile) Then Exit Sub

        Dim nomeUnivocoFile As String = Path.Combine(strCartellaAllegati, nomefile)

        ' _UrlWebApp is joined without a separator, so it must end with "/". The remote path
        ' mirrors the local folders: client code, order number, then file name.
        Dim websiteUrl As String = _UrlWebApp + "public/AllegatiWeb/" + _CodCliente + "/" + _NumDoc
        ' A count outside 1 to 5 starts no download but still reaches the registration below;
        ' DownAllegati only passes 1 to 5.
        Select Case count
            Case 1
                W1.Credentials = New System.Net.NetworkCredential()
                ' DownloadFileAsync returns at once, and progress and completion arrive through
                ' the W1 event handlers. A file already at the target path is overwritten.
                W1.DownloadFileAsync(New Uri(websiteUrl + "/" + nomefile), nomeUnivocoFile)

            Case 2
                W2.Credentials = New System.Net.NetworkCredential()
                W2.DownloadFileAsync(New Uri(websiteUrl + "/" + nomefile), nomeUnivocoFile)

            Case 3
                W3.Credentials = New System.Net.NetworkCredential()
                W3.DownloadFileAsync(New Uri(websiteUrl + "/" + nomefile), nomeUnivocoFile)

            Case 4
                W4.Credentials = New System.Net.NetworkCredential()
                W4.DownloadFileAsync(New Uri(websiteUrl + "/" + nomefile), nomeUnivocoFile)

            Case 5
                W5.Credentials = New System.Net.NetworkCredential()
                W5.DownloadFileAsync(New Uri(websiteUrl + "/" + nomefile), nomeUnivocoFile)

        End Select

        ' The record is checked and written right after the download starts, not after it
        ' completes, so a download that later fails still has its record. The lookup on local
        ' document ID and file name keeps repeated clicks from adding a second record.
        Dim flgRegistraFileAllegato = cl._sqlScalar_int("SELECT COUNT(*) FROM TabFileAllegati WHERE IDTabella ='" & intIDOrdineLocale & "' AND Nomefile ='" & nomefileSql & "'", Nothing)
        If flgRegistraFileAllegato = 0 Then Sql_RegistraFileAllegato(intIDOrdineLocale, strCartellaAllegati, nomefile)
    End Sub


    ''' <summary>
    ''' Accepts a single path element. It rejects Nothing, any character invalid in a file name
    ''' (which includes both slash types), and names made only of dots and spaces, such as "." or
    ''' "..". Example: "doc.pdf" passes, while ".." and "a\b" fail.
    ''' </summary>
    Private Function NomeElementoPercorsoValido(ByVal nome As String) As Boolean
        If nome Is Nothing Then Return False
        If nome.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then Return False
        ' The Contains(".") test means a name made only of spaces has no dot and is not rejected
        ' by this line.
        If nome.Contains(".") AndAlso nome.Trim(" "c, "."c).Length = 0 Then Return False
        Return True
    End Function


    '########################### GESTIONE DOWNLOAD FILE #########################################################
    Private Sub W1_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles W1.DownloadProgressChanged
        ' WebClient raises its async events on the UI thread here, so controls are updated
        ' directly. The label shows received size, total size and percentage on three lines, using
        ' the {3} newline argument.
        prgAll1.Visible = True
        lblStatus1.Text = String.Format("Bytes ricevuti: {0} {3}Dimensione file: {1} {3}Progresso: {2:N0}%", FormattaDimensione(e.BytesReceived), FormattaDimensione(e.TotalBytesToReceive), e.ProgressPercentage, Environment.NewLine)

        ' Assicurarsi che il ProgressBar non superi il massimo
        If e.TotalBytesToReceive >= 0 Then
            prgAll1.Maximum = CInt(e.TotalBytesToReceive)
            ' Maximum is refreshed to the total before Value is set, which keeps the received count
            ' inside the bar's range.
            prgAll1.Value = CInt(e.BytesReceived)
        End If
    End Sub


    ''' <summary>
    ''' Same as slot 1, for W2 with prgAll2 and lblStatus2.
    ''' </summary>
    Private Sub W2_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles W2.DownloadProgressChanged
        prgAll2.Visible = True
        lblStatus2.Text = String.Format("Bytes ricevuti: {0} {3}Dimensione file: {1} {3}Progresso: {2:N0}%", FormattaDimensione(e.BytesReceived), FormattaDimensione(e.TotalBytesToReceive), e.ProgressPercentage, Environment.NewLine)

        ' Assicurarsi che il ProgressBar non superi il massimo
        If e.TotalBytesToReceive >= 0 Then
            prgAll2.Maximum = CInt(e.TotalBytesToReceive)
            prgAll2.Value = CInt(e.BytesReceived)
        End If
    End Sub

    ''' <summary>
    ''' Same as slot 1, for W3 with prgAll3 and lblStatus3.
    ''' </summary>
    Private Sub W3_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles W3.DownloadProgressChanged
        prgAll3.Visible = True
        lblStatus3.Text = String.Format("Bytes ricevuti: {0} {3}Dimensione file: {1} {3}Progresso: {2:N0}%", FormattaDimensione(e.BytesReceived), FormattaDimensione(e.TotalBytesToReceive), e.ProgressPercentage, Environment.NewLine)

        ' Assicurarsi che il ProgressBar non superi il massimo
        If e.TotalBytesToReceive >= 0 Then
            prgAll3.Maximum = CInt(e.TotalBytesToReceive)
            prgAll3.Value = CInt(e.BytesReceived)
        End If
    End Sub

    ''' <summary>
    ''' Same as slot 1, for W4 with prgAll4 and lblStatus4.
    ''' </summary>
    Private Sub W4_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles W4.DownloadProgressChanged
        prgAll4.Visible = True
        lblStatus4.Text = String.Format("Bytes ricevuti: {0} {3}Dimensione file: {1} {3}Progresso: {2:N0}%", FormattaDimensione(e.BytesReceived), FormattaDimensione(e.TotalBytesToReceive), e.ProgressPercentage, Environment.NewLine)

        ' Assicurarsi che il ProgressBar non superi il massimo
        If e.TotalBytesToReceive >= 0 Then
            prgAll4.Maximum = CInt(e.TotalBytesToReceive)
            prgAll4.Value = CInt(e.BytesReceived)
        End If
    End Sub

    ''' <summary>
    ''' Same as slot 1, for W5 with prgAll5 and lblStatus5.
    ''' </summary>
    Private Sub W5_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles W5.DownloadProgressChanged
        prgAll5.Visible = True
        lblStatus5.Text = String.Format("Bytes ricevuti: {0} {3}Dimensione file: {1} {3}Progresso: {2:N0}%", FormattaDimensione(e.BytesReceived), FormattaDimensione(e.TotalBytesToReceive), e.ProgressPercentage, Environment.NewLine)

        ' Assicurarsi che il ProgressBar non superi il massimo
        If e.TotalBytesToReceive >= 0 Then
            prgAll5.Maximum = CInt(e.TotalBytesToReceive)
            prgAll5.Value = CInt(e.BytesReceived)
        End If
    End Sub

    Private Sub W_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles W1.DownloadProgressChanged
        prgAll1.Visible = True
        lblStatus1.Text = String.Format("Bytes ricevuti: {0} {3}Dimensione file: {1} {3}Progresso: {2:N0}%", FormattaDimensione(e.BytesReceived), FormattaDimensione(e.TotalBytesToReceive), e.ProgressPercentage, Environment.NewLine)

        ' Assicurarsi che il ProgressBar non superi il massimo
        If e.TotalBytesToReceive >= 0 Then
            prgAll1.Maximum = CInt(e.TotalBytesToReceive)
            prgAll1.Value = CInt(e.BytesReceived)
        End If
    End Sub

    ''' <summary>
    ''' Errors from any slot go to the shared lblMsg, so a later error overwrites an earlier one.
    ''' Success only changes the slot's own status label.
    ''' </summary>
    Private Sub W1_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles W1.DownloadFileCompleted
        If e.Error IsNot Nothing Then
            lblMsg.Text = "Si è verificato un errore: " & e.Error.Message
        Else
            lblStatus1.Text = "Completato!"
        End If
    End Sub

    ''' <summary>
    ''' Same completion handling for slot 2, writing success to lblStatus2.
    ''' </summary>
    Private Sub W2_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles W2.DownloadFileCompleted
        If e.Error IsNot Nothing Then
            lblMsg.Text = "Si è verificato un errore: " & e.Error.Message
        Else
            lblStatus2.Text = "Completato!"
        End If
    End Sub

    ''' <summary>
    ''' Same completion handling for slot 3, writing success to lblStatus3.
    ''' </summary>
    Private Sub W3_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles W3.DownloadFileCompleted
        If e.Error IsNot Nothing Then
            lblMsg.Text = "Si è verificato un errore: " & e.Error.Message
        Else
            lblStatus3.Text = "Completato!"
        End If
    End Sub

End Class
