Imports System.Data.SqlClient
Imports System.Text

''' <summary>
''' Every routine opens its own connection from DB_connessione.strConnServer(). Failures are shown
''' in a message box titled "Prima nota contabile" and are never rethrown, so callers keep running
''' after an error.
''' </summary>
Module ModSQL_TabPrimaNotaContabile


    ''' <summary>
    ''' Each routine below declares its own local Sql, which shadows this module-level field, so
    ''' text built inside a routine is never stored here.
    ''' </summary>
    Dim Sql As String

    ''' <summary>
    ''' Loads the journal row(s) with the given key into a table named "TabPrimaNotaContabile",
    ''' without filtering by IDAzienda. On any error it returns Nothing, so callers must test for
    ''' Nothing before reading Tables.
    ''' </summary>
    Function SQL_DSPrimaNotaContabile(ByVal intIDPrimaNotaC As Integer) As DataSet
        Dim Sql As String = ""

        Try
            ' The key is an Integer, so only its numeric text is concatenated into the statement.
            Sql = "SELECT * FROM TabPrimaNotaContabile WHERE IDPrimaNotaContabile = " & intIDPrimaNotaC & " ORDER BY Data"
            Using myCn As New SqlConnection(DB_connessione.strConnServer())
                Using myCmd As New SqlDataAdapter(Sql, myCn)
                    Dim ds As New DataSet
                    ' Fill leaves a connection in the state it found it, so after this explicit
                    ' Open the connection stays open until the Using block disposes it.
                    myCn.Open()
                    myCmd.Fill(ds, "TabPrimaNotaContabile")
                    ' Returning inside the Using blocks disposes the adapter and connection first;
                    ' the DataSet is disconnected and stays readable afterwards.
                    Return ds
                End Using
            End Using
        Catch ex As Exception
            ' The message includes the full SQL text so the failing statement can be read from the
            ' dialog.
            MessageBox.Show("Errore in SQL_DSPrimaNotaContabile." & vbCrLf & ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & Sql, "Prima nota contabile", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Lists journal rows joined to their account-type description. StrCondiz is appended verbatim
    ''' after the fixed WHERE, so it must start with its own connector, e.g. " AND
    ''' TabPrimaNotaContabile.IDBanca = 3". StrOrdinamento is appended directly and must contain the
    ''' ORDER BY keyword itself.
    ''' </summary>
    Function SQL_DSTabPrimaNotaContabile(ByVal StrCondiz As String, ByVal StrOrdinamento As String) As DataSet
        Dim Sql As String = ""

        Try


            '******* Gestione delle condizioni **********
            Dim Condizione As StringBuilder = New StringBuilder
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '++ INIZIALIZZO LA STRINGA PER LA GESTIONE delle condizioni +++
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            If StrCondiz <> Nothing Then
                ' In VB a String compared with Nothing equals "", so both Nothing and an empty
                ' string add no condition.
                Condizione.Append(StrCondiz)
            End If

            ' A Nothing order, or one for which Len2 returns 0, falls back to date order.
            If StrOrdinamento = Nothing OrElse Len2(StrOrdinamento) = 0 Then
                StrOrdinamento = " ORDER BY TabPrimaNotaContabile.Data"
            End If

            ' Rows with IDPrimaNotaContabile of 0 or less and rows with TipoDocumento 7 are always
            ' excluded. The LEFT OUTER JOIN keeps entries with no matching Tab_TipoConto row,
            ' leaving TipoConto as Null. Substring(0) yields the whole condition string.
            Sql = "SELECT TabPrimaNotaContabile.*, Tab_TipoConto.Descrizione AS TipoConto" &
         " FROM TabPrimaNotaContabile LEFT OUTER JOIN Tab_TipoConto ON TabPrimaNotaContabile.IDTipoConto = Tab_TipoConto.IDTipoConto" &
          " WHERE TabPrimaNotaContabile.IDPrimaNotaContabile > 0 AND TabPrimaNotaContabile.TipoDocumento <> 7 " & Condizione.ToString.Substring(0) & StrOrdinamento


            ' Same fill pattern as SQL_DSPrimaNotaContabile; the caller owns the returned DataSet.
            Using myCn As New SqlConnection(DB_connessione.strConnServer())
                Using myCmd As New SqlDataAdapter(Sql, myCn)
                    Dim ds As New DataSet
                    myCn.Open()
                    myCmd.Fill(ds, "TabPrimaNotaContabile")
                    Return ds
                End Using
            End Using
        Catch ex As Exception
            ' Returns Nothing after the message, so a failed query and a missing DataSet look the
            ' same to the caller.
            MessageBox.Show("Errore in SQL_DSTabPrimaNotaContabile." & vbCrLf & ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & Sql, "Prima nota contabile", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Inserts one journal row. TipoMov_Entrata_Uscita must be exactly "Entrata" or "Uscita"; it
    ''' decides whether valImportoRataSaldato lands in Entrate or Uscite. Any other value returns
    ''' before any write and shows no message.
    ''' </summary>
    Sub SQL_RegistraPrimaNOtaContabile(ByVal TipoMov_Entrata_Uscita As String, ByVal strData As Object, ByVal strOperazione As String, ByVal valIMportoDoc As Decimal, ByVal strDscrizionePagamento As String,
                                       ByVal intIDUtente As Integer, ByVal intIDBanca As Integer, ByVal strNomeBanca As String, ByVal intAnno As Integer, ByVal intIDDocumento As Integer, ByVal strAccreditoIn As String, ByVal intIDPagamento As Integer, ByVal intTipoDocumento As Integer, ByVal intIDAnagrafica As Integer,
    ByVal strRagSociale_Nominativo As String, ByVal intTipoCOnto As Integer, ByVal valImportoRataSaldato As Decimal, ByVal strTipoPagamento As String, ByVal strNote As String, ByVal intIDCodiceIva As Integer, ByVal valImportoIva As Decimal, ByVal valImportoImponibile As Decimal, ByVal bitStatoInvioSuWeb As Boolean)

        ' Both amounts start at 0, so the column not chosen below is stored as 0 rather than Null.
        Dim valEntrate As Decimal = 0D
        Dim valUscite As Decimal = 0D

        ' TipoContatto is not passed in. It is read from ANAGRAFICA for intIDAnagrafica before the
        ' insert, through a separate query.
        Dim intTipoContatto As Integer = cl._sqlScalar_int("SELECT TipoContatto FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDAnagrafica, Nothing)
        '--- oecupo la variabile che verrà registrata
        Dim strTipologia As String = SQL_RicavaTipologiaConto(intTipoCOnto)
        Dim Sql As String


        ' Worked case: "Entrata" with 150 gives Entrate 150 and Uscite 0; "Uscita" with 150 gives
        ' Entrate 0 and Uscite 150.
        Select Case TipoMov_Entrata_Uscita
            Case "Entrata"
                '--- pagamento
                valEntrate = valImportoRataSaldato
                valUscite = 0D
            Case "Uscita"
                '--- emissione fattura/Nota di credito
                valEntrate = Nothing
                ' Assigning Nothing to a Decimal above gives its default 0D, so Entrate is 0 on
                ' this branch.
                valUscite = valImportoRataSaldato
            Case Else
                ' The ANAGRAFICA lookup and SQL_RicavaTipologiaConto have already run by this
                ' point, even though nothing is written.
                Exit Sub
        End Select

        ' The column list and VALUES list must stay aligned one-to-one. NumeroRegistro, IDAzienda
        ' and TipoOperazione are filled from fixed or module values, not from the arguments.
        Sql = "INSERT INTO TabPrimaNotaContabile ([Data], [Operazione], [Entrate], [Uscite], [ImportoDoc], [DescrizionePagamento], [IDUtente], [NumeroRegistro], [IDBanca], [NomeBanca], [Anno], [IDDocumento], [AccreditoIn], [IDPagamento], [TipoDocumento], [IDAnagrafica], [TipoContatto], [RagSociale_Nominativo], [IDTipoConto], [Tipologia], [IDAzienda], [TipoPagamento], [Note], [IDCodiceIva], [ImportoIva], [ImportoImponibile],[StatoInvioSuWeb], [TipoOperazione])" &
         " VALUES (@Data, @Operazione, @Entrate, @Uscite, @ImportoDoc, @DescrizionePagamento, @IDUtente, @NumeroRegistro, @IDBanca, @NomeBanca, @Anno, @IDDocumento, @AccreditoIn, @IDPagamento, @TipoDocumento, @IDAnagrafica, @TipoContatto, @RagSociale_Nominativo, @IDTipoConto, @Tipologia, @IDAzienda, @TipoPagamento, @Note, @IDCodiceIva, @ImportoIva, @ImportoImponibile,@StatoInvioSuWeb,@TipoOperazione)"

        Using myCn As New SqlConnection(DB_connessione.strConnServer())
            Using myCmd As New SqlCommand(Sql, myCn)

                myCmd.Parameters.AddWithValue("@Data", DbDateValue(strData))
                ' AddWithValue with a Nothing value leaves the parameter unsupplied and the
                ' command fails. Each string is therefore mapped through If(x = Nothing, "", x),
                ' storing Nothing and "" alike as an empty string.
                myCmd.Parameters.AddWithValue("@Operazione", If(strOperazione = Nothing, "", strOperazione))
                myCmd.Parameters.AddWithValue("@Entrate", valEntrate)
                myCmd.Parameters.AddWithValue("@Uscite", valUscite)
                myCmd.Parameters.AddWithValue("@ImportoDoc", valIMportoDoc)
                myCmd.Parameters.AddWithValue("@DescrizionePagamento", If(strDscrizionePagamento = Nothing, "", strDscrizionePagamento))
                myCmd.Parameters.AddWithValue("@IDUtente", intIDUtente)
                ' The register number is always written as 0 here; the manual update also resets
                ' it to 0.
                myCmd.Parameters.AddWithValue("@NumeroRegistro", 0)
                myCmd.Parameters.AddWithValue("@IDBanca", intIDBanca)
                myCmd.Parameters.AddWithValue("@NomeBanca", If(strNomeBanca = Nothing, "", strNomeBanca))
                myCmd.Parameters.AddWithValue("@Anno", intAnno)
                myCmd.Parameters.AddWithValue("@IDDocumento", intIDDocumento)
                myCmd.Parameters.AddWithValue("@AccreditoIn", If(strAccreditoIn = Nothing, "", strAccreditoIn))
                myCmd.Parameters.AddWithValue("@IDPagamento", intIDPagamento)
                myCmd.Parameters.AddWithValue("@TipoDocumento", intTipoDocumento)
                myCmd.Parameters.AddWithValue("@IDAnagrafica", intIDAnagrafica)
                myCmd.Parameters.AddWithValue("@TipoContatto", intTipoContatto)
                myCmd.Parameters.AddWithValue("@RagSociale_Nominativo", If(strRagSociale_Nominativo = Nothing, "", strRagSociale_Nominativo))
                myCmd.Parameters.AddWithValue("@IDTipoConto", intTipoCOnto)
                myCmd.Parameters.AddWithValue("@Tipologia", If(strTipologia = Nothing, "", strTipologia))
                ' Tagging the row with the current company is what lets
                ' SQL_DeleteInTabPrimaNotaCont and SQL_verEsistRecordInPrimaNotaC find it, since
                ' both filter on IDAzienda.
                myCmd.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
                myCmd.Parameters.AddWithValue("@TipoPagamento", If(strTipoPagamento = Nothing, "", strTipoPagamento))
                myCmd.Parameters.AddWithValue("@Note", If(strNote = Nothing, "", strNote))
                myCmd.Parameters.AddWithValue("@IDCodiceIva", intIDCodiceIva)
                myCmd.Parameters.AddWithValue("@ImportoIva", valImportoIva)
                myCmd.Parameters.AddWithValue("@ImportoImponibile", valImportoImponibile)
                myCmd.Parameters.AddWithValue("@StatoInvioSuWeb", bitStatoInvioSuWeb)
                ' Every row created by this routine is marked "INS"; the manual update leaves this
                ' column unchanged.
                myCmd.Parameters.AddWithValue("@TipoOperazione", "INS")

                Try
                    myCn.Open()
                    ' The affected-row count is only written to the console and not checked.
                    Dim RowsAffected As Integer = myCmd.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", RowsAffected)
                Catch ex As Exception
                    ' The dialog shows the payment key and AccreditoIn to identify the entry.
                    ' Execution then returns normally, so the caller cannot tell that the insert
                    ' failed.
                    MessageBox.Show("Errore in SQL_RegistraPrimaNOtaContabile." & vbCrLf & ex.Message & vbCrLf & "IDPag = " & intIDPagamento & vbCrLf & "Accredito in = " & strAccreditoIn, "Prima nota contabile", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try
            End Using
        End Using

    End Sub
    ''' <summary>
    ''' Deletes rows of the current company only, adding one AND clause per supplied filter.
    ''' Example: strID 45 with the other three Nothing builds "... WHERE IDAzienda = &lt;current&gt;
    ''' AND IDPrimaNotaContabile = 45". With strID 0 and every string Nothing or "", only the
    ''' company clause remains and all of that company's rows are deleted.
    ''' </summary>
    Public Sub SQL_DeleteInTabPrimaNotaCont(ByVal strID As Integer, ByVal strIDPagamento As String, ByVal strIDDocumento As String, ByVal strTipoDoc As String)
        Dim Sql As String = ""
        Try

            Dim conden As StringBuilder = New StringBuilder
            Dim strIDCond As Integer
            Dim srtIDDocumento As Integer
            Dim strTipoDocumento As Integer
            ' The string filters go through DbInteger before concatenation, so only its Integer
            ' result reaches the SQL text; "" counts as Nothing and is skipped.
            If strIDPagamento <> Nothing Then
                strIDCond = DbInteger(strIDPagamento)
                conden.Append(" AND IDPagamento = " & strIDCond)
            End If
            ' strID is an Integer, so comparing it with Nothing means comparing with 0: an ID of 0
            ' adds no key filter.
            If strID <> Nothing Then
                strIDCond = strID
                conden.Append(" AND IDPrimaNotaContabile = " & strIDCond)
            End If
            If strIDDocumento <> Nothing Then
                srtIDDocumento = DbInteger(strIDDocumento)
                conden.Append(" AND IDDocumento = " & srtIDDocumento)
            End If
            If strTipoDoc <> Nothing Then
                strTipoDocumento = DbInteger(strTipoDoc)
                conden.Append(" AND TipoDocumento = " & strTipoDocumento)
            End If
            ' The clauses appear in the order built above, after the mandatory company filter.
            Sql = "DELETE FROM TabPrimaNotaContabile WHERE IDAzienda = " & intIDAziendaCorrente & conden.ToString.Substring(0)


            Using myCn As New SqlConnection(DB_connessione.strConnServer())
                Using myCmd As New SqlCommand(Sql, myCn)
                    myCn.Open()
                    ' How many rows were deleted is not reported back.
                    myCmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            ' Errors are shown and swallowed; nothing is returned to signal failure.
            MessageBox.Show("Errore in SQL_DeleteInTabPrimaNotaCont." & vbCrLf & ex.Message, "Prima nota contabile", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when at least one row of the current company has the given IDPagamento. A
    ''' Nothing or empty argument drops the payment filter, so any row for the company makes it
    ''' True.
    ''' </summary>
    Function SQL_verEsistRecordInPrimaNotaC(ByVal strIDPagamento As String) As Boolean
        Dim Sql As String
        Try
            Dim conden As StringBuilder = New StringBuilder
            Dim strIDCond As Integer
            If strIDPagamento <> Nothing Then
                strIDCond = DbInteger(strIDPagamento)
                conden.Append(" AND IDPagamento = " & strIDCond)
            End If
            Sql = "SELECT COUNT(*) FROM TabPrimaNotaContabile WHERE IDAzienda = " & intIDAziendaCorrente & conden.ToString.Substring(0)
            ' Any nonzero count, not just 1, maps to True.
            Return If(cl._sqlScalar_int(Sql, Nothing) = 0, False, True)
        Catch ex As Exception
            MessageBox.Show("Errore in SQL_verEsistRecordInPrimaNotaC." & vbCrLf & ex.Message, "Prima nota contabile", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' On error it returns False, the same answer as "no record found".
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rewrites date, AccreditoIn and the income/expense split on every row matching both
    ''' IDDocumento and IDPagamento, with no IDAzienda filter. No return value is ever assigned, so
    ''' callers always receive Nothing from this Object function.
    ''' </summary>
    Function Sql_ModificaStatoPagamentoInPrimaNOtaContabile(ByVal strAccreditoIn As String, ByVal strData As Object, ByVal valImportoRataSaldato As Decimal, ByVal TipoMov_Entrata_Uscita As String, ByVal intIDDoc As Integer, ByVal intIDPagamento As Integer) As Object

        Dim valEntrate As Decimal = 0D
        Dim valUscite As Decimal = 0D

        ' Same split as the insert: "Entrata" 80 gives Entrate 80 and Uscite 0, "Uscita" 80 gives
        ' Entrate 0 and Uscite 80; any other value leaves the row untouched.
        Select Case TipoMov_Entrata_Uscita
            Case "Entrata"
                '--- pagamento
                valEntrate = valImportoRataSaldato
                valUscite = 0D
            Case "Uscita"
                '--- emissione fattura/Nota di credito
                valEntrate = 0D
                valUscite = valImportoRataSaldato
            Case Else
                Exit Function
        End Select

        ' Only these four columns change; amounts such as ImportoDoc and the VAT fields keep their
        ' stored values.
        Dim sql As String = "UPDATE TabPrimaNotaContabile SET [Data] = @Data ,[AccreditoIn] = @AccreditoIn ,[Entrate] = @Entrate ,[Uscite] = @Uscite WHERE IDDocumento = @IDDocumento AND IDPagamento = @IDPagamento"

        Using myCn As New SqlConnection(DB_connessione.strConnServer())
            Using myCmd As New SqlCommand(sql, myCn)

                myCmd.Parameters.AddWithValue("@Data", DbDateValue(strData))
                myCmd.Parameters.AddWithValue("@AccreditoIn", If(strAccreditoIn = Nothing, "", strAccreditoIn))
                myCmd.Parameters.AddWithValue("@Entrate", valEntrate)
                myCmd.Parameters.AddWithValue("@Uscite", valUscite)
                myCmd.Parameters.AddWithValue("@IDDocumento", intIDDoc)
                myCmd.Parameters.AddWithValue("@IDPagamento", intIDPagamento)

                Try
                    myCn.Open()
                    Dim RowsAffected As Integer = myCmd.ExecuteNonQuery()
                    ' Several rows can match the document and payment pair; the count is only
                    ' printed.
                    Console.WriteLine("RowsAffected: {0}", RowsAffected)
                Catch ex As Exception
                    ' The dialog names both keys used in the WHERE clause to locate the rows that
                    ' failed.
                    MessageBox.Show("Errore in Sql_ModificaStatoPagamentoInPrimaNOtaContabile." & vbCrLf & ex.Message & vbCrLf & "IDDocumento = " & intIDDoc & vbCrLf & "IDPagamento = " & intIDPagamento, "Prima nota contabile", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End Try
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Overwrites every editable column of one row chosen by IDPrimaNotaContabile. It uses the same
    ''' Entrata/Uscita split and the same TipoContatto and Tipologia lookups as the insert.
    ''' StatoInvioSuWeb and TipoOperazione are not in the SET list and keep their stored values.
    ''' </summary>
    Sub SQL_ModificaPrimaNotaContabileManuale(ByVal TipoMov_Entrata_Uscita As String, ByVal strData As Object, ByVal strOperazione As String, ByVal valIMportoDoc As Decimal, ByVal strDscrizionePagamento As String,
                                       ByVal intIDUtente As Integer, ByVal intIDBanca As Integer, ByVal strNomeBanca As String, ByVal intAnno As Integer, ByVal intIDDocumento As Integer, ByVal strAccreditoIn As String, ByVal IDPrimaNotaContabile As Integer, ByVal intTipoDocumento As Integer, ByVal intIDAnagrafica As Integer,
    ByVal strRagSociale_Nominativo As String, ByVal intTipoCOnto As Integer, ByVal valImportoRataSaldato As Decimal, ByVal strTipoPagamento As String, ByVal strNote As String, ByVal intIDCodiceIva As Integer, ByVal valImportoIva As Decimal, ByVal valImportoImponibile As Decimal, intIDPagamento As Integer)

        Dim valEntrate As Decimal = 0D
        Dim valUscite As Decimal = 0D

        ' TipoContatto is re-read from ANAGRAFICA, so changing intIDAnagrafica also refreshes the
        ' contact type.
        Dim intTipoContatto As Integer = cl._sqlScalar_int("SELECT TipoContatto FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDAnagrafica, Nothing)
        '--- oecupo la variabile che verrà registrata
        Dim strTipologia As String = SQL_RicavaTipologiaConto(intTipoCOnto)
        Dim Sql As String


        ' An unknown direction returns before the update, leaving the row unchanged and showing no
        ' message.
        Select Case TipoMov_Entrata_Uscita
            Case "Entrata"
                '--- pagamento
                valEntrate = valImportoRataSaldato
                valUscite = 0D
            Case "Uscita"
                '--- emissione fattura/Nota di credito
                valEntrate = Nothing
                valUscite = valImportoRataSaldato
            Case Else
                Exit Sub
        End Select

        ' SqlClient binds parameters by name, so the AddWithValue calls below need not follow the
        ' SET order, but every @name here must be added.
        Sql = "UPDATE TabPrimaNotaContabile SET [Data] = @Data ,[Operazione] = @Operazione ,[Entrate] = @Entrate ,[Uscite] = @Uscite ,[ImportoDoc] = @ImportoDoc ,[DescrizionePagamento] = @DescrizionePagamento ,[IDPagamento] = @IDPagamento ,[IDUtente] = @IDUtente ,[NumeroRegistro] = @NumeroRegistro ,[IDBanca] = @IDBanca ,[NomeBanca] = @NomeBanca ,[Anno] = @Anno ,[IDDocumento] = @IDDocumento ,[AccreditoIn] = @AccreditoIn ,[TipoDocumento] = @TipoDocumento ,[IDAnagrafica] = @IDAnagrafica ,[TipoContatto] = @TipoContatto ,[RagSociale_Nominativo] = @RagSociale_Nominativo ,[IDTipoConto] = @IDTipoConto ,[Tipologia] = @Tipologia ,[IDAzienda] = @IDAzienda ,[TipoPagamento] = @TipoPagamento ,[Note] = @Note ,[IDCodiceIva] = @IDCodiceIva ,[ImportoIva] = @ImportoIva ,[ImportoImponibile] = @ImportoImponibile WHERE IDPrimaNotaContabile = @IDPrimaNotaContabile"

        Using myCn As New SqlConnection(DB_connessione.strConnServer())
            Using myCmd As New SqlCommand(Sql, myCn)

                myCmd.Parameters.AddWithValue("@Data", DbDateValue(strData))
                myCmd.Parameters.AddWithValue("@Operazione", If(strOperazione = Nothing, "", strOperazione))
                myCmd.Parameters.AddWithValue("@Entrate", valEntrate)
                myCmd.Parameters.AddWithValue("@Uscite", valUscite)
                myCmd.Parameters.AddWithValue("@ImportoDoc", valIMportoDoc)
                myCmd.Parameters.AddWithValue("@Note", If(strNote = Nothing, "", strNote))
                myCmd.Parameters.AddWithValue("@IDUtente", intIDUtente)
                ' Editing resets the register number to 0, matching the insert.
                myCmd.Parameters.AddWithValue("@NumeroRegistro", 0)
                myCmd.Parameters.AddWithValue("@IDBanca", intIDBanca)
                myCmd.Parameters.AddWithValue("@NomeBanca", If(strNomeBanca = Nothing, "", strNomeBanca))
                myCmd.Parameters.AddWithValue("@Anno", intAnno)
                myCmd.Parameters.AddWithValue("@IDDocumento", intIDDocumento)
                myCmd.Parameters.AddWithValue("@AccreditoIn", If(strAccreditoIn = Nothing, "", strAccreditoIn))
                myCmd.Parameters.AddWithValue("@TipoDocumento", intTipoDocumento)
                myCmd.Parameters.AddWithValue("@IDAnagrafica", intIDAnagrafica)
                myCmd.Parameters.AddWithValue("@TipoContatto", intTipoContatto)
                myCmd.Parameters.AddWithValue("@RagSociale_Nominativo", If(strRagSociale_Nominativo = Nothing, "", strRagSociale_Nominativo))
                myCmd.Parameters.AddWithValue("@IDTipoConto", intTipoCOnto)
                myCmd.Parameters.AddWithValue("@Tipologia", If(strTipologia = Nothing, "", strTipologia))
                ' IDAzienda is overwritten with the current company, which moves the row under
                ' that company for later deletes and existence checks.
                myCmd.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
                myCmd.Parameters.AddWithValue("@IDPagamento", intIDPagamento)
                myCmd.Parameters.AddWithValue("@DescrizionePagamento", If(strDscrizionePagamento = Nothing, "", strDscrizionePagamento))
                myCmd.Parameters.AddWithValue("@TipoPagamento", If(strTipoPagamento = Nothing, "", strTipoPagamento))
                myCmd.Parameters.AddWithValue("@IDCodiceIva", intIDCodiceIva)
                myCmd.Parameters.AddWithValue("@ImportoIva", valImportoIva)
                myCmd.Parameters.AddWithValue("@ImportoImponibile", valImportoImponibile)
                ' This key alone selects the row; IDAzienda is not part of the WHERE clause.
                myCmd.Parameters.AddWithValue("@IDPrimaNotaContabile", IDPrimaNotaContabile)

                Try
                    myCn.Open()
                    Dim RowsAffected As Integer = myCmd.ExecuteNonQuery()
                    ' Zero affected rows, for a key that no longer exists, is only printed and
                    ' raises no message.
                    Console.WriteLine("RowsAffected: {0}", RowsAffected)
                Catch ex As Exception
                    ' The failing key is shown, then the routine returns normally without
                    ' rethrowing.
                    MessageBox.Show("Errore in SQL_ModificaPrimaNotaContabileManuale." & vbCrLf & ex.Message & vbCrLf & "IDPrimaNotaContabile = " & IDPrimaNotaContabile, "Prima nota contabile", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try
            End Using
        End Using

    End Sub
End Module
