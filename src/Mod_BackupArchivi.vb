Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Backup e ripristino degli archivi (database) delle aziende sul server SQL, con le istruzioni
''' BACKUP DATABASE / RESTORE DATABASE eseguite sul database master. I percorsi dei file sono
''' quelli visti dal server.
''' </summary>
Module Mod_BackupArchivi

    ''' <summary>
    ''' Salva l'archivio nomeArchivio in cartella, nel file NomeArchivio_aaaaMMgg_hhmmss.bak, e
    ''' restituisce il percorso del file creato. Gli errori arrivano al chiamante.
    ''' </summary>
    Public Function EseguiBackupArchivio(ByVal nomeArchivio As String, ByVal cartella As String) As String
        Dim fileBackup As String = Path.Combine(cartella, nomeArchivio & "_" & DateTime.Now.ToString("yyyyMMdd_HHmmss") & ".bak")
        EseguiSuMaster("BACKUP DATABASE " & NomeSql(nomeArchivio) & " TO DISK = N'" & fileBackup.Replace("'", "''") & "' WITH INIT")
        Return fileBackup
    End Function

    ''' <summary>
    ''' Sostituisce l'archivio nomeArchivio con il contenuto del file di backup. Le connessioni del
    ''' programma rimaste aperte nel pool vengono chiuse prima. Gli errori arrivano al chiamante.
    ''' </summary>
    Public Sub RipristinaArchivio(ByVal nomeArchivio As String, ByVal fileBackup As String)
        SqlConnection.ClearAllPools()
        EseguiSuMaster("RESTORE DATABASE " & NomeSql(nomeArchivio) & " FROM DISK = N'" & fileBackup.Replace("'", "''") & "' WITH REPLACE")
    End Sub

    Private Function NomeSql(ByVal nome As String) As String
        Return "[" & nome.Replace("]", "]]") & "]"
    End Function

    Private Sub EseguiSuMaster(ByVal istruzione As String)
        Using cn As New SqlConnection(DB_connessione.ChangeDatabaseInConnectionString(DB_connessione.GetConnectionString(), "master"))
            cn.Open()
            Using cmd As New SqlCommand(istruzione, cn)
                ' Nessun limite: un archivio grande può richiedere minuti.
                cmd.CommandTimeout = 0
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Module
