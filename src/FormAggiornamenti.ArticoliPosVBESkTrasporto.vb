Imports System.Data.SqlClient
Imports ObveVik.ModSQL_TabFATTURE
Imports ObveVik.ModSQL_TabARTICOLI
Imports System.Web.Services

Partial Public Class FormAggiornamenti
    Inherits Form

    ''' <summary>
    ''' Brings an existing SQL Server database up to the schema the program expects. It creates the
    ''' ARTICOLI_POS_VB and Tab_SkTrasporto tables, adds and renames columns, drops TabVettore and a
    ''' list of TAB_PARAMETRI columns, and sets a company ID on accounting rows. Each public routine
    ''' opens its own connection, sends one batch and closes it. Each schema step sits behind an
    ''' INFORMATION_SCHEMA.COLUMNS test, so repeating a routine changes nothing. No routine calls
    ''' another, so the caller must keep the order: add an IDAzienda column before filling it, and
    ''' run AggiornaTabVettore only while TabVettore exists. Both company updates also overwrite the
    ''' shared intIDAziendaCorrente.
    ''' </summary>
    Public Sub Crea_TabARTICOLI_POS_VB()

        ' Every routine builds a fresh connection from DB_connessione.strConnServer and closes it
        ' itself, so no connection or transaction carries over from one routine to the next.
        Dim CnAcc As New SqlConnection(DB_connessione.strConnServer)
        CnAcc.Open()

        ' The lookup matches TABLE_NAME alone, so it is true as soon as ARTICOLI_POS_VB has any
        ' column, which means the table exists. In that case nothing is created and existing rows
        ' and columns stay as they are, even if they differ from this list. ID is IDENTITY(1,1),
        ' so inserts must leave it out and the server numbers rows 1, 2, 3 and so on. Every other
        ' column accepts NULL.
        Dim strSQL As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_POS_VB') " &
                               "CREATE TABLE ARTICOLI_POS_VB ( " &
                               "[ID] [int] IDENTITY(1,1) NOT NULL, " &
                               "[IDCategoria] [int] NULL, " &
                               "[IDArticolo] [int] NULL, " &
                               "[IDCodIva] [int] NULL, " &
                               "[AliqIva] [real] NULL, " &
                               "[categoria] [nvarchar](50) NULL, " &
                               "[bitCategPos] [bit] NULL, " &
                               "[bitArticoloPos] [bit] NULL, " &
                               "[DescrBtn] [nvarchar](50) NULL, " &
                               "[IDPulsante] [int] NULL, " &
                               "[bitPrezzoDaListino] [bit] NULL, " &
                               "[prezzo] [real] NULL, " &
                               "[prezzoIvato] [real] NULL, " &
                               "CONSTRAINT [PK_ARTICOLI_POS_VB] PRIMARY KEY CLUSTERED " &
                               "([ID] ASC )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] " &
                               ") ON [PRIMARY]"

        Dim cmd As New SqlClient.SqlCommand(strSQL, CnAcc)
        ' ExecuteReader sends the batch; a CREATE TABLE returns no rows and the reader it gives
        ' back is never read.
        cmd.ExecuteReader()
        ' If Open or the batch throws, the exception goes straight to the caller and this line is
        ' not reached.
        CnAcc.Close()

    End Sub

    ''' <summary>
    ''' Creates the per-document transport sheet table. It holds four party blocks (Vettore,
    ''' Committente, Caricatore, Proprietario), each with the same seven fields: RagSoc, Indirizzo,
    ''' Comune, Cap, Pr, Piva, Tel. It also holds a compiler name and the loading and unloading
    ''' places.
    ''' </summary>
    Public Sub Crea_TabSkTrasporto()

        Dim CnAcc As New SqlConnection(DB_connessione.strConnServer)
        CnAcc.Open()

        ' Unlike ARTICOLI_POS_VB, the key IDSkTrasporto has no IDENTITY and is NOT NULL, so every
        ' insert must supply its own unique value or the primary key rejects the row. IDDocumento
        ' is a plain nullable int with no foreign key, so the database does not enforce the link
        ' to a document. The same table-level existence test applies: an existing Tab_SkTrasporto
        ' is left as it is.
        Dim strSQL As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_SkTrasporto') " &
                               "CREATE TABLE Tab_SkTrasporto ( " &
                               "[IDSkTrasporto] [int] NOT NULL, " &
                               "[IDDocumento] [int] NULL, " &
                               "[StampaSk] [bit] NULL, " &
                               "[RagSocVettore] [nvarchar](300) NULL, " &
                               "[IndirizzoVettore] [nvarchar](300) NULL, " &
                               "[ComuneVettore] [nvarchar](300) NULL, " &
                               "[CapVettore] [nvarchar](10) NULL, " &
                               "[PrVettore] [nvarchar](10) NULL, " &
                               "[PivaVettore] [nvarchar](30) NULL, " &
                               "[TelVettore] [nvarchar](30) NULL, " &
                               "[RagSocCommittente] [nvarchar](300) NULL, " &
                               "[IndirizzoCommittente] [nvarchar](300) NULL, " &
                               "[ComuneCommittente] [nvarchar](300) NULL, " &
                               "[CapCommittente] [nvarchar](10) NULL, " &
                               "[PrCommittente] [nvarchar](10) NULL, " &
                               "[PivaCommittente] [nvarchar](30) NULL, " &
                               "[TelCommittente] [nvarchar](30) NULL, " &
                               "[RagSocCaricatore] [nvarchar](300) NULL, " &
                               "[IndirizzoCaricatore] [nvarchar](300) NULL, " &
                               "[ComuneCaricatore] [nvarchar](300) NULL, " &
                               "[CapCaricatore] [nvarchar](10) NULL, " &
                               "[PrCaricatore] [nvarchar](10) NULL, " &
                               "[PivaCaricatore] [nvarchar](30) NULL, " &
                               "[TelCaricatore] [nvarchar](30) NULL, " &
                               "[RagSocProprietario] [nvarchar](300) NULL, " &
                               "[IndirizzoProprietario] [nvarchar](300) NULL, " &
                               "[ComuneProprietario] [nvarchar](300) NULL, " &
                               "[CapProprietario] [nvarchar](10) NULL, " &
                               "[PrProprietario] [nvarchar](10) NULL, " &
                               "[PivaProprietario] [nvarchar](30) NULL, " &
                               "[TelProprietario] [nvarchar](30) NULL, " &
                               "[NominativoCompilatore] [nvarchar](300) NULL, " &
                               "[IndirizzoLuogocarico] [nvarchar](300) NULL, " &
                               "[ComuneLuogoCarico] [nvarchar](300) NULL, " &
                               "[CapLuogoCarico] [nvarchar](10) NULL, " &
                               "[PrLuogocarico] [nvarchar](10) NULL, " &
                               "[IndirizzoLuogoScarico] [nvarchar](300) NULL, " &
                               "[ComuneLuogoScarico] [nvarchar](300) NULL, " &
                               "[CapLuogoScarico] [nvarchar](10) NULL, " &
                               "[PrLuogoScarico] [nvarchar](10) NULL  " &
                               "CONSTRAINT [PK_Tab_SkTrasporto] PRIMARY KEY CLUSTERED " &
                               "([IDSkTrasporto] ASC )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] " &
                               ") ON [PRIMARY]"

        Dim cmd As New SqlClient.SqlCommand(strSQL, CnAcc)
        cmd.ExecuteReader()
        CnAcc.Close()

    End Sub

    ''' <summary>
    ''' Removes TabVettore and every row in it. AggiornaTabVettore needs this table, so it must not
    ''' run after this routine.
    ''' </summary>
    Public Sub EliminaTabella_TabVettore()

        Dim CnAcc As New SqlConnection(DB_connessione.strConnServer)
        CnAcc.Open()

        ' Matching TABLE_NAME alone finds the table through any of its columns; once the table is
        ' dropped, a second call finds nothing and does nothing.
        Dim strSQL As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabVettore') " &
                               "DROP TABLE TabVettore;"

        Dim cmd As New SqlClient.SqlCommand(strSQL, CnAcc)
        cmd.ExecuteReader()
        CnAcc.Close()

    End Sub

    ''' <summary>
    ''' Adds seven optional address and tax columns to TabVettore. Only the missing ones are added;
    ''' a column already present keeps its type and data even if its size differs from the one
    ''' written here.
    ''' </summary>
    Public Sub AggiornaTabVettore()

        Dim CnAcc As New SqlConnection(DB_connessione.strConnServer)
        CnAcc.Open()

        ' Each guard tests table and column together. If TabVettore is missing, every guard is
        ' true and the first ALTER TABLE fails because the table is not found, so the table must
        ' exist before this runs. The new columns are nullable with no default, so existing rows
        ' read NULL in them until something writes them.
        Dim strSQL As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabVettore' AND COLUMN_NAME = 'Indirizzo') " &
                               "ALTER TABLE TabVettore ADD Indirizzo nvarchar(300) " &
                               "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabVettore' AND COLUMN_NAME = 'Citta') " &
                               "ALTER TABLE TabVettore ADD Citta nvarchar(100) " &
                               "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabVettore' AND COLUMN_NAME = 'Cap') " &
                               "ALTER TABLE TabVettore ADD Cap nvarchar(10) " &
                               "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabVettore' AND COLUMN_NAME = 'Provincia') " &
                               "ALTER TABLE TabVettore ADD Provincia nvarchar(10) " &
                               "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabVettore' AND COLUMN_NAME = 'Piva') " &
                               "ALTER TABLE TabVettore ADD Piva nvarchar(30) " &
                               "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabVettore' AND COLUMN_NAME = 'CodiceFiscale') " &
                               "ALTER TABLE TabVettore ADD CodiceFiscale nvarchar(50) " &
                               "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabVettore' AND COLUMN_NAME = 'Note') " &
                               "ALTER TABLE TabVettore ADD Note nvarchar(MAX) "

        Dim cmd As New SqlClient.SqlCommand(strSQL, CnAcc)
        cmd.ExecuteReader()
        CnAcc.Close()

    End Sub

    ''' <summary>
    ''' Moves the value held in IDNominativo into IDAnagrafica, then removes IDNominativo.
    ''' IDAnagrafica must already exist in TabBanche, because the UPDATE writes to it without
    ''' testing for it.
    ''' </summary>
    Public Sub AggiornacampiInTabBanche()

        ' Any exception from opening the connection through running the batch is caught and
        ' discarded, so the caller cannot tell whether the copy and drop took place.
        Try

            Using CnAcc As New SqlConnection(DB_connessione.strConnServer)
            CnAcc.Open()

            ' Order matters: the copy must complete before the drop, or the values in IDNominativo
            ' are lost. Both blocks test for IDNominativo again, so after the drop a repeat call
            ' neither copies nor drops. The UPDATE has no WHERE and overwrites every row, NULLs
            ' included. For example, a row with IDNominativo 12 and IDAnagrafica 5 ends with
            ' IDAnagrafica 12.
            Dim strSQL As String = "BEGIN " &
                               "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBanche' AND COLUMN_NAME = 'IDNominativo')" &
                                    "UPDATE TabBanche  SET [IDAnagrafica] = [IDNominativo] " &
                               "END " &
                               "; " &
                               "BEGIN " &
                               "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBanche' AND COLUMN_NAME = 'IDNominativo') " &
                               "ALTER TABLE TabBanche DROP COLUMN IDNominativo; " &
                               " END " &
                               "; "

            Dim cmd As New SqlClient.SqlCommand(strSQL, CnAcc)
            cmd.ExecuteReader()
            CnAcc.Close()
            End Using

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Renames TipoContatto to IDTipoContatto and TipoContattoNominativo to DescrizioneContatto in
    ''' TabBanche; sp_rename keeps each column's type and data. Each rename is guarded on the old
    ''' name, so a second run skips it. If the old and new names both exist, sp_rename raises an
    ''' error that reaches the caller.
    ''' </summary>
    Public Sub RinominaColonneInTabBanche()
        Dim CnAcc As New SqlConnection(DB_connessione.strConnServer)
        CnAcc.Open()

        ' Any SQL elsewhere that still names TipoContatto or TipoContattoNominativo stops finding
        ' those columns once this has run.
        Dim strSQL As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBanche' AND COLUMN_NAME = 'TipoContatto') " &
                       "EXEC sp_rename 'TabBanche.TipoContatto', 'IDTipoContatto', 'COLUMN'; " &
                       "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBanche' AND COLUMN_NAME = 'TipoContattoNominativo') " &
                       "EXEC sp_rename 'TabBanche.TipoContattoNominativo', 'DescrizioneContatto', 'COLUMN'; "

        Dim cmd As New SqlClient.SqlCommand(strSQL, CnAcc)
        cmd.ExecuteReader()
        CnAcc.Close()
    End Sub

    ''' <summary>
    ''' Renames ImpostaRiga to TotaleImposta and TotaleRiga to TotaleImponibile in
    ''' TabDocumenti_Dettaglio. The two guards are independent, so a database holding only one of
    ''' the old names gets only that one renamed.
    ''' </summary>
    Public Sub RinominaColonneInTabDettagliDocumento()

        Dim CnAcc As New SqlConnection(DB_connessione.strConnServer)
        CnAcc.Open()

        Dim strSQL As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'ImpostaRiga') " &
                       "EXEC sp_rename 'TabDocumenti_Dettaglio.ImpostaRiga', 'TotaleImposta', 'COLUMN'; " &
                       "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'TotaleRiga') " &
                       "EXEC sp_rename 'TabDocumenti_Dettaglio.TotaleRiga', 'TotaleImponibile', 'COLUMN'; "

        Dim cmd As New SqlClient.SqlCommand(strSQL, CnAcc)
        cmd.ExecuteReader()
        CnAcc.Close()

    End Sub

    ''' <summary>
    ''' Sets IDAzienda on TabPrimaNotaContabile rows to the first registered company, but only while
    ''' ContaAziendeRegInTabPrincipale() returns at most one. The IDAzienda column must already
    ''' exist, so AddColonnaIDAziendaInPrimaNotaContabile has to run first.
    ''' </summary>
    Public Sub CopiaIDAziendaIntabPrimaNOtaContabile()


        ' The test is also true when the count is zero. With two or more companies the whole body
        ' is skipped and no connection is opened.
        If ContaAziendeRegInTabPrincipale() <= 1 Then

            Dim CnAcc As New SqlConnection(DB_connessione.strConnServer)
            CnAcc.Open()

            'aggiorno le coonfigurazioni per la prima azieda registrata 
            intIDAziendaCorrente = ModSQL_TabAZIENDA.SQL_PrimoIDAziendaRegistrato()

            ' intIDAziendaCorrente is assigned just above, before the UPDATE, so it keeps the
            ' first company's ID afterwards even if the UPDATE fails. The guard checks only that
            ' the table exists, not the column. With no WHERE, every row is rewritten on each
            ' call, replacing any company already stored; with first company 3, all rows end with
            ' IDAzienda 3.
            Dim strSQL = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile') " &
                           "UPDATE TabPrimaNotaContabile SET [IDAzienda]= @IDAzienda"


            Dim cmd As New SqlClient.SqlCommand(strSQL, CnAcc)
            ' The ID is passed as text, for example 3 becomes "3", and SQL Server converts it to
            ' the int column when the UPDATE runs.
            cmd.Parameters.AddWithValue("@IDAzienda", CStr(intIDAziendaCorrente))
            cmd.ExecuteReader()
            CnAcc.Close()
        End If
    End Sub

    ''' <summary>
    ''' Adds a nullable int IDAzienda to ARTICOLI when missing. Existing articles get NULL, and no
    ''' routine here fills it. The guard includes the column name, so a repeat call is a no-op,
    ''' while a missing ARTICOLI table makes the ALTER fail.
    ''' </summary>
    Public Sub AddColonnaIDAziendaInARTICOLI()


        Dim CnAcc As New SqlConnection(DB_connessione.strConnServer)
        CnAcc.Open()
        Dim strSQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI' AND COLUMN_NAME = 'IDAzienda') " &
                       "ALTER TABLE ARTICOLI ADD IDAzienda int "
        Dim cmd As New SqlClient.SqlCommand(strSQL, CnAcc)
        cmd.ExecuteReader()
        CnAcc.Close()
    End Sub

    ''' <summary>
    ''' Adds IDAzienda to TabPrimaNota. It must run before AggiornaIDAziendaInPrimaNotaIva, whose
    ''' UPDATE has no existence test.
    ''' </summary>
    Public Sub AddColonnaIDAziendaInTabPrimaNota()

        Dim CnAcc As New SqlConnection(DB_connessione.strConnServer)
            CnAcc.Open()
            Dim strSQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNota' AND COLUMN_NAME = 'IDAzienda') " &
                           "ALTER TABLE TabPrimaNota ADD IDAzienda int "
            Dim cmd As New SqlClient.SqlCommand(strSQL, CnAcc)
            cmd.ExecuteReader()
            CnAcc.Close()

    End Sub

    ''' <summary>
    ''' Adds IDAzienda to TabPrimaNotaContabile, the column that
    ''' CopiaIDAziendaIntabPrimaNOtaContabile fills. That routine's guard checks only the table, so
    ''' this one has to run first.
    ''' </summary>
    Public Sub AddColonnaIDAziendaInPrimaNotaContabile()

            Dim CnAcc As New SqlConnection(DB_connessione.strConnServer)
            CnAcc.Open()
            Dim strSQL = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'IDAzienda') " &
                           "ALTER TABLE TabPrimaNotaContabile ADD IDAzienda int "
            Dim cmd As New SqlClient.SqlCommand(strSQL, CnAcc)
            cmd.ExecuteReader()
            CnAcc.Close()
    End Sub

    ''' <summary>
    ''' Same company assignment as CopiaIDAziendaIntabPrimaNOtaContabile, applied to TabPrimaNota,
    ''' and likewise skipped when two or more companies are counted.
    ''' </summary>
    Public Sub AggiornaIDAziendaInPrimaNotaIva()
        If ContaAziendeRegInTabPrincipale() <= 1 Then
            Dim CnAcc As New SqlConnection(DB_connessione.strConnServer)

            CnAcc.Open()
            ' Overwrites the shared intIDAziendaCorrente before the update, so the value changes
            ' even if the UPDATE below throws.
            intIDAziendaCorrente = ModSQL_TabAZIENDA.SQL_PrimoIDAziendaRegistrato()

            ' There is no existence test here: if TabPrimaNota or its IDAzienda column is missing,
            ' the UPDATE throws to the caller. With no WHERE, every row is set; with first company
            ' 1, all rows end with IDAzienda 1.
            Dim strSQL = "UPDATE TabPrimaNota SET IDAzienda = @IDAzienda"

            Dim cmd As New SqlClient.SqlCommand(strSQL, CnAcc)
            cmd.Parameters.AddWithValue("@IDAzienda", CStr(intIDAziendaCorrente))
            cmd.ExecuteReader()
            CnAcc.Close()
        End If
    End Sub
    ''' <summary>
    ''' Drops a fixed list of settings columns from TAB_PARAMETRI together with the values stored in
    ''' them. Nothing in this routine copies those values elsewhere first.
    ''' </summary>
    Public Sub EliminaColonne_InTabParametri()

        Dim CnAcc As New SqlConnection(DB_connessione.strConnServer)
        CnAcc.Open()

        ' Each IF guards only the single ALTER that follows it, so every column is tested and
        ' dropped on its own and columns already gone are skipped. visSc1InVB and
        ' NumggPreAvvisoScad appear twice; the second test finds the column already dropped and
        ' does nothing. The batch has no explicit transaction, so if a drop fails part-way, the
        ' columns dropped before it stay dropped.
        Dim strSQL As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visListInDDT') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visListInDDT " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visListInOrdiniCliente') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visListInOrdiniCliente " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc2InDDTDaForn') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc2InDDTDaForn " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc2InFattCarico') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc2InFattCarico " &
                     "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc3InFattCarico') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc3InFattCarico " &
                   "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc3InDDTDaForn') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc3InDDTDaForn " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzIvatiInDDTVendita') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visPrzIvatiInDDTVendita " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visCostoMedioInElencoArt') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visCostoMedioInElencoArt " &
                     "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzAcqInElencoArt') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visPrzAcqInElencoArt " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visListinoInElencoArt') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visListinoInElencoArt " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visListInFatt') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visListInFatt " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visListInPrev') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visListInPrev " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visListInVB') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visListInVB " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visListInNC') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visListInNC " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc2InFatt') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc2InFatt " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc2InDDT') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc2InDDT " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc2InPrev') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc2InPrev " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc2InOrdCl') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc2InOrdCl " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc2InOrdAcq') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc2InOrdAcq " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc2InVB') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc2InVB " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc2InNC') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc2InNC " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc3InFatt') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc3InFatt " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc3InDDT') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc3InDDT " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc3InPrev') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc3InPrev " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc3InOrdCl') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc3InOrdCl " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc3InOrdAcq') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc3InOrdAcq " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc3InVB') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc3InVB " &
                   "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc3InNC') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc3InNC " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzAcqInFatt') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visPrzAcqInFatt " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzAcqInDDT') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visPrzAcqInDDT " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzAcqInPrev') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visPrzAcqInPrev " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzAcqInOrdCl') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visPrzAcqInOrdCl " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzAcqInVB') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visPrzAcqInVB " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'CodiceSbloccoECR') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN CodiceSbloccoECR " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'VBancoMostraResto') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN VBancoMostraResto " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzIvatiInFatt') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visPrzIvatiInFatt " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzIvatiInPrev') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visPrzIvatiInPrev " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzIvatiInNC') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visPrzIvatiInNC " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzIvatiInVB') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visPrzIvatiInVB " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc1InVB') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc1InVB " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzAcqInNC') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visPrzAcqInNC " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'PercorsoDocPDF') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN PercorsoDocPDF " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'PercorsoFileECR') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN PercorsoFileECR " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visMovimMagazzinoInVB') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visMovimMagazzinoInVB " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc1InVB') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSc1InVB " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'VBancoSkIntero') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN VBancoSkIntero " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visImportoRigaInVB') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visImportoRigaInVB " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'bitRegMarcaDitron') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN bitRegMarcaDitron " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSelmagazzinoInVB') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN visSelmagazzinoInVB " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AvvisaScadenze') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN AvvisaScadenze " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NumggPreAvvisoScad') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN NumggPreAvvisoScad " &
                    "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NumggPreAvvisoScad') " &
                    "ALTER TABLE TAB_PARAMETRI DROP COLUMN NumggPreAvvisoScad "


        Dim cmd As New SqlClient.SqlCommand(strSQL, CnAcc)
        ' All drops go to the server in this one batch, in the order listed above.
        cmd.ExecuteReader()
        CnAcc.Close()


    End Sub

End Class
