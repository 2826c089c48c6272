' Talks to a remote invoicing API by HTTP POST with form-encoded bodies and reads values out of
' its XML replies. `_ApiKeyFattPro` gathers three inputs: the partner key from the web service's
' `TabParametri`, the company VAT number from the local `AZIENDA` table, and the stored key in
' `TAB_PARAMETRI`. If no key is stored, it asks `GeneraApiKeyFattPro` for one and saves it
' encrypted. `_postXMLFattPro` and `ApriPaginaServizioFatturaPro` send to the shared
' `_URL_FATTPRO`, which `_ApiKeyFattPro_old` can reassign. `ApriPaginaServizioFatturaPro` chains
' five checks before it requests a login URL and opens it: licence, connectivity, credentials,
' update entitlement and key.
Imports System.Net
Imports System.IO
Imports System.Xml
Imports Newtonsoft.Json
Imports System
Imports System.Windows.Forms
Imports SharedMethods

Module ModFatturaPro

    ''' <summary>
    ''' Module-wide web service proxy that runs scalar SQL against the remote tables.
    ''' `ApriPaginaServizioFatturaPro` declares its own local instance with the same name.
    ''' </summary>
    Dim myServiceWeb As New it.evralix.www.Service1
    ''' <summary>
    ''' Endpoint used by `_postXMLFattPro` and `ApriPaginaServizioFatturaPro`. Only
    ''' `_ApiKeyFattPro_old` changes it, so whatever that function last set stays in effect for
    ''' later posts.
    ''' </summary>
    Public _URL_FATTPRO As String = "https://cloud.fatturapro.click/api/api.php"
    ''' <summary>
    ''' Filled as a side effect of `_ApiKeyFattPro`, and stays Nothing until that function has run
    ''' once.
    ''' </summary>
    Public _KeyPartnerfattPro As String

    ''' <summary>
    ''' Looks up the current company's VAT number in the local database, with the company id quoted
    ''' as text in the WHERE clause.
    ''' </summary>
    Function _strPIVA_UTENTE() As String
        Dim sqlSTR As String
        Dim codAzienda As String = VariabiliGlobali.intIDAziendaCorrente
        sqlSTR = "SELECT PartitaIVA FROM AZIENDA WHERE IDAzienda = '" & codAzienda & "'"
        Return VariabiliGlobali.cl.sqlScalar_str(sqlSTR)
    End Function

    Function _intIDClienteWS() As Integer

        Dim _COD_ATTIV_Client As String
        Dim idCliente As Integer = 0

        ' When the connectivity check option is on and there is no connection, 0 is returned
        ' without asking the web service. Callers then query with client id 0.
        If Mod_CreaFileConfig._VisStatoCheckBox("chkCheckConnessione", "") Then
            If StatoConnessione.ConnessioneInternet() = False Then
                Return idCliente
            End If
        End If

        ' The activation code read from the local licence becomes the key for the remote lookup of
        ' the client id.
        _COD_ATTIV_Client = ModuloAttivaLicenza._LeggiCodAttivazLicenza()

        'verifico il codice licenza
        idCliente = myServiceWeb.SqlScalar_int("SELECT IDCliente FROM TabLicenzeAttivate WHERE `CodAttivazLicenza` = '" + _COD_ATTIV_Client + "'")

        Return idCliente
    End Function

    ''' <summary>
    ''' Requests a new API key for one VAT number. The partner key is sent both as the `apiKey` form
    ''' field and as the `Authorization` header. The reply is read as XML, and the text of its `key`
    ''' element is returned. Returns "" when offline. Any exception shows a message followed by the
    ''' raw reply, which is still empty if the failure came before the reply was read, and then ""
    ''' is returned.
    ''' </summary>
    Friend Function GeneraApiKeyFattPro(strPIVA_UTENTE As String, keyPartnerfattPro As String) As String

        Dim apiKey As String = ""
        Dim stringaJSON_out As String = ""

        Try
            ' verifico la presenza della connessione a Internet
            If StatoConnessione.ConnessioneInternet() = False Then
                Return apiKey
            End If

            Dim richiesta As HttpWebRequest
            Dim URL_FATTPRO As String = "https://cloud.fatturapro.click/api/api.php"
            Dim postData As String = ""
            Dim APIKEY_PARTNER As String = Trim(keyPartnerfattPro)
            Dim PIVA_UTENTE As String = Trim(strPIVA_UTENTE)

            ' Preparo la risorsa online "Risputa"
            richiesta = WebRequest.Create(URL_FATTPRO)

            Dim responseData As String
            'Preparo il messaggio di saluto
            postData = "apiKey=" & APIKEY_PARTNER & "&action=getKey&partita_iva=" & PIVA_UTENTE

            'Invio tramite HTTP POST il messaggio
            richiesta.Headers.Add("Authorization: " + APIKEY_PARTNER)
            richiesta.Method = "POST"
            richiesta.ContentType = "application/x-www-form-urlencoded"
            richiesta.ContentLength = postData.Length

            Dim streamOutput As New StreamWriter(richiesta.GetRequestStream())
            streamOutput.Write(postData)
            ' The body must be fully written and the stream closed before `GetResponse` sends the
            ' request.
            streamOutput.Close()

            'Prendo la risposta
            Dim postreqreader As StreamReader
            Using risposta As WebResponse = richiesta.GetResponse()
                postreqreader = New StreamReader(risposta.GetResponseStream())
                responseData = postreqreader.ReadToEnd()
            End Using

            'CONVERTO IN UN OGGETTO DI TIPO RESPONSE (codice  operazione e messaggio della transazionE)
            stringaJSON_out = responseData

            ' `_ricavaTag` throws on a reply that is not XML. The `Catch` below handles it, so the
            ' caller gets "".
            apiKey = _ricavaTag(stringaJSON_out, "key")

            Return apiKey

        Catch ex As Exception
            MessageBox.Show("Errore in GeneraApiKeyFattPro: " & vbCrLf & ex.Message & vbCrLf & stringaJSON_out)
        End Try

        Return apiKey

    End Function

    'Verifica se è presente la chiave APIKEY per il servizio d'invio delle fatture su FatturaPro 
    'nel caso sia presente la ricava e recupera l'ultimo valore inserito
    Function _ApiKeyFattPro() As String

        ' Outcomes: an empty VAT number or partner key gives "". A stored value is decrypted and
        ' returned. Otherwise a new key is generated, stored encrypted and returned in plain form.
        ' Any exception, including a failed decrypt, also gives "".
        Dim apikeySTR As String = String.Empty

        Try
            ' Partner Key Fatt PRO
            'Lettura  della api KeyPartnerfattPro nella tabella TabParametri
            Dim sqlScript As String = "SELECT Valore " _
                         & " FROM TabParametri " _
                         & " WHERE `Tipo` = 'KeyPartnerFattPro'"
            ' Stored in the module field so other code can use the partner key after this call.
            _KeyPartnerfattPro = Trim(myServiceWeb.SqlScalar_str(sqlScript))
            Dim _idCliente As Integer = _intIDClienteWS()
            Dim PartitaIvaUtente As String = _strPIVA_UTENTE()
            Dim apikeycifrata As String = String.Empty

            ' Verifica  se è presente la cella campo_API_KEY_FATTPRO dell tabella TAB_PARAMETRI
            If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TAB_PARAMETRI", "API_KEY_FATTPRO") = 0 Then
                'CREA COLONNA 
                Mod_AggiornamentiTabella.CreaColonnaInDB("TAB_PARAMETRI", "API_KEY_FATTPRO", "nvarchar (200)")
                VariabiliGlobali.cl._sql_comando("UPDATE TAB_PARAMETRI SET [API_KEY_FATTPRO] = ''")

            End If

            ' Nothing is requested or stored without a VAT number and a partner key.
            If String.IsNullOrWhiteSpace(PartitaIvaUtente) Then
                apikeySTR = String.Empty
                Return apikeySTR
            End If
            If String.IsNullOrWhiteSpace(_KeyPartnerfattPro) Then
                apikeySTR = String.Empty
                Return apikeySTR
            End If

            ' No condition is passed, so the value comes from whichever row `TOP 1` returns.
            apikeySTR = leggiValoreCampoDB("TAB_PARAMETRI", "API_KEY_FATTPRO", "")
            If String.IsNullOrWhiteSpace(apikeySTR) Then
                apikeySTR = GeneraApiKeyFattPro(PartitaIvaUtente, _KeyPartnerfattPro)
                If Not String.IsNullOrWhiteSpace(apikeySTR) Then
                    apikeycifrata = CryptoManager.Encrypt(apikeySTR)
                    ' Only the encrypted form is written to the table. The value returned below is
                    ' that ciphertext decrypted again, not the raw reply.
                    VariabiliGlobali.cl._sql_comando($"UPDATE TAB_PARAMETRI SET [API_KEY_FATTPRO] = '{apikeycifrata}'")
                    Return CryptoManager.Decrypt(apikeycifrata)
                Else
                    apikeySTR = String.Empty
                    Return apikeySTR
                End If
            Else

                ' A non-empty stored value is treated as ciphertext, so a value that was saved
                ' unencrypted fails here and ends in the `Catch`.
                apikeySTR = CryptoManager.Decrypt(apikeySTR)
            End If


        Catch ex As Exception
            'gestione dell'errore
            apikeySTR = String.Empty
            Return apikeySTR
        End Try

        Return apikeySTR


    End Function
    ''' <summary>
    ''' Builds `SELECT TOP 1 [field] FROM [table]`, adding `WHERE` plus the condition only when the
    ''' condition is not blank. For example, ("TAB_PARAMETRI", "API_KEY_FATTPRO", "") gives "SELECT
    ''' TOP 1 [API_KEY_FATTPRO] FROM [TAB_PARAMETRI]". A Nothing result becomes "", and an error
    ''' shows a message and also returns "".
    ''' </summary>
    Private Function leggiValoreCampoDB(nomeTabella As String, nomeCampo As String, condizione As String) As String
        Dim valoreCampo As String = ""
        Dim sqlSTR As String = $"SELECT TOP 1 [{nomeCampo}] FROM [{nomeTabella}]"

        ' Aggiungi la condizione solo se è specificata
        If Not String.IsNullOrWhiteSpace(condizione) Then
            sqlSTR &= " WHERE " & condizione
        End If

        Try
            valoreCampo = VariabiliGlobali.cl.sqlScalar_str(sqlSTR)

            ' Gestisci il caso in cui il risultato iniziale sia Nothing
            If valoreCampo Is Nothing Then
                valoreCampo = ""
            End If

            Return valoreCampo
        Catch ex As Exception
            MessageBox.Show("Errore in leggiValoreCampoDB: " & vbCrLf & ex.Message)
            Return ""
        End Try
    End Function

    'Verifica se è presente la chiave APIKEY per il servizio d'invio delle fatture su FatturaPro 
    'nel caso sia presente la ricava e recupera l'ultimo valore inserito
    Function _ApiKeyFattPro_old() As String

        ' Reads the key per client id and VAT number from the remote `TabClientiFattPro`. It also
        ' sets `_URL_FATTPRO` on every path that gets past the connectivity check, so calling it
        ' redirects later posts.
        Dim apikeySTR As String
        If Mod_CreaFileConfig._VisStatoCheckBox("chkCheckConnessione", "") Then
            If StatoConnessione.ConnessioneInternet() = False Then
                apikeySTR = ""
                Return apikeySTR
            End If
        End If

        Dim _idCliente As Integer = _intIDClienteWS()
        Dim PartitaIvaUtente As String = _strPIVA_UTENTE()

        ' Client ids 84 and 85 get the other endpoint and a constant key, without any table
        ' lookup.
        If _idCliente = 85 Or _idCliente = 84 Then
            _URL_FATTPRO = "http://dev.gestisconet.it/demo/fatturapro/api/api.php"
            apikeySTR = "YOUR_FATTPRO_DEMO_API_KEY"
            Return apikeySTR
        Else
            _URL_FATTPRO = "https://cloud.fatturapro.click/api/api.php"
            'verifica presenza della partita  iva  del cliente nella tabella TabClientiFattPro
            If myServiceWeb.SqlScalar_int("SELECT COUNT(*) FROM TabClientiFattPro WHERE IDCliente  = '" & _idCliente & "'AND PartitaIva = '" & PartitaIvaUtente & "'") > 0 Then

                'la chiave APIKEY è presente leggo il valore
                Dim sqlScript = "SELECT apikeyFattPA FROM TabClientiFattPro WHERE `IDCliente` = '" & _idCliente & "' AND `PartitaIva` = '" & PartitaIvaUtente & "'"
                apikeySTR = Trim(myServiceWeb.SqlScalar_str(sqlScript))
                Return apikeySTR

            Else
                'nessuna chiave ApikeyFattPA presente ritono stringa vuota
                apikeySTR = ""
                Return apikeySTR
            End If
        End If

        Return apikeySTR
    End Function

    ''' <summary>
    ''' Sends one action and returns the raw reply text. `loadDocument` and `createDocument` carry
    ''' the base64 XML, `getStatus` and `getDocument` carry the token, and `getList` carries only
    ''' the key. There is no `Try`, so request or network errors propagate to the caller.
    ''' </summary>
    Function _postXMLFattPro(apiKey As String, strBase64 As String, strAction As String, strToken As String) As String

        Dim request As WebRequest
        Dim data As String
        request = System.Net.WebRequest.Create(_URL_FATTPRO)
        request.Method = "POST"
        Dim jRequest As System.Net.HttpWebRequest = request
        jRequest.ContentType = "application/x-www-form-urlencoded"

        'stringa contang le 2 variabili da inviare tramite POST
        Select Case strAction
            Case "loadDocument" 'Azione  al caricamento di FE
                data = "apiKey=" + apiKey + "&action=" + strAction + "&base64encodedxml=" + strBase64
            Case "createDocument" 'Azione 
                data = "apiKey=" + apiKey + "&action=" + strAction + "&base64encodedxml=" + strBase64
            Case "getStatus" 'Azione 
                data = "apiKey=" + apiKey + "&action=" + strAction + "&token=" + strToken
            Case "getList" 'Azione 
                data = "apiKey=" + apiKey + "&action=" + strAction
            Case "getDocument" 'Azione 
                data = "apiKey=" + apiKey + "&action=" + strAction + "&token=" + strToken
        End Select

        ' the following is the raw xml data 
        Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(data)
        jRequest.Method = "POST"
        jRequest.Accept = "text/xml"
        jRequest.Headers.Add("Authorization: " & apiKey)
        jRequest.UserAgent = "Mozilla/5.0 (Windows NT 6.2; WOW64; rv:17.0) Gecko/20100101 Firefox/17.0"
        ' `ContentLength` has to be set before `GetRequestStream` is opened.
        request.ContentLength = byteArray.Length

        ' write the binary data to the request stream
        Dim dataStream As Stream = jRequest.GetRequestStream
        dataStream.Write(byteArray, 0, byteArray.Length)
        dataStream.Close()

        ' Get the response
        Dim response As WebResponse
        response = jRequest.GetResponse
        Dim responseFromServer As String
        Using response
            dataStream = response.GetResponseStream

            Dim reader As StreamReader = New StreamReader(dataStream)
            responseFromServer = reader.ReadToEnd
        End Using
        Return responseFromServer

    End Function
    ''' <summary>
    ''' Loads the reply as XML and checks only the direct children of the root element. The trimmed
    ''' text of the last child with the given name wins. For example, "&lt;r&gt;&lt;key&gt; abc
    ''' &lt;/key&gt;&lt;/r&gt;" with "key" returns "abc". With no match the result is Nothing.
    ''' Malformed XML throws `XmlException`.
    ''' </summary>
    Function _ricavaTag(responseData As String, strTAg As String) As String

        'Se ok ricavo il tag 
        Dim myXmlDocument As New XmlDocument()
        Dim nodeChild As XmlNode
        Dim method As String

        myXmlDocument.LoadXml(responseData)

        Dim rootNode As XmlNode = myXmlDocument.DocumentElement

        'Now loop through the child nodes of the root node
        For Each nodeChild In rootNode.ChildNodes
            If nodeChild.Name = strTAg Then
                method = Trim(nodeChild.InnerText)
            End If

        Next
        Return method

    End Function

    ''' <summary>
    ''' Returns `ServizioAttivo` for the row matching the current API key and client id, or "" when
    ''' offline with the check enabled.
    ''' </summary>
    Function _TipoServizioFattProAttivo() As String

        Dim parametroSTR As String

        'Lettura cel.valore del codice ckiente v1/ckiente2
        If Mod_CreaFileConfig._VisStatoCheckBox("chkCheckConnessione", "") Then
            If StatoConnessione.ConnessioneInternet() = False Then
                Return ""
            End If
        End If

        ' Calling `_ApiKeyFattPro` here can generate and store a key as a side effect.
        parametroSTR = myServiceWeb.SqlScalar_str("SELECT ServizioAttivo FROM TabClientiFattPro WHERE `apikeyFattPA` = '" & _ApiKeyFattPro() & "' AND `IDCliente` = '" & _intIDClienteWS() & "'")

        Return parametroSTR

    End Function

    ''' <summary>
    ''' Returns False after a warning when `VerificaLunghezzaNulla.Len2` reports length 0 for the
    ''' API key.
    ''' </summary>
    Function ControllaDatiPerInvio() As Boolean

        Dim myContinua As Boolean = True

        If VerificaLunghezzaNulla.Len2(_ApiKeyFattPro()) = 0 Then
            MessageBox.Show("Questa procedura prevede la sottoscrizione a un servizio di invio fatture elettroniche." + vbCrLf + "Per maggiori informazioni contattare il supporto tecnico.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Return myContinua

    End Function

    Public Sub ApriPaginaServizioFatturaPro()
        Try
            'se licenza F4EE4863A4BB0A4F97243154 non darò procedere...
            If ModuloAttivaLicenza._LeggiCodAttivazLicenza() = "F4EE4863A4BB0A4F97243154" Then
                MessageBox.Show("Funzionalità non disponibile." + vbCrLf + "Per maggiori informazioni contattare il supporto tecnico.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If Mod_CreaFileConfig._VisStatoCheckBox("chkCheckConnessione", "") Then
                If StatoConnessione.ConnessioneInternet() = False Then
                    MessageBox.Show("Connessione a Internet assente." + vbCrLf, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            Dim myServiceWeb As New it.evralix.www.Service1
            Dim _idCliente As Integer = _intIDClienteWS()
            Dim PartitaIvaUtente As String = _strPIVA_UTENTE()
            Dim _url As String = ""

            ' `VerifyUserCredentials` shows its own message when it fails, so this just exits.
            If Not VerifyUserCredentials() Then Exit Sub

            'visualizzo solo se non è scaduto il diritto di aggiornamneto
            Dim dirittoADagg As Integer = myServiceWeb.SqlScalar_int("SELECT DirittoAdAggiornamento FROM TabClientiSoftware WHERE `IDCliente` = '" & _idCliente & "'")

            ' A value of 0 for `DirittoAdAggiornamento` stops the procedure before any API key is
            ' read or generated.
            If dirittoADagg = 0 Then
                MessageBox.Show("Siamo spiacenti ma il servizio di assistenza non è stato rinnovato!" + vbCrLf + _
                                 "Non è possibile ricevere ulteriori aggiornamenti. " + vbCrLf + _
                                 "Per acquistare il servizio contattare il supporto tecnico " + vbCrLf + _
                                 "e mail: info@assistenza-software.example" + vbCrLf + vbCrLf, "Informazioni commerciali ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Must come after the credential check, since `_ApiKeyFattPro` may create and store a
            ' key.
            Dim apikey As String = _ApiKeyFattPro()
            If String.IsNullOrWhiteSpace(apikey) Then
                MessageBox.Show("Questa procedura prevede la sottoscrizione a un servizio di invio fatture elettroniche." + vbCrLf + "Per maggiori informazioni contattare il supporto tecnico.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If apikey = "" Then
                Exit Sub
            End If

            Dim req As HttpWebRequest
            Dim postData As String

            ' Preparo la risorsa online "Risputa"
            req = WebRequest.Create(_URL_FATTPRO)

            'Preparo il messaggio di saluto
            postData = "apiKey=" + apikey + "&action=userLogin"

            'Invio tramite HTTP POST il messaggio
            req.Method = "POST"
            req.ContentType = "application/x-www-form-urlencoded"
            ' `userLogin` sends only the key in the body. The reply is expected to be XML with a
            ' `login_url` element.
            req.ContentLength = postData.Length
            Dim streamOutput As New StreamWriter(req.GetRequestStream())
            streamOutput.Write(postData)
            streamOutput.Close()

            'Prendo la risposta
            Dim postreqreader As StreamReader
            Dim responseData As String
            Dim method As String
            Using risposta As WebResponse = req.GetResponse()
                postreqreader = New StreamReader(risposta.GetResponseStream())
                responseData = postreqreader.ReadToEnd()
            End Using

            'CONVERTO IN UN OGGETTO DI TIPO RESPONSE (codice  operazione e messaggio della transazionE)
            Dim stringaJSON_out As String = responseData

            'Ricavo  il toag <login_url>
            method = _ricavaTag(stringaJSON_out, "login_url")


            _url = Trim(method)

            ' Connectivity is checked again after the request, before the form is opened.
            If Mod_CreaFileConfig._VisStatoCheckBox("chkCheckConnessione", "") Then
                If StatoConnessione.ConnessioneInternet() = False Then
                    MessageBox.Show("Connessione a Internet assente." + vbCrLf, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' The login URL from the reply is handed to the form through its `address` property
            ' before `Show`.
            Dim FPRO As New WebServizioPA With {.address = _url}
            FPRO.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Counts rows in the remote `TabClientiFattPro` that match the licence's client id and the
    ''' company VAT number. Zero rows shows a warning and returns False. When the offline check
    ''' makes `_intIDClienteWS` return 0, the query runs with client id 0.
    ''' </summary>
    Function VerifyUserCredentials() As Boolean

        Dim isValidUser As Boolean = False
        Dim _idCliente As Integer = _intIDClienteWS()
        Dim PartitaIvaUtente As String = _strPIVA_UTENTE()

        If myServiceWeb.SqlScalar_int("SELECT COUNT(*) FROM TabClientiFattPro WHERE `IDCliente` = '" & _idCliente & "' AND `PartitaIva` = '" & PartitaIvaUtente & "'") > 0 Then
            isValidUser = True
        Else
            'l'utente non è registrato nel sistema
            isValidUser = False
            MessageBox.Show("La Partita iva non corrisponde al codice di licenza" + vbCrLf & _
                             "Contattare il supporto tecnico.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If

        Return isValidUser
    End Function


End Module
