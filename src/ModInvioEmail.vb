''' <summary>
''' Messaggi del programma all'assistenza (richiesta di acquisto, avviso di download degli
''' aggiornamenti, segnalazione di un errore): partono con l'account di posta predefinito del
''' programma (clsSmtp, TabServerEmail) verso l'indirizzo dell'assistenza.
''' </summary>
Module ModInvioEmail

    ''' <summary>Indirizzo dell'assistenza, lo stesso che il programma indica per l'acquisto.</summary>
    Public Const EMAIL_ASSISTENZA As String = "info@gestionale.examplesito"

    ''' <summary>
    ''' Invia all'assistenza oggetto e testo, con l'allegato se il percorso indica un file esistente.
    ''' strTipoEmail ("Email_Segnalazioni" per le segnalazioni di errore) va tra parentesi quadre
    ''' nell'oggetto. Senza un account di posta, o se il server rifiuta, l'eccezione arriva al chiamante.
    ''' </summary>
    Public Sub _InviaEmailAsync(ByVal strOggetto As String, ByVal strTesto As String, ByVal strPercorsoAllegato As String, ByVal strTipoEmail As String)
        Dim account As clsSmtp = clsSmtp.Account(0)
        If account Is Nothing Then Throw New InvalidOperationException("Nessun account di posta configurato: impostarlo in Impostazioni, account e-mail.")
        Dim strOgg As String = SafeText(strOggetto)
        If Len2(strTipoEmail) <> 0 Then strOgg &= " [" & Trim(strTipoEmail) & "]"
        Dim allegati As New List(Of String)
        If Len2(strPercorsoAllegato) <> 0 AndAlso IO.File.Exists(strPercorsoAllegato) Then allegati.Add(strPercorsoAllegato)
        account.Invia(EMAIL_ASSISTENZA, "", "", strOgg, strTesto, allegati)
    End Sub

End Module
