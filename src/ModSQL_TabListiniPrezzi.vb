' Reads and writes the rows of TabListiniPrezzi, and copies a single list price into a numbered
' column of ARTICOLI_POS_VB. Most methods open their own SqlConnection from strConnServer, run one
' statement and let Using dispose it. Callers pass the filter as raw SQL text that is appended
' after the table name or SET list, so it has to start with WHERE. Insert and full update first
' read CodiceArticolo from ARTICOLI through cl. They then stamp the row with TipoOperazione "INS"
' or "MOD". Errors are rethrown, except in the insert, which shows them in a message box and
' returns normally.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Module ModSQL_TabListiniPrezzi

    Public Sub AggiornaListiniInARTICOLI_POS_VB(ByVal intIDArt As Integer, ByVal intIDListino As Integer, ByVal strPrezzo As String)

        ' Only an article that has a row in ARTICOLI_POS_VB with bitCategPos 'False' is touched;
        ' when the count is 0 the sub returns without writing anything.
        If cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI_POS_VB  WHERE IDArticolo = '" & intIDArt & "' AND bitCategPos = 'False'", Nothing) < 1 Then
            Exit Sub
        End If

        ' The column name is built from the list id, so intIDListino 3 targets [Listino3];
        ' ARTICOLI_POS_VB must therefore have one such column per list id passed in.
        Dim strNomeCampoListino As String = Trim("[Listino" & Convert.ToString(intIDListino) & "]")

        ' A comma decimal separator becomes a dot, so "12,50" is stored as "12.50".
        strPrezzo = strPrezzo.Replace(",", ".")

        ' The price goes in as a quoted string literal with any single quote doubled; the WHERE
        ' here matches every ARTICOLI_POS_VB row with that IDArticolo, with no bitCategPos
        ' condition.
        Dim SQL As String = "UPDATE ARTICOLI_POS_VB SET " & strNomeCampoListino & " = '" & strPrezzo.Replace("'", "''") & "'  WHERE IDArticolo = '" & intIDArt & "'"

        cl._sql_comando(SQL)

    End Sub

    ' SQL x Listini prezzi
    Public Function SQL_DsListiniAbilitati(ByVal intiDArticolo As Integer)

        Try
            ' Returns one row per enabled list that has a price for the article, limited to the
            ' current company intIDAziendaCorrente, in a DataSet table named "TabListiniPrezzi".
            ' The function declares no return type, so callers receive it as Object.
            Dim strSQL As String = "SELECT     TabListiniPrezzi.IDListino, TabListiniDescrizione.Descrizione, TabListiniPrezzi.IDArticolo, TabListiniPrezzi.Prezzo, TabListiniPrezzi.PrezzoIvato, TabListiniDescrizione.abilitato " &
                 " FROM         TabListiniPrezzi INNER JOIN " &
                 "  TabListiniDescrizione ON TabListiniPrezzi.IDListino = TabListiniDescrizione.IDListino " &
                 " WHERE  IDAzienda = '" & intIDAziendaCorrente & "' AND abilitato = 'True' AND IDArticolo = '" & intiDArticolo & "'"

            Using cnAzi As New SqlConnection(strConnServer)
            Dim daAzi As New SqlDataAdapter(strSQL, cnAzi)
            Dim dsAzi As New DataSet

            ' The connection is opened and closed explicitly around Fill; on return or on an
            ' exception the Using block still disposes it.
            cnAzi.Open()
            daAzi.Fill(dsAzi, "TabListiniPrezzi")
            cnAzi.Close()
            Return dsAzi
            End Using
        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Returns COUNT(*) over TabListiniPrezzi filtered by strCondiz; an empty string counts the
    ''' whole table.
    ''' </summary>
    Public Function SQL_ContaRecord_TabListiniPrezzi(ByVal strCondiz As String) As Integer

        Try
            Dim strSQL As String = " SELECT COUNT(*) FROM TabListiniPrezzi " & strCondiz

            Using cnAzi As New SqlConnection(strConnServer)
                Dim cmAzi As New SqlCommand(strSQL, cnAzi)
                cnAzi.Open()
                Dim intConta As Integer = Convert.ToInt32(cmAzi.ExecuteScalar())
                cnAzi.Close()
                Return intConta
            End Using

        Catch ex As Exception
            ' The message goes to the console before Throw rethrows the same exception, so the
            ' caller still receives it with its original stack.
            Console.WriteLine(ex.Message)
            Throw
        End Try


    End Function
    Public Function SQL_DSTabListiniPrezzi(ByVal strCondizWHERE As String) As DataSet
        ' Because " AND TabListiniDescrizione.abilitato = 1" is appended, strCondizWHERE must be a
        ' WHERE clause with at least one condition. Rows come back ordered by TabListiniPrezzi.ID,
        ' then by IDListino.
        Dim strSQL As String = "SELECT * FROM TabListiniPrezzi " &
                      "INNER JOIN TabListiniDescrizione ON TabListiniPrezzi.IDListino = TabListiniDescrizione.IDListino " & strCondizWHERE & " AND TabListiniDescrizione.abilitato = 1 ORDER BY TabListiniPrezzi.ID, TabListiniPrezzi.IDListino"

        Using cnAzi As New SqlConnection(strConnServer)
        Dim daAzi As New SqlDataAdapter(strSQL, cnAzi)
        Dim dsAzi As New DataSet

        cnAzi.Open()
        ' SELECT * over the join returns IDListino from both tables; Fill keeps the first as
        ' IDListino and names the second IDListino1.
        daAzi.Fill(dsAzi, "TabListiniPrezzi")
        cnAzi.Close()

        Return dsAzi
        End Using

    End Function
    Public Sub SQL_INSERTInTabListiniPrezzi(ByVal intIDListino As Integer,
                                            ByVal intIDArticolo As Integer,
                                            ByVal valPrezzo As Decimal,
                                            ByVal valpercRicarico As Decimal,
                                            ByVal valSconto1 As Single,
                                            ByVal valSconto2 As Single,
                                            ByVal valSconto3 As Single,
                                            ByVal bitAggAutomDaPrzBase As Boolean,
                                            ByVal valPrezzoIvato As Decimal,
                                            ByVal intIDCodiceIva As Integer,
                                            ByVal valImportoFisso As Decimal,
                                            ByVal intIDPrzBase As Integer,
                                            ByVal bitManuale As Boolean,
                                            ByVal bitPrzBaseSelezionato As Boolean,
                                            ByVal valAliquotaIva As Decimal,
                                            ByVal bitStatoInvioSuWeb As Boolean)

        ' The article code is resolved here so the price row stores it alongside IDArticolo.
        Dim strCodArt As String = cl.sqlScalar_str("SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo ='" & intIDArticolo & "'")

        Dim sqlCodice As String =
                    "INSERT INTO TabListiniPrezzi ([IDListino], [IDArticolo], [Prezzo], [percRicarico], [sconto1], [sconto2], [sconto3], [AggAutomDaPrzBase] ,[PrezzoIvato], [IDCodiceIva], [ImportoFisso], [IDPrzBase], [Manuale], [PrzBaseSelezionato], [AliquotaIva], [CodiceArticolo], [StatoInvioSuWeb], [TipoOperazione]) VALUES (@IDListino, @IDArticolo, @Prezzo, @percRicarico, @sconto1, @sconto2, @sconto3, @AggAutomDaPrzBase, @PrezzoIvato, @IDCodiceIva, @ImportoFisso, @IDPrzBase, @Manuale, @PrzBaseSelezionato, @AliquotaIva, @CodiceArticolo, @StatoInvioSuWeb, @TipoOperazione)"

        Using connection As SqlConnection = New SqlConnection(strConnServer)

            Dim cmd As New SqlCommand(sqlCodice, connection)

            ' AddWithValue picks each SQL type from the .NET value: Decimal becomes decimal,
            ' Single becomes real, Boolean becomes bit, Integer becomes int.
            cmd.Parameters.AddWithValue("@IDListino", intIDListino)
            cmd.Parameters.AddWithValue("@IDArticolo", intIDArticolo)
            cmd.Parameters.AddWithValue("@Prezzo", valPrezzo)
            cmd.Parameters.AddWithValue("@percRicarico", valpercRicarico)
            cmd.Parameters.AddWithValue("@sconto1", valSconto1)
            cmd.Parameters.AddWithValue("@sconto2", valSconto2)
            cmd.Parameters.AddWithValue("@sconto3", valSconto3)
            cmd.Parameters.AddWithValue("@AggAutomDaPrzBase", bitAggAutomDaPrzBase)
            cmd.Parameters.AddWithValue("@PrezzoIvato", valPrezzoIvato)
            cmd.Parameters.AddWithValue("@IDCodiceIva", intIDCodiceIva)
            cmd.Parameters.AddWithValue("@ImportoFisso", valImportoFisso)
            cmd.Parameters.AddWithValue("@IDPrzBase", intIDPrzBase)
            cmd.Parameters.AddWithValue("@Manuale", bitManuale)
            cmd.Parameters.AddWithValue("@PrzBaseSelezionato", bitPrzBaseSelezionato)
            cmd.Parameters.AddWithValue("@AliquotaIva", valAliquotaIva)
            cmd.Parameters.AddWithValue("@CodiceArticolo", strCodArt)
            cmd.Parameters.AddWithValue("@StatoInvioSuWeb", bitStatoInvioSuWeb)
            ' A new row is always tagged "INS". The update marks its rows "MOD", so the column
            ' records which of the two methods wrote the row last.
            cmd.Parameters.AddWithValue("@TipoOperazione", "INS")

            Try
                connection.Open()
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
            Catch ex As Exception
                ' Any failure, whether in opening the connection or in the insert, is only shown
                ' to the user, and the sub returns as if it had succeeded.
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub
    Public Sub SQL_UPDATEInTabListiniPrezzi(ByVal intIDListino As Integer,
                                            ByVal intIDArticolo As Integer,
                                            ByVal valPrezzo As Decimal,
                                            ByVal valpercRicarico As Single,
                                            ByVal valSconto1 As Single,
                                            ByVal valSconto2 As Single,
                                            ByVal valSconto3 As Single,
                                            ByVal bitAggAutomDaPrzBase As Boolean,
                                            ByVal valPrezzoIvato As Decimal,
                                            ByVal intIDCodiceIva As Integer,
                                            ByVal valImportoFisso As Decimal,
                                            ByVal intIDPrzBase As Integer,
                                            ByVal bitManuale As Boolean,
                                            ByVal bitPrzBaseSelezionato As Boolean,
                                            ByVal valAliquotaIva As Decimal,
                                            ByVal strCondWHERE As String,
                                            ByVal bitStatoInvioSuWeb As Boolean)

        Dim strCodArt As String = cl.sqlScalar_str("SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo ='" & intIDArticolo & "'")

        ' Every column is rewritten, IDListino and IDArticolo included, on all rows matched by
        ' strCondWHERE. A clause that matches several rows gives them all the same values, and an
        ' empty clause rewrites the whole table.
        Dim sqlCodice As String =
                    "UPDATE TabListiniPrezzi SET [IDListino] = @IDListino ,[IDArticolo] = @IDArticolo ,[Prezzo] = @Prezzo ,[percRicarico] = @percRicarico ,[sconto1] = @sconto1 ,[sconto2] = @sconto2 ,[sconto3] = @sconto3 ,[AggAutomDaPrzBase] = @AggAutomDaPrzBase ,[PrezzoIvato] = @PrezzoIvato ,[IDCodiceIva] = @IDCodiceIva ,[ImportoFisso] = @ImportoFisso ,[IDPrzBase] = @IDPrzBase ,[Manuale] = @Manuale ,[PrzBaseSelezionato] = @PrzBaseSelezionato ,[AliquotaIva] = @AliquotaIva ,[StatoInvioSuWeb] = @StatoInvioSuWeb ,[TipoOperazione] = @TipoOperazione ,[CodiceArticolo] = @CodiceArticolo  " & strCondWHERE

        Using connection As SqlConnection = New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(sqlCodice, connection)
            cmd.Parameters.AddWithValue("@IDListino", intIDListino)
            cmd.Parameters.AddWithValue("@IDArticolo", intIDArticolo)
            cmd.Parameters.AddWithValue("@Prezzo", valPrezzo)
            cmd.Parameters.AddWithValue("@percRicarico", valpercRicarico)
            cmd.Parameters.AddWithValue("@sconto1", valSconto1)
            cmd.Parameters.AddWithValue("@sconto2", valSconto2)
            cmd.Parameters.AddWithValue("@sconto3", valSconto3)
            cmd.Parameters.AddWithValue("@AggAutomDaPrzBase", bitAggAutomDaPrzBase)
            cmd.Parameters.AddWithValue("@PrezzoIvato", valPrezzoIvato)
            cmd.Parameters.AddWithValue("@IDCodiceIva", intIDCodiceIva)
            cmd.Parameters.AddWithValue("@ImportoFisso", valImportoFisso)
            cmd.Parameters.AddWithValue("@IDPrzBase", intIDPrzBase)
            cmd.Parameters.AddWithValue("@Manuale", bitManuale)
            cmd.Parameters.AddWithValue("@PrzBaseSelezionato", bitPrzBaseSelezionato)
            cmd.Parameters.AddWithValue("@AliquotaIva", valAliquotaIva)
            cmd.Parameters.AddWithValue("@CodiceArticolo", strCodArt)
            cmd.Parameters.AddWithValue("@StatoInvioSuWeb", bitStatoInvioSuWeb)
            cmd.Parameters.AddWithValue("@TipoOperazione", "MOD")
            ' There is no Try here, so a failure propagates to the caller; the Using block still
            ' disposes the connection.
            connection.Open()
            Dim rowsAffected As Integer = cmd.ExecuteNonQuery
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            connection.Close()
        End Using
    End Sub
    Public Sub SQL_DeleteInTabListiniPrezzi(ByVal strCondizWHERE As String)
        Try
            Dim strSQL_Delete As String
            Using cnAzi As New SqlConnection(strConnServer)
            cnAzi.Open()
            ' Cancello i dat presenti
            strSQL_Delete = "DELETE FROM TabListiniPrezzi  " & strCondizWHERE
            Dim cmdAzi As New SqlCommand(strSQL_Delete, cnAzi)
            cmdAzi.ExecuteNonQuery()

            cnAzi.Close()
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Throw
        End Try
    End Sub

    Public Function SQL_Prezzo_InListiniPrezzi(ByVal strCondizWHERE As String) As Decimal

        Dim strSQLSelect As String = "SELECT Prezzo FROM TabListiniPrezzi " & strCondizWHERE

        Using cnAzi As New SqlConnection(strConnServer)
        Dim cmdAzi As New SqlCommand(strSQLSelect, cnAzi)

        Dim dblPrezzo As Decimal

        Try
            cnAzi.Open()
            ' The query runs twice, once for the test and once for the value. With no matching row
            ' ExecuteScalar returns Nothing, and Nothing = 0 is True in VB, so the result is 0.
            ' When several rows match, only the first row's Prezzo is returned. For example, a
            ' stored 12.5 fails the test and is returned by CDec as 12.5.
            If cmdAzi.ExecuteScalar = 0 Then
                dblPrezzo = 0
            Else

                dblPrezzo = CDec(cmdAzi.ExecuteScalar)
            End If
            cnAzi.Close()
        Catch ex As Exception
            Throw
        End Try

        Return dblPrezzo
        End Using

    End Function
    Public Function SQL_percRicarico_InListiniPrezzi(ByVal strCondizWHERE As String) As Decimal

        ' This works like SQL_Prezzo_InListiniPrezzi but reads percRicarico, so dblPrezzo holds
        ' the markup percentage. No match gives 0.
        Dim strSQLSelect As String = "SELECT percRicarico FROM TabListiniPrezzi " & strCondizWHERE

        Using cnAzi As New SqlConnection(strConnServer)
        Dim cmdAzi As New SqlCommand(strSQLSelect, cnAzi)

        Dim dblPrezzo As Decimal

        Try
            cnAzi.Open()
            If cmdAzi.ExecuteScalar = 0 Then
                dblPrezzo = 0
            Else

                dblPrezzo = CDec(cmdAzi.ExecuteScalar)
            End If
            cnAzi.Close()
        Catch ex As Exception
            Throw
        End Try

        Return dblPrezzo
        End Using

    End Function
    ''' <summary>
    ''' Only Prezzo and PrezzoIvato change on the matched rows; TipoOperazione, StatoInvioSuWeb and
    ''' all other columns keep their stored values. An empty strCondWHERE reprices every row in the
    ''' table.
    ''' </summary>
    Public Sub SQL_AggPrezzi_InTabListiniPrezzi(ByVal valPrezzo As Decimal,
                                                ByVal valPrezzoIvato As Decimal,
                                                ByVal strCondWHERE As String)

        Dim sqlCodice As String =
                     "UPDATE TabListiniPrezzi SET [Prezzo] = @Prezzo ,[PrezzoIvato] = @PrezzoIvato  " & strCondWHERE

        Using connection As SqlConnection = New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(sqlCodice, connection)
            cmd.Parameters.AddWithValue("@Prezzo", valPrezzo)
            cmd.Parameters.AddWithValue("@PrezzoIvato", valPrezzoIvato)
            connection.Open()
            Dim rowsAffected As Integer = cmd.ExecuteNonQuery
            ' The affected-row count is only written to the console and is not returned, so a
            ' clause that matches nothing passes silently.
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            connection.Close()
        End Using
    End Sub

End Module
