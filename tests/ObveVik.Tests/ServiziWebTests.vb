Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' The web-service functions, the calls to the licence server (whose stand-in refuses everything)
''' and the background timers that talk to the web services.
''' </summary>
Public Class ServiziWebTests

    Public Sub New()
        Banco.Prepara()
    End Sub

    ''' <summary>Runs a private event handler of a window as its control or timer would.</summary>
    Private Shared Sub Evento(finestra As Object, gestore As String)
        finestra.GetType().GetMethod(gestore, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(finestra, {finestra, EventArgs.Empty})
    End Sub

    ''' <summary>Runs SQL in the store of a web-service stand-in (its own database on the SQL Server stand-in).</summary>
    Private Shared Function Archivio(database As String, sql As String) As Object
        Dim cs As New SqlClient.SqlConnectionStringBuilder(ObveVik.DB_connessione.strConnServer()) With {.InitialCatalog = database}
        Using cn As New SqlClient.SqlConnection(cs.ConnectionString)
            cn.Open()
            Return New SqlClient.SqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>The texts of a window and its controls, shown when a wait runs out.</summary>
    Private Shared Function Etichette(c As Control) As IEnumerable(Of String)
        Return {c.GetType().Name & ":" & c.Text}.Concat(c.Controls.Cast(Of Control)().SelectMany(Function(x) Etichette(x)))
    End Function

    ''' <summary>Pumps the message loop until the condition holds or the seconds run out.</summary>
    Private Shared Function Attendi(condizione As Func(Of Boolean), secondi As Integer) As Boolean
        Dim fine = Date.Now.AddSeconds(secondi)
        While Not condizione() AndAlso Date.Now < fine
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return condizione()
    End Function

    ''' <summary>Without UpdatePShop.exe beside the program the upload button shows the notice.</summary>
    <Fact>
    Public Sub InvioPrestaShop_SenzaModuloEsterno_MostraAvviso()
        Assert.False(IO.File.Exists(IO.Path.Combine(ObveVik.My.Application.Info.DirectoryPath, "UpdatePShop.exe")))
        Using p As New ObveVik.PannelloPrincipale(),
              a As New AzioneSuFinestre("frmInfoPrestashop", Sub(f) f.Close())
            Evento(p, "btnInvioSuPrestashop_Click")
            Assert.Equal({"frmInfoPrestashop"}, a.Aperte)
        End Using
    End Sub

    ''' <summary>
    ''' The licence server refuses every call: the revocation, "software error", update and
    ''' FatturaPro checks and the paid-service flags leave the program running on its demo path,
    ''' with no message, the licence file untouched and branch sync off; FatturaPro tells the user
    ''' the service is not subscribed. The internet test reads the WSDL at the address of the
    ''' setting, so a dead address means offline.
    ''' </summary>
    <Fact>
    Public Sub ServerLicenze_RifiutaOgniChiamata_IlProgrammaRestaSuiPercorsiDemo()
        Dim licenza = IO.File.ReadAllText(ObveVik.ModuloAttivaLicenza.LicenzaXmlFile)
        Dim indirizzo = ObveVik.My.MySettings.Default.ObveVik_it_evralix_www_Service1
        Assert.True(ObveVik.StatoConnessione.ConnessioneInternet())
        Using r As New RispostaAiMessaggi(), p As New ObveVik.PannelloPrincipale()
            Evento(p, "TimerVerificaLicenza_Tick")
            p.ErrSoftLic()
            p._VerificaAggiornamenti()
            p.ServizioSincronizzazione()
            Assert.Empty(r.Messaggi)
            Assert.False(p.TimerAggiornamenti.Enabled)
            Assert.False(ObveVik.VariabiliGlobali.bitModalitàWeb)
            Assert.Equal("", ObveVik.ModFatturaPro._TipoServizioFattProAttivo())
            Assert.Equal(licenza, IO.File.ReadAllText(ObveVik.ModuloAttivaLicenza.LicenzaXmlFile))
            Assert.False(ObveVik.ModFatturaPro.ControllaDatiPerInvio())
            ObveVik.ModFatturaPro.ApriPaginaServizioFatturaPro()
            Assert.Equal(2, r.Messaggi.Count)
            Assert.StartsWith("Questa procedura prevede la sottoscrizione a un servizio di invio fatture elettroniche.", r.Messaggi(0))
            Assert.StartsWith("La Partita iva non corrisponde al codice di licenza", r.Messaggi(1))
        End Using
        Try
            ObveVik.My.MySettings.Default("ObveVik_it_evralix_www_Service1") = "http://127.0.0.1:9/WebActiManager/Service1.asmx"
            Assert.False(ObveVik.StatoConnessione.ConnessioneInternet())
        Finally
            ObveVik.My.MySettings.Default("ObveVik_it_evralix_www_Service1") = indirizzo
        End Try
    End Sub

    ''' <summary>
    ''' "Cerca aggiornamenti" reads the version in the licence server's software catalogue: at the
    ''' build's version no update is needed; with a newer one there it goes on to the update routine.
    ''' </summary>
    <Fact>
    Public Sub CercaAggiornamenti_VersioneDelCatalogo()
        Dim versione = CStr(Archivio("WebActiManager", "SELECT NumVersione FROM TabSoftware WHERE Nome = 'ObveVik'"))
        Try
            Using r As New RispostaAiMessaggi(), p As New ObveVik.PannelloPrincipale()
                Evento(p, "MnuCercaAggiornamento_Click")
                Assert.StartsWith("Aggiornamenti non necessari." & vbNewLine & "La versione " & versione & " installata è l'ultima rilasciata.", r.Messaggi.Single())
                r.Messaggi.Clear()
                Archivio("WebActiManager", "UPDATE TabSoftware SET NumVersione = '" & (CInt(versione) + 1) & "' WHERE Nome = 'ObveVik'")
                Evento(p, "MnuCercaAggiornamento_Click")
                Assert.Empty(r.Messaggi)
                ' The update routine runs on its own thread, which hands over to the window and ends.
                Dim th = CType(p.GetType().GetField("thAgg", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(p), Threading.Thread)
                Assert.True(Attendi(Function() Not th.IsAlive, 15))
            End Using
        Finally
            Archivio("WebActiManager", "UPDATE TabSoftware SET NumVersione = '" & versione & "' WHERE Nome = 'ObveVik'")
        End Try
    End Sub

    ''' <summary>
    ''' An order placed in the web-order store becomes a sales order (type 5) with its line and
    ''' shows in the window's list, and the web order is marked imported; importing again makes no
    ''' copy, and an order for an unknown customer stays pending with its reason. The licence server
    ''' never enables the service, so the window opens on its login page, the login is refused and
    ''' the main window's timer shows no pop-up for pending orders.
    ''' </summary>
    <Fact>
    Public Sub OrdiniWeb_ImportaOrdineDelServizioWeb()
        Dim f As ObveVik.OrdiniWeb = Nothing
        Try
            Banco.Esegui("INSERT INTO ANAGRAFICA (Codice, DescrizioneNominativo, RagSociale, TipoContatto, IDTipologia) VALUES ('WEB18', 'Cliente Web 18', 'Cliente Web 18', 1, 1)")
            Banco.Esegui("INSERT INTO ARTICOLI (CodiceArticolo, Descrizione, UM, IDcategorie, IDCodiceIva, IDTipologiaArticolo) VALUES ('ART-WEB18', 'Filtro olio web', 'PZ', 0, 0, 1)")
            Dim idArt = CInt(Banco.Scalare("SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo = 'ART-WEB18'"))
            For Each cliente In {"WEB18", "NESSUNO18"}
                Archivio("OrderCloud", "INSERT INTO Ordini (NumOrdine, CodCliente, DataOrdine, TotOrdine, NumAllegati, Note, bitUrgente, Importato) " &
                                  "VALUES ('W18-" & cliente & "', '" & cliente & "', '2024-05-10 10:30:00', 24.4, 0, 'Ordine di prova', 1, 0)")
                Archivio("OrderCloud", "INSERT INTO OrdiniDettagli (IDOrdine, IDArticoloLocale, CodArt, Descrizione, UM, Quantità, AliquotaIva, IDListinoLocale, PrzUnitario, Sconto, TotImponibile, TotImposta) " &
                                  "SELECT IDOrdine, " & idArt & ", 'ART-WEB18', 'Filtro olio web', 'PZ', 2, 22, 1, 10, 0, 20, 4.4 FROM Ordini WHERE NumOrdine = 'W18-" & cliente & "'")
            Next
            Dim idOrdine = CInt(Archivio("OrderCloud", "SELECT IDOrdine FROM Ordini WHERE NumOrdine = 'W18-WEB18'"))
            Dim idSenzaCliente = CInt(Archivio("OrderCloud", "SELECT IDOrdine FROM Ordini WHERE NumOrdine = 'W18-NESSUNO18'"))

            Using r As New RispostaAiMessaggi(), p As New ObveVik.PannelloPrincipale()
                Evento(p, "TimerOrdiniWeb_Tick")
                Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is ObveVik.Form_popup_OrdiniArrivo)

                f = New ObveVik.OrdiniWeb()
                f.Show()
                Assert.Equal("NON ATTIVO", f.lblStatoServizio.Text)
                f.txtPivaLoginOrdiniWeb.Text = "01234567890"
                f.txtPasswordLoginOrdiniWeb.Text = "prova"
                f.btnAccedi.PerformClick()
                Assert.Contains(r.Messaggi, Function(m) m.StartsWith("Servizio non attivo/credenziali errate."))

                ' Below the gate: the import routine of the orders page.
                For giro = 1 To 2
                    f.TabConfigurazione.SelectedIndex = 0
                    r.Messaggi.Clear()
                    f.lblCompletato.Text = ""
                    f.btnImport.PerformClick()
                    Assert.True(Attendi(Function() f.lblCompletato.Text <> "" AndAlso r.Messaggi.Count > 0, 30), f.lblCompletato.Text)
                    Assert.Contains(r.Messaggi, Function(m) m.Contains("Ordine web ID " & idSenzaCliente & ": Cliente locale non trovato. Codice cliente: NESSUNO18"))
                    Assert.Equal(1, Banco.Conta("TabDocumenti", "TipoDocumento = 5 AND OrdineWeb = 1 AND UrgenteOrdWeb = 1 AND IDOrdineWeb = " & idOrdine))
                    Assert.Equal(1, CInt(Archivio("OrderCloud", "SELECT COUNT(*) FROM Ordini WHERE Importato = 1 AND IDOrdine = " & idOrdine)))
                    Assert.Equal(1, CInt(Archivio("OrderCloud", "SELECT COUNT(*) FROM Ordini WHERE Importato = 0 AND IDOrdine = " & idSenzaCliente)))
                    Archivio("OrderCloud", "UPDATE Ordini SET Importato = 0 WHERE IDOrdine = " & idOrdine)
                Next
            End Using
            Dim idDoc = CInt(Banco.Scalare("SELECT IDDocumento FROM TabDocumenti WHERE IDOrdineWeb = " & idOrdine))
            Assert.Equal(1, Banco.Conta("TabDocumenti_Dettaglio", "IDDocumento = " & idDoc & " AND CodiceArticolo = 'ART-WEB18' AND Quantità = 2"))
            Assert.Single(CType(f.dgOrdini.DataSource, DataSet).Tables("TabDocumenti").Select("IDOrdineWeb = " & idOrdine))
        Finally
            If f IsNot Nothing Then f.Close()
            Banco.Esegui("DELETE FROM MovimentazioneArticoli WHERE IDDocumento IN (SELECT IDDocumento FROM TabDocumenti WHERE RagSociale_Nominativo = 'Cliente Web 18')")
            Banco.Esegui("DELETE FROM TabDocumenti_Dettaglio WHERE IDDocumento IN (SELECT IDDocumento FROM TabDocumenti WHERE RagSociale_Nominativo = 'Cliente Web 18')")
            Banco.Esegui("DELETE FROM TabDocumenti WHERE RagSociale_Nominativo = 'Cliente Web 18'")
            Banco.Esegui("DELETE FROM ARTICOLI WHERE CodiceArticolo = 'ART-WEB18'")
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE Codice = 'WEB18'")
            Archivio("OrderCloud", "DELETE FROM OrdiniDettagli WHERE IDOrdine IN (SELECT IDOrdine FROM Ordini WHERE NumOrdine LIKE 'W18-%')")
            Archivio("OrderCloud", "DELETE FROM Ordini WHERE NumOrdine LIKE 'W18-%'")
        End Try
    End Sub

    ''' <summary>Columns a document needs to travel between sites, filled by ValoriDoc/ValoriRiga.</summary>
    Private Const COLONNE_DOC As String = "TipoDocumento, IDAzienda, IDAnagrafica, TipoContatto, IDTipologiaNominativo, RagSociale_Nominativo, NumeroDocumento, Numerazione, AnnoDocumento, DataDocumento, Peso, TotaleImponibile, TotaleIVA, TotaleIvato, NettoAPagare, DescrizioneDoc"
    Private Const COLONNE_RIGA As String = "IDDocumento, IDTipoDocumento, NumeroDocumento, CodiceArticolo, Descrizione, UnitàMisura, AliquotaIVA, Quantità, PrezzoUnitario, TotaleImposta, TotaleImponibile, IDArticolo, IDCodiceIva, IDCategorie, IDMagazzino, IDTipoConto, IDDocIncluso, IDTipoDocIncluso, IDTipologiaArticolo, NumReparto, TipoOperazione"

    Private Shared Function ValoriDoc(numero As Integer) As String
        Return "5, 1, 0, 1, 1, 'Cliente Sedi 18', " & numero & ", '" & numero & "/2024', 2024, '2024-06-01', '0', 10, 2.2, 12.2, 12.2, 'Ordine cliente " & numero & "/2024'"
    End Function

    Private Shared Function ValoriRiga(idDoc As Integer, numero As Integer) As String
        Return idDoc & ", 5, '" & numero & "/2024', 'ART-SEDI18', 'Pastiglie freni', 'PZ', 22, 1, 10, 2.2, 10, 0, 0, 0, 0, 0, 0, 0, 1, 0, 'INS'"
    End Function

    ''' <summary>
    ''' With web mode on, as the program sets it once the licence grants the service, the sync
    ''' window sends this site's unsent document with its line to the central store (marked as made
    ''' by this till, so the other sites receive it), receives with its line the document another
    ''' site left there, then closes and frees the central lock. The licence server never grants
    ''' the service, so the main window's button only names the module to buy. Receiving replaces
    ''' the site's shared tables (users, VAT codes, …) with the central ones, so the site is a copy
    ''' of the archive. Documents without a weight travel too, and an article another site deleted
    ''' is deleted here without being listed as not imported.
    ''' </summary>
    <Fact>
    Public Sub SincronizzazioneTraSedi_InviaERiceveUnDocumento()
        Dim cassa As String = Trim(ObveVik.Mod_CreaFileConfig._IdentificativoCASSA())
        Dim f As ObveVik.FrmCaricamentoDati = Nothing
        Dim copia = Path.Combine(Path.GetTempPath(), "obvevik-test-sede.bak")
        Try
            Banco.Esegui("BACKUP DATABASE AMDatabase TO DISK = N'" & copia & "'")
            Banco.Esegui("RESTORE DATABASE TestSede FROM DISK = N'" & copia & "'")
            ObveVik.DB_connessione.strNomeDBCorrente = "TestSede"
            Using r As New RispostaAiMessaggi(), p As New ObveVik.PannelloPrincipale()
                Evento(p, "btnSincronizzaTraSedi_Click")
                Assert.Contains(r.Messaggi, Function(m) m.StartsWith("Per informazioni sull'acquisto del modulo per la gestione dei dati tra sedi distaccate"))
                Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is ObveVik.FrmCaricamentoDati)
            End Using

            Banco.Esegui("INSERT INTO TabDocumenti (" & COLONNE_DOC & ", IDCassa, StatoInvioSuWeb, TipoOperazione) VALUES (" & ValoriDoc(1801) & ", '" & cassa & "', 0, 'INS')")
            Dim idLocale = CInt(Banco.Scalare("SELECT IDDocumento FROM TabDocumenti WHERE Numerazione = '1801/2024'"))
            Banco.Esegui("INSERT INTO TabDocumenti_Dettaglio (" & COLONNE_RIGA & ") VALUES (" & ValoriRiga(idLocale, 1801) & ")")
            Archivio("WSSincr", "INSERT INTO TabDocumenti (" & COLONNE_DOC & ", IDCassa, EffettuatoDa, OpDaEseguire, LastSincr) VALUES (" & ValoriDoc(1802) & ", 'SEDE2', 'SEDE2', 'INS', '')")
            Dim idWeb = CInt(Archivio("WSSincr", "SELECT IDDocumento FROM TabDocumenti WHERE Numerazione = '1802/2024'"))
            Archivio("WSSincr", "INSERT INTO TabDocumenti_Dettaglio (" & COLONNE_RIGA & ") VALUES (" & ValoriRiga(idWeb, 1802) & ")")
            Banco.Esegui("INSERT INTO TabDocumenti (" & COLONNE_DOC & ", IDCassa, StatoInvioSuWeb, TipoOperazione) VALUES (" & ValoriDoc(1811).Replace("'0', 10,", "NULL, 10,") & ", '" & cassa & "', 0, 'INS')")
            Archivio("WSSincr", "INSERT INTO TabDocumenti (" & COLONNE_DOC & ", IDCassa, EffettuatoDa, OpDaEseguire, LastSincr) VALUES (" & ValoriDoc(1812).Replace("'0', 10,", "NULL, 10,") & ", 'SEDE2', 'SEDE2', 'INS', '')")
            Banco.Esegui("INSERT INTO ARTICOLI (CodiceArticolo, Descrizione) VALUES ('ART-DEL18', 'Articolo eliminato')")
            Dim numeriche = "IDcategorie IDCodiceIva IDAnagraficaFornitore PrezzoFornitore PrezzoFornitoreIvato Sc1Forn Sc2Forn Sc3Forn PrzAcqScontato PrzAcqScontatoIvato EcoContributo Assemblato Peso Provvigione Sc1Art Sc2Art Sc3Art IDContoAcquisti IDContoVendita IDTipologiaArticolo AliquotaIva IDTaglia".Split(" "c)
            Archivio("WSSincr", "INSERT INTO ARTICOLI (CodiceArticolo, EffettuatoDa, OpDaEseguire, LastSincr, " & String.Join(", ", numeriche) & ") VALUES ('ART-DEL18', 'SEDE2', 'DEL', ''" & String.Concat(numeriche.Select(Function(c) ", 0")) & ")")

            ' a movement of another site with no expiry, supplier invoice or production date
            Dim colonneMov = "IDAzienda IDcategorie IDArticolo IDAnagrafica TipoContatto Caricato Scaricato QtaInArrivo PrezzoUnitario PrzUnitarioIvato ImportoTotale ImportoTotIvato EcoContributo Sconto1 Sconto2 Sconto3 PrzAcqScontato PrzAcqScontatoIvato IDRegistro AnnoDocumento percRicarico IDListino IDTipoDoc IDDettDoc IDMagazzino IDArtAssemblato IDUtente IDAliqIva AliqIva IDTipoConto IDTipologiaArticolo IDTaglia IDColore IdFornitoreRiferimento Reso".Split(" "c)
            Archivio("WSSincr", "INSERT INTO MovimentazioneArticoli (CodiceArticolo, categoria, DataOperazione, TipoMovimento, Causale, EffettuatoDa, LastSincr, " & String.Join(", ", colonneMov) & ") VALUES ('ART-SEDI18', '', '2024-03-01', 'CARICO', 'Carico Merce in Magazzino', 'SEDE2', ''" & String.Concat(colonneMov.Select(Function(c) ", 0")) & ")")
            Dim idMovWeb = CInt(Archivio("WSSincr", "SELECT MAX(IDMovArticoli) FROM MovimentazioneArticoli WHERE CodiceArticolo = 'ART-SEDI18'"))

            Dim servizioSedi As Object = ObveVik.VariabiliGlobali.myServiceEvraLix
            servizioSedi._LoginSQL("WSSincr", "127.0.0.1", "sa", "ObveVik")
            ObveVik.VariabiliGlobali.bitModalitàWeb = True
            Dim nonSincronizzati As New List(Of String)
            Using r As New RispostaAiMessaggi(),
                  a As New AzioneSuFinestre("FrmInfoDatiNonSincronizzati", Sub(x)
                                                                               nonSincronizzati.Add(CType(x, ObveVik.FrmInfoDatiNonSincronizzati).strElencoDati)
                                                                               x.Close()
                                                                           End Sub)
                f = New ObveVik.FrmCaricamentoDati()
                f.Show()
                Assert.True(Attendi(Function() f.IsDisposed OrElse f.btnCompletato.Visible, 60), String.Join(" | ", Etichette(f)))
                Assert.Empty(nonSincronizzati)
                Assert.Empty(r.Messaggi)
                Assert.True(f.IsDisposed)
            End Using
            ' The central archive holds no VAT codes and no users, so the site keeps its own.
            Assert.True(Banco.Conta("TabellaCodiciIva") > 0)
            Assert.True(Banco.Conta("UTENTI") > 0)

            Assert.Equal(1, Banco.Conta("TabDocumenti", "IDDocumento = " & idLocale & " AND StatoInvioSuWeb = 1"))
            Dim idInviato = CInt(Archivio("WSSincr", "SELECT IDDocumento FROM TabDocumenti WHERE Numerazione = '1801/2024' AND EffettuatoDa = '" & cassa & "' AND OpDaEseguire = 'INS'"))
            Assert.Equal(1, CInt(Archivio("WSSincr", "SELECT COUNT(*) FROM TabDocumenti_Dettaglio WHERE CodiceArticolo = 'ART-SEDI18' AND IDDocumento = " & idInviato)))
            Dim idRicevuto = CInt(Banco.Scalare("SELECT IDDocumento FROM TabDocumenti WHERE Numerazione = '1802/2024' AND RagSociale_Nominativo = 'Cliente Sedi 18'"))
            Assert.Equal(1, Banco.Conta("TabDocumenti_Dettaglio", "CodiceArticolo = 'ART-SEDI18' AND IDDocumento = " & idRicevuto))
            Assert.Equal(cassa, CStr(Archivio("WSSincr", "SELECT LastSincr FROM TabDocumenti WHERE IDDocumento = " & idWeb)))
            Assert.Equal(0, CInt(Archivio("WSSincr", "SELECT COUNT(*) FROM TabStatoSincr WHERE SincrInCorso = 1")))
            Assert.Equal(1, Banco.Conta("TabDocumenti", "Numerazione = '1811/2024' AND StatoInvioSuWeb = 1"))
            Assert.Equal(1, Banco.Conta("TabDocumenti", "Numerazione = '1812/2024'"))
            Assert.Equal(0, Banco.Conta("ARTICOLI", "CodiceArticolo = 'ART-DEL18'"))
            Assert.Equal(0, CInt(Archivio("WSSincr", "SELECT COUNT(*) FROM ARTICOLI WHERE CodiceArticolo = 'ART-DEL18'")))
            Assert.Equal(1, Banco.Conta("MovimentazioneArticoli", "IDMovArtTabWeb = " & idMovWeb & " AND Scadenza IS NULL AND DataFattFornitore IS NULL AND DataProduzioneLotto IS NULL"))

            ' Two invoices of one supplier may carry the same supplier number in a year (other
            ' dates): the change another site made to its own one reaches that invoice and leaves
            ' the site's invoice as it was.
            Banco.Esegui("INSERT INTO TabDocumenti (" & COLONNE_DOC & ", NumFattFornitore, DataFattFornitore, StatoInvioSuWeb) VALUES (3" & ValoriDoc(1821).Substring(1) & ", 'F18', '2024-01-10', 1)")
            Archivio("WSSincr", "INSERT INTO TabDocumenti (" & COLONNE_DOC & ", NumFattFornitore, DataFattFornitore, IDCassa, EffettuatoDa, OpDaEseguire, LastSincr) VALUES (3" & ValoriDoc(1822).Substring(1) & ", 'F18', '2024-05-10', 'SEDE2', 'SEDE2', 'MOD', '')")
            ' Another site changed the prices of an article whose list 1 price the site changed and has not
            ' sent yet: the site keeps and sends its own price, and takes the other site's list 2 price.
            Const LISTINO As String = "INSERT INTO TabListiniPrezzi (IDListino, CodiceArticolo, Prezzo, percRicarico, sconto1, sconto2, sconto3, AggAutomDaPrzBase, PrezzoIvato, IDCodiceIva, ImportoFisso, IDPrzBase, Manuale, PrzBaseSelezionato, AliquotaIva, "
            Banco.Esegui("INSERT INTO ARTICOLI (CodiceArticolo, Descrizione) VALUES ('ART-LIS18', 'Articolo listini')")
            Dim idArtLis = CInt(Banco.Scalare("SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo = 'ART-LIS18'"))
            Banco.Esegui(LISTINO & "IDArticolo, StatoInvioSuWeb, TipoOperazione) VALUES (1, 'ART-LIS18', 15, 0, 0, 0, 0, 0, 18.3, 1, 0, 0, 1, 0, 22, " & idArtLis & ", 0, 'MOD')")
            For Each l In {1, 2}
                Archivio("WSSincr", LISTINO & "EffettuatoDa, LastSincr) VALUES (" & l & ", 'ART-LIS18', " & (9 + l) & ", 0, 0, 0, 0, 0, 12.2, 1, 0, 0, 1, 0, 22, 'SEDE2', '')")
            Next
            Using r As New RispostaAiMessaggi()
                f = New ObveVik.FrmCaricamentoDati()
                f.Show()
                Assert.True(Attendi(Function() f.IsDisposed OrElse f.btnCompletato.Visible, 60), String.Join(" | ", Etichette(f)))
            End Using
            Assert.Equal(1, Banco.Conta("TabDocumenti", "TipoDocumento = 3 AND Numerazione = '1821/2024' AND DataFattFornitore = '2024-01-10'"))
            Assert.Equal(1, Banco.Conta("TabDocumenti", "TipoDocumento = 3 AND Numerazione = '1822/2024' AND DataFattFornitore = '2024-05-10'"))
            Assert.Equal({1, 1}, {Banco.Conta("TabListiniPrezzi", "IDArticolo = " & idArtLis & " AND IDListino = 1"), Banco.Conta("TabListiniPrezzi", "IDArticolo = " & idArtLis & " AND IDListino = 1 AND Prezzo = 15")})
            Assert.Equal(1, Banco.Conta("TabListiniPrezzi", "IDArticolo = " & idArtLis & " AND IDListino = 2 AND Prezzo = 11"))
            Assert.Equal(1, CInt(Archivio("WSSincr", "SELECT COUNT(*) FROM TabListiniPrezzi WHERE CodiceArticolo = 'ART-LIS18' AND IDListino = 1 AND Prezzo = 15 AND EffettuatoDa = '" & cassa & "'")))

            ' A price list another site left without its mark-up stops the price-list stage: the
            ' error is told instead of a sync that closes as done, and the window can still be closed.
            Archivio("WSSincr", "INSERT INTO TabListiniPrezzi (IDListino, CodiceArticolo, Prezzo, percRicarico, sconto1, sconto2, sconto3, AggAutomDaPrzBase, PrezzoIvato, IDCodiceIva, ImportoFisso, IDPrzBase, Manuale, PrzBaseSelezionato, AliquotaIva, EffettuatoDa, LastSincr) VALUES (1, 'ART-SEDI18', 10, NULL, 0, 0, 0, 0, 12.2, 1, 0, 0, 1, 0, 22, 'SEDE2', '')")
            Using r As New RispostaAiMessaggi()
                f = New ObveVik.FrmCaricamentoDati()
                f.Show()
                Assert.True(Attendi(Function() f.IsDisposed OrElse f.btnCompletato.Visible, 60), String.Join(" | ", Etichette(f)))
                Assert.Single(r.Messaggi)
                Assert.False(f.IsDisposed)
                f.btnCompletato.PerformClick()
            End Using
            Assert.Equal(0, CInt(Archivio("WSSincr", "SELECT COUNT(*) FROM TabStatoSincr WHERE SincrInCorso = 1")))
        Finally
            If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Close()
            ObveVik.VariabiliGlobali.bitModalitàWeb = False
            ObveVik.DB_connessione.strNomeDBCorrente = ""
            For Each s In {"DELETE FROM TabDocumenti_Dettaglio WHERE CodiceArticolo = 'ART-SEDI18'",
                           "DELETE FROM MovimentazioneArticoli WHERE CodiceArticolo = 'ART-SEDI18'",
                           "DELETE FROM TabListiniPrezzi WHERE CodiceArticolo IN ('ART-SEDI18', 'ART-LIS18')",
                           "DELETE FROM ARTICOLI WHERE CodiceArticolo = 'ART-DEL18'",
                           "DELETE FROM TabDocumenti WHERE RagSociale_Nominativo = 'Cliente Sedi 18'"}
                Archivio("WSSincr", s)
            Next
            Banco.Esegui("IF DB_ID('TestSede') IS NOT NULL DROP DATABASE TestSede")
            File.Delete(copia)
        End Try
    End Sub

    ''' <summary>
    ''' TimerUltimaSincr and the central lock: in web mode the main window shows which till
    ''' synced last and whether it is still running; while another site holds the lock the sync
    ''' window does not open and the user is told which till holds it.
    ''' </summary>
    <Fact>
    Public Sub StatoSincronizzazione_MostraUltimaSedeEBloccaDuranteUnAltraSincronizzazione()
        Try
            ObveVik.VariabiliGlobali.bitModalitàWeb = True
            Using r As New RispostaAiMessaggi(), p As New ObveVik.PannelloPrincipale()
                Archivio("WSSincr", "UPDATE TabStatoSincr SET SincrInCorso = 0, IDCassa = 'SEDE2'")
                Evento(p, "TimerUltimaSincr_Tick")
                Assert.Equal("Ultima sincronizzazione eseguita da: SEDE2 - Stato: Completata", p.lblLastSincr.Text)

                Archivio("WSSincr", "UPDATE TabStatoSincr SET SincrInCorso = 1")
                Evento(p, "TimerUltimaSincr_Tick")
                Assert.Equal("Ultima sincronizzazione eseguita da: SEDE2 - Stato: In Corso", p.lblLastSincr.Text)
                ObveVik.AperturaForm.ApriSIncronizzazione(p)
                Assert.Contains(r.Messaggi, Function(m) m.StartsWith("Sincronizzazione in corso da altra sede - Cassa: SEDE2"))
                Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is ObveVik.FrmCaricamentoDati)
            End Using
        Finally
            ObveVik.VariabiliGlobali.bitModalitàWeb = False
            Archivio("WSSincr", "UPDATE TabStatoSincr SET SincrInCorso = 0")
        End Try
    End Sub

End Class
