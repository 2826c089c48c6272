Imports System.Data.SqlClient
Imports System.Text

''' <summary>
''' Counts the rows in each business table and loads selected tables into datasets so that backup
''' routines can size and copy the data. Every count function follows the same steps. It builds a
''' fixed COUNT(*) statement, opens a fresh connection inside a Using block, reads the single value
''' with ExecuteScalar and returns it. Most counters swallow any error and return 0, while the
''' ANAGRAFICA and TabDocumenti counters pass the error on to the caller. The
''' dataset loaders turn an optional id string into an integer, add a WHERE clause only when an id
''' is given, and fill a new DataSet whose table carries the source table's name. Apart from the
''' connection strings they read, the functions share no state, so they can be called in any order.
''' </summary>
Module ModSQL_FunzioniPerBackupDati

    '*** ARCHIVIO
    '*** DEVE ESSERE IMPORTATO IN OGNI ARCHIVIO
    '*** DEVE ESSERE IMPORTATO IN OGNI ARCHIVIO
    '*** DEVE ESSERE IMPORTATO IN OGNI ARCHIVIO


    '<<<<<<<<<<<<<<<< --- VERIFICATO --- >>>>>>>>>>>>>>>>>>>
    Public Function ContaNumRecord_TabellaUnitaMisura() As Int32
        ' Starts at 0 and stays 0 if opening or querying fails, so an error and an empty table
        ' return the same value.
        Dim conta As Int32 = 0
        Dim SQLStm As String
        ' The column alias does not affect the result, because ExecuteScalar reads the first
        ' column of the first row by position.
        SQLStm = " SELECT COUNT(*) AS conta FROM TabellaUnitaMisura "

        ' Unlike every other function in this module, this one connects through
        ' _connectStringAMDatabase instead of strConnServer, so it counts the table in whatever
        ' database that string points to.
        Using cn1 As New SqlConnection(_connectStringAMDatabase)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                ' COUNT(*) always returns exactly one row, so ExecuteScalar yields a number, and
                ' an empty table gives 0 rather than Nothing.
                conta = Convert.ToInt32(cmd.ExecuteScalar())
            Catch ex As Exception
                ' Errors are only written to the console and are never rethrown, so the caller
                ' gets 0 and no signal that anything went wrong.
                Console.WriteLine(ex.Message)
            End Try
        End Using

        ' On success this is the table's row count; after any exception it is still the initial 0.
        Return conta

    End Function

    '<<<<<<<<<<<<<<<< --- VERIFICATO --- >>>>>>>>>>>>>>>>>>>
    Public Function ContaNumRecord_Anagrafica() As Int32
        Dim conta As Int32 = 0
        Dim SQLStm As String
        SQLStm = " SELECT COUNT(*) AS Tab_aNAGRAFICA FROM ANAGRAFICA "

        ' The Using block disposes the connection on every path, including when Open or
        ' ExecuteScalar throws.
        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                ' Closing here is optional, because leaving the Using block closes the connection
                ' as well.
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                Throw
            End Try
        End Using

        Return conta

    End Function

    '<<<<<<<<<<<<<<<< --- VERIFICATO --- >>>>>>>>>>>>>>>>>>>
    Public Function ContaNumRecord_CATEGORIE() As Int32
        Dim conta As Int32 = 0
        Dim SQLStm As String
        ' Counts every row with no filter, like every counter in this module.
        SQLStm = " SELECT COUNT(*) AS CATEG FROM CATEGORIE "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta

    End Function

    '<<<<<<<<<<<<<<<< --- VERIFICATO --- >>>>>>>>>>>>>>>>>>>
    Public Function ContaNumRecord_TabellaCodiciIva() As Int32
        Dim conta As Int32 = 0
        Dim SQLStm As String
        SQLStm = " SELECT COUNT(*) AS TabellaCodiciIva FROM TabellaCodiciIva "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                ' There is no explicit Close in this function, and disposal at End Using closes
                ' the connection instead.
                conta = Convert.ToInt32(cmd.ExecuteScalar())
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function



    '<<<<<<<<<<<<<<<< --- VERIFICATO --- >>>>>>>>>>>>>>>>>>>
    Public Function ContaNumRecord_Listini() As Int32
        Dim conta As Int32 = 0
        Dim SQLStm As String
        ' The count comes from TabListiniPrezzi, a table whose name differs from the function
        ' name.
        SQLStm = " SELECT COUNT(*) AS Tab_ListiniPrezzi FROM TabListiniPrezzi "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function


    ''' <summary>
    ''' Follows the same pattern as the counters above and returns a typed Int32.
    ''' </summary>
    Public Function ContaNumRecord_TabNumerazioneSec() As Int32
        Dim conta As Int32 = 0
        Dim SQLStm As String
        SQLStm = " SELECT COUNT(*) AS conta FROM TabNumerazioneSec "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function

    ''' <summary>
    ''' The function has no As clause, so it returns Object holding a boxed Int32, and callers that
    ''' need a number must convert it.
    ''' </summary>
    Public Function ContaNumRecord_TabModalitàPagamento()
        Dim conta As Int32 = 0
        Dim SQLStm As String
        ' The table name is spelled without the accented letter in the function name, so a search
        ' for the table must use this spelling.
        SQLStm = " SELECT COUNT(*) AS conta FROM TabModalitaPagamento "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function

    ''' <summary>
    ''' This counter also lacks an As clause and returns Object, as do the following counters up to
    ''' ContaNumRecord_TabPrimaNotaContabile.
    ''' </summary>
    Public Function ContaNumRecord_TabDocumenti()
        Dim conta As Int32 = 0
        Dim SQLStm As String
        SQLStm = " SELECT COUNT(*) AS conta FROM TabDocumenti "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                Throw
            End Try
        End Using

        Return conta
    End Function
    Public Function ContaNumRecord_TabDocumenti_Dettagli()
        Dim conta As Int32 = 0
        Dim SQLStm As String
        ' Counts the detail table TabDocumenti_Dettaglio, so its total is independent of the
        ' header count from ContaNumRecord_TabDocumenti.
        SQLStm = " SELECT COUNT(*) AS conta FROM TabDocumenti_Dettaglio "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function

    Public Function ContaNumRecord_TabPagamenti()
        Dim conta As Int32 = 0
        Dim SQLStm As String
        SQLStm = " SELECT COUNT(*) AS conta FROM TabPagamenti "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function

    Public Function ContaNumRecord_TabRegFatturaPagamenti_Dettaglio()
        Dim conta As Int32 = 0
        Dim SQLStm As String
        SQLStm = " SELECT COUNT(*) AS conta FROM TabRegFatturaPagamenti_Dettaglio "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function

    Public Function ContaNumRecord_SpeseCalcolate()
        Dim conta As Int32 = 0
        Dim SQLStm As String
        SQLStm = " SELECT COUNT(*) AS conta FROM SpeseCalcolate "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function

    Public Function ContaNumRecord_SpeseDoc()
        Dim conta As Int32 = 0
        Dim SQLStm As String
        ' Reads SpeseDocumento, although the function name is shortened to SpeseDoc.
        SQLStm = " SELECT COUNT(*) AS conta FROM SpeseDocumento "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function

    Public Function ContaNumRecord_TabPrimaNota()
        Dim conta As Int32 = 0
        Dim SQLStm As String
        SQLStm = " SELECT COUNT(*) AS conta FROM TabPrimaNota "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function

    Public Function ContaNumRecord_TabPrimaNotaContabile()
        Dim conta As Int32 = 0
        Dim SQLStm As String
        ' Counts TabPrimaNotaContabile, which is separate from the TabPrimaNota table counted just
        ' above.
        SQLStm = " SELECT COUNT(*) AS conta FROM TabPrimaNotaContabile "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function

    '<<<<<<<<<<<<<<<< --- VERIFICATO --- >>>>>>>>>>>>>>>>>>>
    Public Function ContaNumRecord_TabListiniDescrizione() As Int32
        Dim conta As Int32 = 0
        Dim SQLStm As String
        ' The alias repeats the table name, but, as in the other counters, only the single value's
        ' position matters.
        SQLStm = " SELECT COUNT(*) AS TabListiniDescrizione FROM TabListiniDescrizione "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function
    ''' <summary>
    ''' This counter and the ones below it up to TabPromemoriaConti declare Int32 again and close
    ''' the connection only through disposal.
    ''' </summary>
    Public Function ContaNumRecord_ARTICOLI_CLIENTE() As Int32
        Dim conta As Int32 = 0
        Dim SQLStm As String
        SQLStm = " SELECT COUNT(*) AS ARTICOLI_CLIENTE FROM ARTICOLI_CLIENTE "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function

    Public Function ContaNumRecord_ARTICOLI_PROD() As Int32
        Dim conta As Int32 = 0
        Dim SQLStm As String
        SQLStm = " SELECT COUNT(*) AS conta FROM ARTICOLI_PROD "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function

    '<<<<<<<<<<<<<<<< --- VERIFICATO --- >>>>>>>>>>>>>>>>>>>
    Public Function ContaNumRecord_DestinazioneMerce() As Int32
        Dim conta As Int32 = 0
        Dim SQLStm As String
        SQLStm = " SELECT COUNT(*) AS conta FROM DestinazioneMerce "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function

    Public Function ContaNumRecord_TabBanche() As Int32
        Dim conta As Int32 = 0
        Dim SQLStm As String
        SQLStm = " SELECT COUNT(*) AS conta FROM TabBanche "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function


    Public Function ContaNumRecord_TabPromemoriaConti() As Int32
        Dim conta As Int32 = 0
        Dim SQLStm As String
        SQLStm = " SELECT COUNT(*) AS conta FROM TabPromemoriaConti "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function


    Public Function ContaNumRecord_TabMovimenti() As Int32
        Dim conta As Int32 = 0
        Dim SQLStm As String
        ' Counts MovimentazioneArticoli, a table whose name does not match the function name, so
        ' search by table name when tracing where this data comes from.
        SQLStm = " SELECT COUNT(*) AS conta FROM MovimentazioneArticoli "

        Using cn1 As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand = New SqlCommand(SQLStm, cn1)
            Try
                cn1.Open()
                conta = Convert.ToInt32(cmd.ExecuteScalar())
                cn1.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return conta
    End Function





    ''' <summary>
    ''' Loads TabRegFatturaPagamenti_Dettaglio into a new DataSet, either the whole table or only
    ''' the rows of one IDDocumento. Exceptions from parsing, opening or filling are not caught here
    ''' and reach the caller.
    ''' </summary>
    Public Function DSTabRegFatturaPagamenti_Dettaglio(ByVal strintIDDoc As String) As DataSet
        Dim Sql As StringBuilder = New StringBuilder()

        ' In VB, comparing a String with Nothing through <> treats Nothing as an empty string, so
        ' both Nothing and "" skip the filter and load every row.
        If strintIDDoc <> Nothing Then
            ' Only the parsed integer reaches the SQL text. A non-numeric id throws
            ' FormatException, and one outside the Int32 range throws OverflowException, both
            ' before any connection is opened.
            Dim intIDDoc As Integer = Convert.ToInt32(strintIDDoc)
            ' For example, strintIDDoc "42" gives WHERE IDDocumento = '42', with the number
            ' written inside quotes.
            Sql.Append("WHERE IDDocumento = '" & intIDDoc & "'")
        End If

        ' Substring(0) returns the whole builder text. With no id the statement selects the full
        ' table, and since there is no ORDER BY the rows come back in whatever order the server
        ' returns them.
        Dim SelectSql As String = "SELECT * FROM TabRegFatturaPagamenti_Dettaglio " + Sql.ToString.Substring(0)

        Dim Sql_connection As SqlConnection = New SqlConnection(strConnServer)
        Dim Sql_adapter As SqlDataAdapter = New SqlDataAdapter(SelectSql, Sql_connection)
        Dim ds As DataSet = New DataSet()

        ' Fill leaves a connection open if it was already open before the call, which is why an
        ' explicit Close follows it.
        Try
            Sql_connection.Open()
            ' The DataTable inside the DataSet is named after the source table, so callers look it up
            ' by that name in ds.Tables.
            Sql_adapter.Fill(ds, "TabRegFatturaPagamenti_Dettaglio")
        Finally
            Sql_connection.Close()
        End Try

        Return ds
    End Function


    ''' <summary>
    ''' Loads ARTICOLI_CLIENTE, either in full or as the single row matching ID, always sorted by
    ''' ID.
    ''' </summary>
    Public Function SQL_DSARTICOLI_CLIENTE(strID As String) As DataSet
        Dim Sql As StringBuilder = New StringBuilder()

        If strID <> Nothing Then
            ' The same parsing rules apply here: a non-numeric or out-of-range id throws before
            ' the query is built.
            Dim intID As Integer = Convert.ToInt32(strID)
            Sql.Append("WHERE ID = '" & intID & "'")
        End If

        ' For example, strID "7" produces SELECT * FROM ARTICOLI_CLIENTE WHERE ID = '7'ORDER BY
        ' ID, where the closing quote separates the literal from ORDER BY. With no id, the text
        ' becomes SELECT * FROM ARTICOLI_CLIENTE ORDER BY ID over all rows.
        Dim SelectSql As String = "SELECT * FROM ARTICOLI_CLIENTE " + Sql.ToString.Substring(0) + "ORDER BY ID"

        Dim Sql_connection As SqlConnection = New SqlConnection(strConnServer)
        Dim Sql_adapter As SqlDataAdapter = New SqlDataAdapter(SelectSql, Sql_connection)
        Dim ds As DataSet = New DataSet()

        Try
            Sql_connection.Open()
            Sql_adapter.Fill(ds, "ARTICOLI_CLIENTE")
        Finally
            Sql_connection.Close()
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Works the same way as SQL_DSARTICOLI_CLIENTE, but reads ARTICOLI_PROD and names the dataset
    ''' table ARTICOLI_PROD.
    ''' </summary>
    Public Function SQL_DSARTICOLI_PROD(strID As String) As DataSet
        Dim Sql As StringBuilder = New StringBuilder()

        If strID <> Nothing Then
            Dim intID As Integer = Convert.ToInt32(strID)
            Sql.Append("WHERE ID = '" & intID & "'")
        End If

        Dim SelectSql As String = "SELECT * FROM ARTICOLI_PROD " + Sql.ToString.Substring(0) + "ORDER BY ID"

        Dim Sql_connection As SqlConnection = New SqlConnection(strConnServer)
        Dim Sql_adapter As SqlDataAdapter = New SqlDataAdapter(SelectSql, Sql_connection)
        Dim ds As DataSet = New DataSet()

        Try
            Sql_connection.Open()
            Sql_adapter.Fill(ds, "ARTICOLI_PROD")
        Finally
            Sql_connection.Close()
        End Try

        Return ds
    End Function


    ''' <summary>
    ''' Filters by IDSpesaC but sorts by Descrizione, so a full load comes back in description order
    ''' rather than id order.
    ''' </summary>
    Public Function SQL_DSSpeseCalcolate(strIDSpesaC As String) As DataSet
        Dim Sql As StringBuilder = New StringBuilder()

        If strIDSpesaC <> Nothing Then
            Dim intIDSpesaC As Integer = Convert.ToInt32(strIDSpesaC)
            Sql.Append("WHERE IDSpesaC = '" & intIDSpesaC & "'")
        End If

        ' For example, strIDSpesaC "3" gives SELECT * FROM SpeseCalcolate WHERE IDSpesaC =
        ' '3'ORDER BY Descrizione, and with no id all rows are sorted by description.
        Dim SelectSql As String = "SELECT * FROM SpeseCalcolate " + Sql.ToString.Substring(0) + "ORDER BY Descrizione"

        Dim Sql_connection As SqlConnection = New SqlConnection(strConnServer)
        Dim Sql_adapter As SqlDataAdapter = New SqlDataAdapter(SelectSql, Sql_connection)
        Dim ds As DataSet = New DataSet()

        Try
            Sql_connection.Open()
            Sql_adapter.Fill(ds, "SpeseCalcolate")
        Finally
            Sql_connection.Close()
        End Try

        Return ds
    End Function


    ''' <summary>
    ''' Loads TabPrimaNota, either in full or for one IDPrimaNota, with no ORDER BY, so callers must
    ''' not rely on row order.
    ''' </summary>
    Public Function SQL_DSTabPrimaNota(strIDPrimaNota As String) As DataSet
        Dim Sql As StringBuilder = New StringBuilder()

        If strIDPrimaNota <> Nothing Then
            Dim intIDPrimaNota As Integer = Convert.ToInt32(strIDPrimaNota)
            Sql.Append("WHERE IDPrimaNota = '" & intIDPrimaNota & "'")
        End If

        Dim SelectSql As String = "SELECT * FROM TabPrimaNota " + Sql.ToString.Substring(0)

        Dim Sql_connection As SqlConnection = New SqlConnection(strConnServer)
        Dim Sql_adapter As SqlDataAdapter = New SqlDataAdapter(SelectSql, Sql_connection)
        Dim ds As DataSet = New DataSet()

        Try
            Sql_connection.Open()
            Sql_adapter.Fill(ds, "TabPrimaNota")
        Finally
            Sql_connection.Close()
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Loads TabPrimaNotaContabile by IDPrimaNotaContabile. The dataset table is named
    ''' TabPrimaNotaContabile, not after the shorter function name.
    ''' </summary>
    Public Function SQL_DSTabPrimaNotaC(strIDPrimaNotaContabile As String) As DataSet
        Dim Sql As StringBuilder = New StringBuilder()

        If strIDPrimaNotaContabile <> Nothing Then
            Dim intIDPrimaNotaContabile As Integer = Convert.ToInt32(strIDPrimaNotaContabile)
            Sql.Append("WHERE IDPrimaNotaContabile = '" & intIDPrimaNotaContabile & "'")
        End If

        Dim SelectSql As String = "SELECT * FROM TabPrimaNotaContabile " + Sql.ToString.Substring(0)

        Dim Sql_connection As SqlConnection = New SqlConnection(strConnServer)
        Dim Sql_adapter As SqlDataAdapter = New SqlDataAdapter(SelectSql, Sql_connection)
        Dim ds As DataSet = New DataSet()

        Try
            Sql_connection.Open()
            Sql_adapter.Fill(ds, "TabPrimaNotaContabile")
        Finally
            Sql_connection.Close()
        End Try

        ' The returned DataSet always holds exactly one table, which is empty when no row matches
        ' the id.
        Return ds
    End Function

End Module
