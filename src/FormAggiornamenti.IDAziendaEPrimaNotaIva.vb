Imports System.Data.SqlClient

Partial Public Class FormAggiornamenti
    Inherits Form

    ''' <summary>
    ''' Writes one IDAzienda value into every row of ARTICOLI_POS_VB, but only when
    ''' ContaAziendeRegInTabPrincipale returns 1 or less; with a higher count nothing changes. The
    ''' value comes from SQL_PrimoIDAziendaRegistrato and is also kept in the shared
    ''' intIDAziendaCorrente, so later queries that read that field, such as _DSTabPrimaNotaIva, use
    ''' the same ID.
    ''' </summary>
    Sub AggiornaIDAziendaCOrrenteInARTICOLI_POS_VB()
        If ContaAziendeRegInTabPrincipale() <= 1 Then
            Dim cn As New SqlConnection(strConnServer)
            cn.Open()

            intIDAziendaCorrente = SQL_PrimoIDAziendaRegistrato()

            ' There is no WHERE clause, so every row is overwritten, including rows that already
            ' held an ID.
            Dim sql1 As String = "UPDATE ARTICOLI_POS_VB SET IDAzienda = @IDAzienda"
            Dim cm As New SqlCommand(sql1, cn)
            cm.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            cm.ExecuteReader()

            cn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Same guard and single-ID stamping as for ARTICOLI_POS_VB, applied to every row of CATEGORIE.
    ''' </summary>
    Sub AggiornaIDAziendaCOrrenteInCATEGORIE()
        If ContaAziendeRegInTabPrincipale() <= 1 Then
            Dim cn As New SqlConnection(strConnServer)
            cn.Open()

            intIDAziendaCorrente = SQL_PrimoIDAziendaRegistrato()

            Dim sql1 As String = "UPDATE CATEGORIE SET IDAzienda = @IDAzienda"
            Dim cm As New SqlCommand(sql1, cn)
            cm.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            cm.ExecuteReader()

            cn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Same stamping for TAB_PARAMETRI. The IDAzienda column must already exist, so
    ''' AddColonnaIDAziendaInTAB_PARAMETRI has to run first; otherwise the UPDATE fails on an
    ''' unknown column.
    ''' </summary>
    Sub AggiornaIDAziendaCOrrenteInTabParametri()
        If ContaAziendeRegInTabPrincipale() <= 1 Then
            Dim cn As New SqlConnection(strConnServer)
            cn.Open()

            intIDAziendaCorrente = SQL_PrimoIDAziendaRegistrato()

            Dim sql1 As String = "UPDATE TAB_PARAMETRI SET IDAzienda = @IDAzienda"
            Dim cm As New SqlCommand(sql1, cn)
            cm.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            cm.ExecuteReader()

            cn.Close()
        End If
    End Sub

    ''' <summary>
    ''' The INFORMATION_SCHEMA check makes this idempotent: a second run finds the column and does
    ''' nothing. The new int column is nullable, so existing rows hold NULL until
    ''' AggiornaIDAziendaCOrrenteInTabParametri fills them.
    ''' </summary>
    Sub AddColonnaIDAziendaInTAB_PARAMETRI()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'IDAzienda') " &
                            "ALTER TABLE TAB_PARAMETRI ADD IDAzienda int "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Removes Telefono2SO from AZIENDA only if it is still there, so reruns are harmless. Any data
    ''' stored in that column is lost with it.
    ''' </summary>
    Sub EliminaColonnaInTabAzienda()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'Telefono2SO') " &
                            "ALTER TABLE AZIENDA DROP COLUMN Telefono2SO "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Stamps one ID on all TabPagamenti rows under the same count guard. It depends on
    ''' AddColonnaIDAziendaInTabPagamenti having created the column first.
    ''' </summary>
    Sub AggiornaIDAziendaInTabPagamenti()
        If ContaAziendeRegInTabPrincipale() <= 1 Then
            Dim cn As New SqlConnection(strConnServer)
            cn.Open()

            intIDAziendaCorrente = SQL_PrimoIDAziendaRegistrato()

            Dim sql1 As String = "UPDATE TabPagamenti SET IDAzienda = @IDAzienda"
            Dim cm As New SqlCommand(sql1, cn)
            cm.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            cm.ExecuteReader()

            cn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Adds a nullable int IDAzienda to TabPagamenti; the existence check lets it run on every
    ''' start.
    ''' </summary>
    Sub AddColonnaIDAziendaInTabPagamenti()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPagamenti' AND COLUMN_NAME = 'IDAzienda') " &
                            "ALTER TABLE TabPagamenti ADD IDAzienda int "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Four independent IF NOT EXISTS statements run in one batch, so a partly upgraded AZIENDA
    ''' receives only the columns it lacks. T-SQL accepts statements separated only by spaces.
    ''' </summary>
    Sub AddColonnegestEmailInAzienda()
        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'Username_Mail') ALTER TABLE AZIENDA ADD Username_Mail nvarchar(50) " &
                            "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'Password_Mail') ALTER TABLE AZIENDA ADD Password_Mail nvarchar(50) " &
                            "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'Porta_Servizio_Mail') ALTER TABLE AZIENDA ADD Porta_Servizio_Mail nvarchar(50) " &
                            "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'SSL_Mail') ALTER TABLE AZIENDA ADD SSL_Mail bit "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Adds a nullable int CodProduzione; existing movements get NULL, which
    ''' AggiornaValoriNulliInCodProduzioneInMovimentazione later replaces.
    ''' </summary>
    Sub AddColonnaCodProduzioneInMovimentazione()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'CodProduzione') " &
                            "ALTER TABLE MovimentazioneArticoli ADD CodProduzione int "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' The column was added as int, so SQL Server converts the '' literal to 0. NULL rows therefore
    ''' end up as 0, and rows that already have a value are left alone.
    ''' </summary>
    Sub AggiornaValoriNulliInCodProduzioneInMovimentazione()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "UPDATE [MovimentazioneArticoli]  " &
                            "SET [CodProduzione] = ''  " &
                            " WHERE [CodProduzione] IS NULL "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Copies category and type from ARTICOLI into every ARTICOLI_PROD row through correlated
    ''' subqueries that match IDArticolo to IDArtProd. Example: IDArtProd 15 takes IDcategorie and
    ''' IDTipologiaArticolo from article 15. When no article matches, both fields become NULL; when
    ''' more than one matches, SQL Server raises an error. AddColonneInARTICOLI_PROD must run first.
    ''' </summary>
    Sub AggiornaValoriInARTICOLI_PROD()
        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "UPDATE ARTICOLI_PROD SET " &
                            "IDCategoriaProd = (SELECT IDcategorie FROM ARTICOLI WHERE IDArticolo = ARTICOLI_PROD.IDArtProd) , " &
                            "IDTipologia = (SELECT IDTipologiaArticolo FROM ARTICOLI WHERE IDArticolo = ARTICOLI_PROD.IDArtProd)"

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Adds the two nullable int columns that AggiornaValoriInARTICOLI_PROD fills; each one is
    ''' checked separately.
    ''' </summary>
    Sub AddColonneInARTICOLI_PROD()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_PROD' AND COLUMN_NAME = 'IDCategoriaProd') ALTER TABLE ARTICOLI_PROD ADD IDCategoriaProd int " &
                            "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI_PROD' AND COLUMN_NAME = 'IDTipologia') ALTER TABLE ARTICOLI_PROD ADD IDTipologia int "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Widens ANAGRAFICA.Indirizzo to 100 characters; if the column is missing, the statement is
    ''' skipped.
    ''' </summary>
    Sub AumentaDimensioneColonneInidirizziInAnagrafica()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'Indirizzo') ALTER TABLE ANAGRAFICA ALTER COLUMN Indirizzo nvarchar(100) "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub
    ''' <summary>
    ''' Widens five address columns across three tables. Each ALTER has its own existence check, so
    ''' a missing table or column skips only that step and the rest still run.
    ''' </summary>
    Sub AumentaDimensioneColonneInidirizzi()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'Indirizzo') ALTER TABLE TabDocumenti ALTER COLUMN Indirizzo nvarchar(100) " &
                            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DestinazioneMerce' AND COLUMN_NAME = 'Indirizzo2') ALTER TABLE DestinazioneMerce ALTER COLUMN  Indirizzo2 nvarchar(100) " &
                            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'Indirizzo') ALTER TABLE AZIENDA ALTER COLUMN  Indirizzo nvarchar(100) " &
                            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'IndirizzoSO') ALTER TABLE AZIENDA ALTER COLUMN IndirizzoSO nvarchar(100) " &
                            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'Indirizzo_Sede2') ALTER TABLE AZIENDA ALTER COLUMN Indirizzo_Sede2 nvarchar(100) "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' The guard looks for any row in INFORMATION_SCHEMA.COLUMNS with this table name, so it works
    ''' as a table-exists test. The table is created once, with an identity key starting at 1.
    ''' </summary>
    Sub Crea_TabMarketing()
        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabMarketing') " &
                            "CREATE TABLE TabMarketing ( " &
                                                            "[IDMarketing] [int] IDENTITY(1,1) NOT NULL, " &
                                                            "[Descrizione_Servizio] [nvarchar](50) NULL, " &
                                                            "[Tipo_Servizio] [nvarchar](50) NULL, " &
                                                            "[URL_Servizio] [nvarchar](MAX) NULL, " &
                                                         "CONSTRAINT [PK_TabMarketing] PRIMARY KEY CLUSTERED (" &
                                                            "[IDMarketing] ASC " &
                                                         ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] " &
                                                         ") ON [PRIMARY]"

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Sets the client and supplier flags on every ANAGRAFICA row of the given contact type. The
    ''' caller supplies the flag pair for each type, and the bit columns must exist first
    ''' (AddColonneInAnagrafica).
    ''' </summary>
    Sub AggiornaRif_Cli_Forn(intTipoCOntatto As Integer, bitCliente As Boolean, bitFornitore As Boolean)

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "UPDATE [ANAGRAFICA]   " &
                             "SET [bitCliente] =  @bitCliente ,[bitFornitore] =  @bitFornitore  " &
                             "WHERE TipoContatto =  @TipoContatto "

        Dim cm As New SqlCommand(sql, cn)
        cm.Parameters.AddWithValue("@bitCliente", bitCliente)
        cm.Parameters.AddWithValue("@bitFornitore", bitFornitore)
        ' The type is sent as text, for example 2 becomes "2", and compared with the TipoContatto
        ' column.
        cm.Parameters.AddWithValue("@TipoContatto", CStr(intTipoCOntatto))
        cm.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Adds nullable bit flags; they stay NULL until AggiornaRif_Cli_Forn sets them per contact
    ''' type.
    ''' </summary>
    Sub AddColonneInAnagrafica()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'bitCliente') ALTER TABLE ANAGRAFICA ADD bitCliente bit " &
                            "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'bitFornitore') ALTER TABLE ANAGRAFICA ADD bitFornitore bit "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Adds a nullable nvarchar(10) setting column to TAB_PARAMETRI, once only.
    ''' </summary>
    Sub AddColonnaImpostazScontiDettArtNeiDocInParametri()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'ImpostazScontiDettArtNeiDoc') " &
                            "ALTER TABLE TAB_PARAMETRI ADD ImpostazScontiDettArtNeiDoc nvarchar(10) "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Adds a nullable datetime, so existing documents start with no DataSaldoDoc value.
    ''' </summary>
    Sub AddColonnaDataSaldoDocInTabDocumenti()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'DataSaldoDoc') ALTER TABLE TabDocumenti ADD DataSaldoDoc datetime NULL "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Fills the missing link only where IDAnagrafica is 0, using the document with the same
    ''' IDDocumento. Example: a payment on document 57 with IDAnagrafica 0, where document 57 has
    ''' IDAnagrafica 12, becomes 12. If no document matches, the value becomes NULL. Rows already
    ''' NULL are never selected, because NULL = 0 is not true.
    ''' </summary>
    Sub AggiornaIDAnagraficaInTabPagamenti()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "UPDATE [TabPagamenti]  " &
                            "SET [IDAnagrafica] = (SELECT IDAnagrafica FROM TabDocumenti WHERE IDDocumento = TabPagamenti.IDDocumento)  " &
                            "WHERE [IDAnagrafica] = 0 "
        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Only NULL TipoContatto values get the default '2'; existing values are kept.
    ''' </summary>
    Sub AggiornaValoriNulliInTipoContattoTabPagamenti()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "UPDATE [TabPagamenti]  " &
                            "SET [TipoContatto] = '2'  " &
                            " WHERE [TipoContatto] IS NULL "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Adds the unit-of-measure column to TabServiziOfferti if it is not present.
    ''' </summary>
    Sub AggiungiColonnaUmInTabServiziOfferti()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServiziOfferti' AND COLUMN_NAME = 'UnitàMisura') ALTER TABLE TabServiziOfferti ADD UnitàMisura nvarchar(10) "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' A row is chosen when either column is NULL, and then only the NULL column is set to 0. Example:
    ''' FuoriCassaBancaE 50 with FuoriCassaBancaU NULL ends as 50 and 0. The columns come from
    ''' AddColonnaFuoriCassaBancaInTabPrimaNotaContabile, which must run first.
    ''' </summary>
    Sub AggiornaValoriNulliInTabPrimaNotaContabile()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "UPDATE [TabPrimaNotaContabile]  " &
                            "SET [FuoriCassaBancaE] = ISNULL([FuoriCassaBancaE], 0)  " &
                            " ,[FuoriCassaBancaU] = ISNULL([FuoriCassaBancaU], 0)  " &
                            "  WHERE [FuoriCassaBancaE] IS NULL OR [FuoriCassaBancaU] IS NULL  "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub
    ''' <summary>
    ''' Adds two nullable money columns, checked separately so that only a missing one is created.
    ''' </summary>
    Sub AddColonnaFuoriCassaBancaInTabPrimaNotaContabile()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'FuoriCassaBancaE') ALTER TABLE TabPrimaNotaContabile ADD FuoriCassaBancaE money " &
                            "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNotaContabile' AND COLUMN_NAME = 'FuoriCassaBancaU') ALTER TABLE TabPrimaNotaContabile ADD FuoriCassaBancaU money "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Loads the TabPrimaNota rows for the company in intIDAziendaCorrente, ordered by IDPrimaNota,
    ''' into a disconnected DataSet table. The connection is closed before returning, so callers can
    ''' work on the rows while using other connections.
    ''' </summary>
    Function _DSTabPrimaNotaIva() As DataSet

        Dim sql1 As String = "SELECT * FROM TabPrimaNota WHERE IDAzienda = @IDAzienda ORDER BY IDPrimaNota"

        Dim cn As New SqlConnection(strConnServer)
        Dim da As New SqlDataAdapter(sql1, cn)
        ' The filter uses whatever intIDAziendaCorrente holds at call time, so the IDAzienda
        ' stamping methods decide which rows are loaded.
        da.SelectCommand.Parameters.AddWithValue("@IDAzienda", CStr(intIDAziendaCorrente))
        Dim ds0 As New DataSet

        cn.Open()
        da.Fill(ds0, "TabPrimaNota")

        cn.Close()

        Return ds0 ' ritorno il risultato
    End Function

    ''' <summary>
    ''' For each loaded row, looks up the document whose Numerazione equals the row's
    ''' NumeroDocumento and writes that ID into every TabPrimaNota row of the current company with
    ''' the same number. Example: number "12/A" finds document 340, and all of that company's rows
    ''' numbered "12/A" get 340. Rows that
    ''' share a number repeat the same update with the same result.
    ''' </summary>
    Sub AggiornaValoreErratoInIDDocumento_IntabprimaNota()

        Using cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String
        Dim selIDDoc As Integer
        Dim NumDoc As String
        Dim cm As SqlCommand

        Dim ds0 As DataSet = _DSTabPrimaNotaIva()

        For i = 0 To ds0.Tables(0).Rows.Count - 1

            ' A NULL number becomes Nothing here; further down it is sent as an empty string. The
            ' UPDATE then matches rows whose number is '', never rows where it is NULL.
            If ds0.Tables(0).Rows(i).Item("NumeroDocumento") Is DBNull.Value Then
                NumDoc = Nothing
            Else
                ' Trim strips surrounding spaces so that the lookup compares against Numerazione
                ' without padding.
                NumDoc = Trim(ds0.Tables(0).Rows(i).Item("NumeroDocumento")) ' num. documento in TabPrimaNotaIva
            End If

            selIDDoc = sql_RicavaIDDocDaNumerazioneInTabDoc(NumDoc)

            sql = "UPDATE TabPrimaNota SET " &
                        "[IDDocumento] =  @IDDocumento " &
                        "WHERE NumeroDocumento =  @NumeroDocumento AND IDAzienda = @IDAzienda"

            cm = New SqlCommand(sql, cn)
            cm.Parameters.AddWithValue("@IDDocumento", selIDDoc)
            cm.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            cm.Parameters.AddWithValue("@NumeroDocumento", If(NumDoc, String.Empty))
            ' ExecuteNonQuery leaves no reader open on the shared connection, so the next loop
            ' iteration can run its own command on cn.
            cm.ExecuteNonQuery()

        Next

        ds0 = Nothing

        cn.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Builds the lookup by concatenation and doubles single quotes so the literal stays valid; for
    ''' example, O'1 becomes 'O''1'. A Nothing number concatenates as an empty string, which gives
    ''' Numerazione = ''. Only documents of the current company are searched; none found gives 0.
    ''' </summary>
    Function sql_RicavaIDDocDaNumerazioneInTabDoc(strNumDoc As String)

        Dim sql As String = "SELECT IDDocumento FROM TabDocumenti WHERE Numerazione = '" & Replace(strNumDoc, "'", "''") & "' AND IDAzienda = @IDAzienda"

        Using cn As New SqlConnection(strConnServer)
            cn.Open()
            Dim cm As New SqlCommand(sql, cn)
            cm.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            Dim objID As Object = cm.ExecuteScalar()
            If objID Is Nothing OrElse objID Is DBNull.Value Then Return 0
            Return CInt(objID)
        End Using

    End Function

    ''' <summary>
    ''' Makes AliquotaPredef convertible, then changes the column type to int. If the stored value
    ''' is not numeric, every row is first set to '0', because ALTER COLUMN to int fails on any
    ''' value that cannot be converted. Both branches end with the type change.
    ''' </summary>
    Sub RipristinacampoAliquotaPredef_InTAB_PARAMETRI()

        If VerificaValoreNumericoInAliquotaPredef() = False Then

            Dim sql As String
            Dim cm As SqlCommand

            Dim cn As New SqlConnection(strConnServer) ' crea la connessione
            cn.Open()

            Dim cod As Integer = 0

            ' cod is 0, so the statement reads SET [AliquotaPredef] = '0' and applies to all rows.
            sql = "UPDATE TAB_PARAMETRI  " &
                  "SET [AliquotaPredef] = '" & cod & "'"

            cm = New SqlCommand(sql, cn)
            cm.ExecuteNonQuery()

            cn.Close()

            AggiornaCampo_AliquotaPredef_InInteger_InTABPARAMETRI()

        Else

            AggiornaCampo_AliquotaPredef_InInteger_InTABPARAMETRI()
        End If

    End Sub

    ''' <summary>
    ''' Checks every non-NULL AliquotaPredef value as stored, using this
    ''' class's own IsNumeric rather than the Visual Basic one.
    ''' </summary>
    Function VerificaValoreNumericoInAliquotaPredef() As Boolean

        Dim bolNumerico As Boolean = True
        Using cn As New SqlConnection(strConnServer)
            cn.Open()
            Dim cm As New SqlCommand("SELECT AliquotaPredef FROM TAB_PARAMETRI", cn)
            Using dr As SqlDataReader = cm.ExecuteReader()
                While dr.Read()
                    If Not dr.IsDBNull(0) AndAlso IsNumeric(dr.GetValue(0)) = False Then bolNumerico = False
                End While
            End Using
        End Using
        Return bolNumerico

    End Function

    ''' <summary>
    ''' Returns False for Nothing. Otherwise it accepts any text that Double.TryParse reads under
    ''' the current culture, or that Boolean.TryParse reads. Examples: "22" and "True" give True,
    ''' "abc" gives False, and DBNull.Value gives False because its text is empty.
    ''' </summary>
    Friend Shared Function IsNumeric(expression As Object) As Boolean

        If expression Is Nothing Then
            Return False
        Else
            Dim dblValore As Double
            If Double.TryParse(expression.ToString(), dblValore) Then
                Return True
            Else
                Dim bolValore As Boolean
                If Boolean.TryParse(expression.ToString(), bolValore) Then
                    Return True
                Else
                    Return False
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Converts AliquotaPredef to int if the column exists. Any value that cannot be converted
    ''' makes the ALTER fail, which is why RipristinacampoAliquotaPredef_InTAB_PARAMETRI resets such
    ''' values first.
    ''' </summary>
    Sub AggiornaCampo_AliquotaPredef_InInteger_InTABPARAMETRI()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AliquotaPredef') ALTER TABLE TAB_PARAMETRI ALTER COLUMN AliquotaPredef int "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub
    ''' <summary>
    ''' Adds a nullable int NumReparto to document detail rows, once only.
    ''' </summary>
    Sub AddColonnaNumRepartoInTabDOcDettagli()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'NumReparto') ALTER TABLE TabDocumenti_Dettaglio ADD NumReparto int "

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Drops the two FattCaricoMagazzino tables, each only if it still has columns listed, so the
    ''' step can run on every start. Their data is removed with them.
    ''' </summary>
    Sub EliminaTabelleVecchiaversione()

        Dim cn As New SqlConnection(strConnServer)
        cn.Open()

        Dim sql As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'FattCaricoMagazzino') " &
                            "DROP TABLE FattCaricoMagazzino;" &
                            "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'FattCaricoMagazzino_Dettagli') " &
                            "DROP TABLE FattCaricoMagazzino_Dettagli;"

        Dim cm As New SqlCommand(sql, cn)
        cm.ExecuteReader()

        cn.Close()
    End Sub

End Class
