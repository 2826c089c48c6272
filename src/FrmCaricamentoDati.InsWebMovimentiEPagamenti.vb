Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.Web
Imports System.Security.Cryptography
Imports Microsoft.Reporting.WinForms
Partial Public Class FrmCaricamentoDati
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uploads every local stock-movement row of one document, attaching it to the document's
    ''' online ID. It then reports whether the online row count for that ID equals the local count.
    ''' It is the only upload method here that catches its own exceptions: on failure it logs the
    ''' document and returns False instead of propagating.
    ''' </summary>
    Function InsWeb_MovimentazioneArticoli(ByVal intIDDocumentoTabLocale As Integer, intIDDocumentoTabWeb As Integer) As Boolean
        Try

            ' Ends as True when the two counts match, so despite its name a True result means
            ' success, the same as the other two methods.
            Dim blErrore As Boolean


            ' Every column is read because nearly all of them are forwarded to the web call. The
            ' local and online IDs differ, so this query filters on the local ID only.
            Dim strSelMovArticoli As String = "SELECT * FROM MovimentazioneArticoli WHERE IDDocumento = '" & intIDDocumentoTabLocale & "'"
            ' CloseConnection ties the connection's lifetime to this reader, which is closed at
            ' End Using, also when a row fails.
            Using rst_MovArticoliLocale As SqlDataReader = cl._command_for_SqlDataReader(strSelMovArticoli).ExecuteReader(System.Data.CommandBehavior.CloseConnection)

            ' One web call per local row. If a call throws partway through, the rows already sent
            ' remain online and execution jumps to the Catch.
            While rst_MovArticoliLocale.Read
                ' Nullable columns are defaulted here: missing weights and purchase prices become
                ' 0.0, a missing Reso becomes False, and missing text becomes an empty string via
                ' DBNull.ToString. Columns converted with a bare CInt, such as IDAzienda or
                ' IDRegistro, must not be null: CInt on DBNull throws InvalidCastException, which
                ' the Catch turns into a logged failure. The local document ID is never sent; the
                ' web ID replaces it.
                myServiceEvraLix.RegistraMovimenti(CInt(rst_MovArticoliLocale("IDAzienda")),
                                                            rst_MovArticoliLocale("DataOperazione"),
                                                            CInt(rst_MovArticoliLocale("IDcategorie")),
                                                            rst_MovArticoliLocale("categoria"),
                                                            If(rst_MovArticoliLocale("IDArticolo") Is DBNull.Value, 0, If(Len2(rst_MovArticoliLocale("IDArticolo") Is DBNull.Value) = 0, 0, CInt(rst_MovArticoliLocale("IDArticolo")))),
                                                            rst_MovArticoliLocale("CodiceArticolo"),
                                                            rst_MovArticoliLocale("Descrizione").ToString,
                                                            CInt(rst_MovArticoliLocale("IDAnagrafica")),
                                                            CInt(rst_MovArticoliLocale("TipoContatto")),
                                                            rst_MovArticoliLocale("RagSociale_DescNominativo").ToString,
                                                            rst_MovArticoliLocale("Caricato"),
                                                            rst_MovArticoliLocale("Scaricato"),
                                                            rst_MovArticoliLocale("UMPeso").ToString,
                                                            If(rst_MovArticoliLocale("Peso") Is DBNull.Value, 0.0, rst_MovArticoliLocale("Peso")),
                                                            rst_MovArticoliLocale("QtaInArrivo"),
                                                            rst_MovArticoliLocale("PrezzoUnitario"),
                                                            rst_MovArticoliLocale("PrzUnitarioIvato"),
                                                            rst_MovArticoliLocale("ImportoTotale"),
                                                            rst_MovArticoliLocale("ImportoTotIvato"),
                                                            rst_MovArticoliLocale("EcoContributo"),
                                                            rst_MovArticoliLocale("Sconto1"),
                                                            rst_MovArticoliLocale("Sconto2"),
                                                            rst_MovArticoliLocale("Sconto3"),
                                                            If(rst_MovArticoliLocale("PrzAcqScontato") Is DBNull.Value, 0.0, rst_MovArticoliLocale("PrzAcqScontato")),
                                                            If(rst_MovArticoliLocale("PrzAcqScontatoIvato") Is DBNull.Value, 0.0, rst_MovArticoliLocale("PrzAcqScontatoIvato")),
                                                            CInt(rst_MovArticoliLocale("IDRegistro")),
                                                            rst_MovArticoliLocale("Causale").ToString,
                                                            CInt(rst_MovArticoliLocale("AnnoDocumento")),
                                                            rst_MovArticoliLocale("percRicarico"),
                                                            CInt(rst_MovArticoliLocale("IDListino")),
                                                            intIDDocumentoTabWeb,
                                                             CInt(rst_MovArticoliLocale("IDTipoDoc")),
                                                             CInt(rst_MovArticoliLocale("IDDettDoc")),
                                                             CInt(rst_MovArticoliLocale("IDMagazzino")),
                                                             rst_MovArticoliLocale("Magazzino").ToString,
                                                             CInt(rst_MovArticoliLocale("IDArtAssemblato")),
                                                             CInt(rst_MovArticoliLocale("IDUtente")),
                                                             CInt(rst_MovArticoliLocale("IDAliqIva")),
                                                             rst_MovArticoliLocale("AliqIva"),
                                                             CInt(rst_MovArticoliLocale("IDTipoConto")),
                                                             rst_MovArticoliLocale("TipologiaConto").ToString,
                                                             rst_MovArticoliLocale("TipoMovimento").ToString,
                                                            rst_MovArticoliLocale("SerialeLotto").ToString,
                                                            DataPerServizioWeb(ToNullableDate(rst_MovArticoliLocale("Scadenza"))),
                                                            CInt(rst_MovArticoliLocale("IDTipologiaArticolo")),
                                                            DataPerServizioWeb(ToNullableDate(rst_MovArticoliLocale("DataFattFornitore"))),
                                                            rst_MovArticoliLocale("NumFattFornitore").ToString,
                                                            rst_MovArticoliLocale("CodProduzione").ToString,
                                                            CInt(rst_MovArticoliLocale("IDTaglia")),
                                                            rst_MovArticoliLocale("Taglia").ToString,
                                                            CInt(rst_MovArticoliLocale("IDColore")),
                                                            rst_MovArticoliLocale("Colore").ToString,
                                                            rst_MovArticoliLocale("SerialeLottoPadre").ToString,
                                                            If(rst_MovArticoliLocale("IdFornitoreRiferimento") Is DBNull.Value, 0, rst_MovArticoliLocale("IdFornitoreRiferimento")),
                                                            rst_MovArticoliLocale("NomeFornitoreRiferimento").ToString,
                                                            DataPerServizioWeb(ToNullableDate(rst_MovArticoliLocale("DataProduzioneLotto"))),
                                                            If(rst_MovArticoliLocale("Reso") Is DBNull.Value, False, rst_MovArticoliLocale("Reso")),
                                                            rst_MovArticoliLocale("Note").ToString,
                                                            rst_MovArticoliLocale("TipoOperazione").ToString,
                                                            strEffettuatoDaIDCassaLocale)
            End While
            End Using
            ' The online count is filtered by the web document ID, so it also includes rows that
            ' were already there before this call. For example, if the online table ends up with 5
            ' rows for the web ID while the local table has 3, the method returns False.
            Dim intCountRecord_Web As Integer = myServiceEvraLix._sqlScalar_int("SELECT COUNT (IDMovArticoli) FROM MovimentazioneArticoli WHERE IDDocumento ='" & intIDDocumentoTabWeb & "'")
            ' This counts the same local rows the reader walked. With no local rows, both counts
            ' can be 0, and the method then returns True without sending anything.
            Dim intCountRecord_Locale As Integer = cl._sqlScalar_int("SELECT COUNT(*) AS cnt FROM MovimentazioneArticoli WHERE IDDocumento = '" & intIDDocumentoTabLocale & "'")
            ' Only the number of rows is compared, not their contents, so a row sent with wrong
            ' values still counts as a success.
            If intCountRecord_Web = intCountRecord_Locale Then
                blErrore = True
            Else
                blErrore = False
            End If

            ' Clears LastSincr on every online movement row for the web ID, whether or not the
            ' counts matched. It runs after the count check, so it does not change the returned
            ' value.
            Call myServiceEvraLix._sql_comando("UPDATE MovimentazioneArticoli SET LastSincr ='' WHERE IDDocumento = '" & intIDDocumentoTabWeb & "'")

            ' True means the online and local counts were equal.
            Return blErrore
        Catch ex As Exception
            ' Marks the whole run as not fully synchronised. The message added next identifies
            ' which document failed.
            bitSincrInvio_RicezioneDatiOK = False
            ' The message holds the local document ID, the exception text, and a dashed separator
            ' line, so several failures can be shown one after another as a single block of text.
            arrDocNonSincronizzati.Add("Errore durante l'invio dei movimenti articoli per il documento: " & intIDDocumentoTabLocale & vbNewLine & ex.Message & vbNewLine & "----------------------------------------------------------------------------------------------------")
            ' Any exception, whether from a local read, a cast, a web call or the count queries,
            ' ends here with False.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Uploads the line items of one document to the online database under its web ID, then
    ''' compares online and local row counts the same way as the stock-movement method. It has no
    ''' Try/Catch, so a cast or web-service exception propagates to the caller, and the error list
    ''' and sync flag are left untouched.
    ''' </summary>
    Public Function InsWeb_TabDocumenti_Dettaglio(ByVal intIDDocumentoTabLocale As Integer, intIDDocumentoTabWeb As Integer) As Boolean
        'iNSERISCO RECORD IN TabDocumenti_Dettaglio DAL LOCALE VERSO IL WEB
        Dim blEsito As Boolean
        ' As with the movements, every row of the local document is selected and forwarded field
        ' by field.
        Dim strSelTabDocumenti_Dettaglio As String = "SELECT * FROM TabDocumenti_Dettaglio WHERE IDDocumento = '" & intIDDocumentoTabLocale & "'"
        ' The reader's connection closes only when the reader is closed, because of
        ' CloseConnection.
        Using rst_TabDocumenti_Dettaglio_Locale As SqlDataReader = cl._command_for_SqlDataReader(strSelTabDocumenti_Dettaglio).ExecuteReader(System.Data.CommandBehavior.CloseConnection)

        ' One SQL_RegistraDettagliDoc call per local line item. Rows already sent stay online if a
        ' later row fails.
        While rst_TabDocumenti_Dettaglio_Locale.Read
            ' Numeric nulls become 0 and boolean nulls become False, except for columns passed
            ' raw, such as AliquotaIVA or IDMagazzino, which are forwarded as read. A null
            ' SerialeLotto is passed as Nothing rather than an empty string. AnnoDocumento is
            ' fetched from the local TabDocumenti once per row by the local ID, so every line of
            ' the document receives the same year. IDTipoDocumento and IDTipologiaArticolo go
            ' through CInt and throw on null.
            myServiceEvraLix.SQL_RegistraDettagliDoc(intIDDocumentoTabWeb,
                                                      CInt(rst_TabDocumenti_Dettaglio_Locale("IDTipoDocumento")),
                                    rst_TabDocumenti_Dettaglio_Locale("NumeroDocumento").ToString,
                                    rst_TabDocumenti_Dettaglio_Locale("CodiceArticolo").ToString,
                                    rst_TabDocumenti_Dettaglio_Locale("Descrizione").ToString,
                                    rst_TabDocumenti_Dettaglio_Locale("Categoria").ToString,
                                    rst_TabDocumenti_Dettaglio_Locale("UnitàMisura").ToString,
                                    rst_TabDocumenti_Dettaglio_Locale("AliquotaIVA"),
                                    If(rst_TabDocumenti_Dettaglio_Locale("Quantità") Is DBNull.Value, 0, CDec(rst_TabDocumenti_Dettaglio_Locale("Quantità"))),
                                    If(rst_TabDocumenti_Dettaglio_Locale("Listino") Is DBNull.Value, 0, rst_TabDocumenti_Dettaglio_Locale("Listino")),
                                    rst_TabDocumenti_Dettaglio_Locale("PrezzoUnitario"),
                                    If(rst_TabDocumenti_Dettaglio_Locale("EcoContributo") Is DBNull.Value, 0, CDec(rst_TabDocumenti_Dettaglio_Locale("EcoContributo"))),
                                    If(rst_TabDocumenti_Dettaglio_Locale("Sconto1") Is DBNull.Value, 0, CDec(rst_TabDocumenti_Dettaglio_Locale("Sconto1"))),
                                    If(rst_TabDocumenti_Dettaglio_Locale("Sconto2") Is DBNull.Value, 0, CDec(rst_TabDocumenti_Dettaglio_Locale("Sconto2"))),
                                    If(rst_TabDocumenti_Dettaglio_Locale("Sconto3") Is DBNull.Value, 0, CDec(rst_TabDocumenti_Dettaglio_Locale("Sconto3"))),
                                    If(rst_TabDocumenti_Dettaglio_Locale("TotaleImposta") Is DBNull.Value, 0, CDec(rst_TabDocumenti_Dettaglio_Locale("TotaleImposta"))),
                                    If(rst_TabDocumenti_Dettaglio_Locale("TotaleImponibile") Is DBNull.Value, 0, CDec(rst_TabDocumenti_Dettaglio_Locale("TotaleImponibile"))),
                                    If(rst_TabDocumenti_Dettaglio_Locale("IDArticolo") Is DBNull.Value, 0, If(Len2(rst_TabDocumenti_Dettaglio_Locale("IDArticolo") Is DBNull.Value) = 0, 0, CInt(rst_TabDocumenti_Dettaglio_Locale("IDArticolo")))),
                                    rst_TabDocumenti_Dettaglio_Locale("IDCodiceIva"),
                            cl._sqlScalar_int("SELECT AnnoDocumento FROM TabDocumenti WHERE IDDocumento='" & intIDDocumentoTabLocale & "'"),
                                                       rst_TabDocumenti_Dettaglio_Locale("IDCategorie"),
                                    If(rst_TabDocumenti_Dettaglio_Locale("percRicarico") Is DBNull.Value, 0, CDec(rst_TabDocumenti_Dettaglio_Locale("percRicarico"))),
                                    If(rst_TabDocumenti_Dettaglio_Locale("PrezzoAcquisto") Is DBNull.Value, 0, rst_TabDocumenti_Dettaglio_Locale("PrezzoAcquisto")),
                                    If(rst_TabDocumenti_Dettaglio_Locale("Provvigione") Is DBNull.Value, 0, rst_TabDocumenti_Dettaglio_Locale("Provvigione")),
                                    If(rst_TabDocumenti_Dettaglio_Locale("CalcRitAcconto") Is DBNull.Value, False, rst_TabDocumenti_Dettaglio_Locale("CalcRitAcconto")),
                                    rst_TabDocumenti_Dettaglio_Locale("IDMagazzino"),
                                    rst_TabDocumenti_Dettaglio_Locale("IDTipoConto"),
                                    rst_TabDocumenti_Dettaglio_Locale("IDDocIncluso"),
                                    rst_TabDocumenti_Dettaglio_Locale("IDTipoDocIncluso"),
                                    If(rst_TabDocumenti_Dettaglio_Locale("Scarica") Is DBNull.Value, False, rst_TabDocumenti_Dettaglio_Locale("Scarica")),
                                    If(rst_TabDocumenti_Dettaglio_Locale("Carica") Is DBNull.Value, False, rst_TabDocumenti_Dettaglio_Locale("Carica")),
                                    If(rst_TabDocumenti_Dettaglio_Locale("SerialeLotto") Is DBNull.Value, Nothing, rst_TabDocumenti_Dettaglio_Locale("SerialeLotto")),
                                    DataPerServizioWeb(ToNullableDate(rst_TabDocumenti_Dettaglio_Locale("Scadenza"))),
                                    CInt(rst_TabDocumenti_Dettaglio_Locale("IDTipologiaArticolo")),
                                    rst_TabDocumenti_Dettaglio_Locale("NumReparto"),
                                    If(rst_TabDocumenti_Dettaglio_Locale("IDTaglia") Is DBNull.Value, 0, rst_TabDocumenti_Dettaglio_Locale("IDTaglia")),
                                    If(rst_TabDocumenti_Dettaglio_Locale("IDColore") Is DBNull.Value, 0, rst_TabDocumenti_Dettaglio_Locale("IDColore")),
                                    rst_TabDocumenti_Dettaglio_Locale("Taglia").ToString,
                                    rst_TabDocumenti_Dettaglio_Locale("Colore").ToString,
                                    If(rst_TabDocumenti_Dettaglio_Locale("IdFornitoreRiferimento") Is DBNull.Value, 0, rst_TabDocumenti_Dettaglio_Locale("IdFornitoreRiferimento")),
                                    rst_TabDocumenti_Dettaglio_Locale("NomeFornitoreRiferimento").ToString,
                                    DataPerServizioWeb(ToNullableDate(rst_TabDocumenti_Dettaglio_Locale("DataProduzioneLotto"))),
                                    If(rst_TabDocumenti_Dettaglio_Locale("QtaConsegnata") Is DBNull.Value, 0, CDec(rst_TabDocumenti_Dettaglio_Locale("QtaConsegnata"))),
                                    If(rst_TabDocumenti_Dettaglio_Locale("QtaDaConsegnare") Is DBNull.Value, 0, CDec(rst_TabDocumenti_Dettaglio_Locale("QtaDaConsegnare"))),
                                    If(rst_TabDocumenti_Dettaglio_Locale("IDCentroDicosto") Is DBNull.Value, 0, rst_TabDocumenti_Dettaglio_Locale("IDCentroDicosto")),
                                    If(rst_TabDocumenti_Dettaglio_Locale("Reso") Is DBNull.Value, False, rst_TabDocumenti_Dettaglio_Locale("Reso")),
                                    If(rst_TabDocumenti_Dettaglio_Locale("NumColli") Is DBNull.Value, 0, CDec(rst_TabDocumenti_Dettaglio_Locale("NumColli"))),
                                    rst_TabDocumenti_Dettaglio_Locale("TipoOperazione").ToString,
                                    strEffettuatoDaIDCassaLocale, If(rst_TabDocumenti_Dettaglio_Locale("TotImponibileRicavo") Is DBNull.Value, 0.0, rst_TabDocumenti_Dettaglio_Locale("TotImponibileRicavo")))

        End While
        End Using

        ' The count is taken by web document ID, so it covers every online line for that document,
        ' including any that were uploaded before this call.
        Dim intCountRecord_Web As Integer = myServiceEvraLix._sqlScalar_int("SELECT COUNT (IDRiga) FROM TabDocumenti_Dettaglio WHERE IDDocumento ='" & intIDDocumentoTabWeb & "'")
        Dim intCountRecord_Locale As Integer = cl._sqlScalar_int("SELECT COUNT(*) AS cnt FROM TabDocumenti_Dettaglio WHERE IDDocumento = '" & intIDDocumentoTabLocale & "'")
        ' Success means only that the row counts are equal. For example, 4 local lines and 4
        ' online lines give True; 4 local and 8 online give False.
        If intCountRecord_Web = intCountRecord_Locale Then
            blEsito = True
        Else
            blEsito = False
        End If

        ' Clears LastSincr on every online line of the web document, even when the counts differ.
        Call myServiceEvraLix._sql_comando("UPDATE TabDocumenti_Dettaglio SET LastSincr ='' WHERE IDDocumento = '" & intIDDocumentoTabWeb & "'")

        ' True when the online and local line counts were equal.
        Return blEsito

    End Function
    ''' <summary>
    ''' Uploads the payment instalments of one document under its web ID and returns whether the
    ''' online instalment count matches the local one. Like the line-item method, it lets exceptions
    ''' reach the caller.
    ''' </summary>
    Function InsWeb_TabPagamenti(ByVal intIDDocumentoTabLocale As Integer, intIDDocumentoTabWeb As Integer) As Boolean

        Dim blEsito As Boolean
        ' Selects all local instalments for the local document ID.
        Dim strSelTabPagamenti As String = "SELECT * FROM TabPagamenti WHERE IDDocumento = '" & intIDDocumentoTabLocale & "'"
        ' The connection stays open until this reader is closed, because of CloseConnection.
        Using rst_TabPagamenti_Locale As SqlDataReader = cl._command_for_SqlDataReader(strSelTabPagamenti).ExecuteReader(System.Data.CommandBehavior.CloseConnection)

        ' One SQL_RegistraPagamenti call per instalment. Instalments sent before a failing row are
        ' not removed by anything here.
        While rst_TabPagamenti_Locale.Read
            ' Read into a local variable and passed later as the operation-type argument of the
            ' web call.
            Dim strTipoOperazione_TabPagamenti As String = rst_TabPagamenti_Locale("TipoOperazione").ToString
            Dim intIDAzienda As Integer = CInt(rst_TabPagamenti_Locale("IDAzienda"))
            ' DescrizioneDoc, NumeroDocumento and RagSociale_Nominativo use CStr, which throws on
            ' DBNull, unlike the columns read with ToString, which turn null into an empty string.
            ' DataFattura goes through DataObbligatoria together with a label naming the column
            ' and the local document ID, while the other dates go through ToNullableDate. Saldato,
            ' Entrata, Uscita, Bloccato, Acconto, AssegnoIncassato and RibaEmessa default to False
            ' when null.
            myServiceEvraLix.SQL_RegistraPagamenti(CInt(rst_TabPagamenti_Locale("IDModPagamento")), rst_TabPagamenti_Locale("DescrizionePagamento").ToString,
                                                    DataPerServizioWeb(ToNullableDate(rst_TabPagamenti_Locale("DataScadenzaRata"))),
                                                    rst_TabPagamenti_Locale("ImportoRata"),
                                                    If(rst_TabPagamenti_Locale("Saldato") Is DBNull.Value, False, rst_TabPagamenti_Locale("Saldato")),
                                                    If(rst_TabPagamenti_Locale("Entrata") Is DBNull.Value, False, rst_TabPagamenti_Locale("Entrata")),
                                                    If(rst_TabPagamenti_Locale("Uscita") Is DBNull.Value, False, rst_TabPagamenti_Locale("Uscita")),
                                                    CInt(rst_TabPagamenti_Locale("TipoDocumento")),
                                                    CStr(rst_TabPagamenti_Locale("DescrizioneDoc")),
                                                    intIDDocumentoTabWeb,
                                                    CStr(rst_TabPagamenti_Locale("NumeroDocumento")),
                                                    DataPerServizioWeb(DataObbligatoria(rst_TabPagamenti_Locale("DataFattura"), "DataFattura - pagamento del documento locale ID " & intIDDocumentoTabLocale)),
                                                    CDec(rst_TabPagamenti_Locale("ImportoDocumento")),
                                                    rst_TabPagamenti_Locale("IDAnagrafica"),
                                                    CStr(rst_TabPagamenti_Locale("RagSociale_Nominativo")),
                                                    rst_TabPagamenti_Locale("AccreditoIn").ToString,
                                                    DataPerServizioWeb(ToNullableDate(rst_TabPagamenti_Locale("DataPagamento"))),
                                                    rst_TabPagamenti_Locale("ImportoResiduo"),
                                                    rst_TabPagamenti_Locale("ImportoSaldato"),
                                                    rst_TabPagamenti_Locale("IDTipoConto"),
                                                If(rst_TabPagamenti_Locale("Bloccato") Is DBNull.Value, False, rst_TabPagamenti_Locale("Bloccato")),
                                                    rst_TabPagamenti_Locale("IDBancaAzienda"),
                                                    rst_TabPagamenti_Locale("IDBancaNominativo"),
                                                    rst_TabPagamenti_Locale("DescrBancaAzienda").ToString,
                                                    rst_TabPagamenti_Locale("DescrbancaNominativo").ToString,
                                                    rst_TabPagamenti_Locale("TipoContatto"),
                                                    If(rst_TabPagamenti_Locale("Acconto") Is DBNull.Value, False, rst_TabPagamenti_Locale("Acconto")),
                                                    rst_TabPagamenti_Locale("Note").ToString,
                                                    rst_TabPagamenti_Locale("TipoPagamento").ToString,
                                                    strTipoOperazione_TabPagamenti,
                                                    strEffettuatoDaIDCassaLocale,
                                                    DataPerServizioWeb(ToNullableDate(rst_TabPagamenti_Locale("DataVersamentoAssegno"))),
                                                    If(rst_TabPagamenti_Locale("AssegnoIncassato") Is DBNull.Value, False, rst_TabPagamenti_Locale("AssegnoIncassato")),
                                                    If(rst_TabPagamenti_Locale("RibaEmessa") Is DBNull.Value, False, rst_TabPagamenti_Locale("RibaEmessa")))
        End While
        End Using

        ' The online count is taken by web document ID and the local count by local ID, so the
        ' comparison links the two IDs of the same document.
        Dim intCountRecord_Web As Integer = myServiceEvraLix._sqlScalar_int("SELECT COUNT (IDPagamento) FROM TabPagamenti WHERE IDDocumento ='" & intIDDocumentoTabWeb & "'")
        Dim intCountRecord_Locale As Integer = cl._sqlScalar_int("SELECT COUNT(*) AS cnt FROM TabPagamenti WHERE IDDocumento = '" & intIDDocumentoTabLocale & "'")
        ' Only equal counts produce True. Zero local and zero online instalments also produce
        ' True.
        If intCountRecord_Web = intCountRecord_Locale Then
            blEsito = True
        Else
            blEsito = False
        End If

        ' Clears LastSincr on all online instalments of the web document after the comparison,
        ' whatever its outcome.
        Call myServiceEvraLix._sql_comando("UPDATE TabPagamenti SET LastSincr ='' WHERE IDDocumento = '" & intIDDocumentoTabWeb & "'")

        ' True when the online and local instalment counts were equal.
        Return blEsito

    End Function

End Class
