Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each Col_Ins field holds the name of an ARTICOLI column. It is concatenated into the SELECT
    ''' list of both lookups, then read back by the same name, so it must name a real column before
    ''' either public method runs.
    ''' </summary>
    Private Col_InsQtà As String
    Private Col_InsPrzImp As String
    Private Col_InsPrzIvato As String
    Private Col_InsSc1 As String
    Private Col_InsSc2 As String
    Private Col_InsSc3 As String

    Public numRIgaDaMdificare As Integer

    ''' <summary>
    ''' Discounts applied only in edit mode. They replace any customer-card discounts, but
    ''' per-article cell values can still override them later.
    ''' </summary>
    Public valSc1Vend As Single
    Public valSc2Vend As Single
    Public valSc3Vend As Single

    ''' <summary>
    ''' Reads the article from ARTICOLI and resolves VAT code, account, price list, prices,
    ''' discounts and warehouse, each with its own fallbacks. It then fills every cell of one grid
    ''' row, either a new one or the one being edited, and finishes by recalculating the row totals
    ''' and refreshing the touch displays. Lot, size, colour and reference-supplier values come
    ''' straight from the caller.
    ''' </summary>
    Public Sub InserisciArticoloInRiga(ByVal QtaInsArticolo As Decimal, ByVal intIDMagazzino As Integer, ByVal intIDArt As Integer, ByVal bitPrzManualePulsanti As Boolean, ByVal ValprzImponManPulsanti As Decimal,
        ByVal strSerialeLotto As String, ByVal dataScadenzaLotto As Date?, ByVal intIDTaglia As Integer, ByVal intIDColore As Integer, ByVal strColore As String, ByVal strTaglia As String, ByVal ValintIDFornRif As Integer, ByVal ValstrFornRif As String, ByVal dataProduzioneLotto As Date?)
        ' Any exception shows a message box and ends the insertion. A row already added by
        ' Rows.Add keeps whatever cells were filled before the error.
        Try
            Dim Provv As Decimal = 0.0
            Dim Sc1Art As Decimal = 0.0
            Dim Sc2Art As Decimal = 0.0
            Dim Sc3Art As Decimal = 0.0

            Dim NumRiga As Integer = 0
            Dim intIDCodIva As Integer = 0
            Dim IDListino As Integer = 0
            Dim NumReparto As Integer = 0
            Dim intIDContoVend As Integer = 0
            Dim intIDFornitore As Integer = 0
            Dim intipologiaArt As Integer = 0
            Dim intIDMagazzinoAssociato As Integer = 0

            Dim strcodArt As String = ""
            Dim strdescriz As String = ""
            Dim strum As String = ""
            Dim strNumDoc As String = ""
            Dim strcatArt As String = ""
            Dim IDCatart As Integer = 0
            Dim NomeFornitore As String = ""

            Dim aliqDesc As String
            Dim strtipoConto As String
            Dim percentRic As Decimal = 0.0
            Dim prezzoForn As Decimal = 0.0
            Dim prezzoFornIvato As Decimal = 0.0
            Dim prz As Decimal = 0.0
            Dim przIvato As Decimal = 0.0

            ' The selected price list drives the VAT and price lookups in TabListiniPrezzi and the
            ' markup lookup, and it is also stored on the row.
            IDListino = DbInteger(cmbListino.SelectedValue) 'TabellaListino

            ' The document number is the trimmed texts of the three labels joined with no
            ' separator. For example, "15" and "/B" and an empty third label give "15/B".
            strNumDoc = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text)
            ' These assignments write form-level fields, not locals, so the last inserted article
            ' leaves them holding the current customer, date and year.
            intIDCliente = DbInteger(txtIDCliente.Text)
            DataDocumento = DataDoc.Value.Date
            intAnnoDocumento = DataDocumento.Year

            ' Without any reparto/VAT association the method opens the association dialog and then
            ' exits. The article is not inserted, even if the user completes the dialog.
            Dim pp As Boolean = SQL_verEsistRecordInARTICOLI_REPARTI(Nothing)
            If pp = False Then
                MessageBoxAutoClose.Show("Associare i reparti alle aliquote Iva", "Attenzione")
                GestIvaRepartiCassa.ShowDialog()
                Exit Sub
            End If

            ' The fixed columns feed the row data. The six Col_Ins columns are fetched only so
            ' that the per-article cell values can be read later from the same reader.
            Dim selDammiDati As String = "SELECT IDTipologiaArticolo, IDMagazzinoAssociato, CodiceArticolo, Descrizione, UM, IDcategorie, " &
                                    "Provvigione, IDContoAcquisti, IDContoVendita, IDAnagraficaFornitore, UltimoFornitore, PrezzoFornitore, PrezzoFornitoreIvato, " &
                                    "Sc1Art, Sc2Art, Sc3Art, " & Col_InsQtà & ", " & Col_InsPrzImp & ", " & Col_InsPrzIvato & ", " & Col_InsSc1 & ", " & Col_InsSc2 & ", " & Col_InsSc3 & " FROM ARTICOLI WHERE IDArticolo = " & intIDArt

            Using sqlCmdDatiArt As SqlClient.SqlCommand = cl._command_for_SqlDataReader(selDammiDati)
                ' CloseConnection makes disposing the reader at the end of the Using block also
                ' close the connection that the command opened.
                Using sqlDatReadDatiArt As SqlClient.SqlDataReader = sqlCmdDatiArt.ExecuteReader(CommandBehavior.CloseConnection) 'effettuo lettura dati articolo
                    ' A missing article gives no rows, so nothing is added and only
                    ' selezionaDisplay runs. Every row returned for this IDArticolo would fill its
                    ' own grid row.
                    While sqlDatReadDatiArt.Read 'esistono dati per procedere con l'inserimento dell'articolo in riga:
                        intipologiaArt = DbInteger(ReaderValue(sqlDatReadDatiArt, "IDTipologiaArticolo"))

                        strcodArt = SafeText(ReaderValue(sqlDatReadDatiArt, "CodiceArticolo")).Trim
                        strdescriz = SafeText(ReaderValue(sqlDatReadDatiArt, "Descrizione")).Trim
                        strum = SafeText(ReaderValue(sqlDatReadDatiArt, "UM")).Trim
                        IDCatart = DbInteger(ReaderValue(sqlDatReadDatiArt, "IDcategorie"))
                        Provv = DbDecimal(ReaderValue(sqlDatReadDatiArt, "Provvigione"))
                        strcatArt = SQL_RicavacategoriaXID(IDCatart)
                        'cerco il magazzino associato all'ARTICOLO (IDMagazzinoAssociato):
                        intIDMagazzinoAssociato = DbInteger(ReaderValue(sqlDatReadDatiArt, "IDMagazzinoAssociato"))
                        ' Comparing an Integer with Nothing in VB compares it with 0. A zero or
                        ' empty sales account on the article therefore falls back to the default
                        ' account in TAB_PARAMETRI.
                        If DbInteger(ReaderValue(sqlDatReadDatiArt, "IDContoVendita")) = Nothing Then
                            intIDContoVend = cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)
                        Else
                            intIDContoVend = DbInteger(ReaderValue(sqlDatReadDatiArt, "IDContoVendita"))
                        End If
                        intIDFornitore = DbInteger(ReaderValue(sqlDatReadDatiArt, "IDAnagraficaFornitore"))

                        NomeFornitore = SafeText(ReaderValue(sqlDatReadDatiArt, "UltimoFornitore")).Trim
                        prezzoForn = DbDecimal(ReaderValue(sqlDatReadDatiArt, "PrezzoFornitore"))                                                                 'prezzo rilevato dalla scheda Art
                        prezzoFornIvato = DbDecimal(ReaderValue(sqlDatReadDatiArt, "PrezzoFornitoreIvato"))                                                       'prezzo Ivato rilevato dalla scheda Art

                        '######################################################### CONTROLLO SE ESISTENO LISTINI VECC per il Cliente del Doc interessato ###############################################################
                        If intIDCliente <> Nothing Then                                                        'se l'utente ha definito un cliente per il doc
                            ' With a customer set, the customer's SelezionataIVA flag decides the
                            ' VAT source. When True, the customer's default VAT code is used.
                            ' Otherwise the code comes from the price-list row for this article
                            ' and list.
                            Dim selSETLOCCprezzi As Boolean = cl.sqlScalar_bit("SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDCliente)
                            If selSETLOCCprezzi = True Then                                 'sono disponibili solo listini locali---> si può avere anche la situaz con listini variabili con bitPrezzModificabileIvato=True ed a True
                                'è stao scelto un cliente predefinito per il dettglio interessato:
                                intIDCodIva = SQL_IvaPredefinitaCliente(intIDCliente)
                            Else                            'qua il prezzo come fà il prg a prenderlo dalle tabelle prezzi (TabListiniPrezzi)
                                'cerco l'idICodIva dell'articolo selezionato:
                                intIDCodIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM TabListiniPrezzi WHERE IDArticolo = " & intIDArt & " AND IDListino = " & IDListino, Nothing)
                            End If

                            ' Customer-card discounts are loaded only while opzUltimoPrezzoCliente
                            ' is unchecked. Otherwise the three discounts stay 0 unless edit mode
                            ' or per-article cell values set them.
                            If _VisStatoCheckBox("opzUltimoPrezzoCliente", "") = False Then
                                Sc1Art = DbDecimal(cl._sqlScalar_dec("SELECT Sconto1 FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDCliente))    'Sconti della scheda Cliente publico
                                Sc2Art = DbDecimal(cl._sqlScalar_dec("SELECT Sconto2 FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDCliente))    'Sconti della scheda Cliente publico
                                Sc3Art = DbDecimal(cl._sqlScalar_dec("SELECT Sconto3 FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDCliente))    'Sconti della scheda Cliente publico
                            End If
                        Else
                            ' Without a customer the VAT code comes only from the price-list row.
                            ' If that row is absent, it stays 0 until the ARTICOLI fallback
                            ' further down.
                            intIDCodIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM TabListiniPrezzi WHERE IDArticolo = " & intIDArt & " AND IDListino = " & IDListino, Nothing)
                        End If

                        aliqDesc = SQL_RicavaAliqIva(intIDCodIva)


                        ' The markup percentage is stored on the row in nCol_percentRic and is not
                        ' used in any price computed here.
                        percentRic = SQL_ricavaPercRic(intIDArt, IDListino)

                        ' Every returned price-list row overwrites prz and przIvato, so the last
                        ' row wins. For example, rows priced 10 then 12 leave 12. With no rows
                        ' both prices stay 0.
                        Dim DsPrz As DataSet = SQL_TabListiniPrezzi(intIDArt, IDListino)
                        If DsPrz IsNot Nothing Then
                            If DsPrz.Tables.Count > 0 Then    '########## verifichiamo che ci sono articoli da inserire per quella categoria
                                If DsPrz.Tables(0).Rows.Count > 0 Then    '########## verifichiamo che ci sono articoli da inserire per quella categoria
                                    For j = 0 To DsPrz.Tables(0).Rows.Count - 1
                                        prz = DbDecimal(DsPrz.Tables(0).Rows(j).Item("Prezzo"))                                     'prezzo rilevato dalla Tabella listini
                                        przIvato = DbDecimal(DsPrz.Tables(0).Rows(j).Item("PrezzoIvato"))           'prezzo Ivato rilevato dalla Tabella listini
                                    Next
                                End If
                            End If
                        End If

                        ' A price typed on the touch buttons replaces the list's net price. The
                        ' gross price is recomputed from the VAT code as resolved at this point,
                        ' and again after the ARTICOLI fallback below.
                        If bitPrzManualePulsanti = True Then
                            prz = ValprzImponManPulsanti
                            przIvato = CalcoloIVA(prz, intIDCodIva)                                                             'lo ricalcolo perchèp potr essere stata effettuatuna variazione percentIVA
                        End If

                        ' For a new row the index is RowCount read before Rows.Add, so the index
                        ' of the added row. For example, with 3 rows NumRiga is 3, the fourth row.
                        If bitmodificaInRiga = False Then
                            NumRiga = dgDettagli.RowCount
                            dgDettagli.Rows.Add()
                        Else ' è stato attivato il bitmodificaInRiga da pulsante di modifica
                            'altrimenti sto modificando
                            NumRiga = numRIgaDaMdificare
                            Sc1Art = valSc1Vend
                            Sc2Art = valSc2Vend
                            Sc3Art = valSc3Vend
                        End If


                        ' Identification and description cells. The VAT-code cell gets the value
                        ' known now and is rewritten further down after the fallback.
                        dgDettagli.Item(nCol_IDDocumento, NumRiga).Value = intIDFattura
                        dgDettagli.Item(nCol_NumDoc, NumRiga).Value = strNumDoc
                        dgDettagli.Item(nCol_CodArticolo, NumRiga).Value = strcodArt
                        dgDettagli.Item(nCol_Descrizione, NumRiga).Value = strdescriz
                        dgDettagli.Item(nCol_categoria, NumRiga).Value = strcatArt
                        dgDettagli.Item(nCol_UnitàM, NumRiga).Value = strum
                        dgDettagli.Item(nCol_IDCodIva, NumRiga).Value = intIDCodIva
                        dgDettagli.Item(nCol_Listino, NumRiga).Value = IDListino

                        ' Typology 99 rows get blank VAT and account cells. All other rows get a
                        ' fallback VAT code, and each of these cells shows a description followed
                        ' by "(Apri...)", or a prompt text when its ID is 0.
                        If intipologiaArt <> 99 Then 'non è una riga di commento
                            If intIDCodIva = 0 Then
                                ' The VAT code taken from ARTICOLI here is the one later stored in
                                ' nCol_IDCodIva and used for the reparto number and for
                                ' scorporoIVA.
                                intIDCodIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = " & intIDArt, Nothing)
                                If bitPrzManualePulsanti = True Then przIvato = CalcoloIVA(prz, intIDCodIva)
                            End If
                            If intIDCodIva = 0 Then
                                dgDettagli.Item(nCol_AliquotaIVA, NumRiga).Value = "Selezionare Aliquota"
                            Else
                                dgDettagli.Item(nCol_AliquotaIVA, NumRiga).Value = SQL_RicavaDescrIva(intIDCodIva).ToString & "  (Apri...)"
                            End If
                            If intIDContoVend = 0 Then
                                dgDettagli.Item(ncol_TipoConto, NumRiga).Value = "Tipo di Conto  (Apri...)"
                            Else
                                strtipoConto = SafeText(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = " & intIDContoVend)).Trim
                                dgDettagli.Item(ncol_TipoConto, NumRiga).Value = strtipoConto & "  (Apri...)"
                            End If
                        Else
                            dgDettagli.Item(nCol_AliquotaIVA, NumRiga).Value = ""
                            dgDettagli.Item(ncol_TipoConto, NumRiga).Value = ""
                        End If

                        ' A non-zero article ID shows the price-list and warehouse names. An ID of
                        ' 0 leaves both cells blank but still stores the hidden warehouse ID.
                        If intIDArt <> Nothing Then
                            If IDListino = 0 Then
                                dgDettagli.Item(ncol_ModListino, NumRiga).Value = "Nessun Listino"
                            Else
                                dgDettagli.Item(ncol_ModListino, NumRiga).Value = RicavaNomeListino(IDListino) & "  (Apri...)"
                            End If
                            ' Warehouse priority: the article's associated warehouse, then the
                            ' caller's warehouse, then IDMagazzinoPredef, then 1. For example,
                            ' caller 2 with associated 0 gives 2, and associated 3 gives 3.
                            If intIDMagazzinoAssociato <> Nothing Then intIDMagazzino = intIDMagazzinoAssociato 'modificato il 13/09/19
                            If intIDMagazzino = Nothing Then
                                Dim idmagpred As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
                                If idmagpred <> Nothing Then
                                    intIDMagazzino = idmagpred
                                Else
                                    intIDMagazzino = 1
                                End If
                            End If

                            Dim strMagazzino As String = SafeText(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = " & intIDMagazzino)).Trim
                            dgDettagli.Item(nCol_Magazzino, NumRiga).Value = strMagazzino & "  (Apri...)"
                            ' The location text depends on both the article and the warehouse
                            ' finally chosen, so it must be computed after the fallback chain
                            ' above.
                            Dim StrUbicazione As String = FiltraUbicazione(intIDArt, intIDMagazzino)
                            dgDettagli("colUbicazioneMag", NumRiga).Value = StrUbicazione
                        Else
                            dgDettagli.Item(ncol_ModListino, NumRiga).Value = ""
                            dgDettagli.Item(nCol_Magazzino, NumRiga).Value = ""
                        End If
                        ' This hidden warehouse ID is what RilevaNumRigaArtIns and
                        ' VerificaArticoloInDatagrid compare against when deciding whether to
                        ' merge a later insertion into this row.
                        dgDettagli("colIDMagazzino", NumRiga).Value = intIDMagazzino    ' è nascosta

                        dgDettagli.Item(nCol_IDTipoConto, NumRiga).Value = intIDContoVend
                        ' Per-article cell values are read from the still-open reader and replace
                        ' quantity, prices and discounts. Only non-zero values win, so an empty or
                        ' 0 column keeps the value resolved earlier.
                        If _VisStatoCheckBox("chkInsValoriInCella", "selezionaArt") = True Then

                            Dim qtaInCella As Decimal = DbDecimal(ReaderValue(sqlDatReadDatiArt, Col_InsQtà))
                            Dim przImpInCella As Decimal = DbDecimal(ReaderValue(sqlDatReadDatiArt, Col_InsPrzImp))
                            Dim przIvatoInCella As Decimal = DbDecimal(ReaderValue(sqlDatReadDatiArt, Col_InsPrzIvato))
                            Dim sc1InCella As Decimal = DbDecimal(ReaderValue(sqlDatReadDatiArt, Col_InsSc1))
                            Dim sc2InCella As Decimal = DbDecimal(ReaderValue(sqlDatReadDatiArt, Col_InsSc2))
                            Dim sc3InCella As Decimal = DbDecimal(ReaderValue(sqlDatReadDatiArt, Col_InsSc3))

                            If qtaInCella <> Nothing Then
                                QtaInsArticolo = qtaInCella
                            End If
                            If przImpInCella <> Nothing Then
                                prz = przImpInCella
                            End If
                            If przIvatoInCella <> Nothing Then
                                przIvato = przIvatoInCella
                            End If
                            If sc1InCella <> Nothing Then
                                Sc1Art = sc1InCella
                            End If
                            If sc2InCella <> Nothing Then
                                Sc2Art = sc2InCella
                            End If
                            If sc3InCella <> Nothing Then
                                Sc3Art = sc3InCella
                            End If
                        End If

                        ' The quantity is written here and negated later for a returned item.
                        dgDettagli.Item(nCol_Quantità, NumRiga).Value = QtaInsArticolo
                        dgDettagli.Item(nCol_PrzUnit4dec, NumRiga).Value = prz

                        'se è selezionato il campo IvaInclusaInArticolo livando prezzi IVATI
                        If opzInsPrzIvato.Checked = True Then
                            ' In gross-price entry mode the net cells are derived from the gross
                            ' price by scorporoIVA. Any net price from the list, the buttons or
                            ' the article cells is then discarded.
                            dgDettagli.Item(ncol_PrzIvaIncl, NumRiga).Value = przIvato
                            Dim przScorporato As Decimal = scorporoIVA(przIvato, intIDCodIva)
                            dgDettagli.Item(nCol_PrzUnit4dec, NumRiga).Value = przScorporato
                            dgDettagli.Item(nCol_PrzIvaEscl, NumRiga).Value = przScorporato
                        Else
                            ' Net-price entry: the net price goes to both net cells, and the gross
                            ' price is shown as resolved, without being recomputed from prz.
                            dgDettagli.Item(nCol_PrzUnit4dec, NumRiga).Value = prz
                            dgDettagli.Item(nCol_PrzIvaEscl, NumRiga).Value = prz
                            dgDettagli.Item(ncol_PrzIvaIncl, NumRiga).Value = przIvato
                        End If

                        dgDettagli.Item(nCol_Sconto1, NumRiga).Value = Sc1Art
                        dgDettagli.Item(nCol_Sconto2, NumRiga).Value = Sc2Art
                        dgDettagli.Item(nCol_Sconto3, NumRiga).Value = Sc3Art
                        dgDettagli.Item(nCol_IDarticolo, NumRiga).Value = intIDArt
                        dgDettagli.Item(nCol_IDCodIva, NumRiga).Value = intIDCodIva
                        dgDettagli.Item(nCol_Anno, NumRiga).Value = intAnnoDocumento
                        dgDettagli.Item(nCol_IDCategorie, NumRiga).Value = IDCatart
                        dgDettagli.Item(nCol_Provv, NumRiga).Value = Provv
                        dgDettagli.Item(nCol_percentRic, NumRiga).Value = percentRic
                        dgDettagli.Item(nCol_prezzoAcquisto, NumRiga).Value = prezzoForn
                        dgDettagli.Item(ncol_przAcquistoIvato, NumRiga).Value = prezzoFornIvato

                        ' Withholding calculation is always enabled on a newly filled row.
                        dgDettagli.Item(nCol_CalcRitAcconto, NumRiga).Value = True

                        ' Typology 5 rows are stored with stock unloading off. Every other
                        ' typology unloads stock.
                        If intipologiaArt = 5 Then       'è un servizio
                            dgDettagli.Item(nCol_ScaricaMagazzino, NumRiga).Value = False
                        Else
                            dgDettagli.Item(nCol_ScaricaMagazzino, NumRiga).Value = True
                        End If

                        ' The reparto follows the final VAT code, so it is computed after the
                        ' ARTICOLI fallback.
                        NumReparto = SQL_RicavaNumReparto(intIDCodIva)

                        dgDettagli.Item(ncol_NumReparto, NumRiga).Value = NumReparto
                        FormattaCellaLottiEScadenze(NumRiga, intipologiaArt)
                        FormattaCellaPrezziEImporti(NumRiga)

                        dgDettagli.Item(ncol_SerialeLotto, NumRiga).Value = SafeText(strSerialeLotto).Trim
                        ' CType(Nothing, Object) makes the If result typed Object. A bare Nothing
                        ' would make it a Date and store the minimum date in place of an empty
                        ' cell.
                        dgDettagli.Item(ncol_DataScadLotto, NumRiga).Value = If(dataScadenzaLotto.HasValue, dataScadenzaLotto.Value.Date, CType(Nothing, Object))
                        dgDettagli.Item(ncol_IDTipologiaArt, NumRiga).Value = intipologiaArt
                        dgDettagli.Item(ncol_IDTaglia, NumRiga).Value = intIDTaglia
                        dgDettagli.Item(ncol_IDColore, NumRiga).Value = intIDColore
                        dgDettagli.Item(ncol_Colore, NumRiga).Value = SafeText(strColore).Trim
                        dgDettagli.Item(ncol_Taglia, NumRiga).Value = SafeText(strTaglia).Trim
                        dgDettagli.Item(ncol_IdFornRif, NumRiga).Value = ValintIDFornRif
                        dgDettagli.Item(ncol_NomeFornRif, NumRiga).Value = SafeText(ValstrFornRif).Trim
                        dgDettagli.Item(nCol_DataProdLotto, NumRiga).Value = If(dataProduzioneLotto.HasValue, dataProduzioneLotto.Value.Date, CType(Nothing, Object))
                        ' A returned item is flagged and its quantity negated after the earlier
                        ' write. For example, quantity 2 is stored as -2.
                        If bitArticoloReso = True Then
                            dgDettagli.Item(ncol_reso, NumRiga).Value = True
                            dgDettagli.Item(nCol_Quantità, NumRiga).Value = -1 * QtaInsArticolo
                        End If
                        ' These named columns get the supplier from the article card, separately
                        ' from the caller-supplied reference supplier written to ncol_IdFornRif
                        ' above.
                        dgDettagli("IdFornRiferimento", NumRiga).Value = intIDFornitore
                        dgDettagli("NomeFornitoreRif", NumRiga).Value = NomeFornitore

                        '### giacenze 
                        dgDettagli.Item(ncol_Giacenza, NumRiga).Value = SQL_RicavaGiacenzaArticoloPerTipologiaArt(intIDArt, intIDMagazzino, intipologiaArt, SafeText(strTaglia).Trim, SafeText(strColore).Trim, SafeText(strSerialeLotto).Trim, dataScadenzaLotto, dataProduzioneLotto, ValintIDFornRif, 0)

                        '##########################################################END NLOCCO PER LE MODALITà DI INSERIMENTO ESTERNO  ##########################################################

                        'selezione della riga inserita:
                        SelezionaRigaInserita(NumRiga)

                        'calcola imp e importo ivato:
                        CalcoliInDettagli(NumRiga)

                        'PER VISUALIZZARE IMPORTO RIGA, SCONTO RIGA E IVATO RIGA SUI DISPLAY DEL TOUCHSCREEN

                        ScriviDescrizioneDisplay(NumRiga)

                        If CollectionArtInDoc.Count > 0 Then NumRiga += 1
                    End While
                End Using 'SqlClient.SqlDataReader
            End Using
            ' The display refresh runs once after the reader and connection are closed, whether or
            ' not a row was filled.
            selezionaDisplay()
        Catch ex As Exception
            ' The message carries only the exception text and does not undo changes already made
            ' to the grid.
            MessageBox.Show("Errore durante l'inserimento dell'articolo in riga." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore inserimento articolo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' If return mode is off and the article already sits in a non-returned row with the same stored warehouse, the method
    ''' adds qtaDaInserire to that row's quantity, optionally reapplies the per-article cell values,
    ''' recalculates the row and refreshes the displays. Otherwise it delegates to
    ''' InserisciArticoloInRiga with empty lot, size and colour data.
    ''' </summary>
    Public Sub VerificaArticoloInDatagrid(ByVal intIDArt As Integer, ByVal qtaDaInserire As Decimal, ByVal intIDMag As Integer,
                                      ByVal bitPrzManualePulsanti As Boolean, ByVal ValprzImponManPulsanti As Decimal, ByVal ValintIDFornRif As Integer, ByVal ValstrFornRif As String)
        ' POSSO AVERE IN UNA DGComboMagazzini.SelectedIndex una DGLinkLabel o una DGTextBox Non effettuo il test errato if IlCbx.Selectedindex <> Nothing
        Dim ValinsValoreInCelle As Boolean
        ' The option is read once and then applies to every row returned by the lookup below.
        ValinsValoreInCelle = _VisStatoCheckBox("chkInsValoriInCella", "selezionaArt")

        Dim QtaDoc As Decimal

        Dim numrigaDoc As Integer = 0
        Dim intIDArtDelGrid As Integer = 0

        ' A return value of 0 means either "found at row 0" or "not found". Row 0 is read either
        ' way, and the ID comparison below decides whether it really matches.
        numrigaDoc = RilevaNumRigaArtIns(intIDArt, intIDMag)
        intIDArtDelGrid = dgDettagli.Item(nCol_IDarticolo, numrigaDoc).Value

        Dim intIDMagDelGrid As Integer = dgDettagli("colIDMagazzino", numrigaDoc).Value
        Dim prz As Decimal = dgDettagli.Item(nCol_PrzUnit4dec, numrigaDoc).Value   'prezzo per la specifica riga

        Dim przIvato As Decimal = dgDettagli.Item(ncol_PrzIvaIncl, numrigaDoc).Value 'prezzo Ivato per la specifica riga

        Dim sc1InCella As Decimal = dgDettagli.Item(nCol_Sconto1, numrigaDoc).Value
        Dim sc2InCella As Decimal = dgDettagli.Item(nCol_Sconto2, numrigaDoc).Value
        Dim sc3InCella As Decimal = dgDettagli.Item(nCol_Sconto3, numrigaDoc).Value

        ' A row marked as returned never takes further quantity. Adding the same article then
        ' creates a separate normal row.
        Dim bitISReso As Boolean = dgDettagli.Item(ncol_reso, numrigaDoc).Value

        ' The stored warehouse may be the article's associated warehouse rather than the one
        ' passed at insertion, so a merge happens only when intIDMag equals that stored value.
        If intIDArt = intIDArtDelGrid And intIDMag = intIDMagDelGrid And bitISReso = False And bitArticoloReso = False Then                              'stessa riga e prendo i valori già inseriti e li riscrivo con +1

            'quindi se trova che l'articolo è già stato inserito in DGDoc incrementa la quantità:
            QtaDoc = dgDettagli.Item(nCol_Quantità, numrigaDoc).Value
            ' The quantities are summed: for example, 2 already in the row plus 1 gives 3.
            QtaDoc = QtaDoc + qtaDaInserire
            dgDettagli.Item(nCol_Quantità, numrigaDoc).Value = QtaDoc                         'scrive nella cella Qta
            ' The merged row unloads stock except for typology 5, as in the insert path.
            dgDettagli.Item(nCol_ScaricaMagazzino, numrigaDoc).Value = (DbInteger(dgDettagli.Item(ncol_IDTipologiaArt, numrigaDoc).Value) <> 5)

            '#########################################################################
            Dim selDammiCaratteriSconti As String = "SELECT " & Col_InsQtà & ", " & Col_InsPrzImp & ", " & Col_InsPrzIvato & ", " & Col_InsSc1 & ", " & Col_InsSc2 & ", " & Col_InsSc3 & " FROM ARTICOLI WHERE IDArticolo = " & intIDArt
            ' The same Col_Ins columns as in the insert path, re-read so that the merged row
            ' follows the article's cell values again.
            Using cmdCaratteriSconti As SqlClient.SqlCommand = cl._command_for_SqlDataReader(selDammiCaratteriSconti)
            Using sdrCaratteriSconti As SqlClient.SqlDataReader = cmdCaratteriSconti.ExecuteReader(CommandBehavior.CloseConnection) 'effettuo lettura dati articolo
            ' With no matching article the loop is skipped, but the summed quantity written above
            ' stays in the row.
            While sdrCaratteriSconti.Read
                If ValinsValoreInCelle = True Then
                    '########################################################## RICALCOLO DOPO INSERIMENTO DOC E QUETA RIGA CON PRODOTTO GIà PRESENTE##################################################################################

                    Dim qtaInCella As Decimal
                    ' A DBNull column becomes 0, and 0 counts as "no value" in the test below, so
                    ' it never overrides.
                    If sdrCaratteriSconti(Col_InsQtà) Is DBNull.Value Then
                        qtaInCella = 0
                    Else
                        qtaInCella = sdrCaratteriSconti(Col_InsQtà)
                    End If

                    ' A per-article quantity is added in place of the quantity passed in, as the
                    ' insert path does. For example, 3 in the row with a cell value of 2 gives 5.
                    If qtaInCella <> Nothing Then
                        'NEL CASO CHE SIa PRESENTE IL CARATTERE IN ARTICOLO
                        QtaDoc = QtaDoc - qtaDaInserire + qtaInCella
                    End If

                    ' The prices and discounts follow the same rule: a null or 0 value keeps the
                    ' value already in the row.
                    Dim przImpInCella As Decimal
                    If sdrCaratteriSconti(Col_InsPrzImp) Is DBNull.Value Then
                        przImpInCella = 0
                    Else
                        przImpInCella = sdrCaratteriSconti(Col_InsPrzImp)
                    End If

                    If przImpInCella <> Nothing Then
                        prz = przImpInCella
                    End If

                    Dim przIvatoInCella As Decimal
                    If sdrCaratteriSconti(Col_InsPrzIvato) Is DBNull.Value Then
                        przIvatoInCella = 0
                    Else
                        przIvatoInCella = sdrCaratteriSconti(Col_InsPrzIvato)
                    End If

                    If przIvatoInCella <> Nothing Then
                        przIvato = przIvatoInCella
                    End If

                    Dim sc1Articolo As Decimal
                    If sdrCaratteriSconti(Col_InsSc1) Is DBNull.Value Then
                        sc1Articolo = 0
                    Else
                        sc1Articolo = sdrCaratteriSconti(Col_InsSc1)
                    End If

                    If sc1Articolo <> Nothing Then
                        sc1InCella = sc1Articolo
                    End If

                    Dim sc2Articolo As Decimal
                    If sdrCaratteriSconti(Col_InsSc2) Is DBNull.Value Then
                        sc2Articolo = 0
                    Else
                        sc2Articolo = sdrCaratteriSconti(Col_InsSc2)
                    End If

                    If sc2Articolo <> Nothing Then
                        sc2InCella = sc2Articolo
                    End If

                    Dim sc3Articolo As Decimal
                    If sdrCaratteriSconti(Col_InsSc3) Is DBNull.Value Then
                        sc3Articolo = 0
                    Else
                        sc3Articolo = sdrCaratteriSconti(Col_InsSc3)
                    End If

                    If sc3Articolo <> Nothing Then
                        sc3InCella = sc3Articolo
                    End If
                End If

                ' When the option is off these writes put back the row's own values. Both net
                ' cells get prz without scorporo, even in gross-price entry mode.
                dgDettagli.Item(nCol_Quantità, numrigaDoc).Value = QtaDoc

                dgDettagli.Item(nCol_PrzUnit4dec, numrigaDoc).Value = prz
                dgDettagli.Item(nCol_PrzIvaEscl, numrigaDoc).Value = prz
                dgDettagli.Item(ncol_PrzIvaIncl, numrigaDoc).Value = przIvato

                dgDettagli.Item(nCol_Sconto1, numrigaDoc).Value = sc1InCella
                dgDettagli.Item(nCol_Sconto2, numrigaDoc).Value = sc2InCella
                dgDettagli.Item(nCol_Sconto3, numrigaDoc).Value = sc3InCella

            End While
            End Using
            End Using

            ' The totals are recalculated only after all cells are updated, then the row is
            ' selected and its figures are written to the displays.
            CalcoliInDettagli(numrigaDoc)

            SelezionaRigaInserita(numrigaDoc)
            'PER VISUALIZZARE IMPORTO RIGA, SCONTO RIGA E IVATO RIGA SUI DISPLAY DEL TOUCHSCREEN
            ScriviDescrizioneDisplay(numrigaDoc)
            '#########################################################################
        Else
            'di nuovo inserisce una riga da zero
            InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, bitPrzManualePulsanti, ValprzImponManPulsanti, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, ValintIDFornRif, ValstrFornRif, Nothing)
        End If
        ' On the new-row path this refreshes the display a second time, because
        ' InserisciArticoloInRiga already ends with the same call.
        selezionaDisplay()
    End Sub

    ''' <summary>
    ''' The function has no As clause, so it returns Object and callers convert the result. It scans
    ''' every row and keeps the last one matching both article and warehouse. For example, matches
    ''' at rows 1 and 4 return 4. No match returns 0.
    ''' </summary>
    Public Function RilevaNumRigaArtIns(ByVal intArt As Integer, ByVal intIDMag As Integer)
        Dim numRigaTrovata As Integer = 0
        ' The bound includes RowCount, but the test exits at that value, so only rows 0 to
        ' RowCount-1 are read. An empty grid returns 0 at once.
        For z As Integer = 0 To dgDettagli.RowCount
            If z = dgDettagli.RowCount Then
                Exit For
            Else
                ' An empty cell converts to 0, so an unfilled row never matches a non-zero article
                ' ID.
                Dim intIDArtDelGrid As Integer = Convert.ToInt32(dgDettagli.Item(nCol_IDarticolo, z).Value)
                Dim d As Integer = Convert.ToInt32(dgDettagli.Item("colIDMagazzino", z).Value)
                If intArt = intIDArtDelGrid And intIDMag = d Then ' è già stato inserito
                    numRigaTrovata = z
                End If
            End If
        Next
        Return numRigaTrovata
    End Function
End Class
