Imports System.IO
Imports Newtonsoft.Json

Module SettingsManager
    ''' <summary>
    ''' Computed once when the module is first used, from the application folder and
    ''' strCartellaArchivio. A later change to strCartellaArchivio does not move the file.
    ''' </summary>
    Private backupPath As String = Path.Combine(My.Application.Info.DirectoryPath, strCartellaArchivio, "settings.json")

    ''' <summary>
    ''' Writes twelve settings to JSON, each keyed by its setting name. ImportaSettings reads the
    ''' same keys, so any setting added here must be added there too.
    ''' </summary>
    Public Sub EsportaSettings()
        Try
            Dim settingsDict As New Dictionary(Of String, Object) From {
                {"UpgradeRequired", My.Settings.UpgradeRequired},
                {"timeoutHttp", My.Settings.timeoutHttp},
                {"paginazioneArchivioDoc", My.Settings.paginazioneArchivioDoc},
                {"panSchedaIntervento", My.Settings.panSchedaIntervento},
                {"panDatiVeicolo", My.Settings.panDatiVeicolo},
                {"panVociLibere", My.Settings.panVociLibere},
                {"panCausaleTrasporto", My.Settings.panCausaleTrasporto},
                {"PanCentroDiCosto", My.Settings.PanCentroDiCosto},
                {"panStatoPagamento", My.Settings.panStatoPagamento},
                {"panUtentePostazione", My.Settings.panUtentePostazione},
                {"panStatoFileXML", My.Settings.panStatoFileXML},
                {"panDataProduzLotto", My.Settings.panDataProduzLotto}
            }

            Dim json As String = JsonConvert.SerializeObject(settingsDict, Formatting.Indented)
            ' CreateDirectory builds any missing folders and does nothing if they already exist.
            ' WriteAllText replaces the previous backup.
            Directory.CreateDirectory(Path.GetDirectoryName(backupPath))
            File.WriteAllText(backupPath, json)
        Catch ex As Exception
            ' Failures are reported to the user and not rethrown.
            MsgBox("Errore durante l'esportazione dei settings: " & ex.Message)
        End Try
    End Sub

    Public Sub ImportaSettings()
        Try
            If File.Exists(backupPath) Then
                Dim json As String = File.ReadAllText(backupPath)
                ' Json.NET yields plain objects: Boolean for true/false, Int64 for numbers and
                ' String for text, hence the Convert calls. A timeout beyond Int32 range makes
                ' ToInt32 throw. Settings assigned before that point stay in memory but are not
                ' saved.
                Dim settingsDict As Dictionary(Of String, Object) = JsonConvert.DeserializeObject(Of Dictionary(Of String, Object))(json)

                ' A missing key leaves that setting at its current value, so a partial file gives
                ' a partial import.
                If settingsDict.ContainsKey("UpgradeRequired") Then My.Settings.UpgradeRequired = Convert.ToBoolean(settingsDict("UpgradeRequired"))
                If settingsDict.ContainsKey("timeoutHttp") Then My.Settings.timeoutHttp = Convert.ToInt32(settingsDict("timeoutHttp"))
                If settingsDict.ContainsKey("paginazioneArchivioDoc") Then My.Settings.paginazioneArchivioDoc = Convert.ToBoolean(settingsDict("paginazioneArchivioDoc"))
                If settingsDict.ContainsKey("panSchedaIntervento") Then My.Settings.panSchedaIntervento = Convert.ToString(settingsDict("panSchedaIntervento"))
                If settingsDict.ContainsKey("panDatiVeicolo") Then My.Settings.panDatiVeicolo = Convert.ToString(settingsDict("panDatiVeicolo"))
                If settingsDict.ContainsKey("panVociLibere") Then My.Settings.panVociLibere = Convert.ToString(settingsDict("panVociLibere"))
                If settingsDict.ContainsKey("panCausaleTrasporto") Then My.Settings.panCausaleTrasporto = Convert.ToString(settingsDict("panCausaleTrasporto"))
                If settingsDict.ContainsKey("PanCentroDiCosto") Then My.Settings.PanCentroDiCosto = Convert.ToString(settingsDict("PanCentroDiCosto"))
                If settingsDict.ContainsKey("panStatoPagamento") Then My.Settings.panStatoPagamento = Convert.ToString(settingsDict("panStatoPagamento"))
                If settingsDict.ContainsKey("panUtentePostazione") Then My.Settings.panUtentePostazione = Convert.ToString(settingsDict("panUtentePostazione"))
                If settingsDict.ContainsKey("panStatoFileXML") Then My.Settings.panStatoFileXML = Convert.ToString(settingsDict("panStatoFileXML"))
                If settingsDict.ContainsKey("panDataProduzLotto") Then My.Settings.panDataProduzLotto = Convert.ToString(settingsDict("panDataProduzLotto"))

                ' Persists only after every present key has been applied.
                My.Settings.Save()
            Else
                ' With no backup file, the defaults are applied instead. SincronizzaSettings
                ' imports only when the file exists, so this branch is reached only by calling
                ' ImportaSettings directly.
                InizializzaSettings()
            End If
        Catch ex As Exception
            MsgBox("Errore durante l'importazione dei settings: " & ex.Message)
        End Try
    End Sub

    Public Sub InizializzaSettings()
        My.Settings.UpgradeRequired = True
        ' 3000 ms matches the fallback in _timeHttpValue.
        My.Settings.timeoutHttp = 3000
        My.Settings.paginazioneArchivioDoc = False
        My.Settings.panSchedaIntervento = "20"
        My.Settings.panDatiVeicolo = "20"
        My.Settings.panVociLibere = "20"
        My.Settings.panCausaleTrasporto = "20"
        My.Settings.PanCentroDiCosto = "20"
        My.Settings.panStatoPagamento = "20"
        My.Settings.panUtentePostazione = "20"
        My.Settings.panStatoFileXML = "20"
        My.Settings.panDataProduzLotto = "20"
        My.Settings.Save()
    End Sub
    ' Sub automatica per la sincronizzazione
    Public Sub SincronizzaSettings()
        ' An existing backup takes precedence over the current settings. Without one, the current
        ' settings are exported, creating the file for later runs.
        If File.Exists(backupPath) Then
            ImportaSettings()
        Else
            EsportaSettings()
        End If
    End Sub


End Module
