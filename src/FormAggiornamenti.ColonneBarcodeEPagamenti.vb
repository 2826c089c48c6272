Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports ClosedXML.Excel
Imports System.Management

Partial Public Class FormAggiornamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Brings an existing SQL Server database up to the schema the application expects by adding or
    ''' dropping columns, renaming and creating tables, and seeding default rows, each step guarded
    ''' so it can run again without harm. Every method opens its own connection from the shared
    ''' strConnServer, runs one batch and closes. Each "AddColonna…" method runs its guarded DDL
    ''' first and then calls a companion "AggiornaValoriNulli…" method that gives existing rows a
    ''' value, so that method needs its column to exist already. Some steps read columns that other
    ''' steps add, and AggiornaPAthDbInTabAzienda sets the shared intIDAziendaCorrente that
    ''' AggiungiValorePredefNumFattPA reads.
    ''' </summary>
    Public Sub EliminaColonnaBarcodeFissoInTabParametri()
        Try
            Using cn As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            cn.Open()
            ' The INFORMATION_SCHEMA test makes the drop happen only while the column is still
            ' there, so a second run does nothing.
            Dim strSql As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'BarcodeFisso') ALTER TABLE TAB_PARAMETRI DROP COLUMN BarcodeFisso "
            cmd = New SqlCommand(strSql, cn)
            dr = cmd.ExecuteReader
            cn.Close()
            End Using
        Catch ex As Exception
            ' Any failure, such as a missing table or a lost connection, ends the method quietly,
            ' and the caller gets no error.
            Exit Sub
        End Try

    End Sub

    Public Sub AggiornaValoriNulli_GenBarcode_InPArametri()
        Using cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Existing rows get 0 because SQL Server converts the string 'false' to a bit. Rows that
        ' already hold a value are left alone, so the update can be run again without changing
        ' anything.
        Dim strSql As String = "UPDATE [TAB_PARAMETRI] " _
                & " SET [GeneraBarcode] = 'false' " _
                & " WHERE [GeneraBarcode] IS NULL "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
        End Using

    End Sub


    Public Sub AddColonnaNPezziInBARCODE_ARTICOLI()
        Try
            Dim cn As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            cn.Open()
            ' The guard adds NPezzi only once. The new real column is NULL for every existing row
            ' until the backfill below runs.
            Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'BARCODE_ARTICOLI' AND COLUMN_NAME = 'NPezzi') ALTER TABLE BARCODE_ARTICOLI ADD NPezzi real "
            cmd = New SqlCommand(strSql, cn)
            dr = cmd.ExecuteReader
            cn.Close()
            ' The backfill runs inside the same Try, so a failure in it is swallowed just like a
            ' failure in the ALTER.
            AggiornaValoriNulli_NPezzi_in_BARCODE_ARTICOLI()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Public Sub AggiornaValoriNulli_NPezzi_in_BARCODE_ARTICOLI()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' The string '1' converts to the real value 1, so each existing barcode row counts as one
        ' piece unless it already has a count.
        Dim strSql As String = "UPDATE [BARCODE_ARTICOLI] " _
                & " SET [NPezzi] = '1' " _
                & " WHERE [NPezzi] IS NULL "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub


    Public Sub AddCol_CodIvaImportInTabellaCodiciIva()
        Try
            Dim cn As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            cn.Open()
            ' The guard adds CodIvaImport once. Existing VAT codes get NULL, which the next call
            ' replaces.
            Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaCodiciIva' AND COLUMN_NAME = 'CodIvaImport') ALTER TABLE TabellaCodiciIva ADD CodIvaImport nvarchar(50) "
            cmd = New SqlCommand(strSql, cn)
            dr = cmd.ExecuteReader
            cn.Close()
            ' This runs only after the ALTER succeeds; if the ALTER throws, the Catch skips the
            ' backfill too.
            AggiornaValoriNulli_in_CodiceIvaExp()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Public Sub AggiornaValoriNulli_in_CodiceIvaExp()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Only NULLs are replaced with an empty string, so a value already entered for a VAT code
        ' is kept.
        Dim strSql As String = "UPDATE [TabellaCodiciIva] " _
               & " SET [CodIvaImport] = '' " _
               & "  WHERE [CodIvaImport] IS NULL "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    ''' <summary>
    ''' Adds document type 15 unless it already exists. Unlike the schema steps, this one is not
    ''' guarded by INFORMATION_SCHEMA but by a lookup on the row itself.
    ''' </summary>
    Public Sub AggiungiTipoDocCaricoNonFiscale()
        Dim newID As Integer = 15
        ' The insert happens only when SQL_VerificaEsistTipoDocumento returns 0 for ID 15, so
        ' running this again does not add a second row.
        If SQL_VerificaEsistTipoDocumento(15) = 0 Then
            Dim newAbilitato As Boolean = True
            ' The ID is written explicitly instead of generated, so other code can refer to type
            ' 15 by that number. Parameters carry the values instead of being joined into the SQL
            ' text.
            Dim sqlInsert As String = "INSERT INTO TipoDocumento ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (@IDTipoDocumento, @Descrizione, @Cod, @Abilitato) "
            Using conn = New SqlConnection(strConnServer)
                Dim cmd = New SqlCommand(sqlInsert, conn)
                cmd.Parameters.AddWithValue("@IDTipoDocumento", newID)
                cmd.Parameters.AddWithValue("@Descrizione", "Doc. Carico Non Fiscale")
                cmd.Parameters.AddWithValue("@Cod", "R")
                cmd.Parameters.AddWithValue("@Abilitato", newAbilitato)
                conn.Open()
                ' ExecuteNonQuery returns the number of inserted rows, which is 1 on success. The
                ' count is only written to the console.
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                conn.Close()
            End Using
        End If
    End Sub

    Public Sub AggiornaNomeTabBarcode_In_BARCODE_ARTICOLI()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' INFORMATION_SCHEMA.COLUMNS has one row for each column of a table, so the test holds
        ' whenever TabBarcode exists. If BARCODE_ARTICOLI also exists, sp_rename raises an error,
        ' and with no Try here that error reaches the caller. This step has to come before the
        ' methods that alter BARCODE_ARTICOLI.
        Dim strSql As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBarcode') EXEC sp_rename 'TabBarcode', 'BARCODE_ARTICOLI';"
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub


    Public Sub Crea_Tab_BARCODE_VARIANTI()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' The table is created only when INFORMATION_SCHEMA.COLUMNS lists no column for it. ID is
        ' an identity clustered primary key, and every other column allows NULL, so rows can be
        ' inserted with only some of these values.
        Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'BARCODE_VARIANTI') CREATE TABLE BARCODE_VARIANTI ( " _
                & "[ID] [int] IDENTITY(1,1) NOT NULL, " _
                & "[IDArticolo] [int] NULL, " _
                & "[PathFileImmagine] [nvarchar](500) NULL, " _
                & "[imgBarcode] [image] NULL, " _
                & "[Barcode] [nvarchar](50) NULL, " _
                & "[IDColore] [int] NULL, " _
                & "[IDTaglia] [int] NULL, " _
                & "[Colore] [nvarchar](100) NULL, " _
                & "[Taglia] [nvarchar](50) NULL, " _
                & "CONSTRAINT [PK_BARCODE_VARIANTI] PRIMARY KEY CLUSTERED " _
                & "([ID] ASC )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] " _
                & ") ON [PRIMARY]"

        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    Public Sub AddColonnaBarcodeInBARCODE_ARTICOLI()
        Try
            Dim cn As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            cn.Open()
            ' The guard adds Barcode once. Existing rows get NULL until the backfill copies the
            ' value across.
            Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'BARCODE_ARTICOLI' AND COLUMN_NAME = 'Barcode') ALTER TABLE BARCODE_ARTICOLI ADD Barcode nvarchar(50) "
            cmd = New SqlCommand(strSql, cn)
            dr = cmd.ExecuteReader
            cn.Close()
            ' Called after the column exists. Inside the Try, so a failing backfill is also
            ' swallowed.
            AggiornaValoriNulli_in_BARCODE_ARTICOLI()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Public Sub AggiornaValoriNulli_in_BARCODE_ARTICOLI()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' The correlated subquery copies the barcode from the article with the same IDArticolo.
        ' With no matching article the subquery gives NULL and the row stays NULL, so a later run
        ' tries it again. If two articles share an IDArticolo, SQL Server rejects the whole
        ' update.
        Dim strSql As String = "UPDATE [BARCODE_ARTICOLI] " _
               & " SET [Barcode] = (SELECT Barcode FROM ARTICOLI WHERE IDArticolo = BARCODE_ARTICOLI.IDArticolo) " _
               & "  WHERE [Barcode] IS NULL "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub


    Public Sub AddColonna_Note_InTabPrimaNotaContabile()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Unlike the Try-wrapped steps, an error here reaches the caller, and the backfill below
        ' is then skipped.
        Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'Note') ALTER TABLE TabPrimaNotaContabile ADD Note nvarchar(max) "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
        ' Must follow the ALTER; run before the column exists, the UPDATE fails on an invalid
        ' column name.
        AggiornaValoriNulliNOte_in_TabPrimaNotaContabile()
    End Sub

    Public Sub AggiornaValoriNulliNOte_in_TabPrimaNotaContabile()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        Dim strSql As String = "UPDATE TabPrimaNotaContabile" _
                & " SET [Note] = '' " _
                & "  WHERE [Note] IS NULL "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    Public Sub AddColonnaAcconto_Note_AccreditoIn_InTabPagamenti()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Three separate IF statements run in one batch, so each column is added on its own. A
        ' table that already has some of these columns just gets the missing ones.
        Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPagamenti' AND COLUMN_NAME = 'Acconto') ALTER TABLE TabPagamenti ADD Acconto bit " _
                & "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPagamenti' AND COLUMN_NAME = 'Note') ALTER TABLE TabPagamenti ADD Note nvarchar(max) " _
               & "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPagamenti' AND COLUMN_NAME = 'AccreditoIn') ALTER TABLE TabPagamenti ADD AccreditoIn nvarchar(50) "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
        ' The three backfills run in this order after the batch. Each one only touches rows where
        ' its column is still NULL.
        AggiornaValoriNulliAcconto_in_TabPagamenti()
        AggiornaValoriNulliNOte_in_TabPagamenti()
        AggiornaValorNUlliAcrreditoInTabPagamenti()
    End Sub

    Public Sub AggiornaValorNUlliAcrreditoInTabPagamenti()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' AccreditoIn is copied from the payment mode with the same IDModPagamento, so
        ' TabModalitaPagamento must already have an AccreditoIn column. Rows with no matching
        ' mode, or whose mode has NULL, stay NULL.
        Dim strSql As String = "UPDATE TabPagamenti  " _
               & " SET [AccreditoIn] = (SELECT AccreditoIn FROM TabModalitaPagamento WHERE IDModPagamento = TabPagamenti.IDModPagamento) " _
               & " WHERE [AccreditoIn] IS NULL"
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    Public Sub AggiornaValoriNulliAcconto_in_TabPagamenti()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' NULL becomes 0 through the 'false' string conversion. For example, an old payment row
        ' with Acconto NULL ends with Acconto = 0, while a row already at 1 keeps 1.
        Dim strSql As String = "UPDATE TabPagamenti" _
               & " SET [Acconto] = 'false' " _
               & "  WHERE [Acconto] IS NULL "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    Public Sub AggiornaValoriNulliNOte_in_TabPagamenti()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Blank notes are stored as an empty string instead of NULL. Notes that already have text
        ' are not changed.
        Dim strSql As String = "UPDATE TabPagamenti" _
                & " SET [Note] = '' " _
                & "  WHERE [Note] IS NULL "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    Public Sub AddColonnaReso()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Adds Reso to two tables and Note to MovimentazioneArticoli. Each IF is checked on its
        ' own, so a partly upgraded database is completed without errors.
        Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'Reso') ALTER TABLE TabDocumenti_Dettaglio ADD Reso bit " _
            & "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'Reso') ALTER TABLE MovimentazioneArticoli ADD Reso bit " _
            & "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'Note') ALTER TABLE MovimentazioneArticoli ADD Note nvarchar(500)"
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
        ' Reso is set to 0 in both tables before Note is emptied. None of the three updates
        ' depends on the others, so this order is not required.
        AggiornaValoriNulliReso_in_TabDocumenti_Dettaglio()
        AggiornaValoriNulliReso_in_MovimentazioneArticoli()
        AggiornaValoriNulliNote_in_MovimentazioneArticoli()
    End Sub

    Public Sub AggiornaValoriNulliReso_in_TabDocumenti_Dettaglio()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Detail rows created before the Reso column get 0 through the string-to-bit conversion.
        Dim strSql As String = "UPDATE TabDocumenti_Dettaglio" _
               & " SET [Reso] = 'false' " _
               & "  WHERE [Reso] IS NULL "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    Public Sub AggiornaValoriNulliReso_in_MovimentazioneArticoli()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Movements with no Reso value get 0, in the same way as the document detail rows.
        Dim strSql As String = "UPDATE MovimentazioneArticoli" _
               & " SET [Reso] = 'false' " _
               & "  WHERE [Reso] IS NULL "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    Public Sub AggiornaValoriNulliNote_in_MovimentazioneArticoli()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Existing movements get an empty note; the column allows up to 500 characters.
        Dim strSql As String = "UPDATE MovimentazioneArticoli" _
                & " SET [Note] = '' " _
                & "  WHERE [Note] IS NULL "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    Public Sub AddColonnaCentroDicosto()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' No backfill follows this batch, so IDCentroDicosto and CentriDiCosto stay NULL on
        ' existing rows until other code sets them.
        Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'IDCentroDicosto') ALTER TABLE TabDocumenti_Dettaglio ADD IDCentroDicosto int " _
            & "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'CentriDiCosto') ALTER TABLE TAB_PARAMETRI ADD CentriDiCosto bit "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub


    Public Sub AddColonnaBitDisabilita_in_Anagrafica()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' bitDisabilita is added as a nullable bit; the call below gives every existing record 0.
        Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'bitDisabilita') ALTER TABLE ANAGRAFICA ADD bitDisabilita bit "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
        AggiornaValoriNulliBitDisabilita_in_Anagrafica()
    End Sub

    Public Sub AggiornaValoriNulliBitDisabilita_in_Anagrafica()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Only NULL flags become 0, so records that are already disabled with 1 keep their value.
        Dim strSql As String = "UPDATE [ANAGRAFICA] " _
               & " SET [bitDisabilita] = 'false' " _
               & "  WHERE [bitDisabilita] IS NULL "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub


    Public Sub AumentaDimensioneColonneInDestinazioneMerce()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Runs only when the column exists. Widening to nvarchar(300) keeps the stored text.
        ' Without NOT NULL in the statement, SQL Server's default settings leave the column
        ' nullable.
        Dim strSql As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneMerce' AND COLUMN_NAME = 'SocietàCL2') ALTER TABLE DestinazioneMerce ALTER COLUMN SocietàCL2 nvarchar(300) "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub


    Public Sub AddColonna_TipoPagamento_inTabPagamenti()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' The column is added once; the call below fills it from the payment modes.
        Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPagamenti' AND COLUMN_NAME = 'TipoPagamento') ALTER TABLE TabPagamenti ADD  TipoPagamento nvarchar(50) "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
        ' Depends on TabModalitaPagamento.TipoPagamento, which AddColonna_InTabModalitàPagamento
        ' adds, so that step has to run first or the UPDATE fails on an invalid column name.
        AggiornaValoriTipoPagamento()
    End Sub

    Public Sub AggiornaValoriTipoPagamento()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Each payment takes the TipoPagamento of its mode through IDModPagamento. A mode whose
        ' TipoPagamento is still NULL leaves its payments NULL, and a later run fills them once
        ' the mode has a value.
        Dim strSql As String = "UPDATE TabPagamenti  " _
               & " SET [TipoPagamento] = (SELECT TipoPagamento FROM TabModalitaPagamento WHERE IDModPagamento = TabPagamenti.IDModPagamento) " _
               & " WHERE [TipoPagamento] IS NULL"
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    Public Sub AddColonna_PathDB()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Adds PathDB and NomeArchivio to AZIENDA. Each is guarded on its own, so the batch can be
        ' run again.
        Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'PathDB') ALTER TABLE AZIENDA ADD  PathDB nvarchar(300) " _
            & "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'NomeArchivio') ALTER TABLE AZIENDA ADD  NomeArchivio nvarchar(50) "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
        ' The company row is filled right after the columns exist, because the lookup inside reads
        ' NomeArchivio.
        AggiornaPAthDbInTabAzienda()
    End Sub

    ''' <summary>
    ''' Fills PathDB and NomeArchivio for a database that holds exactly one company and has no
    ''' archive name yet. As a side effect it sets the shared intIDAziendaCorrente.
    ''' </summary>
    Public Sub AggiornaPAthDbInTabAzienda()
        ' The lowest IDAzienda becomes the current company. For example, with companies 3 and 7 it
        ' is 3; AggiungiValorePredefNumFattPA reads this value later.
        intIDAziendaCorrente = cl._sqlScalar_int("SELECT MIN(IDAzienda) AS UltimoID FROM AZIENDA", Nothing)
        Dim strArchivio As String = cl.sqlScalar_str("SELECT NomeArchivio FROM AZIENDA WHERE IDAzienda ='" & intIDAziendaCorrente & "'")
        ' Nothing is written when the current company already has an archive name, so a name
        ' entered by a user is never overwritten.
        If Len2(strArchivio) = 0 Then
            ' With more than one company no default is set, because there is no way to tell which
            ' archive each one belongs to. For example, companies 3 and 7 give a count of 2, so
            ' the method does nothing.
            If cl._sqlScalar_int("SELECT COUNT(*) FROM AZIENDA", Nothing) = 1 Then
                strArchivio = "BelbeRel"
                Dim cn As New SqlConnection(strConnServer)
                Dim cmd As SqlCommand
                Dim dr As SqlDataReader
                cn.Open()
                ' PathDB and NomeArchivio go through parameters, while the company ID is built
                ' into the text from the integer read above.
                Dim strSql As String = "UPDATE AZIENDA  " _
                       & " SET [PathDB] =  @PathDB,[NomeArchivio] =  @NomeArchivio" _
                       & " WHERE IDAzienda = '" & intIDAziendaCorrente & "'"
                cmd = New SqlCommand(strSql, cn)
                ' The stored PathDB is the full server connection string in use, not a file path.
                cmd.Parameters.AddWithValue("@PathDB", strConnServer)
                cmd.Parameters.AddWithValue("@NomeArchivio", strArchivio)
                dr = cmd.ExecuteReader
                cn.Close()
            End If
        End If
    End Sub

    Public Sub AddColonna_NumPredefFattPA()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' NumFattPA is added as nvarchar(10); the call below gives it a default value.
        Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NumFattPA') ALTER TABLE TAB_PARAMETRI ADD  NumFattPA nvarchar(10) "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
        AggiungiValorePredefNumFattPA()
    End Sub

    Public Sub AggiungiValorePredefNumFattPA()
        ' Only the row of the current company is checked, so intIDAziendaCorrente must already be
        ' set, for example by AggiornaPAthDbInTabAzienda.
        Dim strNum As String = cl.sqlScalar_str("SELECT NumFattPA FROM TAB_PARAMETRI WHERE IDAzienda ='" & intIDAziendaCorrente & "'")
        If Len2(strNum) = 0 Then
            Dim cn As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            cn.Open()
            ' '/PA' is written only to TAB_PARAMETRI rows that have no value yet, so a value
            ' already set for any company is kept.
            Dim strSql As String = "UPDATE TAB_PARAMETRI  " _
                   & " SET [NumFattPA] =  '/PA' " _
                   & " WHERE [NumFattPA] IS NULL OR [NumFattPA] = '' "
            cmd = New SqlCommand(strSql, cn)
            dr = cmd.ExecuteReader
            cn.Close()
        End If
    End Sub

    Public Sub InserisciRigaFattPAInTabNumerazioneSec()
        ' Searches for an existing '/PA' numbering row; the insert below runs only when Len2 of
        ' the result is 0, which keeps a second run from adding a duplicate.
        Dim strNum As String = cl.sqlScalar_str("SELECT Descrizione FROM TabNumerazioneSec WHERE (Descrizione = N'/PA')")
        If Len2(strNum) = 0 Then
            Dim cn As New SqlConnection(strConnServer)
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            cn.Open()
            ' IDENTITY_INSERT is OFF both before and after, so the server generates the row ID and
            ' only Descrizione is supplied.
            Dim strSql As String = "SET ANSI_PADDING OFF SET IDENTITY_INSERT [TabNumerazioneSec] OFF  " _
                & "INSERT INTO [TabNumerazioneSec] ([Descrizione]) VALUES (N'/PA') " _
                & "SET IDENTITY_INSERT [TabNumerazioneSec] OFF "
            cmd = New SqlCommand(strSql, cn)
            dr = cmd.ExecuteReader
            cn.Close()
        End If

    End Sub

    Public Sub EliminaColonnaCodCausaleInTipoDocumento()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Runs only when CodCausale is still there, so running it again has no effect.
        Dim strSql As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TipoDocumento' AND COLUMN_NAME = 'CodCausale') ALTER TABLE TipoDocumento DROP COLUMN CodCausale "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    Public Sub AddColonnaIvaPerCassaInAziendaEInTabDocumenti()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Three guarded additions in one batch. No backfill follows, so existing companies and
        ' documents keep NULL in these columns.
        Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'IvaPerCassa') ALTER TABLE AZIENDA ADD IvaPerCassa bit " _
            & "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'IvaPerCassa') ALTER TABLE TabDocumenti ADD IvaPerCassa bit " _
            & "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'IDCentroDiCosto') ALTER TABLE TabDocumenti ADD IDCentroDiCosto int "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    Public Sub AddColonna_IvaSospesaInAnagraficaEInTabDocumenti()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' IvaSospesa is added to customers and to documents in one batch. Existing rows stay NULL
        ' because no update follows.
        Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'IvaSospesa') ALTER TABLE ANAGRAFICA ADD IvaSospesa bit " _
            & "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'IvaSospesa') ALTER TABLE TabDocumenti ADD IvaSospesa bit "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    Public Sub AddColonna_InTabModalitàPagamento()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' This column is the source that AggiornaValoriTipoPagamento copies into TabPagamenti, so
        ' this step has to come before that one.
        Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabModalitaPagamento' AND COLUMN_NAME = 'TipoPagamento') ALTER TABLE TabModalitaPagamento ADD TipoPagamento nvarchar(50) "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

    Public Sub Crea_TabElencoFatturePA()
        Dim cn As New SqlConnection(strConnServer)
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        cn.Open()
        ' Created only when INFORMATION_SCHEMA.COLUMNS lists no column for this table. Each
        ' document is tracked through XML generation, signing, sending and storage, with one bit
        ' flag and one date for each stage, all nullable. IDAzienda keeps rows apart by company.
        Dim strSql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabElencoFatturePA') CREATE TABLE [TabElencoFatturePA]( " _
            & "[ID] [int] IDENTITY(1,1) NOT NULL, " _
            & "[IDDocumento] [int] NULL, " _
            & "[TipoDocumento] [int] NULL, " _
            & "[DescrizioneDoc] [nvarchar](200) NULL, " _
            & "[Cliente] [nvarchar](300) NULL, " _
            & "[DataDoc] [datetime] NULL, " _
            & "[NumDoc] [nvarchar](50) NULL, " _
            & "[XMLGenerato] [bit] NULL, " _
            & "[XMLFirmato] [bit] NULL, " _
            & "[XMLInviato] [bit] NULL, " _
            & "[XMLConservato] [bit] NULL, " _
            & "[DataCreazioneXML] [datetime] NULL, " _
            & "[DataFirmaXML] [datetime] NULL, " _
            & "[DataInvioXML] [datetime] NULL, " _
            & "[DataConservazioneXML] [datetime] NULL, " _
            & "[NumProgressivo] [int] NULL, " _
            & "[Note] [nvarchar](max) NULL, " _
            & "[IDAzienda] [int] NULL, " _
            & " CONSTRAINT [PK_TabElencoFatturePA] PRIMARY KEY CLUSTERED ([ID] ASC )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] " _
            & ") ON [PRIMARY] "
        cmd = New SqlCommand(strSql, cn)
        dr = cmd.ExecuteReader
        cn.Close()
    End Sub

End Class
