' Runs backup and restore of the company archives from one dialog, reading and writing the default
' folder directly on SQL Server and leaving the actual work to EseguiBackupArchivio and
' RipristinaArchivio. Load fills the folder box from the AMDatabase row and the startup-backup
' flag from the configuration. The backup button collects the ticked grid rows, backs up each
' archive in turn, then stores the folder as the new default. Restore works on the one archive
' chosen in the combo and the file picked, and both paths turn a blank archive name into the main
' database name.
Imports System.Data.SqlClient

''' <summary>
''' Backup e ripristino degli archivi delle aziende (Mod_BackupArchivi). Il chiamante riempie la
''' griglia dgAziende (colonne seleziona, NomeArchivio, PathDB, Denominazione) e la combo
''' cmbdatabase con gli archivi della tabella AZIENDA. La cartella usata per il backup diventa la
''' cartella predefinita (AZIENDA.PathFIleBackupPredef), proposta anche dal backup all'avvio.
''' </summary>
Public Class frmBackupERipristino

    ''' <summary>
    ''' Prefixed to the confirmation question so the user knows connected clients are blocked while
    ''' the backup runs.
    ''' </summary>
    Private Const DomandaBackup As String = "Durante la procedura di backup qualsiasi operazione di scrittura e lettura sul database sarà impedita a eventuali client collegati."

    Private Sub frmBackupERipristino_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        lblStato.Text = ""
        Try
            Using cn As New SqlConnection(_connectStringAMDatabase())
                cn.Open()
                Using cmd As New SqlCommand("SELECT PathFIleBackupPredef FROM AZIENDA WHERE NomeArchivio = 'AMDatabase'", cn)
                    ' Convert.ToString turns a missing row (Nothing) or a NULL column into an
                    ' empty string, so Trim never sees Nothing and the box simply stays blank.
                    txtCartellaBackup.Text = Convert.ToString(cmd.ExecuteScalar()).Trim()
                End Using
            End Using
        Catch ex As Exception
            ' Archivio senza cartella predefinita (colonna non ancora creata): campo vuoto.
        End Try
        ' The flag is stored as text, so only the exact string "True" ticks the box; the click
        ' handler writes Checked.ToString(), which gives "True" or "False".
        chkBackupAvvio.Checked = _BackupAutomatico("EseguiBackupAvvio", "") = "True"
        ' Preselects the first archive so a restore always has a target once the combo is filled.
        If cmbdatabase.Items.Count > 0 Then cmbdatabase.SelectedIndex = 0
    End Sub

    Private Sub chkBackupAvvio_Click(sender As Object, e As EventArgs) Handles chkBackupAvvio.Click
        _Agg_StatoCampoTesto("EseguiBackupAvvio", "", chkBackupAvvio.Checked.ToString())
    End Sub

    Private Sub btnSfoglia_Click(sender As Object, e As EventArgs) Handles btnSfoglia.Click
        FolderBrowserDialog1.SelectedPath = txtCartellaBackup.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then txtCartellaBackup.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub btnSfogliaFile_Click(sender As Object, e As EventArgs) Handles btnSfogliaFile.Click
        OpenFileDialog1.Filter = "Backup (*.bak)|*.bak|Tutti i file (*.*)|*.*"
        OpenFileDialog1.Title = "File di backup da ripristinare"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then txtFileRipristino.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>
    ''' Shared by backup and restore: a grid row or combo entry with an empty name resolves to
    ''' MAIN_DATABASE_NAME instead of an empty database name.
    ''' </summary>
    Private Shared Function NomeDatabaseArchivio(ByVal valore As Object) As String
        Dim nome As String = Convert.ToString(valore).Trim()
        If nome.Length = 0 Then nome = SqlServerDatabase.MAIN_DATABASE_NAME
        Return nome
    End Function

    Private Sub btnEseguiBackup_Click(sender As Object, e As EventArgs) Handles btnEseguiBackup.Click
        Dim cartella As String = Trim(txtCartellaBackup.Text)
        If cartella.Length = 0 Then
            MessageBox.Show("Indicare la cartella di backup.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim archivi As New List(Of String)
        For Each riga As DataGridViewRow In dgAziende.Rows
            If Convert.ToBoolean(riga.Cells("seleziona").Value) Then archivi.Add(NomeDatabaseArchivio(riga.Cells("NomeArchivio").Value))
        Next
        If archivi.Count = 0 Then
            MessageBox.Show("Selezionare almeno un archivio.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Asked only after both checks pass, so the user is never asked to confirm a backup that
        ' has nothing to do.
        If MessageBox.Show(DomandaBackup & vbCrLf & vbCrLf & "Eseguire la procedura di backup?", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then Exit Sub

        Dim esito As New System.Text.StringBuilder
        Me.Cursor = Cursors.WaitCursor
        For Each archivio In archivi
            lblStato.Text = "Backup di " & archivio & " in corso..."
            ' Repaints the label at once, since the loop runs on the UI thread and would otherwise
            ' block painting until the end.
            lblStato.Refresh()
            Try
                ' Each archive has its own Try, so one failure is logged and reported without
                ' stopping the rest; with two archives where the second fails, the summary shows
                ' one result line and one NON RIUSCITO line.
                esito.AppendLine(archivio & ": " & EseguiBackupArchivio(archivio, cartella))
            Catch ex As Exception
                LogErrore(ex)
                esito.AppendLine(archivio & ": NON RIUSCITO - " & ex.Message)
            End Try
        Next
        Me.Cursor = Cursors.Default
        lblStato.Text = "Backup terminato."
        ' Runs whatever the outcome of the individual backups.
        SalvaCartellaPredefinita(cartella)
        MessageBox.Show(esito.ToString(), "Backup", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub SalvaCartellaPredefinita(ByVal cartella As String)
        Try
            Using cn As New SqlConnection(_connectStringAMDatabase())
                cn.Open()
                ' Without a WHERE clause every AZIENDA row receives the folder, including the
                ' AMDatabase row that Load reads; errors are only logged.
                Using cmd As New SqlCommand("UPDATE AZIENDA SET PathFIleBackupPredef = @Path", cn)
                    cmd.Parameters.AddWithValue("@Path", cartella)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            LogErrore(ex)
        End Try
    End Sub

    Private Sub btnRipristina_Click(sender As Object, e As EventArgs) Handles btnRipristina.Click
        ' Len2 on the trimmed text treats a path of only spaces as missing.
        If cmbdatabase.SelectedIndex < 0 OrElse Len2(Trim(txtFileRipristino.Text)) = 0 Then
            MessageBox.Show("Indicare l'archivio da ripristinare e il file di backup.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim archivio As String = NomeDatabaseArchivio(cmbdatabase.Text)
        ' Button2 makes No the default answer, so pressing Enter does not overwrite the archive.
        If MessageBox.Show("Tutti i dati attuali dell'archivio " & archivio & " saranno sostituiti con quelli del file:" & vbCrLf &
                           Trim(txtFileRipristino.Text) & vbCrLf & vbCrLf & "Nessun altro utente deve usare l'archivio." & vbCrLf & "Procedere con il ripristino?",
                           "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        lblStato.Text = "Ripristino di " & archivio & " in corso..."
        lblStato.Refresh()
        Try
            RipristinaArchivio(archivio, Trim(txtFileRipristino.Text))
            ' Reset in both branches because there is no Finally block.
            Me.Cursor = Cursors.Default
            lblStato.Text = "Ripristino terminato."
            MessageBox.Show("Archivio " & archivio & " ripristinato." & vbCrLf & "Riavviare il programma.", "Ripristino", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            LogErrore(ex)
            lblStato.Text = "Ripristino non riuscito."
            MessageBox.Show("Ripristino non riuscito." & vbCrLf & ex.Message, "Ripristino", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
