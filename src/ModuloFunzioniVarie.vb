Imports System.Configuration
Imports System.Xml

''' <summary>
''' Funzioni varie del programma.
''' </summary>
Module ModuloFunzioniVarie

    ''' <summary>
    ''' Descrizione dell'articolo con gli spazi normalizzati (NormalizeString): spazi, tabulazioni e
    ''' a capo ripetuti diventano uno spazio e il testo è rifilato, es. "  Vite \t M6 " dà
    ''' "Vite M6".
    ''' </summary>
    Public Function NormalizzaDescrizioneArticolo(ByVal strDescrizione As String) As String
        Return NormalizeString(strDescrizione)
    End Function

    Private Const SezioneImpostazioniApplicazione As String = "applicationSettings/ObveVik.My.MySettings"

    ''' <summary>
    ''' Scrive il valore di un'impostazione di applicazione di My.Settings (es. l'indirizzo del
    ''' servizio ordini web "EvraLix_cloud_teldadex_www_Service1") nel file di configurazione del
    ''' programma, creando la sezione applicationSettings quando manca. Con bitSoloUrlValido un
    ''' valore che non è un indirizzo http/https assoluto viene rifiutato. Restituisce True solo
    ''' quando il file è stato modificato; il chiamante rilegge poi My.Settings (Reload).
    ''' </summary>
    Public Function AggiornaImpostazioneApplicazioneSicura(ByVal strNomeImpostazione As String, ByVal strValore As String, ByVal bitSoloUrlValido As Boolean) As Boolean
        If String.IsNullOrWhiteSpace(strNomeImpostazione) Then Return False
        strValore = If(strValore, "").Trim()

        If bitSoloUrlValido Then
            Dim indirizzo As Uri = Nothing
            If Not Uri.TryCreate(strValore, UriKind.Absolute, indirizzo) Then Return False
            If indirizzo.Scheme <> Uri.UriSchemeHttp AndAlso indirizzo.Scheme <> Uri.UriSchemeHttps Then Return False
        End If

        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)

        Dim gruppo As ConfigurationSectionGroup = config.SectionGroups("applicationSettings")
        If gruppo Is Nothing Then
            gruppo = New ApplicationSettingsGroup()
            config.SectionGroups.Add("applicationSettings", gruppo)
        End If

        Dim sezione As ClientSettingsSection = TryCast(gruppo.Sections("ObveVik.My.MySettings"), ClientSettingsSection)
        If sezione Is Nothing Then
            sezione = New ClientSettingsSection()
            sezione.SectionInformation.RequirePermission = False
            gruppo.Sections.Add("ObveVik.My.MySettings", sezione)
        End If

        Dim impostazione As SettingElement = sezione.Settings.Get(strNomeImpostazione)
        If impostazione Is Nothing Then
            impostazione = New SettingElement(strNomeImpostazione, SettingsSerializeAs.String)
            sezione.Settings.Add(impostazione)
        ElseIf impostazione.Value.ValueXml IsNot Nothing AndAlso impostazione.Value.ValueXml.InnerText = strValore Then
            ' Valore già presente: il file non cambia.
            Return False
        End If

        Dim docValore As New XmlDocument()
        Dim nodoValore As XmlElement = docValore.CreateElement("value")
        nodoValore.InnerText = strValore
        impostazione.Value.ValueXml = nodoValore

        ' Il SettingElement modificato va rimesso nella collezione perché la sezione risulti cambiata.
        sezione.Settings.Remove(impostazione)
        sezione.Settings.Add(impostazione)

        config.Save(ConfigurationSaveMode.Modified)
        ConfigurationManager.RefreshSection(SezioneImpostazioniApplicazione)
        Return True
    End Function

End Module
