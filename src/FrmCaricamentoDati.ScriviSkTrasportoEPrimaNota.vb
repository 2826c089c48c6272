Imports System.Data.SqlClient

Partial Public Class FrmCaricamentoDati
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the local Tab_SkTrasporto row count for intIDDocLocale equals the number
    ''' of cloud rows fetched for intIDDocWeb. intIDDocWeb selects the source rows and
    ''' intIDDocLocale is written into every copy, so the two IDs need not match. An exception from
    ''' the fetch, a cast or an insert reaches the caller rather than producing False.
    ''' </summary>
    Public Function ScriviInTab_SkTrasporto(ByVal intIDDocLocale As Integer, ByVal intIDDocWeb As Integer) As Boolean
        Dim myData As New DataSet

        ' Rows whose EffettuatoDa equals the field are excluded. Single quotes in the field value
        ' are doubled so the value stays a valid SQL string literal. The integer document ID is
        ' embedded as a quoted literal, which SQL Server converts when it compares.
        Dim strSQL As String = "SELECT * FROM Tab_SkTrasporto WHERE EffettuatoDa <> '" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' AND IDDocumento = '" & intIDDocWeb & "'"

        ' The service returns a DataSet, and every later step reads Tables(0). An empty result
        ' therefore skips the loop, and the final check compares zero against the local count.
        myData = myServiceEvraLix._DataSet(strSQL, "Tab_SkTrasporto")

        ' One INSERT runs per fetched row, in the order the service returned the rows.
        For ContaRighe As Integer = 0 To myData.Tables(0).Rows.Count - 1
            ' StampaSk is converted straight from the cell to Boolean, so a DBNull here raises an
            ' InvalidCastException. The text columns that follow use ToString, which turns DBNull
            ' into String.Empty.
            Dim StampaSk As Boolean = myData.Tables(0).Rows(ContaRighe).Item("StampaSk")
            Dim RagSocVettore As String = myData.Tables(0).Rows(ContaRighe).Item("RagSocVettore").ToString
            Dim IndirizzoVettore As String = myData.Tables(0).Rows(ContaRighe).Item("IndirizzoVettore").ToString
            Dim ComuneVettore As String = myData.Tables(0).Rows(ContaRighe).Item("ComuneVettore").ToString
            Dim CapVettore As String = myData.Tables(0).Rows(ContaRighe).Item("CapVettore").ToString
            Dim PrVettore As String = myData.Tables(0).Rows(ContaRighe).Item("PrVettore").ToString
            Dim TelVettore As String = myData.Tables(0).Rows(ContaRighe).Item("TelVettore").ToString
            Dim PivaVettore As String = myData.Tables(0).Rows(ContaRighe).Item("PivaVettore").ToString
            Dim RagSocCommittente As String = myData.Tables(0).Rows(ContaRighe).Item("RagSocCommittente").ToString
            Dim IndirizzoCommittente As String = myData.Tables(0).Rows(ContaRighe).Item("IndirizzoCommittente").ToString
            Dim ComuneCommittente As String = myData.Tables(0).Rows(ContaRighe).Item("ComuneCommittente").ToString
            Dim CapCommittente As String = myData.Tables(0).Rows(ContaRighe).Item("CapCommittente").ToString
            Dim PrCommittente As String = myData.Tables(0).Rows(ContaRighe).Item("PrCommittente").ToString
            Dim PivaCommittente As String = myData.Tables(0).Rows(ContaRighe).Item("PivaCommittente").ToString
            Dim TelCommittente As String = myData.Tables(0).Rows(ContaRighe).Item("TelCommittente").ToString
            ' From here to the end of the block, the columns are assigned without ToString and
            ' rely on implicit conversion. A DBNull in any of them raises InvalidCastException and
            ' ends the copy, and rows inserted in earlier iterations stay in the table.
            Dim RagSocCaricatore As String = myData.Tables(0).Rows(ContaRighe).Item("RagSocCaricatore")
            Dim IndirizzoCaricatore As String = myData.Tables(0).Rows(ContaRighe).Item("IndirizzoCaricatore")
            Dim ComuneCaricatore As String = myData.Tables(0).Rows(ContaRighe).Item("ComuneCaricatore")
            Dim CapCaricatore As String = myData.Tables(0).Rows(ContaRighe).Item("CapCaricatore")
            Dim PrCaricatore As String = myData.Tables(0).Rows(ContaRighe).Item("PrCaricatore")
            Dim PivaCaricatore As String = myData.Tables(0).Rows(ContaRighe).Item("PivaCaricatore")
            Dim TelCaricatore As String = myData.Tables(0).Rows(ContaRighe).Item("TelCaricatore")
            Dim RagSocProprietario As String = myData.Tables(0).Rows(ContaRighe).Item("RagSocProprietario")
            Dim IndirizzoProprietario As String = myData.Tables(0).Rows(ContaRighe).Item("IndirizzoProprietario")
            Dim ComuneProprietario As String = myData.Tables(0).Rows(ContaRighe).Item("ComuneProprietario")
            Dim CapProprietario As String = myData.Tables(0).Rows(ContaRighe).Item("CapProprietario")
            Dim PrProprietario As String = myData.Tables(0).Rows(ContaRighe).Item("PrProprietario")
            Dim PivaProprietario As String = myData.Tables(0).Rows(ContaRighe).Item("PivaProprietario")
            Dim TelProprietario As String = myData.Tables(0).Rows(ContaRighe).Item("TelProprietario")
            Dim NominativoCompilatore As String = myData.Tables(0).Rows(ContaRighe).Item("NominativoCompilatore")
            Dim IndirizzoLuogocarico As String = myData.Tables(0).Rows(ContaRighe).Item("IndirizzoLuogocarico")
            Dim ComuneLuogoCarico As String = myData.Tables(0).Rows(ContaRighe).Item("ComuneLuogoCarico")
            Dim CapLuogoCarico As String = myData.Tables(0).Rows(ContaRighe).Item("CapLuogoCarico")
            Dim PrLuogocarico As String = myData.Tables(0).Rows(ContaRighe).Item("PrLuogocarico")
            Dim IndirizzoLuogoScarico As String = myData.Tables(0).Rows(ContaRighe).Item("IndirizzoLuogoScarico")
            Dim ComuneLuogoScarico As String = myData.Tables(0).Rows(ContaRighe).Item("ComuneLuogoScarico")
            Dim CapLuogoScarico As String = myData.Tables(0).Rows(ContaRighe).Item("CapLuogoScarico")
            Dim PrLuogoScarico As String = myData.Tables(0).Rows(ContaRighe).Item("PrLuogoScarico")

            '-->Scrivo nel database
            Dim StatoInvioSuWeb As Boolean = False
            ' Each placeholder in VALUES is filled by name from the parameters added below. A new
            ' column therefore needs an entry in the column list, a placeholder and a matching
            ' AddWithValue call. SQL Server rejects the command if any placeholder has no
            ' parameter.
            Dim strSQLT As String = "INSERT INTO Tab_SkTrasporto ([IDDocumento],[StampaSk],[RagSocVettore],[IndirizzoVettore],[ComuneVettore],[CapVettore],[PrVettore],[PivaVettore], " _
            & "[TelVettore],[RagSocCommittente],[IndirizzoCommittente],[ComuneCommittente],[CapCommittente],[PrCommittente],[PivaCommittente], " _
            & "[TelCommittente],[RagSocCaricatore],[IndirizzoCaricatore],[ComuneCaricatore],[CapCaricatore],[PrCaricatore],[PivaCaricatore], " _
            & "[TelCaricatore],[RagSocProprietario],[IndirizzoProprietario],[ComuneProprietario],[CapProprietario],[PrProprietario],[PivaProprietario], " _
            & "[TelProprietario],[NominativoCompilatore],[IndirizzoLuogocarico],[ComuneLuogoCarico],[CapLuogoCarico],[PrLuogocarico], " _
            & "[IndirizzoLuogoScarico],[ComuneLuogoScarico],[CapLuogoScarico],[PrLuogoScarico], [StatoInvioSuWeb], [TipoOperazione]) " _
            & "VALUES (@IDDocumento, @StampaSk, @RagSocVettore, @IndirizzoVettore, @ComuneVettore, @CapVettore, @PrVettore, @PivaVettore, @TelVettore, " _
            & "@RagSocCommittente, @IndirizzoCommittente, @ComuneCommittente, @CapCommittente, @PrCommittente, @PivaCommittente, @TelCommittente, " _
            & "@RagSocCaricatore, @IndirizzoCaricatore, @ComuneCaricatore, @CapCaricatore, @PrCaricatore, @PivaCaricatore, @TelCaricatore, " _
            & "@RagSocProprietario, @IndirizzoProprietario, @ComuneProprietario, @CapProprietario, @PrProprietario, @PivaProprietario, @TelProprietario, " _
            & "@NominativoCompilatore, @IndirizzoLuogocarico, @ComuneLuogoCarico, @CapLuogoCarico, @PrLuogocarico, @IndirizzoLuogoScarico, @ComuneLuogoScarico, " _
            & "@CapLuogoScarico, @PrLuogoScarico,  @StatoInvioSuWeb, @TipoOperazione) "

            ' A new connection is opened and closed for every row, so each INSERT commits on its
            ' own with no surrounding transaction. If an exception occurs partway through, the
            ' earlier copies remain and the method never reaches its count check.
            Using connection As New SqlConnection(DB_connessione.strConnServer)
                Dim commandDB As New SqlCommand(strSQLT, connection)

                ' Every copied row is marked as not yet sent to the web and as an insert
                ' operation, whatever values it held in the cloud.
                commandDB.Parameters.AddWithValue("@StatoInvioSuWeb", StatoInvioSuWeb)
                commandDB.Parameters.AddWithValue("@TipoOperazione", "INS")
                ' The local document ID, not the cloud one, becomes the document key, and the
                ' closing count query looks up this key.
                commandDB.Parameters.AddWithValue("@IDDocumento", intIDDocLocale)
                commandDB.Parameters.AddWithValue("@StampaSk", StampaSk)
                commandDB.Parameters.AddWithValue("@RagSocVettore", RagSocVettore)
                commandDB.Parameters.AddWithValue("@IndirizzoVettore", IndirizzoVettore)
                commandDB.Parameters.AddWithValue("@ComuneVettore", ComuneVettore)
                commandDB.Parameters.AddWithValue("@CapVettore", CapVettore)
                commandDB.Parameters.AddWithValue("@PrVettore", PrVettore)
                commandDB.Parameters.AddWithValue("@PivaVettore", PivaVettore)
                commandDB.Parameters.AddWithValue("@TelVettore", TelVettore)
                commandDB.Parameters.AddWithValue("@RagSocCommittente", RagSocCommittente)
                commandDB.Parameters.AddWithValue("@IndirizzoCommittente", IndirizzoCommittente)
                commandDB.Parameters.AddWithValue("@ComuneCommittente", ComuneCommittente)
                commandDB.Parameters.AddWithValue("@CapCommittente", CapCommittente)
                commandDB.Parameters.AddWithValue("@PrCommittente", PrCommittente)
                commandDB.Parameters.AddWithValue("@PivaCommittente", PivaCommittente)
                commandDB.Parameters.AddWithValue("@TelCommittente", TelCommittente)
                commandDB.Parameters.AddWithValue("@RagSocCaricatore", RagSocCaricatore)
                commandDB.Parameters.AddWithValue("@IndirizzoCaricatore", IndirizzoCaricatore)
                commandDB.Parameters.AddWithValue("@ComuneCaricatore", ComuneCaricatore)
                commandDB.Parameters.AddWithValue("@CapCaricatore", CapCaricatore)
                commandDB.Parameters.AddWithValue("@PrCaricatore", PrCaricatore)
                commandDB.Parameters.AddWithValue("@PivaCaricatore", PivaCaricatore)
                commandDB.Parameters.AddWithValue("@TelCaricatore", TelCaricatore)
                commandDB.Parameters.AddWithValue("@RagSocProprietario", RagSocProprietario)
                commandDB.Parameters.AddWithValue("@IndirizzoProprietario", IndirizzoProprietario)
                commandDB.Parameters.AddWithValue("@ComuneProprietario", ComuneProprietario)
                commandDB.Parameters.AddWithValue("@CapProprietario", CapProprietario)
                commandDB.Parameters.AddWithValue("@PrProprietario", PrProprietario)
                commandDB.Parameters.AddWithValue("@PivaProprietario", PivaProprietario)
                commandDB.Parameters.AddWithValue("@TelProprietario", TelProprietario)
                commandDB.Parameters.AddWithValue("@NominativoCompilatore", NominativoCompilatore)
                commandDB.Parameters.AddWithValue("@IndirizzoLuogocarico", IndirizzoLuogocarico)
                commandDB.Parameters.AddWithValue("@ComuneLuogoCarico", ComuneLuogoCarico)
                commandDB.Parameters.AddWithValue("@CapLuogoCarico", CapLuogoCarico)
                commandDB.Parameters.AddWithValue("@PrLuogocarico", PrLuogocarico)
                commandDB.Parameters.AddWithValue("@IndirizzoLuogoScarico", IndirizzoLuogoScarico)
                commandDB.Parameters.AddWithValue("@ComuneLuogoScarico", ComuneLuogoScarico)
                commandDB.Parameters.AddWithValue("@CapLuogoScarico", CapLuogoScarico)
                commandDB.Parameters.AddWithValue("@PrLuogoScarico", PrLuogoScarico)

                ' The affected-row count from ExecuteNonQuery is discarded. Success is judged only
                ' by the count query after the loop.
                connection.Open() : commandDB.ExecuteNonQuery() : connection.Close()
            End Using
        Next

        ' Worked example: 3 cloud rows fetched with no local rows beforehand gives a count of 3,
        ' so the result is True. If 2 rows already existed for the local document, the count is 5
        ' and the function returns False, even though all 3 inserts ran.
        If myData.Tables(0).Rows.Count = cl._sqlScalar_int("select count (IDSkTrasporto) from Tab_SkTrasporto where IDDocumento = '" & intIDDocLocale & "'", Nothing) Then
            ScriviInTab_SkTrasporto = True
        Else
            ScriviInTab_SkTrasporto = False
        End If
    End Function

    ''' <summary>
    ''' Runs the same fetch, insert and count sequence as ScriviInTab_SkTrasporto, applied to the
    ''' TabPrimaNotaContabile journal entries of the cloud document. Returns True only when the
    ''' local row count for intIDDocLocale matches the number of fetched entries.
    ''' </summary>
    Public Function ScriviInTabPrimaNotaContabile(ByVal intIDDocLocale As Integer, ByVal intIDDocWeb As Integer) As Boolean
        Dim myData As New DataSet

        ' Uses the same EffettuatoDa exclusion, quote doubling and quoted integer ID as the
        ' transport-sheet query.
        Dim strSQL As String = "SELECT * FROM TabPrimaNotaContabile WHERE EffettuatoDa <> '" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' AND IDDocumento = '" & intIDDocWeb & "'"

        myData = myServiceEvraLix._DataSet(strSQL, "TabPrimaNotaContabile")

        For ContaRighe As Integer = 0 To myData.Tables(0).Rows.Count - 1
            ' The date passes through Mod_SqlDataHelper.DataObbligatoria together with a label
            ' naming the column and the cloud document ID. It is later bound as an explicitly
            ' typed DateTime parameter.
            Dim Data As DateTime = Mod_SqlDataHelper.DataObbligatoria(myData.Tables(0).Rows(ContaRighe).Item("Data"), "Data - prima nota del documento web ID " & intIDDocWeb)
            Dim Operazione As String = myData.Tables(0).Rows(ContaRighe).Item("Operazione").ToString
            Dim Tipologia As String = myData.Tables(0).Rows(ContaRighe).Item("Tipologia").ToString
            ' The amounts and integer IDs in this block are converted implicitly from the cell, so
            ' a DBNull in any of them raises InvalidCastException and stops the loop. Only IDBanca
            ' and NomeBanca are tested for DBNull first.
            Dim ImportoDoc As Decimal = myData.Tables(0).Rows(ContaRighe).Item("ImportoDoc")
            Dim DescrizionePagamento As String = myData.Tables(0).Rows(ContaRighe).Item("DescrizionePagamento").ToString
            Dim IDUtente As Integer = myData.Tables(0).Rows(ContaRighe).Item("IDUtente")
            If myData.Tables(0).Rows(ContaRighe).Item("NumeroRegistro") IsNot DBNull.Value Then
                Dim NumeroRegistro As Integer = myData.Tables(0).Rows(ContaRighe).Item("NumeroRegistro")
            End If
            Dim IDBanca As Integer
            ' A missing bank becomes 0, so the IDBanca parameter always carries an integer.
            If myData.Tables(0).Rows(ContaRighe).Item("IDBanca") Is DBNull.Value Then
                IDBanca = 0
            Else
                IDBanca = myData.Tables(0).Rows(ContaRighe).Item("IDBanca")
            End If

            Dim NomeBanca As String
            ' A DBNull bank name stays Nothing at this point. It is swapped for an empty string
            ' when the parameter is bound.
            If myData.Tables(0).Rows(ContaRighe).Item("NomeBanca") Is DBNull.Value Then
                NomeBanca = Nothing
            Else
                NomeBanca = myData.Tables(0).Rows(ContaRighe).Item("NomeBanca").ToString
            End If

            Dim Anno As Integer = myData.Tables(0).Rows(ContaRighe).Item("Anno")
            Dim AccreditoIn As String = myData.Tables(0).Rows(ContaRighe).Item("AccreditoIn").ToString
            Dim IDPagamento As Integer = myData.Tables(0).Rows(ContaRighe).Item("IDPagamento")
            Dim TipoDocumento As Integer = myData.Tables(0).Rows(ContaRighe).Item("TipoDocumento")
            Dim IDAnagrafica As Integer = myData.Tables(0).Rows(ContaRighe).Item("IDAnagrafica")
            Dim TipoContatto As Integer = myData.Tables(0).Rows(ContaRighe).Item("TipoContatto")
            Dim RagSociale_Nominativo As String = myData.Tables(0).Rows(ContaRighe).Item("RagSociale_Nominativo").ToString
            Dim IDTipoConto As Integer = myData.Tables(0).Rows(ContaRighe).Item("IDTipoConto")
            Dim IDAzienda As Integer = myData.Tables(0).Rows(ContaRighe).Item("IDAzienda")
            If myData.Tables(0).Rows(ContaRighe).Item("Esportato") IsNot DBNull.Value Then
                Dim Esportato As Boolean = myData.Tables(0).Rows(ContaRighe).Item("Esportato")
            End If
            Dim TipoPagamento As String = myData.Tables(0).Rows(ContaRighe).Item("TipoPagamento").ToString
            Dim Note As String = myData.Tables(0).Rows(ContaRighe).Item("Note").ToString
            Dim IDCodiceIva As Integer = myData.Tables(0).Rows(ContaRighe).Item("IDCodiceIva")
            Dim ImportoIva As Decimal = myData.Tables(0).Rows(ContaRighe).Item("ImportoIva")
            Dim ImportoImponibile As Decimal = myData.Tables(0).Rows(ContaRighe).Item("ImportoImponibile")
            Dim Entrate As Decimal = myData.Tables(0).Rows(ContaRighe).Item("Entrate")
            Dim Uscite As Decimal = myData.Tables(0).Rows(ContaRighe).Item("Uscite")


            '-->Scrivo nel database
            Dim StatoInvioSuWeb As Boolean = False
            ' The values written to IDAzienda, NumeroRegistro and IDDocumento do not come from the
            ' cloud row. The parameter bindings below supply them.
            Dim strSQLT As String = "INSERT INTO TabPrimaNotaContabile ([Data], " _
                & "[Operazione], [Entrate], [Uscite], [ImportoDoc], [DescrizionePagamento], [IDUtente], [NumeroRegistro], [IDBanca], [NomeBanca], " _
                & "[Anno], [IDDocumento], [AccreditoIn], [IDPagamento], [TipoDocumento], [IDAnagrafica], [TipoContatto], [RagSociale_Nominativo], " _
                & "[IDTipoConto], [Tipologia], [IDAzienda], [TipoPagamento], [Note], [IDCodiceIva], [ImportoIva], [ImportoImponibile],[StatoInvioSuWeb], [TipoOperazione]) " _
                & "VALUES (@Data, @Operazione, @Entrate, @Uscite, @ImportoDoc, @DescrizionePagamento, @IDUtente, " _
                & "@NumeroRegistro, @IDBanca, @NomeBanca, @Anno, @IDDocumento, @AccreditoIn, @IDPagamento, @TipoDocumento, " _
                & "@IDAnagrafica, @TipoContatto, @RagSociale_Nominativo, @IDTipoConto, @Tipologia, @IDAzienda, @TipoPagamento, @Note, " _
                & "@IDCodiceIva, @ImportoIva, @ImportoImponibile, @StatoInvioSuWeb, @TipoOperazione)"


            Using connection As New SqlConnection(DB_connessione.strConnServer)
                Dim commandDB As New SqlCommand(strSQLT, connection)

                ' Data is the only parameter given an explicit SqlDbType. The others take their
                ' SQL type from the .NET type of the value passed to AddWithValue, so the Decimal
                ' amounts become decimal parameters and the Integer IDs become int.
                commandDB.Parameters.Add("@Data", SqlDbType.DateTime).Value = Data
                commandDB.Parameters.AddWithValue("@Operazione", Operazione)
                commandDB.Parameters.AddWithValue("@Entrate", Entrate)
                commandDB.Parameters.AddWithValue("@Uscite", Uscite)
                commandDB.Parameters.AddWithValue("@ImportoDoc", ImportoDoc)
                If DescrizionePagamento = Nothing Then
                    commandDB.Parameters.AddWithValue("@DescrizionePagamento", "")
                Else
                    commandDB.Parameters.AddWithValue("@DescrizionePagamento", DescrizionePagamento)
                End If
                commandDB.Parameters.AddWithValue("@IDUtente", IDUtente)
                ' NumeroRegistro is always stored as 0 for copied entries.
                commandDB.Parameters.AddWithValue("@NumeroRegistro", 0)
                commandDB.Parameters.AddWithValue("@IDBanca", IDBanca)
                ' SqlClient treats a parameter whose Value is Nothing as not supplied, and the
                ' INSERT then fails. A Nothing NomeBanca from the DBNull branch above is therefore
                ' replaced with an empty string.
                If NomeBanca = Nothing Then
                    commandDB.Parameters.AddWithValue("@NomeBanca", "")
                Else
                    commandDB.Parameters.AddWithValue("@NomeBanca", NomeBanca)
                End If
                commandDB.Parameters.AddWithValue("@Anno", Anno)
                ' As with the transport sheet, each entry is attached to the local document ID
                ' that the closing count query filters on.
                commandDB.Parameters.AddWithValue("@IDDocumento", intIDDocLocale)
                commandDB.Parameters.AddWithValue("@AccreditoIn", AccreditoIn)
                commandDB.Parameters.AddWithValue("@IDPagamento", IDPagamento)
                commandDB.Parameters.AddWithValue("@TipoDocumento", TipoDocumento)
                commandDB.Parameters.AddWithValue("@IDAnagrafica", IDAnagrafica)
                commandDB.Parameters.AddWithValue("@TipoContatto", TipoContatto)
                commandDB.Parameters.AddWithValue("@RagSociale_Nominativo", RagSociale_Nominativo)
                commandDB.Parameters.AddWithValue("@IDTipoConto", IDTipoConto)
                commandDB.Parameters.AddWithValue("@Tipologia", Tipologia)
                ' IDAzienda comes from VariabiliGlobali.intIDAziendaCorrente. Copies therefore
                ' belong to the company currently selected locally, whatever IDAzienda the cloud
                ' row carried.
                commandDB.Parameters.AddWithValue("@IDAzienda", VariabiliGlobali.intIDAziendaCorrente)
                If TipoPagamento Is Nothing Then
                    commandDB.Parameters.AddWithValue("@TipoPagamento", "")
                Else
                    commandDB.Parameters.AddWithValue("@TipoPagamento", TipoPagamento)
                End If
                If Note = Nothing Then
                    commandDB.Parameters.AddWithValue("@Note", "")
                Else
                    commandDB.Parameters.AddWithValue("@Note", Note)
                End If
                commandDB.Parameters.AddWithValue("@IDCodiceIva", IDCodiceIva)
                commandDB.Parameters.AddWithValue("@ImportoIva", ImportoIva)
                commandDB.Parameters.AddWithValue("@ImportoImponibile", ImportoImponibile)
                ' Like the transport-sheet copies, each entry is flagged as not yet sent to the
                ' web and as an insert.
                commandDB.Parameters.AddWithValue("@StatoInvioSuWeb", StatoInvioSuWeb)
                commandDB.Parameters.AddWithValue("@TipoOperazione", "INS")

                ' Each entry gets its own connection and commit. A failure partway leaves the
                ' earlier entries inserted, and the exception skips the count check.
                connection.Open() : commandDB.ExecuteNonQuery() : connection.Close()
            End Using
        Next

        ' The count covers every TabPrimaNotaContabile row with this local IDDocumento, including
        ' any that existed before the call. For example, 4 fetched entries plus 1 pre-existing
        ' local entry give a count of 5, and the function returns False.
        If cl._sqlScalar_int("SELECT COUNT (IDPrimaNotaContabile) FROM TabPrimaNotaContabile where IDDocumento ='" & intIDDocLocale & "'", Nothing) = myData.Tables(0).Rows.Count Then
            ScriviInTabPrimaNotaContabile = True
        Else
            ScriviInTabPrimaNotaContabile = False
        End If

    End Function
End Class
