Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Periodo di prova della versione demo, nel file demo.lic accanto al programma
''' (ModuloAttivaLicenza.LicenzaDemoFile). Il file contiene i dati di DemoLicenseInfo (codice della
''' macchina, data di attivazione, scadenza, ultimo avvio, giorni di prova) come payload JSON e la
''' sua firma HMAC-SHA256, legata al codice della macchina. Al primo avvio senza file il periodo di
''' prova comincia e il file viene creato; a ogni avvio valido l'ultimo avvio viene aggiornato e il
''' file firmato di nuovo.
''' Non valido: file vuoto, firma errata, file di un'altra macchina, data di sistema riportata
''' indietro rispetto all'ultimo avvio, periodo scaduto.
''' </summary>
Public Class DemoLicenseManager

    ''' <summary>Durata del periodo di prova, in giorni.</summary>
    Public Const GiorniProva As Integer = 30

    ''' <summary>Tolleranza sull'orologio rispetto all'ultimo avvio registrato (cambio ora legale, ecc.).</summary>
    Private Shared ReadOnly TolleranzaOrologio As TimeSpan = TimeSpan.FromHours(2)

    Private ReadOnly percorsoFile As String

    Public Sub New()
        Me.New(LicenzaDemoFile)
    End Sub

    Public Sub New(ByVal percorso As String)
        percorsoFile = percorso
    End Sub

    ''' <summary>
    ''' True se il periodo di prova è valido su questa macchina; daysLeft riceve i giorni residui
    ''' (0 se non valido) ed errorMessage il motivo quando non è valido.
    ''' </summary>
    Public Function IsDemoValid(ByRef daysLeft As Integer, ByRef errorMessage As String) As Boolean
        daysLeft = 0
        errorMessage = ""
        Try
            Dim idMacchina As String = CodiceIdentificativoMacchina()
            If String.IsNullOrEmpty(idMacchina) Then
                errorMessage = "Impossibile leggere il codice identificativo della macchina."
                Return False
            End If

            Dim adesso As DateTime = DateTime.Now
            Dim info As DemoLicenseInfo

            If Not File.Exists(percorsoFile) Then
                ' Primo avvio: comincia il periodo di prova.
                info = New DemoLicenseInfo With {
                    .MachineId = idMacchina,
                    .ActivationDate = adesso,
                    .TrialDays = GiorniProva,
                    .ExpireDate = adesso.AddDays(GiorniProva),
                    .LastRunDate = adesso}
                Scrivi(info)
            Else
                info = Leggi(idMacchina, errorMessage)
                If info Is Nothing Then Return False

                If Not String.Equals(info.MachineId, idMacchina, StringComparison.Ordinal) Then
                    errorMessage = "Il file della versione demo appartiene a un altro computer."
                    Return False
                End If
                If adesso + TolleranzaOrologio < info.LastRunDate OrElse adesso < info.ActivationDate Then
                    errorMessage = "La data di sistema è precedente all'ultimo utilizzo del programma."
                    Return False
                End If
                If adesso >= info.ExpireDate Then
                    errorMessage = "Il periodo di prova di " & info.TrialDays & " giorni è terminato il " & info.ExpireDate.ToShortDateString() & "."
                    Return False
                End If

                If adesso > info.LastRunDate Then info.LastRunDate = adesso
                Scrivi(info)
            End If

            daysLeft = CInt(Math.Ceiling((info.ExpireDate - adesso).TotalDays))
            Return True

        Catch ex As Exception
            daysLeft = 0
            errorMessage = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Legge e verifica il file: Nothing (con il motivo in errore) se è vuoto, illeggibile o la
    ''' firma non corrisponde al payload.
    ''' </summary>
    Private Function Leggi(ByVal idMacchina As String, ByRef errore As String) As DemoLicenseInfo
        Dim testo As String = File.ReadAllText(percorsoFile, Encoding.UTF8)
        If testo.Trim().Length = 0 Then
            errore = "Il file della versione demo è vuoto."
            Return Nothing
        End If

        Dim payload As String
        Dim firma As String
        Try
            Dim contenitore As JObject = JObject.Parse(testo)
            payload = CStr(contenitore("Payload"))
            firma = CStr(contenitore("Signature"))
        Catch ex As JsonException
            errore = "Il file della versione demo è danneggiato."
            Return Nothing
        End Try

        If payload Is Nothing OrElse firma Is Nothing OrElse Not FirmaValida(payload, firma, idMacchina) Then
            errore = "Il file della versione demo è stato modificato o appartiene a un altro computer."
            Return Nothing
        End If

        ' Le date restano testo (formato "o") e vengono lette con il loro fuso, senza arrotondamenti.
        Dim dati As JObject
        Using lettore As New JsonTextReader(New StringReader(Encoding.UTF8.GetString(Convert.FromBase64String(payload))))
            lettore.DateParseHandling = DateParseHandling.None
            dati = JObject.Load(lettore)
        End Using
        Return New DemoLicenseInfo With {
            .MachineId = CStr(dati("MachineId")),
            .ActivationDate = DateTime.Parse(CStr(dati("ActivationDate")), Nothing, Globalization.DateTimeStyles.RoundtripKind),
            .ExpireDate = DateTime.Parse(CStr(dati("ExpireDate")), Nothing, Globalization.DateTimeStyles.RoundtripKind),
            .LastRunDate = DateTime.Parse(CStr(dati("LastRunDate")), Nothing, Globalization.DateTimeStyles.RoundtripKind),
            .TrialDays = CInt(dati("TrialDays")),
            .OriginalPayload = payload,
            .Signature = firma}
    End Function

    ''' <summary>Serializza i dati nel payload, lo firma e scrive il file.</summary>
    Private Sub Scrivi(ByVal info As DemoLicenseInfo)
        Dim dati As New JObject From {
            {"MachineId", info.MachineId},
            {"ActivationDate", info.ActivationDate.ToString("o")},
            {"ExpireDate", info.ExpireDate.ToString("o")},
            {"LastRunDate", info.LastRunDate.ToString("o")},
            {"TrialDays", info.TrialDays}}
        info.OriginalPayload = Convert.ToBase64String(Encoding.UTF8.GetBytes(dati.ToString(Formatting.None)))
        info.Signature = Firma(info.OriginalPayload, info.MachineId)

        Dim contenitore As New JObject From {
            {"Payload", info.OriginalPayload},
            {"Signature", info.Signature}}
        File.WriteAllText(percorsoFile, contenitore.ToString(Formatting.Indented), Encoding.UTF8)
    End Sub

    ''' <summary>HMAC-SHA256 del payload con una chiave derivata dal codice della macchina.</summary>
    Private Shared Function Firma(ByVal payload As String, ByVal idMacchina As String) As String
        Using sha As SHA256 = SHA256.Create()
            Dim chiave() As Byte = sha.ComputeHash(Encoding.UTF8.GetBytes("ObveVik|demo.lic|" & idMacchina))
            Using hmac As New HMACSHA256(chiave)
                Return Convert.ToBase64String(hmac.ComputeHash(Encoding.UTF8.GetBytes(payload)))
            End Using
        End Using
    End Function

    Private Shared Function FirmaValida(ByVal payload As String, ByVal firmaFile As String, ByVal idMacchina As String) As Boolean
        Return String.Equals(Firma(payload, idMacchina), firmaFile, StringComparison.Ordinal)
    End Function

End Class
