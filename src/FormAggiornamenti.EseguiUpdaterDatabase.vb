Imports System.Data.SqlClient
Imports System.IO
Partial Public Class FormAggiornamenti
    Inherits Form

    ''' <summary>
    ''' Runs DatabaseUpdater.exe from the application folder and returns True only when it exits
    ''' with code 0. It passes the database type, the product version and the connection string as
    ''' named arguments, waits for the tool to finish, and reports every failure in a message box,
    ''' returning False instead of throwing.
    ''' </summary>
    Private Function EseguiUpdaterDatabase(ByVal tipoDatabase As String) As Boolean
        Try
            Dim updaterPath As String = System.IO.Path.Combine(Application.StartupPath, "DatabaseUpdater.exe")

            ' If the tool is missing, nothing is started and the caller gets False straight away.
            If Not System.IO.File.Exists(updaterPath) Then
                MessageBox.Show("DatabaseUpdater.exe non trovato:" & vbCrLf & updaterPath)
                Return False
            End If

            Dim versioneProdotto As String = Application.ProductVersion

            Dim psi As New ProcessStartInfo()
            psi.FileName = updaterPath
            ' Each value goes through QuoteArg, so spaces or semicolons in the connection string
            ' stay inside a single argument.
            psi.Arguments =
            "--database=" & QuoteArg(tipoDatabase) & " " &
            "--versione=" & QuoteArg(versioneProdotto) & " " &
            "--connectionString=" & QuoteArg(DB_connessione.GetConnectionString())
            ' UseShellExecute must be False for the output and error redirection below to work;
            ' CreateNoWindow keeps the console hidden.
            psi.UseShellExecute = False
            psi.CreateNoWindow = True
            psi.WorkingDirectory = Application.StartupPath
            psi.RedirectStandardOutput = True
            psi.RedirectStandardError = True

            Using p As Process = Process.Start(psi)
                ' Both streams are read to the end before waiting, so their text is available for
                ' the error message.
                Dim erroreTask As System.Threading.Tasks.Task(Of String) = p.StandardError.ReadToEndAsync()
                Dim output As String = p.StandardOutput.ReadToEnd()
                Dim errore As String = erroreTask.Result
                p.WaitForExit()

                ' On a nonzero exit, the message shows stderr if it has any non-blank text,
                ' otherwise stdout. For example, exit code 2 with empty stderr shows whatever the
                ' tool printed to stdout.
                If p.ExitCode <> 0 Then
                    MessageBox.Show("Aggiornamento database non completato." & vbCrLf &
                                    "Codice errore: " & p.ExitCode.ToString() & vbCrLf & vbCrLf &
                                    If(errore.Trim() <> "", errore, output))
                    Return False
                End If
            End Using

            Return True

        Catch ex As Exception
            ' Exceptions from starting the process or reading its streams end up here and also
            ' produce False.
            MessageBox.Show("Errore durante l'esecuzione di DatabaseUpdater:" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Wraps the value in double quotes and escapes inner quotes with a backslash, so ab"c becomes
    ''' "ab\"c". Nothing becomes an empty quoted argument "".
    ''' </summary>
    Private Function QuoteArg(ByVal value As String) As String
        If value Is Nothing Then value = ""
        Return """" & value.Replace("""", "\""") & """"
    End Function

    ''' <summary>
    ''' Builds the list of wanted indexes (index name, table, CREATE statement) and hands it, with
    ''' the server connection string, to ModuloGestioneIndici.AggiornaIndiciDatabase in a single
    ''' call.
    ''' </summary>
    Private Sub AggiornaIndiciInDB()
        Dim strConn As String = DB_connessione.strConnServer()

        Dim indici As New List(Of ModuloGestioneIndici.IndiceDefinizione)

        ' The first argument repeats the index name used in the CREATE statement, so adding an
        ' index means keeping the two in step.
        indici.Add(New ModuloGestioneIndici.IndiceDefinizione(
            "IX_Articoli_IDcategorie", "Articoli",
            "CREATE INDEX IX_Articoli_IDcategorie ON Articoli (IDcategorie)"))

        indici.Add(New ModuloGestioneIndici.IndiceDefinizione(
            "IX_Articoli_IDAzienda", "Articoli",
            "CREATE INDEX IX_Articoli_IDAzienda ON Articoli (IDAzienda)"))

        indici.Add(New ModuloGestioneIndici.IndiceDefinizione(
            "IX_Articoli_Descrizione", "Articoli",
            "CREATE INDEX IX_Articoli_Descrizione ON Articoli (Descrizione)"))

        indici.Add(New ModuloGestioneIndici.IndiceDefinizione(
            "IX_MA_IDArticolo", "MovimentazioneArticoli",
            "CREATE INDEX IX_MA_IDArticolo ON MovimentazioneArticoli (IDArticolo)"))

        indici.Add(New ModuloGestioneIndici.IndiceDefinizione(
            "IX_MA_DataOperazione", "MovimentazioneArticoli",
            "CREATE INDEX IX_MA_DataOperazione ON MovimentazioneArticoli (DataOperazione)"))

        indici.Add(New ModuloGestioneIndici.IndiceDefinizione(
            "IX_Categorie_IDcategorie", "Categorie",
            "CREATE INDEX IX_Categorie_IDcategorie ON Categorie (IDcategorie)"))

        ModuloGestioneIndici.AggiornaIndiciDatabase(strConn, indici)
    End Sub

    ''' <summary>
    ''' Inserts one VAT code with the given code and description. The rate is 0, it is not marked as
    ''' default, and AswCodIVA is empty.
    ''' </summary>
    Private Sub SQL_InserisciInTabellaCodiciIva(ByVal strDescrizione As String, ByVal strCodIva As String)
        Try
            Dim bitPredefinita As Boolean
            bitPredefinita = False

            Dim valAliquotaIva As Decimal
            valAliquotaIva = 0

            Dim strQueryS As String
            strQueryS = "INSERT INTO TabellaCodiciIva ([CodiceIva], [AliquotaIva], [Descrizione], [predefinita],[Natura],[AswCodIVA]) VALUES (@CodiceIva, @AliquotaIva, @Descrizione, @predefinita, @Natura, @AswCodIVA) "

            Using cn As New SqlConnection(DB_connessione.strConnServer())
                Dim cmd As New SqlCommand(strQueryS, cn)

                cmd.Parameters.AddWithValue("@CodiceIva", strCodIva)
                cmd.Parameters.AddWithValue("@AliquotaIva", valAliquotaIva)
                cmd.Parameters.AddWithValue("@Descrizione", strDescrizione)
                cmd.Parameters.AddWithValue("@predefinita", bitPredefinita)
                cmd.Parameters.AddWithValue("@AswCodIVA", "")

                ' With the rate fixed at 0 just above, Natura is always "Non Associato".
                If valAliquotaIva = 0 Then
                    cmd.Parameters.AddWithValue("@Natura", "Non Associato")
                Else
                    cmd.Parameters.AddWithValue("@Natura", "")
                End If

                Try
                    cn.Open()
                    Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    cn.Close()
                Catch ex As Exception
                    ' A database error is shown to the user and not raised, so the caller goes on
                    ' to its next code.
                    MessageBox.Show(ex.Message)
                End Try
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one instalment due-date row: days until due, the payment method id, and whether the
    ''' date moves to the end of the month. Each call opens its own connection.
    ''' </summary>
    Private Sub InsertScadenzeRateInTab(ByVal valScad As Integer, ByVal intModPagam As Integer, ByVal bitPagFineMese As Boolean)
        'ORA DEVO INSERIRE LE SCADENZE DELLE RATE NELLA NUOVA TABELLA ASW: TabRatePagamenti
        Dim strQueryInsert As String
        strQueryInsert = "INSERT INTO TabRatePagamenti ([nGiorniScad], [IDModPagamento],[PagFineMese])VALUES (@nGiorniScad, @IDModPagamento, @PagFineMese)"


        Using cn As New SqlConnection(DB_connessione.strConnServer())
            Dim cmdI As New SqlCommand(strQueryInsert, cn)
            ' valScad is already an Integer, so the conversion leaves it unchanged.
            cmdI.Parameters.AddWithValue("@nGiorniScad", Convert.ToInt32(valScad))
            cmdI.Parameters.AddWithValue("@IDModPagamento", intModPagam)
            cmdI.Parameters.AddWithValue("@PagFineMese", bitPagFineMese)
            Try
                cn.Open()
                cmdI.ExecuteNonQuery()
                cn.Close()
            Catch ex As Exception
                ' Insert errors are shown in a message box and not raised, so a failed instalment
                ' does not stop the caller.
                MessageBox.Show(ex.Message)
            End Try


        End Using

    End Sub
End Class
