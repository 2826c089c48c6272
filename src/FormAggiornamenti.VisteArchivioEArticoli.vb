Partial Public Class FormAggiornamenti
    Inherits System.Windows.Forms.Form

#Region "GestioneDB_DeviDB"


    ''' <summary>
    ''' Upgrades the workshop's SQL Server schema in place through independent public routines, each
    ''' of which opens its own connection from DB_connessione.strConnServer, sends one or two T-SQL
    ''' batches and closes it. Every change is guarded by an existence test on
    ''' INFORMATION_SCHEMA.COLUMNS, so running a routine against an already upgraded database leaves
    ''' it as it is. The view builders first drop the old view, then issue CREATE VIEW as a separate
    ''' batch on the same connection object. The column additions must run before the view builders
    ''' that read PrezzoFornitoreIvato, ImpTotVendutoIvato, IDTipologiaArticolo, SerialeLotto and
    ''' Scadenza, or CREATE VIEW fails on the unknown columns.
    ''' </summary>
    Public Sub ModificaDettagliDoc()
        ' Each routine builds its own connection rather than sharing one, so routines can be
        ' called in any combination. No transaction wraps a batch, so if a statement fails
        ' partway, the statements before it stay applied.
        Using ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        ' Each IF covers only the single EXEC that follows it, so the four renames are
        ' independent: a detail table that was already renamed is skipped while the others still
        ' run. If a table held both the old key column and IDDocumento, sp_rename would fail on
        ' the duplicate column name.
        Dim strCreaCampo As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Bolle_Dettagli' AND COLUMN_NAME = 'IDBolla') " &
                           "EXEC sp_rename 'Bolle_Dettagli.IDBolla', 'IDDocumento', 'COLUMN' " &
                           "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'FattImmAcc_Dettaglio' AND COLUMN_NAME = 'IDFattura') " &
                           "EXEC sp_rename 'FattImmAcc_Dettaglio.IDFattura', 'IDDocumento', 'COLUMN' " &
                           "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Ordini_Dettagli' AND COLUMN_NAME = 'IDOrdine') " &
                           "EXEC sp_rename 'Ordini_Dettagli.IDOrdine', 'IDDocumento', 'COLUMN' " &
                           "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Preventivi_Dettagli' AND COLUMN_NAME = 'IDPreventivo') " &
                           "EXEC sp_rename 'Preventivi_Dettagli.IDPreventivo', 'IDDocumento', 'COLUMN' "

        Dim cmd1 As New SqlClient.SqlCommand(strCreaCampo, ConnDB)
        ' ExecuteReader runs the whole batch. The reader it returns is never read, because the
        ' batch produces no rows the code uses.
        cmd1.ExecuteReader()
        ConnDB.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Must run before Crea_Vista_StatisticaArticoli, Crea_VistaSelArticoli and
    ''' Crea_VistaSelArticoliConListino, which select PrezzoFornitoreIvato. It must also run before
    ''' the lot and serial views, which filter on IDTipologiaArticolo.
    ''' </summary>
    Public Sub AddColonneInARTICOLI()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        ' The new columns are added as nullable, so existing articles get NULL in both. An article
        ' whose IDTipologiaArticolo stays NULL matches neither the = 2 test in VistaArticoliLotti
        ' nor the = 3 test in VistaArticoliConSeriali. The DROP COLUMN has its own IF EXISTS, so a
        ' second run skips it.
        Dim strCreaCampo As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI' AND COLUMN_NAME = 'PrezzoFornitoreIvato') " &
                       "ALTER TABLE ARTICOLI ADD PrezzoFornitoreIvato money " &
                       "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI' AND COLUMN_NAME = 'IDTipologiaArticolo') " &
                       "ALTER TABLE ARTICOLI ADD IDTipologiaArticolo [int] " &
                       "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI' AND COLUMN_NAME = 'ArtConSerialeLotto') " &
                       "ALTER TABLE ARTICOLI DROP COLUMN ArtConSerialeLotto;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaCampo, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()
    End Sub

    ''' <summary>
    ''' Adds lot/serial, expiry, item-type and VAT-inclusive amount columns to the stock-movement
    ''' table. Vista_StatisticaArticoli sums ImpTotVendutoIvato, and the lot and serial views group
    ''' on SerialeLotto and take the minimum of Scadenza, so this must run before those views are
    ''' created.
    ''' </summary>
    Public Sub AddColonneInTABMovimentazioneArticoli()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        ' Seven independent IF NOT EXISTS / ALTER TABLE pairs. On a database that already has some
        ' of these columns, only the missing ones are added, all nullable, so existing movement
        ' rows get NULL in each new column.
        Dim strCreaCampo As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'SerialeLotto') " &
                       "ALTER TABLE MovimentazioneArticoli ADD SerialeLotto [nvarchar](50) " &
                       "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'Scadenza') " &
                       "ALTER TABLE MovimentazioneArticoli ADD Scadenza [smalldatetime] " &
                       "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'IDTipologiaArticolo') " &
                       "ALTER TABLE MovimentazioneArticoli ADD IDTipologiaArticolo [int] " &
                       "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'PrzUnitarioIvato') " &
                       "ALTER TABLE MovimentazioneArticoli ADD PrzUnitarioIvato [money] " &
                       "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'PrzAcqIvato') " &
                       "ALTER TABLE MovimentazioneArticoli ADD PrzAcqIvato [money] " &
                       "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'ImpTotVendutoIvato') " &
                       "ALTER TABLE MovimentazioneArticoli ADD ImpTotVendutoIvato [money] " &
                       "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'ImportoTotIvato') " &
                       "ALTER TABLE MovimentazioneArticoli ADD ImportoTotIvato [money];"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaCampo, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()
    End Sub

    ''' <summary>
    ''' Removes TAB_SerialiLotti together with all its rows. ARTICOLI_LOTTIESERIALI, created further
    ''' down, is a different table and is not touched here.
    ''' </summary>
    Public Sub EliminaTabella_TABSerialiLotti()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        ' The column lookup by TABLE_NAME is true whenever the table has at least one column, so
        ' the DROP runs only while the table is present and a second call does nothing.
        Dim strCreaCampo As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_SerialiLotti') " &
                       "DROP TABLE TAB_SerialiLotti;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaCampo, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()
    End Sub

    ''' <summary>
    ''' Drops VistaArchivioDDT if present; none of the routines here recreates the archive views
    ''' that the Elimina_ routines remove.
    ''' </summary>
    Public Sub Elimina_VistaArchivioDDT()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        ' INFORMATION_SCHEMA.COLUMNS also lists the columns of views, which is why a column lookup
        ' can detect a view. The check-and-drop pair appears twice: once the first DROP VIEW has
        ' run, the second test finds no rows and its DROP is skipped, so the batch succeeds
        ' whether or not the view existed.
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArchivioDDT') " &
                       "DROP VIEW VistaArchivioDDT " &
                       "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArchivioDDT') " &
                       "DROP VIEW VistaArchivioDDT;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Same drop-if-present batch as Elimina_VistaArchivioDDT, applied to VistaArchivioFattAcc.
    ''' </summary>
    Public Sub Elimina_VistaArchivioFattAcc()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArchivioFattAcc') " &
                       "DROP VIEW VistaArchivioFattAcc " &
                       "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArchivioFattAcc') " &
                       "DROP VIEW VistaArchivioFattAcc;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Same drop-if-present batch, applied to VistaArchivioOrdini.
    ''' </summary>
    Public Sub Elimina_VistaArchivioOrdini()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArchivioOrdini') " &
                       "DROP VIEW VistaArchivioOrdini " &
                       "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArchivioOrdini') " &
                       "DROP VIEW VistaArchivioOrdini;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Same drop-if-present batch, applied to VistaArchivioOrdiniAlFornitore.
    ''' </summary>
    Public Sub Elimina_VistaArchivioOrdiniAlFornitore()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArchivioOrdiniAlFornitore') " &
                       "DROP VIEW VistaArchivioOrdiniAlFornitore " &
                       "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArchivioOrdiniAlFornitore') " &
                       "DROP VIEW VistaArchivioOrdiniAlFornitore;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Same drop-if-present batch, applied to VistaArchivioPrev.
    ''' </summary>
    Public Sub Elimina_VistaArchivioPrev()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArchivioPrev') " &
                       "DROP VIEW VistaArchivioPrev " &
                       "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArchivioPrev') " &
                       "DROP VIEW VistaArchivioPrev;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Same drop-if-present batch, applied to VistaArchivioVenditaBanco.
    ''' </summary>
    Public Sub Elimina_VistaArchivioVenditaBanco()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArchivioVenditaBanco') " &
                       "DROP VIEW VistaArchivioVenditaBanco " &
                       "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArchivioVenditaBanco') " &
                       "DROP VIEW VistaArchivioVenditaBanco;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Same drop-if-present batch, applied to VistaFattCarico.
    ''' </summary>
    Public Sub Elimina_VistaFattCarico()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaFattCarico') " &
                       "DROP VIEW VistaFattCarico " &
                       "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaFattCarico') " &
                       "DROP VIEW VistaFattCarico;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()
    End Sub

    ''' <summary>
    ''' Unlike the other Elimina_ routines, this one removes two different views, each behind its
    ''' own test, so either can be absent without affecting the other.
    ''' </summary>
    Public Sub Elimina_Vista_StatCatArt()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Vista_StatCatArtClientei_Forn') " &
                       "DROP VIEW Vista_StatCatArtClientei_Forn " &
                       "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Vista_StatCatArtxCLiente') " &
                       "DROP VIEW Vista_StatCatArtxCLiente;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Drops only ArticoliconListino. VistaSelArticoliConListino, built by
    ''' Crea_VistaSelArticoliConListino, has a different name and is unaffected.
    ''' </summary>
    Public Sub EliminaVistaArticoliconListino()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ArticoliconListino') " &
                       "DROP VIEW ArticoliconListino ;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds VistaDocumentiCliente as a single list of all customer-side documents: invoices,
    ''' delivery notes, quotes, counter sales and orders.
    ''' </summary>
    Public Sub Agg_VistaDocumentiCliente()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaDocumentiCliente') " &
                       "DROP VIEW VistaDocumentiCliente;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()

        ' CREATE VIEW must be the first statement in a T-SQL batch, so it is sent as a second
        ' command after the DROP, with the same SqlConnection object closed and reopened in
        ' between.
        ConnDB.Open()
        ' UNION matches columns by position and takes the result names from the first SELECT, so
        ' IDs from Bolle, Preventivi, VenditaAlBanco and Ordini all come out under IDFattura. For
        ' example, a Bolle row with IDBolla 7 appears as IDFattura 7, and only TipoDocumento or
        ' the other columns set it apart from an invoice with IDFattura 7. UNION, not UNION ALL,
        ' also collapses rows that are identical in all ten columns.
        Dim strCreaView2 As String = "CREATE VIEW VistaDocumentiCliente AS " &
                      "SELECT IDFattura, Numerazione, IDAnagrafica, DataDocumento, AnnoDocumento, DescrizioneDoc, TipoDocumento, TotaleImponibile, TotaleIVA, TotaleIvato " &
                      "FROM FattImmAcc UNION " &
                      "SELECT IDBolla, Numerazione, IDAnagrafica, DataDocumento, AnnoDocumento, DescrizioneDoc, TipoDocumento, TotaleImponibile, TotaleIVA, TotaleIvato " &
                      "FROM Bolle UNION " &
                      "SELECT IDPreventivo, Numerazione, IDAnagrafica, DataDocumento, AnnoDocumento, DescrizioneDoc, TipoDocumento, TotaleImponibile, TotaleIVA, TotaleIvato " &
                      "FROM Preventivi UNION " &
                      "SELECT IDFattura, Numerazione, IDAnagrafica, DataDocumento, AnnoDocumento, DescrizioneDoc, TipoDocumento, TotaleImponibile, TotaleIVA, TotaleIvato " &
                      "FROM VenditaAlBanco UNION " &
                      "SELECT IDOrdine, Numerazione, IDAnagrafica, DataDocumento, AnnoDocumento, DescrizioneDoc, TipoDocumento, TotaleImponibile, TotaleIVA, TotaleIvato " &
                      "FROM  Ordini"

        Dim cmd2 As New SqlClient.SqlCommand(strCreaView2, ConnDB)
        cmd2.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds VistaDocumentiFornitore over purchase invoices, registered supplier invoices and
    ''' supplier orders, dropping the old view before creating the new one.
    ''' </summary>
    Public Sub Agg_VistaDocumentiFornitore()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaDocumentiFornitore') " &
                       "DROP VIEW VistaDocumentiFornitore;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()

        ConnDB.Open()
        ' Result columns take the first branch's names. IDRegFatt and IDOrdineAcq values therefore
        ' appear as IDFattura, NumFattura and the order's Numerazione appear under NumRegFattura,
        ' and the order's DataDocumento appears as DataFattura. Each SELECT must keep ten columns
        ' in this order for the UNION to be valid.
        Dim strCreaView2 As String = "CREATE VIEW VistaDocumentiFornitore AS " &
                      "SELECT IDFattura, NumRegFattura, IDFornitore, DataFattura, AnnoDocumento, DescrizioneDoc, TipoDocumento, TotaleImponibile, TotaleIVA, TotaleIvato " &
                      "FROM FattCaricoMagazzino UNION " &
                      "SELECT IDRegFatt, NumFattura, IDFornitore, DataFattura, AnnoDocumento, DescrizioneDoc, TipoDocumento, TotaleImponibile, TotaleIva, TotaleIvato " &
                      "FROM TabRegFatturaPagamenti UNION " &
                      "SELECT IDOrdineAcq, Numerazione, IDFornitore, DataDocumento, AnnoDocumento, DescrizioneDoc, TipoDocumento, TotaleImponibile, TotaleIVA, TotaleIvato " &
                      "FROM OrdiniAlFornitore "

        Dim cmd2 As New SqlClient.SqlCommand(strCreaView2, ConnDB)
        cmd2.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Recreates Vista_RiepilogoSaldoClienti as a plain projection of FattImmAcc: one row per
    ''' invoice with its settled, residual, paid and net amounts. No other customer document table
    ''' feeds it.
    ''' </summary>
    Public Sub Agg_Vista_RiepilogoSaldoClienti()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Vista_RiepilogoSaldoClienti') " &
                       "DROP VIEW Vista_RiepilogoSaldoClienti;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()

        ConnDB.Open()
        Dim strCreaView2 As String = "CREATE VIEW Vista_RiepilogoSaldoClienti AS " &
                      "SELECT IDFattura, IDAnagrafica, SocietàCL, DescrizioneDoc, NumeroDocumento, Numerazione, DataDocumento, TipoDocumento, TotaleIvato, TotaleSaldato, TotaleSaldoResiduo, Pagato, NettoAPagare " &
                      "FROM FattImmAcc"

        Dim cmd2 As New SqlClient.SqlCommand(strCreaView2, ConnDB)
        cmd2.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Recreates the supplier balance view from purchase invoices and registered supplier invoices.
    ''' </summary>
    Public Sub Agg_Vista_RiepilogoSaldoFornitore()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Vista_RiepilogoSaldoFornitore') " &
                       "DROP VIEW Vista_RiepilogoSaldoFornitore;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()

        ConnDB.Open()
        ' The second branch puts NettoAPagare in the position of TotaleIvato, so a
        ' TabRegFatturaPagamenti row with NettoAPagare 120 shows TotaleIvato 120 in the view. Each
        ' branch has eleven columns, and UNION drops rows that are equal in all of them.
        Dim strCreaView2 As String = "CREATE VIEW Vista_RiepilogoSaldoFornitore AS " &
                      "SELECT IDFattura, NumRegFattura, DataFattura, TipoDocumento, TotaleIvato, IDFornitore, DescrizioneDoc, SocietàF, TotaleSaldato, TotaleSaldoResiduo, Pagato " &
                      "FROM FattCaricoMagazzino UNION " &
                      "SELECT IDRegFatt, NumFattura, DataFattura, TipoDocumento, NettoAPagare, IDFornitore, DescrizioneDoc, SocietàF, TotaleSaldato, TotaleSaldoResiduo, Pagato " &
                      "FROM TabRegFatturaPagamenti"

        Dim cmd2 As New SqlClient.SqlCommand(strCreaView2, ConnDB)
        cmd2.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Builds item statistics by joining ARTICOLI to its stock movements. It needs
    ''' PrezzoFornitoreIvato and ImpTotVendutoIvato to exist, so AddColonneInARTICOLI and
    ''' AddColonneInTABMovimentazioneArticoli must run first.
    ''' </summary>
    Public Sub Crea_Vista_StatisticaArticoli()
        Using ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Vista_StatisticaArticoli') " &
                       "DROP VIEW Vista_StatisticaArticoli;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()

        ConnDB.Open()
        ' The grouping includes IDMagazzino, IDAnagrafica and DataOperazione, so the sums are per
        ' item, warehouse, counterpart and date, not per item. Two movements of one item on the
        ' same day, warehouse and IDAnagrafica with Caricato 3 and 2 give one row with Caricato 5;
        ' the same movements on two different days give two rows of 3 and 2. The INNER JOIN leaves
        ' out items with no movements.
        Dim strCreaView2 As String = "CREATE VIEW Vista_StatisticaArticoli AS " &
                                    "SELECT  ARTICOLI.IDArticolo, ARTICOLI.Barcode, ARTICOLI.CodiceArticolo, ARTICOLI.Descrizione, ARTICOLI.UM, ARTICOLI.PrezzoFornitore, ARTICOLI.PrezzoFornitoreIvato, ARTICOLI.QtàDisponibile, SUM(MovimentazioneArticoli.Caricato) AS Caricato, SUM(MovimentazioneArticoli.Scaricato) AS Scaricato, ARTICOLI.IDcategorie, MovimentazioneArticoli.IDMagazzino, SUM(MovimentazioneArticoli.ImportoTotVenduto) AS ImportoTotVenduto, SUM(MovimentazioneArticoli.ImpTotVendutoIvato) AS ImpTotVendutoIvato, MovimentazioneArticoli.IDAnagrafica, MovimentazioneArticoli.DataOperazione " &
                                    "FROM ARTICOLI INNER JOIN MovimentazioneArticoli ON ARTICOLI.IDArticolo = MovimentazioneArticoli.IDArticolo " &
                                    "GROUP BY ARTICOLI.IDArticolo, ARTICOLI.CodiceArticolo, ARTICOLI.Descrizione, ARTICOLI.UM, ARTICOLI.PrezzoFornitore, ARTICOLI.PrezzoFornitoreIvato, ARTICOLI.Barcode, ARTICOLI.QtàDisponibile, ARTICOLI.IDcategorie, MovimentazioneArticoli.IDMagazzino, MovimentazioneArticoli.IDAnagrafica, MovimentazioneArticoli.DataOperazione"

        Dim cmd2 As New SqlClient.SqlCommand(strCreaView2, ConnDB)
        cmd2.ExecuteReader()
        ConnDB.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Builds the lot stock list: only articles whose IDTipologiaArticolo is 2, with one row per
    ''' article, movement categoria and lot.
    ''' </summary>
    Public Sub Crea_VistaArticoliLotti()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArticoliLotti') " &
                       "DROP VIEW VistaArticoliLotti;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()

        ConnDB.Open()
        ' Giacenza is loaded minus unloaded per group. A lot with one movement of Caricato 10 and
        ' another of Scaricato 4 gives 6 and is listed, while one with Caricato 5 and Scaricato 5
        ' nets 0 and is hidden by HAVING. A negative balance is still listed because the test is
        ' <> 0. Movements without a lot are excluded by the IS NOT NULL test. MIN(Scadenza) gives
        ' the earliest expiry among the lot's movements and MIN(IDMovArticoli) the lowest movement
        ' ID.
        Dim strCrea As String = "CREATE VIEW VistaArticoliLotti AS " &
                                "SELECT ARTICOLI.IDArticolo, ARTICOLI.CodiceArticolo, ARTICOLI.Descrizione, ARTICOLI.IDcategorie, MovimentazioneArticoli.categoria, ARTICOLI.UM, MovimentazioneArticoli.SerialeLotto, " &
                                "SUM(MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato) AS Giacenza, MIN(MovimentazioneArticoli.Scadenza) AS Scadenza, MIN(MovimentazioneArticoli.IDMovArticoli) AS IDMovArticoli " &
                                "FROM MovimentazioneArticoli INNER JOIN  ARTICOLI ON MovimentazioneArticoli.IDArticolo = ARTICOLI.IDArticolo " &
                                "WHERE (ARTICOLI.IDTipologiaArticolo = 2) " &
                                "GROUP BY ARTICOLI.CodiceArticolo, ARTICOLI.Descrizione, ARTICOLI.IDcategorie, ARTICOLI.UM, MovimentazioneArticoli.SerialeLotto, MovimentazioneArticoli.categoria, ARTICOLI.IDArticolo " &
                                "HAVING (SUM(MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato) <> 0) AND (MovimentazioneArticoli.SerialeLotto IS NOT NULL) "

        Dim cmd2 As New SqlClient.SqlCommand(strCrea, ConnDB)
        cmd2.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Builds the serial-number stock list for articles whose IDTipologiaArticolo is 3. It groups
    ''' like the lot view but has no expiry or movement ID column.
    ''' </summary>
    Public Sub Crea_VistaArticoliConSeriali()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaArticoliConSeriali') " &
                       "DROP VIEW VistaArticoliConSeriali;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()

        ConnDB.Open()
        ' Only zero-balance groups are filtered out. There is no IS NOT NULL test on SerialeLotto,
        ' so movements of a serial-tracked article recorded without a serial add up to one row
        ' whose SerialeLotto is NULL. A serial loaded once and never unloaded has Giacenza 1 and
        ' is listed; once it is unloaded, it nets 0 and disappears.
        Dim strCrea As String = "CREATE VIEW VistaArticoliConSeriali AS " &
                                "SELECT ARTICOLI.IDArticolo, ARTICOLI.CodiceArticolo, ARTICOLI.Descrizione, ARTICOLI.IDcategorie, MovimentazioneArticoli.categoria, ARTICOLI.UM, MovimentazioneArticoli.SerialeLotto, " &
                                "SUM(MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato) AS Giacenza " &
                                "FROM MovimentazioneArticoli INNER JOIN ARTICOLI ON MovimentazioneArticoli.IDArticolo = ARTICOLI.IDArticolo " &
                                "WHERE (ARTICOLI.IDTipologiaArticolo = 3)" &
                                "GROUP BY ARTICOLI.CodiceArticolo, ARTICOLI.Descrizione, ARTICOLI.IDcategorie, ARTICOLI.UM, MovimentazioneArticoli.SerialeLotto, MovimentazioneArticoli.categoria, ARTICOLI.IDArticolo " &
                                "HAVING (SUM(MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato) <> 0)"

        Dim cmd2 As New SqlClient.SqlCommand(strCrea, ConnDB)
        cmd2.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Recreates the item selection view, which adds the category name and supplier name to each
    ''' article's own columns.
    ''' </summary>
    Public Sub Crea_VistaSelArticoli()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaSelArticoli') " &
                       "DROP VIEW VistaSelArticoli;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()

        ConnDB.Open()
        ' The LEFT OUTER JOINs keep every article, including those whose IDcategorie or
        ' IDFornitore has no match; such articles get NULL categoria or SocietàF. Each article
        ' appears once per matching CATEGORIE and FORNITORI row.
        Dim strCreaView2 As String = "CREATE VIEW VistaSelArticoli AS " &
                                    "SELECT ARTICOLI.IDArticolo, ARTICOLI.CodiceArticolo, ARTICOLI.IDcategorie, CATEGORIE.categoria, ARTICOLI.Descrizione, ARTICOLI.UM, ARTICOLI.PrezzoFornitore, ARTICOLI.PrezzoFornitoreIvato, ARTICOLI.IDCodiceIva, ARTICOLI.IDFornitore, FORNITORI.SocietàF, ARTICOLI.Barcode, ARTICOLI.Assemblato, ARTICOLI.selezionato, ARTICOLI.QtàMinima, ARTICOLI.QtàDisponibile, ARTICOLI.CostoMedio, ARTICOLI.CodiceArtSostituito, ARTICOLI.IDTipologiaArticolo  " &
                                    "FROM ARTICOLI LEFT OUTER JOIN CATEGORIE ON ARTICOLI.IDcategorie = CATEGORIE.IDcategorie LEFT OUTER JOIN FORNITORI ON ARTICOLI.IDFornitore = FORNITORI.IDFornitore;"

        Dim cmd2 As New SqlClient.SqlCommand(strCreaView2, ConnDB)
        cmd2.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Recreates the item view that carries price-list prices alongside item data.
    ''' </summary>
    Public Sub Crea_VistaSelArticoliConListino()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        Dim strCreaView As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaSelArticoliConListino') " &
                       "DROP VIEW VistaSelArticoliConListino;"

        Dim cmd1 As New SqlClient.SqlCommand(strCreaView, ConnDB)
        cmd1.ExecuteReader()
        ConnDB.Close()

        ConnDB.Open()
        ' The LEFT OUTER JOIN yields one row per article and price-list entry. An article priced
        ' in three lists appears three times with different IDListino values, while an article
        ' with no entry appears once with NULL PrezzoListino, PrezzoListinoIvato and IDListino. A
        ' query that wants one price per article must therefore filter on IDListino.
        Dim strCreaView2 As String = "CREATE VIEW VistaSelArticoliConListino AS " &
                                    "SELECT ARTICOLI.IDArticolo, ARTICOLI.CodiceArticolo, ARTICOLI.IDcategorie, ARTICOLI.Descrizione, ARTICOLI.UM, ARTICOLI.IDCodiceIva, ARTICOLI.IDFornitore, ARTICOLI.PrezzoFornitore, ARTICOLI.PrezzoFornitoreIvato, ARTICOLI.CostoMedio, ARTICOLI.Barcode, ARTICOLI.selezionato, ARTICOLI.IDTipologiaArticolo , ARTICOLI.CodiceArtSostituito, TabListiniPrezzi.Prezzo AS PrezzoListino, TabListiniPrezzi.PrezzoIvato AS PrezzoListinoIvato, TabListiniPrezzi.IDListino, ARTICOLI.QtàMinima, ARTICOLI.QtàDisponibile " &
                                    "FROM ARTICOLI LEFT OUTER JOIN TabListiniPrezzi ON ARTICOLI.IDArticolo = TabListiniPrezzi.IDArticolo;"

        Dim cmd2 As New SqlClient.SqlCommand(strCreaView2, ConnDB)
        cmd2.ExecuteReader()
        ConnDB.Close()
    End Sub

    ''' <summary>
    ''' Creates the department table ARTICOLI_REPARTI if it is missing.
    ''' </summary>
    Public Sub Crea_TabArticoliReparti()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        ' The guard only tests that the table name exists, so an existing ARTICOLI_REPARTI keeps
        ' whatever columns it has. In a new table, ID numbers rows from 1 upward in steps of one,
        ' and NumReparto, Descrizione, IDCodiceIva and Aliquota (two decimal places) all accept
        ' NULL.
        Dim strTabella As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_REPARTI') " &
                                    "CREATE TABLE ARTICOLI_REPARTI ( " &
                                    "[ID] [int] IDENTITY(1,1) NOT NULL, " &
                                    "[NumReparto] [int] NULL, " &
                                    "[Descrizione] [nvarchar](50) NULL, " &
                                    "[IDCodiceIva] [int] NULL, " &
                                    "[Aliquota] [decimal](18, 2) NULL, " &
                                    "CONSTRAINT [PK_ARTICOLI_REPARTI] PRIMARY KEY CLUSTERED (" &
                                    "[ID] ASC " &
                                    ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] " &
                                    ") ON [PRIMARY]"

        Dim cmd As New SqlClient.SqlCommand(strTabella, ConnDB)
        cmd.ExecuteReader()
        ConnDB.Close()
    End Sub
    ''' <summary>
    ''' Creates ARTICOLI_LOTTIESERIALI for per-article lot or serial quantities, unless a table of
    ''' that name already exists.
    ''' </summary>
    Public Sub CreaTabellaARTICOLI_LOTTIESERIALI()
        Dim ConnDB As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ConnDB.Open()
        ' IDArticolo is the only required data column. No foreign key to ARTICOLI is declared, so
        ' the database does not reject rows that point at a missing article. Giacenza is real, a
        ' floating-point type, so fractional quantities are stored as approximations.
        Dim strTabella As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_LOTTIESERIALI') " &
                                    "CREATE TABLE ARTICOLI_LOTTIESERIALI ( " &
                                    "[ID] [int] IDENTITY(1,1) NOT NULL, " &
                                    "[IDArticolo] [int] NOT NULL, " &
                                    "[SerialeLotto] [nvarchar](50) NULL, " &
                                    "[Scadenza] [datetime] NULL, " &
                                    "[Giacenza] [real] NULL, " &
                                    "CONSTRAINT [PK_ARTICOLI_LOTTIESERIALI] PRIMARY KEY CLUSTERED (" &
                                    "[ID] ASC " &
                                    ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] " &
                                    ") ON [PRIMARY]"

        Dim cmd As New SqlClient.SqlCommand(strTabella, ConnDB)
        cmd.ExecuteReader()
        ConnDB.Close()
    End Sub

#End Region


End Class
