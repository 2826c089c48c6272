Imports System.Data.SqlClient

Partial Public Class FrmCaricamentoDati
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the stocked lines of one saved document from TabDocumenti_Dettaglio into
    ''' MovimentazioneArticoli with a single INSERT ... SELECT, so every matching line is written by
    ''' one statement. intTipoDocumento picks the flag column that marks a line as movable.
    ''' strTipoMovimento decides whether quantities go to Caricato or Scaricato. Nothing checks for
    ''' movements already written for intIDDOc, so calling it twice for the same document adds a
    ''' second set of rows. Errors never reach the caller: they are shown in a message box and the
    ''' method returns normally.
    ''' </summary>
    Public Sub SincProcedAggMovimenti_Form_Documenti(ByVal intIDDOc As Integer,
                                                     ByVal strTipoMovimento As String,
                                                     ByVal intIDAnagrafica As Integer,
                                                     ByVal strRagSocCL As String,
                                                     ByVal strDescrizioneDoc As String,
                                                     ByVal intIDUtenteCorrente As Integer,
                                                     ByVal intIDTipoContatto As Integer,
                                                     ByVal dteDataOperazione As Date,
                                                     ByVal intTipoDocumento As Integer, ByVal strIDCassaDelMOvimento As String)


        ' Declared outside the Try so the Catch can show the query text. If a failure came before
        ' the query is built, the message would show an empty SQL section.
        Dim strSQL As String = ""
        Try
            ' Always True, so only detail lines whose flag column holds 1 are moved. It is bound
            ' as a bit parameter rather than written into the query text.
            Dim bolMov As Boolean = True
            Dim strCampoMov As String
            ' Type 12 reads the Carica flag and every other type reads Scarica. The chosen column
            ' name is concatenated into the WHERE clause, so it must stay one of these fixed
            ' literals.
            If intTipoDocumento = 12 Then
                strCampoMov = "D.Carica"
            Else
                strCampoMov = "D.Scarica"
            End If
            ' Each of these holds either the literal 0 or a column reference that is pasted into
            ' the SELECT list. The two are always opposite, so each row fills exactly one of
            ' Caricato and Scaricato.
            Dim strCar, strSca As String
            ' Any value other than "SCARICO" is treated as a load. For a line with Quantità 3, an
            ' unload writes Caricato 0 and Scaricato 3. A load writes Caricato 3 and Scaricato 0.
            If strTipoMovimento = "SCARICO" Then
                strCar = "0"
                strSca = "D.Quantità"
            Else
                strCar = "D.Quantità"
                strSca = "0"
            End If
            ' Dates before 1 January 1753, the lowest value the SQL datetime type can hold, are
            ' stored as NULL instead of being copied. Style 112 reads the literal as yyyymmdd.
            Dim strExprScadenza As String = "CASE WHEN D.Scadenza IS NULL THEN NULL " &
                                             "WHEN D.Scadenza < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                             "ELSE D.Scadenza END"
            ' Same rule as for Scadenza, applied to the lot production date.
            Dim strExprDataProduzione As String = "CASE WHEN D.DataProduzioneLotto IS NULL THEN NULL " &
                                                  "WHEN D.DataProduzioneLotto < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                                  "ELSE D.DataProduzioneLotto END"
            ' The column list and the SELECT list are matched by position, so a column added or
            ' moved must change at the same place in both. PrzUnitarioIvato adds VAT to the unit
            ' price: 50 at AliquotaIva 22 gives 50 + 11 = 61. ImportoTotIvato is TotaleImponibile
            ' plus TotaleImposta, e.g. 100 + 22 = 122. IDRegistro, IDArtAssemblato, QtaInArrivo
            ' and IDDettDoc are always 0. Lines with IDArticolo 0 or IDTipologiaArticolo 5 are
            ' skipped. So are lines whose flag or tipologia is NULL, since those comparisons are
            ' not true.
            strSQL = "INSERT INTO MovimentazioneArticoli " &
                     "([DataOperazione],[IDcategorie],[categoria],[IDArticolo],[CodiceArticolo],[Descrizione],[IDAnagrafica]," &
                     "[RagSociale_DescNominativo],[Caricato],[Scaricato],[PrezzoUnitario],[IDRegistro],[Causale],[AnnoDocumento]," &
                     "[percRicarico],[IDListino],[IDDocumento],[IDTipoDoc],[IDMagazzino],[IDArtAssemblato],[IDUtente]," &
                     "[IDAliqIva],[AliqIva],[IDAzienda],[TipoContatto],[QtaInArrivo],[PrzUnitarioIvato],[ImportoTotale],[ImportoTotIvato]," &
                     "[EcoContributo],[Sconto1],[Sconto2],[Sconto3],[IDDettDoc],[Magazzino],[IDTipoConto],[TipologiaConto],[TipoMovimento]," &
                    "[SerialeLotto],[Scadenza],[IDTipologiaArticolo],[IDTaglia],[Taglia],[IDColore],[Colore]" &
                    ",[IdFornitoreRiferimento],[NomeFornitoreRiferimento],[DataProduzioneLotto],[PrzAcqScontato],[PrzAcqScontatoIvato],[Reso]" &
                     ",[StatoInvioSuWeb],[TipoOperazione],[IDCassa]) " &
                     "SELECT @DataOperazione, D.IDcategorie, D.categoria, D.IDArticolo, D.CodiceArticolo, D.Descrizione, @IDAnagrafica, " &
                     "@RagSocCL, " & strCar & ", " & strSca & ", D.PrezzoUnitario, 0, @Causale, D.AnnoDocumento, D.percRicarico, " &
                     "D.Listino, D.IDDocumento, D.IDTipoDocumento, D.IDMagazzino, 0, @IDUtente, D.IDCodiceIva, D.AliquotaIVA, " &
                     "@IDAzienda, @TipoContatto, 0, D.PrezzoUnitario + ((D.PrezzoUnitario * D.AliquotaIva) / 100), D.TotaleImponibile, " &
                     "D.TotaleImponibile + D.TotaleImposta, D.EcoContributo, D.Sconto1, D.Sconto2, D.Sconto3, 0, " &
                     "(SELECT M.Magazzino FROM TabMagazzini M WHERE M.IDMagazzino = D.IDMagazzino), D.IDTipoConto, " &
                     "(SELECT TC.Tipologia FROM Tab_TipoConto TC WHERE TC.IDTipoConto = D.IDTipoConto), @TipoMovimento, " &
                     "D.SerialeLotto, " &
                      strExprScadenza & ", " &
                     "D.IDTipologiaArticolo, D.IDTaglia" &
                     ", D.Taglia, D.IDColore, D.Colore" &
                     ", D.IdFornitoreRiferimento, D.NomeFornitoreRiferimento, " &
                     strExprDataProduzione & ", D.PrezzoAcquisto" &
                     ", D.PrezzoAcquisto + ((D.PrezzoAcquisto * D.AliquotaIva) / 100), D.Reso" &
                      ", D.StatoInvioSuWeb, D.TipoOperazione, @IDCassa " &
                     "FROM TabDocumenti_Dettaglio D " &
                     "WHERE D.IDDocumento = @IDDocumento AND " & strCampoMov & " = @Movimenta AND D.IDArticolo <> 0 " &
                     "AND D.IDTipologiaArticolo <> 5"
            ' The connection string comes from DB_connessione. Both Using blocks close the
            ' connection and dispose the command even when ExecuteNonQuery throws.
            Using Connessione As New SqlConnection(DB_connessione.strConnServer)
                Using Comando As New SqlCommand(strSQL, Connessione)
                    ' .Date drops the time of day, so an operation at 14:30 is stored at midnight
                    ' of the same day.
                    Comando.Parameters.Add("@DataOperazione", SqlDbType.DateTime).Value = dteDataOperazione.Date
                    Comando.Parameters.Add("@IDAnagrafica", SqlDbType.Int).Value = intIDAnagrafica
                    ' Text values pass through SafeText before binding, and whatever it returns is
                    ' what gets stored.
                    Comando.Parameters.Add("@RagSocCL", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strRagSocCL)
                    Comando.Parameters.Add("@Causale", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strDescrizioneDoc)
                    Comando.Parameters.Add("@IDUtente", SqlDbType.Int).Value = intIDUtenteCorrente
                    ' The company comes from the global current-company variable, not from an
                    ' argument, so it must be set before this runs.
                    Comando.Parameters.Add("@IDAzienda", SqlDbType.Int).Value = VariabiliGlobali.intIDAziendaCorrente
                    Comando.Parameters.Add("@TipoContatto", SqlDbType.Int).Value = intIDTipoContatto
                    Comando.Parameters.Add("@TipoMovimento", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strTipoMovimento)
                    Comando.Parameters.Add("@IDCassa", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strIDCassaDelMOvimento)
                    Comando.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = intIDDOc
                    Comando.Parameters.Add("@Movimenta", SqlDbType.Bit).Value = bolMov
                    ' The connection is opened only after every parameter is bound, and it stays
                    ' open just for the one statement.
                    Connessione.Open()
                    ' The affected-row count is discarded. A document with no matching lines
                    ' inserts nothing and raises no error.
                    Comando.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            ' Every exception ends here, including a failed connection. The message carries the
            ' full query text, which shows whether the column and SELECT lists still line up.
            MessageBox.Show("Errore in SincProcedAggMovimenti_Form_Documenti:" & vbCrLf & ex.Message &
                vbCrLf & vbCrLf & "SQL:" & vbCrLf & strSQL,
                "Errore sincronizzazione movimenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same movement copy as SincProcedAggMovimenti_Form_Documenti, with the supplier invoice
    ''' number and date added to every row. Only document types 10, 15 and 14 are accepted. Any
    ''' other type throws before the query is built, and that exception is caught below and shown
    ''' like a database error, so the caller still sees a normal return.
    ''' </summary>
    Public Sub SincProcedAggMovimenti_FormFattCaricoMag(ByVal intIDDOc As Integer,
                                                     ByVal strTipoMovimento As String,
                                                     ByVal intIDAnagrafica As Integer,
                                                     ByVal strRagSocCL As String,
                                                     ByVal strDescrizioneDoc As String,
                                                     ByVal intIDUtenteCorrente As Integer,
                                                     ByVal intIDTipoContatto As Integer,
                                                     ByVal dteDataOperazione As Date,
                                                     ByVal strNumFattFornitore As String,
                                                     ByVal DataFattFornitore As Date?,
                                                     ByVal intTipoDocumento As Integer, ByVal strIDCassaDelMOvimento As String)


        Dim strSQL As String = ""
        Try
            Dim bolMov As Boolean = True
            ' Starts empty, but every path that reaches the query either sets it or throws, so it
            ' is never concatenated empty.
            Dim strCampoMov As String = ""

            ' Types 10 and 15 read Carica and type 14 reads Scarica. The column name goes into the
            ' WHERE text, so only these literals may reach it.
            If intTipoDocumento = 10 OrElse intTipoDocumento = 15 Then
                strCampoMov = "D.Carica"
            ElseIf intTipoDocumento = 14 Then
                strCampoMov = "D.Scarica"
            Else
                ' Raised inside the Try, so it ends in the message box with an empty SQL section
                ' rather than propagating to the caller.
                Throw New Exception("Tipo documento non gestito per la movimentazione: " & intTipoDocumento)
            End If

            Dim strCar, strSca As String
            ' As in the first method, only "SCARICO" routes Quantità to Scaricato, and anything
            ' else is a load.
            If strTipoMovimento = "SCARICO" Then
                strCar = "0"
                strSca = "D.Quantità"
            Else
                strCar = "D.Quantità"
                strSca = "0"
            End If
            ' Dates before 1753 become NULL here too, for both expiry and production date.
            Dim strExprScadenza As String = "CASE WHEN D.Scadenza IS NULL THEN NULL " &
                                             "WHEN D.Scadenza < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                             "ELSE D.Scadenza END"
            Dim strExprDataProduzione As String = "CASE WHEN D.DataProduzioneLotto IS NULL THEN NULL " &
                                                  "WHEN D.DataProduzioneLotto < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                                  "ELSE D.DataProduzioneLotto END"
            ' DataFattFornitore and NumFattFornitore follow IDTipologiaArticolo in both the column
            ' list and the SELECT. Moving either side alone would shift every later value into the
            ' wrong column. Magazzino and TipologiaConto come from subqueries that give NULL when
            ' no row matches and fail the whole statement if more than one row does. The same skip
            ' rules as the first method apply: IDArticolo 0, IDTipologiaArticolo 5 and NULL flags.
            strSQL = "INSERT INTO MovimentazioneArticoli " &
                     "([DataOperazione],[IDcategorie],[categoria],[IDArticolo],[CodiceArticolo],[Descrizione],[IDAnagrafica]," &
                     "[RagSociale_DescNominativo],[Caricato],[Scaricato],[PrezzoUnitario],[IDRegistro],[Causale],[AnnoDocumento]," &
                     "[percRicarico],[IDListino],[IDDocumento],[IDTipoDoc],[IDMagazzino],[IDArtAssemblato],[IDUtente]," &
                     "[IDAliqIva],[AliqIva],[IDAzienda],[TipoContatto],[QtaInArrivo],[PrzUnitarioIvato],[ImportoTotale],[ImportoTotIvato]," &
                     "[EcoContributo],[Sconto1],[Sconto2],[Sconto3],[IDDettDoc],[Magazzino],[IDTipoConto],[TipologiaConto],[TipoMovimento]," &
                    "[SerialeLotto],[Scadenza],[IDTipologiaArticolo],[DataFattFornitore],[NumFattFornitore],[IDTaglia],[Taglia],[IDColore],[Colore]" &
                    ",[IdFornitoreRiferimento],[NomeFornitoreRiferimento],[DataProduzioneLotto],[PrzAcqScontato],[PrzAcqScontatoIvato],[Reso]" &
                     ",[StatoInvioSuWeb],[TipoOperazione],[IDCassa]) " &
                     "SELECT @DataOperazione, D.IDcategorie, D.categoria, D.IDArticolo, D.CodiceArticolo, D.Descrizione, @IDAnagrafica, " &
                     "@RagSocCL, " & strCar & ", " & strSca & ", D.PrezzoUnitario, 0, @Causale, D.AnnoDocumento, D.percRicarico, " &
                     "D.Listino, D.IDDocumento, D.IDTipoDocumento, D.IDMagazzino, 0, @IDUtente, D.IDCodiceIva, D.AliquotaIVA, " &
                     "@IDAzienda, @TipoContatto, 0, D.PrezzoUnitario + ((D.PrezzoUnitario * D.AliquotaIva) / 100), D.TotaleImponibile, " &
                     "D.TotaleImponibile + D.TotaleImposta, D.EcoContributo, D.Sconto1, D.Sconto2, D.Sconto3, 0, " &
                     "(SELECT M.Magazzino FROM TabMagazzini M WHERE M.IDMagazzino = D.IDMagazzino), D.IDTipoConto, " &
                     "(SELECT TC.Tipologia FROM Tab_TipoConto TC WHERE TC.IDTipoConto = D.IDTipoConto), @TipoMovimento, " &
                     "D.SerialeLotto, " &
                      strExprScadenza & ", " &
                     "D.IDTipologiaArticolo, @DataFattFornitore, @NumFattFornitore" &
                     ", D.IDTaglia, D.Taglia, D.IDColore, D.Colore" &
                     ", D.IdFornitoreRiferimento, D.NomeFornitoreRiferimento, " &
                     strExprDataProduzione & ", D.PrezzoAcquisto" &
                     ", D.PrezzoAcquisto + ((D.PrezzoAcquisto * D.AliquotaIva) / 100), D.Reso" &
                      ", D.StatoInvioSuWeb, D.TipoOperazione, @IDCassa " &
                     "FROM TabDocumenti_Dettaglio D " &
                     "WHERE D.IDDocumento = @IDDocumento AND " & strCampoMov & " = @Movimenta AND D.IDArticolo <> 0 " &
                     "AND D.IDTipologiaArticolo <> 5"
            Using Connessione As New SqlConnection(DB_connessione.strConnServer)
                Using Comando As New SqlCommand(strSQL, Connessione)
                    ' The time of day is dropped here as well.
                    Comando.Parameters.Add("@DataOperazione", SqlDbType.DateTime).Value = dteDataOperazione.Date
                    Comando.Parameters.Add("@IDAnagrafica", SqlDbType.Int).Value = intIDAnagrafica
                    Comando.Parameters.Add("@RagSocCL", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strRagSocCL)
                    Comando.Parameters.Add("@Causale", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strDescrizioneDoc)
                    Comando.Parameters.Add("@IDUtente", SqlDbType.Int).Value = intIDUtenteCorrente
                    Comando.Parameters.Add("@IDAzienda", SqlDbType.Int).Value = VariabiliGlobali.intIDAziendaCorrente
                    Comando.Parameters.Add("@TipoContatto", SqlDbType.Int).Value = intIDTipoContatto
                    Comando.Parameters.Add("@TipoMovimento", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strTipoMovimento)
                    ' The nullable invoice date goes through DbDateValue, and its result is what
                    ' gets bound as the DateTime parameter.
                    Comando.Parameters.Add("@DataFattFornitore", SqlDbType.DateTime).Value = Mod_SqlDataHelper.DbDateValue(DataFattFornitore)
                    ' The invoice number is stored on every inserted row, not once per document.
                    Comando.Parameters.Add("@NumFattFornitore", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strNumFattFornitore)
                    Comando.Parameters.Add("@IDCassa", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strIDCassaDelMOvimento)
                    Comando.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = intIDDOc
                    Comando.Parameters.Add("@Movimenta", SqlDbType.Bit).Value = bolMov
                    Connessione.Open()
                    ' An invoice with no movable lines inserts zero rows without any error.
                    Comando.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            ' Shows both a database failure and the unhandled-type exception, with the query text
            ' when it was already built.
            MessageBox.Show("Errore in SincProcedAggMovimenti_FormFattCaricoMag:" & vbCrLf & ex.Message &
                vbCrLf & vbCrLf & "SQL:" & vbCrLf & strSQL,
                "Errore sincronizzazione movimenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Supplier delivery note variant. It takes no document type, always filters on D.Carica, and
    ''' always writes Quantità into Caricato and 0 into Scaricato, whatever strTipoMovimento says.
    ''' strTipoMovimento is only stored in the TipoMovimento column. The note's number and date fill
    ''' the DataFattFornitore and NumFattFornitore columns, and StatoInvioSuWeb and TipoOperazione
    ''' are not written at all.
    ''' </summary>
    Public Sub SincProcedAggMovimenti_FormDDTFornitori(ByVal intIDDOc As Integer,
                                                     ByVal strTipoMovimento As String,
                                                     ByVal intIDAnagrafica As Integer,
                                                     ByVal strRagSocCL As String,
                                                     ByVal strDescrizioneDoc As String,
                                                     ByVal intIDUtenteCorrente As Integer,
                                                     ByVal intIDTipoContatto As Integer,
                                                     ByVal dteDataOperazione As Date,
                                                     ByVal strNumDDTFornitore As String,
                                                     ByVal DataDDTFornitore As Date?, ByVal strIDCassaDelMOvimento As String)


        Dim strSQL As String = ""
        Try
            ' Always True, so only lines with Carica = 1 are copied.
            Dim bolMov As Boolean = True
            ' Dates before 1753 become NULL, as in the other two methods.
            Dim strExprScadenza As String = "CASE WHEN D.Scadenza IS NULL THEN NULL " &
                                             "WHEN D.Scadenza < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                             "ELSE D.Scadenza END"
            Dim strExprDataProduzione As String = "CASE WHEN D.DataProduzioneLotto IS NULL THEN NULL " &
                                                  "WHEN D.DataProduzioneLotto < CONVERT(datetime, '17530101', 112) THEN NULL " &
                                                  "ELSE D.DataProduzioneLotto END"
            ' The lists are matched by position here too. IDCassa follows Reso directly because
            ' StatoInvioSuWeb and TipoOperazione are left out of both lists. The two delivery note
            ' parameters sit where the invoice variant puts the invoice date and number.
            strSQL = "INSERT INTO MovimentazioneArticoli " &
                     "([DataOperazione],[IDcategorie],[categoria],[IDArticolo],[CodiceArticolo],[Descrizione],[IDAnagrafica]," &
                     "[RagSociale_DescNominativo],[Caricato],[Scaricato],[PrezzoUnitario],[IDRegistro],[Causale],[AnnoDocumento]," &
                     "[percRicarico],[IDListino],[IDDocumento],[IDTipoDoc],[IDMagazzino],[IDArtAssemblato],[IDUtente]," &
                     "[IDAliqIva],[AliqIva],[IDAzienda],[TipoContatto],[QtaInArrivo],[PrzUnitarioIvato],[ImportoTotale],[ImportoTotIvato]," &
                     "[EcoContributo],[Sconto1],[Sconto2],[Sconto3],[IDDettDoc],[Magazzino],[IDTipoConto],[TipologiaConto],[TipoMovimento]," &
                    "[SerialeLotto],[Scadenza],[IDTipologiaArticolo],[DataFattFornitore],[NumFattFornitore],[IDTaglia],[Taglia],[IDColore],[Colore]" &
                    ",[IdFornitoreRiferimento],[NomeFornitoreRiferimento],[DataProduzioneLotto],[PrzAcqScontato],[PrzAcqScontatoIvato],[Reso]" &
                    ",[IDCassa]) " &
                     "SELECT @DataOperazione, D.IDcategorie, D.categoria, D.IDArticolo, D.CodiceArticolo, D.Descrizione, @IDAnagrafica, " &
                     "@RagSocCL, D.Quantità, 0, D.PrezzoUnitario, 0, @Causale, D.AnnoDocumento, D.percRicarico, " &
                     "D.Listino, D.IDDocumento, D.IDTipoDocumento, D.IDMagazzino, 0, @IDUtente, D.IDCodiceIva, D.AliquotaIVA, " &
                     "@IDAzienda, @TipoContatto, 0, D.PrezzoUnitario + ((D.PrezzoUnitario * D.AliquotaIva) / 100), D.TotaleImponibile, " &
                     "D.TotaleImponibile + D.TotaleImposta, D.EcoContributo, D.Sconto1, D.Sconto2, D.Sconto3, 0, " &
                     "(SELECT M.Magazzino FROM TabMagazzini M WHERE M.IDMagazzino = D.IDMagazzino), D.IDTipoConto, " &
                     "(SELECT TC.Tipologia FROM Tab_TipoConto TC WHERE TC.IDTipoConto = D.IDTipoConto), @TipoMovimento, " &
                     "D.SerialeLotto, " &
                      strExprScadenza & ", " &
                     "D.IDTipologiaArticolo, @DataDDTFornitore, @NumDDTFornitore" &
                     ", D.IDTaglia, D.Taglia, D.IDColore, D.Colore" &
                     ", D.IdFornitoreRiferimento, D.NomeFornitoreRiferimento, " &
                     strExprDataProduzione & ", D.PrezzoAcquisto" &
                     ", D.PrezzoAcquisto + ((D.PrezzoAcquisto * D.AliquotaIva) / 100), D.Reso" &
                     ", @IDCassa FROM TabDocumenti_Dettaglio D " &
                     "WHERE D.IDDocumento = @IDDocumento AND D.Carica = @Movimenta AND D.IDArticolo <> 0 " &
                     "AND D.IDTipologiaArticolo <> 5"
            ' Both connection and command are released even if the insert fails.
            Using Connessione As New SqlConnection(DB_connessione.strConnServer)
                Using Comando As New SqlCommand(strSQL, Connessione)
                    ' Midnight of the operation day is stored, never the time.
                    Comando.Parameters.Add("@DataOperazione", SqlDbType.DateTime).Value = dteDataOperazione.Date
                    Comando.Parameters.Add("@IDAnagrafica", SqlDbType.Int).Value = intIDAnagrafica
                    Comando.Parameters.Add("@RagSocCL", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strRagSocCL)
                    Comando.Parameters.Add("@Causale", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strDescrizioneDoc)
                    Comando.Parameters.Add("@IDUtente", SqlDbType.Int).Value = intIDUtenteCorrente
                    Comando.Parameters.Add("@IDAzienda", SqlDbType.Int).Value = VariabiliGlobali.intIDAziendaCorrente
                    Comando.Parameters.Add("@TipoContatto", SqlDbType.Int).Value = intIDTipoContatto
                    Comando.Parameters.Add("@TipoMovimento", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strTipoMovimento)
                    ' The delivery note date goes through DbDateValue and lands in the
                    ' DataFattFornitore column.
                    Comando.Parameters.Add("@DataDDTFornitore", SqlDbType.DateTime).Value = Mod_SqlDataHelper.DbDateValue(DataDDTFornitore)
                    ' The delivery note number lands in NumFattFornitore on every row.
                    Comando.Parameters.Add("@NumDDTFornitore", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strNumDDTFornitore)
                    Comando.Parameters.Add("@IDCassa", SqlDbType.NVarChar).Value = Mod_SqlDataHelper.SafeText(strIDCassaDelMOvimento)
                    Comando.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = intIDDOc
                    Comando.Parameters.Add("@Movimenta", SqlDbType.Bit).Value = bolMov
                    Connessione.Open()
                    ' A note with no loadable lines writes nothing and raises no error.
                    Comando.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            ' Failures are shown with the query and not rethrown, so the caller continues as if
            ' the write had completed.
            MessageBox.Show("Errore in SincProcedAggMovimenti_FormDDTFornitori:" & vbCrLf & ex.Message &
                vbCrLf & vbCrLf & "SQL:" & vbCrLf & strSQL,
                "Errore sincronizzazione movimenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
