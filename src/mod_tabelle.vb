' Changes tables in the SQL Server database reached through the connection string in
' DB_connessione.strConnServer. RenameTable renames a user table through one guarded batch handed
' to cl._sql_comando. _InsertUpdateInTabCOnti reads old account types through a query the caller
' supplies. For each row it builds a composite code from two integer counters for the row's
' section, then inserts the type into Tab_TipoConto unless a row already carries the same source
' id. Inseriscivalori_Default_TabTipoCOnto appends a fixed chart of accounts to the same table in
' one batch. The three routines share no fields and none calls another, so each opens what it
' needs on every call.
Imports System.Data.SqlClient
''' <summary>
''' Operazioni sulla struttura delle tabelle del database dell'azienda corrente.
''' </summary>
Module mod_tabelle

    ''' <summary>
    ''' Rinomina la tabella strNomeTabella in strNuovoNome con sp_rename, solo se la tabella
    ''' esiste e il nuovo nome è libero; altrimenti non fa nulla.
    ''' </summary>
    Public Sub RenameTable(ByVal strNomeTabella As String, ByVal strNuovoNome As String)
        ' Each single quote in the old name is doubled so the name stays inside the N'...'
        ' literals built below. A name such as Ord'ini becomes Ord''ini, which SQL Server reads
        ' back as Ord'ini. Without this step, a quote in the name would end the literal early and
        ' the batch would fail to parse.
        Dim nomeVecchio As String = Replace(strNomeTabella, "'", "''")
        ' The new name gets the same quote doubling. This one escaped copy is used both in the
        ' existence test and as the target given to sp_rename, so the name that is checked and the
        ' name that is applied are the same text.
        Dim nomeNuovo As String = Replace(strNuovoNome, "'", "''")
        ' The test and the rename travel together as one batch, so the server evaluates both in a
        ' single round trip. OBJECT_ID with type N'U' matches only user tables, so the rename runs
        ' only when the old name resolves to a user table and the new name resolves to none. An
        ' object of another type, such as a view, with the new name does not stop the IF, and
        ' sp_rename then has to deal with the clash. When a condition fails, the batch does
        ' nothing, and this Sub reports nothing either way.
        cl._sql_comando("IF OBJECT_ID(N'" & nomeVecchio & "', N'U') IS NOT NULL AND OBJECT_ID(N'" & nomeNuovo & "', N'U') IS NULL " &
                        "EXEC sp_rename N'" & nomeVecchio & "', N'" & nomeNuovo & "'")
    End Sub

    ''' <summary>
    ''' Reads the old account types returned by sql and inserts one Tab_TipoConto row for each type
    ''' not yet migrated. The four code arguments are ByVal, so the counters advance only inside
    ''' this call and the caller's values stay unchanged.
    ''' </summary>
    Public Sub _InsertUpdateInTabCOnti(ByVal sql As String, ByVal intCodContoEC1 As Integer, ByVal intCodContoEC2 As Integer, ByVal intCodContoPA1 As Integer, ByVal intCodContoPA2 As Integer)
        'INSERISCO I CODICI CONTO NELLA TABELLE ASW
        Using cn As New SqlConnection(DB_connessione.strConnServer())
            ' The query text comes from the caller unchanged and must return the columns
            ' Descrizione, Tipologia and IDTipoConto, which the loop reads by name. A missing
            ' column raises an exception at the first lookup by that name. Rows are handled in the
            ' order the query returns them, and that order decides which code each type gets. A
            ' query without ORDER BY has no guaranteed order, so the same types can be numbered
            ' differently from one run to the next.
            Dim cmd As New SqlCommand(sql, cn)
            ' Opening through cmd.Connection opens cn itself, the connection the command was built
            ' with. The Using block disposes cn at End Using even when an exception leaves the
            ' loop early, so the connection does not outlive the call.
            cmd.Connection.Open()

            ' The reader is declared apart from its assignment. It is a forward-only stream, so
            ' each row can be read only once, and only while the connection is still open.
            Dim _reader As SqlDataReader
            ' CloseConnection ties the connection's lifetime to the reader, so closing the reader
            ' also closes the connection.
            _reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            ' Read moves to the next row and returns False after the last one, which ends the
            ' loop. An empty result never enters the body, so nothing is inserted and both running
            ' counters keep the values they were passed.
            Do While _reader.Read()
                ' Holds the trimmed description that becomes the Descrizione column of the new
                ' row; it is reset on every pass.
                Dim strDescrizione As String
                ' ToString turns a database NULL into an empty string, so a NULL description is
                ' stored as empty text instead of raising an error. Trim removes leading and
                ' trailing spaces, so ' Cassa ' is stored as 'Cassa'. Inner spaces are kept.
                strDescrizione = Trim(_reader("Descrizione").ToString())
                '------ inizio Inserimento dati per conto PRINCIPALE------------------------------------------------------------------------------'
                Dim vbdescrset As String
                ' First part of the code. It comes from the section's starting value, PA1 or EC1,
                ' and is written to CodConto1.
                Dim vbNumConto As String
                ' Second part of the code. It comes from the section's running counter, PA2 or
                ' EC2, and is written to CodConto2.
                Dim vbNumConto2 As String
                ' Section label written to SezioneBilancio: 'Patrimoniale' for assets and
                ' liabilities, 'Economico' for costs and revenues.
                Dim vbSezBilancio As String

                ' Source category of the old type. Its value picks the branch below, and with it
                ' the set code, the section and the counter that is advanced.
                Dim vbTipologia As String
                ' The trim matters because the tests below are exact string equalities. A stored
                ' value with a trailing space, such as 'Costo ', still matches once trimmed. A
                ' value that differs in accent or spelling, such as 'Attivita' written without the
                ' accent, matches none of the four literals.
                vbTipologia = Trim((_reader("Tipologia").ToString()))
                ' Id of the type in the source data. It is both the key of the duplicate check
                ' below and the value stored in IDTipoContoOld, which links each new row back to
                ' its source.
                Dim vbIDTipoContoOld As Integer
                ' CInt accepts an integer column or a numeric string, so 7 and '7' both give 7. A
                ' NULL id raises InvalidCastException, which leaves the loop through the
                ' exception. The Using block still disposes the connection in that case.
                vbIDTipoContoOld = CInt(_reader("IDTipoConto"))
                ' Assets and liabilities share the patrimonial counter. The second part is
                ' incremented before use, so with PA1=2 and PA2=0 the first such row gets "2" and
                ' "1", code "21", and the next gets "22".
                If vbTipologia = "Attività" Or vbTipologia = "Passività" Then
                    ' Asset and liability types both land in the patrimonial section, and only the
                    ' set code chosen next tells them apart.
                    vbSezBilancio = "Patrimoniale"
                    ' The nested test chooses only the set code. The section label and the counter
                    ' are already fixed for both values by the outer condition.
                    If vbTipologia = "Attività" Then
                        ' 'PA' marks an asset type in column A of the inserted row.
                        vbdescrset = "PA"
                    ElseIf vbTipologia = "Passività" Then
                        ' 'PP' marks a liability type. The outer If admits only these two values,
                        ' so exactly one of the two branches runs.
                        vbdescrset = "PP"
                    End If
                    ' PA1 is read but never changed in this Sub, so every patrimonial row of one
                    ' call gets the same first part.
                    vbNumConto = Convert.ToString(intCodContoPA1)
                    ' The increment runs before the duplicate check further down, so a row that is
                    ' later skipped still uses up a number. Take PA1=2 and PA2=0 with two asset
                    ' types, the first already migrated on an earlier run. On a rerun the second
                    ' type still receives '22', as it did the first time, provided the query
                    ' returns the rows in the same order.
                    intCodContoPA2 += 1
                    ' Convert.ToString gives plain decimal digits with no padding, so counter
                    ' values 9 and 10 give '9' and '10', strings of different widths.
                    vbNumConto2 = Convert.ToString(intCodContoPA2)
                ElseIf vbTipologia = "Costo" Or vbTipologia = "Ricavo" Then
                    ' Costs and revenues both go to the economic section, with a counter kept
                    ' apart from the patrimonial one.
                    vbSezBilancio = "Economico"
                    ' Costs and revenues both get 'EC', so column A does not tell them apart; only
                    ' the Tipologia column of the new row does.
                    vbdescrset = "EC"
                    ' EC1, like PA1, is read but never changed, so every economic row of the call
                    ' gets the same first part.
                    vbNumConto = Convert.ToString(intCodContoEC1)
                    ' One running counter serves both costs and revenues, so they share a single
                    ' sequence in source order. With EC1=3 and EC2=0, a Costo, then a Ricavo, then
                    ' another Costo get '31', '32' and '33'. As on the patrimonial side, a row
                    ' skipped as already migrated still uses up its number.
                    intCodContoEC2 += 1
                    ' The conversion comes after the increment, so the first economic row of a
                    ' call gets the EC2 value passed in plus 1.
                    vbNumConto2 = Convert.ToString(intCodContoEC2)
                End If
                ' The two parts are joined without padding or a separator, so PA1=2 with PA2=10
                ' gives "210".
                Dim c As String = vbNumConto & vbNumConto2

                ' B, C1 and D are set once to empty strings, never changed inside the loop, and
                ' passed to columns B, C and D of the insert.
                Dim B As String = ""
                ' It is named C1 rather than C because Visual Basic names are not case-sensitive,
                ' and C would clash with the code variable c declared just above.
                Dim C1 As String = ""
                ' All four empty values go into the statement as N'' literals, so their columns
                ' receive empty strings rather than NULL.
                Dim D As String = ""
                ' The counterpart code stays empty for every migrated type. This differs from some
                ' rows of the default chart below, which carry codes such as AMERCE.
                Dim vbCodonconropartita As String
                vbCodonconropartita = ""

                ' Number of Tab_TipoConto rows already linked to the current source id. The value
                ' comes from cl._sqlScalar_int, and one query is issued for each source row.
                Dim cnteDat As Integer
                ' The lookup by the original IDTipoConto makes the migration repeatable: a type
                ' already carried over is skipped on later runs.
                cnteDat = cl._sqlScalar_int("SELECT COUNT(*) FROM Tab_TipoConto WHERE IDTipoContoOld = '" & vbIDTipoContoOld & "'", Nothing)

                ' Only a count of zero leads to an insert. A count of one or more, including
                ' duplicates created by other means, skips the row and leaves the existing rows as
                ' they are. The description, Tipologia and codes of an already migrated type are
                ' therefore not refreshed by a rerun.
                If cnteDat = 0 Then
                    ' Column A takes the PA/PP/EC set code. B, C, D and CodContropartita are left
                    ' empty, Visibile is 1, and IDTipoContoOld keeps the source id for the check
                    ' above.
                    cl._sql_comando("INSERT INTO [Tab_TipoConto] ([CodConto],[CodConto1],[CodConto2],[Descrizione],[SezioneBilancio],[Tipologia],[A],[B],[C],[D],[Visibile], [CodContropartita], [IDTipoContoOld]) VALUES(N'" & c & "', N'" & vbNumConto & "',  N'" & vbNumConto2 & "',  N'" & Apici(strDescrizione) & "',N'" & vbSezBilancio & "', N'" & Apici(vbTipologia) & "', N'" & vbdescrset & "', N'" & B & "', N'" & C1 & "', N'" & D & "', 1, N'" & vbCodonconropartita & "', " & vbIDTipoContoOld & ")")
                End If
            Loop
            ' Closing the reader also closes cn because the reader was opened with
            ' CloseConnection. The End Using that follows then disposes a connection that is
            ' already closed, which ADO.NET permits. If the loop throws, this line is skipped and
            ' the Using block alone releases the connection.
            _reader.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Opens its own SQL Server connection from the shared connection string, sends one long T-SQL
    ''' batch that appends a fixed list of rows to Tab_TipoConto, and then closes the connection.
    ''' The method takes no arguments and returns nothing, so the rows written depend only on the
    ''' literal text below. The order of steps matters: the connection must be open before the
    ''' command runs, and the command runs once, as a single round trip. Nothing reads the table
    ''' first or removes old rows, so every call adds the whole list again.
    ''' </summary>
    Public Sub Inseriscivalori_Default_TabTipoCOnto()

        ' The connection is created here and used only inside this method. No other method here
        ' shares it. It is opened and closed within one call.
        Dim Connessione As New SqlClient.SqlConnection
        ' The connection string is read from DB_connessione.strConnServer when the method runs,
        ' not when the form is built. Pointing that member at another server or database before
        ' the call makes the rows go there. An empty or invalid string surfaces as an exception
        ' from the assignment or from Open below.
        Connessione.ConnectionString = DB_connessione.strConnServer
        ' Open must come before the command is created and run, because SqlCommand needs an open
        ' connection to execute. An exception from Open or from the command goes to the caller;
        ' once Open has succeeded, the Finally block below still closes the connection.
        Connessione.Open()
        ' The Try covers building the batch text, creating the command and running it. There is no
        ' Catch, so any exception from these steps reaches the caller unchanged, after the Finally
        ' block has run.
        Try

        ' The whole chart is held as one concatenated string. SQL Server receives every statement
        ' in one batch instead of one round trip per row. The empty initial value is replaced at
        ' once on the next statement.
        Dim comando As String = ""
        ' Each piece ends with a space so that keywords from neighbouring pieces stay apart:
        ' without it, "OFF " + "INSERT" would become "OFFINSERT" and the batch would fail to
        ' parse. The INSERTs name only Descrizione, Tipologia and CodContropartita. With
        ' IDENTITY_INSERT off, an identity key on the table is generated by the server, in the
        ' order of these statements and starting from the table's current seed. Moving a line
        ' therefore changes which key that account gets. Tipologia always takes one of four exact
        ' strings: 'Costo', 'Ricavo', 'Attività' or 'Passività'. Code that filters on them must
        ' match the accent and capitals exactly.
        comando = "SET ANSI_PADDING OFF " +
    "SET IDENTITY_INSERT [Tab_TipoConto] OFF " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Acquisto Merci', N'Costo', N'AMERCE') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Spese Trasporto', N'Costo', N'SPSTRS') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Vendita Merce', N'Ricavo', N'VMERCE') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prestazione Servizi', N'Ricavo', N'PRSERV') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Spese Trasporto Rivalsa', N'Ricavo', N'SPTRSRIV') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Pagamento Servizi', N'Costo', N'PAGSERV') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Spese Postali', N'Costo', N'SPSPOST') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Spese Pubblicità', N'Costo', N'SPSPUB') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Stipendi e Salari', N'Costo', N'STIPSAL') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'GASOLIO', N'Costo', N'SPSGAS') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Costi di impianto', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Costi di ampliamento', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Costi di ricerca e sviluppo', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Costi di pubblicità patrimoniali', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Brevetti industriali', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Software', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Concessioni e licenze', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Avviamento', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento costi di impianto', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento costi di ampliamento', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento costi di ricerca e sviluppo', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento costi di pubblicità', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento brevetti industriali', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento software', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento concessioni e licenze', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento avviamento', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Immobilizzazioni immateriali in corso', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fornitori immobilizzazioni immateriali c\acconti', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Terreni e fabbricati', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Impianti e macchinario', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Attrezzature industriali', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Attrezzature commerciali', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Macchine d''ufficio', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Arredamento', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Automezzi', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Imballaggi durevoli', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento fabbricati', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento impianti e macchiario', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento attrezzature industriali', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento attrezzature commerciali', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento macchine d''ufficio', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento arredamento', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento automezzi', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo ammortamento imballaggi durevoli', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'C\c postali', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Assegni', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Denaro in cassa', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Valori bollati', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Cedole', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ratei attivi', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Risconti attivi', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Disaggio su prestiti', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Capitale sociale', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Riserva da sopraprezzo', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Riserve di rivalutazione', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Riserva volontaria', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Utili a nuovo', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Perdite a nuovo', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Utile d''esercizio', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Perdita d''esercizio', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Sbilancio', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo per imposte', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo responsabilità civile', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo garanzie prodotti', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo manutenzioni programmate', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo buoni sconto e concorsi', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Debiti per TFR', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Banche c\c passivi', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Banche c\ricevute all''incasso', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Banche c\anticipi su fatture', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Banche c\sovvenzioni cambiarie', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Banche c\sovvenzioni garantite', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Mutui passivi', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prestiti da controllate', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prestiti da collegate', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prestiti da controllanti', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Debiti v\altri finanziatori', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Clienti c\acconti', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Debiti v\fornitori', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fatture da ricevere', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Cambiali passive commerciali', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Debiti commerciali v\controllate', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Debiti commerciali v\collegate', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Debiti commerciali v\controllanti', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Iva ns\debito', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Erario c\ritenute da versare', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Erario c\imposte', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Debiti per Iva', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Debiti per Irap', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Debiti v\istituti previdenziali', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Personale c\retribuzioni', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Personale c\liquidazioni', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Debiti per cauzioni', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Amministratore c\competenze', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Debiti vari', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ratei passivi', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Risconti passivi', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Aggio su prestiti', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Bilancio d''apertura', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Bilancio di chiusura', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Erario c\Iva', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Erario c\Iva da liquidare', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Istituti previdenziali', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Banca 1 c\c', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Banca 2 c\c', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi passivi v\erario', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Libero', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Merci c\vendite', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prodotti c\vendite', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Lavorazioni c\terzi', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Rimborsi spese di vendita', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Resi su vendite', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ribassi e abbuoni passivi', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Premi su vendite', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prodotti in lavorazione c\esistenze iniziali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Semilavorati c\esistenze iniziali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prodotti c\esistenze iniziali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Semilavorati c\apporti', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prodotti c\apporti', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prodotti in lavorazione c\rimanenze finali', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Semilavorati c\rimanenze finali', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prodotti c\rimanenze finali', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Lavori in corso c\esistenze iniziali', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Lavori in corso c\rimanenze finali', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Costruzioni interne', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Costi di ricerca e sviluppo rinviati', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fitti Attivi', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ricavi Accessori', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Arrotondamenti Attivi', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Plusvalenze diverse', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Sopravvenienze attive diverse', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Contributi in c\esercizio', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Merci c\acquisti', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie prime c\acquisti', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie sussidiarie c\acquisti', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie di consumo c\acquisti', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Merci c\apporti', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie prime c\apporti', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie sussidiarie c\apporti', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie di consumo c\apporti', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Resi su acquisti', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ribassi e abbuoni attivi', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Premi su acquisti', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Spese di trasporto', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Spese per energia', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Pubblicità', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Consulenze', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Spese postali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Spese telefoniche', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Assicurazioni', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Spese di vigilanza', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Spese per i locali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Spese esercizio automezzi', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Manutenzioni e riparazioni', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Provvigioni passive', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Spese d''Incasso', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Spese Accessorie', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Lavorazioni presso terzi', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Competenze amministratori', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fitti passivi', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Canoni leasing', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Salari e stipendi', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Oneri sociali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Trattamento fine rapporto', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Costi diversi del personale', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento costi di impianto', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento costi di ampliamento', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento costi di ricerca e sviluppo', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento costi di pubblicità', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento brevetti', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento software', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento concessioni e licenze', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento avviamento', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento fabbricati', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento impianti e macchinario', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento attrezzature industriali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento attrezzature commerciali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento macchine d''ufficio', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento arredamento', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento automezzi', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Ammortamento imballaggi durevoli', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Svalutazioni immobilizzazioni immateriali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Svalutazioni immobilizzazioni materiali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Svalutazione crediti', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Merci c\esistenze iniziali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie prime c\esistenze iniziali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie sussidiarie c\esistenze iniziali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie di consumo c\esistenze iniziali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Merci c\rimanenze finali', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie prime c\rimanenze finali', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie sussidiarie c\rimanenze finali', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie di consumo c\esistenze finali', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Accantonamento per responsabilità civile', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Accantonamento per garanzie prodotti', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Accantonamento per manutenzioni programmate', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Accantonamento per buoni sconto e concorsi', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Imposte e tasse deducibili', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Oneri vari', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Perdite su crediti', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Arrotondamenti passivi', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Minusvalenze diverse', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Sopravvenienze passive diverse', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Proventi da partecipazioni', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi attivi v\controllate', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi attivi v\collegate', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi attivi v\controllante', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi su titoli', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Utile su titoli', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi attivi v\clienti', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi attivi bancari', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi attivi postali', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Proventi finanziari diversi', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi passivi v\fornitori', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi passivi bancari', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Sconti passivi bancari', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi passivi su mutui', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi passivi su obbligazioni', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi passivi su cambiali', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi passivi v\controllate', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi passivi v\collegate', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Interessi passivi v\controllante', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Perdite su titoli', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Oneri finanziari diversi', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Rivalutazioni di partecipazioni', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Rivalutazioni di titoli', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Svalutazioni di partecipazioni', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Svalutazioni di titoli', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Plusvalenze straordinarie', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Sopravvenienze attive straordinarie', N'Ricavo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Minusvalenze straordinarie', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Sopravvenienze passive straordinarie', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Imposte esercizi precedenti', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Irap', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Irpeg', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Conto di risultato economico', N'Costo', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Corrispettivi', N'Attività', N'CORR') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Versamento sul conto corrente', N'Attività', N'EBANCA') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prelievo dal conto corrente', N'Passività', N'UBANCA') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Versamento denaro in cassa ', N'Attività', N'ECASSA') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prelievo denaro dalla cassa', N'Passività', N'UCASSA') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Immobilizzazioni in corso', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fornitori immobilizzazioni materiali c\acconti', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Partecipazioni in controllate', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Partecipazioni in collegate', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Partecipazioni in controllanti', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Partecipazioni diverse', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prestiti a controllate', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prestiti a collegate', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prestiti a controllanti', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Mutui attivi v\terzi', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Merci', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie prime', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie sussidiarie', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Materie di consumo', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prodotti in lavorazione', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Semilavorati', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Lavori in corso su ordinazione', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Prodotti finiti', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fornitori c\acconti', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Crediti v\clienti', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Crediti commerciali diversi', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Clienti c\spese anticipate', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Cambiali attive', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Cambiali allo sconto', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Cambiali all''incasso', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fatture da emettere', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Crediti insoluti', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Cambiali insolute', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Crediti per interessi di mora', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Crediti v\controllate', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Crediti v\collegate', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Crediti v\controllanti', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo svalutazione crediti', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Fondo rischi su crediti', N'Passività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Iva ns\credito', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Iva c\acconto', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Erario c\ritenute subite', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Erario c\crediti d''imposta', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Crediti per Iva', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Irpeg c\acconto', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Crediti per Irpeg', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Irap c\acconti', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Crediti per Irap', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Irpef c\acconto', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Crediti per Irpef', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Crediti per cauzioni', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Personale c\acconti', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Crediti v\istituti previdenziali', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Debitori diversi', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Partecipazioni', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Azioni proprie da annullare', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Titoli', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Obbligazioni sociali', N'Attività', N'') " +
        "INSERT [dbo].[Tab_TipoConto] ([Descrizione], [Tipologia], [CodContropartita]) VALUES (N'Banche c\c attivi', N'Attività', N'') " +
    "SET IDENTITY_INSERT [TabTaglie] OFF "


        ' The command uses the default CommandType of Text, so the batch is sent as written. It
        ' also uses the default CommandTimeout of 30 seconds, so the whole batch of inserts must
        ' finish within that time or a SqlException is raised. The command is bound to the
        ' connection opened above and is used only once.
        Dim ComandoPulituraBackup_cron As New SqlClient.SqlCommand(comando, Connessione)
        ' The batch runs here. The INSERT and SET statements return no result sets, and the
        ' SqlDataReader that ExecuteReader returns is not read, only closed. No transaction is
        ' opened, so each INSERT is committed on its own under SQL Server's default autocommit
        ' mode. If a later statement fails, the rows already inserted stay in the table and a
        ' later call adds them again.
        Using lettore As SqlClient.SqlDataReader = ComandoPulituraBackup_cron.ExecuteReader()
        End Using

        Finally
        ' This line is reached whenever Open has succeeded, even if the command throws. With
        ' pooling on, which is the SqlClient default unless the connection string turns it off,
        ' Close hands the physical connection back to the pool instead of ending the session.
        Connessione.Close()
        End Try


    End Sub

End Module
