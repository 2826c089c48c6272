Partial Public Class FormAggiornamenti
    Inherits Form

    ''' <summary>
    ''' Copies every transport-sheet row from Tab_SkTrasporto2 into Tab_SkTrasporto in a single
    ''' INSERT ... SELECT, so both tables must exist when it runs: the old one under its renamed
    ''' name and a new one under the original name. If a key on the target rejects any row, the
    ''' whole statement fails and no rows are added.
    ''' </summary>
    Sub CopiaDatiDaTab_SkTrasporto2_In_Tab_SkTrasporto()

        ' Each routine opens its own connection from the shared server connection string and
        ' closes it at the end. No connection or transaction is shared between routines, so if an
        ' upgrade stops partway, the steps that already ran stay committed.
        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer) ' Server
        cn.Open()

        Dim sqlstr As String
        ' The 40 target columns and the 40 source columns are paired by position, not by name, so
        ' adding or moving a column means editing both lists at the same place. Every fragment
        ' either starts with a comma or ends with a space, so concatenation never fuses two
        ' tokens: for example, ") " is followed by "SELECT ". USE switches the session to BelbeRel
        ' whatever database the connection string opens.
        sqlstr = "USE [BelbeRel] " &
        "INSERT INTO [BelbeRel].[dbo].[Tab_SkTrasporto] " &
        "([IDSkTrasporto]" &
        ",[IDDocumento]" &
        ",[StampaSk]" &
        ",[RagSocVettore]" &
        ",[IndirizzoVettore]" &
        ",[ComuneVettore]" &
        ",[CapVettore]" &
        ",[PrVettore]" &
        ",[PivaVettore] " &
        ",[TelVettore]" &
        ",[RagSocCommittente] " &
        ",[IndirizzoCommittente]  " &
        ",[ComuneCommittente] " &
        ",[CapCommittente]" &
        ",[PrCommittente]" &
        ",[PivaCommittente]" &
        ",[TelCommittente]" &
        ",[RagSocCaricatore]" &
        ",[IndirizzoCaricatore] " &
        ",[ComuneCaricatore] " &
        ",[CapCaricatore]" &
        ",[PrCaricatore]" &
        ",[PivaCaricatore]" &
        ",[TelCaricatore]" &
        ",[RagSocProprietario]" &
        ",[IndirizzoProprietario]" &
        ",[ComuneProprietario]" &
        ",[CapProprietario]  " &
        ",[PrProprietario]" &
        ",[PivaProprietario]" &
        ",[TelProprietario]" &
        ",[NominativoCompilatore]" &
        ",[IndirizzoLuogocarico]" &
        ",[ComuneLuogoCarico]" &
        ",[CapLuogoCarico]" &
        ",[PrLuogocarico] " &
        ",[IndirizzoLuogoScarico]" &
        ",[ComuneLuogoScarico]" &
        ",[CapLuogoScarico]" &
        ",[PrLuogoScarico]" &
        ") " &
        " " &
        "SELECT " &
        "[IDSkTrasporto]" &
        ", [IDDocumento]" &
        ",[StampaSk]" &
        ",[RagSocVettore]" &
        ",[IndirizzoVettore]" &
        ",[ComuneVettore]" &
        ",[CapVettore]" &
        ",[PrVettore]" &
        ",[PivaVettore] " &
        ",[TelVettore]" &
        ",[RagSocCommittente] " &
        ",[IndirizzoCommittente] " &
        ",[ComuneCommittente] " &
        ",[CapCommittente]" &
        ",[PrCommittente]" &
        ",[PivaCommittente]" &
        ",[TelCommittente]" &
        ",[RagSocCaricatore]" &
        ",[IndirizzoCaricatore] " &
        ",[ComuneCaricatore] " &
        ",[CapCaricatore]" &
        ",[PrCaricatore]" &
        ",[PivaCaricatore]" &
        ",[TelCaricatore]" &
        ",[RagSocProprietario]" &
        ",[IndirizzoProprietario]" &
        ",[ComuneProprietario]" &
        ",[CapProprietario] " &
        ",[PrProprietario]" &
        ",[PivaProprietario]" &
        ",[TelProprietario]" &
        ",[NominativoCompilatore]" &
        ",[IndirizzoLuogocarico]" &
        ",[ComuneLuogoCarico]" &
        ",[CapLuogoCarico]" &
        ",[PrLuogocarico]  " &
        ",[IndirizzoLuogoScarico]" &
        ",[ComuneLuogoScarico]" &
        ",[CapLuogoScarico]" &
        ",[PrLuogoScarico] " &
        " FROM [BelbeRel].[dbo].[Tab_SkTrasporto2] "

        Dim cmd As New SqlClient.SqlCommand(sqlstr, cn)

        ' The INSERT returns no rows, and ExecuteReader is used only to send the batch. An error
        ' from the INSERT raises a SqlException that this routine does not catch, so it reaches
        ' the caller.
        cmd.ExecuteReader()

        cn.Close()

    End Sub


    ''' <summary>
    ''' Creates an empty ARTICOLI whose 36 columns match the lists used by
    ''' CopiaDatiDaTabARTICOLI2_In_TabARTICOLI. It must run after ARTICOLI has been renamed to
    ''' ARTICOLI2 and before the copy, because CREATE TABLE fails if a table named ARTICOLI still
    ''' exists.
    ''' </summary>
    Sub CreaTab_ARTICOLI()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer) ' Server
        cn.Open()

        Dim sqlstr As String
        ' IDArticolo is NOT NULL with no IDENTITY property, so the copy can write the existing IDs
        ' across unchanged without IDENTITY_INSERT. Constraint names are unique per schema, and
        ' sp_rename leaves the renamed table's constraint names as they were, so the key is left
        ' unnamed and the server gives it a name that no key of ARTICOLI2 holds. TEXTIMAGE_ON puts
        ' the nvarchar(max) and image data (NoteArticolo, Foto) on the PRIMARY filegroup.
        sqlstr = "USE [BelbeRel] " &
        "CREATE TABLE [ARTICOLI]( [IDArticolo] [int] NOT NULL, [IDAzienda] [int] NULL, [CodiceArticolo] [nvarchar](50) NULL, [CodiceArtSostituito] [nvarchar](50) NULL, [CodiceFornitore] [nvarchar](50) NULL, [IDcategorie] [int] NULL, [Descrizione] [nvarchar](500) NULL, [UM] [nvarchar](50) NULL, [IDCodiceIva] [int] NULL, [IDAnagraficaFornitore] [int] NULL, [PrezzoFornitore] [money] NULL, [EcoContributo] [money] NULL, [CostoMedio] [money] NULL, [Barcode] [nvarchar](50) NULL, [NoteArticolo] [nvarchar](max) NULL, [QtàMinima] [real] NULL, [QtàDisponibile] [real] NULL, [Assemblato] [bit] NULL, [Foto] [image] NULL, [selezionato] [bit] NULL, [ProdottoSfuso] [bit] NULL, [Finitura] [nvarchar](50) NULL, [CodFinitura] [nvarchar](50) NULL, [Misure] [nvarchar](50) NULL, [Provvigione] [real] NULL, [Sc1Art] [real] NULL, [Sc2Art] [real] NULL, [Sc3Art] [real] NULL, [IDContoAcquisti] [int] NULL, [IDContoVendita] [int] NULL, [CampoLibero1] [nvarchar](200) NULL, [CampoLibero2] [nvarchar](200) NULL, [PrezzoFornitoreIvato] [money] NULL, [IDTipologiaArticolo] [int] NULL, [UltimoFornitore] [nvarchar](300) NULL, [AliquotaIva] [decimal](18, 2) NULL, PRIMARY KEY CLUSTERED  ( [IDArticolo] ASC )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] ) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"

        Dim cmd As New SqlClient.SqlCommand(sqlstr, cn)

        ' CREATE TABLE produces no result set; ExecuteReader only sends the batch, and a failure
        ' such as ARTICOLI already existing is thrown to the caller.
        cmd.ExecuteReader()

        cn.Close()

    End Sub


    ''' <summary>
    ''' Moves all item rows from ARTICOLI2 into the ARTICOLI built by CreaTab_ARTICOLI, keeping
    ''' every value, IDArticolo included. IDArticolo is the clustered primary key, so a second run,
    ''' or any repeated ID in the source, makes the single INSERT fail as a whole and leaves
    ''' ARTICOLI unchanged.
    ''' </summary>
    Sub CopiaDatiDaTabARTICOLI2_In_TabARTICOLI()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer) ' Server
        cn.Open()

        Dim sqlstr As String
        ' All 36 columns appear in the same order on both sides because INSERT ... SELECT pairs
        ' them by position. For example, the 19th entry on each side is Foto, so the image data
        ' lands in Foto only while both lists keep it 19th. The name QtàMinima contains a
        ' non-ASCII letter, which reaches the server intact because the command text is sent as
        ' Unicode.
        sqlstr = "USE [BelbeRel] " &
        "INSERT INTO [BelbeRel].[dbo].[ARTICOLI] " &
        "([IDArticolo]" &
        ",[IDAzienda]" &
        ",[CodiceArticolo]" &
        ",[CodiceArtSostituito]" &
        ",[CodiceFornitore]" &
        ",[IDcategorie]" &
        ",[Descrizione]" &
        ",[UM]" &
        ",[IDCodiceIva]" &
        ",[IDAnagraficaFornitore]" &
        ",[PrezzoFornitore]" &
        ",[EcoContributo] " &
        ",[CostoMedio]" &
        ",[Barcode]" &
        ",[NoteArticolo]" &
        ",[QtàMinima]" &
        ",[QtàDisponibile]" &
        ",[Assemblato]" &
        ",[Foto]" &
        ",[selezionato]" &
        ",[ProdottoSfuso]" &
        ",[Finitura]" &
        ",[CodFinitura]" &
        ",[Misure]" &
        ",[Provvigione]" &
        ",[Sc1Art] " &
        ",[Sc2Art]" &
        ",[Sc3Art]" &
        ",[IDContoAcquisti]" &
        ",[IDContoVendita]" &
        ",[CampoLibero1]" &
        ",[CampoLibero2]" &
        ",[PrezzoFornitoreIvato]" &
        ",[IDTipologiaArticolo]" &
        ",[UltimoFornitore]" &
        ",[AliquotaIva]) " &
        "SELECT " &
        "[IDArticolo]" &
        ",[IDAzienda]" &
        ",[CodiceArticolo]" &
        ",[CodiceArtSostituito]" &
        ",[CodiceFornitore]" &
        ",[IDcategorie]" &
        ",[Descrizione]" &
        ",[UM]" &
        ",[IDCodiceIva]" &
        ",[IDAnagraficaFornitore]" &
        ",[PrezzoFornitore] " &
        ",[EcoContributo]" &
        ",[CostoMedio]" &
        ",[Barcode]" &
        ",[NoteArticolo]" &
        ",[QtàMinima]" &
        ",[QtàDisponibile]" &
        ",[Assemblato]" &
        ",[Foto]" &
        ",[selezionato]" &
        ",[ProdottoSfuso]" &
        ",[Finitura]" &
        ",[CodFinitura]" &
        ",[Misure]" &
        ",[Provvigione] " &
        ",[Sc1Art]" &
        ",[Sc2Art]" &
        ",[Sc3Art]" &
        ",[IDContoAcquisti]" &
        ",[IDContoVendita]" &
        ",[CampoLibero1]" &
        ",[CampoLibero2]" &
        ",[PrezzoFornitoreIvato]" &
        ",[IDTipologiaArticolo]" &
        ",[UltimoFornitore]" &
        ",[AliquotaIva] " &
        "FROM [BelbeRel].[dbo].[ARTICOLI2] "

        Dim cmd As New SqlClient.SqlCommand(sqlstr, cn)

        ' The reader returned here is never read; the INSERT has already done all its work when
        ' the call returns without an exception.
        cmd.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Drops the five tables whose names end in 2, each only if it exists, so calling it when some
    ''' or none are present raises no missing-table error. It must run after both copy routines,
    ''' since dropping ARTICOLI2 or Tab_SkTrasporto2 first would leave nothing to copy from. Running
    ''' it before the rename also clears tables left from an earlier run, because sp_rename refuses
    ''' a target name that is already taken.
    ''' </summary>
    Sub EliminazioneTabellePrecedenti()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer) ' Server
        cn.Open()

        Dim sqlstr As String
        ' Any existing table has at least one row in INFORMATION_SCHEMA.COLUMNS, so the EXISTS
        ' test works as a table-existence check, matching on TABLE_NAME alone. Unlike the copy
        ' routines, this batch has no USE, so it acts on the database the connection string opens.
        ' Of the five tables, only ARTICOLI2 and Tab_SkTrasporto2 are read by the copy routines
        ' beside this one.
        sqlstr = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA2') DROP TABLE AZIENDA2;" &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI2') DROP TABLE ARTICOLI2;" &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA2') DROP TABLE ANAGRAFICA2;" &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_SkTrasporto2') DROP TABLE Tab_SkTrasporto2;" &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti2') DROP TABLE TabDocumenti2;"

        Dim cmd As New SqlClient.SqlCommand(sqlstr, cn)

        cmd.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Renames the five live tables to the same name plus 2. Their rows, indexes and constraints go
    ''' with them, so the data survives while new tables are created under the original names.
    ''' sp_rename raises an error when the new name already exists, which is why leftover tables
    ''' ending in 2 must be dropped before this runs again.
    ''' </summary>
    Sub RinominaTabellePerAggiornamento()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer) ' Server
        cn.Open()

        Dim sqlstr As String
        ' Each IF guards only its own EXEC, so an absent table is skipped and the rest are still
        ' renamed. For example, on a database without TabDocumenti, four renames happen and the
        ' fifth is passed over without error. Like the drop batch, this has no USE and works on
        ' the connection's own database.
        sqlstr = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA') EXEC sp_rename 'AZIENDA', 'AZIENDA2';" &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI') EXEC sp_rename 'ARTICOLI', 'ARTICOLI2';" &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA') EXEC sp_rename 'ANAGRAFICA', 'ANAGRAFICA2';" &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_SkTrasporto') EXEC sp_rename 'Tab_SkTrasporto', 'Tab_SkTrasporto2';" &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti') EXEC sp_rename 'TabDocumenti', 'TabDocumenti2';"


        Dim cmd As New SqlClient.SqlCommand(sqlstr, cn)

        cmd.ExecuteReader()

        cn.Close()

    End Sub
    ' CORREGGI ERRORI
    Public Sub EliminaColonnaIDold()
        ' Unlike the other routines, this one catches every failure, whether from opening the
        ' connection or from the batch, and shows it in a message box. It then returns normally,
        ' so the caller is not told that the cleanup failed.
        Try

            ' The connection is opened inside the Try, so an unreachable server is also reported
            ' through the message box instead of being thrown.
            Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer) ' Server
            cn.Open()

            Dim sqlstr As String
            ' Removes IDOld from each listed table that still has it. SQL Server will not drop a
            ' column that a constraint or index depends on, so each table's named key, and for
            ' some tables a separate index, is dropped before the column. ALTER TABLE ... DROP
            ' with a bare name drops a constraint, because CONSTRAINT is the default there. The
            ' names are written literally and do not always follow the table name; for example,
            ' TabModalitaPagamento's are TabePagamenti$..., so each must match what that database
            ' really holds.
            sqlstr = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_AGENTE' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE ARTICOLI_AGENTE DROP PK_ARTICOLI_AGENTE ALTER TABLE ARTICOLI_AGENTE DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_CLIENTE' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE ARTICOLI_CLIENTE DROP PK_ARTICOLI_CLIENTE ALTER TABLE ARTICOLI_CLIENTE DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_POS_VB' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE ARTICOLI_POS_VB DROP PK_ARTICOLI_POS_VB ALTER TABLE ARTICOLI_POS_VB DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_PROD' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE ARTICOLI_PROD DROP PK_ARTICOLI_PROD ALTER TABLE ARTICOLI_PROD DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_REPARTI' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE ARTICOLI_REPARTI DROP PK_ARTICOLI_REPARTI ALTER TABLE ARTICOLI_REPARTI DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'CATEGORIE' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE CATEGORIE DROP CATEGORIE$PrimaryKey ALTER TABLE CATEGORIE DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneMerce' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE DestinazioneMerce DROP PK_DestinazioneMerce ALTER TABLE DestinazioneMerce DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneTipo' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE DestinazioneTipo DROP PK_DestinazioneTipo_1 ALTER TABLE DestinazioneTipo DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ElencoProvvigioni' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE ElencoProvvigioni DROP PK_ElencoProvvigioni ALTER TABLE ElencoProvvigioni DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'GestioneFido' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE GestioneFido DROP PK_GestioneFido ALTER TABLE GestioneFido DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SpeseCalcolate' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE SpeseCalcolate DROP PK_SpeseCalcolate ALTER TABLE SpeseCalcolate DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SpeseDocumento' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE SpeseDocumento DROP PK_SpeseDocumento ALTER TABLE SpeseDocumento DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_NaturaGiuridica' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE Tab_NaturaGiuridica DROP PK_Tab_NaturaGiuridica ALTER TABLE Tab_NaturaGiuridica DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_TipoConto' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE Tab_TipoConto DROP PK_Tab_TipoConto ALTER TABLE Tab_TipoConto DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabAspettoBeni' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN DROP INDEX TabAspettoBeni$IDAspettoBeni ON TabAspettoBeni; ALTER TABLE TabAspettoBeni DROP TabAspettoBeni$PrimaryKey; ALTER TABLE TabAspettoBeni DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBanche' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabBanche DROP PK_TabBanche; ALTER TABLE TabBanche DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabCausaleTrasporto' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN DROP INDEX TabCausaleTrasporto$IDCausale ON TabCausaleTrasporto; ALTER TABLE TabCausaleTrasporto DROP TabCausaleTrasporto$PrimaryKey; ALTER TABLE TabCausaleTrasporto DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabeAmezzo' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN DROP INDEX TabeAmezzo$IDAmezzo ON TabeAmezzo; ALTER TABLE TabeAmezzo DROP TabeAmezzo$PrimaryKey; ALTER TABLE TabeAmezzo DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaCodiciIva' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN DROP INDEX TabellaCodiciIva$CodiceIva ON TabellaCodiciIva; ALTER TABLE TabellaCodiciIva DROP TabellaCodiciIva$IDCodiceIva; ALTER TABLE TabellaCodiciIva DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaRegistri' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabellaRegistri DROP PK_TabellaRegistri ALTER TABLE TabellaRegistri DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaUnitaMisura' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabellaUnitaMisura DROP TabellaUnitaMisura$IDUnitaMisura ALTER TABLE TabellaUnitaMisura DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAbePorto' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN DROP INDEX TAbePorto$IDPorto ON TAbePorto; ALTER TABLE TAbePorto DROP TAbePorto$PrimaryKey; ALTER TABLE TAbePorto DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabImpostaScadenzaIVA' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabImpostaScadenzaIVA DROP PK_TabImpostaScadenzaIVA ALTER TABLE TabImpostaScadenzaIVA DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMagazzini' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabMagazzini DROP PK_TabMagazzini ALTER TABLE TabMagazzini DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMemo' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabMemo DROP PK_TabMemo ALTER TABLE TabMemo DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabModalitaPagamento' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN DROP INDEX TabePagamenti$IDPagamenti ON TabModalitaPagamento; ALTER TABLE TabModalitaPagamento DROP TabePagamenti$PrimaryKey; ALTER TABLE TabModalitaPagamento DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNoteDocumento' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabNoteDocumento DROP PK_TabNoteDocumento; ALTER TABLE TabNoteDocumento DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNotePieDiPagina' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabNotePieDiPagina DROP PK_TabNotePieDiPagina; ALTER TABLE TabNotePieDiPagina DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNumerazioneSec' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabNumerazioneSec DROP PK_TabNumerazioneSec; ALTER TABLE TabNumerazioneSec DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPagamenti' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabPagamenti DROP PK_TabPagamenti; ALTER TABLE TabPagamenti DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNota' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabPrimaNota DROP PK_TabPrimaNota; ALTER TABLE TabPrimaNota DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabPrimaNotaContabile DROP PK_TabPrimaNotaContabile; ALTER TABLE TabPrimaNotaContabile DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPromemoriaConti' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabPromemoriaConti DROP PK_TabPromemoriaConti; ALTER TABLE TabPromemoriaConti DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabRegFatturaPagamenti_Dettaglio' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabRegFatturaPagamenti_Dettaglio DROP PK_TabRegFatturaPagamenti_Dettaglio; ALTER TABLE TabRegFatturaPagamenti_Dettaglio DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServerSMTP' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabServerSMTP DROP PK_TabServerSMTP; ALTER TABLE TabServerSMTP DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServiziOfferti' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabServiziOfferti DROP PK_TabServiziOfferti; ALTER TABLE TabServiziOfferti DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabUbicazioneArticolo' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabUbicazioneArticolo DROP PK_TabUbicazioneArticolo; ALTER TABLE TabUbicazioneArticolo DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabUbicazioneVoci' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE TabUbicazioneVoci DROP PK_TabUbicazioneVoci; ALTER TABLE TabUbicazioneVoci DROP COLUMN IDOld END " &
            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'IDOld') " &
            "BEGIN ALTER TABLE UTENTI DROP PK_UTENTI; ALTER TABLE UTENTI DROP COLUMN IDOld END "

            Dim cmd As New SqlClient.SqlCommand(sqlstr, cn)

            ' A runtime error in any statement of this batch surfaces here as an exception, which
            ' jumps straight to the Catch.
            cmd.ExecuteReader()

            cn.Close()

        Catch ex As Exception
            ' Only the exception text is shown; the failing table is not named. No transaction
            ' wraps the batch, so statements that completed before a runtime error stay in effect,
            ' and the cleanup is left part done.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
