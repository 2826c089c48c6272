Imports System.Data.SqlClient



Partial Public Class FormAggiornamenti
    Inherits Form

    ''' <summary>
    ''' Seeds TabTaglie with a fixed list of size groups, but only when SQL_ContaNumRecord_InTab
    ''' returns zero. A table holding even one row is left untouched, so a repeated call adds
    ''' nothing.
    ''' </summary>
    Public Sub InserisciTaglie_Default()

        Dim intNumRec As Integer
        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        intNumRec = SQL_ContaNumRecord_InTab("TabTaglie", Nothing)

        If intNumRec = 0 Then
            '--inserimento nuovo                                                  
            cn = New SqlConnection(strConnServer)
            ' Each method here opens its own connection from strConnServer and closes it after one
            ' command. The steps are therefore independent and share no transaction.
            cn.Open()

            ' All inserts travel in one batch. Only DescrizioneTaglia is supplied, so the server
            ' assigns the identity key and other columns take their defaults or NULL. The list
            ' holds 28 inserts, so an empty table ends with 28 rows.
            strsql = "SET ANSI_PADDING OFF 
SET IDENTITY_INSERT [TabTaglie] OFF 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Abbigliamento Uomo') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Abbigliamento Donna') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Abbigliamento Bambino') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Camicie misure standard uomo') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Collo uomo') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Giroseno donna') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Intimo donna') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Intimo uomo') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpa bambino') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpe donna ITA') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpe donna UK') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpe donna USA') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpe uomo ITA') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpe uomo UK') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpe uomo USA') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglia bambino EU') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglia bambino UK') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglia Coppa Reggiseno') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglia Coppa Reggiseno') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglia donna UK') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglia Reggiseno') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglia uomo UK') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglie donna EU') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglie donna USA') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglie uomo EU') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglie uomo USA') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Torace uomo') 
INSERT [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Vita uomo') 
SET IDENTITY_INSERT [TabTaglie] OFF 
"
            dbCmd = New SqlCommand(strsql, cn)
            ' ExecuteReader runs the whole batch when it is called. No result is read back, and
            ' the connection is closed straight afterwards.
            dbCmd.ExecuteReader()
            cn.Close()

        End If

    End Sub


    ''' <summary>
    ''' Creates TabColori with an identity key starting at 1 with step 1, a 100-character
    ''' description and a nullable Abilitato flag. The guard looks for any column of the table in
    ''' INFORMATION_SCHEMA.COLUMNS, so once the table exists the call does nothing.
    ''' InserisciColori_Default fills this table, so the table needs to exist before that runs.
    ''' </summary>
    Public Sub Crea_TabColori()

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabColori')

CREATE TABLE [TabColori](
	[IDColore] [int] IDENTITY(1,1) NOT NULL,
	[DescrizioneColore] [nvarchar](100) NULL,
	[Abilitato] [bit] NULL,
 CONSTRAINT [PK_TabColori] PRIMARY KEY CLUSTERED 
(
	[IDColore] ASC
)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]
) ON [PRIMARY]


"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub


    ''' <summary>
    ''' Seeds TabColori with 20 colours only when SQL_ContaNumRecord_InTab reports it empty. Any
    ''' existing row, including one added by a user, blocks the whole seed.
    ''' </summary>
    Public Sub InserisciColori_Default()

        Dim intNumRec As Integer
        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        intNumRec = SQL_ContaNumRecord_InTab("TabColori", Nothing)

        If intNumRec = 0 Then
            '--inserimento nuovo                                                  
            cn = New SqlConnection(strConnServer)
            cn.Open()

            ' SQL Server converts the string 'True' to bit 1, so every seeded colour starts
            ' enabled. IDColore is left to the identity, which gives 1 to 20 on a table just
            ' created by Crea_TabColori.
            strsql = "SET ANSI_PADDING OFF 
SET IDENTITY_INSERT [TabColori] OFF 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Arancione','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Azzurro','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Beige','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Bianco','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Blu','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Bordeaux','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Celeste','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Crema','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Fucsia','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Giallo','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Grigio','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Grigio topo','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Marrone','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Nero','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Rosa','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Rosso','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Salmone','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Turchese','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Verde','True') 
INSERT [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Viola','True') 
SET IDENTITY_INSERT [TabColori] OFF 
"
            dbCmd = New SqlCommand(strsql, cn)
            dbCmd.ExecuteReader()
            cn.Close()

        End If

    End Sub

    'rif. 15 02 2014
    Public Sub AggiornaColonnaInTabBarcode()

        ' Drops five TabBarcode columns and adds PathFileImmagine. Each statement is guarded
        ' through INFORMATION_SCHEMA, so a rerun skips whatever is already done, and each dropped
        ' column loses its data. Any exception is passed on to the caller. Statements that ran
        ' before a failing one stay applied, because the batch has no transaction.
        Try
            Dim cn As SqlConnection
            Dim dbCmd As SqlCommand
            Dim strsql As String

            cn = New SqlConnection(strConnServer)
            Using cn
            cn.Open()

            'elimina campi che con gli aggiornamenti non servono piu'
            strsql = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBarcode' AND COLUMN_NAME = 'barcode')
ALTER TABLE TabBarcode DROP COLUMN barcode

IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBarcode' AND COLUMN_NAME = 'Descrizione')
ALTER TABLE TabBarcode DROP COLUMN Descrizione

IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBarcode' AND COLUMN_NAME = 'PrezzoListinoIvato')
ALTER TABLE TabBarcode DROP COLUMN PrezzoListinoIvato

IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBarcode' AND COLUMN_NAME = 'percRicarico')
ALTER TABLE TabBarcode DROP COLUMN percRicarico

IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBarcode' AND COLUMN_NAME = 'PrezzoVenditaIvato')
ALTER TABLE TabBarcode DROP COLUMN PrezzoVenditaIvato

IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBarcode' AND COLUMN_NAME = 'PathFileImmagine')
ALTER TABLE TabBarcode ADD PathFileImmagine nvarchar(500)

"
            dbCmd = New SqlCommand(strsql, cn)
            dbCmd.ExecuteReader()
            cn.Close()
            End Using


        Catch ex As Exception
            Throw
        End Try

    End Sub

    'rif. 15 02 2014
    Public Sub AddColonneInARTICOLI_rif_15_02_2014()

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        ' Adds Peso (real), PathFileImmagine and UMPeso to ARTICOLI, all nullable, each only if
        ' missing. AggiornaValoreNullPesoInARTICOLI works on Peso, so this must run before it.
        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI' AND COLUMN_NAME = 'Peso')
ALTER TABLE ARTICOLI ADD Peso [real] NULL
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI' AND COLUMN_NAME = 'PathFileImmagine')
ALTER TABLE ARTICOLI ADD PathFileImmagine nvarchar(500)
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI' AND COLUMN_NAME = 'UMPeso')
ALTER TABLE ARTICOLI ADD UMPeso nvarchar(50)

"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    'rif. 15 02 2014
    Public Sub AggiornaValoreNullPesoInARTICOLI()
        Dim strsql As String
        Dim dbCmd As SqlCommand

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        'imposta a zero i valori non assegnati (vengono gestiti come null ma danno problemi)
        strsql = "UPDATE ARTICOLI SET [Peso] = '0' WHERE [Peso] IS NULL "
        dbCmd = New SqlCommand(strsql, cn)
        ' The quoted '0' is converted to real 0. Only rows whose Peso is NULL change, so existing
        ' weights are kept and a second call updates nothing. The affected-row count returned by
        ' ExecuteNonQuery is not used.
        dbCmd.ExecuteNonQuery()
        cn.Close()

    End Sub

    'rif. 10 03 2014
    Public Function SQL_VerificaEsistTipoDocumento(ByVal intiDtipoDoc As Integer) As Integer

        ' Returns how many TipoDocumento rows carry the given id, where 0 means the type is
        ' absent. intRit starts at 0 and is set only after the query succeeds. Any exception, such
        ' as no connection or a missing table, is caught and also yields 0, the same answer as
        ' "not present".
        Dim strsql As String
        Dim intRit As Integer
        Dim ris As Integer

        Try

            ' The integer is written inside quotes: for 14 the text is WHERE IDTipoDocumento
            ' ='14'. SQL Server converts types implicitly to make the comparison.
            strsql = " SELECT COUNT(*) FROM TipoDocumento WHERE IDTipoDocumento ='" & intiDtipoDoc & "'"

            ' The Using block disposes the connection even if ExecuteScalar throws, so the
            ' explicit Close matters only on the normal path.
            Using connection As New SqlConnection(strConnServer)
                Dim command As New SqlCommand(strsql, connection)
                connection.Open()
                ' ExecuteScalar returns the first column of the first row, here the count, and
                ' Convert.ToInt32 turns it into an Integer.
                ris = Convert.ToInt32(command.ExecuteScalar())

                connection.Close()
                intRit = ris

            End Using

        Catch ex As Exception

        End Try

        Return intRit

    End Function


    'rif. 10 03 2014
    Public Sub AggiungiTipoDocResoAlFornitore()

        ' Inserts document type 14 only when the check returns 0. A database error during the
        ' check also returns 0, so it leads straight to the insert. Errors from the insert are not
        ' caught here and reach the caller.
        If SQL_VerificaEsistTipoDocumento(14) = 0 Then


            Dim boolAbilit As Boolean

            boolAbilit = True

            ' The key is given explicitly as 14 rather than generated. Parameters keep the values
            ' out of the SQL text, and AddWithValue infers their types, mapping the Boolean to bit
            ' and the strings to nvarchar.
            Dim strsql As String = "INSERT INTO TipoDocumento ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (@IDTipoDocumento, @Descrizione, @Cod, @Abilitato) "

            Using connection As New SqlConnection(strConnServer)
                Dim command As New SqlCommand(strsql, connection)

                command.Parameters.AddWithValue("@IDTipoDocumento", 14)
                command.Parameters.AddWithValue("@Descrizione", "Doc. Reso al Fornitore")
                command.Parameters.AddWithValue("@Cod", "R")
                command.Parameters.AddWithValue("@Abilitato", boolAbilit)

                connection.Open()

                Dim rowsAffected As Integer = command.ExecuteNonQuery()

                ' rowsAffected is 1 when the insert succeeds and is only written to the console.
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                connection.Close()
            End Using

        End If

    End Sub

    ''' <summary>
    ''' Adds a nullable IDAzienda to ARTICOLI_CLIENTE. Existing rows hold NULL until
    ''' AggiornaIDAziendaCOrrenteARTICOLI_CLIENTE fills them, so this must run first.
    ''' </summary>
    Public Sub AddColonnaIDAziendaInARTICOLI_CLIENTE()

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_CLIENTE' AND COLUMN_NAME = 'IDAzienda')
ALTER TABLE ARTICOLI_CLIENTE ADD IDAzienda int

"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()


    End Sub

    Public Sub AggiornaIDAziendaCOrrenteARTICOLI_CLIENTE()

        ' Continues only when ContaAziendeRegInTabPrincipale returns 1 or less. The UPDATE below
        ' has no WHERE and would give rows of every company the same id.
        If ContaAziendeRegInTabPrincipale() > 1 Then
            '--se ce piu di 1 azienda in TabAzienda 
            'non devo fare nulla
            Exit Sub
        End If

        Dim strsql As String
        Dim dbCmd As SqlCommand

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        ' Assigns the shared intIDAziendaCorrente as a side effect, so any other code reading it
        ' afterwards sees the value from SQL_PrimoIDAziendaRegistrato.
        intIDAziendaCorrente = SQL_PrimoIDAziendaRegistrato()

        ' With no WHERE, every row is overwritten, including rows already stamped. For example,
        ' with id 3 the text is UPDATE ARTICOLI_CLIENTE SET IDAzienda = '3' and every row ends
        ' with 3, and a rerun gives the same result.
        strsql = "UPDATE ARTICOLI_CLIENTE SET IDAzienda = '" & intIDAziendaCorrente & "'"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    ''' <summary>
    ''' Adds six nullable TAB_PARAMETRI columns with no default, so existing parameter rows hold
    ''' NULL in all of them. No value is set here.
    ''' </summary>
    Public Sub AddColonneImpostaValoriPredefInTAB_PARAMETRI()

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        ' Each quoted column name ends in a space, but SQL Server ignores trailing spaces when
        ' comparing with =. So 'IDMagazzinoPredef ' still matches IDMagazzinoPredef, and the
        ' guards keep a rerun from adding a column twice.
        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'IDMagazzinoPredef ')
ALTER TABLE TAB_PARAMETRI ADD IDMagazzinoPredef int
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'IDCategoriaPredef ')
ALTER TABLE TAB_PARAMETRI ADD IDCategoriaPredef int
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'IDUmPredef ')
ALTER TABLE TAB_PARAMETRI ADD IDUmPredef int
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'verificaInsCodFiscale ')
ALTER TABLE TAB_PARAMETRI ADD verificaInsCodFiscale bit
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'verificaInsPiva ')
ALTER TABLE TAB_PARAMETRI ADD verificaInsPiva bit
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'PathCartellaFileAllegati ')
ALTER TABLE TAB_PARAMETRI ADD PathCartellaFileAllegati nvarchar(500)

"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub


    ''' <summary>
    ''' Adds a nullable SerialeLottoPadre nvarchar(50) to MovimentazioneArticoli if absent. Existing
    ''' movements keep NULL in it.
    ''' </summary>
    Public Sub AddColonnaSerialeLottoPadreInMovimentazione()

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'SerialeLottoPadre')
ALTER TABLE MovimentazioneArticoli ADD SerialeLottoPadre nvarchar(50)

"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    ''' <summary>
    ''' Adds a nullable IDAzienda to TabBanche. AggiornaIDAziendaCOrrenteInTabBanche fills it and
    ''' needs it present.
    ''' </summary>
    Public Sub AddColonnaIDAziendaInTabBanche()

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabBanche' AND COLUMN_NAME = 'IDAzienda')
ALTER TABLE TabBanche ADD IDAzienda int

"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    Public Sub AggiornaIDAziendaCOrrenteInTabBanche()

        ' Performs the same single-company stamping as for ARTICOLI_CLIENTE, here over TabBanche,
        ' and also refreshes intIDAziendaCorrente.
        If ContaAziendeRegInTabPrincipale() > 1 Then
            '--se ce piu di 1 azienda in TabAzienda 
            'non devo fare nulla
            Exit Sub
        End If

        Dim strsql As String
        Dim dbCmd As SqlCommand

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        intIDAziendaCorrente = SQL_PrimoIDAziendaRegistrato()

        ' With no WHERE, every bank row gets the same id, replacing any value already there.
        strsql = "UPDATE TabBanche SET IDAzienda = '" & intIDAziendaCorrente & "'"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub


    ''' <summary>
    ''' Adds a nullable IDAzienda to TabMemo. It must run before AggiornaIDAziendaCOrrenteInTabMemo,
    ''' which writes that column.
    ''' </summary>
    Public Sub AddColonnaIDAziendaInTabMemo()

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMemo' AND COLUMN_NAME = 'IDAzienda')
ALTER TABLE TabMemo ADD IDAzienda int

"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    Public Sub AggiornaIDAziendaCOrrenteInTabMemo()

        ' Stamps every TabMemo row with the first registered company id, and only when at most one
        ' company is registered.
        If ContaAziendeRegInTabPrincipale() > 1 Then
            '--se ce piu di 1 azienda in TabAzienda 
            'non devo fare nulla
            Exit Sub
        End If

        Dim strsql As String
        Dim dbCmd As SqlCommand

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        intIDAziendaCorrente = SQL_PrimoIDAziendaRegistrato()

        strsql = "UPDATE TabMemo SET IDAzienda = '" & intIDAziendaCorrente & "'"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    Public Sub AggTabListiniDescrizione_RinominaIDListino_In_ID()

        ' Starts the TabListiniDescrizione sequence, which must run in this order: rename
        ' IDListino to ID, add a new nullable int IDListino, add the marker column dacancellare,
        ' copy ID into IDListino while the marker exists, then drop the marker. Each step returns
        ' early when more than one company is registered, so such databases keep the old layout.
        Try

            If ContaAziendeRegInTabPrincipale() > 1 Then
                '--se ce piu di 1 azienda in TabAzienda 
                'non devo fare nulla
                Exit Sub
            End If

            Dim strsql As String
            Dim dbCmd As SqlCommand

            Using cn As New SqlConnection(strConnServer)
            cn.Open()
            ' The rename runs only while ID is absent, so a second run does nothing.
            ' AggTabListiniDescrizione_Crea_IDListino_int adds IDListino only if it is missing, so
            ' it must follow this rename. For example, a row with IDListino 5 becomes ID 5 here,
            ' gets a NULL IDListino next, and IDListino 5 after the copy.
            strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione' AND COLUMN_NAME = 'ID')
EXEC sp_rename 'TabListiniDescrizione.IDListino', 'ID', 'COLUMN'"

            dbCmd = New SqlCommand(strsql, cn)
            dbCmd.ExecuteReader()
            cn.Close()
            End Using


        Catch ex As Exception
            ' Errors from sp_rename, for example when the column to rename does not exist, are
            ' shown in a message box and the method then returns normally.
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Adds IDListino back as a nullable int once the rename has freed the name. While the old
    ''' column is still there, the guard skips the addition.
    ''' </summary>
    Public Sub AggTabListiniDescrizione_Crea_IDListino_int()

        If ContaAziendeRegInTabPrincipale() > 1 Then
            '--se ce piu di 1 azienda in TabAzienda 
            'non devo fare nulla
            Exit Sub
        End If

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione' AND COLUMN_NAME = 'IDListino')
ALTER TABLE TabListiniDescrizione ADD IDListino [int] NULL
"

        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    ''' <summary>
    ''' dacancellare carries no data. Its presence marks that the copy step is still allowed to run.
    ''' </summary>
    Public Sub AggTabListiniDescrizione_Creacolonna_dacancellare()

        If ContaAziendeRegInTabPrincipale() > 1 Then
            '--se ce piu di 1 azienda in TabAzienda 
            'non devo fare nulla
            Exit Sub
        End If

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione' AND COLUMN_NAME = 'dacancellare')
ALTER TABLE TabListiniDescrizione ADD dacancellare [int] NULL
"

        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    Public Sub AggTabListiniDescrizione_CopiaDatiDaID_a_IDListino()

        If ContaAziendeRegInTabPrincipale() > 1 Then
            '--se ce piu di 1 azienda in TabAzienda 
            'non devo fare nulla
            Exit Sub
        End If

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        ' The copy is gated on dacancellare, so it can run only between the marker's creation and
        ' its removal. It sets IDListino from ID on every row, with no WHERE. Once the marker is
        ' dropped, later runs no longer overwrite IDListino.
        strsql = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione' AND COLUMN_NAME = 'dacancellare')
