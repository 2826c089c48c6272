Imports ObveVik.ModuloFunzioniGlobali
Imports System.Data.SqlClient

Partial Public Class FormAggiornamenti
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies each table's IDOld values into its key column in one batch, so existing rows keep the
    ''' identifiers they held before the upgrade. IDOld must already be filled when this runs. No
    ''' UPDATE has a WHERE clause, so every row of each table is rewritten: a TabBanche row with
    ''' IDOld 7 ends with IDBanca 7, whatever IDBanca held before.
    ''' </summary>
    Public Sub CopiaValoreIDOld_InNuovoID()
        ' Holds the whole multi-statement batch, so all the updates reach the server as one
        ' command text.
        Dim Str As String
        ' Each routine in this class opens its own connection from the same shared connection
        ' string, so the routines share no session state and can be called one at a time in any
        ' required order.
        Dim cn As New SqlConnection(DB_connessione.strConnServer)
        ' If the server cannot be reached, opening raises SqlException here, before any table is
        ' touched.
        cn.Open()
        ' Every statement first looks up the table and IDOld column pair in
        ' INFORMATION_SCHEMA.COLUMNS, so at run time a table whose IDOld is not listed is skipped,
        ' not updated. Each UPDATE goes through EXEC, so it is compiled only when its guard lets
        ' it run and a missing IDOld does not stop the whole batch. The target column differs
        ' per table (ID, IDcategorie, CodiceRegistro, IDNotePieDiagina and so on), so a new table
        ' needs its own key column named here. The trailing "; " on each piece keeps the
        ' statements apart once they are concatenated.
        Str = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_AGENTE' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE ARTICOLI_AGENTE SET [ID] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_CLIENTE' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE ARTICOLI_CLIENTE SET [ID] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_POS_VB' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE ARTICOLI_POS_VB SET [ID] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_PROD' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE ARTICOLI_PROD SET [ID] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_REPARTI' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE ARTICOLI_REPARTI SET [ID] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'CATEGORIE' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE CATEGORIE SET [IDcategorie] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneMerce' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE DestinazioneMerce SET [IDDestinazione] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneTipo' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE DestinazioneTipo SET [IDTipoDestinazione] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ElencoProvvigioni' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE ElencoProvvigioni SET [IDElencoProvv] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'GestioneFido' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE GestioneFido SET [IDGestFido] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SpeseCalcolate' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE SpeseCalcolate SET [IDSpesaC] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SpeseDocumento' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE SpeseDocumento SET [IDSpesaDoc] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_NaturaGiuridica' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE Tab_NaturaGiuridica SET [IDNaturaGiuridica] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_TipoConto' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE Tab_TipoConto SET [IDTipoConto] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabAspettoBeni' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabAspettoBeni SET [IDAspettoBeni] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBanche' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabBanche SET [IDBanca] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabCausaleTrasporto' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabCausaleTrasporto SET [IDCausale] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabeAmezzo' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabeAmezzo SET [IDAmezzo] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaCodiciIva' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabellaCodiciIva SET [IDCodiceIva] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaRegistri' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabellaRegistri SET [CodiceRegistro] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabellaUnitaMisura' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabellaUnitaMisura SET [IDUnitaMisura] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAbePorto' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TAbePorto SET [IDPorto] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabImpostaScadenzaIVA' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabImpostaScadenzaIVA SET [IDDataScadTrim] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMagazzini' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabMagazzini SET [IDMagazzino] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMemo' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabMemo SET [IDMemo] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabModalitaPagamento' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabModalitaPagamento SET [IDModPagamento] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNoteDocumento' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabNoteDocumento SET [IDNoteDoc] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNotePieDiPagina' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabNotePieDiPagina SET [IDNotePieDiagina] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabNumerazioneSec' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabNumerazioneSec SET [IDNumSec] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPagamenti' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabPagamenti SET [IDPagamento] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNota' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabPrimaNota SET [IDPrimaNota] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabPrimaNotaContabile SET [IDPrimaNotaContabile] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPromemoriaConti' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabPromemoriaConti SET [IDConto] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabRegFatturaPagamenti_Dettaglio' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabRegFatturaPagamenti_Dettaglio SET [IDRiga] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServerSMTP' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabServerSMTP SET [IDServer] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServiziOfferti' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabServiziOfferti SET [IDServizi] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabUbicazioneArticolo' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabUbicazioneArticolo SET [ID] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabUbicazioneVoci' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE TabUbicazioneVoci SET [IDUbicazione] = [IDOld]'); " &
        "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'IDOld') EXEC('UPDATE UTENTI SET [IDUtente] = [IDOld]'); "

        ' Needs no parameters, because every table and column name is fixed text.
        Dim cmd As New SqlCommand(Str, cn)
        ' Runs the statements in sequence on the server. The count of affected rows it returns is
        ' not used, so an empty table or a skipped guard does not show up for the caller.
        cmd.ExecuteNonQuery()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Creates TabDocumenti, which CopiaDatiDaTabDocumenti2_In_TabDocumenti fills, so this must run
    ''' first. A second run against an existing table makes CREATE TABLE raise SqlException. There
    ''' is no USE prefix, so the table is created in whatever database the connection string
    ''' selects.
    ''' </summary>
    Public Sub CreaTabDocumenti()
        Dim cn As New SqlConnection(DB_connessione.strConnServer)

        cn.Open()
        ' IDDocumento is the clustered primary key, NOT NULL but not IDENTITY, so every insert
        ' must supply it; the copy routine relies on this to keep the numbers from TabDocumenti2.
        ' TEXTIMAGE_ON refers to the nvarchar(max) columns NoteGeneriche and NotePieDiPagina,
        ' placing their large values in the PRIMARY filegroup with the rest of the table.
        Dim strSQL As String = "CREATE TABLE [TabDocumenti]( [IDDocumento] [int] NOT NULL, [IDAzienda] [int] NULL, [TipoDocumento] [int] NULL, [CodDocumento] [nvarchar](50) NULL, [IDAnagrafica] [int] NULL, [TipoContatto] [int] NULL, [IDTipologiaNominativo] [int] NULL, " &
        "[RagSociale_Nominativo] [nvarchar](300) NULL, [Indirizzo] [nvarchar](50) NULL, [Città] [nvarchar](50) NULL, [Provincia] [nvarchar](10) NULL, [Cap] [nvarchar](10) NULL, [Nazione] [nvarchar](50) NULL, [Piva] [nvarchar](50) NULL, [CodiceFiscale] [nvarchar](50) NULL, " &
        "[Denominazione_D2] [nvarchar](300) NULL, [Indirizzo_D2] [nvarchar](200) NULL, " &
        "[Città_D2] [nvarchar](50) NULL, [Provincia_D2] [nvarchar](10) NULL, [Cap_D2] [nvarchar](10) NULL, [Nazione_D2] [nvarchar](50) NULL, [IDDestinazione] [int] NULL, [NumeroDocumento] [int] NULL, [NumSec] [nvarchar](50) NULL, [Numerazione] [nvarchar](50) NULL, " &
        "[AnnoDocumento] [int] NULL, [DataDocumento] [datetime] NULL, [ModalitàPagamento] [nvarchar](50) NULL, [SpedizioneMezzo] [nvarchar](50) NULL, [CausaleTrasporto] [nvarchar](50) NULL, [Porto] [nvarchar](50) NULL, [Vettore] [nvarchar](50) NULL, " &
        "[ColliAspetto] [nvarchar](50) NULL, [ColliNum] [nvarchar](10) NULL, [Sconto] [real] NULL, [TotaleImponibile] [money] NULL, [TotaleIVA] [money] NULL, [TotaleIvato] [money] NULL, [NettoAPagare] [money] NULL, [Peso] [nchar](10) NULL, " &
        "[NoteGeneriche] [nvarchar](max) NULL, [DataTrasporto] [datetime] NULL, [OraTrasporto] [nvarchar](10) NULL, [IDModPagamento] [int] NULL, [IDUtente] [int] NULL, [IDAgente] [int] NULL, [IDSpesaDoc] [int] NULL, [DescrizioneSpesa] [nvarchar](100) NULL, " &
        "[AliqIVASpesa] [decimal](18, 2) NULL, [PrezzoSpesa] [money] NULL, [NotePieDiPagina] [nvarchar](max) NULL, [TotaleCosto] [money] NULL, [TotaleRicavo] [money] NULL, [percRitAcconto] [real] NULL, [percSuImponRitAcc] [real] NULL, " &
        "[RitAcconto] [real] NULL, [Contante] [real] NULL, [Resto] [real] NULL, [TotaleSaldato] [money] NULL, [TotaleSaldoResiduo] [money] NULL, [Esportato] [bit] NULL, [Acconto] [money] NULL, [Pagato] [bit] NULL, [DescrizioneDoc] [nvarchar](300) NULL, " &
        "[StatoDocumento] [nvarchar](300) NULL, [IDDocGenerato] [int] NULL, [IDTipoDocGenerato] [int] NULL, [NumFattFornitore] [nvarchar](50) NULL, " &
        "[DataFattFornitore] [datetime] NULL, [NumDDT] [nvarchar](50) NULL, [DataDDT] [datetime] NULL, [IDCassa] [nvarchar](50) NULL, [Ora] [nvarchar](20) NULL, [ScontrinoEmesso] [bit] NULL," &
        " PRIMARY KEY CLUSTERED ( [IDDocumento] ASC  )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] ) " &
         "ON [PRIMARY] TEXTIMAGE_ON [PRIMARY] "

        Dim cmd As SqlCommand = New SqlCommand(strSQL, cn)
        ' ExecuteReader executes the CREATE TABLE; the statement returns no rows and the reader is
        ' never read.
        cmd.ExecuteReader()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Copies every row of TabDocumenti2 into TabDocumenti in a single INSERT ... SELECT and keeps
    ''' IDDocumento unchanged, so tables that refer to a document by that number still match. The
    ''' two column lists pair by position, so a column added to one list must go in the same place
    ''' in the other.
    ''' </summary>
    Public Sub CopiaDatiDaTabDocumenti2_In_TabDocumenti()
        Dim cn As New SqlConnection(DB_connessione.strConnServer)

        ' Opening before building the command means a connection failure stops the routine before
        ' TabDocumenti2 is read.
        cn.Open()
        ' Because the copy is one statement, a duplicate IDDocumento in the source, or one already
        ' in TabDocumenti, breaks the primary key and no row is inserted. An empty TabDocumenti2
        ' inserts zero rows without error. A second run therefore fails instead of duplicating
        ' documents.
        Dim strSQL As String = "INSERT INTO TabDocumenti ([IDDocumento],[IDAzienda],[TipoDocumento],[CodDocumento],[IDAnagrafica],[TipoContatto],[IDTipologiaNominativo],[RagSociale_Nominativo] " &
           ",[Indirizzo],[Città],[Provincia],[Cap],[Nazione],[Piva],[CodiceFiscale],[Denominazione_D2],[Indirizzo_D2] " &
           ",[Città_D2],[Provincia_D2],[Cap_D2],[Nazione_D2],[IDDestinazione],[NumeroDocumento],[NumSec],[Numerazione] " &
           ",[AnnoDocumento],[DataDocumento],[ModalitàPagamento],[SpedizioneMezzo],[CausaleTrasporto],[Porto],[Vettore] " &
           ",[ColliAspetto],[ColliNum],[Sconto],[TotaleImponibile],[TotaleIVA],[TotaleIvato],[NettoAPagare],[Peso] " &
           ",[NoteGeneriche],[DataTrasporto],[OraTrasporto],[IDModPagamento],[IDUtente],[IDAgente],[IDSpesaDoc],[DescrizioneSpesa] " &
           ",[AliqIVASpesa],[PrezzoSpesa],[NotePieDiPagina],[TotaleCosto],[TotaleRicavo],[percRitAcconto],[percSuImponRitAcc] " &
           ",[RitAcconto],[Contante],[Resto],[TotaleSaldato],[TotaleSaldoResiduo],[Esportato],[Acconto],[Pagato],[DescrizioneDoc] " &
           ",[StatoDocumento],[IDDocGenerato],[IDTipoDocGenerato],[NumFattFornitore],[DataFattFornitore],[NumDDT],[DataDDT] " &
           ",[IDCassa],[Ora],[ScontrinoEmesso]) " &
           "SELECT [IDDocumento],[IDAzienda],[TipoDocumento],[CodDocumento],[IDAnagrafica],[TipoContatto],[IDTipologiaNominativo],[RagSociale_Nominativo] " &
           ",[Indirizzo],[Città],[Provincia],[Cap],[Nazione],[Piva],[CodiceFiscale],[Denominazione_D2],[Indirizzo_D2] " &
           ",[Città_D2],[Provincia_D2],[Cap_D2],[Nazione_D2],[IDDestinazione],[NumeroDocumento],[NumSec],[Numerazione] " &
           ",[AnnoDocumento],[DataDocumento],[ModalitàPagamento],[SpedizioneMezzo],[CausaleTrasporto],[Porto],[Vettore] " &
           ",[ColliAspetto],[ColliNum],[Sconto],[TotaleImponibile],[TotaleIVA],[TotaleIvato],[NettoAPagare],[Peso] " &
           ",[NoteGeneriche],[DataTrasporto],[OraTrasporto],[IDModPagamento],[IDUtente],[IDAgente],[IDSpesaDoc],[DescrizioneSpesa] " &
           ",[AliqIVASpesa],[PrezzoSpesa],[NotePieDiPagina],[TotaleCosto],[TotaleRicavo],[percRitAcconto],[percSuImponRitAcc] " &
           ",[RitAcconto],[Contante],[Resto],[TotaleSaldato],[TotaleSaldoResiduo],[Esportato],[Acconto],[Pagato],[DescrizioneDoc] " &
           ",[StatoDocumento],[IDDocGenerato],[IDTipoDocGenerato],[NumFattFornitore],[DataFattFornitore],[NumDDT],[DataDDT] " &
           ",[IDCassa],[Ora],[ScontrinoEmesso] " &
           "FROM TabDocumenti2 "

        Dim cmd As SqlCommand = New SqlCommand(strSQL, cn)
        ' The INSERT runs when ExecuteReader is called; no rows come back and the reader stays
        ' unread.
        cmd.ExecuteReader()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Creates AZIENDA after the USE prefix has switched the session to BelbeRel, whatever
    ''' database the connection string names. As with the other creation routines, running it
    ''' against an existing table raises SqlException.
    ''' </summary>
    Public Sub CreaTabAZIENDA()
        Dim cn As New SqlConnection(DB_connessione.strConnServer)

        cn.Open()
        ' IDAzienda is the clustered primary key, unnamed so that it cannot clash with the key
        ' that a renamed AZIENDA2 still holds, and has no IDENTITY, so rows must bring their own
        ' value. BLOBData is an image column, and TEXTIMAGE_ON places that large-value column in
        ' the PRIMARY filegroup. The address blocks (plain, SO and Sede2) each carry their own
        ' phone and fax fields.
        Dim strSQL As String = "USE [BelbeRel] CREATE TABLE [AZIENDA]( [IDAzienda] [int] NOT NULL, " &
        "[Denominazione] [nvarchar](255) NULL, [Telefono1] [nvarchar](50) NULL, [Telefono2] [nvarchar](50) NULL, [Fax] [nvarchar](50) NULL, [Email] [nvarchar](50) NULL, " &
        "[SitoWeb] [nvarchar](50) NULL, [Indirizzo] [nvarchar](200) NULL, [Città] [nvarchar](50) NULL, [Provincia] [nvarchar](50) NULL, [Cap] [nvarchar](50) NULL, " &
        "[IndirizzoSO] [nvarchar](200) NULL, [CittàSO] [nvarchar](50) NULL, [ProvinciaSO] [nvarchar](50) NULL, [CapSO] [nvarchar](50) NULL, " &
        "[Telefono1SO] [nvarchar](50) NULL, [Telefono2SO] [nvarchar](50) NULL, [FaxSO] [nvarchar](50) NULL, [Indirizzo_Sede2] [nvarchar](200) NULL, [Città_Sede2] [nvarchar](50) NULL, [Provincia_Sede2] [nvarchar](50) NULL, [Cap_Sede2] [nvarchar](50) NULL, " &
        "[Telefono_Sede2] [nvarchar](50) NULL, [Fax_Sede2] [nvarchar](50) NULL, [BLOBData] [image] NULL, [PartitaIVA] [nvarchar](50) NULL, [CodiceFiscale] [nvarchar](50) NULL, " &
        "[NumCCIAA] [nvarchar](50) NULL, [Settore] [nvarchar](50) NULL, [Amministratore] [nvarchar](200) NULL, [IDBancaPredef] [int] NULL, " &
        "[NomeBanca] [nvarchar](200) NULL, [CodIBAN] [nvarchar](50) NULL, [CodCIN] [nvarchar](10) NULL, [CodABI] [nvarchar](10) NULL, " &
        "[CodCAB] [nvarchar](10) NULL, [NumeroCC] [nvarchar](50) NULL, [CodBIC] [nvarchar](50) NULL, [Homebanking] [nvarchar](50) NULL, [PathFileLogo] [nvarchar](200) NULL," &
        " PRIMARY KEY CLUSTERED  ( [IDAzienda] ASC )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] ) " &
         "ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"

        ' Sends the USE and the CREATE TABLE together as one batch.
        Dim cmd As SqlCommand = New SqlCommand(strSQL, cn)
        ' After this call the session's current database stays BelbeRel until the connection is
        ' closed.
        cmd.ExecuteReader()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Carries every AZIENDA2 row into AZIENDA with its IDAzienda unchanged, so CreaTabAZIENDA must
    ''' have run first. Tables are named in the three-part [BelbeRel].[dbo].[...] form, and there is
    ''' no USE prefix.
    ''' </summary>
    Public Sub CopiaDatiDaTabAZIENDA2_In_TabAZIENDA()
        Dim cn As New SqlConnection(DB_connessione.strConnServer)

        cn.Open()
        ' The same forty columns appear in the same order on both sides, BLOBData included, so the
        ' image data moves with its row. A duplicate IDAzienda breaks the primary key and stops
        ' the whole single-statement insert.
        Dim strSQL As String = " INSERT INTO [BelbeRel].[dbo].[AZIENDA] ([IDAzienda],[Denominazione],[Telefono1],[Telefono2],[Fax],[Email],[SitoWeb],[Indirizzo],[Città],[Provincia],[Cap],[IndirizzoSO],[CittàSO],[ProvinciaSO],[CapSO],[Telefono1SO] " &
                  " ,[Telefono2SO],[FaxSO],[Indirizzo_Sede2],[Città_Sede2],[Provincia_Sede2],[Cap_Sede2],[Telefono_Sede2],[Fax_Sede2],[BLOBData] " &
                  ",[PartitaIVA],[CodiceFiscale],[NumCCIAA],[Settore],[Amministratore],[IDBancaPredef],[NomeBanca],[CodIBAN],[CodCIN],[CodABI] " &
                  ",[CodCAB],[NumeroCC],[CodBIC],[Homebanking],[PathFileLogo]) " &
                  "SELECT [IDAzienda],[Denominazione],[Telefono1],[Telefono2],[Fax],[Email],[SitoWeb],[Indirizzo],[Città],[Provincia],[Cap],[IndirizzoSO],[CittàSO],[ProvinciaSO],[CapSO],[Telefono1SO] " &
                  ",[Telefono2SO],[FaxSO],[Indirizzo_Sede2],[Città_Sede2],[Provincia_Sede2],[Cap_Sede2],[Telefono_Sede2],[Fax_Sede2],[BLOBData] " &
                  ",[PartitaIVA],[CodiceFiscale],[NumCCIAA],[Settore],[Amministratore],[IDBancaPredef],[NomeBanca],[CodIBAN],[CodCIN],[CodABI] " &
                  ",[CodCAB],[NumeroCC],[CodBIC],[Homebanking],[PathFileLogo] " &
                  "FROM [BelbeRel].[dbo].[AZIENDA2] "

        Dim cmd As SqlCommand = New SqlCommand(strSQL, cn)
        ' Executes the insert; nothing is read back.
        cmd.ExecuteReader()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Copies every contact from ANAGRAFICA2 into ANAGRAFICA and keeps IDAnagrafica, so documents
    ''' that store an IDAnagrafica still point at the same contact. ANAGRAFICA must already exist
    ''' with these columns, because this routine only inserts.
    ''' </summary>
    Public Sub CopiaDatiDaTabANAGRAFICA2_In_TabANAGRAFICA()
        Dim cn As New SqlConnection(DB_connessione.strConnServer)

        cn.Open()
        ' The USE prefix sets the session's database before the INSERT. Every value is copied as
        ' stored, including PasswordWeb, Fido and the totals TotaleFatturato, TotalePagato and
        ' TotaleDaPagare, so nothing is recomputed. The column lists pair by position.
        Dim strSQL As String = "USE [BelbeRel] INSERT INTO [BelbeRel].[dbo].[ANAGRAFICA] ([IDAnagrafica],[Codice],[TipoContatto],[IDTipologia],[IDAzienda],[IDNaturaGiuridica],[DescrizioneNominativo] " &
                           ",[RiferimentoPersona],[RagSociale],[Cognome],[Nome],[DataDiNascita],[ComuneNascita],[IDStatoCivile],[Piva] " &
                           ",[CodiceFiscale],[Indirizzo],[Cap],[Città],[Provincia],[Telefono],[Telefono2],[Cellulare],[Fax],[Email] " &
                           ",[SitoWeb],[Listino],[IDCodiceIVA],[SelezionataIVA],[DescrizioneIVA],[IDBanca],[Banca],[ABI],[CAB],[CCNum] " &
                           ",[CIN],[IBAN],[IDModPagamento],[Note],[IDAgenteAssociato],[Provvigione],[Affidabilita],[CreditoIniziale] " &
                           ",[TotaleFatturato],[TotalePagato],[TotaleDaPagare],[Fido],[Nazione],[Sconto],[PasswordWeb],[Sconto1] " &
                           ",[Sconto2],[Sconto3],[IDDestinazionePred],[IDSpedizionaAMezzo],[IDPorto],[IDVettore]) " &
                           "SELECT [IDAnagrafica],[Codice],[TipoContatto],[IDTipologia],[IDAzienda],[IDNaturaGiuridica],[DescrizioneNominativo] " &
                           ",[RiferimentoPersona],[RagSociale],[Cognome],[Nome],[DataDiNascita],[ComuneNascita],[IDStatoCivile],[Piva] " &
                           ",[CodiceFiscale],[Indirizzo],[Cap],[Città],[Provincia],[Telefono],[Telefono2],[Cellulare],[Fax],[Email] " &
                           ",[SitoWeb],[Listino],[IDCodiceIVA],[SelezionataIVA],[DescrizioneIVA],[IDBanca],[Banca],[ABI],[CAB],[CCNum] " &
                           ",[CIN],[IBAN],[IDModPagamento],[Note],[IDAgenteAssociato],[Provvigione],[Affidabilita],[CreditoIniziale] " &
                           ",[TotaleFatturato],[TotalePagato],[TotaleDaPagare],[Fido],[Nazione],[Sconto],[PasswordWeb],[Sconto1] " &
                           ",[Sconto2],[Sconto3],[IDDestinazionePred],[IDSpedizionaAMezzo],[IDPorto],[IDVettore] " &
                           "FROM [BelbeRel].[dbo].[ANAGRAFICA2] "

        ' The USE and the INSERT run together as one batch through this command.
        Dim cmd As SqlCommand = New SqlCommand(strSQL, cn)
        ' The reader returned carries no rows and is discarded.
        cmd.ExecuteReader()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Creates Tab_SkTrasporto in BelbeRel with one row per record, keyed by IDSkTrasporto, which
    ''' has no IDENTITY. A record links to a document only through the nullable IDDocumento column,
    ''' and no foreign key is declared, so the database does not check that the document exists.
    ''' </summary>
    Public Sub CreaTab_Tab_SkTrasporto()
        Dim cn As New SqlConnection(DB_connessione.strConnServer)

        cn.Open()
        ' One block of seven fields (RagSoc, Indirizzo, Comune, Cap, Pr, Piva, Tel) repeats for
        ' each of the four parties Vettore, Committente, Caricatore and Proprietario. Four fields
        ' each follow for the loading and unloading places. The table has no large-value column,
        ' so unlike the other tables it carries no TEXTIMAGE_ON clause, which SQL Server rejects
        ' on such a table.
        Dim strSQL As String = "USE [BelbeRel] CREATE TABLE Tab_SkTrasporto (  [IDSkTrasporto] [int] NOT NULL, " &
            " [IDDocumento] [int] NULL, " &
            " [StampaSk] [bit] NULL, " &
            " [RagSocVettore] [nvarchar](300) NULL, " &
            " [IndirizzoVettore] [nvarchar](300) NULL, " &
            " [ComuneVettore] [nvarchar](300) NULL, " &
            " [CapVettore] [nvarchar](10) NULL, " &
            " [PrVettore] [nvarchar](10) NULL, " &
            " [PivaVettore] [nvarchar](30) NULL, " &
            " [TelVettore] [nvarchar](30) NULL, " &
            " [RagSocCommittente] [nvarchar](300) NULL, " &
            " [IndirizzoCommittente] [nvarchar](300) NULL, " &
            " [ComuneCommittente] [nvarchar](300) NULL, " &
            " [CapCommittente] [nvarchar](10) NULL, " &
            " [PrCommittente] [nvarchar](10) NULL, " &
            " [PivaCommittente] [nvarchar](30) NULL, " &
            " [TelCommittente] [nvarchar](30) NULL, " &
            " [RagSocCaricatore] [nvarchar](300) NULL, " &
            " [IndirizzoCaricatore] [nvarchar](300) NULL, " &
            " [ComuneCaricatore] [nvarchar](300) NULL, " &
            " [CapCaricatore] [nvarchar](10) NULL, " &
            " [PrCaricatore] [nvarchar](10) NULL, " &
            " [PivaCaricatore] [nvarchar](30) NULL, " &
            " [TelCaricatore] [nvarchar](30) NULL, " &
            " [RagSocProprietario] [nvarchar](300) NULL, " &
            " [IndirizzoProprietario] [nvarchar](300) NULL, " &
            " [ComuneProprietario] [nvarchar](300) NULL, " &
            " [CapProprietario] [nvarchar](10) NULL, " &
            " [PrProprietario] [nvarchar](10) NULL, " &
            " [PivaProprietario] [nvarchar](30) NULL, " &
            " [TelProprietario] [nvarchar](30) NULL, " &
            " [NominativoCompilatore] [nvarchar](300) NULL, " &
            " [IndirizzoLuogocarico] [nvarchar](300) NULL, " &
            " [ComuneLuogoCarico] [nvarchar](300) NULL, " &
            " [CapLuogoCarico] [nvarchar](10) NULL, " &
            " [PrLuogocarico] [nvarchar](10) NULL, " &
            " [IndirizzoLuogoScarico] [nvarchar](300) NULL, " &
            " [ComuneLuogoScarico] [nvarchar](300) NULL, " &
            " [CapLuogoScarico] [nvarchar](10) NULL, " &
            " [PrLuogoScarico] [nvarchar](10) NULL, " &
            "  PRIMARY KEY CLUSTERED " &
            "  ( " &
            "	[IDSkTrasporto] ASC " &
            "  )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] " &
            " ) ON [PRIMARY] "

        Dim cmd As SqlCommand = New SqlCommand(strSQL, cn)
        ' ExecuteReader executes the CREATE TABLE; nothing is read back.
        cmd.ExecuteReader()
        ' Each routine opens a new connection, so the USE [BelbeRel] context of this session
        ' does not carry into the next routine.
        cn.Close()
    End Sub
End Class
