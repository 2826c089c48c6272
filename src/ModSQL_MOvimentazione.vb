' Reads, sums and writes stock movement rows in the MovimentazioneArticoli table on SQL Server,
' plus one sum over TabDocumenti_Dettaglio. Routines that query directly open a short-lived
' connection from the shared strConnServer string, and many of them limit rows to the shared
' intIDAziendaCorrente company id. Several routines splice caller-supplied SQL fragments into the
' statement, such as conditions starting with AND or an ORDER BY clause, while the typology stock
' query and the insert pass their values as parameters. Load and unload totals, stock balances,
' purchase prices and first or last movement dates are all read from columns that
' SQL_InserisciMovimentiElementiAssemblato fills. SQL_SommaCaricato and SQL_SommaScaricato call
' SQL_ContaArticoliInMovimenti before they run their own query.
Imports System.Text
Imports System.Data.SqlClient

Module ModSQL_MOvimentazione

    ''' <summary>
    ''' Sums QtaDaConsegnare over TabDocumenti_Dettaglio rows for one article and one document type,
    ''' limited to one warehouse when a warehouse id is given. There is no company filter. The sum
    ''' is held in a Single and then widened to the Decimal return type.
    ''' </summary>
    Public Function SQL_RicavaQtàimpegnata_ordinata(strIDArticolo As String, strIDMagazzino As String, intIDTipoDocumento As Integer) As Decimal

        Dim sb As New StringBuilder
        Dim dblQtaImpegnata As Single
        Dim strSQLCercaQtaImpegnateOrdinate As String

        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id del magazzino selezionato
        '------------------------------------------------------------
        If strIDMagazzino <> "" And strIDMagazzino <> "0" Then
            Dim intID_Mag As Integer
            ' The id is parsed to Integer first, so only the number reaches the SQL text. A
            ' non-numeric id throws FormatException, and this function does not catch it.
            intID_Mag = Convert.ToInt32(strIDMagazzino)
            sb.Append(" AND (IDMagazzino = '" & intID_Mag & "')")
        End If

        Dim intID_Art As Integer
        ' Convert.ToInt32 turns a Nothing id into 0 and throws on an empty or non-numeric string,
        ' so callers must pass a numeric article id.
        intID_Art = Convert.ToInt32(strIDArticolo)

        ' Substring(0) returns the whole builder text, which is empty when no warehouse was
        ' chosen. Example: article 12, type 3 and warehouse "5" give WHERE (IDArticolo = 12) AND
        ' (IDTipoDocumento = '3') AND (IDMagazzino = '5').
        strSQLCercaQtaImpegnateOrdinate = "SELECT SUM(QtaDaConsegnare) AS Qtà " &
                 " FROM TabDocumenti_Dettaglio " &
                 "  WHERE (IDArticolo = " & intID_Art & ")" &
                 " AND (IDTipoDocumento = '" & intIDTipoDocumento & "') " &
                 sb.ToString.Substring(0)

        dblQtaImpegnata = cl._sqlScalar_dbl((strSQLCercaQtaImpegnateOrdinate))

        Return dblQtaImpegnata
    End Function

    ''' <summary>
    ''' Counts the current company's movement rows that also satisfy strCondizAnd. That condition is
    ''' appended verbatim after the company test, so it must be empty or begin with AND, for example
    ''' " AND IDArticolo = 7". Any database error is written to the console and then rethrown to the
    ''' caller.
    ''' </summary>
    Public Function SQL_ContaRecord_MovimentazioneArticoli(strCondizAnd As String) As Integer
        Try
            Dim sb As New StringBuilder
            Dim strSQl As String

            strSQl = " SELECT COUNT(*) FROM MovimentazioneArticoli" &
            " WHERE (IDAzienda = '" & intIDAziendaCorrente & "') " & strCondizAnd
            Using conn As SqlConnection = New SqlConnection(strConnServer)
                Dim cmd As SqlCommand = New SqlCommand(strSQl, conn)
                conn.Open()
                ' COUNT(*) always returns exactly one row, so the scalar converts directly to
                ' Integer and is 0 when nothing matches.
                Dim reader As Integer = Convert.ToInt32(cmd.ExecuteScalar())
                conn.Close()
                Return reader

            End Using
        Catch e As Exception
            Console.WriteLine(e.Message)
            ' Throw without an argument keeps the original stack trace after the console log has
            ' run.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Returns at most one movement row, and the caller's ordering decides which one. IDMovArticoli
    ''' is among the grouping columns, so each group is a single movement, GROUP BY merges nothing,
    ''' and HAVING acts like a WHERE. strCondizAnd may refer only to grouped columns or aggregates,
    ''' or SQL Server rejects the HAVING clause. strOrderMin_Max follows directly and must hold the
    ''' ORDER BY that makes TOP (1) pick, for example, the lowest or highest PrezzoUnitario.
    ''' </summary>
    Public Function SQL_DS_CostiFornitore(strCondizAnd As String, strOrderMin_Max As String) As DataSet

        Dim sb As New StringBuilder

        Dim strSQL As String

        strSQL = "SELECT TOP (1) IDAzienda, IDAnagrafica, RagSociale_DescNominativo, IDArticolo, TipologiaConto," &
                 " PrezzoUnitario, PrzAcqScontato" &
        " FROM MovimentazioneArticoli" &
        " GROUP BY IDAzienda, IDAnagrafica, RagSociale_DescNominativo, IDArticolo, TipologiaConto," &
        " PrezzoUnitario, PrzAcqScontato, IDMovArticoli, DataOperazione" &
        " HAVING (IDAzienda = '" & intIDAziendaCorrente & "') " & strCondizAnd & strOrderMin_Max

        Dim ds As New DataSet
        Using objConn As New SqlConnection(strConnServer)
            Dim da As New SqlDataAdapter(strSQL, objConn)

            objConn.Open()
            ' The result table is named MovimentazioneArticoli, so callers read it as
            ' ds.Tables("MovimentazioneArticoli").
            da.Fill(ds, "MovimentazioneArticoli")
            objConn.Close()
        End Using

        Return ds
    End Function
    ''' <summary>
    ''' Returns every column of the movement rows that match strCondizAND, sorted by strOrdinaPer,
    ''' and leaves out rows whose TipologiaConto is 'Rettifica quantità'. Unlike the count and cost
    ''' queries, this one adds no company filter, so the caller's condition must supply one when it
    ''' is needed.
    ''' </summary>
    Public Function SQL_DSMovimentazioneArticoli(strCondizAND As String, strOrdinaPer As String) As DataSet

        Dim sb As New StringBuilder
        Dim strSQL As String

        ' WHERE (1=1) lets strCondizAND always start with AND, even when it is the only filter.
        ' strOrdinaPer comes after the conditions, so it is an ORDER BY clause or empty. Rows with
        ' a NULL TipologiaConto also fail the <> test and are left out.
        strSQL = "SELECT * FROM MovimentazioneArticoli" &
        " WHERE (1=1) AND TipologiaConto <> 'Rettifica quantità' " & strCondizAND & " " & strOrdinaPer

        Dim ds As New DataSet
        Using objConn As New SqlConnection(strConnServer)
            Dim da As New SqlDataAdapter(strSQL, objConn)

            objConn.Open()
            da.Fill(ds, "MovimentazioneArticoli")
            objConn.Close()
        End Using

        Return ds
    End Function

    ''' <summary>
    ''' Copies an article's current code, description and category onto every movement row of that
    ''' article, so existing movements show the new values. No IDAzienda test is applied, so rows of
    ''' every company with that article id are updated.
    ''' </summary>
    Public Sub SQL_UpdateArtInTabMovimenti(intIDarticolo As Integer, strCodArt As String, strDescr As String,
                                          intIDcateg As Integer, strCateg As String)

        Dim strSQL As String

        ' The four new values are sent as parameters, so quotes in a description do not break the
        ' statement. Only the integer article id is concatenated.
        strSQL = "UPDATE MovimentazioneArticoli" &
        " SET [CodiceArticolo] = @CodiceArticolo ," &
        "[Descrizione] = @Descrizione ," &
        "[IDcategorie] = @IDcategorie ," &
        "[categoria] = @categoria  " &
        " WHERE IDArticolo = '" & intIDarticolo & "'"

        Using sqlConn As SqlConnection = New SqlConnection(strConnServer)
            Dim sqlComm As SqlCommand = New SqlCommand(strSQL, sqlConn)

            sqlComm.Parameters.AddWithValue("@CodiceArticolo", strCodArt)
            sqlComm.Parameters.AddWithValue("@Descrizione", strDescr)
            sqlComm.Parameters.AddWithValue("@IDcategorie", intIDcateg)
            sqlComm.Parameters.AddWithValue("@categoria", strCateg)

            sqlConn.Open()
            ' Execute the UPDATE statement and  determine how 
            ' many rows were updated.
            Dim rowsAffected As Integer = sqlComm.ExecuteNonQuery

            ' The number of changed rows goes only to the console and the caller gets nothing
            ' back. A count of zero means the article had no movement rows.
            Console.WriteLine("RowsAffected: {0}", rowsAffected)

            sqlConn.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Deletes the current company's movement rows that match strCOndizAND. That condition is
    ''' appended after the company test, so it must be empty or start with AND. An empty condition
    ''' removes every movement of the company. Failures are shown in a message box and not rethrown,
    ''' so the caller continues without knowing the delete failed.
    ''' </summary>
    Public Sub SQL_EliminaMovimenti(strCOndizAND As String)

        Try

            Dim strIDutente As String
            strIDutente = Convert.ToString(intIDUtenteConnesso)


            Dim strSQL As String

            Using objConn As New SqlConnection(strConnServer)
            objConn.Open()

            strSQL = "DELETE FROM MovimentazioneArticoli" &
                 " WHERE IDAzienda ='" & intIDAziendaCorrente & "' " &
                       strCOndizAND

            Dim MyComd As New SqlCommand(strSQL, objConn)
            ' ExecuteNonQuery returns the number of deleted rows, and that number is discarded
            ' here.
            MyComd.ExecuteNonQuery()

            objConn.Close()
            End Using


        Catch ex As Exception

            MessageBox.Show("Errore nelle sub : SQL_EliminaMovimenti(" & vbCrLf & ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Returns the total quantity loaded for an article in the current company, optionally for one
    ''' warehouse, leaving out rows flagged as returns. It first asks SQL_ContaArticoliInMovimenti
    ''' whether the article has any movement and returns 0 at once when it has none, which skips the
    ''' SUM query. That count ignores the warehouse, so an article moved only in another warehouse
    ''' still reaches the SUM, which then finds no rows.
    ''' </summary>
    Public Function SQL_SommaCaricato(intIDArt As Integer, IntIDMagazzino As Integer) As Single

        Dim sb As New StringBuilder
        Dim dblSommaCarico, dblResult As Single
        Dim strSQLscalar As String

        Dim varControlloRecord As Integer

        dblSommaCarico = 0

        ' determina se esiste un movimento carico per l'articolo
        varControlloRecord = SQL_ContaArticoliInMovimenti(intIDArt)

        ' se non esiste imposta il valore 0
        If varControlloRecord = 0 Then
            ' No movement at all means the loaded total is 0, and no database query runs.
            dblSommaCarico = 0
            'Imposta la variabile di ritorno
            dblResult = dblSommaCarico
        Else
            ' crea la stringa di esecuzione se invece esiste un carico per l'articolo selezionato

            If Not IntIDMagazzino = 0 Then
                ' A warehouse id of 0 means all warehouses. Any other value limits the sum to that
                ' IDMagazzino.
                sb.Append(" AND IDMagazzino = '" & IntIDMagazzino & "'")
            End If

            ' Reso <> 'True' keeps rows not flagged as returns. Under standard SQL null rules,
            ' rows whose Reso is NULL also fail that comparison and are left out. Example: loads
            ' of 10 and 5 plus a returned load of 3 give 15.
            strSQLscalar = "SELECT SUM(Caricato) AS SommaCarico" &
                                " FROM MovimentazioneArticoli" &
                                " WHERE (IDAzienda = '" & intIDAziendaCorrente & "')" &
                                " AND IDArticolo = " & "'" & intIDArt & "'" &
                                "AND Reso <> 'True' " &
                                sb.ToString.Substring(0)

            ' verifica se ci sono movimenti di carico per l'articolo selezionato

            ' apre la connessione in base alla stringa strSQLscalar e imposta un try catch per verificare se ci sono valori null

            Using myConn As New SqlConnection(strConnServer)
                Dim myComm As New SqlCommand(strSQLscalar, myConn)
                Try
                    myConn.Open()
                    ' The scalar is fetched once for the test and again for the value, so the
                    ' query runs twice. An empty SUM leaves the total at 0.
                    If (myComm.ExecuteScalar() = Nothing) Then

                        dblSommaCarico = 0
                    Else
                        dblSommaCarico = Convert.ToSingle(myComm.ExecuteScalar())


                    End If


                    myConn.Close()
                    'Imposta la variabile di ritorno
                    dblResult = dblSommaCarico
                Catch ex As System.Exception
                    ' On any error the message goes to the console, and dblResult keeps its
                    ' default value of 0, which is what the function returns.
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        End If

        Return dblResult

    End Function

    ''' <summary>
    ''' Works like SQL_SommaCaricato but sums the Scaricato column. It uses the same check through
    ''' SQL_ContaArticoliInMovimenti, the same warehouse rule and the same exclusion of return rows.
    ''' It returns 0 when there is no movement, no matching row or an error.
    ''' </summary>
    Public Function SQL_SommaScaricato(intIDArt As Integer, IntIDMagazzino As Integer) As Single

        Dim sb As New StringBuilder
        Dim dblSommaScarico, dblResult As Single
        Dim strSQLscalar As String

        Dim varControlloRecord As Integer
        dblSommaScarico = 0

        ' determina se esiste un movimento per l'articolo
        varControlloRecord = SQL_ContaArticoliInMovimenti(intIDArt)

        If varControlloRecord = 0 Then
            dblSommaScarico = 0
            'Imposta la variabile di ritorno
            dblResult = dblSommaScarico
        Else
            ' crea la stringa di esecuzione se invece esiste  uno scarico per l'articolo selezionato

            If Not IntIDMagazzino = 0 Then
                sb.Append(" AND IDMagazzino = '" & IntIDMagazzino & "'")
            End If

            ' Example: unloads of 4 and 6 in warehouse 2 and one unload of 1 in warehouse 3 give
            ' 10 when IntIDMagazzino is 2 and 11 when it is 0.
            strSQLscalar = "SELECT SUM(Scaricato) AS SommaScarico" &
                                " FROM MovimentazioneArticoli" &
                                " WHERE (IDAzienda = '" & intIDAziendaCorrente & "')" &
                                " AND IDArticolo = " & "'" & intIDArt & "'" &
                                "AND Reso <> 'True' " &
                                sb.ToString.Substring(0)

            ' apre la connessione in base alla stringa strSQLscalar

            Using myConn As New SqlConnection(strConnServer)
                Dim myComm As New SqlCommand(strSQLscalar, myConn)
                Try
                    myConn.Open()

                    If (myComm.ExecuteScalar() = Nothing) Then

                        dblSommaScarico = 0
                    Else
                        dblSommaScarico = Convert.ToSingle(myComm.ExecuteScalar)
                    End If

                    myConn.Close()

                    'Imposta la variabile di ritorno
                    dblResult = dblSommaScarico

                Catch ex As System.Exception
                    ' Errors are logged to the console and the function returns 0, because
                    ' dblResult was never assigned.
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        End If

        Return dblResult

    End Function

    ''' <summary>
    ''' Totals the Scaricato quantity of return rows (Reso = 'True') for an article on documents of
    ''' type 14, optionally in one warehouse. Unlike SQL_SommaScaricato there is no company filter,
    ''' so rows of every company with that article id are counted.
    ''' </summary>
    Public Function SQL_SommaTotResoAlFornitore(intIDArt As Integer, IntIDMagazzino As Integer) As Single

        Dim sb As New StringBuilder
        Dim dblSommaScarico As Single
        Dim strSQLscalar As String

        ' aggiunge il filtro sul magazzino selezionato

        If Not IntIDMagazzino = 0 Then
            sb.Append(" AND IDMagazzino = '" & IntIDMagazzino & "'")
        End If

        ' Only rows flagged as returns count here, while SQL_SommaScaricato counts only rows not
        ' flagged, so the two totals never include the same row.
        strSQLscalar = "SELECT SUM(Scaricato) AS SommaScarico" &
                                " FROM MovimentazioneArticoli" &
                                " WHERE (IDTipoDoc = '14')" &
                                " AND IDArticolo = " & "'" & intIDArt & "'" &
                                "AND Reso = 'True' " & sb.ToString.Substring(0)

        dblSommaScarico = cl._sqlScalar_dbl(strSQLscalar)

        Return dblSommaScarico

    End Function

    ''' <summary>
    ''' Mirrors SQL_SommaTotResoAlFornitore on the loading side: it sums Caricato of return rows on
    ''' documents of type 17, with the same optional warehouse filter and no company filter. The
    ''' local variable is named after unloading but holds this load total.
    ''' </summary>
    Public Function SQL_SommaTotResoDalCliente(intIDArt As Integer, IntIDMagazzino As Integer) As Single

        Dim sb As New StringBuilder
        Dim dblSommaScarico As Single
        Dim strSQLscalar As String

        ' aggiunge il filtro sul magazzino selezionato

        If Not IntIDMagazzino = 0 Then
            sb.Append(" AND IDMagazzino = '" & IntIDMagazzino & "'")
        End If

        strSQLscalar = "SELECT SUM(Caricato) AS SommaCarico" &
                                " FROM MovimentazioneArticoli" &
                                " WHERE (IDTipoDoc = '17')" &
                                " AND IDArticolo = " & "'" & intIDArt & "'" &
                                "AND Reso = 'True' " & sb.ToString.Substring(0)

        dblSommaScarico = cl._sqlScalar_dbl(strSQLscalar)

        Return dblSommaScarico

    End Function

    ''' <summary>
    ''' Counts the current company's movement rows for one article across all warehouses.
    ''' SQL_SommaCaricato and SQL_SommaScaricato skip their SUM query when this returns zero. A
    ''' database error is logged to the console and reported as 0, which those callers read as no
    ''' movements.
    ''' </summary>
    Public Function SQL_ContaArticoliInMovimenti(intIDArt As Integer) As Integer

        Dim intNumRecord As Integer

        intNumRecord = 0

        Dim strSQLscalar As String

        strSQLscalar = " SELECT COUNT(*) FROM MovimentazioneArticoli" &
                " WHERE (IDAzienda = '" & intIDAziendaCorrente & "')" &
                " AND IDArticolo = '" & intIDArt & "'"


        ' apre la connessione in base alla stringa strSQLscalar

        Using myConn As New SqlConnection(strConnServer)
            Dim myComm As New SqlCommand(strSQLscalar, myConn)
            Try
                myConn.Open()

                If (myComm.ExecuteScalar() = Nothing) Then

                    intNumRecord = 0

                Else
                    ' COUNT(*) always yields a number, so this conversion gives the row count. A
                    ' count of zero ends at 0 on either branch.
                    intNumRecord = Convert.ToInt32(myComm.ExecuteScalar())
                End If

                myConn.Close()

            Catch ex As System.Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return intNumRecord

    End Function

    ''' <summary>
    ''' Computes the stock balance of one article, meaning loaded minus unloaded. It can filter by
    ''' warehouse and, depending on the article typology, by lot, expiry date, production date,
    ''' reference supplier, size or colour. Typology 2 uses the lot, both dates and the supplier.
    ''' Typology 3 uses only the lot, and typology 4 uses size and colour. Any other typology adds
    ''' none of these filters. Every value is sent as a typed parameter, and there is no company
    ''' filter.
    ''' </summary>
    Public Function SQL_RicavaGiacenzaArticoloPerTipologiaArt(intIDArt As Integer,
                                                       valoreIDMagazzino As Object,
                                                       valoreIDTipologia As Object,
                                                       stTaglia As String,
                                                       strColore As String,
                                                       strSeriale_Lotto As String,
                                                       valoreDataScadenza As Object,
                                                       valoreDataProduzione As Object,
                                                       valoreIDFornitoreDiRiferimento As Object,
                                                       intIDDoc As Integer) As Single

        ' Decimal keeps the sum exact until the final conversion to the Single return type.
        Dim giacenza As Decimal = 0D

        Try
            ' The object arguments pass through DbDecimal and then Convert.ToInt32. A resulting 0
            ' means that filter is not applied.
            Dim idMagazzino As Integer = Convert.ToInt32(DbDecimal(valoreIDMagazzino))
            Dim idTipologiaArt As Integer = Convert.ToInt32(DbDecimal(valoreIDTipologia))
            Dim idFornitoreRiferimento As Integer = Convert.ToInt32(DbDecimal(valoreIDFornitoreDiRiferimento))
            ' When ToNullableDate returns no value, the matching date filter is skipped.
            Dim dataScadenza As Date? = ToNullableDate(valoreDataScadenza)
            Dim dataProduzione As Date? = ToNullableDate(valoreDataProduzione)

            Dim sqlText As New StringBuilder

            ' ISNULL turns a missing Caricato or Scaricato into 0 for each row before subtracting.
            ' A row with 10 loaded and NULL unloaded therefore adds 10, where
            ' SQL_RicavaGiacenzaArticolo would drop the row.
            sqlText.AppendLine("SELECT SUM(ISNULL(Caricato, 0) - ISNULL(Scaricato, 0)) AS Giacenza")
            sqlText.AppendLine("FROM MovimentazioneArticoli")
            sqlText.AppendLine("WHERE IDArticolo = @IDArticolo")

            Using conn As SqlConnection = New SqlConnection(strConnServer)
                Using comm As SqlCommand = New SqlCommand()
                    comm.Connection = conn
                    comm.CommandType = CommandType.Text

                    comm.Parameters.Add("@IDArticolo", SqlDbType.Int).Value = intIDArt

                    ' A non-zero intIDDoc leaves that document's own movements out of the balance.
                    ' A value of 0 includes every document.
                    If intIDDoc <> 0 Then
                        sqlText.AppendLine("AND IDDocumento <> @IDDocumento")
                        comm.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = intIDDoc
                    End If

                    ' The typology alone decides which optional attributes filter the rows. An
                    ' attribute passed for a typology that does not use it is ignored.
                    Select Case idTipologiaArt
                        Case 2
                            ' Len2 decides whether a lot was supplied. The trimmed value is sent,
                            ' so leading or trailing spaces in the argument are not part of the
                            ' match.
                            If Len2(strSeriale_Lotto) <> 0 Then
                                sqlText.AppendLine("AND SerialeLotto = @SerialeLotto")
                                comm.Parameters.Add("@SerialeLotto", SqlDbType.NVarChar, 50).Value = strSeriale_Lotto.Trim()
                            End If

                            ' Expiry is matched by calendar day, not by exact time. A date with a
                            ' time of 15:30 becomes the range from that day's midnight up to, but
                            ' not including, the next midnight, so any stored time on that day
                            ' matches.
                            If dataScadenza.HasValue Then
                                sqlText.AppendLine("AND Scadenza >= @ScadenzaDa")
                                sqlText.AppendLine("AND Scadenza < @ScadenzaA")

                                comm.Parameters.Add("@ScadenzaDa", SqlDbType.DateTime).Value = dataScadenza.Value.Date
                                comm.Parameters.Add("@ScadenzaA", SqlDbType.DateTime).Value = dataScadenza.Value.Date.AddDays(1)
                            End If

                            ' The production date uses the same whole-day range as the expiry
                            ' date.
                            If dataProduzione.HasValue Then
                                sqlText.AppendLine("AND DataProduzioneLotto >= @DataProduzioneDa")
                                sqlText.AppendLine("AND DataProduzioneLotto < @DataProduzioneA")

                                comm.Parameters.Add("@DataProduzioneDa", SqlDbType.DateTime).Value = dataProduzione.Value.Date
                                comm.Parameters.Add("@DataProduzioneA", SqlDbType.DateTime).Value = dataProduzione.Value.Date.AddDays(1)
                            End If

                            ' A reference supplier of 0 means any supplier.
                            If idFornitoreRiferimento <> 0 Then
                                sqlText.AppendLine("AND IdFornitoreRiferimento = @IDFornitoreDiRiferimento")
                                comm.Parameters.Add("@IDFornitoreDiRiferimento", SqlDbType.Int).Value = idFornitoreRiferimento
                            End If

                        Case 3
                            If Len2(strSeriale_Lotto) <> 0 Then
                                sqlText.AppendLine("AND SerialeLotto = @SerialeLotto")
                                comm.Parameters.Add("@SerialeLotto", SqlDbType.NVarChar, 50).Value = strSeriale_Lotto.Trim()
                            End If

                        Case 4
                            ' Size and colour filter independently, so giving only a colour
                            ' returns the balance of that colour across all sizes.
                            If Len2(stTaglia) <> 0 Then
                                sqlText.AppendLine("AND Taglia = @Taglia")
                                comm.Parameters.Add("@Taglia", SqlDbType.NVarChar, 50).Value = stTaglia.Trim()
                            End If

                            If Len2(strColore) <> 0 Then
                                sqlText.AppendLine("AND Colore = @Colore")
                                comm.Parameters.Add("@Colore", SqlDbType.NVarChar, 100).Value = strColore.Trim()
                            End If

                    End Select

                    ' The warehouse filter applies to every typology, and 0 means all warehouses.
                    If idMagazzino <> 0 Then
                        sqlText.AppendLine("AND IDMagazzino = @IDMagazzino")
                        comm.Parameters.Add("@IDMagazzino", SqlDbType.Int).Value = idMagazzino
                    End If

                    ' CommandText is set only here, after every branch has appended its condition.
                    ' A new filter must be added above this line, together with its parameter.
                    comm.CommandText = sqlText.ToString()

                    conn.Open()

                    Dim result As Object = comm.ExecuteScalar()

                    ' SUM over no rows returns DBNull, and Nothing is checked as well. Both mean a
                    ' balance of 0.
                    If result Is Nothing OrElse result Is DBNull.Value Then
                        giacenza = 0D
                    Else
                        giacenza = DbDecimal(result)
                    End If
                End Using
            End Using

            ' When SQL_ConsentiMovSottoscorta returns False, a balance at or below zero is
            ' reported as 0, so -3 becomes 0. When it returns True, -3 is returned unchanged.
            If Not SQL_ConsentiMovSottoscorta() AndAlso giacenza <= 0 Then
                Return 0
            End If

            Return Convert.ToSingle(giacenza)

        Catch ex As Exception
            ' The error is shown to the user with the article id, warehouse and typology, and then
            ' reported as a balance of 0. A caller therefore cannot tell a failure from empty
            ' stock.
            MessageBox.Show("Si è verificato un errore durante il calcolo della giacenza dell'articolo." & Environment.NewLine & Environment.NewLine &
                            "ID articolo: " & intIDArt.ToString() & Environment.NewLine &
                            "Magazzino: " & SafeText(valoreIDMagazzino) & Environment.NewLine &
                            "Tipologia articolo: " & SafeText(valoreIDTipologia) & Environment.NewLine &
                            "Dettaglio tecnico: " & ex.Message,
                            "ObveVik",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)

            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Computes a simpler balance for one article, optionally per warehouse, with the warehouse
    ''' passed as text and concatenated into the SQL. It has no company filter, no typology, lot or
    ''' date filters and no document exclusion. It applies the same clamp to 0 as
    ''' SQL_RicavaGiacenzaArticoloPerTipologiaArt when negative stock is not allowed.
    ''' </summary>
    Public Function SQL_RicavaGiacenzaArticolo(intIDArt As Integer, strIDMagazzino As String) As Single

        Dim sb As New StringBuilder
        Dim dblGiacenza As Single
        Dim strSQLscalar As String
        Dim intID_Mag As Integer

        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id del magazzino selezionato
        '------------------------------------------------------------
        If strIDMagazzino <> "" And strIDMagazzino <> "0" Then
            intID_Mag = Convert.ToInt32(strIDMagazzino)
            sb.Append(" AND (IDMagazzino = '" & intID_Mag & "')")
        End If
        '------------------------------------------------------------
        strSQLscalar = "SELECT SUM(Caricato - Scaricato) AS Giacenza" &
                                " FROM  MovimentazioneArticoli" &
                                " WHERE (IDArticolo = '" & intIDArt & "') " & sb.ToString.Substring(0)

        ' apre la connessione in base alla stringa strSQLscalar

        Using myConn As New SqlConnection(strConnServer)
            ' Caricato - Scaricato is computed for each row before summing, so a row with either
            ' column NULL adds nothing. Rows (10, 2) and (5, NULL) give 8 here, while the typology
            ' version gives 13.
            Dim myComm As New SqlCommand(strSQLscalar, myConn)
            Try
                myConn.Open()

                ' Only DBNull, the result of SUM over no rows, is mapped to 0. Any other value is
                ' converted to Single, and the query runs a second time to read it.
                If myComm.ExecuteScalar Is DBNull.Value Then

                    dblGiacenza = 0
                Else
                    dblGiacenza = Convert.ToSingle(myComm.ExecuteScalar())
                End If

                myConn.Close()
                ' With negative stock disallowed, zero and negative balances are both returned as
                ' 0. Otherwise the raw balance is returned, and it can be negative.
                If SQL_ConsentiMovSottoscorta() = False And dblGiacenza <= 0 Then
                    Return 0
                Else
                    Return dblGiacenza
                End If


            Catch ex As System.Exception
                ' Errors are logged to the console, and execution falls through to the final
                ' Return 0.
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return 0
    End Function

    ''' <summary>
    ''' Returns the unit price of the most recent load (TipoMovimento 'CARICO') for the current
    ''' company. Warehouse, article and supplier (IDAnagrafica) filters are optional. The newest row
    ''' is chosen by DataOperazione and then by the highest IDMovArticoli, so of two loads on the
    ''' same day with ids 40 and 41, the price of 41 wins. The result is 0 when nothing matches or
    ''' on error.
    ''' </summary>
    Public Function SQL_RicavaUltimoPrzAcquisto(ByVal strIDArticolo As String,
                                                  ByVal strIDMagazzino As String,
                                                  ByVal strIDFornitore As String) As Decimal
        ' ricava l'ultimo prezzo di acquisto dell'articolo selezionato
        Dim sb As New StringBuilder
        Dim strSQL_PrzUltimoAcq As String
        Dim dec_ultimoPrezzoAcquisto As Decimal
        Dim id_Art As Integer
        Dim idMagazzino As Integer
        Dim id_Fornitore As Integer

        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id del magazzino selezionato
        '------------------------------------------------------------
        If strIDMagazzino <> "" And strIDMagazzino <> "0" Then
            idMagazzino = Convert.ToInt32(strIDMagazzino)
            sb.Append(" AND (IDMagazzino = '" & idMagazzino & "')")
        End If
        '------------------------------------------------------------

        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id dell'articolo selezionato
        '------------------------------------------------------------
        If strIDArticolo <> Nothing Then
            id_Art = Convert.ToInt32(strIDArticolo)
            sb.Append(" AND (IDArticolo = '" & id_Art & "')")
        End If
        '------------------------------------------------------------
        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id del fornitore
        '------------------------------------------------------------
        If strIDFornitore <> Nothing Then
            id_Fornitore = Convert.ToInt32(strIDFornitore)
            sb.Append(" AND (IDAnagrafica = '" & id_Fornitore & "')")
        End If
        '------------------------------------------------------------

        sb.Append(" AND (TipoMovimento = '" & "CARICO" & "')")
        '------------------------------------------------------------

        strSQL_PrzUltimoAcq = "SELECT TOP (1) PrezzoUnitario" &
                              " FROM MovimentazioneArticoli" &
        " GROUP BY PrezzoUnitario, IDAzienda, IDArticolo, TipoMovimento, DataOperazione, IDMovArticoli, IDMagazzino, IDAnagrafica" &
        " HAVING (IDAzienda = '" & intIDAziendaCorrente & "') " & sb.ToString.Substring(0) &
       " ORDER BY DataOperazione DESC, IDMovArticoli DESC"

        ' apre la connessione in base alla stringa strSQL_PrzUltimoAcq

        Using myConn As New SqlConnection(strConnServer)
            ' Every grouping set includes IDMovArticoli, so each group is one movement and the
            ' HAVING conditions act as row filters. The fragments in sb refer only to grouped
            ' columns, as HAVING requires.
            Dim myComm As New SqlCommand(strSQL_PrzUltimoAcq, myConn)
            Try
                myConn.Open()

                ' Both branches convert the same scalar. With no matching load the scalar is
                ' Nothing, and the price ends at 0.
                If (myComm.ExecuteScalar() = Nothing) Then

                    If strIDArticolo <> Nothing Then
                        dec_ultimoPrezzoAcquisto = Convert.ToDecimal(myComm.ExecuteScalar)
                    Else
                        dec_ultimoPrezzoAcquisto = 0
                    End If

                Else
                    dec_ultimoPrezzoAcquisto = Convert.ToDecimal(myComm.ExecuteScalar)
                End If

                myConn.Close()
                Return dec_ultimoPrezzoAcquisto

            Catch ex As System.Exception
                ' On error the message goes to the console, and the value assigned so far is
                ' returned, which is 0 if none was assigned.
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return dec_ultimoPrezzoAcquisto
    End Function

    ''' <summary>
    ''' Returns the weighted average purchase price of the current company's loads, optionally per
    ''' warehouse and article, as total ImportoTotale divided by total Caricato. The insert routine
    ''' stores ImportoTotale as unit price times loaded quantity. Loads of 10 units totalling 50 and
    ''' 5 units totalling 40 therefore give 90 / 15 = 6. No supplier filter is applied.
    ''' </summary>
    Public Function SQL_RicavaPrzMedioAcquisto(strIDArticolo As String, strIDMagazzino As String) As Decimal
        Dim sb As New StringBuilder
        Dim strSQL_PrzMedioAcq As String
        Dim dec_PrzMedioAcquisto As Decimal
        Dim id_Art As Integer
        Dim idMagazzino As Integer

        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id del magazzino selezionato
        '------------------------------------------------------------
        If strIDMagazzino <> "" And strIDMagazzino <> "0" Then
            idMagazzino = Convert.ToInt32(strIDMagazzino)
            sb.Append(" AND (IDMagazzino = '" & idMagazzino & "')")
        End If
        '------------------------------------------------------------

        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id dell'articolo selezionato
        '------------------------------------------------------------
        If strIDArticolo <> Nothing Then
            id_Art = Convert.ToInt32(strIDArticolo)
            sb.Append(" AND (IDArticolo = '" & id_Art & "')")
        End If
        '------------------------------------------------------------

        strSQL_PrzMedioAcq = "SELECT SUM(ImportoTotale) / NULLIF(SUM(Caricato), 0) AS przAcqMedio" &
                             " FROM MovimentazioneArticoli" &
                             " WHERE (IDAzienda = '" & intIDAziendaCorrente & "') AND (TipoMovimento = 'CARICO') " & sb.ToString.Substring(0)

        ' apre la connessione in base alla stringa strSQL_PrzMedioAcq

        Using myConn As New SqlConnection(strConnServer)
            ' NULLIF turns a total loaded quantity of zero into NULL, so SQL Server returns NULL
            ' instead of raising a divide-by-zero error.
            Dim myComm As New SqlCommand(strSQL_PrzMedioAcq, myConn)
            Try
                myConn.Open()

                ' A NULL average, caused by no loads or a zero quantity, ends with the function
                ' returning 0, either through these branches or through the Catch below.
                If (myComm.ExecuteScalar() = Nothing) Then
                    If strIDArticolo <> Nothing Then
                        dec_PrzMedioAcquisto = Convert.ToDecimal(myComm.ExecuteScalar)
                    Else
                        dec_PrzMedioAcquisto = 0
                    End If

                Else

                    dec_PrzMedioAcquisto = Convert.ToDecimal(myComm.ExecuteScalar)
                End If

                myConn.Close()
                Return dec_PrzMedioAcquisto

            Catch ex As System.Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return dec_PrzMedioAcquisto
    End Function

    ''' <summary>
    ''' Returns the earliest load date of the current company, optionally per warehouse, article and
    ''' supplier. MIN is taken for each group of article, movement type, warehouse, company and
    ''' supplier. ORDER BY Data puts the smallest group minimum first, and ExecuteScalar reads only
    ''' that first row, so the overall earliest date is returned. Example: with no warehouse filter,
    ''' if warehouse B's first load is older than warehouse A's, warehouse B's date is returned.
    ''' </summary>
    Public Function SQL_RicavaDataPrimoCarico(ByVal strIDArticolo As String,
                                              ByVal strIDMagazzino As String,
                                              ByVal strIDFornitore As String) As DateTime
        Dim sb As New StringBuilder
        Dim strSQL_DataPrimoCarico As String
        Dim dte_PrimoCarico As DateTime
        Dim id_Art As Integer
        Dim idMagazzino As Integer
        Dim id_Fornitore As Integer

        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id del magazzino selezionato
        '------------------------------------------------------------
        If strIDMagazzino <> "" And strIDMagazzino <> "0" Then
            idMagazzino = Convert.ToInt32(strIDMagazzino)
            sb.Append(" AND (IDMagazzino = '" & idMagazzino & "')")
        End If
        '------------------------------------------------------------

        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id dell'articolo selezionato
        '------------------------------------------------------------
        If strIDArticolo <> Nothing Then
            id_Art = Convert.ToInt32(strIDArticolo)
            sb.Append(" AND (IDArticolo = '" & id_Art & "')")
        End If
        '------------------------------------------------------------
        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id del fornitore
        '------------------------------------------------------------
        If strIDFornitore <> Nothing Then
            id_Fornitore = Convert.ToInt32(strIDFornitore)
            sb.Append(" AND (IDAnagrafica = '" & id_Fornitore & "')")
        End If
        '------------------------------------------------------------


        strSQL_DataPrimoCarico = "SELECT MIN(DataOperazione) AS Data" &
                             " FROM MovimentazioneArticoli" &
                             " GROUP BY IDArticolo, TipoMovimento, IDMagazzino, IDAzienda, IDAnagrafica" &
                            " HAVING (IDAzienda = '" & intIDAziendaCorrente & "') AND (TipoMovimento = 'CARICO') " & sb.ToString.Substring(0) &
                             " ORDER BY Data"

        ' apre la connessione in base alla stringa strSQL_DataPrimoCarico

        Using myConn As New SqlConnection(strConnServer)
            ' The filters sit in HAVING and name only grouped columns, which is why IDMagazzino
            ' and IDAnagrafica appear in the GROUP BY.
            Dim myComm As New SqlCommand(strSQL_DataPrimoCarico, myConn)
            Try
                myConn.Open()

                If (myComm.ExecuteScalar() = Nothing) Then

                    ' When no load matches, the result is Nothing, which for DateTime is
                    ' Date.MinValue. Callers detect this case by comparing with Nothing or
                    ' Date.MinValue.
                    dte_PrimoCarico = Nothing
                Else

                    dte_PrimoCarico = Convert.ToDateTime(myComm.ExecuteScalar())
                End If

                myConn.Close()
                Return dte_PrimoCarico

            Catch ex As System.Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        ' Also reached after an error, returning whatever date was assigned, or Date.MinValue if
        ' none was.
        Return dte_PrimoCarico
    End Function

    ''' <summary>
    ''' Has the same shape as SQL_RicavaDataPrimoCarico, but takes MAX per group and sorts
    ''' descending. The first row read is therefore the latest load date across all matching groups,
    ''' and Date.MinValue means no load.
    ''' </summary>
    Public Function SQL_RicavaDataUltimoCarico(ByVal strIDArticolo As String,
                                              ByVal strIDMagazzino As String,
                                              ByVal strIDFornitore As String) As DateTime
        Dim sb As New StringBuilder
        Dim strSQL_DataUltimoCarico As String
        Dim dte_UltimoCarico As DateTime
        Dim id_Art As Integer
        Dim idMagazzino As Integer
        Dim id_Fornitore As Integer

        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id del magazzino selezionato
        '------------------------------------------------------------
        If strIDMagazzino <> "" And strIDMagazzino <> "0" Then
            idMagazzino = Convert.ToInt32(strIDMagazzino)
            sb.Append(" AND (IDMagazzino = '" & idMagazzino & "')")
        End If
        '------------------------------------------------------------

        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id dell'articolo selezionato
        '------------------------------------------------------------
        If strIDArticolo <> Nothing Then
            id_Art = Convert.ToInt32(strIDArticolo)
            sb.Append(" AND (IDArticolo = '" & id_Art & "')")
        End If
        '------------------------------------------------------------
        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id del fornitore
        '------------------------------------------------------------
        If strIDFornitore <> Nothing Then
            id_Fornitore = Convert.ToInt32(strIDFornitore)
            sb.Append(" AND (IDAnagrafica = '" & id_Fornitore & "')")
        End If
        '------------------------------------------------------------


        strSQL_DataUltimoCarico = "SELECT MAX(DataOperazione) AS Data" &
                                  " FROM MovimentazioneArticoli" &
                                  " GROUP BY IDArticolo, TipoMovimento, IDMagazzino, IDAzienda, IDAnagrafica" &
                        " HAVING (IDAzienda = '" & intIDAziendaCorrente & "') AND (TipoMovimento = 'CARICO') " & sb.ToString.Substring(0) &
                        " ORDER BY Data DESC"

        ' apre la connessione in base alla stringa strSQL_DataUltimoCarico

        Using myConn As New SqlConnection(strConnServer)
            Dim myComm As New SqlCommand(strSQL_DataUltimoCarico, myConn)
            Try
                myConn.Open()

                If (myComm.ExecuteScalar() = Nothing) Then

                    dte_UltimoCarico = Nothing
                Else

                    dte_UltimoCarico = Convert.ToDateTime(myComm.ExecuteScalar())
                End If

                myConn.Close()
                Return dte_UltimoCarico

            Catch ex As System.Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return dte_UltimoCarico
    End Function

    ''' <summary>
    ''' Returns the latest unload date (TipoMovimento 'SCARICO') with the same optional warehouse
    ''' and article filters. The third argument filters IDAnagrafica on the unload rows.
    ''' Date.MinValue means no matching unload or an error before any assignment.
    ''' </summary>
    Public Function SQL_RicavaDataUltimoScarico(ByVal strIDArticolo As String,
                                              ByVal strIDMagazzino As String,
                                              ByVal strIDFornitore As String) As DateTime
        Dim sb As New StringBuilder
        Dim strSQL_DataUltimoScarico As String
        Dim dte_UltimoScarico As DateTime
        Dim id_Art As Integer
        Dim idMagazzino As Integer
        Dim id_Fornitore As Integer

        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id del magazzino selezionato
        '------------------------------------------------------------
        If strIDMagazzino <> "" And strIDMagazzino <> "0" Then
            idMagazzino = Convert.ToInt32(strIDMagazzino)
            sb.Append(" AND (IDMagazzino = '" & idMagazzino & "')")
        End If
        '------------------------------------------------------------

        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id dell'articolo selezionato
        '------------------------------------------------------------
        If strIDArticolo <> Nothing Then
            id_Art = Convert.ToInt32(strIDArticolo)
            sb.Append(" AND (IDArticolo = '" & id_Art & "')")
        End If
        '------------------------------------------------------------
        '------------------------------------------------------------
        ' aggiunge alla stringa di ricerca l'id del fornitore
        '------------------------------------------------------------
        If strIDFornitore <> Nothing Then
            id_Fornitore = Convert.ToInt32(strIDFornitore)
            sb.Append(" AND (IDAnagrafica = '" & id_Fornitore & "')")
        End If
        '------------------------------------------------------------


        strSQL_DataUltimoScarico = "SELECT MAX(DataOperazione) AS Data" &
                                  " FROM MovimentazioneArticoli" &
                                  " GROUP BY IDArticolo, TipoMovimento, IDMagazzino, IDAzienda, IDAnagrafica" &
                        " HAVING (IDAzienda = '" & intIDAziendaCorrente & "') AND (TipoMovimento = 'SCARICO') " & sb.ToString.Substring(0) &
                        " ORDER BY Data DESC"

        ' apre la connessione in base alla stringa strSQL_DataUltimoScarico

        Using myConn As New SqlConnection(strConnServer)
            Dim myComm As New SqlCommand(strSQL_DataUltimoScarico, myConn)
            Try
                myConn.Open()

                If (myComm.ExecuteScalar() = Nothing) Then

                    dte_UltimoScarico = Nothing
                Else

                    dte_UltimoScarico = Convert.ToDateTime(myComm.ExecuteScalar())
                End If

                myConn.Close()
                Return dte_UltimoScarico

            Catch ex As System.Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return dte_UltimoScarico
    End Function

    ''' <summary>
    ''' Inserts one movement row carrying article, party, quantity, price, VAT, discount, lot,
    ''' document and production data. Before the insert it derives the total amounts from the
    ''' movement type. For a load that is not a quantity adjustment, it first records the party as
    ''' the article's last supplier. Errors are shown in a message box and not rethrown, so a failed
    ''' insert does not stop the caller.
    ''' </summary>
    Public Sub SQL_InserisciMovimentiElementiAssemblato(dteDataOperazione As Date, intIDCateg As Integer,
                           strCategoria As String, intIDArt As Integer,
                           strCodArt As String, strDescr As String,
                           intIDAnagrafica As Integer, ragSoc_Nominativo As String,
                           qtaCarico As Single, qtaScarico As Single,
                           przUnitario As Decimal, strCausale As String,
                           intAnnoDOc As Integer, percentRic As Single,
                           intIDListino As Integer, intIDDOc As Integer,
                           intIDTipoDoc As Integer, intIDDettDoc As Integer,
                           intIDMag As Integer, intID_Utente As Integer,
                           intIDCodIva As Integer, Aliq_IVA As Decimal,
                           intIDTipoCOnto As Integer, strTipoMovimento As String,
                           NumSerialeLotto As String, DataScadLotto As Date?,
                           IntIDTipologiaArt As Integer, sconto1 As Single,
                           sconto2 As Single, sconto3 As Single,
                           valEcoContributo As Decimal, DataFattFornitore As Date?,
                           strNumFattFornitore As String, valQtaInArrivo As Single,
                           strMagazzino As String, intIDTipoContatto As Integer,
                           strTipologiaConto As String, intIDAArtAssemblato As Integer, intCodProduzione As Integer,
                           strSerialeLottoPadre As String, DataProduzione As Date?,
                           intIDFornitoreRif As Integer, strUltimoFornitore As String)

        Try

            Dim ImpTotale, ImpTotIvato As Decimal

            ImpTotale = 0
            ImpTotIvato = 0

            ' Only 'CARICO' and 'SCARICO' produce amounts, using the loaded or unloaded quantity
            ' respectively, and any other movement type stores totals of 0. Example: a load of 4
            ' at 2.50 gives ImportoTotale 10.00. ImpTotIvato is whatever CalcoloIVA returns for
            ' 10.00 with that VAT code.
            If strTipoMovimento = "CARICO" Then
                ' CDec converts the Single quantity, so the multiplication happens in Decimal.
                ImpTotale = przUnitario * CDec(qtaCarico)
                ImpTotIvato = CalcoloIVA(ImpTotale, intIDCodIva)
                ' This update runs before the INSERT, so it has already taken effect if the insert
                ' later fails. Loads with the causale 'Rettifica quantità' leave the last supplier
                ' unchanged.
                If strCausale <> "Rettifica quantità" Then SQL_AggiornaUltimoFornitoreInTabArticoli(intIDArt, intIDAnagrafica, SafeText(ragSoc_Nominativo))
            ElseIf strTipoMovimento = "SCARICO" Then
                ImpTotale = przUnitario * CDec(qtaScarico)
                ImpTotIvato = CalcoloIVA(ImpTotale, intIDCodIva)
            End If

            Dim strQuery As String
            ' The column list and the VALUES placeholders pair by position, while the parameters
            ' below bind by name. A new column needs an entry in both lists and a matching
            ' AddWithValue call.
            strQuery = "INSERT INTO MovimentazioneArticoli ([DataOperazione], [IDcategorie], [categoria], [IDArticolo], [CodiceArticolo], [Descrizione], [IDAnagrafica],[RagSociale_DescNominativo], [Caricato], [Scaricato], [PrezzoUnitario], [IDRegistro], [Causale], [AnnoDocumento], [percRicarico], [IDListino], [IDDocumento], [IDTipoDoc], [IDMagazzino], [IDArtAssemblato], [IDUtente], [IDAliqIva], [AliqIva], [IDAzienda], [TipoContatto], [QtaInArrivo], [PrzUnitarioIvato], [ImportoTotale], [ImportoTotIvato], [EcoContributo], [Sconto1], [Sconto2], [Sconto3], [IDDettDoc], [Magazzino], [IDTipoConto], [TipologiaConto], [TipoMovimento], [SerialeLotto], [Scadenza], [IDTipologiaArticolo], [DataFattFornitore], [NumFattFornitore], [CodProduzione],[SerialeLottoPadre],[DataProduzioneLotto],[IdFornitoreRiferimento],[NomeFornitoreRiferimento]) VALUES (@DataOperazione, @IDcategorie, @categoria, @IDArticolo, @CodiceArticolo, @Descrizione, @IDAnagrafica, @RagSociale_DescNominativo, @Caricato, @Scaricato, @PrezzoUnitario, @IDRegistro, @Causale, @AnnoDocumento, @percRicarico, @IDListino, @IDDocumento, @IDTipoDoc, @IDMagazzino, @IDArtAssemblato, @IDUtente, @IDAliqIva, @AliqIva, @IDAzienda ,@TipoContatto, @QtaInArrivo, @PrzUnitarioIvato, @ImportoTotale, @ImportoTotIvato, @EcoContributo, @Sconto1, @Sconto2, @Sconto3, @IDDettDoc, @Magazzino, @IDTipoConto, @TipologiaConto, @TipoMovimento, @SerialeLotto, @Scadenza, @IDTipologiaArticolo, @DataFattFornitore, @NumFattFornitore, @CodProduzione, @SerialeLottoPadre, @DataProduzioneLotto, @IdFornitoreRiferimento, @NomeFornitoreRiferimento) "

            Using sqlConn As SqlConnection = New SqlConnection(strConnServer)
                Using sqlComm As SqlCommand = New SqlCommand(strQuery, sqlConn)
                    ' Only the date part is stored, so the time of day in dteDataOperazione is
                    ' dropped.
                    sqlComm.Parameters.AddWithValue("@DataOperazione", dteDataOperazione.Date)
                    sqlComm.Parameters.AddWithValue("@IDcategorie", intIDCateg)
                    sqlComm.Parameters.AddWithValue("@categoria", SafeText(strCategoria))
                    sqlComm.Parameters.AddWithValue("@IDArticolo", intIDArt)
                    sqlComm.Parameters.AddWithValue("@CodiceArticolo", SafeText(strCodArt))
                    sqlComm.Parameters.AddWithValue("@Descrizione", SafeText(strDescr))
                    sqlComm.Parameters.AddWithValue("@IDAnagrafica", intIDAnagrafica)
                    sqlComm.Parameters.AddWithValue("@RagSociale_DescNominativo", SafeText(ragSoc_Nominativo))
                    ' AddWithValue infers the SQL type from each .NET value, so Single quantities
                    ' are sent as real and Decimal amounts as decimal.
                    sqlComm.Parameters.AddWithValue("@Caricato", qtaCarico)
                    sqlComm.Parameters.AddWithValue("@Scaricato", qtaScarico)
                    sqlComm.Parameters.AddWithValue("@PrezzoUnitario", przUnitario)
                    ' This routine always writes 0 to IDRegistro.
                    sqlComm.Parameters.AddWithValue("@IDRegistro", 0)
                    sqlComm.Parameters.AddWithValue("@Causale", SafeText(strCausale))
                    sqlComm.Parameters.AddWithValue("@AnnoDocumento", intAnnoDOc)
                    sqlComm.Parameters.AddWithValue("@percRicarico", percentRic)
                    sqlComm.Parameters.AddWithValue("@IDListino", intIDListino)
                    sqlComm.Parameters.AddWithValue("@IDDocumento", intIDDOc)
                    sqlComm.Parameters.AddWithValue("@IDTipoDoc", intIDTipoDoc)
                    sqlComm.Parameters.AddWithValue("@IDMagazzino", intIDMag)
                    sqlComm.Parameters.AddWithValue("@IDArtAssemblato", intIDAArtAssemblato)
                    sqlComm.Parameters.AddWithValue("@IDUtente", intID_Utente)
                    sqlComm.Parameters.AddWithValue("@IDAliqIva", intIDCodIva)
                    sqlComm.Parameters.AddWithValue("@AliqIva", Aliq_IVA)
                    ' The company comes from the shared intIDAziendaCorrente, not from an
                    ' argument.
                    sqlComm.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
                    sqlComm.Parameters.AddWithValue("@TipoContatto", intIDTipoContatto)
                    sqlComm.Parameters.AddWithValue("@QtaInArrivo", valQtaInArrivo)
                    ' The VAT-inclusive unit price is computed here from the net unit price and
                    ' the VAT code, independent of the quantity.
                    sqlComm.Parameters.AddWithValue("@PrzUnitarioIvato", CalcoloIVA(przUnitario, intIDCodIva))
                    sqlComm.Parameters.AddWithValue("@ImportoTotale", ImpTotale)
                    sqlComm.Parameters.AddWithValue("@ImportoTotIvato", ImpTotIvato)
                    sqlComm.Parameters.AddWithValue("@EcoContributo", valEcoContributo)
                    sqlComm.Parameters.AddWithValue("@Sconto1", sconto1)
                    sqlComm.Parameters.AddWithValue("@Sconto2", sconto2)
                    sqlComm.Parameters.AddWithValue("@Sconto3", sconto3)
                    sqlComm.Parameters.AddWithValue("@IDDettDoc", intIDDettDoc)
                    sqlComm.Parameters.AddWithValue("@Magazzino", SafeText(strMagazzino))
                    sqlComm.Parameters.AddWithValue("@IDTipoConto", intIDTipoCOnto)
                    sqlComm.Parameters.AddWithValue("@TipologiaConto", SafeText(strTipologiaConto))
                    sqlComm.Parameters.AddWithValue("@TipoMovimento", SafeText(strTipoMovimento))
                    ' Empty lot numbers, supplier invoice numbers and parent lots are stored as
                    ' NULL rather than as empty strings. Lot filters such as the one in
                    ' SQL_RicavaGiacenzaArticoloPerTipologiaArt therefore do not match these rows.
                    If Len2(NumSerialeLotto) = 0 Then
                        sqlComm.Parameters.AddWithValue("@SerialeLotto", DBNull.Value)
                    Else
                        sqlComm.Parameters.AddWithValue("@SerialeLotto", NumSerialeLotto)
                    End If
                    sqlComm.Parameters.AddWithValue("@Scadenza", DbDateOrNull(DataScadLotto))
                    sqlComm.Parameters.AddWithValue("@DataFattFornitore", DbDateOrNull(DataFattFornitore))
                    sqlComm.Parameters.AddWithValue("@DataProduzioneLotto", DbDateOrNull(DataProduzione))
                    sqlComm.Parameters.AddWithValue("@IDTipologiaArticolo", IntIDTipologiaArt)
                    If Len2(strNumFattFornitore) = 0 Then
                        sqlComm.Parameters.AddWithValue("@NumFattFornitore", DBNull.Value)
                    Else
                        sqlComm.Parameters.AddWithValue("@NumFattFornitore", strNumFattFornitore)
                    End If

                    sqlComm.Parameters.AddWithValue("@CodProduzione", intCodProduzione)
                    If Len2(strSerialeLottoPadre) = 0 Then
                        sqlComm.Parameters.AddWithValue("@SerialeLottoPadre", DBNull.Value)
                    Else
                        sqlComm.Parameters.AddWithValue("@SerialeLottoPadre", strSerialeLottoPadre)
                    End If

                    sqlComm.Parameters.AddWithValue("@IdFornitoreRiferimento", intIDFornitoreRif)
                    sqlComm.Parameters.AddWithValue("@NomeFornitoreRiferimento", SafeText(strUltimoFornitore))

                    ' The connection opens only after every parameter is set. Both Using blocks
                    ' dispose the command and the connection even when ExecuteNonQuery throws.
                    sqlConn.Open()
                    ' Execute the INSERT statement.
                    sqlComm.ExecuteNonQuery()
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show("Errore durante l'inserimento del movimento elemento assemblato." & vbCrLf & ex.Message, "Movimenti magazzino", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the next production code for the current company: the highest stored CodProduzione
    ''' plus 1, or 1 when the company has none, because MAX over no rows is NULL. Example: a highest
    ''' code of 41 gives 42. The code is only computed here, and nothing is written.
    ''' </summary>
    Public Function SQL_NuovoCodProduzione() As Integer

        Dim strSQL As String
        Dim NuovoCodice As Integer

        strSQL = "SELECT MAX(CodProduzione) AS LastCodProduzione FROM MovimentazioneArticoli" &
                " WHERE (IDAzienda = '" & intIDAziendaCorrente & "')"

        Using objConn As New SqlConnection(strConnServer)
            Dim MyComd As New SqlCommand(strSQL, objConn)
            Try
                objConn.Open()
                ' DBNull is the only case treated as empty. A stored maximum of 0 takes the else
                ' branch and also gives 1.
                If (MyComd.ExecuteScalar() Is DBNull.Value) Then
                    NuovoCodice = 1
                Else
                    NuovoCodice = Convert.ToInt32(MyComd.ExecuteScalar())
                    NuovoCodice = NuovoCodice + 1
                End If

                objConn.Close()

                Return NuovoCodice

            Catch ex As Exception
                Console.WriteLine(ex.Message)
                ' Errors are logged and rethrown, so callers must handle a failed lookup.
                Throw
            End Try
        End Using

    End Function

End Module
