Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports System.Xml
Imports Newtonsoft.Json
Imports ClosedXML.Excel
Imports System.Management

Partial Public Class FormAggiornamenti
    Inherits System.Windows.Forms.Form

#Region "Funzioni"

    ''' <summary>
    ''' Brings a database from the stored version NUmVersTabella up to the current schema by running
    ''' every step in order, top to bottom. Blocks wrapped in "If NUmVersTabella &lt;= n" run only
    ''' for databases at or below n. A database at 2900 skips the 2849 to 2863 blocks but runs the
    ''' 2903 block and every later gated block. Unwrapped steps run on every call and mostly guard
    ''' themselves with table or column existence checks, so a second run leaves the schema as it
    ''' was. The only False result comes from the database updater in the last gated block; every
    ''' other path returns True.
    ''' </summary>
    Public Function ProceduraAggiornamento(ByVal NUmVersTabella As Single) As Boolean


        ''''AGGIUNGE NUOVA COLONNA IN TABREGFATTURAPAGAMENTI_DETTAGLIO PER MEMORIZZATRE COD CENTRO DI COSTO
        If NUmVersTabella <= 2849 Then
            ' Up to 2849 the cost-centre column is added to the invoice-payment detail table
            ' first, and Proc_Aggiornamenti_Precedenti then runs its older steps. Both calls sit
            ' inside the same gate, so a database above 2849 never repeats them.
            AddCodCentroDiCostoInTabRegFatturaPagamenti_Dettaglio()
            Proc_Aggiornamenti_Precedenti()
        End If

        ' All seven helpers run, in the listed order, for every database at or below 2850. None
        ' takes arguments, so which tables and columns each one touches is decided inside the
        ' helper itself.
        If NUmVersTabella <= 2850 Then
            AumentaDimensioneColonnePathFileLogoInAzienda()
            AddcolNomeFileImmagine_InArticoli()
            AumentaDimensioneColonneInAnagrafica()
            Crea_TabPosizioneArticolo()
            Addcol_IDMagazzino_InTabUbicazioneVoci()
            EliminaColonnaIN_TabUbicazioneArticolo()
            RinominaColonnain_TabUbicazioneArticolo()
        End If

        If NUmVersTabella <= 2853 Then
            ' Only databases at or below 2853 get this amount update on the invoice-payment detail
            ' rows.
            AggiornaImporto_INTabRegFatturaPagamenti_Dettaglio()
        End If

        If NUmVersTabella <= 2854 Then
            ' The COUNT guard makes the insert happen once: a database that already lists
            ' 'Motocicletta' in TabVeicolo_Tipo gets a count above zero and skips
            ' _InsVoceINTabella, so rerunning the 2854 block adds no second row.
            Dim vTipoVeicoli As String = "Motocicletta"
            Dim strSQLCheck As String
            strSQLCheck = " SELECT COUNT(*) FROM TabVeicolo_Tipo WHERE Descrizione = '" & vTipoVeicoli & "'"
            If cl._sqlScalar_int(strSQLCheck, Nothing) = 0 Then
                _InsVoceINTabella(vTipoVeicoli)
            End If

            ' The whole header migration depends on the old column still being present, so a
            ' database that already lost IntestStampaPreventivoVendita skips both the copy and the
            ' drop.
            If verificaEsistColonnaInDB("TAB_PARAMETRI", "IntestStampaPreventivoVendita") Then
                ' The old quote-header text is read into strDescrr before the column is dropped at
                ' the end of this block. _AggIntestStampePrev receives the text only through this
                ' variable, so reversing the order would lose it.
                Dim strDescrr As String = cl.sqlScalar_str("SELECT IntestStampaPreventivoVendita FROM TAB_PARAMETRI")
                Dim maxlLen As Long = VerificaLunghezzaNulla.Len2(strDescrr)
                ' maxlLen is a Long used as a condition, so any non-zero length counts as True. A
                ' header of 12 characters runs the two calls below; an empty or null header gives
                ' length 0 and skips them, but the column is still dropped.
                If maxlLen Then
                    _IntestStampePrev()
                    _AggIntestStampePrev(strDescrr)
                End If
                ' The drop sits outside the length test, so the column disappears whether or not
                ' it held text, and the existence check above stops a later run from trying to
                ' drop it again.
                EliminaColonna_IntestStampaPreventivoVendita_InTabParametri()
            End If
        End If

        If NUmVersTabella <= 2863 Then
            Dim strSQLCheckInsert As String
            ' Type 17 is inserted with an explicit key, so the COUNT guard is what prevents a
            ' second row. The same guarded insert appears again outside any gate further down, and
            ' because both are guarded, a database at 2863 or below still ends with one row.
            strSQLCheckInsert = "SELECT COUNT(*) FROM TipoDocumento WHERE IDTipoDOcumento = '17'"
            If cl._sqlScalar_int(strSQLCheckInsert, Nothing) = 0 Then
                Dim StrInsertIn_TabDoc As String = "INSERT INTO [TipoDocumento] ([IDTipoDocumento],[Descrizione],[Cod],[Abilitato])" & _
                "VALUES (17,N'Doc. Reso da Cliente / D.D.T. Ricevuto',N'E',1);"
                cl._sql_comando(StrInsertIn_TabDoc)
            End If

            ' Up to 2863 the description of document type 14 is reset whatever text it currently
            ' holds.
            Dim StrSQLUpdate As String = "UPDATE TipoDocumento SET [Descrizione] = 'Doc. Reso al Fornitore / D.D.T. Emesso' WHERE IDTipoDOcumento = '14'"
            cl._sql_comando(StrSQLUpdate)

            ' These two updates fix Reso by document type. Afterwards every movement of type 14
            ' has Reso True, every type other than 14 and 8 has Reso False, and rows of type 8
            ' keep whatever value they had before.
            Dim StrSQLUpdateMovArt As String = "UPDATE MovimentazioneArticoli SET [Reso] = 'True' WHERE IDTipoDoc = '14'"
            cl._sql_comando(StrSQLUpdateMovArt)

            Dim StrSQLUpdateMovArt2 As String = "UPDATE MovimentazioneArticoli SET [Reso] = 'False' WHERE IDTipoDoc <> '14' And IDTipoDoc <> '8'"
            cl._sql_comando(StrSQLUpdateMovArt2)

            'aggiunta per gestione peso
            If verificaEsistColonnaInDB("TAB_PARAMETRI", "UmPesoPredef") = False Then
                ' The new weight-unit column starts as 'KG' in every TAB_PARAMETRI row. The fill
                ' runs only right after creation, so a unit the user changes later is not
                ' overwritten by a later upgrade.
                CreaColonnaInDB("TAB_PARAMETRI", "UmPesoPredef", "nvarchar (10)")
                cl._sql_comando("UPDATE TAB_PARAMETRI SET UmPesoPredef = 'KG' ")
            End If

            ' SELECT_ARTICOLI is either created with the full layout or, when it already exists,
            ' given CodiceArticolo and a wider Descrizione. Whichever path runs, the check at the
            ' end of this block removes the table before the block finishes.
            If verificaEsistTabellaInDB("SELECT_ARTICOLI") = 0 Then
                Dim strCreate As String = "CREATE TABLE SELECT_ARTICOLI ( " &
                                            "[ID] [int] IDENTITY(1,1) NOT NULL, " &
                                            "[IDArticolo] [int] NULL, " &
                                            "[CodiceArticolo] [nvarchar](100) NULL, " &
                                            "[Descrizione] [nvarchar](500) NULL, " &
                                            "[Prezzo] [real] NULL, " &
                                            "[Barcode] [nvarchar](50) NULL" &
                                            "); "

                Dim objds As New DataSet()
                ' Table creation throughout this method is sent through cl._DataSet with the same
                ' "Information_SCHEMA.tables" name rather than through cl._sql_comando; the
                ' DataSet it returns is stored in objds.
                objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
            Else
                ' This column check is compared with 0 here and with False elsewhere; both forms
                ' select the case where the column is absent.
                If verificaEsistColonnaInDB("SELECT_ARTICOLI", "CodiceArticolo") = 0 Then
                    CreaColonnaInDB("SELECT_ARTICOLI", "CodiceArticolo", "nvarchar (100)")
                End If
                ' The description is widened to nvarchar(500) only on the path where the table
                ' already existed; a freshly created table already has that size.
                AumentaDimETipoColonna("SELECT_ARTICOLI", "Descrizione", "nvarchar(500)")

            End If

            ' Each call names table, column and final SQL type. The two notes columns go to
            ' nvarchar(MAX), which removes the length limit altogether.
            AumentaDimETipoColonna("ImpostazioniCedente", "CodRegimeFiscale", "nvarchar(10)")
            AumentaDimETipoColonna("TabDocumenti", "Peso", "nvarchar(30)") ' aggiunge perchè nelle query usato solo nvarchar
            AumentaDimETipoColonna("TabDocumenti_Dettaglio", "UnitàMisura", "nvarchar(30)")
            AumentaDimETipoColonna("TabDocumenti", "NotePieDiPagina", "nvarchar(MAX)")
            AumentaDimETipoColonna("TabDocumenti", "NoteGeneriche", "nvarchar(MAX)")


            ' Runs last in the 2863 block, after the creation or column changes above, so
            ' SELECT_ARTICOLI does not survive this block.
            If verificaEsistTabellaInDB("SELECT_ARTICOLI") = 1 Then
                EliminaTabella("SELECT_ARTICOLI")
            End If
        End If


        ' These eight description widenings sit outside any version gate, so they are issued again
        ' on every call, even when a column already has nvarchar(4000).
        AumentaDimETipoColonna("ARTICOLI", "Descrizione", "nvarchar(4000)")
        AumentaDimETipoColonna("ARTICOLI_CLIENTE", "Descrizione", "nvarchar(4000)")
        AumentaDimETipoColonna("ARTICOLI_PROD", "DescrizioneProd", "nvarchar(4000)")
        AumentaDimETipoColonna("MovimentazioneArticoli", "Descrizione", "nvarchar(4000)")
        AumentaDimETipoColonna("TabDocumenti_Dettaglio", "Descrizione", "nvarchar(4000)")
        AumentaDimETipoColonna("TabRegFatturaPagamenti_Dettaglio", "Descrizione", "nvarchar(4000)")
        AumentaDimETipoColonna("TabNoteDocumento", "NoteDoc", "nvarchar(4000)")
        AumentaDimETipoColonna("TabVeicoloVendita_Dettaglio", "Descrizione", "nvarchar(4000)")


        ' A new Visibile flag starts True for every existing account type, so accounts created
        ' before the column existed are shown. The fill runs only when the column is first made.
        If verificaEsistColonnaInDB("Tab_TipoConto", "Visibile") = False Then
            CreaColonnaInDB("Tab_TipoConto", "Visibile", "bit")
            cl._sql_comando("UPDATE Tab_TipoConto SET Visibile = 'True' ")
        End If

        If verificaEsistColonnaInDB("TabDocumenti", "IDBanca") = False Then
            CreaColonnaInDB("TabDocumenti", "IDBanca", "int")
            ' The company's default bank becomes the bank of every existing document. For example,
            ' an IDBancaPredef of 3 sets IDBanca = 3 on all rows of TabDocumenti.
            Dim IDBancaAz As Integer
            Try
                ' intIDAziendaCorrente selects the company row. Only this scalar read is inside
                ' the Try: if it throws, IDBancaAz falls back to 0 and all documents get bank 0,
                ' while a failure in the column creation or the update below is not caught here.
                IDBancaAz = cl._sqlScalar_int("SELECT IDBancaPredef FROM AZIENDA WHERE IDAzienda ='" & intIDAziendaCorrente & "'", Nothing)
            Catch ex As Exception
                IDBancaAz = 0
            End Try

            cl._sql_comando("UPDATE TabDocumenti SET IDBanca = '" & IDBancaAz & "'")
        End If

        'aggiornamento per gestione pagamenti fatture
        If verificaEsistTabellaInDB("TabPagamentiPrimaRegistrazione") = False Then
            ' The first-registration instalment table is created once; each row links one
            ' instalment date and amount to a document id and a payment-method id, with the method
            ' name kept as text alongside.
            Dim strCreate As String = "CREATE TABLE TabPagamentiPrimaRegistrazione ( [IDPagamento] [int] IDENTITY(1,1) NOT NULL, [IDDocumento] [int] NULL, [IDModPagamento] [int] NULL, [ModalitàPagamento] [nvarchar](300) NULL, [DataScadenzaRata] [datetime] NULL, [ImportoRata] [money] NULL) "
            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If

        '/aggiorna cmapo che dice se il documento è stato emesso o meno..
        If verificaEsistColonnaInDB("TabDocumenti", "DocEmesso") = False Then
            ' DocEmesso is added without a fill, so existing documents hold NULL until other code
            ' writes a value.
            CreaColonnaInDB("TabDocumenti", "DocEmesso", "bit")
        End If

        'ELIMINA E AGGIORNA TABLE TabRefTecnici
        If verificaEsistTabellaInDB("TabRefTecnici") = 1 Then

            'elimina TabPlanning
            EliminaTabella("TabPlanning")


            'rinomina TabRefTecnici
            Dim objds As New DataSet()
            ' sp_rename keeps the rows of TabRefTecnici under the new name TabRisorsePlanning.
            ' TabPlanning was dropped just before this, so the existence check further down finds
            ' it absent and recreates it with the new planning layout.
            objds = cl._DataSet("EXEC sp_rename 'TabRefTecnici', 'TabRisorsePlanning'", "Information_SCHEMA.tables")

            '''aggiunge le colonne se non esistono
            If verificaEsistColonnaInDB("TabRisorsePlanning", "Tipologia") = False Then
                ' The Tipologia check guards the whole group. When Tipologia is absent, all eleven
                ' columns are created together and the two renames and the fill run; when it is
                ' present, nothing in this group runs.
                CreaColonnaInDB("TabRisorsePlanning", "Tipologia", "nvarchar(50) NULL")
                CreaColonnaInDB("TabRisorsePlanning", "AttivitàLuogo", "nvarchar(500) NULL")
                CreaColonnaInDB("TabRisorsePlanning", "Indirizzo", "nvarchar(300) NULL")
                CreaColonnaInDB("TabRisorsePlanning", "Città", "nvarchar(300) NULL")
                CreaColonnaInDB("TabRisorsePlanning", "Cap", "nvarchar(10) NULL")
                CreaColonnaInDB("TabRisorsePlanning", "Provincia", "nvarchar(10) NULL")
                CreaColonnaInDB("TabRisorsePlanning", "Telefono", "nvarchar(200) NULL")
                CreaColonnaInDB("TabRisorsePlanning", "Email", "nvarchar(300) NULL")
                CreaColonnaInDB("TabRisorsePlanning", "Note", "nvarchar(1000) NULL")
                CreaColonnaInDB("TabRisorsePlanning", "ColoreAssociatoAttività", "nvarchar(50) NULL")
                CreaColonnaInDB("TabRisorsePlanning", "ColoreAssociatoRisorsa", "nvarchar(50) NULL")
                ' The rename is wrapped in IF EXISTS on INFORMATION_SCHEMA.COLUMNS, so a column
                ' already renamed is skipped instead of making sp_rename fail. The 'COLUMN'
                ' argument makes sp_rename read the first name as table.column.
                Dim strAggRefTec1 As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabRisorsePlanning' AND COLUMN_NAME = 'IDRefTecnico') EXEC sp_rename 'TabRisorsePlanning.IDRefTecnico', 'ID', 'COLUMN'; "
                ' A fresh DataSet is assigned before each rename; the same objds variable then
                ' receives the result of the call.
                objds = New DataSet()
                objds = cl._DataSet(strAggRefTec1, "Information_SCHEMA.tables")
                Dim strAggRefTec As String = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabRisorsePlanning' AND COLUMN_NAME = 'Nominativo') EXEC sp_rename 'TabRisorsePlanning.Nominativo', 'NominativoRisorsa', 'COLUMN'; "
                objds = New DataSet()
                objds = cl._DataSet(strAggRefTec, "Information_SCHEMA.tables")
                ' Every existing resource is classed as 'Tecnico Officina Meccanica' and the new
                ' text columns are set to empty strings instead of NULL. Città and the two colour
                ' columns are not in the list and stay NULL.
                Dim strUpdateAggRefTec As String = "UPDATE [TabRisorsePlanning]  SET [Tipologia] = 'Tecnico Officina Meccanica' ,[AttivitàLuogo] = '' ,[Indirizzo] = '' ,[Cap] = '' ,[Provincia] = '' ,[Telefono] = '' ,[Email] = '' ,[Note] = '' "
                cl._sql_comando(strUpdateAggRefTec)
            End If
        End If

        'Se non esiste la tabella
        If verificaEsistTabellaInDB("TabPlanning") = False Then
            ' TabPlanning is built here both on a first install and after the old planning table
            ' was dropped above. Each row holds a date, start and end times as text, and the ids
            ' and display names of resource, activity and customer.
            Dim strCreate As String = "CREATE TABLE TabPlanning ( " &
                                        "[IDPlanning] [int] IDENTITY(1,1) NOT NULL, " &
                                        "[Data] [datetime] NULL, " &
                                        "[OraInizio] [nvarchar](10) NULL, " &
                                        "[OraFine] [nvarchar](10) NULL, " &
                                        "[IDRisorsa] [int] NULL, " &
                                        "[IDAttivitàEvento] [int] NULL, " &
                                        "[IDCliente] [int] NULL, " &
                                        "[Cliente] [nvarchar](300) NULL, " &
                                        "[NomeRisorsa] [nvarchar](300) NULL, " &
                                        "[NomeAttivitàEvento] [nvarchar](300) NULL, " &
                                        "[DescrAttivitàDaSvolgere] [nvarchar](1000) NULL, " &
                                        "[Note] [nvarchar](1000) NULL, " &
                                        "[ColoreAssociato] [nvarchar](50) NULL" &
                                        ") "

            ' The create statement runs only when the table check found TabPlanning absent, so an
            ' existing planning table keeps its rows.
            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If

        'colore associato al servizio offerto
        If verificaEsistColonnaInDB("TabServiziOfferti", "ColoreAssociato") = False Then
            ' Colour column for offered services, left NULL on existing services.
            CreaColonnaInDB("TabServiziOfferti", "ColoreAssociato", "nvarchar(50) NULL")
        End If

        'tipo documento
        Dim strAggTpoothanTrasp As String = "UPDATE TipoDocumento SET [Descrizione] = 'Documento di Trasporto' WHERE IDTipoDOcumento = '1'"
        ' Runs on every upgrade and always resets the description of document type 1, replacing
        ' any edit a user made to that row.
        cl._sql_comando(strAggTpoothanTrasp)

        'aggiunge colonna peso se non esiste
        If verificaEsistColonnaInDB("MovimentazioneArticoli", "Peso") = False Then
            CreaColonnaInDB("MovimentazioneArticoli", "Peso", "decimal(18, 3)")
            ' Peso gets 0 and UMPeso the text '0' right after creation, so old movement rows hold
            ' a value in both columns instead of NULL.
            cl._sql_comando("UPDATE MovimentazioneArticoli SET Peso = '0' ")
        End If
        If verificaEsistColonnaInDB("MovimentazioneArticoli", "UMPeso") = False Then
            CreaColonnaInDB("MovimentazioneArticoli", "UMPeso", "nvarchar (50)")
            cl._sql_comando("UPDATE MovimentazioneArticoli SET UMPeso = '0' ")
        End If

        'aggiunge colonna data per promemoria pagamenti
        If verificaEsistColonnaInDB("TabPromemoriaConti", "DataAvvisoPromemoria") = False Then
            ' DataAvvisoPromemoria is added without a fill, so existing reminders keep NULL.
            CreaColonnaInDB("TabPromemoriaConti", "DataAvvisoPromemoria", "datetime")
        End If

        'nuovi campi
        AumentaDimETipoColonna("ARTICOLI", "UltimoFornitore", "nvarchar(500)")
        ' Widened on every call, like the other ungated widenings, so each run issues the same
        ' change again.
        AumentaDimETipoColonna("DestinazioneMerce", "SocietàCL2", "nvarchar(500)")
        AumentaDimETipoColonna("MovimentazioneArticoli", "RagSociale_DescNominativo", "nvarchar(500)")
        AumentaDimETipoColonna("TabDocumenti", "RagSociale_Nominativo", "nvarchar(500)")
        AumentaDimETipoColonna("TabPagamenti", "RagSociale_Nominativo", "nvarchar(500)")
        AumentaDimETipoColonna("TabPrimaNotaContabile", "RagSociale_Nominativo", "nvarchar(500)")
        AumentaDimETipoColonna("ANAGRAFICA", "DescrizioneNominativo", "nvarchar(500)")
        AumentaDimETipoColonna("TabPromemoriaConti", "Nominativo", "nvarchar(500)")


        'cambia tipologia campi in tutte le tabelle da real a decimal(18,3)
        AggiornaCampiRealInDecimal()

        'aggiunta Aggiornamento Kilowatt e tipo motore per intervento veicolo
        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "Kilowatt") = False Then
            ' Kilowatt and Tipomotore start as empty strings on every existing vehicle card, so
            ' readers of these columns meet '' rather than NULL.
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "Kilowatt", "nvarchar(500)")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET Kilowatt = '' ")
        End If
        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "Tipomotore") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "Tipomotore", "nvarchar(500)")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET Tipomotore = '' ")
        End If

        'nuove versioni
        AumentaDimETipoColonna("TabVeicoli_SchedaCliente", "Cognome", "nvarchar(500)")
        ' Owner name columns on vehicle cards are widened to nvarchar(500) on every call.
        AumentaDimETipoColonna("TabVeicoli_SchedaCliente", "NominativoProprietario", "nvarchar(500)")
        ' The lot date columns are moved to datetime in both document details and movements, so
        ' the two tables hold the same type for Scadenza and DataProduzioneLotto.
        AumentaDimETipoColonna("TabDocumenti_Dettaglio", "Scadenza", "datetime")
        AumentaDimETipoColonna("TabDocumenti_Dettaglio", "DataProduzioneLotto", "datetime")
        AumentaDimETipoColonna("MovimentazioneArticoli", "DataProduzioneLotto", "datetime")
        AumentaDimETipoColonna("MovimentazioneArticoli", "Scadenza", "datetime")
        AumentaDimETipoColonna("TabMemo", "Data", "datetime")

        'aggiunge colonna ORARIO CONSEGNA 
        CreaColonnaInDB("TabDocumenti", "OraConsegna", "nvarchar(10) NULL")

        'aggiunge colonna DATA INGRESSO
        CreaColonnaInDB("TabDocumenti", "DataIngresso", "nvarchar(10) NULL")

        'modifica movimentazione articoli
        If NUmVersTabella <= 2903 Then

            ' Up to 2903, movements with causale 'Rettifica quantità' get the account type
            ' 'Rettifica Quantità'. An ungated update further down writes the opposite spelling
            ' for the opposite causale; whether both match the same rows depends on the database
            ' collation, and under a case-insensitive one the later update leaves the lowercase
            ' form.
            Dim StrSQLUpdate As String = "UPDATE MovimentazioneArticoli SET TipologiaConto = 'Rettifica Quantità' WHERE Causale = 'Rettifica quantità'"
            cl._sql_comando(StrSQLUpdate)

            ' Stock-issue movements take the sales account from TAB_PARAMETRI and the type
            ' 'Ricavo'. The subquery must return a single value, so the update relies on
            ' TAB_PARAMETRI holding one row; with several rows SQL Server rejects the statement.
            Dim StrSQLUpdate2 As String = "UPDATE MovimentazioneArticoli " & vbCrLf &
                                         "SET [IDTipoConto] = (SELECT IDContoVend FROM TAB_PARAMETRI)" & vbCrLf &
                                         ",[TipologiaConto] = 'Ricavo'" & vbCrLf &
                                         "WHERE [Causale] = 'Scarico Merce in Magazzino'"

            cl._sql_comando(StrSQLUpdate2)

        End If

        'aggiunge colonna per web gestionale ARTICOLI
        If verificaEsistColonnaInDB("ARTICOLI", "StatoInvioSuWeb") = False Then
            ' Existing articles start with StatoInvioSuWeb True and an empty TipoOperazione. The
            ' same pair is added, in separate guarded blocks, to price lists, barcodes, documents,
            ' details, payments, journal lines and transport cards below.
            CreaColonnaInDB("ARTICOLI", "StatoInvioSuWeb", "[bit] NULL")
            CreaColonnaInDB("ARTICOLI", "TipoOperazione", "[nvarchar] (50)")
            cl._sql_comando("UPDATE ARTICOLI SET StatoInvioSuWeb = 'True'")
            cl._sql_comando("UPDATE ARTICOLI SET TipoOperazione = ''")
        End If

        'aggiunge colonna per web gestionale ListinoPrezzi
        If verificaEsistColonnaInDB("TabListiniPrezzi", "StatoInvioSuWeb") = False Then
            ' Price-list rows also receive CodiceArticolo, copied from ARTICOLI through
            ' IDArticolo. A row whose article no longer exists gets NULL, since the correlated
            ' subquery returns no row.
            CreaColonnaInDB("TabListiniPrezzi", "CodiceArticolo", "[nvarchar] (50)")
            CreaColonnaInDB("TabListiniPrezzi", "StatoInvioSuWeb", "[bit] NULL")
            CreaColonnaInDB("TabListiniPrezzi", "TipoOperazione", "[nvarchar] (50)")
            cl._sql_comando("UPDATE TabListiniPrezzi SET StatoInvioSuWeb = 'True'")
            cl._sql_comando("UPDATE TabListiniPrezzi SET TipoOperazione = ''")
            ' The copy runs after the column has been created in the same block; it would fail if
            ' the CodiceArticolo creation above had not run first.
            cl._sql_comando("UPDATE TabListiniPrezzi SET CodiceArticolo = (SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = TabListiniPrezzi.IDArticolo) ")
        End If

        'aggiunge colonna per web BARCODE_Varianti
        If verificaEsistColonnaInDB("BARCODE_VARIANTI", "StatoInvioSuWeb") = False Then
            CreaColonnaInDB("BARCODE_VARIANTI", "CodiceArticolo", "[nvarchar] (50)")
            CreaColonnaInDB("BARCODE_VARIANTI", "StatoInvioSuWeb", "[bit] NULL")
            CreaColonnaInDB("BARCODE_VARIANTI", "TipoOperazione", "[nvarchar] (50)")
            ' The same code copy for variant barcodes. The three updates write different columns,
            ' so their order does not change the result.
            cl._sql_comando("UPDATE BARCODE_VARIANTI SET CodiceArticolo = (SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = BARCODE_VARIANTI.IDArticolo) ")
            cl._sql_comando("UPDATE BARCODE_VARIANTI SET StatoInvioSuWeb = 'True'")
            cl._sql_comando("UPDATE BARCODE_VARIANTI SET TipoOperazione = ''")
        End If

        'aggiunge colonna per web BARCODE_ARTICOLI
        If verificaEsistTabellaInDB("BARCODE_ARTICOLI") = 1 Then
            If verificaEsistColonnaInDB("BARCODE_ARTICOLI", "StatoInvioSuWeb") = False Then
                CreaColonnaInDB("BARCODE_ARTICOLI", "CodiceArticolo", "[nvarchar] (50)")
                CreaColonnaInDB("BARCODE_ARTICOLI", "StatoInvioSuWeb", "[bit] NULL")
                CreaColonnaInDB("BARCODE_ARTICOLI", "TipoOperazione", "[nvarchar] (50)")
                cl._sql_comando("UPDATE BARCODE_ARTICOLI SET CodiceArticolo = (SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = BARCODE_ARTICOLI.IDArticolo) ")
                cl._sql_comando("UPDATE BARCODE_ARTICOLI SET StatoInvioSuWeb = 'True'")
                cl._sql_comando("UPDATE BARCODE_ARTICOLI SET TipoOperazione = ''")
            End If
        End If

        'aggiunge colonna per web con stato invio tabDocumenti, tabNoteDocumento e MovimentazioneArticoli e tabPromemoriaConto
        If verificaEsistColonnaInDB("TabDocumenti", "StatoInvioSuWeb") = False Then

            ' Each table gets its web state pair in its own guard, so a table that already has
            ' StatoInvioSuWeb is skipped without affecting the others.
            CreaColonnaInDB("TabDocumenti", "StatoInvioSuWeb", "[bit] NULL")
            CreaColonnaInDB("TabDocumenti", "TipoOperazione", "[nvarchar] (50)")
            cl._sql_comando("UPDATE TabDocumenti SET StatoInvioSuWeb = 'True'")
            cl._sql_comando("UPDATE TabDocumenti SET TipoOperazione = ''")
        End If

        If verificaEsistColonnaInDB("TabDocumenti_Dettaglio", "StatoInvioSuWeb") = False Then

            CreaColonnaInDB("TabDocumenti_Dettaglio", "StatoInvioSuWeb", "[bit] NULL")
            CreaColonnaInDB("TabDocumenti_Dettaglio", "TipoOperazione", "[nvarchar] (50)")
            cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET StatoInvioSuWeb = 'True'")
            cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET TipoOperazione = ''")
        End If
        If verificaEsistColonnaInDB("TabRegFatturaPagamenti_Dettaglio", "StatoInvioSuWeb") = False Then
            CreaColonnaInDB("TabRegFatturaPagamenti_Dettaglio", "StatoInvioSuWeb", "[bit] NULL")
            CreaColonnaInDB("TabRegFatturaPagamenti_Dettaglio", "TipoOperazione", "[nvarchar] (50)")
            cl._sql_comando("UPDATE TabRegFatturaPagamenti_Dettaglio SET StatoInvioSuWeb = 'True'")
            cl._sql_comando("UPDATE TabRegFatturaPagamenti_Dettaglio SET TipoOperazione = ''")
        End If
        If verificaEsistColonnaInDB("MovimentazioneArticoli", "StatoInvioSuWeb") = False Then
            CreaColonnaInDB("MovimentazioneArticoli", "StatoInvioSuWeb", "[bit] NULL")
            CreaColonnaInDB("MovimentazioneArticoli", "TipoOperazione", "[nvarchar] (50)")
            cl._sql_comando("UPDATE MovimentazioneArticoli SET StatoInvioSuWeb = 'True'")
            cl._sql_comando("UPDATE MovimentazioneArticoli SET TipoOperazione = ''")
        End If
        If verificaEsistColonnaInDB("TabPagamenti", "StatoInvioSuWeb") = False Then
            CreaColonnaInDB("TabPagamenti", "StatoInvioSuWeb", "[bit] NULL")
            CreaColonnaInDB("TabPagamenti", "TipoOperazione", "[nvarchar] (50)")
            cl._sql_comando("UPDATE TabPagamenti SET StatoInvioSuWeb = 'True'")
            cl._sql_comando("UPDATE TabPagamenti SET TipoOperazione = ''")
        End If
        If verificaEsistColonnaInDB("TabPrimaNotaContabile", "StatoInvioSuWeb") = False Then
            CreaColonnaInDB("TabPrimaNotaContabile", "StatoInvioSuWeb", "[bit] NULL")
            CreaColonnaInDB("TabPrimaNotaContabile", "TipoOperazione", "[nvarchar] (50)")
            cl._sql_comando("UPDATE TabPrimaNotaContabile SET StatoInvioSuWeb = 'True'")
            cl._sql_comando("UPDATE TabPrimaNotaContabile SET TipoOperazione = ''")
        End If

        If verificaEsistColonnaInDB("Tab_SkTrasporto", "StatoInvioSuWeb") = False Then
            CreaColonnaInDB("Tab_SkTrasporto", "StatoInvioSuWeb", "[bit] NULL")
            CreaColonnaInDB("Tab_SkTrasporto", "TipoOperazione", "[nvarchar] (50)")
            cl._sql_comando("UPDATE Tab_SkTrasporto SET StatoInvioSuWeb = 'True'")
            cl._sql_comando("UPDATE Tab_SkTrasporto SET TipoOperazione = ''")
        End If

        ' The old intervention-card tables are dropped on any run where they are still present.
        If verificaEsistTabellaInDB("TabVeicoli_SkIntervento") = 1 Then
            EliminaTabella("TabVeicoli_SkIntervento")
        End If
        If verificaEsistTabellaInDB("TabVeicoli_SkInterventiDett") = 1 Then
            EliminaTabella("TabVeicoli_SkInterventiDett")
        End If


        '11-02-2021
        If verificaEsistColonnaInDB("MovimentazioneArticoli", "IDCassa") = False Then
            ' Till id kept as text on movements, added without a fill.
            CreaColonnaInDB("MovimentazioneArticoli", "IDCassa", "[nvarchar] (50)")
        End If

        Dim strSQLCheckInsert2021 As String = "SELECT COUNT(*) FROM TipoDocumento WHERE IDTipoDOcumento = '17'"
        ' Repeats the type-17 insert for databases above the 2863 gate. The COUNT guard keeps it
        ' to one row even when both inserts are reached in the same run.
        If cl._sqlScalar_int(strSQLCheckInsert2021, Nothing) = 0 Then
            Dim StrInsertIn_TabDoc As String = "INSERT INTO [TipoDocumento] ([IDTipoDocumento],[Descrizione],[Cod],[Abilitato])" & _
            "VALUES (17,N'Doc. Reso da Cliente / D.D.T. Ricevuto',N'E',1);"
            cl._sql_comando(StrInsertIn_TabDoc)
        End If

        'aggiunge movimentazione interna
        Dim strSQLCheckInsert2021_2 As String = "SELECT COUNT(*) FROM TipoDocumento WHERE IDTipoDOcumento = '20'"
        ' Types 20 and, further down, 21 use explicit keys with the same COUNT guard, so each is
        ' created once and never duplicated.
        If cl._sqlScalar_int(strSQLCheckInsert2021_2, Nothing) = 0 Then
            Dim StrInsertIn_TabDoc2 As String = "INSERT INTO [TipoDocumento] ([IDTipoDocumento],[Descrizione],[Cod],[Abilitato])" & _
            "VALUES (20,N'Doc. Spostamento Merce',N'E',1);"
            cl._sql_comando(StrInsertIn_TabDoc2)
        End If

        AumentaDimETipoColonna("TabPagamenti", "DescrizioneDoc", "nvarchar(500)")
        AumentaDimETipoColonna("TabPagamenti", "DescrBancaAzienda", "nvarchar(500)")
        AumentaDimETipoColonna("TabPagamenti", "DescrbancaNominativo", "nvarchar(500)")

        'modifica ELIMINA TabModalitàPagamento e TabBanche
        AggiornaTipoPagamentoSoloSeNecessario()
        If verificaEsistColonnaInDB("MovimentazioneArticoli", "IDMovArtTabWeb") = False Then
            ' IDMovArtTabWeb starts at 0 on every movement right after creation.
            CreaColonnaInDB("MovimentazioneArticoli", "IDMovArtTabWeb", "int NULL")
            cl._sql_comando("UPDATE MovimentazioneArticoli SET IDMovArtTabWeb = 0")
        End If

        ' ImpostazioniCedente is created here if it is absent. The 2953 block further down copies
        ' its values into AZIENDA and then drops the table, so on a database at or below 2953 this
        ' table exists only briefly during the upgrade.
        If verificaEsistTabellaInDB("ImpostazioniCedente") = False Then
            Dim strCreate As String = "CREATE TABLE ImpostazioniCedente ( " &
                                        "[ID] [int] IDENTITY(1,1) NOT NULL, " &
                                        "[IDAzienda] [int] NULL, " &
                                        "[NazioneCedente] [nvarchar](100) NULL, " &
                                        "[CodiceNazCedente] [nvarchar](50) NULL, " &
                                        "[CapitaleSocCedente] [nvarchar](50) NULL, " &
                                        "[CodRegimeFiscale] [nvarchar](10) NULL, " &
                                        "[DescrRegimeFiscale] [nvarchar](100) NULL, " &
                                        "[SocioUnico] [bit] NULL, " &
                                        "[InLiquidazione] [bit] NULL, " &
                                        "[CodiceIdentificativoFiscTrasmittente] [nvarchar](200) NULL, " &
                                        "[CodiceIdentificativoFiscCedente] [nvarchar](200) NULL" &
                                        ") "

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If

        If verificaEsistColonnaInDB("ImpostazioniCedente", "CodiceIdentificativoFiscTrasmittente") = False Then
            ' For a table just created above both code columns already exist, so these two guards
            ' act only on older copies of the table that lacked them; each new column is filled
            ' with ''.
            CreaColonnaInDB("ImpostazioniCedente", "CodiceIdentificativoFiscTrasmittente", "nvarchar (200)")
            cl._sql_comando("UPDATE ImpostazioniCedente SET CodiceIdentificativoFiscTrasmittente = '' ")
        End If

        If verificaEsistColonnaInDB("ImpostazioniCedente", "CodiceIdentificativoFiscCedente") = False Then
            CreaColonnaInDB("ImpostazioniCedente", "CodiceIdentificativoFiscCedente", "nvarchar (200)")
            cl._sql_comando("UPDATE ImpostazioniCedente SET CodiceIdentificativoFiscCedente = '' ")
        End If

        'GESTIONI WEB AUTOMATICHE
        If bitModalitàWeb Then
            ' Runs only when bitModalitàWeb is set and the database is at or below 2917. The seven
            ' synchronisations are called one after another on cl in this order.
            If NUmVersTabella <= 2917 Then

                cl.SincronizzaTabellaCodiciIva() 'aggiunge Update e delete
                cl.SincronizzaTabellaCATEGORIE() 'aggiunge Update e delete
                cl.SincronizzaTabellaTabMagazzini() 'aggiunge Update e delete
                cl.SincronizzaTabellaANAGRAFICA() 'aggiunge Update e delete
                cl.SincronizzaTabellaDestinazioneMerce() 'aggiunge Update e delete
                cl.SincronizzaTabellaTabBanche() 'aggiunge Update e delete
                cl.SincronizzaTabellaTabModalitaPagamento() 'aggiunge Update e delete

            End If
        End If

        If verificaEsistColonnaInDB("TabDocumenti_Dettaglio", "selezionato") = False Then
            ' selezionato starts False on every document line right after creation.
            CreaColonnaInDB("TabDocumenti_Dettaglio", "selezionato", "bit NULL")
            cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET selezionato = 'False' ")
        End If

        If verificaEsistColonnaInDB("TabDocumenti_Dettaglio", "TotImponibileRicavo") = False Then
            ' TotImponibileRicavo is first set to 0 on all lines, so lines outside the filter
            ' below end with 0 rather than NULL.
            CreaColonnaInDB("TabDocumenti_Dettaglio", "TotImponibileRicavo", "[money] NULL")
            cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET TotImponibileRicavo = '0'")
            ' The margin is taxable total minus purchase cost. AND binds tighter than OR, so each
            ' clause is one pair "account set and type n"; lines of other types, or with
            ' IDTipoConto 0, keep 0. Example: TotaleImponibile 100, PrezzoAcquisto 30 and Quantità
            ' 2 give 100 − 60 = 40.
            Dim strSQLUpdate As String = "UPDATE TabDocumenti_Dettaglio " &
                                      "SET [TotImponibileRicavo] = TotaleImponibile - (PrezzoAcquisto * Quantità) " &
                                      "WHERE IDTipoConto <> 0 AND IDTipoDocumento = 1 " &
                                      "OR IDTipoConto <> 0 AND IDTipoDocumento = 2 " &
                                      "OR IDTipoConto <> 0 AND IDTipoDocumento = 7 " &
                                      "OR IDTipoConto <> 0 AND IDTipoDocumento = 6 " &
                                      "OR IDTipoConto <> 0 AND IDTipoDocumento = 8 " &
                                      "OR IDTipoConto <> 0 AND IDTipoDocumento = 9 " &
                                      "OR IDTipoConto <> 0 AND IDTipoDocumento = 5 "
            cl._sql_comando(strSQLUpdate)
        End If

        'aggiorna scheda inetervento x aggiunta prezzo acquisto
        If NUmVersTabella <= 2921 Then
            ' Purchase prices are added to intervention cards only for databases at or below 2921.
            AggiornaPrezzoAcquistoInSkedaIntervento()
        End If


        'inserisce tipo documento scarico carburante
        Dim strSQLCheckInsert2021_1412 As String = "SELECT COUNT(*) FROM TipoDocumento WHERE IDTipoDOcumento = '21'"
        If cl._sqlScalar_int(strSQLCheckInsert2021_1412, Nothing) = 0 Then
            Dim StrInsertIn_TabDoc1412 As String = "INSERT INTO [TipoDocumento] ([IDTipoDocumento],[Descrizione],[Cod],[Abilitato])" & _
            "VALUES (21,N'Doc. Scarico Non Fiscale',N'E',1);"
            cl._sql_comando(StrInsertIn_TabDoc1412)
        End If

        'aggiornamenti x coge
        If verificaEsistColonnaInDB("TabPagamenti", "AssegnoIncassato") = False Then
            ' Both cheque columns are created together on the AssegnoIncassato check. All payments
            ' first become not cashed with an empty deposit date; paid payments of type 'Assegno'
            ' or 'Assegno circolare' are then marked cashed with DataPagamento as deposit date.
            CreaColonnaInDB("TabPagamenti", "AssegnoIncassato", "bit NULL")
            CreaColonnaInDB("TabPagamenti", "DataVersamentoAssegno", "nvarchar (30) NULL")
            cl._sql_comando("UPDATE TabPagamenti SET AssegnoIncassato = 'False' ")
            cl._sql_comando("UPDATE TabPagamenti SET DataVersamentoAssegno = '' ")
            ' AND is evaluated before OR, so the filter reads (Saldato and 'Assegno') or (Saldato
            ' and 'Assegno circolare'); an unpaid cheque stays not cashed with an empty date.
            cl._sql_comando("UPDATE TabPagamenti SET DataVersamentoAssegno = DataPagamento ,AssegnoIncassato = 'True' WHERE Saldato = 'True' AND TipoPagamento = 'Assegno' OR Saldato = 'True' AND TipoPagamento = 'Assegno circolare' ")
        End If

        'var x Totale Venduto in TabDocumenti
        If verificaEsistColonnaInDB("TabDocumenti", "TotaleVenduto") = False Then
            ' TotaleVenduto starts at 0 here; the totals below recompute it only on the run that
            ' also creates PercRicavo.
            CreaColonnaInDB("TabDocumenti", "TotaleVenduto", "[money] NULL")
            cl._sql_comando("UPDATE TabDocumenti SET TotaleVenduto = '0'")
        End If

        'var per percrentuale di ricavo
        If verificaEsistColonnaInDB("TabDocumenti", "PercRicavo") = False Then
            ' When PercRicavo is new, sold total, cost, margin and percentage are computed for
            ' document types 1, 2, 5, 6, 7 and 8 in that order, each statement reading the column
            ' the one before it wrote.
            CreaColonnaInDB("TabDocumenti", "PercRicavo", "decimal (18,3) NULL")
            cl._sql_comando("UPDATE TabDocumenti SET PercRicavo = '0'")

            ' The sold total is the sum of taxable amounts over detail lines with an account, plus
            ' PrezzoSpesa. A document with no such lines makes SUM return NULL, and NULL plus a
            ' number is NULL, so its TotaleVenduto becomes NULL.
            Dim strSQLTotaleVenduto As String = "UPDATE TabDocumenti " &
                                                "SET TotaleVenduto = (SELECT SUM(TotaleImponibile) AS SumVenduto FROM TabDocumenti_Dettaglio WHERE (IDDocumento = TabDocumenti.IDDocumento) AND (IDTipoConto <> 0)) + PrezzoSpesa  " &
                                                "WHERE TipoDocumento = 1 OR TipoDocumento = 2  OR TipoDocumento = 7 OR TipoDocumento = 6 OR TipoDocumento = 8 OR TipoDocumento = 5"
            cl._sql_comando(strSQLTotaleVenduto)

            ' The cost sums purchase price times quantity over every line of the document,
            ' including lines without an account, which the sold total above leaves out.
            Dim strSQLTotaleCosto As String = "UPDATE TabDocumenti " &
                              "SET TotaleCosto = (SELECT SUM(PrezzoAcquisto * Quantità) AS SumCosto FROM TabDocumenti_Dettaglio WHERE (IDDocumento = TabDocumenti.IDDocumento)) " &
                              "WHERE TipoDocumento = 1 OR TipoDocumento = 2  OR TipoDocumento = 7 OR TipoDocumento = 6 OR TipoDocumento = 8 OR TipoDocumento = 5"
            cl._sql_comando(strSQLTotaleCosto)

            ' Example: lines of 80 and 20 plus an expense of 10 give TotaleVenduto 110; a cost of
            ' 60 gives TotaleRicavo 50, and the next statement sets PercRicavo to (50 / 110) ×
            ' 100, about 45.45. Its filter skips totals of 0, and NULL totals also fail <> 0, so
            ' no division by zero occurs.
            Dim strSQLTotaleRicavo As String = "UPDATE TabDocumenti " &
                  "SET TotaleRicavo = TotaleVenduto - TotaleCosto " &
                  "WHERE TipoDocumento = 1 OR TipoDocumento = 2  OR TipoDocumento = 7 OR TipoDocumento = 6 OR TipoDocumento = 8 OR TipoDocumento = 5"
            cl._sql_comando(strSQLTotaleRicavo)

            'var x percentuale ricavo
            cl._sql_comando("UPDATE TabDocumenti SET PercRicavo = (TotaleRicavo / TotaleVenduto)* 100 WHERE TotaleVenduto <> 0")
        End If

        'AGGIORNA DIMENSIONE PER evitare OVERFLOW (modifica campi da [decimal](2, 2) NOT NULL to [decimal](18, 3) NOT NULL);
        AumentaDimETipoColonna("MovimentazioneArticoli", "Sconto1", "decimal (18,3)")
        ' decimal(18,3) keeps three decimals and up to fifteen integer digits, so a discount of
        ' 12.5 now fits where the former type could hold only values below 1.
        AumentaDimETipoColonna("MovimentazioneArticoli", "Sconto2", "decimal (18,3)")
        AumentaDimETipoColonna("MovimentazioneArticoli", "Sconto3", "decimal (18,3)")
        AumentaDimETipoColonna("TabDocumenti_Dettaglio", "Sconto1", "decimal (18,3)")
        AumentaDimETipoColonna("TabDocumenti_Dettaglio", "Sconto2", "decimal (18,3)")
        AumentaDimETipoColonna("TabDocumenti_Dettaglio", "Sconto3", "decimal (18,3)")

        'aggiornamento x movimento articoli
        cl._sql_comando("UPDATE MovimentazioneArticoli SET TipologiaConto = 'Rettifica quantità' WHERE Causale = 'Rettifica Quantità'")

        'AGGIORNA TABELLA SCADENZE TAGLIANDI E POI ELIMINA LE COLONNE DALLA TAB SCHEDA CLIENTI
        If verificaEsistTabellaInDB("TabVeicoli_TipoScadenze") = 0 Then
            ' The nine deadline types are inserted only on the run that creates this table. Their
            ' texts are the same labels the migration loop below writes into
            ' TabVeicoli_ScadenzeAuto.TipoScadenza, so the two tables correspond by description,
            ' not by id.
            Dim strCreate As String = "CREATE TABLE TabVeicoli_TipoScadenze ( [ID] [int] IDENTITY(1,1) NOT NULL, [TipoScadenza] [nvarchar](100) NULL) "

            Dim objds As New DataSet()
            ' The insert statements below run only after this create succeeds on the same run.
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")

            'inserisce le diciture predefinite
            Dim strInsert1 As String = "INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Assicurazione');"
            cl._sql_comando(strInsert1)
            Dim strInsert2 As String = "INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Bollo');"
            cl._sql_comando(strInsert2)
            Dim strInsert3 As String = "INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Revisione Bombola Gas');"
            cl._sql_comando(strInsert3)
            Dim strInsert4 As String = "INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Revisione');"
            cl._sql_comando(strInsert4)
            Dim strInsert5 As String = "INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Tagliando');"
            cl._sql_comando(strInsert5)
            Dim strInsert6 As String = "INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Cambio Olio');"
            cl._sql_comando(strInsert6)
            Dim strInsert7 As String = "INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Cambio Pneumatici');"
            cl._sql_comando(strInsert7)
            Dim strInsert8 As String = "INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Cambio Filtri');"
            cl._sql_comando(strInsert8)
            Dim strInsert9 As String = "INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Revisione Freni');"
            cl._sql_comando(strInsert9)
        End If

        If verificaEsistTabellaInDB("TabVeicoli_ScadenzeAuto") = False Then
            ' The old per-vehicle date columns are moved into rows of TabVeicoli_ScadenzeAuto only
            ' on the run that creates this table; once it exists, the whole migration and the
            ' column drops are skipped.
            Dim strCreate As String = "CREATE TABLE TabVeicoli_ScadenzeAuto ( [ID] [int] IDENTITY(1,1) NOT NULL, [IDVeicolo] [int] NULL, [TipoScadenza] [nvarchar](100) NULL, [DataScadenza] [datetime] NULL) "

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
            Dim IDVeicoloCliente As Integer
            Dim DsSchVeic As New DataSet
            ' Every vehicle card is loaded into memory once; the loop reads the old dates from
            ' this copy, so the drops after the loop cannot affect what it reads.
            DsSchVeic = cl._DataSet("SELECT * FROM TabVeicoli_SchedaCliente", "TabVeicoli_SchedaCliente")
            For i = 0 To DsSchVeic.Tables(0).Rows.Count - 1
                ' IDVeicoloCliente of the card becomes IDVeicolo in each new deadline row.
                IDVeicoloCliente = DsSchVeic.Tables(0).Rows(i)("IDVeicoloCliente")
                Dim strSQLCheck As String
                ' A vehicle that already has any deadline row is skipped entirely, so its rows are
                ' not duplicated.
                strSQLCheck = "SELECT COUNT(*) FROM TabVeicoli_ScadenzeAuto WHERE IDVeicolo = '" & IDVeicoloCliente & "'"

                If cl._sqlScalar_int(strSQLCheck, Nothing) = 0 Then
                    Dim varAssic, varBollo, varRevBomGas, varRevisione, varTagli, varOlio, varPneu, varFiltri, varRevFr As String
                    Dim VocScadenza As String
                    ' The DBNull test comes first with OrElse, so Len2 is reached only for
                    ' non-null values, and an empty string counts as no date. Example: a card with
                    ' only DataBollo and DataRevisione filled produces two rows, labelled 'Data
                    ' Bollo' and 'Data Revisione'.
                    If DsSchVeic.Tables(0).Rows(i)("DataAssicurazione") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(DsSchVeic.Tables(0).Rows(i)("DataAssicurazione")) = 0 Then
                        varAssic = Nothing
                    Else
                        varAssic = DsSchVeic.Tables(0).Rows(i)("DataAssicurazione")
                        VocScadenza = "Data Assicurazione"
                        ' The stored value goes into the SQL text with quotes doubled, and SQL
                        ' Server converts that text to datetime on insert, following the server's
                        ' date-format settings.
                        Dim strInsert2 As String = "INSERT INTO [TabVeicoli_ScadenzeAuto] ([IDVeicolo],[TipoScadenza],[DataScadenza])VALUES ('" & IDVeicoloCliente & "',N'" & VocScadenza & "','" & Replace(varAssic, "'", "''") & "');"
                        cl._sql_comando(strInsert2)
                    End If

                    If DsSchVeic.Tables(0).Rows(i)("DataBollo") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(DsSchVeic.Tables(0).Rows(i)("DataBollo")) = 0 Then
                        varBollo = Nothing
                    Else
                        varBollo = DsSchVeic.Tables(0).Rows(i)("DataBollo")
                        VocScadenza = "Data Bollo"
                        ' Each of the remaining columns follows the same rule: one row per
                        ' non-empty value, with the label matching the column.
                        Dim strInsert2 As String = "INSERT INTO [TabVeicoli_ScadenzeAuto] ([IDVeicolo],[TipoScadenza],[DataScadenza])" &
                         "VALUES ('" & IDVeicoloCliente & "',N'" & VocScadenza & "','" & Replace(varBollo, "'", "''") & "');"
                        cl._sql_comando(strInsert2)
                    End If

                    If DsSchVeic.Tables(0).Rows(i)("DataRevisioneBombolaGas") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(DsSchVeic.Tables(0).Rows(i)("DataRevisioneBombolaGas")) = 0 Then
                        varRevBomGas = Nothing
                    Else
                        varRevBomGas = DsSchVeic.Tables(0).Rows(i)("DataRevisioneBombolaGas")
                        VocScadenza = "Data Revisione Bombola Gas"
                        Dim strInsert2 As String = "INSERT INTO [TabVeicoli_ScadenzeAuto] ([IDVeicolo],[TipoScadenza],[DataScadenza])VALUES ('" & IDVeicoloCliente & "',N'" & VocScadenza & "','" & Replace(varRevBomGas, "'", "''") & "');"
                        cl._sql_comando(strInsert2)
                    End If

                    If DsSchVeic.Tables(0).Rows(i)("DataRevisione") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(DsSchVeic.Tables(0).Rows(i)("DataRevisione")) = 0 Then
                        varRevisione = Nothing
                    Else
                        varRevisione = DsSchVeic.Tables(0).Rows(i)("DataRevisione")
                        VocScadenza = "Data Revisione"
                        Dim strInsert2 As String = "INSERT INTO [TabVeicoli_ScadenzeAuto] ([IDVeicolo],[TipoScadenza],[DataScadenza])VALUES ('" & IDVeicoloCliente & "',N'" & VocScadenza & "','" & Replace(varRevisione, "'", "''") & "');"
                        cl._sql_comando(strInsert2)
                    End If

                    If DsSchVeic.Tables(0).Rows(i)("DataTagliando") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(DsSchVeic.Tables(0).Rows(i)("DataTagliando")) = 0 Then
                        varTagli = Nothing
                    Else
                        varTagli = DsSchVeic.Tables(0).Rows(i)("DataTagliando")
                        VocScadenza = "Data Tagliando"
                        Dim strInsert2 As String = "INSERT INTO [TabVeicoli_ScadenzeAuto] ([IDVeicolo],[TipoScadenza],[DataScadenza])VALUES ('" & IDVeicoloCliente & "',N'" & VocScadenza & "','" & Replace(varTagli, "'", "''") & "');"
                        cl._sql_comando(strInsert2)
                    End If

                    If DsSchVeic.Tables(0).Rows(i)("DataCambioOlio") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(DsSchVeic.Tables(0).Rows(i)("DataCambioOlio")) = 0 Then
                        varOlio = Nothing
                    Else
                        varOlio = DsSchVeic.Tables(0).Rows(i)("DataCambioOlio")
                        VocScadenza = "Data Cambio Olio"
                        Dim strInsert2 As String = "INSERT INTO [TabVeicoli_ScadenzeAuto] ([IDVeicolo],[TipoScadenza],[DataScadenza])VALUES ('" & IDVeicoloCliente & "',N'" & VocScadenza & "','" & Replace(varOlio, "'", "''") & "');"
                        cl._sql_comando(strInsert2)
                    End If

                    If DsSchVeic.Tables(0).Rows(i)("DataCambioPneumatici") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(DsSchVeic.Tables(0).Rows(i)("DataCambioPneumatici")) = 0 Then
                        varPneu = Nothing
                    Else
                        varPneu = DsSchVeic.Tables(0).Rows(i)("DataCambioPneumatici")
                        VocScadenza = "Data Cambio Pneumatici"
                        Dim strInsert2 As String = "INSERT INTO [TabVeicoli_ScadenzeAuto] ([IDVeicolo],[TipoScadenza],[DataScadenza])VALUES ('" & IDVeicoloCliente & "',N'" & VocScadenza & "','" & Replace(varPneu, "'", "''") & "');"
                        cl._sql_comando(strInsert2)
                    End If

                    If DsSchVeic.Tables(0).Rows(i)("DataCambioFiltri") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(DsSchVeic.Tables(0).Rows(i)("DataCambioFiltri")) = 0 Then
                        varFiltri = Nothing
                    Else
                        varFiltri = DsSchVeic.Tables(0).Rows(i)("DataCambioFiltri")
                        VocScadenza = "Data Cambio Filtri"
                        Dim strInsert2 As String = "INSERT INTO [TabVeicoli_ScadenzeAuto] ([IDVeicolo],[TipoScadenza],[DataScadenza])VALUES ('" & IDVeicoloCliente & "',N'" & VocScadenza & "','" & Replace(varFiltri, "'", "''") & "');"
                        cl._sql_comando(strInsert2)
                    End If

                    If DsSchVeic.Tables(0).Rows(i)("DataRevisioneFreni") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(DsSchVeic.Tables(0).Rows(i)("DataRevisioneFreni")) = 0 Then
                        varRevFr = Nothing
                    Else
                        varRevFr = DsSchVeic.Tables(0).Rows(i)("DataRevisioneFreni")
                        VocScadenza = "Data Revisione Freni"
                        Dim strInsert2 As String = "INSERT INTO [TabVeicoli_ScadenzeAuto] ([IDVeicolo],[TipoScadenza],[DataScadenza])VALUES ('" & IDVeicoloCliente & "',N'" & VocScadenza & "','" & Replace(varRevFr, "'", "''") & "');"
                        cl._sql_comando(strInsert2)
                    End If

                End If
            Next

            ''''aggiorna campi date nvarchar(10) a datetime in TabVeicoli_SchedaCliente
            If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "DataAssicurazione") = 1 Then
                ''elimina i campi
                EliminaColonnaInDB("TabVeicoli_SchedaCliente", "DataAssicurazione")
                ' The nine old date columns are dropped only here, after the loop has read every
                ' card; the DataAssicurazione check stands for all of them, since they are removed
                ' together.
                EliminaColonnaInDB("TabVeicoli_SchedaCliente", "DataBollo")
                EliminaColonnaInDB("TabVeicoli_SchedaCliente", "DataRevisioneBombolaGas")
                EliminaColonnaInDB("TabVeicoli_SchedaCliente", "DataRevisione")
                EliminaColonnaInDB("TabVeicoli_SchedaCliente", "DataTagliando")
                EliminaColonnaInDB("TabVeicoli_SchedaCliente", "DataCambioOlio")
                EliminaColonnaInDB("TabVeicoli_SchedaCliente", "DataCambioPneumatici")
                EliminaColonnaInDB("TabVeicoli_SchedaCliente", "DataCambioFiltri")
                EliminaColonnaInDB("TabVeicoli_SchedaCliente", "DataRevisioneFreni")
            End If

        End If



        If NUmVersTabella <= 2925 Then
            ' _AggiornaMostraScadenza(True) runs under this gate and again under the 2926 gate, so
            ' a database at 2925 or below calls it twice.
            _AggiornaMostraScadenza(True)
            ' Empty deposit dates become NULL before the column turns into datetime, because SQL
            ' Server converts an empty string to its base datetime value rather than to NULL.
            cl._sql_comando("UPDATE TabPagamenti SET DataVersamentoAssegno = NULL WHERE DataVersamentoAssegno = N'' ")
            AumentaDimETipoColonna("TabPagamenti", "DataVersamentoAssegno", "datetime")
        End If

        Dim stramun As String
        ' Runs on every call: contacts that are both customer and supplier and still on price list
        ' 0 move to list 1.
        stramun = "UPDATE ANAGRAFICA SET [Listino] = '1' WHERE bitCliente = 'true' AND  bitFornitore = 'true' AND Listino = '0' "
        cl._sql_comando(stramun)

        If NUmVersTabella <= 2926 Then
            _AggiornaMostraScadenza(True)
        End If

        ''''aggiunge tabella per contratto compravendita
        If verificaEsistTabellaInDB("TabContrattiCompravendita") = False Then
            ' The sales-contract table is created once with buyer, seller, vehicle, guarantee and
            ' payment fields. DataStipulaContratto is the only NOT NULL data column, so every
            ' insert must supply a signing date.
            Dim strCreate As String = "CREATE TABLE [TabContrattiCompravendita]( " &
                                        "[IDContratto] [int] IDENTITY(1,1) NOT NULL, " &
                                        "[NumContratto] [int] NULL, " &
                                        "[Numerazione] [nvarchar](50) NULL, " &
                                        "[DataStipulaContratto] [datetime] NOT NULL, " &
                                        "[LuogoStipula] [nvarchar](200) NULL, " &
                                        "[TipoContratto] [nvarchar](50) NULL, " &
                                        "[NominativoAcquirente] [nvarchar](300) NULL, " &
                                        "[NominativoVenditore] [nvarchar](300) NULL, " &
                                        "[CodFiscaleAcquirente] [nvarchar](50) NULL, " &
                                        "[CodFiscaleVenditore] [nvarchar](50) NULL, " &
                                        "[PivaAcquirente] [nvarchar](50) NULL, " &
                                        "[PivaVenditore] [nvarchar](50) NULL, " &
                                        "[DataNascitaAcquirente] [nvarchar](10) NULL, " &
                                        "[DataNascitaVenditore] [nvarchar](10) NULL, " &
                                        "[LuogoNascitaAcquirente] [nvarchar](300) NULL, " &
                                        "[LuogoNascitaVenditore] [nvarchar](300) NULL, " &
                                        "[TipoENumDocIDentitàVenditore] [nvarchar](300) NULL, " &
                                        "[TipoENumDocIDentitàAcquirente] [nvarchar](300) NULL, " &
                                        "[IndirizzoAcquirente] [nvarchar](300) NULL, " &
                                        "[IndirizzoVenditore] [nvarchar](300) NULL, " &
                                        "[CittàAcquirente] [nvarchar](300) NULL, " &
                                        "[CittàVenditore] [nvarchar](300) NULL, " &
                                        "[ProvinciaAcquirente] [nvarchar](50) NULL, " &
                                        "[ProvinciaVenditore] [nvarchar](50) NULL, " &
                                        "[CapAcquirente] [nvarchar](10) NULL, " &
                                        "[CapVenditore] [nvarchar](10) NULL, " &
                                        "[TelefonoAcquirente] [nvarchar](50) NULL, " &
                                        "[TelefonoVenditore] [nvarchar](50) NULL, " &
                                        "[CellulareAcquirente] [nvarchar](50) NULL, " &
                                        "[CellulareVenditore] [nvarchar](50) NULL, " &
                                        "[EmailVenditore] [nvarchar](50) NULL, " &
                                        "[EmailAcquirente] [nvarchar](50) NULL, " &
                                        "[IDVeicolo] [int] NULL, " &
                                        "[Impegnato] [bit] NULL, " &
                                        "[Venduto] [bit] NULL, " &
                                        "[TipoVeicolo] [nvarchar](50) NULL, " &
                                        "[Marca] [nvarchar](50) NULL, " &
                                        "[ModelloAutomezzo] [nvarchar](50) NULL, " &
                                        "[NumTarga] [nvarchar](50) NULL, " &
                                        "[NumTelaio] [nvarchar](50) NULL, " &
                                        "[NumLIbrettoCircolazione] [nvarchar](50) NULL, " &
                                        "[NumCertificatoProprietà] [nvarchar](50) NULL, " &
                                        "[Alimentazione] [nvarchar](50) NULL, " &
                                        "[Colore] [nvarchar](50) NULL, " &
                                        "[KmPercorsi] [nvarchar](50) NULL, " &
                                        "[Cilindrata] [nvarchar](50) NULL, " &
                                        "[DataImmatricolazione] [nvarchar](50) NULL, " &
                                        "[DataUltimaRevisione] [nvarchar](50) NULL, " &
                                        "[DataProssimaRevisione] [nvarchar](50) NULL, " &
                                        "[DataUltimoTagliando] [nvarchar](50) NULL, " &
                                        "[ProvenienzaEstera] [nvarchar](10) NULL, " &
                                        "[Accessori] [nvarchar](max) NULL, " &
                                        "[InGaranzia] [bit] NULL, " &
                                        "[DataScadenzaGaranzia] [nvarchar](10) NULL, " &
                                        "[ProlungaGaranzia] [bit] NULL, " &
                                        "[NumProprietariPrecedenti] [nvarchar](10) NULL, " &
                                        "[StatoConservazioneAutomezzo] [nvarchar](200) NULL, " &
                                        "[ModalitàPagamento] [nvarchar](300) NULL, " &
                                        "[Prezzo] [money] NULL, " &
                                        "[ImportoCauzione] [money] NULL, " &
                                        "[ForoDiCompetenza] [nvarchar](300) NULL," &
                                        "[Annotazioni] [nvarchar](max) NULL, " &
                                        "[LuogoConsegna] [nvarchar](200) NULL, " &
                                        "[DataConsegna] [nvarchar](30) NULL, " &
                                        "[OraConsegna] [nvarchar](30) NULL" &
                                        ")"

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If

        'MODIFICA STRUTTURA MARKETING
        If verificaEsistTabellaInDB("TabMarketing") = 1 Then

            ' The old marketing table is dropped whenever present; none of its rows are copied
            ' into the tables created below.
            EliminaTabella("TabMarketing")
        End If

        'CREA TABELLE PER MARKETING=========================================
        If verificaEsistTabellaInDB("TabModelliEmail") = 0 Then
            Dim strCreate As String = "CREATE TABLE [TabModelliEmail]( " &
                                        "[ID] [int] IDENTITY(1,1) NOT NULL, " &
                                        "[ModelloEmail] [nvarchar](300) NULL, " &
                                        "[Oggetto] [nvarchar](300) NULL, " &
                                        "[TestoEmail] [nvarchar] (max) NULL, " &
                                        "[PathPredefinitoAllegato] [nvarchar] (max) NULL)"

            Dim objds As New DataSet()
            ' InsertModelli is called right after creation, so the template rows are added only to
            ' a freshly created table.
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")

            'esegue subito un insert in tabella per gli oggetti
            InsertModelli()
        End If

        'CREA TABELLE PER SERVER EMAIL==========================================================
        If verificaEsistTabellaInDB("TabServerEmail") = 0 Then
            ' TabServerEmail is created once, and on that same run the SMTP settings held in
            ' AZIENDA are copied into it. The old AZIENDA columns are dropped further down, so the
            ' copy has to happen here first.
            Dim strCreate As String = "CREATE TABLE [TabServerEmail]( " &
                                    "[IDServerPosta] [int] IDENTITY(1,1) NOT NULL, " &
                                    "[DescrizioneAccount] [nvarchar](50) NULL, " &
                                    "[DestinatariPredefinitiCcn] [nvarchar](4000) NULL, " &
                                    "[DestinatariPredefiniti] [nvarchar](4000) NULL, " &
                                    "[Username] [nvarchar](50) NULL, " &
                                    "[Password] [nvarchar](50) NULL, " &
                                    "[ServerSMTP] [nvarchar] (50) NULL, " &
                                    "[PortaSMTP] [nvarchar](10) NULL, " &
                                    "[EnableSSL] [bit] NULL, " &
                                    "[Credenziali] [bit] NULL, " &
                                    "[ConfermaDiLettura] [bit] NULL, " &
                                    "[EmailMIttente] [nvarchar](100) NULL, " &
                                    "[NomeMittente] [nvarchar](300) NULL, " &
                                    "[Predefinito] [bit] NULL" &
                                    ")"

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")

            '''''inserisce il dati che erano salvati prima in azienda
            Dim dtstypath As String
            ' A non-zero length from Len2 counts as True; a blank SQL_ServerSmtpPredef leaves the
            ' server name as an empty string.
            If VerificaLunghezzaNulla.Len2(SQL_ServerSmtpPredef) Then
                dtstypath = Trim(SQL_ServerSmtpPredef)
            Else
                dtstypath = ""
            End If

            ' Only databases that still have Username_Mail in AZIENDA carry settings to copy;
            ' otherwise the new table stays empty.
            If verificaEsistColonnaInDB("AZIENDA", "Username_Mail") = 1 Then
                Dim DsAZ As DataSet = ModSQL_TabAZIENDA.DSAziendaCorrente()
                Dim Mailmitt, nomeMitt, strUser, strPsw, strPorta As String
                Dim bitSSL, Credenziali, Confermalett As Boolean
                For i = 0 To DsAZ.Tables(0).Rows.Count - 1
                    nomeMitt = Trim(DsAZ.Tables(0).Rows(i)("Denominazione").ToString)
                    ' Each field read turns DBNull into '' or False, so none of the parameters
                    ' below receive DBNull.
                    If DsAZ.Tables(0).Rows(i)("Email") Is DBNull.Value Then Mailmitt = "" Else Mailmitt = Trim(DsAZ.Tables(0).Rows(i)("Email"))
                    If DsAZ.Tables(0).Rows(i)("Username_Mail") Is DBNull.Value Then strUser = "" Else strUser = Trim(DsAZ.Tables(0).Rows(i)("Username_Mail"))
                    If DsAZ.Tables(0).Rows(i)("Password_Mail") Is DBNull.Value Then strPsw = "" Else strPsw = Trim(DsAZ.Tables(0).Rows(i)("Password_Mail"))
                    If DsAZ.Tables(0).Rows(i)("Porta_Servizio_Mail") Is DBNull.Value Then strPorta = "" Else strPorta = Trim(DsAZ.Tables(0).Rows(i)("Porta_Servizio_Mail"))
                    If DsAZ.Tables(0).Rows(i)("SSL_Mail") Is DBNull.Value Then bitSSL = False Else bitSSL = DsAZ.Tables(0).Rows(i)("SSL_Mail")

                    ' Companies whose mail username is empty are skipped, so no server row is
                    ' created for them.
                    If VerificaLunghezzaNulla.Len2(strUser) Then

                        ' A blank row with Predefinito 1 is inserted first and then filled by the
                        ' parameterised update, which picks its target rows by the Predefinito
                        ' flag rather than by a new id.
                        Dim sql As String = "INSERT INTO [TabServerEmail] ([DescrizioneAccount],[DestinatariPredefinitiCcn], [DestinatariPredefiniti], [Username], [Password], [ServerSMTP], [PortaSMTP], [EnableSSL], [Credenziali], [ConfermaDiLettura], [EmailMIttente], [NomeMittente], [Predefinito]) " &
                                        " VALUES (N'', N'', N'', N'', N'', N'', N'', 0, 0, 0, N'', N'', 1);"
                        cl._sql_comando(sql)

                        Dim Impostazione_predefinita As Boolean = True ''''se si segna il server cpome predefinito ..nn ha senso farlo sql per aggiornamento.
                        ' The credential and read-receipt flags, the account name and the default
                        ' recipients start as False or empty, since the old AZIENDA columns held
                        ' no such values.
                        Credenziali = False
                        Confermalett = False

                        Dim DescrizioneAccount, DestinatariPredefinitiCcn, DestinatariPredefiniti As String
                        DescrizioneAccount = ""
                        DestinatariPredefinitiCcn = ""
                        DestinatariPredefiniti = ""

                        'fun_Update
                        Dim vsqlUpd_2 As String = "UPDATE TabServerEmail " &
                                              " SET [Username] = @Username" &
                                              " ,[Password] = @Password" &
                                              " ,[ServerSMTP] = @ServerSMTP" &
                                              " ,[PortaSMTP] = @PortaSMTP" &
                                              " ,[EnableSSL] = @EnableSSL" &
                                              " ,[Credenziali] = @Credenziali" &
                                              " ,[ConfermaDiLettura] = @ConfermaDiLettura" &
                                              " ,[EmailMIttente] = @EmailMIttente" &
                                              " ,[NomeMittente] = @NomeMittente" &
                                              " ,[DescrizioneAccount] = @DescrizioneAccount" &
                                              " ,[DestinatariPredefiniti] = @DestinatariPredefiniti" &
                                              " ,[DestinatariPredefinitiCcn] = @DestinatariPredefinitiCcn" &
                                          " WHERE Predefinito = '" & Impostazione_predefinita & "'"

                        ' The update runs on its own connection from strConnServer, closed when
                        ' the Using block ends. Concatenated into the WHERE, the Boolean becomes
                        ' the text True, which SQL Server converts to bit 1, matching the row
                        ' inserted above.
                        Using sqlConnection1 As New SqlConnection(strConnServer)
                            Dim myCommand_Upd As New SqlCommand(vsqlUpd_2, sqlConnection1)
                            ' AddWithValue takes the SQL type from each .NET value, so the
                            ' Booleans go as bit and the strings as nvarchar.
                            myCommand_Upd.Parameters.AddWithValue("@DescrizioneAccount", DescrizioneAccount)
                            myCommand_Upd.Parameters.AddWithValue("@Username", strUser)
                            myCommand_Upd.Parameters.AddWithValue("@Password", strPsw)
                            myCommand_Upd.Parameters.AddWithValue("@ServerSMTP", dtstypath)
                            myCommand_Upd.Parameters.AddWithValue("@PortaSMTP", strPorta)
                            myCommand_Upd.Parameters.AddWithValue("@EnableSSL", bitSSL)
                            myCommand_Upd.Parameters.AddWithValue("@Credenziali", Credenziali)
                            myCommand_Upd.Parameters.AddWithValue("@ConfermaDiLettura", Confermalett)
                            myCommand_Upd.Parameters.AddWithValue("@EmailMIttente", Mailmitt)
                            myCommand_Upd.Parameters.AddWithValue("@NomeMittente", nomeMitt)
                            myCommand_Upd.Parameters.AddWithValue("@DestinatariPredefiniti", DestinatariPredefiniti)
                            myCommand_Upd.Parameters.AddWithValue("@DestinatariPredefinitiCcn", DestinatariPredefinitiCcn)

                            sqlConnection1.Open()
                            myCommand_Upd.ExecuteNonQuery()
                        End Using
                    End If
                Next
            End If

        End If


        'ELIMINA I VECCHI CAMPI SMTP DA AZIENDE
        If verificaEsistColonnaInDB("AZIENDA", "Username_Mail") = 1 Then
            ' Runs after the copy above on any database that still has the old columns; the check
            ' is made on Username_Mail and the other three columns are dropped with it.
            EliminaColonnaInDB("AZIENDA", "Username_Mail")
            EliminaColonnaInDB("AZIENDA", "Password_Mail")
            EliminaColonnaInDB("AZIENDA", "Porta_Servizio_Mail")
            EliminaColonnaInDB("AZIENDA", "SSL_Mail")
        End If

        '=======ELIMINA TableMesi
        If verificaEsistTabellaInDB("TabMesi") = 1 Then
            ' Old month, vehicle and vehicle-sale tables are dropped on any run where they are
            ' present.
            EliminaTabella("TabMesi")
        End If

        'ELIMINA VECCHIE TABELLE PER AUTOMEZZI
        If verificaEsistTabellaInDB("TabVeicoli_Automezzi") = 1 Then
            EliminaTabella("TabVeicoli_Automezzi")
        End If

        'x gestione automezzi
        If verificaEsistTabellaInDB("TabVeicolo_Vendita") = 1 Then
            EliminaTabella("TabVeicolo_Vendita")
        End If

        If verificaEsistTabellaInDB("TabVeicoloVendita_Dettaglio") = 1 Then
            EliminaTabella("TabVeicoloVendita_Dettaglio")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "CFront1") = False Then
            ' All 22 side-position columns are created together when CFront1 is absent and are
            ' left NULL.
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CFront1", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CFront2", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CFront3", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CFront4", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CFront5", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CBack1", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CBack2", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CBack3", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CBack4", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CBack5", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CLeft1", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CLeft2", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CLeft3", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CLeft4", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CLeft5", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CLeft6", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CRight1", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CRight2", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CRight3", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CRight4", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CRight5", "[nvarchar](300) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CRight6", "[nvarchar](300) NULL")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "InVendita") = False Then
            ' InVendita, Impegnato and Venduto each start False on existing vehicle cards, each in
            ' its own guard, so one can be added without the others.
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "InVendita", "[bit] NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET InVendita = 'False'")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "Impegnato") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "Impegnato", "[bit] NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET Impegnato = 'False'")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "Venduto") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "Venduto", "[bit] NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET Venduto = 'False'")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "NumLIbrettoCircolazione") = False Then
            ' The registration, ownership-certificate and sale-price columns are created together
            ' on the NumLIbrettoCircolazione check and filled with '' and 0.
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "NumLIbrettoCircolazione", "[nvarchar](50) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "NumCertificatoProprietà", "[nvarchar](50) NULL")
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "PrezzoVendita", "[money] NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET NumLIbrettoCircolazione = ''")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET NumCertificatoProprietà = ''")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET PrezzoVendita = '0'")
        End If

        ' These widenings run on every call. TabContrattiCompravendita is always present at this
        ' point, because the creation above runs whenever it is absent.
        AumentaDimETipoColonna("TabContrattiCompravendita", "Prezzo", "[money] NULL")
        AumentaDimETipoColonna("TabContrattiCompravendita", "ImportoCauzione", "[money] NULL")
        AumentaDimETipoColonna("TabVeicoli_SchedaCliente", "PrezzoAcquisto", "[money] NULL")

        ' Each contract column is guarded both by the table check and by its own column check, so
        ' older copies of the table that lack a column receive it with a False, '' or 0 fill.
        If verificaEsistTabellaInDB("TabContrattiCompravendita") = 1 Then

            If verificaEsistColonnaInDB("TabContrattiCompravendita", "IDVeicolo") = False Then
                CreaColonnaInDB("TabContrattiCompravendita", "IDVeicolo", "[int] NULL")
                cl._sql_comando("UPDATE TabContrattiCompravendita SET IDVeicolo = '0'")
            End If

            If verificaEsistColonnaInDB("TabContrattiCompravendita", "Impegnato") = False Then
                CreaColonnaInDB("TabContrattiCompravendita", "Impegnato", "[bit] NULL")
                cl._sql_comando("UPDATE TabContrattiCompravendita SET Impegnato = 'False'")
            End If

            If verificaEsistColonnaInDB("TabContrattiCompravendita", "Venduto") = False Then
                CreaColonnaInDB("TabContrattiCompravendita", "Venduto", "[bit] NULL")
                cl._sql_comando("UPDATE TabContrattiCompravendita SET Venduto = 'False'")
            End If

        End If

        If verificaEsistTabellaInDB("TabContrattiCompravendita") = 1 Then
            If verificaEsistColonnaInDB("TabContrattiCompravendita", "PivaAcquirente") = False Then
                CreaColonnaInDB("TabContrattiCompravendita", "PivaAcquirente", "[nvarchar] (50) NULL")
                cl._sql_comando("UPDATE TabContrattiCompravendita SET PivaAcquirente = ''")
            End If
        End If

        If verificaEsistTabellaInDB("TabContrattiCompravendita") = 1 Then
            If verificaEsistColonnaInDB("TabContrattiCompravendita", "PivaVenditore") = False Then
                CreaColonnaInDB("TabContrattiCompravendita", "PivaVenditore", "[nvarchar] (50) NULL")
                cl._sql_comando("UPDATE TabContrattiCompravendita SET PivaVenditore = ''")
            End If
        End If

        If verificaEsistTabellaInDB("TabContrattiCompravendita") = 1 Then
            If verificaEsistColonnaInDB("TabContrattiCompravendita", "InGaranzia") = False Then
                CreaColonnaInDB("TabContrattiCompravendita", "InGaranzia", "[bit] NULL")
                cl._sql_comando("UPDATE TabContrattiCompravendita SET InGaranzia = 'False'")
            End If
        End If
        If verificaEsistTabellaInDB("TabContrattiCompravendita") = 1 Then
            If verificaEsistColonnaInDB("TabContrattiCompravendita", "ProlungaGaranzia") = False Then
                CreaColonnaInDB("TabContrattiCompravendita", "ProlungaGaranzia", "[bit] NULL")
                cl._sql_comando("UPDATE TabContrattiCompravendita SET ProlungaGaranzia = 'False'")
            End If
        End If
        If verificaEsistTabellaInDB("TabContrattiCompravendita") = 1 Then
            If verificaEsistColonnaInDB("TabContrattiCompravendita", "DataScadenzaGaranzia") = False Then
                ' DataScadenzaGaranzia is added without a fill and stays NULL on existing
                ' contracts.
                CreaColonnaInDB("TabContrattiCompravendita", "DataScadenzaGaranzia", "[nvarchar](10) NULL")
            End If
        End If

        '''FATTURA PA======================================================================

        'codifiche 8 novembre 2022
        Dim strSQLCheckIdMod As String
        ' Payment coding MP22 is inserted only when no row with that code exists.
        strSQLCheckIdMod = " SELECT COUNT(*) FROM TabCodificaFattPA WHERE Codifica  = 'MP22'"

        If cl._sqlScalar_int(strSQLCheckIdMod, Nothing) = 0 Then
            Dim strSQLInsert As String = "INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica]) VALUES (N'MP22', N'Trattenuta su somme già riscosse', N'MP')"
            cl._sql_comando(strSQLInsert)
        End If
        Dim strSQLCheckIdMod_1 As String
        ' The two placeholder payment methods have an empty code, so they are looked up by
        ' description and type rather than by Codifica.
        strSQLCheckIdMod_1 = " SELECT COUNT(*) FROM TabCodificaFattPA WHERE Descrizione = 'Non definito' AND TipoCodifica  = 'MP'"

        If cl._sqlScalar_int(strSQLCheckIdMod_1, Nothing) = 0 Then
            Dim strSQLInsert_1 As String = "INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica]) VALUES (N'', N'Non definito', N'MP')"
            cl._sql_comando(strSQLInsert_1)
        End If

        Dim strSQLCheckIdMod_2 As String
        strSQLCheckIdMod_2 = " SELECT COUNT(*) FROM TabCodificaFattPA WHERE Descrizione = 'Altro...' AND TipoCodifica  = 'MP'"

        If cl._sqlScalar_int(strSQLCheckIdMod_2, Nothing) = 0 Then
            Dim strSQLInsert_2 As String = "INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica]) VALUES (N'', N'Altro...', N'MP')"
            cl._sql_comando(strSQLInsert_2)
        End If

        ''aggiornamento descrizioni tipo modalità pagamento
        Dim SqlUpdTPPag As String
        ' The four updates rewrite lower-case payment descriptions in capitalised form; whether
        ' the filter also matches other casings depends on the column collation.
        SqlUpdTPPag = "UPDATE TabCodificaFattPA " &
                       "SET [Descrizione] = 'Contanti' " &
                       "WHERE TipoCodifica = 'MP' AND  Descrizione = 'contanti' "
        cl._sql_comando(SqlUpdTPPag)

        Dim SqlUpdTPPagA As String
        SqlUpdTPPagA = "UPDATE TabCodificaFattPA " &
                       "SET [Descrizione] = 'Assegno' " &
                       "WHERE TipoCodifica = 'MP' AND  Descrizione = 'assegno' "
        cl._sql_comando(SqlUpdTPPagA)

        Dim SqlUpdTPPagAC As String
        SqlUpdTPPagAC = "UPDATE TabCodificaFattPA " &
                       "SET [Descrizione] = 'Assegno circolare' " &
                       "WHERE TipoCodifica = 'MP' AND  Descrizione = 'assegno circolare' "
        cl._sql_comando(SqlUpdTPPagAC)

        Dim SqlUpdTPPagB As String
        SqlUpdTPPagB = "UPDATE TabCodificaFattPA " &
                       "SET [Descrizione] = 'Bonifico' " &
                       "WHERE TipoCodifica = 'MP' AND  Descrizione = 'bonifico' "
        cl._sql_comando(SqlUpdTPPagB)

        If verificaEsistColonnaInDB("ANAGRAFICA", "PEC") = False Then
            ' PEC starts as an empty string for every contact.
            CreaColonnaInDB("ANAGRAFICA", "PEC", "nvarchar(300) NULL")
            cl._sql_comando("UPDATE ANAGRAFICA SET PEC = ''")
        End If

        Dim SqlDeleteTabNum As String
        ' Runs every time and removes the numbering reference rows for FATTPA.
        SqlDeleteTabNum = "DELETE FROM TabRifCodici WHERE Riferimento ='FATTPA'"
        cl._sql_comando(SqlDeleteTabNum)


        ' Each electronic-invoice column is added in its own guard and filled with an empty
        ' string, so existing rows read back '' instead of NULL.
        If verificaEsistColonnaInDB("TabElencoFAtturePA", "CausaleFatturaPA") = False Then
            CreaColonnaInDB("TabElencoFAtturePA", "CausaleFatturaPA", "[nvarchar] (300) NULL")
            cl._sql_comando("UPDATE TabElencoFAtturePA SET CausaleFatturaPA = ''")
        End If

        ''aggiunge campi per dati vari
        If verificaEsistColonnaInDB("TabElencoFAtturePA", "CIG") = False Then
            CreaColonnaInDB("TabElencoFAtturePA", "CIG", "[nvarchar] (300) NULL")
            cl._sql_comando("UPDATE TabElencoFAtturePA SET CIG = ''")
        End If

        If verificaEsistColonnaInDB("TabElencoFAtturePA", "CUP") = False Then
            CreaColonnaInDB("TabElencoFAtturePA", "CUP", "[nvarchar] (300) NULL")
            cl._sql_comando("UPDATE TabElencoFAtturePA SET CUP = ''")
        End If

        If verificaEsistColonnaInDB("TabElencoFAtturePA", "CondizioniPagamento") = False Then
            CreaColonnaInDB("TabElencoFAtturePA", "CondizioniPagamento", "[nvarchar] (300) NULL")
            cl._sql_comando("UPDATE TabElencoFAtturePA SET CondizioniPagamento = ''")
        End If

        If verificaEsistColonnaInDB("TabElencoFAtturePA", "DocDiRiferimento") = False Then
            CreaColonnaInDB("TabElencoFAtturePA", "DocDiRiferimento", "[nvarchar] (300) NULL")
            cl._sql_comando("UPDATE TabElencoFAtturePA SET DocDiRiferimento = ''")
        End If

        If verificaEsistColonnaInDB("TabElencoFAtturePA", "EsigibilitàIVA") = False Then
            CreaColonnaInDB("TabElencoFAtturePA", "EsigibilitàIVA", "[nvarchar] (300) NULL")
            cl._sql_comando("UPDATE TabElencoFAtturePA SET EsigibilitàIVA = ''")
        End If

        If verificaEsistColonnaInDB("TabElencoFAtturePA", "Natura") = False Then
            CreaColonnaInDB("TabElencoFAtturePA", "Natura", "[nvarchar] (300) NULL")
            cl._sql_comando("UPDATE TabElencoFAtturePA SET Natura = ''")
        End If

        If verificaEsistColonnaInDB("TabElencoFAtturePA", "CausalePagamRitenuta") = False Then
            CreaColonnaInDB("TabElencoFAtturePA", "CausalePagamRitenuta", "[nvarchar] (300) NULL")
            cl._sql_comando("UPDATE TabElencoFAtturePA SET CausalePagamRitenuta = ''")
        End If

        If verificaEsistColonnaInDB("TabElencoFAtturePA", "TipoRitenuta") = False Then
            CreaColonnaInDB("TabElencoFAtturePA", "TipoRitenuta", "[nvarchar] (300) NULL")
            cl._sql_comando("UPDATE TabElencoFAtturePA SET TipoRitenuta = ''")
        End If


        If verificaEsistColonnaInDB("TabCodificaFattPA", "predefinito") = False Then
            ' predefinito starts False for every coding right after creation.
            CreaColonnaInDB("TabCodificaFattPA", "predefinito", "bit NULL")
            cl._sql_comando("UPDATE TabCodificaFattPA SET predefinito = 'False'")
        End If

        If verificaEsistColonnaInDB("TabElencoFAtturePA", "NumDocRiferim") = False Then
            CreaColonnaInDB("TabElencoFAtturePA", "NumDocRiferim", "[nvarchar] (100) NULL")
            cl._sql_comando("UPDATE TabElencoFAtturePA SET NumDocRiferim = ''")
        End If

        If verificaEsistColonnaInDB("TabElencoFAtturePA", "DataDocRiferim") = False Then
            CreaColonnaInDB("TabElencoFAtturePA", "DataDocRiferim", "[nvarchar] (100) NULL")
            cl._sql_comando("UPDATE TabElencoFAtturePA SET DataDocRiferim = ''")
        End If

        If verificaEsistColonnaInDB("AZIENDA", "CapitaleSociale") = False Then
            CreaColonnaInDB("AZIENDA", "CapitaleSociale", "[nvarchar] (100) NULL")
            cl._sql_comando("UPDATE AZIENDA SET CapitaleSociale = ''")
        End If

        ' Runs every time and deletes payment methods whose description is NULL.
        cl._sql_comando("DELETE FROM TabModalitaPagamento WHERE descrizione is Null")

        ' Runs every time and resets the description of document type 12.
        cl._sql_comando("UPDATE TipoDocumento SET Descrizione = 'Nota di Credito' WHERE IDTipoDocumento = '12'")

        'aggiunge colonna con codice Natura a tabella codici iva per allinearsi con gestione ufficiale
        If verificaEsistColonnaInDB("TabellaCodiciIva", "Natura") = False Then
            ' Existing VAT codes get an empty Natura, then zero-rate codes get 'Non Associato';
            ' the text '0' is compared after SQL Server converts it to the rate column's numeric
            ' type.
            CreaColonnaInDB("TabellaCodiciIva", "Natura", "[nvarchar] (20) NULL")
            cl._sql_comando("UPDATE TabellaCodiciIva SET Natura = '' WHERE Natura IS NULL")
            cl._sql_comando("UPDATE TabellaCodiciIva SET Natura = 'Non Associato' WHERE AliquotaIva = '0' ")
        End If

        'aggiunge codicifiche modalità PA
        Dim strSQLCheckIdMod_N7 As String
        strSQLCheckIdMod_N7 = " SELECT COUNT(*) FROM TabCodificaFattPA WHERE Codifica = 'N7'"
        ' Code N7 is added once with predefinito False. The AswCodIVA block further down deletes
        ' every 'N' coding and inserts the set again through InsertNewCod_Natura_AswCodIVA_FattPa.
        If cl._sqlScalar_int(strSQLCheckIdMod_N7, Nothing) = 0 Then
            Dim strSQLInsert As String = "INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica],[predefinito]) VALUES (N'N7', N'IVA assolta in altro stato UE', N'N', 'False')"
            cl._sql_comando(strSQLInsert)
        End If

        If verificaEsistColonnaInDB("TabBanche", "CodiceSIA") = False Then
            ' SIA code for banks, starting empty.
            CreaColonnaInDB("TabBanche", "CodiceSIA", "[nvarchar] (50) NULL")
            cl._sql_comando("UPDATE TabBanche SET CodiceSIA = ''")
        End If

        ' An absent CodiceAT column triggers a rebuild of the country table: the old table is
        ' dropped with no prior existence check, TabCodiciCatastali is dropped if present, both
        ' new tables are created, and EsecuzioneProceduresuFIleSql("CodAT") loads their data.
        If verificaEsistColonnaInDB("Tab_CodiciISOStati", "CodiceAT") = False Then
            EliminaTabella("Tab_CodiciISOStati")
            If verificaEsistTabellaInDB("TabCodiciCatastali") = 1 Then EliminaTabella("TabCodiciCatastali")
            ' IDStato is an identity column, so the explicit-id insert for Olanda in the 2965
            ' block has to switch IDENTITY_INSERT on.
            Dim strCreate As String = "CREATE TABLE [Tab_CodiciISOStati](" &
                                          "[IDStato] [int] IDENTITY(1,1) NOT NULL, " &
                                          " [CodContinente] [int] NULL, " &
                                          " [DenomContinente] [nvarchar](200) NULL, " &
                                          " [CodiceArea] [nvarchar](10) NULL," &
                                         " [DenominazioneArea] [nvarchar](200) NULL," &
                                         " [CodiceISTAT] [nvarchar](10) NULL," &
                                         " [Descrizione] [nvarchar](200) NULL," &
                                         " [DescrizioneEN] [nvarchar](200) NULL," &
                                         " [CodiceMin] [nvarchar](10) NULL," &
                                         " [CodiceAT] [nvarchar](10) NULL," &
                                         " [CodiceUNSDM49] [nvarchar](10) NULL," &
                                         " [CodISO] [nvarchar](10) NULL," &
                                         " [CodiceISO3166alpha3] [nvarchar](10) NULL," &
                                         " [CodiceISTATStatoPadre] [nvarchar](10) NULL," &
                                         " [CodiceISOalpha3StatoPadre] [nvarchar](10) NULL)"

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")

            '''''aggiunge Tab per CodiceCatastale ISO
            Dim strCreTabCodFiscEU As String = "CREATE TABLE [TabCodFiscEU](" &
                                     " [CodiceCatasto] [nvarchar](10) NULL," &
                                     " [Provincia] [nvarchar](10) NULL," &
                                     " [Luogo] [nvarchar](200) NULL )"
            Dim objdsEU As New DataSet()
            objdsEU = cl._DataSet(strCreTabCodFiscEU, "Information_SCHEMA.tables")


            'carica tabella
            EsecuzioneProceduresuFIleSql("CodAT")
        End If

        If verificaEsistColonnaInDB("ARTICOLI_CLIENTE", "CodArticoloASS") = False Then

            ' Associated-article columns are created together on the CodArticoloASS check. The
            ' discounts start at 0 and PrezzoScontatoASS first at 0 and then at Prezzo, so each
            ' row ends with its own price, or NULL where Prezzo is NULL.
            CreaColonnaInDB("ARTICOLI_CLIENTE", "CodArticoloASS", "[nvarchar] (50) NULL")
            CreaColonnaInDB("ARTICOLI_CLIENTE", "Sconto1ASS", "decimal (18,3) NULL")
            CreaColonnaInDB("ARTICOLI_CLIENTE", "Sconto2ASS", "decimal (18,3) NULL")
            CreaColonnaInDB("ARTICOLI_CLIENTE", "Sconto3ASS", "decimal (18,3) NULL")
            CreaColonnaInDB("ARTICOLI_CLIENTE", "PrezzoScontatoASS", "money")

            cl._sql_comando("UPDATE ARTICOLI_CLIENTE SET CodArticoloASS = ''")
            cl._sql_comando("UPDATE ARTICOLI_CLIENTE SET Sconto1ASS = '0'")
            cl._sql_comando("UPDATE ARTICOLI_CLIENTE SET Sconto2ASS = '0'")
            cl._sql_comando("UPDATE ARTICOLI_CLIENTE SET Sconto3ASS = '0'")
            cl._sql_comando("UPDATE ARTICOLI_CLIENTE SET PrezzoScontatoASS = '0'")
            cl._sql_comando("UPDATE [ARTICOLI_CLIENTE] SET [PrezzoScontatoASS] = [Prezzo]  ")
        End If

        If verificaEsistColonnaInDB("TabPagamenti", "RibaEmessa") = False Then
            CreaColonnaInDB("TabPagamenti", "RibaEmessa", "bit NULL")
            ' RibaEmessa is set to False only where NULL, which on a newly created column is every
            ' row.
            cl._sql_comando("UPDATE TabPagamenti SET RibaEmessa = 'False' WHERE RibaEmessa IS NULL")
        End If

        If verificaEsistColonnaInDB("TabDocumenti_Dettaglio", "IDAnagrafica") = False Then

            CreaColonnaInDB("TabDocumenti_Dettaglio", "IDAnagrafica", "int")

            ' Each detail line takes the IDAnagrafica of its document header; a line whose
            ' IDDocumento matches no header gets NULL.
            cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET IDAnagrafica = (Select IDAnagrafica from TabDocumenti where (IDDocumento = TabDocumenti_Dettaglio.IDDocumento))")

        End If

        ' The VAT table is rebuilt from the other database only when NomeArchivio in AZIENDA
        ' differs from the name compared here and the version is at most 2947; a database carrying
        ' that name keeps its own table.
        If cl.sqlScalar_str("SELECT NomeArchivio FROM AZIENDA ") <> "AMDatabase" Then

            If NUmVersTabella <= 2947 Then


                If verificaEsistTabellaInDB("TabellaCodiciIva") = 1 Then
                    ' The local table is dropped before the rows are read; this works because the
                    ' source rows come through _DataSetAMDatabase, not from this database.
                    EliminaTabella("TabellaCodiciIva")
                End If

                ' Same layout as the table it replaces, Natura included.
                Dim strCreate As String = "CREATE TABLE [TabellaCodiciIva]( " &
                        "[IDCodiceIva] [int] IDENTITY(1,1) NOT NULL, " &
                        " [CodiceIva] [nvarchar](255) NULL," &
                        " [AliquotaIva] [numeric](18, 2) NULL," &
                        " [Descrizione] [nvarchar](50) NULL," &
                        " [predefinita] [bit] NULL," &
                        " [CodIvaImport] [nvarchar](50) NULL," &
                        " [Natura] [nvarchar](20) NULL)"

                Dim objds As New DataSet()
                objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")

                'loop inserimento CodiciIva 
                Dim DsTabCodIva As New DataSet
                Dim IDIva As Integer
                Dim predefinita As Boolean
                Dim CodIva, IvaDescr, CodIvalmport, Natura As String
                Dim AliquotaIva As Decimal

                ' Each source row is copied with its original IDCodiceIva through IDENTITY_INSERT,
                ' so documents and articles that store a VAT id still point to the same code after
                ' the rebuild.
                DsTabCodIva = cl._DataSetAMDatabase("SELECT * FROM TabellaCodiciIva", "TabellaCodiciIva")
                For i = 0 To DsTabCodIva.Tables(0).Rows.Count - 1

                    IDIva = DsTabCodIva.Tables(0).Rows(i)("IDCodiceIva")
                    CodIva = DsTabCodIva.Tables(0).Rows(i)("CodiceIva")
                    AliquotaIva = DsTabCodIva.Tables(0).Rows(i)("AliquotaIva")
                    IvaDescr = DsTabCodIva.Tables(0).Rows(i)("Descrizione")

                    ' A NULL predefinita becomes False and a NULL CodIvaImport or Natura becomes
                    ' '', so these three parameters never carry DBNull.
                    If DsTabCodIva.Tables(0).Rows(i)("predefinita") Is DBNull.Value Then
                        predefinita = False
                    Else
                        predefinita = DsTabCodIva.Tables(0).Rows(i)("predefinita")
                    End If
                    If DsTabCodIva.Tables(0).Rows(i)("CodIvaImport") Is DBNull.Value Then CodIvalmport = "" Else CodIvalmport = DsTabCodIva.Tables(0).Rows(i)("CodIvaImport")
                    If DsTabCodIva.Tables(0).Rows(i)("Natura") Is DBNull.Value Then Natura = "" Else Natura = DsTabCodIva.Tables(0).Rows(i)("Natura")

                    Dim vsqlins As String =
                        "SET IDENTITY_INSERT [TabellaCodiciIva] ON " &
                        "INSERT INTO TabellaCodiciIva " &
                            "([IDCodiceIva], [CodiceIva], [AliquotaIva], [Descrizione], [predefinita],[CodIvaImport], [Natura]) " &
                            "VALUES (@IDCodiceIva, @CodiceIva, @AliquotaIva, @Descrizione, @predefinita, @CodIvaImport, @Natura) " &
                        "SET IDENTITY_INSERT [TabellaCodiciIva] OFF"

                    ' Each row uses its own connection. An insert that fails shows its message and
                    ' the loop continues with the next row, so one failing row does not stop the
                    ' rest of the copy.
                    Using sqlConnection1 As New SqlConnection(strConnServer)
                        Dim myCommand As New SqlCommand(vsqlins, sqlConnection1)
                        myCommand.Parameters.AddWithValue("@IDCodiceIva", IDIva)
                        myCommand.Parameters.AddWithValue("@CodiceIva", CodIva)
                        myCommand.Parameters.AddWithValue("@AliquotaIva", AliquotaIva)
                        myCommand.Parameters.AddWithValue("@Descrizione", IvaDescr)
                        myCommand.Parameters.AddWithValue("@predefinita", predefinita)
                        myCommand.Parameters.AddWithValue("@CodIvaImport", CodIvalmport)
                        myCommand.Parameters.AddWithValue("@Natura", Natura)
                        Try
                            sqlConnection1.Open()
                            myCommand.ExecuteNonQuery()
                            sqlConnection1.Close()
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try

                    End Using

                Next

            End If
        End If

        If NUmVersTabella <= 2948 Then
            ' Up to 2948, code E74 receives the long description. A COUNT of exactly 1 updates
            ' that row; any other count, 0 or 2 alike, inserts a new E74 row with rate 0 and
            ' Natura 'Non Associato'.
            AumentaDimETipoColonna("TabellaCodiciIva", "Descrizione", "nvarchar(500)")
            Dim strSQL As String = ""
            Dim IdTabellaCodiciIva As Integer
            strSQL = "SELECT COUNT(*) FROM TabellaCodiciIva WHERE CodiceIva  = 'E74'"
            IdTabellaCodiciIva = CInt(cl._sqlScalar_int(strSQL, Nothing))

            If IdTabellaCodiciIva = 1 Then
                Dim strSQLUpd As String
                strSQLUpd = "UPDATE TabellaCodiciIva SET Descrizione = 'Esenzione art. 74 DPR 633/72 regime reverse-change, esente da bollo art.6 tabella allegato B DPR 642/72' WHERE CodiceIva  = 'E74'"
                cl._sql_comando(strSQLUpd)
            Else
                Dim sql As String = "INSERT INTO [TabellaCodiciIva] ([CodiceIva],[AliquotaIva],[Descrizione],[predefinita], [CodIvaImport], [Natura]) VALUES (N'E74', 0, N'Esenzione art. 74 DPR 633/72 regime reverse-change, esente da bollo art.6 tabella allegato B DPR 642/72', 0, N'',N'Non Associato')"
                cl._sql_comando(sql)

            End If
        End If

        If NUmVersTabella <= 2949 Then
            ' The 2949 block also runs for every database that passed the 2948 block, so a
            ' database at 2948 ends with the shorter E74 description; this block changes the text
            ' only when exactly one E74 row exists.
            AumentaDimETipoColonna("TabellaCodiciIva", "Descrizione", "nvarchar(500)")
            Dim strSQL As String = ""
            Dim IdTabellaCodiciIva As Integer
            strSQL = "SELECT COUNT(*) FROM TabellaCodiciIva WHERE CodiceIva  = 'E74'"
            IdTabellaCodiciIva = CInt(cl._sqlScalar_int(strSQL, Nothing))

            If IdTabellaCodiciIva = 1 Then
                Dim strSQLUpd As String
                strSQLUpd = "UPDATE TabellaCodiciIva SET Descrizione = 'Esenzione art. 74 DPR 633/72 regime reverse-change' WHERE CodiceIva  = 'E74'"
                cl._sql_comando(strSQLUpd)
            End If

            ' The chkFIleOttimizzatoFattPro setting is saved as True when
            ' _TipoServizioFattProAttivo is non-empty and False otherwise.
            If ModFatturaPro._TipoServizioFattProAttivo <> "" Then
                _Agg_StatoCheckBox("chkFIleOttimizzatoFattPro", "", True)
            Else
                _Agg_StatoCheckBox("chkFIleOttimizzatoFattPro", "", False)
            End If

        End If

        If NUmVersTabella <= 2952 Then

            ' SQL Server refuses to change the type of a column that a default constraint depends
            ' on, so the two named defaults are dropped before the type changes below; the empty
            ' Catch lets the upgrade continue when a constraint does not exist.
            Try
                cl._sql_comando("ALTER TABLE ARTICOLI DROP CONSTRAINT [DF_ARTICOLI_PrezzoFornitore];")
            Catch ex As Exception

            End Try

            Try
                cl._sql_comando("ALTER TABLE TabListiniPrezzi DROP CONSTRAINT [DF_TabListiniPrezzi_Prezzo];")
            Catch ex As Exception

            End Try

            ' Price and amount columns move to decimal(18,6), six decimals: a unit price of
            ' 1.2345678 is stored as 1.234568.
            AumentaDimETipoColonna("ARTICOLI", "PrezzoFornitore", "decimal (18,6) NULL")
            AumentaDimETipoColonna("ARTICOLI", "PrezzoFornitoreIvato", "decimal (18,6) NULL")
            AumentaDimETipoColonna("ARTICOLI", "PrzAcqScontato", "decimal (18,6) NULL")
            AumentaDimETipoColonna("ARTICOLI", "PrzAcqScontatoIvato", "decimal (18,6) NULL")
            AumentaDimETipoColonna("ARTICOLI", "CostoMedio", "decimal (18,6) NULL")

            AumentaDimETipoColonna("ARTICOLI_CLIENTE", "Prezzo", "decimal (18,6) NULL")
            AumentaDimETipoColonna("ARTICOLI_CLIENTE", "PrezzoScontatoASS", "decimal (18,6) NULL")


            AumentaDimETipoColonna("ARTICOLI_POS_VB", "prezzo", "decimal (18,6) NULL")
            AumentaDimETipoColonna("ARTICOLI_POS_VB", "prezzoIvato", "decimal (18,6) NULL")

            AumentaDimETipoColonna("ARTICOLI_PROD", "PrezzoFornitore", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti_Dettaglio", "PrezzoUnitario", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti_Dettaglio", "TotaleImposta", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti_Dettaglio", "TotaleImponibile", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti_Dettaglio", "PrezzoAcquisto", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti_Dettaglio", "TotImponibileRicavo", "decimal (18,6) NULL")

            AumentaDimETipoColonna("TabListiniPrezzi", "Prezzo", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabListiniPrezzi", "PrezzoIvato", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabListiniPrezzi", "ImportoFisso", "decimal (18,6) NULL")

            AumentaDimETipoColonna("TabPagamenti", "ImportoRata", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabPagamenti", "ImportoSaldato", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabPagamenti", "ImportoResiduo", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabPagamenti", "ImportoDocumento", "decimal (18,6) NULL")


            AumentaDimETipoColonna("TabPagamentiPrimaRegistrazione", "ImportoRata", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabRegFatturaPagamenti_Dettaglio", "Importo", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabRegFatturaPagamenti_Dettaglio", "TotaleImponibile", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabRegFatturaPagamenti_Dettaglio", "TotaleImposta", "decimal (18,6) NULL")

            AumentaDimETipoColonna("TabDocumenti", "TotaleImponibile", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti", "TotaleIVA", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti", "TotaleIvato", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti", "NettoAPagare", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti", "TotaleCosto", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti", "TotaleRicavo", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti", "TotaleVenduto", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti", "Contante", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti", "Resto", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti", "TotaleSaldato", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti", "TotaleSaldoResiduo", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabDocumenti", "Acconto", "decimal (18,6) NULL")


            AumentaDimETipoColonna("TabPrimaNotaContabile", "ImportoDoc", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabPrimaNotaContabile", "ImportoIva", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabPrimaNotaContabile", "ImportoImponibile", "decimal (18,6) NULL")


            AumentaDimETipoColonna("MovimentazioneArticoli", "PrezzoUnitario", "decimal (18,6) NULL")
            AumentaDimETipoColonna("MovimentazioneArticoli", "PrzUnitarioIvato", "decimal (18,6) NULL")
            AumentaDimETipoColonna("MovimentazioneArticoli", "PrzAcqScontato", "decimal (18,6) NULL")
            AumentaDimETipoColonna("MovimentazioneArticoli", "PrzAcqScontatoIvato", "decimal (18,6) NULL")
            AumentaDimETipoColonna("MovimentazioneArticoli", "ImportoTotale", "decimal (18,6) NULL")
            AumentaDimETipoColonna("MovimentazioneArticoli", "ImportoTotIvato", "decimal (18,6) NULL")

            AumentaDimETipoColonna("SpeseCalcolate", "Importo", "decimal (18,6) NULL")
            AumentaDimETipoColonna("SpeseDocumento", "Prezzo", "decimal (18,6) NULL")

            AumentaDimETipoColonna("TabVeicoli_OptionalsCaricato", "Prezzo", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabVeicoli_SchedaCliente", "PrezzoAcquisto", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabVeicoli_SchedaCliente", "PrezzoVendita", "decimal (18,6) NULL")

            AumentaDimETipoColonna("TabContrattiCompravendita", "Prezzo", "decimal (18,6) NULL")
            AumentaDimETipoColonna("TabContrattiCompravendita", "ImportoCauzione", "decimal (18,6) NULL")

            '20-07-2024
            If verificaEsistColonnaInDB("TabDocumenti", "DocConPrzIvati") = False Then
                ' DocConPrzIvati starts False on every document.
                CreaColonnaInDB("TabDocumenti", "DocConPrzIvati", "bit NULL")
                cl._sql_comando("UPDATE TabDocumenti SET DocConPrzIvati = 'False' WHERE DocConPrzIvati IS NULL")
            End If

        End If

        If NUmVersTabella <= 2953 Then
            ' Company fiscal data moves from ImpostazioniCedente into AZIENDA: the six columns are
            ' added on the CodRegimeFiscale check, filled with '' or False, and then overwritten
            ' with the cedente values matched by IDAzienda.
            If verificaEsistColonnaInDB("AZIENDA", "CodRegimeFiscale") = False Then
                CreaColonnaInDB("AZIENDA", "PECAziendale", "nvarchar (200) NULL")
                CreaColonnaInDB("AZIENDA", "ProvUfficioREA", "nvarchar (10) NULL")

                CreaColonnaInDB("AZIENDA", "CodRegimeFiscale", "nvarchar (50) NULL")
                CreaColonnaInDB("AZIENDA", "DescrRegimeFiscale", "nvarchar (200) NULL")
                CreaColonnaInDB("AZIENDA", "SocioUnico", "bit NULL")
                CreaColonnaInDB("AZIENDA", "InLiquidazione", "bit NULL")
                cl._sql_comando("UPDATE AZIENDA SET PECAziendale = '' WHERE PECAziendale IS NULL")
                cl._sql_comando("UPDATE AZIENDA SET ProvUfficioREA = '' WHERE ProvUfficioREA IS NULL")
                cl._sql_comando("UPDATE AZIENDA SET CodRegimeFiscale = '' WHERE CodRegimeFiscale IS NULL")
                cl._sql_comando("UPDATE AZIENDA SET DescrRegimeFiscale = '' WHERE DescrRegimeFiscale IS NULL")
                cl._sql_comando("UPDATE AZIENDA SET SocioUnico = 'False' WHERE SocioUnico IS NULL")
                cl._sql_comando("UPDATE AZIENDA SET InLiquidazione = 'False' WHERE InLiquidazione IS NULL")

                If verificaEsistTabellaInDB("ImpostazioniCedente") = 1 Then
                    ' A company with no ImpostazioniCedente row gets NULL in all four columns,
                    ' since the subquery returns no row; two rows for one company would make the
                    ' update fail.
                    cl._sql_comando("UPDATE AZIENDA SET CodRegimeFiscale = (SELECT CodRegimeFiscale FROM ImpostazioniCedente WHERE IDAzienda = AZIENDA.IDAzienda)")
                    cl._sql_comando("UPDATE AZIENDA SET DescrRegimeFiscale = (SELECT DescrRegimeFiscale FROM ImpostazioniCedente WHERE IDAzienda = AZIENDA.IDAzienda)")
                    cl._sql_comando("UPDATE AZIENDA SET SocioUnico = (SELECT SocioUnico FROM ImpostazioniCedente WHERE IDAzienda = AZIENDA.IDAzienda)")
                    cl._sql_comando("UPDATE AZIENDA SET InLiquidazione = (SELECT InLiquidazione FROM ImpostazioniCedente WHERE IDAzienda = AZIENDA.IDAzienda)")

                    ' Dropped only after the four copies above have read it.
                    EliminaTabella("ImpostazioniCedente")
                End If
            End If

            ' The country and cadastral tables are dropped and recreated on every database up to
            ' 2953, including ones rebuilt earlier on the CodiceAT check, so their data is loaded
            ' again from the "CodAT" script.
            If verificaEsistTabellaInDB("TabCodiciCatastali") = 1 Then EliminaTabella("TabCodiciCatastali")

            If verificaEsistTabellaInDB("Tab_CodiciISOStati") = 1 Then EliminaTabella("Tab_CodiciISOStati")


            If verificaEsistTabellaInDB("TabCodFiscEU") = 1 Then EliminaTabella("TabCodFiscEU")

            Dim strCreate As String = "CREATE TABLE [Tab_CodiciISOStati](" &
                                      "[IDStato] [int] IDENTITY(1,1) NOT NULL, " &
                                      " [CodContinente] [int] NULL, " &
                                      " [DenomContinente] [nvarchar](200) NULL, " &
                                      " [CodiceArea] [nvarchar](10) NULL," &
                                     " [DenominazioneArea] [nvarchar](200) NULL," &
                                     " [CodiceISTAT] [nvarchar](10) NULL," &
                                     " [Descrizione] [nvarchar](200) NULL," &
                                     " [DescrizioneEN] [nvarchar](200) NULL," &
                                     " [CodiceMin] [nvarchar](10) NULL," &
                                     " [CodiceAT] [nvarchar](10) NULL," &
                                     " [CodiceUNSDM49] [nvarchar](10) NULL," &
                                     " [CodISO] [nvarchar](10) NULL," &
                                     " [CodiceISO3166alpha3] [nvarchar](10) NULL," &
                                     " [CodiceISTATStatoPadre] [nvarchar](10) NULL," &
                                     " [CodiceISOalpha3StatoPadre] [nvarchar](10) NULL)"

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")

            'Aggiunge Tab per CodiceCatastale ISO
            Dim strCreTabCodFiscEU As String = "CREATE TABLE [TabCodFiscEU](" &
                                                     " [CodiceCatasto] [nvarchar](10) NULL," &
                                                     " [Provincia] [nvarchar](10) NULL," &
                                                     " [Luogo] [nvarchar](200) NULL )"
            Dim objdsEU As New DataSet()
            objdsEU = cl._DataSet(strCreTabCodFiscEU, "Information_SCHEMA.tables")

            'carica tabella
            EsecuzioneProceduresuFIleSql("CodAT")

        End If

        If NUmVersTabella <= 2954 Then


            ' Up to 2954, eight electronic-invoice columns are dropped, each only when present, so
            ' a rerun finds nothing to drop.
            If verificaEsistColonnaInDB("TabElencoFatturePA", "Cliente") = 1 Then
                EliminaColonnaInDB("TabElencoFatturePA", "Cliente")
            End If

            If verificaEsistColonnaInDB("TabElencoFatturePA", "TipoDocumento") = 1 Then
                EliminaColonnaInDB("TabElencoFatturePA", "TipoDocumento")
            End If

            If verificaEsistColonnaInDB("TabElencoFatturePA", "Natura") = 1 Then
                EliminaColonnaInDB("TabElencoFatturePA", "Natura")
            End If

            '''''XML FIRMATO ELIMINAMO I CAMPS
            If verificaEsistColonnaInDB("TabElencoFatturePA", "XMLFirmato") = 1 Then
                EliminaColonnaInDB("TabElencoFatturePA", "XMLFirmato")
            End If

            If verificaEsistColonnaInDB("TabElencoFatturePA", "XMLConservato") = 1 Then
                EliminaColonnaInDB("TabElencoFatturePA", "XMLConservato")
            End If

            If verificaEsistColonnaInDB("TabElencoFatturePA", "DataFirmaXML") = 1 Then
                EliminaColonnaInDB("TabElencoFatturePA", "DataFirmaXML")
            End If

            If verificaEsistColonnaInDB("TabElencoFatturePA", "IDAzienda") = 1 Then
                EliminaColonnaInDB("TabElencoFatturePA", "IDAzienda")
            End If

            If verificaEsistColonnaInDB("TabElencoFatturePA", "DataConservazioneXML") = 1 Then
                EliminaColonnaInDB("TabElencoFatturePA", "DataConservazioneXML")
            End If

            If verificaEsistColonnaInDB("TabElencoFatturePA", "predefinito") = 1 Then
                EliminaColonnaInDB("TabElencoFatturePA", "predefinito")
            End If


            '''''FORMATO fattura
            If verificaEsistColonnaInDB("TabElencoFatturePA", "FormatoTrasmissione") = False Then
                ' Both branches set FormatoTrasmissione to 'FPR12' on every row, so values already
                ' stored are replaced; CodiceValuta below is set to 'EUR' in the same way.
                CreaColonnaInDB("TabElencoFatturePA", "FormatoTrasmissione", "nvarchar (50) NULL")
                cl._sql_comando("UPDATE TabElencoFatturePA SET FormatoTrasmissione = 'FPR12'")
            Else
                cl._sql_comando("UPDATE TabElencoFatturePA SET FormatoTrasmissione = 'FPR12'")
            End If

            If verificaEsistColonnaInDB("TabElencoFatturePA", "CodiceValuta") = False Then
                CreaColonnaInDB("TabElencoFatturePA", "CodiceValuta", "nvarchar (10) NULL")
                cl._sql_comando("UPDATE TabElencoFatturePA SET CodiceValuta = 'EUR'")
            Else
                cl._sql_comando("UPDATE TabElencoFatturePA SET CodiceValuta = 'EUR'")
            End If


            If verificaEsistColonnaInDB("TabElencoFatturePA", "BolloVirtuale") = False Then
                CreaColonnaInDB("TabElencoFatturePA", "BolloVirtuale", "nvarchar (50) NULL")
                ' The stamp and fund columns are filled only where NULL, with '' for text and 0
                ' for amounts.
                cl._sql_comando("UPDATE TabElencoFatturePA SET BolloVirtuale = '' WHERE BolloVirtuale IS NULL")
            End If

            If verificaEsistColonnaInDB("TabElencoFatturePA", "ImportoBollo") = False Then
                CreaColonnaInDB("TabElencoFatturePA", "ImportoBollo", "decimal (18,6) NULL")
                cl._sql_comando("UPDATE TabElencoFatturePA SET ImportoBollo = 0 WHERE ImportoBollo IS NULL")
            End If


            ''''gestione TotaliRiepilogoFattPA
            If verificaEsistColonnaInDB("TabElencoFatturePA", "TipoCassa") = False Then
                CreaColonnaInDB("TabElencoFatturePA", "TipoCassa", "nvarchar(10) NULL")
                cl._sql_comando("UPDATE TabElencoFatturePA SET TipoCassa =''  WHERE TipoCassa IS NULL")
            End If

            If verificaEsistColonnaInDB("TabElencoFatturePA", "AlCassa") = False Then
                CreaColonnaInDB("TabElencoFatturePA", "AlCassa", "decimal(18, 6) NULL")
                cl._sql_comando("UPDATE TabElencoFatturePA SET AlCassa = 0  WHERE AlCassa IS NULL")
            End If

            If verificaEsistColonnaInDB("TabElencoFatturePA", "ImportoContributoCassa") = False Then
                CreaColonnaInDB("TabElencoFatturePA", "ImportoContributoCassa", "decimal(18, 6) NULL")
                cl._sql_comando("UPDATE TabElencoFatturePA SET ImportoContributoCassa = 0  WHERE ImportoContributoCassa IS NULL")
            End If

            If verificaEsistColonnaInDB("TabElencoFatturePA", "ImponibileCassa") = False Then
                CreaColonnaInDB("TabElencoFatturePA", "ImponibileCassa", "decimal(18, 6) NULL")
                cl._sql_comando("UPDATE TabElencoFatturePA SET ImponibileCassa = 0  WHERE ImponibileCassa IS NULL")
            End If


            If verificaEsistColonnaInDB("TabElencoFatturePA", "AliquotaIVA") = False Then
                CreaColonnaInDB("TabElencoFatturePA", "AliquotaIVA", "decimal(18, 6) NULL")
                cl._sql_comando("UPDATE TabElencoFatturePA SET AliquotaIVA = 0  WHERE AliquotaIVA IS NULL")
            End If


            If verificaEsistColonnaInDB("TabElencoFatturePA", "RitenutaCassa") = False Then
                CreaColonnaInDB("TabElencoFatturePA", "RitenutaCassa", "nvarchar(10) NULL")
                cl._sql_comando("UPDATE TabElencoFatturePA SET RitenutaCassa = ''  WHERE RitenutaCassa IS NULL")
            End If


            If verificaEsistColonnaInDB("TabElencoFatturePA", "NaturaCassa") = False Then
                CreaColonnaInDB("TabElencoFatturePA", "NaturaCassa", "nvarchar(10) NULL")
                cl._sql_comando("UPDATE TabElencoFatturePA SET NaturaCassa = ''  WHERE NaturaCassa IS NULL")
            End If


            If verificaEsistColonnaInDB("TabElencoFatturePA", "RifAmministrazioneCassa") = False Then
                CreaColonnaInDB("TabElencoFatturePA", "RifAmministrazioneCassa", "nvarchar(50) NULL")
                cl._sql_comando("UPDATE TabElencoFatturePA SET RifAmministrazioneCassa = ''  WHERE RifAmministrazioneCassa IS NULL")
            End If

            If verificaEsistColonnaInDB("ANAGRAFICA", "bitClientePA") = False Then
                ' bitClientePA starts False for all contacts, and NumerazUgualFatt_NotaCredito
                ' starts False in the parameters row.
                CreaColonnaInDB("ANAGRAFICA", "bitClientePA", "bit NULL")
                cl._sql_comando("UPDATE ANAGRAFICA SET bitClientePA = 'False'  WHERE bitClientePA IS NULL")
            End If


            If verificaEsistColonnaInDB("TAB_PARAMETRI", "NumerazUgualFatt_NotaCredito") = False Then
                CreaColonnaInDB("TAB_PARAMETRI", "NumerazUgualFatt_NotaCredito", "bit NULL")
                cl._sql_comando("UPDATE TAB_PARAMETRI SET NumerazUgualFatt_NotaCredito = 'False'  WHERE NumerazUgualFatt_NotaCredito IS NULL")
            End If


        End If


        'aggiunge tabella gComuni
        If verificaEsistColonnaInDB("gComuni", "NomeRegione") = False Then

            ''''elimina
            If verificaEsistTabellaInDB("gComuni") = 1 Then EliminaTabella("gComuni")
            ' gComuni is rebuilt when it lacks NomeRegione; the province and region tables are
            ' dropped with it and not recreated here, and the "GComuni" script loads the new rows.
            If verificaEsistTabellaInDB("gProvince") = 1 Then EliminaTabella("gProvince")
            If verificaEsistTabellaInDB("gRegioni") = 1 Then EliminaTabella("gRegioni")


            ' CAP is nvarchar(5) NOT NULL and Sigla two characters, so every row the script loads
            ' must fit those sizes.
            Dim strCreate As String = "CREATE TABLE [gComuni]( " &
                                        "[IDComune] [int] IDENTITY(1,1) NOT NULL, " &
                                        " [Nome] [nvarchar](200) NOT NULL," &
                                        " [IDProvincia] [int] NOT NULL," &
                                        " [CAP] [nvarchar](5) NOT NULL," &
                                        " [NomeProvincia] [nvarchar](200) NULL," &
                                        " [Sigla] [nvarchar](2) NULL," &
                                        " [NomeRegione] [nvarchar](200) NULL )"

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")

            EsecuzioneProceduresuFIleSql("GComuni")
        End If

        If verificaEsistColonnaInDB("TabElencoFatturePA", "CodRifAmministrativoCedente") = False Then
            CreaColonnaInDB("TabElencoFatturePA", "CodRifAmministrativoCedente", "nvarchar (50)")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "MassaComplPienoCarico") = False Then
            ' Vehicle weight columns start at 0 and the text detail columns at '' on existing
            ' cards.
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "MassaComplPienoCarico", "decimal(18, 2) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET MassaComplPienoCarico = 0  WHERE MassaComplPienoCarico IS NULL")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "MassaTara") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "MassaTara", "decimal(18, 2) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET MassaTara = 0  WHERE MassaTara IS NULL")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "MassaRimorchiabile") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "MassaRimorchiabile", "decimal(18, 2) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET MassaRimorchiabile = 0  WHERE MassaRimorchiabile IS NULL")
        End If


        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "OmologGancioTraino") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "OmologGancioTraino", "nvarchar(100) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET OmologGancioTraino = ''  WHERE OmologGancioTraino IS NULL")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "OmologGas") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "OmologGas", "nvarchar(100) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET OmologGas = ''  WHERE OmologGas IS NULL")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "Assi") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "Assi", "nvarchar(100) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET Assi = ''  WHERE Assi IS NULL")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "Cavalli") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "Cavalli", "nvarchar(50) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET Cavalli = ''  WHERE Cavalli IS NULL")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "Valvole") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "Valvole", "nvarchar(50) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET Valvole = ''  WHERE Valvole IS NULL")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "Pneumatici") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "Pneumatici", "nvarchar(100) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET Pneumatici = ''  WHERE Pneumatici IS NULL")
        End If

        'marca, modello, serie nella tab articoli
        If verificaEsistColonnaInDB("ARTICOLI", "Modello") = False Then
            ' Article model, brand, type and series start as empty strings.
            CreaColonnaInDB("ARTICOLI", "Modello", "nvarchar(300) NULL")
            cl._sql_comando("UPDATE ARTICOLI SET Modello = ''  WHERE Modello IS NULL")
        End If

        If verificaEsistColonnaInDB("ARTICOLI", "Marca") = False Then
            CreaColonnaInDB("ARTICOLI", "Marca", "nvarchar(300) NULL")
            cl._sql_comando("UPDATE ARTICOLI SET Marca = ''  WHERE Marca IS NULL")
        End If

        If verificaEsistColonnaInDB("ARTICOLI", "Tipo") = False Then
            CreaColonnaInDB("ARTICOLI", "Tipo", "nvarchar(300) NULL")
            cl._sql_comando("UPDATE ARTICOLI SET Tipo = ''  WHERE Tipo IS NULL")
        End If

        If verificaEsistColonnaInDB("ARTICOLI", "Serie") = False Then
            CreaColonnaInDB("ARTICOLI", "Serie", "nvarchar(300) NULL")
            cl._sql_comando("UPDATE ARTICOLI SET Serie = ''  WHERE Serie IS NULL")
        End If

        If verificaEsistTabellaInDB("TabModello_Tipo_Serie") = False Then
            ' One lookup table holding a description and a Tipologia text per row.
            Dim strCreate As String = "CREATE TABLE [TabModello_Tipo_Serie]( " &
                                              "[ID] [int] IDENTITY(1,1) NOT NULL, " &
                                              " [Descrizione] [nvarchar](300) NULL,[Tipologia] [nvarchar](50) NULL)"

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If


        If verificaEsistTabellaInDB("TabVeicoli_Modelli") = False Then
            ' Vehicle model catalogue; IDmarca is NOT NULL, so every model row needs a brand id.
            Dim strCreate As String = "CREATE TABLE [TabVeicoli_Modelli]( " &
                                              "[IDModello] [int] IDENTITY(1,1) NOT NULL, " &
                                              " [ModelloVeicolo] [nvarchar](300) NULL, " &
                                              " [Marca] [nvarchar](300) NULL, " &
                                              " [Cavalli] [nvarchar](50) NULL, " &
                                              " [Valvole] [nvarchar](50) NULL, " &
                                              " [Cilindrata] [nvarchar](50) NULL, " &
                                              " [Tipomotore] [nvarchar](50) NULL, " &
                                              " [Kilowatt] [nvarchar](50) NULL, " &
                                              " [IDmarca] [int] NOT NULL)"

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If

        AumentaDimETipoColonna("TabVeicoli_SchedaCliente", "Marca", "nvarchar(300) NULL")
        AumentaDimETipoColonna("TabVeicoli_SchedaCliente", "ModelloAutomezzo", "nvarchar(300) NULL")
        AumentaDimETipoColonna("TabVeicoli_Marche", "Marca", "nvarchar(300) NULL")


        ' Each workstation gets its own selection column on ARTICOLI, named select_ plus the value
        ' from GetHddID. A machine with a new value adds a new column the first time this runs on
        ' it, starting False for every article.
        Dim strselect_IDHD As String = GetHddID()
        Dim select_x As String = "select_" & strselect_IDHD
        If verificaEsistColonnaInDB("ARTICOLI", select_x) = False Then
            CreaColonnaInDB("ARTICOLI", select_x, "bit NULL")
            cl._sql_comando("UPDATE ARTICOLI SET " & select_x & " = 'False'  WHERE " & select_x & " IS NULL")
        End If

        ' Ten price-list columns for the point-of-sale table are created on the Listino1 check and
        ' filled with 0.
        If verificaEsistColonnaInDB("ARTICOLI_POS_VB", "Listino1") = False Then
            CreaColonnaInDB("ARTICOLI_POS_VB", "Listino1", "decimal(18, 6)")
            CreaColonnaInDB("ARTICOLI_POS_VB", "Listino2", "decimal(18, 6)")
            CreaColonnaInDB("ARTICOLI_POS_VB", "Listino3", "decimal(18, 6)")
            CreaColonnaInDB("ARTICOLI_POS_VB", "Listino4", "decimal(18, 6)")
            CreaColonnaInDB("ARTICOLI_POS_VB", "Listino5", "decimal(18, 6)")
            CreaColonnaInDB("ARTICOLI_POS_VB", "Listino6", "decimal(18, 6)")
            CreaColonnaInDB("ARTICOLI_POS_VB", "Listino7", "decimal(18, 6)")
            CreaColonnaInDB("ARTICOLI_POS_VB", "Listino8", "decimal(18, 6)")
            CreaColonnaInDB("ARTICOLI_POS_VB", "Listino9", "decimal(18, 6)")
            CreaColonnaInDB("ARTICOLI_POS_VB", "Listino10", "decimal(18, 6)")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET Listino1 = '0' WHERE Listino1 IS NULL")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET Listino2 = '0' WHERE Listino2 IS NULL")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET Listino3 = '0' WHERE Listino3 IS NULL")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET Listino4 = '0' WHERE Listino4 IS NULL")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET Listino5 = '0' WHERE Listino5 IS NULL")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET Listino6 = '0' WHERE Listino6 IS NULL")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET Listino7 = '0' WHERE Listino7 IS NULL")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET Listino8 = '0' WHERE Listino8 IS NULL")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET Listino9 = '0' WHERE Listino9 IS NULL")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET Listino10 = '0' WHERE Listino10 IS NULL")

            CreaColonnaInDB("ARTICOLI_POS_VB", "IDArticoloOld", "int NULL")

            ' The article id is saved into IDArticoloOld before IDArticolo is set to 0 just below;
            ' reversing the order would lose every link.
            Dim strUpdateOLD_IDArt As String = "UPDATE ARTICOLI_POS_VB SET [IDArticoloOld] = [IDArticolo]"
            cl._sql_comando(strUpdateOLD_IDArt)

            ' All buttons are detached: article, category and button ids become 0 and both flags
            ' False.
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET IDArticolo = '0' ")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET IDCategoria = '0' ")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET bitCategPos = 'False' ")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET bitArticoloPos = 'False' ")
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET IDPulsante = '0' ")

        End If

        ' The table is dropped and rebuilt only while it exists without fixed entry 14, so its
        ' rows are reset to the four fixed entries once and later rows are kept.
        If verificaEsistTabellaInDB("Tab_TipologiaSoggetto") = 1 AndAlso cl._sqlScalar_int("SELECT COUNT(*) FROM Tab_TipologiaSoggetto WHERE IDTipologia = 14 AND Descrizione = 'Condominio/Associazione'", Nothing) = 0 Then
            EliminaTabella("Tab_TipologiaSoggetto")

            ' Seed 14 starts automatic ids at 14; the four fixed rows are inserted with explicit
            ' ids 1, 2, 13 and 14 through IDENTITY_INSERT.
            Dim strCreate As String = "CREATE TABLE [Tab_TipologiaSoggetto]( " &
                                                 "[IDTipologia] [int] IDENTITY(14,1) NOT NULL, " &
                                                 " [Descrizione] [nvarchar](50) NULL," &
                                                 " [Note] [nvarchar](300) NULL)"

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")

            Dim sqlins As String
            sqlins = " SET IDENTITY_INSERT [Tab_TipologiaSoggetto] ON " &
                            " INSERT INTO [Tab_TipologiaSoggetto] " &
                            "([IDTipologia],[Descrizione],[Note])" &
                            " VALUES " &
                            "(1, N'Società', N'') " &
                            "SET IDENTITY_INSERT [Tab_TipologiaSoggetto] OFF "
            cl._sql_comando(sqlins)

            sqlins = "SET IDENTITY_INSERT [Tab_TipologiaSoggetto] ON " &
                "INSERT INTO [Tab_TipologiaSoggetto] " &
                "([IDTipologia],[Descrizione],[Note])" &
                " VALUES " &
                "(2, N'Ditta Individuale', N'') " &
                "SET IDENTITY_INSERT [Tab_TipologiaSoggetto] OFF"
            cl._sql_comando(sqlins)

            sqlins = "SET IDENTITY_INSERT [Tab_TipologiaSoggetto] ON " &
                "INSERT INTO [Tab_TipologiaSoggetto] " &
                "([IDTipologia],[Descrizione],[Note])" &
                " VALUES " &
                "(13, N'Persona Fisica', N'') " &
                "SET IDENTITY_INSERT [Tab_TipologiaSoggetto] OFF"
            cl._sql_comando(sqlins)

            sqlins = " SET IDENTITY_INSERT [Tab_TipologiaSoggetto] ON " &
                "INSERT INTO [Tab_TipologiaSoggetto] " &
                "([IDTipologia],[Descrizione],[Note])" &
                " VALUES " &
                "(14, N'Condominio/Associazione', N'') " &
                "SET IDENTITY_INSERT [Tab_TipologiaSoggetto] OFF"
            cl._sql_comando(sqlins)

        End If

        If NUmVersTabella <= 2965 Then


            ' Up to 2965, barcodes are merged into BARCODE_VARIANTI with a Tipologia label:
            ' existing variants become 'Variante', rows of BARCODE_ARTICOLI are copied across
            ' before that table is dropped, and each article barcode in ARTICOLI is added as
            ' 'Articolo'.
            If verificaEsistColonnaInDB("BARCODE_VARIANTI", "NPezzi") = False Then CreaColonnaInDB("BARCODE_VARIANTI", "NPezzi", "decimal (18,3) NULL")

            If verificaEsistTabellaInDB("BARCODE_ARTICOLI") = 1 Then
                If verificaEsistColonnaInDB("BARCODE_ARTICOLI", "Tipologia") = False Then
                    CreaColonnaInDB("BARCODE_ARTICOLI", "Tipologia", "nvarchar (50) NULL")
                    cl._sql_comando("UPDATE BARCODE_ARTICOLI SET Tipologia = 'StockArticoli'")
                End If
            End If

            If verificaEsistColonnaInDB("BARCODE_VARIANTI", "Tipologia") = False Then
                CreaColonnaInDB("BARCODE_VARIANTI", "Tipologia", "nvarchar (50) NULL")
                cl._sql_comando("UPDATE BARCODE_VARIANTI SET Tipologia = 'Variante'")

                ' Runs before the drop below; rows from BARCODE_ARTICOLI keep the 'StockArticoli'
                ' label set above.
                If verificaEsistTabellaInDB("BARCODE_ARTICOLI") = 1 Then
                    Dim strCopy As String = "INSERT INTO [BARCODE_VARIANTI] " &
                            "([IDArticolo],[Barcode],[Tipologia],[NPezzi]) " &
                            " SELECT  [IDArticolo] ,[Barcode] ,[Tipologia] ,[NPezzi] FROM  BARCODE_ARTICOLI "
                    cl._sql_comando(strCopy)
                End If

                If verificaEsistTabellaInDB("BARCODE_ARTICOLI") = 1 Then
                    EliminaTabella("BARCODE_ARTICOLI")
                End If

                ' LEN ignores trailing spaces and returns NULL for NULL, so blank and NULL
                ' barcodes fail LEN <> 0 and are not copied.
                Dim strCopyArt As String = "INSERT INTO [BARCODE_VARIANTI] " &
                        "([IDArticolo],[Barcode],[Tipologia]) " &
                        " SELECT  [IDArticolo] ,[Barcode] ,'Articolo'FROM  ARTICOLI WHERE (LEN(Barcode) <> 0)"
                cl._sql_comando(strCopyArt)

            End If

            AumentaDimETipoColonna("BARCODE_VARIANTI", "IDColore", "int NULL")
            AumentaDimETipoColonna("BARCODE_VARIANTI", "IDTaglia", "int NULL")

            Dim strSQLControllo As String
            ' Olanda is inserted with the explicit IDStato 226 only when no row has that
            ' description.
            strSQLControllo = "SELECT COUNT(*) AS Conta FROM Tab_CodiciISOStati WHERE (Descrizione = 'Olanda')"
            Dim TrovaolAnda As Integer = cl._sqlScalar_int(strSQLControllo, Nothing)
            If TrovaolAnda = 0 Then
                Dim strSQLIns As String
                strSQLIns = "SET IDENTITY_INSERT [Tab_CodiciISOStati] ON INSERT [Tab_CodiciISOStati] ([IDStato], [CodContinente], [DenomContinente], [CodiceArea], [DenominazioneArea], [CodiceISTAT], [Descrizione], [DescrizioneEN], [CodiceMin], [CodiceAT], [CodiceUNSDM49], [CodISO], [CodiceISO3166alpha3], [CodiceISTATStatoPadre], [CodiceISOalpha3StatoPadre]) VALUES (226, 1, N'Paesi Bassi', N'11', N'Altri paesi europei', N'100', N'Olanda', N'Holland', N'100', N'n.d.', N'', N'NL', N'NL', N'', N'') SET IDENTITY_INSERT [Tab_CodiciISOStati] OFF"
                cl._sql_comando(strSQLIns)
            End If

        End If

        If verificaEsistColonnaInDB("AZIENDA", "SerHdPCServer") = False Then
            ' Backup and server-serial columns on AZIENDA are added without a fill.
            CreaColonnaInDB("AZIENDA", "SerHdPCServer", "nvarchar (50) NULL")

        End If

        If verificaEsistColonnaInDB("AZIENDA", "PathFileBackupLocale") = False Then
            CreaColonnaInDB("AZIENDA", "PathFileBackupLocale", "nvarchar (500) NULL")
        End If

        If verificaEsistColonnaInDB("AZIENDA", "PathFIleBackupPredef") = False Then
            CreaColonnaInDB("AZIENDA", "PathFIleBackupPredef", "nvarchar (500) NULL")
        End If

        If verificaEsistColonnaInDB("AZIENDA", "LastBackup") = False Then
            CreaColonnaInDB("AZIENDA", "LastBackup", "nvarchar (50) NULL")
        End If

        If verificaEsistColonnaInDB("TAB_PARAMETRI", "LastCountBarcode") = False Then
            CreaColonnaInDB("TAB_PARAMETRI", "LastCountBarcode", "[int] NULL")
        End If


        If verificaEsistColonnaInDB("TabElencoFatturePA", "Anno") = False Then
            ' Anno is filled from the year of DataDoc; rows with a NULL DataDoc get NULL.
            CreaColonnaInDB("TabElencoFatturePA", "Anno", "[int] NULL")

            cl._sql_comando("UPDATE TabElencoFatturePA SET [Anno] = YEAR(DataDoc)")

            Dim DsTabElFattPA As New DataSet
            ' For the year in the filter, invoices with XMLGenerato True are renumbered 1, 2, 3
            ' and so on in order of DataDoc and then ID.
            DsTabElFattPA = cl._DataSet("SELECT * FROM TabElencoFatturePA WHERE Anno = '2020' AND XMLGenerato = 'True' ORDER BY DataDoc, ID ", "TabellaCodiciIva")
            Dim id As Integer
            Dim conta As Integer = 1
            For i = 0 To DsTabElFattPA.Tables(0).Rows.Count - 1
                id = DsTabElFattPA.Tables(0).Rows(i)("ID")
                cl._sql_comando("UPDATE TabElencoFatturePA SET [NumProgressivo] = " & conta & " WHERE ID ='" & id & "'")
                conta = conta + 1
            Next
        End If

        'aggiunge tipo e numero documento identità
        If verificaEsistColonnaInDB("ANAGRAFICA", "TipoDocIdentità") = False Then
            ' Identity document type and number start empty.
            CreaColonnaInDB("ANAGRAFICA", "TipoDocIdentità", "nvarchar (100) NULL")
            cl._sql_comando("UPDATE ANAGRAFICA SET [TipoDocIdentità] = ''")
        End If
        If verificaEsistColonnaInDB("ANAGRAFICA", "NumDocIdentità") = False Then
            CreaColonnaInDB("ANAGRAFICA", "NumDocIdentità", "nvarchar (100) NULL")
            cl._sql_comando("UPDATE ANAGRAFICA SET [NumDocIdentità] = ''")
        End If

        If verificaEsistColonnaInDB("TAB_PARAMETRI", "IDModEmailPredefPdfNominativo") = False Then
            CreaColonnaInDB("TAB_PARAMETRI", "IDModEmailPredefPdfNominativo", "[int] NULL")
        End If

        If verificaEsistColonnaInDB("TabServiziOfferti", "QtàServizio") = False Then
            ' QtàServizio starts at 1, not 0, on every offered service.
            CreaColonnaInDB("TabServiziOfferti", "QtàServizio", "real NULL")
            cl._sql_comando("UPDATE TabServiziOfferti SET [QtàServizio] = '1'")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "CodTariffa") = False Then
            ' The new vehicle-card text columns start as empty strings.
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CodTariffa", "nvarchar (100) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET [CodTariffa] = ''")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "CodModello") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CodModello", "nvarchar (100) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET [CodModello] = ''")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "CodTrasmissione") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "CodTrasmissione", "nvarchar (100) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET [CodTrasmissione] = ''")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "Anno") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "Anno", "nvarchar (100) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET [Anno] = ''")
        End If

        If verificaEsistColonnaInDB("TabVeicoli_SchedaCliente", "ColoreTetto") = False Then
            CreaColonnaInDB("TabVeicoli_SchedaCliente", "ColoreTetto", "nvarchar (100) NULL")
            cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET [ColoreTetto] = ''")
        End If

        If verificaEsistColonnaInDB("TabDocumenti", "StatoSchedaIntervento") = False Then
            ' StatoSchedaIntervento starts empty on every document.
            CreaColonnaInDB("TabDocumenti", "StatoSchedaIntervento", "nvarchar (100) NULL")
            cl._sql_comando("UPDATE TabDocumenti SET [StatoSchedaIntervento] = ''")
        End If

        ' Runs on every call.
        AggiornaValoreTipologiaInTab_TipoConto()

        If NUmVersTabella <= 2981 Then
            ' Up to 2981, new TD codes are added and MP23 is inserted; a COUNT check precedes
            ' each insert, so the TD codes and MP23 are added only when absent.
            If cl._sqlScalar_int(" SELECT COUNT(*) FROM TabCodificaFattPA WHERE Codifica  = 'TD16'", Nothing) = 0 Then
                InsertNewCod_TD_FattPa()
            End If

            If cl._sqlScalar_int(" SELECT COUNT(*) FROM TabCodificaFattPA WHERE Codifica  = 'MP23'", Nothing) = 0 Then
                Dim strSQLInsert As String = "INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica]) VALUES (N'MP23','PagoPA',N'MP')"
                cl._sql_comando(strSQLInsert)
            End If
        End If

        If verificaEsistTabellaInDB("TabServiziOfferti_Descrizione") = False Then
            ' The IF NOT EXISTS looks in INFORMATION_SCHEMA.COLUMNS for any column of the table,
            ' so an existing table turns the CREATE into a no-op even if the outer check said
            ' otherwise.
            Dim strCreate As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServiziOfferti_Descrizione')CREATE TABLE TabServiziOfferti_Descrizione ( [IDDescrizione] [int] IDENTITY(1,1) NOT NULL, [DescrizioneServizio] [nvarchar](500) NULL, CONSTRAINT [PK_TabServiziOfferti_Descrizione] PRIMARY KEY CLUSTERED  ( [IDDescrizione] ASC  )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]  ) ON [PRIMARY]  "
            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If

        If verificaEsistTabellaInDB("TabServiziOfferti_CodTariffa") = False Then
            Dim strCreate As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabServiziOfferti_CodTariffa')CREATE TABLE TabServiziOfferti_CodTariffa ( [IDCodTariffa] [int] IDENTITY(1,1) NOT NULL, [CodTariffa] [nvarchar](100) NULL,  CONSTRAINT [PK_TabServiziOfferti_CodTariffa] PRIMARY KEY CLUSTERED  ( [IDCodTariffa] ASC  )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]  ) ON [PRIMARY]  "
            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If

        If verificaEsistColonnaInDB("TabServiziOfferti", "IDCodTariffa") = False Then
            ' Both new id columns start at 0.
            CreaColonnaInDB("TabServiziOfferti", "IDCodTariffa", "int NULL")
            cl._sql_comando("UPDATE TabServiziOfferti SET [IDCodTariffa] = 0")
        End If
        If verificaEsistColonnaInDB("TabServiziOfferti", "IDDescrizione") = False Then
            CreaColonnaInDB("TabServiziOfferti", "IDDescrizione", "int NULL")
            cl._sql_comando("UPDATE TabServiziOfferti SET [IDDescrizione] = 0")
        End If


        ' Service descriptions move into the lookup table: each text is passed to insDescrIn,
        ' whose returned id is stored in IDDescrizione, and only after the reader has gone through
        ' every service is the old Descrizione column dropped.
        If verificaEsistColonnaInDB("TabServiziOfferti", "Descrizione") = 1 Then
            Dim mySqlReader_Desc As SqlDataReader
            Dim myCommand_Desc As SqlClient.SqlCommand = cl._command_for_SqlDataReader("SELECT * FROM TabServiziOfferti")
            ' CommandBehavior.CloseConnection closes the reader's connection when the reader is
            ' closed.
            mySqlReader_Desc = myCommand_Desc.ExecuteReader(System.Data.CommandBehavior.CloseConnection)

            Dim vDescr As String
            Dim IDDescr As Integer
            While mySqlReader_Desc.Read
                ' ToString turns a NULL description into '', which Trim keeps as ''.
                vDescr = Trim(mySqlReader_Desc.Item("Descrizione").ToString)
                IDDescr = mySqlReader_Desc.Item("IDServizi")
                Dim IDDescrizione As Integer = insDescrIn(vDescr)
                cl._sql_comando("UPDATE TabServiziOfferti SET [IDDescrizione] = " & IDDescrizione & " WHERE IDServizi ='" & IDDescr & "'")
            End While
            mySqlReader_Desc.Close()
            ''''aggiorna tabella moved
            EliminaColonnaInDB("TabServiziOfferti", "Descrizione")

        End If

        If verificaEsistColonnaInDB("TabellaCodiciIva", "AswCodIVA") = False Then
            CreaColonnaInDB("TabellaCodiciIva", "AswCodIVA", "nvarchar (100) NULL")
            ' AswCodIVA starts empty; Natura is reset to '' on all codes and to 'Non Associato'
            ' for zero rates, replacing values set earlier.
            cl._sql_comando("UPDATE TabellaCodiciIva SET [AswCodIVA] = ''")

            cl._sql_comando("UPDATE TabellaCodiciIva SET [Natura] = ''")
            cl._sql_comando("UPDATE TabellaCodiciIva SET Natura = 'Non Associato' WHERE AliquotaIva = '0' ")

            If verificaEsistColonnaInDB("TabCodificaFattPA", "AswCodIVA") = False Then
                CreaColonnaInDB("TabCodificaFattPA", "AswCodIVA", "nvarchar (100) NULL")
                cl._sql_comando("UPDATE TabCodificaFattPA SET [AswCodIVA] = ''")
            End If

            ' All 'N' codings are deleted and InsertNewCod_Natura_AswCodIVA_FattPa inserts the set
            ' again, so this block replaces those codings rather than adding to them.
            cl._sql_comando("DELETE FROM TabCodificaFattPA WHERE TipoCodifica ='N'")

            InsertNewCod_Natura_AswCodIVA_FattPa()
        End If

        If verificaEsistColonnaInDB("ARTICOLI", "CodiceMultiplo") = False Then
            ' CodiceMultiplo, and the four document text columns below, start as empty strings
            ' where NULL.
            CreaColonnaInDB("ARTICOLI", "CodiceMultiplo", "nvarchar(50) NULL")
            cl._sql_comando("UPDATE ARTICOLI SET CodiceMultiplo = ''  WHERE CodiceMultiplo IS NULL")
        End If

        If verificaEsistColonnaInDB("TabDocumenti", "DescrizioneLavori") = False Then
            CreaColonnaInDB("TabDocumenti", "DescrizioneLavori", "nvarchar(500) NULL")
            cl._sql_comando("UPDATE TabDocumenti SET DescrizioneLavori = ''  WHERE DescrizioneLavori IS NULL")
        End If

        If verificaEsistColonnaInDB("TabDocumenti", "Segnalazioni") = False Then
            CreaColonnaInDB("TabDocumenti", "Segnalazioni", "nvarchar(500) NULL")
            cl._sql_comando("UPDATE TabDocumenti SET Segnalazioni = ''  WHERE Segnalazioni IS NULL")
        End If

        If verificaEsistColonnaInDB("TabDocumenti", "ListaDanni") = False Then
            CreaColonnaInDB("TabDocumenti", "ListaDanni", "nvarchar(500) NULL")
            cl._sql_comando("UPDATE TabDocumenti SET ListaDanni = ''  WHERE ListaDanni IS NULL")
        End If

        If verificaEsistColonnaInDB("TabDocumenti", "SpesaPreventivo") = False Then
            CreaColonnaInDB("TabDocumenti", "SpesaPreventivo", "nvarchar(500) NULL")
            cl._sql_comando("UPDATE TabDocumenti SET SpesaPreventivo = ''  WHERE SpesaPreventivo IS NULL")
        End If

        ' Runs on every call.
        AggiornaUltimoFornitoreDiRifermientoInTabMovimenti()

        'modifica grdnazione tipo campo descrizione nella tabella TabModalitaPagamento
        AumentaDimETipoColonna("TabModalitaPagamento", "descrizione", "nvarchar(300) NULL")

        If verificaEsistColonnaInDB("ARTICOLI", "IDMagazzinoAssociato") = False Then
            ' IDMagazzinoAssociato starts at 0; the 3000 blocks below replace it with the default
            ' warehouse.
            CreaColonnaInDB("ARTICOLI", "IDMagazzinoAssociato", "int NULL")
            cl._sql_comando("UPDATE ARTICOLI SET [IDMagazzinoAssociato] = 0")

        End If

        If NUmVersTabella <= 3000 Then
            ' Both 3000 blocks run for the same databases and write the same value, so every
            ' article ends with IDMagazzinoPredef; a parameter value of 0 is written as 0.
            Dim intMGPred As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
            cl._sql_comando("UPDATE ARTICOLI SET [IDMagazzinoAssociato] = '" & intMGPred & "'")
        End If

        If NUmVersTabella <= 3000 Then
            Dim intMGPred As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)

            cl._sql_comando("UPDATE ARTICOLI SET [IDMagazzinoAssociato] = '" & intMGPred & "'")
            'agiunge x rate pagamenti

            If verificaEsistColonnaInDB("TabModalitaPagamento", "IDBanca") = False Then
                ' Payment methods gain a bank id, a number of extra days and its option flag,
                ' starting at 0 and False.
                CreaColonnaInDB("TabModalitaPagamento", "IDBanca", "int NULL")
                cl._sql_comando("UPDATE TabModalitaPagamento SET [IDBanca] = 0")
            End If

            If verificaEsistColonnaInDB("TabModalitaPagamento", "nGiorniAdd") = False Then
                CreaColonnaInDB("TabModalitaPagamento", "nGiorniAdd", "int NULL")
                cl._sql_comando("UPDATE TabModalitaPagamento SET [nGiorniAdd] = 0")
            End If

            If verificaEsistColonnaInDB("TabModalitaPagamento", "opzGiorniAdd") = False Then
                CreaColonnaInDB("TabModalitaPagamento", "opzGiorniAdd", "bit NULL")
                cl._sql_comando("UPDATE TabModalitaPagamento SET [opzGiorniAdd] = 'False'")
            End If

            If verificaEsistTabellaInDB("TabRatePagamenti") = False Then

                ' Instalments move from columns to rows: for each payment method, the Scad1 to
                ' Scad8 day counts become rows of TabRatePagamenti, and then the eight columns and
                ' PagamentoFineMese are dropped.
                Dim strCreate As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabRatePagamenti')" &
                                          "CREATE TABLE TabRatePagamenti ( " &
                                          "[IDRata] [int] IDENTITY(1,1) NOT NULL, " &
                                          "[nGiorniScad] [int] NULL, " &
                                          "[IDModPagamento] [int] NULL, " &
                                          "[PagFineMese] [bit] NULL, " &
                                            "CONSTRAINT [PK_TabRatePagamenti] PRIMARY KEY CLUSTERED  " &
                                          "( " &
                                            "[IDRata] ASC  " &
                                            ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]  " &
                                            ") ON [PRIMARY]  "

                Dim objds As New DataSet()
                objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")


                Dim nGiorni, IDModPagamento As Integer
                Dim PagFineMese As Boolean
                Dim Colann As String
                Dim DSPag As DataSet = SQL_DSTabModalitaPagamento(Nothing)
                For i = 0 To DSPag.Tables(0).Rows.Count - 1
                    IDModPagamento = DSPag.Tables(0).Rows(i)("IDModPagamento")
                    ' Every instalment row of a method copies its PagamentoFineMese flag.
                    PagFineMese = DSPag.Tables(0).Rows(i)("PagamentoFineMese")
                    For s = 1 To 8
                        Colann = "Scad" & Convert.ToString(s)
                        nGiorni = DSPag.Tables(0).Rows(i)(Colann)
                        ' Scad1 is always written, even as 0, so a method with only immediate
                        ' payment still gets one row; Scad2 to Scad8 are written only when
                        ' non-zero. Example: Scad1 30, Scad2 60 and the rest 0 give rows of 30 and
                        ' 60 days; all zeros give a single row of 0.
                        If Colann = "Scad1" Then  '''si deve inserire anche il nGiorni se  ho uno 0 primo campo
                            InsertScadenzeRateInTab(nGiorni, IDModPagamento, PagFineMese)
                        Else
                            If DSPag.Tables(0).Rows(i)(Colann) <> 0 Then '''si compone solo se i giorni sono diversi da 0 (nngg.o 1 rata non ha senso
                                InsertScadenzeRateInTab(nGiorni, IDModPagamento, PagFineMese)
                            End If
                        End If

                    Next

                Next
                ''ELIMINA COLONNE SCAD SU TabModalitaPagamento e PagamentoFineMese
                For s = 1 To 8
                    ' The drops run after the loop has read every method; PagamentoFineMese is
                    ' dropped last.
                    Dim nomecol As String = "Scad" & Convert.ToString(s)
                    EliminaColonnaInDB("TabModalitaPagamento", nomecol)
                Next
                EliminaColonnaInDB("TabModalitaPagamento", "PagamentoFineMese")

            End If


            If verificaEsistTabellaInDB("TabVociLibere") = False Then

                ' Free-text entries, each with a numeric Tipo.
                Dim strCreate As String = "CREATE TABLE TabVociLibere ( " &
                                          "[id] [int] IDENTITY(1,1) NOT NULL, " &
                                          "[Tipo] [int] NULL, " &
                                          "[Descrizione] nvarchar (500) NULL)"

                Dim objds As New DataSet()
                objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")

            End If

            '''''INTEGRAZIONE DOC x VOCI lIBERE
            If verificaEsistColonnaInDB("TabDocumenti", "Libero1") = False Then
                ' Three free fields on documents, empty on existing rows.
                CreaColonnaInDB("TabDocumenti", "Libero1", "nvarchar(500) NULL")
                CreaColonnaInDB("TabDocumenti", "Libero2", "nvarchar(500) NULL")
                CreaColonnaInDB("TabDocumenti", "Libero3", "nvarchar(500) NULL")
                cl._sql_comando("UPDATE TabDocumenti SET [Libero1] = ''")
                cl._sql_comando("UPDATE TabDocumenti SET [Libero2] = ''")
                cl._sql_comando("UPDATE TabDocumenti SET [Libero3] = ''")
            End If


            If verificaEsistColonnaInDB("TabPromemoriaConti", "MostraOltrelaScadenza") = False Then
                ' Reminders start with MostraOltrelaScadenza False.
                CreaColonnaInDB("TabPromemoriaConti", "MostraOltrelaScadenza", "bit NULL")
                cl._sql_comando("UPDATE TabPromemoriaConti SET [MostraOltrelaScadenza] = 'False'")
            End If


            If verificaEsistColonnaInDB("TabPrimaNotaContabile", "DataFattFornitore") = False Then
                ' The supplier invoice date is kept as text of up to ten characters, empty by
                ' default.
                CreaColonnaInDB("TabPrimaNotaContabile", "DataFattFornitore", "nvarchar(10) NULL")
                cl._sql_comando("UPDATE TabPrimaNotaContabile SET [DataFattFornitore] = ''")
            End If


            '''AGGIUNTE x gestione custom
            _Agg_AutoSizeRows(False)

        End If


        If verificaEsistColonnaInDB("TabElencoFatturePA", "CodTipoDocumento") = False Then
            ' The electronic-invoice document code starts empty.
            CreaColonnaInDB("TabElencoFatturePA", "CodTipoDocumento", "nvarchar(10) NULL")
            cl._sql_comando("UPDATE TabElencoFatturePA SET [CodTipoDocumento] = ''")
        End If

        If verificaEsistColonnaInDB("MovimentazioneArticoli", "TotImponibileRicavo") = False Then
            ' The movement margin column starts at 0; unlike the detail column, it is not computed
            ' from prices here.
            CreaColonnaInDB("MovimentazioneArticoli", "TotImponibileRicavo", "decimal (18, 6) NULL")
            cl._sql_comando("UPDATE MovimentazioneArticoli SET [TotImponibileRicavo] = '0'")

        End If

        If verificaEsistTabellaInDB("TabDichiarazioneIntento") = False Then
            ' Declaration-of-intent table: the ceiling and invoiced total are decimal(18,6), and
            ' the received and revoked dates are date.
            Dim strCreate As String = "CREATE TABLE TabDichiarazioneIntento ( " &
                                      "[IDDicIntento] [int] IDENTITY(1,1) NOT NULL, " &
                                      "[IDAnagrafica] [int] NULL, " &
                                      " [AnnoCompetenza] nvarchar(10) NULL, " &
                                      " [NumProtocollo] nvarchar(50) NULL, " &
                                      " [DataRicevuta] date NULL, " &
                                      " [Tipo] nvarchar(50) NULL, " &
                                      " [Plafond] decimal (18, 6) NULL, " &
                                      " [TotFatturato] decimal (18, 6) NULL, " &
                                      " [DataRevoca] date NULL)"

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If

        If verificaEsistColonnaInDB("TabDocumenti_Dettaglio", "IDDicIntento") = False Then
            ' Document lines gain the declaration link, and two non-taxable VAT codes are added
            ' through SQL_InserisciInTabellaCodiciIva, only on the run that creates IDDicIntento.
            CreaColonnaInDB("TabDocumenti_Dettaglio", "IDDicIntento", "int NULL")
            CreaColonnaInDB("TabDocumenti_Dettaglio", "NumProtocollo", "nvarchar(50) NULL")
            CreaColonnaInDB("TabDocumenti_Dettaglio", "DataRicevuta", "date NULL")
            cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET [IDDicIntento] = '0'")
            cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET [NumProtocollo] = ''")

            SQL_InserisciInTabellaCodiciIva("Non Imponibile - Art.8 Co.2 DPR 633/1972", "E0Art8")
            SQL_InserisciInTabellaCodiciIva("Non Imponibile - Art.9 Co.2 DPR 633/1972", "E0Art9")

        End If

        If verificaEsistColonnaInDB("ARTICOLI", "QtàRiordino") = False Then
            ' Reorder quantity on articles, starting at 0.
            CreaColonnaInDB("ARTICOLI", "QtàRiordino", "real")
            cl._sql_comando("UPDATE ARTICOLI SET [QtàRiordino] = '0'")
        End If

        If verificaEsistColonnaInDB("ANAGRAFICA", "Fido") = False Then
            ' The credit limit starts at 0 and switched off on every contact.
            CreaColonnaInDB("ANAGRAFICA", "Fido", "decimal (18, 6) NULL")
            cl._sql_comando("UPDATE ANAGRAFICA SET [Fido] = '0'")
        End If

        If verificaEsistColonnaInDB("ANAGRAFICA", "bitAttivaFido") = False Then
            CreaColonnaInDB("ANAGRAFICA", "bitAttivaFido", "bit NULL")
            cl._sql_comando("UPDATE ANAGRAFICA SET [bitAttivaFido] = 'False'")
        End If

        If verificaEsistColonnaInDB("TabDocumenti", "DocStampato") = False Then
            CreaColonnaInDB("TabDocumenti", "DocStampato", "bit NULL")
            cl._sql_comando("UPDATE TabDocumenti SET [DocStampato] = 'False'")
        End If

        If verificaEsistColonnaInDB("TabElencoFatturePA", "XMLConsegnato") = False Then
            CreaColonnaInDB("TabElencoFatturePA", "XMLConsegnato", "bit NULL")
            cl._sql_comando("UPDATE TabElencoFatturePA SET [XMLConsegnato] = 'False'")
        End If

        'AGGIORNA COLONNA MAGAZZINO IN DocumentiDettaglio e movimentazione articoli
        Dim IDMagPred As Integer
        Dim MagPred As String
        ' The default warehouse comes from TAB_PARAMETRI, with 0 taken as warehouse 1; its name is
        ' read from TabMagazzini for the movements.
        IDMagPred = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
        If IDMagPred = 0 Then IDMagPred = 1
        MagPred = Trim(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino ='" & IDMagPred & "'"))
        ' Only lines with an article and warehouse 0 change, so lines without an article keep
        ' warehouse 0. Example: IDMagazzinoPredef 0 gives id 1 and the name of warehouse 1 on both
        ' tables.
        cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET [IDMagazzino] = '" & IDMagPred & "'  WHERE (IDMagazzino = '0') AND (IDarticolo <> '0') ")
        ' The warehouse name has its quotes doubled before being placed in the SQL text.
        Dim aggMov As String = "UPDATE MovimentazioneArticoli SET [IDMagazzino] = '" & IDMagPred & "'" & vbCrLf &
                               " ,[Magazzino] = '" & Replace(MagPred, "'", "''") & "'  WHERE (IDMagazzino = '0') AND (IDarticolo <> '0') "
        cl._sql_comando(aggMov)

        If verificaEsistColonnaInDB("TabVeicoli_Modelli", "Alimentazione") = False Then
            ' Fuel type for vehicle models, empty by default.
            CreaColonnaInDB("TabVeicoli_Modelli", "Alimentazione", "nvarchar(50) NULL")
            cl._sql_comando("UPDATE TabVeicoli_Modelli SET [Alimentazione] = ''")
        End If

        If verificaEsistTabellaInDB("Tab_MarcheArticoli") = 0 Then
            ' Article brand lookup with a primary key; the MarcaArticolo text on ARTICOLI starts
            ' empty.
            Dim strCreate As String = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Tab_MarcheArticoli')" &
                                         "CREATE TABLE Tab_MarcheArticoli ( " &
                                         "[IDMarcaArticolo] [int] IDENTITY(1,1) NOT NULL, " &
                                         "[MarcaArticolo] [nvarchar](300) NULL, " &
                                         "CONSTRAINT [PK_MarcheArticoli] PRIMARY KEY CLUSTERED  " &
                                        "( " &
                                        "[IDMarcaArticolo] ASC  " &
                                        ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]  " &
                                        ") ON [PRIMARY]  "

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If

        If verificaEsistColonnaInDB("ARTICOLI", "MarcaArticolo") = False Then
            CreaColonnaInDB("ARTICOLI", "MarcaArticolo", "nvarchar (300)")
            cl._sql_comando("UPDATE ARTICOLI SET MarcaArticolo = ''")
        End If

        If NUmVersTabella <= 3003 Then

            ' Up to 3003, the accounting update in ClScrittureContabili runs once per upgrade.
            Dim ClSCr As New ClScrittureContabili
            ClSCr.Update_Contabilità()
        End If

        ' Runs every time: journal lines with an empty name and TipoDocumento 0 lose their
        ' contact. Lines whose name is NULL are not matched, since LEN(NULL) is NULL.
        cl._sql_comando("UPDATE TabPrimaNotaContabile SET [IDAnagrafica] = '0' WHERE (LEN(RagSociale_Nominativo) = 0) AND (TipoDocumento = 0)")

        If verificaEsistColonnaInDB("TabDocumenti_Dettaglio", "IDOrigineOrdine") = False Then
            ' Origin order and DDT ids start at 0 on all lines.
            CreaColonnaInDB("TabDocumenti_Dettaglio", "IDOrigineOrdine", "int NULL")
            cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET [IDOrigineOrdine] = '0'")
        End If

        If verificaEsistColonnaInDB("TabDocumenti_Dettaglio", "IDOrigineDDT") = False Then
            CreaColonnaInDB("TabDocumenti_Dettaglio", "IDOrigineDDT", "int NULL")
            cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET [IDOrigineDDT] = '0'")
        End If

        If verificaEsistTabellaInDB("TabDocInclusiFatturePA") = 0 Then
            ' SET ANSI_NULLS and QUOTED_IDENTIFIER precede the CREATE in the same batch, so the
            ' table is created under those settings.
            Dim strCreate As String = "SET ANSI_NULLS ON " &
                                      "SET QUOTED_IDENTIFIER ON " &
                                      "CREATE TABLE TabDocInclusiFatturePA ( " &
                                          "[ID] [int] IDENTITY(1,1) NOT NULL, " &
                                          "[IDDocumento] [int] NULL, " &
                                          "[IDDocIncluso] [int] NULL, " &
                                          "[IDTipoDoc] [int] NULL, " &
                                          "[DescrizioneDoc] [nvarchar](50) NULL, " &
                                          "[NumDoc] [nvarchar](50) NULL, " &
                                          "[DataDoc] [datetime] NULL, " &
                                          "[NumItem] [nvarchar](50) NULL, " &
                                          "[CodCommessa] [nvarchar](100) NULL, " &
                                          "[CodiceCup] [nvarchar](50) NULL, " &
                                          "[CodiceCIG] [nvarchar](50) NULL, " &
                                      "CONSTRAINT [PK_TabDocInclusiFatturePA] PRIMARY KEY CLUSTERED " &
                                      "( " &
                                          "[ID] ASC " &
                                      ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] " &
                                      ") ON [PRIMARY]"

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If

        If verificaEsistColonnaInDB("TabDocumenti_Dettaglio", "nPos") = False Then
            ' Line position starts at 0.
            CreaColonnaInDB("TabDocumenti_Dettaglio", "nPos", "int NULL")
            cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET [nPos] = '0'")
        End If

        If verificaEsistTabellaInDB("TabAltriDatiLineeFattPA") = 0 Then
            Dim strCreate As String = "SET ANSI_NULLS ON " &
                                      "SET QUOTED_IDENTIFIER ON " &
                                      "CREATE TABLE TabAltriDatiLineeFattPA ( " &
                                          "[ID] [int] IDENTITY(1,1) NOT NULL, " &
                                          "[IDDocumento] [int] NULL, " &
                                          "[NRiga] [int] NULL, " &
                                          "[TipoDettaglio] [nvarchar](100) NULL, " &
                                          "[CodiceTipo] [nvarchar](100) NULL, " &
                                          "[CodiceValore] [nvarchar](100) NULL, " &
                                          "[TipoDato] [nvarchar](100) NULL, " &
                                          "[RiferimentoTesto] [nvarchar](50) NULL, " &
                                          "[RiferimentoNumero] [int] NULL, " &
                                          "[RiferimentoData] [datetime] NULL, " &
                                          "CONSTRAINT [PK_TabAltriDatiLineeFattPA] PRIMARY KEY CLUSTERED " &
                                          "( " &
                                          "[ID] ASC " &
                                          ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] " &
                                          ") ON [PRIMARY]"

            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If

        If verificaEsistColonnaInDB("TabPrimaNotaContabile", "DescrizioneConto") = False Then
            ' When DescrizioneConto is new, journal lines get the description of their old account
            ' from Tab_TipoContoOld, then the id of the current account with that description. MAX
            ' picks the highest id when several accounts share a description, and a description
            ' with no match sets IDTipoConto to NULL.
            CreaColonnaInDB("TabPrimaNotaContabile", "DescrizioneConto", "nvarchar(2000) NULL")
            If verificaEsistTabellaInDB("Tab_TipoContoOld") = 1 Then
                cl._sql_comando("Update [TabPrimaNotaContabile]  SET [DescrizioneConto] = (SELECT Descrizione FROM Tab_TipoContoOld WHERE IDTipoConto = TabPrimaNotaContabile.IDTipoConto)")
                cl._sql_comando("Update [TabPrimaNotaContabile]  SET [IDTipoConto] = (SELECT MAX(IDTipoConto) AS IDTipoConto FROM Tab_TipoConto WHERE Descrizione = TabPrimaNotaContabile.DescrizioneConto)  WHERE(Not (DescrizioneConto Is NULL))")
            End If

            ' NULL production codes first become 0; then every movement takes the highest
            ' CodProduzione among movements with the same SerialeLotto. Rows with a NULL
            ' SerialeLotto find no match, since = never matches NULL, and get NULL.
            cl._sql_comando("Update [MovimentazioneArticoli]  SET [CodProduzione] = 0 WHERE(CodProduzione Is null)")
            cl._sql_comando("Update [MovimentazioneArticoli]  SET [CodProduzione] = (SELECT CodProduzioneMAX  " &
                             "FROM (SELECT MAX(CodProduzione) AS CodProduzioneMAX, SerialeLotto " &
                             " FROM MovimentazioneArticoli  GROUP BY SerialeLotto) AS derivedtbl_1  " &
                             "WHERE SerialeLotto=MovimentazioneArticoli.SerialeLotto)")
        End If

        ' With Tab_TipoConto2022 present, IDTipoContoOld is added to Tab_TipoConto, starting at 0,
        ' and the accounts referenced by document lines and invoice-payment lines are passed to
        ' _InsertUpdateInTabCOnti before both detail tables are remapped on IDTipoContoOld.
        If verificaEsistTabellaInDB("Tab_TipoConto2022") = 1 Then
            Dim strmod As String
            Dim strMod2 As String

            If verificaEsistColonnaInDB("Tab_TipoConto", "IDTipoContoOld") = False Then

                CreaColonnaInDB("Tab_TipoConto", "IDTipoContoOld", "int NULL")
                cl._sql_comando("Update [Tab_TipoConto]  SET [IDTipoContoOld] = 0 WHERE(IDTipoContoOld Is null)")

                Dim strSQLUnion = "SELECT  Tab_TipoConto2022.Descrizione, Tab_TipoConto2022.Tipologia, Tab_TipoConto2022.IDTipoConto FROM TabDocumenti_Dettaglio INNER JOIN  Tab_TipoConto2022 ON TabDocumenti_Dettaglio.IDTipoConto = Tab_TipoConto2022.IDTipoConto GROUP BY Tab_TipoConto2022.Descrizione, Tab_TipoConto2022.Tipologia, Tab_TipoConto2022.IDTipoConto "
                ' Only accounts that are actually referenced are passed in, grouped so each
                ' appears once per query.
                _InsertUpdateInTabCOnti(strSQLUnion, 2000, 100, 3000, 100)

                Dim strSQLUnion_1 = "SELECT Tab_TipoConto2022.Descrizione, Tab_TipoConto2022.Tipologia, Tab_TipoConto2022.IDTipoConto FROM  TabRegFatturaPagamenti_Dettaglio INNER JOIN Tab_TipoConto2022 ON TabRegFatturaPagamenti_Dettaglio.IDTipoCOnto = Tab_TipoConto2022.IDTipoConto  GROUP BY Tab_TipoConto2022.Descrizione, Tab_TipoConto2022.Tipologia, Tab_TipoConto2022.IDTipoConto "
                _InsertUpdateInTabCOnti(strSQLUnion_1, 4000, 100, 3000, 100)

            End If

            ' The UPDATE … FROM join limits the change to lines whose IDTipoConto equals some
            ' IDTipoContoOld; lines with no match keep their id, and the IDTipoContoOld <> 0 test
            ' stops rows marked 0 from matching.
            strmod = "UPDATE [TabDocumenti_Dettaglio] SET [IDTipoConto] = (SELECT IDTipoConto FROM Tab_TipoConto WHERE TabDocumenti_Dettaglio.IDTipoConto = IDTipoContoOld AND IDTipoContoOld <> 0) FROM TabDocumenti_Dettaglio INNER JOIN Tab_TipoConto ON TabDocumenti_Dettaglio.IDTipoConto = Tab_TipoConto.IDTipoContoOld WHERE TabDocumenti_Dettaglio.IDTipoConto IS NOT NULL AND TabDocumenti_Dettaglio.IDTipoConto <> 0"
            cl._sql_comando(strmod)

            strMod2 = "UPDATE [TabRegFatturaPagamenti_Dettaglio] SET [IDTipoConto] = (SELECT IDTipoConto FROM Tab_TipoConto WHERE TabRegFatturaPagamenti_Dettaglio.IDTipoConto = IDTipoContoOld AND IDTipoContoOld <> 0) FROM TabRegFatturaPagamenti_Dettaglio INNER JOIN Tab_TipoConto ON TabRegFatturaPagamenti_Dettaglio.IDTipoConto = Tab_TipoConto.IDTipoContoOld WHERE TabRegFatturaPagamenti_Dettaglio.IDTipoConto IS NOT NULL AND TabRegFatturaPagamenti_Dettaglio.IDTipoConto <> 0"
            cl._sql_comando(strMod2)
        End If

        'aggiunge log attività
        If verificaEsistTabellaInDB("Tab_LogAttività") = 0 Then
            ' Activity log; IDDocumento and IDTipoDoc are NOT NULL, so every log row must supply
            ' both.
            Dim strCreate As String = "SET ANSI_NULLS ON " &
                  "SET QUOTED_IDENTIFIER ON " &
                  "CREATE TABLE Tab_LogAttività ( " &
                      "[IDLog] [int] IDENTITY(1,1) NOT NULL, " &
                      "[Data] [datetime] NULL, " &
                      "[Ora] [nvarchar](10) NULL, " &
                      "[FormInteressata] [nvarchar](100) NULL, " &
                      "[OperazioneEseguita] [nvarchar](300) NULL, " &
                      "[UtenteOperatore] [nvarchar](100) NULL, " &
                      "[IDUtente] [int] NULL, " &
                      "[Cassa] [nvarchar](50) NULL, " &
                      "[IDDocumento] [int] NOT NULL, " &
                      "[IDTipoDoc] [int] NOT NULL, " &
                      "[IDArticolo] [int] NULL, " &
                  "CONSTRAINT [PK_Tab_LogAttività] PRIMARY KEY CLUSTERED  " &
                    "( " &
                      "[IDLog] ASC " &
                    ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] " &
                    ") ON [PRIMARY]"
            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If

        If verificaEsistColonnaInDB("TabDocumenti_Dettaglio", "Consegnato") = False Then
            ' Consegnato starts at 0, that is False, on every line.
            CreaColonnaInDB("TabDocumenti_Dettaglio", "Consegnato", "bit NULL")
            cl._sql_comando("Update [TabDocumenti_Dettaglio]  SET [Consegnato] = '0'")
        End If

        ' Text widenings on every call; MAX removes the length limit for the two D2 columns and
        ' the document description.
        AumentaDimETipoColonna("TabDocumenti", "NumDDT", "nvarchar(500) NULL")
        AumentaDimETipoColonna("TabDocumenti", "NumFattFornitore", "nvarchar(500) NULL")
        AumentaDimETipoColonna("TabDocumenti", "Denominazione_D2", "nvarchar(MAX) NULL")
        AumentaDimETipoColonna("TabDocumenti", "Indirizzo_D2", "nvarchar(MAX) NULL")
        AumentaDimETipoColonna("TabDocumenti", "Marca", "nvarchar(300) NULL")
        AumentaDimETipoColonna("TabDocumenti", "ModelloAutomezzo", "nvarchar(500) NULL")
        AumentaDimETipoColonna("TabDocumenti", "DescrizioneDoc", "nvarchar(MAX) NULL")


        AumentaDimETipoColonna("MovimentazioneArticoli", "NumFattFornitore", "nvarchar(500) NULL")
        AumentaDimETipoColonna("MovimentazioneArticoli", "Causale", "nvarchar(MAX) NULL")
        AumentaDimETipoColonna("MovimentazioneArticoli", "NomeFornitoreRiferimento", "nvarchar(500) NULL")
        AumentaDimETipoColonna("Tab_LogAttività", "FormInteressata", "nvarchar(MAX) NULL")

        '' aggiunge campi per e-commerce prestashop
        If verificaEsistTabellaInDB("TabImmaginiProdotto") = 0 Then
            ' Product image table with one row per image, a cover flag and the file path and name.
            Dim strCreate As String = "SET ANSI_NULLS ON " &
                  "SET QUOTED_IDENTIFIER ON " &
                  "CREATE TABLE TabImmaginiProdotto ( " &
                      "[Id_image] [int] IDENTITY(1,1) NOT NULL, " &
                      "[Id_Articolo] [int] NULL, " &
                      "[Id_Attributo] [int] NULL, " &
                      "[Barcode] [nvarchar](50) NULL, " &
                      "[cover] [bit] NULL, " &
                      "[path] [nvarchar](max) NULL, " &
                      "[name] [nvarchar](max) NULL, " &
                  "CONSTRAINT [PK_TabImmaginiProdotto] PRIMARY KEY CLUSTERED  " &
                    "( " &
                      "[Id_image] ASC " &
                    ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] " &
                    ") ON [PRIMARY]"
            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
        End If

        ' PathFileImmagine is widened only when it exists.
        If verificaEsistColonnaInDB("ARTICOLI", "PathFileImmagine") = 1 Then
            AumentaDimETipoColonna("ARTICOLI", "PathFileImmagine", "nvarchar (MAX) NULL")
        End If

        If verificaEsistColonnaInDB("TAB_PARAMETRI", "API_KEY_FATTPRO") = False Then
            ' The key column starts empty.
            CreaColonnaInDB("TAB_PARAMETRI", "API_KEY_FATTPRO", "nvarchar (200)")
            cl._sql_comando("UPDATE TAB_PARAMETRI SET [API_KEY_FATTPRO] = ''")
        End If

        If verificaEsistTabellaInDB("TabVeicoli_StatoSchedaLavoro") = 0 Then
            ' Work-card states are seeded with four rows, all with is_default True, only on the
            ' run that creates the table.
            Dim strCreate As String = "SET ANSI_NULLS ON " &
                                  "SET QUOTED_IDENTIFIER ON " &
                                  "CREATE TABLE TabVeicoli_StatoSchedaLavoro ( " &
                                      "[ID] [int] IDENTITY(1,1) NOT NULL, " &
                                      "[Descrizione] [nvarchar](200) NULL, " &
                                      "[is_default] bit NULL, " &
                                  "CONSTRAINT [PK_TabVeicoli_StatoSchedaLavoro] PRIMARY KEY CLUSTERED  " &
                                    "( " &
                                      "[ID] ASC " &
                                    ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] " &
                                    ") ON [PRIMARY]"
            Dim objds As New DataSet()
            objds = cl._DataSet(strCreate, "Information_SCHEMA.tables")
            cl._sql_comando("INSERT INTO [TabVeicoli_StatoSchedaLavoro] ([Descrizione], [is_default]) VALUES (N'Aperta', 'True');")
            cl._sql_comando("INSERT INTO [TabVeicoli_StatoSchedaLavoro] ([Descrizione], [is_default]) VALUES (N'Chiusa', 'True');")
            cl._sql_comando("INSERT INTO [TabVeicoli_StatoSchedaLavoro] ([Descrizione], [is_default]) VALUES (N'Da Fatturare', 'True');")
            cl._sql_comando("INSERT INTO [TabVeicoli_StatoSchedaLavoro] ([Descrizione], [is_default]) VALUES (N'Fatturata', 'True');")
        End If

        If verificaEsistColonnaInDB("TabNumerazioneSec", "TipoNumerazione") = False Then
            ' The new columns start empty.
            CreaColonnaInDB("TabNumerazioneSec", "TipoNumerazione", "nvarchar (200)")
            cl._sql_comando("UPDATE TabNumerazioneSec SET [TipoNumerazione] = ''")
        End If

        If verificaEsistColonnaInDB("TabVeicolo_Tipo", "CodTipo") = False Then
            CreaColonnaInDB("TabVeicolo_Tipo", "CodTipo", "nvarchar (500)")
            cl._sql_comando("UPDATE TabVeicolo_Tipo SET [CodTipo] = ''")
        End If

        'creazione indici in tabelle
        AggiornaIndiciInDB()

        ' This gate uses strict less-than, unlike the others, so a database already at 3018 skips
        ' it and cannot reach the False return.
        If NUmVersTabella < 3018 Then

            If verificaEsistColonnaInDB("ANAGRAFICA", "EscludiInPartitario") = False Then
                CreaColonnaInDB("ANAGRAFICA", "EscludiInPartitario", "bit NULL")
                ' EscludiInPartitario starts False for all contacts where NULL.
                cl._sql_comando("UPDATE ANAGRAFICA SET EscludiInPartitario = 'False' WHERE EscludiInPartitario IS NULL")
            End If

            ' A failing EseguiUpdaterDatabase("AM") shows the message and returns False, the only
            ' False result of this method; the steps already run above stay in effect.
            If Not EseguiUpdaterDatabase("AM") Then
                MessageBox.Show("Il programma è stato aggiornato, ma l'aggiornamento del database non è stato completato.")
                Return False
            End If

        End If

        ' Every other path returns True, including databases whose version skipped all the gated
        ' blocks.
        Return True

    End Function


#End Region

End Class
