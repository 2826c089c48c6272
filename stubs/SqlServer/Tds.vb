' SQL Server stand-in, protocol side: speaks TDS 7.4 as Mono's System.Data.SqlClient uses it
' (pre-login without encryption, login7 with SQL authentication, SQL batches, RPC sp_executesql,
' transaction manager requests, attention) and writes the result tokens. The statements
' themselves are run by Sessione (Storage.vb), which stores in MariaDB.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text

''' <summary>Kind of a result column as the client sees it.</summary>
Public Enum TipoTds
    Int1
    Int2
    Int4
    Int8
    Bit
    Dec
    Flt4
    Flt8
    DataOra
    Data
    Testo
    Binario
End Enum

''' <summary>One column of a result set.</summary>
Public Class Colonna
    Public Nome As String
    Public Tipo As TipoTds
    Public Lunghezza As Integer          ' characters for Testo, bytes for Binario; -1 = max
    Public Precisione As Integer = 18
    Public Scala As Integer
    Public Identita As Boolean
    Public Chiave As Boolean
    Public Tabella As String             ' base table, for browse-mode key information
    Public ColonnaBase As String
End Class

''' <summary>Where Sessione sends what a request produces.</summary>
Public Interface IRisposta
    Sub Risultato(colonne As List(Of Colonna), righe As List(Of Object()), conChiavi As Boolean)
    Sub Fatto(comando As Integer, righe As Long, conteggio As Boolean)
    Sub Errore(numero As Integer, messaggio As String)
    Sub CambioDatabase(nuovo As String, vecchio As String)
    Sub Transazione(tipo As Byte, id As Long)
End Interface

Public Class ConnessioneTds
    Implements IRisposta

    Public Const CMD_SELECT As Integer = &HC1, CMD_INSERT As Integer = &HC3, CMD_DELETE As Integer = &HC4, CMD_UPDATE As Integer = &HC5
    Private Shared ReadOnly Collazione As Byte() = {&H9, &H4, &HD0, &H0, &H34}   ' Latin1_General CI_AS

    Private ReadOnly rete As NetworkStream
    Private ReadOnly sessione As Sessione
    Private dimPacchetto As Integer = 4096
    Private ReadOnly uscita As New MemoryStream
    Private fattoSospeso As Byte()          ' last DONE, written with the MORE bit once something follows
    Private inRpc As Boolean

    Public Sub New(client As TcpClient, s As Sessione)
        rete = client.GetStream()
        sessione = s
    End Sub

    Public Sub Esegui()
        Try
            Do
                Dim tipo As Byte = 0, stato As Byte = 0
                Dim dati = LeggiMessaggio(tipo, stato)
                If dati Is Nothing Then Exit Do
                Try
                    Gestisci(tipo, stato, dati)
                Catch ex As Exception When Not (TypeOf ex Is IOException OrElse TypeOf ex Is SocketException)
                    ' a request this server cannot read: the client gets an error, the connection stays
                    uscita.SetLength(0) : fattoSospeso = Nothing : inRpc = False
                    Errore(50000, ex.Message)
                    Invia()
                End Try
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Finally
            sessione.Dispose()
            rete.Dispose()
        End Try
    End Sub

    Private Sub Gestisci(tipo As Byte, stato As Byte, dati As Byte())
        ' Status bit 0x10 asks SQL Server to reset the connection but keep the open transaction,
        ' while Azzera rolls the transaction back for either bit.
        If (stato And &H8) <> 0 OrElse (stato And &H10) <> 0 Then sessione.Azzera()
        Select Case tipo
            Case &H12 : RispondiPreLogin()
            Case &H10 : Login(dati)
            Case &H1 : Batch(dati)
            Case &H3 : Rpc(dati)
            Case &HE : GestoreTransazioni(dati)
            Case &H6
                ' SQL Server stops the running request on an attention. Here each request has
                ' already finished before the next message is read, so the attention only gets its
                ' acknowledging DONE.
                ScriviFatto(&HFD, &H20, 0, 0) : Invia()
            Case Else
                Errore(40000, "Richiesta TDS non gestita: " & tipo) : Chiudi()
        End Select
    End Sub

    ' ---------- packets ----------

    Private Function LeggiMessaggio(ByRef tipo As Byte, ByRef stato As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim intest(7) As Byte
        Do
            If Not LeggiTutto(intest, 8) Then Return Nothing
            tipo = intest(0) : stato = stato Or intest(1)
            Dim lung = (CInt(intest(2)) << 8) Or intest(3)
            Dim corpo(lung - 9) As Byte
            If lung > 8 AndAlso Not LeggiTutto(corpo, lung - 8) Then Return Nothing
            ms.Write(corpo, 0, lung - 8)
            If (intest(1) And 1) <> 0 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Private Function LeggiTutto(buf As Byte(), n As Integer) As Boolean
        Dim letti = 0
        While letti < n
            Dim r = rete.Read(buf, letti, n - letti)
            If r <= 0 Then Return False
            letti += r
        End While
        Return True
    End Function

    ''' <summary>Sends the buffered tokens as one response message, split into packets.</summary>
    Private Sub Invia()
        If fattoSospeso IsNot Nothing Then uscita.Write(fattoSospeso, 0, fattoSospeso.Length) : fattoSospeso = Nothing
        Dim dati = uscita.ToArray()
        uscita.SetLength(0)
        Dim max = dimPacchetto - 8, pos = 0, num As Byte = 1
        Do
            Dim n = Math.Min(max, dati.Length - pos)
            ' Bytes 4 and 5 of each packet header, where SQL Server puts the session's process ID,
            ' stay zero.
            Dim p(n + 7) As Byte
            p(0) = 4 : p(1) = If(pos + n >= dati.Length, CByte(1), CByte(0))
            p(2) = CByte((n + 8) >> 8) : p(3) = CByte((n + 8) And &HFF)
            p(6) = num : num = CByte((num + 1) And &HFF)
            Array.Copy(dati, pos, p, 8, n)
            rete.Write(p, 0, p.Length)
            pos += n
        Loop While pos < dati.Length
        rete.Flush()
    End Sub

    Private Sub Chiudi()
        If fattoSospeso Is Nothing Then ScriviFatto(&HFD, 2, 0, 0)
        Invia()
    End Sub

    ' ---------- requests ----------

    Private Sub RispondiPreLogin()
        ' VERSION, ENCRYPTION = not supported, INSTOPT, THREADID, MARS off
        Dim opz As Byte()() = {New Byte() {15, 0, 7, &HD0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
        ' The client's pre-login options are never read, and encryption is always answered as not
        ' supported, so a client that requires an encrypted connection cannot connect, unlike with
        ' a SQL Server that offers encryption.
        Dim ms As New MemoryStream
        Dim off = opz.Length * 5 + 1
        For i = 0 To opz.Length - 1
            ms.WriteByte(CByte(i)) : ms.WriteByte(CByte(off >> 8)) : ms.WriteByte(CByte(off And &HFF))
            ms.WriteByte(0) : ms.WriteByte(CByte(opz(i).Length))
            off += opz(i).Length
        Next
        ms.WriteByte(&HFF)
        For Each o In opz : ms.Write(o, 0, o.Length) : Next
        uscita.Write(ms.ToArray(), 0, CInt(ms.Length))
        Invia()
    End Sub

    Private Sub Login(d As Byte())
        ' Only the packet size and the database are read from the login record. User name and
        ' password are never checked, so every login succeeds, while SQL Server fails a wrong one
        ' with error 18456.
        Dim pacchetto = BitConverter.ToInt32(d, 8)
        If pacchetto >= 512 AndAlso pacchetto <= 32767 Then dimPacchetto = pacchetto
        Dim db = StringaLogin(d, 68)
        Dim attuale As String
        Try
            attuale = sessione.Apri(db)
        Catch ex As Exception
            Errore(4060, "Cannot open database """ & db & """ requested by the login. The login failed. (" & ex.Message & ")")
            Chiudi()
            Return
        End Try
        ' SQL Server also sends informational messages about the changed database and language,
        ' while this reply carries only the environment changes.
        EnvStringa(1, attuale, "master")
        Dim env As New MemoryStream
        env.WriteByte(7) : env.WriteByte(5) : env.Write(Collazione, 0, 5) : env.WriteByte(0)
        Token(&HE3, env.ToArray())
        EnvStringa(2, "us_english", "")
        Dim ack As New MemoryStream
        ack.WriteByte(1)
        ack.Write(New Byte() {&H74, 0, 0, 4}, 0, 4)
        BVarChar(ack, "Microsoft SQL Server")
        ack.Write(New Byte() {15, 0, 7, &HD0}, 0, 4)
        Token(&HAD, ack.ToArray())
        EnvStringa(4, dimPacchetto.ToString(), "4096")
        ScriviFatto(&HFD, 0, 0, 0)
        Invia()
    End Sub

    Private Shared Function StringaLogin(d As Byte(), pos As Integer) As String
        Dim ib = BitConverter.ToUInt16(d, pos), cch = BitConverter.ToUInt16(d, pos + 2)
        If cch = 0 OrElse ib + cch * 2 > d.Length Then Return ""
        Return Encoding.Unicode.GetString(d, ib, cch * 2)
    End Function

    Private Shared Function SaltaIntestazioni(d As Byte()) As Integer
        If d.Length < 4 Then Return 0
        Dim tot = BitConverter.ToInt32(d, 0)
        Return If(tot >= 4 AndAlso tot <= d.Length, tot, 0)
    End Function

    Private Sub Batch(d As Byte())
        Dim p = SaltaIntestazioni(d)
        Dim sql = Encoding.Unicode.GetString(d, p, d.Length - p)
        inRpc = False
        sessione.EseguiBatch(sql, Nothing, Me)
        Fine()
    End Sub

    Private Sub Fine()
        If fattoSospeso Is Nothing Then ScriviFatto(&HFD, 0, 0, 0)
        Invia()
    End Sub

    Private Sub Rpc(d As Byte())
        Dim r As New LettoreRpc(d, SaltaIntestazioni(d))
        Dim nome As String
        Dim lung = r.U16()
        If lung = &HFFFF Then
            Dim id = r.U16()
            nome = If(id = 10, "sp_executesql", "#" & id)
        Else
            nome = r.Unicode(lung)
        End If
        r.U16() ' option flags
        Dim valori As New List(Of KeyValuePair(Of String, Object))
        While r.Resto > 0
            Dim b = r.Peek()
            If b = &HFF OrElse b = &H80 Then Exit While   ' a second RPC in the same message is not sent by the program
            Dim pn = r.Unicode(r.U8())
            ' The status flags are skipped, so output parameters are never sent back, while SQL
            ' Server returns their values in RETURNVALUE tokens.
            r.U8() ' status flags
            valori.Add(New KeyValuePair(Of String, Object)(pn, r.Valore()))
        End While
        inRpc = True
        ' Only sp_executesql runs. Stored procedures and system procedures such as sp_prepare,
        ' which SQL Server would run, get error 2812 here.
        If Not nome.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse valori.Count = 0 Then
            Errore(2812, "Could not find stored procedure '" & nome & "'.")
        Else
            Dim par As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            ' The declaration list in the second parameter is not parsed, so each value keeps the
            ' type it arrived with, while SQL Server converts it to the declared type.
            For i = 2 To valori.Count - 1
                par(valori(i).Key.TrimStart("@"c)) = valori(i).Value
            Next
            sessione.EseguiBatch(CStr(valori(0).Value), par, Me)
        End If
        Dim erro = fattoSospeso IsNot Nothing AndAlso (fattoSospeso(1) And 2) <> 0
        ' The return status is always 0, while SQL Server's sp_executesql returns a non-zero
        ' status when it fails.
        Accoda(New Byte() {&H79, 0, 0, 0, 0})
        ScriviFatto(&HFE, If(erro, 2, 0), 0, 0)
        inRpc = False
        Invia()
    End Sub

    Private Sub GestoreTransazioni(d As Byte())
        Dim p = SaltaIntestazioni(d)
        Dim tipo = BitConverter.ToUInt16(d, p)
        inRpc = False
        Select Case tipo
            Case 5 : sessione.EseguiBatch("BEGIN TRANSACTION", Nothing, Me)
            Case 7 : sessione.EseguiBatch("COMMIT TRANSACTION", Nothing, Me)
            Case 8 : sessione.EseguiBatch("ROLLBACK TRANSACTION", Nothing, Me)
            Case 9 : sessione.EseguiBatch("SAVE TRANSACTION " & Encoding.Unicode.GetString(d, p + 3, d(p + 2) * 2), Nothing, Me)
            Case Else : Errore(40001, "Richiesta di transazione non gestita: " & tipo)
        End Select
        ' commit/rollback with fBeginXact start the next transaction at once
        If (tipo = 7 OrElse tipo = 8) AndAlso d.Length > p + 3 + d(p + 2) * 2 AndAlso (d(p + 3 + d(p + 2) * 2) And 1) <> 0 Then
            sessione.EseguiBatch("BEGIN TRANSACTION", Nothing, Me)
        End If
        Fine()
    End Sub

    ' ---------- IRisposta ----------

    Private Sub Risultato(colonne As List(Of Colonna), righe As List(Of Object()), conChiavi As Boolean) Implements IRisposta.Risultato
        Dim m As New MemoryStream
        m.WriteByte(&H81)
        U16(m, colonne.Count)
        For Each c In colonne
            m.Write(New Byte(3) {}, 0, 4)
            ' Every column is flagged nullable whatever its schema, while SQL Server reports each
            ' column's real nullability.
            U16(m, 1 Or &H8 Or If(c.Identita, &H10, 0))
            TipoInfo(m, c)
            BVarChar(m, c.Nome)
        Next
        If conChiavi Then ScriviChiavi(m, colonne)
        For Each r In righe
            m.WriteByte(&HD1)
            For i = 0 To colonne.Count - 1
                Valore(m, colonne(i), r(i))
            Next
        Next
        Accoda(m.ToArray())
    End Sub

    ''' <summary>TABNAME and COLINFO tokens (browse mode), so that SqlCommandBuilder finds the keys.</summary>
    Private Sub ScriviChiavi(m As MemoryStream, colonne As List(Of Colonna))
        Dim tabelle = colonne.Where(Function(c) Not String.IsNullOrEmpty(c.Tabella)).Select(Function(c) c.Tabella).Distinct(StringComparer.OrdinalIgnoreCase).ToList()
        Dim t As New MemoryStream
        For Each nome In tabelle
            t.WriteByte(1)
            U16(t, nome.Length) : Dim b = Encoding.Unicode.GetBytes(nome) : t.Write(b, 0, b.Length)
        Next
        m.WriteByte(&HA4) : U16(m, CInt(t.Length)) : t.WriteTo(m)
        Dim ci As New MemoryStream
        For i = 0 To colonne.Count - 1
            Dim c = colonne(i)
            Dim nt = tabelle.FindIndex(Function(x) String.Equals(x, c.Tabella, StringComparison.OrdinalIgnoreCase)) + 1
            Dim diverso = nt > 0 AndAlso Not String.IsNullOrEmpty(c.ColonnaBase) AndAlso c.ColonnaBase <> c.Nome
            ci.WriteByte(CByte(i + 1)) : ci.WriteByte(CByte(nt))
            ci.WriteByte(CByte(If(nt = 0, 4, 0) Or If(c.Chiave, 8, 0) Or If(diverso, &H20, 0)))
            If diverso Then BVarChar(ci, c.ColonnaBase)
        Next
        m.WriteByte(&HA5) : U16(m, CInt(ci.Length)) : ci.WriteTo(m)
    End Sub

    Private Sub Fatto(comando As Integer, righe As Long, conteggio As Boolean) Implements IRisposta.Fatto
        ScriviFatto(If(inRpc, &HFF, &HFD), If(conteggio, &H10, 0), comando, righe)
    End Sub

    Private Sub Errore(numero As Integer, messaggio As String) Implements IRisposta.Errore
        Dim m As New MemoryStream
        m.Write(BitConverter.GetBytes(numero), 0, 4)
        ' Severity is always 16 and state always 1, while SQL Server gives each error its own,
        ' such as severity 11 for error 4060 and 13 for a deadlock.
        m.WriteByte(1) : m.WriteByte(16)
        If messaggio.Length > 4000 Then messaggio = messaggio.Substring(0, 4000)
        U16(m, messaggio.Length) : Dim b = Encoding.Unicode.GetBytes(messaggio) : m.Write(b, 0, b.Length)
        BVarChar(m, "OBVEVIK") : BVarChar(m, "")
        ' The line number is always 1, while SQL Server reports the line of the batch that failed.
        m.Write(BitConverter.GetBytes(1), 0, 4)
        Token(&HAA, m.ToArray())
        ScriviFatto(If(inRpc, &HFF, &HFD), 2, 0, 0)
    End Sub

    Private Sub CambioDatabase(nuovo As String, vecchio As String) Implements IRisposta.CambioDatabase
        EnvStringa(1, nuovo, vecchio)
    End Sub

    Private Sub Transazione(tipo As Byte, id As Long) Implements IRisposta.Transazione
        Dim m As New MemoryStream
        m.WriteByte(tipo)
        If tipo = 8 Then
            m.WriteByte(8) : m.Write(BitConverter.GetBytes(id), 0, 8) : m.WriteByte(0)
        Else
            m.WriteByte(0) : m.WriteByte(8) : m.Write(BitConverter.GetBytes(id), 0, 8)
        End If
        Token(&HE3, m.ToArray())
    End Sub

    ' ---------- token writing ----------

    Private Sub Accoda(b As Byte())
        If fattoSospeso IsNot Nothing Then
            fattoSospeso(1) = fattoSospeso(1) Or CByte(1)
            uscita.Write(fattoSospeso, 0, fattoSospeso.Length)
            fattoSospeso = Nothing
        End If
        uscita.Write(b, 0, b.Length)
    End Sub

    Private Sub Token(tipo As Byte, corpo As Byte())
        Dim b(corpo.Length + 2) As Byte
        b(0) = tipo : b(1) = CByte(corpo.Length And &HFF) : b(2) = CByte(corpo.Length >> 8)
        Array.Copy(corpo, 0, b, 3, corpo.Length)
        Accoda(b)
    End Sub

    Private Sub ScriviFatto(token As Byte, stato As Integer, comando As Integer, righe As Long)
        Dim b(12) As Byte
        b(0) = token
        b(1) = CByte(stato And &HFF) : b(2) = CByte(stato >> 8)
        b(3) = CByte(comando And &HFF) : b(4) = CByte(comando >> 8)
        Array.Copy(BitConverter.GetBytes(righe), 0, b, 5, 8)
        Accoda(New Byte() {})
        fattoSospeso = b
    End Sub

    Private Sub EnvStringa(tipo As Byte, nuovo As String, vecchio As String)
        Dim m As New MemoryStream
        m.WriteByte(tipo) : BVarChar(m, nuovo) : BVarChar(m, vecchio)
        Token(&HE3, m.ToArray())
    End Sub

    Private Shared Sub U16(m As Stream, v As Integer)
        m.WriteByte(CByte(v And &HFF)) : m.WriteByte(CByte((v >> 8) And &HFF))
    End Sub

    Private Shared Sub BVarChar(m As Stream, s As String)
        If s Is Nothing Then s = ""
        If s.Length > 255 Then s = s.Substring(0, 255)
        m.WriteByte(CByte(s.Length))
        Dim b = Encoding.Unicode.GetBytes(s) : m.Write(b, 0, b.Length)
    End Sub

    Private Shared Function ByteDecimale(precisione As Integer) As Integer
        Return If(precisione <= 9, 5, If(precisione <= 19, 9, If(precisione <= 28, 13, 17)))
    End Function

    Private Shared Sub TipoInfo(m As Stream, c As Colonna)
        Select Case c.Tipo
            Case TipoTds.Int1 : m.WriteByte(&H26) : m.WriteByte(1)
            Case TipoTds.Int2 : m.WriteByte(&H26) : m.WriteByte(2)
            Case TipoTds.Int4 : m.WriteByte(&H26) : m.WriteByte(4)
            Case TipoTds.Int8 : m.WriteByte(&H26) : m.WriteByte(8)
            Case TipoTds.Bit : m.WriteByte(&H68) : m.WriteByte(1)
            Case TipoTds.Flt4 : m.WriteByte(&H6D) : m.WriteByte(4)
            Case TipoTds.Flt8 : m.WriteByte(&H6D) : m.WriteByte(8)
            ' MariaDB DATETIME and TIMESTAMP values all go out as datetime, rounded to its
            ' 1/300-second steps even when microseconds are stored.
            Case TipoTds.DataOra : m.WriteByte(&H6F) : m.WriteByte(8)
            Case TipoTds.Data : m.WriteByte(&H28)
            Case TipoTds.Dec
                m.WriteByte(&H6A) : m.WriteByte(CByte(ByteDecimale(c.Precisione)))
                m.WriteByte(CByte(c.Precisione)) : m.WriteByte(CByte(c.Scala))
            Case TipoTds.Testo
                ' Every text column goes out as NVARCHAR, while SQL Server reports VARCHAR or CHAR
                ' for columns declared that way.
                m.WriteByte(&HE7)
                U16(m, If(c.Lunghezza < 0 OrElse c.Lunghezza > 4000, &HFFFF, Math.Max(1, c.Lunghezza) * 2))
                m.Write(Collazione, 0, 5)
            Case TipoTds.Binario
                m.WriteByte(&HA5)
                U16(m, If(c.Lunghezza < 0 OrElse c.Lunghezza > 8000, &HFFFF, Math.Max(1, c.Lunghezza)))
        End Select
    End Sub

    Private Shared ReadOnly Base1900 As New DateTime(1900, 1, 1)

    Private Shared Sub Valore(m As Stream, c As Colonna, v As Object)
        Dim nullo = v Is Nothing OrElse TypeOf v Is DBNull
        Dim plp = (c.Tipo = TipoTds.Testo AndAlso (c.Lunghezza < 0 OrElse c.Lunghezza > 4000)) OrElse
                  (c.Tipo = TipoTds.Binario AndAlso (c.Lunghezza < 0 OrElse c.Lunghezza > 8000))
        If nullo Then
            If plp Then
                m.Write(BitConverter.GetBytes(ULong.MaxValue), 0, 8)
            ElseIf c.Tipo = TipoTds.Testo OrElse c.Tipo = TipoTds.Binario Then
                U16(m, &HFFFF)
            Else
                m.WriteByte(0)
            End If
            Return
        End If
        Dim b As Byte()
        Select Case c.Tipo
            Case TipoTds.Int1 : b = {CByte(Convert.ToInt64(v) And &HFF)}
            Case TipoTds.Int2 : b = BitConverter.GetBytes(Convert.ToInt16(v))
            Case TipoTds.Int4 : b = BitConverter.GetBytes(Convert.ToInt32(v))
            Case TipoTds.Int8 : b = BitConverter.GetBytes(Convert.ToInt64(If(TypeOf v Is ULong, CLng(Math.Min(CULng(v), Long.MaxValue)), v)))
            Case TipoTds.Bit : b = {If(ABooleano(v), CByte(1), CByte(0))}
            Case TipoTds.Flt4 : b = BitConverter.GetBytes(Convert.ToSingle(v))
            Case TipoTds.Flt8 : b = BitConverter.GetBytes(Convert.ToDouble(v))
            Case TipoTds.DataOra
                Dim dt = ADataOra(v)
                Dim giorni = CInt(Math.Floor((dt.Date - Base1900).TotalDays))
                Dim tick = CLng(Math.Round(dt.TimeOfDay.Ticks / 10000D * 0.3D))
                If tick >= 25920000 Then tick = 0 : giorni += 1
                b = New Byte(7) {}
                Array.Copy(BitConverter.GetBytes(giorni), 0, b, 0, 4)
                Array.Copy(BitConverter.GetBytes(CUInt(tick)), 0, b, 4, 4)
            Case TipoTds.Data
                Dim g = CInt((ADataOra(v).Date - DateTime.MinValue).TotalDays)
                b = {CByte(g And &HFF), CByte((g >> 8) And &HFF), CByte((g >> 16) And &HFF)}
            Case TipoTds.Dec
                b = CodificaDecimale(Convert.ToDecimal(v), c.Precisione, c.Scala)
            Case TipoTds.Testo
                Dim s = If(TypeOf v Is Byte(), Encoding.UTF8.GetString(DirectCast(v, Byte())), Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))
                b = Encoding.Unicode.GetBytes(s)
            Case Else
                b = If(TypeOf v Is Byte(), DirectCast(v, Byte()), Encoding.UTF8.GetBytes(Convert.ToString(v)))
        End Select
        If plp Then
            m.Write(BitConverter.GetBytes(CULng(b.Length)), 0, 8)
            If b.Length > 0 Then m.Write(BitConverter.GetBytes(b.Length), 0, 4) : m.Write(b, 0, b.Length)
            m.Write(BitConverter.GetBytes(0), 0, 4)
        ElseIf c.Tipo = TipoTds.Testo OrElse c.Tipo = TipoTds.Binario Then
            U16(m, b.Length) : m.Write(b, 0, b.Length)
        Else
            m.WriteByte(CByte(b.Length)) : m.Write(b, 0, b.Length)
        End If
    End Sub

    Public Shared Function ABooleano(v As Object) As Boolean
        If TypeOf v Is Boolean Then Return CBool(v)
        If TypeOf v Is String Then
            Dim s = CStr(v).Trim()
            If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return True
            If s.Equals("false", StringComparison.OrdinalIgnoreCase) OrElse s = "" Then Return False
            Return Val(s) <> 0
        End If
        If TypeOf v Is Byte() Then Return DirectCast(v, Byte()).Any(Function(x) x <> 0)
        Return Convert.ToDouble(v) <> 0
    End Function

    Private Shared Function ADataOra(v As Object) As DateTime
        If TypeOf v Is DateTime Then Return CDate(v)
        If TypeOf v Is DateOnly Then Return DirectCast(v, DateOnly).ToDateTime(TimeOnly.MinValue)
        If TypeOf v Is TimeSpan Then Return Base1900 + DirectCast(v, TimeSpan)
        Return DateTime.Parse(Convert.ToString(v), Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function CodificaDecimale(d As Decimal, precisione As Integer, scala As Integer) As Byte()
        Dim bits = Decimal.GetBits(d)
        Dim scalaAtt = (bits(3) >> 16) And &HFF
        ' the three words are unsigned: CUInt of a word with its top bit set would overflow
        Dim mant = New BigInteger(CLng(bits(0)) And &HFFFFFFFFL) + (New BigInteger(CLng(bits(1)) And &HFFFFFFFFL) << 32) + (New BigInteger(CLng(bits(2)) And &HFFFFFFFFL) << 64)
        If scala > scalaAtt Then
            mant *= BigInteger.Pow(10, scala - scalaAtt)
        ElseIf scala < scalaAtt Then
            Dim div = BigInteger.Pow(10, scalaAtt - scala)
            Dim resto As BigInteger
            mant = BigInteger.DivRem(mant, div, resto)
            If resto * 2 >= div Then mant += 1
        End If
        Dim n = ByteDecimale(precisione)
        Dim b(n - 1) As Byte
        b(0) = If(bits(3) < 0 AndAlso Not mant.IsZero, CByte(0), CByte(1))
        Dim raw = mant.ToByteArray()
        Array.Copy(raw, 0, b, 1, Math.Min(raw.Length, n - 1))
        Return b
    End Function
End Class

''' <summary>Reads the parameters of an RPC request (TYPE_INFO and value).</summary>
Friend Class LettoreRpc
    Private ReadOnly d As Byte()
    Private p As Integer

    Public Sub New(dati As Byte(), inizio As Integer)
        d = dati : p = inizio
    End Sub

    Public ReadOnly Property Resto As Integer
        Get
            Return d.Length - p
        End Get
    End Property
    Public Function Peek() As Byte
        Return d(p)
    End Function
    Public Function U8() As Integer
        p += 1 : Return d(p - 1)
    End Function
    Public Function U16() As Integer
        p += 2 : Return BitConverter.ToUInt16(d, p - 2)
    End Function
    Public Function I32() As Integer
        p += 4 : Return BitConverter.ToInt32(d, p - 4)
    End Function
    Public Function Bytes(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Array.Copy(d, p, b, 0, n) : p += n
        Return b
    End Function
    Public Function Unicode(caratteri As Integer) As String
        Dim s = Encoding.Unicode.GetString(d, p, caratteri * 2)
        p += caratteri * 2
        Return s
    End Function

    Private Function Plp() As Byte()
        Dim tot = BitConverter.ToUInt64(d, p) : p += 8
        If tot = ULong.MaxValue Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            ms.Write(d, p, n) : p += n
        Loop
        Return ms.ToArray()
    End Function

    Private Shared Function Intero(b As Byte()) As Long
        Select Case b.Length
            Case 1 : Return b(0)
            Case 2 : Return BitConverter.ToInt16(b, 0)
            Case 4 : Return BitConverter.ToInt32(b, 0)
            Case Else : Return BitConverter.ToInt64(b, 0)
        End Select
    End Function

    Private Shared Function Denaro(b As Byte()) As Decimal
        If b.Length = 4 Then Return BitConverter.ToInt32(b, 0) / 10000D
        Dim v = (CLng(BitConverter.ToInt32(b, 0)) << 32) Or CLng(BitConverter.ToUInt32(b, 4))
        Return v / 10000D
    End Function

    Private Shared Function DataOra(b As Byte()) As DateTime
        If b.Length = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
        Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddTicks(CLng(Math.Round(BitConverter.ToUInt32(b, 4) * 100000D / 3D)))
    End Function

    Private Shared Function Tempo(b As Byte(), scala As Integer) As TimeSpan
        Dim v As Long = 0
        For i = b.Length - 1 To 0 Step -1 : v = (v << 8) Or b(i) : Next
        For i = scala To 6 : v *= 10 : Next
        Return TimeSpan.FromTicks(v)
    End Function

    Private Shared Function Giorni(b As Byte(), da As Integer) As DateTime
        Return DateTime.MinValue.AddDays(b(da) Or (CInt(b(da + 1)) << 8) Or (CInt(b(da + 2)) << 16))
    End Function

    ''' <summary>Reads one TYPE_INFO followed by its value; Nothing for NULL.</summary>
    Public Function Valore() As Object
        Dim t = U8()
        Select Case t
            Case &H1F : Return Nothing
            Case &H30 : Return CLng(U8())
            Case &H34 : Return Intero(Bytes(2))
            Case &H38 : Return Intero(Bytes(4))
            Case &H7F : Return Intero(Bytes(8))
            Case &H32 : Return U8() <> 0
            Case &H3B : Return CDbl(BitConverter.ToSingle(Bytes(4), 0))
            Case &H3E : Return BitConverter.ToDouble(Bytes(8), 0)
            Case &H3D : Return DataOra(Bytes(8))
            Case &H3A : Return DataOra(Bytes(4))
            Case &H3C : Return Denaro(Bytes(8))
            Case &H7A : Return Denaro(Bytes(4))
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' INTN BITN FLTN MONEYN DATETIMN GUID
                U8()
                Dim n = U8()
                If n = 0 Then Return Nothing
                Dim b = Bytes(n)
                Select Case t
                    Case &H26 : Return Intero(b)
                    Case &H68 : Return b(0) <> 0
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
                    Case &H6E : Return Denaro(b)
                    Case &H6F : Return DataOra(b)
                    Case Else : Return New Guid(b).ToString()
                End Select
            Case &H6A, &H6C, &H37, &H3F ' DECIMALN NUMERICN
                U8()
                U8() ' precision
                Dim scala = U8()
                Dim n = U8()
                If n = 0 Then Return Nothing
                Dim b = Bytes(n)
                Dim mag(n - 1) As Byte
                Array.Copy(b, 1, mag, 0, n - 1)
                Dim v = New BigInteger(mag)
                If b(0) = 0 Then v = -v
                Return Decimal.Parse(v.ToString(), Globalization.CultureInfo.InvariantCulture) / CDec(Math.Pow(10, scala))
            Case &H28 ' DATEN
                Dim n = U8()
                If n = 0 Then Return Nothing
                Return Giorni(Bytes(3), 0)
            Case &H29, &H2A, &H2B ' TIMEN DATETIME2N DATETIMEOFFSETN
                Dim scala = U8()
                Dim n = U8()
                If n = 0 Then Return Nothing
                Dim b = Bytes(n)
                Dim lt = If(scala <= 2, 3, If(scala <= 4, 4, 5))
                Dim ora = Tempo(b.Take(lt).ToArray(), scala)
                If t = &H29 Then Return ora
                Return Giorni(b, lt).Add(ora)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD ' (N)VARCHAR (N)CHAR VARBINARY BINARY
                Dim max = U16()
                Dim testo = t <> &HA5 AndAlso t <> &HAD
                ' The collation bytes are skipped and non-Unicode text is always read as Latin-1,
                ' while SQL Server decodes it with the collation the client sent.
                If testo Then Bytes(5)
                Dim b As Byte()
                If max = &HFFFF Then
                    b = Plp()
                Else
                    Dim n = U16()
                    b = If(n = &HFFFF, Nothing, Bytes(n))
                End If
                If b Is Nothing Then Return Nothing
                If Not testo Then Return b
                Return If(t = &HE7 OrElse t = &HEF, Encoding.Unicode.GetString(b), Encoding.Latin1.GetString(b))
            Case &H63, &H23, &H22 ' NTEXT TEXT IMAGE
                I32()
                If t <> &H22 Then Bytes(5)
                Dim n = I32()
                If n = -1 Then Return Nothing
                Dim b = Bytes(n)
                Return If(t = &H63, Encoding.Unicode.GetString(b), If(t = &H23, CObj(Encoding.Latin1.GetString(b)), b))
            Case Else
                Throw New NotSupportedException("Tipo di parametro TDS non gestito: 0x" & t.ToString("X2"))
        End Select
    End Function
End Class
