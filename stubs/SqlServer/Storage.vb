' SQL Server stand-in, storage side: one Sessione per client connection, holding one MariaDB
' connection. It runs the statements that Traduttore splits and rewrites, keeps the T-SQL session
' state (current database, open transaction, NOCOUNT, FMTONLY, browse mode, variables) and turns
' MariaDB's result sets into columns with SQL Server's types. BACKUP DATABASE writes the database as
' a mariadb-dump file at the path the program names; RESTORE DATABASE replaces it from such a file.
Imports System.IO
Imports MySqlConnector

Public Class Sessione
    Implements IContesto, IDisposable

    Public Shared StringaMariaDb As String
    Public Const Collazione As String = "utf8mb4_uca1400_as_ci"

    Private cn As MySqlConnection
    Private dbCorrente As String = "master"
    Private dbIniziale As String = "master"
    Private parametri As Dictionary(Of String, Object)
    Private nocount, fmtOnly, browse As Boolean
    Private tranCount As Integer
    Private tranId As Long
    Private ReadOnly salvataggi As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly variabili As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private tipiColonne As Dictionary(Of String, Integer)
    Private ReadOnly tr As Traduttore

    Public Sub New()
        tr = New Traduttore(Me)
    End Sub

    ''' <summary>Opens the MariaDB side and moves to the login's database; returns its name.</summary>
    Public Function Apri(db As String) As String
        If cn Is Nothing Then
            cn = New MySqlConnection(StringaMariaDb)
            cn.Open()
            ' Both sides run read committed, but MariaDB reads a snapshot without waiting for rows
            ' that another transaction has changed, while SQL Server's default read committed
            ' takes shared locks and waits for that transaction to end.
            NonQuery("SET SESSION sql_mode = 'NO_BACKSLASH_ESCAPES,ANSI_QUOTES,NO_ENGINE_SUBSTITUTION', NAMES utf8mb4 COLLATE " & Collazione & ", tx_isolation = 'READ-COMMITTED'")
        End If
        Usa(If(String.IsNullOrEmpty(db), "master", db), Nothing)
        dbIniziale = dbCorrente
        Return dbCorrente
    End Function

    ''' <summary>Connection reset of a pooled connection: back to the state right after login.</summary>
    Public Sub Azzera()
        If cn Is Nothing Then Return
        If tranCount > 0 Then NonQuery("ROLLBACK")
        tranCount = 0 : nocount = False : fmtOnly = False : browse = False
        variabili.Clear() : salvataggi.Clear()
        If Not String.Equals(dbCorrente, dbIniziale, StringComparison.OrdinalIgnoreCase) Then Usa(dbIniziale, Nothing)
    End Sub

    Public Sub EseguiBatch(sql As String, par As Dictionary(Of String, Object), out As IRisposta)
        parametri = par
        ' The first error ends the whole batch here, while in SQL Server many errors, such as a
        ' duplicate key or a foreign key violation, end only the failing statement and the batch
        ' goes on.
        Try
            For Each s In tr.Analizza(sql)
                If Not Esegui(s, out) Then Exit For
            Next
        Catch ex As ErroreTsql
            out.Errore(ex.Numero, ex.Message)
        Catch ex As MySqlException
            out.Errore(NumeroSqlServer(ex.Number), MessaggioSqlServer(ex))
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
            out.Errore(50000, ex.Message)
        Finally
            parametri = Nothing
        End Try
    End Sub

    ''' <summary>Runs one statement; False stops the batch (RETURN).</summary>
    Private Function Esegui(s As Istruzione, out As IRisposta) As Boolean
        Select Case s.Tipo
            Case "IF"
                Dim ramo = If(Convert.ToInt32(Scalare(tr.Condizione(s.Token))) = 1, s.Allora, s.Altrimenti)
                Return ramo Is Nothing OrElse Esegui(ramo, out)
            Case "BLOCCO"
                For Each f In s.Figli
                    If Not Esegui(f, out) Then Return False
                Next
                Return True
            Case Else
                Return EseguiAzione(tr.Traduci(s.Token), out)
        End Select
    End Function

    Private Function EseguiAzione(a As Azione, out As IRisposta) As Boolean
        Select Case a.Genere
            Case "SQL"
                For Each q In a.Sql
                    If Environment.GetEnvironmentVariable("OBVEVIK_SQL_TRACE") = "1" Then Console.Error.WriteLine("  >> " & q)
                    Comando(q, a, out)
                Next
                If a.Ddl Then tipiColonne = Nothing
            Case "USE"
                Usa(a.Nome, out)
            Case "BATCH"
                For Each s In tr.Analizza(a.Valore)
                    If Not Esegui(s, out) Then Exit For
                Next
            Case "CREATEDB"
                If Esiste(a.Nome) Then Throw New ErroreTsql(1801, "Database '" & a.Nome & "' already exists. Choose a different database name.")
                CreaDatabase(a.Nome)
                out.Fatto(0, 0, False)
            Case "BACKUP"
                If Not Esiste(a.Nome) Then Throw New ErroreTsql(911, "Database '" & a.Nome & "' does not exist. Make sure that the name is entered correctly.")
                If Not Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(a.Valore))) Then Throw New ErroreTsql(3201, "Cannot open backup device '" & a.Valore & "'. Operating system error 3(The system cannot find the path specified.).")
                ' mariadb-dump's result file replaces any file already at that path, while SQL
                ' Server's BACKUP by default appends a new backup set to existing media.
                Client("mariadb-dump", {"--single-transaction", "--routines", "--result-file=" & a.Valore, a.Nome.ToLowerInvariant()}, Nothing)
                out.Fatto(0, 0, False)
            Case "RESTORE"
                If Not File.Exists(a.Valore) Then Throw New ErroreTsql(3201, "Cannot open backup device '" & a.Valore & "'. Operating system error 2(The system cannot find the file specified.).")
                Using f = File.OpenText(a.Valore)
                    Dim inizio(1023) As Char
                    ' A backup written by SQL Server itself holds no such text, so it is refused
                    ' here with error 3241.
                    If Not New String(inizio, 0, f.Read(inizio, 0, 1024)).Contains("MariaDB dump") Then Throw New ErroreTsql(3241, "The media family on device '" & a.Valore & "' is incorrectly formed. SQL Server cannot process this media family.")
                End Using
                ' SQL Server refuses to restore a database that the session is using, while here
                ' the session is moved to master first and the restore goes ahead.
                If String.Equals(a.Nome, dbCorrente, StringComparison.OrdinalIgnoreCase) Then Usa("master", out)
                NonQuery("DROP DATABASE IF EXISTS " & Traduttore.Id(a.Nome))
                CreaDatabase(a.Nome)
                Client("mariadb", {"--database=" & a.Nome.ToLowerInvariant()}, a.Valore)
                out.Fatto(0, 0, False)
            Case "DROPDB"
                If Not Esiste(a.Nome) Then
                    If a.Valore <> "1" Then Throw New ErroreTsql(3701, "Cannot drop the database '" & a.Nome & "', because it does not exist or you do not have permission.")
                Else
                    ' As with RESTORE, SQL Server would refuse to drop the database in use, while
                    ' here the session moves to master instead.
                    If String.Equals(a.Nome, dbCorrente, StringComparison.OrdinalIgnoreCase) Then Usa("master", out)
                    NonQuery("DROP DATABASE " & Traduttore.Id(a.Nome))
                End If
                out.Fatto(0, 0, False)
            Case "BEGIN"
                If tranCount = 0 Then
                    NonQuery("START TRANSACTION")
                    tranId += 1
                    out.Transazione(8, tranId)
                End If
                tranCount += 1
                out.Fatto(0, 0, False)
            Case "COMMIT"
                If tranCount = 0 Then Throw New ErroreTsql(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                tranCount -= 1
                If tranCount = 0 Then
                    NonQuery("COMMIT") : salvataggi.Clear()
                    out.Transazione(9, tranId)
                End If
                out.Fatto(0, 0, False)
            Case "ROLLBACK"
                ' Here a name that is not a known savepoint rolls back the whole transaction,
                ' while SQL Server rejects a name that matches neither a savepoint nor the outer
                ' transaction.
                If a.Nome IsNot Nothing AndAlso salvataggi.Contains(a.Nome) Then
                    NonQuery("ROLLBACK TO SAVEPOINT " & Traduttore.Id(a.Nome))
                Else
                    If tranCount = 0 Then Throw New ErroreTsql(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                    NonQuery("ROLLBACK") : salvataggi.Clear()
                    tranCount = 0
                    out.Transazione(10, tranId)
                End If
                out.Fatto(0, 0, False)
            Case "SAVE"
                NonQuery("SAVEPOINT " & Traduttore.Id(a.Nome)) : salvataggi.Add(a.Nome)
                out.Fatto(0, 0, False)
            Case "SET"
                Dim acceso = a.Valore = "ON"
                ' Any other option name is acknowledged and has no effect, unlike SQL Server,
                ' where each SET option changes how the session behaves.
                Select Case a.Nome
                    Case "NOCOUNT" : nocount = acceso
                    Case "FMTONLY" : fmtOnly = acceso
                    Case "NO_BROWSETABLE" : browse = acceso
                End Select
                out.Fatto(0, 0, False)
            Case "RETURN"
                Return False
            Case Else
                out.Fatto(0, 0, False)
        End Select
        Return True
    End Function

    Private Sub Comando(q As String, a As Azione, out As IRisposta)
        If fmtOnly AndAlso a.Comando <> ConnessioneTds.CMD_SELECT Then Return
        Using cmd As New MySqlCommand(q, cn)
            cmd.CommandTimeout = 0
            Using r = cmd.ExecuteReader()
                Dim risultati = False
                Do
                    If r.FieldCount > 0 Then
                        risultati = True
                        Dim righe As New List(Of Object())
                        While r.Read()
                            Dim v(r.FieldCount - 1) As Object
                            For k = 0 To r.FieldCount - 1
                                Try
                                    v(k) = r.GetValue(k)
                                    ' MariaDB's zero date (read as DateTime.MinValue) stands where SQL Server has 1900-01-01
                                    If TypeOf v(k) Is DateTime AndAlso CDate(v(k)) = DateTime.MinValue Then v(k) = New DateTime(1900, 1, 1)
                                Catch ex As InvalidCastException
                                    ' A value that MySqlConnector cannot convert reaches the
                                    ' client as NULL, while SQL Server would return the stored
                                    ' value.
                                    v(k) = DBNull.Value
                                End Try
                            Next
                            If Not fmtOnly Then righe.Add(v)
                        End While
                        If Not a.Assegna Then
                            out.Risultato(Colonne(r, righe), righe, browse)
                            out.Fatto(ConnessioneTds.CMD_SELECT, righe.Count, Not nocount)
                        End If
                    End If
                Loop While r.NextResult()
                If Not risultati OrElse a.Assegna Then
                    Dim dml = a.Comando = ConnessioneTds.CMD_INSERT OrElse a.Comando = ConnessioneTds.CMD_UPDATE OrElse a.Comando = ConnessioneTds.CMD_DELETE
                    out.Fatto(a.Comando, Math.Max(0, r.RecordsAffected), dml AndAlso Not nocount)
                End If
            End Using
        End Using
    End Sub

    ''' <summary>Column metadata with SQL Server's types, decided from MariaDB's types and the values read.</summary>
    Private Shared Function Colonne(r As MySqlDataReader, righe As List(Of Object())) As List(Of Colonna)
        Dim lista As New List(Of Colonna)
        Dim schema = r.GetColumnSchema()
        For k = 0 To schema.Count - 1
            Dim dc = CType(schema(k), MySqlDbColumn)
            Dim c As New Colonna With {.Nome = dc.ColumnName, .Tabella = dc.BaseTableName, .ColonnaBase = dc.BaseColumnName,
                                       .Chiave = dc.IsKey.GetValueOrDefault(), .Identita = dc.IsAutoIncrement.GetValueOrDefault()}
            Dim calcolata = String.IsNullOrEmpty(dc.BaseTableName)
            Dim idx = k
            ' SQL Server reports a column's declared type whatever the rows hold. Here a computed
            ' integer column becomes int or bigint depending on whether every value read fits in
            ' 32 bits, so the same query can change type between calls.
            Dim staInt = Function() righe.All(Function(x) x(idx) Is DBNull.Value OrElse (Convert.ToDecimal(x(idx)) >= Integer.MinValue AndAlso Convert.ToDecimal(x(idx)) <= Integer.MaxValue))
            Dim staLong = Function() righe.All(Function(x) x(idx) Is DBNull.Value OrElse (Convert.ToDecimal(x(idx)) >= Long.MinValue AndAlso Convert.ToDecimal(x(idx)) <= Long.MaxValue))
            Dim t = dc.DataType
            If t Is GetType(Boolean) Then
                c.Tipo = TipoTds.Bit
            ElseIf t Is GetType(Byte) Then
                c.Tipo = TipoTds.Int1
            ElseIf t Is GetType(SByte) OrElse t Is GetType(Short) Then
                c.Tipo = TipoTds.Int2
            ElseIf t Is GetType(UShort) OrElse t Is GetType(Integer) Then
                c.Tipo = TipoTds.Int4
            ElseIf t Is GetType(UInteger) OrElse t Is GetType(Long) OrElse t Is GetType(ULong) Then
                ' COUNT(*), CAST(… AS SIGNED) and the like (length 21, no base column) are int on SQL Server
                c.Tipo = If((calcolata OrElse t Is GetType(UInteger) OrElse dc.ColumnSize.GetValueOrDefault() >= 21) AndAlso staInt(), TipoTds.Int4, TipoTds.Int8)
            ElseIf t Is GetType(Decimal) Then
                Dim p = CInt(dc.NumericPrecision.GetValueOrDefault(18)), s = CInt(dc.NumericScale.GetValueOrDefault(0))
                If calcolata AndAlso s = 0 AndAlso p >= 21 AndAlso staLong() Then
                    c.Tipo = If(staInt(), TipoTds.Int4, TipoTds.Int8)
                Else
                    c.Tipo = TipoTds.Dec
                    c.Precisione = Math.Max(1, Math.Min(38, p))
                    c.Scala = Math.Min(s, c.Precisione)
                End If
            ElseIf t Is GetType(Double) Then
                c.Tipo = TipoTds.Flt8
            ElseIf t Is GetType(Single) Then
                c.Tipo = TipoTds.Flt4
            ElseIf t Is GetType(DateTime) OrElse t Is GetType(DateTimeOffset) Then
                c.Tipo = If(dc.ProviderType = MySqlDbType.Date OrElse dc.ProviderType = MySqlDbType.Newdate, TipoTds.Data, TipoTds.DataOra)
            ElseIf t Is GetType(Byte()) Then
                c.Tipo = TipoTds.Binario
                Dim n = dc.ColumnSize.GetValueOrDefault(-1)
                c.Lunghezza = If(n <= 0 OrElse n > 8000, -1, n)
            Else
                ' TIME columns, read as TimeSpan, fall into this branch and reach the client as
                ' strings instead of SQL Server's time type.
                c.Tipo = TipoTds.Testo
                Dim n = dc.ColumnSize.GetValueOrDefault(-1)
                c.Lunghezza = If(n <= 0 OrElse n > 4000, -1, n)
            End If
            lista.Add(c)
        Next
        Return lista
    End Function

    ' ---------- helpers ----------

    Private Sub NonQuery(sql As String)
        Using cmd As New MySqlCommand(sql, cn)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Scalare(sql As String, ParamArray par() As Object) As Object
        Using cmd As New MySqlCommand(sql, cn)
            For i = 0 To par.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, par(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Sub CreaDatabase(db As String)
        NonQuery("CREATE DATABASE " & Traduttore.Id(db) & " CHARACTER SET utf8mb4 COLLATE " & Collazione & " COMMENT " & Traduttore.Quota(db))
    End Sub

    ''' <summary>BACKUP / RESTORE: runs MariaDB's client tool against the same server and login (entrata: file fed to its input).</summary>
    Private Shared Sub Client(programma As String, argomenti As String(), entrata As String)
        Dim b As New MySqlConnectionStringBuilder(StringaMariaDb)
        Dim psi As New ProcessStartInfo(programma) With {.RedirectStandardError = True, .RedirectStandardInput = entrata IsNot Nothing, .UseShellExecute = False}
        For Each x In {"--host=" & b.Server, "--port=" & b.Port, "--user=" & b.UserID}.Concat(argomenti)
            psi.ArgumentList.Add(x)
        Next
        psi.Environment("MYSQL_PWD") = b.Password
        Using p = Process.Start(psi)
            Dim errori = p.StandardError.ReadToEndAsync()
            If entrata IsNot Nothing Then
                Using f = File.OpenRead(entrata)
                    f.CopyTo(p.StandardInput.BaseStream)
                End Using
                p.StandardInput.Close()
            End If
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New ErroreTsql(3013, If(entrata Is Nothing, "BACKUP", "RESTORE") & " DATABASE is terminating abnormally. " & errori.Result.Trim())
        End Using
    End Sub

    Private Function Esiste(db As String) As Boolean
        Return Scalare("SELECT COUNT(*) FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = @p0", db.ToLowerInvariant()) > 0
    End Function

    Private Sub Usa(db As String, out As IRisposta)
        If Not Esiste(db) Then Throw New ErroreTsql(911, "Database '" & db & "' does not exist. Make sure that the name is entered correctly.")
        cn.ChangeDatabase(db.ToLowerInvariant())
        Dim vecchio = dbCorrente
        dbCorrente = db
        tipiColonne = Nothing
        If out IsNot Nothing Then
            out.CambioDatabase(db, vecchio)
            out.Fatto(0, 0, False)
        End If
    End Sub

    Private Shared Function NumeroSqlServer(n As Integer) As Integer
        Select Case n
            Case 1146, 1109 : Return 208 ' invalid object name
            Case 1054 : Return 207      ' invalid column name
            Case 1062 : Return 2627     ' duplicate key
            Case 1451, 1452 : Return 547 ' foreign key
            Case 1048 : Return 515      ' NULL into NOT NULL
            Case 1406 : Return 8152     ' string truncated
            Case 1050 : Return 2714     ' object exists
            Case 1060 : Return 2705     ' column exists
            Case 1064 : Return 102      ' syntax
            Case 1213 : Return 1205     ' deadlock
            ' MariaDB errors outside this table all arrive as 50000 instead of the number SQL
            ' Server would give.
            Case Else : Return 50000
        End Select
    End Function

    ''' <summary>SQL Server's wording for the errors the program may show or test.</summary>
    Private Shared Function MessaggioSqlServer(ex As MySqlException) As String
        Dim m = Text.RegularExpressions.Regex.Match(ex.Message, "'([^']*)'")
        Select Case ex.Number
            Case 1146 : Return "Invalid object name '" & m.Groups(1).Value.Split("."c).Last() & "'."
            Case 1054 : Return "Invalid column name '" & m.Groups(1).Value.Split("."c).Last() & "'."
            ' SQL Server's message names the constraint and the table, while this one leaves them
            ' out and appends MariaDB's own text.
            Case 1062 : Return "Violation of PRIMARY KEY or UNIQUE KEY constraint. Cannot insert duplicate key. The duplicate key value is (" & m.Groups(1).Value & "). (" & ex.Message & ")"
            Case 1050 : Return "There is already an object named '" & m.Groups(1).Value & "' in the database."
            Case 1406 : Return "String or binary data would be truncated. (" & ex.Message & ")"
            Case 1048 : Return "Cannot insert the value NULL into column '" & m.Groups(1).Value & "'; column does not allow nulls. INSERT fails."
            Case Else : Return ex.Message
        End Select
    End Function

    ' ---------- IContesto ----------

    Public ReadOnly Property Database As String Implements IContesto.Database
        Get
            Return dbCorrente
        End Get
    End Property

    Public ReadOnly Property Parametri_ As Dictionary(Of String, Object) Implements IContesto.Parametri
        Get
            Return parametri
        End Get
    End Property

    Public ReadOnly Property TranCount_ As Integer Implements IContesto.TranCount
        Get
            Return tranCount
        End Get
    End Property

    Public Property TipoVariabile(nome As String) As String Implements IContesto.TipoVariabile
        Get
            Dim t As String = Nothing
            variabili.TryGetValue(nome, t)
            Return t
        End Get
        Set(value As String)
            variabili(nome) = value
        End Set
    End Property

    Private Shared ReadOnly NomiCatalogo As String() = {"TABLE_NAME", "COLUMN_NAME", "TABLE_SCHEMA", "TABLE_CATALOG", "DATA_TYPE", "IS_NULLABLE", "TABLE_TYPE", "name"}

    Public Function TipoColonna(nome As String) As Integer Implements IContesto.TipoColonna
        If tipiColonne Is Nothing Then
            Dim d As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            Using cmd As New MySqlCommand("SELECT COLUMN_NAME, DATA_TYPE FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = @p0", cn)
                cmd.Parameters.AddWithValue("@p0", Database.ToLowerInvariant())
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        Dim v = If(r.GetString(1).Contains("char") OrElse r.GetString(1).Contains("text"), 1, -1)
                        Dim prima As Integer
                        If d.TryGetValue(r.GetString(0), prima) AndAlso prima <> v Then v = 0
                        d(r.GetString(0)) = v
                    End While
                End Using
            End Using
            For Each n In NomiCatalogo
                If Not d.ContainsKey(n) Then d(n) = 1
            Next
            tipiColonne = d
        End If
        Dim t As Integer
        Return If(tipiColonne.TryGetValue(nome, t), t, 0)
    End Function

    Public Function InfoColonna(tabella As String, colonna As String) As String() Implements IContesto.InfoColonna
        Using cmd As New MySqlCommand("SELECT COLUMN_DEFAULT, EXTRA, COLUMN_COMMENT, COLUMN_KEY, DATA_TYPE FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = @p0 AND TABLE_NAME = @p1 AND COLUMN_NAME = @p2", cn)
            cmd.Parameters.AddWithValue("@p0", Database.ToLowerInvariant())
            cmd.Parameters.AddWithValue("@p1", tabella.ToLowerInvariant())
            cmd.Parameters.AddWithValue("@p2", colonna)
            Using r = cmd.ExecuteReader()
                If Not r.Read() Then Return Nothing
                Return {If(r.IsDBNull(0), Nothing, r.GetString(0)), r.GetString(1), r.GetString(2), r.GetString(3), If(r.GetString(4).EndsWith("text"), "T", ""), r.GetString(4)}
            End Using
        End Using
    End Function

    Public Function TipoVincolo(tabella As String, nome As String) As String Implements IContesto.TipoVincolo
        Dim t = Scalare("SELECT CONSTRAINT_TYPE FROM information_schema.TABLE_CONSTRAINTS WHERE CONSTRAINT_SCHEMA = @p0 AND TABLE_NAME = @p1 AND CONSTRAINT_NAME = @p2",
                        Database.ToLowerInvariant(), tabella.ToLowerInvariant(), nome)
        If t IsNot Nothing Then Return CStr(t)
        If Scalare("SELECT COUNT(*) FROM information_schema.STATISTICS WHERE TABLE_SCHEMA = @p0 AND TABLE_NAME = @p1 AND INDEX_NAME = @p2", Database.ToLowerInvariant(), tabella.ToLowerInvariant(), nome) > 0 Then Return "UNIQUE"
        ' MariaDB keeps no name for a primary key: a name that says so stands for it
        If (nome.IndexOf("PK", StringComparison.OrdinalIgnoreCase) >= 0 OrElse nome.IndexOf("PrimaryKey", StringComparison.OrdinalIgnoreCase) >= 0) AndAlso
           Scalare("SELECT COUNT(*) FROM information_schema.TABLE_CONSTRAINTS WHERE CONSTRAINT_SCHEMA = @p0 AND TABLE_NAME = @p1 AND CONSTRAINT_TYPE = 'PRIMARY KEY'", Database.ToLowerInvariant(), tabella.ToLowerInvariant()) > 0 Then
            Return "PRIMARY KEY"
        End If
        Return Nothing
    End Function

    Public Function ByteRiga(tabella As String) As Integer Implements IContesto.ByteRiga
        Return CInt(Scalare("SELECT IFNULL(SUM(CHARACTER_OCTET_LENGTH), 0) FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = @p0 AND TABLE_NAME = @p1 AND DATA_TYPE IN ('varchar', 'char', 'varbinary', 'binary')",
                            Database.ToLowerInvariant(), tabella.ToLowerInvariant()))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If cn IsNot Nothing Then cn.Dispose() : cn = Nothing
    End Sub
End Class
