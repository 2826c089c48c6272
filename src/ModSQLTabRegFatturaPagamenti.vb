' Reads, deletes and inserts rows of TabRegFatturaPagamenti_Dettaglio, and each call opens its own
' connection from strConnServer. Reading and deleting both key on IDDocumento, and the read
' returns the whole table when no document is given. An insert writes one row per call through
' named parameters and always stamps TipoOperazione as "INS". Delete failures reach the caller
' after being printed, while insert failures are only shown in a message box.
Imports System.Data.SqlClient
Imports System.Text
Module ModSQLTabRegFatturaPagamenti
    ''' <summary>
    ''' Returns a DataSet whose single filled table is named TabRegFatturaPagamenti_Dettaglio. If an
    ''' ID is given, the text must parse as an integer, because Convert.ToInt32 throws on input like
    ''' "abc". For example, "42" adds WHERE IDDocumento = '42'.
    ''' </summary>
    Public Function SQL_DSTabRegFatturaPagamenti_Dettaglio(ByVal strIDDocumento As String) As DataSet
        Dim strSql As String
        Dim strStr As New StringBuilder
        Dim intIDDoc As Integer
        ' In VB an empty string compares equal to Nothing, so both Nothing and "" skip the filter
        ' and every row is returned.
        If strIDDocumento <> Nothing Then
            intIDDoc = Convert.ToInt32(strIDDocumento)
            strStr.Append("WHERE IDDocumento = '" & intIDDoc & "'")
        End If
        ' Substring(0) yields the whole builder text, which is empty when no filter was appended.
        strSql = "SELECT * FROM TabRegFatturaPagamenti_Dettaglio " & strStr.ToString.Substring(0)
        Using cnSQL As New SqlConnection(strConnServer)
        Dim dbAdp As New SqlDataAdapter(strSql, cnSQL)
        Dim dsCopy As New DataSet
        cnSQL.Open()
        dbAdp.Fill(dsCopy, "TabRegFatturaPagamenti_Dettaglio")
        cnSQL.Close()
        ' Returning inside the Using block still disposes the connection, after Fill has already
        ' copied the rows into the DataSet.
        Return dsCopy
        End Using
    End Function
    ''' <summary>
    ''' Removes every detail row of one document, with the integer ID written into the statement as
    ''' a quoted literal.
    ''' </summary>
    Public Sub SQL_DeleteInTabRegFatturaPagamenti_Dettaglio(ByVal intIDDoc As Integer)
        Try
            Using cnSQL As New SqlConnection(strConnServer)
            cnSQL.Open()
            Dim strSql As String
            strSql = "DELETE FROM TabRegFatturaPagamenti_Dettaglio  WHERE IDDocumento = '" & intIDDoc & "'"
            Dim sqlCmm As New SqlCommand(strSql, cnSQL)
            sqlCmm.ExecuteNonQuery()
            cnSQL.Close()
            End Using
        Catch ex As Exception
            ' The message goes to the console and the exception is rethrown unchanged, so callers
            ' still see the original error.
            Console.WriteLine(ex.Message)
            Throw
        End Try
    End Sub
    '********************************************************************************************************
    '*****************************   INSERISCI IN TAB TabRegFatturaPagamenti_Dettaglio   *************************
    '********************************************************************************************************
    Public Sub SQl_InsertInTabRegFatturaPagamenti_Dettaglio(ByVal intIDDocumento As Integer, ByVal valImporto As Decimal, ByVal intIDCodiceIva As Integer, ByVal valAliquotaIva As Decimal, _
                                        ByVal strDescrizione As String, ByVal valTotaleImponibile As Decimal, ByVal valTotaleImposta As Decimal, ByVal intIDTipoCOnto As Integer, ByVal bitCalcRitAcconto As Boolean, _
                                        ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal intIDCentroDicosto As Integer, ByVal bitStatoInvioSuWeb As Boolean)
        ' The column list and the VALUES placeholders must stay aligned by name. The AddWithValue
        ' calls below can come in any order, because SqlClient binds parameters by name.
        Dim strConsulta As String
        strConsulta = " INSERT INTO TabRegFatturaPagamenti_Dettaglio ([IDDocumento],[Importo],[IDCodiceIva],[AliquotaIva]," & _
                                                                      "[Descrizione],[TotaleImponibile], [TotaleImposta]," & _
                                                                      "[IDTipoCOnto],[CalcRitAcconto],[IDDocIncluso]," & _
                                                                      "[IDTipoDocIncluso], [IDCentroDicosto],[StatoInvioSuWeb], [TipoOperazione])" & _
                                                                     " VALUES (@IDDocumento, @Importo, @IDCodiceIva, @AliquotaIva, @Descrizione, @TotaleImponibile, " & _
                                                                      " @TotaleImposta, @IDTipoCOnto, @CalcRitAcconto, @IDDocIncluso, @IDTipoDocIncluso, @IDCentroDicosto," & _
                                                                      "@StatoInvioSuWeb, @TipoOperazione)"

        Using con As New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(strConsulta, con)
            cmd.Parameters.AddWithValue("@StatoInvioSuWeb", bitStatoInvioSuWeb)
            ' TipoOperazione is not a parameter of this Sub, so every row written here gets the
            ' fixed value "INS".
            cmd.Parameters.AddWithValue("@TipoOperazione", "INS")
            cmd.Parameters.AddWithValue("@IDDocumento", intIDDocumento)
            cmd.Parameters.AddWithValue("@Importo", valImporto)
            cmd.Parameters.AddWithValue("@IDCodiceIva", intIDCodiceIva)
            cmd.Parameters.AddWithValue("@AliquotaIva", valAliquotaIva)
            cmd.Parameters.AddWithValue("@Descrizione", strDescrizione)
            cmd.Parameters.AddWithValue("@TotaleImponibile", valTotaleImponibile)
            cmd.Parameters.AddWithValue("@TotaleImposta", valTotaleImposta)
            cmd.Parameters.AddWithValue("@IDTipoCOnto", intIDTipoCOnto)
            cmd.Parameters.AddWithValue("@CalcRitAcconto", bitCalcRitAcconto)
            cmd.Parameters.AddWithValue("@IDDocIncluso", intIDDocIncluso)
            cmd.Parameters.AddWithValue("@IDTipoDocIncluso", intIDTipoDocIncluso)
            cmd.Parameters.AddWithValue("@IDCentroDicosto", intIDCentroDicosto)
            Try
                con.Open()
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                con.Close()

            Catch ex As Exception
                ' Open or execute failures are shown to the user and not rethrown, so the caller
                ' carries on as if the row were written. The affected-row count goes only to the
                ' console.
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

End Module
