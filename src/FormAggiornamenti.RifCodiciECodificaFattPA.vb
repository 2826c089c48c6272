Imports System.Data.SqlClient

Partial Public Class FormAggiornamenti
    Inherits Form

    ''' <summary>
    ''' Creates TabRifCodici if it is absent, then always calls the seeding routine. Defaults are
    ''' therefore filled both on a first run and when the table already exists but is empty. On a
    ''' table that already holds rows, calling it again changes nothing.
    ''' </summary>
    Sub Crea_TabRifCodici()
        ' Every routine in this class opens its own connection from strConnServer() and closes it
        ' before returning, so no connection or session setting carries over from one step to the
        ' next.
        Using cn As SqlConnection = New SqlConnection(strConnServer())
        cn.Open()
        ' The existence test reads INFORMATION_SCHEMA.COLUMNS filtered only by table name, so any
        ' visible table named TabRifCodici makes the CREATE be skipped, whatever its schema or
        ' columns. The IF controls only the single CREATE TABLE statement that follows it.
        Dim strSQL As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabRifCodici') " &
                               "CREATE TABLE [TabRifCodici](
	[ID] [int] IDENTITY(1,1) NOT NULL,
	[Oggetto] [nvarchar](50) NULL,
	[Riferimento] [nvarchar](50) NULL,
	[Codice] [nvarchar](50) NULL,
	[UgualeA] [nvarchar](50) NULL,
	[Descrizione] [nvarchar](200) NULL,
 CONSTRAINT [PK_TabRifCodici] PRIMARY KEY CLUSTERED 
(
	[ID] ASC
)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]
) ON [PRIMARY]"

        Dim cmd As New SqlCommand(strSQL, cn)
        ' The batch returns no result set. The reader only sends the statement, and closing the
        ' connection on the next line ends it.
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        cn.Close()
        End Using

        ' The CREATE has already run in autocommit mode on the closed connection, so the row count
        ' taken by the seeding routine sees the table, empty if it was just made.
        Inserisci_InTabRifCodici()

    End Sub

    ''' <summary>
    ''' Seeds TabRifCodici in one batch of independent INSERTs: payment-method mappings, posting
    ''' reason codes and four placeholder cost centres. Codice is not unique on its own. 'v20'
    ''' appears under both CodCausaleFA_IvaSosp and CodCausaleNC_IvaSosp, and 'a05' appears under
    ''' two Oggetto values, so a lookup must pair Codice with Oggetto and Riferimento.
    ''' </summary>
    Sub Inserisci_InTabRifCodici()

        ' SQL_ContaNumRecord_InTab supplies the row count. Any non-zero result, even a single row,
        ' skips the whole seed, so a filled table is never duplicated and a partly filled one is
        ' never completed.
        Dim NumRecord As Integer = SQL_ContaNumRecord_InTab("TabRifCodici", Nothing)
        If NumRecord <> 0 Then Exit Sub

        Using cn As SqlConnection = New SqlConnection(strConnServer())
        cn.Open()
        ' Rows are grouped by Oggetto and Riferimento. For payment rows, Codice is the external
        ' code and UgualeA the local label it matches; for example, ModalitaPagamento MP05 pairs
        ' with 'Bonifico'. For the CodCausale rows UgualeA holds a numeric string such as '2' or
        ' '12'. For the CentriCosto rows UgualeA is empty and Descrizione carries the text.
        ' IDENTITY_INSERT stays OFF, so ID values are generated in the order the rows are written.
        Dim strSQL As String = "SET ANSI_PADDING OFF 
SET IDENTITY_INSERT [TabRifCodici] OFF 

INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP01',N'Contanti',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP02',N'Assegno',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP03',N'Assegno circolare',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP05',N'Bonifico',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP12',N'RIBA',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP09',N'RID',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP10',N'RID utenze',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP11',N'RID veloce',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP08',N'Carta di credito',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP13',N'MAV',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP18',N'bollettino di c/c postale',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP19',N'SEPA Direct Debit',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP20',N'SEPA Direct Debit CORE',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'ModalitaPagamento',N'FATTPA',N'MP21',N'SEPA Direct Debit B2B',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'TipoPagamento',N'DATEV',N'ASS',N'Assegno',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'TipoPagamento',N'DATEV',N'BON',N'Bonifico',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'TipoPagamento',N'DATEV',N'CASS',N'Contrassegno',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'TipoPagamento',N'DATEV',N'CRED',N'Carta di credito',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'TipoPagamento',N'DATEV',N'RD',N'Contanti',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'TipoPagamento',N'DATEV',N'RID',N'RID',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'TipoPagamento',N'DATEV',N'CCP',N'c\c postale',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'TipoPagamento',N'DATEV',N'TR',N'RIBA',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'CodCausaleFA',N'DATEV',N'v05',N'2',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'CodCausaleNC',N'DATEV',N'v06',N'12',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'CodCausaleRegFattForn',N'DATEV',N'a05',N'3',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'CodCausaleRegNCForn',N'DATEV',N'a06',N'13',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'CodCausaleFA_IvaSosp',N'DATEV',N'v20',N'2',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'CodCausaleNC_IvaSosp',N'DATEV',N'v20',N'12',N'')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'CodCausaleRegFattCaricoMag',N'DATEV',N'a05',N'10',N'')

INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'CentriCosto',N'DATEV',N'c00001',N'',N'CentriCosto c00001')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'CentriCosto',N'DATEV',N'c00002',N'',N'CentriCosto c00002')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'CentriCosto',N'DATEV',N'c00003',N'',N'CentriCosto c00003')
INSERT INTO [TabRifCodici] ([Oggetto],[Riferimento],[Codice],[UgualeA],[Descrizione])
     VALUES (N'CentriCosto',N'DATEV',N'c00004',N'',N'CentriCosto c00004')

SET IDENTITY_INSERT [TabRifCodici] OFF 
"

        ' No explicit transaction wraps the inserts. Rows inserted before an error stay in the
        ' table, and because the count check then sees a non-zero total, a rerun will not add the
        ' missing rows.
        Dim cmd As New SqlCommand(strSQL, cn)
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        cn.Close()
        End Using


    End Sub


    ''' <summary>
    ''' Uses the same create-then-seed pairing as Crea_TabRifCodici, here for the table of Italian
    ''' electronic invoice codes. It is safe to call on every upgrade run.
    ''' </summary>
    Sub Crea_TabCodificaFattPA()
        Using cn As SqlConnection = New SqlConnection(strConnServer())
        cn.Open()
        ' As with TabRifCodici, only the table name is checked. An existing TabCodificaFattPA with
        ' different columns is left as it is, and the seed below would then run against it.
        Dim strSQL As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabCodificaFattPA') " &
                               "CREATE TABLE [TabCodificaFattPA](
	[IDCodifica] [int] IDENTITY(1,1) NOT NULL,
	[Codifica] [nvarchar](50) NULL,
	[Descrizione] [nvarchar](300) NULL,
	[TipoCodifica] [nvarchar](50) NULL,
 CONSTRAINT [PK_TabCodificaFattPA] PRIMARY KEY CLUSTERED 
(
	[IDCodifica] ASC
)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]
) ON [PRIMARY]"

        Dim cmd As New SqlCommand(strSQL, cn)
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        cn.Close()
        End Using

        ' The seed runs whether or not the CREATE fired, so an existing but empty table also
        ' receives the defaults.
        Inserisci_InTabCodificaFattPA_Default()


    End Sub

    ''' <summary>
    ''' Fills TabCodificaFattPA with five code families: RF, TC, MP, TD and N. Each row stores the
    ''' code, its Italian description and the family in TipoCodifica. In every row TipoCodifica
    ''' equals the code's letter prefix, for example 'RF19' with 'RF' and 'N6' with 'N', so
    ''' filtering on TipoCodifica yields one family's list.
    ''' </summary>
    Sub Inserisci_InTabCodificaFattPA_Default()

        Dim NumRecord As Integer = SQL_ContaNumRecord_InTab("TabCodificaFattPA", Nothing)
        ' Any existing row, even one added by hand, prevents the defaults from being inserted.
        ' Adding a new code family later therefore needs its own insert step rather than an edit
        ' to this batch.
        If NumRecord <> 0 Then Exit Sub

        Using cn As SqlConnection = New SqlConnection(strConnServer())
        cn.Open()
        ' The MP family here runs complete from MP01 to MP21, while TabRifCodici maps only a
        ' subset; MP04, for example, has a description here but no ModalitaPagamento row there.
        ' Single quotes inside descriptions are doubled, as in dell''agricoltura. The N prefix
        ' keeps the typographic apostrophes in descriptions such as RF14 intact. On a freshly
        ' created table IDCodifica counts from 1 in the order written, so RF01 gets 1 and N6 gets
        ' the last value.
        Dim strSQL As String = "SET ANSI_PADDING OFF 
SET IDENTITY_INSERT [TabCodificaFattPA] OFF 

INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF01',N'Ordinario',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF02',N'Contribuenti minimi (art.1, c.96-117, L. 244/07)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF03',N'Nuove iniziative produttive (art.13, L. 388/00)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF04',N'Agricoltura e attività connesse e pesca (artt.34 e 34-bis, DPR 633/72)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF05',N'Vendita sali e tabacchi (art.74, c.1, DPR. 633/72)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF06',N'Commercio fiammiferi (art.74, c.1, DPR 633/72)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF07',N'Editoria (art.74, c.1, DPR 633/72)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF08',N'Gestione servizi telefonia pubblica (art.74, c.1, DPR 633/72)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF09',N'Rivendita documenti di trasporto pubblico e di sosta (art.74, c.1, DPR 633/72)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF10',N'Intrattenimenti, giochi e altre attività di cui alla tariffa allegata al DPR 640/72 (art.74, c.6, DPR 633/72)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF11',N'Agenzie viaggi e turismo (art.74-ter, DPR 633/72)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF12',N'Agriturismo (art.5, c.2, L. 413/91)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF13',N'Vendite a domicilio (art.25-bis, c.6, DPR 600/73)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF14',N'Rivendita beni usati, oggetti d’arte, d’antiquariato o da collezione (art.36, DL 41/95)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF15',N'Agenzie di vendite all’asta di oggetti d’arte, antiquariato o da collezione (art.40-bis, DL 41/95)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF16',N'IVA per cassa P.A. (art.6, c.5, DPR 633/72)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF17',N'IVA per cassa soggetti con vol. d’affari inferiore ad euro 200.000 (art.7, DL 185/2008)',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF18',N'Altro',N'RF')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'RF19',N'Regime forfettario (art.1, c.54-89, L. 190/2014)',N'RF')

INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC01',N'Cassa nazionale previdenza e assistenza avvocati e procuratori legali',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC02',N'Cassa previdenza dottori commercialisti',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC03',N'Cassa previdenza e assistenza geometri',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC04',N'Cassa nazionale previdenza e assistenza ingegneri e architetti liberi professionisti',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC05',N'Cassa nazionale del notariato',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC06',N'Cassa nazionale previdenza e assistenza ragionieri e periti commerciali',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC07',N'Ente nazionale assistenza agenti e rappresentanti di commercio (ENASARCO)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC08',N'Ente nazionale previdenza e assistenza consulenti del lavoro (ENPACL)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC09',N'Ente nazionale previdenza e assistenza medici (ENPAM)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC10',N'Ente nazionale previdenza e assistenza farmacisti (ENPAF)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC11',N'Ente nazionale previdenza e assistenza veterinari (ENPAV)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC12',N'Ente nazionale previdenza e assistenza impiegati dell''agricoltura (ENPAIA)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC13',N'Fondo previdenza impiegati imprese di spedizione e agenzie marittime',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC14',N'Istituto nazionale previdenza giornalisti italiani (INPGI)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC15',N'Opera nazionale assistenza orfani sanitari italiani (ONAOSI)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC16',N'Cassa autonoma assistenza integrativa giornalisti italiani (CASAGIT)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC17',N'Ente previdenza periti industriali e periti industriali laureati (EPPI)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC18',N'Ente previdenza e assistenza pluricategoriale (EPAP)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC19',N'Ente nazionale previdenza e assistenza biologi (ENPAB)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC20',N'Ente nazionale previdenza e assistenza professione infermieristica (ENPAPI)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC21',N'Ente nazionale previdenza e assistenza psicologi (ENPAP)',N'TC')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TC22',N'INPS',N'TC')


INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP01',N'contanti',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP02',N'assegno',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP03',N'assegno circolare',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP04',N'contanti presso Tesoreria',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP05',N'bonifico',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP06',N'vaglia cambiario',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP07',N'bollettino bancario',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP08',N'carta di pagamento',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP09',N'RID',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP10',N'RID utenze',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP11',N'RID veloce',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP12',N'RIBA',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP13',N'MAV',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP14',N'quietanza erario',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP15',N'giroconto su conti di contabilità speciale',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP16',N'domiciliazione bancaria',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP17',N'domiciliazione postale',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP18',N'bollettino di c/c postale',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP19',N'SEPA Direct Debit',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP20',N'SEPA Direct Debit CORE',N'MP')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'MP21',N'SEPA Direct Debit B2B',N'MP')

INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TD01',N'fattura',N'TD')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TD02',N'acconto/anticipo su fattura',N'TD')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TD03',N'acconto/anticipo su parcella',N'TD')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TD04',N'nota di credito',N'TD')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TD05',N'nota di debito',N'TD')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'TD06',N'parcella',N'TD')

INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'N1',N'escluse ex art. 15',N'N')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'N2',N'non soggette',N'N')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'N3',N'non imponibili',N'N')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'N4',N'esenti',N'N')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'N5',N'regime del margine',N'N')
INSERT INTO [TabCodificaFattPA] 
([Codifica],[Descrizione],[TipoCodifica])
     VALUES
(N'N6',N'inversione contabile (reverse charge)',N'N')


SET IDENTITY_INSERT [TabCodificaFattPA] OFF 
"

        ' As in the other seed, there is no explicit transaction. Rows inserted before a failing
        ' statement stay in the table, and the count check blocks a later rerun.
        Dim cmd As New SqlCommand(strSQL, cn)
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        cn.Close()
        End Using


    End Sub


    ''' <summary>
    ''' Adds a nullable int column IDcategoriaCliente to ANAGRAFICA and to TabDocumenti. Each
    ''' addition is guarded by its own check on table and column name, so either column can be added
    ''' while the other already exists, and a repeat call changes nothing. Existing rows get NULL in
    ''' the new column because no default is given.
    ''' </summary>
    Sub AddColonna_IDcategoriaClienteInAnagraficaEInTabDocumenti()
        Using cn As SqlConnection = New SqlConnection(strConnServer())
        cn.Open()
        ' The two IF statements are independent, since each condition controls only the ALTER
        ' TABLE right after it. The concatenation relies on the trailing space of each piece to
        ' keep the SQL keywords apart.
        Dim strSQL As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'IDcategoriaCliente') " &
                               "ALTER TABLE ANAGRAFICA ADD IDcategoriaCliente int " &
                               "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'IDcategoriaCliente') " &
                               "ALTER TABLE TabDocumenti ADD IDcategoriaCliente int "

        Dim cmd As New SqlCommand(strSQL, cn)
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        cn.Close()
        End Using

    End Sub


    ''' <summary>
    ''' Creates the empty TabCategoriaCliente table. Its identity key has the same name as the
    ''' IDcategoriaCliente columns added to ANAGRAFICA and TabDocumenti. No rows are seeded and no
    ''' foreign key is declared, so those columns accept any int or NULL.
    ''' </summary>
    Sub Crea_TabCategoriaCliente()
        Using cn As SqlConnection = New SqlConnection(strConnServer())
        cn.Open()
        ' The trailing SET ANSI_PADDING OFF lies outside the IF, so it runs on every call. It
        ' comes after the CREATE, so it has no effect on how the new columns are defined, and it
        ' ends with the connection.
        Dim strSQL As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabCategoriaCliente') " &
                               "CREATE TABLE [TabCategoriaCliente](	
