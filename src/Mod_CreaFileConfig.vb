Imports System.IO
Imports System.Text
Imports System.Xml

Partial Module Mod_CreaFileConfig

    '******************************* GESTIONE FILE CONFIGURAZIONE ***********************************

    Public strCartellaArchivio As String
    ''' <summary>
    ''' Document shared by _InsRapidoBarcodeInDoc and _Agg_InsRapidoBarcodeInDoc. Each call clears
    ''' and reloads it from disk through CaricaConfigGeneraleSicuro, so no state carries over from
    ''' one call to the next.
    ''' </summary>
    Private myXmlConfig As New Xml.XmlDocument
    ''' <summary>
    ''' Starts with a backslash so it can be appended straight to the folder path from
    ''' pathCartellaConfig without adding a separator.
    ''' </summary>
    Private ConfigXmlFile As String = "\ConfigGenerale.xml"

    ''' <summary>
    ''' Renames every .cfg file in the archive folder to the same name with a .xml extension. The
    ''' file is moved, not copied, so the .cfg no longer exists afterwards. Any exception is
    ''' swallowed by the empty Catch and ends the loop, which leaves any remaining .cfg files
    ''' unchanged.
    ''' </summary>
    Public Sub ConvertCfgToXml()
        Try
            Dim strCartellaDestinazione As String =
              My.Application.Info.DirectoryPath & "\" & strCartellaArchivio


            ' An empty folder returns early, so the Exists check and the loop only run when at
            ' least one .cfg file was found.
            Dim listFile As String() = Directory.GetFiles(strCartellaDestinazione, "*.cfg")

            If listFile.Length = 0 Then
                Return
            End If

            If Directory.Exists(strCartellaDestinazione) Then

                For Each FileOriginale In listFile

                    Dim nuovoPercorso As String

                    nuovoPercorso = Path.ChangeExtension(FileOriginale, ".xml")

                    ' File.Move throws if a file with the new .xml name already exists; the outer
                    ' Catch then stops the whole conversion.
                    File.Move(FileOriginale, nuovoPercorso)

                Next

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the archive folder as the executable's folder plus strCartellaArchivio.
    ''' strCartellaArchivio must be set before any method here builds a path.
    ''' </summary>
    Public Function pathCartellaConfig() As String
        Return My.Application.Info.DirectoryPath & "\" & strCartellaArchivio
    End Function

    ''' <summary>
    ''' Creates the archive folder under the application folder when it is missing.
    ''' Directory.CreateDirectory also creates any missing parent folders.
    ''' </summary>
    Public Sub VerificaEsistDirectoryConfigurazione()
        'Verifico se la cartella per archivio esiste        
        If Not Directory.Exists(My.Application.Info.DirectoryPath & "\" & strCartellaArchivio) Then
            Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\" & strCartellaArchivio)
        End If
    End Sub

    ''' <summary>
    ''' Makes sure the folder exists, then checks and repairs the default ConfigGenerale.xml while
    ''' holding the lock. Call it before reading settings so a usable file is present.
    ''' </summary>
    Public Sub VerificaEsistenzaFileConfig()

        'verifico se esiste la cartella per l'archivio
        VerificaEsistDirectoryConfigurazione()

        AssicuraFileConfigValido(pathCartellaConfig() & ConfigXmlFile,
                                 strCartellaArchivio)

    End Sub


    ''' <summary>
    ''' Public entry to the check-and-repair logic for any path. It creates the file's folder first,
    ''' because the lock file is created next to the config file and opening it needs that folder.
    ''' </summary>
    Public Sub AssicuraFileConfigValido(percorsoConfig As String,
                                        cartellaArchivio As String)

        Dim CartellaConfig As String = Path.GetDirectoryName(percorsoConfig)

        If Not Directory.Exists(CartellaConfig) Then
            Directory.CreateDirectory(CartellaConfig)
        End If

        ' The lock is held only for the repair step and is released when the Using block ends.
        Using LockConfig As FileStream = AcquisisciLockConfig(percorsoConfig)

            AssicuraFileConfigValidoSenzaLock(percorsoConfig,
                                              cartellaArchivio)

        End Using

    End Sub

    ''' <summary>
    ''' Loads the config file into the caller's document after validating or repairing it. Both
    ''' steps run under one lock, so no other process holding the same lock can replace the file in
    ''' between.
    ''' </summary>
    Public Sub CaricaConfigGeneraleSicuro(documento As XmlDocument,
                                          Optional percorsoConfig As String = Nothing)

        If documento Is Nothing Then
            Throw New ArgumentNullException("documento")
        End If

        ' A null, empty or blank path falls back to the default file in the archive folder.
        If String.IsNullOrWhiteSpace(percorsoConfig) Then
            percorsoConfig = pathCartellaConfig() & ConfigXmlFile
        End If

        Dim CartellaConfig As String = Path.GetDirectoryName(percorsoConfig)

        If Not Directory.Exists(CartellaConfig) Then
            Directory.CreateDirectory(CartellaConfig)
        End If

        ' The lock is an open handle with FileShare.None on a separate .lock file, so it cannot be
        ' re-entered. A nested call to another locking method from inside this block would retry
        ' and then throw.
        Using LockConfig As FileStream = AcquisisciLockConfig(percorsoConfig)

            ' This always repairs using the module's strCartellaArchivio, even when the caller
            ' passed a different path.
            AssicuraFileConfigValidoSenzaLock(percorsoConfig,
                                              strCartellaArchivio)

            ' Clears the caller's document before loading. If Load throws, the document is left
            ' empty rather than holding stale content.
            documento.RemoveAll()

            ' Opens the file for reading with FileShare.Read, so other readers can still open it
            ' while it loads.
            Using LettoreConfig As New FileStream(
                    percorsoConfig,
                    FileMode.Open,
                    FileAccess.Read,
                    FileShare.Read)

                documento.Load(LettoreConfig)

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Saves the document through a temporary file in the same folder. The temp file is validated,
    ''' then promoted over the real file, and the result is validated again. Each step throws
    ''' XmlException on failure, so the caller never sees a silent bad save.
    ''' </summary>
    Public Sub SalvaConfigGeneraleSicuro(documento As XmlDocument,
                                         Optional percorsoConfig As String = Nothing)

        If documento Is Nothing Then
            Throw New ArgumentNullException("documento")
        End If

        If String.IsNullOrWhiteSpace(percorsoConfig) Then
            percorsoConfig = pathCartellaConfig() & ConfigXmlFile
        End If

        Dim motivoNonValido As String = String.Empty

        ' Refuses to save a document without a Parametri root and a ConfigLocale node. This stops
        ' a broken document from ever reaching disk.
        If Not DocumentoConfigValido(documento,
                                     motivoNonValido) Then
            Throw New XmlException("Impossibile salvare ConfigGenerale.xml: " & motivoNonValido)
        End If

        Dim CartellaConfig As String = Path.GetDirectoryName(percorsoConfig)

        If Not Directory.Exists(CartellaConfig) Then
            Directory.CreateDirectory(CartellaConfig)
        End If

        ' The temp name is the config file name plus a 32-digit hex GUID ("N" format) plus ".tmp".
        ' Concurrent saves therefore never collide, and CreateNew below never finds an existing
        ' file.
        Dim percorsoTemporaneo As String =
            Path.Combine(CartellaConfig,
                         Path.GetFileName(percorsoConfig) & "." &
                         Guid.NewGuid().
                             ToString("N") & ".tmp")

        ' The lock covers writing, promoting and checking the file. Repair logic in other methods
        ' cannot run halfway through a save.
        Using LockConfig As FileStream = AcquisisciLockConfig(percorsoConfig)

            Try

                ' CreateNew with FileShare.None fails instead of overwriting if the temp name
                ' somehow exists.
                Using ScritturaTemporanea As New FileStream(
                        percorsoTemporaneo,
                        FileMode.CreateNew,
                        FileAccess.Write,
                        FileShare.None)

                    documento.Save(ScritturaTemporanea)
                    ' Flush(True) forces the data through the OS buffers to disk before the file
                    ' is validated and promoted.
                    ScritturaTemporanea.Flush(True)

                End Using

                Dim motivoTemporaneoNonValido As String = String.Empty

                ' The file is re-read from disk, which checks the bytes actually written rather
                ' than the in-memory document.
                If Not FileConfigXmlValido(percorsoTemporaneo,
                                           motivoTemporaneoNonValido) Then
                    Throw New XmlException(
                        "Il file temporaneo di ConfigGenerale.xml non è valido: " &
                        motivoTemporaneoNonValido)
                End If

                ' Replaces the real file with the temp file and keeps the previous version in the
                ' .bak file.
                PromuoviFileConfigTemporaneo(percorsoTemporaneo,
                                             percorsoConfig)

                Dim motivoSalvatoNonValido As String = String.Empty

                ' A final check after promotion. It catches a promotion that left an unreadable
                ' file.
                If Not FileConfigXmlValido(percorsoConfig,
                                           motivoSalvatoNonValido) Then
                    Throw New XmlException(
                        "ConfigGenerale.xml non risulta valido dopo il salvataggio: " &
                        motivoSalvatoNonValido)
                End If

            Finally
                ' After a successful promote the temp file has been moved away and nothing happens
                ' here. After any failure the leftover temp file is deleted, and a failed delete
                ' is ignored so it cannot hide the original exception.
                If File.Exists(percorsoTemporaneo) Then
                    Try
                        File.Delete(percorsoTemporaneo)
                    Catch
                    End Try
                End If

            End Try

        End Using

    End Sub

    ''' <summary>
    ''' Recovery in three tiers, and it expects the caller to hold the lock. First, a valid main
    ''' file keeps or refreshes the .bak file. Second, an invalid main file is archived and restored
    ''' from a valid .bak. Third, when neither is usable, both are archived and a default file plus
    ''' its backup are generated. Each tier ends with Exit Sub, so only one tier runs per call.
    ''' </summary>
    Private Sub AssicuraFileConfigValidoSenzaLock(percorsoConfig As String,
                                                  cartellaArchivio As String)

        Dim motivoNonValido As String = String.Empty

        ' Tier one: the main file is valid, so the only job is to make sure a valid backup exists
        ' next to it.
        If FileConfigXmlValido(percorsoConfig,
                               motivoNonValido) Then

            Dim percorsoBackup As String = percorsoConfig & ".bak"
            Dim motivoBackupNonValido As String = String.Empty

            ' A missing backup also counts as invalid here. In that case nothing is archived, and
            ' a new backup is simply copied in.
            If Not FileConfigXmlValido(percorsoBackup,
                                       motivoBackupNonValido) Then

                If File.Exists(percorsoBackup) Then
                    ArchiviaFileConfigCorrotto(percorsoBackup,
                                               "Backup precedente non valido: " &
                                               motivoBackupNonValido)
                End If

                ' Overwrite is True because an invalid backup may still be present if archiving
                ' found it already gone.
                File.Copy(percorsoConfig,
                          percorsoBackup,
                          True)

                RegistraEventoConfig("Creato backup valido di ConfigGenerale.xml: " &
                                     percorsoBackup)

            End If

            ' A valid main file never reaches the restore or regenerate steps below.
            Exit Sub

        End If

        ' Tier two: the damaged main file is moved aside, not deleted, so its contents stay
        ' available for inspection.
        If File.Exists(percorsoConfig) Then
            ArchiviaFileConfigCorrotto(percorsoConfig,
                                       "File principale non valido: " &
                                       motivoNonValido)
        End If

        Dim percorsoBackupValido As String = percorsoConfig & ".bak"
        Dim motivoBackupValidoNonValido As String = String.Empty

        ' Recovery uses the backup only if it passes the same structural check as the main file.
        If FileConfigXmlValido(percorsoBackupValido,
                               motivoBackupValidoNonValido) Then

            ' Overwrite is True, although the main file was normally just moved away by
            ' ArchiviaFileConfigCorrotto.
            File.Copy(percorsoBackupValido,
                      percorsoConfig,
                      True)

            Dim motivoRipristinoNonValido As String = String.Empty

            ' The restored copy is checked again. A copy that cannot be read back throws, and the
            ' regenerate step is not reached.
            If Not FileConfigXmlValido(percorsoConfig,
                                       motivoRipristinoNonValido) Then
                Throw New XmlException(
                    "Ripristino di ConfigGenerale.xml dal backup non riuscito: " &
                    motivoRipristinoNonValido)
            End If

            RegistraEventoConfig("ConfigGenerale.xml ripristinato dal backup: " &
                                 percorsoBackupValido)

            Exit Sub

        End If

        ' Tier three: no valid file or backup exists. An unusable backup is archived before
        ' defaults are written.
        If File.Exists(percorsoBackupValido) Then
            ArchiviaFileConfigCorrotto(percorsoBackupValido,
                                       "Backup non utilizzabile: " &
                                       motivoBackupValidoNonValido)
        End If

        RegistraEventoConfig(
            "Nessun ConfigGenerale.xml valido disponibile. Rigenerazione configurazione predefinita per archivio: " &
            cartellaArchivio)

        ' Mantengo il salvataggio predefinito esistente: senza un file valido non posso recuperare i dati.
        creaFileconfig(cartellaArchivio)

        ' The check reads percorsoConfig, while creaFileconfig writes to the default path built
        ' from strCartellaArchivio. Regeneration passes only when those two paths are the same
        ' file.
        Dim motivoRigenerazioneNonValido As String = String.Empty

        If Not FileConfigXmlValido(percorsoConfig,
                                   motivoRigenerazioneNonValido) Then
            Throw New XmlException(
                "Il nuovo ConfigGenerale.xml creato automaticamente non è valido: " &
                motivoRigenerazioneNonValido)
        End If

        ' The freshly generated file becomes the backup as well, so the next call takes tier one
        ' without copying.
        File.Copy(percorsoConfig, percorsoBackupValido, True)

        RegistraEventoConfig("Creato nuovo ConfigGenerale.xml e relativo backup: " &
                             percorsoConfig)

    End Sub

    ''' <summary>
    ''' Structural check only. The root must be named exactly Parametri (ordinal, case-sensitive)
    ''' and must contain a ConfigLocale child. Individual setting values are not checked. On
    ''' failure, motivo receives a short reason.
    ''' </summary>
    Private Function DocumentoConfigValido(documento As XmlDocument,
                                           ByRef motivo As String) As Boolean

        motivo = String.Empty

        If documento Is Nothing Then
            motivo = "Documento XML non inizializzato."
            Return False
        End If

        If documento.DocumentElement Is Nothing Then
            motivo = "Elemento radice mancante."
            Return False
        End If

        ' Ordinal comparison means a root named "parametri" is rejected.
        If Not String.Equals(documento.DocumentElement.Name,
                             "Parametri",
                             StringComparison.Ordinal) Then
            motivo = "Elemento radice non previsto: " &
                     documento.DocumentElement.Name
            Return False
        End If

        ' The absolute XPath requires ConfigLocale to be a direct child of the root.
        If documento.SelectSingleNode("/Parametri/ConfigLocale") Is Nothing Then
            motivo = "Nodo ConfigLocale mancante."
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Reads a file from disk and applies DocumentoConfigValido. Empty files, parse errors and I/O
    ''' errors are retried up to 3 times with 100 ms pauses, in case another process is still
    ''' writing. Access-denied returns False at once. Example: a file that stays at 0 bytes is tried
    ''' 3 times, waits 200 ms in total, and returns False with "File vuoto (0 byte).".
    ''' </summary>
    Private Function FileConfigXmlValido(percorso As String,
                                         ByRef motivo As String) As Boolean

        motivo = String.Empty

        If Not File.Exists(percorso) Then
            motivo = "File non presente."
            Return False
        End If

        ' Pauses come only between attempts, so 3 attempts wait at most 2 x 100 ms.
        Const NumeroTentativi As Integer = 3

        For Tentativo As Integer = 1 To NumeroTentativi

            Try

                Dim infoFile As New FileInfo(percorso)

                ' A zero-length file is treated as possibly mid-write and is re-checked rather
                ' than parsed.
                If infoFile.Length = 0 Then
                    motivo = "File vuoto (0 byte)."

                    If Tentativo < NumeroTentativi Then
                        Threading.Thread.Sleep(100)
                        Continue For
                    End If

                    Return False
                End If

                Dim docTemporaneo As New XmlDocument

                ' FileShare.ReadWrite lets the check open a file that another handle still holds
                ' open for writing.
                Using LettoreFile As New FileStream(
                        percorso,
                        FileMode.Open,
                        FileAccess.Read,
                        FileShare.ReadWrite)

                    docTemporaneo.Load(LettoreFile)

                End Using

                Return DocumentoConfigValido(docTemporaneo,
                                             motivo)

            Catch ex As XmlException
                ' The parse error becomes the reason text and the loop retries. After the last
                ' attempt the function returns False.
                motivo = ex.Message

            Catch ex As IOException
                ' Covers sharing violations and similar transient I/O errors, which are retried
                ' like parse errors.
                motivo = ex.Message

            Catch ex As UnauthorizedAccessException
                ' Access rights will not change within the retry window, so this returns False
                ' without retrying.
                motivo = ex.Message
                Return False

            End Try

            ' Reached only after a retryable exception. The empty-file case continues or returns
            ' by itself.
            If Tentativo < NumeroTentativi Then
                Threading.Thread.Sleep(100)
            End If

        Next

        Return False

    End Function

    ''' <summary>
    ''' Acquires an exclusive handle on the config path plus ".lock" and returns it to the caller,
    ''' who must dispose it to release the lock. The lock file is never deleted. Only the open
    ''' handle matters.
    ''' </summary>
    Private Function AcquisisciLockConfig(percorsoConfig As String) As FileStream

        Dim percorsoLock As String = percorsoConfig & ".lock"
        Dim ultimaEccezione As IOException = Nothing

        ' Up to 40 attempts with 39 pauses of 100 ms, so a waiter gives up after roughly 3.9
        ' seconds plus the time of the attempts themselves.
        For Tentativo As Integer = 1 To 40

            Try
                ' OpenOrCreate works whether or not the lock file exists. FileShare.None makes any
                ' second open fail with an IOException until this handle is closed.
                Return New FileStream(
                    percorsoLock,
                    FileMode.OpenOrCreate,
                    FileAccess.ReadWrite,
                    FileShare.None)

            Catch ex As IOException
                ultimaEccezione = ex

                If Tentativo < 40 Then
                    Threading.Thread.Sleep(100)
                End If
            End Try

        Next

        ' The last sharing error is attached as InnerException so the underlying cause is kept.
        Throw New IOException(
            "Impossibile ottenere il lock di ConfigGenerale.xml: " &
            percorsoLock,
            ultimaEccezione)

    End Function

    ''' <summary>
    ''' Moves the validated temp file into place and keeps the previous good version in the .bak
    ''' file. The path taken depends on whether a config file exists and whether it is valid.
    ''' </summary>
    Private Sub PromuoviFileConfigTemporaneo(percorsoTemporaneo As String,
                                             percorsoConfig As String)

        Dim percorsoBackup As String = percorsoConfig & ".bak"

        ' First save with no existing file: the temp file becomes the config file and a matching
        ' backup is created.
        If Not File.Exists(percorsoConfig) Then

            File.Move(percorsoTemporaneo,
                      percorsoConfig)

            File.Copy(percorsoConfig,
                      percorsoBackup,
                      True)

            Exit Sub

        End If

        Dim motivoAttualeNonValido As String = String.Empty

        ' Only a valid current file is worth keeping as the backup, so only this branch preserves
        ' it.
        If FileConfigXmlValido(percorsoConfig,
                               motivoAttualeNonValido) Then

            Try

                ' File.Replace swaps the files and writes the old config to the backup path in one
                ' call. The True argument ignores metadata merge errors.
                File.Replace(percorsoTemporaneo,
                             percorsoConfig,
                             percorsoBackup,
                             True)

                Exit Sub

                ' File.Replace non supportato con Mono/Wine: backup, rimozione originale e rename.

            Catch ex As PlatformNotSupportedException

                'System.IO.File.Replace non è disponibile negli ambienti Mono-based come Wine.

                RegistraEventoConfig("File.Replace non supportato; applicato fallback recuperabile. " &
                                     ex.Message)

            Catch ex As IOException

                RegistraEventoConfig("File.Replace non disponibile; applicato fallback recuperabile. " &
                                     ex.Message)
            End Try


            ' Fallback when Replace is unavailable. The backup is written before the delete, so if
            ' the process stops between delete and move, the next check can restore from the .bak
            ' file.
            File.Copy(percorsoConfig,
                      percorsoBackup,
                      True)

            ' From this delete until the move below, no main config file exists. The lock keeps
            ' other callers of these methods from seeing that moment.
            File.Delete(percorsoConfig)

            File.Move(percorsoTemporaneo,
                      percorsoConfig)

            Exit Sub

        End If

        ' An invalid current file is archived instead of becoming the backup, so the existing
        ' backup is kept.
        ArchiviaFileConfigCorrotto(percorsoConfig,
                                   "File trovato non valido durante il salvataggio: " &
                                   motivoAttualeNonValido)

        File.Move(percorsoTemporaneo,
                  percorsoConfig)

        ' The backup is replaced only when it is missing or invalid. A valid older backup stays as
        ' it is.
        Dim motivoBackupNonValido As String = String.Empty

        If Not FileConfigXmlValido(percorsoBackup,
                                   motivoBackupNonValido) Then

            If File.Exists(percorsoBackup) Then
                ArchiviaFileConfigCorrotto(percorsoBackup,
                                           "Backup non valido durante il salvataggio: " &
                                           motivoBackupNonValido)
            End If

            File.Copy(percorsoConfig,
                      percorsoBackup,
                      True)

        End If

    End Sub

    ''' <summary>
    ''' Moves a bad file aside under a unique name, so repair can write a new file at the original
    ''' path while the bad one is kept. Does nothing when the file is already gone.
    ''' </summary>
    Private Sub ArchiviaFileConfigCorrotto(percorso As String,
                                           motivo As String)

        If Not File.Exists(percorso) Then Exit Sub

        Const PatternData As String = "yyyyMMdd_HHmmss_fff"

        ' The name is the original path plus ".corrotto_" and a timestamp in the
        ' yyyyMMdd_HHmmss_fff pattern, down to milliseconds.
        Dim percorsoArchivio As String =
            percorso & ".corrotto_" & DateTime.Now.ToString(PatternData)

        Dim incremento As Integer = 0

        ' When that name is taken, a counter suffix is added: _1, then _2 and so on. The timestamp
        ' is recomputed each time, until a free name is found.
        Do While File.Exists(percorsoArchivio)

            incremento += 1

            percorsoArchivio =
                percorso & ".corrotto_" & DateTime.Now.ToString(PatternData) &
                "_" & incremento.ToString()

        Loop

        ' A move, not a copy, so the original path is free afterwards for restore or regeneration.
        File.Move(percorso, percorsoArchivio)

        RegistraEventoConfig("Archiviato file non valido: " & percorsoArchivio &
                             " | Motivo: " & motivo)

    End Sub

    ''' <summary>
    ''' Appends a timestamped line to CartellaErrori\ConfigRecovery.log under the application
    ''' folder. Every failure is swallowed, so logging can never interrupt recovery or saving.
    ''' </summary>
    Private Sub RegistraEventoConfig(messaggio As String)

        Try

            Dim cartellaErrori As String =
                Path.Combine(My.Application.Info.DirectoryPath,
                              "CartellaErrori")

            If Not Directory.Exists(cartellaErrori) Then
                Directory.CreateDirectory(cartellaErrori)
            End If

            Dim percorsoLog As String =
                Path.Combine(cartellaErrori,
                             "ConfigRecovery.log")

            Dim rigaLog As String =
                DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") &
                " | " & messaggio & Environment.NewLine

            ' AppendAllText creates the log file on first use and adds to it afterwards.
            File.AppendAllText(percorsoLog,
                               rigaLog,
                               Encoding.UTF8)

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Returns True as soon as a direct child of node has exactly the given name. Returns False
    ''' when no child matches, and also when node has no children, because the function result then
    ''' keeps its default value. Only direct children are checked, not deeper descendants.
    ''' </summary>
    Public Function VerificaEsistenzaNodo(node As Xml.XmlNode, strNodoDaCercare As String) As Boolean
        For Each n In node.ChildNodes
            If n.Name <> strNodoDaCercare Then
                VerificaEsistenzaNodo = False
            Else
                VerificaEsistenzaNodo = True
                Exit Function
            End If
        Next
    End Function

    ''' <summary>
    ''' Writes a full default ConfigGenerale.xml: a Parametri root containing one ConfigLocale
    ''' element with every setting at its default value. The file path is built from the module's
    ''' strCartellaArchivio, not from the CartellaArchivio parameter.
    ''' </summary>
    Public Sub creaFileconfig(CartellaArchivio As String)
        ' This XmlTextWriter constructor creates the file, or truncates an existing one, so any
        ' previous content at this path is lost.
        Dim writer As New XmlTextWriter(My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & ConfigXmlFile, System.Text.Encoding.UTF8)
        ' True writes standalone="yes" into the XML declaration.
        writer.WriteStartDocument(True)
        ' Indented output is applied to all elements written after this point, including the whole
        ' ConfigLocale block.
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2

        writer.WriteStartElement("Parametri")

        Dim pathEcr As String = "C:\ProgramData\RTSWPOS1"
        ' Chr(34) is the double-quote character, so the stored unlock code includes the
        ' surrounding quotes.
        Dim strCodSbloccoEcr As String = Chr(34) & "DEMODEMO" & Chr(34)
        Dim strPortaCom As String = "1"
        Dim strPathPDF As String = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\" & "Backup_Documenti"
        Dim bitAvvisaScad As Boolean = False
        Dim intNumGGPreavvScad As Integer = 0
        Dim strModelloECR As String = ""
        Dim bitLeggiBarcodePersonalizzRep As Boolean = False
        Dim strIDCassa As String = "CASSA1"
        Dim bitLOginPredefinito As Boolean = False
        Dim intUtentePredef As Integer = 1
        Dim bitImpostaDataProdLotto As Boolean = False
        Dim strValore0 As String = ""
        Dim strValore1 As String = ""
        Dim strValore2 As String = ""
        Dim strValore3 As String = ""
        Dim strValore4 As String = ""
        Dim strPathArtdaOrdinare As String = ""
        Dim pathFileFattPA As String = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\" & "FatturePAFileXML"
        Dim bitMovRapidoArtSerialeDaBarcode As Boolean = False
        Dim StrBackColorPulsante As String = "-133658"
        Dim StrForeColorPulsante As String = "-16777077"
        Dim strImmagineSfondoPulsante As String = "Nessuna"
        Dim intFontPulsante As Integer = 9
        Dim strNomeFontPulsante As String = "Microsoft Sans Serif"
        Dim bitAutoSizeRows As Boolean = True
        Dim tipologiaPathLogo As String = "NoCopia"
        Dim nomeFileLogo As String = ""
        Dim tipologiaPathArticoli As String = "NoCopia"
        Dim tipologiaPathDocumenti As String = "NoCopia"
        Dim pathAllegatiArticoli As String = ""
        Dim pathAllegatoDocumenti As String = ""
        Dim strTipoValuta As String = "€"
        Dim bitGestLottiSeriali As Boolean = True
        Dim bitMostraCodiceArtSostituito As Boolean = False
        Dim bitMostracategoria As Boolean = True
        Dim bitMostraPrezzoFornitore As Boolean = True
        Dim bitMostraScontoForn1 As Boolean = True
        Dim bitMostraScontoForn2 As Boolean = True
        Dim bitMostraScontoForn3 As Boolean = True
        Dim bitMostraPrzAcqScontato As Boolean = True
        Dim bitMostraCostoMedio As Boolean = True
        Dim bitMostraQtàDisponibile As Boolean = True
        Dim bitMostraQtàMinima As Boolean = True
        Dim bitMostraUltimoFornitore As Boolean = True
        Dim bitMostraBarcode As Boolean = True
        Dim bitInsRapidoBarcodeInDoc As Boolean = True
        Dim strColSfondoDGDettagliDoc As String = "-657931"
        Dim strColoreRigheDGDettagliDoc As String = "-460545"

        ' creaNodo opens ConfigLocale and leaves it open. The WriteEndElement below closes it, and
        ' WriteEndDocument then closes Parametri.
        creaNodo(pathEcr, strCodSbloccoEcr, strPortaCom, strPathPDF, bitAvvisaScad, intNumGGPreavvScad, strModelloECR, bitLeggiBarcodePersonalizzRep, strIDCassa, bitLOginPredefinito, intUtentePredef, bitImpostaDataProdLotto, strValore0, strValore1, strValore2, strValore3, strValore4, strPathArtdaOrdinare, pathFileFattPA, bitMovRapidoArtSerialeDaBarcode, StrBackColorPulsante, strImmagineSfondoPulsante, intFontPulsante, strNomeFontPulsante, StrForeColorPulsante, bitAutoSizeRows, tipologiaPathLogo, nomeFileLogo, tipologiaPathArticoli, tipologiaPathDocumenti, pathAllegatiArticoli, pathAllegatoDocumenti, strTipoValuta, bitGestLottiSeriali, bitMostraCodiceArtSostituito, bitMostracategoria, bitMostraPrezzoFornitore, bitMostraScontoForn1, bitMostraScontoForn2, bitMostraScontoForn3, bitMostraPrzAcqScontato, bitMostraCostoMedio, bitMostraQtàDisponibile, bitMostraQtàMinima, bitMostraUltimoFornitore, bitMostraBarcode, bitInsRapidoBarcodeInDoc, strColSfondoDGDettagliDoc, strColoreRigheDGDettagliDoc, writer)

        ' Closes ConfigLocale, the element creaNodo left open, not Parametri.
        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Close()

    End Sub
    ''' <summary>
    ''' Writes the ConfigLocale element and one child element per setting, in a fixed order. Boolean
    ''' and Integer parameters are passed to WriteString through implicit conversion, so they are
    ''' stored as text such as "True", "False" or "9", which CBool and CInt can read back.
    ''' </summary>
    Private Sub creaNodo(pathEcr As String,
                         strCodSbloccoEcr As String,
                         strPortaCom As String,
                         strPathPDF As String,
                         bitAvvisaScad As Boolean,
                         intNumGGPreavvScad As Integer,
                         strModelloECR As String,
                         bitLeggiBarcodePersonalizzRep As Boolean,
                         strIDCassa As String,
                         bitLOginPredefinito As Boolean,
                         intUtentePredef As Integer,
                         bitImpostaDataProdLotto As Boolean,
                         strValore0 As String,
                         strValore1 As String,
                         strValore2 As String,
                         strValore3 As String,
                         strValore4 As String,
                         strPathArtdaOrdinare As String,
                         pathFileFattPA As String,
                         bitMovRapidoArtSerialeDaBarcode As Boolean,
                         StrBackColorPulsante As String,
                         strImmagineSfondoPulsante As String,
                         intFontPulsante As Integer,
                         strNomeFontPulsante As String,
                         StrForeColorPulsante As String,
                         bitAutoSizeRows As Boolean,
                         tipologiaPathLogo As String,
                         nomeFileLogo As String,
                         tipologiaPathArticoli As String,
                         tipologiaPathDocumenti As String,
                         pathAllegatiArticoli As String,
                         pathAllegatoDocumenti As String,
                         strTipoValuta As String,
                         bitGestLottiSeriali As Boolean,
                         bitMostraCodiceArtSostituito As Boolean,
                         bitMostracategoria As Boolean,
                         bitMostraPrezzoFornitore As Boolean,
                         bitMostraScontoForn1 As Boolean,
                         bitMostraScontoForn2 As Boolean,
                         bitMostraScontoForn3 As Boolean,
                         bitMostraPrzAcqScontato As Boolean,
                         bitMostraCostoMedio As Boolean,
                         bitMostraQtàDisponibile As Boolean,
                         bitMostraQtàMinima As Boolean,
                         bitMostraUltimoFornitore As Boolean,
                         bitMostraBarcode As Boolean,
                         bitInsRapidoBarcodeInDoc As Boolean,
                         strColSfondoDGDettagliDoc As String,
                         strColoreRigheDGDettagliDoc As String,
                         writer As XmlTextWriter)

        ' Opened here and closed by the caller's WriteEndElement, so every child below ends up
        ' inside ConfigLocale.
        writer.WriteStartElement("ConfigLocale")


        writer.WriteStartElement("PercorsoFileECR")
        writer.WriteString(pathEcr)
        writer.WriteEndElement()

        writer.WriteStartElement("CodiceSbloccoECR")
        writer.WriteString(strCodSbloccoEcr)
        writer.WriteEndElement()

        writer.WriteStartElement("PortaCOM")
        writer.WriteString(strPortaCom)
        writer.WriteEndElement()

        writer.WriteStartElement("ModelloECR")
        writer.WriteString(strModelloECR)
        writer.WriteEndElement()

        writer.WriteStartElement("PercorsoFilePDF")
        writer.WriteString(strPathPDF)
        writer.WriteEndElement()

        writer.WriteStartElement("AvvisaScadenze")
        ' Implicit Boolean-to-String conversion writes "False", the form _InsRapidoBarcodeInDoc
        ' later reads with CBool.
        writer.WriteString(bitAvvisaScad)
        writer.WriteEndElement()

        writer.WriteStartElement("NumGGPreavvisoScad")
        writer.WriteString(intNumGGPreavvScad)
        writer.WriteEndElement()

        writer.WriteStartElement("LeggiBarcodePersReparto")
        writer.WriteString(bitLeggiBarcodePersonalizzRep)
        writer.WriteEndElement()

        writer.WriteStartElement("IDCassaVBanca")
        writer.WriteString(strIDCassa)
        writer.WriteEndElement()

        writer.WriteStartElement("LoginPredefinito")
        writer.WriteString(bitLOginPredefinito)
        writer.WriteEndElement()

        writer.WriteStartElement("IDUtentePredefinito")
        writer.WriteString(intUtentePredef)
        writer.WriteEndElement()

        writer.WriteStartElement("DataProdLottoUgualeADataDoc")
        writer.WriteString(bitImpostaDataProdLotto)
        writer.WriteEndElement()

        writer.WriteStartElement("Associa_ArtConMagazzino")
        writer.WriteString(strValore0)
        writer.WriteEndElement()

        writer.WriteStartElement("Associa_ArtAssemblato")
        writer.WriteString(strValore1)
        writer.WriteEndElement()

        writer.WriteStartElement("Associa_ArtLottiEScadenza")
        writer.WriteString(strValore2)
        writer.WriteEndElement()

        writer.WriteStartElement("Associa_ArtConSeriale")
        writer.WriteString(strValore3)
        writer.WriteEndElement()

        writer.WriteStartElement("Associa_ArtTaglieEColori")
        writer.WriteString(strValore4)
        writer.WriteEndElement()

        writer.WriteStartElement("PathFileNotaArticoli")
        writer.WriteString(strPathArtdaOrdinare)
        writer.WriteEndElement()

        writer.WriteStartElement("PathFileFattPA")
        writer.WriteString(pathFileFattPA)
        writer.WriteEndElement()

        writer.WriteStartElement("MovRapidoArtSerialeDaBarcode")
        writer.WriteString(bitMovRapidoArtSerialeDaBarcode)
        writer.WriteEndElement()

        writer.WriteStartElement("BackColorPulsantePannello")
        writer.WriteString(StrBackColorPulsante)
        writer.WriteEndElement()

        writer.WriteStartElement("ForeColorPulsantePannello")
        writer.WriteString(StrForeColorPulsante)
        writer.WriteEndElement()

        writer.WriteStartElement("DimFontPulsantePannello")
        writer.WriteString(intFontPulsante)
        writer.WriteEndElement()

        writer.WriteStartElement("NomeFontPulsantePannello")
        writer.WriteString(strNomeFontPulsante)
        writer.WriteEndElement()

        writer.WriteStartElement("SfondoPulsantePannello")
        writer.WriteString(strImmagineSfondoPulsante)
        writer.WriteEndElement()

        writer.WriteStartElement("AutoSizeRows")
        writer.WriteString(bitAutoSizeRows)
        writer.WriteEndElement()

        writer.WriteStartElement("tipologiaPathLogo")
        writer.WriteString(tipologiaPathLogo)
        writer.WriteEndElement()

        writer.WriteStartElement("nomeFileLogo")
        writer.WriteString(nomeFileLogo)
        writer.WriteEndElement()

        writer.WriteStartElement("tipologiaPathArticoli")
        writer.WriteString(tipologiaPathArticoli)
        writer.WriteEndElement()

        writer.WriteStartElement("tipologiaPathDocumenti")
        writer.WriteString(tipologiaPathDocumenti)
        writer.WriteEndElement()

        writer.WriteStartElement("pathAllegatiArticoli")
        writer.WriteString(pathAllegatiArticoli)
        writer.WriteEndElement()

        writer.WriteStartElement("pathAllegatoDocumenti")
        writer.WriteString(pathAllegatoDocumenti)
        writer.WriteEndElement()

        writer.WriteStartElement("TipoValuta")
        writer.WriteString(strTipoValuta)
        writer.WriteEndElement()

        writer.WriteStartElement("AbilitaGestLottiSeriali")
        writer.WriteString(bitGestLottiSeriali)
        writer.WriteEndElement()
        writer.WriteStartElement("CodiceArtSostituito")
        writer.WriteString(bitMostraCodiceArtSostituito)
        writer.WriteEndElement()
        writer.WriteStartElement("categoria")
        writer.WriteString(bitMostracategoria)
        writer.WriteEndElement()
        writer.WriteStartElement("PrezzoFornitore")
        writer.WriteString(bitMostraPrezzoFornitore)
        writer.WriteEndElement()
        writer.WriteStartElement("ScontoForn1")
        writer.WriteString(bitMostraScontoForn1)
        writer.WriteEndElement()
        writer.WriteStartElement("ScontoForn2")
        writer.WriteString(bitMostraScontoForn2)
        writer.WriteEndElement()
        writer.WriteStartElement("ScontoForn3")
        writer.WriteString(bitMostraScontoForn3)
        writer.WriteEndElement()
        writer.WriteStartElement("PrzAcqScontato")
        writer.WriteString(bitMostraPrzAcqScontato)
        writer.WriteEndElement()
        writer.WriteStartElement("CostoMedio")
        writer.WriteString(bitMostraCostoMedio)
        writer.WriteEndElement()
        writer.WriteStartElement("QtàDisponibile")
        writer.WriteString(bitMostraQtàDisponibile)
        writer.WriteEndElement()
        writer.WriteStartElement("QtàMinima")
        writer.WriteString(bitMostraQtàMinima)
        writer.WriteEndElement()
        writer.WriteStartElement("UltimoFornitore")
        writer.WriteString(bitMostraUltimoFornitore)
        writer.WriteEndElement()
        writer.WriteStartElement("Barcode")
        writer.WriteString(bitMostraBarcode)
        writer.WriteEndElement()
        writer.WriteStartElement("InsRapidoBarcodeInDoc")
        writer.WriteString(bitInsRapidoBarcodeInDoc)
        writer.WriteEndElement()
        writer.WriteStartElement("ColSfondoDGDettagli")
        writer.WriteString(strColSfondoDGDettagliDoc)
        writer.WriteEndElement()

        writer.WriteStartElement("ColRIgheDgDettagli")
        writer.WriteString(strColoreRigheDGDettagliDoc)
        writer.WriteEndElement()

    End Sub

    ''' <summary>
    ''' Returns the InsRapidoBarcodeInDoc setting. Any direct child of the root that lacks this
    ''' element gets it added with the value True, and the file is saved. Returns False when no such
    ''' element is found, because the function result keeps its default.
    ''' </summary>
    Public Function _InsRapidoBarcodeInDoc() As Boolean
        ' Makes sure the folder and a valid file exist before loading. Load and save below each
        ' take the lock separately, one after the other, never nested.
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        ' Iterates the root's children, normally just ConfigLocale, which the validation
        ' guarantees is present.
        Dim xNode As Xml.XmlNode = myXmlConfig.DocumentElement
        Dim xNodeFiglio As System.Xml.XmlNode

        With xNode
            For Each n As XmlNode In .ChildNodes
                xNode = n

                ' Checks only direct children of the current node, so an element of the same name
                ' nested deeper does not count.
                If Not VerificaEsistenzaNodo(xNode, "InsRapidoBarcodeInDoc") Then
                    Dim strPread As String
                    strPread = pathCartellaConfig() & ConfigXmlFile
                    Dim xNewNode As XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "InsRapidoBarcodeInDoc", "")
                    ' Implicit conversion stores "True", so a file created before this setting
                    ' existed starts with quick barcode entry enabled.
                    xNewNode.InnerText = True
                    xNode.AppendChild(xNewNode)
                    ' The save runs inside the loop but after loading has released its lock, so
                    ' the non-re-entrant lock is not taken twice.
                    SalvaConfigGeneraleSicuro(myXmlConfig, strPread)
                End If
                ' After a missing node was appended, this loop finds it and returns its new value
                ' in the same call.
                For Each nf As XmlNode In xNode.ChildNodes
                    xNodeFiglio = nf
                    If xNodeFiglio.Name = "InsRapidoBarcodeInDoc" Then
                        ' CBool accepts "True" and "False" in any letter case. Text it cannot
                        ' convert throws InvalidCastException.
                        _InsRapidoBarcodeInDoc = CBool(xNodeFiglio.InnerText)
                    End If
                Next
            Next

        End With

    End Function

    ''' <summary>
    ''' Sets the InsRapidoBarcodeInDoc value in every direct child of the root and saves. When the
    ''' element is missing nothing is added, but the file is still saved unchanged.
    ''' </summary>
    Public Sub _Agg_InsRapidoBarcodeInDoc(bitIMposta As Boolean)
        ' No separate folder check is needed: CaricaConfigGeneraleSicuro creates the folder and
        ' repairs the file before loading.
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim xNode As Xml.XmlNode = myXmlConfig.DocumentElement
        Dim xNodeFiglio As System.Xml.XmlNode

        With xNode
            For Each n As XmlNode In .ChildNodes
                xNode = n

                For Each nf As XmlNode In xNode.ChildNodes
                    xNodeFiglio = nf
                    If xNodeFiglio.Name = "InsRapidoBarcodeInDoc" Then
                        ' The Boolean becomes "True" or "False" through implicit conversion, the
                        ' same form _InsRapidoBarcodeInDoc reads back.
                        xNodeFiglio.InnerText = bitIMposta
                    End If
                Next
                ' Saves once per child of the root. With the usual single ConfigLocale child this
                ' is one save, and each save goes through the full temp, validate and promote
                ' sequence.
                SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
            Next

        End With

    End Sub

End Module