UPDATE TabListiniDescrizione 
SET [IDListino] = [ID];"

        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub


    ''' <summary>
    ''' Drops the marker and closes the sequence, after which the copy step does nothing.
    ''' </summary>
    Public Sub AggTabListiniDescrizione_EliminaColonna_dacancellare()

        If ContaAziendeRegInTabPrincipale() > 1 Then
            '--se ce piu di 1 azienda in TabAzienda 
            'non devo fare nulla
            Exit Sub
        End If

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione'AND COLUMN_NAME = 'dacancellare')ALTER TABLE TabListiniDescrizione DROP COLUMN dacancellare
"

        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    ''' <summary>
    ''' Unlike the other TabListiniDescrizione steps, this one has no company-count check. It must
    ''' precede AggiornaIDAziendaCOrrenteTabListiniDescrizione, which fills the column.
    ''' </summary>
    Public Sub AddColonnaIDAziendaInTabListiniDescrizione()

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione' AND COLUMN_NAME = 'IDAzienda')
ALTER TABLE TabListiniDescrizione ADD IDAzienda int

"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    ''' <summary>
    ''' Drops four UTENTI columns when present. Their data goes with them, and no step here
    ''' recreates them.
    ''' </summary>
    Public Sub EliminaColonne_InUTENTI()

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'UtenteCorrente')
ALTER TABLE UTENTI DROP COLUMN UtenteCorrente

IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'Foto')
ALTER TABLE UTENTI DROP COLUMN Foto

IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'CodiceUtente')
ALTER TABLE UTENTI DROP COLUMN CodiceUtente

IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'DataAssunzione')
ALTER TABLE UTENTI DROP COLUMN DataAssunzione
"

        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    Public Sub AggiornaIDAziendaCOrrenteInTabMagazzini()

        ' Stamps TabMagazzini on the single-company condition. It needs the column from
        ' AddColonnaIDAziendaInTabMagazzini, so that method must have run first.
        If ContaAziendeRegInTabPrincipale() > 1 Then
            '--se ce piu di 1 azienda in TabAzienda 
            'non devo fare nulla
            Exit Sub
        End If

        Dim strsql As String
        Dim dbCmd As SqlCommand

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        intIDAziendaCorrente = SQL_PrimoIDAziendaRegistrato()

        ' With no WHERE, every warehouse receives intIDAziendaCorrente, replacing any earlier
        ' value.
        strsql = "UPDATE TabMagazzini SET IDAzienda = '" & intIDAziendaCorrente & "'"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub


    ''' <summary>
    ''' Adds a nullable IDAzienda to TabMagazzini if missing. Existing warehouses hold NULL until
    ''' they are stamped.
    ''' </summary>
    Public Sub AddColonnaIDAziendaInTabMagazzini()

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMagazzini' AND COLUMN_NAME = 'IDAzienda')
ALTER TABLE TabMagazzini ADD IDAzienda int

"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    ''' <summary>
    ''' Adds a nullable IDAzienda to TabServiziOfferti. AggiornaIDAziendaCOrrenteInTabServiziOfferti
    ''' writes it afterwards.
    ''' </summary>
    Public Sub AddColonnaIDAziendaInTabServiziOfferti()

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServiziOfferti' AND COLUMN_NAME = 'IDAzienda')
ALTER TABLE TabServiziOfferti ADD IDAzienda int

"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub
    ''' <summary>
    ''' Adds a nullable IDAzienda to CATEGORIE if missing. Existing categories keep NULL.
    ''' </summary>
    Public Sub AddColonnaIDAziendaInCATEGORIE()

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'CATEGORIE' AND COLUMN_NAME = 'IDAzienda')
ALTER TABLE CATEGORIE ADD IDAzienda int

