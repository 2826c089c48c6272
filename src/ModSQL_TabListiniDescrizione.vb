Imports System.Data.SqlClient
Imports System.Text
Module ModSQL_TabListiniDescrizione

    Public Sub SQL_impostaAbilitatoLIstiniDescrizione(ByVal bitAbilitato As Boolean, ByVal strCondizAND As String)

        Dim db As SqlConnection = New SqlConnection(DB_connessione.strConnServer) ' new connection
        db.Open() ' open connection DB
        Dim strSQL As String
        ' The Boolean is joined into the text as True or False, and SQL Server converts that
        ' string to the bit column; strCondizAND follows the company filter directly, so it must
        ' start with AND (for example "AND IDListino = '3'"), and an empty string changes every
        ' list of the current company.
        strSQL = "UPDATE TabListiniDescrizione SET abilitato = '" & bitAbilitato & "'WHERE IDAzienda = '" & intIDAziendaCorrente & "'" & strCondizAND
        Dim cmd As SqlCommand = New SqlCommand(strSQL, db)
        Dim reader As SqlDataReader

        ' The UPDATE takes effect when the command executes; nothing is read from the returned
        ' reader.
        Try
            reader = cmd.ExecuteReader()
            reader.Close()
        Finally
            db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the Listino number stored on the customer's ANAGRAFICA row for the current company,
    ''' or 0 when no row matches or the Listino is empty; any exception is passed on to the caller.
    ''' </summary>
    Public Function ListinoCliente(ByVal intIDCLiente As Integer) As Integer

        Dim strSQL As String
        strSQL = "SELECT Listino FROM ANAGRAFICA WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND IDAnagrafica = '" & intIDCLiente & "'"
        Dim int As Integer
        Dim dbConnessione As SqlConnection = New SqlConnection(DB_connessione.strConnServer) ' new connection
        Dim cmdScalar As SqlCommand
        cmdScalar = New SqlCommand(strSQL, dbConnessione)

        Try

            dbConnessione.Open()
            ' The query runs once for this test and a second time to read the value, so each
            ' lookup costs two round trips to the server.
            If IsDBNull(cmdScalar.ExecuteScalar()) OrElse cmdScalar.ExecuteScalar() = Nothing Then

                int = 0
            Else
                ' A customer row whose Listino is 2 makes the function return 2.
                int = CInt(cmdScalar.ExecuteScalar())

            End If
            dbConnessione.Close()
        Catch ex As Exception
            Throw
        Finally
            dbConnessione.Close()
        End Try
        Return int

    End Function
    Public Function PrimoListino()

    End Function
    ''' <summary>
    ''' Looks up the Descrizione of one list of the current company; the result is Nothing both when
    ''' the list is not found and when any exception is caught.
    ''' </summary>
    Public Function RicavaNomeListino(ByVal intIDListino As Integer) As String

        Dim strSQL As String
        strSQL = "SELECT Descrizione FROM TabListiniDescrizione WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND IDListino = '" & intIDListino & "'"
        Dim str As String
        Dim dbConnessione As SqlConnection = New SqlConnection(DB_connessione.strConnServer) ' new connection
        Dim cmdScalar As SqlCommand
        cmdScalar = New SqlCommand(strSQL, dbConnessione)

        Try

            dbConnessione.Open()
            If cmdScalar.ExecuteScalar() = Nothing Then

                str = Nothing

            Else
                str = CStr(cmdScalar.ExecuteScalar())

            End If
            dbConnessione.Close()
        Catch ex As Exception
        Finally
            dbConnessione.Close()
        End Try

        Return str

    End Function
    ''' <summary>
    ''' Reads the AggAutomDaPrzBase flag of one list, returning False for a missing list and passing
    ''' errors on; RegistraArtInTabListiniPrezzi copies this flag onto each new price row.
    ''' </summary>
    Public Function VerificaAggAutomDaPrzbase(ByVal intIDListino As Integer) As Boolean 'Verifica se il ListinoX si aggiorna automaticamente dal prezzo base

        Dim strSQL As String
        strSQL = "SELECT AggAutomDaPrzBase FROM TabListiniDescrizione WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND IDListino = '" & intIDListino & "'"
        Dim bool As Boolean
        Dim dbConnessione As SqlConnection = New SqlConnection(DB_connessione.strConnServer) ' new connection
        Dim cmdScalar As SqlCommand
        cmdScalar = New SqlCommand(strSQL, dbConnessione)

        Try

            dbConnessione.Open()
            If cmdScalar.ExecuteScalar() = Nothing Then

                bool = False
            Else
                bool = CBool(cmdScalar.ExecuteScalar())

            End If
            dbConnessione.Close()
        Catch ex As Exception
            Throw
        Finally
            dbConnessione.Close()
        End Try
        Return bool

    End Function
    ''' <summary>
    ''' Same pattern as VerificaAggAutomDaPrzbase, but for the PrzBaseSelezionato flag, which
    ''' RegistraArtInTabListiniPrezzi also stores on new price rows.
    ''' </summary>
    Public Function VerificaPrzbaseSelezionato(ByVal intIDListino As Integer) As Boolean 'Verifica se per il ListinoX è selezionato il prezzo base

        Dim strSQL As String
        strSQL = "SELECT PrzBaseSelezionato FROM TabListiniDescrizione WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND IDListino = '" & intIDListino & "'"
        Dim bool As Boolean
        Dim dbConnessione As SqlConnection = New SqlConnection(DB_connessione.strConnServer) ' new connection
        Dim cmdScalar As SqlCommand
        cmdScalar = New SqlCommand(strSQL, dbConnessione)

        Try

            dbConnessione.Open()
            If cmdScalar.ExecuteScalar() = Nothing Then

                bool = False
            Else
                bool = CBool(cmdScalar.ExecuteScalar())

            End If
            dbConnessione.Close()
        Catch ex As Exception
            Throw
        Finally
            dbConnessione.Close()
        End Try
        Return bool

    End Function
    ''' <summary>
    ''' Returns the IDPrzBaseSelezioto column of one list; because a missing row or an error also
    ''' gives 0, a caller cannot tell those cases apart from a stored 0.
    ''' </summary>
    Public Function RicavaIndicePrzBaseDefault(ByVal intIDListino As Integer) As Integer

        Dim strSQL As String
        strSQL = "SELECT IDPrzBaseSelezioto FROM TabListiniDescrizione WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND IDListino = '" & intIDListino & "'"
        Dim int As Integer
        Dim dbConnessione As SqlConnection = New SqlConnection(DB_connessione.strConnServer) ' new connection
        Dim cmdScalar As SqlCommand
        cmdScalar = New SqlCommand(strSQL, dbConnessione)

        Try

            dbConnessione.Open()
            If cmdScalar.ExecuteScalar() = Nothing Then

                int = 0
            Else
                int = CInt(cmdScalar.ExecuteScalar())

            End If
            dbConnessione.Close()
        Catch ex As Exception
        Finally
            dbConnessione.Close()
        End Try

        Return int

    End Function
    ''' <summary>
    ''' Reads the abilitato flag of one list of the current company; False when the list does not
    ''' exist or the query fails.
    ''' </summary>
    Public Function VerificaListinoAbilitato(ByVal intIDListino As Integer) As Boolean 'Verifica se il ListinoX è abilitato

        Dim strSQL As String
        strSQL = "SELECT abilitato FROM TabListiniDescrizione WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND IDListino = '" & intIDListino & "'"
        Dim bool As Boolean
        Dim dbConnessione As SqlConnection = New SqlConnection(DB_connessione.strConnServer) ' new connection
        Dim cmdScalar As SqlCommand
        cmdScalar = New SqlCommand(strSQL, dbConnessione)

        Try

            dbConnessione.Open()
            If cmdScalar.ExecuteScalar() = Nothing Then

                bool = False
            Else
                bool = CBool(cmdScalar.ExecuteScalar())

            End If
            dbConnessione.Close()
        Catch ex As Exception
        Finally
            dbConnessione.Close()
        End Try
        Return bool

    End Function
    ''' <summary>
    ''' Counts the current company's lists that also satisfy strCondizAND, which must begin with
    ''' AND; on an exception the message goes to the console and the exception is passed on.
    ''' </summary>
    Public Function SQL_ContaRecord_TabListiniDescrizione(ByVal strCondizAND As String) As Integer

        Try
            Dim sSql As New StringBuilder
            Dim cSQL As String = " SELECT COUNT(*) FROM TabListiniDescrizione WHERE IDAzienda = '" & intIDAziendaCorrente & "'" & strCondizAND
            Using Conn As New SqlConnection(DB_connessione.strConnServer)
                Dim Comm As New SqlCommand(cSQL, Conn)
                Conn.Open()

                ' COUNT(*) always yields exactly one value, so the conversion gets a number even
                ' when no rows match; for example three enabled lists give 3.
                Dim iCnt As Integer = Convert.ToInt32(Comm.ExecuteScalar())
                Conn.Close()
                SQL_ContaRecord_TabListiniDescrizione = iCnt
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other readers this query has no company filter: the fixed condition ID &gt; '0'
    ''' only gives the WHERE clause a base, so strCondizAnd can start with AND. The rows come back
    ''' ordered by company, then list. Exceptions here are not caught and reach the caller.
    ''' </summary>
    Public Function SQL_DSTabListiniDescrizione(ByVal strCondizAnd As String) As DataSet

        Dim sSql As New StringBuilder
        Dim strSQL As String = "SELECT * FROM TabListiniDescrizione WHERE ID > '0' " & strCondizAnd & " ORDER BY IDAzienda, IDListino"

        Dim conn As SqlConnection = New SqlConnection(DB_connessione.strConnServer) ' new connection
        Dim adapter As SqlDataAdapter = New SqlDataAdapter(strSQL, conn) ' New adapter

        Dim ds As DataSet = New DataSet

        conn.Open()
        Try
            ' Callers find the rows in ds.Tables("TabListiniDescrizione").
            adapter.Fill(ds, "TabListiniDescrizione")
        Finally
            conn.Close() ' close connection DB
        End Try

        SQL_DSTabListiniDescrizione = ds

    End Function
    ''' <summary>
    ''' Adds one list definition. Company and list ID come from the caller rather than from
    ''' intIDAziendaCorrente, so the caller chooses the IDListino.
    ''' </summary>
    Public Sub SQL_INSERTInTabListiniDescrizione(ByVal strDescrizione As String, ByVal bitAbilitato As Boolean, _
                                                 ByVal bitAggAutomDaPrzBase As Boolean, ByVal bitPrzBaseSelezionato As Boolean, _
                                                 ByVal intIDPrzBaseSelezioto As Integer, ByVal intIDAzienda As Integer, ByVal intIDListino As Integer, _
                                                 ByVal bitAssociaAliquota As Boolean, ByVal intIDCodIvaAssociata As Integer, _
                                                 ByVal ValRicarico As Decimal, ByVal ValSconto As Single)

        Dim strSQL As String

        strSQL = "INSERT INTO TabListiniDescrizione ([Descrizione], [abilitato], [AggAutomDaPrzBase], [PrzBaseSelezionato], [IDPrzBaseSelezioto], " & _
                                                  "[IDAzienda], [IDListino], [AssociaAliquota], [IDCodIvaAssociata], [Ricarico], [Sconto]) " & _
                "VALUES (@Descrizione, @abilitato, @AggAutomDaPrzBase, @PrzBaseSelezionato, @IDPrzBaseSelezioto, @IDAzienda, @IDListino, @AssociaAliquota, @IDCodIvaAssociata, @Ricarico, @Sconto) "

        Using connection As New SqlConnection(DB_connessione.strConnServer)
            Dim command As New SqlCommand(strSQL, connection)
            ' Parameters are matched by name, so the order of these calls does not have to follow
            ' the column list; AddWithValue takes the SQL type from the .NET type, Decimal for
            ' Ricarico and Single for Sconto.
            command.Parameters.AddWithValue("@IDListino", intIDListino)
            command.Parameters.AddWithValue("@Descrizione", strDescrizione)
            command.Parameters.AddWithValue("@abilitato", bitAbilitato)
            command.Parameters.AddWithValue("@AggAutomDaPrzBase", bitAggAutomDaPrzBase)
            command.Parameters.AddWithValue("@PrzBaseSelezionato", bitPrzBaseSelezionato)
            command.Parameters.AddWithValue("@IDPrzBaseSelezioto", intIDPrzBaseSelezioto)
            command.Parameters.AddWithValue("@IDAzienda", intIDAzienda)

            command.Parameters.AddWithValue("@AssociaAliquota", bitAssociaAliquota)
            command.Parameters.AddWithValue("@IDCodIvaAssociata", intIDCodIvaAssociata)
            command.Parameters.AddWithValue("@Ricarico", ValRicarico)
            command.Parameters.AddWithValue("@Sconto", ValSconto)

            connection.Open()
            Dim rowsAffected As Integer = command.ExecuteNonQuery()
            ' The number of inserted rows is only written to the console; the caller gets no
            ' result.
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            connection.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Overwrites every editable column of each row of the current company that matches strCondAND;
    ''' IDListino is never changed, and with an empty condition every list of the company receives
    ''' the same values.
    ''' </summary>
    Public Sub SQL_UPDATEInTabListiniDescrizione(ByVal strDescrizione As String, ByVal bitAbilitato As Boolean, _
                                                 ByVal bitAggAutomDaPrzBase As Boolean, ByVal bitPrzBaseSelezionato As Boolean, _
                                                 ByVal intIDPrzBaseSelezioto As Integer, ByVal bitAssociaAliquota As Boolean, _
                                                 ByVal intIDCodIvaAssociata As Integer, ByVal ValRicarico As Decimal, _
                                                 ByVal ValSconto As Single, ByVal strCondAND As String)

        Dim strSQL As String
        strSQL = "UPDATE TabListiniDescrizione SET [Descrizione] = @Descrizione ,[abilitato] = @abilitato " & _
                ",[AggAutomDaPrzBase] = @AggAutomDaPrzBase ,[PrzBaseSelezionato] = @PrzBaseSelezionato " & _
                ",[IDPrzBaseSelezioto] = @IDPrzBaseSelezioto ,[IDAzienda] = @IDAzienda ,[AssociaAliquota] = @AssociaAliquota " & _
                ",[IDCodIvaAssociata] = @IDCodIvaAssociata ,[Ricarico] = @Ricarico ,[Sconto] = @Sconto " & _
         " WHERE IDAzienda = '" & intIDAziendaCorrente & "'" & strCondAND

        Using connection As New SqlConnection(DB_connessione.strConnServer)
            Dim command As New SqlCommand(strSQL, connection)

            command.Parameters.AddWithValue("@Descrizione", strDescrizione)
            command.Parameters.AddWithValue("@abilitato", bitAbilitato)
            command.Parameters.AddWithValue("@AggAutomDaPrzBase", bitAggAutomDaPrzBase)
            command.Parameters.AddWithValue("@PrzBaseSelezionato", bitPrzBaseSelezionato)
            command.Parameters.AddWithValue("@IDPrzBaseSelezioto", intIDPrzBaseSelezioto)
            ' IDAzienda is set to the same company the WHERE clause filters on, so updated rows
            ' keep their company.
            command.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            command.Parameters.AddWithValue("@AssociaAliquota", bitAssociaAliquota)
            command.Parameters.AddWithValue("@IDCodIvaAssociata", intIDCodIvaAssociata)
            command.Parameters.AddWithValue("@Ricarico", ValRicarico)
            command.Parameters.AddWithValue("@Sconto", ValSconto)

            connection.Open()
            Dim rowsAffected As Integer = command.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            connection.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Reads the article's VAT code and purchase price once, then visits each enabled list. It
    ''' inserts a price row only where none exists for that list and article, so calling it twice
    ''' for the same article adds no duplicates.
    ''' </summary>
    Public Sub RegistraArtInTabListiniPrezzi(ByVal intIDArt As Integer)
        '###################################################
        'FUNZIONE PER INSEARE SU DB I PREZZI DEI NUOVI ARTICOLI CREATI.

        'This Function runs automatically when a new article is created.
        'The function is useful to configure all the prices of the products list
        'when a new product is created automatically.


        'RECUPERA ID CODICE IVA DELL' ARTICOLO !
        'recover the ProductVat ID 
        Dim IDIVAArticolo As Integer = SQL_IDCodIvaArt(intIDArt, 0)

        'RECUPERA IL PREZZO DI ACQUISTO DELL'ARTICOLO !
        'Recover the Price of the product

        Dim PrzAcq As Decimal = SQL_RicavaPrzAcq(intIDArt)


        Dim aliqObj = SQL_RicavaAliqIva(IDIVAArticolo)


        'CICLO PER PRENDERE TUTTI I LISTINI ABILITATI !
        'Cycle to read out the price lists that are enabled.

        ' The loop visits the IDListino of each enabled list of the current company; with none
        ' it does nothing.
        For Each rowListino As DataRow In SQL_DSTabListiniDescrizione("AND abilitato = 'True'").Tables("TabListiniDescrizione").Select("IDAzienda = " & intIDAziendaCorrente)
            Dim i As Integer = CInt(rowListino("IDListino"))
            'For every system list...

            ' i è l'ID del Listino

            'Verifica se il listino X va aggiornato automaticamente dalla Przbase !
            'Verify if the price list is configurated in auto mode,
            'and if is going to be automatically filled by the base price.

            Dim bitAggAutomDaPrzBase As Boolean = VerificaAggAutomDaPrzbase(i)
            '###################################################

            '###################################################
            'ANCHE IL PREZZO IVATO COMPRENSIVO DELLO SCONTO
            Dim PrzVenIVA As Decimal = CalcoloIVA(PrzAcq, IDIVAArticolo)
            ' The OutlayITextra flag is always stored as False on rows created here.
            Dim OutlayITextra As Boolean = False
            ' The VAT-inclusive price and the rate depend only on the article, so every list gets
            ' the same values, recomputed on each pass.
            Dim aliq As Decimal = SQL_RicavaAliqIva(IDIVAArticolo)

            'DATI INDIPENENDENTI DALLA TABELLA DI PARTENZA O DALLA TABELLA D'ARRIVO !
            'This variables will be always 0 with this configuration
            Dim ScontPerc1 As Single = 0.0
            Dim ScontPerc2 As Single = 0.0
            Dim ScontVal As Single = 0.0
            Dim ArrotVal As Integer = 0

            ' New rows start with no VAT-free sale price and no discounted VAT price; both are
            ' stored as 0.
            Dim PrzVenNoIVA As Decimal = 0.0
            Dim PrezzoVenIVACompistoScont As Decimal = 0.0

            'VERIFICARE SE IL PREZZOBASE è SELEZIONATO PER IL LISTINO X
            'Check if the integrated price of the fifth price(cfgPrzBase) is selected.

            Dim bitPrzBaseSelezionato As Boolean = VerificaPrzbaseSelezionato(i)
            '###################################################

            Dim intCount As Integer
            Dim strSQL As String
            ' The existence check filters on list and article only, not on the company.
            strSQL = "SELECT COUNT(*) FROM TabListiniPrezzi WHERE  IDListino = '" & i & "' AND IDArticolo = '" & intIDArt & "'"
            intCount = cl._sqlScalar_int(strSQL, Nothing)
            ' Only a zero count leads to an insert, so an existing price row for this list and
            ' article is left untouched.
            If intCount = 0 Then 'Se il record non esiste

                ' Arguments are positional: list ID i, article, purchase price, the zero prices
                ' and discounts, the list's two flags read above, the VAT price, VAT code and
                ' rate.
                SQL_INSERTInTabListiniPrezzi(i,
                                intIDArt,
                                PrzAcq,
                                PrzVenNoIVA,
                                ScontPerc1,
                                ScontPerc2,
                                ScontVal,
                                bitAggAutomDaPrzBase,
                                PrzVenIVA,
                                IDIVAArticolo,
                                PrezzoVenIVACompistoScont,
                                ArrotVal,
                                OutlayITextra,
                                bitPrzBaseSelezionato,
                                aliq,
                                False)
            End If

        Next


    End Sub

End Module
