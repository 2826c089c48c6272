' Stand-in del servizio di sincronizzazione tra sedi (WSSincrEmpty). È l'archivio centrale delle sedi: un database
' (WSSincr) con le stesse tabelle dell'archivio del programma, copiate vuote dal database modello (AMDatabase) alla
' partenza. Esegue i testi SQL che il programma invia (_sql_comando, _DataSet, _sqlScalar_*) e scrive le righe
' delle operazioni strutturate (SQL_RegistraNuovoDoc, RegistraMovimenti, ...) secondo MappeSincronizzazione.
Public Class ServizioSincronizzazione
    Implements IServizio

    Private ReadOnly _db As Archivio
    Private ReadOnly _modello As String
    Private _pronto As Boolean

    Public Sub New(db As Archivio, modello As String)
        _db = db
        _modello = modello
    End Sub

    Public Sub Prepara() Implements IServizio.Prepara
        Try
            _db.CreaDatabase()
            _db.CopiaStruttura(_modello)
            ' Le sedi aggiornano (UPDATE senza WHERE) e leggono l'unica riga di stato della sincronizzazione.
            If _db.EsisteTabella("TabStatoSincr") AndAlso CInt(If(_db.Scalare("SELECT COUNT(*) FROM " & _db.Quota("TabStatoSincr")), 0)) = 0 Then
                _db.Comando("INSERT INTO " & _db.Quota("TabStatoSincr") & " (" & _db.Quota("SincrInCorso") & ") VALUES (0)")
            End If
            _pronto = True
        Catch ex As Exception
            Console.WriteLine("Sincronizzazione: archivio non pronto (" & ex.Message & ")")
        End Try
    End Sub

    Public Function Esegui(operazione As String, parametri As List(Of KeyValuePair(Of String, String))) As Object Implements IServizio.Esegui
        ' Se all'avvio l'archivio modello non c'era ancora, la struttura si copia alla prima chiamata.
        If Not _pronto Then Prepara()
        Dim sql As String = If(parametri.Count > 0, parametri(0).Value, Nothing)
        Select Case operazione
            Case "_LoginSQL"
                ' dbname, dbhost, user, pass: l'archivio centrale resta su questo server, cambia solo il database.
                If Not String.IsNullOrWhiteSpace(sql) AndAlso Not sql.Equals(_db.NomeDatabase, StringComparison.OrdinalIgnoreCase) Then
                    _db.CambiaDatabase(sql.Trim())
                    Prepara()
                End If
                Return Nothing
            Case "_sql_comando"
                _db.Comando(sql)
                Return Nothing
            Case "_DataSet", "_DataSetListini"
                Return _db.LeggiDataSet(sql, parametri(1).Value)
            Case "_sqlScalar_int"
                Return CInt(If(_db.Scalare(sql), 0))
            Case "_sqlScalar_dec"
                Return CDec(If(_db.Scalare(sql), 0D))
            Case "_sqlScalar_dbl"
                Return CDbl(If(_db.Scalare(sql), 0.0))
            Case "sqlScalar_bit"
                Return CBool(If(_db.Scalare(sql), False))
            Case "sqlScalar_str"
                Return CStr(_db.Scalare(sql))
        End Select
        Dim op As OperazioneTabella = MappeSincronizzazione.Operazioni.FirstOrDefault(Function(o) o.Nome = operazione)
        If op Is Nothing Then Throw New InvalidOperationException("Operazione non gestita dal servizio di sincronizzazione: " & operazione)
        Return op.Esegui(_db, parametri)
    End Function

End Class

''' <summary>
''' Un'operazione strutturata: scrive una riga di Tabella (INSERT, o UPDATE sulla colonna chiave) con i parametri
''' ricevuti, ciascuno nella sua colonna. Le colonne che la tabella dell'archivio non ha sono tralasciate.
''' Un INSERT con ColonnaID restituisce l'ID della riga nuova.
''' </summary>
Public Class OperazioneTabella
    Public ReadOnly Nome As String, Tabella As String, Aggiorna As Boolean, ColonnaID As String
    Private ReadOnly _mappa As New List(Of (Parametro As String, Tipo As String, Colonna As String))

    Public Sub New(nome As String, tabella As String, aggiorna As Boolean, colonnaID As String, mappa As String)
        Me.Nome = nome : Me.Tabella = tabella : Me.Aggiorna = aggiorna : Me.ColonnaID = colonnaID
        For Each voce In mappa.Split(";"c)
            Dim p = voce.Split("="c), pt = p(0).Split(":"c)
            _mappa.Add((pt(0), pt(1), p(1)))
        Next
    End Sub

    Public Function Esegui(db As Archivio, parametri As List(Of KeyValuePair(Of String, String))) As Object
        Dim esistenti = New HashSet(Of String)(db.Colonne(Tabella), StringComparer.OrdinalIgnoreCase)
        Dim ricevuti = parametri.GroupBy(Function(p) p.Key).ToDictionary(Function(g) g.Key, Function(g) g.First().Value)
        Dim colonne As New List(Of String), valori As New List(Of Data.Common.DbParameter)
        Dim chiave As Data.Common.DbParameter = Nothing
        For Each m In _mappa
            If Not esistenti.Contains(m.Colonna) OrElse colonne.Contains(m.Colonna) Then Continue For
            Dim testo As String = Nothing
            ricevuti.TryGetValue(m.Parametro, testo)
            Dim p = db.Parametro("p" & (valori.Count + If(chiave Is Nothing, 0, 1)), Valore.Converti(m.Tipo, testo))
            If Aggiorna AndAlso m.Colonna.Equals(ColonnaID, StringComparison.OrdinalIgnoreCase) Then
                chiave = p
            Else
                colonne.Add(m.Colonna)
                valori.Add(p)
            End If
        Next
        If Aggiorna Then
            If chiave Is Nothing Then Throw New InvalidOperationException(Nome & ": chiave " & ColonnaID & " mancante")
            Dim assegna = colonne.Select(Function(c, i) db.Quota(c) & " = " & valori(i).ParameterName)
            db.Comando("UPDATE " & db.Quota(Tabella) & " SET " & String.Join(", ", assegna) & " WHERE " & db.Quota(ColonnaID) & " = " & chiave.ParameterName,
                       valori.Concat({chiave}).ToList())
            Return Nothing
        End If
        db.Comando("INSERT INTO " & db.Quota(Tabella) & " (" & String.Join(", ", colonne.Select(Function(c) db.Quota(c))) & ") VALUES (" &
                   String.Join(", ", valori.Select(Function(v) v.ParameterName)) & ")", valori)
        If String.IsNullOrEmpty(ColonnaID) Then Return Nothing
        Return CInt(If(db.Scalare("SELECT MAX(" & db.Quota(ColonnaID) & ") FROM " & db.Quota(Tabella)), 0))
    End Function
End Class
