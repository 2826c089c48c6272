' SQL Server stand-in for ObveVik: a TDS server on 127.0.0.1 (default port 14330) that the
' program's unchanged System.Data.SqlClient code talks to, storing in MariaDB.
'   dotnet SqlServer.dll [--port 14330] [--mysql-host 127.0.0.1] [--mysql-port 3306]
'                        [--mysql-user obvevik] [--mysql-password obvevik]
'   dotnet SqlServer.dll --load DBNAME=script.sql   creates DBNAME if missing and runs the T-SQL
'                                                   script (GO separators) through the translator;
'                                                   a database that already exists is left alone.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading
Imports MySqlConnector

Module Program

    Function Main(args As String()) As Integer
        Dim opz As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"port", "14330"}, {"mysql-host", "127.0.0.1"}, {"mysql-port", "3306"}, {"mysql-user", "obvevik"}, {"mysql-password", "obvevik"}}
        For i = 0 To args.Length - 2 Step 2
            opz(args(i).TrimStart("-"c)) = args(i + 1)
        Next
        Sessione.StringaMariaDb = New MySqlConnectionStringBuilder With {
            .Server = opz("mysql-host"), .Port = CUInt(opz("mysql-port")), .UserID = opz("mysql-user"), .Password = opz("mysql-password"),
            .AllowUserVariables = True, .ConvertZeroDateTime = True, .GuidFormat = MySqlGuidFormat.None, .TreatTinyAsBoolean = True,
            .UseAffectedRows = False, .CharacterSet = "utf8mb4", .SslMode = MySqlSslMode.None, .DefaultCommandTimeout = 0}.ConnectionString

        Using cn As New MySqlConnection(Sessione.StringaMariaDb)
            cn.Open()
            ' The master database created here is an empty MariaDB schema, unlike SQL Server's
            ' master, which holds system objects such as sys.databases.
            Using cmd As New MySqlCommand("CREATE DATABASE IF NOT EXISTS master CHARACTER SET utf8mb4 COLLATE " & Sessione.Collazione, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using

        If opz.ContainsKey("load") Then
            Dim p = opz("load").IndexOf("="c)
            Return Carica(opz("load").Substring(0, p), opz("load").Substring(p + 1))
        End If

        Dim ascolto As New TcpListener(IPAddress.Loopback, CInt(opz("port")))
        ascolto.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1:" & opz("port") & ", storing in MariaDB " & opz("mysql-host") & ":" & opz("mysql-port"))
        Do
            Dim client = ascolto.AcceptTcpClient()
            client.NoDelay = True
            Dim th As New Thread(Sub()
                                     Using client
                                         Dim s As New Sessione()
                                         Call New ConnessioneTds(client, s).Esegui()
                                     End Using
                                 End Sub)
            th.IsBackground = True
            th.Start()
        Loop
    End Function

    ''' <summary>Collects what a script batch produces: only the errors matter.</summary>
    Private Class RaccoltaErrori
        Implements IRisposta
        Public Errori As New List(Of String)
        Public Sub Risultato(colonne As List(Of Colonna), righe As List(Of Object()), conChiavi As Boolean) Implements IRisposta.Risultato
        End Sub
        Public Sub Fatto(comando As Integer, righe As Long, conteggio As Boolean) Implements IRisposta.Fatto
        End Sub
        Public Sub Errore(numero As Integer, messaggio As String) Implements IRisposta.Errore
            Errori.Add("Msg " & numero & ": " & messaggio)
        End Sub
        Public Sub CambioDatabase(nuovo As String, vecchio As String) Implements IRisposta.CambioDatabase
        End Sub
        Public Sub Transazione(tipo As Byte, id As Long) Implements IRisposta.Transazione
        End Sub
    End Class

    ''' <summary>--load: creates the database and runs the script; on an error the half-made database is dropped.</summary>
    Private Function Carica(db As String, percorso As String) As Integer
        Using cn As New MySqlConnection(Sessione.StringaMariaDb)
            cn.Open()
            Using cmd As New MySqlCommand("SELECT COUNT(*) FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = @n", cn)
                cmd.Parameters.AddWithValue("@n", db.ToLowerInvariant())
                If CInt(cmd.ExecuteScalar()) > 0 Then
                    Console.WriteLine(db & " already exists: " & percorso & " not loaded")
                    Return 0
                End If
            End Using
        End Using
        Using s As New Sessione()
            Dim r As New RaccoltaErrori
            s.Apri("master")
            s.EseguiBatch("CREATE DATABASE [" & db.Replace("]", "]]") & "]", Nothing, r)
            If r.Errori.Count > 0 Then Console.Error.WriteLine(r.Errori(0)) : Return 1
            s.Apri(db)
            Dim batch = Regex.Split(File.ReadAllText(percorso), "^\s*GO\s*(?:--.*)?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            Dim n = 0
            For Each b In batch
                n += 1
                If b.Trim() = "" Then Continue For
                s.EseguiBatch(b, Nothing, r)
                If r.Errori.Count > 0 Then
                    Console.Error.WriteLine(percorso & ", batch " & n & ": " & r.Errori(0) & vbLf & b.Trim().Substring(0, Math.Min(400, b.Trim().Length)))
                    s.EseguiBatch("USE master; DROP DATABASE [" & db.Replace("]", "]]") & "]", Nothing, New RaccoltaErrori)
                    Return 1
                End If
            Next
            Console.WriteLine("Loaded " & percorso & " into " & db & " (" & n & " batches)")
        End Using
        Return 0
    End Function
End Module
