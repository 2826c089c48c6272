' Stand-in for DatabaseUpdater.exe, the outside program that FormAggiornamenti runs at the end of a
' schema upgrade (FormAggiornamenti.EseguiUpdaterDatabase.vb, EseguiUpdaterDatabase), which can't be had. It takes the
' same arguments (--database=AM --versione=N --connectionString=...), connects to the database and
' creates the tables of the program's schema script (Database\AMDatabase.sql beside the program)
' that the database still lacks. Exit code 0 = done, 1 = wrong arguments, 2 = script or database
' error (text on standard error), as the caller reads them.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text.RegularExpressions

Module Program

    Function Main(args As String()) As Integer
        Dim valori As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each arg In args
            Dim m = Regex.Match(arg, "^--([^=]+)=(.*)$", RegexOptions.Singleline)
            If m.Success Then valori(m.Groups(1).Value) = m.Groups(2).Value.Trim(""""c)
        Next
        Dim database As String = Nothing, versione As String = Nothing, connString As String = Nothing
        If Not valori.TryGetValue("database", database) OrElse Not valori.TryGetValue("versione", versione) OrElse
           Not valori.TryGetValue("connectionString", connString) OrElse database = "" OrElse connString = "" Then
            Console.Error.WriteLine("Uso: DatabaseUpdater --database=AM --versione=N --connectionString=""...""")
            Return 1
        End If

        Try
            Dim nomeScript As String = If(database.Equals("AM", StringComparison.OrdinalIgnoreCase), "AMDatabase.sql", database & ".sql")
            Dim script As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database", nomeScript)
            If Not File.Exists(script) Then
                Console.Error.WriteLine("Script dello schema non trovato: " & script)
                Return 2
            End If

            Using cn As New SqlConnection(connString)
                cn.Open()
                For Each blocco In Regex.Split(File.ReadAllText(script), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    Dim tabella = Regex.Match(blocco, "^\s*CREATE\s+TABLE\s+\[(?<nome>[^\]]+)\]", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    If Not tabella.Success Then Continue For
                    Using cmd As New SqlCommand("SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = @nome", cn)
                        cmd.Parameters.AddWithValue("@nome", tabella.Groups("nome").Value)
                        If Convert.ToInt32(cmd.ExecuteScalar()) > 0 Then Continue For
                    End Using
                    Using cmd As New SqlCommand(blocco.Substring(tabella.Index), cn)
                        cmd.ExecuteNonQuery()
                    End Using
                    Console.WriteLine("Tabella creata: " & tabella.Groups("nome").Value)
                Next
            End Using
            Console.WriteLine("Database " & database & " aggiornato alla versione " & versione & ".")
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 2
        End Try
    End Function

End Module
