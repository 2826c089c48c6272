Imports System.Data.SqlClient

Partial Public Class FormAggiornamenti
    Inherits System.Windows.Forms.Form

#Region "Modifica a campi colonna tabelle di database"
    ''' <summary>
    ''' Brings TabPrimaNotaContabile to the two-column layout in three steps that must run in this
    ''' order: add Entrate and Uscite, copy the old totals into them, then drop the old columns.
    ''' Dropping first would lose the values that the copy reads. An exception from any step jumps
    ''' to the empty Catch, so the later steps are skipped and the caller is not told.
    ''' </summary>
    Public Sub AggiornaTabPrimaNOtaCOntabile()
        Try
            Dim SQL As String
            Dim Comm As SqlCommand
            Dim CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            ' Each ALTER is guarded by its own existence test, so a rerun, or a database that
            ' already has one of the two columns, adds only what is missing.
            SQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'Entrate') ALTER TABLE TabPrimaNotaContabile ADD Entrate money" +
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'Uscite') ALTER TABLE TabPrimaNotaContabile ADD Uscite money "
            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione

            ' The copy runs as a separate batch on a fresh connection because SQL Server resolves
            ' column names when it compiles a batch, and Entrate and Uscite must already exist by
            ' then.
            AggiornaValoriIn_TabPrimaNotaContabile()

            ' This method has no Try of its own, so a failure while dropping reaches the Catch
            ' above.
            EliminaColonne_InTAbPrimaNOtaCOntabile()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills Entrate and Uscite from the six old cash, bank and out-of-cash columns. The UPDATE has
    ''' no WHERE clause, so it rewrites every row. For example, CassaEntrate 100, BancaEntrate 50
    ''' and FuoriCassaBancaE 0 give Entrate 150. A NULL addend counts as zero.
    ''' </summary>
    Public Sub AggiornaValoriIn_TabPrimaNotaContabile()
        Try
            Dim SQL As String
            Dim Comm As SqlCommand
            Using CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            ' The IF EXISTS test checks only FuoriCassaBancaE and takes the presence of the other
            ' five source columns for granted.
            SQL = " IF EXISTS(SELECT * FROM INFORMATION_SCHEMA.COLUMNS  WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'FuoriCassaBancaE' )" +
                " UPDATE [TabPrimaNotaContabile]  SET [Entrate] = ISNULL([CassaEntrate], 0) + ISNULL([BancaEntrate], 0) + ISNULL([FuoriCassaBancaE], 0), [Uscite] = ISNULL([CassaUscite], 0) + ISNULL([BancaUscite], 0) + ISNULL([FuoriCassaBancaU], 0) "
            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione
            End Using

        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Drops the six source columns after their values have been summed into Entrate and Uscite.
    ''' Each DROP has its own existence test, so a database where only some of them remain loses
    ''' just those. There is no Try here: errors go to the caller.
    ''' </summary>
    Public Sub EliminaColonne_InTAbPrimaNOtaCOntabile()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'CassaEntrate') ALTER TABLE TabPrimaNotaContabile DROP COLUMN CassaEntrate " +
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'CassaUscite') ALTER TABLE TabPrimaNotaContabile DROP COLUMN CassaUscite " +
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'BancaEntrate') ALTER TABLE TabPrimaNotaContabile DROP COLUMN BancaEntrate " +
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'BancaUscite') ALTER TABLE TabPrimaNotaContabile DROP COLUMN BancaUscite " +
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'FuoriCassaBancaE') ALTER TABLE TabPrimaNotaContabile DROP COLUMN FuoriCassaBancaE " +
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'FuoriCassaBancaU') ALTER TABLE TabPrimaNotaContabile DROP COLUMN FuoriCassaBancaU "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub

    ''' <summary>
    ''' Adds the accounting columns to SpeseCalcolate, TabPrimaNotaContabile and TAB_PARAMETRI in
    ''' one batch. It then gives the rows that existed before the change a default value in each new
    ''' column, one table per call.
    ''' </summary>
    Public Sub AddColonnCOntabilità()
        Try
            Dim SQL As String
            Dim Comm As SqlCommand
            Dim CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            ' Every ADD is guarded on its own, so the batch can be run again and adds only the
            ' columns still missing.
            SQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SpeseCalcolate' AND COLUMN_NAME = 'Importo') ALTER TABLE SpeseCalcolate ADD Importo money" +
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'IDCodiceIva') ALTER TABLE TabPrimaNotaContabile ADD IDCodiceIva int" +
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'ImportoIva') ALTER TABLE TabPrimaNotaContabile ADD ImportoIva money" +
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'ImportoImponibile') ALTER TABLE TabPrimaNotaContabile ADD ImportoImponibile money" +
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'CodContoUBanca') ALTER TABLE TAB_PARAMETRI ADD CodContoUBanca nvarchar(20)" +
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'CodContoEBanca') ALTER TABLE TAB_PARAMETRI ADD CodContoEBanca nvarchar(20)" +
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'CodContoUCassa') ALTER TABLE TAB_PARAMETRI ADD CodContoUCassa nvarchar(20)" +
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'CodContoECassa') ALTER TABLE TAB_PARAMETRI ADD CodContoECassa nvarchar(20)" +
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'CodContoCorrisp') ALTER TABLE TAB_PARAMETRI ADD CodContoCorrisp nvarchar(20) "
            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione

            ' The three default-filling calls run after the ADD batch has closed, so the new
            ' columns exist when their UPDATEs are compiled. Because they run inside this Try, a
            ' failure in one skips the ones after it.
            AggiornaValoriNulli_InSpeseCalcolate()

            AggiornaValoriNulli_TabPrimaNotaContabile()

            AggiornaValoriNulli_TAbParametri()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Uses CodContoCorrisp IS NULL as the only marker of a row that has not been set up. Such a
    ''' row gets all five account codes at once, which overwrites any of the other four that were
    ''' already filled. A row whose CodContoCorrisp is set is left as it is, even if the other four
    ''' are NULL.
    ''' </summary>
    Public Sub AggiornaValoriNulli_TAbParametri()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "UPDATE [TAB_PARAMETRI]  SET [CodContoEBanca] = 'EBANCA' , [CodContoUBanca] = 'UBANCA' , [CodContoECassa] = 'ECASSA' , [CodContoUCassa] = 'UCASSA' , [CodContoCorrisp] = 'CORR'  WHERE [CodContoCorrisp] IS NULL "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub
    ''' <summary>
    ''' Only rows with a NULL IDCodiceIva are touched. On them IDCodiceIva, ImportoIva and
    ''' ImportoImponibile are all set to zero. SQL Server converts the string '0' to int or money to
    ''' match each column's type.
    ''' </summary>
    Public Sub AggiornaValoriNulli_TabPrimaNotaContabile()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "UPDATE [TabPrimaNotaContabile]  SET [IDCodiceIva] = '0' , [ImportoIva] = '0' , [ImportoImponibile] = '0'  WHERE [IDCodiceIva] IS NULL "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub
    ''' <summary>
    ''' Sets every NULL Importo in SpeseCalcolate to zero. Rows that already have an amount are not
    ''' changed.
    ''' </summary>
    Public Sub AggiornaValoriNulli_InSpeseCalcolate()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "UPDATE [SpeseCalcolate]  SET [Importo] = '0'  WHERE [Importo] IS NULL "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub

    ''' <summary>
    ''' Adds CodUfficioPA to ANAGRAFICA if it is missing, then replaces the NULLs in the new column
    ''' with an empty string. Both steps run inside one Try.
    ''' </summary>
    Public Sub AddCodUfficioPAInAnagrafica()
        Try
            Dim SQL As String
            Dim Comm As SqlCommand
            Dim CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            SQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'CodUfficioPA') ALTER TABLE ANAGRAFICA ADD CodUfficioPA nvarchar(20) "
            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione

            AggiornaValoriNulli_CodUfficioPA()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Uses an empty string rather than NULL, so code that reads the column as text finds a value
    ''' in every row.
    ''' </summary>
    Public Sub AggiornaValoriNulli_CodUfficioPA()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "UPDATE [ANAGRAFICA]  SET [CodUfficioPA] = ''  WHERE [CodUfficioPA] IS NULL "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub

    ''' <summary>
    ''' Adds Nazione and CodStato to AZIENDA in one guarded batch. Once the connection is closed, it
    ''' fills the NULLs in both columns.
    ''' </summary>
    Public Sub AddColonneInTabAzienda()
        Try
            Dim SQL As String
            Dim Comm As SqlCommand
            Dim CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            SQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'Nazione') ALTER TABLE AZIENDA ADD Nazione nvarchar(50) " +
                "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'CodStato') ALTER TABLE AZIENDA ADD CodStato nvarchar(10) "
            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione


            AggiornaValoriNulli_Nazione_CodStato()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' CodStato alone decides which rows are changed. A row with NULL CodStato has both columns set
    ''' to an empty string, even if Nazione already held a value.
    ''' </summary>
    Public Sub AggiornaValoriNulli_Nazione_CodStato()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "UPDATE [AZIENDA]  SET [Nazione] = '' , [CodStato] = ''  WHERE [CodStato] IS NULL "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub

    ''' <summary>
    ''' Changes TipoPagamento to nvarchar(50) only if the column exists. If stored values are longer
    ''' than 50 characters, SQL Server refuses the change. With no Try here, that error goes to the
    ''' caller.
    ''' </summary>
    Public Sub AggiornaCampi_InTabPagamenti()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPagamenti' AND COLUMN_NAME = 'TipoPagamento') ALTER TABLE TabPagamenti ALTER COLUMN TipoPagamento nvarchar(50) "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub

    ''' <summary>
    ''' Adds a TipoPagamento column of up to 100 characters to TabPrimaNotaContabile, then replaces
    ''' its NULLs with an empty string.
    ''' </summary>
    Public Sub AddColonnaTipoPagamentoInPrimaNOtaContabile()
        Try
            Dim SQL As String
            Dim Comm As SqlCommand
            Dim CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            SQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'TipoPagamento') ALTER TABLE TabPrimaNotaContabile ADD TipoPagamento nvarchar(100) "
            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione

            AggiornaValoriNulli_TipoPagamento()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets every NULL TipoPagamento in TabPrimaNotaContabile to an empty string. Rows that already
    ''' have a value are not changed.
    ''' </summary>
    Public Sub AggiornaValoriNulli_TipoPagamento()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "UPDATE [TabPrimaNotaContabile]  SET [TipoPagamento] = ''  WHERE [TipoPagamento] IS NULL "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub
    ''' <summary>
    ''' Rebuilds the stock-level view by dropping it and creating it again, so the view always
    ''' matches the SELECT below. The existence test works because INFORMATION_SCHEMA.COLUMNS also
    ''' lists the columns of views. There is no Try: a failure in either batch goes to the caller.
    ''' </summary>
    Public Sub CreaVista_CalcGiacenzaArt()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'CalcGiacenzaArt') DROP VIEW CalcGiacenzaArt;"
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

        ' The same connection object is reopened because CREATE VIEW must be the first statement
        ' of its own batch, so it cannot share a command with the DROP.
        CN.Open() 'Apertura connessione al database

        ' Stock is summed per pair of article and warehouse. For example, two movements of the
        ' same article in the same warehouse, one loading 10 and unloading 3 and one loading 5 and
        ' unloading 0, give Giacenza 12. A movement with NULL in either column yields NULL, and
        ' SUM skips it.
        SQL = "CREATE VIEW CalcGiacenzaArt AS " +
              " SELECT SUM(Caricato - Scaricato) AS Giacenza, IDArticolo, IDMagazzino " +
              " FROM MovimentazioneArticoli GROUP BY IDArticolo, IDMagazzino  "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub


    ''' <summary>
    ''' Drops the table and calls Crea_TabCodificaFattPA only when SQL_ContaNumRecord_InTab returns
    ''' less than 74. A result of 73 starts the rebuild, while 74 or more leaves the table and its
    ''' rows untouched. The DROP discards every row the table held.
    ''' </summary>
    Public Sub AggiornaTabCodificaFattPA()
        If SQL_ContaNumRecord_InTab("TabCodificaFattPA", Nothing) < 74 Then
            Dim SQL As String
            Dim Comm As SqlCommand
            Dim CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            ' The existence test looks for any column of the named table, so the DROP runs only if
            ' the table is there.
            SQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabCodificaFattPA') DROP TABLE TabCodificaFattPA;"
            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione

            Crea_TabCodificaFattPA()
        End If
    End Sub

    ''' <summary>
    ''' Works like the method above with a threshold of 33. A result of 32 or less drops
    ''' TabRifCodici and rebuilds it through Crea_TabRifCodici, while 33 or more skips everything.
    ''' </summary>
    Public Sub AggiornaTabRifCodici()
        If SQL_ContaNumRecord_InTab("TabRifCodici", Nothing) < 33 Then
            Dim SQL As String
            Dim Comm As SqlCommand
            Dim CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            SQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabRifCodici') DROP TABLE TabRifCodici;"
            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione

            Crea_TabRifCodici()
        End If
    End Sub


    ''' <summary>
    ''' Adds RifOrdine to TabDocumenti if it is missing, then turns its NULLs into empty strings.
    ''' Both steps run inside one Try.
    ''' </summary>
    Public Sub AddColonnaNumRifOrdineInTabDoc()
        Try
            Dim SQL As String
            Dim Comm As SqlCommand
            Dim CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            SQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'RifOrdine') ALTER TABLE TabDocumenti ADD RifOrdine nvarchar(50) "
            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione

            AggiornaValoriNulli_NumRifOrdine()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only rows where RifOrdine is NULL are updated. Existing references are left as they are.
    ''' </summary>
    Public Sub AggiornaValoriNulli_NumRifOrdine()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "UPDATE [TabDocumenti]  SET [RifOrdine] = ''  WHERE [RifOrdine] IS NULL "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub


    ''' <summary>
    ''' Renames IDBarcode to ID only while IDBarcode still exists, so after the first run this does
    ''' nothing. If the table already holds a column called ID, sp_rename raises an error. With no
    ''' Try here, that error goes to the caller.
    ''' </summary>
    Public Sub RinominaColonneInBARCODE_ARTICOLI()
        Dim SQL As String
        Dim Comm As SqlCommand
        Using CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open()
        SQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'BARCODE_ARTICOLI' AND COLUMN_NAME = 'IDBarcode') EXEC sp_rename 'BARCODE_ARTICOLI.IDBarcode', 'ID', 'COLUMN'; "

        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader()
        CN.Close()
        End Using

    End Sub


    ''' <summary>
    ''' Adds Ricarico (decimal, two places) and Sconto (real) to TabListiniDescrizione, then sets
    ''' the NULLs of each to zero. Ricarico is filled before Sconto, and a failure in the first
    ''' skips the second.
    ''' </summary>
    Public Sub AddColonne_Ricarico_Sconto_INTabListiniDescrizione()
        Try
            Dim SQL As String
            Dim Comm As SqlCommand
            Dim CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            SQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione' AND COLUMN_NAME = 'Ricarico') ALTER TABLE TabListiniDescrizione ADD Ricarico decimal(18, 2)" +
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione' AND COLUMN_NAME = 'Sconto') ALTER TABLE TabListiniDescrizione ADD Sconto real "
            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione

            AggiornaValoriNulli_Ricarico()

            AggiornaValoriNulli_Sconto()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets every NULL Ricarico to zero, with the string '0' converted to the column's decimal
    ''' type.
    ''' </summary>
    Public Sub AggiornaValoriNulli_Ricarico()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "UPDATE [TabListiniDescrizione]  SET [Ricarico] = '0'  WHERE [Ricarico] IS NULL "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub
    ''' <summary>
    ''' Sets every NULL Sconto to zero, with the string '0' converted to the real type.
    ''' </summary>
    Public Sub AggiornaValoriNulli_Sconto()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "UPDATE [TabListiniDescrizione]  SET [Sconto] = '0'  WHERE [Sconto] IS NULL "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub


    ''' <summary>
    ''' Adds the AssociaAliquota flag and the IDCodIvaAssociata key to TabListiniDescrizione, then
    ''' fills the NULLs of the flag and then of the key.
    ''' </summary>
    Public Sub AddColonneIvaAssocINTabListiniDescrizione()
        Try
            Dim SQL As String
            Dim Comm As SqlCommand
            Dim CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            SQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione' AND COLUMN_NAME = 'AssociaAliquota') ALTER TABLE TabListiniDescrizione ADD AssociaAliquota bit" +
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione' AND COLUMN_NAME = 'IDCodIvaAssociata') ALTER TABLE TabListiniDescrizione ADD IDCodIvaAssociata int "
            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione

            AggiornaValoriNulli_bitAssociaAliquota()

            AggiornaValoriNulli_IDCodIvaAssociata()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' SQL Server converts the string 'false' to bit 0 when it is assigned to a bit column.
    ''' </summary>
    Public Sub AggiornaValoriNulli_bitAssociaAliquota()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "UPDATE [TabListiniDescrizione]  SET [AssociaAliquota] = 'false'  WHERE [AssociaAliquota] IS NULL "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub
    ''' <summary>
    ''' Sets every NULL IDCodIvaAssociata to zero. Rows that already have a code are not changed.
    ''' </summary>
    Public Sub AggiornaValoriNulli_IDCodIvaAssociata()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "UPDATE [TabListiniDescrizione]  SET [IDCodIvaAssociata] = '0'  WHERE [IDCodIvaAssociata] IS NULL "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub

    ''' <summary>
    ''' Creates TabTipiBarcode with an identity key if no column of that name exists yet, then seeds
    ''' it. Seeding is called on every run, and its row-count check is what keeps an existing table
    ''' from getting duplicate rows. There is no Try here.
    ''' </summary>
    Public Sub Crea_TabTipiBarcode()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabTipiBarcode') CREATE TABLE TabTipiBarcode ( [ID] [int] IDENTITY(1,1) NOT NULL, [Tipo] [nvarchar](50) NULL, [Lunghezza] [int] NULL, [CheckDigit] [bit] NULL, [Alfanumerico] [bit] NULL, [CodNazione] [int] NULL, [Abilitato] [bit] NULL, [predefinito] [bit] NULL, [CodiceFisso] [nvarchar](50) NULL, CONSTRAINT [PK_TabTipiBarcode] PRIMARY KEY CLUSTERED ([ID] ASC )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] ) ON [PRIMARY]"
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

        ' Runs as a separate batch after the CREATE, so the table exists when the INSERTs are
        ' compiled.
        InserisciTipiBarcode_Default()

    End Sub

    ''' <summary>
    ''' Inserts the six default barcode types only when SQL_ContaNumRecord_InTab returns 0. A table
    ''' with any rows is left alone, even if some of the defaults are missing.
    ''' </summary>
    Public Sub InserisciTipiBarcode_Default()
        If SQL_ContaNumRecord_InTab("TabTipiBarcode", Nothing) = 0 Then
            Dim SQL As String
            Dim Comm As SqlCommand
            Dim CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            ' ID is left out of every column list, so the server assigns identity values in insert
            ' order, starting from 1 in a table that has never held rows. Of the six rows, only
            ' EAN 13 and CODE128 B are enabled, and only CODE128 B is marked as predefinito.
            SQL = "SET ANSI_PADDING OFF SET IDENTITY_INSERT [TabTipiBarcode] OFF " +
                "INSERT [TabTipiBarcode] ([Tipo],[Lunghezza],[CheckDigit],[Alfanumerico], [CodNazione], [Abilitato], [predefinito], [CodiceFisso]) VALUES (N'EAN 13', 13, 1, 0, 80, 1, 0, N'') " +
                "INSERT [TabTipiBarcode] ([Tipo],[Lunghezza],[CheckDigit],[Alfanumerico], [CodNazione], [Abilitato], [predefinito], [CodiceFisso]) VALUES (N'CODE128 B', 13, 0, 1, 80, 1, 1, N'00000') " +
                "INSERT [TabTipiBarcode] ([Tipo],[Lunghezza],[CheckDigit],[Alfanumerico], [CodNazione], [Abilitato], [predefinito], [CodiceFisso]) VALUES (N'CODABAR', 13, 0, 1, 80, 0, 0, N'') " +
                "INSERT [TabTipiBarcode] ([Tipo],[Lunghezza],[CheckDigit],[Alfanumerico], [CodNazione], [Abilitato], [predefinito], [CodiceFisso]) VALUES (N'EAN-8', 8, 1, 0, 80, 0, 0, N'') " +
                "INSERT [TabTipiBarcode] ([Tipo],[Lunghezza],[CheckDigit],[Alfanumerico], [CodNazione], [Abilitato], [predefinito], [CodiceFisso]) VALUES (N'DATAMATRIX', 1000, 0, 1, 80, 0, 0, N'') " +
                "INSERT [TabTipiBarcode] ([Tipo],[Lunghezza],[CheckDigit],[Alfanumerico], [CodNazione], [Abilitato], [predefinito], [CodiceFisso]) VALUES (N'QR CODE',1000 , 0, 1, 80, 0, 0, N'') " +
                "SET IDENTITY_INSERT [TabTipiBarcode] OFF "

            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione

        End If
    End Sub

    ''' <summary>
    ''' Removes PathFileImmagine from BARCODE_ARTICOLI and from BARCODE_VARIANTI. Each DROP is
    ''' guarded on its own, so a table that has already lost the column is skipped.
    ''' </summary>
    Public Sub EliminaColonne_PathFileImmagine_Barcode()
        Dim SQL As String
        Dim Comm As SqlCommand
        Dim CN As New SqlConnection(DB_connessione.strConnServer())

        CN.Open() 'Apertura connessione al database

        SQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'BARCODE_ARTICOLI' AND COLUMN_NAME = 'PathFileImmagine') ALTER TABLE BARCODE_ARTICOLI DROP COLUMN PathFileImmagine " +
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'BARCODE_VARIANTI' AND COLUMN_NAME = 'PathFileImmagine') ALTER TABLE BARCODE_VARIANTI DROP COLUMN PathFileImmagine "
        Comm = New SqlCommand(SQL, CN)
        Comm.ExecuteReader() 'Eseguo la query

        CN.Close() 'chiusura connessione

    End Sub

    ''' <summary>
    ''' Adds NumColli as a real column. No default pass follows, so existing detail rows keep NULL
    ''' in it.
    ''' </summary>
    Public Sub AddColonnaNumColliINTabDocumentiDettaglio()
        Try
            Dim SQL As String
            Dim Comm As SqlCommand
            Dim CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            SQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'NumColli') ALTER TABLE TabDocumenti_Dettaglio ADD NumColli real "
            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds the GeneraBarcode bit to TAB_PARAMETRI if it is missing. Only after the connection is
    ''' closed does it call AggiornaValoriNulli_GenBarcode_InPArametri, and a failure in either step
    ''' ends in the empty Catch.
    ''' </summary>
    Public Sub AddColonneInPArametri()
        Try
            Dim SQL As String
            Dim Comm As SqlCommand
            Dim CN As New SqlConnection(DB_connessione.strConnServer())

            CN.Open() 'Apertura connessione al database

            SQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'GeneraBarcode') ALTER TABLE TAB_PARAMETRI ADD GeneraBarcode bit "
            Comm = New SqlCommand(SQL, CN)
            Comm.ExecuteReader() 'Eseguo la query

            CN.Close() 'chiusura connessione

            AggiornaValoriNulli_GenBarcode_InPArametri()

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
