' SQL Server stand-in, translator: splits a T-SQL batch into statements (IF/ELSE, BEGIN…END
' blocks, statements with or without ';') and rewrites each statement that ObveVik sends into
' MariaDB's dialect. What the rewriting needs to know about the current database comes from
' IContesto (Sessione in Storage.vb).
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Public Enum TT
    Parola
    Nome
    Stringa
    Numero
    Variabile
    Simbolo
    Gruppo
    Grezzo      ' already MariaDB text
End Enum

''' <summary>A token; a parenthesised group is one node holding its content.</summary>
Public Class Nodo
    Public Tipo As TT
    Public Testo As String
    Public Spazio As Boolean
    Public Figli As List(Of Nodo)
    Public Testuale As Boolean      ' Grezzo that yields a string

    Public Function E(ParamArray parole() As String) As Boolean
        If Tipo <> TT.Parola Then Return False
        For Each p In parole
            If String.Equals(Testo, p, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
    Public Function S(simbolo As String) As Boolean
        Return Tipo = TT.Simbolo AndAlso Testo = simbolo
    End Function
    Public ReadOnly Property Ident As Boolean
        Get
            Return Tipo = TT.Nome OrElse (Tipo = TT.Parola AndAlso Not Traduttore.Riservate.Contains(Testo))
        End Get
    End Property
    Public Shared Function Raw(testo As String, Optional spazio As Boolean = True, Optional testuale As Boolean = False) As Nodo
        Return New Nodo With {.Tipo = TT.Grezzo, .Testo = testo, .Spazio = spazio, .Testuale = testuale}
    End Function
End Class

''' <summary>One statement of a batch.</summary>
Public Class Istruzione
    Public Tipo As String            ' SEMPLICE, IF, BLOCCO
    Public Token As List(Of Nodo)
    Public Allora As Istruzione
    Public Altrimenti As Istruzione
    Public Figli As New List(Of Istruzione)
End Class

