Imports System.Data.SqlClient
Partial Public Class FormAggiornamenti
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Makes the key column of each listed table an int NOT NULL column, as one T-SQL batch sent on
    ''' a dedicated connection. RendiColonneIDChiavePrimaria depends on it, because SQL Server only
    ''' builds a primary key on columns that disallow NULL. If any existing row holds NULL in one of
    ''' these columns, SQL Server rejects that table's ALTER.
    ''' </summary>
    Public Sub ImpostaNOTNULL_In_ID()
        ' Each routine here opens its own connection from the shared DB_connessione.strConnServer
        ' string, so the routines can run in any mix without sharing connection state.
        Dim connection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ' Open throws a SqlException when the server cannot be reached, before any statement is
        ' sent.
        connection.Open()
        ' A T-SQL IF with no BEGIN/END governs only the single next statement, so each existence
        ' check guards only its own ALTER. A missing table or column skips just that pair and the
        ' rest of the batch still runs. INFORMATION_SCHEMA.COLUMNS is filtered by table name only,
        ' so a same-named table in any schema satisfies the check. The table and column pairs must
        ' match those in RendiColonneIDChiavePrimaria, including TabellaRegistri, whose key is
        ' CodiceRegistro rather than an ID-named column.
        Dim query As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_AGENTE' AND COLUMN_NAME = 'ID') " & _
        "ALTER TABLE ARTICOLI_AGENTE ALTER COLUMN ID [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_CLIENTE' AND COLUMN_NAME = 'ID') " & _
        "ALTER TABLE ARTICOLI_CLIENTE ALTER COLUMN ID [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_POS_VB' AND COLUMN_NAME = 'ID') " & _
        "ALTER TABLE ARTICOLI_POS_VB ALTER COLUMN ID [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_PROD' AND COLUMN_NAME = 'ID') " & _
        "ALTER TABLE ARTICOLI_PROD ALTER COLUMN ID [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_REPARTI' AND COLUMN_NAME = 'ID') " & _
        "ALTER TABLE ARTICOLI_REPARTI ALTER COLUMN ID [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'CATEGORIE' AND COLUMN_NAME = 'IDcategorie') " & _
        "ALTER TABLE CATEGORIE ALTER COLUMN IDcategorie [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneMerce' AND COLUMN_NAME = 'IDDestinazione') " & _
        "ALTER TABLE DestinazioneMerce ALTER COLUMN IDDestinazione [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneTipo' AND COLUMN_NAME = 'IDTipoDestinazione') " & _
        "ALTER TABLE DestinazioneTipo ALTER COLUMN IDTipoDestinazione [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ElencoProvvigioni' AND COLUMN_NAME = 'IDElencoProvv') " & _
        "ALTER TABLE ElencoProvvigioni ALTER COLUMN IDElencoProvv [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'GestioneFido' AND COLUMN_NAME = 'IDGestFido') " & _
        "ALTER TABLE GestioneFido ALTER COLUMN IDGestFido [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SpeseCalcolate' AND COLUMN_NAME = 'IDSpesaC') " & _
        "ALTER TABLE SpeseCalcolate ALTER COLUMN IDSpesaC [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SpeseDocumento' AND COLUMN_NAME = 'IDSpesaDoc') " & _
        "ALTER TABLE SpeseDocumento ALTER COLUMN IDSpesaDoc [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_NaturaGiuridica' AND COLUMN_NAME = 'IDNaturaGiuridica') " & _
        "ALTER TABLE Tab_NaturaGiuridica ALTER COLUMN IDNaturaGiuridica [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_TipoConto' AND COLUMN_NAME = 'IDTipoConto') " & _
        "ALTER TABLE Tab_TipoConto ALTER COLUMN IDTipoConto [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabAspettoBeni' AND COLUMN_NAME = 'IDAspettoBeni') " & _
        "ALTER TABLE TabAspettoBeni ALTER COLUMN IDAspettoBeni [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBanche' AND COLUMN_NAME = 'IDBanca') " & _
        "ALTER TABLE TabBanche ALTER COLUMN IDBanca [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabCausaleTrasporto' AND COLUMN_NAME = 'IDCausale') " & _
        "ALTER TABLE TabCausaleTrasporto ALTER COLUMN IDCausale [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabeAmezzo' AND COLUMN_NAME = 'IDAmezzo') " & _
        "ALTER TABLE TabeAmezzo ALTER COLUMN IDAmezzo [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaCodiciIva' AND COLUMN_NAME = 'IDCodiceIva') " & _
        "ALTER TABLE TabellaCodiciIva ALTER COLUMN IDCodiceIva [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaRegistri' AND COLUMN_NAME = 'CodiceRegistro') " & _
        "ALTER TABLE TabellaRegistri ALTER COLUMN CodiceRegistro [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaUnitaMisura' AND COLUMN_NAME = 'IDUnitaMisura') " & _
        "ALTER TABLE TabellaUnitaMisura ALTER COLUMN IDUnitaMisura [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAbePorto' AND COLUMN_NAME = 'IDPorto') " & _
        "ALTER TABLE TAbePorto ALTER COLUMN IDPorto [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabImpostaScadenzaIVA' AND COLUMN_NAME = 'IDDataScadTrim') " & _
        "ALTER TABLE TabImpostaScadenzaIVA ALTER COLUMN IDDataScadTrim [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMagazzini' AND COLUMN_NAME = 'IDMagazzino') " & _
        "ALTER TABLE TabMagazzini ALTER COLUMN IDMagazzino [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMemo' AND COLUMN_NAME = 'IDMemo') " & _
        "ALTER TABLE TabMemo ALTER COLUMN IDMemo [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabModalitaPagamento' AND COLUMN_NAME = 'IDModPagamento') " & _
        "ALTER TABLE TabModalitaPagamento ALTER COLUMN IDModPagamento [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNoteDocumento' AND COLUMN_NAME = 'IDNoteDoc') " & _
        "ALTER TABLE TabNoteDocumento ALTER COLUMN IDNoteDoc [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNotePieDiPagina' AND COLUMN_NAME = 'IDNotePieDiagina') " & _
        "ALTER TABLE TabNotePieDiPagina ALTER COLUMN IDNotePieDiagina [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNumerazioneSec' AND COLUMN_NAME = 'IDNumSec') " & _
        "ALTER TABLE TabNumerazioneSec ALTER COLUMN IDNumSec [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPagamenti' AND COLUMN_NAME = 'IDPagamento') " & _
        "ALTER TABLE TabPagamenti ALTER COLUMN IDPagamento [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNota' AND COLUMN_NAME = 'IDPrimaNota') " & _
        "ALTER TABLE TabPrimaNota ALTER COLUMN IDPrimaNota [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'IDPrimaNotaContabile') " & _
        "ALTER TABLE TabPrimaNotaContabile ALTER COLUMN IDPrimaNotaContabile [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPromemoriaConti' AND COLUMN_NAME = 'IDConto') " & _
        "ALTER TABLE TabPromemoriaConti ALTER COLUMN IDConto [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabRegFatturaPagamenti_Dettaglio' AND COLUMN_NAME = 'IDRiga') " & _
        "ALTER TABLE TabRegFatturaPagamenti_Dettaglio ALTER COLUMN IDRiga [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServerSMTP' AND COLUMN_NAME = 'IDServer') " & _
        "ALTER TABLE TabServerSMTP ALTER COLUMN IDServer [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServiziOfferti' AND COLUMN_NAME = 'IDServizi') " & _
        "ALTER TABLE TabServiziOfferti ALTER COLUMN IDServizi [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabUbicazioneArticolo' AND COLUMN_NAME = 'ID') " & _
        "ALTER TABLE TabUbicazioneArticolo ALTER COLUMN ID [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabUbicazioneVoci' AND COLUMN_NAME = 'IDUbicazione') " & _
        "ALTER TABLE TabUbicazioneVoci ALTER COLUMN IDUbicazione [int] NOT NULL " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'IDUtente') " & _
        "ALTER TABLE UTENTI ALTER COLUMN IDUtente [int] NOT NULL "
        ' No CommandTimeout is set, so the SqlClient default of 30 seconds covers the whole batch
        ' of ALTERs.
        Dim command As New SqlClient.SqlCommand(query, connection)
        ' ExecuteReader is used only to send the batch; the DDL returns no rows and nothing is
        ' read from the result.
        Try
            command.ExecuteReader()
        Finally
            ' Closing the connection ends the work of this routine; nothing from the batch is kept in
            ' memory.
            connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a primary key on the same key columns made NOT NULL by ImpostaNOTNULL_In_ID, which must
    ''' run first. Each ADD PRIMARY KEY also needs every value in the column to be distinct. It
    ''' needs the table to have no primary key yet, since SQL Server allows only one per table.
    ''' </summary>
    Public Sub RendiColonneIDChiavePrimaria()
        Dim connection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        connection.Open()
        ' The guard checks only that the column exists and does not check for an existing key. SQL
        ' Server names each new constraint itself, because no CONSTRAINT name is given. Once
        ' TabellaCodiciIva has its key, IDCodiceIva is unique, and that keeps the per-row
        ' subqueries in the two Copia routines to a single value.
        Dim query As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_AGENTE' AND COLUMN_NAME = 'ID') " & _
        "ALTER TABLE ARTICOLI_AGENTE ADD PRIMARY KEY (ID) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_CLIENTE' AND COLUMN_NAME = 'ID') " & _
        "ALTER TABLE ARTICOLI_CLIENTE ADD PRIMARY KEY (ID) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_POS_VB' AND COLUMN_NAME = 'ID') " & _
        "ALTER TABLE ARTICOLI_POS_VB ADD PRIMARY KEY (ID) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_PROD' AND COLUMN_NAME = 'ID') " & _
        "ALTER TABLE ARTICOLI_PROD ADD PRIMARY KEY (ID) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_REPARTI' AND COLUMN_NAME = 'ID') " & _
        "ALTER TABLE ARTICOLI_REPARTI ADD PRIMARY KEY (ID) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'CATEGORIE' AND COLUMN_NAME = 'IDcategorie') " & _
        "ALTER TABLE CATEGORIE ADD PRIMARY KEY (IDcategorie) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneMerce' AND COLUMN_NAME = 'IDDestinazione') " & _
        "ALTER TABLE DestinazioneMerce ADD PRIMARY KEY (IDDestinazione) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneTipo' AND COLUMN_NAME = 'IDTipoDestinazione') " & _
        "ALTER TABLE DestinazioneTipo ADD PRIMARY KEY (IDTipoDestinazione) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ElencoProvvigioni' AND COLUMN_NAME = 'IDElencoProvv') " & _
        "ALTER TABLE ElencoProvvigioni ADD PRIMARY KEY (IDElencoProvv) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'GestioneFido' AND COLUMN_NAME = 'IDGestFido') " & _
        "ALTER TABLE GestioneFido ADD PRIMARY KEY (IDGestFido) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SpeseCalcolate' AND COLUMN_NAME = 'IDSpesaC') " & _
        "ALTER TABLE SpeseCalcolate ADD PRIMARY KEY (IDSpesaC) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SpeseDocumento' AND COLUMN_NAME = 'IDSpesaDoc') " & _
        "ALTER TABLE SpeseDocumento ADD PRIMARY KEY (IDSpesaDoc) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_NaturaGiuridica' AND COLUMN_NAME = 'IDNaturaGiuridica') " & _
        "ALTER TABLE Tab_NaturaGiuridica ADD PRIMARY KEY (IDNaturaGiuridica) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_TipoConto' AND COLUMN_NAME = 'IDTipoConto') " & _
        "ALTER TABLE Tab_TipoConto ADD PRIMARY KEY (IDTipoConto) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabAspettoBeni' AND COLUMN_NAME = 'IDAspettoBeni') " & _
        "ALTER TABLE TabAspettoBeni ADD PRIMARY KEY (IDAspettoBeni) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBanche' AND COLUMN_NAME = 'IDBanca') " & _
        "ALTER TABLE TabBanche ADD PRIMARY KEY (IDBanca) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabCausaleTrasporto' AND COLUMN_NAME = 'IDCausale') " & _
        "ALTER TABLE TabCausaleTrasporto ADD PRIMARY KEY (IDCausale) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabeAmezzo' AND COLUMN_NAME = 'IDAmezzo') " & _
        "ALTER TABLE TabeAmezzo ADD PRIMARY KEY (IDAmezzo) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaCodiciIva' AND COLUMN_NAME = 'IDCodiceIva') " & _
        "ALTER TABLE TabellaCodiciIva ADD PRIMARY KEY (IDCodiceIva) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaRegistri' AND COLUMN_NAME = 'CodiceRegistro') " & _
        "ALTER TABLE TabellaRegistri ADD PRIMARY KEY (CodiceRegistro) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaUnitaMisura' AND COLUMN_NAME = 'IDUnitaMisura') " & _
        "ALTER TABLE TabellaUnitaMisura ADD PRIMARY KEY (IDUnitaMisura) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAbePorto' AND COLUMN_NAME = 'IDPorto') " & _
        "ALTER TABLE TAbePorto ADD PRIMARY KEY (IDPorto) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabImpostaScadenzaIVA' AND COLUMN_NAME = 'IDDataScadTrim') " & _
        "ALTER TABLE TabImpostaScadenzaIVA ADD PRIMARY KEY (IDDataScadTrim) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMagazzini' AND COLUMN_NAME = 'IDMagazzino') " & _
        "ALTER TABLE TabMagazzini ADD PRIMARY KEY (IDMagazzino) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMemo' AND COLUMN_NAME = 'IDMemo') " & _
        "ALTER TABLE TabMemo ADD PRIMARY KEY (IDMemo) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabModalitaPagamento' AND COLUMN_NAME = 'IDModPagamento') " & _
        "ALTER TABLE TabModalitaPagamento ADD PRIMARY KEY (IDModPagamento) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNoteDocumento' AND COLUMN_NAME = 'IDNoteDoc') " & _
        "ALTER TABLE TabNoteDocumento ADD PRIMARY KEY (IDNoteDoc) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNotePieDiPagina' AND COLUMN_NAME = 'IDNotePieDiagina') " & _
        "ALTER TABLE TabNotePieDiPagina ADD PRIMARY KEY (IDNotePieDiagina) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNumerazioneSec' AND COLUMN_NAME = 'IDNumSec') " & _
        "ALTER TABLE TabNumerazioneSec ADD PRIMARY KEY (IDNumSec) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPagamenti' AND COLUMN_NAME = 'IDPagamento') " & _
        "ALTER TABLE TabPagamenti ADD PRIMARY KEY (IDPagamento) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNota' AND COLUMN_NAME = 'IDPrimaNota') " & _
        "ALTER TABLE TabPrimaNota ADD PRIMARY KEY (IDPrimaNota) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'IDPrimaNotaContabile') " & _
        "ALTER TABLE TabPrimaNotaContabile ADD PRIMARY KEY (IDPrimaNotaContabile) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPromemoriaConti' AND COLUMN_NAME = 'IDConto') " & _
        "ALTER TABLE TabPromemoriaConti ADD PRIMARY KEY (IDConto) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabRegFatturaPagamenti_Dettaglio' AND COLUMN_NAME = 'IDRiga') " & _
        "ALTER TABLE TabRegFatturaPagamenti_Dettaglio ADD PRIMARY KEY (IDRiga) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServerSMTP' AND COLUMN_NAME = 'IDServer') " & _
        "ALTER TABLE TabServerSMTP ADD PRIMARY KEY (IDServer) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServiziOfferti' AND COLUMN_NAME = 'IDServizi') " & _
        "ALTER TABLE TabServiziOfferti ADD PRIMARY KEY (IDServizi) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabUbicazioneArticolo' AND COLUMN_NAME = 'ID') " & _
        "ALTER TABLE TabUbicazioneArticolo ADD PRIMARY KEY (ID) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabUbicazioneVoci' AND COLUMN_NAME = 'IDUbicazione') " & _
        "ALTER TABLE TabUbicazioneVoci ADD PRIMARY KEY (IDUbicazione) " & _
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'IDUtente') " & _
        "ALTER TABLE UTENTI ADD PRIMARY KEY (IDUtente) "
        ' Same pattern as the NOT NULL routine: one command carries every table's ALTER in a
        ' single round trip.
        Dim command As New SqlClient.SqlCommand(query, connection)
        ' Any SqlException raised by the batch propagates out of this call after the Finally
        ' closes the connection.
        Try
            command.ExecuteReader()
        Finally
            connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds the bit column Esportato to TabPrimaNotaContabile when it is not there yet, so the
    ''' routine can be called on every upgrade.
    ''' </summary>
    Public Sub AddColonnaEsportatoInTabPrimaNotaContabile()
        Dim connection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        connection.Open()
        ' IF NOT EXISTS turns the ADD into a no-op on a database that already has the column. No
        ' default is given, so existing rows start with NULL rather than 0.
        Dim query As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'Esportato') " & _
        "ALTER TABLE TabPrimaNotaContabile ADD Esportato bit "
        Dim command As New SqlClient.SqlCommand(query, connection)
        ' The ADD returns no result set; ExecuteReader is used here only to send the statement.
        command.ExecuteReader()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Adds a nullable AliquotaIva column to TabListiniPrezzi. It must run before
    ''' CopiaValoreAliquotaInTabListiniPrezzi, whose UPDATE names the column and fails to compile if
    ''' the column is absent.
    ''' </summary>
    Public Sub AddColonnaAliquotaIvaInTabListiniPrezzi()
        Dim connection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        connection.Open()
        ' decimal(18, 2) keeps two decimal places, so a rate copied as 22 is stored as 22.00 and
        ' one of 4.5 as 4.50. Existing rows get NULL until the copy routine fills them.
        Dim query As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniPrezzi' AND COLUMN_NAME = 'AliquotaIva') " & _
            "ALTER TABLE TabListiniPrezzi ADD AliquotaIva [decimal](18, 2) NULL "
        Dim command As New SqlClient.SqlCommand(query, connection)
        command.ExecuteReader()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Copies each price list row's VAT rate from TabellaCodiciIva, matched through the row's own
    ''' IDCodiceIva.
    ''' </summary>
    Public Sub CopiaValoreAliquotaInTabListiniPrezzi()
        Dim connection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        connection.Open()
        ' The correlated subquery is evaluated per row of TabListiniPrezzi, and there is no WHERE,
        ' so every price list row of every company is rewritten. Example: a row with IDCodiceIva
        ' 3, where TabellaCodiciIva row 3 has AliquotaIva 22, gets 22.00. A row whose IDCodiceIva
        ' is NULL or matches no code gets NULL. If two code rows shared one IDCodiceIva, the
        ' subquery would return more than one value and SQL Server would stop the whole UPDATE.
        Dim query As String = "UPDATE TabListiniPrezzi SET [AliquotaIva] = (SELECT AliquotaIva FROM TabellaCodiciIva WHERE IDCodiceIva = TabListiniPrezzi.IDCodiceIva)"
        Dim command As New SqlClient.SqlCommand(query, connection)
        ' ExecuteNonQuery fits here because the statement changes data and returns only a row
        ' count, which is discarded.
        command.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Adds the same nullable decimal(18, 2) AliquotaIva column to ARTICOLI.
    ''' CopiaValoreAliquotaInARTICOLI needs the column to exist before it can run.
    ''' </summary>
    Public Sub AddColonnaAliquotaIvaInARTICOLI()
        Dim connection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        connection.Open()
        ' The existence check makes repeated calls harmless once the column is present.
        Dim query As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI' AND COLUMN_NAME = 'AliquotaIva') " & _
            "ALTER TABLE ARTICOLI ADD AliquotaIva [decimal](18, 2) NULL "
        Dim command As New SqlClient.SqlCommand(query, connection)
        command.ExecuteReader()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Copies VAT rates from TabellaCodiciIva into ARTICOLI, but only for the articles of the
    ''' current company.
    ''' </summary>
    Public Sub CopiaValoreAliquotaInARTICOLI()
        Dim connection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        connection.Open()
        ' The WHERE limits the update to one IDAzienda, so articles of other companies keep their
        ' old AliquotaIva until the routine runs with each of them as the current company. Inside
        ' that company the same per-row lookup applies: no matching code, or a NULL IDCodiceIva,
        ' leaves NULL.
        Dim query As String = "UPDATE ARTICOLI SET [AliquotaIva] = (SELECT AliquotaIva FROM TabellaCodiciIva WHERE IDCodiceIva = ARTICOLI.IDCodiceIva)" & _
            " WHERE IDAzienda = @IDAzienda"
        Dim command As New SqlClient.SqlCommand(query, connection)
        ' The company id comes from the shared intIDAziendaCorrente and is sent as text, since
        ' CStr makes AddWithValue infer nvarchar. SQL Server converts the value by its type
        ' precedence rules when it compares it with IDAzienda.
        command.Parameters.AddWithValue("@IDAzienda", CStr(intIDAziendaCorrente))
        ' The parameterised statement is sent once; the number of affected rows is not used.
        command.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Changes TAB_PARAMETRI.AliquotaPredef to nvarchar(10) when the column exists.
    ''' </summary>
    Public Sub AggiornaCampi_InTABPARAMETRI()
        Dim connection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        connection.Open()
        ' Every existing value must convert to text of at most 10 characters, or SQL Server
        ' rejects the change and the column keeps its old type.
        Dim query As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AliquotaPredef') " & _
                    "ALTER TABLE TAB_PARAMETRI ALTER COLUMN AliquotaPredef nvarchar(10) "
        Dim command As New SqlClient.SqlCommand(query, connection)
        command.ExecuteReader()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Widens or sets ANAGRAFICA.Indirizzo to nvarchar(100) when the column exists.
    ''' </summary>
    Public Sub AggiornaCampi_InANAGRAFICA()
        Dim connection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        connection.Open()
        ' If the column held longer text, shrinking it to 100 characters would make SQL Server
        ' refuse the ALTER rather than cut values. An existing column that is already
        ' nvarchar(100) is re-declared without data changes.
        Dim query As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'Indirizzo') " & _
        "ALTER TABLE ANAGRAFICA ALTER COLUMN Indirizzo nvarchar(100) "
        Dim command As New SqlClient.SqlCommand(query, connection)
        command.ExecuteReader()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Sets ARTICOLI_CLIENTE.Descrizione to nvarchar(500), guarded by the same column existence
    ''' check.
    ''' </summary>
    Public Sub AggiornaCampi_InARTICOLI_CLIENTE()
        Dim connection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        connection.Open()
        ' Values already stored must fit within 500 characters for the ALTER to succeed.
        Dim query As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_CLIENTE' AND COLUMN_NAME = 'Descrizione') " & _
                    "ALTER TABLE ARTICOLI_CLIENTE ALTER COLUMN Descrizione nvarchar(500) "
        Dim command As New SqlClient.SqlCommand(query, connection)
        command.ExecuteReader()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Adds the logo path column to AZIENDA, then runs VerificaValoreNulloInPathFileLogo so rows
    ''' without a path get an empty string.
    ''' </summary>
    Public Sub AddColonnaPathFileLogoInAZIENDA()
        Dim connection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        connection.Open()
        ' nvarchar(200) limits the stored path to 200 characters. Existing rows get NULL when the
        ' column is added, which is what the follow-up routine looks for.
        Dim query As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'PathFileLogo') " & _
            "ALTER TABLE AZIENDA ADD PathFileLogo nvarchar(200) "
        Dim command As New SqlClient.SqlCommand(query, connection)
        command.ExecuteReader()
        connection.Close()
        ' Called after this connection is closed, so the follow-up opens connections of its own.
        VerificaValoreNulloInPathFileLogo()
    End Sub

    ''' <summary>
    ''' Scans the in-memory DSAziendaCorrente company data, not the database, and writes an empty
    ''' PathFileLogo when it finds DBNull. The first table of DSAziendaCorrente must already contain
    ''' a PathFileLogo column, or the lookup by name throws.
    ''' </summary>
    Public Sub VerificaValoreNulloInPathFileLogo()
        ' With no rows loaded the loop body never runs and the database is left untouched.
        For i As Integer = 0 To DSAziendaCorrente.Tables(0).Rows.Count - 1
            ' The test reads the DataSet as it was loaded. The UPDATE below does not change it, so
            ' rows stay DBNull in memory and each one triggers another UPDATE.
            If DSAziendaCorrente.Tables(0).Rows(i)("PathFileLogo") Is DBNull.Value Then
                ' A fresh connection is opened for each row that needs the update; there is no
                ' connection reuse across iterations.
                Dim connection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                connection.Open()
                ' The UPDATE sets PathFileLogo to an empty string only on AZIENDA rows where it is
                ' NULL, so rows that already hold a path keep it. The
                ' existence check in front makes the statement a no-op if the column is absent.
                Dim query As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'PathFileLogo')" &
                "UPDATE AZIENDA SET [PathFileLogo] = '' WHERE [PathFileLogo] IS NULL "
                Dim command As New SqlClient.SqlCommand(query, connection)
                ' The UPDATE returns no rows; ExecuteReader serves only to execute it.
                command.ExecuteReader()
                connection.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Changes TabDocumenti.ColliNum, the package count, to nvarchar(10) when the column exists.
    ''' </summary>
    Public Sub AggiornaCampi_InTabDocumenti()
        Dim connection As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        connection.Open()
        ' Every existing value must convert to text of at most 10 characters; a number like 12
        ' becomes '12'. If any value is too long, SQL Server rejects the ALTER and the column type
        ' is left unchanged.
        Dim query As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'ColliNum') " & _
        "ALTER TABLE TabDocumenti ALTER COLUMN ColliNum nvarchar(10) "
        Dim command As New SqlClient.SqlCommand(query, connection)
        command.ExecuteReader()
        connection.Close()
    End Sub


End Class
