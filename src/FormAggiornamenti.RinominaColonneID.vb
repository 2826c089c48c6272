Imports System.Data.SqlClient

Imports System.Windows.Forms

Partial Public Class FormAggiornamenti
    Inherits Form


    ''' <summary>
    ''' Migrates the ID columns of a fixed list of tables in two passes that use the same table and
    ''' column pairs. RinominaColonneIDContatore sends one T-SQL batch that renames each listed
    ''' column, when present, to IDOld. AddColonnaID then sends a second batch that adds a nullable
    ''' int column under the original name wherever that name is absent. Running the rename first is
    ''' what frees each name so the add pass can recreate it; in the other order the add pass finds
    ''' the column still present and skips it. Each routine opens its own connection from
    ''' DB_connessione.strConnServer, and they share no state except the database.
    ''' </summary>
    Public Sub RinominaColonneIDContatore()

        ''''''''APRO CONNESSIONE CON DB''''''
        Dim strconn = DB_connessione.strConnServer()
        ' The connection exists only for this call and is not shared with AddColonnaID, which
        ' opens its own.
        Dim DBconnection As New SqlConnection(strconn)

        ' Open runs before the Try, so a failure to reach the server does not produce a message
        ' box here and propagates to the caller instead.
        DBconnection.Open()

        ' The Try covers only the command and the Close, so errors raised while the server runs
        ' the batch are reported here rather than to the caller.
        Try

            Dim sql As String

            ' Each statement checks INFORMATION_SCHEMA.COLUMNS before calling sp_rename, because
            ' sp_rename raises an error when the named column does not exist. The guard lets a
            ' database that lacks a column, or one already migrated, get through the batch. It
            ' also makes the batch repeatable: after one run CATEGORIE has IDOld and no
            ' IDcategorie, so a second run skips that table. The target name is always IDOld, so
            ' if a table still has its source column and also already has an IDOld column,
            ' sp_rename fails on the duplicate name.
            sql = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_AGENTE' AND COLUMN_NAME = 'ID') EXEC sp_rename 'ARTICOLI_AGENTE.ID', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_CLIENTE' AND COLUMN_NAME = 'ID') EXEC sp_rename 'ARTICOLI_CLIENTE.ID', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_POS_VB' AND COLUMN_NAME = 'ID') EXEC sp_rename 'ARTICOLI_POS_VB.ID', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_PROD' AND COLUMN_NAME = 'ID') EXEC sp_rename 'ARTICOLI_PROD.ID', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_REPARTI' AND COLUMN_NAME = 'ID') EXEC sp_rename 'ARTICOLI_REPARTI.ID', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'CATEGORIE' AND COLUMN_NAME = 'IDcategorie') EXEC sp_rename 'CATEGORIE.IDcategorie', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneMerce' AND COLUMN_NAME = 'IDDestinazione') EXEC sp_rename 'DestinazioneMerce.IDDestinazione', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneTipo' AND COLUMN_NAME = 'IDTipoDestinazione') EXEC sp_rename 'DestinazioneTipo.IDTipoDestinazione', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ElencoProvvigioni' AND COLUMN_NAME = 'IDElencoProvv') EXEC sp_rename 'ElencoProvvigioni.IDElencoProvv', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'GestioneFido' AND COLUMN_NAME = 'IDGestFido') EXEC sp_rename 'GestioneFido.IDGestFido', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SpeseCalcolate' AND COLUMN_NAME = 'IDSpesaC') EXEC sp_rename 'SpeseCalcolate.IDSpesaC', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SpeseDocumento' AND COLUMN_NAME = 'IDSpesaDoc') EXEC sp_rename 'SpeseDocumento.IDSpesaDoc', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_NaturaGiuridica' AND COLUMN_NAME = 'IDNaturaGiuridica') EXEC sp_rename 'Tab_NaturaGiuridica.IDNaturaGiuridica', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_TipoConto' AND COLUMN_NAME = 'IDTipoConto') EXEC sp_rename 'Tab_TipoConto.IDTipoConto', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabAspettoBeni' AND COLUMN_NAME = 'IDAspettoBeni') EXEC sp_rename 'TabAspettoBeni.IDAspettoBeni', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBanche' AND COLUMN_NAME = 'IDBanca') EXEC sp_rename 'TabBanche.IDBanca', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabCausaleTrasporto' AND COLUMN_NAME = 'IDCausale') EXEC sp_rename 'TabCausaleTrasporto.IDCausale', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabeAmezzo' AND COLUMN_NAME = 'IDAmezzo') EXEC sp_rename 'TabeAmezzo.IDAmezzo', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaCodiciIva' AND COLUMN_NAME = 'IDCodiceIva') EXEC sp_rename 'TabellaCodiciIva.IDCodiceIva', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaRegistri' AND COLUMN_NAME = 'CodiceRegistro') EXEC sp_rename 'TabellaRegistri.CodiceRegistro', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaUnitaMisura' AND COLUMN_NAME = 'IDUnitaMisura') EXEC sp_rename 'TabellaUnitaMisura.IDUnitaMisura', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAbePorto' AND COLUMN_NAME = 'IDPorto') EXEC sp_rename 'TAbePorto.IDPorto', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabImpostaScadenzaIVA' AND COLUMN_NAME = 'IDDataScadTrim') EXEC sp_rename 'TabImpostaScadenzaIVA.IDDataScadTrim', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMagazzini' AND COLUMN_NAME = 'IDMagazzino') EXEC sp_rename 'TabMagazzini.IDMagazzino', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMemo' AND COLUMN_NAME = 'IDMemo') EXEC sp_rename 'TabMemo.IDMemo', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabModalitaPagamento' AND COLUMN_NAME = 'IDModPagamento') EXEC sp_rename 'TabModalitaPagamento.IDModPagamento', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNoteDocumento' AND COLUMN_NAME = 'IDNoteDoc') EXEC sp_rename 'TabNoteDocumento.IDNoteDoc', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNotePieDiPagina' AND COLUMN_NAME = 'IDNotePieDiagina') EXEC sp_rename 'TabNotePieDiPagina.IDNotePieDiagina', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNumerazioneSec' AND COLUMN_NAME = 'IDNumSec') EXEC sp_rename 'TabNumerazioneSec.IDNumSec', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPagamenti' AND COLUMN_NAME = 'IDPagamento') EXEC sp_rename 'TabPagamenti.IDPagamento', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNota' AND COLUMN_NAME = 'IDPrimaNota') EXEC sp_rename 'TabPrimaNota.IDPrimaNota', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'IDPrimaNotaContabile') EXEC sp_rename 'TabPrimaNotaContabile.IDPrimaNotaContabile', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPromemoriaConti' AND COLUMN_NAME = 'IDConto') EXEC sp_rename 'TabPromemoriaConti.IDConto', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabRegFatturaPagamenti_Dettaglio' AND COLUMN_NAME = 'IDRiga') EXEC sp_rename 'TabRegFatturaPagamenti_Dettaglio.IDRiga', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServerSMTP' AND COLUMN_NAME = 'IDServer') EXEC sp_rename 'TabServerSMTP.IDServer', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServiziOfferti' AND COLUMN_NAME = 'IDServizi') EXEC sp_rename 'TabServiziOfferti.IDServizi', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabUbicazioneArticolo' AND COLUMN_NAME = 'ID') EXEC sp_rename 'TabUbicazioneArticolo.ID', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabUbicazioneVoci' AND COLUMN_NAME = 'IDUbicazione') EXEC sp_rename 'TabUbicazioneVoci.IDUbicazione', 'IDOld', 'COLUMN'; " &
"IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'IDUtente') EXEC sp_rename 'UTENTI.IDUtente', 'IDOld', 'COLUMN'; "
            ' The whole list goes to the server as one command, so the statements run in order in
            ' a single round trip. There is no explicit transaction, so any renames that completed
            ' before an error remain committed.
            Dim cmd As New SqlClient.SqlCommand(sql, DBconnection)
            ' The renames return no rows; ExecuteReader is used here only to run the batch.
            cmd.ExecuteReader()

            ' Reached only when the batch finished without an exception.
            DBconnection.Close()

        Catch ex As Exception
            ' Shows the server's message together with the routine name, then returns normally, so
            ' the caller cannot tell from the return whether every rename completed.
            MessageBox.Show(ex.Message +
                vbNewLine + "ERRORE NELLA SUB RinominaColonneIDContatore")
        Finally
            DBconnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Recreates, as nullable int columns, each column name that RinominaColonneIDContatore moved
    ''' to IDOld. Unlike the rename routine it has no Catch, so an error from opening the connection
    ''' or from any statement in the batch propagates to the caller.
    ''' </summary>
    Public Sub AddColonnaID()

        ''''''''APRO CONNESSIONE CON DB''''''
        Dim strconn = DB_connessione.strConnServer()
        ' A separate connection built from the same connection string as the rename pass.
        Dim DBconnection As New SqlConnection(strconn)

        DBconnection.Open()

        Try
        Dim sql As String

        ' Each guard checks INFORMATION_SCHEMA.COLUMNS by table and column name, and the pairs
        ' match the rename list one for one, including TabellaRegistri with CodiceRegistro.
        ' Example: after the rename, GestioneFido holds IDOld but no IDGestFido, so the check is
        ' true and IDGestFido is added; on a second run the column exists and the statement is
        ' skipped. Statements are separated only by spaces, which T-SQL accepts. Every listed
        ' table must exist: for a missing table the check finds no column, so the ALTER TABLE runs
        ' and fails.
        sql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_AGENTE' AND COLUMN_NAME = 'ID') ALTER TABLE ARTICOLI_AGENTE ADD ID [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_CLIENTE' AND COLUMN_NAME = 'ID') ALTER TABLE ARTICOLI_CLIENTE ADD ID [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_POS_VB' AND COLUMN_NAME = 'ID') ALTER TABLE ARTICOLI_POS_VB ADD ID [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_PROD' AND COLUMN_NAME = 'ID') ALTER TABLE ARTICOLI_PROD ADD ID [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_REPARTI' AND COLUMN_NAME = 'ID') ALTER TABLE ARTICOLI_REPARTI ADD ID [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'CATEGORIE' AND COLUMN_NAME = 'IDcategorie') ALTER TABLE CATEGORIE ADD IDcategorie [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneMerce' AND COLUMN_NAME = 'IDDestinazione') ALTER TABLE DestinazioneMerce ADD IDDestinazione [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneTipo' AND COLUMN_NAME = 'IDTipoDestinazione') ALTER TABLE DestinazioneTipo ADD IDTipoDestinazione [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ElencoProvvigioni' AND COLUMN_NAME = 'IDElencoProvv') ALTER TABLE ElencoProvvigioni ADD IDElencoProvv [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'GestioneFido' AND COLUMN_NAME = 'IDGestFido') ALTER TABLE GestioneFido ADD IDGestFido [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SpeseCalcolate' AND COLUMN_NAME = 'IDSpesaC') ALTER TABLE SpeseCalcolate ADD IDSpesaC [int]  NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SpeseDocumento' AND COLUMN_NAME = 'IDSpesaDoc') ALTER TABLE SpeseDocumento ADD IDSpesaDoc [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_NaturaGiuridica' AND COLUMN_NAME = 'IDNaturaGiuridica') ALTER TABLE Tab_NaturaGiuridica ADD IDNaturaGiuridica [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_TipoConto' AND COLUMN_NAME = 'IDTipoConto') ALTER TABLE Tab_TipoConto ADD IDTipoConto [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabAspettoBeni' AND COLUMN_NAME = 'IDAspettoBeni') ALTER TABLE TabAspettoBeni ADD IDAspettoBeni [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBanche' AND COLUMN_NAME = 'IDBanca') ALTER TABLE TabBanche ADD IDBanca [int]  NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabCausaleTrasporto' AND COLUMN_NAME = 'IDCausale') ALTER TABLE TabCausaleTrasporto ADD IDCausale [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabeAmezzo' AND COLUMN_NAME = 'IDAmezzo') ALTER TABLE TabeAmezzo ADD IDAmezzo [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaCodiciIva' AND COLUMN_NAME = 'IDCodiceIva') ALTER TABLE TabellaCodiciIva ADD IDCodiceIva [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaRegistri' AND COLUMN_NAME = 'CodiceRegistro') ALTER TABLE TabellaRegistri ADD CodiceRegistro [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaUnitaMisura' AND COLUMN_NAME = 'IDUnitaMisura') ALTER TABLE TabellaUnitaMisura ADD IDUnitaMisura [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAbePorto' AND COLUMN_NAME = 'IDPorto') ALTER TABLE TAbePorto ADD IDPorto [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabImpostaScadenzaIVA' AND COLUMN_NAME = 'IDDataScadTrim') ALTER TABLE TabImpostaScadenzaIVA ADD IDDataScadTrim [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMagazzini' AND COLUMN_NAME = 'IDMagazzino') ALTER TABLE TabMagazzini ADD IDMagazzino [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMemo' AND COLUMN_NAME = 'IDMemo') ALTER TABLE TabMemo ADD IDMemo [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabModalitaPagamento' AND COLUMN_NAME = 'IDModPagamento') ALTER TABLE TabModalitaPagamento ADD IDModPagamento [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNoteDocumento' AND COLUMN_NAME = 'IDNoteDoc') ALTER TABLE TabNoteDocumento ADD IDNoteDoc [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNotePieDiPagina' AND COLUMN_NAME = 'IDNotePieDiagina') ALTER TABLE TabNotePieDiPagina ADD IDNotePieDiagina [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNumerazioneSec' AND COLUMN_NAME = 'IDNumSec') ALTER TABLE TabNumerazioneSec ADD IDNumSec [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPagamenti' AND COLUMN_NAME = 'IDPagamento') ALTER TABLE TabPagamenti ADD IDPagamento [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNota' AND COLUMN_NAME = 'IDPrimaNota') ALTER TABLE TabPrimaNota ADD IDPrimaNota [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'IDPrimaNotaContabile') ALTER TABLE TabPrimaNotaContabile ADD IDPrimaNotaContabile [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPromemoriaConti' AND COLUMN_NAME = 'IDConto') ALTER TABLE TabPromemoriaConti ADD IDConto [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabRegFatturaPagamenti_Dettaglio' AND COLUMN_NAME = 'IDRiga') ALTER TABLE TabRegFatturaPagamenti_Dettaglio ADD IDRiga [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServerSMTP' AND COLUMN_NAME = 'IDServer') ALTER TABLE TabServerSMTP ADD IDServer [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServiziOfferti' AND COLUMN_NAME = 'IDServizi') ALTER TABLE TabServiziOfferti ADD IDServizi [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabUbicazioneArticolo' AND COLUMN_NAME = 'ID') ALTER TABLE TabUbicazioneArticolo ADD ID [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabUbicazioneVoci' AND COLUMN_NAME = 'IDUbicazione') ALTER TABLE TabUbicazioneVoci ADD IDUbicazione [int] NULL " &
"IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'IDUtente') ALTER TABLE UTENTI ADD IDUtente [int] NULL "
        ' ADD with NULL and no default gives every existing row NULL in the new column, and
        ' nothing in this routine fills those values. As in the rename pass, statements that
        ' completed before an error stay committed.
        Dim cmd As New SqlClient.SqlCommand(sql, DBconnection)
        ' Only the schema changes matter; no rows are read from the returned reader.
        cmd.ExecuteReader()

        ' Reached only when the whole batch ran without an exception.
        DBconnection.Close()
        Finally
            DBconnection.Dispose()
        End Try
    End Sub

End Class