''' <summary>What Sessione does for one statement.</summary>
Public Class Azione
    Public Genere As String = "SQL"  ' SQL USE CREATEDB DROPDB BEGIN COMMIT ROLLBACK SAVE SET NULLA RETURN BATCH
    Public Sql As New List(Of String)
    Public Nome As String
    Public Valore As String
    Public Comando As Integer
    Public Assegna As Boolean        ' SELECT @x = …: no result set
    Public Ddl As Boolean
End Class

Public Interface IContesto
    ReadOnly Property Database As String
    ReadOnly Property Parametri As Dictionary(Of String, Object)
    ReadOnly Property TranCount As Integer
    Function TipoColonna(nome As String) As Integer   ' 1 text, -1 not text, 0 unknown
    Property TipoVariabile(nome As String) As String
    Function InfoColonna(tabella As String, colonna As String) As String()   ' {default, extra, comment, key, "T" for text, data type}
    Function TipoVincolo(tabella As String, nome As String) As String
    Function ByteRiga(tabella As String) As Integer
End Interface

Public Class ErroreTsql
    Inherits Exception
    Public Numero As Integer
    Public Sub New(numero As Integer, messaggio As String)
        MyBase.New(messaggio)
        Me.Numero = numero
    End Sub
End Class

Public Class Traduttore
    Private ReadOnly ctx As IContesto

    Public Sub New(contesto As IContesto)
        ctx = contesto
    End Sub

    Friend Shared ReadOnly Riservate As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "ON", "AS", "THEN", "ELSE", "WHEN", "CASE", "END", "SET", "BY", "HAVING",
        "VALUES", "IN", "LIKE", "IS", "NULL", "BETWEEN", "JOIN", "INNER", "LEFT", "RIGHT", "OUTER", "FULL", "CROSS", "ORDER", "GROUP",
        "UNION", "ALL", "DISTINCT", "EXISTS", "INTO", "UPDATE", "INSERT", "DELETE", "ASC", "DESC", "TOP", "LIMIT", "OFFSET",
        "ESCAPE", "IF", "WHILE", "RETURN", "PRINT", "DECLARE", "BEGIN", "CREATE", "ALTER", "DROP", "TABLE", "VIEW", "INDEX",
        "ADD", "COLUMN", "CONSTRAINT", "PRIMARY", "KEY", "FOREIGN", "REFERENCES", "DEFAULT", "UNIQUE", "CHECK", "WITH",
        "EXEC", "EXECUTE", "USE", "GO", "FOR", "OVER", "PARTITION", "EXCEPT", "INTERSECT", "APPLY", "PIVOT", "COLLATE", "FETCH",
        "NEXT", "ROWS", "ROW", "ONLY", "IDENTITY", "CLUSTERED", "NONCLUSTERED", "TRAN", "TRANSACTION", "COMMIT", "ROLLBACK"}

    Private Shared ReadOnly Inizi As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "IF", "ELSE", "BEGIN", "END", "DECLARE", "SET", "EXEC",
        "EXECUTE", "USE", "MERGE", "TRUNCATE", "WITH", "PRINT", "RETURN", "COMMIT", "ROLLBACK", "SAVE", "DBCC", "GO", "GRANT"}

    ' ================= tokens =================

    Public Shared Function Tokenizza(sql As String) As List(Of Nodo)
        Dim r As New List(Of Nodo)
        Dim i = 0, n = sql.Length
        Dim spazio = False
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then spazio = True : i += 1 : Continue While
            If c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf(0) : i += 1 : End While
                spazio = True : Continue While
            End If
            If c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim livello = 1 : i += 2
                While i < n AndAlso livello > 0
                    If sql(i) = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then livello += 1 : i += 1
                    If sql(i) = "*"c AndAlso i + 1 < n AndAlso sql(i + 1) = "/"c Then livello -= 1 : i += 1
                    i += 1
                End While
                spazio = True : Continue While
            End If
            Dim t As New Nodo With {.Spazio = spazio}
            spazio = False
            If (c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c Then i += 1 : c = "'"c
            If c = "'"c Then
                t.Tipo = TT.Stringa : t.Testo = Delimitato(sql, i, "'"c, "'"c)
            ElseIf c = "["c Then
                t.Tipo = TT.Nome : t.Testo = Delimitato(sql, i, "["c, "]"c)
            ElseIf c = """"c Then
                t.Tipo = TT.Nome : t.Testo = Delimitato(sql, i, """"c, """"c)
            ElseIf c = "`"c Then
                t.Tipo = TT.Nome : t.Testo = Delimitato(sql, i, "`"c, "`"c)
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                Dim j = i
                If c = "0"c AndAlso i + 1 < n AndAlso (sql(i + 1) = "x"c OrElse sql(i + 1) = "X"c) Then
                    j += 2
                    While j < n AndAlso Uri.IsHexDigit(sql(j)) : j += 1 : End While
                Else
                    While j < n AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c) : j += 1 : End While
                    If j < n AndAlso (sql(j) = "e"c OrElse sql(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(sql(j + 1)) OrElse ((sql(j + 1) = "-"c OrElse sql(j + 1) = "+"c) AndAlso j + 2 < n AndAlso Char.IsDigit(sql(j + 2)))) Then
                        j += 2
                        While j < n AndAlso Char.IsDigit(sql(j)) : j += 1 : End While
                    End If
                End If
                t.Tipo = TT.Numero : t.Testo = sql.Substring(i, j - i) : i = j
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "$"c OrElse sql(j) = "@"c OrElse sql(j) = "#"c) : j += 1 : End While
                t.Testo = sql.Substring(i, j - i) : i = j
                t.Tipo = If(c = "@"c, TT.Variabile, TT.Parola)
            Else
                Dim due = If(i + 1 < n, sql.Substring(i, 2), "")
                If due = "<>" OrElse due = "!=" OrElse due = "<=" OrElse due = ">=" OrElse due = "!<" OrElse due = "!>" OrElse due = "+=" OrElse due = "-=" Then
                    t.Testo = due : i += 2
                Else
                    t.Testo = c : i += 1
                End If
                t.Tipo = TT.Simbolo
            End If
            r.Add(t)
        End While
        Return Raggruppa(r)
    End Function

    Private Shared Function Delimitato(sql As String, ByRef i As Integer, apre As Char, chiude As Char) As String
        Dim sb As New StringBuilder
        i += 1
        While i < sql.Length
            If sql(i) = chiude Then
                If i + 1 < sql.Length AndAlso sql(i + 1) = chiude Then
                    sb.Append(chiude) : i += 2 : Continue While
                End If
                i += 1
                Return sb.ToString()
            End If
            sb.Append(sql(i)) : i += 1
        End While
        Throw New ErroreTsql(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
    End Function

    Private Shared Function Raggruppa(piatti As List(Of Nodo)) As List(Of Nodo)
        Dim pila As New Stack(Of List(Of Nodo))
        Dim cur As New List(Of Nodo)
        For Each t In piatti
            If t.S("(") Then
                Dim g As New Nodo With {.Tipo = TT.Gruppo, .Spazio = t.Spazio, .Figli = New List(Of Nodo)}
                cur.Add(g) : pila.Push(cur) : cur = g.Figli
            ElseIf t.S(")") Then
                If pila.Count = 0 Then Throw New ErroreTsql(102, "Incorrect syntax near ')'.")
                cur = pila.Pop()
            Else
                cur.Add(t)
            End If
        Next
        If pila.Count > 0 Then Throw New ErroreTsql(102, "Incorrect syntax: missing ')'.")
        Return cur
    End Function

    Public Shared Function Scrivi(l As IEnumerable(Of Nodo)) As String
        Dim sb As New StringBuilder
        Dim prec As Nodo = Nothing
        For Each t In l
            ' no space between a function name and its arguments: COUNT (*) → COUNT(*)
            Dim chiamata = t.Tipo = TT.Gruppo AndAlso prec IsNot Nothing AndAlso prec.Tipo = TT.Parola AndAlso Not Riservate.Contains(prec.Testo)
            Dim attacca = Not t.Spazio AndAlso sb.Length > 0 AndAlso (Char.IsLetterOrDigit(sb(sb.Length - 1)) OrElse sb(sb.Length - 1) = "_"c) AndAlso
                          (t.Tipo = TT.Parola OrElse t.Tipo = TT.Numero OrElse (t.Tipo = TT.Grezzo AndAlso t.Testo.Length > 0 AndAlso Char.IsLetterOrDigit(t.Testo(0))))
            If (t.Spazio OrElse attacca) AndAlso sb.Length > 0 AndAlso Not chiamata Then sb.Append(" "c)
            prec = t
            Select Case t.Tipo
                Case TT.Nome : sb.Append("`"c).Append(t.Testo.Replace("`", "``")).Append("`"c)
                Case TT.Stringa : sb.Append(Quota(t.Testo))
                Case TT.Gruppo : sb.Append("("c).Append(Scrivi(t.Figli)).Append(")"c)
                Case Else : sb.Append(t.Testo)
            End Select
        Next
        Return sb.ToString()
    End Function

    Public Shared Function Quota(s As String) As String
        Return "'" & s.Replace("'", "''") & "'"
    End Function

    Private Shared Function Virgole(l As List(Of Nodo)) As List(Of List(Of Nodo))
        Dim r As New List(Of List(Of Nodo)) From {New List(Of Nodo)}
        For Each t In l
            If t.S(",") Then r.Add(New List(Of Nodo)) Else r(r.Count - 1).Add(t)
        Next
        Return r
    End Function

    ' ================= statements =================

    Public Function Analizza(sql As String) As List(Of Istruzione)
        Dim l = Tokenizza(sql)
        Dim r As New List(Of Istruzione)
        Dim pos = 0
        While pos < l.Count
            Dim s = Prossima(l, pos)
            If s IsNot Nothing Then r.Add(s)
        End While
        Return r
    End Function

    Private Function Prossima(l As List(Of Nodo), ByRef pos As Integer) As Istruzione
        While pos < l.Count AndAlso l(pos).S(";") : pos += 1 : End While
        If pos >= l.Count Then Return Nothing
        Dim t = l(pos)
        Dim dopo = If(pos + 1 < l.Count, l(pos + 1), Nothing)
        If t.E("IF") Then
            pos += 1
            Dim s As New Istruzione With {.Tipo = "IF", .Token = Raccogli(l, pos, True)}
            s.Allora = Prossima(l, pos)
            While pos < l.Count AndAlso l(pos).S(";") : pos += 1 : End While
            If pos < l.Count AndAlso l(pos).E("ELSE") Then
                pos += 1
                s.Altrimenti = Prossima(l, pos)
            End If
            Return s
        End If
        If t.E("BEGIN") AndAlso Not (dopo IsNot Nothing AndAlso dopo.E("TRAN", "TRANSACTION", "DISTRIBUTED")) Then
            pos += 1
            Dim b As New Istruzione With {.Tipo = "BLOCCO"}
            Do
                While pos < l.Count AndAlso l(pos).S(";") : pos += 1 : End While
                If pos >= l.Count Then Throw New ErroreTsql(102, "Incorrect syntax: BEGIN without END.")
                If l(pos).E("END") Then pos += 1 : Exit Do
                Dim f = Prossima(l, pos)
                If f IsNot Nothing Then b.Figli.Add(f)
            Loop
            Return b
        End If
        If t.E("END", "ELSE") Then Throw New ErroreTsql(156, "Incorrect syntax near the keyword '" & t.Testo.ToUpperInvariant() & "'.")
        ' GO is dropped here as a separator inside the batch text. SQL Server instead rejects GO
        ' sent in a batch with a syntax error, because only client tools split batches on it.
        If t.E("GO") Then pos += 1 : Return Nothing
        Return New Istruzione With {.Tipo = "SEMPLICE", .Token = Raccogli(l, pos, False)}
    End Function

    ''' <summary>Takes the tokens of one statement (or of an IF condition) up to where the next begins.</summary>
    Private Function Raccogli(l As List(Of Nodo), ByRef pos As Integer, condizione As Boolean) As List(Of Nodo)
        Dim r As New List(Of Nodo)
        Dim casi = 0, haSet = False, haSelect = False, haValues = False
        Dim primo As String = ""
        While pos < l.Count
            Dim t = l(pos)
            If t.S(";") Then
                If Not condizione Then pos += 1
                Exit While
            End If
            If t.Tipo = TT.Parola Then
                Dim w = t.Testo.ToUpperInvariant()
                If w = "CASE" Then
                    casi += 1
                ElseIf w = "END" AndAlso casi > 0 Then
                    casi -= 1 : r.Add(t) : pos += 1 : Continue While
                End If
                If casi = 0 AndAlso (r.Count > 0 OrElse condizione) AndAlso Inizi.Contains(w) Then
                    Dim prec = If(r.Count > 0, r(r.Count - 1), Nothing)
                    Dim succ = If(pos + 1 < l.Count, l(pos + 1), Nothing)
                    If condizione OrElse Not Continua(w, primo, prec, succ, haSet, haSelect, haValues) Then Exit While
                End If
                If r.Count = 0 Then primo = w
                If w = "SET" Then haSet = True
                If w = "SELECT" Then haSelect = True
                If w = "VALUES" Then haValues = True
            End If
            r.Add(t) : pos += 1
        End While
        Return r
    End Function

    Private Shared Function Continua(w As String, primo As String, prec As Nodo, succ As Nodo, haSet As Boolean, haSelect As Boolean, haValues As Boolean) As Boolean
        If primo = "MERGE" Then Return w <> "GO"
        If prec IsNot Nothing AndAlso w = "SELECT" AndAlso prec.E("UNION", "ALL", "EXCEPT", "INTERSECT", "AS") Then Return True
        If prec IsNot Nothing AndAlso (w = "DELETE" OrElse w = "UPDATE") AndAlso prec.E("ON") Then Return True
        Select Case w
            Case "SELECT"
                Return (primo = "INSERT" AndAlso Not haValues AndAlso Not haSelect) OrElse (primo = "WITH" AndAlso Not haSelect) OrElse primo = "DECLARE"
            Case "SET"
                Return (primo = "UPDATE" AndAlso Not haSet) OrElse primo = "ALTER" OrElse (prec IsNot Nothing AndAlso prec.E("DELETE", "UPDATE"))
            Case "INSERT", "UPDATE", "DELETE"
                Return primo = "WITH" AndAlso Not haSelect
            Case "DROP"
                Return primo = "ALTER" AndAlso Not (succ IsNot Nothing AndAlso succ.E("TABLE", "VIEW", "INDEX", "DATABASE", "PROCEDURE", "FUNCTION", "TRIGGER"))
            Case "ALTER"
                Return primo = "ALTER" AndAlso succ IsNot Nothing AndAlso succ.E("COLUMN")
            Case "WITH"
                Return True
        End Select
        Return False
    End Function

    ' ================= one statement =================

    Public Function Condizione(l As List(Of Nodo)) As String
        Dim c = Copia(l)
        Espressioni(c)
        Return "SELECT CASE WHEN " & Scrivi(c) & " THEN 1 ELSE 0 END"
    End Function

    Private Shared Function Copia(l As List(Of Nodo)) As List(Of Nodo)
        Return l.Select(Function(n) New Nodo With {.Tipo = n.Tipo, .Testo = n.Testo, .Spazio = n.Spazio, .Testuale = n.Testuale,
                                                    .Figli = If(n.Figli Is Nothing, Nothing, Copia(n.Figli))}).ToList()
    End Function

    Public Function Traduci(orig As List(Of Nodo)) As Azione
        Dim l = Copia(orig)
        Dim a As New Azione
        Dim w = If(l(0).Tipo = TT.Parola, l(0).Testo.ToUpperInvariant(), "")
        Dim p1 = If(l.Count > 1, l(1), New Nodo)
        Select Case w
            Case "USE"
                a.Genere = "USE" : a.Nome = l(1).Testo
            Case "BEGIN"
                a.Genere = "BEGIN"
            Case "COMMIT"
                a.Genere = "COMMIT"
            Case "ROLLBACK"
                a.Genere = "ROLLBACK"
                Dim nome = l.Skip(1).FirstOrDefault(Function(x) Not x.E("TRAN", "TRANSACTION", "WORK"))
                If nome IsNot Nothing Then a.Nome = nome.Testo
            Case "SAVE"
                a.Genere = "SAVE" : a.Nome = l(l.Count - 1).Testo
            Case "BACKUP", "RESTORE"
                ' BACKUP DATABASE [x] TO DISK = N'file' …, RESTORE DATABASE [x] FROM DISK = N'file' …: Sessione writes and reads the file
                Dim file = l.FirstOrDefault(Function(x) x.Tipo = TT.Stringa)
                If Not p1.E("DATABASE") OrElse l.Count < 3 OrElse file Is Nothing Then Throw New ErroreTsql(102, "Incorrect syntax near '" & l(0).Testo & "'.")
                a.Genere = w : a.Nome = l(2).Testo : a.Valore = file.Testo
            ' PRINT, DBCC, GRANT and CHECKPOINT produce no SQL here, so PRINT sends no message and
            ' GRANT changes no permission. SQL Server returns the PRINT text as an informational
            ' message and carries out the others.
            Case "PRINT", "DBCC", "GRANT", "GO", "CHECKPOINT"
                a.Genere = "NULLA"
            Case "RETURN"
                a.Genere = "RETURN"
            Case "DECLARE"
                Dichiara(l, a)
            Case "SET"
                If p1.Tipo = TT.Variabile Then
                    Espressioni(l)
                    If l.Count > 2 AndAlso l(2).S("=") Then l(2).Testo = ":="
                    a.Sql.Add(Scrivi(l))
                Else
                    a.Genere = "SET" : a.Nome = p1.Testo.ToUpperInvariant()
                    a.Valore = If(l.Count > 2, If(l(l.Count - 1).Testo, "").ToUpperInvariant(), "")
                    ' SET TRANSACTION ISOLATION LEVEL produces no SQL here, so the isolation level
                    ' stays as it was. SQL Server applies it to the session.
                    If a.Nome = "TRANSACTION" Then a.Genere = "NULLA"
                End If
            Case "EXEC", "EXECUTE"
                Esegui(l, a)
            Case "CREATE"
                Crea(l, a)
            Case "ALTER"
                If p1.E("TABLE") Then
                    AlteraTabella(l, a)
                ElseIf p1.E("VIEW") Then
                    l(0).Testo = "CREATE OR REPLACE"
                    Vista(l, a)
                ElseIf p1.E("DATABASE") Then
                    ' ALTER DATABASE produces no SQL here, whatever its options. SQL Server
                    ' applies them.
                    a.Genere = "NULLA"
                Else
                    Throw New ErroreTsql(102, "Incorrect syntax near 'ALTER'.")
                End If
            Case "DROP"
                Elimina(l, a)
            Case "TRUNCATE"
                Espressioni(l) : a.Sql.Add(Scrivi(l)) : a.Ddl = True
            Case Else
                Dml(l, a, w)
        End Select
        Return a
    End Function

    Private Sub Dml(l As List(Of Nodo), a As Azione, w As String)
        Select Case w
            Case "INSERT" : a.Comando = ConnessioneTds.CMD_INSERT
            Case "UPDATE" : a.Comando = ConnessioneTds.CMD_UPDATE : AggiornaDa(l)
            Case "DELETE"
                a.Comando = ConnessioneTds.CMD_DELETE
                ' DELETE t WHERE … → DELETE FROM t WHERE …
                If l.Count > 1 AndAlso Not l(1).E("FROM", "TOP") AndAlso Not l.Skip(2).Any(Function(x) x.E("FROM")) Then l.Insert(1, Nodo.Raw("FROM"))
            Case "SELECT", "WITH", "" : a.Comando = ConnessioneTds.CMD_SELECT
            ' MERGE always raises an error here, while SQL Server executes it.
            Case "MERGE" : Throw New ErroreTsql(102, "MERGE is not supported by this server.")
            Case Else : Throw New ErroreTsql(2812, "Incorrect syntax near '" & l(0).Testo & "'.")
        End Select
        ' SELECT … INTO t FROM …: a new table from the query; SELECT TOP 0 * INTO t FROM u (structure only) keeps u's columns as they are
        Dim iInto = If(w = "SELECT", l.FindIndex(Function(x) x.E("INTO", "FROM")), -1)
        If iInto > 0 AndAlso l(iInto).E("INTO") Then
            Dim k = iInto + 1
            Dim nuova = Id(NomeOggetto(l, k))
            l.RemoveRange(iInto, k - iInto)
            a.Ddl = True : a.Comando = ConnessioneTds.CMD_INSERT
            ' For SELECT TOP 0 * INTO t FROM u, MariaDB's CREATE TABLE … LIKE copies u's indexes
            ' and keys as well as its columns. SQL Server's SELECT … INTO creates only the columns
            ' (with any identity property) and no indexes or constraints.
            If iInto = 4 AndAlso l(1).E("TOP") AndAlso Scrivi({l(2)}).Trim("(", ")") = "0" AndAlso l(3).S("*") AndAlso l(4).E("FROM") AndAlso Not l.Skip(5).Any(Function(x) x.Tipo = TT.Parola AndAlso Riservate.Contains(x.Testo)) Then
                Dim origine = l.Skip(5).ToList()
                Espressioni(origine)
                a.Sql.Add("CREATE TABLE " & nuova & " LIKE " & Scrivi(origine))
                Return
            End If
            l.Insert(0, Nodo.Raw("CREATE TABLE " & nuova & " AS", False))
            l(1).Spazio = True
        End If
        Espressioni(l)
        If w = "INSERT" OrElse w = "UPDATE" Then TestiInDate(l, w)
        If w = "SELECT" Then
            ' SELECT @x = expr, … assigns instead of returning rows
            Dim i = 1
            While i < l.Count AndAlso l(i).E("DISTINCT", "ALL") : i += 1 : End While
            If i + 1 < l.Count AndAlso l(i).Tipo = TT.Variabile AndAlso l(i + 1).S("=") Then
                a.Assegna = True
                For Each parte In PartiSelect(l)
                    If parte.Count > 1 AndAlso parte(0).Tipo = TT.Variabile AndAlso parte(1).S("=") Then parte(1).Testo = ":="
                Next
            End If
        End If
        a.Sql.Add(Scrivi(l))
    End Sub

    ''' <summary>INSERT t (…) VALUES (…), … and UPDATE t SET c = …: each text value goes through TestoInData with its column.</summary>
    Private Sub TestiInDate(l As List(Of Nodo), w As String)
        Dim i = If(l.Count > 1 AndAlso l(1).E("INTO"), 2, 1)
        Dim tab = NomeOggetto(l, i)
        If i + 1 >= l.Count Then Return
        If w = "UPDATE" AndAlso l(i).E("SET") Then
            Dim fine = l.FindIndex(i, Function(x) x.E("WHERE"))
            For Each parte In Virgole(l.GetRange(i + 1, If(fine < 0, l.Count, fine) - i - 1))
                If parte.Count = 3 AndAlso parte(1).S("=") Then TestoInData(tab, parte(0).Testo, parte(2))
            Next
        ElseIf w = "INSERT" AndAlso l(i).Tipo = TT.Gruppo AndAlso l(i + 1).E("VALUES") Then
            Dim colonne = Virgole(l(i).Figli)
            For Each riga In l.Skip(i + 2).TakeWhile(Function(x) x.Tipo = TT.Gruppo OrElse x.S(",")).Where(Function(x) x.Tipo = TT.Gruppo)
                Dim valori = Virgole(riga.Figli)
                For k = 0 To Math.Min(colonne.Count, valori.Count) - 1
                    If colonne(k).Count = 1 AndAlso valori(k).Count = 1 Then TestoInData(tab, colonne(k)(0).Testo, valori(k)(0))
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Text written to a date column is converted as SQL Server converts it for the program's
    ''' Italian login (date format dmy): '' and blanks are 1900-01-01, 'dd/MM/yyyy' is day first.
    ''' MariaDB would store its zero date for both.
    ''' </summary>
    Private Sub TestoInData(tab As String, colonna As String, v As Nodo)
        If v.Tipo <> TT.Stringa Then Return
        Dim data = If(v.Testo.Trim() = "", "1900-01-01", DataIso(v.Testo))
        If data = v.Testo Then Return
        Dim info = ctx.InfoColonna(tab, colonna)
        If info IsNot Nothing AndAlso (info(5) = "datetime" OrElse info(5) = "date") Then v.Testo = data
    End Sub

    ''' <summary>The select-list items of a SELECT at this level (first node of each item is shared with l).</summary>
    Private Shared Function PartiSelect(l As List(Of Nodo)) As List(Of List(Of Nodo))
        Dim fine = l.FindIndex(1, Function(x) x.E("FROM", "WHERE", "ORDER", "GROUP", "UNION"))
        If fine < 0 Then fine = l.Count
        Return Virgole(l.GetRange(1, fine - 1))
    End Function

    ''' <summary>UPDATE t SET … FROM t JOIN u … → UPDATE t JOIN u … SET t.… (MariaDB's multi-table form).</summary>
    Private Shared Sub AggiornaDa(l As List(Of Nodo))
        Dim iSet = l.FindIndex(Function(x) x.E("SET"))
        Dim iFrom = l.FindIndex(Function(x) x.E("FROM"))
        If iSet < 0 OrElse iFrom < iSet Then Return
        Dim iWhere = l.FindIndex(iFrom, Function(x) x.E("WHERE"))
        If iWhere < 0 Then iWhere = l.Count
        Dim bersaglio = l.GetRange(1, iSet - 1)
        Dim assegna = l.GetRange(iSet + 1, iFrom - iSet - 1)
        Dim origine = l.GetRange(iFrom + 1, iWhere - iFrom - 1)
        Dim resto = l.GetRange(iWhere, l.Count - iWhere)
        Dim nomeB = bersaglio(bersaglio.Count - 1).Testo
        Dim parti = Virgole(assegna)
        For Each parte In parti
            If parte.Count > 1 AndAlso parte(0).Ident AndAlso parte(1).S("=") Then
                parte.Insert(0, New Nodo With {.Tipo = TT.Nome, .Testo = nomeB, .Spazio = parte(0).Spazio})
                parte(1).Spazio = False
                parte.Insert(1, New Nodo With {.Tipo = TT.Simbolo, .Testo = "."})
            End If
        Next
        Dim nuove As New List(Of Nodo) From {l(0)}
        nuove.AddRange(origine)
        nuove.Add(l(iSet))
        Dim prima = True
        For Each parte In parti
            If Not prima Then nuove.Add(New Nodo With {.Tipo = TT.Simbolo, .Testo = ","})
            nuove.AddRange(parte) : prima = False
        Next
        nuove.AddRange(resto)
        l.Clear() : l.AddRange(nuove)
    End Sub

    Private Sub Dichiara(l As List(Of Nodo), a As Azione)
        For Each parte In Virgole(l.Skip(1).ToList())
            If parte.Count = 0 OrElse parte(0).Tipo <> TT.Variabile Then Continue For
            Dim i = 1
            If i < parte.Count AndAlso parte(i).E("AS") Then i += 1
            Dim tipo = If(i < parte.Count, parte(i).Testo.ToLowerInvariant(), "")
            ctx.TipoVariabile(parte(0).Testo) = tipo
            Dim iUg = parte.FindIndex(Function(x) x.S("="))
            Dim valore = "NULL"
            If iUg > 0 Then
                Dim v = parte.Skip(iUg + 1).ToList()
                Espressioni(v)
                valore = Scrivi(v)
            End If
            a.Sql.Add("SET " & parte(0).Testo & " = " & valore)
        Next
        If a.Sql.Count = 0 Then a.Genere = "NULLA"
    End Sub

    Private Sub Esegui(l As List(Of Nodo), a As Azione)
        ' EXEC('text'): the text runs as a batch of its own
        If l.Count = 2 AndAlso l(1).Tipo = TT.Gruppo Then a.Genere = "BATCH" : a.Valore = ValoreTesto(l(1).Figli) : Return
        Dim i = 1
        If i < l.Count AndAlso l(i).Tipo = TT.Variabile AndAlso i + 1 < l.Count AndAlso l(i + 1).S("=") Then i += 2
        Dim nome = ""
        While i < l.Count AndAlso (l(i).Ident OrElse l(i).S("."))
            nome = If(l(i).S("."), "", l(i).Testo) : i += 1
        End While
        Dim args = Virgole(l.Skip(i).ToList()).Where(Function(x) x.Count > 0).ToList()
        For Each x In args : Espressioni(x) : Next
        Select Case nome.ToLowerInvariant()
            Case "sp_rename"
                Dim vecchio = ValoreTesto(args(0)), nuovo = ValoreTesto(args(1))
                Dim tipo = If(args.Count > 2, ValoreTesto(args(2)).ToUpperInvariant(), "")
                Dim parti = vecchio.Replace("[", "").Replace("]", "").Split("."c)
                a.Ddl = True
                If tipo = "COLUMN" Then
                    Dim tab = parti(parti.Length - 2), col = parti(parti.Length - 1)
                    a.Sql.Add("ALTER TABLE " & Id(tab) & " RENAME COLUMN " & Id(col) & " TO " & Id(nuovo))
                ElseIf tipo = "INDEX" Then
                    a.Sql.Add("ALTER TABLE " & Id(parti(parti.Length - 2)) & " RENAME INDEX " & Id(parti(parti.Length - 1)) & " TO " & Id(nuovo))
                Else
                    a.Sql.Add("RENAME TABLE " & Id(parti(parti.Length - 1)) & " TO " & Id(nuovo))
                End If
            Case "sp_addextendedproperty", "sp_updatestats", "sp_executesql"
                ' sp_executesql always raises an error here. sp_addextendedproperty and
                ' sp_updatestats produce no SQL, so no property is stored and no statistics are
                ' updated, while SQL Server runs all three.
                If nome.ToLowerInvariant() = "sp_executesql" Then Throw New ErroreTsql(2812, "EXEC sp_executesql as text is not supported by this server.")
                a.Genere = "NULLA"
            Case Else
                ' Any other procedure name is reported as not found, including system procedures
                ' such as sp_help, which SQL Server runs.
                Throw New ErroreTsql(2812, "Could not find stored procedure '" & nome & "'.")
        End Select
    End Sub

    Private Shared Function ValoreTesto(l As List(Of Nodo)) As String
        If l.Count = 1 AndAlso (l(0).Tipo = TT.Stringa OrElse l(0).Ident) Then Return l(0).Testo
        Return Scrivi(l).Trim("'"c)
    End Function

    Public Shared Function Id(nome As String) As String
        Return "`" & nome.Replace("`", "``") & "`"
    End Function

    ' ================= DDL =================

    ''' <summary>Name at position i (db.schema.name, [x], x); returns the last part and moves i past it.</summary>
    Private Shared Function NomeOggetto(l As List(Of Nodo), ByRef i As Integer) As String
        Dim parti As New List(Of String)
        While i < l.Count
            If l(i).Tipo = TT.Nome OrElse l(i).Tipo = TT.Parola Then
                parti.Add(l(i).Testo) : i += 1
                If i < l.Count AndAlso l(i).S(".") Then
                    i += 1
                    While i < l.Count AndAlso l(i).S(".") : parti.Add("dbo") : i += 1 : End While
                    Continue While
                End If
            End If
            Exit While
        End While
        Return If(parti.Count = 0, "", parti(parti.Count - 1))
    End Function

    Private Sub Crea(l As List(Of Nodo), a As Azione)
        a.Ddl = True
        Dim i = 1
        Dim unico = False
        While i < l.Count AndAlso l(i).E("UNIQUE", "CLUSTERED", "NONCLUSTERED", "OR")
            If l(i).E("UNIQUE") Then unico = True
            i += 1
        End While
        If i < l.Count AndAlso l(i).E("ALTER", "REPLACE") Then i += 1
        Dim cosa = l(i).Testo.ToUpperInvariant()
        i += 1
        Select Case cosa
            Case "DATABASE"
                a.Genere = "CREATEDB" : a.Nome = l(i).Testo
            Case "TABLE"
                CreaTabella(l, i, a)
            Case "VIEW"
                l.RemoveRange(0, i - 1)
                l.Insert(0, Nodo.Raw("CREATE OR REPLACE", False))
                Vista(l, a)
            Case "INDEX"
                Dim nome = l(i).Testo : i += 1
                If Not l(i).E("ON") Then Throw New ErroreTsql(102, "Incorrect syntax near '" & l(i).Testo & "'.")
                i += 1
                Dim tab = NomeOggetto(l, i)
                Dim colonne = l(i)
                a.Sql.Add("CREATE " & If(unico, "UNIQUE ", "") & "INDEX " & Id(nome) & " ON " & Id(tab) & " " & ColonneIndice(tab, colonne.Figli))
            Case Else
                ' Only DATABASE, TABLE, VIEW and INDEX can be created here. CREATE PROCEDURE,
                ' FUNCTION, TRIGGER, SCHEMA and the like raise an error, while SQL Server accepts
                ' them.
                Throw New ErroreTsql(102, "CREATE " & cosa & " is not supported by this server.")
        End Select
    End Sub

    ''' <summary>Index column list; text columns get a prefix length as MariaDB requires.</summary>
    Private Function ColonneIndice(tab As String, cols As List(Of Nodo)) As String
        Dim parti As New List(Of String)
        For Each c In Virgole(cols)
            If c.Count = 0 Then Continue For
            Dim nome = c(0).Testo
            Dim info = If(tab Is Nothing, Nothing, ctx.InfoColonna(tab, nome))
            Dim prefisso = If(info IsNot Nothing AndAlso info(4) = "T", "(250)", "")
            parti.Add(Id(nome) & prefisso & If(c.Count > 1 AndAlso c(1).E("DESC"), " DESC", ""))
        Next
        Return "(" & String.Join(", ", parti) & ")"
    End Function

    Private Sub Vista(l As List(Of Nodo), a As Azione)
        a.Ddl = True
        Dim iAs = l.FindIndex(Function(x) x.E("AS"))
        Dim corpo = l.GetRange(iAs + 1, l.Count - iAs - 1)
        ' TOP 100 PERCENT … ORDER BY in a view
        Espressioni(corpo)
        Dim testa = l.GetRange(0, iAs + 1)
        Dim i = 2
        Dim nome = NomeOggetto(testa, i)
        a.Sql.Add(testa(0).Testo & " VIEW " & Id(nome) & " " & If(i < testa.Count AndAlso testa(i).Tipo = TT.Gruppo, Scrivi({testa(i)}) & " ", "") & "AS " & Scrivi(corpo))
    End Sub

    Private Sub Elimina(l As List(Of Nodo), a As Azione)
        a.Ddl = True
        Dim cosa = l(1).Testo.ToUpperInvariant()
        Dim i = 2
        Dim seEsiste = False
        If i + 1 < l.Count AndAlso l(i).E("IF") AndAlso l(i + 1).E("EXISTS") Then seEsiste = True : i += 2
        Select Case cosa
            Case "DATABASE"
                a.Genere = "DROPDB" : a.Nome = l(i).Testo : a.Valore = If(seEsiste, "1", "")
            Case "TABLE", "VIEW"
                Dim nomi As New List(Of String)
                Do
                    nomi.Add(Id(NomeOggetto(l, i)))
                    If i < l.Count AndAlso l(i).S(",") Then i += 1 Else Exit Do
                Loop
                a.Sql.Add("DROP " & cosa & If(seEsiste, " IF EXISTS ", " ") & String.Join(", ", nomi))
            Case "INDEX"
                Dim primo = NomeOggetto(l, i)
                If i < l.Count AndAlso l(i).E("ON") Then
                    i += 1
                    a.Sql.Add("DROP INDEX " & If(seEsiste, "IF EXISTS ", "") & Id(primo) & " ON " & Id(NomeOggetto(l, i)))
                Else
                    ' DROP INDEX table.index
                    Dim j = 2 + If(seEsiste, 2, 0)
                    a.Sql.Add("DROP INDEX " & Id(l(j + 2).Testo) & " ON " & Id(l(j).Testo))
                End If
            Case Else
                ' Only DATABASE, TABLE, VIEW and INDEX can be dropped here. Other object kinds
                ' that SQL Server drops raise an error.
                Throw New ErroreTsql(102, "DROP " & cosa & " is not supported by this server.")
        End Select
    End Sub

    Private Class DefColonna
        Public Nome As String
        Public Tipo As String
        Public Commento As String
        Public Testo As Boolean
        Public Byte_ As Integer
        Public Resto As String
        Public Identita As Boolean
        Public Seme As String
        Public Chiave As Boolean
        Public Vincolo As List(Of Nodo)
    End Class

    Private Sub CreaTabella(l As List(Of Nodo), i As Integer, a As Azione)
        Dim nome = NomeOggetto(l, i)
        If i >= l.Count OrElse l(i).Tipo <> TT.Gruppo Then Throw New ErroreTsql(102, "Incorrect syntax near '" & nome & "'.")
        Dim colonne As New List(Of DefColonna)
        Dim vincoli As New List(Of String)
        Dim chiavi As New List(Of String)
        For Each el In Virgole(l(i).Figli)
            If el.Count = 0 Then Continue For
            If el(0).E("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK", "INDEX") Then
                vincoli.Add(Vincolo(el, chiavi))
            Else
                Dim c = Colonna(el)
                colonne.Add(c)
                If c.Vincolo IsNot Nothing Then vincoli.Add(Vincolo(c.Vincolo, chiavi))
            End If
        Next
        ' MariaDB counts the declared size of every varchar against 65535 bytes a row
        Dim totale = colonne.Sum(Function(c) c.Byte_)
        For Each c In colonne.Where(Function(x) x.Testo AndAlso x.Byte_ > 0 AndAlso Not chiavi.Contains(x.Nome, StringComparer.OrdinalIgnoreCase)).OrderByDescending(Function(x) x.Byte_).ToList()
            If totale <= 60000 Then Exit For
            totale -= c.Byte_
            c.Tipo = "LONGTEXT" : c.Byte_ = 0
        Next
        Dim parti As New List(Of String)
        Dim seme As String = Nothing
        For Each c In colonne
            parti.Add(TestoColonna(c))
            If c.Identita Then
                seme = c.Seme
                If Not c.Chiave AndAlso Not (chiavi.Count > 0 AndAlso String.Equals(chiavi(0), c.Nome, StringComparison.OrdinalIgnoreCase)) Then parti.Add("KEY (" & Id(c.Nome) & ")")
            End If
        Next
        parti.AddRange(vincoli)
        a.Sql.Add("CREATE TABLE " & Id(nome) & " (" & String.Join(", ", parti) & ")" & If(seme IsNot Nothing AndAlso seme <> "1", " AUTO_INCREMENT=" & seme, ""))
    End Sub

    Private Shared Function TestoColonna(c As DefColonna) As String
        Return Id(c.Nome) & " " & c.Tipo & c.Resto & If(c.Identita, " AUTO_INCREMENT", "") & If(c.Chiave, " PRIMARY KEY", "") & " COMMENT " & Quota(c.Commento)
    End Function

    ''' <summary>A table constraint; PRIMARY KEY columns are added to chiavi.</summary>
    Private Function Vincolo(el As List(Of Nodo), chiavi As List(Of String)) As String
        Dim i = 0
        Dim nome As String = Nothing
        If el(0).E("CONSTRAINT") Then nome = el(1).Testo : i = 2
        Dim sb As New StringBuilder
        If nome IsNot Nothing AndAlso Not el(i).E("PRIMARY") Then sb.Append("CONSTRAINT ").Append(Id(nome)).Append(" "c)
        While i < el.Count
            Dim t = el(i)
            If t.E("CLUSTERED", "NONCLUSTERED") Then
                i += 1 : Continue While
            End If
            If t.E("WITH") AndAlso i + 1 < el.Count AndAlso el(i + 1).Tipo = TT.Gruppo Then i += 2 : Continue While
            If t.E("ON") AndAlso i + 1 < el.Count AndAlso Not el(i + 1).E("DELETE", "UPDATE") Then Exit While
            If t.E("NOT") AndAlso i + 2 < el.Count AndAlso el(i + 1).E("FOR") Then i += 3 : Continue While
            If t.Tipo = TT.Gruppo AndAlso i > 0 AndAlso el(i - 1).E("KEY", "UNIQUE", "CLUSTERED", "NONCLUSTERED") Then
                Dim cols = Virgole(t.Figli).Where(Function(x) x.Count > 0).Select(Function(x) x(0).Testo).ToList()
                If el.Take(i).Any(Function(x) x.E("PRIMARY")) Then chiavi.AddRange(cols)
                sb.Append(" (").Append(String.Join(", ", cols.Select(Function(x) Id(x)))).Append(")"c)
            ElseIf t.Tipo = TT.Gruppo Then
                Dim c = Copia(t.Figli) : Espressioni(c)
                sb.Append(" (").Append(Scrivi(c)).Append(")"c)
            Else
                sb.Append(" "c).Append(Scrivi({New Nodo With {.Tipo = t.Tipo, .Testo = t.Testo}}))
            End If
            i += 1
        End While
        Return sb.ToString().Trim()
    End Function

    Private Shared ReadOnly TipiTesto As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"nvarchar", "varchar", "nchar", "char", "sysname", "ntext", "text", "xml"}

    ''' <summary>Maps a T-SQL type (name + optional argument group) to MariaDB: {type, comment, text?, bytes}.</summary>
    Public Shared Function MappaTipo(nome As String, argomenti As Nodo) As Object()
        Dim n = nome.ToLowerInvariant()
        Dim args = If(argomenti Is Nothing, New List(Of String), Virgole(argomenti.Figli).Select(Function(x) Scrivi(x).Trim().ToLowerInvariant()).ToList())
        Dim commento = n & If(args.Count > 0, "(" & String.Join(",", args) & ")", "")
        Dim tipo As String
        Dim lung = 0
        Select Case n
            Case "int", "integer" : tipo = "INT"
            Case "bigint" : tipo = "BIGINT"
            Case "smallint" : tipo = "SMALLINT"
            Case "tinyint" : tipo = "TINYINT UNSIGNED"
            Case "bit" : tipo = "TINYINT(1)"
            Case "decimal", "numeric", "dec"
                tipo = "DECIMAL(" & If(args.Count > 0, args(0), "18") & "," & If(args.Count > 1, args(1), "0") & ")"
            Case "money" : tipo = "DECIMAL(19,4)"
            Case "smallmoney" : tipo = "DECIMAL(10,4)"
            Case "float" : tipo = If(args.Count > 0 AndAlso Val(args(0)) <= 24, "FLOAT", "DOUBLE")
            Case "real" : tipo = "FLOAT"
            Case "datetime", "smalldatetime" : tipo = "DATETIME(3)"
            Case "datetime2", "datetimeoffset" : tipo = "DATETIME(" & If(args.Count > 0, Math.Min(6, CInt(Val(args(0)))).ToString(), "6") & ")"
            Case "date" : tipo = "DATE"
            Case "time" : tipo = "TIME(3)"
            Case "nvarchar", "varchar", "nchar", "char", "sysname"
                If args.Count > 0 AndAlso args(0) = "max" Then
                    tipo = "LONGTEXT"
                Else
                    Dim len = If(args.Count > 0, CInt(Val(args(0))), If(n = "sysname", 128, 1))
                    tipo = "VARCHAR(" & len & ")" : lung = len * 4 + 2
                End If
            Case "ntext", "text", "xml" : tipo = "LONGTEXT"
            Case "image" : tipo = "LONGBLOB"
            Case "varbinary", "binary"
                If args.Count > 0 AndAlso args(0) <> "max" Then
                    tipo = "VARBINARY(" & args(0) & ")" : lung = CInt(Val(args(0))) + 2
                Else
                    tipo = "LONGBLOB"
                End If
            Case "uniqueidentifier" : tipo = "CHAR(36)" : lung = 144
            ' timestamp and rowversion become a plain BIGINT column in this translation. SQL
            ' Server writes a new row version into such a column on every insert and update.
            Case "timestamp", "rowversion" : tipo = "BIGINT"
            Case Else : Throw New ErroreTsql(2715, "Column, parameter, or variable: Cannot find data type " & nome & ".")
        End Select
        Return {tipo, commento, TipiTesto.Contains(n), lung}
    End Function

    ''' <summary>A column definition of CREATE TABLE / ALTER TABLE ADD / ALTER COLUMN.</summary>
    Private Function Colonna(el As List(Of Nodo)) As DefColonna
        Dim c As New DefColonna With {.Nome = el(0).Testo}
        Dim i = 1
        Dim nomeTipo = el(i).Testo : i += 1
        If i < el.Count AndAlso el(i).S(".") Then nomeTipo = el(i + 1).Testo : i += 2
        Dim args As Nodo = Nothing
        If i < el.Count AndAlso el(i).Tipo = TT.Gruppo Then args = el(i) : i += 1
        Dim m = MappaTipo(nomeTipo, args)
        c.Tipo = CStr(m(0)) : c.Commento = CStr(m(1)) : c.Testo = CBool(m(2)) : c.Byte_ = CInt(m(3))
        Dim sb As New StringBuilder
        While i < el.Count
            Dim t = el(i)
            If t.E("IDENTITY") Then
                c.Identita = True
                If i + 1 < el.Count AndAlso el(i + 1).Tipo = TT.Gruppo Then
                    ' Only the seed of IDENTITY(seed, increment) is kept, so an increment other
                    ' than 1 is not carried into the MariaDB column. SQL Server steps the identity
                    ' by that increment.
                    c.Seme = Scrivi(Virgole(el(i + 1).Figli)(0)).Trim() : i += 1
                End If
            ElseIf t.E("NOT") AndAlso i + 1 < el.Count AndAlso el(i + 1).E("NULL") Then
                sb.Append(" NOT NULL") : i += 1
            ElseIf t.E("NOT") AndAlso i + 2 < el.Count AndAlso el(i + 1).E("FOR") Then
                i += 2
            ElseIf t.E("NULL") Then
                sb.Append(" NULL")
            ElseIf t.E("CONSTRAINT") AndAlso i + 2 < el.Count AndAlso el(i + 2).E("PRIMARY", "UNIQUE", "FOREIGN", "CHECK") AndAlso el.Skip(i + 3).Any(Function(x) x.Tipo = TT.Gruppo) Then
                c.Vincolo = el.GetRange(i, el.Count - i)
                Exit While
            ElseIf t.E("CONSTRAINT") Then
                i += 1
            ElseIf t.E("DEFAULT") Then
                Dim v As New List(Of Nodo)
                i += 1
                While i < el.Count AndAlso Not el(i).E("NOT", "NULL", "CONSTRAINT", "PRIMARY", "UNIQUE", "IDENTITY", "CHECK", "REFERENCES")
                    v.Add(el(i)) : i += 1
                End While
                i -= 1
                sb.Append(" DEFAULT ").Append(Predefinito(v))
            ElseIf t.E("PRIMARY") Then
                c.Chiave = True : i += 1
                If i + 1 < el.Count AndAlso el(i + 1).E("CLUSTERED", "NONCLUSTERED") Then i += 1
            ElseIf t.E("UNIQUE") Then
                sb.Append(" UNIQUE")
            ElseIf t.E("COLLATE") OrElse t.E("ROWGUIDCOL") OrElse t.E("SPARSE") Then
                ' A COLLATE clause is skipped together with its collation name, and ROWGUIDCOL and
                ' SPARSE are dropped, so no column-level collation is set. SQL Server uses that
                ' collation for comparing and sorting the column.
                If t.E("COLLATE") Then i += 1
            ElseIf t.E("REFERENCES") Then
                sb.Append(" REFERENCES ")
                i += 1
                sb.Append(Id(NomeOggetto(el, i)))
                If i < el.Count AndAlso el(i).Tipo = TT.Gruppo Then sb.Append(" ").Append(Scrivi({el(i)}))
            ElseIf Not (t.E("CLUSTERED", "NONCLUSTERED")) Then
                sb.Append(" ").Append(Scrivi({t}))
            End If
            i += 1
        End While
        If c.Testo AndAlso c.Tipo = "LONGTEXT" Then c.Byte_ = 0
        c.Resto = sb.ToString()
        Return c
    End Function

    ''' <summary>A DEFAULT value: (N'x') → ('x'), (getdate()) → (NOW(3)), ((0)) stays.</summary>
    Private Function Predefinito(v As List(Of Nodo)) As String
        Dim c = Copia(v)
        Espressioni(c)
        Dim s = Scrivi(c).Trim()
        Return If(s.StartsWith("("), s, "(" & s & ")")
    End Function

    Private Sub AlteraTabella(l As List(Of Nodo), a As Azione)
        a.Ddl = True
        Dim i = 2
        Dim tab = NomeOggetto(l, i)
        Dim pre = "ALTER TABLE " & Id(tab) & " "
        If i < l.Count AndAlso l(i).E("WITH") Then i += 2 ' WITH CHECK / NOCHECK
        If i >= l.Count Then Throw New ErroreTsql(102, "Incorrect syntax near '" & tab & "'.")
        Dim azione = l(i).Testo.ToUpperInvariant()
        i += 1
        Dim resto = l.Skip(i).ToList()
        Select Case azione
            ' CHECK, NOCHECK, ENABLE, DISABLE, SET and REBUILD produce no SQL, so constraints and
            ' triggers are neither enabled nor disabled, unlike in SQL Server.
            Case "CHECK", "NOCHECK", "ENABLE", "DISABLE", "SET", "REBUILD"
                a.Genere = "NULLA"
            Case "ADD"
                Dim clausole As New List(Of String)
                For Each el In Virgole(resto)
                    If el.Count = 0 Then Continue For
                    If el(0).E("CONSTRAINT") AndAlso el.Count > 2 AndAlso el(2).E("DEFAULT") Then
                        ' CONSTRAINT name DEFAULT (v) FOR col
                        Dim iFor = el.FindIndex(Function(x) x.E("FOR"))
                        clausole.Add("ALTER COLUMN " & Id(el(iFor + 1).Testo) & " SET DEFAULT " & Predefinito(el.GetRange(3, iFor - 3)))
                    ElseIf el(0).E("DEFAULT") Then
                        Dim iFor = el.FindIndex(Function(x) x.E("FOR"))
                        clausole.Add("ALTER COLUMN " & Id(el(iFor + 1).Testo) & " SET DEFAULT " & Predefinito(el.GetRange(1, iFor - 1)))
                    ElseIf el(0).E("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then
                        clausole.Add("ADD " & Vincolo(el, New List(Of String)))
                    Else
                        Dim c = Colonna(el)
                        If c.Testo AndAlso c.Byte_ > 0 AndAlso ctx.ByteRiga(tab) + c.Byte_ > 60000 Then c.Tipo = "LONGTEXT"
                        clausole.Add("ADD COLUMN " & TestoColonna(c))
                        If c.Identita AndAlso Not c.Chiave Then clausole.Add("ADD KEY (" & Id(c.Nome) & ")")
                    End If
                Next
                a.Sql.Add(pre & String.Join(", ", clausole))
            Case "ALTER"
                If resto.Count > 0 AndAlso resto(0).E("COLUMN") Then resto.RemoveAt(0)
                Dim c = Colonna(resto)
                Dim info = ctx.InfoColonna(tab, c.Nome)
                If info Is Nothing Then Throw New ErroreTsql(4924, "ALTER TABLE ALTER COLUMN failed because column '" & c.Nome & "' does not exist in table '" & tab & "'.")
                If c.Testo AndAlso c.Byte_ > 0 AndAlso info(4) = "T" Then c.Tipo = "LONGTEXT"
                If c.Testo AndAlso c.Byte_ > 0 AndAlso ctx.ByteRiga(tab) + c.Byte_ > 60000 Then c.Tipo = "LONGTEXT"
                If info(0) IsNot Nothing AndAlso Not info(0).Equals("NULL", StringComparison.OrdinalIgnoreCase) Then c.Resto &= " DEFAULT " & info(0)
                c.Identita = info(1).Contains("auto_increment")
                a.Sql.Add(pre & "MODIFY COLUMN " & TestoColonna(c))
            Case "DROP"
                Dim clausole As New List(Of String)
                Dim colonna = False
                For Each el In Virgole(resto)
                    If el.Count = 0 Then Continue For
                    Dim j = 0
                    If el(0).E("COLUMN") Then colonna = True : j = 1
                    If el(0).E("CONSTRAINT") Then colonna = False : j = 1
                    If j < el.Count AndAlso el(j).E("IF") Then j += 2
                    Dim nome = el(j).Testo
                    If colonna Then
                        clausole.Add("DROP COLUMN " & Id(nome))
                    Else
                        Select Case ctx.TipoVincolo(tab, nome)
                            Case "PRIMARY KEY" : clausole.Add("DROP PRIMARY KEY")
                            Case "FOREIGN KEY" : clausole.Add("DROP FOREIGN KEY " & Id(nome))
                            Case "UNIQUE" : clausole.Add("DROP INDEX " & Id(nome))
                            Case "CHECK" : clausole.Add("DROP CONSTRAINT " & Id(nome))
                            ' Dropping a default constraint produces no clause, so the column
                            ' keeps its default. In SQL Server the column has no default
                            ' afterwards.
                            Case Else ' a default constraint: nothing stored by that name
                        End Select
                    End If
                Next
                If clausole.Count = 0 Then a.Genere = "NULLA" Else a.Sql.Add(pre & String.Join(", ", clausole))
            Case Else
                Throw New ErroreTsql(102, "Incorrect syntax near '" & azione & "'.")
        End Select
    End Sub

    ' ================= expressions =================

    ''' <summary>Rewrites the expressions of one level (and, first, of the groups inside it).</summary>
    Public Sub Espressioni(l As List(Of Nodo))
        AvereSenzaAggregati(l)
        Applica(l)
        Pivot(l)
        For Each n In l
            If n.Tipo = TT.Gruppo Then Espressioni(n.Figli)
        Next
        Dim i = 0
        While i < l.Count
            Dim n = l(i)
            Dim succ = If(i + 1 < l.Count, l(i + 1), Nothing)
            Select Case n.Tipo
                Case TT.Variabile
                    Dim nome = n.Testo.TrimStart("@"c)
                    Dim v As Object = Nothing
                    If n.Testo.StartsWith("@@") Then
                        Select Case nome.ToUpperInvariant()
                            Case "IDENTITY" : l(i) = Nodo.Raw("LAST_INSERT_ID()", n.Spazio)
                            Case "TRANCOUNT" : l(i) = Nodo.Raw(ctx.TranCount.ToString(), n.Spazio)
                            Case "ROWCOUNT" : l(i) = Nodo.Raw("ROW_COUNT()", n.Spazio)
                            ' @@VERSION is a fixed text here rather than the server's own version
                            ' string. @@ names other than the four handled are left as written.
                            Case "VERSION" : l(i) = Nodo.Raw("'Microsoft SQL Server 2019 (stand-in on MariaDB)'", n.Spazio, True)
                        End Select
                    ElseIf ctx.Parametri IsNot Nothing AndAlso ctx.Parametri.TryGetValue(nome, v) Then
                        l(i) = Letterale(v, n.Spazio)
                    End If
                Case TT.Stringa
                    ' Every string literal is rewritten here, not only those bound for a date.
                    ' 'true' and 'false' become 1 and 0, and 'dd/MM/yyyy' or 'yyyy-MM-ddThh:mm'
                    ' texts become ISO text. So SELECT 'true' returns 1 and SELECT '01/02/2020'
                    ' returns '2020-02-01', where SQL Server returns the text unchanged.
                    If n.Testo.Equals("true", StringComparison.OrdinalIgnoreCase) Then
                        l(i) = Nodo.Raw("1", n.Spazio)
                    ElseIf n.Testo.Equals("false", StringComparison.OrdinalIgnoreCase) Then
                        l(i) = Nodo.Raw("0", n.Spazio)
                    Else
                        n.Testo = DataIso(n.Testo)
                    End If
                Case TT.Parola, TT.Nome
                    ' dbo. and db.dbo. prefixes
                    If n.Testo.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso succ IsNot Nothing AndAlso succ.S(".") AndAlso i + 2 < l.Count AndAlso (l(i + 2).Tipo = TT.Nome OrElse l(i + 2).Tipo = TT.Parola) Then
                        l.RemoveRange(i, 2)
                        l(i).Spazio = n.Spazio
                        Continue While
                    End If
                    If succ IsNot Nothing AndAlso succ.S(".") AndAlso i + 2 < l.Count AndAlso l(i + 2).S(".") Then l.RemoveAt(i + 2)
                    If n.Tipo = TT.Parola Then
                        If n.E("INFORMATION_SCHEMA", "sys") AndAlso succ IsNot Nothing AndAlso succ.S(".") AndAlso i + 2 < l.Count Then
                            Dim vista = Catalogo(n.Testo & "." & l(i + 2).Testo)
                            If vista IsNot Nothing Then
                                Dim alias_ = l(i + 2).Testo
                                l.RemoveRange(i, 3)
                                l.Insert(i, Nodo.Raw(vista, n.Spazio))
                                If i + 1 >= l.Count OrElse Not (l(i + 1).Ident OrElse l(i + 1).E("AS")) Then l.Insert(i + 1, Nodo.Raw(Id(alias_)))
                            End If
                        ElseIf succ IsNot Nothing AndAlso succ.Tipo = TT.Gruppo AndAlso Not succ.Spazio OrElse (succ IsNot Nothing AndAlso succ.Tipo = TT.Gruppo AndAlso Funzioni.Contains(n.Testo)) Then
                            Funzione(l, i)
                        ElseIf n.E("SELECT", "UPDATE", "DELETE") Then
                            Primi(l, i)
                        ElseIf n.E("OFFSET") AndAlso i + 6 < l.Count AndAlso l(i + 3).E("FETCH") Then
                            Dim salta = Scrivi({l(i + 1)}), quanti = Scrivi({l(i + 5)})
                            l.RemoveRange(i, If(i + 7 < l.Count AndAlso l(i + 7).E("ONLY"), 8, 7))
                            l.Insert(i, New Nodo With {.Tipo = TT.Simbolo, .Testo = "LIMIT " & quanti & " OFFSET " & salta, .Spazio = True})
                        ElseIf n.E("CURRENT_TIMESTAMP") Then
                            l(i) = Nodo.Raw("NOW(3)", n.Spazio)
                        ElseIf n.E("WITH") AndAlso succ IsNot Nothing AndAlso succ.Tipo = TT.Gruppo AndAlso succ.Figli.Count > 0 AndAlso succ.Figli(0).E("NOLOCK", "READUNCOMMITTED", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "TABLOCK", "NOWAIT") Then
                            ' Locking hints such as WITH (NOLOCK) are removed and have no effect
                            ' here. SQL Server changes its locking for that table.
                            l.RemoveRange(i, 2) : Continue While
                        End If
                    End If
            End Select
            i += 1
        End While
        Concatenazioni(l)
    End Sub

    Private Shared ReadOnly Aggregati As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SUM", "COUNT", "COUNT_BIG", "MIN", "MAX", "AVG", "STDEV", "STDEVP", "VAR", "VARP", "GROUPING", "STRING_AGG", "CHECKSUM_AGG"}

    Private Shared Function ConAggregato(l As List(Of Nodo)) As Boolean
        For i = 0 To l.Count - 1
            If l(i).Tipo = TT.Gruppo Then
                If ConAggregato(l(i).Figli) Then Return True
            ElseIf (l(i).Tipo = TT.Parola OrElse l(i).Tipo = TT.Nome) AndAlso Aggregati.Contains(l(i).Testo) AndAlso i + 1 < l.Count AndAlso l(i + 1).Tipo = TT.Gruppo Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' A HAVING with no aggregate only tests the grouped expressions, which SQL Server allows
    ''' (GROUP BY a - b … HAVING a - b &lt;&gt; 0) but MariaDB refuses when a column appears only inside
    ''' a grouped expression. The same condition as a WHERE keeps the same groups, so it moves there.
    ''' </summary>
    Private Shared Sub AvereSenzaAggregati(l As List(Of Nodo))
        Dim h = l.FindIndex(Function(x) x.E("HAVING"))
        If h < 0 Then Return
        Dim fine = l.FindIndex(h + 1, Function(x) x.E("ORDER", "UNION", "EXCEPT", "INTERSECT", "OPTION", "FOR"))
        If fine < 0 Then fine = l.Count
        Dim cond = l.GetRange(h + 1, fine - h - 1)
        If cond.Count = 0 OrElse ConAggregato(cond) Then Return
        Dim sel = l.FindLastIndex(h, Function(x) x.E("SELECT"))
        Dim g = l.FindLastIndex(h, Function(x) x.E("GROUP"))
        If sel < 0 OrElse g < sel Then Return
        Dim w = l.FindLastIndex(g, g - sel, Function(x) x.E("WHERE"))
        l.RemoveRange(h, fine - h)
        Dim condGruppo As New Nodo With {.Tipo = TT.Gruppo, .Spazio = True, .Figli = cond}
        If w < 0 Then
            l.InsertRange(g, {New Nodo With {.Tipo = TT.Parola, .Testo = "WHERE", .Spazio = True}, condGruppo})
        Else
            Dim prima As New Nodo With {.Tipo = TT.Gruppo, .Spazio = True, .Figli = l.GetRange(w + 1, g - w - 1)}
            l.RemoveRange(w + 1, g - w - 1)
            l.InsertRange(w + 1, {prima, New Nodo With {.Tipo = TT.Parola, .Testo = "AND", .Spazio = True}, condGruppo})
        End If
    End Sub

    ''' <summary>Output name and expression of each item of a subquery's select list; testa gets SELECT [DISTINCT] [TOP n], coda FROM ….</summary>
    Private Shared Function ElementiSelect(q As List(Of Nodo), ByRef testa As List(Of Nodo), ByRef coda As List(Of Nodo)) As List(Of KeyValuePair(Of String, List(Of Nodo)))
        Dim i = 1
        If i < q.Count AndAlso q(i).E("DISTINCT", "ALL") Then i += 1
        If i < q.Count AndAlso q(i).E("TOP") Then i += If(i + 2 < q.Count AndAlso q(i + 2).E("PERCENT"), 3, 2)
        Dim fine = q.FindIndex(i, Function(x) x.E("FROM"))
        If fine < 0 Then fine = q.Count
        testa = q.GetRange(0, i) : coda = q.GetRange(fine, q.Count - fine)
        Dim r As New List(Of KeyValuePair(Of String, List(Of Nodo)))
        For Each el In Virgole(q.GetRange(i, fine - i)).Where(Function(x) x.Count > 0)
            Dim n = el.Count
            Dim conAlias = n > 1 AndAlso el(n - 1).Ident AndAlso el(n - 2).Tipo <> TT.Simbolo
            r.Add(New KeyValuePair(Of String, List(Of Nodo))(el(n - 1).Testo, If(conAlias, el.GetRange(0, n - If(el(n - 2).E("AS"), 2, 1)), el)))
        Next
        Return r
    End Function

    ''' <summary>OUTER APPLY (SELECT [TOP n] expr AS c, … FROM … [ORDER BY …]) alias: MariaDB has no lateral join, so the apply
    ''' goes and each alias.c of the query becomes the correlated scalar subquery (SELECT [TOP n] expr FROM … [ORDER BY …]).</summary>
    Private Shared Sub Applica(l As List(Of Nodo))
        ' Only OUTER APPLY is rewritten; CROSS APPLY is left as written.
        Dim i = l.FindIndex(Function(x) x.E("OUTER"))
        While i >= 0 AndAlso i + 3 < l.Count
            If l(i + 1).E("APPLY") AndAlso l(i + 2).Tipo = TT.Gruppo Then
                Dim j = i + If(l(i + 3).E("AS"), 4, 3)
                Dim nome = l(j).Testo
                Dim testa As List(Of Nodo) = Nothing, coda As List(Of Nodo) = Nothing
                Dim colonne = ElementiSelect(l(i + 2).Figli, testa, coda)
                l.RemoveRange(i, j - i + 1)
                Riferimenti(l, nome, Function(c)
                                         Dim el = colonne.FirstOrDefault(Function(x) String.Equals(x.Key, c, StringComparison.OrdinalIgnoreCase)).Value
                                         If el Is Nothing Then Throw New ErroreTsql(207, "Invalid column name '" & c & "'.")
                                         Dim f = Copia(testa).Concat(Copia(el)).Concat(Copia(coda)).ToList()
                                         f(testa.Count).Spazio = True
                                         If coda.Count > 0 Then f(testa.Count + el.Count).Spazio = True
                                         Return New Nodo With {.Tipo = TT.Gruppo, .Figli = f}
                                     End Function)
                i = -1 ' the list has changed before and after: search again from the start
            End If
            i = l.FindIndex(i + 1, Function(x) x.E("OUTER"))
        End While
    End Sub

    ''' <summary>Replaces each nome.colonna of the list and of its groups with what sostituto gives for colonna.</summary>
    Private Shared Sub Riferimenti(l As List(Of Nodo), nome As String, sostituto As Func(Of String, Nodo))
        Dim i = 0
        While i < l.Count
            If l(i).Tipo = TT.Gruppo Then Riferimenti(l(i).Figli, nome, sostituto)
            If i + 2 < l.Count AndAlso l(i).Ident AndAlso l(i + 1).S(".") AndAlso String.Equals(l(i).Testo, nome, StringComparison.OrdinalIgnoreCase) AndAlso (i = 0 OrElse Not l(i - 1).S(".")) Then
                Dim g = sostituto(l(i + 2).Testo)
                g.Spazio = l(i).Spazio
                l.RemoveRange(i, 3) : l.Insert(i, g)
            End If
            i += 1
        End While
    End Sub

    ''' <summary>FROM (subquery) [AS] t PIVOT (AGG(x) FOR col IN ([a], [b])) [AS] p → FROM (SELECT other columns of the subquery,
    ''' AGG(CASE WHEN col = 'a' THEN x END) AS [a], … FROM (subquery) t GROUP BY other columns) AS p.</summary>
    Private Shared Sub Pivot(l As List(Of Nodo))
        Dim p = l.FindIndex(Function(x) x.E("PIVOT"))
        If p < 0 OrElse p + 2 >= l.Count OrElse l(p + 1).Tipo <> TT.Gruppo Then Return
        Dim iFrom = l.FindLastIndex(p, Function(x) x.E("FROM"))
        Dim g = l(p + 1).Figli
        Dim iFor = g.FindIndex(Function(x) x.E("FOR"))
        ' Only a PIVOT over a parenthesised subquery with a single aggregate of a single value is
        ' accepted. Other forms that SQL Server accepts, such as a PIVOT directly over a table,
        ' raise an error here.
        If iFrom < 0 OrElse l(iFrom + 1).Tipo <> TT.Gruppo OrElse iFor <> 2 OrElse g.Count < 6 OrElse Not g(4).E("IN") Then Throw New ErroreTsql(102, "PIVOT in this form is not supported by this server.")
        Dim valore = Scrivi(g(1).Figli).Trim(), colonna = g(3).Testo
        Dim testa As List(Of Nodo) = Nothing, coda As List(Of Nodo) = Nothing
        Dim altre = ElementiSelect(l(iFrom + 1).Figli, testa, coda).Select(Function(x) "[" & x.Key.Replace("]", "]]") & "]").
            Where(Function(x) Not x.Equals("[" & g(1).Figli.Last().Testo & "]", StringComparison.OrdinalIgnoreCase) AndAlso Not x.Equals("[" & colonna & "]", StringComparison.OrdinalIgnoreCase)).ToList()
        Dim casi = Virgole(g(5).Figli).Where(Function(x) x.Count > 0).Select(Function(x) g(0).Testo & "(CASE WHEN [" & colonna.Replace("]", "]]") & "] = " & Quota(x(0).Testo) &
                                                                                  " THEN " & valore & " END) AS [" & x(0).Testo.Replace("]", "]]") & "]")
        Dim j = p + If(l(p + 2).E("AS"), 3, 2)
        Dim f = Tokenizza("SELECT " & String.Join(", ", altre.Concat(casi)) & " FROM")
        f.AddRange(l.GetRange(iFrom + 1, p - iFrom - 1))
        If altre.Count > 0 Then f.AddRange(Tokenizza(" GROUP BY " & String.Join(", ", altre)))
        Dim nome = l(j)
        l.RemoveRange(iFrom + 1, j - iFrom)
        l.InsertRange(iFrom + 1, {New Nodo With {.Tipo = TT.Gruppo, .Figli = f, .Spazio = True}, Nodo.Raw("AS"), nome})
    End Sub

    ''' <summary>A parameter value as a MariaDB literal.</summary>
    Private Shared Function Letterale(v As Object, spazio As Boolean) As Nodo
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nodo.Raw("NULL", spazio)
        If TypeOf v Is String Then Return New Nodo With {.Tipo = TT.Stringa, .Testo = CStr(v), .Spazio = spazio}
        If TypeOf v Is Boolean Then Return Nodo.Raw(If(CBool(v), "1", "0"), spazio)
        If TypeOf v Is DateTime Then Return New Nodo With {.Tipo = TT.Stringa, .Testo = CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture), .Spazio = spazio}
        If TypeOf v Is TimeSpan Then Return New Nodo With {.Tipo = TT.Stringa, .Testo = DirectCast(v, TimeSpan).ToString("c"), .Spazio = spazio}
        If TypeOf v Is Byte() Then
            Dim b = DirectCast(v, Byte())
            Return Nodo.Raw(If(b.Length = 0, "''", "X'" & Convert.ToHexString(b) & "'"), spazio)
        End If
        If TypeOf v Is Double Then Return Nodo.Raw(CDbl(v).ToString("R", CultureInfo.InvariantCulture), spazio)
        Return Nodo.Raw(Convert.ToString(v, CultureInfo.InvariantCulture), spazio)
    End Function

    ''' <summary>'dd/MM/yyyy[ hh:mm[:ss]]' (Italian order) and 'yyyy-MM-ddThh:mm:ss' become ISO text.</summary>
    Private Shared Function DataIso(s As String) As String
        If s.Length < 8 OrElse s.Length > 23 OrElse Not Char.IsDigit(s(0)) Then Return s
        Dim m = Regex.Match(s, "^(\d{1,2})/(\d{1,2})/(\d{4})( \d{1,2}:\d{2}(:\d{2}(\.\d+)?)?)?$")
        If m.Success Then Return m.Groups(3).Value & "-" & m.Groups(2).Value.PadLeft(2, "0"c) & "-" & m.Groups(1).Value.PadLeft(2, "0"c) & m.Groups(4).Value
        If Regex.IsMatch(s, "^\d{4}-\d{2}-\d{2}T\d{2}:\d{2}") Then Return s.Replace("T", " ")
        Return s
    End Function

    ''' <summary>TOP n after SELECT/UPDATE/DELETE becomes LIMIT n at the end of that query.</summary>
    Private Shared Sub Primi(l As List(Of Nodo), i As Integer)
        Dim j = i + 1
        If j < l.Count AndAlso l(j).E("DISTINCT", "ALL") Then j += 1
        If j + 1 >= l.Count OrElse Not l(j).E("TOP") Then Return
        Dim quanti = l(j + 1)
        Dim n = 2
        Dim percento = j + 2 < l.Count AndAlso l(j + 2).E("PERCENT")
        If percento Then n += 1
        ' WITH TIES is dropped, so only n rows come back even when more rows tie on the ORDER BY
        ' value. SQL Server returns the tied rows too.
        If j + n + 1 < l.Count AndAlso l(j + n).E("WITH") AndAlso l(j + n + 1).E("TIES") Then n += 2
        Dim spazio = l(j).Spazio
        l.RemoveRange(j, n)
        If j < l.Count Then l(j).Spazio = True
        ' TOP n PERCENT is removed with no LIMIT at all, so every row comes back. SQL Server
        ' returns only that percentage of the rows.
        If percento Then Return
        Dim fine = l.FindIndex(j, Function(x) x.E("UNION", "EXCEPT", "INTERSECT"))
        If fine < 0 Then fine = l.Count
        l.Insert(fine, New Nodo With {.Tipo = TT.Simbolo, .Spazio = True, .Testo = "LIMIT " & If(quanti.Tipo = TT.Gruppo, Scrivi(quanti.Figli), Scrivi({New Nodo With {.Tipo = quanti.Tipo, .Testo = quanti.Testo}}))})
    End Sub

    Private Shared ReadOnly Funzioni As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "ISNULL", "LEN", "GETDATE", "DATEDIFF", "DATEPART", "CONVERT", "CAST", "IIF", "CHAR", "NCHAR", "ISNUMERIC", "STR", "OBJECT_ID",
        "DB_ID", "COLUMNPROPERTY", "TYPE_NAME", "SCOPE_IDENTITY", "NEWID", "SYSDATETIME", "COUNT_BIG", "DB_NAME"}

    Private Shared ReadOnly FormatiData As New Dictionary(Of String, String) From {
        {"101", "%m/%d/%Y"}, {"102", "%Y.%m.%d"}, {"103", "%d/%m/%Y"}, {"104", "%d.%m.%Y"}, {"105", "%d-%m-%Y"}, {"108", "%H:%i:%s"},
        {"110", "%m-%d-%Y"}, {"111", "%Y/%m/%d"}, {"112", "%Y%m%d"}, {"120", "%Y-%m-%d %H:%i:%s"}, {"121", "%Y-%m-%d %H:%i:%s.%f"},
        {"23", "%Y-%m-%d"}, {"126", "%Y-%m-%dT%H:%i:%s"}, {"3", "%d/%m/%y"}, {"1", "%m/%d/%y"}}

    ''' <summary>T-SQL function call at l(i) (name) and l(i+1) (arguments).</summary>
    Private Sub Funzione(l As List(Of Nodo), i As Integer)
        Dim n = l(i)
        Dim g = l(i + 1)
        Dim args = Virgole(g.Figli)
        Dim a = Function(k As Integer) If(k < args.Count, Scrivi(args(k)).Trim(), "")
        Dim sostituto As String = Nothing
        Dim testuale = False
        ' a type, not a call: CAST(x AS char(10)), CONVERT(char(10), …)
        If (i > 0 AndAlso l(i - 1).E("AS")) OrElse (i = 0 AndAlso l.Count > 2 AndAlso l(2).S(",")) Then
            If n.E("CHAR", "NCHAR") Then Return
        End If
        Select Case n.Testo.ToUpperInvariant()
            Case "ISNULL" : n.Testo = "IFNULL" : Return
            Case "IIF" : n.Testo = "IF" : Return
            Case "COUNT_BIG" : n.Testo = "COUNT" : Return
            Case "LEN" : sostituto = "CHAR_LENGTH(RTRIM(" & a(0) & "))"
            Case "GETDATE", "SYSDATETIME" : sostituto = "NOW(3)"
            Case "SCOPE_IDENTITY" : sostituto = "LAST_INSERT_ID()"
            ' UUID() yields lowercase hex text here, while SQL Server's NEWID() converted to text
            ' is uppercase.
            Case "NEWID" : sostituto = "UUID()" : testuale = True
            ' With an argument, DB_NAME ignores it and gives the current MariaDB database. SQL
            ' Server returns the name of the database with that id.
            Case "DB_NAME" : sostituto = If(args.Count = 1 AndAlso args(0).Count = 0, Quota(ctx.Database), "DATABASE()") : testuale = True
            Case "CHAR", "NCHAR" : sostituto = "CHAR(" & a(0) & " USING utf8mb4)" : testuale = True
            ' This pattern matches only signed decimal and exponent forms, so texts that SQL
            ' Server's ISNUMERIC also accepts, such as '$' or ',', give 0 here. A NULL argument
            ' gives NULL here rather than SQL Server's 0.
            Case "ISNUMERIC" : sostituto = "(CAST(" & a(0) & " AS CHAR) REGEXP '^[[:space:]]*[-+]?([0-9]+[.]?[0-9]*|[.][0-9]+)([eE][-+]?[0-9]+)?[[:space:]]*$')"
            Case "STR"
                sostituto = "LPAD(CAST(ROUND(" & a(0) & ", " & If(args.Count > 2, a(2), "0") & ") AS DECIMAL(38," & If(args.Count > 2, a(2), "0") & ")), " & If(args.Count > 1, a(1), "10") & ", ' ')"
                testuale = True
            Case "DATEDIFF"
                Dim da = a(1), al = a(2)
                Select Case ParteData(a(0))
                    Case "YEAR" : sostituto = "(YEAR(" & al & ") - YEAR(" & da & "))"
                    Case "QUARTER" : sostituto = "((YEAR(" & al & ") * 4 + QUARTER(" & al & ")) - (YEAR(" & da & ") * 4 + QUARTER(" & da & ")))"
                    Case "MONTH" : sostituto = "((YEAR(" & al & ") * 12 + MONTH(" & al & ")) - (YEAR(" & da & ") * 12 + MONTH(" & da & ")))"
                    Case "DAY" : sostituto = "DATEDIFF(" & al & ", " & da & ")"
                    Case "WEEK" : sostituto = "FLOOR(DATEDIFF(" & al & ", " & da & ") / 7)"
                    Case Else : sostituto = "TIMESTAMPDIFF(" & ParteData(a(0)) & ", " & da & ", " & al & ")"
                End Select
            Case "DATEPART"
                Dim p = ParteData(a(0))
                Select Case p
                    Case "WEEKDAY" : sostituto = "(WEEKDAY(" & a(1) & ") + 1)"
                    Case "DAYOFYEAR" : sostituto = "DAYOFYEAR(" & a(1) & ")"
                    Case "WEEK" : sostituto = "WEEK(" & a(1) & ", 7)"
                    Case Else : sostituto = p & "(" & a(1) & ")"
                End Select
            Case "CONVERT"
                Dim tipo = args(0)
                Dim m = MappaTipo(tipo(0).Testo, If(tipo.Count > 1, tipo(1), Nothing))
                Dim stile = If(args.Count > 2, a(2), "")
                If CBool(m(2)) Then
                    testuale = True
                    sostituto = If(FormatiData.ContainsKey(stile), "DATE_FORMAT(" & a(1) & ", '" & FormatiData(stile) & "')", Cast(a(1), m))
                ElseIf CStr(m(0)).StartsWith("DATE") AndAlso FormatiData.ContainsKey(stile) Then
                    sostituto = "IFNULL(STR_TO_DATE(" & a(1) & ", '" & FormatiData(stile) & "'), CAST(" & a(1) & " AS " & CStr(m(0)) & "))"
                Else
                    sostituto = Cast(a(1), m)
                End If
            Case "CAST"
                Dim iAs = g.Figli.FindLastIndex(Function(x) x.E("AS"))
                Dim tipo = g.Figli.Skip(iAs + 1).ToList()
                Dim m = MappaTipo(tipo(0).Testo, If(tipo.Count > 1, tipo(1), Nothing))
                sostituto = Cast(Scrivi(g.Figli.Take(iAs)).Trim(), m)
                testuale = CBool(m(2))
            Case "OBJECT_ID"
                ' The id here is CRC32 of the lower-cased table name, masked to 31 bits, and is
                ' found only for tables and views of the current database. Any database or schema
                ' part of the name is cut off, and any second argument (object type) is ignored.
                ' SQL Server returns its own object ids and covers other object kinds.
                sostituto = "(SELECT CRC32(LOWER(_o._n)) & 2147483647 FROM (SELECT TABLE_NAME AS _n FROM information_schema.TABLES WHERE TABLE_SCHEMA = " & Quota(ctx.Database.ToLowerInvariant()) &
                            ") _o WHERE _o._n = SUBSTRING_INDEX(REPLACE(REPLACE(" & a(0) & ", '[', ''), ']', ''), '.', -1))"
            Case "DB_ID"
                ' As with OBJECT_ID, the database id here is a CRC32-derived number, not SQL
                ' Server's database_id numbering.
                sostituto = "(SELECT CRC32(LOWER(_d._n)) & 2147483647 FROM (SELECT SCHEMA_NAME AS _n FROM information_schema.SCHEMATA) _d WHERE _d._n = " & a(0) & ")"
            Case "COLUMNPROPERTY"
                Dim campo = If(a(2).ToUpperInvariant().Contains("ALLOWSNULL"), "_k._u = 'YES'", "_k._e LIKE '%auto_increment%'")
                sostituto = "(SELECT COUNT(*) FROM (SELECT TABLE_NAME AS _t, COLUMN_NAME AS _c, EXTRA AS _e, IS_NULLABLE AS _u FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = " &
                            Quota(ctx.Database.ToLowerInvariant()) & ") _k WHERE CRC32(LOWER(_k._t)) & 2147483647 = " & a(0) & " AND _k._c = " & a(1) & " AND " & campo & ")"
            Case "TYPE_NAME"
                sostituto = "(CASE " & a(0) & String.Concat(IdTipi.Select(Function(kv) " WHEN " & kv.Value & " THEN '" & kv.Key & "'")) & " END)"
                testuale = True
            Case Else
                Return
        End Select
        l.RemoveAt(i + 1)
        l(i) = Nodo.Raw(sostituto, n.Spazio, testuale)
    End Sub

    Private Shared Function Cast(espr As String, m As Object()) As String
        Dim tipo = CStr(m(0))
        Dim commento = CStr(m(1))
        If commento = "bit" Then Return "((" & espr & ") <> 0)"
        If tipo.StartsWith("VARCHAR") Then Return "CAST(" & espr & " AS CHAR(" & tipo.Substring(8) & ")"
        If tipo = "LONGTEXT" Then Return "CAST(" & espr & " AS CHAR)"
        ' Casts to any integer type become AS SIGNED, a 64-bit integer. So a value outside the
        ' range of int, smallint or tinyint is not rejected, whereas SQL Server raises an
        ' arithmetic overflow error.
        If tipo.Contains("INT") Then Return "CAST(" & espr & " AS SIGNED)"
        If tipo = "DOUBLE" OrElse tipo = "FLOAT" Then Return "CAST(" & espr & " AS DOUBLE)"
        If tipo = "LONGBLOB" Then Return "CAST(" & espr & " AS BINARY)"
        Return "CAST(" & espr & " AS " & tipo & ")"
    End Function

    Private Shared Function ParteData(p As String) As String
        Select Case p.Trim().ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "YEAR"
            Case "quarter", "qq", "q" : Return "QUARTER"
            Case "month", "mm", "m" : Return "MONTH"
            Case "dayofyear", "dy", "y" : Return "DAYOFYEAR"
            Case "day", "dd", "d" : Return "DAY"
            Case "week", "wk", "ww" : Return "WEEK"
            Case "weekday", "dw", "w" : Return "WEEKDAY"
            Case "hour", "hh" : Return "HOUR"
            Case "minute", "mi", "n" : Return "MINUTE"
            Case "second", "ss", "s" : Return "SECOND"
            Case "millisecond", "ms" : Return "MICROSECOND"
        End Select
        Throw New ErroreTsql(155, "'" & p & "' is not a recognized datepart option.")
    End Function

    ' ================= catalog views =================

    Friend Shared ReadOnly IdTipi As New Dictionary(Of String, Integer) From {
        {"int", 56}, {"bigint", 127}, {"smallint", 52}, {"tinyint", 48}, {"bit", 104}, {"decimal", 106}, {"numeric", 108}, {"money", 60},
        {"smallmoney", 122}, {"float", 62}, {"real", 59}, {"datetime", 61}, {"smalldatetime", 58}, {"date", 40}, {"time", 41},
        {"datetime2", 42}, {"nvarchar", 231}, {"varchar", 167}, {"nchar", 239}, {"char", 175}, {"ntext", 99}, {"text", 35},
        {"image", 34}, {"varbinary", 165}, {"binary", 173}, {"uniqueidentifier", 36}, {"xml", 241}, {"sysname", 256}}

    ''' <summary>Columns of the current database with their T-SQL type (from the comment the translator stored).</summary>
    Private Function Colonne() As String
        Dim t = "IF(c.COLUMN_COMMENT <> '', SUBSTRING_INDEX(c.COLUMN_COMMENT, '(', 1), CASE c.DATA_TYPE WHEN 'varchar' THEN 'nvarchar' WHEN 'longtext' THEN 'nvarchar' " &
                "WHEN 'text' THEN 'nvarchar' WHEN 'double' THEN 'float' WHEN 'float' THEN 'real' WHEN 'longblob' THEN 'varbinary' WHEN 'blob' THEN 'varbinary' " &
                "WHEN 'tinyint' THEN IF(c.COLUMN_TYPE LIKE 'tinyint(1)%', 'bit', 'tinyint') ELSE c.DATA_TYPE END)"
        Dim lung = "CASE WHEN c.COLUMN_COMMENT LIKE '%(max)' THEN -1 WHEN c.COLUMN_COMMENT LIKE '%char(%' OR c.COLUMN_COMMENT LIKE '%binary(%' THEN " &
                   "CAST(SUBSTRING_INDEX(SUBSTRING_INDEX(c.COLUMN_COMMENT, '(', -1), ')', 1) AS SIGNED) WHEN c.COLUMN_COMMENT IN ('ntext', 'text', 'xml') THEN 1073741823 " &
                   "WHEN c.COLUMN_COMMENT = 'image' THEN 2147483647 WHEN c.COLUMN_COMMENT <> '' THEN NULL WHEN c.DATA_TYPE IN ('longtext', 'longblob') THEN -1 ELSE c.CHARACTER_MAXIMUM_LENGTH END"
        Return "SELECT c.*, " & t & " AS _tipo, " & lung & " AS _lung FROM information_schema.COLUMNS c WHERE c.TABLE_SCHEMA = " & Quota(ctx.Database.ToLowerInvariant())
    End Function

    Private Function Catalogo(nome As String) As String
        Dim db = Quota(ctx.Database.ToLowerInvariant())
        Select Case nome.ToUpperInvariant()
            Case "INFORMATION_SCHEMA.COLUMNS"
                Return "(SELECT b.TABLE_SCHEMA AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, b.TABLE_NAME, b.COLUMN_NAME, CAST(b.ORDINAL_POSITION AS SIGNED) AS ORDINAL_POSITION, " &
                       "NULLIF(b.COLUMN_DEFAULT, 'NULL') AS COLUMN_DEFAULT, b.IS_NULLABLE, b._tipo AS DATA_TYPE, CAST(b._lung AS SIGNED) AS CHARACTER_MAXIMUM_LENGTH, " &
                       "CAST(b.CHARACTER_OCTET_LENGTH AS SIGNED) AS CHARACTER_OCTET_LENGTH, CAST(b.NUMERIC_PRECISION AS SIGNED) AS NUMERIC_PRECISION, " &
                       "CAST(b.NUMERIC_SCALE AS SIGNED) AS NUMERIC_SCALE, CAST(b.DATETIME_PRECISION AS SIGNED) AS DATETIME_PRECISION FROM (" & Colonne() & ") b)"
            Case "INFORMATION_SCHEMA.TABLES"
                ' TABLE_SCHEMA is always 'dbo' in these views, whatever schema the object was
                ' named with.
                Return "(SELECT TABLE_SCHEMA AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, TABLE_NAME, IF(TABLE_TYPE = 'VIEW', 'VIEW', 'BASE TABLE') AS TABLE_TYPE " &
                       "FROM information_schema.TABLES WHERE TABLE_SCHEMA = " & db & ")"
            Case "INFORMATION_SCHEMA.VIEWS"
                Return "(SELECT TABLE_SCHEMA AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, TABLE_NAME, VIEW_DEFINITION FROM information_schema.VIEWS WHERE TABLE_SCHEMA = " & db & ")"
            Case "SYS.COLUMNS"
                Dim id = "(CASE b._tipo" & String.Concat(IdTipi.Select(Function(kv) " WHEN '" & kv.Key & "' THEN " & kv.Value)) & " ELSE 0 END)"
                Dim ml = "(CASE WHEN b._lung = -1 THEN -1 WHEN b._tipo IN ('nvarchar', 'nchar') THEN b._lung * 2 WHEN b._tipo IN ('varchar', 'char', 'varbinary', 'binary') THEN b._lung " &
                         "WHEN b._tipo IN ('ntext', 'text', 'image') THEN 16 WHEN b._tipo IN ('int', 'real', 'smalldatetime') THEN 4 WHEN b._tipo = 'smallint' THEN 2 " &
                         "WHEN b._tipo IN ('tinyint', 'bit') THEN 1 WHEN b._tipo IN ('decimal', 'numeric') THEN 9 WHEN b._tipo = 'date' THEN 3 WHEN b._tipo = 'uniqueidentifier' THEN 16 ELSE 8 END)"
                Return "(SELECT CRC32(LOWER(b.TABLE_NAME)) & 2147483647 AS object_id, b.COLUMN_NAME AS name, b.ORDINAL_POSITION AS column_id, " & id & " AS user_type_id, " &
                       id & " AS system_type_id, " & ml & " AS max_length, IF(b.IS_NULLABLE = 'YES', 1, 0) AS is_nullable, IF(b.EXTRA LIKE '%auto_increment%', 1, 0) AS is_identity, " &
                       "IFNULL(b.NUMERIC_PRECISION, 0) AS `precision`, IFNULL(b.NUMERIC_SCALE, 0) AS scale FROM (" & Colonne() & ") b)"
            Case "SYS.INDEXES"
                Return "(SELECT DISTINCT CRC32(LOWER(TABLE_NAME)) & 2147483647 AS object_id, INDEX_NAME AS name, IF(NON_UNIQUE = 0, 1, 0) AS is_unique, " &
                       "IF(INDEX_NAME = 'PRIMARY', 1, 0) AS is_primary_key FROM information_schema.STATISTICS WHERE TABLE_SCHEMA = " & db & ")"
            Case "SYS.TABLES", "SYS.OBJECTS"
                Return "(SELECT CRC32(LOWER(TABLE_NAME)) & 2147483647 AS object_id, TABLE_NAME AS name, IF(TABLE_TYPE = 'VIEW', 'V', 'U') AS type FROM information_schema.TABLES WHERE TABLE_SCHEMA = " & db & ")"
            Case "SYS.DATABASES"
                ' sys.databases here hides MariaDB's own schemas and lists no master, tempdb,
                ' model or msdb, which SQL Server always lists.
                Return "(SELECT COALESCE(NULLIF(s.SCHEMA_COMMENT, ''), s.SCHEMA_NAME) AS name, CRC32(LOWER(s.SCHEMA_NAME)) & 2147483647 AS database_id " &
                       "FROM information_schema.SCHEMATA s WHERE s.SCHEMA_NAME NOT IN ('mysql', 'information_schema', 'performance_schema', 'sys'))"
        End Select
        ' Other INFORMATION_SCHEMA and sys names give Nothing, so the caller leaves them as
        ' written.
        Return Nothing
    End Function

    ' ================= string concatenation =================

    Private Shared Function Valoriale(n As Nodo) As Boolean
        Select Case n.Tipo
            Case TT.Stringa, TT.Numero, TT.Variabile, TT.Nome, TT.Gruppo, TT.Grezzo : Return True
            Case TT.Parola : Return Not Riservate.Contains(n.Testo)
            Case Else : Return n.S(".") OrElse n.S("*") OrElse n.S("/") OrElse n.S("%") OrElse n.S("+") OrElse n.S("-")
        End Select
    End Function

    ''' <summary>a + b where a term is text becomes CONCAT(a, b).</summary>
    Private Sub Concatenazioni(l As List(Of Nodo))
        Dim i = 0
        While i < l.Count
            If Not Valoriale(l(i)) Then i += 1 : Continue While
            Dim j = i
            While j < l.Count AndAlso Valoriale(l(j)) : j += 1 : End While
            ' l(i..j-1) is a run of value nodes; split on '+'
            Dim termini As New List(Of List(Of Nodo)) From {New List(Of Nodo)}
            For k = i To j - 1
                If l(k).S("+") AndAlso termini(termini.Count - 1).Count > 0 AndAlso k + 1 < j AndAlso Not l(k - 1).S("*") AndAlso Not l(k - 1).S("/") Then
                    termini.Add(New List(Of Nodo))
                Else
                    termini(termini.Count - 1).Add(l(k))
                End If
            Next
            If termini.Count > 1 AndAlso termini.Any(Function(t) Testuale(t) = 1) AndAlso Not termini.Any(Function(t) Testuale(t) = -1) Then
                Dim spazio = l(i).Spazio
                Dim testo = "CONCAT(" & String.Join(", ", termini.Select(Function(t) Scrivi(t).Trim())) & ")"
                l.RemoveRange(i, j - i)
                l.Insert(i, Nodo.Raw(testo, spazio, True))
                j = i + 1
            End If
            i = j
        End While
    End Sub

    Private Shared ReadOnly FunzioniTesto As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "LTRIM", "RTRIM", "TRIM", "LEFT", "RIGHT", "SUBSTRING", "UPPER", "LOWER", "REPLACE", "CONCAT", "SPACE", "REPEAT", "DATE_FORMAT", "FORMAT", "LPAD", "RPAD"}

    ''' <summary>1 when the term is text, -1 when it is surely not, 0 when unknown.</summary>
    Private Function Testuale(t As List(Of Nodo)) As Integer
        If t.Count = 0 Then Return 0
        Dim n = t(0)
        If t.Count = 1 Then
            Select Case n.Tipo
                Case TT.Stringa : Return 1
                Case TT.Numero : Return -1
                Case TT.Grezzo : Return If(n.Testuale, 1, If(Regex.IsMatch(n.Testo, "^[-0-9.]+$"), -1, 0))
                Case TT.Variabile
                    Dim tipo = Regex.Match(If(ctx.TipoVariabile(n.Testo), ""), "^[a-z]+").Value
                    Return If(tipo = "", 0, If(TipiTesto.Contains(tipo), 1, -1))
                Case TT.Nome, TT.Parola : Return ctx.TipoColonna(n.Testo)
                Case TT.Gruppo
                    Return Testuale(n.Figli.TakeWhile(Function(x) Not x.S("+")).ToList())
            End Select
            Return 0
        End If
        If t.Count = 2 AndAlso n.Tipo = TT.Parola AndAlso t(1).Tipo = TT.Gruppo Then
            If FunzioniTesto.Contains(n.Testo) Then Return 1
            If n.E("IFNULL", "COALESCE", "ISNULL") Then Return Testuale(Virgole(t(1).Figli)(0))
            If n.E("SUM", "COUNT", "AVG", "ABS", "ROUND", "YEAR", "MONTH", "DAY", "FLOOR", "CEILING") Then Return -1
            Return 0
        End If
        If t.Count = 3 AndAlso t(1).S(".") Then Return ctx.TipoColonna(t(2).Testo)
        If t.Count = 5 AndAlso t(1).S(".") AndAlso t(3).S(".") Then Return ctx.TipoColonna(t(4).Testo)
        Return 0
    End Function
End Class
