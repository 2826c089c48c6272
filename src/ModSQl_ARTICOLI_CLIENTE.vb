' Lists, counts, deletes, inserts and updates per-customer article rows in ARTICOLI_CLIENTE,
' toggles their Abilita flag, and reports the highest ID for the company in intIDAziendaCorrente.
' Each routine opens its own connection, so calls share only the connection settings and that
' company ID. The list joins ARTICOLI for the unit of measure and TabMagazzini for the warehouse
' name, and it takes caller-built AND conditions as raw text. The list shows a message box on
' error, while count, delete and last-ID only write to the console. Insert, update and the Abilita
' switch let exceptions reach the caller.
Imports System.Data.SqlClient
Imports System.Text

Module ModSQl_ARTICOLI_CLIENTE

    ''' <summary>
    ''' The statement ends in WHERE 1=1, so strCondizAND must begin with AND, for example " AND
    ''' AC.IDAnagrafica = 5", and an empty value returns every joined row. The inner joins drop rows
    ''' whose article or warehouse has no match. On error the function returns Nothing, so callers
    ''' must check for it.
    ''' </summary>
    Public Function SQL_DT_ARTICOLI_CLIENTE(strCondizAND As String, strOrdinaPer As String) As DataTable
        Dim sb As New StringBuilder

        ' Aggiungi le condizioni WHERE standard
        If Not String.IsNullOrEmpty(strCondizAND) Then
            sb.Append(strCondizAND)
        End If

        Dim strOrdinamento As String = ""

        ' Aggiungi l'ordine di ordinamento
        If Not String.IsNullOrEmpty(strOrdinaPer) Then strOrdinamento = " ORDER BY " & strOrdinaPer

        Dim strSQL As String = "SELECT AC.CodArticoloASS, AC.Sconto1ASS, AC.Sconto2ASS, AC.Sconto3ASS, AC.PrezzoScontatoASS, AC.ID, AC.IDArticolo, AC.Descrizione, AC.IDcategorie, AC.IDAnagrafica, AC.IDCodiceIVA, AC.Prezzo, AC.Abilita, AC.IDMagazzino, A.UM, M.Magazzino " &
                               "FROM ARTICOLI_CLIENTE AC " &
                               "INNER JOIN ARTICOLI A ON AC.IDArticolo = A.IDArticolo " &
                               "INNER JOIN TabMagazzini M ON AC.IDMagazzino = M.IDMagazzino " &
                               "WHERE 1=1 " & sb.ToString() & strOrdinamento

        Try
            Dim dt As New DataTable()
            Using conn As New SqlConnection(DB_connessione.GetConnectionString())
                Using adapter As New SqlDataAdapter(strSQL, conn)
                    ' Fill opens and closes a connection that is passed to it closed, so no
                    ' explicit Open is needed.
                    adapter.Fill(dt)
                End Using
            End Using
            Return dt
        Catch ex As Exception
            MessageBox.Show("Errore in SQL_DT_ARTICOLI_CLIENTE" & vbNewLine & ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' strCondizWhere must include its own WHERE. If the query throws, the function ends without a
    ''' Return and yields 0, the same as an empty result.
    ''' </summary>
    Public Function SQL_ContaNumRecord_DSARTICOLI_CLIENTE(ByVal strCondizWhere As String) As Integer ' v05

        Try
            Dim Tbb As New StringBuilder
            Dim strSQLSomma As String = " SELECT COUNT(*) FROM ARTICOLI_CLIENTE " & strCondizWhere
            Using ConnCount As New SqlConnection(DB_connessione.strConnServer)
                Dim cmdCont As New SqlCommand(strSQLSomma, ConnCount)
                ConnCount.Open()
                Dim count As Integer = Convert.ToInt32(cmdCont.ExecuteScalar)
                ConnCount.Close()
                Return count
            End Using

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Returns the largest ID among the current company's rows; for IDs 3 and 7 it returns 7. MAX
    ''' over no rows gives NULL, which maps to 0. After a logged failure the function falls through
    ''' and also returns 0.
    ''' </summary>
    Public Function SQL_UltimoARTICOLI_CLIENTE() As Integer
        Dim UltimoID As Integer = 0
        Dim strSQLCount As String = "SELECT MAX(ID) AS UltimoID FROM ARTICOLI_CLIENTE WHERE IDAzienda = @IDAzienda"
        Using Conn As New SqlConnection(DB_connessione.strConnServer)
            Dim cmdCount As New SqlCommand(strSQLCount, Conn)
            cmdCount.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            Try

                Conn.Open()
                Dim objUltimo As Object = cmdCount.ExecuteScalar
                If objUltimo Is Nothing OrElse IsDBNull(objUltimo) Then
                    UltimoID = 0
                Else
                    UltimoID = Convert.ToInt32(objUltimo)
                End If

                Return UltimoID

            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Deletes the rows whose ID equals intID. A missing ID deletes nothing and raises no error,
    ''' and any failure is only logged.
    ''' </summary>
    Public Sub SQL_DeleteInARTICOLI_CLIENTE(ByVal intID As Integer)
        Try
            Using ConnDEL As New SqlConnection(DB_connessione.strConnServer)
            ConnDEL.Open()
            Dim strSQLDELETE As String
            strSQLDELETE = "DELETE FROM ARTICOLI_CLIENTE " & " WHERE ID= @ID"
            Dim cmdDelete = New SqlCommand(strSQLDELETE, ConnDEL)
            cmdDelete.Parameters.AddWithValue("@ID", intID)
            cmdDelete.ExecuteNonQuery()
            ConnDEL.Close()
            End Using

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub
    Public Sub SQL_INSERTInARTICOLI_CLIENTE( _
    ByVal intIDAnagrafica As Integer, _
    ByVal intIDArticolo As Integer, _
    ByVal strDescrizione As String, _
    ByVal intIDCodiceIVA As Integer, _
    ByVal valPrezzo As Decimal, _
    ByVal bitAbilita As Boolean, _
    ByVal intIDMagazzino As Integer, _
    ByVal strCodArticoloASS As String, _
    ByVal valSconto1ASS As Decimal, _
    ByVal valSconto2ASS As Decimal, _
    ByVal valSconto3ASS As Decimal, _
    ByVal valPrezzoScontatoASS As Decimal)

        ' IDAzienda comes from intIDAziendaCorrente rather than an argument, so each row is
        ' stamped with the company that is current at call time. SQL_UltimoARTICOLI_CLIENTE
        ' filters on that same value.
        Dim strSQLINSERT As String = "INSERT INTO ARTICOLI_CLIENTE " &
    "([IDAnagrafica], [IDArticolo], [Descrizione], [IDCodiceIVA], [Prezzo], [Abilita], [IDMagazzino], [IDAzienda], " &
    "[CodArticoloASS], [Sconto1ASS], [Sconto2ASS], [Sconto3ASS], [PrezzoScontatoASS]) " &
    "VALUES (@IDAnagrafica, @IDArticolo, @Descrizione, @IDCodiceIVA, @Prezzo, @Abilita ,@IDMagazzino, @IDAzienda, " &
    "@CodArticoloASS, @Sconto1ASS, @Sconto2ASS, @Sconto3ASS, @PrezzoScontatoASS) "

        Using connINS As New SqlConnection(DB_connessione.strConnServer)


            Dim cmdInsert = New SqlCommand(strSQLINSERT, connINS)

            ' AddWithValue infers each SQL type from the .NET value. The string arguments must not
            ' be Nothing, or the parameter has no value and the command fails.
            cmdInsert.Parameters.AddWithValue("@IDAnagrafica", intIDAnagrafica)
            cmdInsert.Parameters.AddWithValue("@IDArticolo", intIDArticolo)
            cmdInsert.Parameters.AddWithValue("@Descrizione", strDescrizione)
            cmdInsert.Parameters.AddWithValue("@IDCodiceIVA", intIDCodiceIVA)
            cmdInsert.Parameters.AddWithValue("@Prezzo", valPrezzo)
            cmdInsert.Parameters.AddWithValue("@Abilita", bitAbilita)
            cmdInsert.Parameters.AddWithValue("@IDMagazzino", intIDMagazzino)
            cmdInsert.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            cmdInsert.Parameters.AddWithValue("@CodArticoloASS", strCodArticoloASS)
            cmdInsert.Parameters.AddWithValue("@Sconto1ASS", valSconto1ASS)
            cmdInsert.Parameters.AddWithValue("@Sconto2ASS", valSconto2ASS)
            cmdInsert.Parameters.AddWithValue("@Sconto3ASS", valSconto3ASS)
            cmdInsert.Parameters.AddWithValue("@PrezzoScontatoASS", valPrezzoScontatoASS)

            connINS.Open()
            Dim RowsAffected As Integer = cmdInsert.ExecuteNonQuery
            Console.WriteLine("RowsAffected: {0}", RowsAffected)
            connINS.Close()
        End Using

    End Sub
    Public Sub SQL_UPDATEInARTICOLI_CLIENTE( _
    ByVal intIDAnagrafica As Integer, _
    ByVal intIDArticolo As Integer, _
    ByVal strDescrizione As String, _
    ByVal intIDCodiceIVA As Integer, _
    ByVal valPrezzo As Decimal, _
    ByVal bitAbilita As Boolean, _
    ByVal intIDMagazzino As Integer, _
    ByVal strCodArticoloASS As String, _
    ByVal valSconto1ASS As Decimal, _
    ByVal valSconto2ASS As Decimal, _
    ByVal valSconto3ASS As Decimal, _
    ByVal valPrezzoScontatoASS As Decimal)

        ' Rows are found by IDArticolo and IDAnagrafica, the same values the SET writes, so those
        ' two columns never change. Every row for that article and customer pair is rewritten, and
        ' IDAzienda is reset to the current company.
        Dim strSQLUPDATE As String = "UPDATE ARTICOLI_CLIENTE " & _
    "SET [IDAnagrafica] = @IDAnagrafica ,[IDArticolo] = @IDArticolo ,[Descrizione] = @Descrizione ,[IDCodiceIVA] = @IDCodiceIVA ,[Prezzo] = @Prezzo ,[Abilita] = @Abilita ,[IDMagazzino] = @IDMagazzino ,[IDAzienda] = @IDAzienda ,[CodArticoloASS] = @CodArticoloASS ,[Sconto1ASS] = @Sconto1ASS ,[Sconto2ASS] = @Sconto2ASS ,[Sconto3ASS] = @Sconto3ASS ,[PrezzoScontatoASS] = @PrezzoScontatoASS  WHERE IDArticolo = @IDArticolo AND IDAnagrafica = @IDAnagrafica"

        Using ConnUPDATE As New SqlConnection(DB_connessione.strConnServer)
            Dim cmdUPDATE = New SqlCommand(strSQLUPDATE, ConnUPDATE)

            cmdUPDATE.Parameters.AddWithValue("@IDAnagrafica", intIDAnagrafica)
            cmdUPDATE.Parameters.AddWithValue("@IDArticolo", intIDArticolo)
            cmdUPDATE.Parameters.AddWithValue("@Descrizione", strDescrizione)
            cmdUPDATE.Parameters.AddWithValue("@IDCodiceIVA", intIDCodiceIVA)
            cmdUPDATE.Parameters.AddWithValue("@Prezzo", valPrezzo)
            cmdUPDATE.Parameters.AddWithValue("@Abilita", bitAbilita)
            cmdUPDATE.Parameters.AddWithValue("@IDMagazzino", intIDMagazzino)
            cmdUPDATE.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            cmdUPDATE.Parameters.AddWithValue("@CodArticoloASS", strCodArticoloASS)
            cmdUPDATE.Parameters.AddWithValue("@Sconto1ASS", valSconto1ASS)
            cmdUPDATE.Parameters.AddWithValue("@Sconto2ASS", valSconto2ASS)
            cmdUPDATE.Parameters.AddWithValue("@Sconto3ASS", valSconto3ASS)
            cmdUPDATE.Parameters.AddWithValue("@PrezzoScontatoASS", valPrezzoScontatoASS)

            ConnUPDATE.Open()
            ' RowsAffected is 0 when no row matches the pair. It is only logged, so the caller
            ' cannot tell a miss from a success.
            Dim RowsAffected As Integer = cmdUPDATE.ExecuteNonQuery
            Console.WriteLine("RowsAffected: {0}", RowsAffected)
            ConnUPDATE.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Sets Abilita on the row with the given ID. The UPDATE runs through ExecuteReader, and the
    ''' empty reader is disposed at once.
    ''' </summary>
    Public Function SQL_IMpostaAbilitato_ARTICOLI_CLIENTE(ByVal intID As Integer, bitAbilita As Boolean)
        Using dbconnON As New SqlConnection(DB_connessione.strConnServer)
        dbconnON.Open()
        Dim stmton As String = "UPDATE [ARTICOLI_CLIENTE]  SET " & _
            "[Abilita] = @Abilita " & _
            " WHERE ID = @ID"
        Dim cmdOnPrinc = New SqlCommand(stmton, dbconnON)
        cmdOnPrinc.Parameters.AddWithValue("@Abilita", bitAbilita)
        cmdOnPrinc.Parameters.AddWithValue("@ID", intID)
        Using ReaderON = cmdOnPrinc.ExecuteReader()
        End Using
        dbconnON.Close()
        End Using
    End Function

End Module