[IDcategoriaCliente] [int] IDENTITY(1,1) NOT NULL,
[CategoriaCliente] [nvarchar](100) NULL,
 CONSTRAINT [PK_TabCategoriaCliente] PRIMARY KEY CLUSTERED 
(
	[IDcategoriaCliente] ASC
)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]
) ON [PRIMARY] 
SET ANSI_PADDING OFF "

        Dim cmd As New SqlCommand(strSQL, cn)
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        cn.Close()
        End Using

    End Sub


    ''' <summary>
    ''' Sets Evaso to 'False' on every TabDocumenti row whose TipoDocumento is '5' and whose
    ''' IDDocGenerato and IDTipoDocGenerato are both 0. A row with IDDocGenerato 0 but
    ''' IDTipoDocGenerato 2, or with NULL in either column, matches neither this update nor the
    ''' 'True' one and keeps its current Evaso.
    ''' </summary>
    Sub Script_AggiornaOrdiniVenditaNonEvasiInTabDocumenti()
        Using cn As SqlConnection = New SqlConnection(strConnServer())
        cn.Open()
        ' No transaction or row-count check is involved, so the update simply overwrites Evaso on
        ' all matching rows each time it runs. Repeating it gives the same result.
        Dim strSQL As String = "UPDATE TabDocumenti
  SET [Evaso] =  'False' 
 WHERE TipoDocumento =  '5' AND IDDocGenerato = '0' AND  IDTipoDocGenerato = '0' "

        Dim cmd As New SqlCommand(strSQL, cn)
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        cn.Close()
        End Using

    End Sub


    ''' <summary>
    ''' Sets Evaso to 'True' on TipoDocumento '5' rows with a non-zero IDDocGenerato and an
    ''' IDTipoDocGenerato of '2'. For example, a row with IDDocGenerato 37 and IDTipoDocGenerato 2
    ''' becomes 'True', while the same row with IDTipoDocGenerato 3 is left unchanged. This update
    ''' and the 'False' one for type '5' can never both match a row, because one needs IDDocGenerato
    ''' 0 and the other non-zero, so their order does not matter.
    ''' </summary>
    Sub Script_AggiornaOrdiniVenditaEvasiInTabDocumenti()
        Using cn As SqlConnection = New SqlConnection(strConnServer())
        cn.Open()
        ' NULL in IDDocGenerato makes the <> 0 test unknown rather than true, so such rows are
        ' skipped here as well.
        Dim strSQL As String = "UPDATE TabDocumenti
  SET [Evaso] =  'True' 
 WHERE TipoDocumento =  '5' AND IDDocGenerato <> 0 AND  IDTipoDocGenerato = '2' "

        Dim cmd As New SqlCommand(strSQL, cn)
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        cn.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Mirrors the 'False' reset above for rows whose TipoDocumento is '4'. It needs the same pair
    ''' of zero values in IDDocGenerato and IDTipoDocGenerato, and it leaves every mixed or NULL
    ''' combination untouched.
    ''' </summary>
    Sub Script_AggiornaOrdiniAcquistiNonEvasiInTabDocumenti()
        Using cn As SqlConnection = New SqlConnection(strConnServer())
        cn.Open()
        Dim strSQL As String = "UPDATE TabDocumenti
  SET [Evaso] =  'False' 
 WHERE TipoDocumento =  '4' AND IDDocGenerato = '0' AND  IDTipoDocGenerato = '0' "

        Dim cmd As New SqlCommand(strSQL, cn)
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        cn.Close()
        End Using

    End Sub


    ''' <summary>
    ''' Mirrors the 'True' update for TipoDocumento '4', except that the generated type must be '10'
    ''' instead of '2'. A type '4' row with IDDocGenerato 12 and IDTipoDocGenerato 2 is therefore
    ''' not marked. Like the other header updates, it is independent of the 'False' reset for the
    ''' same type.
    ''' </summary>
    Sub Script_AggiornaOrdiniAcquistiEvasiInTabDocumenti()
        Using cn As SqlConnection = New SqlConnection(strConnServer())
        cn.Open()
        Dim strSQL As String = "UPDATE TabDocumenti
  SET [Evaso] =  'True' 
 WHERE TipoDocumento =  '4' AND IDDocGenerato <> 0 AND  IDTipoDocGenerato = '10' "

        Dim cmd As New SqlCommand(strSQL, cn)
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        cn.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Marks the detail lines of headers whose Evaso is 'True' as fully delivered: QtaConsegnata
    ''' takes the value of Quantità and QtaDaConsegnare becomes 0. Evaso is read from TabDocumenti
    ''' when this runs, so the four header updates must run first for their results to reach the
    ''' detail lines. Lines of headers marked 'False' are never reset.
    ''' </summary>
    Sub Script_AggiornaCampi_TabDocumenti_Dettaglio_OrdiniEvasi()
        Using cn As SqlConnection = New SqlConnection(strConnServer())
        cn.Open()
        ' AND binds tighter than OR, so the WHERE reads as (IDTipoDocumento '5' and header Evaso
        ' 'True') or (IDTipoDocumento '4' and header Evaso 'True'). The correlated subquery finds
        ' the header by IDDocumento. If no header row matches, it yields NULL, the comparison is
        ' not true and the line stays unchanged. Running it twice gives the same result, because
        ' it simply copies Quantità again.
        Dim strSQL As String = " UPDATE TabDocumenti_Dettaglio
 SET [QtaConsegnata] = [Quantità] ,[QtaDaConsegnare] = '0'
 WHERE [IDTipoDocumento] = '5' AND (SELECT Evaso FROM TabDocumenti WHERE IDDocumento = TabDocumenti_Dettaglio.IDDocumento) = 'True'OR
 [IDTipoDocumento] = '4' AND (SELECT Evaso FROM TabDocumenti WHERE IDDocumento = TabDocumenti_Dettaglio.IDDocumento) = 'True' "

        Dim cmd As New SqlCommand(strSQL, cn)
        Dim rd As SqlDataReader = cmd.ExecuteReader()
        cn.Close()
        End Using

    End Sub


End Class
