Imports System.Data.SqlClient
''' <summary>
''' Maps country names to towns-database tables and back, and runs queries against the dbComuni
''' database on the same server as the main connection; table names come from _ClNomeTabella and are
''' quoted by _NomeTabellaSql, while filter values always travel as parameters.
''' </summary>
Public Class Class_DbComuni

    ''' <summary>
    ''' Returns the towns table for a country name, so "Germania" gives "GEO_GERMANIA"; any name not
    ''' listed, including an empty one, gives an empty string, which callers must check before
    ''' building a query with it.
    ''' </summary>
    Public Function _ClNomeTabella(strNazione As String) As String
        '------------------------------------------------------
        '| Funzione che ricava il nome della tabella di elenco 
        '| città negli Stati dell'Unione Europea
        '| Sfrutto le tabelle che ho importato da Access e che
        '| elencano i nomi dei comuni Italiani(it_) e dell'ES(eu0)
        '------------------------------------------------------
        '
        Select Case strNazione
            ' Each pair here must stay the mirror of a case in _ClNomeNazione, so that a name sent
            ' through both functions comes back unchanged.
            Case "Liechtenstein"
                strNazione = "GEO_LINCHTEIN"
            Case "Ungheria"
                strNazione = "GEO_HUNGHERIA"
            Case "Lussemburgo"
                strNazione = "GEO_LUXEMBURGO"
            Case "Slovacchia"
                strNazione = "GEO_SLOVACCHIA"
            Case "Norvegia"
                strNazione = "GEO_NORVEGIA"
            Case "Olanda"
                strNazione = "GEO_OLANDA"
            Case "Danimarca"
                strNazione = "GEO_DANIMARCA"
            Case "Germania"
                strNazione = "GEO_GERMANIA"
            Case "Italia"
                strNazione = "GEO_ITALIA"
            Case "Finlandia"
                strNazione = "GEO_FINLANDIA"
            Case "Polonia"
                strNazione = "GEO_POLONIA"
            Case "Belgio"
                strNazione = "GEO_BELGIO"
            Case "Repubblica ceca"
                strNazione = "GEO_CECOSLOV"
            Case "Romania"
                strNazione = "GEO_ROMANIA"
            Case "Francia"
                strNazione = "GEO_FRANCIA"
            Case "Austria"
                strNazione = "GEO_AUSTRIA"
            Case "Portogallo"
                strNazione = "GEO_PORTOGALLO"
            ' Unknown names fall through to an empty string rather than an exception.
            Case Else
                strNazione = ""
        End Select

        Return strNazione
    End Function
    ''' <summary>
    ''' Inverse of _ClNomeTabella, so "GEO_CECOSLOV" gives "Repubblica ceca"; a table name not
    ''' listed gives an empty string.
    ''' </summary>
    Public Function _ClNomeNazione(strTabella As String) As String
        '------------------------------------------------------
        '| Funzione che ricava il noem dello Stato
        '| tramite il nome della tabella di elenco 
        '| città negli Stati dell'Unione Europea
        '| Sfrutto le tabelle che ho importato da Access e che
        '| elencano i nomi dei comuni Italiani(it_) e dell'ES(eu0)
        '------------------------------------------------------
        '
        Select Case strTabella
            Case "GEO_LINCHTEIN"
                strTabella = "Liechtenstein"
            Case "GEO_HUNGHERIA"
                strTabella = "Ungheria"
            Case "GEO_LUXEMBURGO"
                strTabella = "Lussemburgo"
            Case "GEO_SLOVACCHIA"
                strTabella = "Slovacchia"
            Case "GEO_NORVEGIA"
                strTabella = "Norvegia"
            Case "GEO_OLANDA"
                strTabella = "Olanda"
            Case "GEO_DANIMARCA"
                strTabella = "Danimarca"
            Case "GEO_GERMANIA"
                strTabella = "Germania"
            Case "GEO_ITALIA"
                strTabella = "Italia"
            Case "GEO_FINLANDIA"
                strTabella = "Finlandia"
            Case "GEO_POLONIA"
                strTabella = "Polonia"
            Case "GEO_BELGIO"
                strTabella = "Belgio"
            Case "GEO_CECOSLOV"
                strTabella = "Repubblica ceca"
            Case "GEO_ROMANIA"
                strTabella = "Romania"
            Case "GEO_FRANCIA"
                strTabella = "Francia"
            Case "GEO_AUSTRIA"
                strTabella = "Austria"
            Case "GEO_PORTOGALLO"
                strTabella = "Portogallo"
            Case Else
                strTabella = ""
        End Select

        Return strTabella
    End Function

    ''' <summary>
    ''' Runs a query that takes no parameters by passing an empty parameter array to
    ''' _DSdbComuniParam.
    ''' </summary>
    Public Function _DSdbComuni(ByVal strSQL As String, srcTableName As String) As DataSet
        '----------------------------------------------------
        '| Funzione che restituisce un DataSet
        '----------------------------------------------------
        '| SOLO DATI QUALSIASI Tabella
        '----------------------------------------------------
        '
        Return _DSdbComuniParam(strSQL, srcTableName, New SqlParameter() {})
    End Function

    ''' <summary>
    ''' Fills a new DataSet with the query result, in a table named by srcTableName; errors from
    ''' opening or filling are not caught and reach the caller.
    ''' </summary>
    Private Function _DSdbComuniParam(ByVal strSQL As String, srcTableName As String, Parametri As SqlParameter()) As DataSet
        ' Only the Data Source of the main connection string is kept, so the server matches while
        ' the database and login below are fixed here.
        Dim strServerName = (New SqlConnectionStringBuilder(DB_connessione.strConnServer))("Data Source").ToString
        ' The login of the main connection string is used against dbComuni (no Windows
        ' authentication under Mono), so that login needs rights on that database.
        Dim strConn = DB_connessione.ChangeDatabaseInConnectionString(DB_connessione.strConnServer, "dbComuni")
        Dim ConnObj = New SqlConnection(strConn)
        ConnObj.Open()
        Try

        Dim DSet As New DataSet
        DSet.Reset()
        ' The adapter gets the connection string rather than ConnObj, so Fill opens and closes a
        ' connection of its own.
        Dim CreaDataAdapter As New SqlDataAdapter(strSQL, strConn)
        ' Parameters are bound to the SELECT command before Fill runs it; with an empty array the
        ' text runs as written.
        CreaDataAdapter.SelectCommand.Parameters.AddRange(Parametri)
        CreaDataAdapter.Fill(DSet, srcTableName)
        _DSdbComuniParam = DSet


        Finally
            ConnObj.Close()
        End Try
    End Function

    ''' <summary>
    ''' Table names cannot be sent as parameters, so the trimmed name is wrapped as an identifier
    ''' instead, " GEO_ITALIA " becoming "[GEO_ITALIA]", with any closing bracket in it doubled.
    ''' </summary>
    Private Function _NomeTabellaSql(strNomeTab As String) As String
        Using Builder As New SqlCommandBuilder()
            Return Builder.QuoteIdentifier(Trim(strNomeTab))
        End Using
    End Function

    ''' <summary>
    ''' Runs a parameterless scalar query through _sqlScalarParam_int and returns its integer.
    ''' </summary>
    Public Function _sqlScalar_int(ByVal Comando As String) As Integer
        '----------------------------------------------------
        '| Funzione che restituisce un valore INTERO 
        '| tramite comando ESEGUISCALA(Comando As String)
        '----------------------------------------------------
        '
        '| DOCUMENTAZIONE INTERNET
        '| Stringa connessione
        '| http://csharp.net-informations.com/communications/sql-ado.htm
        '| ExecuteScalar-Method
        '| https://msdn.microsoft.com/en-us/library/system.data.sqlclient.sqlcommand.executescalar(v=vs.110).aspx
        '
        Return _sqlScalarParam_int(Comando, New SqlParameter() {})
    End Function

    ''' <summary>
    ''' Opens its own connection to dbComuni, runs the command and turns the first column of the
    ''' first row into an Integer.
    ''' </summary>
    Private Function _sqlScalarParam_int(ByVal Comando As String, Parametri As SqlParameter()) As Integer
        ' Same server derivation and fixed database as _DSdbComuniParam, so both helpers always
        ' reach the same data.
        Dim strServerName = (New System.Data.SqlClient.SqlConnectionStringBuilder(DB_connessione.strConnServer))("Data Source").ToString
        Dim strConn = DB_connessione.ChangeDatabaseInConnectionString(DB_connessione.strConnServer, "dbComuni")

        Dim ConnObj = New SqlConnection(strConn)
        ConnObj.Open()
        Try

        'Numero dei Comuni
        '
        Dim CmdObj As SqlCommand
        CmdObj = ConnObj.CreateCommand()
        CmdObj.CommandText = Comando
        CmdObj.Parameters.AddRange(Parametri)

        ' A database NULL becomes 0, so an aggregate over no rows reads as zero instead of failing
        ' in CInt.
        If CmdObj.ExecuteScalar Is DBNull.Value Then
            _sqlScalarParam_int = 0
        Else
            _sqlScalarParam_int = CInt(CmdObj.ExecuteScalar())
        End If

        Finally
            ConnObj.Close()
        End Try
        Return _sqlScalarParam_int
    End Function
    ''' <summary>
    ''' Counts the rows of a towns table, either all of them or those whose Comune matches the given
    ''' pattern.
    ''' </summary>
    Public Function ContaNumRecord_Comuni(strComune As String, strNomeTab As String) As Integer
        '--------------------------------------------------------
        '| Funzione che restituisce un valore INTERO 
        '--------------------------------------------------------
        '| Economia
        '| Conta Nr. Record Totali ricercati nella Tabella
        '| per Comune
        '--------------------------------------------------------
        Dim strSQL As String
        Dim strFiltroComune As String
        Dim Parametri As SqlParameter() = {}
        '--------------------------------------------------------
        If Trim(strComune) <> String.Empty Then
            ' LIKE lets the caller pass wildcards, so "Roma%" counts every town starting with
            ' Roma, while a value without wildcards counts exact matches only.
            strFiltroComune = " WHERE Comune LIKE @Comune"
            Parametri = New SqlParameter() {New SqlParameter("@Comune", Trim(strComune))}
        Else
            ' A blank or whitespace name drops the filter and the whole table is counted.
            strFiltroComune = ""
        End If
        '--------------------------------------------------------
        strSQL = "SELECT COUNT(*) FROM " & _NomeTabellaSql(strNomeTab) & " " & strFiltroComune
        '--------------------------------------------------------
        'Codice ADO .NET
        '
        ContaNumRecord_Comuni = _sqlScalarParam_int(strSQL, Parametri)
    End Function
    ''' <summary>
    ''' Returns the towns of a table with postcode, province, regions and country, filtered by name
    ''' or by ID; if both or neither are given, every row with a positive IDComune is returned,
    ''' sorted by Comune.
    ''' </summary>
    Public Function DSFiltraDatiComune( _
                        strComune As String,
                        Optional intIDComune As Integer = 0,
                        Optional strNomeTab As String = "" _
                        ) As DataSet

        '
        Dim strFiltroTrovaComune As String
        Dim Parametri As SqlParameter() = {}
        ' The name filter applies only when a name is given and the ID is zero, so the ID wins
        ' only when the name is empty.
        If VerificaLunghezzaNulla.Len2(strComune) <> 0 And intIDComune = 0 Then
            '
            strFiltroTrovaComune = " AND Comune = @Comune"
            Parametri = New SqlParameter() {New SqlParameter("@Comune", Trim(strComune))}
        ElseIf VerificaLunghezzaNulla.Len2(strComune) = 0 And intIDComune <> 0 Then
            strFiltroTrovaComune = " AND IDComune = @IDComune"
            ' The parameter type is set explicitly so the ID is compared as an integer.
            Dim ParID As New SqlParameter("@IDComune", SqlDbType.Int)
            ParID.Value = intIDComune
            Parametri = New SqlParameter() {ParID}
        Else
            strFiltroTrovaComune = ""
        End If


        ' The fixed "IDComune > 0" clause lets each optional filter start with AND; rows with zero
        ' or negative IDs are never returned.
        Dim strSQL As String = "SELECT " &
                                      "IDComune, " &
                                      "Comune, " &
                                      "CAP, " &
                                      "SiglaProvincia, " &
                                      "Regione2, " &
                                      "Regione1," &
                                      "Nazione " &
                                "FROM " & _NomeTabellaSql(strNomeTab) & " " &
                                "WHERE IDComune > 0 " &
                                strFiltroTrovaComune &
                                " ORDER BY Comune"
        Dim DSet As New DataSet
        '
        Return _DSdbComuniParam(strSQL, strNomeTab, Parametri)
    End Function
End Class
