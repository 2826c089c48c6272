Imports System.Data.SqlClient

''' <summary>
''' Passaggio degli archivi al funzionamento client-server. Negli archivi di vecchio tipo la
''' colonna AZIENDA.PathDB del database principale indica il file .mdf dell'archivio; ora gli
''' archivi sono database del server e PathDB ne contiene la stringa di connessione (vedi
''' FormAggiornamenti.AggiornaPAthDbInTabAzienda). RunMigrationIfNeeded collega al server i file
''' .mdf ancora indicati e riscrive PathDB.
''' </summary>
Public NotInheritable Class DatabaseMigrator

    Private Sub New()
    End Sub

    ''' <summary>Secondi di attesa della connessione: il controllo gira a ogni avvio, prima dello splash.</summary>
    Private Const TimeoutConnessione As Integer = 3

    ''' <summary>
    ''' Per ogni azienda il cui PathDB è un file .mdf: se sul server non c'è ancora un database con
    ''' il nome dell'archivio lo crea collegando (FOR ATTACH) quel file, poi registra in PathDB la
    ''' stringa di connessione dell'archivio. Se il server non risponde, o AZIENDA non ha PathDB,
    ''' non fa nulla: il controllo si ripete all'avvio successivo.
    ''' </summary>
    Public Shared Sub RunMigrationIfNeeded()
        Dim archivi As New DataTable
        Try
            Using cn As New SqlConnection(ConTimeout(_connectStringAMDatabase()))
                cn.Open()
                Using da As New SqlDataAdapter("SELECT IDAzienda, NomeArchivio, PathDB FROM AZIENDA WHERE PathDB LIKE N'%.mdf'", cn)
                    da.Fill(archivi)
                End Using
            End Using
        Catch ex As Exception
            Exit Sub
        End Try

        For Each riga As DataRow In archivi.Rows
            Dim fileMdf As String = riga("PathDB").ToString().Trim()
            Dim nomeArchivio As String = riga("NomeArchivio").ToString().Trim()
            If nomeArchivio.Length = 0 Then nomeArchivio = IO.Path.GetFileNameWithoutExtension(fileMdf)

            Try
                Using cn As New SqlConnection(ConTimeout(DB_connessione.ChangeDatabaseInConnectionString(DB_connessione.GetConnectionString(), "master")))
                    cn.Open()
                    Using cmd As New SqlCommand("SELECT COUNT(*) FROM sys.databases WHERE name = @nome", cn)
                        cmd.Parameters.AddWithValue("@nome", nomeArchivio)
                        If CInt(cmd.ExecuteScalar()) = 0 Then
                            Using attach As New SqlCommand("CREATE DATABASE [" & nomeArchivio.Replace("]", "]]") & "] ON (FILENAME = N'" & fileMdf.Replace("'", "''") & "') FOR ATTACH", cn)
                                attach.ExecuteNonQuery()
                            End Using
                        End If
                    End Using
                End Using

                Using cn As New SqlConnection(ConTimeout(_connectStringAMDatabase()))
                    cn.Open()
                    Using cmd As New SqlCommand("UPDATE AZIENDA SET PathDB = @PathDB, NomeArchivio = @NomeArchivio WHERE IDAzienda = @IDAzienda", cn)
                        cmd.Parameters.AddWithValue("@PathDB", DB_connessione.ChangeDatabaseInConnectionString(DB_connessione.GetConnectionString(), nomeArchivio))
                        cmd.Parameters.AddWithValue("@NomeArchivio", nomeArchivio)
                        cmd.Parameters.AddWithValue("@IDAzienda", riga("IDAzienda"))
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            Catch ex As Exception
                ' L'archivio resta com'era e viene ritentato al prossimo avvio.
                LogErrore(ex)
            End Try
        Next
    End Sub

    Private Shared Function ConTimeout(ByVal connString As String) As String
        Dim builder As New SqlConnectionStringBuilder(connString)
        builder.ConnectTimeout = TimeoutConnessione
        Return builder.ConnectionString
    End Function

End Class
