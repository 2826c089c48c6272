Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports ClosedXML
Imports System.Management


Partial Public Class FormAggiornamenti
    Inherits System.Windows.Forms.Form

#Region "Aggiornamenti Evralix"

    ''' <summary>
    ''' Widens fifteen ANAGRAFICA text columns to nvarchar(300) in one batch over a single
    ''' connection. Each ALTER has its own IF EXISTS check on INFORMATION_SCHEMA.COLUMNS, so a
    ''' column missing from this database is skipped and the rest of the batch still runs. Running
    ''' it again on a column that is already widened applies the same type again. There is no Try,
    ''' so a failed connection or a rejected ALTER reaches the caller.
    ''' </summary>
    Sub AumentaDimensioneColonneInAnagrafica()

        '1. aumentare le dimensioni delle seguenti colonne nella tabella delle Anagrafica:
        '-ComuneNascita
        '-Piva
        '-CodiceFiscale
        '-Indirizzo
        '-Città
        '-Telefono
        '-Telefono2
        '-Cellulare
        '-Fax
        '-Email
        '-SitoWeb
        '-DescrizioneIVA
        '-Banca
        '-Affidabilita
        '-Nazione

        Using cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strcmd1 As String
        ' The statements are joined with only a trailing space and no semicolons. SQL Server still
        ' reads them as one batch, because each IF controls only the single ALTER that follows it.
        strcmd1 = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'ComuneNascita') " &
            "ALTER TABLE ANAGRAFICA ALTER COLUMN ComuneNascita nvarchar(300) " &
          "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'Piva') " &
            "ALTER TABLE ANAGRAFICA ALTER COLUMN Piva nvarchar(300) " &
          "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'CodiceFiscale') " &
            "ALTER TABLE ANAGRAFICA ALTER COLUMN CodiceFiscale nvarchar(300) " &
         "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'Indirizzo') " &
            "ALTER TABLE ANAGRAFICA ALTER COLUMN Indirizzo nvarchar(300) " &
         "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'Città') " &
             "ALTER TABLE ANAGRAFICA ALTER COLUMN Città nvarchar(300) " &
         "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'Telefono') " &
             "ALTER TABLE ANAGRAFICA ALTER COLUMN Telefono nvarchar(300) " &
         "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'Telefono2') " &
              "ALTER TABLE ANAGRAFICA ALTER COLUMN Telefono2 nvarchar(300) " &
         "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'Cellulare') " &
             "ALTER TABLE ANAGRAFICA ALTER COLUMN Cellulare nvarchar(300) " &
         "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'Fax') " &
             "ALTER TABLE ANAGRAFICA ALTER COLUMN Fax nvarchar(300) " &
         "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'Email') " &
             "ALTER TABLE ANAGRAFICA ALTER COLUMN Email nvarchar(300) " &
         "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'SitoWeb') " &
             "ALTER TABLE ANAGRAFICA ALTER COLUMN SitoWeb nvarchar(300) " &
         "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'DescrizioneIVA') " &
             "ALTER TABLE ANAGRAFICA ALTER COLUMN DescrizioneIVA nvarchar(300) " &
         "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'Banca') " &
             "ALTER TABLE ANAGRAFICA ALTER COLUMN Banca nvarchar(300) " &
         "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'Affidabilita') " &
             "ALTER TABLE ANAGRAFICA ALTER COLUMN Affidabilita nvarchar(300) " &
         "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'Nazione') " &
             "ALTER TABLE ANAGRAFICA ALTER COLUMN Nazione nvarchar(300) "

        Dim _CmdMsSql As New SqlClient.SqlCommand(strcmd1, cn)
        ' ExecuteReader sends the whole batch. The DDL returns no rows, so nothing is read back.
        _CmdMsSql.ExecuteReader()

        cn.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Adds a nullable nvarchar(300) NomeFileImmagine column to ARTICOLI only when it is absent, so
    ''' later runs change nothing. The Catch shows any exception, including a failed
    ''' connection, to the user in a message box.
    ''' </summary>
    Sub AddcolNomeFileImmagine_InArticoli()

        Try
            Using cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            cn.Open()

            Dim strcmd1 As String
            strcmd1 = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI' AND COLUMN_NAME = 'NomeFileImmagine') " &
                "ALTER TABLE ARTICOLI ADD NomeFileImmagine nvarchar(300) "

            Dim _CmdMsSql As New SqlClient.SqlCommand(strcmd1, cn)
            _CmdMsSql.ExecuteReader()

            cn.Close()
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Widens AZIENDA.PathFileLogo to nvarchar(500) when the column exists. Unlike the add-column
    ''' routines it has no Try, so errors propagate to the caller.
    ''' </summary>
    Sub AumentaDimensioneColonnePathFileLogoInAzienda()

        '1. aumentare le dimensioni della colonna "PathFileLogo" nella tabella AZIENDA
        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strcmd1 As String
        strcmd1 = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'AZIENDA' AND COLUMN_NAME = 'PathFileLogo') " &
            "ALTER TABLE AZIENDA ALTER COLUMN PathFileLogo nvarchar(500) "

        Dim _CmdMsSql As New SqlClient.SqlCommand(strcmd1, cn)
        _CmdMsSql.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Adds a nullable int column IDCentroDicosto to TabRegFatturaPagamenti_Dettaglio when it is
    ''' missing. No default is given, so existing rows hold NULL in it. Errors are shown in a message box.
    ''' </summary>
    Sub AddCodCentroDiCostoInTabRegFatturaPagamenti_Dettaglio()

        Try
            Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            cn.Open()

            Dim strcmd1 As String
            strcmd1 = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabRegFatturaPagamenti_Dettaglio' AND COLUMN_NAME = 'IDCentroDicosto') " &
                "ALTER TABLE TabRegFatturaPagamenti_Dettaglio ADD IDCentroDicosto int "

            Dim _CmdMsSql As New SqlClient.SqlCommand(strcmd1, cn)
            _CmdMsSql.ExecuteReader()

            cn.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Adds CodCentroDiCosto nvarchar(30) to ANAGRAFICA when it is missing, then backfills NULLs.
    ''' The backfill sits outside the SQL IF, so it runs on every call and not only when the column
    ''' was just created. It is inside this Try, so the Catch also shows any failure of the
    ''' backfill in a message box.
    ''' </summary>
    Sub AddCodCentroDiCostoInAnagrafica()

        Try
            Using cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            cn.Open()

            Dim strcmd1 As String
            strcmd1 = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'CodCentroDiCosto') " &
                "ALTER TABLE ANAGRAFICA ADD CodCentroDiCosto nvarchar(30) "

            Dim _CmdMsSql As New SqlClient.SqlCommand(strcmd1, cn)
            _CmdMsSql.ExecuteReader()

            cn.Close()
            End Using

            'Aggiorno se ci sono colonne vuote
            AggiornaValoriNulli_CodCentroDiCosto()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sets ANAGRAFICA.CodCentroDiCosto to an empty string wherever it is NULL. Codes that are
    ''' already set are never overwritten, and a second run matches no rows. It opens its own
    ''' connection and has no Try of its own.
    ''' </summary>
    Sub AggiornaValoriNulli_CodCentroDiCosto()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strSql As String
        strSql = "UPDATE [ANAGRAFICA] " & _
            " SET [CodCentroDiCosto] = '' " & _
            " WHERE [CodCentroDiCosto] IS NULL "

        Dim _CmdMsSql As New SqlClient.SqlCommand(strSql, cn)
        _CmdMsSql.ExecuteReader()

        cn.Close()

    End Sub


    ''' <summary>
    ''' Adds two TAB_PARAMETRI columns in one batch: a bit flag, CopiaFileInCartellaPredefinita, and
    ''' an nvarchar(1000) folder path, PathCartellaAllegatiDoc. Each has its own guard, so either
    ''' one can be added when only the other already exists. Defaults are backfilled after the
    ''' batch. Unlike most routines here, errors are shown to the user in a message box instead of
    ''' being silently dropped.
    ''' </summary>
    Sub CreaColCopiaFileInCartellaPredefinitaIn_TAB_PARAMETRI()
        Try
            Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            cn.Open()

            Dim strcmd1 As String
            strcmd1 = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'CopiaFileInCartellaPredefinita') " &
                "ALTER TABLE TAB_PARAMETRI ADD CopiaFileInCartellaPredefinita bit " &
            "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'PathCartellaAllegatiDoc') " &
                "ALTER TABLE TAB_PARAMETRI ADD PathCartellaAllegatiDoc nvarchar(1000) "

            Dim _CmdMsSql As New SqlClient.SqlCommand(strcmd1, cn)
            _CmdMsSql.ExecuteReader()

            cn.Close()

            'Aggiorno se ci sono colonne vuote
            AggiornaValoriNulliIn_CopiaFileInCartellaPredefinita()


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Wherever the flag is NULL, sets it to 'False' and the path to ''. SQL Server converts the
    ''' string 'False' to bit 0. The WHERE tests only the flag. A row whose flag is already set
    ''' therefore keeps its path as it is, even NULL, and a row with a NULL flag has its path
    ''' replaced with '' whatever it held.
    ''' </summary>
    Sub AggiornaValoriNulliIn_CopiaFileInCartellaPredefinita()
        Try
            Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            cn.Open()

            Dim strSql As String
            strSql = "UPDATE [TAB_PARAMETRI] " &
                " SET [CopiaFileInCartellaPredefinita] = 'False' ,[PathCartellaAllegatiDoc] = '' " &
                " WHERE [CopiaFileInCartellaPredefinita] IS NULL "

            Dim _CmdMsSql As New SqlClient.SqlCommand(strSql, cn)
            _CmdMsSql.ExecuteReader()

            cn.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Creates TabFileAllegati with these columns: a folder, a file name, NomeTabella, an int
    ''' IDTabella and a bit EsportaInFattPA. IDallegato is an identity starting at 1 and serves as
    ''' the clustered primary key. The guard looks the table name up in INFORMATION_SCHEMA.COLUMNS,
    ''' which returns rows whenever the table exists, so CREATE runs only where the table is absent.
    ''' </summary>
    Sub Cre_TabFileAllegati()
        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strcmd1 As String
        ' The closing parenthesis of the IF runs straight into CREATE with no space, which T-SQL
        ' still parses.
        strcmd1 = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabFileAllegati')" &
        "CREATE TABLE [TabFileAllegati]( " &
            "[IDallegato] [int] IDENTITY(1,1) NOT NULL, " &
            "[Percorso] [nvarchar](1000) NULL, " &
            "[NomeFile] [nvarchar](1000) NULL, " &
            "[NomeTabella] [nvarchar](100) NULL, " &
            "[IDTabella] [int] NULL, " &
            "[EsportaInFattPA] bit, " &
        "CONSTRAINT [PK_TabFileAllegati] PRIMARY KEY CLUSTERED " &
        "( " &
            "[IDallegato] ASC " &
        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] " &
        ") ON [PRIMARY]"

        Dim _CmdMsSql As New SqlClient.SqlCommand(strcmd1, cn)
        _CmdMsSql.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Changes Tipologia from 'Attività' to 'Ricavo' on Tab_TipoConto rows whose CodContropartita
    ''' is 'CORR'. Rows with any other code or Tipologia are left alone. Changed rows no longer
    ''' match, so reruns do nothing. There is no existence check, so if the table is missing the
    ''' UPDATE throws to the caller.
    ''' </summary>
    Sub AggiornaValoreTipologiaInTab_TipoConto()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strcmd1 As String
        strcmd1 = "UPDATE [dbo].[Tab_TipoConto] " &
            " SET [Tipologia] = 'Ricavo' " &
             " WHERE [CodContropartita] = 'CORR' " &
             " AND [Tipologia] = 'Attività' "

        Dim _CmdMsSql As New SqlClient.SqlCommand(strcmd1, cn)
        _CmdMsSql.ExecuteReader()

        cn.Close()


    End Sub

    ''' <summary>
    ''' Renames TabPrimaNota.NumeroRegistro to IDPrimaNotaContabile through sp_rename, keeping the
    ''' column's data and type. It runs only while the old name still exists, so after the first
    ''' success it does nothing. If both names exist at once, sp_rename fails and the error reaches
    ''' the caller.
    ''' </summary>
    Sub RinominaColonnaNumeroRegistroInTabPrimaNota()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strcmd1 As String

        strcmd1 = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabPrimaNota' AND COLUMN_NAME = 'NumeroRegistro') " &
            "EXEC sp_rename 'TabPrimaNota.NumeroRegistro', 'IDPrimaNotaContabile', 'COLUMN'; "

        Dim _CmdMsSql As New SqlClient.SqlCommand(strcmd1, cn)
        _CmdMsSql.ExecuteReader()

        cn.Close()


    End Sub

    ''' <summary>
    ''' Loads every AZIENDA row, ordered by IDAzienda, into a DataSet table named "AZIENDA". It
    ''' connects through _connectStringAMDatabase rather than DB_connessione.strConnServer, which
    ''' every other routine here uses. An empty AZIENDA gives a DataSet holding an empty table.
    ''' </summary>
    Function _DsArchiviRegistrati() As DataSet
        Dim tsql As String

        tsql = "SELECT * FROM AZIENDA ORDER BY IDAzienda "
        Dim _Conn As New SqlClient.SqlConnection(_connectStringAMDatabase)
        Dim _Adapter As New SqlClient.SqlDataAdapter(tsql, _Conn)
        Dim ds As New DataSet
        _Conn.Open()
        ' Fill opens and closes a closed connection by itself. Because the connection was opened
        ' explicitly above, Fill leaves it open, and the Close below is what releases it.
        Dim numrighe As Integer = _Adapter.Fill(ds, "AZIENDA")
        _Conn.Close()

        Return ds
    End Function

    ''' <summary>
    ''' Adds NumVersione nvarchar(20) to TAB_PARAMETRI when it is missing. Existing rows get NULL,
    ''' and errors are shown in a message box.
    ''' </summary>
    Sub CreaColNumVersione()
        Try
            Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            cn.Open()

            Dim strcmd1 As String
            strcmd1 = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NumVersione') " &
                "ALTER TABLE TAB_PARAMETRI ADD NumVersione nvarchar(20) "

            Dim _CmdMsSql As New SqlClient.SqlCommand(strcmd1, cn)
            _CmdMsSql.ExecuteReader()

            cn.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Drops TAB_PARAMETRI.AttivaMultiAzienda when it exists, discarding its values. If a
    ''' constraint such as a default still refers to the column, the drop fails and the error
    ''' propagates.
    ''' </summary>
    Sub EliminaColonna_AttivaMultiAzienda_InTabParametri()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strcmd1 As String
        strcmd1 = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AttivaMultiAzienda') " &
            "ALTER TABLE TAB_PARAMETRI DROP COLUMN AttivaMultiAzienda "

        Dim _CmdMsSql As New SqlClient.SqlCommand(strcmd1, cn)
        _CmdMsSql.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Drops the whole Tab_TipoConto table with all its rows when it exists. Existence is tested
    ''' through INFORMATION_SCHEMA.COLUMNS by table name, as in Cre_TabFileAllegati.
    ''' </summary>
    Sub EliminaTab_TipoConto()

        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strcmd1 As String
        strcmd1 = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_TipoConto') " &
            "DROP TABLE Tab_TipoConto;"

        Dim _CmdMsSql As New SqlClient.SqlCommand(strcmd1, cn)
        _CmdMsSql.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds Tab_TipoConto as an empty table. The drop runs first, on its own connection. The
    ''' CREATE has no guard, so it relies on that drop: if the table still existed, CREATE would
    ''' fail. If the drop throws, nothing is created. Every earlier row is lost, including those
    ''' updated by AggiornaValoreTipologiaInTab_TipoConto, and identity values start again at 1.
    ''' </summary>
    Sub EliminaECrea_Tab_TipoConto()
        'svuoto la tab_tipoconto e la ricreo
        EliminaTab_TipoConto()
        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim strcmd As String
        ' Descrizione, Tipologia and CodContropartita are all nullable. The ALTER follows the
        ' CREATE in the same batch, so the primary key on IDTipoConto is added to the table that
        ' was just created.
        strcmd = "CREATE TABLE [Tab_TipoConto]( " &
            "[IDTipoConto] [int] IDENTITY(1,1) NOT NULL, " &
            "[Descrizione] [nvarchar](200) NULL, " &
            "[Tipologia] [nvarchar](20) NULL, " &
            "[CodContropartita] [nvarchar](20) NULL" &
            ") " &
        "ALTER TABLE [Tab_TipoConto] ADD CONSTRAINT [PK_Tab_TipoConto] PRIMARY KEY ([IDTipoConto]);"

        Dim _CmdMsSql As New SqlClient.SqlCommand(strcmd, cn)
        _CmdMsSql.ExecuteReader()

        cn.Close()

    End Sub
#End Region


End Class
