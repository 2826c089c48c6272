Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports ClosedXML.Excel
Imports Zen.Barcode

Partial Public Class FormAggiornamenti
    Inherits Form

    ''' <summary>
    ''' Adds the missing print-note, numbering and option columns to TAB_PARAMETRI in one batch.
    ''' Each column is added only when INFORMATION_SCHEMA does not already list it, so calling this
    ''' on every upgrade leaves a current database unchanged.
    ''' </summary>
    Public Sub AddColonne_InTABPARAMETRI()

        ' Each method opens its own connection from DB_connessione.strConnServer, runs one command
        ' and closes it. No transaction spans several methods, so a later step can fail after
        ' earlier schema changes are already committed.
        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        ' Each IF NOT EXISTS controls only the single ALTER TABLE that follows it. The checks run
        ' one after another at execution time, so a column added earlier in the batch is seen as
        ' existing by any later check for the same name. New columns are nullable with no default,
        ' so existing rows get NULL in them.
        strSQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaPieDiPagFatt') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaPieDiPagFatt nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaNotaGenFatt') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaNotaGenFatt nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaPieDiPagFattProf') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaPieDiPagFattProf nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaNotaGenFattProf') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaNotaGenFattProf nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaPieDiPagDDT') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaPieDiPagDDT nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaNotaGenDDT') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaNotaGenDDT nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaPieDiPagPrev') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaPieDiPagPrev nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaNotaGenPrev') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaNotaGenPrev nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaPieDiPagNC') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaPieDiPagNC nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaNotaGenNC') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaNotaGenNC nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaPieDiPagOrdineVen') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaPieDiPagOrdineVen nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaPieDiPagOrdineVen') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaPieDiPagOrdineVen nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaPieDiPagOrdineVen') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaPieDiPagOrdineVen nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaNotaGenOrdineVen') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaNotaGenOrdineVen nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaPieDiPagOrdineAcq') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaPieDiPagOrdineAcq nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaNotaGenOrdineAcq') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaNotaGenOrdineAcq nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaPieDiPagVB') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaPieDiPagVB nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NotaStampaNotaGenVB') " &
             "ALTER TABLE TAB_PARAMETRI ADD NotaStampaNotaGenVB nvarchar(MAX) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'IDNumPredefOrdV') " &
             "ALTER TABLE TAB_PARAMETRI ADD IDNumPredefOrdV int " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'IDNumPredefOrdAcq') " &
             "ALTER TABLE TAB_PARAMETRI ADD IDNumPredefOrdAcq int " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'MovimentaArticoloQtaZero') " &
             "ALTER TABLE TAB_PARAMETRI ADD MovimentaArticoloQtaZero bit " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'IntestStampaPreventivoVendita') " &
             "ALTER TABLE TAB_PARAMETRI ADD IntestStampaPreventivoVendita nvarchar(50) " &
             "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'InFattcaricoInsPrzDaUltimaFatt') " &
             "ALTER TABLE TAB_PARAMETRI ADD InFattcaricoInsPrzDaUltimaFatt bit "


        ' ExecuteReader runs the whole batch even though it returns no rows. Any SQL error
        ' surfaces here as a SqlException before cn.Close is reached.
        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub


    ''' <summary>
    ''' Writes an empty string into NotaStampaPieDiPagFatt. It needs that column to exist, so it
    ''' must run after AddColonne_InTABPARAMETRI.
    ''' </summary>
    Public Sub AggiornaDatiInTabParametri()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        ' There is no WHERE clause, so every TAB_PARAMETRI row is overwritten, including rows that
        ' already hold a footer note.
        strSQL = "UPDATE TAB_PARAMETRI SET NotaStampaPieDiPagFatt = '' "

        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Returns how many rows AZIENDA holds. AggiornaIDAziendaInArticoli uses it to decide whether
    ''' all articles can be assigned to one company.
    ''' </summary>
    Public Function ContaAziendeRegInTabPrincipale() As Integer

        Dim strSQL As String = " SELECT COUNT(*) FROM AZIENDA"

        ' The Using block disposes the connection even if ExecuteScalar throws, so the explicit
        ' Close before Return is only an early release.
        Using cn As New SqlConnection(DB_connessione.strConnServer)
            Dim command As SqlCommand = New SqlCommand(strSQL, cn)
            Dim result As Integer
            cn.Open()
            ' COUNT(*) always yields one non-null integer, so this conversion gets a number of
            ' zero or more. For example, it returns 0 on an empty AZIENDA table.
            result = Convert.ToInt32(command.ExecuteScalar())
            cn.Close()
            Return result
        End Using

    End Function

    ''' <summary>
    ''' Links every article to a single company, but only when the database holds at most one
    ''' company. With two or more companies nothing is changed, because one ID could not fit all
    ''' articles.
    ''' </summary>
    Public Sub AggiornaIDAziendaInArticoli()

        ' The test is <= 1, so it also passes with zero companies. In that case the ID written
        ' comes from SQL_PrimoIDAziendaRegistrato as it stands.
        If ContaAziendeRegInTabPrincipale() <= 1 Then
            Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            cn.Open()
            ' The result is stored in the form-level intIDAziendaCorrente, so code that reads that
            ' field after this call sees this ID, not any value it held before.
            intIDAziendaCorrente = SQL_PrimoIDAziendaRegistrato()

            Dim strSQL As String

            ' The UPDATE has no WHERE clause, so articles that already had an IDAzienda are
            ' overwritten too. The value is passed as a parameter, not concatenated into the SQL.
            strSQL = "UPDATE ARTICOLI SET IDAzienda = @IDAzienda"

            Dim command As SqlCommand = New SqlCommand(strSQL, cn)
            command.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            Dim READER As SqlDataReader = command.ExecuteReader()

            cn.Close()
        End If

    End Sub


    ''' <summary>
    ''' Adds the nullable UltimoFornitore text column to ARTICOLI if it is missing.
    ''' AggiornaColonnaUltimoFornitoreInArticoli fills it, so this must run first.
    ''' </summary>
    Public Sub AddColonnaUltimoFornitoreInArticoli()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        strSQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI' AND COLUMN_NAME = 'UltimoFornitore') " &
             "ALTER TABLE ARTICOLI ADD UltimoFornitore nvarchar(300) "


        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Copies the supplier name into each article's UltimoFornitore column. If the column does not
    ''' exist yet, the statement fails and ExecuteReader throws.
    ''' </summary>
    Public Sub AggiornaColonnaUltimoFornitoreInArticoli()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        ' The correlated subquery looks up one ANAGRAFICA row per article. For example, an article
        ' with IDAnagraficaFornitore 7 gets the DescrizioneNominativo of IDAnagrafica 7. No match,
        ' or a NULL supplier ID, yields NULL. If more than one row shares the ID, SQL Server
        ' raises a subquery error and no row is updated.
        strSQL = "UPDATE ARTICOLI SET UltimoFornitore = (SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica = ARTICOLI.IDAnagraficaFornitore) "


        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Sets Cliente, Agente and Documento in ElencoProvvigioni to nvarchar(300). Each change is
    ''' guarded separately, so a table lacking one of these columns still gets the others changed.
    ''' </summary>
    Public Sub Aggiorna_InElencoProvvigioni()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        ' ALTER COLUMN rewrites the type even when it is already nvarchar(300), so repeated calls
        ' run the statement again. They leave the type unchanged.
        strSQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ElencoProvvigioni' AND COLUMN_NAME = 'Cliente') " &
                 "ALTER TABLE ElencoProvvigioni ALTER COLUMN Cliente nvarchar(300) " &
                 "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ElencoProvvigioni' AND COLUMN_NAME = 'Agente') " &
                 "ALTER TABLE ElencoProvvigioni ALTER COLUMN Agente nvarchar(300) " &
                 "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ElencoProvvigioni' AND COLUMN_NAME = 'Documento') " &
                 "ALTER TABLE ElencoProvvigioni ALTER COLUMN Documento nvarchar(300) "

        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Renames TabellaCodiciCatastali to TabCodiciCatastali when the old name still exists. After
    ''' the first run the guard is false, so later calls do nothing.
    ''' </summary>
    Public Sub AggiornaNomeTabCodiciCatastali()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        ' The guard tests only TABLE_NAME, so it is true whenever the table has any column. If
        ' TabCodiciCatastali already exists as well, sp_rename raises an error.
        strSQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaCodiciCatastali') " &
                 "EXEC sp_rename 'TabellaCodiciCatastali', 'TabCodiciCatastali';"

        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Adds NumFattFornitore to MovimentazioneArticoli.
    ''' CopiaINfoFatturaFornitoreInTabMOvimentazione writes into it, so this must run before that
    ''' copy.
    ''' </summary>
    Public Sub AddColonnaNumRegFatturaInMovimenti()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        strSQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'NumFattFornitore') " &
                 "ALTER TABLE MovimentazioneArticoli ADD NumFattFornitore nvarchar(50) "


        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Adds a nullable DataFattFornitore datetime to MovimentazioneArticoli, the second column that
    ''' the supplier invoice copy fills.
    ''' </summary>
    Public Sub AddColonnaDataFatturaInMovimenti()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        strSQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'DataFattFornitore') " &
                 "ALTER TABLE MovimentazioneArticoli ADD DataFattFornitore datetime NULL "


        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Copies the supplier invoice date and number from each movement's document in TabDocumenti
    ''' into the movement row. It requires both movement columns to exist, and both columns on
    ''' TabDocumenti.
    ''' </summary>
    Public Sub CopiaINfoFatturaFornitoreInTabMOvimentazione()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        ' The IF guards only the UPDATE that follows it. There is no WHERE clause, so every
        ' movement row is rewritten. A movement with no matching IDDocumento gets NULL in both
        ' columns, replacing anything already there.
        strSQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli') " &
                 "UPDATE MovimentazioneArticoli SET [DataFattFornitore]= (SELECT DataFattFornitore FROM TabDocumenti " &
                 "WHERE IDDocumento = MovimentazioneArticoli.IDDocumento) ,[NumFattFornitore] = (SELECT NumFattFornitore FROM TabDocumenti " &
                 "WHERE IDDocumento = MovimentazioneArticoli.IDDocumento)"

        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Adds Ora, IDCassa and ScontrinoEmesso to TabDocumenti in one batch. The same guards appear
    ''' in AddColonnaScontrinoEmessoInTabDocumenti and AddColonnaOraEIDCassaInTabDocumenti, so
    ''' calling these in any order or combination adds each column once.
    ''' </summary>
    Public Sub AddColOraScontrinoEmessoIDCassaInTabDocumenti()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        ' Ora is text (nvarchar(20)), not a time type, which is why IMpostaOradEFAULT can store
        ' the placeholder '---' in it.
        strSQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'Ora') " &
                 "ALTER TABLE TabDocumenti " &
                 "ADD Ora [nvarchar](20) NULL " &
                 "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'IDCassa') " &
                 "ALTER TABLE TabDocumenti " &
                 "ADD IDCassa [nvarchar](50) NULL " &
                 "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'ScontrinoEmesso') " &
                 "ALTER TABLE TabDocumenti " &
                 "ADD ScontrinoEmesso bit "

        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Adds only the ScontrinoEmesso bit column. Existing documents get NULL there, because no
    ''' default is given.
    ''' </summary>
    Public Sub AddColonnaScontrinoEmessoInTabDocumenti()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        strSQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'ScontrinoEmesso') " &
                 "ALTER TABLE TabDocumenti " &
                 "ADD ScontrinoEmesso bit "

        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub


    ''' <summary>
    ''' Adds only Ora and IDCassa. TabDocumenti must already exist, whether created by
    ''' Crea_TabDocumenti or by renaming VenditaAlBanco.
    ''' </summary>
    Public Sub AddColonnaOraEIDCassaInTabDocumenti()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        strSQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'Ora') " &
                 "ALTER TABLE TabDocumenti " &
                 "ADD Ora [nvarchar](20) NULL " &
                 "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'IDCassa') " &
                 "ALTER TABLE TabDocumenti " &
                 "ADD IDCassa [nvarchar](50) NULL;"

        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Adds the nullable PagamentoFineMese bit column to TabModalitaPagamento, then calls the null
    ''' check so existing rows, which start as NULL, get a value.
    ''' </summary>
    Public Sub AddColonnePagamentoFineMese()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        strSQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabModalitaPagamento' AND COLUMN_NAME = 'PagamentoFineMese') " &
                 "ALTER TABLE TabModalitaPagamento " &
                 "ADD PagamentoFineMese [bit] NULL;"

        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

        ' This runs after the ALTER connection is closed, so the column is committed by the time
        ' the check reads it.
        VerificaValoreNulloInPagamentoFineMese()

    End Sub

    ''' <summary>
    ''' Fills PagamentoFineMese with False when a NULL is found. The loop bound and the rows
    ''' inspected both come from SQL_DSTabModalitaPagamento.
    ''' </summary>
    Public Sub VerificaValoreNulloInPagamentoFineMese()

        ' The loop runs once per row of the payment method table. With 2 rows, it inspects
        ' payment rows 0 and 1.
        For i As Integer = 0 To SQL_DSTabModalitaPagamento(Nothing).Tables(0).Rows.Count - 1

            ' SQL_DSTabModalitaPagamento is called again on every pass, so each check reads the
            ' table as it is after any earlier UPDATE. Once one UPDATE has run, later checks find
            ' no NULL.
            If SQL_DSTabModalitaPagamento(Nothing).Tables(0).Rows(i).Item("PagamentoFineMese") Is DBNull.Value Then

                Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                cn.Open()

                Dim strSQL As String

                ' SQL Server converts the string 'False' to bit 0. The WHERE clause limits the
                ' UPDATE to rows that are NULL, so methods already set to 1 keep their value.
                strSQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabModalitaPagamento' AND COLUMN_NAME = 'PagamentoFineMese')" &
                          "UPDATE TabModalitaPagamento " &
                          "SET [PagamentoFineMese] = 'False' " &
                          "WHERE [PagamentoFineMese] IS NULL;"

                Dim command As SqlCommand = New SqlCommand(strSQL, cn)
                Dim READER As SqlDataReader = command.ExecuteReader()

                cn.Close()

            End If

        Next


    End Sub

    ''' <summary>
    ''' Writes '---' into Ora for every document, overwriting any stored time. It needs the Ora
    ''' column, so it must run after one of the methods that adds it.
    ''' </summary>
    Public Sub IMpostaOradEFAULT()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        ' There is no WHERE clause, so documents that already had a real time lose it.
        strSQL = "UPDATE TabDocumenti " &
                 "SET Ora = '---';"

        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub


    ''' <summary>
    ''' Sets PagamentoFineMese to 0 for every payment method, without first looking for NULLs as
    ''' VerificaValoreNulloInPagamentoFineMese does.
    ''' </summary>
    Public Sub IMpostaPagamentiFineMeseFalse()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        strSQL = "UPDATE TabModalitaPagamento " &
                 "SET PagamentoFineMese = 'False';"

        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub


    ''' <summary>
    ''' Renames VenditaAlBanco to TabDocumenti, with no existence guard. If VenditaAlBanco is
    ''' absent, or TabDocumenti already exists, sp_rename raises an error that ExecuteReader throws.
    ''' It must therefore run before Crea_TabDocumenti creates an empty TabDocumenti.
    ''' </summary>
    Public Sub RinominaTabellaVBInTabDocumenti()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        ' sp_rename changes only the table name. Existing rows, columns and the IDENTITY seed are
        ' kept.
        strSQL = "EXEC sp_rename 'VenditaAlBanco', 'TabDocumenti'"

        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Try
            Dim READER As SqlDataReader = command.ExecuteReader()
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Renames the detail table to TabDocumenti_Dettaglio, also unguarded. It fails if the source
    ''' name is missing or the target already exists.
    ''' </summary>
    Public Sub RinominaTabellaVBDettagli()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSQL As String

        ' The identifier is written 'VenditaAlBAnco_Dettagli'. Under a case-insensitive collation
        ' this still matches; under a case-sensitive one, only that exact spelling is found.
        strSQL = "EXEC sp_rename 'VenditaAlBAnco_Dettagli', 'TabDocumenti_Dettaglio'"

        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Creates TabDocumenti only if no table by that name has columns listed in INFORMATION_SCHEMA.
    ''' An existing table, such as one just renamed from VenditaAlBanco, is left untouched, and none
    ''' of these columns are added to it.
    ''' </summary>
    Public Sub Crea_TabDocumenti()
        Dim cn As SqlConnection = New SqlConnection(DB_connessione.strConnServer())
        cn.Open()
        ' IDENTITY(1,1) numbers the first document 1, then 2, and so on, and the clustered primary
        ' key on IDDocumento keeps that value unique. Every other column is nullable. Ora, IDCassa
        ' and ScontrinoEmesso are not part of this definition and come from the Add methods.
        Dim strSQL As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti') CREATE TABLE TabDocumenti ( " &
                               "[IDDocumento] [int] IDENTITY(1,1) NOT NULL, " &
                               "[TipoDocumento] [int] NULL, " &
                               "[IDAnagrafica] [int] NULL, " &
                               "[IDTipologiaNominativo] [int] NULL, " &
                               "[RagSociale_Nominativo] [nvarchar](300) NULL, " &
                               "[IndirizzoCL] [nvarchar](50) NULL, " &
                               "[CittàCL] [nvarchar](50) NULL, " &
                               "[ProvinciaCL] [nvarchar](10) NULL, " &
                               "[CapCL] [nvarchar](10) NULL, " &
                               "[Nazione] [nvarchar](50) NULL, " &
                               "[PivaCL] [nvarchar](50) NULL, " &
                               "[CodiceFiscaleCL] [nvarchar](50) NULL, " &
                               "[Denominazione_D2] [nvarchar](300) NULL, " &
                               "[Indirizzo_D2] [nvarchar](200) NULL, " &
                               "[Città_D2] [nvarchar](50) NULL, " &
                               "[Provincia_D2] [nvarchar](10) NULL, " &
                               "[Cap_D2] [nvarchar](10) NULL, " &
                               "[Nazione_D2] [nvarchar](50) NULL, " &
                               "[IDDestinazione] [int] NULL, " &
                               "[NumeroDocumento] [int] NULL, " &
                               "[NumSec] [nvarchar](50) NULL, " &
                               "[Numerazione] [nvarchar](50) NULL, " &
                               "[AnnoDocumento] [int] NULL, " &
                               "[DataDocumento] [datetime] NULL, " &
                               "[ModalitàPagamento] [nvarchar](50) NULL, " &
                               "[SpedizioneMezzo] [nvarchar](50) NULL, " &
                               "[CausaleTrasporto] [nvarchar](50) NULL, " &
                               "[Porto] [nvarchar](50) NULL, " &
                               "[Vettore] [nvarchar](50) NULL, " &
                               "[ColliAspetto] [nvarchar](50) NULL, " &
                               "[ColliNum] [nchar](10) NULL, " &
                               "[Sconto] [real] NULL, " &
                               "[TotaleImponibile] [money] NULL, " &
                               "[TotaleIVA] [money] NULL, " &
                               "[TotaleIvato] [money] NULL, " &
                               "[Peso] [nchar](10) NULL, " &
                               "[NoteGeneriche] [nvarchar](max) NULL, " &
                               "[DataTrasporto] [datetime] NULL, " &
                               "[OraTrasporto] [nvarchar](10) NULL, " &
                               "[IDModPagamento] [int] NULL, " &
                               "[IDUtente] [int] NULL, " &
                               "[IDAgente] [int] NULL, " &
                               "[IDSpesaDoc] [int] NULL, " &
                               "[DescrizioneSpesa] [nvarchar](100) NULL, " &
                               "[AliqIVASpesa] [decimal](18, 2) NULL, " &
                               "[PrezzoSpesa] [money] NULL, " &
                               "[NotePieDiPagina] [nvarchar](max) NULL, " &
                               "[TotaleCosto] [money] NULL, " &
                               "[TotaleRicavo] [money] NULL, " &
                               "[percRitAcconto] [real] NULL, " &
                               "[percSuImponRitAcc] [real] NULL, " &
                               "[RitAcconto] [real] NULL, " &
                               "[NettoAPagare] [real] NULL, " &
                               "[TotaleSaldato] [money] NULL, " &
                               "[TotaleSaldoResiduo] [money] NULL, " &
                               "[Esportato] [bit] NULL, " &
                               "[Acconto] [money] NULL, " &
                               "[Pagato] [bit] NULL, " &
                               "[DescrizioneDoc] [nvarchar](300) NULL, " &
                               "[EmessaFattura] [bit] NULL, " &
                               "[NumeroIDFattura] [int] NULL, " &
                               "[DataFattura] [nvarchar](50) NULL, " &
                               " CONSTRAINT [PK_TabDocumenti] PRIMARY KEY CLUSTERED " &
                               "([IDDocumento] ASC )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] " &
                               ") ON [PRIMARY]"
        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the Vista_StampaFattura invoice print view. It drops any existing view, then
    ''' creates it again from FattImmAcc, FattImmAcc_Dettaglio and AZIENDA, so the view always
    ''' reflects this column list.
    ''' </summary>
    Public Sub Agg_Vista_StampaFattura()

        Dim cn As SqlConnection = New SqlConnection(DB_connessione.strConnServer())
        cn.Open()
        ' The current definition is kept so it can be created again if the new one fails.
        Dim cmdDef As SqlCommand = New SqlCommand("SELECT OBJECT_DEFINITION(OBJECT_ID('Vista_StampaFattura'))", cn)
        Dim objDefPrecedente As Object = cmdDef.ExecuteScalar()
        ' Views are listed in INFORMATION_SCHEMA.COLUMNS, so this guard finds the view by name. If
        ' no view exists, the DROP is skipped and only the CREATE runs.
        Dim strSQL As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Vista_StampaFattura') " &
                               "DROP VIEW Vista_StampaFattura;"
        Dim command As SqlCommand = New SqlCommand(strSQL, cn)
        Dim READER As SqlDataReader = command.ExecuteReader()
        cn.Close()

        ' The CREATE VIEW is sent as a separate command because SQL Server requires it to be the
        ' first statement in its batch. The closed connection object is simply reopened for it.
        cn.Open()
        ' The INNER JOIN omits documents that have no detail rows. The CROSS JOIN repeats each
        ' detail line once per AZIENDA row: 3 lines and 2 companies give 6 rows. Every selected
        ' column must exist in these tables, or CREATE VIEW fails and the old definition is
        ' created again.
        Dim strSQLV As String = "CREATE VIEW Vista_StampaFattura AS SELECT FattImmAcc.Numerazione, AZIENDA.Denominazione, AZIENDA.Fax, AZIENDA.Email, " &
                               "AZIENDA.SitoWeb, AZIENDA.Indirizzo,AZIENDA.Città, AZIENDA.Provincia, AZIENDA.Cap, AZIENDA.IndirizzoSO, " &
                               "AZIENDA.CittàSO, AZIENDA.ProvinciaSO, AZIENDA.CapSO,AZIENDA.CodIBAN, AZIENDA.BLOBData, FattImmAcc.AnnoDocumento, " &
                               "FattImmAcc.DataDocumento, FattImmAcc.ModalitàPagamento,FattImmAcc.SpedizioneMezzo, FattImmAcc.CausaleTrasporto, " &
                               "FattImmAcc.Porto, FattImmAcc.Vettore, FattImmAcc.ColliAspetto, FattImmAcc.ColliNum, FattImmAcc.Sconto, " &
                               "FattImmAcc.TotaleImponibile, FattImmAcc.TotaleIVA, FattImmAcc.TotaleIvato, FattImmAcc.Peso,FattImmAcc.NoteGeneriche, " &
                               "FattImmAcc.TipoDocumento, FattImmAcc_Dettaglio.CodiceArticolo, FattImmAcc_Dettaglio.Descrizione,FattImmAcc_Dettaglio.UnitàMisura, " &
                               "FattImmAcc_Dettaglio.AliquotaIVA AS AliqIVA, FattImmAcc_Dettaglio.Quantità, FattImmAcc_Dettaglio.Sconto1,FattImmAcc_Dettaglio.Sconto2, " &
                               "FattImmAcc_Dettaglio.Sconto3, FattImmAcc_Dettaglio.TotaleRiga, AZIENDA.PartitaIVA, AZIENDA.Telefono1,FattImmAcc_Dettaglio.PrezzoUnitario, " &
                               "FattImmAcc.DataTrasporto, FattImmAcc.DescrizioneSpesa, FattImmAcc.AliqIVASpesa,FattImmAcc.PrezzoSpesa, FattImmAcc.NotePieDiPagina, " &
                               "FattImmAcc.OraTrasporto, FattImmAcc_Dettaglio.IDDocumento,FattImmAcc.percRitAcconto, FattImmAcc.RitAcconto, FattImmAcc.NettoAPagare, " &
                               "FattImmAcc.IDAnagrafica, FattImmAcc.IDModPagamento,FattImmAcc.IDUtente, FattImmAcc.IDAgente, FattImmAcc.IDDestinazione, " &
                               "FattImmAcc.IDSpesaDoc, FattImmAcc.SocietàCL,FattImmAcc.PivaCL, FattImmAcc.CodiceFiscaleCL, FattImmAcc.IndirizzoCL, FattImmAcc.CapCL, " &
                               "FattImmAcc.CittàCL,FattImmAcc.ProvinciaCL, FattImmAcc.Nazione, FattImmAcc_Dettaglio.IDCodiceIva, FattImmAcc.percSuImponRitAcc," &
                               "FattImmAcc.Denominazione_D2, FattImmAcc.Indirizzo_D2, FattImmAcc.Città_D2, FattImmAcc.Provincia_D2, FattImmAcc.Cap_D2," &
                               "FattImmAcc.Nazione_D2, FattImmAcc.Acconto " &
                               "FROM FattImmAcc INNER JOIN FattImmAcc_Dettaglio ON FattImmAcc.IDDocumento = FattImmAcc_Dettaglio.IDDocumento CROSS JOIN AZIENDA"
        Dim comm As SqlCommand = New SqlCommand(strSQLV, cn)
        Try
            Dim readercomm As SqlDataReader = comm.ExecuteReader()
        Catch
            If objDefPrecedente IsNot Nothing AndAlso objDefPrecedente IsNot DBNull.Value Then
                Dim commOld As SqlCommand = New SqlCommand(CStr(objDefPrecedente), cn)
                commOld.ExecuteNonQuery()
            End If
            Throw
        Finally
            cn.Close()
        End Try
    End Sub

End Class
