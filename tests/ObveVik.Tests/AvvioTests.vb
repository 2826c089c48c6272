' Tests the program's start, database connection, upgrades, login, first company, intro windows,
' close and licence/demo checks by driving its real windows. AzioneSuFinestre polls the open forms
' on a UI-thread timer and runs a registered action once on each matching form. That lets a test
' call code that blocks in ShowDialog while the action fills and clicks the dialog; its Aperte
' list records which window classes appeared. The tests save the registry values, files, settings
' and database rows they change and put them back in Finally. ChiudiPannello then drops the main
' window's default instance, so the next Pannello() call builds a fresh one.
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32

''' <summary>
''' While alive, acts once on every window of the named class that the program opens on this
''' thread (modal windows included), so a job that opens a dialog can run to its end.
''' </summary>
Public Class AzioneSuFinestre
    Implements IDisposable

    ''' <summary>
    ''' Short type names of the forms acted on, in the order they were met; tests compare it to the
    ''' windows they expect, so a window that never opened leaves it shorter.
    ''' </summary>
    Public ReadOnly Aperte As New List(Of String)
    ''' <summary>
    ''' Keyed by the form's short type name (GetType().Name), not by its full name, so names passed
    ''' in must match the class name exactly.
    ''' </summary>
    Private ReadOnly _azioni As New Dictionary(Of String, Action(Of Form))
    ''' <summary>
    ''' Form instances already handled, so a form that stays open across several ticks gets its
    ''' action only once; it is also the list Dispose works through.
    ''' </summary>
    Private ReadOnly _fatte As New HashSet(Of Form)
    ''' <summary>
    ''' A Windows Forms timer ticks through the thread's message loop, and a modal ShowDialog runs
    ''' its own loop, so ticks keep arriving while the code under test waits on a dialog.
    ''' </summary>
    Private WithEvents _timer As New Timer With {.Interval = 200}

    ''' <summary>
    ''' The timer starts at once, so the object must be created before the call that opens the
    ''' window, as the Using blocks in the tests do.
    ''' </summary>
    Public Sub New(nomeClasse As String, azione As Action(Of Form))
        Aggiungi(nomeClasse, azione)
        _timer.Start()
    End Sub

    ''' <summary>
    ''' Registering a class name a second time replaces its earlier action. Returning Me lets
    ''' further window classes be chained onto the same instance.
    ''' </summary>
    Public Function Aggiungi(nomeClasse As String, azione As Action(Of Form)) As AzioneSuFinestre
        _azioni(nomeClasse) = azione
        Return Me
    End Function

    Private Sub _timer_Tick(sender As Object, e As EventArgs) Handles _timer.Tick
        ' The open forms are copied to a list first, because an action that closes or opens a
        ' window would otherwise change Application.OpenForms while it is being enumerated.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ' A form is skipped until it is Visible, so the action runs only once the window is
            ' actually shown and its controls are ready to be clicked.
            If _fatte.Contains(f) OrElse Not f.Visible OrElse Not _azioni.ContainsKey(f.GetType().Name) Then Continue For
            ' The form is marked as done before its action runs. An action that shows a message
            ' box pumps messages and lets the timer tick again, and that tick must not start a
            ' second run on the same form.
            _fatte.Add(f)
            Aperte.Add(f.GetType().Name)
            _azioni(f.GetType().Name)(f)
        Next
    End Sub

    ''' <summary>Clicks a panel or label as the user would (Click handlers of non-button controls).</summary>
    Public Shared Sub Clic(c As Control)
        ' Control.OnClick is protected, so it is reached through reflection; calling it raises the
        ' control's Click event just as a mouse click would, for controls that have no
        ' PerformClick.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is stopped before anything is disposed, so no tick can reach a form that is
        ' being torn down.
        _timer.Stop()
        _timer.Dispose()
        ' The program leaves its closed dialogs to the finalizer, which fails under Mono once
        ' their owner is gone; they are disposed here instead.
        For Each f In _fatte
            ' Only forms that went through the action are disposed here; windows of other classes
            ' are left to their own code.
            f.Dispose()
        Next
    End Sub
End Class

''' <summary>
''' The start sequence, splash, connection, archives, login, first company, intro windows, close,
''' and the licence/demo checks of the start.
''' </summary>
Public Class AvvioTests

    ''' <summary>
    ''' xUnit creates a new instance of the class for each test, so Banco.Prepara runs before every
    ''' test method.
    ''' </summary>
    Public Sub New()
        Banco.Prepara()
    End Sub

    ''' <summary>
    ''' Reads a value under HKEY_CURRENT_USER; a missing key gives Nothing, which callers keep so
    ''' RipristinaRegistro can later remove the value instead of writing one.
    ''' </summary>
    Private Shared Function Registro(chiave As String, valore As String) As String
        Using k = Registry.CurrentUser.OpenSubKey(chiave)
            Return If(k Is Nothing, Nothing, CStr(k.GetValue(valore)))
        End Using
    End Function

    ''' <summary>
    ''' CreateSubKey opens the key for writing, creating it if needed. A Nothing value deletes the
    ''' entry, and the False argument keeps DeleteValue from throwing when the entry is already
    ''' gone.
    ''' </summary>
    Private Shared Sub RipristinaRegistro(chiave As String, valore As String, vecchio As String)
        Using k = Registry.CurrentUser.CreateSubKey(chiave)
            If vecchio Is Nothing Then k.DeleteValue(valore, False) Else k.SetValue(valore, vecchio)
        End Using
    End Sub

    ''' <summary>The main window as the program has it (its default instance), not shown.</summary>
    Friend Shared Function Pannello() As ObveVik.PannelloPrincipale
        ' Reading this My.Forms property creates the instance on first use, so every call after
        ' ChiudiPannello gets a new main window whose start code runs again.
        Return ObveVik.My.MyProject.Forms.PannelloPrincipale
    End Function

    Friend Shared Sub ChiudiPannello()
        ' The backing field is checked instead of the property, because reading the property would
        ' create a window only to dispose it.
        If ObveVik.My.MyProject.Forms.m_PannelloPrincipale IsNot Nothing Then
            ' The program's dialogs keep their owner; disposed now, none is left for the finalizer.
            For Each f In ObveVik.My.MyProject.Forms.PannelloPrincipale.OwnedForms
                ' The owned forms are disposed before their owner, while the owner is still alive.
                f.Dispose()
            Next
            ' Assigning Nothing after Dispose clears the default instance, which is what makes the
            ' next Pannello() call build a fresh window.
            ObveVik.My.MyProject.Forms.PannelloPrincipale.Dispose()
            ObveVik.My.MyProject.Forms.PannelloPrincipale = Nothing
        End If
        ' A job that called Application.Exit leaves a quit message that would end the next dialog.
        Application.DoEvents()
    End Sub

    ''' <summary>Runs a handler of the main window, as its button or menu item does.</summary>
    Friend Shared Sub Premi(gestore As String)
        ' The handler is looked up by name with NonPublic included, because event handlers are
        ' usually Private. A misspelled name gives Nothing from GetMethod, and the Invoke then
        ' fails with a NullReferenceException.
        Dim p = Pannello()
        ' The handler receives the window itself as sender and EventArgs.Empty, matching the usual
        ' (sender, e) signature of a Click handler.
        p.GetType().GetMethod(gestore, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(p, {p, EventArgs.Empty})
    End Sub

    Friend Shared Sub SelezionaRiga(griglia As DataGridView, colonna As String, valore As String)
        ' Rows are scanned in grid order and the first match wins, so duplicate values select the
        ' upper row.
        For Each riga As DataGridViewRow In griglia.Rows
            ' Convert.ToString turns a null or DBNull cell into an empty string instead of
            ' throwing, and Trim lets padded text from fixed-width columns match the plain value.
            If Convert.ToString(riga.Cells(colonna).Value).Trim() = valore Then
                griglia.CurrentCell = riga.Cells(colonna)
                Return
            End If
        Next
        ' Failing loudly names the missing value, instead of letting the button act on whatever
        ' row happened to be current.
        Throw New InvalidOperationException(valore & " non è nella griglia")
    End Sub

    ''' <summary>
    ''' The start as the program runs it without a purchased code: splash, database wait, licence
    ''' check, demo trial (days left in the title), start counters. The first start begins the
    ''' trial; a later one asks for the edition to try.
    ''' </summary>
    <Fact>
    Public Sub Avvio_PercorsoDemo_MostraGiorniResiduiEVersioneScelta()
        Dim demo = ObveVik.ModuloAttivaLicenza.LicenzaDemoFile.Replace("\", "/")
        ' Nothing records that the file did not exist, so the Finally block deletes it instead of
        ' writing an empty file back.
        Dim contenuto = If(File.Exists(demo), File.ReadAllText(demo), Nothing)
        Dim avvii = Registro("SOFTWARE\convertMp3001", "Nconv")
        Dim contatore = Registro("SOFTWARE\CPUKEY", "NCPUKEY")
        Try
            File.Delete(demo)
            ' Removing the start counter makes the program treat the next start as the very first
            ' one.
            RipristinaRegistro("SOFTWARE\convertMp3001", "Nconv", Nothing)
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("Valuta_Versioni", Sub(f) AzioneSuFinestre.Clic(CType(f, ObveVik.Valuta_Versioni).lblFull2))
                Pannello().Show()
                ' On a first start, no edition window is expected and no message is raised.
                Assert.Empty(a.Aperte)
                Assert.Empty(r.Messaggi)
            End Using
            ' A new trial shows the full trial length in the title.
            Assert.Equal("ObveVik - Versione demo - Giorni residui: " & ObveVik.DemoLicenseManager.GiorniProva, Pannello().Text)
            Assert.True(File.Exists(demo))
            ' The counter, absent before, is written as 1 by the first start.
            Assert.Equal("1", Registro("SOFTWARE\convertMp3001", "Nconv"))
            ChiudiPannello()

            ' A counter of 5 stands for a later start, which is expected to open Valuta_Versioni;
            ' the action clicks lblFull2 there.
            RipristinaRegistro("SOFTWARE\convertMp3001", "Nconv", "5")
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("Valuta_Versioni", Sub(f) AzioneSuFinestre.Clic(CType(f, ObveVik.Valuta_Versioni).lblFull2))
                Pannello().Show()
                ' Exactly one window, the edition choice, opened during this start.
                Assert.Equal({"Valuta_Versioni"}, a.Aperte)
                Assert.Empty(r.Messaggi)
            End Using
            Assert.StartsWith("ObveVik - Versione demo - Giorni residui: ", Pannello().Text)
            Assert.True(Pannello().lblDemo.Visible)
            Assert.Equal("f", Pannello().VersioneDemoSceltaAvvio)
            Assert.Equal("** Versione Full **", Pannello().lblNomeVersioneSelezionata.Text)
            ' The counter goes from 5 to 6, one more per start.
            Assert.Equal("6", Registro("SOFTWARE\convertMp3001", "Nconv"))
            ' NCPUKEY rises by one for each of the two starts in this test; an absent value counts
            ' as 0, so with no prior value the expected result is 2.
            Assert.Equal(CInt(If(contatore, "0")) + 2, CInt(Registro("SOFTWARE\CPUKEY", "NCPUKEY")))
            Assert.True(ObveVik.VariabiliGlobali.verDemoLimitIns)
            Assert.False(Pannello().TimerVerificaLicenza.Enabled)
        Finally
            ChiudiPannello()
            ' Restoring the file, registry values and main window in Finally keeps a failed
            ' assertion from leaving the machine looking like a trial in progress.
            If contenuto Is Nothing Then File.Delete(demo) Else File.WriteAllText(demo, contenuto)
            RipristinaRegistro("SOFTWARE\convertMp3001", "Nconv", avvii)
            RipristinaRegistro("SOFTWARE\CPUKEY", "NCPUKEY", contatore)
        End Try
    End Sub

    ''' <summary>
    ''' An unreachable database is reported at start; Utilità > Origine Database tests a
    ''' connection and saves the one that answers.
    ''' </summary>
    <Fact>
    Public Sub OrigineDatabase_SegnalaIlServerCheNonRispondeESalvaQuelloGiusto()
        ' The original connection string is kept first, so both the inner reset and the Finally
        ' can put it back.
        Dim originale = ObveVik.My.MySettings.Default.AMDatabaseConnectionString
        Dim esitoErrato As String = Nothing
        Try
            Using r As New RispostaAiMessaggi(DialogResult.OK)
                ' Settings are written through the indexer, which works whether or not the typed
                ' property has a setter. Renaming the database part of the string points at an
                ' archive that does not exist.
                ObveVik.My.MySettings.Default("AMDatabaseConnectionString") = originale.Replace("AMDatabase", "ArchivioInesistente")
                ' With True the failure is expected to be reported, and the single message text is
                ' checked on the next line.
                Assert.False(ObveVik.My.MyProject.Application.TestConnessioneSqlCorrente(True))
                Assert.StartsWith("Impossibile connettersi al database.", r.Messaggi.Single())
                ' The good string is put back before the menu step, so the main window created by
                ' Premi starts against a working database.
                ObveVik.My.MySettings.Default("AMDatabaseConnectionString") = originale
            End Using
            ' Messages raised during the menu step are answered Yes.
            Using r As New RispostaAiMessaggi(DialogResult.Yes),
                  a As New AzioneSuFinestre("PathStrConnessione", Sub(f)
                                                                     Dim d = CType(f, ObveVik.PathStrConnessione)
                                                                     d.txtDatabase.Text = "ArchivioInesistente"
                                                                     d.btnTest.PerformClick()
                                                                     esitoErrato = d.lblEsito.Text
                                                                     d.txtDatabase.Text = "AMDatabase"
                                                                     d.btnSalva.PerformClick()
                                                                 End Sub)
                Premi("OrigineDatabaseToolStripMenuItem_Click")
                Assert.StartsWith("Connessione non riuscita", esitoErrato)
                Assert.StartsWith("Connessione salvata.", r.Messaggi.Single())
            End Using
            ' Saving the name that answers leaves the setting equal to the original string.
            Assert.Equal(originale, ObveVik.My.MySettings.Default.AMDatabaseConnectionString)
            ' Called with False here, outside any message responder.
            Assert.True(ObveVik.My.MyProject.Application.TestConnessioneSqlCorrente(False))
        Finally
            ObveVik.My.MySettings.Default("AMDatabaseConnectionString") = originale
            ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' A database older than the program is brought up to date by FormAggiornamenti, which
    ''' writes the program's version when done.
    ''' </summary>
    <Fact>
    Public Sub AggiornamentoDatabase_PortaLaVersioneAQuellaDelProgramma()
        ' The stored version and the current archive name are saved, so the Finally can undo both
        ' the downgrade and the switch to a scratch database.
        Dim versione = CStr(Banco.Scalare("SELECT NumVersione FROM TAB_PARAMETRI"))
        Dim archivioPrima = ObveVik.DB_connessione.strNomeDBCorrente
        Try
            ' Setting an older version number makes the upgrade check report that work is needed,
            ' which the next assertion relies on.
            Banco.Esegui("UPDATE TAB_PARAMETRI SET NumVersione = '3010'")
            Banco.Esegui("INSERT INTO Tab_TipologiaSoggetto (IDTipologia, Descrizione, Note) VALUES (15, 'Ente Pubblico', '')")
            Assert.True(ObveVik.Mod_AggiornamentiTabella.AvviaAggiornamentoTabelle(ObveVik.DB_connessione.strConnServer()))
            Using r As New RispostaAiMessaggi(DialogResult.OK)
                Using f As New ObveVik.FormAggiornamenti
                    f.ShowDialog()
                End Using
                Assert.Empty(r.Messaggi)
            End Using
            ' The program version is read from the informational version attribute of the assembly
            ' that holds FormAggiornamenti, and the stored value must equal it after Trim.
            Dim versioneProgramma = CType(Attribute.GetCustomAttribute(GetType(ObveVik.FormAggiornamenti).Assembly, GetType(Reflection.AssemblyInformationalVersionAttribute)), Reflection.AssemblyInformationalVersionAttribute).InformationalVersion
            Assert.Equal(versioneProgramma, CStr(Banco.Scalare("SELECT NumVersione FROM TAB_PARAMETRI")).Trim())
            Assert.False(ObveVik.Mod_AggiornamentiTabella.AvviaAggiornamentoTabelle(ObveVik.DB_connessione.strConnServer()))
            ' A subject type added to the table survives the upgrade.
            Assert.Equal("Ente Pubblico", CStr(Banco.Scalare("SELECT Descrizione FROM Tab_TipologiaSoggetto WHERE IDTipologia = 15")))

            ' An old journal keeps its amounts when the cash, bank and out-of-cash columns become
            ' Entrate and Uscite, also where some of them are empty.
            Banco.Esegui("IF DB_ID('ObveVikTestPrimaNota') IS NOT NULL DROP DATABASE [ObveVikTestPrimaNota]")
            ' A separate scratch database is used, so the old-layout tables below can be built
            ' without touching the main archive.
            Banco.Esegui("CREATE DATABASE [ObveVikTestPrimaNota]")
            ' From here on, the tables created through Banco and the upgrade methods called on
            ' FormAggiornamenti work on the scratch database; the Finally switches back before its
            ' cleanup statements run.
            ObveVik.DB_connessione.strNomeDBCorrente = "ObveVikTestPrimaNota"
            ' The table has the old layout: separate cash, bank and out-of-cash columns for money
            ' in and out.
            Banco.Esegui("CREATE TABLE TabPrimaNotaContabile (IDPrimaNotaContabile int IDENTITY(1,1) NOT NULL PRIMARY KEY, CassaEntrate money NULL, CassaUscite money NULL, BancaEntrate money NULL, BancaUscite money NULL, FuoriCassaBancaE money NULL, FuoriCassaBancaU money NULL)")
            ' Only CassaEntrate 100 and BancaUscite 40 are set, and the other four columns stay
            ' NULL. After the upgrade, Entrate must be 100 and Uscite 40, so the NULL columns must
            ' add nothing to the new totals.
            Banco.Esegui("INSERT INTO TabPrimaNotaContabile (CassaEntrate, BancaUscite) VALUES (100, 40)")
            Using f As New ObveVik.FormAggiornamenti
                f.AggiornaTabPrimaNOtaCOntabile()
            End Using
            Assert.Equal(1, Banco.Conta("TabPrimaNotaContabile", "Entrate = 100 AND Uscite = 40"))

            ' A user's note survives the users-table upgrade; the IDOld copy and cleanup skip a
            ' table that has no IDOld and work where it is present; a price list markup keeps its
            ' decimals; the invoice per-rate view sums the invoice lines.
            Banco.Esegui("CREATE TABLE UTENTI (IDUtente int IDENTITY(1,1) NOT NULL PRIMARY KEY, Nominativo nvarchar(200) NULL, Code nvarchar(500) NULL, Code2 nvarchar(500) NULL, Note nvarchar(max) NULL)")
            Banco.Esegui("INSERT INTO UTENTI (Nominativo, Code, Note) VALUES ('Mario', '1111', 'Turno del mattino')")
            ' ARTICOLI_AGENTE has no IDOld column; it is the case the IDOld copy and cleanup must
            ' pass over without failing.
            Banco.Esegui("CREATE TABLE ARTICOLI_AGENTE (ID int NOT NULL PRIMARY KEY)")
            Banco.Esegui("CREATE TABLE TabMemo (IDMemo int NOT NULL CONSTRAINT PK_TabMemo PRIMARY KEY, IDOld int NULL)")
            Banco.Esegui("INSERT INTO TabMemo (IDMemo, IDOld) VALUES (1, 7)")
            Banco.Esegui("CREATE TABLE TabListiniDescrizione (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, IDListino int NULL)")
            Banco.Esegui("INSERT INTO TabListiniDescrizione (IDListino) VALUES (1)")
            For Each t In {"Bolle_Dettagli", "FattImmAcc_Dettaglio"}
                Banco.Esegui("CREATE TABLE " & t & " (IDDocumento int NULL, AliquotaIVA decimal(18, 2) NULL, ImpostaRiga money NULL, TotaleRiga money NULL, IDCodiceIva int NULL)")
            Next
            Banco.Esegui("INSERT INTO FattImmAcc_Dettaglio VALUES (5, 22, 22, 100, 1), (5, 22, 11, 50, 1)")
            ' Wrapping the calls in a responder makes any message they raise show up in
            ' r.Messaggi, which must stay empty.
            Using r As New RispostaAiMessaggi(DialogResult.OK), f As New ObveVik.FormAggiornamenti
                f.AggiornaTabUtenti()
                f.CopiaValoreIDOld_InNuovoID()
                f.EliminaColonnaIDold()
                f.AddColonne_Ricarico_Sconto_INTabListiniDescrizione()
                f.Agg_Vista_SommaAliqIva_Fattura()
                Assert.Empty(r.Messaggi)
            End Using
            Assert.Equal(1, Banco.Conta("UTENTI", "Note = 'Turno del mattino'"))
            Assert.Equal(0, Banco.Conta("INFORMATION_SCHEMA.COLUMNS", "TABLE_NAME = 'TabMemo' AND COLUMN_NAME = 'IDOld'"))
            Assert.Equal(1, Banco.Conta("TabMemo", "IDMemo = 7"))
            ' Writing 12.5 and reading back exactly 12.5 shows that the added Ricarico column
            ' keeps two decimals and does not round to an integer.
            Banco.Esegui("UPDATE TabListiniDescrizione SET Ricarico = 12.5")
            Assert.Equal(1, Banco.Conta("TabListiniDescrizione", "Ricarico = 12.5"))
            Assert.Equal(1, Banco.Conta("Vista_SommaAliqIva_Fattura", "IDDocumento = 5 AND ImpostaRiga = 33 AND TotaleRiga = 150"))
        Finally
            ' The archive name is restored first, so the cleanup statements below run on the main
            ' database and the scratch database can be dropped.
            ObveVik.DB_connessione.strNomeDBCorrente = archivioPrima
            Banco.Esegui("DELETE FROM Tab_TipologiaSoggetto WHERE IDTipologia = 15")
            Banco.Esegui("IF DB_ID('ObveVikTestPrimaNota') IS NOT NULL DROP DATABASE [ObveVikTestPrimaNota]")
            ' The saved version text is put back, undoing the forced '3010'.
            Banco.Esegui("UPDATE TAB_PARAMETRI SET NumVersione = '" & versione & "'")
        End Try
    End Sub

    ''' <summary>
    ''' The multi-company window opens the chosen archive and refuses one whose database does
    ''' not answer.
    ''' </summary>
    <Fact>
    Public Sub MultiAzienda_ApreLArchivioSceltoERifiutaQuelloIrraggiungibile()
        ' The company row points at an archive that does not exist and is the one the window must
        ' refuse; the Finally removes it by its name.
        Banco.Esegui("INSERT INTO AZIENDA (Denominazione, NomeArchivio, PathDB) VALUES ('TEST AVVIO ARCHIVIO', 'ArchivioAvvioInesistente', '')")
        Try
            ' The lowest ID among companies on AMDatabase is the company the window is expected to
            ' open.
            Dim idDemo = CInt(Banco.Scalare("SELECT MIN(IDAzienda) FROM AZIENDA WHERE NomeArchivio = 'AMDatabase'"))
            ObveVik.VariabiliGlobali.intIDAziendaCorrente = 0
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("FrmSelezionaArchiviDB", Sub(f)
                                                                         Dim d = CType(f, ObveVik.FrmSelezionaArchiviDB)
                                                                         SelezionaRiga(d.dgArchivi, "Denominazione", "TEST AVVIO ARCHIVIO")
                                                                         d.btnApri.PerformClick()
                                                                         ' After the refusal the dialog is still open, so the
                                                                         ' action selects the good row and presses Apri
                                                                         ' again.
                                                                         SelezionaRiga(d.dgArchivi, "IDAzienda", idDemo.ToString())
                                                                         d.btnApri.PerformClick()
                                                                     End Sub)
                Premi("MnuGestioneMultiazienda_Click")
                ' Only the refusal produces a message; opening the good archive raises none.
                Assert.StartsWith("Impossibile aprire l'archivio ArchivioAvvioInesistente", r.Messaggi.Single())
            End Using
            Assert.Equal("AMDatabase", ObveVik.DB_connessione.strNomeDBCorrente)
            Assert.Equal(idDemo, ObveVik.VariabiliGlobali.intIDAziendaCorrente)
            ' A refused archive must not set the flag that closes the program.
            Assert.Equal(0, ObveVik.VariabiliGlobali.chiudiProgramma)

            ' The multi-company flag is read from the current company's own settings row.
            Banco.Esegui("INSERT INTO TAB_PARAMETRI (IDAzienda, AttivaMultiAzienda) VALUES (99, 1)")
            Try
                ObveVik.VariabiliGlobali.intIDAziendaCorrente = 99
                Assert.True(ObveVik.ModSQL_TabAZIENDA.SQL_VerifIcaMultiaziendaPerAziendaCorrente())
            Finally
                ObveVik.VariabiliGlobali.intIDAziendaCorrente = idDemo
                Banco.Esegui("DELETE FROM TAB_PARAMETRI WHERE IDAzienda = 99")
            End Try
        Finally
            ' The archive name is set back to an empty string after the test.
            ObveVik.DB_connessione.strNomeDBCorrente = ""
            Banco.Esegui("DELETE FROM AZIENDA WHERE Denominazione = 'TEST AVVIO ARCHIVIO'")
            ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' The login lets in a user with the right password and sets the connected user; a
    ''' wrong password or a suspended account stays out.
    ''' </summary>
    <Fact>
    Public Sub Login_AccettaSoloUtenteAttivoConLaPasswordGiusta()
        ' A working user with a known password; the Finally removes it by NomeUtente.
        Banco.Esegui("INSERT INTO UTENTI (Nominativo, NomeUtente, Password, Administrator, SospendiAccount, Code) VALUES ('TEST AVVIO LOGIN', 'testavvio', 'segreta', 0, 0, '1111')")
        Dim errori As New List(Of String)
        Try
            Dim id = CInt(Banco.Scalare("SELECT IDUtente FROM UTENTI WHERE NomeUtente = 'testavvio'"))
            ' The same steps are used for both logins. A wrong password, whose error is recorded,
            ' is followed by the right one. If the window is still visible after that, the login
            ' was refused, so its error is recorded too and the window is cancelled to end
            ' visLogin.
            Dim prova = Sub(f As Form)
                            Dim d = CType(f, ObveVik.LoginUtente)
                            d.txtNomeUtente.Text = "testavvio"
                            d.txtPassword.Text = "sbagliata"
                            d.btnAccedi.PerformClick()
                            errori.Add(d.lblErrore.Text)
                            d.txtPassword.Text = "segreta"
                            d.btnAccedi.PerformClick()
                            If d.Visible Then
                                errori.Add(d.lblErrore.Text)
                                d.btnAnnulla.PerformClick()
                            End If
                        End Sub
            Using a As New AzioneSuFinestre("LoginUtente", prova)
                ' visLogin shows the login modally and returns once the window is hidden or
                ' closed, which the action above brings about.
                ObveVik.AperturaForm.visLogin(Nothing)
            End Using
            ' First run: the wrong password adds one error and the right one is accepted, so the
            ' window hides and errori holds one entry.
            Assert.True(ObveVik.VariabiliGlobali.LoginOK)
            Assert.Equal(id, ObveVik.VariabiliGlobali.intIDUtenteConnesso)
            Assert.Equal("TEST AVVIO LOGIN", ObveVik.VariabiliGlobali.strUtenteCorrente)
            Assert.NotNull(Banco.Scalare("SELECT DataUltimoAccesso FROM UTENTI WHERE IDUtente = " & id))

            Banco.Esegui("UPDATE UTENTI SET SospendiAccount = 1 WHERE IDUtente = " & id)
            Using a As New AzioneSuFinestre("LoginUtente", prova)
                ObveVik.AperturaForm.visLogin(Nothing)
            End Using
            Assert.False(ObveVik.VariabiliGlobali.LoginOK)
            Assert.Equal({"Nome utente o password non corretti.", "Nome utente o password non corretti.", "Account sospeso: rivolgersi all'amministratore."}, errori)
        Finally
            ' The connected user ID is set back to 1 after the test.
            ObveVik.VariabiliGlobali.intIDUtenteConnesso = 1
            Banco.Esegui("DELETE FROM UTENTI WHERE NomeUtente = 'testavvio'")
        End Try
    End Sub

    ''' <summary>
    ''' With no company stored the start opens the settings in new-company mode; its save
    ''' stores the company typed there.
    ''' </summary>
    <Fact>
    Public Sub PrimaAzienda_IlSalvataggioInNuovaAziendaLaRegistra()
        ' DBAttivaLogin is kept so the Finally can write it back as 1 or 0, in case saving the
        ' settings changes it.
        Dim login = Banco.Scalare("SELECT DBAttivaLogin FROM TAB_PARAMETRI")
        Try
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("Form_Impostazioni", Sub(f)
                                                                    Dim d = CType(f, ObveVik.Form_Impostazioni)
                                                                    d.txtRagSociale.Text = "TEST AVVIO PRIMA AZIENDA"
                                                                    d.txtPIVA.Text = "01234567890"
                                                                    d.btnSalva.PerformClick()
                                                                    d.Close()
                                                                End Sub)
                ' As AvviaPannello does when AZIENDA is empty.
                Dim impostazioni As New ObveVik.Form_Impostazioni
                ' The window is prepared in new-company mode and its save button is relabelled
                ' before it is shown, the same steps the start takes with no company stored.
                impostazioni.NuovaAzienda()
                impostazioni.btnSalva.Text = "Registra Nuova Azienda"
                impostazioni.ShowDialog()
                ' A successful save raises exactly one confirmation message.
                Assert.Equal({"Dati aggiornati correttamente!"}, r.Messaggi)
            End Using
            Assert.Equal("01234567890", Banco.Scalare("SELECT PartitaIVA FROM AZIENDA WHERE Denominazione = 'TEST AVVIO PRIMA AZIENDA'"))
        Finally
            Banco.Esegui("DELETE FROM AZIENDA WHERE Denominazione = 'TEST AVVIO PRIMA AZIENDA'")
            Banco.Esegui("UPDATE TAB_PARAMETRI SET DBAttivaLogin = " & If(CBool(login), 1, 0))
        End Try
    End Sub

    ''' <summary>
    ''' The "what's new" and activity-log intro windows open once; after they have been
    ''' dismissed (the intro with "don't show again") the next start opens neither.
    ''' </summary>
    <Fact>
    Public Sub NovitàEIntroduzioneLog_MostrateUnaSolaVolta()
        ' Both saved checkbox states are read first, so the Finally can restore whatever the
        ' config held.
        Dim novità = ObveVik.Mod_CreaFileConfig._VisStatoCheckBox("NewUpdateForm", "PannelloPrincipale")
        Dim intro = ObveVik.Mod_CreaFileConfig._VisStatoCheckBox("IntroLogAttività", "PannelloPrincipale")
        Try
            ' Clearing both states makes the intro windows eligible to show on the next call.
            ObveVik.Mod_CreaFileConfig._Agg_StatoCheckBox("NewUpdateForm", "PannelloPrincipale", False)
            ObveVik.Mod_CreaFileConfig._Agg_StatoCheckBox("IntroLogAttività", "PannelloPrincipale", False)
            Using a As New AzioneSuFinestre("NewUpdate", Sub(f) CType(f, ObveVik.NewUpdate).btnOK.PerformClick())
                a.Aggiungi("IntroLogAttività", Sub(f)
                                                   Dim d = CType(f, ObveVik.IntroLogAttività)
                                                   d.chkNonMostrare.Checked = True
                                                   d.btnOK.PerformClick()
                                               End Sub)
                Pannello().NewAggiornamento()
                Pannello().NewAggiornamento()
                Assert.Equal({"NewUpdate", "IntroLogAttività"}, a.Aperte)
            End Using
        Finally
            ObveVik.Mod_CreaFileConfig._Agg_StatoCheckBox("NewUpdateForm", "PannelloPrincipale", novità)
            ObveVik.Mod_CreaFileConfig._Agg_StatoCheckBox("IntroLogAttività", "PannelloPrincipale", intro)
            ChiudiPannello()
        End Try
    End Sub

    ''' <summary>"Chiudi Applicazione" asks first; No keeps the windows, Yes closes them.</summary>
    <Fact>
    Public Sub ChiudiApplicazione_ChiedeConfermaPrimaDiChiudere()
        ' A plain extra window shows whether the close really happened: it stays alive after No
        ' and is disposed after Yes.
        Dim finestra As New Form
        Try
            finestra.Show()
            Using r As New RispostaAiMessaggi(DialogResult.No)
                Premi("btnClose_Click")
                Assert.Equal({"Chiudere il programma?"}, r.Messaggi)
            End Using
            Assert.False(finestra.IsDisposed)
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                Premi("btnClose_Click")
            End Using
            Assert.True(finestra.IsDisposed)
        Finally
            finestra.Dispose()
            ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' Without the licence file the program says so and closes.
    ''' </summary>
    <Fact>
    Public Sub Licenza_SenzaFileIlProgrammaSiChiude()
        ' The licence file is moved aside and, in the Finally, moved back, so the check sees it as
        ' absent without losing it.
        Dim licenza = Path.Combine(ObveVik.My.MyProject.Application.Info.DirectoryPath, "RegLicenza.lic")
        Dim finestra As New Form
        File.Move(licenza, licenza & ".prova")
        Try
            finestra.Show()
            Using r As New RispostaAiMessaggi(DialogResult.OK)
                ' The check returns False, shows the single message below and closes the program's
                ' windows, which disposes the extra form.
                Assert.False(Pannello().ControllaLicenzaAcquistata())
                Assert.Equal({"File licenza non presente!" & vbCrLf & "Contattare l'assistenza"}, r.Messaggi)
            End Using
            Assert.True(finestra.IsDisposed)
        Finally
            File.Move(licenza & ".prova", licenza)
            finestra.Dispose()
            ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' The trial file is refused when empty, altered, of another computer, expired, or
    ''' when the clock has been put back; a new one gives the full trial.
    ''' </summary>
    <Fact>
    Public Sub Demo_FileVuotoManomessoScadutoOConDataIndietroRifiutato()
        ' A unique file in the temp folder keeps this test from touching the program's own trial
        ' file.
        Dim percorso = Path.Combine(Path.GetTempPath(), "demo-test-" & Guid.NewGuid().ToString("N") & ".lic")
        Dim manager As New ObveVik.DemoLicenseManager(percorso)
        Dim giorni As Integer, errore As String = Nothing
        ' Scrivi is private and is reached through reflection. It writes a well-formed trial file
        ' with the chosen machine and dates, so each rejection below is caused by one field only.
        Dim scrivi = Sub(macchina As String, attivazione As Date, scadenza As Date, ultimo As Date)
                         Dim info As New ObveVik.DemoLicenseInfo With {.MachineId = macchina, .ActivationDate = attivazione, .ExpireDate = scadenza, .LastRunDate = ultimo, .TrialDays = 30}
                         GetType(ObveVik.DemoLicenseManager).GetMethod("Scrivi", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(manager, {info})
                     End Sub
        ' Every rejection must return False, report zero days left and give a reason, which the
        ' caller matches by a key word.
        Dim rifiutato = Function() As String
                            Assert.False(manager.IsDemoValid(giorni, errore))
                            Assert.Equal(0, giorni)
                            Return errore
                        End Function
        Try
            ' The first call on a missing file starts a trial with the full number of days; the
            ' second call reads the file it wrote and still accepts it.
            Assert.True(manager.IsDemoValid(giorni, errore))
            Assert.Equal(ObveVik.DemoLicenseManager.GiorniProva, giorni)
            Assert.True(manager.IsDemoValid(giorni, errore))

            Dim testo = File.ReadAllText(percorso)
            Dim payload = Text.RegularExpressions.Regex.Match(testo, """Payload"": ""([^""]+)""").Groups(1).Value
            Dim dati = Text.Encoding.UTF8.GetString(Convert.FromBase64String(payload))
            ' The payload is rewritten to 3000 trial days and an expiry ten years later, but the
            ' rest of the file is left as it was, so the check must spot the change.
            Dim altro = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(dati.Replace("""TrialDays"":30", """TrialDays"":3000").Replace("""ExpireDate"":""" & Date.Now.Year, """ExpireDate"":""" & (Date.Now.Year + 10))))
            File.WriteAllText(percorso, testo.Replace(payload, altro))
            Assert.Contains("modificato", rifiutato())

            File.WriteAllText(percorso, "")
            Assert.Contains("vuoto", rifiutato())

            Dim macchina = ObveVik.IdentificativoMacchina.CodiceIdentificativoMacchina()
            ' Dates are valid but the machine code differs from this computer's.
            scrivi("ALTRO COMPUTER", Date.Now.AddDays(-1), Date.Now.AddDays(29), Date.Now)
            Assert.Contains("altro computer", rifiutato())
            ' Expired: the trial ended yesterday after 30 days.
            scrivi(macchina, Date.Now.AddDays(-31), Date.Now.AddDays(-1), Date.Now.AddDays(-2))
            Assert.Contains("terminato", rifiutato())
            ' The last run date is tomorrow, later than now, which the check reads as the system
            ' clock having been moved back.
            scrivi(macchina, Date.Now.AddDays(-2), Date.Now.AddDays(28), Date.Now.AddDays(1))
            Assert.Contains("data di sistema", rifiutato())
        Finally
            File.Delete(percorso)
        End Try
    End Sub

    ''' <summary>
    ''' At start an invalid trial file, or the 150th demo start, shows why, opens the
    ''' activation window and closes the program.
    ''' </summary>
    <Fact>
    Public Sub Demo_NonValidaOAlLimiteDegliAvvii_ApreLAttivazioneEChiude()
        Dim demo = ObveVik.ModuloAttivaLicenza.LicenzaDemoFile.Replace("\", "/")
        Dim contenuto = If(File.Exists(demo), File.ReadAllText(demo), Nothing)
        Dim avvii = Registro("SOFTWARE\convertMp3001", "Nconv")
        Try
            ' A file whose signature cannot match its payload, so the start finds the trial
            ' invalid.
            File.WriteAllText(demo, "{ ""Payload"": ""e30="", ""Signature"": ""AAAA"" }")
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("Form_AttivaLicenza", Sub(f) CType(f, ObveVik.Form_AttivaLicenza).btnChiudi.PerformClick())
                ' The start shows the reason, opens Form_AttivaLicenza, where the action presses
                ' Chiudi, and closes the program.
                Pannello().VerificaTipoLicenzaAttiva()
                Assert.StartsWith("La demo non è valida o è scaduta.", r.Messaggi.Single())
                Assert.Equal({"Form_AttivaLicenza"}, a.Aperte)
            End Using
            ChiudiPannello()

            File.Delete(demo)
            ' With no trial file and the counter at 150, the start is refused by its count alone.
            RipristinaRegistro("SOFTWARE\convertMp3001", "Nconv", "150")
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("Form_AttivaLicenza", Sub(f) CType(f, ObveVik.Form_AttivaLicenza).btnChiudi.PerformClick())
                Pannello().VerificaTipoLicenzaAttiva()
                Assert.Contains("limite massimo di utilizzo per la versione Demo", r.Messaggi.Single())
                Assert.Equal({"Form_AttivaLicenza"}, a.Aperte)
            End Using
            ' A refused start leaves the counter at 150 and does not count itself.
            Assert.Equal("150", Registro("SOFTWARE\convertMp3001", "Nconv"))
        Finally
            If contenuto Is Nothing Then File.Delete(demo) Else File.WriteAllText(demo, contenuto)
            RipristinaRegistro("SOFTWARE\convertMp3001", "Nconv", avvii)
            ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' In the demo, articles and documents of one type stop at the demo maximum.
    ''' </summary>
    <Fact>
    Public Sub LimiteDemo_BloccaArticoliEDocumentiAlMassimo()
        ' Demo limits are switched on for this test.
        ObveVik.VariabiliGlobali.verDemoLimitIns = True
        Try
            ' Both tables are filled to one below the maximum; if they already hold more, the
            ' loops add nothing.
            While Banco.Conta("ARTICOLI") < ObveVik.VariabiliGlobali.numMaxInsVersDemo - 1
                Banco.Esegui("INSERT INTO ARTICOLI (Descrizione) VALUES ('TEST AVVIO LIMITE DEMO')")
            End While
            While Banco.Conta("TabDocumenti", "TipoDocumento = 21") < ObveVik.VariabiliGlobali.numMaxInsVersDemo - 1
                Banco.Esegui("INSERT INTO TabDocumenti (TipoDocumento, NumDDT) VALUES (21, 'TEST AVVIO LIMITE DEMO')")
            End While
            Assert.False(ObveVik.ModSQL_ProcEliminazArticolo.LimiteMaxInserimentoSuperatoArticoli())
            ' At maximum minus one nothing is over the limit; one more insert into each table
            ' reaches it.
            Assert.False(ObveVik.ModSQL_AggDocumenti.LimiteMaxInserimentoSuperato(21))
            Banco.Esegui("INSERT INTO ARTICOLI (Descrizione) VALUES ('TEST AVVIO LIMITE DEMO')")
            Banco.Esegui("INSERT INTO TabDocumenti (TipoDocumento, NumDDT) VALUES (21, 'TEST AVVIO LIMITE DEMO')")
            Assert.True(ObveVik.ModSQL_ProcEliminazArticolo.LimiteMaxInserimentoSuperatoArticoli())
            Assert.True(ObveVik.ModSQL_AggDocumenti.LimiteMaxInserimentoSuperato(21))
            ' Documents are counted per type, so type 20 is not affected by the type 21 rows.
            Assert.False(ObveVik.ModSQL_AggDocumenti.LimiteMaxInserimentoSuperato(20))
        Finally
            ' Every row added by the test carries the same marker text, which is how the cleanup
            ' finds them.
            Banco.Esegui("DELETE FROM ARTICOLI WHERE Descrizione = 'TEST AVVIO LIMITE DEMO'")
            Banco.Esegui("DELETE FROM TabDocumenti WHERE NumDDT = 'TEST AVVIO LIMITE DEMO'")
        End Try
    End Sub

    ''' <summary>
    ''' Each start without a listed code is counted; the 800th resets the counter, empties
    ''' the section groups of the program's config file and closes the program.
    ''' </summary>
    <Fact>
    Public Sub ContatoreAvvii_AlLimiteDanneggiaLaConfigurazioneEChiude()
        Dim config = Path.Combine(ObveVik.My.MyProject.Application.Info.DirectoryPath, "ObveVik.exe.config")
        ' The config file and counter are kept, because reaching the limit rewrites the file.
        Dim originale = File.ReadAllText(config)
        Dim contatore = Registro("SOFTWARE\CPUKEY", "NCPUKEY")
        Dim finestra As New Form
        Try
            ' This machine's code is not listed, so the counter runs here.
            Assert.False(Pannello().EscludiCodiceLicenza())
            RipristinaRegistro("SOFTWARE\CPUKEY", "NCPUKEY", "798")
            ' From 798 a start gives 799 and leaves the config file unchanged.
            Pannello().cancStringDBPeriodic()
            Assert.Equal("799", Registro("SOFTWARE\CPUKEY", "NCPUKEY"))
            Assert.Equal(originale, File.ReadAllText(config))

            finestra.Show()
            RipristinaRegistro("SOFTWARE\CPUKEY", "NCPUKEY", "800")
            ' At 800 the counter goes back to 0, the program's windows are closed, and the config
            ' keeps its two section groups but none of their sections.
            Pannello().cancStringDBPeriodic()
            Assert.Equal("0", Registro("SOFTWARE\CPUKEY", "NCPUKEY"))
            Assert.True(finestra.IsDisposed)
            Dim doc As New Xml.XmlDocument()
            doc.Load(config)
            Assert.Equal(2, doc.SelectNodes("//configSections/sectionGroup").Count)
            Assert.Equal(0, doc.SelectNodes("//configSections/sectionGroup/section").Count)
        Finally
            File.WriteAllText(config, originale)
            RipristinaRegistro("SOFTWARE\CPUKEY", "NCPUKEY", contatore)
            finestra.Dispose()
            ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' Offline, with a code in the licence file and the licence service out of reach, a
    ''' licence marked revoked in the registry is wiped from the file and closes the program; a
    ''' licence marked in error closes it too.
    ''' </summary>
    <Fact>
    Public Sub LicenzaAnnullataOInErrore_SenzaServizioChiudeIlProgramma()
        ' The service URL and both registry flags are kept for the Finally.
        Dim url = ObveVik.My.MySettings.Default.ObveVik_it_evralix_www_Service1
        Dim annullata = Registro("SOFTWARE\sysCodeLicWin", "IDLic")
        Dim errore = Registro("SOFTWARE\sysCodeErrLic", "IDCodeErrLic")
        Try
            ' Port 1 on the loopback address is used so the licence service cannot be reached.
            ObveVik.My.MySettings.Default("ObveVik_it_evralix_www_Service1") = "http://127.0.0.1:1/WebActiManager/Service1.asmx"
            ' A code is placed in the licence file, so the check takes the purchased-licence path.
            ObveVik.ModuloAttivaLicenza._AggiornaNodoCodiceSblocco("0123-4567-89AB-CDEF-0123-4567")
            ' The revoked flag is set and the error flag cleared; the second part of the test
            ' swaps them.
            RipristinaRegistro("SOFTWARE\sysCodeLicWin", "IDLic", "1")
            RipristinaRegistro("SOFTWARE\sysCodeErrLic", "IDCodeErrLic", "0")
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("Form_AttivaLicenzaAcquistata", Sub(f) f.Close())
                Pannello().ControllaLicenzaAcquistata()
                ' First() is used because the revocation message may be followed by others before
                ' the program closes.
                Assert.StartsWith("Licenza non più attiva o annullata.", r.Messaggi.First())
            End Using
            ' The revoked code is wiped from the licence file, leaving an empty string.
            Assert.Equal("", ObveVik.ModuloAttivaLicenza._LeggiCodAttivazLicenza())
            ChiudiPannello()

            ' The code is written again, because the first part wiped it.
            ObveVik.ModuloAttivaLicenza._AggiornaNodoCodiceSblocco("0123-4567-89AB-CDEF-0123-4567")
            RipristinaRegistro("SOFTWARE\sysCodeLicWin", "IDLic", "0")
            RipristinaRegistro("SOFTWARE\sysCodeErrLic", "IDCodeErrLic", "1")
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("Form_AttivaLicenzaAcquistata", Sub(f) f.Close())
                Pannello().ControllaLicenzaAcquistata()
                Assert.StartsWith("Mancano alcuni file necessari al funzionamento del programma", r.Messaggi.First())
            End Using
        Finally
            ObveVik.My.MySettings.Default("ObveVik_it_evralix_www_Service1") = url
            ' The code field is emptied and the URL and flags are restored, undoing the licence
            ' state set by the test.
            ObveVik.ModuloAttivaLicenza._AggiornaNodoCodiceSblocco("")
            RipristinaRegistro("SOFTWARE\sysCodeLicWin", "IDLic", annullata)
            RipristinaRegistro("SOFTWARE\sysCodeErrLic", "IDCodeErrLic", errore)
            ChiudiPannello()
        End Try
    End Sub

End Class