"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub


    ''' <summary>
    ''' Adds a nullable IDAzienda to ARTICOLI_POS_VB if missing. Existing rows keep NULL.
    ''' </summary>
    Public Sub AddColonnaIDAziendaInARTICOLI_POS_VB()

        Dim cn As SqlConnection
        Dim dbCmd As SqlCommand
        Dim strsql As String

        cn = New SqlConnection(strConnServer)
        cn.Open()

        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_POS_VB' AND COLUMN_NAME = 'IDAzienda')
ALTER TABLE ARTICOLI_POS_VB ADD IDAzienda int

"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    Public Sub AggiornaIDAziendaCOrrenteInTabServiziOfferti()

        ' Stamps every TabServiziOfferti row with the first registered company id when at most one
        ' company exists, and also updates intIDAziendaCorrente.
        If ContaAziendeRegInTabPrincipale() > 1 Then
            '--se ce piu di 1 azienda in TabAzienda 
            'non devo fare nulla
            Exit Sub
        End If

        Dim strsql As String
        Dim dbCmd As SqlCommand

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        intIDAziendaCorrente = SQL_PrimoIDAziendaRegistrato()

        strsql = "UPDATE TabServiziOfferti SET IDAzienda = '" & intIDAziendaCorrente & "'"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub

    Public Sub AggiornaIDAziendaCOrrenteTabListiniDescrizione()

        ' Stamps every TabListiniDescrizione row on the same single-company condition. It needs
        ' the IDAzienda column from AddColonnaIDAziendaInTabListiniDescrizione.
        If ContaAziendeRegInTabPrincipale() > 1 Then
            '--se ce piu di 1 azienda in TabAzienda 
            'non devo fare nulla
            Exit Sub
        End If

        Dim strsql As String
        Dim dbCmd As SqlCommand

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        intIDAziendaCorrente = SQL_PrimoIDAziendaRegistrato()

        strsql = "UPDATE TabListiniDescrizione SET IDAzienda = '" & intIDAziendaCorrente & "'"
        dbCmd = New SqlCommand(strsql, cn)
        dbCmd.ExecuteReader()
        cn.Close()

    End Sub


End Class
