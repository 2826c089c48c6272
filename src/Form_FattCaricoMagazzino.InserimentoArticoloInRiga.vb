Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports _4_Table


Partial Public Class Form_FattCaricoMagazzino
    Inherits Form


    ''' <summary>
    ''' Builds one detail row from the ARTICOLI record with ID intIDArt. It works out the account,
    ''' VAT code, net and gross unit price, three discounts, cost centre and warehouse, and writes
    ''' them into dgDettagli. In edit mode it overwrites row numRIgaDaMdificare; otherwise it
    ''' appends a new row. It finishes by recalculating and selecting the row. The lot, size and
    ''' colour arguments are copied into the row unchanged. Both the barcode handler and
    ''' VerificaArticoloSerialeLottoInDatagrid insert rows through here.
    ''' </summary>
    Public Sub InserisciArticoloInRiga(ByVal QtaInsArticolo As Decimal, ByVal intIDMagazzino As Integer, ByVal intIDArt As Integer, ByVal strSerialeLOtto As String, ByVal dataScadenzaLotto As Date?, ByVal intIDTaglia As Integer, ByVal intIDColore As Integer,
                                        ByVal strCOlore As String, ByVal strTaglia As String, ByVal ValintIDFornRif As Integer, ByVal ValstrFornRif As String, ByVal dataProduzioneLotto As Date?)

        Dim intRiga As Integer = 0
        Dim strDescr As String
        Dim strUnitàm As String
        Dim strCodice As String
        ' Nothing on an Integer gives 0, and 0 is treated below as "no VAT code found".
        Dim intIDCiva As Integer = Nothing
        Dim val1TipoArt As Integer
        ' The stored document number is the two boxes joined after trimming, e.g. "125" and "/A"
        ' give "125/A".
        Dim strNumDOc As String = Trim(txtNumDoc.Text) & Trim(cmbNr2.Text)
        Dim IDFornitoreRif As Integer = DbInteger(txtIDFornitore.Text)
        Dim cmbCdC As Integer = DbInteger(cmbCentriDiCosto.SelectedValue)
        ' DataDocumento and intAnnoDocumento are form-level fields refreshed on every insert, so
        ' each row's year column follows the registration date currently shown.
        DataDocumento = dteDataRegDoc.Value.Date
        intAnnoDocumento = DbInteger(DataDocumento.Year)

        ''QUERY
        Dim strQUeryArt As String = "SELECT IDTipologiaArticolo, IDMagazzinoAssociato, CodiceArticolo,  Descrizione, UM, IDcategorie, " &
                                          "Provvigione, IDContoAcquisti, IDContoVendita, IDAnagraficaFornitore, UltimoFornitore, PrezzoFornitore, PrezzoFornitoreIvato ,Sc1Forn, Sc2Forn, Sc3Forn, " &
                                          "PrzAcqScontato, PrzAcqScontatoIvato  , " & Col_InsQtà & ", " & Col_InsPrzImp & ", " & Col_InsPrzIvato & ", " & Col_InsSc1 & ", " & Col_InsSc2 & ", " & Col_InsSc3 & " FROM ARTICOLI WHERE IDArticolo = " & intIDArt
        ' The insertion columns named by Col_InsQtà, Col_InsPrzImp and the others are appended to
        ' the select list, so the reader also carries the per-article override values used further
        ' down.
        Dim readerArt As SqlDataReader = VariabiliGlobali.cl._command_for_SqlDataReader(strQUeryArt).ExecuteReader(CommandBehavior.CloseConnection)

        ' The query filters on a single IDArticolo, so the body runs once for a matching article
        ' and not at all when no ARTICOLI row has that ID, in which case no grid row is added.
        Do While readerArt.Read = True

            val1TipoArt = readerArt("IDTipologiaArticolo")
            strCodice = Trim(readerArt("CodiceArticolo"))
            strDescr = Trim(readerArt("Descrizione"))
            strUnitàm = Trim(readerArt("UM"))
            Dim intIDcategorie As Integer = readerArt("IDcategorie")

            ' 0 means the article has no warehouse of its own; a non-zero value later replaces the
            ' warehouse passed by the caller.
            Dim IDMagazzinoAssociato As Integer
            '' MAGAZZINO CHE è ASSOCIATA ALL'ARTICOLO
            If readerArt("IDMagazzinoAssociato") Is DBNull.Value Then
                IDMagazzinoAssociato = 0
            Else
                IDMagazzinoAssociato = readerArt("IDMagazzinoAssociato")
            End If


            Dim strCategoria As String = SQL_RicavacategoriaXID(intIDcategorie)

            ' A null or zero account on the article falls back to the default purchase account in
            ' TAB_PARAMETRI.
            Dim intIDcontoAcquisto As Integer
            If readerArt("IDContoAcquisti") Is DBNull.Value OrElse readerArt("IDContoAcquisti") = 0 Then
                intIDcontoAcquisto = VariabiliGlobali.cl._sqlScalar_int("SELECT IDContoAcq FROM TAB_PARAMETRI", Nothing)
            Else
                intIDcontoAcquisto = Trim(readerArt("IDContoAcquisti"))
            End If

            ' For document type 21 the sales account replaces the purchase one in the same
            ' variable, with the same null-or-zero fallback to TAB_PARAMETRI, so the account
            ' column then holds a sales account.
            If intTipoDocumento = 21 Then
                If readerArt("IDContoVendita") Is DBNull.Value OrElse readerArt("IDContoVendita") = 0 Then
                    intIDcontoAcquisto = VariabiliGlobali.cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)
                Else
                    intIDcontoAcquisto = Trim(readerArt("IDContoVendita"))
                End If
            End If


            If readerArt("IDAnagraficaFornitore") IsNot DBNull.Value Then
                Dim IDFornCollegato As Integer = readerArt("IDAnagraficaFornitore")
            End If

            ' When the supplier has a default VAT setting, the VAT code comes from the supplier's
            ' ANAGRAFICA record; otherwise it comes from the article.
            Dim ivapredefNominativo As Boolean = Mod_FunzioniSQL.SQL_VerifIvaPredefNominativo(IDFornitoreRif)
            '' calcola NON QUI

            If ivapredefNominativo = True Then ''prende aliquota su anagrafica azzerato
                intIDCiva = VariabiliGlobali.cl._sqlScalar_int("SELECT IDCodiceIva FROM ANAGRAFICA WHERE IDAnagrafica = " & IDFornitoreRif, Nothing)
            Else
                intIDCiva = VariabiliGlobali.cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = " & intIDArt, Nothing)
            End If


            Dim PrezzoUNitIvaEscl As Decimal
            Dim PrezzoUnitIvaIncl As Decimal
            ''sconti
            Dim valDato1 As Single
            Dim valDato2 As Single
            Dim valDato3 As Single

            ' The supplier ID fills both the customer and the supplier property. ValorizzaPrezzi
            ' receives the reader positioned on the current article row, and the prices,
            ' discounts, description and VAT code are read back from the object right after the
            ' call.
            Dim objUltimoPrezzo As New ClassUltimoPrezzo With {
                        .IntTipoDocumento = intTipoDocumento,
                        .IntIDCliente = DbInteger(txtIDFornitore.Text),
                        .IntIDFornitore = DbInteger(txtIDFornitore.Text),
                        .IntIDArticolo = intIDArt,
                        .BitIVAPredefinita = ivapredefNominativo,
                        .IntIDCIva = intIDCiva,
                        .IntIDListino = 0, '' le vendite si calcolano da prima
                        .StrDescrizione = strDescr
                    }
            objUltimoPrezzo.ValorizzaPrezzi(readerArt)

            PrezzoUNitIvaEscl = objUltimoPrezzo.ValprzUnit
            PrezzoUnitIvaIncl = objUltimoPrezzo.ValprzUnitIvato
            valDato1 = objUltimoPrezzo.Valsconto1
            valDato2 = objUltimoPrezzo.Valsconto2
            valDato3 = objUltimoPrezzo.Valsconto3
            strDescr = objUltimoPrezzo.StrDescrizione

            ' Only when the VAT code did not come from the supplier may the price object's VAT
            ' code replace it.
            If ivapredefNominativo = False Then
                intIDCiva = objUltimoPrezzo.IntIDCIva
            End If

            ' A manual price entered on the form wins over the computed one. An empty net box or a
            ' zero manual value gives a net price of 0. The gross price comes from
            ' valPrzManualeIvato only when the gross box has text, and is 0 otherwise.
            If insPrzManuale = True Then 'alzato da prima
                If Len2(txtPrezzo.Text) = 0 Then
                    PrezzoUNitIvaEscl = 0
                ElseIf valPrz4decManuale_textBox = 0 Then
                    PrezzoUNitIvaEscl = 0
                Else
                    PrezzoUNitIvaEscl = DbDecimal(valPrz4decManuale_textBox)
                End If

                If Len2(txtPrezzoIvato.Text) = 0 Then
                    PrezzoUnitIvaIncl = 0
                Else
                    PrezzoUnitIvaIncl = DbDecimal(valPrzManualeIvato)
                End If
            End If

            Dim aliquotaIVA As Double = Mod_TabCodiciIva.SQL_RicavaAliqIva(intIDCiva)

            strCategoria = SQL_RicavacategoriaXID(intIDcategorie)

            ''SE JESRA IN MODIFICA 
            If bitmodificaInRiga = True Then
                ' Edit mode rewrites the existing row instead of adding one. Its net and gross
                ' prices are reset to the article's PrezzoFornitore and PrezzoFornitoreIvato (0
                ' when null), replacing the last-price and manual values computed above.
                intRiga = numRIgaDaMdificare
                '' casella codice articolo

                If readerArt("PrezzoFornitore") Is DBNull.Value Then
                    PrezzoUNitIvaEscl = 0
                Else
                    PrezzoUNitIvaEscl = readerArt("PrezzoFornitore")
                End If

                If readerArt("PrezzoFornitoreIvato") Is DBNull.Value Then
                    PrezzoUnitIvaIncl = 0
                Else
                    PrezzoUnitIvaIncl = readerArt("PrezzoFornitoreIvato")
                End If

                'sconto
                valDato1 = FormatNumber(valSc1Forn, 2)
                ' The discounts come from the form-level valSc1Forn..valSc3Forn, rounded to two
                ' decimals through FormatNumber's string and converted back to Single, e.g. 10.126
                ' becomes 10.13.
                valDato2 = FormatNumber(valSc2Forn, 2)
                valDato3 = FormatNumber(valSc3Forn, 2)
            Else  'NUOVA INSERIMEMTO
                ' Both branches use the current row count as the index, which is where Rows.Add
                ' appends the new row.
                If CollectionArtInDoc.Count = 0 Then
                    intRiga = 0
                    intRiga = dgDettagli.RowCount
                Else
                    intRiga = dgDettagli.RowCount
                End If

                dgDettagli.Rows.Add()
            End If
            '' *********** fine caso NON IN modifica ***********
            dgDettagli("IDFattura", intRiga).Value = intIDFattura
            dgDettagli(nCol_NumDoc, intRiga).Value = strNumDOc
            dgDettagli(nCol_CodArticolo, intRiga).Value = strCodice
            dgDettagli(nCol_categoria, intRiga).Value = strCategoria
            dgDettagli(nCol_Descrizione, intRiga).Value = strDescr
            dgDettagli(nCol_UnitàM, intRiga).Value = strUnitàm
            ' If neither the supplier nor the price object produced a VAT code, the article's own
            ' code is tried again. If that is still 0, the cell shows a prompt to choose a rate
            ' instead of a description.
            If intIDCiva = 0 Then
                intIDCiva = VariabiliGlobali.cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = " & intIDArt, Nothing)
            End If
            If intIDCiva = 0 Then
                dgDettagli(nCol_AliquotaIVA, intRiga).Value = "Selezionare Aliquota"
            Else
                dgDettagli(nCol_AliquotaIVA, intRiga).Value = Mod_TabCodiciIva.SQL_RicavaDescrIva(intIDCiva).ToString & "  (Apri...)"
            End If
            '' aggiunto centri di costo
            dgDettagli(ncol_IDCentroDiCosto, intRiga).Value = cmbCdC
            If cmbCdC = 0 Then
                dgDettagli(ncol_CentroDiCosto, intRiga).Value = "Centri di Costo  (Apri...)"
            Else
                Dim strCdC As String = Trim(VariabiliGlobali.cl.sqlScalar_str("Select Descrizione FROM TabRifCodici WHERE ID = " & cmbCdC))
                dgDettagli(ncol_CentroDiCosto, intRiga).Value = strCdC & "  (Apri...)"
            End If

            '' aggiunto Tipo Conto
            dgDettagli(nCol_IDTipoConto, intRiga).Value = DbInteger(intIDcontoAcquisto)
            If intIDcontoAcquisto = 0 Then
                dgDettagli(ncol_TipoConto, intRiga).Value = "Tipo di Conto  (Apri...)"
            Else
                Dim strTipoCOnto As String = Trim(VariabiliGlobali.cl.sqlScalar_str("Select Descrizione FROM Tab_TipoConto WHERE IDTipoConto = " & intIDcontoAcquisto))
                dgDettagli(ncol_TipoConto, intRiga).Value = strTipoCOnto & "  (Apri...)"
            End If

            ' With the chkInsValoriInCella option of the selezionaArt section set, any non-zero
            ' value in the article's insertion columns overrides the quantity, net price, gross
            ' price or discount worked out so far. A null or zero value leaves the earlier value
            ' in place. For example, a stored quantity of 5 replaces the quantity of 1 passed by
            ' the barcode handler.
            Dim boolInserisciValori As Boolean = Mod_CreaFileConfig._VisStatoCheckBox("chkInsValoriInCella", "selezionaArt")

            If boolInserisciValori = True Then
                Dim QtaInCella As Decimal
                If readerArt(Col_InsQtà) Is DBNull.Value Then
                    QtaInCella = 0
                Else
                    QtaInCella = readerArt(Col_InsQtà)
                End If
                If QtaInCella <> 0 Then
                    QtaInsArticolo = QtaInCella
                End If

                Dim Prz1InCella As Decimal
                If readerArt(Col_InsPrzImp) Is DBNull.Value Then
                    Prz1InCella = 0
                Else
                    Prz1InCella = readerArt(Col_InsPrzImp)
                End If
                If Prz1InCella <> 0 Then
                    PrezzoUNitIvaEscl = Prz1InCella '' solo ivaEscl
                End If
                Dim Prz2InCella As Decimal
                If readerArt(Col_InsPrzIvato) Is DBNull.Value Then
                    Prz2InCella = 0
                Else
                    Prz2InCella = readerArt(Col_InsPrzIvato)
                End If
                If Prz2InCella <> 0 Then
                    PrezzoUnitIvaIncl = Prz2InCella
                End If

                Dim Sc1InCella As Decimal
                If readerArt(Col_InsSc1) Is DBNull.Value Then
                    Sc1InCella = 0
                Else
                    Sc1InCella = readerArt(Col_InsSc1)
                End If
                If Sc1InCella <> 0 Then
                    valDato1 = Sc1InCella
                End If
                Dim Sc2InCella As Decimal
                If readerArt(Col_InsSc2) Is DBNull.Value Then
                    Sc2InCella = 0
                Else
                    Sc2InCella = readerArt(Col_InsSc2)
                End If
                If Sc2InCella <> 0 Then
                    valDato2 = Sc2InCella
                End If
                Dim Sc3InCella As Decimal
                If readerArt(Col_InsSc3) Is DBNull.Value Then
                    Sc3InCella = 0
                Else
                    Sc3InCella = readerArt(Col_InsSc3)
                End If
                If Sc3InCella <> 0 Then
                    valDato3 = Sc3InCella
                End If
            End If

            ' colCheckListino is ticked for real articles whenever the price came from manual
            ' entry or from the article's insertion columns.
            If insPrzManuale = True Or boolInserisciValori = True Then
                If intIDArt <> 0 Then
                    dgDettagli("colCheckListino", intRiga).Value = True
                End If
            End If

            ' The same net price goes into both the four-decimal column and the net price column,
            ' and CalcoliInDettagli later works from these.
            dgDettagli(nCol_Quantità, intRiga).Value = QtaInsArticolo
            dgDettagli(nCol_PrzUnit4dec, intRiga).Value = PrezzoUNitIvaEscl
            dgDettagli(ncol_PrzIvaEscl, intRiga).Value = PrezzoUNitIvaEscl
            dgDettagli(ncol_PrzIvaIncl, intRiga).Value = PrezzoUnitIvaIncl
            dgDettagli(nCol_Sconto1, intRiga).Value = valDato1
            dgDettagli(nCol_Sconto2, intRiga).Value = valDato2
            dgDettagli(nCol_Sconto3, intRiga).Value = valDato3
            dgDettagli(nCol_IDarticolo, intRiga).Value = intIDArt
            dgDettagli(nCol_IDCodIva, intRiga).Value = intIDCiva
            dgDettagli(nCol_Anno, intRiga).Value = intAnnoDocumento
            dgDettagli(nCol_IDCategorie, intRiga).Value = intIDcategorie


            ' The location lookup uses the warehouse passed by the caller, before the associated
            ' or default warehouse substitution below.
            Dim strUbicazione As String = FiltraUbicazione(intIDArt, intIDMagazzino)
            dgDettagli("colUbicazioneMag", intRiga).Value = strUbicazione

            ' Whether the row loads stock follows the opzMovimentaMagazzino option at the moment
            ' of insertion.
            If opzMovimentaMagazzino.Checked = True Then
                dgDettagli(nCol_CaricaMagazzino, intRiga).Value = True
            Else
                dgDettagli(nCol_CaricaMagazzino, intRiga).Value = False
            End If

            dgDettagli(nCol_IDTipologiaArt, intRiga).Value = val1TipoArt

            ' The lot, expiry and price cells are formatted for this article type before the lot
            ' values are written into them.
            FormattaCellaLottiEScadenze(intRiga, val1TipoArt)
            FormattaCellaPrezziEImporti(intRiga)

            dgDettagli(nCol_SerialeLotto, intRiga).Value = strSerialeLOtto
            ' Only the date part is kept; a missing date leaves the cell empty.
            dgDettagli(ncol_DataScadLotto, intRiga).Value = If(dataScadenzaLotto.HasValue, CType(dataScadenzaLotto.Value.Date, Object), Nothing)
            dgDettagli(nCol_DataProdLotto, intRiga).Value = If(dataProduzioneLotto.HasValue, CType(dataProduzioneLotto.Value.Date, Object), Nothing)

            dgDettagli(nCol_IDTipologiaArt, intRiga).Value = val1TipoArt
            dgDettagli(ncol_IDTaglia, intRiga).Value = intIDTaglia
            dgDettagli(ncol_IDColore, intRiga).Value = intIDColore
            dgDettagli(ncol_Colore, intRiga).Value = strCOlore
            dgDettagli(ncol_Taglia, intRiga).Value = strTaglia

            ' Warehouse priority for a real article: the article's associated warehouse, then the
            ' caller's, then IDMagazzinoPredef from TAB_PARAMETRI, then 1. For example, caller 0,
            ' associated 0 and parameter 3 give warehouse 3. Rows with article ID 0 get an empty
            ' warehouse text but still store the caller's ID.
            If intIDArt <> 0 Then

                ''' parte sceglie magazzino 
                If IDMagazzinoAssociato <> 0 Then
                    intIDMagazzino = IDMagazzinoAssociato
                End If
                If intIDMagazzino = 0 Then

                    Dim Num_Mag As Integer = VariabiliGlobali.cl._sqlScalar_int("Select IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
                    If Num_Mag <> 0 Then
                        intIDMagazzino = Num_Mag
                    Else
                        intIDMagazzino = 1
                    End If
                    Dim strMag As String = Trim(VariabiliGlobali.cl.sqlScalar_str("Select Magazzino FROM TabMagazzini WHERE IDMagazzino = " & intIDMagazzino))
                    dgDettagli(nCol_Magazzino, intRiga).Value = strMag & "  (Apri...)"
                    ''''FINE PARTE MAGAZZINO PER DEFAULT
                Else
                    Dim strMag As String = Trim(VariabiliGlobali.cl.sqlScalar_str("Select Magazzino FROM TabMagazzini WHERE IDMagazzino = " & intIDMagazzino))
                    dgDettagli(nCol_Magazzino, intRiga).Value = strMag & "  (Apri...)"
                End If

            Else
                dgDettagli(nCol_Magazzino, intRiga).Value = ""
            End If

            ' The resolved warehouse ID is kept in a hidden column, because the serial/lot
            ' matching and the stock figure below read it from there.
            dgDettagli("colIDMagazzino", intRiga).Value = intIDMagazzino  '' per avere l'id del mag nella griglia
            ' Stock is read for the resolved warehouse, not necessarily the one the caller passed.
            dgDettagli(ncol_Giacenza, intRiga).Value = SQL_RicavaGiacenzaArticolo(intIDArt, intIDMagazzino)

            ' Amounts are recalculated only after quantity, prices, discounts and VAT code are all
            ' in the row, then the row is selected.
            CalcoliInDettagli(intRiga)
            SelezionaRigaInserita(intRiga)
            If CollectionArtInDoc.Count > 0 Then
                intRiga = intRiga + 1
            End If
        Loop
        readerArt.Close()

    End Sub

    ''' <summary>
    ''' Updates the existing row intRiga with a new quantity, warehouse and lot data, leaving its
    ''' prices, discounts and accounts as they are, then recalculates. Unlike
    ''' InserisciArticoloInRiga it ignores any warehouse associated with the article: a zero
    ''' warehouse falls back to the TAB_PARAMETRI default and then to 1.
    ''' </summary>
    Public Sub InserisciArticoloSerialeInRiga(ByVal QtaInsArticolo As Decimal, ByVal intIDMagazzino As Integer, ByVal intIDArt As Integer, ByVal strSerialeLOtto As String,
                                              ByVal dataScadenzaLotto As Date?, ByVal ValintIDFornRif As Integer,
                                              ByVal ValstrFornRif As String, ByVal dataProduzioneLotto As Date?, ByVal intRiga As Integer)


        Dim strQUeryTipoArt As String = "Select IDTipologiaArticolo FROM ARTICOLI WHERE IDArticolo = " & intIDArt
        Dim val1TipoArt = VariabiliGlobali.cl._sqlScalar_int(strQUeryTipoArt, Nothing)

        dgDettagli(nCol_Quantità, intRiga).Value = QtaInsArticolo


        If intIDMagazzino = 0 Then
            Dim Num_Mag As Integer = VariabiliGlobali.cl._sqlScalar_int("Select IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
            If Num_Mag <> 0 Then
                intIDMagazzino = Num_Mag
            Else
                intIDMagazzino = 1
            End If

            Dim strMag As String = Trim(VariabiliGlobali.cl.sqlScalar_str("Select Magazzino FROM TabMagazzini WHERE IDMagazzino = " & intIDMagazzino))
            dgDettagli(nCol_Magazzino, intRiga).Value = strMag & "  (Apri...)"
        Else
            Dim strMag As String = Trim(VariabiliGlobali.cl.sqlScalar_str("Select Magazzino FROM TabMagazzini WHERE IDMagazzino = " & intIDMagazzino))
            dgDettagli(nCol_Magazzino, intRiga).Value = strMag & "  (Apri...)"
        End If
        dgDettagli("colIDMagazzino", intRiga).Value = intIDMagazzino
        FormattaCellaLottiEScadenze(intRiga, val1TipoArt)
        FormattaCellaPrezziEImporti(intRiga)
        dgDettagli(nCol_SerialeLotto, intRiga).Value = strSerialeLOtto
        dgDettagli(ncol_DataScadLotto, intRiga).Value = If(dataScadenzaLotto.HasValue, CType(dataScadenzaLotto.Value.Date, Object), Nothing)
        dgDettagli(nCol_IDTipologiaArt, intRiga).Value = val1TipoArt
        dgDettagli("DataProdLotto", intRiga).Value = If(dataProduzioneLotto.HasValue, CType(dataProduzioneLotto.Value.Date, Object), Nothing)

        CalcoliInDettagli(intRiga)
        SelezionaRigaInserita(intRiga)
        If CollectionArtInDoc.Count > 0 Then
            intRiga = intRiga + 1
        End If

    End Sub


    ''' <summary>
    ''' Decides whether a serial or lot entry goes into an existing row or a new one. A row matches
    ''' when it has the same article, warehouse and serial/lot as the inputs; without a match,
    ''' InserisciArticoloInRiga appends a new row. With a match, the outcome depends on
    ''' intIDTipologiaArt: 2 adds a separate row, 3 asks before summing the quantity, and any other
    ''' value leaves the quantity as it is.
    ''' </summary>
    Public Sub VerificaArticoloSerialeLottoInDatagrid(ByVal intIDArt As Integer, ByVal qtaDaInserire As Decimal, intIDMag As Integer, ByVal strNumSerialeLotto As String,
                                                      ByVal dataScadenzaLotto As Date?, ByVal intIDTipologiaArt As Integer, ByVal intIDTipo_Doc As Integer, dataProduzioneLotto As Date?)

        ''' andrà fatto switch se lotto matricola  oppure art normale 
        Dim intRiga As Integer = 0
        Dim qtaInDettagli As Single = 0
        ' The returned index is trusted only after the comparison below. If that row's article,
        ' warehouse or serial/lot differs from the inputs, the entry is treated as not found.
        intRiga = RilevaNumRigaArtSerialeLottoIns(intIDArt, intIDMag, strNumSerialeLotto)
        Dim intIDArticoloInDettagli As Integer = dgDettagli(nCol_IDarticolo, intRiga).Value
        Dim intIDmagazzino As Integer = dgDettagli("colIDMagazzino", intRiga).Value
        Dim PrezzoIvaEscl As Decimal = dgDettagli(nCol_PrzUnit4dec, intRiga).Value
        Dim strSerialeLottoInDetts As String = dgDettagli(nCol_SerialeLotto, intRiga).Value

        ' Trovato articolo in dettagli lavora con  riga e recupera qta
        If intIDArt = intIDArticoloInDettagli And intIDMag = intIDmagazzino And strNumSerialeLotto = strSerialeLottoInDetts Then

            ' The grid quantity is held as a Single from here until it is written back.
            qtaInDettagli = dgDettagli(nCol_Quantità, intRiga).Value ' quantità di dettagli 
            '' non dovrebbe mai inserire + quantità .... tranne lotto o matricola  ..........
            If intIDTipologiaArt = 2 Then
                '' vado su inserimento senza qta + quantità (x matricola e lotto)
                InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, strNumSerialeLotto, dataScadenzaLotto, 0, 0, Nothing, Nothing, 0, Nothing, dataProduzioneLotto)
            ElseIf intIDTipologiaArt = 3 Then
                Dim risp = MessageBox.Show("Seriali caricati più di una volta! " & vbCrLf &
                 "Vuoi procedere comunque?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' For example, if serial "A" already has quantity 1 and the user confirms an entry
                ' of 1, the row becomes 2. Answering No leaves the grid untouched.
                If risp = DialogResult.Yes Then
                    qtaInDettagli += qtaDaInserire
                Else
                    GoTo skip
                End If
            End If

            ' For types other than 3, this writes back the unchanged quantity, so only the load
            ' flag and the recalculation take effect.
            dgDettagli(nCol_Quantità, intRiga).Value = qtaInDettagli

            ''''CARICO MAGAZZINO (UNA SOLA RIGA!!!!!!!!)
            If opzMovimentaMagazzino.Checked = True Then
                dgDettagli(nCol_CaricaMagazzino, intRiga).Value = True
            Else
                dgDettagli(nCol_CaricaMagazzino, intRiga).Value = False
            End If
            CalcoliInDettagli(intRiga)
            SelezionaRigaInserita(intRiga)

        Else
            '''''NON TROVATO ARTICOLO NEI DETTAGLI.....inserisci nuova riga
            InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, strNumSerialeLotto, dataScadenzaLotto, 0, 0, Nothing, Nothing, 0, Nothing, dataProduzioneLotto)
        End If

skip:
    End Sub

    ''' <summary>
    ''' Enter resolves the barcode to an article, provided the supplier check passes and the box is
    ''' not empty. Backspace or Delete on an empty box only hides the "not found" message.
    ''' </summary>
    Private Sub txtBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBarcode.KeyDown
        If e.KeyData = Keys.Enter Then
            If VerificaInserimentoFornitore() = True Then
                If Len2(txtBarcode.Text) = 0 Then ''siamo in normale e serve codice ART
                    Exit Sub
                End If

                Dim ds As DataSet = DsQueryUnioneBarcode(Trim(txtBarcode.Text), Nothing)
                Dim idVariante As Integer
                Dim strColore As String
                Dim strTaglia As String
                Dim IDTaglia As Integer
                Dim intIDArticolo As Integer

                ' If the query returns several rows, the last row's article ID wins. Size and
                ' colour are set only from rows with a non-empty IDColore, so they keep the values
                ' of the last such row.
                For I As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    If ds.Tables(0).Rows(I).Item("IDArticolo") Is DBNull.Value Then
                        intIDArticolo = 0
                    Else
                        intIDArticolo = ds.Tables(0).Rows(I).Item("IDArticolo")
                    End If

                    If ds.Tables(0).Rows(I).Item("IDColore") Is DBNull.Value Then
                        idVariante = 0
                    Else
                        If Len2(ds.Tables(0).Rows(I).Item("IDColore")) = 0 Then
                            idVariante = 0
                        Else
                            idVariante = ds.Tables(0).Rows(I).Item("IDColore")
                            IDTaglia = ds.Tables(0).Rows(I).Item("IDTaglia")
                            strColore = ds.Tables(0).Rows(I).Item("Colore").ToString
                            strTaglia = ds.Tables(0).Rows(I).Item("Taglia").ToString
                        End If
                    End If
                Next

                If intIDArticolo <> 0 Then
                    ' With quick barcode insertion on, the row is added at once, with quantity 1
                    ' when txtQta is empty. Otherwise the description is shown, quick entry is
                    ' prepared and focus moves to the quantity box.
                    If Mod_CreaFileConfig._InsRapidoBarcodeInDoc() = True Then
                        lblMsgBarcode.Visible = False

                        Dim IDMagmag As Integer = cmbMagazzino.SelectedValue
                        Dim QtaInsArticolo As Single
                        If Len2(txtQta.Text) = 0 Then
                            QtaInsArticolo = 1
                        Else
                            QtaInsArticolo = DbDecimal(txtQta.Text)
                        End If
                        ' A colour variant is inserted directly with its size and colour. A plain
                        ' article goes through VerificaTipologiaArt, which receives the article
                        ' ID, warehouse and quantity.
                        If idVariante <> 0 Then
                            InserisciArticoloInRiga(QtaInsArticolo, IDMagmag, intIDArticolo, Nothing, Nothing, IDTaglia, idVariante, strColore, strTaglia, 0, "", Nothing)
                        Else
                            ''''NON INSERISCO IN RIGA MA PRIMA FACCIO VERIFICA CON TIPOLOGIA DI ARTICOLO
                            VerificaTipologiaArt(intIDArticolo, IDMagmag, QtaInsArticolo)
                        End If
                        ' Clearing the box and refocusing it readies the field for the next scan.
                        txtBarcode.Text = Nothing
                        txtBarcode.Focus()
                    Else
                        txtDescrArticolo.Text = VariabiliGlobali.cl.sqlScalar_str("Select Descrizione FROM ARTICOLI WHERE IDArticolo = " & intIDArticolo).ToString
                        txtInserimentorapido(intIDArticolo)
                        txtQta.Focus()
                        ' Stores the name of the barcode box in txtFocusSu, which is the box the
                        ' user left for quantity entry.
                        txtFocusSu.Text = "txtBarcode"
                    End If
                Else
                    ' An unknown barcode shows the message and selects the text, so the next scan
                    ' or keystroke replaces it.
                    lblMsgBarcode.Visible = True
                    txtBarcode.SelectionStart = 0
                    txtBarcode.SelectionLength = txtBarcode.Text.Length
                End If

            End If
        ElseIf e.KeyData = Keys.Back Then
            If Len2(txtBarcode.Text) = 0 Then
                lblMsgBarcode.Visible = False
            End If
        ElseIf e.KeyData = Keys.Delete Then
            If Len2(txtBarcode.Text) = 0 Then
                lblMsgBarcode.Visible = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs with the saved invoice intIDDoc, using dgDocInclusi, the grid of documents linked to
    ''' it. Invoice detail rows that point to an included document of type 4 pass their article
    ''' quantity to AggiornaDettagliQtaInDocInclusi. Each included document then gets a new status
    ''' linked to this invoice. An included order whose SQL_SommaQtaDaConsegnare total is zero or
    ''' less is marked Evaso.
    ''' </summary>
    Public Sub ScriviRifDocIncluso(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)
        Dim varIDDoc As Integer = intIDDoc
        Dim varIDTipoDoc As Integer = intIDTipoDoc
        Dim i As Integer = 0
        Dim intIdDocumentoIncluso As Integer
        Dim intIDTipoDocIncluso As Integer
        ' With no included documents, the detail query is skipped and the loop below does not run.
        If dgDocInclusi.RowCount <> 0 Then
            ' succede solo quando fattura da ordine prendi i documenti inclusi
            Dim ds As DataSet = ModSQL_TabDocumentoDettaglio.SQL_DSTabDocumentoDettaglio(" WHERE IDDocumento = " & intIDDoc & " " &
                                                                                                " AND IDArticolo <> 0 AND IDDocIncluso <> 0", Nothing)
            Dim varIDDocIncluso As Integer
            Dim varIDArticolo As Integer
            Dim varQta As Single
            Dim varIDTipoDocumento As Integer
            ' Only rows with a non-zero article and a non-zero included document come back, so
            ' descriptive lines never touch order quantities.
            For g As Integer = 0 To ds.Tables(0).Rows.Count - 1
                varIDDocIncluso = ds.Tables(0).Rows(g).Item("IDDocIncluso")
                varIDArticolo = ds.Tables(0).Rows(g).Item("IDArticolo")
                varQta = ds.Tables(0).Rows(g).Item("Quantità")
                varIDTipoDocumento = ds.Tables(0).Rows(g).Item("IDTipoDocIncluso")

                If varIDTipoDocumento = 4 Then ''ORDINE
                    AggiornaDettagliQtaInDocInclusi(varIDDocIncluso, varIDArticolo, varQta)
                End If
            Next
        End If
        ' Column 1 of dgDocInclusi holds the included document's ID and column 2 its type.
        While Not i = dgDocInclusi.RowCount
            intIdDocumentoIncluso = dgDocInclusi(1, i).Value
            intIDTipoDocIncluso = dgDocInclusi(2, i).Value

            ' The new status text is computed first and then written, together with this invoice's
            ' ID and type, through SQL_ReimpostaStatoEmissioneFattura.
            Dim strNewStato As String = ScriviStatoDocINcluso(intIdDocumentoIncluso, intIDTipoDocIncluso)
            ModSQL_AggDocumenti.SQL_ReimpostaStatoEmissioneFattura(intIdDocumentoIncluso, intIDTipoDocIncluso, strNewStato, varIDDoc, varIDTipoDoc) ''NEssun stato emesso fattura
            If intIDTipoDocIncluso = 4 Then 'x ordini
                ' The test runs after the quantity updates above, so it sees what this invoice
                ' delivered. For example, a returned total of 0 sets Evaso = 1, while a total of 2
                ' leaves the order open.
                If ModuloFunzioniVarie2.SQL_SommaQtaDaConsegnare(intIdDocumentoIncluso) <= 0 Then
                    Dim strquery2 As String
                    ' Each order closed here opens its own connection from
                    ' DB_connessione.strConnServer and closes it after the single UPDATE.
                    Dim conn4 As SqlConnection = New SqlConnection(DB_connessione.strConnServer)
                    conn4.Open()
                    strquery2 = "UPDATE TabDocumenti SET [Evaso] = 1 WHERE IDDocumento = " & intIdDocumentoIncluso
                    Dim cmd2 As SqlCommand = New SqlCommand(strquery2, conn4)
                    cmd2.ExecuteNonQuery()
                    conn4.Close()
                End If
            End If
            i = i + 1
        End While

    End Sub

End Class
