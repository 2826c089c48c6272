Imports System.Data.SqlClient

''' <summary>
''' Keeps the payment figures in TabDocumenti (paid total, residue, paid flag, settlement date) in
''' step with the instalments in TabPagamenti, and gives per-customer totals.
''' </summary>
Module Modulo_AggiornaSaldoTotali

    ''' <summary>
    ''' Sums ImportoSaldato of settled instalments for one IDDocumento, grouping by TipoDocumento,
    ''' IDDocumento and Saldato. ExecuteScalar takes only the first column of the first row, so if
    ''' several TipoDocumento values share the IDDocumento, only one group's sum is returned.
    ''' </summary>
    Public Function SQL_SommaImportoSaldato(ByVal intIDDOc As Integer) As Decimal
        Dim decImportoSaldato As Decimal = 0
        Dim strSQLstring As String = "SELECT SUM(ImportoSaldato) AS ImportoSaldato, Saldato FROM  TabPagamenti GROUP BY TipoDocumento, IDDocumento, Saldato HAVING (Saldato = 'True') AND (IDDocumento = '" & intIDDOc & "')"
        Using scn As New SqlConnection(strConnServer)
            Dim sqlcmd As New SqlCommand(strSQLstring, scn)
            Try
                scn.Open()
                ' No matching rows gives Nothing and therefore 0. An exception is written to the
                ' console and then passed on to the caller.
                If sqlcmd.ExecuteScalar = Nothing Then
                    decImportoSaldato = 0
                Else
                    decImportoSaldato = Convert.ToDecimal(sqlcmd.ExecuteScalar())
                End If

                scn.Close()
                Return decImportoSaldato
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                Throw
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Customer balance = unpaid incoming instalments (excluding type 7), minus unpaid outgoing
    ''' ones (excluding types 7 and 12), minus settled outgoing ones of type 12. Example: 500 − 200
    ''' − 50 = 250. FormatNumber rounds this to 2 decimals as text, which is converted back to
    ''' Decimal on return.
    ''' </summary>
    Public Function SQL_SommaTotDocResiduoPerIDAnagrafica(ByVal intIDAnagrafica As Integer) As Decimal
        Dim decTotDocEmessoResiduo As Decimal
        Dim decTotDocRicevutoResiduo As Decimal = 0
        Dim decTotDocR04Residuo As Decimal = 0
        Dim strSQLstring As String
        strSQLstring = "SELECT SUM(ImportoRata) AS ImportoResiduo FROM  TabPagamenti  WHERE (IDAnagrafica = '" & intIDAnagrafica & "') AND (Uscita = 1) AND (Saldato = 1) AND (TipoDocumento = 12)  "
        decTotDocR04Residuo = cl._sqlScalar_dec(strSQLstring)

        strSQLstring = "SELECT SUM(ImportoRata) AS ImportoResiduo FROM  TabPagamenti  WHERE (IDAnagrafica = '" & intIDAnagrafica & "') AND (Entrata = 1) AND (Saldato = 0) AND (TipoDocumento <> 7)  "
        decTotDocEmessoResiduo = cl._sqlScalar_dec(strSQLstring)

        strSQLstring = "SELECT SUM(ImportoRata) AS ImportoResiduo FROM  TabPagamenti  WHERE (IDAnagrafica = '" & intIDAnagrafica & "') AND (Uscita = 1) AND (Saldato = 0) AND (TipoDocumento <> 7) AND (TipoDocumento <> 12) "
        decTotDocRicevutoResiduo = cl._sqlScalar_dec(strSQLstring)

        SQL_SommaTotDocResiduoPerIDAnagrafica = FormatNumber(decTotDocEmessoResiduo - decTotDocRicevutoResiduo - decTotDocR04Residuo, 2)
    End Function

    Public Function SQL_SommaTotDocSaldatoPerIDAnagrafica(ByVal intIDAnagrafica As Integer) As Decimal
        Dim decTotDocSaldato As Decimal = 0
        ' Counts ImportoSaldato on every instalment of the customer except type 7, whatever its
        ' Saldato flag.
        Dim strSQLstring As String = "SELECT SUM(ImportoSaldato) AS ImportoSaldato FROM  TabPagamenti WHERE (IDAnagrafica = '" & intIDAnagrafica & "') AND (TipoDocumento <> 7) "
        Using scn As New SqlConnection(strConnServer)
            Dim sqlcmd As New SqlCommand(strSQLstring, scn)
            Try
                scn.Open()
                If sqlcmd.ExecuteScalar = Nothing Then
                    decTotDocSaldato = 0
                Else
                    decTotDocSaldato = Convert.ToDecimal(sqlcmd.ExecuteScalar())
                End If

                scn.Close()
                Return decTotDocSaldato
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                Throw
            End Try
        End Using


    End Function
    ''' <summary>
    ''' Writes the paid total, the residue and the paid flag for one document, using the sum from
    ''' SQL_SommaImportoSaldato. The document counts as paid when the residue is zero or below, so
    ''' overpayment stores a negative residue. Example: document 1000 with 600 paid gives residue
    ''' 400, not paid.
    ''' </summary>
    Public Sub SQL_AggiornaTotaleSaldatoNeiDoc(ByVal intIDTipoDoc As Integer, ByVal intIDDoc As Integer, ByVal ImportoDoc As Decimal)
        Dim blnPagato As Boolean
        Dim decTotSaldoAttivoDOc As Decimal = SQL_SommaImportoSaldato(intIDDoc)
        Dim decSaldoResiduoDoc As Decimal = ImportoDoc - decTotSaldoAttivoDOc

        If decSaldoResiduoDoc <= 0 Then
            blnPagato = True
        Else
            blnPagato = False
        End If
        Dim strSQLstring As String
        strSQLstring = ("UPDATE TabDocumenti SET " _
                        & "[TotaleSaldato] = @TotaleSaldato " _
                        & ",[TotaleSaldoResiduo] = @TotaleSaldoResiduo " _
                        & ",[Pagato] = @Pagato " _
                         & " WHERE IDDocumento = '" & intIDDoc & "'")
        Using scn As New SqlConnection(strConnServer)
            Dim sqlcmd As New SqlCommand(strSQLstring, scn)
            sqlcmd.Parameters.AddWithValue("@TotaleSaldato", decTotSaldoAttivoDOc)
            sqlcmd.Parameters.AddWithValue("@TotaleSaldoResiduo", decSaldoResiduoDoc)
            sqlcmd.Parameters.AddWithValue("@Pagato", blnPagato)

            Try
                scn.Open()
                Dim rowsAffected As Integer = sqlcmd.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
            Catch ex As Exception
                ' A failure is shown to the user and then passed on to the caller.
                MessageBox.Show(ex.Message)
                Throw
            End Try

        End Using
    End Sub

    ''' <summary>
    ''' Recomputes the paid state the same way as SQL_AggiornaTotaleSaldatoNeiDoc, but writes only
    ''' DataSaldoDoc. It stores the given date when the document is fully paid and NULL otherwise,
    ''' so a document that becomes unpaid again loses its settlement date.
    ''' </summary>
    Public Sub SQL_AggiornaDataSaldoTotNeiDoc(ByVal intIDDoc As Integer, ByVal ImportoDoc As Decimal, ByVal _DataSaldoDoc As Nullable(Of Date))
        Dim blnPagato As Boolean
        Dim decTotSaldoAttivoDOc As Decimal = SQL_SommaImportoSaldato(intIDDoc)
        Dim decSaldoResiduoDoc As Decimal = ImportoDoc - decTotSaldoAttivoDOc

        If decSaldoResiduoDoc <= 0 Then
            blnPagato = True
        Else
            blnPagato = False
        End If

        Dim strSQLstring As String
        strSQLstring = ("UPDATE TabDocumenti SET " _
                        & "[DataSaldoDoc] = @DataSaldoDoc " _
                         & " WHERE IDDocumento = " & intIDDoc & "" & "")
        Using scn As New SqlConnection(strConnServer)
            Dim sqlcmd As New SqlCommand(strSQLstring, scn)
            If blnPagato = True Then
                sqlcmd.Parameters.AddWithValue("@DataSaldoDoc", DbDateValue(_DataSaldoDoc))
            Else
                sqlcmd.Parameters.AddWithValue("@DataSaldoDoc", DBNull.Value)
            End If
            Try
                scn.Open()
                Dim rowsAffected As Integer = sqlcmd.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                scn.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End Using
    End Sub

    ''' <summary>
    ''' Each row overwrites the result, so the answer reflects only the last row's DataSaldoDoc.
    ''' With no rows the function returns the Boolean default, False.
    ''' </summary>
    Public Function VerificaEsistenzadataSaldointabDoc(ByVal intidDoc As Integer) As Boolean
        Dim DsDoc As DataSet = MosSQL_tabelle.SQL_DSTabDocumenti(intidDoc)

        For a = 0 To DsDoc.Tables(0).Rows.Count - 1
            If DsDoc.Tables(0).Rows(a).Item("DataSaldoDoc") Is DBNull.Value Then
                VerificaEsistenzadataSaldointabDoc = False
            Else
                VerificaEsistenzadataSaldointabDoc = True
            End If
        Next


    End Function

End Module
