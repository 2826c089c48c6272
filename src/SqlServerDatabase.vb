Imports System.Data.SqlClient

''' <summary>
''' Every query helper in this class chooses between two targets. When bitModalitàWeb is True and
''' the SQL text names one of the shared vehicle, planning or sync-state tables, the unchanged text
''' is forwarded to myServiceEvraLix, but only after StatoConnessione.ConnessioneInternet has been
''' checked. In every other case it runs on a new SqlConnection built from
''' DB_connessione.strConnServer. The Sincronizza* methods drop and recreate a local table, then
''' copy each server row into it one INSERT at a time, keeping the server's identity values.
''' </summary>
Public Class SqlServerDatabase
    Inherits ClScrittureContabili

    ''' <summary>
    ''' The constructor does no work. All connection strings, the web-mode flag and the service
    ''' proxy are read when each method runs, so an instance can be created before any of them is
    ''' set.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Backing store for Filename. No code in this class reads it, so a value assigned here does
    ''' not affect any query below.
    ''' </summary>
    Private _filename As String

    ''' <summary>
    ''' Because this is a Const, its value is copied into calling code at compile time. Changing it
    ''' here requires rebuilding every assembly that reads it.
    ''' </summary>
    Public Const MAIN_DATABASE_NAME As String = "AMDatabase"

    ''' <summary>
    ''' Plain pass-through property with no validation: Nothing and empty strings are stored as
    ''' given.
    ''' </summary>
    Public Property Filename() As String
        Get
            Return Me._filename
        End Get
        Set(ByVal Value As String)
            Me._filename = Value
        End Set
    End Property

    ''' <summary>
    ''' Fills a new DataSet from the connection string held in _connectStringAMDatabase, always
    ''' bypassing web mode. The single result table is named srcTableName, so callers read it back
    ''' as dst.Tables(srcTableName) or Tables(0). Exceptions are not caught and reach the caller.
    ''' </summary>
    Public Function _DataSetAMDatabase(ByVal Comando As String, ByVal srcTableName As String) As DataSet

        ' Carichiamo il Dataset 
        Dim dst As New DataSet
        ' apriamo e chiudiamo la connessione con DB usando Using

        Using cnt As New SqlConnection(_connectStringAMDatabase)
            ' The adapter is given no explicit timeout, so the SqlCommand default of 30 seconds
            ' applies, unlike the 120 seconds used by _DataSet and _DataTable.
            Dim da As New SqlDataAdapter
            da.SelectCommand = New SqlCommand(Comando, cnt)
            ' If the connection is closed, Fill opens it and closes it again when done. That is
            ' why no Open call appears here. If the query returns several result sets, the extra
            ' tables are named srcTableName1, srcTableName2 and so on.
            da.Fill(dst, srcTableName)
            ' Returning inside Using disposes the connection before the caller receives dst. The
            ' DataSet holds its rows in memory, so it stays usable after the connection is gone.
            Return dst
        End Using
    End Function


    ''' <summary>
    ''' Returns the first column of the first row as an Integer, read from the database behind
    ''' _connectStringAMDatabase. For example, "SELECT COUNT(*) FROM T" on a table with 4 rows gives
    ''' 4. Nothing here catches errors or routes to web mode.
    ''' </summary>
    Public Function _sqlScalar_intAllDB(ByVal Comando As String) As Integer
        Using cnt As New SqlConnection(_connectStringAMDatabase)
            Dim count As Integer = 0
            Dim cmd As New SqlCommand(Comando, cnt)
            ' Opening through cmd.Connection opens cnt itself, so the Using block closes it on
            ' exit.
            cmd.Connection.Open()
            ' The command is executed once for this DBNull test and again on the line that reads
            ' the value. An aggregate over no rows, such as MAX on an empty table, returns DBNull
            ' and yields 0. A query that returns no row gives Nothing, which fails this test and
            ' then converts to 0.
            If cmd.ExecuteScalar Is DBNull.Value Then
                count = 0
            Else
                ' The Object result is converted implicitly to Integer. A numeric 12.7 becomes 13,
                ' a bigint over 2147483647 raises OverflowException, and non-numeric text raises
                ' InvalidCastException.
                count = cmd.ExecuteScalar
            End If
            Return count
        End Using

    End Function

    ''' <summary>
    ''' String version of the scalar read against _connectStringAMDatabase. Both DBNull and Nothing
    ''' become "". Any other value goes through ToString, so a decimal 3.5 comes back in the current
    ''' culture's format, for example "3,5" under an Italian locale.
    ''' </summary>
    Public Function sqlScalar_str_AMDatabase(ByVal Comando As String) As String
        Try
            Using cnt As New SqlConnection(_connectStringAMDatabase)
                Dim str As String
                Dim cmd As New SqlCommand(Comando, cnt)
                cmd.Connection.Open()
                ' VB's Or does not short-circuit, so both operands run here. A non-null result
                ' therefore executes the command three times: twice in the condition and once for
                ' the value.
                If cmd.ExecuteScalar Is DBNull.Value Or cmd.ExecuteScalar Is Nothing Then
                    str = ""
                Else
                    str = cmd.ExecuteScalar.ToString
                End If
                Return str
            End Using
        Catch ex As Exception
            ' After the message the function ends without a Return, so the caller receives Nothing
            ' rather than "". Callers that call string methods on the result need to test for
            ' Nothing.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function


    ''' <summary>
    ''' Same conversion rules as _sqlScalar_intAllDB, but the caller chooses the database through
    ''' strConn. An empty or malformed strConn makes Open or the SqlConnection constructor throw,
    ''' and that exception reaches the caller uncaught.
    ''' </summary>
    Public Function _sqlScalar_intAMDatabase(ByVal Comando As String, ByVal strConn As String) As Integer
        Dim count As Integer = 0
        Using cnt As New SqlConnection(strConn)
            Dim cmd As New SqlCommand(Comando, cnt)
            cmd.Connection.Open()
            If cmd.ExecuteScalar Is DBNull.Value Then
                count = 0
            Else
                count = cmd.ExecuteScalar
            End If
            Return count
        End Using

    End Function


    ''' <summary>
    ''' Loads a query into a DataSet whose table is named srcTableName. In web mode, a table name
    ''' from the list below sends the query to the web service instead of the local server. Local
    ''' errors are reported with a message box and do not propagate, so the caller always gets a
    ''' DataSet back on the local path, possibly with no tables.
    ''' </summary>
    Public Function _DataSet(ByVal Comando As String, ByVal srcTableName As String) As DataSet

        ' Routing uses the srcTableName argument, not the SQL text. For example, "SELECT * FROM
        ' TabPlanning" filled under the name "Planning" runs locally even in web mode.
        If bitModalitàWeb = True Then
            ' Each name must match exactly. "TabVeicoli_Marche" is routed, but
            ' "TabVeicoli_Marche2" or a name with trailing spaces falls through to the local
            ' server.
            If srcTableName = "TabVeicoli_Automezzi" Or
                    srcTableName = "TabVeicoli_TipoScadenze" Or
                srcTableName = "TabVeicoli_ScadenzeAuto" Or
                srcTableName = "TabVeicoli_Marche" Or
                srcTableName = "TabVeicoli_Optional" Or
                srcTableName = "TabVeicoli_OptionalsCaricato" Or
                srcTableName = "TabVeicoli_SchedaCliente" Or
                srcTableName = "TabVeicoli_StatoLavoro" Or
                srcTableName = "TabVeicolo_Tipo" Or
                srcTableName = "TabPlanning" Or
                    srcTableName = "TabRisorsePlanning" Or
                    srcTableName = "TabElencoCasse" Or
                    srcTableName = "TabVeicoli_Modelli" Or
                    srcTableName = "TabModello_Tipo_Serie" Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' With no connection the user is warned and nothing is queried.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Exit Function leaves the implicit result unset, so the caller receives
                    ' Nothing here, not an empty DataSet. Code that reads .Tables(0) straight
                    ' after this call must check for Nothing first.
                    Exit Function
                End If
                '    chiama il webservice
                ' The service's DataSet is returned as delivered. No local copy is written, so a
                ' later local query on the same table will not see these rows.
                Return myServiceEvraLix._DataSet(Comando, srcTableName)
            End If
        End If

        ' Created before the Try so that a failed query still returns an object. In that case it
        ' may have no tables, and Tables(0) would throw.
        Dim dst As New DataSet
        Try
            ' apriamo e chiudiamo la connessione con DB usando Using

            Using cnt As New SqlConnection(DB_connessione.strConnServer)

                ' A nested Using disposes the command before the connection, and the adapter
                ' (itself in a Using) is disposed before both.
                Using cmd As New SqlCommand(Comando, cnt)
                    ' Imposta un tempo di attesa maggiore
                    cmd.CommandTimeout = 120  ' tempo di attesa 120 secondi

                    ' Utilizza SqlDataAdapter per riempire il DataSet
                    Using da As New SqlDataAdapter(cmd)
                        ' Fill opens and closes the connection itself because cnt is never opened
                        ' explicitly.
                        da.Fill(dst, srcTableName)
                    End Using
                End Using
            End Using
        Catch sqlEx As SqlException
            ' Gestione dell'eccezione di timeout SQL
            If sqlEx.Number = -2 Then
                ' SqlException.Number -2 is the client-side timeout code reported by SqlClient,
                ' raised here after the 120-second CommandTimeout. After either message the method
                ' continues to the final Return with whatever Fill loaded.
                MessageBox.Show("Timeout SQL: la query ha impiegato troppo tempo.")
            Else
                ' Per altri errori SQL, puoi gestire in modo appropriato
                MessageBox.Show("Errore SQL: " & sqlEx.Message)
            End If

        Catch ex As Exception
            ' Gestione generale delle eccezioni
            MessageBox.Show("Errore generale: " & ex.Message)

        End Try
        ' The same DataSet is returned on success and on failure. Callers tell the two apart only
        ' by table and row counts.
        Return dst

    End Function


    ''' <summary>
    ''' Executes a statement that returns no rows. In web mode, text that mentions one of the routed
    ''' tables right after FROM, UPDATE or INTO goes to myServiceEvraLix._sql_comando. All other
    ''' text runs on the local server. Nothing is returned, so callers cannot learn the number of
    ''' affected rows.
    ''' </summary>
    Public Sub _sql_comando(ByVal Comando As String)
        ' When web mode is off, the whole routing block is skipped and the Else at the bottom runs
        ' the text locally inside a Using block.
        If bitModalitàWeb = True Then
            If Comando.Contains("FROM TabStatoSincr") = True Or
                    Comando.Contains("UPDATE TabStatoSincr") = True Or
                    Comando.Contains("INTO TabStatoSincr") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Matching uses String.Contains, which is ordinal and case-sensitive. "update
                    ' TabStatoSincr" in lower case, or "FROM  TabStatoSincr" with two spaces, will
                    ' not match and runs locally instead.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Exit Sub leaves silently after the warning. The statement is neither sent
                    ' nor queued, so the caller has to repeat it once the connection is back.
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Automezzi") = True Or
                        Comando.Contains("UPDATE TabVeicoli_Automezzi") = True Or
                    Comando.Contains("INTO TabVeicoli_Automezzi") = True Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Routing inspects only the literal phrase. "DELETE FROM TabVeicoli_Automezzi"
                    ' contains "FROM TabVeicoli_Automezzi" and is sent to the service. "DELETE
                    ' TabVeicoli_Automezzi WHERE ...", written without FROM, and a join such as
                    ' "FROM Anagrafica JOIN TabVeicoli_Automezzi" run locally.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
                        Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Branches are tested in order and the first match wins. Each branch performs
                    ' the same check-and-forward sequence, so the order only matters if a branch
                    ' is later given different behaviour.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Optional") = True Or
                        Comando.Contains("UPDATE TabVeicoli_Optional") = True Or
                    Comando.Contains("INTO TabVeicoli_Optional") = True Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' "FROM TabVeicoli_Optional" is also a substring of "FROM
                    ' TabVeicoli_OptionalsCaricato", so statements on the loaded-optionals table
                    ' are caught by this branch first. Both branches forward to the same service
                    ' method, so the result is the same.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_OptionalsCaricato") = True Or
                        Comando.Contains("UPDATE TabVeicoli_OptionalsCaricato") = True Or
                    Comando.Contains("INTO TabVeicoli_OptionalsCaricato") = True Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Reached only for text that contains the OptionalsCaricato phrase without the
                    ' shorter TabVeicoli_Optional phrase, which the earlier branch would already
                    ' have caught.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_SchedaCliente") = True Or
                        Comando.Contains("UPDATE TabVeicoli_SchedaCliente") = True Or
                    Comando.Contains("INTO TabVeicoli_SchedaCliente") = True Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The service receives the SQL text unchanged. Any values inside it must
                    ' already be formatted as SQL literals by the caller, because no parameters
                    ' are passed on this path.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_TipoScadenze") = True Or
                       Comando.Contains("UPDATE TabVeicoli_TipoScadenze") = True Or
                    Comando.Contains("INTO TabVeicoli_TipoScadenze") = True Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The deadlines-type table is matched separately from TabVeicoli_ScadenzeAuto
                    ' below. The two names do not contain each other, so each statement reaches
                    ' exactly one of the two branches.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_ScadenzeAuto") = True Or
                       Comando.Contains("UPDATE TabVeicoli_ScadenzeAuto") = True Or
                    Comando.Contains("INTO TabVeicoli_ScadenzeAuto") = True Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_StatoLavoro") = True Or
                       Comando.Contains("UPDATE TabVeicoli_StatoLavoro") = True Or
                    Comando.Contains("INTO TabVeicoli_StatoLavoro") = True Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The same offline handling applies to the work-status table: a warning, then
                    ' a silent return with nothing executed.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicolo_Tipo") = True Or
                       Comando.Contains("UPDATE TabVeicolo_Tipo") = True Or
                    Comando.Contains("INTO TabVeicolo_Tipo") = True Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The singular prefix TabVeicolo_ is distinct from TabVeicoli_, so "FROM
                    ' TabVeicolo_Tipo" does not collide with any TabVeicoli_* branch above.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabPlanning") = True Or
                       Comando.Contains("UPDATE TabPlanning") = True Or
                    Comando.Contains("INTO TabPlanning") = True Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' "FROM TabPlanning" is not a substring of "FROM TabRisorsePlanning", because
                    ' the characters before "Planning" differ. The two planning tables are
                    ' therefore matched independently by this branch and the next.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabRisorsePlanning") = True Or
                       Comando.Contains("UPDATE TabRisorsePlanning") = True Or
                    Comando.Contains("INTO TabRisorsePlanning") = True Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Resource-planning statements are forwarded on their own branch, with the
                    ' same offline check.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Modelli") = True Or
                       Comando.Contains("UPDATE TabVeicoli_Modelli") = True Or
                    Comando.Contains("INTO TabVeicoli_Modelli") = True Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' TabVeicoli_Modelli and TabModello_Tipo_Serie are routed here and in
                    ' _DataSet, but not in the numeric, bit or update helpers further down. Those
                    ' helpers run statements on these two tables against the local server even in
                    ' web mode.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabModello_Tipo_Serie") = True Or
                       Comando.Contains("UPDATE TabModello_Tipo_Serie") = True Or
                    Comando.Contains("INTO TabModello_Tipo_Serie") = True Then
                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Last routed table. Any text that matched none of the phrases above falls
                    ' through to the local Else branch.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)

            Else

                ' Web mode is on but the text names no routed table, so it runs on the local
                ' server. This connection is wrapped in Using, so it is released even when the
                ' statement fails.
                Using sqlconn As New SqlConnection(DB_connessione.strConnServer)
                sqlconn.Open()

                ' CreateCommand returns a command already bound to sqlconn, so no separate
                ' connection assignment is needed.
                Dim sqlcmd As SqlCommand = sqlconn.CreateCommand
                sqlcmd.CommandText = Comando
                ' No CommandTimeout is set, so the 30-second SqlCommand default applies. The
                ' affected-row count that ExecuteNonQuery returns is discarded.
                sqlcmd.ExecuteNonQuery()

                ' Reached only when ExecuteNonQuery completes normally.
                sqlconn.Close()
                End Using

            End If
        Else
            ' Non-web path: runs every statement locally whatever table it names. Using closes the
            ' connection even when ExecuteNonQuery throws, and the exception still reaches the
            ' caller.
            Using cnt As New SqlConnection(DB_connessione.strConnServer)
                Dim cmd As New SqlCommand(Comando, cnt)
                cmd.Connection.Open()
                cmd.ExecuteNonQuery()
            End Using

        End If
        Return
    End Sub

    ''' <summary>
    ''' Execute an Update, Insert, or Delete Command using a Parameterized query
    ''' </summary>
    ''' <param name="commandText">Command to Execute. T-SQL supports “named parameters”. 
    ''' Questo permette di specificare i nomi dei parametri all’interno della query, ad esempio “FirstName” o “LastName”. 
    ''' This makes it easier to bind our query parameters, rather than having to rely on ? placeholders.</param>
    ''' <param name="parametri">ByVal parameterName As String,ByVal parameterValue As Object</param>
    ''' <param name="_strConnection">passare * solo se non è la corrente</param>
    Public Sub _ExecuteNonQueryParam(ByVal commandText As String,
                                     ByVal parametri As Dictionary(Of String, Object),
                                     Optional ByVal _strConnection As String = "")

        ' The whole body sits inside one Try, so bad SQL, a missing parameter or a connection
        ' failure all end in the same message box and the caller continues as if the command had
        ' succeeded.
        Try
            Dim StringaConnA As String
            ' The optional argument defaults to the empty string. When Len2 reports zero length,
            ' the current DB_connessione.strConnServer is used. Any non-empty value is used as a
            ' complete connection string.
            If Len2(_strConnection) = 0 Then
                StringaConnA = DB_connessione.strConnServer
            Else
                StringaConnA = _strConnection
            End If
            ' Connection and command are both in Using blocks, so they are released whether or not
            ' the command fails.
            Using connection As New SqlConnection(StringaConnA)
                Using command As New SqlCommand(commandText, connection)

                    ' Each dictionary entry becomes one parameter, and keys must match the
                    ' placeholders exactly, including the @. For example, "UPDATE T SET Nome=@Nome
                    ' WHERE ID=@ID" needs the keys "@Nome" and "@ID". A value of Nothing makes
                    ' SqlClient treat the parameter as not supplied, so nulls must be passed as
                    ' DBNull.Value.
                    For Each i In parametri
                        command.Parameters.AddWithValue(i.Key, i.Value)
                    Next

                    ' The connection is opened only after all parameters are attached, so a
                    ' failure while building them never opens a connection.
                    connection.Open()
                    Dim rowsAffected As Integer = command.ExecuteNonQuery()
                    ' The row count is written only to the console. For instance, an UPDATE that
                    ' matches 3 rows prints "RowsAffected: 3" and the caller receives nothing.
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                End Using
            End Using
        Catch ex As Exception
            ' The prefix names the method, to tell its errors apart from those of the other
            ' helpers, which show bare messages.
            MessageBox.Show("Errore in _ExecuteNonQueryParam" & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs a non-query on the database behind _connectStringAMDatabase, with no web routing, no
    ''' timeout change and no error handling. Exceptions reach the caller, and the Using block still
    ''' closes the connection.
    ''' </summary>
    Public Sub _sql_comando_BelbeRel(ByVal Comando As String)
        Using cnt As New SqlConnection(_connectStringAMDatabase)
            Dim cmd As New SqlCommand(Comando, cnt)
            cmd.Connection.Open()
            cmd.ExecuteNonQuery()
        End Using

    End Sub

    ''' <summary>
    ''' Returns a scalar as Double. It follows the same web routing as _sql_comando for
    ''' TabStatoSincr and the vehicle and planning tables, but TabVeicoli_Modelli and
    ''' TabModello_Tipo_Serie are not routed and always run locally.
    ''' </summary>
    Public Function _sqlScalar_dbl(ByVal Comando As String) As Double
        If bitModalitàWeb = True Then
            If Comando.Contains("FROM TabStatoSincr") = True Or
                    Comando.Contains("UPDATE TabStatoSincr") = True Or
                    Comando.Contains("INTO TabStatoSincr") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The offline warning is the same one used by every routed helper.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Leaving here returns the Double default 0.0, which callers cannot tell apart
                    ' from a real zero read from the server.
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dbl = myServiceEvraLix._sqlScalar_dbl(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Automezzi") = True Or
                Comando.Contains("UPDATE TabVeicoli_Automezzi") = True Or
                    Comando.Contains("INTO TabVeicoli_Automezzi") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The forwarded text must itself produce a single value, because the service's
                    ' _sqlScalar_dbl is given the same text the local path would have run.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dbl = myServiceEvraLix._sqlScalar_dbl(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
                Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The routing phrases include UPDATE and INTO, so an INSERT or UPDATE on a
                    ' routed table can also be sent through this scalar helper. The function then
                    ' returns whatever single value the service reports for that statement.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dbl = myServiceEvraLix._sqlScalar_dbl(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
                Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dbl = myServiceEvraLix._sqlScalar_dbl(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Optional") = True Or
                Comando.Contains("UPDATE TabVeicoli_Optional") = True Or
                    Comando.Contains("INTO TabVeicoli_Optional") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The same Optional / OptionalsCaricato substring overlap as in _sql_comando
                    ' applies here: the shorter name's branch catches both tables.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dbl = myServiceEvraLix._sqlScalar_dbl(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_OptionalsCaricato") = True Or
                Comando.Contains("UPDATE TabVeicoli_OptionalsCaricato") = True Or
                    Comando.Contains("INTO TabVeicoli_OptionalsCaricato") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dbl = myServiceEvraLix._sqlScalar_dbl(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_SchedaCliente") = True Or
                Comando.Contains("UPDATE TabVeicoli_SchedaCliente") = True Or
                    Comando.Contains("INTO TabVeicoli_SchedaCliente") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The customer-card table is routed by the same three phrases. Aliases or
                    ' schema prefixes, such as "FROM dbo.TabVeicoli_SchedaCliente", break the
                    ' match and the statement runs locally.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dbl = myServiceEvraLix._sqlScalar_dbl(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_TipoScadenze") = True Or
                Comando.Contains("UPDATE TabVeicoli_TipoScadenze") = True Or
                    Comando.Contains("INTO TabVeicoli_TipoScadenze") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dbl = myServiceEvraLix._sqlScalar_dbl(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_ScadenzeAuto") = True Or
                Comando.Contains("UPDATE TabVeicoli_ScadenzeAuto") = True Or
                    Comando.Contains("INTO TabVeicoli_ScadenzeAuto") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dbl = myServiceEvraLix._sqlScalar_dbl(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_StatoLavoro") = True Or
                Comando.Contains("UPDATE TabVeicoli_StatoLavoro") = True Or
                    Comando.Contains("INTO TabVeicoli_StatoLavoro") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' For the work-status table the service's Double result is assigned and
                    ' returned.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dbl = myServiceEvraLix._sqlScalar_dbl(Comando)
            ElseIf Comando.Contains("FROM TabVeicolo_Tipo") = True Or
            Comando.Contains("UPDATE TabVeicolo_Tipo") = True Or
                    Comando.Contains("INTO TabVeicolo_Tipo") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The singular TabVeicolo_Tipo prefix is matched separately from the
                    ' TabVeicoli_ tables.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dbl = myServiceEvraLix._sqlScalar_dbl(Comando)

            ElseIf Comando.Contains("FROM TabPlanning") = True Or
            Comando.Contains("UPDATE TabPlanning") = True Or
                    Comando.Contains("INTO TabPlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Planning reads in web mode return the service's value, and the local table
                    ' is never queried.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dbl = myServiceEvraLix._sqlScalar_dbl(Comando)
            ElseIf Comando.Contains("FROM TabRisorsePlanning") = True Or
            Comando.Contains("UPDATE TabRisorsePlanning") = True Or
                    Comando.Contains("INTO TabRisorsePlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' After this branch the remaining web-mode text, including Modelli and
                    ' Tipo_Serie queries, runs locally.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dbl = myServiceEvraLix._sqlScalar_dbl(Comando)
            Else

                ' The result is preset to 0 so that any path leaving the Using block without
                ' assigning it still returns 0.
                _sqlScalar_dbl = 0
                Using cnt As New SqlConnection(DB_connessione.strConnServer)
                    Dim cmd As New SqlCommand(Comando, cnt)
                    cmd.Connection.Open()

                    ' The command runs once for this DBNull test and again for the value. SUM over
                    ' no rows gives DBNull and therefore 0.
                    If cmd.ExecuteScalar Is DBNull.Value Then
                        _sqlScalar_dbl = 0
                    Else
                        ' Implicit conversion to Double: an int 7 becomes 7.0 and a decimal 19.99
                        ' becomes 19.99, which may not be exactly representable in binary.
                        ' Non-numeric text throws InvalidCastException.
                        _sqlScalar_dbl = cmd.ExecuteScalar
                    End If
                    ' Returning inside Using disposes the connection before the value reaches the
                    ' caller.
                    Return _sqlScalar_dbl
                End Using

            End If
        Else
            ' Non-web path. Conversion and null handling are the same as in the local fallback
            ' above, and exceptions from Open or ExecuteScalar are not caught.
            _sqlScalar_dbl = 0
            Using cnt As New SqlConnection(DB_connessione.strConnServer)
                Dim cmd As New SqlCommand(Comando, cnt)
                cmd.Connection.Open()

                If cmd.ExecuteScalar Is DBNull.Value Then
                    _sqlScalar_dbl = 0
                Else
                    _sqlScalar_dbl = cmd.ExecuteScalar
                End If
                Return _sqlScalar_dbl
            End Using
        End If

    End Function
    ''' <summary>
    ''' Decimal version of the scalar read, with the same routing table list as _sqlScalar_dbl. Use
    ''' it for money and VAT values stored as decimal or money, so that no binary floating-point
    ''' rounding is introduced.
    ''' </summary>
    Public Function _sqlScalar_dec(ByVal Comando As String) As Decimal
        If bitModalitàWeb = True Then
            If Comando.Contains("FROM TabStatoSincr") = True Or
                    Comando.Contains("UPDATE TabStatoSincr") = True Or
                    Comando.Contains("INTO TabStatoSincr") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The warning is shown once per call. A loop calling this while offline shows
                    ' one box per iteration.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Exit Function returns the Decimal default 0D.
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dec = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Automezzi") = True Or
                Comando.Contains("UPDATE TabVeicoli_Automezzi") = True Or
                    Comando.Contains("INTO TabVeicoli_Automezzi") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The forwarded text is routed in the same way as the local fallback would run
                    ' it, so the service must accept identical T-SQL.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dec = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
            Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Queries on the brands table in web mode always read the server copy.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dec = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Optional") = True Or
            Comando.Contains("UPDATE TabVeicoli_Optional") = True Or
                    Comando.Contains("INTO TabVeicoli_Optional") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The shorter TabVeicoli_Optional phrase also captures OptionalsCaricato
                    ' statements.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dec = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_OptionalsCaricato") = True Or
            Comando.Contains("UPDATE TabVeicoli_OptionalsCaricato") = True Or
                    Comando.Contains("INTO TabVeicoli_OptionalsCaricato") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dec = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_SchedaCliente") = True Or
                Comando.Contains("UPDATE TabVeicoli_SchedaCliente") = True Or
                    Comando.Contains("INTO TabVeicoli_SchedaCliente") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The service's decimal value is assigned to the function result and returned.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dec = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_TipoScadenze") = True Or
                Comando.Contains("UPDATE TabVeicoli_TipoScadenze") = True Or
                    Comando.Contains("INTO TabVeicoli_TipoScadenze") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dec = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_ScadenzeAuto") = True Or
                Comando.Contains("UPDATE TabVeicoli_ScadenzeAuto") = True Or
                    Comando.Contains("INTO TabVeicoli_ScadenzeAuto") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dec = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_StatoLavoro") = True Or
                Comando.Contains("UPDATE TabVeicoli_StatoLavoro") = True Or
                    Comando.Contains("INTO TabVeicoli_StatoLavoro") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The work-status table is routed to the service's decimal endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dec = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicolo_Tipo") = True Or
            Comando.Contains("UPDATE TabVeicolo_Tipo") = True Or
                    Comando.Contains("INTO TabVeicolo_Tipo") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Vehicle-type reads go to the service while web mode is on.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dec = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabPlanning") = True Or
            Comando.Contains("UPDATE TabPlanning") = True Or
                    Comando.Contains("INTO TabPlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The planning table is routed to the service.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dec = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabRisorsePlanning") = True Or
            Comando.Contains("UPDATE TabRisorsePlanning") = True Or
                    Comando.Contains("INTO TabRisorsePlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Resource-planning reads go to the service as well.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_dec = myServiceEvraLix._sqlScalar_dec(Comando)
            Else

                ' Assigning Nothing to a Decimal stores 0D, so this and the DBNull branch both
                ' produce zero.
                _sqlScalar_dec = Nothing
                Using cnt As New SqlConnection(DB_connessione.strConnServer)
                    Dim cmd As New SqlCommand(Comando, cnt)
                    cmd.Connection.Open()

                    ' DBNull from an aggregate over no rows gives 0D. A query that returns no row
                    ' yields Nothing, which converts to 0D as well.
                    If cmd.ExecuteScalar Is DBNull.Value Then
                        _sqlScalar_dec = Nothing
                    Else
                        ' Implicit conversion from the provider value. A money 12.3456 arrives as
                        ' Decimal 12.3456 and keeps all four places.
                        _sqlScalar_dec = cmd.ExecuteScalar
                    End If
                    ' The Using block closes the connection on return.
                    Return _sqlScalar_dec
                End Using

            End If
        Else
            ' Non-web path with the same zero default and the same conversion.
            _sqlScalar_dec = Nothing
            Using cnt As New SqlConnection(DB_connessione.strConnServer)
                Dim cmd As New SqlCommand(Comando, cnt)
                cmd.Connection.Open()

                If cmd.ExecuteScalar Is DBNull.Value Then
                    _sqlScalar_dec = Nothing
                Else
                    _sqlScalar_dec = cmd.ExecuteScalar
                End If
                Return _sqlScalar_dec
            End Using
        End If
    End Function

    ''' <summary>
    ''' Long version of the scalar read, for counts or keys that may exceed Integer. In web mode,
    ''' text naming a routed table is read through myServiceEvraLix._sqlScalar_dec and converted
    ''' to Long.
    ''' </summary>
    Public Function _sqlScalarLng(ByVal Comando As String) As Long
        If bitModalitàWeb = True Then
            If Comando.Contains("FROM TabStatoSincr") = True Or
                    Comando.Contains("UPDATE TabStatoSincr") = True Or
                    Comando.Contains("INTO TabStatoSincr") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The offline message is the same across all routed helpers.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Exit Function returns the Long default 0.
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalarLng = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Automezzi") = True Or
                Comando.Contains("UPDATE TabVeicoli_Automezzi") = True Or
                    Comando.Contains("INTO TabVeicoli_Automezzi") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The vehicle table is routed through the service's decimal endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalarLng = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
                Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalarLng = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
                Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalarLng = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Optional") = True Or
                Comando.Contains("UPDATE TabVeicoli_Optional") = True Or
                    Comando.Contains("INTO TabVeicoli_Optional") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' As elsewhere, the Optional phrase also matches the OptionalsCaricato table.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalarLng = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_OptionalsCaricato") = True Or
                Comando.Contains("UPDATE TabVeicoli_OptionalsCaricato") = True Or
                    Comando.Contains("INTO TabVeicoli_OptionalsCaricato") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalarLng = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_SchedaCliente") = True Or
                Comando.Contains("UPDATE TabVeicoli_SchedaCliente") = True Or
                    Comando.Contains("INTO TabVeicoli_SchedaCliente") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalarLng = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_TipoScadenze") = True Or
                Comando.Contains("UPDATE TabVeicoli_TipoScadenze") = True Or
                    Comando.Contains("INTO TabVeicoli_TipoScadenze") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The deadlines-type table is routed through the decimal endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalarLng = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_ScadenzeAuto") = True Or
                Comando.Contains("UPDATE TabVeicoli_ScadenzeAuto") = True Or
                    Comando.Contains("INTO TabVeicoli_ScadenzeAuto") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalarLng = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_StatoLavoro") = True Or
                Comando.Contains("UPDATE TabVeicoli_StatoLavoro") = True Or
                    Comando.Contains("INTO TabVeicoli_StatoLavoro") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalarLng = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabVeicolo_Tipo") = True Or
            Comando.Contains("UPDATE TabVeicolo_Tipo") = True Or
                    Comando.Contains("INTO TabVeicolo_Tipo") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalarLng = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabPlanning") = True Or
            Comando.Contains("UPDATE TabPlanning") = True Or
                    Comando.Contains("INTO TabPlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The planning table is routed through the decimal endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalarLng = myServiceEvraLix._sqlScalar_dec(Comando)
            ElseIf Comando.Contains("FROM TabRisorsePlanning") = True Or
            Comando.Contains("UPDATE TabRisorsePlanning") = True Or
                    Comando.Contains("INTO TabRisorsePlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalarLng = myServiceEvraLix._sqlScalar_dec(Comando)
            Else

                ' Local fallback for text that names no routed table.
                _sqlScalarLng = 0
                Using cnt As New SqlConnection(DB_connessione.strConnServer)
                    Dim cmd As New SqlCommand(Comando, cnt)
                    cmd.Connection.Open()

                    ' A bigint such as COUNT_BIG fits directly. DBNull gives 0, and the command
                    ' runs again to read the value.
                    If cmd.ExecuteScalar Is DBNull.Value Then
                        _sqlScalarLng = 0
                    Else
                        ' Implicit conversion to Long. A decimal 5.5 rounds to the nearest even
                        ' integer, 6, and 4.5 rounds to 4.
                        _sqlScalarLng = cmd.ExecuteScalar
                    End If
                    Return _sqlScalarLng
                End Using

            End If
        Else
            ' Non-web path: always local, same rules.
            _sqlScalarLng = 0
            Using cnt As New SqlConnection(DB_connessione.strConnServer)
                Dim cmd As New SqlCommand(Comando, cnt)
                cmd.Connection.Open()

                If cmd.ExecuteScalar Is DBNull.Value Then
                    _sqlScalarLng = 0
                Else
                    _sqlScalarLng = cmd.ExecuteScalar
                End If
                ' Returned from inside Using, so the connection is closed first.
                Return _sqlScalarLng
            End Using

        End If

    End Function

    ''' <summary>
    ''' Reads one date from the local server with no web routing. When the value is DBNull, nothing
    ''' is assigned and the function returns the DateTime default (midnight on the first day of year
    ''' 1), which callers can test with Date.MinValue.
    ''' </summary>
    Public Function sqlScalar_date(ByVal Comando As String) As DateTime

        Using cnt As New SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlCommand(Comando, cnt)
            cmd.Connection.Open()

            ' A query that returns no row produces Nothing, which passes this test. Converting
            ' Nothing to DateTime also yields the default value.
            If Not cmd.ExecuteScalar Is DBNull.Value Then
                ' A date column arrives as DateTime directly. A string value is parsed with the
                ' current culture, so "03/04/2024"-style text is read day-first under an Italian
                ' locale.
                sqlScalar_date = cmd.ExecuteScalar
            End If
            Return sqlScalar_date
        End Using

    End Function

    ''' <summary>
    ''' Returns a scalar as String, routing the same tables as _sql_comando, including Modelli and
    ''' Tipo_Serie. DBNull and Nothing both become "", and any other value is returned through
    ''' ToString.
    ''' </summary>
    Public Function sqlScalar_str(ByVal Comando As String) As String
        If bitModalitàWeb = True Then
            If Comando.Contains("FROM TabStatoSincr") = True Or
                    Comando.Contains("UPDATE TabStatoSincr") = True Or
                    Comando.Contains("INTO TabStatoSincr") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The warning is followed by an early exit.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Exit Function returns Nothing, not "", even though the local path below
                    ' never returns Nothing.
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_str = myServiceEvraLix.sqlScalar_str(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Automezzi") = True Or
                        Comando.Contains("UPDATE TabVeicoli_Automezzi") = True Or
                    Comando.Contains("INTO TabVeicoli_Automezzi") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Vehicle reads return the service's string.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_str = myServiceEvraLix.sqlScalar_str(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
                        Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_str = myServiceEvraLix.sqlScalar_str(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
                        Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_str = myServiceEvraLix.sqlScalar_str(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Optional") = True Or
                        Comando.Contains("UPDATE TabVeicoli_Optional") = True Or
                    Comando.Contains("INTO TabVeicoli_Optional") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The Optional branch also catches OptionalsCaricato text.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_str = myServiceEvraLix.sqlScalar_str(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_OptionalsCaricato") = True Or
                        Comando.Contains("UPDATE TabVeicoli_OptionalsCaricato") = True Or
                    Comando.Contains("INTO TabVeicoli_OptionalsCaricato") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_str = myServiceEvraLix.sqlScalar_str(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_SchedaCliente") = True Or
                        Comando.Contains("UPDATE TabVeicoli_SchedaCliente") = True Or
                    Comando.Contains("INTO TabVeicoli_SchedaCliente") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_str = myServiceEvraLix.sqlScalar_str(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_TipoScadenze") = True Or
                        Comando.Contains("UPDATE TabVeicoli_TipoScadenze") = True Or
                    Comando.Contains("INTO TabVeicoli_TipoScadenze") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_str = myServiceEvraLix.sqlScalar_str(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_ScadenzeAuto") = True Or
                        Comando.Contains("UPDATE TabVeicoli_ScadenzeAuto") = True Or
                    Comando.Contains("INTO TabVeicoli_ScadenzeAuto") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_str = myServiceEvraLix.sqlScalar_str(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_StatoLavoro") = True Or
                        Comando.Contains("UPDATE TabVeicoli_StatoLavoro") = True Or
                    Comando.Contains("INTO TabVeicoli_StatoLavoro") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The work-status table is routed to the service's string endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_str = myServiceEvraLix.sqlScalar_str(Comando)
            ElseIf Comando.Contains("FROM TabVeicolo_Tipo") = True Or
                        Comando.Contains("UPDATE TabVeicolo_Tipo") = True Or
                    Comando.Contains("INTO TabVeicolo_Tipo") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The vehicle-type table is routed to the service's string endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_str = myServiceEvraLix.sqlScalar_str(Comando)
            ElseIf Comando.Contains("FROM TabPlanning") = True Or
                        Comando.Contains("UPDATE TabPlanning") = True Or
                    Comando.Contains("INTO TabPlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The planning table is routed to the service's string endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_str = myServiceEvraLix.sqlScalar_str(Comando)
            ElseIf Comando.Contains("FROM TabRisorsePlanning") = True Or
                        Comando.Contains("UPDATE TabRisorsePlanning") = True Or
                    Comando.Contains("INTO TabRisorsePlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' For resource planning only the connection check happens here. No call
                    ' follows inside this branch, so the function returns Nothing when online.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            ElseIf Comando.Contains("FROM TabVeicoli_Modelli") = True Or
                        Comando.Contains("UPDATE TabVeicoli_Modelli") = True Or
                    Comando.Contains("INTO TabVeicoli_Modelli") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The same applies to TabVeicoli_Modelli: after the connection check the
                    ' branch ends without a call and the result stays Nothing.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            ElseIf Comando.Contains("FROM TabModello_Tipo_Serie") = True Or
                        Comando.Contains("UPDATE TabModello_Tipo_Serie") = True Or
                    Comando.Contains("INTO TabModello_Tipo_Serie") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Only this last branch forwards to sqlScalar_str on the service.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_str = myServiceEvraLix.sqlScalar_str(Comando)
            Else

                ' Local fallback for unrouted text in web mode.
                Using cnt As New SqlConnection(DB_connessione.strConnServer)
                    Dim cmd As New SqlCommand(Comando, cnt)
                    cmd.Connection.Open()

                    ' The non-short-circuit Or runs the command twice for the test, and the Else
                    ' runs it a third time.
                    If cmd.ExecuteScalar Is DBNull.Value Or cmd.ExecuteScalar Is Nothing Then
                        sqlScalar_str = ""
                    Else
                        ' ToString uses the current culture, so dates and decimals come back in
                        ' local format rather than invariant format.
                        sqlScalar_str = cmd.ExecuteScalar.ToString
                    End If
                    Return sqlScalar_str
                End Using

            End If
        Else
            ' Non-web path, always local, with the same "" substitution for DBNull and Nothing.
            Using cnt As New SqlConnection(DB_connessione.strConnServer)
                Dim cmd As New SqlCommand(Comando, cnt)
                cmd.Connection.Open()

                If cmd.ExecuteScalar Is DBNull.Value Or cmd.ExecuteScalar Is Nothing Then
                    sqlScalar_str = ""
                Else
                    sqlScalar_str = cmd.ExecuteScalar.ToString
                End If
                Return sqlScalar_str
            End Using

        End If


    End Function
    ''' <summary>
    ''' Returns a scalar as Boolean, typically a bit column or an EXISTS test written as CASE.
    ''' DBNull becomes False, so a missing flag reads as not set.
    ''' </summary>
    Public Function sqlScalar_bit(ByVal Comando As String) As Boolean
        If bitModalitàWeb = True Then
            If Comando.Contains("FROM TabStatoSincr") = True Or
                Comando.Contains("UPDATE TabStatoSincr") = True Or
                    Comando.Contains("INTO TabStatoSincr") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Offline handling is the same as in the other helpers.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Exit Function returns False, the Boolean default.
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Automezzi") = True Or
            Comando.Contains("UPDATE TabVeicoli_Automezzi") = True Or
                    Comando.Contains("INTO TabVeicoli_Automezzi") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The vehicle table is routed to the service's Boolean endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
        Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
    Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Optional") = True Or
    Comando.Contains("UPDATE TabVeicoli_Optional") = True Or
                    Comando.Contains("INTO TabVeicoli_Optional") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The Optional phrase also matches OptionalsCaricato text.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_OptionalsCaricato") = True Or
        Comando.Contains("UPDATE TabVeicoli_OptionalsCaricato") = True Or
                    Comando.Contains("INTO TabVeicoli_OptionalsCaricato") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_SchedaCliente") = True Or
        Comando.Contains("UPDATE TabVeicoli_SchedaCliente") = True Or
                    Comando.Contains("INTO TabVeicoli_SchedaCliente") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_TipoScadenze") = True Or
        Comando.Contains("UPDATE TabVeicoli_TipoScadenze") = True Or
                    Comando.Contains("INTO TabVeicoli_TipoScadenze") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_ScadenzeAuto") = True Or
                Comando.Contains("UPDATE TabVeicoli_ScadenzeAuto") = True Or
                    Comando.Contains("INTO TabVeicoli_ScadenzeAuto") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_StatoLavoro") = True Or
                Comando.Contains("UPDATE TabVeicoli_StatoLavoro") = True Or
                    Comando.Contains("INTO TabVeicoli_StatoLavoro") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The work-status table is routed to the service's Boolean endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            ElseIf Comando.Contains("FROM TabVeicolo_Tipo") = True Or
            Comando.Contains("UPDATE TabVeicolo_Tipo") = True Or
                    Comando.Contains("INTO TabVeicolo_Tipo") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            ElseIf Comando.Contains("FROM TabPlanning") = True Or
            Comando.Contains("UPDATE TabPlanning") = True Or
                    Comando.Contains("INTO TabPlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The planning table is routed to the service's Boolean endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            ElseIf Comando.Contains("FROM TabRisorsePlanning") = True Or
            Comando.Contains("UPDATE TabRisorsePlanning") = True Or
                    Comando.Contains("INTO TabRisorsePlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The resource-planning table is routed to the service's Boolean endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            ElseIf Comando.Contains("FROM TabStatoSincr") = True Or
            Comando.Contains("UPDATE TabStatoSincr") = True Or
                    Comando.Contains("INTO TabStatoSincr") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                sqlScalar_bit = myServiceEvraLix.sqlScalar_bit(Comando)
            Else

                ' Local fallback for unrouted text in web mode.
                Using cnt As New SqlConnection(DB_connessione.strConnServer)
                    Dim cmd As New SqlCommand(Comando, cnt)
                    cmd.Connection.Open()

                    ' No row gives Nothing, which converts to False. DBNull also gives False.
                    If cmd.ExecuteScalar Is DBNull.Value Then
                        sqlScalar_bit = False
                    Else
                        ' Implicit conversion to Boolean: bit 1 becomes True, an int 0 becomes
                        ' False, any non-zero number becomes True, and the text "True" converts
                        ' while other text throws.
                        sqlScalar_bit = cmd.ExecuteScalar
                    End If
                    Return sqlScalar_bit
                End Using

            End If
        Else
            ' Non-web path, always local.
            Using cnt As New SqlConnection(DB_connessione.strConnServer)
                Dim cmd As New SqlCommand(Comando, cnt)
                cmd.Connection.Open()

                If cmd.ExecuteScalar Is DBNull.Value Then
                    sqlScalar_bit = False
                Else
                    sqlScalar_bit = cmd.ExecuteScalar
                End If
                Return sqlScalar_bit
            End Using

        End If

    End Function


    ''' <summary>
    ''' Integer scalar read, with an optional connection string for querying another database. The
    ''' connString argument is honoured only on local paths. Routed web-mode text always goes to
    ''' myServiceEvraLix._sqlScalar_int whatever connString says.
    ''' </summary>
    Public Function _sqlScalar_int(ByVal Comando As String, Optional ByVal connString As String = Nothing) As Integer
        If bitModalitàWeb = True Then
            If Comando.Contains("FROM TabStatoSincr") = True Or
                Comando.Contains("UPDATE TabStatoSincr") = True Or
                    Comando.Contains("INTO TabStatoSincr") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The offline warning is followed by an early exit.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Exit Function returns 0.
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_int = myServiceEvraLix._sqlScalar_int(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Automezzi") = True Or
                Comando.Contains("UPDATE TabVeicoli_Automezzi") = True Or
                    Comando.Contains("INTO TabVeicoli_Automezzi") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The vehicle table is routed to the service's integer endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_int = myServiceEvraLix._sqlScalar_int(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
                Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_int = myServiceEvraLix._sqlScalar_int(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
                Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_int = myServiceEvraLix._sqlScalar_int(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Optional") = True Or
                Comando.Contains("UPDATE TabVeicoli_Optional") = True Or
                    Comando.Contains("INTO TabVeicoli_Optional") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The Optional branch also catches OptionalsCaricato text.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_int = myServiceEvraLix._sqlScalar_int(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_OptionalsCaricato") = True Or
                Comando.Contains("UPDATE TabVeicoli_OptionalsCaricato") = True Or
                    Comando.Contains("INTO TabVeicoli_OptionalsCaricato") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_int = myServiceEvraLix._sqlScalar_int(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_SchedaCliente") = True Or
                Comando.Contains("UPDATE TabVeicoli_SchedaCliente") = True Or
                    Comando.Contains("INTO TabVeicoli_SchedaCliente") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_int = myServiceEvraLix._sqlScalar_int(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_TipoScadenze") = True Or
       Comando.Contains("UPDATE TabVeicoli_TipoScadenze") = True Or
                    Comando.Contains("INTO TabVeicoli_TipoScadenze") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_int = myServiceEvraLix._sqlScalar_int(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_ScadenzeAuto") = True Or
                Comando.Contains("UPDATE TabVeicoli_ScadenzeAuto") = True Or
                    Comando.Contains("INTO TabVeicoli_ScadenzeAuto") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_int = myServiceEvraLix._sqlScalar_int(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_StatoLavoro") = True Or
                Comando.Contains("UPDATE TabVeicoli_StatoLavoro") = True Or
                    Comando.Contains("INTO TabVeicoli_StatoLavoro") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The work-status table is routed to the service's integer endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_int = myServiceEvraLix._sqlScalar_int(Comando)
            ElseIf Comando.Contains("FROM TabVeicolo_Tipo") = True Or
                Comando.Contains("UPDATE TabVeicolo_Tipo") = True Or
                    Comando.Contains("INTO TabVeicolo_Tipo") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_int = myServiceEvraLix._sqlScalar_int(Comando)
            ElseIf Comando.Contains("FROM TabPlanning") = True Or
                Comando.Contains("UPDATE TabPlanning") = True Or
                    Comando.Contains("INTO TabPlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The planning table is routed to the service's integer endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_int = myServiceEvraLix._sqlScalar_int(Comando)
            ElseIf Comando.Contains("FROM TabRisorsePlanning") = True Or
                Comando.Contains("UPDATE TabRisorsePlanning") = True Or
                    Comando.Contains("INTO TabRisorsePlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The resource-planning table is routed to the service's integer endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
                '    chiama il webservice
                _sqlScalar_int = myServiceEvraLix._sqlScalar_int(Comando)
            Else

                ' The connection string is resolved only on the local path.
                Dim stringaConn As String = ""
                ' In VB, comparing a String with Nothing using = is also True for "". Both an
                ' omitted argument and an empty string therefore fall back to
                ' DB_connessione.strConnServer.
                If connString = Nothing Then
                    stringaConn = DB_connessione.strConnServer
                Else
                    stringaConn = connString
                End If

                ' The resolved string may point to any SQL Server database. Only the connection
                ' changes; the SQL text is used as given.
                Using cnt As New SqlConnection(stringaConn)
                    Dim cmd As New SqlCommand(Comando, cnt)
                    cmd.Connection.Open()

                    ' DBNull gives 0, and no row gives Nothing, which also converts to 0. A
                    ' COUNT(*) of 0 is indistinguishable from both.
                    If cmd.ExecuteScalar Is DBNull.Value Then
                        _sqlScalar_int = 0
                    Else
                        ' The implicit conversion throws OverflowException for values outside the
                        ' Integer range, such as a COUNT_BIG above 2147483647.
                        _sqlScalar_int = cmd.ExecuteScalar
                    End If
                    Return _sqlScalar_int
                End Using

            End If
        Else
            ' Non-web path uses the same connection-string fallback.
            Dim stringaConn As String = ""
            If connString = Nothing Then
                stringaConn = DB_connessione.strConnServer
            Else
                stringaConn = connString
            End If
            ' The Using block closes the connection on every exit, including exceptions, which
            ' reach the caller.
            Using cnt As New SqlConnection(stringaConn)
                Dim cmd As New SqlCommand(Comando, cnt)
                cmd.Connection.Open()

                If cmd.ExecuteScalar Is DBNull.Value Then
                    _sqlScalar_int = 0
                Else
                    _sqlScalar_int = cmd.ExecuteScalar
                End If
                Return _sqlScalar_int
            End Using

        End If

    End Function

    ''' <summary>
    ''' Executes a non-query, routing the same tables as the scalar helpers (not Modelli or
    ''' Tipo_Serie) to myServiceEvraLix._sql_comando. On local paths the connection is in a Using
    ''' block and exceptions propagate to the caller.
    ''' </summary>
    Public Sub UpdateQuery(ByVal Comando As String)
        If bitModalitàWeb = True Then
            If Comando.Contains("FROM TabStatoSincr") = True Or
                Comando.Contains("UPDATE TabStatoSincr") = True Or
                    Comando.Contains("INTO TabStatoSincr") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Offline: nothing is sent.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The caller receives no signal that the update was skipped beyond the message
                    ' box the user sees.
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Automezzi") = True Or
                Comando.Contains("UPDATE TabVeicoli_Automezzi") = True Or
                    Comando.Contains("INTO TabVeicoli_Automezzi") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The vehicle table is routed to the service's command endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
                Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
                Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Optional") = True Or
                Comando.Contains("UPDATE TabVeicoli_Optional") = True Or
                    Comando.Contains("INTO TabVeicoli_Optional") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The Optional phrase also matches OptionalsCaricato updates.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_OptionalsCaricato") = True Or
                Comando.Contains("UPDATE TabVeicoli_OptionalsCaricato") = True Or
                    Comando.Contains("INTO TabVeicoli_OptionalsCaricato") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_SchedaCliente") = True Or
                Comando.Contains("UPDATE TabVeicoli_SchedaCliente") = True Or
                    Comando.Contains("INTO TabVeicoli_SchedaCliente") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_TipoScadenze") = True Or
                Comando.Contains("UPDATE TabVeicoli_TipoScadenze") = True Or
                    Comando.Contains("INTO TabVeicoli_TipoScadenze") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_ScadenzeAuto") = True Or
                Comando.Contains("UPDATE TabVeicoli_ScadenzeAuto") = True Or
                    Comando.Contains("INTO TabVeicoli_ScadenzeAuto") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_StatoLavoro") = True Or
                Comando.Contains("UPDATE TabVeicoli_StatoLavoro") = True Or
                    Comando.Contains("INTO TabVeicoli_StatoLavoro") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The work-status table is routed to the service's command endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicolo_Tipo") = True Or
                Comando.Contains("UPDATE TabVeicolo_Tipo") = True Or
                    Comando.Contains("INTO TabVeicolo_Tipo") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabPlanning") = True Or
                Comando.Contains("UPDATE TabPlanning") = True Or
                    Comando.Contains("INTO TabPlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The planning table is routed to the service's command endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabRisorsePlanning") = True Or
                Comando.Contains("UPDATE TabRisorsePlanning") = True Or
                    Comando.Contains("INTO TabRisorsePlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            Else
                ' Unrouted text in web mode runs on the local server.
                Using cnt As New SqlConnection(DB_connessione.strConnServer)
                    Dim cmd As New SqlCommand(Comando, cnt)
                    cmd.Connection.Open()
                    ' The default 30-second timeout applies, and the affected-row count is
                    ' discarded.
                    cmd.ExecuteNonQuery()
                End Using

            End If
        Else
            ' Non-web path.
            Using cnt As New SqlConnection(DB_connessione.strConnServer)
                Dim cmd As New SqlCommand(Comando, cnt)
                cmd.Connection.Open()
                cmd.ExecuteNonQuery()
            End Using

        End If

    End Sub

    ''' <summary>
    ''' Same routing as UpdateQuery, but local execution uses the caller's strConn instead of the
    ''' current server string. Routed web-mode text ignores strConn entirely.
    ''' </summary>
    Public Sub UpdateSql(ByVal Comando As String, ByVal strConn As String)
        If bitModalitàWeb = True Then
            If Comando.Contains("FROM TabStatoSincr") = True Or
                Comando.Contains("UPDATE TabStatoSincr") = True Or
                    Comando.Contains("INTO TabStatoSincr") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' Offline: nothing is sent.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The skipped statement is not retried.
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Automezzi") = True Or
                Comando.Contains("UPDATE TabVeicoli_Automezzi") = True Or
                    Comando.Contains("INTO TabVeicoli_Automezzi") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The vehicle table is routed to the service's command endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
                Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Marche") = True Or
                Comando.Contains("UPDATE TabVeicoli_Marche") = True Or
                    Comando.Contains("INTO TabVeicoli_Marche") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_Optional") = True Or
                Comando.Contains("UPDATE TabVeicoli_Optional") = True Or
                    Comando.Contains("INTO TabVeicoli_Optional") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The Optional phrase also matches OptionalsCaricato text.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_OptionalsCaricato") = True Or
                Comando.Contains("UPDATE TabVeicoli_OptionalsCaricato") = True Or
                    Comando.Contains("INTO TabVeicoli_OptionalsCaricato") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_SchedaCliente") = True Or
                Comando.Contains("UPDATE TabVeicoli_SchedaCliente") = True Or
                    Comando.Contains("INTO TabVeicoli_SchedaCliente") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_TipoScadenze") = True Or
                Comando.Contains("UPDATE TabVeicoli_TipoScadenze") = True Or
                    Comando.Contains("INTO TabVeicoli_TipoScadenze") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_ScadenzeAuto") = True Or
                Comando.Contains("UPDATE TabVeicoli_ScadenzeAuto") = True Or
                    Comando.Contains("INTO TabVeicoli_ScadenzeAuto") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicoli_StatoLavoro") = True Or
                Comando.Contains("UPDATE TabVeicoli_StatoLavoro") = True Or
                    Comando.Contains("INTO TabVeicoli_StatoLavoro") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The work-status table is routed to the service's command endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabVeicolo_Tipo") = True Or
                Comando.Contains("UPDATE TabVeicolo_Tipo") = True Or
                    Comando.Contains("INTO TabVeicolo_Tipo") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabPlanning") = True Or
                Comando.Contains("UPDATE TabPlanning") = True Or
                    Comando.Contains("INTO TabPlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    ' The planning table is routed to the service's command endpoint.
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            ElseIf Comando.Contains("FROM TabRisorsePlanning") = True Or
                Comando.Contains("UPDATE TabRisorsePlanning") = True Or
                    Comando.Contains("INTO TabRisorsePlanning") = True Then

                'verifica se disponibile connessione internet
                If StatoConnessione.ConnessioneInternet = False Then
                    MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                '    chiama il webservice
                myServiceEvraLix._sql_comando(Comando)
            Else

                ' strConn is used as given. An empty string makes Open throw, and the exception
                ' reaches the caller.
                Using cnt As New SqlConnection(strConn)
                    Dim cmd As New SqlCommand(Comando, cnt)
                    cmd.Connection.Open()
                    ' Default timeout. The affected-row count is discarded.
                    cmd.ExecuteNonQuery()
                End Using

            End If
        Else
            ' Non-web path, run against strConn.
            Using cnt As New SqlConnection(strConn)
                Dim cmd As New SqlCommand(Comando, cnt)
                cmd.Connection.Open()
                cmd.ExecuteNonQuery()
            End Using

        End If

    End Sub

    ''' <summary>
    ''' Declared without an access modifier, which makes it Public inside a class. Reads a string
    ''' scalar from the database named by stringaConnCorrente. DBNull and no-row both give "", and
    ''' any exception is swallowed so the caller receives Nothing.
    ''' </summary>
    Function sqlScalar_str_stringaConnCorrente(ByVal Comando As String, ByVal stringaConnCorrente As String) As String
        Try
            Using cnt As New SqlConnection(stringaConnCorrente)
                Dim sn As String
                Dim cmd As New SqlCommand(Comando, cnt)
                cmd.Connection.Open()

                ' The Or evaluates both ExecuteScalar calls, so the command runs twice here and
                ' once more for a non-null value.
                If cmd.ExecuteScalar Is DBNull.Value Or cmd.ExecuteScalar Is Nothing Then
                    sn = ""
                Else
                    sn = cmd.ExecuteScalar.ToString
                End If
                ' Returning inside Using closes the connection first.
                Return sn
            End Using
        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Integer scalar on the current server; every exception is shown, not rethrown. Because the result is
    ''' preset to 0 before the Using block, a failure returns 0, just like an empty or DBNull
    ''' result.
    ''' </summary>
    Public Function _sqlScalar_int_ConnCorrente(ByVal Comando As String) As Integer
        Try
            _sqlScalar_int_ConnCorrente = 0
            Using cnt As New SqlConnection(DB_connessione.strConnServer)
                Dim cmd As New SqlCommand(Comando, cnt)
                cmd.Connection.Open()

                ' No row gives Nothing, which converts to 0.
                If cmd.ExecuteScalar Is DBNull.Value Then
                    _sqlScalar_int_ConnCorrente = 0
                Else
                    ' A value outside the Integer range raises OverflowException, which the Catch
                    ' reports before returning 0.
                    _sqlScalar_int_ConnCorrente = cmd.ExecuteScalar
                End If
                Return _sqlScalar_int_ConnCorrente
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function

    ''' <summary>
    ''' o tabelle di sistema,variabili globali o comunque che non si modificano,
    ''' canestro,catalogo,categorie,aliquotaiva,estrattoconto, 
    ''' o tabelle contenenti dati specifici per azienda: 
    ''' anagrafica(che e condivisa ma appartiene alle aziende), dettaglio anagrafica(idem), destinazione merce, banche
    ''' o tabelle condivise in cui i dati possono essere inseriti indifferentemente in una o l'altra azienda e sono condivisi tra l'azienda principale e le altre: 
    ''' gruppicatalogo, tipi mezzi di pagamento, listini, codici agenti, dettaglio documenti,
    ''' o tabelle che sono associate all'utente: 
    ''' utenti, loginutenti
    ''' </summary>
    ''' <param name="NomeTabella"></param>

    Public Sub EliminaTabellaRemoto(ByVal NomeTabella As String)
        ' The table name is concatenated straight into the statement, and the DROP always runs on
        ' the service, never locally. Any error, such as a missing table, is swallowed, so
        ' dropping a table that does not exist has no visible effect.
        Try
            Dim cmd As String = "DROP TABLE " + NomeTabella
            ' The command goes straight to the service without checking StatoConnessione, unlike
            ' the routed helpers. Offline, the call fails inside the Try and is ignored.
            myServiceEvraLix._sql_comando(cmd)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Sends arbitrary DDL to the service, typically a CREATE TABLE. Like EliminaTabellaRemoto it
    ''' skips the connection check and swallows every error.
    ''' </summary>
    Public Sub CreaTabellaRemoto(ByVal sql As String)
        Try
            myServiceEvraLix._sql_comando(sql)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the local VAT-code table from the server. Like CATEGORIE and ANAGRAFICA, it returns
    ''' before dropping anything when the server has no VAT codes, so an existing local table
    ''' survives an empty server.
    ''' </summary>
    Public Sub SincronizzaTabellaCodiciIva()
        If VariabiliGlobali.myServiceEvraLix._sqlScalar_int("select count(*) as conta from TabellaCodiciIva") = 0 Then Exit Sub
        ' verificaEsistTabellaInDB returns 1 when the table is present. Any other value skips the
        ' drop, and the CREATE below then fails if the table exists after all.
        If verificaEsistTabellaInDB("TabellaCodiciIva") = 1 Then
            EliminaTabella("TabellaCodiciIva")
        End If
        ' Ricreiamo la tabella TabellaCodiciIva
        Dim cnt As New SqlConnection(DB_connessione.strConnServer)
        ' This connection is used only for the CREATE batch and is closed right after it.
        cnt.Open()
        '         CodiceIva, AliquotaIva, Descrizione, predefinita, CodIvaImport, Natura, AswCodIVA
        Dim strSql As String = "  CREATE TABLE [TabellaCodiciIva](" &
                       "[IDCodiceIva] [int] IDENTITY(1,1) NOT NULL, " &
                                "[CodiceIva] [nvarchar](255) NULL, " &
                                "[AliquotaIva] [decimal](18, 2) NULL, " &
                                "[Descrizione] [nvarchar](200) NULL, " &
                                "[predefinita] [bit] NULL, " &
                                "[CodIvaImport] [nvarchar](50) NULL, " &
                                "[Natura] [nvarchar](20) NULL, " &
                                "[AswCodIVA] [nvarchar](100) NULL) " &
                             "SET IDENTITY_INSERT [TabellaCodiciIva] ON"
        ' The batch creates the table and then turns IDENTITY_INSERT on for this session. That
        ' setting lasts only as long as the session, so each INSERT below repeats it on its own
        ' connection.
        Dim cmd = New SqlCommand(strSql, cnt)
        ' ExecuteReader runs the whole batch. No rows come back, and dr is never read.
        Dim dr As SqlDataReader = cmd.ExecuteReader
        cnt.Close()

        ' carichiamo tutte le Aliquote dal server
        Dim dst As New DataSet


        ' All rows are fetched in one call and held in memory. Offline, the count check at the
        ' top has already thrown before any local change.
        dst = myServiceEvraLix._DataSet("SELECT * FROM TabellaCodiciIva", "TabellaCodiciIva")

        ' Leggiamo tutte le Aliquote 
        Dim i As Integer
        ' The loop runs from 0 to Count - 1, so a server table with no rows performs no inserts.
        For i = 0 To dst.Tables(0).Rows.Count - 1

            ' CInt on DBNull throws InvalidCastException, so every server row must have an ID.
            Dim IDCodiceIva As Integer = CInt(dst.Tables(0).Rows(i)("IDCodiceIva"))
            Dim CodiceIva As String
            If dst.Tables(0).Rows(i)("CodiceIva") Is DBNull.Value Then
                CodiceIva = ""
            Else
                CodiceIva = CType(dst.Tables(0).Rows(i)("CodiceIva"), String)
            End If

            ' Converting DBNull to Decimal also throws, so rates must be present on the server.
            ' For example, 22 arrives as 22.00 for the decimal(18,2) column.
            Dim AliquotaIva As Decimal = CType(dst.Tables(0).Rows(i)("AliquotaIva"), Decimal)

            ' DBNull.ToString returns an empty string, so missing text columns are stored as ""
            ' locally rather than NULL.
            Dim Descrizione As String = dst.Tables(0).Rows(i)("Descrizione").ToString
            ' CBool on DBNull throws, so predefinita must be set on every server row.
            Dim predefinita As Boolean = CBool(dst.Tables(0).Rows(i)("predefinita"))
            Dim CodIvaImport As String = dst.Tables(0).Rows(i)("CodIvaImport").ToString
            Dim Natura As String = dst.Tables(0).Rows(i)("Natura").ToString
            Dim AswCodIVA As String = dst.Tables(0).Rows(i)("AswCodIVA").ToString
            ' The server's ID is inserted explicitly, which requires IDENTITY_INSERT ON. This
            ' keeps IDs equal on both sides, so local rows that point to a VAT code by ID, such as
            ' ANAGRAFICA.IDCodiceIVA, still resolve. Switching it OFF at the end of the batch is
            ' needed because SQL Server allows only one table per session to have it on.
            Dim sqlIns As String = "SET IDENTITY_INSERT [TabellaCodiciIva] ON " &
                "INSERT INTO TabellaCodiciIva " &
                    "([IDCodiceIva],[CodiceIva],[AliquotaIva],[Descrizione], [predefinita],[CodIvaImport], [Natura], [AswCodIVA]) " &
                    "VALUES (@IDCodiceIva, @CodiceIva, " &
                     "@AliquotaIva, @Descrizione, @predefinita, @CodIvaImport, @Natura, @AswCodIVA) " &
                     "SET IDENTITY_INSERT [TabellaCodiciIva] OFF"
            ' A new connection for each row means each batch runs in its own session with its own
            ' IDENTITY_INSERT setting. No transaction spans the loop, so a failure leaves the rows
            ' inserted so far in place.
            Using connection As New SqlConnection(DB_connessione.strConnServer)
                Dim command As New SqlCommand(sqlIns, connection)
                ' Parameters are matched by name, so the order of these calls does not matter.
                command.Parameters.AddWithValue("@IDCodiceIva", IDCodiceIva)
                command.Parameters.AddWithValue("@CodiceIva", CodiceIva)
                command.Parameters.AddWithValue("@AliquotaIva", AliquotaIva)
                command.Parameters.AddWithValue("@Descrizione", Descrizione)
                command.Parameters.AddWithValue("@predefinita", predefinita)
                command.Parameters.AddWithValue("@CodIvaImport", CodIvaImport)
                command.Parameters.AddWithValue("@Natura", Natura)
                command.Parameters.AddWithValue("@AswCodIVA", AswCodIVA)
                connection.Open()
                Dim rowsAffected As Integer = command.ExecuteNonQuery()
                ' The row count goes only to the console. There is no try/catch, so a failed
                ' insert aborts the remaining rows and propagates.
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                connection.Close()
            End Using
        Next


    End Sub

    ''' <summary>
    ''' Rebuilds the local CATEGORIE table. If the server has no categories, the method returns
    ''' before dropping anything, so an existing local table survives an empty server.
    ''' </summary>
    Public Sub SincronizzaTabellaCATEGORIE()
        ' The server count goes through VariabiliGlobali.myServiceEvraLix. Offline, this call
        ' fails before any local change is made.
        If VariabiliGlobali.myServiceEvraLix._sqlScalar_int("select count(*) as conta from CATEGORIE") = 0 Then Exit Sub

        ' The table is dropped only if it exists. The CREATE below assumes it no longer does.
        If verificaEsistTabellaInDB("CATEGORIE") = 1 Then
            EliminaTabella("CATEGORIE")
        End If

        ' Ricreiamo la tabella CATEGORIE
        Dim cnt As New SqlConnection(DB_connessione.strConnServer)
        ' The connection is opened only for the CREATE batch.
        cnt.Open()
        Dim strSql As String = "  CREATE TABLE [CATEGORIE](" &
                       "[IDcategorie] [int] IDENTITY(1,1) NOT NULL, " &
                                "[categoria] [nvarchar](50) NULL, " &
                                "[IDAzienda] [int] NULL) " &
                             "SET IDENTITY_INSERT [CATEGORIE] ON"
        ' This batch also sets IDENTITY_INSERT ON, but only for its own session.
        Dim cmd = New SqlCommand(strSql, cnt)
        ' The reader is not consumed, and the batch has already run by the time ExecuteReader
        ' returns.
        Dim dr As SqlDataReader = cmd.ExecuteReader
        cnt.Close()


        Dim dst As New DataSet


        ' Fetches the full server category list.
        dst = myServiceEvraLix._DataSet("SELECT * FROM CATEGORIE", "CATEGORIE")

        Dim i As Integer
        For i = 0 To dst.Tables(0).Rows.Count - 1
            ' The ID is required; CInt throws on DBNull.
            Dim IDcategorie As Integer = CInt(dst.Tables(0).Rows(i)("IDcategorie"))
            Dim categoria As String
            ' A null name becomes "".
            If dst.Tables(0).Rows(i)("categoria") Is DBNull.Value Then
                categoria = ""
            Else
                categoria = CType(dst.Tables(0).Rows(i)("categoria"), String)
            End If


            Dim IDAzienda As Integer
            ' A null company becomes 0 locally, so queries filtering IDAzienda IS NULL will not
            ' find these rows.
            If dst.Tables(0).Rows(i)("IDAzienda") Is DBNull.Value Then
                IDAzienda = 0
            Else
                IDAzienda = CInt(dst.Tables(0).Rows(i)("IDAzienda"))
            End If

            ' The server ID is kept with the IDENTITY_INSERT ON/OFF pair, so references to a
            ' category ID stay valid after the rebuild.
            Dim sqlIns As String = "SET IDENTITY_INSERT [CATEGORIE] ON " &
                "INSERT INTO CATEGORIE " &
                    "([IDcategorie],[categoria],[IDAzienda]) " &
                    "VALUES (@IDcategorie, @categoria, @IDAzienda) " &
                     "SET IDENTITY_INSERT [CATEGORIE] OFF"
            ' One connection per row, with no transaction.
            Using connection As New SqlConnection(DB_connessione.strConnServer)
                Dim command As New SqlCommand(sqlIns, connection)

                command.Parameters.AddWithValue("@IDcategorie", IDcategorie)
                command.Parameters.AddWithValue("@categoria", categoria)
                command.Parameters.AddWithValue("@IDAzienda", IDAzienda)
                connection.Open()
                Dim rowsAffected As Integer = command.ExecuteNonQuery()
                ' There is no error handling, so the first failed insert stops the loop and
                ' propagates.
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                connection.Close()
            End Using
        Next


    End Sub

    ''' <summary>
    ''' Rebuilds the local customer/supplier registry. The method exits early when the server has no
    ''' rows, then drops, recreates and fills the table row by row. At the end it compares the local
    ''' and server counts and warns when they differ.
    ''' </summary>
    Public Sub SincronizzaTabellaANAGRAFICA()
        ' The schema is built before the empty-server check but used only after it.
        ' TipoDocIdentità, NumDocIdentità and bitAttivaFido are created here but not in the INSERT
        ' below, so they stay NULL in every copied row.
        Dim strSql As String = "CREATE TABLE [ANAGRAFICA](" &
                        " [IDAnagrafica] [int] IDENTITY(1,1) NOT NULL," &
                        " [Codice] [nvarchar](50) NULL," &
                        " [TipoContatto] [int] NULL," &
                        " [IDTipologia] [int] NULL," &
                        " [IDAzienda] [int] NULL, " &
                        " [IDNaturaGiuridica] [int] NULL, " &
                        " [DescrizioneNominativo] [nvarchar](500) NULL, " &
                        " [RiferimentoPersona] [nvarchar](300) NULL, " &
                        " [RagSociale] [nvarchar](255) NULL, " &
                        " [Cognome] [nvarchar](250) NULL, " &
                        " [Nome] [nvarchar](250) NULL, " &
                        " [DataDiNascita] [nvarchar](10) NULL, " &
                        " [ComuneNascita] [nvarchar](300) NULL, " &
                        " [IDStatoCivile] [nvarchar](50) NULL, " &
                        " [Piva] [nvarchar](300) NULL, " &
                        " [CodiceFiscale] [nvarchar](300) NULL, " &
                        " [Indirizzo] [nvarchar](300) NULL, " &
                        " [Cap] [nvarchar](50) NULL, " &
                        " [Città] [nvarchar](300) NULL, " &
                        " [Provincia] [nvarchar](50) NULL, " &
                        " [Telefono] [nvarchar](300) NULL, " &
                        " [Telefono2] [nvarchar](300) NULL, " &
                        " [Cellulare] [nvarchar](300) NULL, " &
                        " [Fax] [nvarchar](300) NULL, " &
                        " [Email] [nvarchar](300) NULL, " &
                        " [PEC] [nvarchar](300) NULL, " &
                        " [SitoWeb] [nvarchar](300) NULL, " &
                        " [Listino] [int] NULL, " &
                        " [IDCodiceIVA] [int] NULL, " &
                        " [SelezionataIVA] [bit] NULL, " &
                        " [DescrizioneIVA] [nvarchar](300) NULL, " &
                        " [IDBanca] [int] NULL, " &
                        " [Banca] [nvarchar](300) NULL, " &
                        " [ABI] [nvarchar](10) NULL, " &
                        " [CAB] [nvarchar](10) NULL, " &
                        " [CCNum] [nvarchar](50) NULL, " &
                        " [CIN] [nvarchar](10) NULL, " &
                        " [IBAN] [nvarchar](50) NULL, " &
                        " [IDModPagamento] [int] NULL, " &
                        " [Note] [nvarchar](max) NULL, " &
                        " [IDAgenteAssociato] [int] NULL, " &
                        " [Provvigione] [real] NULL, " &
                        " [Affidabilita] [nvarchar](300) NULL, " &
                        " [CreditoIniziale] [money] NULL, " &
                        " [TotaleFatturato] [money] NULL, " &
                        " [TotalePagato] [money] NULL, " &
                        " [TotaleDaPagare] [money] NULL, " &
                        " [Fido] [money] NULL, " &
                        " [Nazione] [nvarchar](300) NULL, " &
                        " [Sconto] [real] NULL, " &
                        " [PasswordWeb] [nvarchar](50) NULL, " &
                        " [Sconto1] [real] NULL, " &
                        " [Sconto2] [real] NULL, " &
                        " [Sconto3] [real] NULL, " &
                        " [IDDestinazionePred] [int] NULL, " &
                        " [IDSpedizionaAMezzo] [int] NULL, " &
                        " [IDPorto] [int] NULL, " &
                        " [IDVettore] [int] NULL, " &
                        " [bitCliente] [bit] NULL, " &
                        " [bitFornitore] [bit] NULL, " &
                        " [ModDataProdLotto] [int] NULL, " &
                        " [IDcategoriaCliente] [int] NULL, " &
                        " [IvaSospesa] [bit] NULL, " &
                        " [bitDisabilita] [bit] NULL, " &
                        " [CodUfficioPA] [nvarchar](20) NULL, " &
                        " [bitClientePA] [bit] NULL, " &
                        " [CodCentroDiCosto] [nvarchar](30) NULL," &
                            " [TipoDocIdentità] [nvarchar](100) NULL," &
                            " [NumDocIdentità] [nvarchar](30) NULL," &
                            " [bitAttivaFido] [bit] NULL) " &
                        "SET IDENTITY_INSERT [ANAGRAFICA] ON"

        ' Zero rows on the server means nothing is dropped locally.
        If VariabiliGlobali.myServiceEvraLix._sqlScalar_int("select count(*) as conta from ANAGRAFICA") = 0 Then Exit Sub

        ' The old table is dropped only if it exists, so the CREATE below starts from a clean
        ' name.
        If verificaEsistTabellaInDB("ANAGRAFICA") = 1 Then
            EliminaTabella("ANAGRAFICA")
        End If


        ' Ricreiamo la tabella ANAGRAFICA
        Dim cnt As New SqlConnection(DB_connessione.strConnServer)
        ' This connection serves only the CREATE batch.
        cnt.Open()
        Dim cmd = New SqlCommand(strSql, cnt)
        ' The batch is run through ExecuteReader. Its IDENTITY_INSERT setting ends with this
        ' session.
        Dim dr As SqlDataReader = cmd.ExecuteReader
        cnt.Close()


        Dim dst As New DataSet
        ' The whole registry is loaded into memory at once.
        dst = myServiceEvraLix._DataSet("SELECT * FROM ANAGRAFICA", "ANAGRAFICA")

        Dim i As Integer
        For i = 0 To dst.Tables(0).Rows.Count - 1
            ' Flags with a null check default to False. Those without one, like the ID columns
            ' below, throw on DBNull.
            Dim bitClientePA As Boolean
            If dst.Tables(0).Rows(i)("bitClientePA") Is DBNull.Value Then
                bitClientePA = False
            Else
                bitClientePA = CBool(dst.Tables(0).Rows(i)("bitClientePA"))
            End If
            Dim IDAnagrafica As Integer = CInt(dst.Tables(0).Rows(i)("IDAnagrafica"))
            Dim Codice As String = dst.Tables(0).Rows(i)("Codice").ToString
            ' TipoContatto, IDTipologia and IDAzienda use CInt without a null check, so any server
            ' row with NULL in them aborts the sync with InvalidCastException.
            Dim TipoContatto As Integer = CInt(dst.Tables(0).Rows(i)("TipoContatto"))
            Dim IDTipologia As Integer = CInt(dst.Tables(0).Rows(i)("IDTipologia"))
            ' The server's IDAzienda is read here but not used. The insert stores
            ' intIDAziendaCorrente instead.
            Dim IDAzienda As Integer = CInt(dst.Tables(0).Rows(i)("IDAzienda"))

            Dim IDNaturaGiuridica As Integer
            ' A null legal form is stored as 0, not NULL.
            If dst.Tables(0).Rows(i)("IDNaturaGiuridica") Is DBNull.Value Then
                IDNaturaGiuridica = 0
            Else
                IDNaturaGiuridica = CInt(dst.Tables(0).Rows(i)("IDNaturaGiuridica"))
            End If

            ' ToString on DBNull yields "", so all these text fields turn NULL into an empty
            ' string.
            Dim DescrizioneNominativo As String = dst.Tables(0).Rows(i)("DescrizioneNominativo").ToString
            Dim RiferimentoPersona As String = dst.Tables(0).Rows(i)("RiferimentoPersona").ToString
            Dim RagSociale As String = dst.Tables(0).Rows(i)("RagSociale").ToString
            Dim Cognome As String = dst.Tables(0).Rows(i)("Cognome").ToString
            Dim Nome As String = dst.Tables(0).Rows(i)("Nome").ToString
            Dim DataDiNascita As String = dst.Tables(0).Rows(i)("DataDiNascita").ToString
            Dim ComuneNascita As String = dst.Tables(0).Rows(i)("ComuneNascita").ToString
            ' CType of DBNull to String throws. Unlike the neighbouring ToString calls, a null
            ' IDStatoCivile stops the sync.
            Dim IDStatoCivile As String = CType(dst.Tables(0).Rows(i)("IDStatoCivile"), String)
            Dim Piva As String = dst.Tables(0).Rows(i)("Piva").ToString
            Dim CodiceFiscale As String = dst.Tables(0).Rows(i)("CodiceFiscale").ToString
            Dim Indirizzo As String = dst.Tables(0).Rows(i)("Indirizzo").ToString
            Dim Cap As String = dst.Tables(0).Rows(i)("Cap").ToString
            Dim Città As String = dst.Tables(0).Rows(i)("Città").ToString
            Dim Provincia As String = dst.Tables(0).Rows(i)("Provincia").ToString
            Dim Telefono As String = dst.Tables(0).Rows(i)("Telefono").ToString
            Dim Telefono2 As String = dst.Tables(0).Rows(i)("Telefono2").ToString
            Dim Cellulare As String = dst.Tables(0).Rows(i)("Cellulare").ToString
            Dim Fax As String = dst.Tables(0).Rows(i)("Fax").ToString
            Dim Email As String = dst.Tables(0).Rows(i)("Email").ToString
            Dim PEC As String = dst.Tables(0).Rows(i)("PEC").ToString
            Dim SitoWeb As String = dst.Tables(0).Rows(i)("SitoWeb").ToString
            ' Listino has no null check, so a missing price-list number throws.
            Dim Listino As Integer = CInt(dst.Tables(0).Rows(i)("Listino"))

            Dim IDCodiceIVA As Integer
            ' A null VAT-code reference becomes 0.
            If dst.Tables(0).Rows(i)("IDCodiceIVA") Is DBNull.Value Then
                IDCodiceIVA = 0
            Else
                IDCodiceIVA = CInt(dst.Tables(0).Rows(i)("IDCodiceIVA"))
            End If
            Dim SelezionataIVA As Boolean
            If dst.Tables(0).Rows(i)("SelezionataIVA") Is DBNull.Value Then
                SelezionataIVA = False
            Else
                SelezionataIVA = CBool(dst.Tables(0).Rows(i)("SelezionataIVA"))
            End If

            Dim DescrizioneIVA As String = dst.Tables(0).Rows(i)("DescrizioneIVA").ToString
            Dim IDBanca As Integer
            ' A null bank reference becomes 0.
            If dst.Tables(0).Rows(i)("IDBanca") Is DBNull.Value Then
                IDBanca = 0
            Else
                IDBanca = CInt(dst.Tables(0).Rows(i)("IDBanca"))
            End If
            Dim Banca As String = dst.Tables(0).Rows(i)("Banca").ToString
            Dim ABI As String = dst.Tables(0).Rows(i)("ABI").ToString
            Dim CAB As String = dst.Tables(0).Rows(i)("CAB").ToString
            Dim CCNum As String = dst.Tables(0).Rows(i)("CCNum").ToString
            Dim CIN As String = dst.Tables(0).Rows(i)("CIN").ToString
            Dim IBAN As String = dst.Tables(0).Rows(i)("IBAN").ToString
            Dim IDModPagamento As Integer
            ' A null payment-method reference becomes 0.
            If dst.Tables(0).Rows(i)("IDModPagamento") Is DBNull.Value Then
                IDModPagamento = 0
            Else
                IDModPagamento = CInt(dst.Tables(0).Rows(i)("IDModPagamento"))
            End If
            Dim Note As String = dst.Tables(0).Rows(i)("Note").ToString
            Dim IDAgenteAssociato As Integer
            If dst.Tables(0).Rows(i)("IDAgenteAssociato") Is DBNull.Value Then
                IDAgenteAssociato = 0
            Else
                IDAgenteAssociato = CInt(dst.Tables(0).Rows(i)("IDAgenteAssociato"))
            End If

            ' CDec converts the real columns to Decimal (for example, 2.5 becomes 2.5D) and throws
            ' on DBNull, so commissions, credit totals and all four discount fields must be
            ' non-null on the server.
            Dim Provvigione As Decimal = CDec(dst.Tables(0).Rows(i)("Provvigione"))
            Dim Affidabilita As String = dst.Tables(0).Rows(i)("Affidabilita").ToString
            Dim CreditoIniziale As Decimal = CDec(dst.Tables(0).Rows(i)("CreditoIniziale"))
            Dim TotaleFatturato As Decimal = CDec(dst.Tables(0).Rows(i)("TotaleFatturato"))
            Dim TotalePagato As Decimal = CDec(dst.Tables(0).Rows(i)("TotalePagato"))
            Dim TotaleDaPagare As Decimal = CDec(dst.Tables(0).Rows(i)("TotaleDaPagare"))
            Dim Fido As Decimal = CDec(dst.Tables(0).Rows(i)("Fido"))
            Dim Nazione As String = dst.Tables(0).Rows(i)("Nazione").ToString
            Dim Sconto As Decimal = CDec(dst.Tables(0).Rows(i)("Sconto"))
            Dim PasswordWeb As String = dst.Tables(0).Rows(i)("PasswordWeb").ToString
            Dim Sconto1 As Decimal = CDec(dst.Tables(0).Rows(i)("Sconto1"))
            Dim Sconto2 As Decimal = CDec(dst.Tables(0).Rows(i)("Sconto2"))
            Dim Sconto3 As Decimal = CDec(dst.Tables(0).Rows(i)("Sconto3"))
            Dim IDDestinazionePred As Integer
            ' Null shipping and destination references below all become 0.
            If dst.Tables(0).Rows(i)("IDDestinazionePred") Is DBNull.Value Then
                IDDestinazionePred = 0
            Else
                IDDestinazionePred = CInt(dst.Tables(0).Rows(i)("IDDestinazionePred"))
            End If

            Dim IDSpedizionaAMezzo As Integer
            If dst.Tables(0).Rows(i)("IDSpedizionaAMezzo") Is DBNull.Value Then
                IDSpedizionaAMezzo = 0
            Else
                IDSpedizionaAMezzo = CInt(dst.Tables(0).Rows(i)("IDSpedizionaAMezzo"))
            End If

            Dim IDPorto As Integer
            If dst.Tables(0).Rows(i)("IDPorto") Is DBNull.Value Then
                IDPorto = 0
            Else
                IDPorto = CInt(dst.Tables(0).Rows(i)("IDPorto"))
            End If

            Dim IDVettore As Integer
            If dst.Tables(0).Rows(i)("IDVettore") Is DBNull.Value Then
                IDVettore = 0
            Else
                IDVettore = CInt(dst.Tables(0).Rows(i)("IDVettore"))
            End If

            Dim bitCliente As Boolean
            ' The customer and supplier flags default to False when null.
            If dst.Tables(0).Rows(i)("bitCliente") Is DBNull.Value Then
                bitCliente = False
            Else
                bitCliente = CBool(dst.Tables(0).Rows(i)("bitCliente"))
            End If

            Dim bitFornitore As Boolean
            If dst.Tables(0).Rows(i)("bitFornitore") Is DBNull.Value Then
                bitFornitore = False
            Else
                bitFornitore = CBool(dst.Tables(0).Rows(i)("bitFornitore"))
            End If

            Dim ModDataProdLotto As Integer
            If dst.Tables(0).Rows(i)("ModDataProdLotto") Is DBNull.Value Then
                ModDataProdLotto = 0
            Else
                ModDataProdLotto = CInt(dst.Tables(0).Rows(i)("ModDataProdLotto"))
            End If

            Dim IDcategoriaCliente As Integer
            If dst.Tables(0).Rows(i)("IDcategoriaCliente") Is DBNull.Value Then
                IDcategoriaCliente = 0
            Else
                IDcategoriaCliente = CInt(dst.Tables(0).Rows(i)("IDcategoriaCliente"))
            End If

            Dim IvaSospesa As Boolean
            ' The suspended-VAT and disabled flags default to False when null.
            If dst.Tables(0).Rows(i)("IvaSospesa") Is DBNull.Value Then
                IvaSospesa = False
            Else
                IvaSospesa = CBool(dst.Tables(0).Rows(i)("IvaSospesa"))
            End If

            Dim bitDisabilita As Boolean
            If dst.Tables(0).Rows(i)("bitDisabilita") Is DBNull.Value Then
                bitDisabilita = False
            Else
                bitDisabilita = CBool(dst.Tables(0).Rows(i)("bitDisabilita"))
            End If

            ' Text fields again use ToString, turning NULL into "".
            Dim CodUfficioPA As String = dst.Tables(0).Rows(i)("CodUfficioPA").ToString
            Dim CodCentroDiCosto As String = dst.Tables(0).Rows(i)("CodCentroDiCosto").ToString

            ' The server's IDAnagrafica is kept through IDENTITY_INSERT, so
            ' DestinazioneMerce.IDAnagrafica and TabBanche.IDAnagrafica copied later still point
            ' to the right rows.
            Dim sqlIns As String = "SET IDENTITY_INSERT [ANAGRAFICA] ON " &
                "INSERT INTO ANAGRAFICA " &
                    "([IDAnagrafica], [Codice], [TipoContatto], [IDTipologia], [IDAzienda], [IDNaturaGiuridica], " &
                    "[DescrizioneNominativo], [RiferimentoPersona],[RagSociale], [Cognome], [Nome], [DataDiNascita], [ComuneNascita], [IDStatoCivile], [Piva], " &
                    "[CodiceFiscale], [Indirizzo], [Cap], [Città], [Provincia], [Telefono], [Telefono2], [Cellulare], [Fax], [Email], [PEC], [SitoWeb], " &
                    "[Listino], [IDCodiceIVA], [SelezionataIVA], [DescrizioneIVA], [IDBanca], [Banca], [ABI], [CAB], [CCNum], [CIN], [IBAN], [IDModPagamento], [Note], " &
                    "[IDAgenteAssociato], [Provvigione], [Affidabilita], [CreditoIniziale], [TotaleFatturato], [TotalePagato], [TotaleDaPagare], [Fido], [Nazione], " &
                    "[Sconto], [PasswordWeb], [Sconto1], [Sconto2], [Sconto3], [IDDestinazionePred], [IDSpedizionaAMezzo], [IDPorto], [IDVettore], [bitCliente], " &
                    "[bitFornitore], [ModDataProdLotto],[IDcategoriaCliente],[IvaSospesa],[bitDisabilita], [CodUfficioPA], [CodCentroDiCosto], [bitClientePA]) " &
                    "VALUES (@IDAnagrafica, @Codice, @TipoContatto, @IDTipologia, @IDAzienda, @IDNaturaGiuridica, " &
                            "@DescrizioneNominativo, @RiferimentoPersona, @RagSociale, @Cognome, @Nome, @DataDiNascita, @ComuneNascita, @IDStatoCivile, @Piva, " &
                            "@CodiceFiscale ,@Indirizzo, @Cap, @Città, @Provincia, @Telefono, @Telefono2 ,@Cellulare, @Fax, @Email, @PEC, @SitoWeb, @Listino, " &
                            "@IDCodiceIVA, @SelezionataIVA, @DescrizioneIVA, @IDBanca, @Banca, @ABI, @CAB, @CCNum, @CIN, @IBAN, @IDModPagamento, @Note, " &
                            "@IDAgenteAssociato, @Provvigione, @Affidabilita, @CreditoIniziale, @TotaleFatturato,@TotalePagato,@TotaleDaPagare,@Fido,@Nazione," &
                            "@Sconto,@PasswordWeb,@Sconto1,@Sconto2,@Sconto3, @IDDestinazionePred, @IDSpedizionaAMezzo, @IDPorto, @IDVettore, @bitCliente, " &
                            "@bitFornitore, @ModDataProdLotto, @IDcategoriaCliente, @IvaSospesa, @bitDisabilita, @CodUfficioPA, @CodCentroDiCosto, @bitClientePA) " &
                            "SET IDENTITY_INSERT [ANAGRAFICA] OFF"
            ' A new connection per row, with no transaction and no try/catch, so one failing row
            ' stops the loop and leaves a partly filled table.
            Using connection As New SqlConnection(DB_connessione.strConnServer)
                Dim command As New SqlCommand(sqlIns, connection)
                ' Parameters bind by name, so adding them out of column order is harmless.
                command.Parameters.AddWithValue("@bitClientePA", bitClientePA)
                command.Parameters.AddWithValue("@IDAnagrafica", IDAnagrafica)
                command.Parameters.AddWithValue("@ModDataProdLotto", ModDataProdLotto)
                command.Parameters.AddWithValue("@Codice", Codice)
                command.Parameters.AddWithValue("@TipoContatto", TipoContatto)
                command.Parameters.AddWithValue("@IDTipologia", IDTipologia)

                ' Every copied row is tagged with the company currently selected in this session,
                ' whatever company the server row belonged to.
                command.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)

                command.Parameters.AddWithValue("@IDNaturaGiuridica", IDNaturaGiuridica)
                command.Parameters.AddWithValue("@DescrizioneNominativo", DescrizioneNominativo)
                command.Parameters.AddWithValue("@RiferimentoPersona", RiferimentoPersona)
                command.Parameters.AddWithValue("@RagSociale", RagSociale)
                command.Parameters.AddWithValue("@Cognome", Cognome)
                command.Parameters.AddWithValue("@Nome", Nome)
                command.Parameters.AddWithValue("@DataDiNascita", DataDiNascita)
                command.Parameters.AddWithValue("@ComuneNascita", ComuneNascita)
                ' IDStatoCivile is an nvarchar column, so the string read above is sent as text.
                command.Parameters.AddWithValue("@IDStatoCivile", IDStatoCivile)
                command.Parameters.AddWithValue("@Piva", Piva)
                command.Parameters.AddWithValue("@CodiceFiscale", CodiceFiscale)
                command.Parameters.AddWithValue("@Indirizzo", Indirizzo)
                command.Parameters.AddWithValue("@Cap", Cap)
                command.Parameters.AddWithValue("@Città", Città)
                command.Parameters.AddWithValue("@Provincia", Provincia)
                command.Parameters.AddWithValue("@Telefono", Telefono)
                command.Parameters.AddWithValue("@Telefono2", Telefono2)
                command.Parameters.AddWithValue("@Cellulare", Cellulare)
                command.Parameters.AddWithValue("@Fax", Fax)
                command.Parameters.AddWithValue("@Email", Email)
                command.Parameters.AddWithValue("@PEC", PEC)
                command.Parameters.AddWithValue("@SitoWeb", SitoWeb)
                command.Parameters.AddWithValue("@Listino", Listino)
                command.Parameters.AddWithValue("@IDCodiceIVA", IDCodiceIVA)
                command.Parameters.AddWithValue("@SelezionataIVA", SelezionataIVA)
                command.Parameters.AddWithValue("@DescrizioneIVA", DescrizioneIVA)
                command.Parameters.AddWithValue("@IDBanca", IDBanca)
                command.Parameters.AddWithValue("@Banca", Banca)
                command.Parameters.AddWithValue("@ABI", ABI)
                command.Parameters.AddWithValue("@CAB", CAB)
                command.Parameters.AddWithValue("@CCNum", CCNum)
                command.Parameters.AddWithValue("@CIN", CIN)
                command.Parameters.AddWithValue("@IBAN", IBAN)

                command.Parameters.AddWithValue("@IDModPagamento", IDModPagamento)
                command.Parameters.AddWithValue("@Note", Note)
                command.Parameters.AddWithValue("@IDAgenteAssociato", IDAgenteAssociato)
                command.Parameters.AddWithValue("@Provvigione", Provvigione)
                command.Parameters.AddWithValue("@Affidabilita", Affidabilita)
                command.Parameters.AddWithValue("@CreditoIniziale", CreditoIniziale)
                command.Parameters.AddWithValue("@TotaleFatturato", TotaleFatturato)
                command.Parameters.AddWithValue("@TotalePagato", TotalePagato)
                command.Parameters.AddWithValue("@TotaleDaPagare", TotaleDaPagare)
                command.Parameters.AddWithValue("@Fido", Fido)
                command.Parameters.AddWithValue("@Nazione", Nazione)
                command.Parameters.AddWithValue("@Sconto", Sconto)
                ' The web password column is copied as-is, in the same form the server holds it.
                command.Parameters.AddWithValue("@PasswordWeb", PasswordWeb)
                command.Parameters.AddWithValue("@Sconto1", Sconto1)
                command.Parameters.AddWithValue("@Sconto2", Sconto2)
                command.Parameters.AddWithValue("@Sconto3", Sconto3)
                command.Parameters.AddWithValue("@IDDestinazionePred", IDDestinazionePred)
                command.Parameters.AddWithValue("@IDSpedizionaAMezzo", IDSpedizionaAMezzo)
                command.Parameters.AddWithValue("@IDPorto", IDPorto)
                command.Parameters.AddWithValue("@IDVettore", IDVettore)
                command.Parameters.AddWithValue("@bitCliente", bitCliente)
                command.Parameters.AddWithValue("@bitFornitore", bitFornitore)
                command.Parameters.AddWithValue("@IDcategoriaCliente", IDcategoriaCliente)
                command.Parameters.AddWithValue("@IvaSospesa", IvaSospesa)
                command.Parameters.AddWithValue("@bitDisabilita", bitDisabilita)
                command.Parameters.AddWithValue("@CodUfficioPA", CodUfficioPA)
                ' The added parameter's value is @CodCentroDiCosto. Calling ToString on the
                ' returned SqlParameter has no effect on the command.
                command.Parameters.AddWithValue("@CodCentroDiCosto", CodCentroDiCosto).ToString
                connection.Open()
                ' This is where a row fails if its text exceeds the local column length. Such an
                ' error propagates out of the method.
                Dim rowsAffected As Integer = command.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                connection.Close()
            End Using
        Next

        ' The counts are compared after the loop. A difference only triggers the message below;
        ' the partly copied table is kept.
        Dim contaAnag As Integer = cl._sqlScalar_int("SELECT COUNT (IDAnagrafica) FROM ANAGRAFICA")
        ' Offline, this server count throws after the local table has already been rebuilt.
        Dim contaAnagServer As Integer = VariabiliGlobali.myServiceEvraLix._sqlScalar_int("SELECT COUNT (IDAnagrafica) FROM ANAGRAFICA")
        If contaAnag <> contaAnagServer Then
            ' The warning asks the user to run synchronization again, because this method does not
            ' retry.
            MessageBox.Show("La tabella locale delle Anagrafiche non è stata sincronizzata correttamente." & vbCrLf & "Eseguire la procedura di sincronizzazione", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the local payment-method table from the server. Per-row insert errors are
    ''' swallowed, so the only sign of a lost row is the count-mismatch message at the end. The
    ''' installment table is then rebuilt through SincronizzaTabRatePagamenti.
    ''' </summary>
    Public Sub SincronizzaTabellaTabModalitaPagamento()
        If VariabiliGlobali.myServiceEvraLix._sqlScalar_int("select count(*) as conta from TabModalitaPagamento") = 0 Then Exit Sub
        ' The drop happens only if the table exists.
        If verificaEsistTabellaInDB("TabModalitaPagamento") = 1 Then
            EliminaTabella("TabModalitaPagamento")
        End If
        ' Ricreiamo la tabella TabModalitaPagamento
        Dim cnt As New SqlConnection(DB_connessione.strConnServer)
        cnt.Open()
        ' Columns are nullable apart from the identity key. nGiorniAdd and opzGiorniAdd are
        ' declared on one line together with IDBanca.
        Dim strSql As String = "CREATE TABLE [TabModalitaPagamento](" &
                        " [IDModPagamento] [int] IDENTITY(1,1) NOT NULL," &
                        " [descrizione] [nvarchar](300) NULL," &
                        " [Predefinito] [bit] NULL," &
                        " [AccreditoIn] [nvarchar](50) NULL," &
                        " [PagamentoImmediato] [bit] NULL," &
                        " [TipoPagamento] [nvarchar](50) NULL," &
                        " [IDBanca] [int] NULL,[nGiorniAdd] [int] NULL," &
                        " [opzGiorniAdd] [bit] NULL)" &
                        " SET IDENTITY_INSERT [TabModalitaPagamento] ON"
        ' The CREATE batch also sets IDENTITY_INSERT ON, but only for this short-lived session.
        Dim cmd = New SqlCommand(strSql, cnt)
        Dim dr As SqlDataReader = cmd.ExecuteReader
        cnt.Close()

        Dim dst As New DataSet


        ' Fetches all payment methods.
        dst = myServiceEvraLix._DataSet("SELECT * FROM TabModalitaPagamento", "TabModalitaPagamento")

        Dim i As Integer
        For i = 0 To dst.Tables(0).Rows.Count - 1
            ' The key is required; CInt throws on DBNull.
            Dim IDModPagamento As Integer = CInt(dst.Tables(0).Rows(i)("IDModPagamento"))
            Dim descrizione As String
            If dst.Tables(0).Rows(i)("descrizione") Is DBNull.Value Then
                descrizione = ""
            Else
                descrizione = CType(dst.Tables(0).Rows(i)("descrizione"), String)
            End If

            ' PagamentoFineMese is never read from the row and stays False.
            Dim PagamentoFineMese As Boolean
            Dim Predefinito As Boolean
            If dst.Tables(0).Rows(i)("Predefinito") Is DBNull.Value Then
                ' The default flag becomes False when null.
                Predefinito = False
            Else
                Predefinito = CBool(dst.Tables(0).Rows(i)("Predefinito"))
            End If

            Dim AccreditoIn As String
            If dst.Tables(0).Rows(i)("AccreditoIn") Is DBNull.Value Then
                ' A null credit destination becomes "".
                AccreditoIn = ""
            Else
                AccreditoIn = CType(dst.Tables(0).Rows(i)("AccreditoIn"), String)
            End If
            Dim PagamentoImmediato As Boolean
            If dst.Tables(0).Rows(i)("PagamentoImmediato") Is DBNull.Value Then
                PagamentoImmediato = False
            Else
                PagamentoImmediato = CBool(dst.Tables(0).Rows(i)("PagamentoImmediato"))
            End If

            Dim TipoPagamento As String
            If dst.Tables(0).Rows(i)("TipoPagamento") Is DBNull.Value Then
                TipoPagamento = ""
            Else
                TipoPagamento = CType(dst.Tables(0).Rows(i)("TipoPagamento"), String)
            End If
            Dim IDBanca As Integer
            If dst.Tables(0).Rows(i)("IDBanca") Is DBNull.Value Then
                ' A null bank reference becomes 0.
                IDBanca = 0
            Else
                IDBanca = CInt(dst.Tables(0).Rows(i)("IDBanca"))
            End If
            Dim nGiorniAdd As Integer
            If dst.Tables(0).Rows(i)("nGiorniAdd") Is DBNull.Value Then
                ' A null additional-days count becomes 0.
                nGiorniAdd = 0
            Else
                nGiorniAdd = CInt(dst.Tables(0).Rows(i)("nGiorniAdd"))
            End If


            Dim opzGiorniAdd As Boolean

            If dst.Tables(0).Rows(i)("opzGiorniAdd") Is DBNull.Value Then
                ' A null additional-days option becomes False.
                opzGiorniAdd = False
            Else
                opzGiorniAdd = CBool(dst.Tables(0).Rows(i)("opzGiorniAdd"))
            End If

            ' The server's IDModPagamento is kept, so ANAGRAFICA.IDModPagamento and
            ' TabRatePagamenti.IDModPagamento stay linked.
            Dim sqlIns As String = "SET IDENTITY_INSERT [TabModalitaPagamento] ON " &
                "INSERT INTO TabModalitaPagamento " &
                    "([IDModPagamento], [descrizione],[Predefinito],[AccreditoIn],[PagamentoImmediato], [TipoPagamento], [IDBanca], [nGiorniAdd], [opzGiorniAdd]) " &
                    "VALUES (@IDModPagamento, @descrizione, " &
                    " @Predefinito, @AccreditoIn, @PagamentoImmediato, @TipoPagamento, @IDBanca, @nGiorniAdd, @opzGiorniAdd) " &
                     " SET IDENTITY_INSERT [TabModalitaPagamento] OFF"
            Using connection As New SqlConnection(DB_connessione.strConnServer)
                Dim command As New SqlCommand(sqlIns, connection)
                command.Parameters.AddWithValue("@IDModPagamento", IDModPagamento)
                command.Parameters.AddWithValue("@descrizione", descrizione)
                ' This parameter has no matching placeholder in sqlIns. SQL Server accepts the
                ' unused declaration, so it has no effect on the row.
                command.Parameters.AddWithValue("@PagamentoFineMese", PagamentoFineMese)
                command.Parameters.AddWithValue("@Predefinito", Predefinito)
                command.Parameters.AddWithValue("@AccreditoIn", AccreditoIn)
                command.Parameters.AddWithValue("@PagamentoImmediato", PagamentoImmediato)
                command.Parameters.AddWithValue("@TipoPagamento", TipoPagamento)
                command.Parameters.AddWithValue("@IDBanca", IDBanca)
                command.Parameters.AddWithValue("@nGiorniAdd", nGiorniAdd)
                command.Parameters.AddWithValue("@opzGiorniAdd", opzGiorniAdd)

                ' Any open or insert error is swallowed, and the loop goes on with the next row.
                Try
                    connection.Open()
                    command.ExecuteNonQuery()
                    connection.Close()
                Catch ex As Exception

                End Try
            End Using

        Next

        ' The count check is the only detection of rows lost in the silent catch above.
        Dim contaDB As Integer = cl._sqlScalar_int("SELECT COUNT (IDModPagamento) FROM TabModalitaPagamento")
        Dim contaServer As Integer = VariabiliGlobali.myServiceEvraLix._sqlScalar_int("SELECT COUNT (IDModPagamento) FROM TabModalitaPagamento")
        If contaDB <> contaServer Then
            ' The mismatch is reported without any rollback.
            MessageBox.Show("La tabella locale della Modalità di pagamento non è stata sincronizzata correttamente." & vbCrLf & "Eseguire la procedura di sincronizzazione", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Installments are rebuilt every time payment methods are, so their IDModPagamento values
        ' match the rows just copied.
        SincronizzaTabRatePagamenti()

    End Sub
    ''' <summary>
    ''' Rebuilds the local installment table from the server. Unlike the other rebuilds, the CREATE
    ''' statement carries no IDENTITY_INSERT, because each INSERT batch sets it itself.
    ''' </summary>
    Public Sub SincronizzaTabRatePagamenti()
        ' The table is dropped only if present. The CREATE below fails if it still exists.
        If verificaEsistTabellaInDB("TabRatePagamenti") = 1 Then
            EliminaTabella("TabRatePagamenti")
        End If
        ' Each installment holds a day offset, an owning payment method and an end-of-month flag.
        Dim strSql As String = "CREATE TABLE TabRatePagamenti ( [IDRata] [int] IDENTITY(1,1) NOT NULL, [nGiorniScad] [int] NULL, " &
               " [IDModPagamento] [int] NULL, " &
               " [PagFineMese] [bit] NULL)"

        Dim dst1 As New DataSet
        ' The CREATE text is passed to cl._DataSet with "Information_SCHEMA.tables" as the label
        ' for the result. dst1 is not read afterwards.
        dst1 = cl._DataSet(strSql, "Information_SCHEMA.tables")

        Dim dst As New DataSet
        ' Fetches all installments from the server.
        dst = myServiceEvraLix._DataSet("SELECT * FROM TabRatePagamenti", "TabRatePagamenti")

        Dim i As Integer
        For i = 0 To dst.Tables(0).Rows.Count - 1
            ' The ID is required; CInt throws on DBNull.
            Dim IDRata As Integer = CInt(dst.Tables(0).Rows(i)("IDRata"))
            Dim nGiorniScad As Integer
            If dst.Tables(0).Rows(i)("nGiorniScad") Is DBNull.Value Then
                ' A null day offset becomes 0.
                nGiorniScad = 0
            Else
                nGiorniScad = CInt(dst.Tables(0).Rows(i)("nGiorniScad"))
            End If

            Dim IDModPagamento As Integer
            If dst.Tables(0).Rows(i)("IDModPagamento") Is DBNull.Value Then
                ' A null payment-method link becomes 0, which matches no identity value starting
                ' at 1.
                IDModPagamento = 0
            Else
                IDModPagamento = CInt(dst.Tables(0).Rows(i)("IDModPagamento"))
            End If
            Dim PagFineMese As Boolean
            If dst.Tables(0).Rows(i)("PagFineMese") Is DBNull.Value Then
                ' A null end-of-month flag becomes False.
                PagFineMese = False
            Else
                PagFineMese = CBool(dst.Tables(0).Rows(i)("PagFineMese"))
            End If

            ' The ON/OFF pair in the same batch keeps the server IDRata.
            Dim sqlIns As String = "SET IDENTITY_INSERT [TabRatePagamenti] ON " &
                "INSERT INTO TabRatePagamenti " &
                    "([IDRata], [nGiorniScad], [IDModPagamento],[PagFineMese])" &
                    "VALUES (@IDRata, @nGiorniScad, @IDModPagamento, @PagFineMese) " &
                    "SET IDENTITY_INSERT [TabRatePagamenti] OFF"
            Using connection As New SqlConnection(DB_connessione.strConnServer)
                Dim command As New SqlCommand(sqlIns, connection)
                command.Parameters.AddWithValue("@IDRata", IDRata)
                command.Parameters.AddWithValue("@nGiorniScad", nGiorniScad)
                command.Parameters.AddWithValue("@IDModPagamento", IDModPagamento)
                command.Parameters.AddWithValue("@PagFineMese", PagFineMese)

                Try
                    connection.Open()
                    command.ExecuteNonQuery()
                    connection.Close()
                Catch ex As Exception
                    ' Each failing row shows its own message and the loop continues, so many bad
                    ' rows mean many dialogs.
                    MessageBox.Show(ex.Message)
                End Try
            End Using
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the local bank table. It copies each server bank and resolves the server's CodConto
    ''' text to a local IDTipoConto. At the end it compares the local and server counts.
    ''' </summary>
    Public Sub SincronizzaTabellaTabBanche()
        If VariabiliGlobali.myServiceEvraLix._sqlScalar_int("select count(*) as conta from TabBanche") = 0 Then Exit Sub
        ' The table is dropped only when present.
        If verificaEsistTabellaInDB("TabBanche") = 1 Then
            EliminaTabella("TabBanche")
        End If
        ' Ricreiamo la tabella TabBanche
        Dim cnt As New SqlConnection(DB_connessione.strConnServer)
        ' This connection serves only the CREATE batch.
        cnt.Open()
        ' enhancement codice conto per ogni banca
        Dim strSql As String = "CREATE TABLE [TabBanche](" &
                           " [IDBanca] [int] IDENTITY(1,1) NOT NULL," &
                            " [NomeBanca] [nvarchar](100) NULL," &
                            " [IBAN] [nvarchar](100) NULL," &
                            " [CIN] [nvarchar](50) NULL," &
                            " [ABI] [nvarchar](50) NULL," &
                            " [CAB] [nvarchar](50) NULL," &
                            " [CCNum] [nvarchar](50) NULL," &
                            " [BIC] [nvarchar](50) NULL," &
                            " [IDAzienda] [int] NULL," &
                            " [IDAnagrafica] [int] NULL," &
                            " [IDTipoContatto] [int] NULL," &
                            " [DescrizioneContatto] [nvarchar](50) NULL," &
                            " [Predefinito] [bit] NULL," &
                            " [HomeBanking] [nvarchar](50) NULL," &
                            " [CodiceSIA] [nvarchar](50) NULL," &
                            " [IDConto] [int] NULL)" &
                         " SET IDENTITY_INSERT [TabBanche] ON"
        ' The CREATE batch sets IDENTITY_INSERT only for its own session.
        Dim cmd = New SqlCommand(strSql, cnt)
        Dim dr As SqlDataReader = cmd.ExecuteReader
        cnt.Close()
        ' carichiamo tutte le Banche
        Dim dst As New DataSet
        ' Loads all banks. The server rows are expected to include a CodConto column, which the
        ' local schema does not have.
        dst = myServiceEvraLix._DataSet("SELECT * FROM TabBanche", "TabBanche")

        Dim i As Integer
        For i = 0 To dst.Tables(0).Rows.Count - 1
            ' The bank ID is required; CInt throws on DBNull.
            Dim IDBanca As Integer = CInt(dst.Tables(0).Rows(i)("IDBanca"))
            ' Text fields use ToString, so NULL becomes "", and they are trimmed before insert.
            Dim NomeBanca As String = dst.Tables(0).Rows(i)("NomeBanca").ToString
            Dim IBAN As String = dst.Tables(0).Rows(i)("IBAN").ToString
            Dim CIN As String = dst.Tables(0).Rows(i)("CIN").ToString
            Dim ABI As String = dst.Tables(0).Rows(i)("ABI").ToString
            Dim CAB As String = dst.Tables(0).Rows(i)("CAB").ToString
            Dim CCNum As String = dst.Tables(0).Rows(i)("CCNum").ToString
            Dim BIC As String = dst.Tables(0).Rows(i)("BIC").ToString

            ' This IDAzienda is scoped to the If block and is not used; the insert uses
            ' intIDAziendaCorrente.
            If dst.Tables(0).Rows(i)("IDAzienda") IsNot DBNull.Value Then
                Dim IDAzienda As Integer = CInt(dst.Tables(0).Rows(i)("IDAzienda"))
            End If
            Dim IDAnagrafica As Integer
            ' A null customer link becomes 0.
            If dst.Tables(0).Rows(i)("IDAnagrafica") Is DBNull.Value Then
                IDAnagrafica = 0
            Else
                IDAnagrafica = CInt(dst.Tables(0).Rows(i)("IDAnagrafica"))
            End If
            Dim IDTipoContatto As Integer
            If dst.Tables(0).Rows(i)("IDTipoContatto") Is DBNull.Value Then
                ' A null contact type becomes 0.
                IDTipoContatto = 0
            Else
                IDTipoContatto = CInt(dst.Tables(0).Rows(i)("IDTipoContatto"))
            End If
            Dim DescrizioneContatto As String = dst.Tables(0).Rows(i)("DescrizioneContatto").ToString
            Dim Predefinito As Boolean
            If dst.Tables(0).Rows(i)("Predefinito") Is DBNull.Value Then
                Predefinito = False
            Else
                Predefinito = CBool(dst.Tables(0).Rows(i)("Predefinito"))
            End If
            Dim HomeBanking As String = dst.Tables(0).Rows(i)("HomeBanking").ToString
            Dim CodiceSIA As String = dst.Tables(0).Rows(i)("CodiceSIA").ToString
            Dim CodContoDC As String
            ' If the server row has no CodConto column at all, indexing it by name throws
            ' ArgumentException, so the server table must provide that column.
            If dst.Tables(0).Rows(i)("CodConto") Is DBNull.Value Then
                CodContoDC = ""
            Else
                CodContoDC = dst.Tables(0).Rows(i)("CodConto").ToString
            End If
            Dim idconto As Integer
            ' Tab_TipoConto is queried on the local database, so it must already be in place for a
            ' code to resolve. Each bank opens its own lookup connection.
            Using cntConto As New SqlConnection(DB_connessione.strConnServer)
                ' The code is passed as a parameter, so codes containing quotes need no escaping.
                Dim cmdConto As New SqlCommand("SELECT IDTipoConto FROM Tab_TipoConto WHERE CodConto = @CodConto", cntConto)
                cmdConto.Parameters.AddWithValue("@CodConto", CodContoDC)
                cntConto.Open()
                Dim valConto As Object = cmdConto.ExecuteScalar
                ' When no account matches, ExecuteScalar returns Nothing, which is not DBNull.
                ' That case reaches CInt(Nothing), which gives 0, the same as a NULL IDTipoConto.
                If valConto Is DBNull.Value Then
                    idconto = 0
                Else
                    idconto = CInt(valConto)
                End If
            End Using


            ' IDBanca is preserved, so ANAGRAFICA.IDBanca and TabModalitaPagamento.IDBanca still
            ' resolve locally.
            Dim sqlIns As String = "SET IDENTITY_INSERT [TabBanche] ON " &
                "INSERT INTO TabBanche " &
                    "([IDBanca], [NomeBanca],[IBAN],[CIN],[ABI],[CAB],[CCNum],[BIC],[IDAzienda],[IDAnagrafica],[IDTipoContatto],[DescrizioneContatto],[Predefinito],[HomeBanking], [CodiceSIA], [IDConto]) " &
                    "VALUES (@IDBanca,@NomeBanca,@IBAN,@CIN,@ABI,@CAB,@CCNum,@BIC,@IDAzienda,@IDAnagrafica,@IDTipoContatto,@DescrizioneContatto,@Predefinito,@HomeBanking, @CodiceSIA, @IDConto) " &
                     "SET IDENTITY_INSERT [TabBanche] OFF"
            Using connection As New SqlConnection(DB_connessione.strConnServer)
                Dim command As New SqlCommand(sqlIns, connection)

                command.Parameters.AddWithValue("@IDBanca", IDBanca)
                ' Trimming removes leading and trailing spaces, so " 12345 " is stored as "12345".
                command.Parameters.AddWithValue("@NomeBanca", Trim(NomeBanca))
                command.Parameters.AddWithValue("@IBAN", Trim(IBAN))
                command.Parameters.AddWithValue("@CIN", Trim(CIN))
                command.Parameters.AddWithValue("@ABI", Trim(ABI))
                command.Parameters.AddWithValue("@CAB", Trim(CAB))
                command.Parameters.AddWithValue("@CCNum", Trim(CCNum))
                command.Parameters.AddWithValue("@BIC", Trim(BIC))
                ' Every bank is tagged with the current company, like ANAGRAFICA rows.
                command.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
                command.Parameters.AddWithValue("@IDAnagrafica", IDAnagrafica)
                command.Parameters.AddWithValue("@IDTipoContatto", IDTipoContatto)
                command.Parameters.AddWithValue("@DescrizioneContatto", Trim(DescrizioneContatto))
                command.Parameters.AddWithValue("@Predefinito", Predefinito)
                command.Parameters.AddWithValue("@HomeBanking", Trim(HomeBanking))
                command.Parameters.AddWithValue("@CodiceSIA", Trim(CodiceSIA))
                ' This is the account ID resolved from the local lookup above, not a value copied
                ' from the server.
                command.Parameters.AddWithValue("@IDConto", idconto)

                Try
                    connection.Open()
                    Dim rowsAffected As Integer = command.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    connection.Close()
                Catch ex As Exception
                    ' The error is shown for the failing bank and the loop continues.
                    MessageBox.Show(ex.Message)
                End Try
            End Using

        Next

        ' A difference between the local and server counts shows the warning below.
        Dim contaBAnche As Integer = cl._sqlScalar_int("SELECT COUNT (IDBanca) FROM TabBanche")
        Dim contaBAncheServer As Integer = VariabiliGlobali.myServiceEvraLix._sqlScalar_int("SELECT COUNT (IDBanca) FROM TabBanche")
        If contaBAnche <> contaBAncheServer Then
            MessageBox.Show("La tabella locale dell'elenco Banche non è stata sincronizzata correttamente." & vbCrLf & "Eseguire la procedura di sincronizzazione", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the local delivery-destination table, preserving IDDestinazione and the
    ''' IDAnagrafica link. Per-row errors are shown and skipped, and a final count comparison flags
    ''' any rows lost.
    ''' </summary>
    Public Sub SincronizzaTabellaDestinazioneMerce()
        If VariabiliGlobali.myServiceEvraLix._sqlScalar_int("select count(*) as conta from DestinazioneMerce") = 0 Then Exit Sub
        ' The table is dropped only when present.
        If verificaEsistTabellaInDB("DestinazioneMerce") = 1 Then
            EliminaTabella("DestinazioneMerce")
        End If
        ' Ricreiamo la tabella DestinazioneMerce
        Dim cnt As New SqlConnection(DB_connessione.strConnServer)
        ' This connection serves only the CREATE batch.
        cnt.Open()

        ' TipoAnagrafica is created here but not inserted below, so it stays NULL locally.
        Dim strSql As String = "CREATE TABLE [DestinazioneMerce](" &
                        " [IDDestinazione] [int] IDENTITY(1,1) NOT NULL," &
                        " [IDAnagrafica] [int] NULL," &
                        " [TipoAnagrafica] [int] NULL," &
                        " [SocietàCL2] [nvarchar](500) NULL," &
                        " [Indirizzo2] [nvarchar](100) NULL," &
                        " [Città2] [nvarchar](50) NULL," &
                        " [Provincia2] [nvarchar](50) NULL," &
                        " [CAP2] [nvarchar](50) NULL," &
                        " [Nazione2] [nvarchar](50) NULL," &
                        " [TipoDestinazione] [nvarchar](250) NULL," &
                        " [Telefono] [nvarchar](50) NULL," &
                        " [Telefono2] [nvarchar](50) NULL," &
                        " [Fax] [nvarchar](50) NULL)" &
                         " SET IDENTITY_INSERT [DestinazioneMerce] ON"
        ' The CREATE batch's IDENTITY_INSERT lasts only for that session.
        Dim cmd = New SqlCommand(strSql, cnt)
        Dim dr As SqlDataReader = cmd.ExecuteReader
        cnt.Close()

        Dim dst As New DataSet
        ' Loads all destinations from the server.
        dst = myServiceEvraLix._DataSet("SELECT * FROM DestinazioneMerce", "DestinazioneMerce")

        Dim i As Integer
        For i = 0 To dst.Tables(0).Rows.Count - 1
            Dim IDDestinazione As Integer = CInt(dst.Tables(0).Rows(i)("IDDestinazione"))
            ' IDAnagrafica has no null check, so a destination without a customer link throws and
            ' stops the sync.
            Dim IDAnagrafica As Integer = CInt(dst.Tables(0).Rows(i)("IDAnagrafica"))
            Dim SocietàCL2 As String = dst.Tables(0).Rows(i)("SocietàCL2").ToString
            Dim Indirizzo2 As String = dst.Tables(0).Rows(i)("Indirizzo2").ToString
            Dim Città2 As String = dst.Tables(0).Rows(i)("Città2").ToString
            Dim Provincia2 As String = dst.Tables(0).Rows(i)("Provincia2").ToString
            Dim CAP2 As String = dst.Tables(0).Rows(i)("CAP2").ToString
            Dim Nazione2 As String = dst.Tables(0).Rows(i)("Nazione2").ToString

            Dim TipoDestinazione As String
            If dst.Tables(0).Rows(i)("TipoDestinazione") Is DBNull.Value Then
                ' Destination type and phone numbers get an explicit DBNull check and become "".
                ' The other text fields reach the same result through ToString.
                TipoDestinazione = ""
            Else
                TipoDestinazione = CType(dst.Tables(0).Rows(i)("TipoDestinazione"), String)
            End If

            Dim Telefono As String
            If dst.Tables(0).Rows(i)("Telefono") Is DBNull.Value Then
                Telefono = ""
            Else
                Telefono = CType(dst.Tables(0).Rows(i)("Telefono"), String)
            End If

            Dim Telefono2 As String
            If dst.Tables(0).Rows(i)("Telefono2") Is DBNull.Value Then
                Telefono2 = ""
            Else
                Telefono2 = CType(dst.Tables(0).Rows(i)("Telefono2"), String)
            End If

            Dim Fax As String = dst.Tables(0).Rows(i)("Fax").ToString

            ' The destination ID is preserved with the IDENTITY_INSERT pair.
            Dim sqlIns As String = "SET IDENTITY_INSERT [DestinazioneMerce] ON " &
                    "INSERT INTO DestinazioneMerce " &
                    "([IDDestinazione],[IDAnagrafica],[SocietàCL2],[Indirizzo2],[Città2],[Provincia2],[CAP2],[Nazione2],[TipoDestinazione],[Telefono],[Telefono2],[Fax]) " &
                    "VALUES (@IDDestinazione, @IDAnagrafica,@SocietàCL2,@Indirizzo2,@Città2,@Provincia2,@CAP2,@Nazione2,@TipoDestinazione,@Telefono,@Telefono2,@Fax) " &
                    "SET IDENTITY_INSERT [DestinazioneMerce] OFF"
            Using connection As New SqlConnection(DB_connessione.strConnServer)
                Dim command As New SqlCommand(sqlIns, connection)

                command.Parameters.AddWithValue("@IDDestinazione", IDDestinazione)
                command.Parameters.AddWithValue("@IDAnagrafica", IDAnagrafica)
                ' All text values are trimmed before insert.
                command.Parameters.AddWithValue("@SocietàCL2", Trim(SocietàCL2))
                command.Parameters.AddWithValue("@Indirizzo2", Trim(Indirizzo2))
                command.Parameters.AddWithValue("@Città2", Trim(Città2))
                command.Parameters.AddWithValue("@Provincia2", Trim(Provincia2))
                command.Parameters.AddWithValue("@CAP2", Trim(CAP2))
                command.Parameters.AddWithValue("@Nazione2", Trim(Nazione2))
                command.Parameters.AddWithValue("@TipoDestinazione", Trim(TipoDestinazione))
                command.Parameters.AddWithValue("@Telefono", Trim(Telefono))
                command.Parameters.AddWithValue("@Telefono2", Trim(Telefono2))
                command.Parameters.AddWithValue("@Fax", Trim(Fax))


                Try
                    connection.Open()
                    command.ExecuteNonQuery()
                    connection.Close()
                Catch ex As Exception
                    ' The connection is closed before the message box appears, so it is not held
                    ' open while the dialog waits.
                    connection.Close()
                    MessageBox.Show(ex.Message)
                End Try
            End Using

        Next

        ' A count mismatch between the local and server tables shows the warning below.
        Dim contaDest As Integer = cl._sqlScalar_int("SELECT COUNT (IDDestinazione) FROM DestinazioneMerce")
        Dim contaDestinServer As Integer = VariabiliGlobali.myServiceEvraLix._sqlScalar_int("SELECT COUNT (IDDestinazione) FROM DestinazioneMerce")
        If contaDest <> contaDestinServer Then
            MessageBox.Show("La tabella locale dell'elenco Destnazioni non è stata sincronizzata correttamente." & vbCrLf & "Eseguire la procedura di sincronizzazione", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the local user table, including login names and passwords, keeping IDUtente. There
    ''' is no final count check, so failed rows are reported only through their own message boxes.
    ''' </summary>
    Public Sub SincronizzaTabellaTabUtenti()
        If VariabiliGlobali.myServiceEvraLix._sqlScalar_int("select count(*) as conta from UTENTI") = 0 Then Exit Sub
        ' The table is dropped only when present.
        If verificaEsistTabellaInDB("UTENTI") = 1 Then
            EliminaTabella("UTENTI")
        End If
        ' Ricreiamo la tabella UTENTI
        Dim cnt As New SqlConnection(DB_connessione.strConnServer)
        cnt.Open()
        ' NomeUtente and Password are limited to 15 characters, so a longer server value fails its
        ' INSERT with a truncation error. That error is shown, and the row is skipped.
        Dim strSql As String = "CREATE TABLE [UTENTI](" &
                           " [IDUtente] [Int] IDENTITY(1, 1) Not NULL," &
                            " [Nominativo] [nvarchar](200) NULL," &
                            " [NomeUtente] [nvarchar](15) NULL," &
                            " [Password] [nvarchar](15) NULL," &
                            " [DataUltimoAccesso] [DateTime] NULL," &
                            " [Administrator] [bit] NULL," &
                            " [SospendiAccount] [bit] NULL," &
                            " [Code] [nvarchar](500) NULL," &
                            " [Code2] [nvarchar](500) NULL," &
                            " [Note] [nvarchar](max) NULL)" &
                         " SET IDENTITY_INSERT [UTENTI] ON"
        ' The CREATE batch runs through ExecuteReader on its own session.
        Dim cmd = New SqlCommand(strSql, cnt)
        Dim dr As SqlDataReader = cmd.ExecuteReader
        cnt.Close()
        Dim dst As New DataSet
        ' Loads all users from the server.
        dst = myServiceEvraLix._DataSet("SELECT * FROM UTENTI", "UTENTI")

        Dim i As Integer
        For i = 0 To dst.Tables(0).Rows.Count - 1
            ' The user ID is required; CInt throws on DBNull.
            Dim IDUtente As Integer = CInt(dst.Tables(0).Rows(i)("IDUtente"))
            Dim Nominativo As String
            If dst.Tables(0).Rows(i)("Nominativo") Is DBNull.Value Then
                Nominativo = ""
            Else
                Nominativo = CType(dst.Tables(0).Rows(i)("Nominativo"), String)
            End If
            Dim NomeUtente As String
            If dst.Tables(0).Rows(i)("NomeUtente") Is DBNull.Value Then
                NomeUtente = ""
            Else
                NomeUtente = CType(dst.Tables(0).Rows(i)("NomeUtente"), String)
            End If
            Dim Password As String
            If dst.Tables(0).Rows(i)("Password") Is DBNull.Value Then
                Password = ""
            Else
                Password = CType(dst.Tables(0).Rows(i)("Password"), String)
            End If

            Dim DataUltimoAccesso As Date
            If dst.Tables(0).Rows(i)("DataUltimoAccesso") Is DBNull.Value Then
                ' Date.MinValue serves as an in-memory marker for "no last access".
                DataUltimoAccesso = Date.MinValue
            Else
                ' A datetime column arrives as Date directly.
                DataUltimoAccesso = CType(dst.Tables(0).Rows(i)("DataUltimoAccesso"), Date)
            End If
            Dim Administrator As Boolean
            If dst.Tables(0).Rows(i)("Administrator") Is DBNull.Value Then
                ' Null administrator and suspension flags become False.
                Administrator = False
            Else
                Administrator = CBool(dst.Tables(0).Rows(i)("Administrator"))
            End If

            Dim SospendiAccount As Boolean
            If dst.Tables(0).Rows(i)("SospendiAccount") Is DBNull.Value Then
                SospendiAccount = False
            Else
                SospendiAccount = CBool(dst.Tables(0).Rows(i)("SospendiAccount"))
            End If



            Dim Code As String
            If dst.Tables(0).Rows(i)("Code") Is DBNull.Value Then
                ' Null Code and Code2 become "".
                Code = ""
            Else
                Code = CType(dst.Tables(0).Rows(i)("Code"), String)
            End If
            Dim Code2 As String
            If dst.Tables(0).Rows(i)("Code2") Is DBNull.Value Then
                Code2 = ""
            Else
                Code2 = CType(dst.Tables(0).Rows(i)("Code2"), String)
            End If

            Dim Note As String
            If dst.Tables(0).Rows(i)("Note") Is DBNull.Value Then
                Note = ""
            Else
                Note = CType(dst.Tables(0).Rows(i)("Note"), String)
            End If

            ' IDUtente is preserved with the ON/OFF pair.
            Dim sqlIns As String = "SET IDENTITY_INSERT [UTENTI] ON " &
                "INSERT INTO UTENTI " &
                    "([IDUtente],[Nominativo],[NomeUtente],[Password],[DataUltimoAccesso],[Administrator], " &
                    "[SospendiAccount], [Code], [Code2], [Note]) " &
                    "VALUES (@IDUtente, @Nominativo, @NomeUtente, @Password, @DataUltimoAccesso, @Administrator, " &
                    "@SospendiAccount, @Code, @Code2, @Note) " &
                    "SET IDENTITY_INSERT [UTENTI] OFF"
            Using connection As New SqlConnection(DB_connessione.strConnServer)
                Dim command As New SqlCommand(sqlIns, connection)

                command.Parameters.AddWithValue("@IDUtente", IDUtente)
                command.Parameters.AddWithValue("@Nominativo", Nominativo)
                command.Parameters.AddWithValue("@NomeUtente", NomeUtente)
                command.Parameters.AddWithValue("@Password", Password)
                ' The marker is written back as NULL because Date.MinValue is earlier than the SQL
                ' datetime type can store. Sending it would fail the insert.
                If DataUltimoAccesso = Date.MinValue Then
                    command.Parameters.AddWithValue("@DataUltimoAccesso", DBNull.Value)
                Else
                    command.Parameters.AddWithValue("@DataUltimoAccesso", DataUltimoAccesso)
                End If

                command.Parameters.AddWithValue("@Administrator", Administrator)
                command.Parameters.AddWithValue("@SospendiAccount", SospendiAccount)
                command.Parameters.AddWithValue("@Code", Code)
                command.Parameters.AddWithValue("@Code2", Code2)
                command.Parameters.AddWithValue("@Note", Note)

                Try
                    connection.Open()
                    Dim rowsAffected As Integer = command.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    connection.Close()
                Catch ex As Exception
                    ' The connection is closed before the dialog, and the loop continues with the
                    ' next user.
                    connection.Close()
                    MessageBox.Show(ex.Message)
                End Try
            End Using

        Next

    End Sub



    ''' <summary>
    ''' Rebuilds the local warehouse table. Unlike ANAGRAFICA and TabBanche, it keeps each row's own
    ''' IDAzienda (null becomes 0), and there is no error handling, so one failing insert aborts the
    ''' rest.
    ''' </summary>
    Public Sub SincronizzaTabellaTabMagazzini()
        If VariabiliGlobali.myServiceEvraLix._sqlScalar_int("select count(*) as conta from TabMagazzini") = 0 Then Exit Sub
        ' The table is dropped only when present.
        If verificaEsistTabellaInDB("TabMagazzini") = 1 Then
            EliminaTabella("TabMagazzini")
        End If
        Dim cnt As New SqlConnection(DB_connessione.strConnServer)
        cnt.Open()
        ' The table has three columns, with an identity key kept from the server.
        Dim strSql As String = "CREATE TABLE [TabMagazzini]([IDMagazzino] [int] IDENTITY(1,1) NOT NULL," &
                " [Magazzino] [nvarchar](100) NULL," &
                " [IDAzienda] [int] NULL)" &
                " SET IDENTITY_INSERT [TabMagazzini] ON"
        ' The CREATE batch runs through ExecuteReader on its own session.
        Dim cmd = New SqlCommand(strSql, cnt)
        Dim dr As SqlDataReader = cmd.ExecuteReader
        cnt.Close()
        Dim dst As New DataSet
        ' Loads all warehouses from the server.
        dst = myServiceEvraLix._DataSet("SELECT * FROM TabMagazzini", "TabMagazzini")

        Dim i As Integer
        For i = 0 To dst.Tables(0).Rows.Count - 1

            ' The warehouse ID is required; CInt throws on DBNull.
            Dim IDMagazzino As Integer = CInt(dst.Tables(0).Rows(i)("IDMagazzino"))
            Dim Magazzino As String
            If dst.Tables(0).Rows(i)("Magazzino") Is DBNull.Value Then
                Magazzino = ""
            Else
                Magazzino = CType(dst.Tables(0).Rows(i)("Magazzino"), String)
            End If
            Dim IDAzienda As Integer
            If dst.Tables(0).Rows(i)("IDAzienda") Is DBNull.Value Then
                ' A null company becomes 0 rather than the current company.
                IDAzienda = 0
            Else
                IDAzienda = CInt(dst.Tables(0).Rows(i)("IDAzienda"))
            End If

            ' The server warehouse ID is kept, so stock rows that reference it remain valid.
            Dim sqlIns As String = "SET IDENTITY_INSERT [TabMagazzini] ON " &
                    "INSERT INTO TabMagazzini " &
                    "([IDMagazzino],[Magazzino],[IDAzienda]) " &
                    "VALUES (@IDMagazzino, @Magazzino, @IDAzienda) " &
                "SET IDENTITY_INSERT [TabMagazzini] OFF"

            Using connection As New SqlConnection(DB_connessione.strConnServer)
                Dim command As New SqlCommand(sqlIns, connection)
                command.Parameters.AddWithValue("@IDMagazzino", IDMagazzino)
                command.Parameters.AddWithValue("@Magazzino", Magazzino)
                command.Parameters.AddWithValue("@IDAzienda", IDAzienda)
                connection.Open()
                ' No try/catch: an insert error propagates and stops the loop.
                Dim rowsAffected As Integer = command.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                connection.Close()
            End Using
        Next
    End Sub
    ''' <summary>
    ''' Returns a new, unopened connection to the current server. The caller must open it and is
    ''' responsible for disposing of it.
    ''' </summary>
    Public Function _connection() As SqlConnection
        Dim cnt As New SqlConnection(DB_connessione.strConnServer)

        Return cnt

    End Function

    ''' <summary>
    ''' Wraps commandText in a command whose connection comes from cl._connection. It is returned
    ''' unopened, so the caller must open cmd.Connection and dispose of both the command and the
    ''' connection.
    ''' </summary>
    Public Function _command_for_SqlCommand(ByVal commandText As String) As SqlCommand
        Dim cmd As New SqlCommand(commandText, cl._connection)

        Return cmd

    End Function

    ''' <summary>
    ''' Runs a query on the current server into a DataTable with a 120-second timeout. Errors are
    ''' shown in a message box and never rethrown, so the caller always gets a table, possibly empty
    ''' or partly loaded.
    ''' </summary>
    Public Function _DataTable(ByVal commandText As String) As DataTable
        Dim dt As New DataTable

        Try
            Using connection As New SqlConnection(DB_connessione.strConnServer)
                Using command As New SqlCommand(commandText, connection)
                    ' The 120 seconds match _DataSet, for reports slower than the 30-second
                    ' default.
                    command.CommandTimeout = 120
                    Try
                        ' Prepara e apri la connessione
                        connection.Open()

                        ' Esegui la query e carica i risultati in DataTable
                        Using reader As SqlDataReader = command.ExecuteReader(CommandBehavior.CloseConnection)
                            ' CloseConnection closes the connection when the reader is disposed.
                            ' Load builds the table's columns from the reader's schema.
                            dt.Load(reader)
                        End Using
                    Catch sqlEx As SqlException
                        ' Gestione eccezione SQL, inclusa la gestione del timeout
                        If sqlEx.Number = -2 Then ' Timeout
                            ' Number -2 is SqlClient's timeout code. The table returned after this
                            ' may hold rows read before the timeout.
                            MessageBox.Show("Timeout SQL: l'operazione ha impiegato troppo tempo.")
                        Else
                            MessageBox.Show("Errore SQL: " & sqlEx.Message)
                        End If
                    Catch ex As Exception
                        ' Gestione eccezioni generali
                        MessageBox.Show("Errore generale: " & ex.Message)
                    End Try
                End Using
            End Using
        Catch ex As Exception
            ' Gestione eccezioni di connessione
            MessageBox.Show("Errore di connessione: " & ex.Message)
        End Try

        ' The same table is returned on every path, so callers check Rows.Count instead of
        ' catching errors.
        Return dt
    End Function

    ''' <summary>
    ''' Returns a command bound to an already open connection, ready for ExecuteReader. Closing it
    ''' is the caller's job, for example with CommandBehavior.CloseConnection on the reader.
    ''' </summary>
    Public Function _command_for_SqlDataReader(ByVal commandText As String) As SqlCommand
        Dim cnt As SqlConnection = Nothing
        Try
            cnt = New SqlConnection(DB_connessione.strConnServer)
            ' Opening happens here, so a connection failure is caught below.
            cnt.Open()

            Dim cmd As New SqlCommand(commandText, cnt)
            ' Return inside Try hands the open connection to the caller, and nothing here closes
            ' it.
            Return cmd

        Catch ex As Exception
            ' After a failed Open, the connection is closed and the function ends without a
            ' Return, so the caller receives Nothing.
            cnt.Close()
        End Try


    End Function



End Class
