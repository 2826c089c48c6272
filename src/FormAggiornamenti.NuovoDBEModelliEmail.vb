Imports System.Data.SqlClient
Imports System.IO


Partial Public Class FormAggiornamenti
    Inherits Form

    ''' <summary>
    ''' Creates the company database named by strNomeArchivio and then loads the country tables from
    ''' the script folder. The work is skipped entirely when the configured connection string points
    ''' at a local named instance ("Data Source=.\"). It is also skipped when
    ''' verEsistenzaDB("dbComuni") returns anything other than 0.
    ''' </summary>
    Sub CreaNuovoDB(ByVal strNomeArchivio As String)
        ' This connection string is opened for the CREATE DATABASE step. After that it is only
        ' passed along to GeneraScriptInTab, which builds its own master connection.
        Dim _StrConnessione As String = Mod_CreaFileConfig._connectStringAMDatabase()
        Dim myCn2 As SqlConnection
        Dim myRd2 As SqlDataReader
        myCn2 = New SqlConnection(_StrConnessione)
        myCn2.Open()


        ' The test is a plain substring match. "Data Source=.\SQLEXPRESS" blocks creation, while
        ' "Data Source=(local)\SQLEXPRESS" or a server name does not.
        If _StrConnessione.Contains("Data Source=.\") = False Then

            If Mod_AggiornamentiTabella.verEsistenzaDB("dbComuni") = 0 Then

                ' A "]" inside the name is doubled before it goes between brackets. For example,
                ' "Off]ina" becomes [Off]]ina], so the name stays one quoted identifier. The batch
                ' switches to master because a database cannot be created from inside itself.
                Dim StrIsertCommessaAperta As String = _
                    "USE master " & _
                    "CREATE DATABASE [" & Replace(strNomeArchivio, "]", "]]") & "]"

                ' ExecuteReader is used here only to run the DDL; CREATE DATABASE returns no rows.
                ' If it fails, the exception leaves this method, because there is no Try here, and
                ' no country script runs.
                Dim CmnlockTabCommessa As New SqlCommand(StrIsertCommessaAperta, myCn2)
                myRd2 = CmnlockTabCommessa.ExecuteReader

                If myRd2 IsNot Nothing Then
                    ' The reader and this connection are closed before the scripts run. Each
                    ' GeneraScriptInTab call opens and closes its own connection to master.
                    myRd2.Close()
                    If myCn2.State = ConnectionState.Open Then
                        myCn2.Close()
                    End If

                    ' Each call catches its own errors and shows them in a message box. A missing
                    ' or failing country script therefore does not stop the ones after it. The
                    ' calls run in the order listed, and a script that expects another script's
                    ' objects must come after it.
                    GeneraScriptInTab(_StrConnessione, "GEO_LINCHTEIN")
                    GeneraScriptInTab(_StrConnessione, "GEO_HUNGHERIA")

                    GeneraScriptInTab(_StrConnessione, "GEO_LUXEMBURGO")
                    GeneraScriptInTab(_StrConnessione, "GEO_SLOVACCHIA")
                    GeneraScriptInTab(_StrConnessione, "GEO_NORVEGIA")
                    GeneraScriptInTab(_StrConnessione, "GEO_OLANDA")
                    GeneraScriptInTab(_StrConnessione, "GEO_DANIMARCA")
                    GeneraScriptInTab(_StrConnessione, "GEO_GERMANIA")
                    GeneraScriptInTab(_StrConnessione, "GEO_ITALIA")
                    GeneraScriptInTab(_StrConnessione, "GEO_FINLANDIA")
                    GeneraScriptInTab(_StrConnessione, "GEO_POLONIA")
                    GeneraScriptInTab(_StrConnessione, "GEO_BELGIO")
                    GeneraScriptInTab(_StrConnessione, "GEO_CECOSLOV")
                    GeneraScriptInTab(_StrConnessione, "GEO_ROMANIA")
                    GeneraScriptInTab(_StrConnessione, "GEO_FRANCIA")
                    GeneraScriptInTab(_StrConnessione, "GEO_AUSTRIA")
                    GeneraScriptInTab(_StrConnessione, "GEO_PORTOGALLO")

                End If
            End If
        End If
        If myCn2.State = ConnectionState.Open Then
            myCn2.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs one SQL script file, script\&lt;strNomescript&gt;.sql next to the executable, against
    ''' the master database of the configured server. While it runs, the form shows a wait cursor
    ''' and a progress label. If the file is absent, the method returns without any message, and the
    ''' caller goes on to the next script.
    ''' </summary>
    Public Sub GeneraScriptInTab(ByVal _StrConnessione As String, ByVal strNomescript As String)
        Try
            ' The path is built from the application folder, so the script folder must be deployed
            ' beside the executable.
            Dim strCartella As String = My.Application.Info.DirectoryPath & "\script"
            Dim fiDatabase As New FileInfo(strCartella & "\" & strNomescript & ".sql")
            If File.Exists(strCartella & "\" & strNomescript & ".sql") = False Then
                Return
            End If

            Dim _strDatabase As String = Mod_CreaFileConfig._connectStringAMDatabase()

            ' The configured connection string is kept, with its database replaced below by master
            ' (no Windows integrated security under Mono).
            Dim builder As New SqlConnectionStringBuilder(_strDatabase)
            Dim serverName As String = builder("Data Source").ToString()
            ' For example, "Data Source=SRV01\SQL;Initial Catalog=X;User ID=u" becomes "Data
            ' Source=SRV01\SQL;Database=Master;integrated security=SSPI;". The script therefore
            ' runs as the Windows user of this process and must name its own target database.
            Dim StrConnessione As String = DB_connessione.ChangeDatabaseInConnectionString(_strDatabase, "Master") & ";"


            Dim myCon As SqlConnection
            Dim ValoreRitornato As String = ""

            ' The string already ends with ";", so appending "; Connection Timeout=300 " leaves an
            ' empty segment, which SqlConnection accepts.
            myCon = New SqlConnection(StrConnessione & "; Connection Timeout=300 ")   'imposta a cinque minuti il timeout
            myCon.Open()
            Try


            Dim myDataReadConf As SqlDataReader
            Dim CMD As SqlCommand


            Me.Cursor = Cursors.WaitCursor
            ' The label shows the script name without its prefix: "GEO_ITALIA" is displayed as
            ' "Creazione tabella ITALIA".
            Attendere.Text = "Creazione tabella " & strNomescript.Replace("GEO_", "")
            ' The whole file goes into one SqlCommand, which SqlClient sends as a single batch. It
            ' does not split the text on GO lines, so the script must be valid as one batch.
            Dim script As String = File.ReadAllText(fiDatabase.FullName)

            '  Create the SQL Command object and specify the connection object
            CMD = New SqlCommand(script, myCon)
            CMD.CommandTimeout = 300

            ' Try to execute the query
            myDataReadConf = CMD.ExecuteReader()
            ' Disposing the command does not close the open reader. The reader is closed on the
            ' next line, before the connection is closed.
            CMD.Dispose()

            myDataReadConf.Close()
            myDataReadConf = Nothing

            If Not myDataReadConf Is Nothing Then
                myDataReadConf.Close()

                If myCon.State = ConnectionState.Open Then
                    myCon.Close()
                End If
            End If

            ' The connection is closed here whether or not the script returned rows. The cursor is
            ' reset even when the script raises an exception.
            Finally
            myCon.Close()

            Me.Cursor = Cursors.Default
            End Try

        Catch ex As Exception
            ' Any failure, such as SQL errors in the script or an unreachable server, ends up in
            ' this message box. Nothing is reported back to the caller.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the version upgrade script script\Update_&lt;NUmVersTabella&gt;.sql against the
    ''' connection returned by DB_connessione.strConnServer. For example, "105" runs Update_105.sql.
    ''' If that file does not exist, the method returns with no message, so a version without a
    ''' script counts as nothing to do.
    ''' </summary>
    Sub EsecuzioneProceduresuFIleSql(ByVal NUmVersTabella As String)
        Try
            Dim strCartella As String = My.Application.Info.DirectoryPath & "\script"
            Dim fiDatabase As New FileInfo(strCartella & "\" & "Update_" & NUmVersTabella & ".sql")
            If File.Exists(strCartella & "\" & "Update_" & NUmVersTabella & ".sql") = False Then
                Return
            End If

            ' As a side effect, the global current company is set to the lowest IDAzienda in
            ' AZIENDA. This happens before the script runs, and every later use of
            ' intIDAziendaCorrente sees that value.
            VariabiliGlobali.intIDAziendaCorrente = VariabiliGlobali.cl._sqlScalar_int("SELECT MIN(IDAzienda) AS UltimoID FROM AZIENDA", Nothing)
            ' The numeric ID is concatenated in quotes, and SQL Server converts '1' back to the
            ' integer column for the comparison.
            Dim strSQLNomeArchivioAzienda As String = VariabiliGlobali.cl.sqlScalar_str("SELECT NomeArchivio FROM AZIENDA WHERE IDAzienda ='" & VariabiliGlobali.intIDAziendaCorrente & "'")
            Dim strRitornoDB As String
            Dim myCn2 As SqlConnection

            strRitornoDB = DB_connessione.strConnServer()
            myCn2 = New SqlClient.SqlConnection(strRitornoDB)
            strRitornoDB = DB_connessione.strConnServer()
            myCn2.Open()

            ' As in GeneraScriptInTab, the file is sent as one batch, so GO separators must not
            ' appear in it.
            Dim script As String = File.ReadAllText(fiDatabase.FullName)

            '  Create the SQL Command object and specify the connection object
            Dim CMD As New SqlCommand(script, myCn2)
            Dim myDataReadConf As SqlDataReader

            ' Try to execute the query
            myDataReadConf = CMD.ExecuteReader()
            ' The reader returned by the script is closed on the next line, and the connection
            ' only afterwards.
            CMD.Dispose()


            myDataReadConf.Close()
            myDataReadConf = Nothing

            If Not myDataReadConf Is Nothing Then
                myDataReadConf.Close()

                If myCn2.State = ConnectionState.Open Then
                    myCn2.Close()
                End If
            End If

            myCn2.Close()
        Catch ex As Exception
            ' Errors are shown and swallowed, so the caller cannot tell whether the upgrade script
            ' succeeded.
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Seeds TabModelliEmail with six templates at fixed IDs 1 to 6. Each template is sent to
    ''' _sql_comando as its own batch that turns IDENTITY_INSERT on, inserts the row and turns it
    ''' off again. The #...# tokens in subjects and bodies are stored literally. Any text added
    ''' inside these N'...' literals must double its straight apostrophes, as in dell''interessato.
    ''' Typographic apostrophes (’) need no escaping.
    ''' </summary>
    Public Sub InsertModelli()
        Dim strSQL As String


        ' IDENTITY_INSERT must be ON for the explicit [ID] value to be accepted, and SQL Server
        ' allows it ON for only one table per session. That is why every batch switches it OFF at
        ' its end. Line breaks inside the body come from vbCrLf and vbCr concatenated into the
        ' literal.
        strSQL = "SET IDENTITY_INSERT [TabModelliEmail] ON " & _
 "INSERT [TabModelliEmail] ([ID], [ModelloEmail], [Oggetto], [TestoEmail], [PathPredefinitoAllegato]) VALUES (1, N'Invio Fattura', N'Invio Fattura n° ……… del ……………..', N'Spett.le #DestinatarioNome#" & vbCrLf & vbCr & _
 "Le inviamo in allegato a questa mail la fattura numero …………………., emessa in data …………………... , precisando che tale modalità è valida ai fini fiscali ai sensi della Ris. Min. 28/5/97 n. 132/e." & vbCrLf & vbCr & vbCrLf & vbCr & _
 "Cordiali saluti." & vbCrLf & vbCr & vbCrLf & vbCr & vbCrLf & vbCr & "#MiaAzienda#" & vbCr & "#MioIndirizzo#" & vbCr & "#MiaPartitaIva#" & vbCr & "#MiaEmail#" & vbCrLf & vbCr & vbCrLf & vbCr & "', N'')" & _
 "SET IDENTITY_INSERT [TabModelliEmail] OFF"
        ' Template 1 is the invoice cover letter. Its dotted gaps are left for the user to fill
        ' in, and PathPredefinitoAllegato is stored as an empty string.
        VariabiliGlobali.cl._sql_comando(strSQL)

        ' Template 2 is the privacy notice. Its Chr(34) pieces put plain double quotes into the
        ' text, which need no escaping inside an SQL string literal.
        strSQL = "SET IDENTITY_INSERT [TabModelliEmail] ON " & _
 "INSERT [TabModelliEmail] ([ID], [ModelloEmail], [Oggetto], [TestoEmail], [PathPredefinitoAllegato]) VALUES (2, N'Informativa sulla privacy', N'Informativa sulla privacy', N'Spett.le #DestinatarioNome#," & vbCrLf & vbCr & _
 "Inviamo di seguito il testo relativo al trattamento dei dati personali." & vbCrLf & vbCr & _
 "INFORMATIVA SULLA PRIVACY" & vbCrLf & vbCr & _
 "Ai sensi dell’art. 13 del D. Lgs. 196/2003 (di seguito " & Chr(34) & "Codice Privacy" & Chr(34) & ") e dell’art. 13 " & _
 "del Regolamento UE n. 2016/679 (di seguito " & Chr(34) & "GDPR 2016/679" & Chr(34) & "), recante disposizioni a tutela delle persone e di altri soggetti rispetto al trattamento dei dati personali, desideriamo informarLa " & _
 "che i dati personali da Lei forniti formeranno oggetto di trattamento nel rispetto della normativa sopra richiamata e degli obblighi di riservatezza cui è tenuta il COA " & vbCrLf & vbCr & _
 "Titolare e responsabile del trattamento:" & vbCr & _
 "Il Titolare del trattamento è #MiaAzienda# - #MioIndirizzo# - #MiaPartitaIva#" & vbCrLf & vbCr & vbCrLf & vbCr & _
 "Tipologia di dati trattati:" & vbCr & _
 "Il Titolare tratta i dati personali, identificativi (ad esempio, nome, cognome, ragione sociale, indirizzo, telefono, e-mail, riferimenti bancari e di pagamento " & _
 "– in seguito," & Chr(34) & "dati personali" & Chr(34) & " o anche " & Chr(34) & "dati" & Chr(34) & ") da Lei comunicati in occasione della conclusione di contratti per i servizi del Titolare." & vbCrLf & vbCr & vbCrLf & vbCr & _
 "Finalità del trattamento" & vbCr & _
 "I dati personali da Lei forniti saranno utilizzati per l’invio via email o sms o telefonicamente di offerte o iniziative commerciali relative ai nostri software " & _
 "gestionali." & vbCr & _
 "Saranno inoltre utilizzati per adempiere agli obblighi precontrattuali, contrattuali e fiscali derivanti da rapporti con Lei in essere." & vbCrLf & vbCr & vbCrLf & vbCr & _
 "Modalità di trattamento e conservazione" & vbCr & _
 "Il trattamento sarà svolto in forma automatizzata e/o manuale, nel rispetto di quanto previsto dall’art. 32 del GDPR 2016/679 e dall’Allegato B del D.Lgs. 196/2003 " & _
 "(artt. 33-36 del Codice) in materia di misure di sicurezza, ad opera esclusivamente del titolare e dei suoi incaricati  in ottemperanza a quanto previsto dagli art. " & _
 "29 GDPR 2016/ 679." & vbCr & _
 "Le segnaliamo che, nel rispetto dei principi di liceità, limitazione delle finalità e minimizzazione dei dati, ai sensi dell’art. 5 GDPR 2016/679, previo il Suo " & _
 "consenso libero ed esplicito espresso in calce alla presente informativa, i Suoi dati personali saranno conservati per il periodo di tempo necessario per il " & _
 "conseguimento delle finalità per le quali sono raccolti e trattati." & vbCr & _
 "Per quanto riguarda i dati trattati in forma elettronica, si sottolinea che sono state adottate tutte quelle misure di sicurezza appropriate per tutelare i " & _
 "diritti, le libertà e i legittimi interessi dell''interessato come da Reg. UE 2016/679." & vbCrLf & vbCr & vbCrLf & vbCr & _
 "Ambito di comunicazione e diffusione" & vbCr & _
 "Informiamo inoltre che i dati raccolti non saranno mai diffusi e non saranno oggetto di comunicazione senza Suo esplicito consenso, salvo le comunicazioni " & _
 "necessarie che possono comportare il trasferimento di dati ad enti pubblici, a consulenti o ad altri soggetti per l’adempimento degli obblighi di legge." & vbCrLf & vbCr & vbCrLf & vbCr & _
 "Trasferimento dei dati personali" & vbCr & _
 "I suoi dati non saranno trasferiti né in Stati membri dell’Unione Europea né in Paesi terzi non appartenenti all’Unione Europea." & vbCrLf & vbCr & _
 "Diritti dell’interessato" & vbCr & _
 "In ogni momento, Lei potrà esercitare, ai sensi dell’art. 7 del D.Lgs. 196/2003 e degli articoli dal 15 al 22 del Regolamento UE n. 2016/679, il diritto di:" & vbCr & _
 "a) chiedere la conferma dell’esistenza o meno di propri dati personali;" & vbCr & _
 "b) ottenere le indicazioni circa le finalità del trattamento, le categorie dei dati personali, i destinatari o le categorie di destinatari a cui i dati personali " & _
 "sono stati o saranno comunicati e, quando possibile, il periodo di conservazione;" & vbCr & _
 "c) ottenere la rettifica e la cancellazione dei dati;" & vbCr & _
 "d) ottenere la limitazione del trattamento;" & vbCr & _
 "e) ottenere la portabilità dei dati, ossia riceverli da un titolare del trattamento, in un formato strutturato, di uso comune e leggibile da dispositivo automatico, " & _
 "e trasmetterli ad un altro titolare del trattamento senza impedimenti;" & vbCr & _
 "f) opporsi al trattamento in qualsiasi momento ed anche nel caso di trattamento per finalità di marketing diretto;" & vbCr & _
 "g) opporsi ad un processo decisionale automatizzato relativo alle persone ?siche, compresa la profilazione." & vbCr & _
 "h) chiedere al titolare del trattamento l’accesso ai dati personali e la rettifica o la cancellazione degli stessi o la limitazione del trattamento che lo " & _
 "riguardano o di opporsi al loro trattamento, oltre al diritto alla portabilità dei dati;" & vbCr & _
 "i) revocare il consenso in qualsiasi momento senza pregiudicare la liceità del trattamento basata sul consenso prestato prima della revoca;" & vbCr & _
 "j) proporre reclamo a un’autorità di controllo." & vbCrLf & vbCr & vbCrLf & vbCr & _
 "Può esercitare i Suoi diritti con richiesta scritta inviata a #MiaAzienda#l, all''indirizzo postale della sede legale o all’indirizzo mail#MiaEmail#" & vbCr & "', N'')" & _
 "SET IDENTITY_INSERT [TabModelliEmail] OFF"
        ' The batch is sent only after the whole privacy text has been concatenated. One
        ' unbalanced apostrophe anywhere in it would make the entire INSERT fail.
        VariabiliGlobali.cl._sql_comando(strSQL)


        ' This batch names the table as [dbo].[TabModelliEmail] while the others use
        ' [TabModelliEmail]. In the default dbo schema, both refer to the same table.
        strSQL = "SET IDENTITY_INSERT [TabModelliEmail] ON " & _
 "INSERT [dbo].[TabModelliEmail] ([ID], [ModelloEmail], [Oggetto], [TestoEmail], [PathPredefinitoAllegato]) VALUES (3, N'Offerta speciale', N'Offerta speciale', N'Spett.le #DestinatarioNome# ," & vbCrLf & vbCr & _
 "desideriamo innanzitutto ringraziarvi per la disponibilità dimostrata presso il nostro punto vendita.  #MiaAzienda# ." & vbCrLf & vbCr & _
 "Vogliamo informarti che da a per i fedelissimi ci saranno offerte vantaggiose da non perdere!!" & vbCr & _
 "offerta 1 ........................" & vbCr & _
 "offerta 2 ........................" & vbCr & _
 "offerta 3 ........................" & vbCrLf & vbCr & vbCrLf & vbCr & _
 "Luogo e data" & vbCrLf & vbCr & _
 "Cordiali saluti" & vbCrLf & vbCr & vbCrLf & vbCr & _
 "#MiaAzienda#" & vbCr & "#MioIndirizzo#" & vbCr & "#MiaPartitaIva#" & vbCr & "#MiaEmail#" & vbCrLf & vbCr & "', N'')" & _
 "SET IDENTITY_INSERT [TabModelliEmail] OFF"
        VariabiliGlobali.cl._sql_comando(strSQL)



        ' Template 4, the new-shop announcement, keeps its dotted gaps for the user to complete.
        strSQL = "SET IDENTITY_INSERT [TabModelliEmail] ON " & _
 "INSERT [TabModelliEmail] ([ID], [ModelloEmail], [Oggetto], [TestoEmail], [PathPredefinitoAllegato]) VALUES (4, N'Apertura nuovo punto vendita', N'Comunicazione apertura nuovo punto vendita', N'Spett.le #DestinatarioNome#," & vbCrLf & vbCr & _
 "è per noi un grande piacere informarLa che, per meglio rispondere ai bisogni della nostra clientela, " & vbCr & _
 "dal giorno………….  sarà a Sua disposizione a ……………………………….., in ……………………………., un nostro nuovo punto vendita." & vbCrLf & vbCr & vbCrLf & vbCr & _
 "Confidando in una Sua gradita visita, La salutiamo cordialmente." & vbCrLf & vbCr & vbCrLf & vbCr & _
 "Luogo e data" & vbCrLf & vbCr & _
 "Cordiali saluti" & vbCrLf & vbCr & vbCrLf & vbCr & _
 "#MiaAzienda#" & vbCr & "#MioIndirizzo#" & vbCr & "#MiaPartitaIva#" & vbCr & "#MiaEmail#" & vbCrLf & vbCr & "', N'')" & _
 "SET IDENTITY_INSERT [TabModelliEmail] OFF"
        VariabiliGlobali.cl._sql_comando(strSQL)


        ' Template 5 is the payment reminder and opens with a generic greeting instead of
        ' #DestinatarioNome#.
        strSQL = "SET IDENTITY_INSERT [TabModelliEmail] ON " & _
 "INSERT [TabModelliEmail] ([ID], [ModelloEmail], [Oggetto], [TestoEmail], [PathPredefinitoAllegato]) VALUES (5, N'Sollecito pagamento', N'Sollecito pagamento', N'Gentile cliente," & vbCrLf & vbCr & _
 "da un controllo della nostra contabilità risulta, che alla data odierna, non sono state ancora da voi pagate alcune fatture già scadute." & vbCrLf & vbCr & _
 "Le fatture in questione sono le seguenti:" & vbCr & _
 "fattura n…. del….. di euro……..scaduta il…….;" & vbCrLf & vbCr & _
 "Vi preghiamo pertanto di regolarizzare al più presto la vostra posizione contabile." & vbCr & _
 "Vi- rammentiamo che il pagamento può essere effettuato tramite bonifico bancario utilizzando le seguenti coordinate….................................." & vbCr & _
 "o a mezzo assegno bancario o circolare." & vbCrLf & vbCr & _
 "Nel caso abbiate già provveduto al pagamento di quanto dovuto, vi preghiamo di ritenere nulla la nostra richiesta." & vbCrLf & vbCr & vbCrLf & vbCr & _
 "Vi ringraziamo per l’attenzione e vi porgiamo cordiali saluti." & vbCrLf & vbCr & vbCrLf & vbCr & _
 "#MiaAzienda#" & vbCr & "#MioIndirizzo#" & vbCr & "#MiaPartitaIva#" & vbCr & "#MiaEmail#" & vbCrLf & vbCr & "', N'')" & _
 "SET IDENTITY_INSERT [TabModelliEmail] OFF"
        VariabiliGlobali.cl._sql_comando(strSQL)

        ' Template 6 is the holiday closure notice and is the only one that uses the
        ' #MioNumeroFax# token.
        strSQL = "SET IDENTITY_INSERT [TabModelliEmail] ON " & _
 "INSERT [TabModelliEmail] ([ID], [ModelloEmail], [Oggetto], [TestoEmail], [PathPredefinitoAllegato]) VALUES (6, N'Chiusura per ferie', N'Comunicazioone chiusura attività per ferie', N'Spett.le #DestinatarioNome#," & vbCrLf & vbCr & _
 "La presente per comunicarVi che la nostra attività chiuderà per ferie dal __/__/____ al __/__/____ . " & vbCrLf & vbCr & _
 "L’attività riprenderà regolarmente il giorno __/__/____. " & vbCrLf & vbCr & _
 "E’ possibile inviare documenti a mezzo fax al numero: #MioNumeroFax#  che resterà sempre attivo." & vbCrLf & vbCr & _
 "E’ inoltre possibile utilizzare il servizio di posta elettronica al seguente indirizzo: #MiaEmail#" & vbCrLf & vbCr & vbCrLf & vbCr & _
 "Auguriamo a tutti buone vacanze!" & vbCrLf & vbCr & vbCrLf & vbCr & _
 "Luogo e data" & vbCrLf & vbCr & vbCrLf & vbCr & _
 "#MiaAzienda#" & vbCr & "#MioIndirizzo#" & vbCr & "#MiaPartitaIva#" & vbCr & "#MiaEmail#" & vbCrLf & vbCr & "', N'')" & _
 "SET IDENTITY_INSERT [TabModelliEmail] OFF"
        ' The six inserts run independently, so a failure in one batch does not undo the rows
        ' already inserted by the earlier ones.
        VariabiliGlobali.cl._sql_comando(strSQL)
    End Sub

    ''' <summary>
    ''' Copies the discounted article purchase price (ARTICOLI.PrzAcqScontato) into PrezzoAcquisto
    ''' on document lines in two passes. The first pass covers lines of documents with TipoDocumento
    ''' 16. The second covers lines of the documents those type-16 documents point to through
    ''' IDDocGenerato. Afterwards, TotImponibileRicavo is recalculated from the new prices. The
    ''' final update must come last, so that the margin uses the prices just written.
    ''' </summary>
    Public Sub AggiornaPrezzoAcquistoInSkedaIntervento()
        Dim StrSQL As String
        Dim myDsAnagraficaBeniDest As DataSet

        Dim IDRiga As Integer
        Dim IDArticoloDaCopiare As Integer
        Dim PrezzoUnitarioVendita As Decimal

        ' Only lines with a real article (IDarticolo <> 0) are picked. Free-text lines keep their
        ' current PrezzoAcquisto.
        StrSQL = "SELECT TabDocumenti_Dettaglio.IDRiga, TabDocumenti_Dettaglio.IDarticolo " & _
                "FROM TabDocumenti INNER JOIN " & _
                                "TabDocumenti_Dettaglio ON TabDocumenti.IDDocumento = TabDocumenti_Dettaglio.IDDocumento " & _
                                        "WHERE (TabDocumenti.TipoDocumento = 16) AND (TabDocumenti_Dettaglio.IDarticolo <> 0)"

        ' The whole result is loaded into memory first, so the updates below do not interfere with
        ' reading the rows.
        myDsAnagraficaBeniDest = VariabiliGlobali.cl._DataSet(StrSQL, "TabDocumenti_Dettaglio")
        For i As Integer = 0 To myDsAnagraficaBeniDest.Tables(0).Rows.Count() - 1
            IDRiga = myDsAnagraficaBeniDest.Tables(0).Rows(i).Item("IDRiga")
            ' The article ID is trimmed and converted implicitly to Integer, so a non-numeric
            ' value would throw here and stop the whole method.
            IDArticoloDaCopiare = Trim(myDsAnagraficaBeniDest.Tables(0).Rows(i).Item("IDarticolo"))
            ' Despite its name, PrezzoUnitarioVendita holds the discounted purchase price. Its
            ' value for an article that is not in ARTICOLI depends on _sqlScalar_dec, and that
            ' value is written as is.
            PrezzoUnitarioVendita = VariabiliGlobali.cl._sqlScalar_dec("SELECT PrzAcqScontato From ARTICOLI WHERE IDArticolo = '" & IDArticoloDaCopiare & "'")

            ' aggiorna DB
            Dim query As String = "UPDATE TabDocumenti_Dettaglio  SET [PrezzoAcquisto] = @PrezzoAcquisto  WHERE IDRiga = '" & IDRiga & "'"
            ' Each line gets its own short-lived connection, disposed by Using. With ADO.NET
            ' pooling, this reuses the same physical connection across the loop.
            Using connectionDB As SqlConnection = New SqlConnection(DB_connessione.strConnServer())
                Dim command As SqlCommand = New SqlCommand(query, connectionDB)
                ' The price is passed as a parameter, so the decimal keeps its precision and is
                ' not formatted through the locale. IDRiga is still concatenated into the text.
                command.Parameters.AddWithValue("@PrezzoAcquisto", PrezzoUnitarioVendita)
                connectionDB.Open()
                Dim rowsAffected As Integer = command.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
            End Using
        Next

        'SKEDA INTERVENTO
        StrSQL = " SELECT  TabDocumenti_Dettaglio.PrezzoAcquisto, TabDocumenti_Dettaglio.IDRiga, TabDocumenti_Dettaglio.IDarticolo, " & _
                        "TabDocumenti.IDDocGenerato, TabDocumenti.IDTipoDocGenerato,   TabDocumenti.TipoDocumento " & _
                        " FROM     TabDocumenti INNER JOIN " & _
                        " TabDocumenti_Dettaglio ON TabDocumenti.IDDocGenerato = TabDocumenti_Dettaglio.IDDocumento " & _
                        " WHERE (TabDocumenti.TipoDocumento = 16) AND (TabDocumenti_Dettaglio.IDarticolo <> 0)"

        ' Here the join uses TabDocumenti.IDDocGenerato instead of IDDocumento. The lines updated
        ' are those of the document generated from each type-16 document, not the lines of the
        ' type-16 document itself.
        myDsAnagraficaBeniDest = VariabiliGlobali.cl._DataSet(StrSQL, "TabDocumenti")
        For i As Integer = 0 To myDsAnagraficaBeniDest.Tables(0).Rows.Count() - 1
            ' The same price lookup and per-line update as in the first pass are repeated for the
            ' generated documents.
            IDRiga = myDsAnagraficaBeniDest.Tables(0).Rows(i).Item("IDRiga")
            IDArticoloDaCopiare = Trim(myDsAnagraficaBeniDest.Tables(0).Rows(i).Item("IDarticolo"))
            PrezzoUnitarioVendita = VariabiliGlobali.cl._sqlScalar_dec("SELECT PrzAcqScontato From ARTICOLI WHERE IDArticolo = '" & IDArticoloDaCopiare & "'")

            ' aggiorna DB
            Dim query As String = "UPDATE TabDocumenti_Dettaglio  SET [PrezzoAcquisto] = @PrezzoAcquisto  WHERE IDRiga = '" & IDRiga & "'"
            Using connectionDB As SqlConnection = New SqlConnection(DB_connessione.strConnServer())
                Dim command As SqlCommand = New SqlCommand(query, connectionDB)
                command.Parameters.AddWithValue("@PrezzoAcquisto", PrezzoUnitarioVendita)
                connectionDB.Open()
                Dim rowsAffected As Integer = command.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
            End Using
        Next

        ' aggiorna dati ricavo
        Dim strSQL1 As String = "UPDATE TabDocumenti_Dettaglio " & _
                                "SET [TotImponibileRicavo] = TotaleImponibile - (PrezzoAcquisto * Quantità) " & _
                                "WHERE IDTipoConto <> 0 AND IDTipoDocumento = 1 OR " & _
                                "IDTipoConto <> 0 AND IDTipoDocumento = 2 OR " & _
                                "IDTipoConto <> 0 AND IDTipoDocumento = 7 OR " & _
                                "IDTipoConto <> 0 AND IDTipoDocumento = 6 OR " & _
                                "IDTipoConto <> 0 AND IDTipoDocumento = 8 OR " & _
                                "IDTipoConto <> 0 AND IDTipoDocumento = 9 OR " & _
                                "IDTipoConto <> 0 AND IDTipoDocumento = 5 "

        ' The margin is TotaleImponibile - PrezzoAcquisto * Quantità. For example, 100 - 30 * 2 =
        ' 40. In the WHERE clause, AND binds tighter than OR, so each pair means IDTipoConto <> 0
        ' with one of document types 1, 2, 5, 6, 7, 8 or 9. Lines with a NULL in any of the three
        ' columns get NULL.
        VariabiliGlobali.cl._sql_comando(strSQL1)

    End Sub

    ''' <summary>
    ''' Turns seven quantity, weight and discount columns of MovimentazioneArticoli into decimal(18,
    ''' 3) in a single batch. The statements run in order, so if one of them fails, the columns
    ''' altered before it stay altered.
    ''' </summary>
    Public Sub AggiornaCampiRealInDecimal()
        Dim StrSQL As String

        ' decimal(18, 3) keeps three decimals and 15 integer digits. A stored 1.23456 becomes
        ' 1.235, and a value of 10^15 or more cannot be converted, which makes the ALTER fail. An
        ' index or constraint on one of these columns also makes its ALTER COLUMN fail.
        StrSQL = "ALTER TABLE MovimentazioneArticoli ALTER COLUMN Caricato decimal(18, 3)" & _
                    " ALTER TABLE MovimentazioneArticoli ALTER COLUMN Scaricato decimal(18, 3)" & _
                    " ALTER TABLE MovimentazioneArticoli ALTER COLUMN Peso decimal(18, 3)" & _
                    " ALTER TABLE MovimentazioneArticoli ALTER COLUMN QtaInArrivo decimal(18, 3)" & _
                    " ALTER TABLE MovimentazioneArticoli ALTER COLUMN Sconto1 decimal(18, 3)" & _
                    " ALTER TABLE MovimentazioneArticoli ALTER COLUMN Sconto2 decimal(18, 3)" & _
                    " ALTER TABLE MovimentazioneArticoli ALTER COLUMN Sconto3 decimal(18, 3) "
        ' Running this again on columns that are already decimal(18, 3) converts them to the same
        ' type, so repeating it changes no values.
        VariabiliGlobali.cl._sql_comando(StrSQL)

    End Sub

    ''' <summary>
    ''' Replays the earlier schema upgrade steps one after another, in this fixed order. There is no
    ''' Try here, so an exception that escapes one step stops every step after it. Steps that catch
    ''' their own errors let the sequence continue.
    ''' </summary>
    Sub Proc_Aggiornamenti_Precedenti()
        ' These three calls run back to back: the column is added first, then the numbering row is
        ' inserted, then the default value is set.
        AddColonna_NumPredefFattPA()
        InserisciRigaFattPAInTabNumerazioneSec()
        AggiungiValorePredefNumFattPA()

        AddColonna_PathDB()

        AddColonna_TipoPagamento_inTabPagamenti()
        AumentaDimensioneColonneInDestinazioneMerce()
        AddColonnaBitDisabilita_in_Anagrafica()

        AddColonnaCentroDicosto()
        AddColonnaReso()
        AddColonnaAcconto_Note_AccreditoIn_InTabPagamenti()
        AddColonna_Note_InTabPrimaNotaContabile()
        AggiornaNomeTabBarcode_In_BARCODE_ARTICOLI()
        Crea_Tab_BARCODE_VARIANTI()
        AggiungiTipoDocCaricoNonFiscale()
        AddColonnaBarcodeInBARCODE_ARTICOLI()
        AddCol_CodIvaImportInTabellaCodiciIva()
        AddColonnaNPezziInBARCODE_ARTICOLI()
        AddColonneInPArametri()
        AddColonnaNumColliINTabDocumentiDettaglio()

        ' The barcode image path columns are dropped before Crea_TabTipiBarcode runs.
        EliminaColonne_PathFileImmagine_Barcode()
        Crea_TabTipiBarcode()

        EliminaColonnaBarcodeFissoInTabParametri()

        AddColonneIvaAssocINTabListiniDescrizione()
        AddColonne_Ricarico_Sconto_INTabListiniDescrizione()

        RinominaColonneInBARCODE_ARTICOLI()

        AddColonnaNumRifOrdineInTabDoc()
        AggiornaTabCodificaFattPA()
        AggiornaTabRifCodici()
        CreaVista_CalcGiacenzaArt()
        AddColonnaTipoPagamentoInPrimaNOtaContabile()
        AddColonneInTabAzienda()
        AddCodUfficioPAInAnagrafica()
        AddColonnCOntabilità()
        AggiornaTabPrimaNOtaCOntabile()
        ' The TipoConto table is dropped and recreated, then refilled with its default values by
        ' the next call. Inseriscivalori_Default_TabTipoCOnto must therefore stay right after it.
        EliminaECrea_Tab_TipoConto()
        Inseriscivalori_Default_TabTipoCOnto()
        EliminaColonna_AttivaMultiAzienda_InTabParametri()
        RinominaColonnaNumeroRegistroInTabPrimaNota()
        AggiornaValoreTipologiaInTab_TipoConto()
        Cre_TabFileAllegati()
        CreaColCopiaFileInCartellaPredefinitaIn_TAB_PARAMETRI()
        ' AddCodCentroDiCostoInAnagrafica is the last step. A new upgrade step appended here runs
        ' after all of the above.
        AddCodCentroDiCostoInAnagrafica()
    End Sub

    ''' <summary>
    ''' Drops IntestStampaPreventivoVendita from TAB_PARAMETRI only if INFORMATION_SCHEMA still
    ''' lists the column. A second run finds nothing and changes nothing. The column's data is lost
    ''' once it is dropped.
    ''' </summary>
    Sub EliminaColonna_IntestStampaPreventivoVendita_InTabParametri()
        Dim strSQL As String

        Dim myCn As SqlConnection
        myCn = New SqlConnection(DB_connessione.strConnServer())
        myCn.Open()

        Dim myrd As SqlDataReader

        ' The existence test and the DROP travel in one batch, so no round trip is needed between
        ' the check and the change.
        strSQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS " & _
                       "WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'IntestStampaPreventivoVendita') " & _
                       "ALTER TABLE TAB_PARAMETRI DROP COLUMN IntestStampaPreventivoVendita "
        Dim cmd As New SqlCommand(strSQL, myCn)
        Try
            myrd = cmd.ExecuteReader()
        Finally
            myCn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one vehicle type with the given description to TabVeicolo_Tipo. The description is sent
    ''' as a parameter, so apostrophes in it need no escaping. Nothing here checks for an existing
    ''' Descrizione, so calling it twice with "Moto" inserts two rows unless a table constraint
    ''' refuses the second.
    ''' </summary>
    Sub _InsVoceINTabella(ByVal strValore As String)
        ' Only Descrizione is supplied, so the table's other columns take their defaults. That
        ' includes its key, if that key is an identity column.
        Dim query As String = "INSERT INTO TabVeicolo_Tipo ([Descrizione]) VALUES (@Descrizione)"
        Using connectionDB As SqlConnection = New SqlConnection(DB_connessione.strConnServer())
            Dim command As SqlCommand = New SqlCommand(query, connectionDB)
            command.Parameters.AddWithValue("@Descrizione", strValore)

            connectionDB.Open()
            Dim rowsAffected As Integer = command.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            connectionDB.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Sets Importo to TotaleImponibile on every row of TabRegFatturaPagamenti_Dettaglio. There is
    ''' no WHERE clause, so any earlier Importo value is overwritten. Running it twice gives the
    ''' same result.
    ''' </summary>
    Sub AggiornaImporto_INTabRegFatturaPagamenti_Dettaglio()
        Dim strSQL As String

        Dim myCn As SqlConnection
        myCn = New SqlConnection(DB_connessione.strConnServer())
        myCn.Open()

        Dim myrd As SqlDataReader

        ' A row whose TotaleImponibile is NULL also ends up with a NULL Importo.
        strSQL = "UPDATE TabRegFatturaPagamenti_Dettaglio " & _
                        "SET Importo = TotaleImponibile"
        Dim cmd As New SqlCommand(strSQL, myCn)
        myrd = cmd.ExecuteReader()
        myCn.Close()
    End Sub

    ''' <summary>
    ''' Creates TabPosizioneArticolo with an identity primary key IDPosizione, starting at 1 with
    ''' step 1, unless the table already exists.
    ''' </summary>
    Sub Crea_TabPosizioneArticolo()

        Dim myCn As SqlConnection
        myCn = New SqlConnection(DB_connessione.strConnServer())
        myCn.Open()

        Dim myrd As SqlDataReader
        Dim strSQL As String

        ' The existence test looks for any INFORMATION_SCHEMA.COLUMNS row with this table name,
        ' which is true exactly when the table exists. The test does not filter on schema, so a
        ' table of that name in another schema also counts as existing.
        strSQL = "IF NOT EXISTS (" & _
                   "SELECT * " & _
                   "FROM INFORMATION_SCHEMA.COLUMNS " & _
                   "WHERE " & _
                       "TABLE_NAME = 'TabPosizioneArticolo'" & _
                   ")" & _
                   "CREATE TABLE [TabPosizioneArticolo](" & _
               " [IDPosizione] [int] IDENTITY(1,1) NOT NULL," & _
               " [IDMagazzino] [int] NULL," & _
               " [DescrizionePosizione] [nvarchar](300) NULL," & _
               " CONSTRAINT [PK_TabPosizioneArticolo] PRIMARY KEY CLUSTERED " & _
               "(" & _
               " [IDPosizione] ASC" & _
               " )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" & _
               " ) ON [PRIMARY]"
        Dim cmd As New SqlCommand(strSQL, myCn)
        myrd = cmd.ExecuteReader()
        myCn.Close()
    End Sub
    ''' <summary>
    ''' Adds the nullable int column IDMagazzino to TabUbicazioneVoci when it is missing. Existing
    ''' rows get NULL in it.
    ''' </summary>
    Sub Addcol_IDMagazzino_InTabUbicazioneVoci()
        ' The empty Catch below swallows every error without a message. A missing table or
        ' unreachable server therefore leaves the column absent, and Proc-style callers carry on.
        Try


            Dim myCn As SqlConnection
            myCn = New SqlConnection(DB_connessione.strConnServer())
            myCn.Open()

            Dim myrd As SqlDataReader
            Dim strSQL As String

            ' The IF NOT EXISTS guard makes repeated runs do nothing once the column is there.
            strSQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS " & _
                           "WHERE TABLE_NAME = 'TabUbicazioneVoci' AND COLUMN_NAME = 'IDMagazzino') " & _
                           "ALTER TABLE TabUbicazioneVoci ADD IDMagazzino int "
            Dim cmd As New SqlCommand(strSQL, myCn)
            myrd = cmd.ExecuteReader()
            myCn.Close()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Drops DescrizioneUbicazione from TabUbicazioneArticolo when present, which discards the text
    ''' stored in it. Later runs find no column and do nothing.
    ''' </summary>
    Sub EliminaColonnaIN_TabUbicazioneArticolo()

        Dim myCn As SqlConnection
        myCn = New SqlConnection(DB_connessione.strConnServer())
        myCn.Open()

        Dim myrd As SqlDataReader
        Dim strSQL As String

        ' A DROP COLUMN fails if a constraint or index still references the column. Here that
        ' error is not caught and reaches the caller.
        strSQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS " & _
                       "WHERE TABLE_NAME = 'TabUbicazioneArticolo' AND COLUMN_NAME = 'DescrizioneUbicazione') " & _
                       "ALTER TABLE TabUbicazioneArticolo DROP COLUMN DescrizioneUbicazione "
        Dim cmd As New SqlCommand(strSQL, myCn)
        myrd = cmd.ExecuteReader()
        myCn.Close()
    End Sub

    ''' <summary>
    ''' Renames TabUbicazioneArticolo.IDDEttaglioPosizione to IDPosizione through sp_rename. After
    ''' the first run, the old name no longer exists, so the IF EXISTS guard skips it on later runs.
    ''' </summary>
    Sub RinominaColonnain_TabUbicazioneArticolo()

        Dim myCn As SqlConnection
        myCn = New SqlConnection(DB_connessione.strConnServer())
        myCn.Open()

        Dim myrd As SqlDataReader
        Dim strSQL As String

        ' sp_rename takes the qualified old name, the new bare name and 'COLUMN'. It fails if
        ' TabUbicazioneArticolo already has a column named IDPosizione.
        strSQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS " & _
                       "WHERE TABLE_NAME = 'TabUbicazioneArticolo' AND COLUMN_NAME = 'IDDEttaglioPosizione') " & _
                       "EXEC sp_rename 'TabUbicazioneArticolo.IDDEttaglioPosizione', 'IDPosizione', 'COLUMN'; "
        Dim cmd As New SqlCommand(strSQL, myCn)
        myrd = cmd.ExecuteReader()
        myCn.Close()
    End Sub


End Class
