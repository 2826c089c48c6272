Partial Public Class FrmCaricamentoDati
    Inherits Form

#Region "Procedura di sincronizzazione a seconda del documento - INVIO e RICEZIONE"

    '''''''''''''''''''''REGISTRAZIONE DEI MOVIMENTI Q.TA''''''''''''''''''''''''''''
    Sub ScriviInMovimentazione(ByVal intIDDocLocale As Integer, intIDDocWeb As Integer,
                               intTipoDocumento As Integer, strNumDocumento As String, intTipoContatto As Integer, strRagSociale_Nominativo As String,
                               strCodDocumento As String,
                               intIDAnagrafica As Integer, dteDataDocumento As Date,
                               strNumFattFornitore As String, dteDataFattFornitore As Nullable(Of Date),
                               strIDCassaDelMOvimento As String, strNumDDT As String, dteDataDDT As Nullable(Of Date))

        'TIPODOCUMENTO
        Dim strDescrDocumentoMagazzino As String = ""
        Dim strDescrizioneMovimento As String = ""
        Dim TipoCarScar As String = ""
        ' Only type 2 documents are refined by their document code: the four known codes get fixed
        ' labels, and any other code falls back to the same lookup that other types use.
        If intTipoDocumento = 2 Then
            Select Case strCodDocumento
                Case "FIMM"
                    strDescrDocumentoMagazzino = "Fattura Immediata"
                Case "FACC"
                    strDescrDocumentoMagazzino = "Fattura Accompagnatoria"
                Case "FPRO"
                    strDescrDocumentoMagazzino = "Fattura Proforma"
                Case "FNDA"
                    strDescrDocumentoMagazzino = "Fattura Nota di Addebito"
                Case Else
                    strDescrDocumentoMagazzino = DSFiltraDescrDocumento(intTipoDocumento)
            End Select
        Else
            strDescrDocumentoMagazzino = DSFiltraDescrDocumento(intTipoDocumento)
        End If


        ' Picks how the movement is described and which procedure records it; type 12 is the only
        ' load among the first group, 10/15 and 11/17 are always loads, 20 copies movements from
        ' the web, and 3, 13, 18, 19 or any type not listed record nothing.
        Select Case intTipoDocumento
            Case 4, 5, 6, 7, 9, 14, 1, 8, 2, 12, 16
                If intTipoDocumento = 12 Then
                    TipoCarScar = "CARICO"
                Else
                    TipoCarScar = "SCARICO"
                End If
                ' Example: label "Fattura Immediata", number " 15 " and the document date give
                ' "Fattura Immediata N° 15 del " followed by DataPerDescrizione of that date; Trim
                ' drops the spaces around the number.
                strDescrizioneMovimento = strDescrDocumentoMagazzino & " N° " & Trim(strNumDocumento) & " del " & DataPerDescrizione(dteDataDocumento)
                SincProcedAggMovimenti_Form_Documenti(intIDDocLocale, TipoCarScar,
                                              intIDAnagrafica, strRagSociale_Nominativo, strDescrizioneMovimento,
                                              intIDUtente, intTipoContatto, dteDataDocumento, intTipoDocumento, strIDCassaDelMOvimento)

                ' Every branch that records movements then runs these two stock updates in this
                ' order, so the totals are recomputed only after the new movements are written.
                SQL_AggiornaGiacenzaTotale()
                SQL_AggiornaaZeroArticoliConQtaNegativa()
                '''''''''''''''''''''MERCE QUALITA''''''''''''''''''''''''''''
            Case 10, 15
                ' Types 10 and 15 describe the movement with the supplier invoice number and date
                ' instead of the document's own number.
                TipoCarScar = "CARICO"
                strDescrizioneMovimento = strDescrDocumentoMagazzino & " N° " & Trim(strNumFattFornitore) & " del " & DataPerDescrizione(dteDataFattFornitore)
                SincProcedAggMovimenti_FormFattCaricoMag(intIDDocLocale, TipoCarScar,
                                              intIDAnagrafica, strRagSociale_Nominativo, strDescrizioneMovimento,
                                              intIDUtente, intTipoContatto, dteDataDocumento, strNumFattFornitore, dteDataFattFornitore, intTipoDocumento, strIDCassaDelMOvimento)

                SQL_AggiornaGiacenzaTotale()
                SQL_AggiornaaZeroArticoliConQtaNegativa()
            Case 11, 17
                ' Types 11 and 17 use the delivery note number and date; the load direction is
                ' passed as a literal, so TipoCarScar stays empty here.
                strDescrizioneMovimento = strDescrDocumentoMagazzino & " N° " & Trim(strNumDDT) & " del " & DataPerDescrizione(dteDataDDT)
                SincProcedAggMovimenti_FormDDTFornitori(intIDDocLocale, "CARICO",
                                              intIDAnagrafica, strRagSociale_Nominativo, strDescrizioneMovimento,
                                              intIDUtente, intTipoContatto, dteDataDocumento, strNumDDT, dteDataDDT, strIDCassaDelMOvimento)
                SQL_AggiornaGiacenzaTotale()
                SQL_AggiornaaZeroArticoliConQtaNegativa()

            ' These document types leave stock untouched: no movements are written and totals are
            ' not recomputed.
            Case 3, 13, 18, 19
            Case 20
                ' Transfer documents do not build movements from the document; they copy the
                ' movement rows already stored on the web for the web document ID.
                Call ScriviMOvimentiDocSpostamento(intIDDocLocale, intIDDocWeb)
                SQL_AggiornaGiacenzaTotale()
                SQL_AggiornaaZeroArticoliConQtaNegativa()
        End Select


    End Sub

    '''''''''''''''''''''REGISTRAZIONE DEI MOVIMENTI Q.TA: SOLO DOCUMENTI DI CARICO-SCARICO NO FISCALE''''''''''''''''''
    Sub ScriviMOvimentiDocSpostamento(ByVal intIDDocLocale As Integer, intIDDocWeb As Integer)

        Dim DS_SolMovimenti As New DataSet
        ' Fetches the web document's movements, skipping rows this till created (EffettuatoDa) and
        ' rows this till already marked (LastSincr); in SQL a NULL in either column makes the <>
        ' test unknown, so such rows are not fetched either.
        Dim strSqlSolMovimenti As String = "SELECT * FROM MovimentazioneArticoli WHERE EffettuatoDa <> '" & Apici(strEffettuatoDaIDCassaLocale) & "' AND LastSincr <> '" & Apici(strEffettuatoDaIDCassaLocale) & "' AND IDDocumento = '" & intIDDocWeb & "'"
        DS_SolMovimenti = myServiceEvraLix._DataSet(strSqlSolMovimenti, "MovimentazioneArticoli")
        ' Stored before the loop, so it reports how many rows were fetched even if inserting one
        ' of them fails.
        contaMovNonFiscTabWeb = DS_SolMovimenti.Tables(0).Rows.Count

        ' Web row ID: passed as the last insert argument and then used to find the local copy
        ' through IDMovArtTabWeb.
        Dim intIDMovArticoli As Integer 'IDENTIFICATIVO UNIVOCO DELLA TABELLA


        Dim strCodiceArticolo As String
        Dim strDescrArticolo As String
        Dim strCategoria As String
        ' These quantity variables are Decimal despite their str prefix.
        Dim strCaricato As Decimal
        Dim strScaricato As Decimal
        Dim strCausale As String
        Dim dteDataOperazione_InArrivo As DateTime
        Dim strTipoMovimento As String
        Dim strSerialeLotto As String
        Dim strNomeFornitoreRiferimento As String
        Dim strNumFattFornitore As String
        Dim strMagazzino As String
        Dim strTipologiaConto As String
        Dim strScadenza As String
        Dim strCodProduzione As String
        Dim strTaglia As String
        Dim strColore As String
        Dim strSerialeLottoPadre As String
        Dim strDataProduzioneLotto As String
        ' Holds the supplier invoice date as a String, or Nothing when the column is NULL.
        Dim dteDataFattFornitore As String
        Dim blnReso As Boolean

        Dim intIDAnagraficaScaricoMerce As Integer
        Dim intTipoContatto As Integer
        Dim strRagSociale_DescNominativo As String
        Dim strNote As String

        Dim dblQtaInArrivo As Decimal
        Dim dblPrzUnitario As Decimal
        Dim dblPrzUnitarioIvato As Decimal
        Dim dblImportoTotale As Decimal
        Dim dblImportoTotIvato As Decimal
        Dim dblEcoContributo As Decimal
        Dim dblSconto1 As Decimal
        Dim dblSconto2 As Decimal
        Dim dblSconto3 As Decimal
        Dim dblPercRicarico As Decimal
        Dim dblPrzAcqScontato As Decimal
        Dim dblPrzAcqScontatoIvato As Decimal

        Dim intIDAzienda As Integer
        Dim intAnnoDocumento As Integer
        Dim intIDCodiceIvaRiferimento As Integer
        Dim intIDRegistro As Integer
        Dim intIDListino As Integer
        Dim intIDTipoDocumento As Integer
        Dim intIDDettDocumento As Integer
        Dim intIDMagazzino As Integer
        Dim intTipoConto As Integer
        Dim intIDDocumentoMagazzino As Integer
        Dim intIDArtAssemblato As Integer
        Dim intIDCategoria As Integer
        Dim intIDArticolo As Integer
        Dim intIDUtente As Integer
        Dim intIDAliquotaRiferimento As Integer
        Dim dblAliqIva As Decimal
        Dim intIDTipologiaArticolo As Integer
        Dim intIDCassaDelMOvimento As Integer
        Dim intIDTaglia As Integer
        Dim intIDColore As Integer
        Dim intIDFornitoreRiferimento As Integer

        ' Set to True for every row just before the insert.
        Dim bitSalvaBLackList As Boolean
        Dim intCont As Integer = 0

        For Each row As DataRow In DS_SolMovimenti.Tables(0).Rows

            ' Columns assigned straight to typed variables must not be NULL; only Peso, Scadenza,
            ' DataFattFornitore and DataProduzioneLotto are tested for DBNull, and text columns
            ' read with ToString become empty strings when NULL.
            intIDMovArticoli = row("IDMovArticoli")                             'IDENTIFICATIVO UNIVOCO DELLA TABELLA
            intIDAzienda = row("IDAzienda")
            dteDataOperazione_InArrivo = row("DataOperazione")                  'DATA DEL MOVIMENTO
            intIDCategoria = row("IDcategorie")
            strCategoria = row("categoria")                                      'CATEGORIA DEL CONTO                            
            ' This web article ID is overwritten below by the local article ID.
            intIDArticolo = row("IDArticolo")                                   'IDENTIFICATIVO UNIVOCO DELLA TABELLA
            strCodiceArticolo = row("CodiceArticolo")                           'CODICE LOTTO ARTICOLO
            strDescrArticolo = row("Descrizione").ToString
            intIDAnagraficaScaricoMerce = row("IDAnagrafica")                   'IDENTIFICATIVO UNIVOCO DELLA TABELLA - IDENTIFICA IL FORNITORE, IL CLIENTE O IL CONTO DEL MOVIMENTO
            intTipoContatto = row("TipoContatto")                               'TIPO DI CONTATTO "fornitore o cliente o conto"
            strRagSociale_DescNominativo = row("RagSociale_DescNominativo").ToString 'RAGIONE SOCIALE / DESCRIZIONE O NOMINATIVO DEL FORNITORE CLIENTE O CONTO
            strCaricato = row("Caricato")
            strScaricato = row("Scaricato")
            Dim strUMPeso As String = row("UMPeso").ToString
            ' Stays zero when Peso is NULL.
            Dim dblPeso As New Decimal
            If row("Peso") Is DBNull.Value Then
            Else
                dblPeso = row("Peso")
            End If
            dblQtaInArrivo = row("QtaInArrivo")
            dblPrzUnitario = row("PrezzoUnitario")                              'PREZZO UNITARIO
            dblPrzUnitarioIvato = row("PrzUnitarioIvato")                       'PREZZO UNITARIO IVATO
            dblImportoTotale = row("ImportoTotale")                             'IMPORTO TOTALE
            dblImportoTotIvato = row("ImportoTotIvato")                         'IMPORTO TOTALE IVATO

            dblEcoContributo = row("EcoContributo")                 'ECOCONTRIBUTO
            dblSconto1 = row("Sconto1")                             'PERCENTUALE DI SCONTO 1
            dblSconto2 = row("Sconto2")                             'PERCENTUALE DI SCONTO 2
            dblSconto3 = row("Sconto3")                             'PERCENTUALE DI SCONTO 3

            dblPrzAcqScontato = row("PrzAcqScontato")               'PREZZO ACQUISTO SCONTATO
            dblPrzAcqScontatoIvato = row("PrzAcqScontatoIvato")     'PREZZO ACQUISTO SCONTATO IVATO
            ' Taken from the IDRegistro column.
            intIDDocumentoMagazzino = row("IDRegistro")
            strCausale = row("Causale").ToString                    'CAUSALE
            intAnnoDocumento = row("AnnoDocumento")                 'ANNO DEL DOCUMENTO
            dblPercRicarico = row("percRicarico")                   'PERCENTUALE DI RICARICO

            intIDListino = row("IDListino")                         'ID DEL LISTINO
            intIDTipoDocumento = row("IDTipoDoc")                   'ID DEL TIPO DI DOCUMENTO
            intIDDettDocumento = row("IDDettDoc")                   'ID DEL DETTAGLIO DELL'ARTICOLO NEL DOCUMENTO
            intIDMagazzino = row("IDMagazzino")                     'ID DEL MAGAZZINO
            strMagazzino = row("Magazzino").ToString                'MAGAZZINO LOCALE
            intIDArtAssemblato = row("IDArtAssemblato")             'ID DELL'ARTICOLO ASSEMBLATO - L'ASSEMBLATURA E' UNA COMBINAZIONE DI ARTICOLI DIVERSI "DIPENDENTI DEL PRODOTTO PRINCIPALE" - E' necessario tenere traccia dell'articolo genitore assemblato con gli articoli vari che lo compongono
            ' The movement keeps the user recorded on the web row.
            intIDUtente = row("IDUtente")                           'ID DELL'UTENTE
            intIDCodiceIvaRiferimento = row("IDAliqIva")            'ID DEL CODICE IVA DI RIFERIMENTO IN AZIENDA
            dblAliqIva = row("AliqIva")                             'ALIQUOTA IVA DI RIFERIMENTO IN AZIENDA
            intTipoConto = row("IDTipoConto")
            strTipologiaConto = row("TipologiaConto").ToString
            strTipoMovimento = row("TipoMovimento").ToString
            strSerialeLotto = row("SerialeLotto").ToString

            ' NULL expiry and production dates become Nothing, not empty strings.
            If row("Scadenza") Is DBNull.Value Then
                strScadenza = Nothing
            Else
                strScadenza = row("Scadenza")
            End If
            intIDTipologiaArticolo = row("IDTipologiaArticolo")
            If row("DataFattFornitore") Is DBNull.Value Then
                dteDataFattFornitore = Nothing
            Else
                dteDataFattFornitore = row("DataFattFornitore")
            End If

            strNumFattFornitore = row("NumFattFornitore").ToString
            strCodProduzione = row("CodProduzione").ToString
            intIDTaglia = row("IDTaglia")
            strTaglia = row("Taglia").ToString
            intIDColore = row("IDColore")
            strColore = row("Colore").ToString
            strSerialeLottoPadre = row("SerialeLottoPadre").ToString
            intIDFornitoreRiferimento = row("IdFornitoreRiferimento")
            strNomeFornitoreRiferimento = row("NomeFornitoreRiferimento").ToString

            If row("DataProduzioneLotto") Is DBNull.Value Then
                strDataProduzioneLotto = Nothing
            Else
                strDataProduzioneLotto = row("DataProduzioneLotto").ToString
            End If
            blnReso = row("Reso")
            strNote = row("Note").ToString

            bitSalvaBLackList = True

            ' Resolves the article by CodiceArticolo in the local ARTICOLI table, so the movement
            ' points to the local article row; what it returns when no code matches depends on
            ' _sqlScalar_int.
            intIDArticolo = cl._sqlScalar_int("SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo ='" & Apici(strCodiceArticolo) & "'", Nothing)

            ' The movement is attached to the local document ID, not the web one, while the web
            ' row ID travels along as the last argument.
            If cl._sqlScalar_int("select count (IDMovArticoli) from MovimentazioneArticoli where IDMovArtTabWeb = '" & intIDMovArticoli & "'", Nothing) = 0 Then
            Call SQL_InserisciMovimentiInMagazzino(dteDataOperazione_InArrivo, intIDCategoria, strCategoria, intIDArticolo, strCodiceArticolo, strDescrArticolo,
                                               intIDAnagraficaScaricoMerce, strRagSociale_DescNominativo, strCaricato, strScaricato, dblPrzUnitario, strCausale, intAnnoDocumento,
                                               dblPercRicarico, intIDListino, intIDDocLocale, intIDTipoDocumento, intIDDettDocumento, intIDMagazzino, intIDUtente,
                                               intIDCodiceIvaRiferimento, dblAliqIva, intTipoConto, strTipoMovimento, strSerialeLotto, strScadenza, intIDTipologiaArticolo,
                                               dblSconto1, dblSconto2, dblSconto3, dblEcoContributo, dteDataFattFornitore, strNumFattFornitore, dblQtaInArrivo, strMagazzino,
                                               intTipoContatto, strTipologiaConto, intIDArtAssemblato, intIDTaglia, intIDColore, strTaglia, strColore, intIDFornitoreRiferimento,
                                               strNomeFornitoreRiferimento, strDataProduzioneLotto, blnReso, strNote, dblPrzAcqScontato, dblPrzAcqScontatoIvato, bitSalvaBLackList, intIDMovArticoli)
            End If

            ' Confirms the insert by looking for a local row that carries this web ID. On success
            ' the web row is marked with this till's ID, so the query above skips it next time.
            ' LEN(LastSincr) = 0 leaves an existing mark alone, and in SQL a NULL LastSincr fails
            ' this test, so that row is not updated.
            If cl._sqlScalar_int("select count (IDMovArticoli) from MovimentazioneArticoli where IDMovArtTabWeb = '" & intIDMovArticoli & "'", Nothing) > 0 Then
                myServiceEvraLix._sql_comando("UPDATE MovimentazioneArticoli SET LastSincr ='" & Apici(strEffettuatoDaIDCassaLocale) & "' WHERE IDMovArticoli = '" & intIDMovArticoli & "' AND LEN(LastSincr) = 0 ")
            Else
                ' A missing local copy does not stop the loop; the remaining rows are still
                ' processed and the failure is only recorded.
                bitSincrInvio_RicezioneDatiOK = False
                ' The message names the row's Causale, followed by a separator line for the list
                ' shown to the user.
                arrDocNonSincronizzati.Add("Movimenti non fiscali per spostamento non sincronizzati in Ricezione del documento: " & strCausale & vbCrLf & "----------------------------------------------------------------------------------------------------")
            End If

            intCont = intCont + 1

        Next

    End Sub

    ''''''''''''''''''''PAGAMENTI''''''''''''''''''''''''''''
    Function ScriviInTabPagamenti(ByVal intIDDocLocale As Integer, intIDDocWeb As Integer) As Boolean

        'SINCRONIZZA E REGISTRAZIONE DEI PAGAMENTI ALLA RICEZIONE DEL DOCUMENTO

        Dim DS_Pagamenti As New DataSet
        ' Unlike the movements query, this has no LastSincr filter, so calling it again for the
        ' same document fetches the same payments again.
        Dim strSqlPagamenti As String = "SELECT * FROM TabPagamenti WHERE EffettuatoDa <> '" & Apici(strEffettuatoDaIDCassaLocale) & "' AND IDDocumento = '" & intIDDocWeb & "'"
        DS_Pagamenti = myServiceEvraLix._DataSet(strSqlPagamenti, "TabPagamenti")

        For Each row As DataRow In DS_Pagamenti.Tables(0).Rows

            Dim intIDPagamento As Integer = row("IDModPagamento")
            Dim intIDNominativo As Integer = row("IDAnagrafica")
            Dim intTipoContatto As Integer = row("TipoContatto")
            Dim strDescPagamento As String = row("DescrizionePagamento").ToString
            ' Optional dates become Nothing through ToNullableDate and are later converted with
            ' DataPerServizioWeb for the insert.
            Dim dteDataScadenzaRata As Nullable(Of Date) = ToNullableDate(row("DataScadenzaRata"))
            Dim curImportoRata As Decimal = row("ImportoRata")
            Dim curImportoSaldato As Decimal = row("ImportoSaldato")
            Dim curImportoResiduo As Decimal = row("ImportoResiduo")
            Dim dteDataPagamento As Nullable(Of Date) = ToNullableDate(row("DataPagamento"))
            Dim bitPagamentoSaldato As Boolean
            ' Assigning Nothing to a Boolean gives False, so NULL flags here and below are treated
            ' as False.
            If row("Saldato") Is DBNull.Value Then
                bitPagamentoSaldato = Nothing
            Else
                bitPagamentoSaldato = row("Saldato")
            End If
            Dim bitEntrata As Boolean
            If row("Entrata") Is DBNull.Value Then
                bitEntrata = Nothing
            Else
                bitEntrata = row("Entrata")
            End If
            Dim bitUscita As Boolean
            If row("Uscita") Is DBNull.Value Then
                bitUscita = Nothing
            Else
                bitUscita = row("Uscita")
            End If
            Dim intIDTipoDoc As Integer = row("TipoDocumento")
            ' These columns are assigned directly to String, Date and Decimal variables, so they
            ' must not be NULL; the invoice date goes through DataObbligatoria with a message
            ' naming the web document ID.
            Dim strDescTipoDoc As String = row("DescrizioneDoc")
            Dim strNumeroDocumento As String = row("NumeroDocumento")
            Dim dteDataFattura As Date = DataObbligatoria(row("DataFattura"), "DataFattura - pagamento del documento web ID " & intIDDocWeb)
            Dim curImportoDocumento As Decimal = row("ImportoDocumento")
            Dim strNominativoCliente As String = row("RagSociale_Nominativo")
            Dim strAccreditoIn As String = row("AccreditoIn").ToString
            Dim bitBloccato As Boolean
            If row("Bloccato") Is DBNull.Value Then
                bitBloccato = Nothing
            Else
                bitBloccato = row("Bloccato")
            End If
            Dim intIDTipologiaConto As Integer = row("IDTipoConto")
            ' Column IDBancaNominativo goes to intIDBancaAziendale and IDBancaAzienda to
            ' intIDBancaAziende; the call passes intIDBancaAziende first, then
            ' intIDBancaAziendale.
            Dim intIDBancaAziendale As Integer = row("IDBancaNominativo")
            Dim intIDBancaAziende As Integer = row("IDBancaAzienda")
            Dim strDescrBancaAzienda As String = row("DescrBancaAzienda").ToString
            Dim strDescrBancaNominativo As String = row("DescrbancaNominativo").ToString
            Dim intIDAzienda As Integer = row("IDAzienda")
            Dim strTipoPagamento As String = row("TipoPagamento").ToString
            Dim bitPagamentoIsAcconto As Boolean
            If row("Acconto") Is DBNull.Value Then
                bitPagamentoIsAcconto = Nothing
            Else
                bitPagamentoIsAcconto = row("Acconto")
            End If
            Dim strNote As String = row("Note").ToString
            Dim bitAssegnoIncassato As Boolean
            If row("AssegnoIncassato") Is DBNull.Value Then
                bitAssegnoIncassato = Nothing
            Else
                bitAssegnoIncassato = row("AssegnoIncassato")
            End If
            Dim dteDataVersamentoAssegno As Nullable(Of Date) = ToNullableDate(row("DataVersamentoAssegno"))
            Dim bitRibaEmessa As Boolean
            If row("RibaEmessa") Is DBNull.Value Then
                bitRibaEmessa = Nothing
            Else
                bitRibaEmessa = row("RibaEmessa")
            End If

            ' Always False for received payments; SQL_RegistraPagamenti then writes each payment
            ' against the local document ID.
            Dim bitVersamContantiSaldati As Boolean = False

            'REGISTRAZIONE DEI PAGAMENTI ALLA RICEZIONE DEL DOCUMENTO

            SQL_RegistraPagamenti(intIDPagamento, strDescPagamento,
                                  DataPerServizioWeb(dteDataScadenzaRata), curImportoRata, bitPagamentoSaldato, bitEntrata, bitUscita,
                                  intIDTipoDoc, strDescTipoDoc, intIDDocLocale, strNumeroDocumento,
                                  DataPerServizioWeb(dteDataFattura), curImportoDocumento, intIDNominativo, strNominativoCliente, strAccreditoIn, DataPerServizioWeb(dteDataPagamento),
                                  curImportoResiduo, curImportoSaldato,
                                  intIDTipologiaConto, bitBloccato, intIDBancaAziende, intIDBancaAziendale, strDescrBancaAzienda, strDescrBancaNominativo, intTipoContatto,
                                  bitPagamentoIsAcconto, strNote, strTipoPagamento, bitVersamContantiSaldati, DataPerServizioWeb(dteDataVersamentoAssegno), bitAssegnoIncassato, bitRibaEmessa)
        Next

        ' Counts every local payment of the local document, not only those written now, and
        ' compares that with the rows fetched. Example: 3 fetched and 3 local gives True; if 2
        ' were already there, 5 local against 3 fetched gives False; 0 fetched and 0 local gives
        ' True.
        Dim intContaPag As Integer = cl._sqlScalar_int("SELECT COUNT (IDPagamento) FROM TabPagamenti WHERE IDDocumento ='" & intIDDocLocale & "'", Nothing)
        If DS_Pagamenti.Tables(0).Rows.Count = intContaPag Then
            ScriviInTabPagamenti = True
        Else
            ScriviInTabPagamenti = False
        End If


    End Function

    ''' <summary>
    ''' Copies the web document's VAT and amount detail lines to the local document and reports
    ''' success by comparing counts, in the same way as the payments function.
    ''' </summary>
    Function ScriviInTabRegFatturaPagamenti_Dettaglio(ByVal intIDDocLocale As Integer, intIDDocWeb As Integer) As Boolean

        Dim DS_Pagamenti As New DataSet
        Dim strSqlPagamenti As String = "SELECT * FROM TabRegFatturaPagamenti_Dettaglio WHERE EffettuatoDa <> '" & Apici(strEffettuatoDaIDCassaLocale) & "' AND IDDocumento = '" & intIDDocWeb & "'"
        DS_Pagamenti = myServiceEvraLix._DataSet(strSqlPagamenti, "TabRegFatturaPagamenti_Dettaglio")

        For Each Rows As DataRow In DS_Pagamenti.Tables(0).Rows

            ' Every column here is assigned directly, so a NULL in any of them stops the copy; the
            ' description is cast to String without ToString.
            Dim curImporto As Decimal = Rows("Importo")
            Dim intIDCodiceIvaRif As Integer = Rows("IDCodiceIva")
            Dim curAliquotaIva As Decimal = Rows("AliquotaIva")
            Dim strDescrizioneIva As String = Rows("Descrizione")
            Dim curTotImponibile As Decimal = Rows("TotaleImponibile")
            Dim curTotImposta As Decimal = Rows("TotaleImposta")
            Dim intIDTipoConto As Integer = Rows("IDTipoCOnto")
            Dim bitCalcRitAcconto As Boolean = Rows("CalcRitAcconto")
            Dim intIDDocIncluso As Integer = Rows("IDDocIncluso")
            Dim intTipoDocIncluso As Integer = Rows("IDTipoDocIncluso")
            Dim intIDCentroDicosto As Integer = Rows("IDCentroDicosto")

            ' Each copied line is inserted with this flag set to False.
            Dim bitDocSincronizzato As Boolean = False

            Call SQl_InsertInTabRegFatturaPagamenti_Dettaglio(intIDDocLocale, curImporto, intIDCodiceIvaRif, curAliquotaIva, strDescrizioneIva, curTotImponibile, curTotImposta,
                                                              intIDTipoConto, bitCalcRitAcconto, intIDDocIncluso, intTipoDocIncluso, intIDCentroDicosto, bitDocSincronizzato)


        Next

        ' As with payments, counts all local detail lines of the document: lines already present
        ' before this call make the counts differ and return False, and no fetched rows with no
        ' local lines return True.
        Dim intContaRicUsc As Integer = cl._sqlScalar_int("select count (IDRiga) from TabRegFatturaPagamenti_Dettaglio where IDDocumento = '" & intIDDocLocale & "'", Nothing)
        If DS_Pagamenti.Tables(0).Rows.Count = intContaRicUsc Then
            ScriviInTabRegFatturaPagamenti_Dettaglio = True
        Else
            ScriviInTabRegFatturaPagamenti_Dettaglio = False
        End If

    End Function


#End Region

End Class
