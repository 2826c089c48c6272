' Reads and inserts rows of the TabDocumenti_Dettaglio table on the SQL Server database reached
' through DB_connessione.strConnServer. The two query functions build a SELECT text from
' caller-supplied fragments. Each fills a DataSet table named TabDocumenti_Dettaglio and closes
' its connection even when the fill throws. The insert routine turns its many arguments into named
' parameters of one INSERT, mapping absent, zero or empty values to fixed defaults or DBNull. It
' can also force an explicit row identity, and it may update an article's last supplier on the
' way. Each call opens and closes its own connection, so no state is shared between calls and they
' need no particular order.
Imports System.Data.SqlClient
Imports System.Text

Module ModSQL_TabDocumentoDettaglio

    '-------------------------------------------------------------------------------------------------------------------------------------
    '   VIENE PASSATA CONDIZIONE WHERE
    '-------------------------------------------------------------------------------------------------------------------------------------
    Public Function SQL_DSTabDocumentoDettaglio(ByVal CondizWhere As String, ByVal strOrdinaPer As String) As DataSet

        ' The SELECT is assembled from raw text: CondizWhere is appended exactly as given, so the
        ' caller must include the WHERE keyword itself, and strOrdinaPer is placed after ORDER BY
        ' unchanged.
        Dim sqlQuery As String
        Dim sbSQL As New StringBuilder
        Dim sConn As SqlConnection
        Dim sDaDoc As SqlDataAdapter
        Dim dsDoc As DataSet

        ' In Visual Basic a String compared with Nothing is equal when it is null or empty, so
        ' both a missing and an empty condition skip the append, and the query then returns every
        ' row of the table.
        If CondizWhere <> Nothing Then
            sbSQL.Append(CondizWhere)
        End If
        If strOrdinaPer <> Nothing Then
            sbSQL.Append(" ORDER BY " & strOrdinaPer)
        End If

        ' Substring(0) yields the whole builder text. Example: CondizWhere "WHERE IDDocumento = 5"
        ' with strOrdinaPer "nPos" gives "SELECT * FROM TabDocumenti_Dettaglio WHERE IDDocumento =
        ' 5 ORDER BY nPos".
        sqlQuery = "SELECT * FROM TabDocumenti_Dettaglio " & _
                    sbSQL.ToString.Substring(0)

        sConn = New SqlConnection(DB_connessione.strConnServer)

        sDaDoc = New SqlDataAdapter(sqlQuery, sConn)
        dsDoc = New DataSet

        ' Open runs before the Try, so if it throws there is nothing to close and the exception
        ' reaches the caller. Once the connection is open, Finally closes it whether Fill succeeds
        ' or throws. There is no Catch, so query errors always propagate.
        sConn.Open()
        Try
            ' Rows land in a DataTable named TabDocumenti_Dettaglio inside a new DataSet, and
            ' callers must read the table by that name.
            sDaDoc.Fill(dsDoc, "TabDocumenti_Dettaglio")
        Finally
            sConn.Close()
        End Try

        Return dsDoc

    End Function

    '-------------------------------------------------------------------------------------------------------------------------------------
    '   VIENE PASSATO IL NUMERO DOC, SE vuoto torna ts i documenti
    '-------------------------------------------------------------------------------------------------------------------------------------
    Public Function SQL_DSTabDocumentoDettaglio_(ByVal strIDDocumento As String, ByVal strOrdinaPer As String) As DataSet

        Dim sqlQuery As String
        Dim sbSQL As New StringBuilder
        Dim sConn As SqlConnection
        Dim sDaDoc As SqlDataAdapter
        Dim dsDoc As DataSet

        ' The same null-or-empty rule applies here: with no document ID the WHERE clause is
        ' omitted and all rows are returned, still ordered if strOrdinaPer is given.
        If strIDDocumento <> Nothing Then
            ' Convert.ToInt32 throws on text that is not an integer, before any connection is
            ' made. Example: "42" produces WHERE IDDocumento = '42', with the parsed number
            ' written back inside quotes.
            Dim intIDDocumento As Integer = Convert.ToInt32(strIDDocumento)
            sbSQL.Append("WHERE IDDocumento = '" & intIDDocumento & "'")
        End If
        If strOrdinaPer <> Nothing Then
            sbSQL.Append(" ORDER BY " & strOrdinaPer)
        End If

        sqlQuery = "SELECT * FROM TabDocumenti_Dettaglio " & _
                    sbSQL.ToString.Substring(0)

        sConn = New SqlConnection(DB_connessione.strConnServer)

        sDaDoc = New SqlDataAdapter(sqlQuery, sConn)
        dsDoc = New DataSet

        ' This uses the same open, fill-in-Try and close-in-Finally pattern as
        ' SQL_DSTabDocumentoDettaglio, so errors reach the caller and the connection is always
        ' closed once opened.
        sConn.Open()
        Try
            sDaDoc.Fill(dsDoc, "TabDocumenti_Dettaglio")
        Finally
            sConn.Close()
        End Try

        Return dsDoc

    End Function

    '-------------------------------------------------------------------------------------------------------------------------------------
    '   REGISTRA DOCUMENTO
    '-------------------------------------------------------------------------------------------------------------------------------------
    Public Sub SQL_RegistraDettagliDoc(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer, ByVal strNumeroDoc As String,
                                       ByVal strCodArt As String, ByVal strDescrizione As String, ByVal strCategoria As String,
                                       ByVal strUM As String, ByVal valAliqIva As Decimal, ByVal valQta As Single, ByVal intIDListino As Integer,
                                       ByVal valprezzoUnit As Decimal, ByVal valEcoContributo As Decimal, ByVal sconto1 As Single, ByVal sconto2 As Single,
                                       ByVal sconto3 As Single, ByVal valTotImpostaRiga As Decimal, ByVal valTotImponibileRiga As Decimal,
                                       ByVal intIDArticolo As Integer, ByVal intIDCodIva As Integer, ByVal intIDAnnoDoc As Integer, ByVal intIDCateg As Integer,
                                       ByVal percentRic As Single, ByVal valPrzAcquisto As Decimal, ByVal percProvvArticolo As Single, ByVal bitCalcRitAcconto As Boolean,
                                       ByVal intIDMag As Integer, ByVal intIDTipoConto As Integer,
                                       ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer,
                                       ByVal bitScarica As Boolean, ByVal bitCarica As Boolean,
                                       ByVal strSerialeLotto As String, ByVal _DataScadenzaLotto As Date?, ByVal intIDTipologiaArt As Integer,
                                       ByVal intNumReparto As Integer,
                                       ByVal intIDTaglia As Integer, ByVal intIDColore As Integer,
                                       ByVal strTaglia As String, ByVal strColore As String, ByVal ValintIDFornRif As Integer, ByVal ValstrFornRif As String, ByVal _DataProdLotto As Date?,
                                       ByVal valQtaConsegnata As Single, ByVal valQtaDaConsegnare As Single, ByVal intIDCentroDiCosto As Integer, ByVal bitReso As Boolean,
                                       ByVal valNUmColli As Single, ByVal bitStatoInvioSuWeb As Boolean, ByVal valTotImponibileRicavo As Decimal, ByVal intIDAnagrafica As Integer,
                                       ByVal intIDDicIntento As Integer, ByVal strNumProtocollo As String, ByVal _DataRicevuta As Date?, ByVal intIDOrigineDDT As Integer, ByVal intIDOrigineOrdine As Integer,
                                       Optional ByVal _idRiga As Integer = Nothing, Optional ByVal _nPos As Integer = Nothing, Optional ByVal _bitConsegnato As Boolean = Nothing)
        ' The three nullable dates are converted once through DbDateOrNull, and the resulting
        ' objects are passed unchanged to the @DataRicevuta, @Scadenza and @DataProduzioneLotto
        ' parameters.
        Dim DataScadenzaLotto As Object = DbDateOrNull(_DataScadenzaLotto)
        Dim DataProdLotto As Object = DbDateOrNull(_DataProdLotto)
        Dim DataRicevuta As Object = DbDateOrNull(_DataRicevuta)

        Dim campoIdRiga As String = Nothing
        Dim valoreIdRiga As String = Nothing
        Dim onIdetity As String = Nothing
        Dim offIdentity As String = Nothing
        ' An Optional Integer defaulting to Nothing is 0, so an _idRiga of 0 counts as not
        ' supplied. Any other value adds IDRiga to both the column and value lists and wraps the
        ' INSERT in IDENTITY_INSERT ON and OFF in the same batch. SQL Server requires that before
        ' accepting an explicit value in an identity column. Example: _idRiga 15 starts the batch
        ' with SET IDENTITY_INSERT [TabDocumenti_Dettaglio] ON, then INSERT INTO
        ' TabDocumenti_Dettaglio ([IDRiga], [nPos], …, and ends with the OFF statement.
        If _idRiga <> Nothing Then
            campoIdRiga = "[IDRiga],"
            valoreIdRiga = "@IDRiga,"
            onIdetity = " SET IDENTITY_INSERT [TabDocumenti_Dettaglio] ON "
            offIdentity = " SET IDENTITY_INSERT [TabDocumenti_Dettaglio] OFF "
        End If

        ' Every @name in the VALUES list needs exactly one matching parameter below. SqlClient
        ' binds parameters by name, so the order of the AddWithValue calls does not matter, but a
        ' missing one makes execution fail into the Catch.
        Dim sqlQuery As String = onIdetity & "INSERT INTO TabDocumenti_Dettaglio (" & campoIdRiga & " [nPos],[IDDocumento], [IDTipoDocumento], [NumeroDocumento], " &
                                "[CodiceArticolo], [Descrizione], [Categoria], [UnitàMisura], " &
                                "[AliquotaIVA], [Quantità],[QtaConsegnata],[QtaDaConsegnare], [Listino] ," &
                                "[PrezzoUnitario], [EcoContributo], [Sconto1], [Sconto2], [Sconto3], [TotaleImposta], [TotaleImponibile], " &
                                "[IDarticolo] ,[IDCodiceIva], [AnnoDocumento], " &
                                "[IDCategorie] ,[percRicarico], [PrezzoAcquisto], [Provvigione], [CalcRitAcconto], " &
                                "[IDMagazzino], [IDTipoConto], [IDDocIncluso], [IDTipoDocIncluso], [Scarica], [Carica] ,[SerialeLotto], [Scadenza], " &
                                "[IDTipologiaArticolo], [NumReparto],[IDTaglia],[Taglia],[IDColore],[Colore],[IdFornitoreRiferimento], [NomeFornitoreRiferimento],[DataProduzioneLotto] ,[IDCentroDicosto],[Reso], [NumColli], [StatoInvioSuWeb], [TipoOperazione], " &
                                "[TotImponibileRicavo], " &
                                "[IDAnagrafica],[IDDicIntento],[NumProtocollo],[DataRicevuta], [IDOrigineDDT], [IDOrigineOrdine], [Consegnato]) " &
                                " VALUES (" & valoreIdRiga & " @nPos, @IDDocumento, @IDTipoDocumento, @NumeroDocumento, @CodiceArticolo, @Descrizione, @Categoria, @UnitàMisura, " &
                                "@AliquotaIVA, @Quantità, @QtaConsegnata, @QtaDaConsegnare, @Listino, @PrezzoUnitario, @EcoContributo, @Sconto1, @Sconto2, @Sconto3, @TotaleImposta, @TotaleImponibile, " &
                                "@IDarticolo, @IDCodiceIva, @AnnoDocumento, " &
                                "@IDCategorie, @percRicarico, @PrezzoAcquisto, @Provvigione, @CalcRitAcconto, " &
                                "@IDMagazzino, @IDTipoConto, @IDDocIncluso, @IDTipoDocIncluso, @Scarica, @Carica, @SerialeLotto, @Scadenza, " &
                                "@IDTipologiaArticolo, @NumReparto, @IDTaglia, @Taglia, @IDColore, @Colore, @IdFornitoreRiferimento, @NomeFornitoreRiferimento, @DataProduzioneLotto, @IDCentroDicosto, @Reso, @NumColli, @StatoInvioSuWeb, @TipoOperazione, " &
                                "@TotImponibileRicavo, " &
                                "@IDAnagrafica, @IDDicIntento, @NumProtocollo, @DataRicevuta, @IDOrigineDDT, @IDOrigineOrdine, @Consegnato)" & offIdentity


        Using sqlConn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            Dim sqlComm As New SqlCommand(sqlQuery, sqlConn)

            '*** CONTROLLO SE PASSO L'IDRIGA, FACCIO IL RIPRISTINO DELL'EVENTUALE ROBA CANCELLATA IN "GESTORE DOCUMENTI CON LE RIGHE CHE MANCANO"
            If _idRiga <> Nothing Then sqlComm.Parameters.AddWithValue("@IDRiga", _idRiga)
            ' When omitted, _nPos is stored as 0 and _bitConsegnato as False, since those are
            ' their Nothing values.
            sqlComm.Parameters.AddWithValue("@nPos", _nPos)
            ' Nothing for an Integer is 0, so the first branch only fires for 0 and writes 0;
            ' these three lines therefore store the argument value in every case.
            If intIDOrigineDDT = Nothing Then sqlComm.Parameters.AddWithValue("@IDOrigineDDT", 0) Else sqlComm.Parameters.AddWithValue("@IDOrigineDDT", intIDOrigineDDT)
            If intIDOrigineOrdine = Nothing Then sqlComm.Parameters.AddWithValue("@IDOrigineOrdine", 0) Else sqlComm.Parameters.AddWithValue("@IDOrigineOrdine", intIDOrigineOrdine)
            If intIDDicIntento = Nothing Then sqlComm.Parameters.AddWithValue("@IDDicIntento", 0) Else sqlComm.Parameters.AddWithValue("@IDDicIntento", intIDDicIntento)
            ' A null protocol number, or one for which VerificaLunghezzaNulla.Len2 compares equal
            ' to Nothing, is stored as an empty string rather than DBNull. The same pattern is
            ' used below for article code, category and unit of measure.
            If strNumProtocollo Is Nothing Then sqlComm.Parameters.AddWithValue("@NumProtocollo", "") Else If VerificaLunghezzaNulla.Len2(strNumProtocollo) = Nothing Then sqlComm.Parameters.AddWithValue("@NumProtocollo", "") Else sqlComm.Parameters.AddWithValue("@NumProtocollo", strNumProtocollo)
            sqlComm.Parameters.AddWithValue("@DataRicevuta", DataRicevuta)
            sqlComm.Parameters.AddWithValue("@StatoInvioSuWeb", bitStatoInvioSuWeb)
            ' Every row written by this routine is tagged with operation type INS.
            sqlComm.Parameters.AddWithValue("@TipoOperazione", "INS")
            sqlComm.Parameters.AddWithValue("@IDDocumento", intIDDoc)
            sqlComm.Parameters.AddWithValue("@IDTipoDocumento", intIDTipoDoc)
            sqlComm.Parameters.AddWithValue("@NumeroDocumento", strNumeroDoc)
            If strCodArt Is Nothing Then sqlComm.Parameters.AddWithValue("@CodiceArticolo", "") Else If VerificaLunghezzaNulla.Len2(strCodArt) = Nothing Then sqlComm.Parameters.AddWithValue("@CodiceArticolo", "") Else sqlComm.Parameters.AddWithValue("@CodiceArticolo", strCodArt)
            sqlComm.Parameters.AddWithValue("@Descrizione", strDescrizione)

            If strCategoria Is Nothing Then sqlComm.Parameters.AddWithValue("@Categoria", "") Else If VerificaLunghezzaNulla.Len2(strCategoria) = Nothing Then sqlComm.Parameters.AddWithValue("@Categoria", "") Else sqlComm.Parameters.AddWithValue("@Categoria", strCategoria)
            If strUM Is Nothing Then sqlComm.Parameters.AddWithValue("@UnitàMisura", "") Else If VerificaLunghezzaNulla.Len2(strUM) = Nothing Then sqlComm.Parameters.AddWithValue("@UnitàMisura", "") Else sqlComm.Parameters.AddWithValue("@UnitàMisura", strUM)
            sqlComm.Parameters.AddWithValue("@AliquotaIVA", valAliqIva)
            sqlComm.Parameters.AddWithValue("@Quantità", valQta)
            ' A zero number of packages (a Single 0 equals Nothing) is stored as DBNull, whereas
            ' the price and percentage fields below store 0.
            If valNUmColli = Nothing Then sqlComm.Parameters.AddWithValue("@NumColli", DBNull.Value) Else sqlComm.Parameters.AddWithValue("@NumColli", valNUmColli)

            sqlComm.Parameters.AddWithValue("@QtaConsegnata", valQtaConsegnata)
            sqlComm.Parameters.AddWithValue("@QtaDaConsegnare", valQtaDaConsegnare)

            If intIDListino = Nothing Then sqlComm.Parameters.AddWithValue("@Listino", 0) Else sqlComm.Parameters.AddWithValue("@Listino", intIDListino)
            sqlComm.Parameters.AddWithValue("@PrezzoUnitario", valprezzoUnit)
            ' As with the ID fields, a zero contribution takes the first branch and writes 0, the
            ' same value the other branch would write.
            If valEcoContributo = Nothing Then sqlComm.Parameters.AddWithValue("@EcoContributo", 0) Else sqlComm.Parameters.AddWithValue("@EcoContributo", valEcoContributo)
            sqlComm.Parameters.AddWithValue("@Sconto1", sconto1)
            sqlComm.Parameters.AddWithValue("@Sconto2", sconto2)
            sqlComm.Parameters.AddWithValue("@Sconto3", sconto3)
            sqlComm.Parameters.AddWithValue("@TotaleImposta", valTotImpostaRiga)
            sqlComm.Parameters.AddWithValue("@TotaleImponibile", valTotImponibileRiga)
            sqlComm.Parameters.AddWithValue("@IDarticolo", intIDArticolo)
            sqlComm.Parameters.AddWithValue("@IDCodiceIva", intIDCodIva)
            sqlComm.Parameters.AddWithValue("@AnnoDocumento", intIDAnnoDoc)
            sqlComm.Parameters.AddWithValue("@IDCategorie", intIDCateg)
            If percentRic = Nothing Then sqlComm.Parameters.AddWithValue("@percRicarico", 0) Else sqlComm.Parameters.AddWithValue("@percRicarico", percentRic)
            If valPrzAcquisto = Nothing Then sqlComm.Parameters.AddWithValue("@PrezzoAcquisto", 0) Else sqlComm.Parameters.AddWithValue("@PrezzoAcquisto", valPrzAcquisto)
            If percProvvArticolo = Nothing Then sqlComm.Parameters.AddWithValue("@Provvigione", 0) Else sqlComm.Parameters.AddWithValue("@Provvigione", percProvvArticolo)
            If valTotImponibileRicavo = Nothing Then sqlComm.Parameters.AddWithValue("@TotImponibileRicavo", 0) Else sqlComm.Parameters.AddWithValue("@TotImponibileRicavo", valTotImponibileRicavo)

            ' A Boolean False equals Nothing, so False is stored as DBNull and only True is stored
            ' as True.
            If bitCalcRitAcconto = Nothing Then sqlComm.Parameters.AddWithValue("@CalcRitAcconto", DBNull.Value) Else sqlComm.Parameters.AddWithValue("@CalcRitAcconto", bitCalcRitAcconto)

            sqlComm.Parameters.AddWithValue("@Consegnato", _bitConsegnato)

            If intIDMag = Nothing Then sqlComm.Parameters.AddWithValue("@IDMagazzino", 0) Else sqlComm.Parameters.AddWithValue("@IDMagazzino", intIDMag)
            sqlComm.Parameters.AddWithValue("@IDTipoConto", intIDTipoConto)
            sqlComm.Parameters.AddWithValue("@IDDocIncluso", intIDDocIncluso)
            sqlComm.Parameters.AddWithValue("@IDTipoDocIncluso", intIDTipoDocIncluso)
            ' Testing = Nothing on a Boolean is the same test as = False, so the column simply
            ' receives the flag's value.
            If bitScarica = False Or bitScarica = Nothing Then sqlComm.Parameters.AddWithValue("@Scarica", False) Else sqlComm.Parameters.AddWithValue("@Scarica", bitScarica)
            If bitCarica = False Or bitCarica = Nothing Then
                sqlComm.Parameters.AddWithValue("@Carica", False)
            Else
                sqlComm.Parameters.AddWithValue("@Carica", bitCarica)
                ' The supplier update runs only when Carica is True, the article type is not
                ' ENUM_TIPOARTICOLO.Manodopera and the document type is not 17. It runs while
                ' parameters are still being built, before the INSERT executes and outside its
                ' Try. So the update happens even if the insert later fails, and any exception it
                ' raises leaves this method before the insert is attempted.
                If intIDTipologiaArt <> ENUM_TIPOARTICOLO.Manodopera And intIDTipoDoc <> 17 Then
                    SQL_AggiornaUltimoFornitoreInTabArticoli(intIDArticolo, ValintIDFornRif, ValstrFornRif)
                End If
            End If
            ' Unlike the text fields above, a null lot serial, or one for which Len2 compares
            ' equal to Nothing, is stored as DBNull.
            If strSerialeLotto Is Nothing Then sqlComm.Parameters.AddWithValue("@SerialeLotto", DBNull.Value) Else If VerificaLunghezzaNulla.Len2(strSerialeLotto) = Nothing Then sqlComm.Parameters.AddWithValue("@SerialeLotto", DBNull.Value) Else sqlComm.Parameters.AddWithValue("@SerialeLotto", strSerialeLotto)

            sqlComm.Parameters.AddWithValue("@Scadenza", DataScadenzaLotto)

            sqlComm.Parameters.AddWithValue("@IDTipologiaArticolo", intIDTipologiaArt)
            sqlComm.Parameters.AddWithValue("@NumReparto", intNumReparto)

            sqlComm.Parameters.AddWithValue("@IDTaglia", intIDTaglia)
            sqlComm.Parameters.AddWithValue("@IDColore", intIDColore)

            ' The ToString on the returned parameter is discarded. A null size or colour is stored
            ' as an empty string, while an empty string is passed through as is.
            If strTaglia Is Nothing Then sqlComm.Parameters.AddWithValue("@Taglia", "").ToString Else sqlComm.Parameters.AddWithValue("@Taglia", strTaglia).ToString
            If strColore Is Nothing Then sqlComm.Parameters.AddWithValue("@Colore", "").ToString Else sqlComm.Parameters.AddWithValue("@Colore", strColore).ToString
            sqlComm.Parameters.AddWithValue("@DataProduzioneLotto", DataProdLotto)

            ' A null supplier name becomes an empty string. The supplier ID is stored as passed,
            ' including 0.
            If ValstrFornRif Is Nothing Then sqlComm.Parameters.AddWithValue("@NomeFornitoreRiferimento", "") Else sqlComm.Parameters.AddWithValue("@NomeFornitoreRiferimento", ValstrFornRif)
            sqlComm.Parameters.AddWithValue("@IdFornitoreRiferimento", ValintIDFornRif)

            sqlComm.Parameters.AddWithValue("@IDCentroDicosto", intIDCentroDiCosto)
            ' Both branches store the value of bitReso, so this line writes the flag unchanged.
            If bitReso = False Then sqlComm.Parameters.AddWithValue("@Reso", False) Else sqlComm.Parameters.AddWithValue("@Reso", bitReso)

            sqlComm.Parameters.AddWithValue("@IDAnagrafica", intIDAnagrafica)


            ' Failures are shown in a message box and logged through ModuloLog.LogErrore, then
            ' swallowed. The caller receives no exception and cannot tell whether the row was
            ' written. The Using block still disposes the connection when an error skips Close.
            Try
                sqlConn.Open()
                sqlComm.ExecuteNonQuery()
                sqlConn.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ModuloLog.LogErrore(ex)
            End Try
        End Using

    End Sub

End Module
