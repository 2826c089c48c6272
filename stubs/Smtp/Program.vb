' SMTP stand-in for ObveVik: a plain SMTP server on 127.0.0.1 (default port 2525) that receives the
' mail the program sends through System.Net.Mail.SmtpClient and stores each message, as received,
' in an .eml file of its folder. No TLS (STARTTLS is answered as not available); AUTH LOGIN and
' AUTH PLAIN accept any credentials. Nothing is relayed anywhere.
'   dotnet Smtp.dll [--port 2525] [--cartella DIR]   (DIR: default $OBVEVIK_DATA/mail, else /tmp/obvevik-data/mail)
' Each file starts with X-Envelope-From / X-Envelope-To lines holding the envelope (Bcc recipients
' appear only there), followed by the message exactly as the client sent it.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Program

    Private cartella As String

    Function Main(args As String()) As Integer
        Dim opz As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"port", "2525"}, {"cartella", Path.Combine(If(Environment.GetEnvironmentVariable("OBVEVIK_DATA"), "/tmp/obvevik-data"), "mail")}}
        For i = 0 To args.Length - 2 Step 2
            opz(args(i).TrimStart("-"c)) = args(i + 1)
        Next
        cartella = Path.GetFullPath(opz("cartella"))
        Directory.CreateDirectory(cartella)
        Dim ascolto As New TcpListener(IPAddress.Loopback, CInt(opz("port")))
        ascolto.Start()
        Console.WriteLine("SMTP stand-in on 127.0.0.1:" & opz("port") & ", storing messages in " & cartella)
        Do
            Dim client = ascolto.AcceptTcpClient()
            Dim th As New Thread(Sub()
                                     Using client
                                         Try
                                             Sessione(client.GetStream())
                                         Catch ex As IOException
                                         End Try
                                     End Using
                                 End Sub)
            th.IsBackground = True
            th.Start()
        Loop
    End Function

    ''' <summary>One SMTP conversation: commands until QUIT or until the client goes away.</summary>
    Private Sub Sessione(rete As NetworkStream)
        Dim ingresso As New BufferedStream(rete)
        Dim rispondi = Sub(testo As String)
                           Dim b = Encoding.ASCII.GetBytes(testo & vbCrLf)
                           rete.Write(b, 0, b.Length)
                       End Sub
        Dim mittente As String = Nothing
        Dim destinatari As New List(Of String)
        rispondi("220 127.0.0.1 ESMTP ObveVik SMTP stand-in")
        Do
            Dim riga = LeggiRiga(ingresso)
            If riga Is Nothing Then Return
            Dim testo = Encoding.ASCII.GetString(riga)
            Dim verbo = testo.Split(" "c)(0).ToUpperInvariant()
            Dim resto = If(testo.Length > verbo.Length, testo.Substring(verbo.Length + 1).Trim(), "")
            Select Case verbo
                Case "EHLO"
                    mittente = Nothing : destinatari.Clear()
                    rispondi("250-127.0.0.1 Hello " & resto)
                    rispondi("250-8BITMIME")
                    rispondi("250-AUTH LOGIN PLAIN")
                    rispondi("250 HELP")
                Case "HELO"
                    mittente = Nothing : destinatari.Clear()
                    rispondi("250 127.0.0.1")
                Case "STARTTLS"
                    rispondi("454 4.7.0 TLS not available")
                Case "AUTH"
                    Dim parti = resto.Split(" "c)
                    Select Case parti(0).ToUpperInvariant()
                        Case "LOGIN"
                            If parti.Length < 2 Then rispondi("334 VXNlcm5hbWU6") : If LeggiRiga(ingresso) Is Nothing Then Return
                            rispondi("334 UGFzc3dvcmQ6") : If LeggiRiga(ingresso) Is Nothing Then Return
                            rispondi("235 2.7.0 Authentication successful")
                        Case "PLAIN"
                            If parti.Length < 2 Then rispondi("334 ") : If LeggiRiga(ingresso) Is Nothing Then Return
                            rispondi("235 2.7.0 Authentication successful")
                        Case Else
                            rispondi("504 5.5.4 Unrecognized authentication type")
                    End Select
                Case "MAIL"
                    mittente = Indirizzo(resto) : destinatari.Clear()
                    rispondi("250 2.1.0 Ok")
                Case "RCPT"
                    If mittente Is Nothing Then
                        rispondi("503 5.5.1 Error: need MAIL command")
                    Else
                        destinatari.Add(Indirizzo(resto))
                        rispondi("250 2.1.5 Ok")
                    End If
                Case "DATA"
                    If destinatari.Count = 0 Then
                        rispondi("503 5.5.1 Error: need RCPT command")
                    Else
                        rispondi("354 End data with <CR><LF>.<CR><LF>")
                        Dim messaggio = LeggiMessaggio(ingresso)
                        If messaggio Is Nothing Then Return
                        rispondi("250 2.0.0 Ok: queued as " & Salva(mittente, destinatari, messaggio))
                        mittente = Nothing : destinatari.Clear()
                    End If
                Case "RSET"
                    mittente = Nothing : destinatari.Clear()
                    rispondi("250 2.0.0 Ok")
                Case "NOOP"
                    rispondi("250 2.0.0 Ok")
                Case "VRFY"
                    rispondi("252 2.0.0 Cannot VRFY user")
                Case "QUIT"
                    rispondi("221 2.0.0 Bye")
                    Return
                Case Else
                    rispondi("500 5.5.2 Error: command not recognized")
            End Select
        Loop
    End Sub

    ''' <summary>The address in "FROM:&lt;a@b&gt; SIZE=…" or "TO:&lt;a@b&gt;".</summary>
    Private Function Indirizzo(resto As String) As String
        Dim a = resto.IndexOf("<"c), b = resto.IndexOf(">"c)
        If a >= 0 AndAlso b > a Then Return resto.Substring(a + 1, b - a - 1)
        Return resto.Substring(resto.IndexOf(":"c) + 1).Trim()
    End Function

    ''' <summary>A line without its CRLF (bytes as sent); Nothing when the client has closed.</summary>
    Private Function LeggiRiga(s As Stream) As Byte()
        Dim m As New MemoryStream
        Do
            Dim c = s.ReadByte()
            If c < 0 Then Return Nothing
            If c = 10 Then Exit Do
            m.WriteByte(CByte(c))
        Loop
        Dim r = m.ToArray()
        Return If(r.Length > 0 AndAlso r(r.Length - 1) = 13, r.Take(r.Length - 1).ToArray(), r)
    End Function

    ''' <summary>The DATA part up to the line with a single dot, leading dots unstuffed, lines ended by CRLF.</summary>
    Private Function LeggiMessaggio(s As Stream) As Byte()
        Dim m As New MemoryStream
        Do
            Dim riga = LeggiRiga(s)
            If riga Is Nothing Then Return Nothing
            If riga.Length = 1 AndAlso riga(0) = AscW("."c) Then Return m.ToArray()
            Dim inizio = If(riga.Length > 0 AndAlso riga(0) = AscW("."c), 1, 0)
            m.Write(riga, inizio, riga.Length - inizio)
            m.Write({13, 10}, 0, 2)
        Loop
    End Function

    ''' <summary>Writes the message into the folder (through a temporary name, so a reader never sees half a file); returns its id.</summary>
    Private Function Salva(mittente As String, destinatari As List(Of String), messaggio As Byte()) As String
        Dim id = Date.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim busta = Encoding.UTF8.GetBytes("X-Envelope-From: <" & mittente & ">" & vbCrLf & "X-Envelope-To: " & String.Join(", ", destinatari.Select(Function(d) "<" & d & ">")) & vbCrLf)
        Dim provvisorio = Path.Combine(cartella, id & ".tmp")
        Using f = File.Create(provvisorio)
            f.Write(busta, 0, busta.Length)
            f.Write(messaggio, 0, messaggio.Length)
        End Using
        File.Move(provvisorio, Path.Combine(cartella, id & ".eml"))
        Console.WriteLine(id & ".eml: " & mittente & " -> " & String.Join(", ", destinatari))
        Return id
    End Function

End Module
