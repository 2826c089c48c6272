' Builds a request to renew the support and updates service, sends it to the remote licence
' service and shows the outcome in a message box. The licence code read locally finds the customer
' on the remote service, and that customer ID is then needed to read the support expiry date, so
' the two remote queries must run in this order. The company name and e-mail come from the local
' database for the current company. The request travels as JSON, and any exception is logged and
' shown instead of being raised.
Imports Newtonsoft.Json

''' <summary>
''' Richiesta di rinnovo del servizio di assistenza e aggiornamenti, inviata al servizio licenze dal
''' pulsante che compare negli ultimi 15 giorni prima della scadenza.
''' </summary>
Module Mod_RichiestaRinnServizio

    ''' <summary>
    ''' Compone la richiesta (cliente e scadenza dal servizio licenze, dati e e-mail dell'azienda
    ''' corrente, codici, versione) e la invia con InviaRichiestaRinnovoServizi; l'esito viene
    ''' mostrato all'utente.
    ''' </summary>
    Public Sub _InvioRichiestaRinnServizio()
        Try
            Dim servizio As it.evralix.www.Service1 = Mod_ServizioWeb.GetServiceWeb()
            Dim codLicenza As String = Trim(_LeggiCodAttivazLicenza())
            ' Doubling single quotes lets the code sit inside the quoted SQL literal; for example,
            ' AB'C becomes AB''C.
            Dim codEscaped As String = Replace(codLicenza, "'", "''")

            Dim richiesta As New RichiesteRinnovoServizio
            richiesta.IDCliente = servizio.SqlScalar_int("SELECT IDCliente FROM TabLicenzeAttivate WHERE CodAttivazLicenza = '" & codEscaped & "'")
            richiesta.CodLicenza = codLicenza
            richiesta.CodAttivazione = Trim(_LeggiCodAttivazioneDemo())
            richiesta.Nominativo = Trim(cl.sqlScalar_str("SELECT Denominazione FROM AZIENDA WHERE IDAzienda = '" & intIDAziendaCorrente & "'"))
            richiesta.EmailCliente = Trim(cl.sqlScalar_str("SELECT Email FROM AZIENDA WHERE IDAzienda = '" & intIDAziendaCorrente & "'"))

            Dim dataScadenza As String = servizio.SqlScalar_str("SELECT DataScadenzaAssistenza FROM `TabClientiSoftware` WHERE IDCliente = '" & richiesta.IDCliente & "'")
            Dim scadenza As Date
            ' An expiry text that does not parse leaves DataScadenzaServizio unset, and the
            ' request is still sent.
            If Date.TryParse(dataScadenza, scadenza) Then richiesta.DataScadenzaServizio = scadenza

            richiesta.DataInvioRichiesta = DataNow()
            richiesta.Versione = Application.ProductVersion
            richiesta.TipoSoftware = My.Application.Info.AssemblyName
            richiesta.TipologiaMessaggio = "Richiesta rinnovo servizio assistenza e aggiornamenti"

            ' The Boolean reply only chooses the message. A rejection is shown as information, not
            ' as an error.
            If servizio.InviaRichiestaRinnovoServizi(JsonConvert.SerializeObject(richiesta)) Then
                MessageBox.Show("Richiesta inviata." & vbCrLf & "Riceverete le informazioni per il rinnovo all'indirizzo e-mail dell'azienda.",
                                My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("La richiesta non è stata accettata dal servizio." & vbCrLf & "Contattare il supporto tecnico: info@assistenza.example",
                                My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Catches failures from any step above, including the local and remote queries.
            LogErrore(ex)
            MessageBox.Show("Invio della richiesta non riuscito." & vbCrLf & ex.Message,
                            My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Module
