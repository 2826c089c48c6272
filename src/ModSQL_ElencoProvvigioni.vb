' Reads, counts, deletes, inserts and updates rows of the ElencoProvvigioni table, and computes a
' commission amount from a taxable total and a percentage. Each routine opens its own connection
' inside a Using block, so calls share nothing but DB_connessione.strConnServer. Read, count and
' delete append caller-built SQL text to the statement, while insert and update bind every value
' through typed parameters. Insert, update and delete report failures in a message box and return
' normally. The count logs to the console and rethrows, and the read lets exceptions reach the
' caller.
Imports System.Data.SqlClient
Imports System.Text
Module ModSQL_ElencoProvvigioni

    ''' <summary>
    ''' Returns a DataSet whose one table is named ElencoProvvigioni. strCondizione is appended
    ''' right after the table name with no keyword added, so the caller must supply the leading
    ''' WHERE itself. strOrdinaPer is only the column list, because ORDER BY is prefixed here.
    ''' </summary>
    Public Function SQL_DSElencoProvvigioni(strCondizione As String, strOrdinaPer As String) As DataSet
        '_______________________________________________________________________________________
        '                    COSTRUZIONE DELLA CLAUSOLA WHERE NELLA SQL 
        Dim sb As New StringBuilder
        ' In VB, comparing a String with Nothing treats Nothing as an empty string, so both a null
        ' and an empty condition are skipped and the query reads the whole table.
        If strCondizione <> Nothing Then
            sb.Append(strCondizione)
        End If
        If strOrdinaPer <> Nothing Then
            sb.Append(" ORDER BY " & strOrdinaPer)
        End If

        Dim strSQL As String
        ' Substring(0) returns the built text unchanged, so with no condition and no order the
        ' statement is just the SELECT on the table.
        strSQL = "SELECT *" & _
        " FROM ElencoProvvigioni " & sb.ToString().Substring(0)
        Dim ds As New DataSet
        Using cn As New SqlConnection(DB_connessione.strConnServer)
            Dim da As New SqlDataAdapter(strSQL, cn)
            cn.Open()
            ' Callers find the result in ds.Tables under this name. Errors from Open or Fill are
            ' not caught here, and Using still closes the connection.
            da.Fill(ds, "ElencoProvvigioni")
            cn.Close()
        End Using
        Return ds

    End Function
    ''' <summary>
    ''' strCondizWhere is appended as-is and must carry its own WHERE, so an empty string deletes
    ''' every row. Any error, including a failed connection, is shown and swallowed, and the caller
    ''' cannot tell whether rows were removed.
    ''' </summary>
    Public Sub SQL_EliminaIn_ElencoProvvigioni(ByVal strCondizWhere As String)
        Try
            Using ConnDEL As New SqlConnection(DB_connessione.strConnServer)
                ConnDEL.Open()
                Dim strSQLDELETE As String
                strSQLDELETE = "DELETE FROM ElencoProvvigioni " & strCondizWhere
                Using cmdDelete As New SqlCommand(strSQLDELETE, ConnDEL)
                    cmdDelete.ExecuteNonQuery()
                End Using
                ConnDEL.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore nelle sub : SQL_EliminaProvviggione(" & vbNewLine & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Counts the rows matched by strCondizWhere, which must start with WHERE when it filters. A
    ''' failure is written to the console and then rethrown unchanged.
    ''' </summary>
    Public Function SQL_ContaNumRecord_ElencoProvvigioni(ByVal strCondizWhere As String) As Integer ' v05

        Try
            Dim Tbb As New StringBuilder
            Dim strSQLSomma As String = " SELECT COUNT(*) FROM ElencoProvvigioni " & strCondizWhere
            Using ConnCount As New SqlConnection(DB_connessione.strConnServer)
                Dim cmdCont As New SqlCommand(strSQLSomma, ConnCount)
                ConnCount.Open()
                Dim count As Integer = Convert.ToInt32(cmdCont.ExecuteScalar)
                ConnCount.Close()
                Return count
            End Using

        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Throw
        End Try

    End Function
    ''' <summary>
    ''' Adds one commission row for a document and agent. The agent's percentage is not an argument
    ''' but is looked up from intID_Agente. The two dates are typed Object and pass through
    ''' DbDateValue before binding.
    ''' </summary>
    Public Sub SQL_Ins_Provvigioni(ByVal intIDDoc As Integer, _
    ByVal intID_Agente As Integer, _
    ByVal intID_Cliente As Integer, _
    ByVal strAgente As String, _
    ByVal strRagSocialeCl As String, _
       ByVal intIDTipoDOc As Integer, _
    ByVal strDocumento As String, _
    ByVal DataDoc As Object, _
    ByVal valTotDocIvato As Decimal, _
    ByVal valTotIva As Decimal, _
    ByVal valTotImpDoc As Decimal, _
    ByVal valTotImportoProvvigione As Decimal, _
    ByVal bitLIquidata As Boolean, _
    ByVal DataLiquidazione As Object, ByVal TotProvvigPercArticolo As Decimal)

        Dim strSQLINSERT As String = "INSERT INTO ElencoProvvigioni " & _
        "([IDAgente], " & _
        "[IDAnagrafica], " & _
        "[IDDoc], " & _
        "[Agente], " & _
        "[Cliente], " & _
        "[TipoDoc], " & _
        "[Documento], " & _
        "[DataDoc], " & _
        "[TotDocIvato], " & _
        "[TotIvaDoc], " & _
        "[TotImpDoc], " & _
        "[TotProvvigione], " & _
        "[ProvvLiquidata], " & _
        "[DataLiquidazione], " & _
        "[TotProvvigioneSuArticolo], [PercProvvigioneAgente]) " & _
    "VALUES (@IDAgente, @IDAnagrafica, @IDDoc, @Agente, @Cliente, @TipoDoc, @Documento, @DataDoc, @TotDocIvato, @TotIvaDoc, @TotImpDoc, @TotProvvigione, @ProvvLiquidata, @DataLiquidazione, @TotProvvigioneSuArticolo, @PercProvvigioneAgente)"
        Try

            Using ConnINS As New SqlConnection(DB_connessione.strConnServer)
                Using cmdInsert As New SqlCommand(strSQLINSERT, ConnINS)
                    ' The lookup runs before this connection opens. If CDec cannot convert its
                    ' result, the exception lands in the Catch below and no row is inserted.
                    Dim percProvvAgente As Decimal = CDec(SQL_RicavapercProvvAgente(intID_Agente))

                    cmdInsert.Parameters.Add("@IDAgente", SqlDbType.Int).Value = intID_Agente
                    cmdInsert.Parameters.Add("@IDAnagrafica", SqlDbType.Int).Value = intID_Cliente
                    cmdInsert.Parameters.Add("@IDDoc", SqlDbType.Int).Value = intIDDoc
                    cmdInsert.Parameters.Add("@Agente", SqlDbType.NVarChar).Value = SafeText(strAgente)
                    cmdInsert.Parameters.Add("@Cliente", SqlDbType.NVarChar).Value = SafeText(strRagSocialeCl)
                    cmdInsert.Parameters.Add("@TipoDoc", SqlDbType.Int).Value = intIDTipoDOc
                    cmdInsert.Parameters.Add("@Documento", SqlDbType.NVarChar).Value = SafeText(strDocumento)
                    cmdInsert.Parameters.Add("@DataDoc", SqlDbType.DateTime).Value = DbDateValue(DataDoc)
                    cmdInsert.Parameters.Add("@DataLiquidazione", SqlDbType.DateTime).Value = DbDateValue(DataLiquidazione)
                    cmdInsert.Parameters.Add("@TotDocIvato", SqlDbType.Decimal).Value = valTotDocIvato
                    cmdInsert.Parameters.Add("@TotIvaDoc", SqlDbType.Decimal).Value = valTotIva
                    cmdInsert.Parameters.Add("@TotImpDoc", SqlDbType.Decimal).Value = valTotImpDoc
                    cmdInsert.Parameters.Add("@TotProvvigione", SqlDbType.Decimal).Value = valTotImportoProvvigione
                    cmdInsert.Parameters.Add("@ProvvLiquidata", SqlDbType.Bit).Value = bitLIquidata
                    cmdInsert.Parameters.Add("@TotProvvigioneSuArticolo", SqlDbType.Decimal).Value = TotProvvigPercArticolo
                    cmdInsert.Parameters.Add("@PercProvvigioneAgente", SqlDbType.Decimal).Value = percProvvAgente
                    ' The connection opens only after every parameter is set, and the enclosing
                    ' Using blocks close it even if ExecuteNonQuery throws.
                    ConnINS.Open()
                    cmdInsert.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            ' The error is shown but not rethrown, so later code must not assume the row exists.
            MessageBox.Show("Errore in SQL_Ins_Provvigioni:" & vbNewLine & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Overwrites the commission row identified by document and agent. PercProvvigioneAgente is not
    ''' in the SET list, so the percentage stored at insert time is kept. If no row matches, zero
    ''' rows are affected and no error is raised.
    ''' </summary>
    Public Sub SQL_Agg_Provvigioni(ByVal intIDDoc As Integer, _
        ByVal intID_Agente As Integer, _
        ByVal intID_Cliente As Integer, _
        ByVal strAgente As String, _
        ByVal strRagSocialeCl As String, _
           ByVal intIDTipoDOc As Integer, _
        ByVal strDocumento As String, _
        ByVal DataDoc As Object, _
        ByVal valTotDocIvato As Decimal, _
        ByVal valTotIva As Decimal, _
        ByVal valTotImpDoc As Decimal, _
        ByVal valTotImportoProvvigione As Decimal, _
        ByVal bitLIquidata As Boolean, _
        ByVal DataLiquidazione As Object, _
        ByVal TotProvvigPercArticolo As Decimal)

        Dim strSQLUPDATE As String = "UPDATE " & _
        "ElencoProvvigioni " & _
        "SET [IDAgente] = @IDAgente, " & _
            "[IDAnagrafica] = @IDAnagrafica, " & _
            "[Agente] = @Agente, " & _
            "[Cliente] = @Cliente, " & _
            "[TipoDoc] = @TipoDoc, " & _
            "[Documento] = @Documento, " & _
            "[DataDoc] = @DataDoc, " & _
            "[TotDocIvato] = @TotDocIvato, " & _
            "[TotIvaDoc] = @TotIvaDoc, " & _
            "[TotImpDoc] = @TotImpDoc, " & _
            "[TotProvvigione] = @TotProvvigione, " & _
            "[ProvvLiquidata] = @ProvvLiquidata, " & _
            "[DataLiquidazione] = @DataLiquidazione, " & _
            "[TotProvvigioneSuArticolo] = @TotProvvigioneSuArticolo " & _
        "WHERE IDDoc = @IDDoc " & _
            "AND IDAgente = @IDAgenteWhere"
        Try


            Using ConnUPDATE As New SqlConnection(DB_connessione.strConnServer)
                Using cmdUPDATE As New SqlCommand(strSQLUPDATE, ConnUPDATE)
                    cmdUPDATE.Parameters.Add("@IDAgente", SqlDbType.Int).Value = intID_Agente
                    ' The agent ID is bound twice, once to set the column and once to select the
                    ' row, both with the same value. This routine therefore cannot move a row to
                    ' another agent.
                    cmdUPDATE.Parameters.Add("@IDAgenteWhere", SqlDbType.Int).Value = intID_Agente
                    cmdUPDATE.Parameters.Add("@IDAnagrafica", SqlDbType.Int).Value = intID_Cliente
                    cmdUPDATE.Parameters.Add("@IDDoc", SqlDbType.Int).Value = intIDDoc
                    cmdUPDATE.Parameters.Add("@Agente", SqlDbType.NVarChar).Value = SafeText(strAgente)
                    cmdUPDATE.Parameters.Add("@Cliente", SqlDbType.NVarChar).Value = SafeText(strRagSocialeCl)
                    cmdUPDATE.Parameters.Add("@TipoDoc", SqlDbType.Int).Value = intIDTipoDOc
                    cmdUPDATE.Parameters.Add("@Documento", SqlDbType.NVarChar).Value = SafeText(strDocumento)
                    cmdUPDATE.Parameters.Add("@DataDoc", SqlDbType.DateTime).Value = DbDateValue(DataDoc)
                    cmdUPDATE.Parameters.Add("@DataLiquidazione", SqlDbType.DateTime).Value = DbDateValue(DataLiquidazione)
                    cmdUPDATE.Parameters.Add("@TotDocIvato", SqlDbType.Decimal).Value = valTotDocIvato
                    cmdUPDATE.Parameters.Add("@TotIvaDoc", SqlDbType.Decimal).Value = valTotIva
                    cmdUPDATE.Parameters.Add("@TotImpDoc", SqlDbType.Decimal).Value = valTotImpDoc
                    cmdUPDATE.Parameters.Add("@TotProvvigione", SqlDbType.Decimal).Value = valTotImportoProvvigione
                    cmdUPDATE.Parameters.Add("@ProvvLiquidata", SqlDbType.Bit).Value = bitLIquidata
                    cmdUPDATE.Parameters.Add("@TotProvvigioneSuArticolo", SqlDbType.Decimal).Value = TotProvvigPercArticolo
                    ConnUPDATE.Open()
                    cmdUPDATE.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore in SQL_Agg_Provvigioni:" & vbNewLine & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Computes TotImponibile times percProvvigione divided by 100, rounded to two decimals; for
    ''' example, 1234.50 at 10 gives 123.45. Math.Round without a mode rounds halves to even, so
    ''' 2.50 at 5 gives 0.125 and returns 0.12.
    ''' </summary>
    Public Function CalcTotProvvigione(ByVal TotImponibile As Decimal, ByVal percProvvigione As Single) As Decimal
        ' The Single percentage is converted with CDec first, so the multiplication and division
        ' run in Decimal.
        Dim TotImportoProvvigione As Decimal = TotImponibile * CDec(percProvvigione) / 100
        Return Math.Round(TotImportoProvvigione, 2)
    End Function


End Module
