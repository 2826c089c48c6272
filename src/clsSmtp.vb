Imports System.Net
Imports System.Net.Mail

''' <summary>
''' Un account di posta in uscita (TabServerEmail: server SMTP, porta, SSL, credenziali, mittente,
''' destinatari predefiniti e conferma di lettura) e l'invio dei messaggi con System.Net.Mail. Un
''' account senza server prende quello scelto in TabServerSMTP (SQL_ServerSmtpPredef). Account(0)
''' è l'account predefinito, o il primo se nessuno lo è.
''' </summary>
Public Class clsSmtp

    Public Property IDServerPosta As Integer
    Public Property DescrizioneAccount As String
    Public Property Server As String
    Public Property Porta As Integer = 25
    Public Property EnableSSL As Boolean
    Public Property Credenziali As Boolean
    Public Property Username As String
    Public Property Password As String
    Public Property EmailMittente As String
    Public Property NomeMittente As String
    Public Property ConfermaDiLettura As Boolean
    Public Property DestinatariPredefiniti As String
    Public Property DestinatariPredefinitiCcn As String

    ''' <summary>Gli account di TabServerEmail, il predefinito per primo.</summary>
    Public Shared Function ElencoAccount() As DataTable
        Return DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT * FROM TabServerEmail ORDER BY Predefinito DESC, DescrizioneAccount", "TabServerEmail"))
    End Function

    ''' <summary>L'account intID (0 = il predefinito); Nothing se non ci sono account.</summary>
    Public Shared Function Account(Optional ByVal intID As Integer = 0) As clsSmtp
        Dim dt As DataTable = ElencoAccount()
        Dim rw As DataRow = Nothing
        For Each r As DataRow In dt.Rows
            If intID = 0 OrElse DbInteger(r("IDServerPosta")) = intID Then
                rw = r
                Exit For
            End If
        Next
        If rw Is Nothing Then Return Nothing
        Dim acc As New clsSmtp With {
            .IDServerPosta = DbInteger(rw("IDServerPosta")),
            .DescrizioneAccount = SafeText(rw("DescrizioneAccount")).Trim,
            .Server = SafeText(rw("ServerSMTP")).Trim,
            .EnableSSL = DbBoolean(rw("EnableSSL")),
            .Credenziali = DbBoolean(rw("Credenziali")),
            .Username = SafeText(rw("Username")).Trim,
            .Password = SafeText(rw("Password")),
            .EmailMittente = SafeText(rw("EmailMIttente")).Trim,
            .NomeMittente = SafeText(rw("NomeMittente")).Trim,
            .ConfermaDiLettura = DbBoolean(rw("ConfermaDiLettura")),
            .DestinatariPredefiniti = SafeText(rw("DestinatariPredefiniti")).Trim,
            .DestinatariPredefinitiCcn = SafeText(rw("DestinatariPredefinitiCcn")).Trim}
        Dim intPorta As Integer = DbInteger(rw("PortaSMTP"))
        If intPorta > 0 Then acc.Porta = intPorta
        If acc.Server.Length = 0 Then acc.Server = SafeText(SQL_ServerSmtpPredef()).Trim
        Return acc
    End Function

    ''' <summary>Gli indirizzi di un elenco separato da punto e virgola o virgola.</summary>
    Public Shared Function Indirizzi(ByVal strElenco As String) As List(Of String)
        Return SafeText(strElenco).Split(New Char() {";"c, ","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim).Where(Function(s) s.Length <> 0).ToList()
    End Function

    ''' <summary>
    ''' Invia un messaggio di testo ai destinatari (con copia e copia nascosta) e gli allegati che
    ''' esistono. Gli errori del server arrivano al chiamante come eccezioni.
    ''' </summary>
    Public Sub Invia(ByVal strDestinatari As String, ByVal strCc As String, ByVal strCcn As String, ByVal strOggetto As String, ByVal strTesto As String,
                     ByVal allegati As IEnumerable(Of String))
        If Len2(Server) = 0 Then Throw New InvalidOperationException("Server SMTP non impostato nell'account di posta.")
        If Len2(EmailMittente) = 0 Then Throw New InvalidOperationException("Indirizzo del mittente non impostato nell'account di posta.")
        Using msg As New MailMessage()
            msg.From = If(Len2(NomeMittente) = 0, New MailAddress(EmailMittente), New MailAddress(EmailMittente, NomeMittente))
            For Each s As String In Indirizzi(strDestinatari)
                msg.To.Add(s)
            Next
            For Each s As String In Indirizzi(strCc)
                msg.CC.Add(s)
            Next
            For Each s As String In Indirizzi(strCcn)
                msg.Bcc.Add(s)
            Next
            If msg.To.Count = 0 AndAlso msg.CC.Count = 0 AndAlso msg.Bcc.Count = 0 Then Throw New InvalidOperationException("Nessun destinatario.")
            msg.Subject = SafeText(strOggetto)
            msg.Body = SafeText(strTesto)
            msg.SubjectEncoding = New Text.UTF8Encoding(False)
            msg.BodyEncoding = New Text.UTF8Encoding(False)
            If ConfermaDiLettura Then msg.Headers.Add("Disposition-Notification-To", EmailMittente)
            If allegati IsNot Nothing Then
                For Each strFile As String In allegati
                    If IO.File.Exists(strFile) Then msg.Attachments.Add(New Attachment(strFile))
                Next
            End If
            Using client As New SmtpClient(Server, Porta)
                client.EnableSsl = EnableSSL
                client.DeliveryMethod = SmtpDeliveryMethod.Network
                If Credenziali Then
                    client.UseDefaultCredentials = False
                    client.Credentials = New NetworkCredential(Username, Password)
                End If
                client.Send(msg)
            End Using
        End Using
    End Sub

End Class
