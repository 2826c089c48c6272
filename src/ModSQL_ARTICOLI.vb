' Reads, counts, inserts and updates rows of the ARTICOLI table on SQL Server, sets or clears an
' article's picture, and reads its weight and weight unit. Each routine opens its own connection
' from DB_connessione.strConnServer, runs its command and closes it, so no connection or
' transaction is shared between calls. The insert and update routines bind the same large set of
' named parameters and stamp TipoOperazione with INS or MOD. After their command succeeds, inside
' the same Using block, they write an activity-log entry through GestLogAttività. The count and
' list routines take a caller-built filter fragment that must begin with AND, because it is
' appended after a fixed condition.
Imports System.Data.SqlClient
''' <summary>
''' As a Module, its members are shared and callable without qualification, so SQL_PesoArticolo(5)
''' and ModSQL_ARTICOLI.SQL_PesoArticolo(5) reach the same code.
''' </summary>
Module ModSQL_ARTICOLI
    ''' <summary>
    ''' Returns how many ARTICOLI rows satisfy the extra filter; an empty string counts the whole
    ''' table. The fragment is appended verbatim, so it must start with AND, e.g. " AND IDcategorie
    ''' = 3".
    ''' </summary>
    Function ContaNumRecord_Articoli(strCondizAND As String) As Integer
        Try
            'conta il numero totale dei record presenti in tabella ARTICOLI

            Dim sSQL As String
            Dim CountRec As Integer = 0
            Dim strCondizWHERE As New System.Text.StringBuilder
            ' The constant condition 1=1 gives the fragment something to attach to: " AND
            ' IDcategorie = 3" yields "SELECT COUNT(*) FROM ARTICOLI WHERE 1=1  AND IDcategorie =
            ' 3", and an empty fragment leaves a query that counts every row.
            sSQL = " SELECT COUNT(*) FROM ARTICOLI WHERE 1=1 " & strCondizAND
            Using connSQL As New SqlConnection(DB_connessione.strConnServer)
                Dim sqlCmd As New SqlCommand(sSQL, connSQL)
                'apro DB
                connSQL.Open()
                If sqlCmd.ExecuteScalar = Nothing Then
                    CountRec = 0
                Else
                    ' Convert.ToInt32 turns the boxed COUNT(*) value into an Integer; a filter
                    ' that matches nothing still returns one row holding 0, so the result is 0 in
                    ' that case too.
                    CountRec = System.Convert.ToInt32(sqlCmd.ExecuteScalar)
                End If
                'CHIUDO DB
                connSQL.Close()
                ' Assigning to the function name sets the return value; any exception raised
                ' earlier skips this line and goes to the Catch.
                ContaNumRecord_Articoli = CountRec
            End Using

        Catch ex As Exception
            ' The message is printed to the console, then Throw without an argument re-raises the
            ' same exception with its original stack trace, so callers still see the failure.
            Console.WriteLine(ex.Message)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Loads every column of the matching articles into a new DataSet under the table name
    ''' "ARTICOLI", sorted by Descrizione. Rows with IDArticolo of 0 or less are always excluded,
    ''' and the caller's AND fragment narrows the set further.
    ''' </summary>
    Function SQL_DSArticoli(strcondizAND As String) As DataSet
        'estrae tutti i dati dalla tabella Articoli
        Dim sSQL As String
        Dim dsArticoli As DataSet
        Dim strCondizWHERE As New System.Text.StringBuilder
        strCondizWHERE.Append(strcondizAND)

        ' Example: strcondizAND = " AND IDTaglia = 2" produces "SELECT * FROM ARTICOLI WHERE
        ' IDArticolo > 0  AND IDTaglia = 2 ORDER BY Descrizione"; the spaces around the fragment
        ' keep it apart from both the fixed condition and ORDER BY.
        sSQL = "SELECT * " &
               "FROM ARTICOLI " &
               "WHERE IDArticolo > 0 " & strCondizWHERE.ToString.Substring(0) & " " &
               "ORDER BY Descrizione"

        Using connSQL As New SqlConnection(DB_connessione.strConnServer)
        ' Because the connection is opened explicitly before Fill, Fill leaves it open, and the
        ' explicit Close and the end of the Using block release it.
        Dim dataAdp As New SqlDataAdapter(sSQL, connSQL)
        ' A fresh DataSet is created on every call, so rows from earlier calls are never merged
        ' into it.
        dsArticoli = New DataSet

        'apro db
        connSQL.Open()

        'popolo il dataset
        dataAdp.Fill(dsArticoli, "ARTICOLI")

        'chiudo db
        connSQL.Close()
        End Using

        ' The DataSet is returned after the connection is gone; it holds the rows in memory and
        ' needs no database access to be read.
        Return dsArticoli
    End Function

    ''' <summary>
    ''' Inserts one new article and returns its IDArticolo from the database identity. IDAzienda
    ''' comes from VariabiliGlobali.intIDAziendaCorrente rather than from a parameter. CostoMedio
    ''' starts equal to the supplier price, selezionato and ProdottoSfuso start False, and
    ''' TipoOperazione is INS. frmName decides how the log describes the operation and which
    ''' cash-register identifier it records; _IDCassaEmittente is read only when frmName is
    ''' "SincronizzazioneDati".
    ''' </summary>
    Function SQL_Registra_ARTICOLO(ByVal intIDTipologiaArt As Integer,
                                   ByVal strCodiceArticolo As String,
                                   ByVal strCodArticoloSost As String,
                                   ByVal strCodFornitore As String,
                                   ByVal intCategoria As Integer,
                                   ByVal strDescrizione As String,
                                   ByVal strUM As String,
                                   ByVal intIDCodiceIva As Integer,
                                   ByVal intIDFornitore As Integer,
                                   ByVal valPrezzoFornitore As Decimal,
                                   ByVal valPrezzoFornitoreIvato As Decimal,
                                   ByVal strBarcode As String,
                                   ByVal strNoteArticolo As String,
                                   ByVal valQtàMinima As Single,
                                   ByVal prodAssemblato As Boolean,
                                   ByVal strFinitura As String,
                                   ByVal strCodFinitura As String,
                                   ByVal strMisure As String,
                                   ByVal valProvvigione As Single,
                                   ByVal intIDContoAcquisti As Integer,
                                   ByVal intIDContoVendita As Integer,
                                   ByVal strCampoLibero1 As String,
                                   ByVal strCampoLibero2 As String,
                                   ByVal valEcoContributo As Decimal,
                                   ByVal valqtaDisponibile As Single,
                                   ByVal valsc1 As Single,
                                   ByVal valsc2 As Single,
                                   ByVal valsc3 As Single,
                                   ByVal strCodIva As String,
                                   ByVal valAliqIva As Decimal,
                                   ByVal valPeso As Single,
                                   ByVal strPathFileImmagine As String,
                                   ByVal strUMPeso As String,
                                   ByVal intIDTaglie As Integer,
                                   ByVal valSc1Forn As Single,
                                   ByVal valSc2Forn As Single,
                                   ByVal valSc3Forn As Single,
                                   ByVal valPrzAcqScontato As Decimal,
                                   ByVal valPrzAcqScontatoIvato As Decimal,
                                   ByVal strUltimoFornitore As String,
                                   ByVal strNomeFIleIMg As String,
                                   ByVal bitStatoInvioSuWeb As Boolean,
                                   ByVal strMOdello As String,
                                   ByVal strMarca As String,
                                   ByVal strTipo As String,
                                   ByVal strSerie As String,
                                   ByVal strCodiceMultiplo As String,
                                   ByVal intIDmagAssoc As Integer,
                                   ByVal valQtàRiordino As Single,
                                   ByVal strMarcaArt As String,
                                   ByVal frmName As String,
                                   Optional ByVal _IDCassaEmittente As String = Nothing) As Integer


        Dim intULTIMO_ID As Integer
        ' The INSERT is followed by SELECT CAST(SCOPE_IDENTITY() AS INT) in the same batch, so
        ' ExecuteScalar returns the identity generated by this insert in this scope, not one
        ' produced by triggers or other sessions, and the CAST makes it an int that CInt converts
        ' directly.
        Dim StrSQL As String
        ' A new article's average cost is seeded from the supplier price, e.g. valPrezzoFornitore
        ' 12.50 gives CostoMedio 12.50; SQL_AggARTICOLI later replaces it with the value from
        ' ModSQL_MOvimentazione.SQL_RicavaPrzMedioAcquisto.
        Dim valPrzMedioAcq As Decimal = valPrezzoFornitore
        ' New articles are never inserted in the selected state.
        Dim bitSelezionato As Boolean = False

        ' New articles are always inserted with ProdottoSfuso False; only SQL_AggARTICOLI sets
        ' this column from a caller value.
        Dim bitProdSfuso As Boolean = False

        'Definisce Stringa SQL Inserimento
        StrSQL = "INSERT INTO ARTICOLI " &
                 "([IDAzienda], [IDMagazzinoAssociato]," &
                 "[CodiceArticolo], [CodiceArtSostituito], [CodiceFornitore], [IDcategorie], [Descrizione], [UM], " &
                 " [UMPeso],[IDCodiceIva] ,[IDAnagraficaFornitore], [PrezzoFornitore], [EcoContributo], [CostoMedio], [Barcode], " &
                 "[NoteArticolo] ,[QtàMinima], [QtàDisponibile], [Assemblato], [selezionato], [ProdottoSfuso], [Finitura], [CodFinitura], [Misure] ," &
                 "[Provvigione], [Sc1Art], [Sc2Art], [Sc3Art], [IDContoAcquisti], [IDContoVendita], [CampoLibero1], [CampoLibero2] ," &
                 "[PrezzoFornitoreIvato], [IDTipologiaArticolo], [AliquotaIva], [Peso], [PathFileImmagine],[IDTaglia]," &
                 "[Sc1Forn], [Sc2Forn], [Sc3Forn], [PrzAcqScontato], [PrzAcqScontatoIvato] ," &
                 "[UltimoFornitore], [NomeFileImmagine],[StatoInvioSuWeb],[TipoOperazione]," &
                 "[Modello], [Marca],[Tipo],[Serie],[CodiceMultiplo],[QtàRiordino], [MarcaArticolo])" &
                 " VALUES " &
                 "(@IDAzienda, @IDMagazzinoAssociato, @CodiceArticolo, @CodiceArtSostituito, @CodiceFornitore, @IDcategorie, @Descrizione, @UM, " &
                 " @UMPeso, @IDCodiceIva, @IDAnagraficaFornitore, @PrezzoFornitore, @EcoContributo, @CostoMedio, @Barcode, @NoteArticolo, @QtàMinima," &
                 " @QtàDisponibile, @Assemblato, @selezionato, @ProdottoSfuso, @Finitura, @CodFinitura, @Misure, @Provvigione, @Sc1Art, @Sc2Art, @Sc3Art," &
                 " @IDContoAcquisti, @IDContoVendita, @CampoLibero1, @CampoLibero2, @PrezzoFornitoreIvato, @IDTipologiaArticolo, @AliquotaIva, @Peso, " &
                 "@PathFileImmagine,@IDTaglia, @Sc1Forn, @Sc2Forn, @Sc3Forn, @PrzAcqScontato, @PrzAcqScontatoIvato " &
                 ", @UltimoFornitore, @NomeFileImmagine, @StatoInvioSuWeb, @TipoOperazione, @Modello, @Marca, @Tipo, @Serie, @CodiceMultiplo, @QtàRiordino, @MarcaArticolo)" &
                 "; SELECT CAST(SCOPE_IDENTITY() AS INT)"


        'Esegue Command su DB
        Using connSQL As New SqlConnection(DB_connessione.strConnServer)
            ' Parameters are matched by name, so the order of the AddWithValue calls need not
            ' follow the column list, but each @name in the SQL needs a matching parameter.
            Dim sqlCmd As New SqlCommand(StrSQL, connSQL)

            sqlCmd.Parameters.AddWithValue("@MarcaArticolo", strMarcaArt)
            sqlCmd.Parameters.AddWithValue("@QtàRiordino", valQtàRiordino)
            sqlCmd.Parameters.AddWithValue("@IDMagazzinoAssociato", intIDmagAssoc)
            ' The company ID is read from global session state, so the article belongs to
            ' whichever company is current when the call runs.
            sqlCmd.Parameters.AddWithValue("@IDAzienda", VariabiliGlobali.intIDAziendaCorrente)
            sqlCmd.Parameters.AddWithValue("@CodiceArticolo", strCodiceArticolo)

            ' SqlClient treats a parameter whose value is Nothing as not supplied and the command
            ' fails, so a missing code is replaced by an empty string; the same mapping is applied
            ' to CodiceMultiplo, CodiceFornitore and UltimoFornitore below.
            If strCodArticoloSost Is Nothing Then
                sqlCmd.Parameters.AddWithValue("@CodiceArtSostituito", "")
            Else
                sqlCmd.Parameters.AddWithValue("@CodiceArtSostituito", strCodArticoloSost)
            End If

            If strCodiceMultiplo Is Nothing Then
                sqlCmd.Parameters.AddWithValue("@CodiceMultiplo", "")
            Else
                sqlCmd.Parameters.AddWithValue("@CodiceMultiplo", strCodiceMultiplo)
            End If

            If strCodFornitore Is Nothing Then
                sqlCmd.Parameters.AddWithValue("@CodiceFornitore", "")
            Else
                sqlCmd.Parameters.AddWithValue("@CodiceFornitore", strCodFornitore)
            End If

            If strUltimoFornitore Is Nothing Then
                sqlCmd.Parameters.AddWithValue("@UltimoFornitore", "")
            Else
                sqlCmd.Parameters.AddWithValue("@UltimoFornitore", strUltimoFornitore)
            End If


            sqlCmd.Parameters.AddWithValue("@IDcategorie", intCategoria)
            sqlCmd.Parameters.AddWithValue("@Descrizione", strDescrizione)
            sqlCmd.Parameters.AddWithValue("@UM", strUM)
            sqlCmd.Parameters.AddWithValue("@UMPeso", strUMPeso)
            sqlCmd.Parameters.AddWithValue("@IDCodiceIva", intIDCodiceIva)
            ' The supplier ID, like UltimoFornitore and QtàDisponibile, is written only here;
            ' SQL_AggARTICOLI has no SET entry for these columns, so updates leave their stored
            ' values unchanged.
            sqlCmd.Parameters.AddWithValue("@IDAnagraficaFornitore", intIDFornitore)
            sqlCmd.Parameters.AddWithValue("@PrezzoFornitore", valPrezzoFornitore)
            sqlCmd.Parameters.AddWithValue("@EcoContributo", valEcoContributo)
            ' CostoMedio receives the seed computed above, not a separate argument.
            sqlCmd.Parameters.AddWithValue("@CostoMedio", valPrzMedioAcq)
            sqlCmd.Parameters.AddWithValue("@Barcode", strBarcode)
            sqlCmd.Parameters.AddWithValue("@NoteArticolo", strNoteArticolo)
            sqlCmd.Parameters.AddWithValue("@QtàMinima", valQtàMinima)
            sqlCmd.Parameters.AddWithValue("@QtàDisponibile", valqtaDisponibile)
            sqlCmd.Parameters.AddWithValue("@Assemblato", prodAssemblato)
            sqlCmd.Parameters.AddWithValue("@selezionato", bitSelezionato)
            sqlCmd.Parameters.AddWithValue("@ProdottoSfuso", bitProdSfuso)
            sqlCmd.Parameters.AddWithValue("@Finitura", strFinitura)
            sqlCmd.Parameters.AddWithValue("@CodFinitura", strCodFinitura)
            sqlCmd.Parameters.AddWithValue("@Misure", strMisure)
            sqlCmd.Parameters.AddWithValue("@Provvigione", valProvvigione)
            sqlCmd.Parameters.AddWithValue("@Sc1Art", valsc1)
            sqlCmd.Parameters.AddWithValue("@Sc2Art", valsc2)
            sqlCmd.Parameters.AddWithValue("@Sc3Art", valsc3)
            sqlCmd.Parameters.AddWithValue("@IDContoAcquisti", intIDContoAcquisti)
            sqlCmd.Parameters.AddWithValue("@IDContoVendita", intIDContoVendita)
            sqlCmd.Parameters.AddWithValue("@CampoLibero1", strCampoLibero1)
            sqlCmd.Parameters.AddWithValue("@CampoLibero2", strCampoLibero2)
            sqlCmd.Parameters.AddWithValue("@PrezzoFornitoreIvato", valPrezzoFornitoreIvato)
            sqlCmd.Parameters.AddWithValue("@IDTipologiaArticolo", intIDTipologiaArt)
            sqlCmd.Parameters.AddWithValue("@AliquotaIva", valAliqIva)
            sqlCmd.Parameters.AddWithValue("@Peso", valPeso)
            sqlCmd.Parameters.AddWithValue("@Modello", strMOdello).ToString()
            sqlCmd.Parameters.AddWithValue("@Marca", strMarca).ToString()
            sqlCmd.Parameters.AddWithValue("@Tipo", strTipo).ToString()
            sqlCmd.Parameters.AddWithValue("@Serie", strSerie).ToString()

            ' In a VB string comparison Nothing equals "", so both a Nothing and an empty path end
            ' up stored as an empty string.
            If strPathFileImmagine Is Nothing Or strPathFileImmagine = "" Then
                sqlCmd.Parameters.AddWithValue("@PathFileImmagine", "")
            Else
                sqlCmd.Parameters.AddWithValue("@PathFileImmagine", strPathFileImmagine)
            End If

            If strNomeFIleIMg Is Nothing Or strNomeFIleIMg = "" Then
                sqlCmd.Parameters.AddWithValue("@NomeFileImmagine", "")
            Else
                sqlCmd.Parameters.AddWithValue("@NomeFileImmagine", strNomeFIleIMg)
            End If

            sqlCmd.Parameters.AddWithValue("@IDTaglia", intIDTaglie)
            sqlCmd.Parameters.AddWithValue("@Sc1Forn", valSc1Forn)
            sqlCmd.Parameters.AddWithValue("@Sc2Forn", valSc2Forn)
            sqlCmd.Parameters.AddWithValue("@Sc3Forn", valSc3Forn)
            sqlCmd.Parameters.AddWithValue("@PrzAcqScontato", valPrzAcqScontato)
            sqlCmd.Parameters.AddWithValue("@PrzAcqScontatoIvato", valPrzAcqScontatoIvato)
            sqlCmd.Parameters.AddWithValue("@StatoInvioSuWeb", bitStatoInvioSuWeb)
            ' INS marks the row as created by this routine; the update routine writes MOD into the
            ' same column.
            sqlCmd.Parameters.AddWithValue("@TipoOperazione", "INS")

            'apro connessione
            connSQL.Open()
            'recupero l'ultimo ID
            intULTIMO_ID = CInt(sqlCmd.ExecuteScalar)

            'REGISTRA LOG ATTIVITA
            Dim gest As New GestLogAttività
            ' The log entry is built only after ExecuteScalar has returned, so an insert that
            ' fails throws before this point and leaves no log entry.
            Dim strOperazione As String
            Dim strCassa As String
            Dim strFormInteressata As String

            ' For synchronisation the log records the caller-supplied register ID and prefixes the
            ' text with INS, e.g. "INS - Articolo Cod.: A01 Descr.: Vite"; from any other form the
            ' register comes from Mod_CreaFileConfig._IdentificativoCASSA and the text carries no
            ' prefix.
            If frmName = "SincronizzazioneDati" Then
                strOperazione = GestLogAttività.Operazione.Sincronizzazione_Dati.ToString
                strFormInteressata = "INS" & " - " & "Articolo" & " " & "Cod.: " & strCodiceArticolo & " " & "Descr.: " & strDescrizione
                strCassa = _IDCassaEmittente
            Else
                ' Non-synchronisation inserts are logged under VisualizzaModifica, the same
                ' operation value the update routine uses.
                strOperazione = GestLogAttività.Operazione.VisualizzaModifica.ToString
                strFormInteressata = "Articolo" & " " & "Cod.: " & strCodiceArticolo & " " & "Descr.: " & strDescrizione
                strCassa = Mod_CreaFileConfig._IdentificativoCASSA
            End If


            ' The user ID also comes from global session state, so the log names whoever is logged
            ' in when the insert runs.
            gest.IDUtente = VariabiliGlobali.intIDUtenteConnesso
            gest.Cassa = strCassa
            gest.FormInteressata = strFormInteressata
            gest.Data = Date.Now
            ' No document is involved, so both document fields are 0 and the entry is tied to the
            ' article only through IDArticolo.
            gest.IDDocumento = 0
            gest.IDTipoDoc = 0
            ' Links the log entry to the identity just returned by the insert.
            gest.IDArticolo = intULTIMO_ID
            gest.OperazioneEseguita = strOperazione

            'REGISTRO
            gest.RegistraLog()
        End Using
        ' Callers can pass the returned ID to SQL_RegistraImmagineInARTICOLI or SQL_AggARTICOLI as
        ' intIDArt.
        Return intULTIMO_ID
    End Function

    ''' <summary>
    ''' Stores the given bytes in the Foto column of one article. The bytes travel as a parameter,
    ''' while the ID is written into the SQL text inside quotes, e.g. WHERE IDArticolo = '42', and
    ''' the quoted text is compared with IDArticolo through implicit conversion.
    ''' </summary>
    Sub SQL_RegistraImmagineInARTICOLI(intIDArt As Integer, content As Byte())
        Dim strSQL As String = "UPDATE ARTICOLI " &
                            " SET [Foto] = @Foto " &
                            " WHERE IDArticolo = '" & intIDArt & "'"

        Using connSQL As New SqlConnection(DB_connessione.strConnServer)
            Dim sqlCmd As New SqlCommand(strSQL, connSQL)

            ' AddWithValue infers a binary type from a Byte() value, so the whole array is sent as
            ' the column value.
            sqlCmd.Parameters.AddWithValue("@Foto", content)
            ' The connection is opened only after the parameter is attached; nothing reaches the
            ' server until ExecuteNonQuery.
            connSQL.Open()

            ' ExecuteNonQuery returns the number of rows changed: 1 when the article exists, 0
            ' when no row has that ID, and no exception is raised in the second case.
            Dim count = sqlCmd.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", count)
        End Using

    End Sub

    ''' <summary>
    ''' Removes an article's picture by setting Foto to NULL; the rest of the row is untouched.
    ''' </summary>
    Sub SQL_CancellaImmagineInARTICOLI(intIDArt As Integer)

        Using connSQL As New SqlConnection(DB_connessione.strConnServer)
        ' Here the connection is opened before the command is built; nothing is sent until
        ' ExecuteReader, so this order has no effect on the result.
        connSQL.Open()

        Dim strImg As String
        strImg = "UPDATE ARTICOLI " & " SET [Foto] = NULL " & "  WHERE IDArticolo = '" & intIDArt & "'"

        Dim dataRead As SqlDataReader
        Dim sqlCmd As New SqlCommand(strImg, connSQL)
        ' The UPDATE runs when ExecuteReader is called; the reader has no rows to read and is
        ' closed at once so the connection can be closed next.
        dataRead = sqlCmd.ExecuteReader
        dataRead.Close()

        'chiudo DB
        connSQL.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Rewrites the editable columns of an existing article identified by intIDArt and logs the
    ''' change. CostoMedio is recomputed here rather than passed in, TipoOperazione becomes MOD,
    ''' selezionato is reset to False, and ProdottoSfuso comes from bitProdottoSfuso. frmName and
    ''' _IDCassaEmittente drive the log entry the same way as in SQL_Registra_ARTICOLO.
    ''' </summary>
    Sub SQL_AggARTICOLI(ByVal intIDArt As Integer,
                                    ByVal intIDTipologiaArt As Integer,
                                    ByVal strCodiceArticolo As String,
                                    ByVal strCodArticoloSost As String,
                                    ByVal strCodFornitore As String,
                                    ByVal intCategoria As Integer,
                                    ByVal strDescrizione As String,
                                    ByVal strUM As String,
                                    ByVal intIDCodiceIva As Integer,
                                    ByVal valPrezzoFornitore As Decimal,
                                    ByVal valPrezzoFornitoreIvato As Decimal,
                                    ByVal strBarcode As String,
                                    ByVal strNoteArticolo As String,
                                    ByVal intQtàMinima As Integer,
                                    ByVal prodAssemblato As Boolean,
                                    ByVal bitProdottoSfuso As Boolean,
                                    ByVal strFinitura As String,
                                    ByVal strCodFinitura As String,
                                    ByVal strMisure As String,
                                    ByVal valProvvigione As Single,
                                    ByVal intIDContoAcquisti As Integer,
                                    ByVal intIDContoVendita As Integer,
                                    ByVal strCampoLibero1 As String,
                                    ByVal strCampoLibero2 As String,
                                    ByVal valEcoContributo As Decimal,
                                    ByVal strCodIva As String,
                                    ByVal valSc1Art As Single,
                                    ByVal valSc2Art As Single,
                                    ByVal valSc3Art As Single,
                                    ByVal valAliqIva As Decimal,
                                    ByVal valPeso As Single,
                                    ByVal strPathFileImmagine As String,
                                    ByVal strUMPeso As String,
                                    ByVal intIDTaglie As Integer,
                                    ByVal valSc1Forn As Single,
                                    ByVal valSc2Forn As Single,
                                    ByVal valSc3Forn As Single,
                                    ByVal valPrzAcqScontato As Decimal,
                                    ByVal valPrzAcqScontatoIvato As Decimal,
                                    ByVal strNomeFIleIMg As String,
                                    ByVal bitStatoInvioSuWeb As Boolean,
                                    ByVal strMOdello As String,
                                    ByVal strMarca As String,
                                    ByVal strTipo As String,
                                    ByVal strSerie As String,
                                    ByVal strCodiceMultiplo As String,
                                    ByVal intIDMagAssoc As Integer,
                                    ByVal valQtàRiordino As Single,
                                    ByVal strMarcaArt As String,
                                    ByVal frmName As String,
                                    Optional ByVal _IDCassaEmittente As String = Nothing)

        'valutazione costo medio
        Dim NumDoc As String = Nothing
        ' The average cost is fetched before this routine opens its own connection, passing the ID
        ' as text and a Nothing document number; whatever the call returns overwrites CostoMedio
        ' on this save.
        Dim valPrzMedioAcq As Decimal = ModSQL_MOvimentazione.SQL_RicavaPrzMedioAcquisto(CStr(intIDArt), NumDoc)
        ' Every save clears the selection flag, so an article marked as selected loses the mark
        ' once it is edited.
        Dim bitSelezionato As Boolean = False

        ' As in the image routines, intIDArt is embedded in quotes in the WHERE clause; with an ID
        ' that matches no row nothing is updated, and the log entry below is still written.
        Dim StrSQL As String


        'Definisce Stringa SQL Aggiornamento
        StrSQL = "UPDATE ARTICOLI " &
            " SET [IDAzienda] = @IDAzienda" &
            " ,[CodiceArticolo]= @CodiceArticolo" &
            " ,[CodiceArtSostituito] = @CodiceArtSostituito" &
            " ,[CodiceFornitore] = @CodiceFornitore" &
            " ,[IDcategorie] = @IDcategorie" &
            " ,[Descrizione] = @Descrizione" &
            " ,[UM] = @UM" &
            " ,[UMPeso] = @UMPeso" &
            " ,[Modello] = @Modello" &
            " ,[Marca] = @Marca" &
            " ,[Tipo] = @Tipo" &
            " ,[Serie] = @Serie" &
            " ,[IDCodiceIva] = @IDCodiceIva" &
            " ,[PrezzoFornitore] = @PrezzoFornitore" &
            " ,[EcoContributo] = @EcoContributo" &
            " ,[CostoMedio] = @CostoMedio" &
            " ,[Barcode] = @Barcode" &
            " ,[NoteArticolo] = @NoteArticolo" &
            " ,[QtàMinima] = @QtàMinima" &
            " ,[Assemblato] = @Assemblato" &
            " ,[selezionato] = @selezionato" &
            " ,[ProdottoSfuso] = @ProdottoSfuso" &
            " ,[Finitura] = @Finitura" &
            " ,[CodFinitura] = @CodFinitura" &
            " ,[Misure] = @Misure" &
            " ,[Provvigione] = @Provvigione" &
            " ,[IDContoAcquisti] = @IDContoAcquisti" &
            " ,[IDContoVendita] = @IDContoVendita" &
            " ,[CampoLibero1] = @CampoLibero1" &
            " ,[CampoLibero2] = @CampoLibero2" &
            " ,[PrezzoFornitoreIvato] = @PrezzoFornitoreIvato" &
            " ,[IDTipologiaArticolo] = @IDTipologiaArticolo" &
            " ,[Sc1Art] = @Sc1Art" &
            " ,[Sc2Art] = @Sc2Art" &
            " ,[Sc3Art] = @Sc3Art" &
            " ,[AliquotaIva] = @AliquotaIva" &
            " ,[Peso] = @Peso" &
            " ,[PathFileImmagine] = @PathFileImmagine" &
            " ,[IDTaglia] = @IDTaglia" &
            " ,[Sc1Forn] = @Sc1Forn" &
            " ,[Sc2Forn] = @Sc2Forn" &
            " ,[Sc3Forn] = @Sc3Forn" &
            " ,[PrzAcqScontato] = @PrzAcqScontato" &
            " ,[PrzAcqScontatoIvato] = @PrzAcqScontatoIvato" &
            " ,[NomeFileImmagine] = @NomeFileImmagine" &
            " ,[StatoInvioSuWeb] = @StatoInvioSuWeb" &
            " ,[TipoOperazione] = @TipoOperazione" &
            " ,[CodiceMultiplo] = @CodiceMultiplo" &
            " ,[IDMagazzinoAssociato] = @IDMagazzinoAssociato" &
            " ,[QtàRiordino] = @QtàRiordino" &
            " ,[MarcaArticolo] = @MarcaArticolo " &
            " WHERE IDArticolo = '" & intIDArt & "'"

        'Esegue Command su DB
        Using connSQL As New SqlConnection(DB_connessione.strConnServer)
            ' Parameters are matched by name, so the order of the calls below need not follow the
            ' SET list.
            Dim sqlCmd As New SqlCommand(StrSQL, connSQL)

            sqlCmd.Parameters.AddWithValue("@MarcaArticolo", strMarcaArt)
            sqlCmd.Parameters.AddWithValue("@QtàRiordino", valQtàRiordino)
            sqlCmd.Parameters.AddWithValue("@IDAzienda", VariabiliGlobali.intIDAziendaCorrente)
            sqlCmd.Parameters.AddWithValue("@IDMagazzinoAssociato", intIDMagAssoc)
            sqlCmd.Parameters.AddWithValue("@CodiceArticolo", strCodiceArticolo)

            ' Nothing is mapped to an empty string for the same reason as in the insert: a
            ' parameter left as Nothing is treated as not supplied.
            If strCodiceMultiplo Is Nothing Then
                sqlCmd.Parameters.AddWithValue("@CodiceMultiplo", "")
            Else
                sqlCmd.Parameters.AddWithValue("@CodiceMultiplo", strCodiceMultiplo)
            End If

            If strCodArticoloSost Is Nothing Then
                sqlCmd.Parameters.AddWithValue("@CodiceArtSostituito", "")
            Else
                sqlCmd.Parameters.AddWithValue("@CodiceArtSostituito", strCodArticoloSost)
            End If

            If strCodFornitore Is Nothing Then
                sqlCmd.Parameters.AddWithValue("@CodiceFornitore", "")
            Else
                sqlCmd.Parameters.AddWithValue("@CodiceFornitore", strCodFornitore)
            End If

            sqlCmd.Parameters.AddWithValue("@IDcategorie", intCategoria)
            sqlCmd.Parameters.AddWithValue("@Descrizione", strDescrizione)
            sqlCmd.Parameters.AddWithValue("@UM", strUM)

            sqlCmd.Parameters.AddWithValue("@UMPeso", strUMPeso)
            sqlCmd.Parameters.AddWithValue("@IDCodiceIva", intIDCodiceIva)

            sqlCmd.Parameters.AddWithValue("@CodiceIva", strCodIva)

            sqlCmd.Parameters.AddWithValue("@PrezzoFornitore", valPrezzoFornitore)
            sqlCmd.Parameters.AddWithValue("@EcoContributo", valEcoContributo)
            sqlCmd.Parameters.AddWithValue("@CostoMedio", valPrzMedioAcq)
            sqlCmd.Parameters.AddWithValue("@Barcode", strBarcode)
            sqlCmd.Parameters.AddWithValue("@NoteArticolo", strNoteArticolo)
            ' QtàMinima arrives as an Integer here, while the insert takes a Single, so only whole
            ' minimum quantities reach the column through this routine.
            sqlCmd.Parameters.AddWithValue("@QtàMinima", intQtàMinima)

            sqlCmd.Parameters.AddWithValue("@Assemblato", prodAssemblato)
            sqlCmd.Parameters.AddWithValue("@selezionato", bitSelezionato)
            ' Unlike the insert, the loose-product flag is taken from the caller.
            sqlCmd.Parameters.AddWithValue("@ProdottoSfuso", bitProdottoSfuso)

            sqlCmd.Parameters.AddWithValue("@Finitura", strFinitura)
            sqlCmd.Parameters.AddWithValue("@CodFinitura", strCodFinitura)
            sqlCmd.Parameters.AddWithValue("@Misure", strMisure)
            sqlCmd.Parameters.AddWithValue("@Provvigione", valProvvigione)

            sqlCmd.Parameters.AddWithValue("@IDContoAcquisti", intIDContoAcquisti)
            sqlCmd.Parameters.AddWithValue("@IDContoVendita", intIDContoVendita)
            sqlCmd.Parameters.AddWithValue("@CampoLibero1", strCampoLibero1)
            sqlCmd.Parameters.AddWithValue("@CampoLibero2", strCampoLibero2)

            sqlCmd.Parameters.AddWithValue("@PrezzoFornitoreIvato", valPrezzoFornitoreIvato)
            sqlCmd.Parameters.AddWithValue("@IDTipologiaArticolo", intIDTipologiaArt)

            sqlCmd.Parameters.AddWithValue("@Sc1Art", valSc1Art)
            sqlCmd.Parameters.AddWithValue("@Sc2Art", valSc2Art)
            sqlCmd.Parameters.AddWithValue("@Sc3Art", valSc3Art)

            sqlCmd.Parameters.AddWithValue("@AliquotaIva", valAliqIva)

            sqlCmd.Parameters.AddWithValue("@Peso", valPeso)

            sqlCmd.Parameters.AddWithValue("@Modello", strMOdello).ToString()
            sqlCmd.Parameters.AddWithValue("@Marca", strMarca).ToString()
            sqlCmd.Parameters.AddWithValue("@Tipo", strTipo).ToString()
            sqlCmd.Parameters.AddWithValue("@Serie", strSerie).ToString()

            ' Both a Nothing and an empty path store an empty string, because VB compares Nothing
            ' equal to "".
            If strPathFileImmagine Is Nothing Or strPathFileImmagine = "" Then
                sqlCmd.Parameters.AddWithValue("@PathFileImmagine", "")
            Else
                sqlCmd.Parameters.AddWithValue("@PathFileImmagine", strPathFileImmagine)
            End If


            If strNomeFIleIMg Is Nothing Or strNomeFIleIMg = "" Then
                sqlCmd.Parameters.AddWithValue("@NomeFileImmagine", "")
            Else
                sqlCmd.Parameters.AddWithValue("@NomeFileImmagine", strNomeFIleIMg)
            End If

            sqlCmd.Parameters.AddWithValue("@IDTaglia", intIDTaglie)

            sqlCmd.Parameters.AddWithValue("@Sc1Forn", valSc1Forn)
            sqlCmd.Parameters.AddWithValue("@Sc2Forn", valSc2Forn)
            sqlCmd.Parameters.AddWithValue("@Sc3Forn", valSc3Forn)
            sqlCmd.Parameters.AddWithValue("@PrzAcqScontato", valPrzAcqScontato)
            sqlCmd.Parameters.AddWithValue("@PrzAcqScontatoIvato", valPrzAcqScontatoIvato)
            sqlCmd.Parameters.AddWithValue("@StatoInvioSuWeb", bitStatoInvioSuWeb)
            ' MOD replaces the INS written at creation, so the column reflects only the latest
            ' operation performed through these routines.
            sqlCmd.Parameters.AddWithValue("@TipoOperazione", "MOD")

            'apro connessione
            connSQL.Open()

            ' The count is printed for diagnostics only; 0 means no article has intIDArt.
            Dim count = sqlCmd.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", count)

            'REGISTRA LOG ATTIVITA
            Dim gest As New GestLogAttività
            Dim strCassa As String
            Dim strOperazione As String
            Dim strFormInteressata As String

            ' Same branching as in the insert, with MOD as the prefix for synchronisation, e.g.
            ' "MOD - Articolo Cod.: A01 Descr.: Vite".
            If frmName = "SincronizzazioneDati" Then
                strOperazione = GestLogAttività.Operazione.Sincronizzazione_Dati.ToString
                strFormInteressata = "MOD" & " - " & "Articolo" & " " & "Cod.: " & strCodiceArticolo & " " & "Descr.: " & strDescrizione
                strCassa = _IDCassaEmittente
            Else
                strOperazione = GestLogAttività.Operazione.VisualizzaModifica.ToString
                strFormInteressata = "Articolo" & " " & "Cod.: " & strCodiceArticolo & " " & "Descr.: " & strDescrizione
                strCassa = Mod_CreaFileConfig._IdentificativoCASSA
            End If


            ' The log names whoever is logged in when the update runs.
            gest.IDUtente = VariabiliGlobali.intIDUtenteConnesso
            gest.Cassa = strCassa
            gest.FormInteressata = strFormInteressata
            gest.Data = Date.Now
            gest.IDDocumento = 0
            gest.IDTipoDoc = 0
            ' The log points at the ID passed in, since no new row is created.
            gest.IDArticolo = intIDArt
            gest.OperazioneEseguita = strOperazione

            'REGISTRO
            gest.RegistraLog()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the stored weight of one article as a Single, or 0 both when the article does not
    ''' exist (ExecuteScalar returns Nothing) and when Peso is NULL (the result is DBNull.Value).
    ''' </summary>
    Function SQL_PesoArticolo(intidart As Integer) As Single
        Dim strSQL As String
        strSQL = "SELECT Peso FROM ARTICOLI WHERE IDArticolo = '" & intidart & "'"
        Using connSQL As New SqlConnection(DB_connessione.strConnServer)
        Dim sqlCmd As New SqlCommand(strSQL, connSQL)
        Try
            connSQL.Open()
            Dim objPeso As Object = sqlCmd.ExecuteScalar
            ' OrElse stops before IsDBNull when the result is Nothing.
            If objPeso Is Nothing OrElse IsDBNull(objPeso) Then
                SQL_PesoArticolo = 0
            Else
                ' CSng converts the column value, e.g. a stored 1.25 becomes 1.25F.
                SQL_PesoArticolo = CSng(objPeso)
            End If
            connSQL.Close()

        Catch ex As Exception
            ' The exception is rethrown unchanged, and the Using block still disposes the
            ' connection on the way out.
            Throw
        End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns the weight unit of one article with leading and trailing spaces removed, e.g. a
    ''' stored "kg  " becomes "kg"; when no article has that ID the result is Nothing.
    ''' </summary>
    Function SQL_UMPesoArticolo(intidart As Integer) As String
        Dim strSQL As String
        strSQL = "SELECT UMPeso FROM ARTICOLI WHERE IDArticolo = '" & intidart & "'"
        Dim connSQL As New SqlConnection(DB_connessione.strConnServer)
        Dim sqlCmd As New SqlCommand(strSQL, connSQL)
        Try
            connSQL.Open()
            If sqlCmd.ExecuteScalar = Nothing Then
                SQL_UMPesoArticolo = Nothing
            Else
                ' CStr turns the scalar into a String before Trim strips the spaces on both sides.
                SQL_UMPesoArticolo = Trim(CStr(sqlCmd.ExecuteScalar))
            End If
            connSQL.Close()

        Catch ex As Exception

        End Try
    End Function

End Module
