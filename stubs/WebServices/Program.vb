' Stand-in dei tre servizi web SOAP che il programma chiama (System.Web.Services, SOAP 1.1 document/literal,
' namespace http://tempuri.org/), in ascolto su http://127.0.0.1:8085/:
'   /WebActiManager/Service1.asmx  servizio licenze: rifiuta sempre (nessuna licenza, nessun servizio a pagamento);
'                                  il suo archivio (WebActiManager) tiene il catalogo dei programmi
'   /WSSincrEmpty/Service1.asmx    sincronizzazione tra sedi: lavora sul proprio archivio centrale (WSSincr)
'   /WsOrderCloud/Service1.asmx    ordini web: lavora sul proprio archivio (OrderCloud)
' GET ...?WSDL risponde con un documento WSDL semplice (StatoConnessione.IsInternetAvailable lo legge).
' Archivio: WS_LICENZE_DB, WS_SINCR_DB e WS_ORDINI_DB (stringhe di connessione; con "Port=" si usa MariaDB, altrimenti
' SQL Server); WS_PROGETTO è il progetto del programma, di cui il catalogo prende la versione.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml
Imports System.Xml.Linq

''' <summary>
''' Maps each path to one IServizio built from environment variables with built-in fallbacks, starts
''' the HttpListener, calls Prepara on every service before accepting the first request, then hands
''' each request to the thread pool. Rispondi answers an unknown path with 404 and any GET with the
''' minimal WSDL. Otherwise it takes the first child of the SOAP Body as the operation and that
''' element's children, in order, as name/value pairs, turning xsi:nil into Nothing. Risposta writes
''' a DataSet as schema plus DiffGram, other values as XML text, and Nothing as an empty response
''' element. Any exception becomes a 500 SOAP Fault carrying its message.
''' </summary>
Module Program

    Public Const NS_TEMPURI As String = "http://tempuri.org/"
    Private Const NS_SOAP As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Private ReadOnly Servizi As New Dictionary(Of String, IServizio)(StringComparer.OrdinalIgnoreCase)

    Sub Main(args As String())
        Dim porta As String = If(Environment.GetEnvironmentVariable("WS_PORT"), "8085")
        Servizi("/WebActiManager/Service1.asmx") = New ServizioLicenze(New Archivio(If(Environment.GetEnvironmentVariable("WS_LICENZE_DB"),
            "Data Source=127.0.0.1,14330;Initial Catalog=WebActiManager;User ID=sa;Password=ObveVik;Encrypt=False;TrustServerCertificate=True")),
            Environment.GetEnvironmentVariable("WS_PROGETTO"))
        Servizi("/WSSincrEmpty/Service1.asmx") = New ServizioSincronizzazione(New Archivio(If(Environment.GetEnvironmentVariable("WS_SINCR_DB"),
            "Data Source=127.0.0.1,14330;Initial Catalog=WSSincr;User ID=sa;Password=ObveVik;Encrypt=False;TrustServerCertificate=True")),
            If(Environment.GetEnvironmentVariable("WS_SINCR_MODELLO"), "AMDatabase"))
        Servizi("/WsOrderCloud/Service1.asmx") = New ServizioOrdiniCloud(New Archivio(If(Environment.GetEnvironmentVariable("WS_ORDINI_DB"),
            "Data Source=127.0.0.1,14330;Initial Catalog=OrderCloud;User ID=sa;Password=ObveVik;Encrypt=False;TrustServerCertificate=True")))

        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & porta & "/")
        listener.Start()
        Console.WriteLine("Servizi web in ascolto su http://127.0.0.1:" & porta & "/")
        For Each s In Servizi.Values
            s.Prepara()
        Next
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Rispondi(ctx))
        Loop
    End Sub

    Private Sub Rispondi(ctx As HttpListenerContext)
        Dim servizio As IServizio = Nothing
        Try
            If Not Servizi.TryGetValue(ctx.Request.Url.AbsolutePath, servizio) Then
                Scrivi(ctx, 404, "text/plain", "Servizio non trovato")
            ElseIf ctx.Request.HttpMethod = "GET" Then
                Scrivi(ctx, 200, "text/xml; charset=utf-8", Wsdl(ctx.Request.Url.GetLeftPart(UriPartial.Path)))
            Else
                Dim richiesta As XDocument
                Using r As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
                    richiesta = XDocument.Parse(r.ReadToEnd())
                End Using
                Dim corpo As XElement = richiesta.Root.Element(XName.Get("Body", NS_SOAP))
                Dim op As XElement = corpo.Elements().First()
                Dim parametri As New List(Of KeyValuePair(Of String, String))
                For Each p In op.Elements()
                    Dim nullo As Boolean = CStr(p.Attribute(XName.Get("nil", "http://www.w3.org/2001/XMLSchema-instance"))) = "true"
                    parametri.Add(New KeyValuePair(Of String, String)(p.Name.LocalName, If(nullo, Nothing, p.Value)))
                Next
                Dim risultato As Object
                Try
                    risultato = servizio.Esegui(op.Name.LocalName, parametri)
                Catch ex As Exception
                    Console.WriteLine(op.Name.LocalName & ": " & ex.Message)
                    Scrivi(ctx, 500, "text/xml; charset=utf-8", Fault(ex.Message))
                    Return
                End Try
                Scrivi(ctx, 200, "text/xml; charset=utf-8", Risposta(op.Name.LocalName, risultato))
            End If
        Catch ex As Exception
            Try
                Scrivi(ctx, 500, "text/xml; charset=utf-8", Fault(ex.Message))
            Catch
            End Try
        End Try
    End Sub

    Private Sub Scrivi(ctx As HttpListenerContext, stato As Integer, tipo As String, testo As String)
        Dim b As Byte() = Encoding.UTF8.GetBytes(testo)
        ctx.Response.StatusCode = stato
        ctx.Response.ContentType = tipo
        ctx.Response.ContentLength64 = b.Length
        ctx.Response.KeepAlive = False
        ctx.Response.OutputStream.Write(b, 0, b.Length)
        ctx.Response.Close()
    End Sub

    ''' <summary>Busta SOAP di risposta: &lt;opResponse&gt;&lt;opResult&gt;valore&lt;/opResult&gt;&lt;/opResponse&gt;; Nothing = nessun risultato.</summary>
    Private Function Risposta(op As String, valore As Object) As String
        Dim sb As New StringBuilder()
        Using w As XmlWriter = XmlWriter.Create(sb, New XmlWriterSettings With {.OmitXmlDeclaration = True})
            w.WriteStartElement("soap", "Envelope", NS_SOAP)
            w.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
            w.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
            w.WriteStartElement("Body", NS_SOAP)
            w.WriteStartElement(op & "Response", NS_TEMPURI)
            If valore IsNot Nothing Then
                w.WriteStartElement(op & "Result", NS_TEMPURI)
                If TypeOf valore Is DataSet Then
                    Dim ds As DataSet = CType(valore, DataSet)
                    ds.WriteXmlSchema(w)
                    ds.WriteXml(w, XmlWriteMode.DiffGram)
                Else
                    w.WriteString(TestoXml(valore))
                End If
                w.WriteEndElement()
            End If
            w.WriteEndElement()
            w.WriteEndElement()
            w.WriteEndElement()
        End Using
        Return "<?xml version=""1.0"" encoding=""utf-8""?>" & sb.ToString()
    End Function

    Private Function TestoXml(v As Object) As String
        If TypeOf v Is Boolean Then Return If(CBool(v), "true", "false")
        If TypeOf v Is Date Then Return XmlConvert.ToString(CDate(v), XmlDateTimeSerializationMode.Unspecified)
        If TypeOf v Is Decimal Then Return XmlConvert.ToString(CDec(v))
        If TypeOf v Is Double Then Return XmlConvert.ToString(CDbl(v))
        If TypeOf v Is Integer Then Return XmlConvert.ToString(CInt(v))
        Return CStr(v)
    End Function

    Private Function Fault(messaggio As String) As String
        Return "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & NS_SOAP & """><soap:Body><soap:Fault>" &
               "<faultcode>soap:Server</faultcode><faultstring>" & Global.System.Security.SecurityElement.Escape(messaggio) & "</faultstring><detail/>" &
               "</soap:Fault></soap:Body></soap:Envelope>"
    End Function

    Private Function Wsdl(indirizzo As String) As String
        Return "<?xml version=""1.0"" encoding=""utf-8""?>" &
            "<wsdl:definitions xmlns:wsdl=""http://schemas.xmlsoap.org/wsdl/"" xmlns:soap=""http://schemas.xmlsoap.org/wsdl/soap/"" " &
            "xmlns:tns=""" & NS_TEMPURI & """ targetNamespace=""" & NS_TEMPURI & """>" &
            "<wsdl:portType name=""Service1Soap""/>" &
            "<wsdl:binding name=""Service1Soap"" type=""tns:Service1Soap""><soap:binding transport=""http://schemas.xmlsoap.org/soap/http""/></wsdl:binding>" &
            "<wsdl:service name=""Service1""><wsdl:port name=""Service1Soap"" binding=""tns:Service1Soap"">" &
            "<soap:address location=""" & Global.System.Security.SecurityElement.Escape(indirizzo) & """/></wsdl:port></wsdl:service></wsdl:definitions>"
    End Function

End Module

''' <summary>Un servizio: riceve il nome dell'operazione e i parametri nell'ordine della richiesta.</summary>
Public Interface IServizio
    Sub Prepara()
    Function Esegui(operazione As String, parametri As List(Of KeyValuePair(Of String, String))) As Object
End Interface
