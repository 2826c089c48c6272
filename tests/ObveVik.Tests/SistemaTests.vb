' Drives the program's system functions end to end (backup and restore, licence activation,
' purchase and renewal requests, edition change, remote support, settings, activity log, users,
' branch-sync credentials, error logging), each test clicking a main-panel handler through
' AvvioTests.Premi. RispostaAiMessaggi collects the texts of the messages shown in r.Messaggi and
' answers them with the DialogResult it is given, while AzioneSuFinestre runs a scripted action on
' each named window as it opens and records the opened names, in order, in a.Aperte. Each test
' writes its own rows, files or settings, reads the prior values first and puts them back in
' Finally, then closes the panel with AvvioTests.ChiudiPannello. The finalizer test reruns itself
' in a child process so that a crash there cannot end this run.
Imports System.Diagnostics
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' System jobs of the side menu and utilities: backup and restore, licence activation, purchase
''' request, edition change, renewal request, settings, activity log, users, branch-sync credentials.
''' </summary>
Public Class SistemaTests

    Public Sub New()
        ' Each test gets a new instance, so the database is prepared before every test.
        Banco.Prepara()
    End Sub

    ''' <summary>
    ''' The backup window saves the chosen archive to a .bak file in the chosen folder (which
    ''' becomes the default one) and restores a backup file into an archive.
    ''' </summary>
    <Fact>
    Public Sub BackupERipristino_SalvaERipristinaUnArchivio()
        ' A fresh folder under the temp directory, made unique by a GUID in "N" form (32 hex
        ' digits without hyphens), so the Single() over its .bak files sees only this run's
        ' backup.
        Dim cartella = Path.Combine(Path.GetTempPath(), "obvevik-test-backup-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(cartella)
        ' The current default backup folder is saved here because the backup overwrites it
        ' (checked after the window closes) and Finally writes it back.
        Dim predefinita = Convert.ToString(Banco.Scalare("SELECT PathFIleBackupPredef FROM AZIENDA WHERE NomeArchivio = 'AMDatabase'"))
        ' A second archive row, with an empty PathDB, gives the restore a target that is neither
        ' the source archive nor another real archive.
        Banco.Esegui("INSERT INTO AZIENDA (Denominazione, NomeArchivio, PathDB) VALUES ('TEST AVVIO RIPRISTINO', 'AvvioTestRipristino', '')")
        Try
            Using r As New RispostaAiMessaggi(DialogResult.Yes),
                  a As New AzioneSuFinestre("frmBackupERipristino", Sub(f)
                                                                        Dim d = CType(f, ObveVik.frmBackupERipristino)
                                                                        For Each riga As DataGridViewRow In d.dgAziende.Rows
                                                                            ' Only the AMDatabase row is ticked, so exactly one
                                                                            ' archive is backed up.
                                                                            riga.Cells("seleziona").Value = (Convert.ToString(riga.Cells("NomeArchivio").Value) = "AMDatabase")
                                                                        Next
                                                                        d.txtCartellaBackup.Text = cartella
                                                                        d.btnEseguiBackup.PerformClick()
                                                                        ' Single() fails the test if the backup wrote no
                                                                        ' file, or more than one file, named
                                                                        ' AMDatabase_*.bak.
                                                                        d.txtFileRipristino.Text = Directory.GetFiles(cartella, "AMDatabase_*.bak").Single()
                                                                        d.cmbdatabase.SelectedItem = "AvvioTestRipristino"
                                                                        ' The backup file just written is restored into the
                                                                        ' test archive; the Yes answer accepts the
                                                                        ' confirmation before the restore.
                                                                        d.btnRipristina.PerformClick()
                                                                        d.btnChiudi.PerformClick()
                                                                    End Sub)
                AvvioTests.Premi("MnuBackupDb_Click")
                Assert.Contains("frmBackupERipristino", a.Aperte)
                ' The backup reports each archive as "name: folder…", so the message must start
                ' with the archive name and the chosen folder.
                Assert.Contains(r.Messaggi, Function(m) m.StartsWith("AMDatabase: " & cartella))
                Assert.Contains("Archivio AvvioTestRipristino ripristinato." & vbCrLf & "Riavviare il programma.", r.Messaggi)
            End Using
            ' The folder typed in the window has become the stored default for AMDatabase.
            Assert.Equal(cartella, Convert.ToString(Banco.Scalare("SELECT PathFIleBackupPredef FROM AZIENDA WHERE NomeArchivio = 'AMDatabase'")))
            ' The restored database must hold as many UTENTI rows as the source archive it came
            ' from.
            Assert.Equal(Banco.Conta("UTENTI"), CInt(Banco.Scalare("SELECT COUNT(*) FROM AvvioTestRipristino.dbo.UTENTI")))
        Finally
            ' The saved folder is written back, with single quotes doubled so the value stays
            ' inside the SQL literal.
            Banco.Esegui("UPDATE AZIENDA SET PathFIleBackupPredef = '" & predefinita.Replace("'", "''") & "'")
            Banco.Esegui("DELETE FROM AZIENDA WHERE Denominazione = 'TEST AVVIO RIPRISTINO'")
            ' Dropping the restored database may fail if the restore never created it; the error
            ' is swallowed so the folder is still deleted and the panel still closed.
            Try
                Banco.Esegui("DROP DATABASE AvvioTestRipristino")
            Catch
            End Try
            ' The recursive delete also removes the .bak file left inside.
            Directory.Delete(cartella, True)
            AvvioTests.ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' An unlock code that is not one of this machine's codes is refused and not stored;
    ''' a wrong code already in the licence file is refused at start (demo path, activation window).
    ''' </summary>
    <Fact>
    Public Sub AttivazioneLicenza_RifiutaIlCodiceNonValido()
        ' The result label is read inside the window action, while the window is still open, and
        ' kept here for the assertion.
        Dim esito As String = Nothing
        Try
            Using a As New AzioneSuFinestre("Form_AttivaLicenzaAcquistata", Sub(f)
                                                                                Dim d = CType(f, ObveVik.Form_AttivaLicenzaAcquistata)
                                                                                ' A code in the unlock-code format that is not valid
                                                                                ' for this machine.
                                                                                d.txtCodSblocco.Text = "0123-4567-89AB-CDEF-0123-4567"
                                                                                d.btnAttiva.PerformClick()
                                                                                esito = d.lblEsito.Text
                                                                                ' Annulla closes the window so the menu handler
                                                                                ' returns.
                                                                                d.btnAnnulla.PerformClick()
                                                                            End Sub)
                AvvioTests.Premi("MnuAttivaSoftware_Click")
            End Using
            Assert.Equal("Il codice di sblocco non è valido per questo computer.", esito)
            ' An empty activation code read back shows that the refused code was not stored.
            Assert.Equal("", ObveVik.ModuloAttivaLicenza._LeggiCodAttivazLicenza())

            ' The same invalid code is written straight into the licence file's unlock node, as if
            ' it had been saved earlier, so the start-up check finds it.
            ObveVik.ModuloAttivaLicenza._AggiornaNodoCodiceSblocco("0123-4567-89AB-CDEF-0123-4567")
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("Form_AttivaLicenzaAcquistata", Sub(f) f.Close())
                ' The start-up licence check must return False, warn that the stored code is not
                ' valid and open the activation window.
                Assert.False(AvvioTests.Pannello().ControllaLicenzaAcquistata())
                Assert.Contains(r.Messaggi, Function(m) m.Contains("il codice di licenza registrato non è valido"))
                Assert.Contains("Form_AttivaLicenzaAcquistata", a.Aperte)
            End Using
            ' Falling back to the demo turns on the demo's limit on inserts.
            Assert.True(ObveVik.VariabiliGlobali.verDemoLimitIns)
        Finally
            ' The unlock node is emptied so later tests start without a stored code.
            ObveVik.ModuloAttivaLicenza._AggiornaNodoCodiceSblocco("")
            AvvioTests.ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' The purchase request of the demo sends its data and this machine's code by e-mail to
    ''' the support address (through the program's mail account).
    ''' </summary>
    <Fact>
    Public Sub RichiestaAcquisto_InviaLaMailAllAssistenza()
        ' The mail folder is the "mail" subfolder of the OBVEVIK_DATA directory, or of
        ' /tmp/obvevik-data when that variable is not set.
        Dim cartellaPosta = Path.Combine(If(Environment.GetEnvironmentVariable("OBVEVIK_DATA"), "/tmp/obvevik-data"), "mail")
        ' Files already there are counted (0 if the folder does not exist yet) so exactly one new
        ' mail can be required.
        Dim prima = If(Directory.Exists(cartellaPosta), Directory.GetFiles(cartellaPosta).Length, 0)
        Try
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("FormInviaEmailPerAcquisto", Sub(f)
                                                                             Dim d = CType(f, ObveVik.FormInviaEmailPerAcquisto)
                                                                             d.txtNominativo.Text = "TEST AVVIO ACQUISTO"
                                                                             d.txtEmail.Text = "acquisto@example.com"
                                                                             d.cmbVersione.SelectedItem = "Enterprise"
                                                                             ' Ticking this box must list the Planning module in
                                                                             ' the mail body.
                                                                             d.chkModuloPL.Checked = True
                                                                             d.btnInvia.PerformClick()
                                                                             ' A window still visible after Invia means the send
                                                                             ' failed; its error text goes into the messages so
                                                                             ' that Single() shows it, and the window is closed
                                                                             ' so the menu handler can return.
                                                                             If d.Visible Then r.Messaggi.Add(d.lblErrore.Text) : d.Close()
                                                                         End Sub)
                AvvioTests.Premi("MnuAcquistaSoftware_Click")
                Assert.StartsWith("Richiesta inviata.", r.Messaggi.Single())
            End Using
            ' The newest file by write time is taken as the mail just sent.
            Dim mail = Directory.GetFiles(cartellaPosta).OrderBy(Function(x) File.GetLastWriteTimeUtc(x)).Last()
            Assert.Equal(prima + 1, Directory.GetFiles(cartellaPosta).Length)
            Dim testo = File.ReadAllText(mail)
            ' Everything before the first blank line is headers; the 4 characters of the CRLF pair
            ' are skipped and the rest is decoded from Base64 as UTF-8 text.
            testo = Text.Encoding.UTF8.GetString(Convert.FromBase64String(testo.Substring(testo.IndexOf(vbCrLf & vbCrLf) + 4)))
            Assert.Contains("TEST AVVIO ACQUISTO", testo)
            ' The recipient is checked in the raw file because it is a header, not part of the
            ' encoded body.
            Assert.Contains("To: " & ObveVik.ModInvioEmail.EMAIL_ASSISTENZA, File.ReadAllText(mail))
            Assert.Contains("- Versione richiesta: Enterprise" & vbCrLf & "- Moduli: " & "Planning", testo)
            ' The body must carry this machine's identification code.
            Assert.Contains(ObveVik.IdentificativoMacchina.CodiceIdentificativoMacchina(), testo)
        Finally
            AvvioTests.ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' Changing the demo edition to Smart hides what Smart lacks (multi-company included, so
    ''' no archive is asked for); Enterprise turns the modules on and asks for the archive.
    ''' </summary>
    <Fact>
    Public Sub CambioVersione_SmartNascondeIModuliEnterpriseChiedeLArchivio()
        Try
            ' The panel instance is kept so its menu and label states can be checked after each
            ' change.
            Dim p = AvvioTests.Pannello()
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("Valuta_Versioni", Sub(f) AzioneSuFinestre.Clic(CType(f, ObveVik.Valuta_Versioni).lblSmart1))
                AvvioTests.Premi("btnCambiaVersione_Click")
                ' Only the edition window opens: with Smart no archive selection window appears.
                Assert.Equal({"Valuta_Versioni"}, a.Aperte)
            End Using
            Assert.Equal("** Versione Smart **", p.lblNomeVersioneSelezionata.Text)
            ' The sizes-and-colours module flag is set to 0 for Smart.
            Assert.Equal(0, ObveVik.VariabiliGlobali.ModuloTaglieEColori)
            Assert.False(p.MnuVBancoModTouch.Enabled)
            Assert.False(p.MnuGestioneMultiazienda.Enabled)
            Assert.False(p.btnGestioneUtenti.Enabled)
            ' DisabilitaPerSmart now reports True, and it turns False again once Enterprise is
            ' chosen.
            Assert.True(ObveVik.ModuloAttivaLicenza.DisabilitaPerSmart())

            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("Valuta_Versioni", Sub(f) AzioneSuFinestre.Clic(CType(f, ObveVik.Valuta_Versioni).lblEnterprise1))
                ' The archive selection window that Enterprise opens after the edition window is
                ' scripted too, choosing AMDatabase.
                a.Aggiungi("FrmSelezionaArchiviDB", Sub(f)
                                                        Dim d = CType(f, ObveVik.FrmSelezionaArchiviDB)
                                                        AvvioTests.SelezionaRiga(d.dgArchivi, "NomeArchivio", "AMDatabase")
                                                        d.btnApri.PerformClick()
                                                    End Sub)
                AvvioTests.Premi("btnCambiaVersione_Click")
                ' The order of the opened windows shows that the archive is asked for after the
                ' edition is chosen.
                Assert.Equal({"Valuta_Versioni", "FrmSelezionaArchiviDB"}, a.Aperte)
            End Using
            Assert.True(p.MnuVBancoModTouch.Enabled)
            Assert.True(p.MnuGestioneMultiazienda.Enabled)
            ' After the switch to Enterprise the global chiudiProgramma flag is 1.
            Assert.Equal(1, ObveVik.VariabiliGlobali.chiudiProgramma)
            Assert.False(ObveVik.ModuloAttivaLicenza.DisabilitaPerSmart())
        Finally
            ' The current database name is reset to empty so the archive chosen here does not
            ' carry over into other tests.
            ObveVik.DB_connessione.strNomeDBCorrente = ""
            AvvioTests.ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' The renewal request reaches the licence service, which refuses it; the user is told.
    ''' </summary>
    <Fact>
    Public Sub RichiestaRinnovo_RifiutataDalServizioLicenze()
        Try
            ' Yes accepts the first message, the confirmation to forward the request, so the
            ' request is sent to the licence service.
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                AvvioTests.Premi("btnRichiestaPerRinnovo_Click")
                ' Exactly two messages: the confirmation, then the service's refusal.
                Assert.Equal(2, r.Messaggi.Count)
                Assert.StartsWith("Inoltrare la richiesta", r.Messaggi(0))
                Assert.StartsWith("La richiesta non è stata accettata dal servizio.", r.Messaggi(1))
            End Using
        Finally
            AvvioTests.ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' Without the remote-support program beside ObveVik, Teleassistenza offers to download
    ''' it; declining starts nothing.
    ''' </summary>
    <Fact>
    Public Sub Teleassistenza_SenzaProgrammaNeProponeIlDownload()
        Try
            ' Cancel declines the offered download; the download window is scripted to close in
            ' case it opens anyway.
            Using r As New RispostaAiMessaggi(DialogResult.Cancel),
                  a As New AzioneSuFinestre("frmDownloadAgg", Sub(f) f.Close())
                AvvioTests.Premi("btnTeleassistenza_Click")
                Assert.Equal({"Il file TeleassistenzaFG.exe non è presente nel percorso applicazione" & vbCrLf & vbCrLf & "Avvio download file"}, r.Messaggi)
                ' Declining must open no window at all.
                Assert.Empty(a.Aperte)
            End Using
        Finally
            AvvioTests.ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' Accepting the download when the server cannot be reached leaves no empty program behind,
    ''' which a later click would start instead of offering the download again.
    ''' </summary>
    <Fact>
    Public Sub Teleassistenza_DownloadFallitoNonLasciaIlProgramma()
        ' The downloaded program would land in a "teleassistenza" folder beside the program's
        ' assembly; it is deleted first so the click finds no program and offers the download.
        Dim scaricato = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ObveVik.frmDownloadAgg).Assembly.Location), "teleassistenza", "teleassistenzafg.exe")
        If IO.File.Exists(scaricato) Then IO.File.Delete(scaricato)
        Try
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("frmDownloadAgg", Sub(f)
                                                                  ' Waiting until the download button is enabled again
                                                                  ' lets the failed attempt finish before the window
                                                                  ' is closed.
                                                                  Gesti.Attendi(Function() CType(f, ObveVik.frmDownloadAgg).btnDownload.Enabled)
                                                                  f.Close()
                                                              End Sub)
                AvvioTests.Premi("btnTeleassistenza_Click")
                ' The second message is the download error; the first is the download offer,
                ' accepted with OK.
                Assert.StartsWith("Si è verificato un errore", r.Messaggi(1))
                ' The last message is about the file in the expected path, which must not be
                ' there.
                Assert.StartsWith("Il file nel percorso", r.Messaggi.Last())
            End Using
            ' No file may remain, otherwise the next click would start it instead of offering the
            ' download again.
            Assert.False(IO.File.Exists(scaricato))
        Finally
            If IO.File.Exists(scaricato) Then IO.File.Delete(scaricato)
            AvvioTests.ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' The FatturaPro link asks the licence service whether this licence has the service;
    ''' the licence service knows no such customer, so the portal is not opened.
    ''' </summary>
    <Fact>
    Public Sub LinkFatturaPro_SenzaServizioNonApreIlPortale()
        Try
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("WebServizioPA", Sub(f) f.Close())
                AvvioTests.Premi("lnkFatturaPro_Click")
                ' The single message says the VAT number does not match the licence code, and the
                ' portal window never opens.
                Assert.StartsWith("La Partita iva non corrisponde al codice di licenza", r.Messaggi.Single())
                Assert.Empty(a.Aperte)
            End Using
        Finally
            AvvioTests.ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' The settings window saves the company data typed in it with its other tabs; its
    ''' sub-windows open.
    ''' </summary>
    <Fact>
    Public Sub Impostazioni_SalvaIDatiAziendaEApreLeSottofinestre()
        ' Company 1's phone number is saved so Finally can put it back.
        Dim telefono = Convert.ToString(Banco.Scalare("SELECT Telefono1 FROM AZIENDA WHERE IDAzienda = 1"))
        ' The settings window works on company 1 as user 1.
        ObveVik.VariabiliGlobali.intIDAziendaCorrente = 1
        ObveVik.VariabiliGlobali.intIDUtenteConnesso = 1
        Try
            Using r As New RispostaAiMessaggi(DialogResult.OK)
                AvvioTests.Premi("btnImpostazioni_Click")
                ' After the click the settings window stays open, so it is found among the open
                ' forms.
                Dim d = Application.OpenForms.OfType(Of ObveVik.Form_Impostazioni)().Single()
                ' Each of the three tabs is selected and its data loaded, so that Salva has every
                ' tab filled before it saves.
                For Each scheda In {"TabImpostazioni", "TabImpostazioneListini", "TabAnagrafica"}
                    d.TabPannelloImpostazioni.SelectedTab = d.TabPannelloImpostazioni.TabPages(scheda)
                    d.CaricaDatiSchedaCorrente()
                Next
                d.txtTelefono1.Text = "0123 456789"
                d.btnSalva.PerformClick()
                ' Saving must show only the confirmation.
                Assert.Equal({"Dati aggiornati correttamente!"}, r.Messaggi)

                ' The sub-windows in the order the handlers below open them; the assertion at the
                ' end requires exactly this order.
                Dim finestre = {"frmElencoCASSE", "FrmAccountPosta", "FormAggPath", "ImpostazioniFatturaPA", "frmApiKeyFattPro", "frmDiagnosticaConfig", "frmContiPredefiniti", "DlgBanche", "ImpBarcodeArtSeriali"}
                Using a As New AzioneSuFinestre(finestre(0), Sub(f) f.Close())
                    For Each nome In finestre
                        ' Each sub-window is closed as soon as it opens, so each handler returns.
                        a.Aggiungi(nome, Sub(f) f.Close())
                    Next
                    For Each gestore In {"btnSelCassa_Click", "btnConfigurazione_Click", "lnkPathFileFatturePA_LinkClicked", "btnImpostaFattElett_Click", "btnParFattElettronica_Click", "lnlPathFileUtente_Click", "btnContiPredef_Click", "btnBanca_Click", "lnkImpostaBarcodeSeriale_Click"}
                        ' The handlers are private instance methods, so they are reached through
                        ' reflection.
                        Dim m = d.GetType().GetMethod(gestore, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        ' Link-click handlers take LinkLabelLinkClickedEventArgs as their second
                        ' parameter; the others are given EventArgs.Empty.
                        Dim argomenti = If(m.GetParameters()(1).ParameterType Is GetType(LinkLabelLinkClickedEventArgs), New LinkLabelLinkClickedEventArgs(Nothing), EventArgs.Empty)
                        m.Invoke(d, {d, argomenti})
                    Next
                    Assert.Equal(finestre, a.Aperte)
                End Using
                d.Close()
                ' Opening the sub-windows must add no message beyond the earlier confirmation.
                Assert.Equal({"Dati aggiornati correttamente!"}, r.Messaggi)
            End Using
            ' The phone number typed before Salva is stored in the database.
            Assert.Equal("0123 456789", Convert.ToString(Banco.Scalare("SELECT Telefono1 FROM AZIENDA WHERE IDAzienda = 1")))
        Finally
            ' The original number is written back, with quotes doubled for the SQL literal.
            Banco.Esegui("UPDATE AZIENDA SET Telefono1 = '" & telefono.Replace("'", "''") & "' WHERE IDAzienda = 1")
            AvvioTests.ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' The activity log lists today's entries and filters them by user.
    ''' </summary>
    <Fact>
    Public Sub RegistroAttività_MostraIlGiornoEFiltraPerUtente()
        ' Today's date in yyyy-MM-dd form for the SQL date literal, so both entries fall on the
        ' day the log shows.
        Dim oggi = Date.Today.ToString("yyyy-MM-dd")
        Banco.Esegui("INSERT INTO Tab_LogAttività (Data, Ora, FormInteressata, OperazioneEseguita, UtenteOperatore, IDUtente) VALUES ('" & oggi & "', '10:00:00', 'TEST AVVIO LOG', 'TEST AVVIO LOG UNO', 'admin', 1)")
        ' The second entry belongs to another user id (987654), which the filter by user 1 must
        ' drop.
        Banco.Esegui("INSERT INTO Tab_LogAttività (Data, Ora, FormInteressata, OperazioneEseguita, UtenteOperatore, IDUtente) VALUES ('" & oggi & "', '11:00:00', 'TEST AVVIO LOG', 'TEST AVVIO LOG ALTRO', 'altro', 987654)")
        Dim righeTutte As New List(Of String), righeUtente As New List(Of String)
        Try
            ' Reads the operation column of the grid, keeping only this test's entries so that
            ' other rows in the log do not affect the comparison.
            Dim leggi = Function(g As DataGridView) g.Rows.Cast(Of DataGridViewRow)().Select(Function(x) Convert.ToString(x.Cells("colOperazione").Value)).Where(Function(x) x.StartsWith("TEST AVVIO LOG")).ToList()
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("FrmLogAttività", Sub(f)
                                                                  Dim d = CType(f, ObveVik.FrmLogAttività)
                                                                  righeTutte.AddRange(leggi(d.dgLog))
                                                                  d.txtIDUtente.Text = "1"
                                                                  ' GetViewLog is private; calling it reloads the grid
                                                                  ' with the user filter just typed.
                                                                  d.GetType().GetMethod("GetViewLog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d, Nothing)
                                                                  righeUtente.AddRange(leggi(d.dgLog))
                                                                  d.btnCLose.PerformClick()
                                                              End Sub)
                AvvioTests.Premi("MnuLogAttività_Click")
                ' Opening and filtering the log must show no message.
                Assert.Empty(r.Messaggi)
            End Using
            ' The expected order puts the 11:00 entry before the 10:00 entry.
            Assert.Equal({"TEST AVVIO LOG ALTRO", "TEST AVVIO LOG UNO"}, righeTutte)
            ' With the filter on user 1 only that user's entry remains.
            Assert.Equal({"TEST AVVIO LOG UNO"}, righeUtente)
        Finally
            Banco.Esegui("DELETE FROM Tab_LogAttività WHERE FormInteressata = 'TEST AVVIO LOG'")
            AvvioTests.ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' A new user with its privileges is saved, a second user with the same name is refused,
    ''' and the user can be deleted; a user's note is stored, and a privilege code shorter than the
    ''' function's number refuses it.
    ''' </summary>
    <Fact>
    Public Sub Utenti_RegistraConPrivilegiRifiutaIlDoppioEdElimina()
        ' The user window is used as connected user 1.
        ObveVik.VariabiliGlobali.intIDUtenteConnesso = 1
        Dim codice As String = Nothing, dopoElimina As Integer = -1
        Try
            Using r As New RispostaAiMessaggi(DialogResult.Yes),
                  a As New AzioneSuFinestre("Form_Utenti", Sub(f)
                                                               Dim d = CType(f, ObveVik.Form_Utenti)
                                                               d.btnNuovo.PerformClick()
                                                               d.txtNominativo.Text = "TEST AVVIO UTENTE"
                                                               d.txtNomeUtente.Text = "testutente"
                                                               d.txtPassword.Text = "pw"
                                                               ' Ticking the item at index 3 sets the fourth
                                                               ' character of the stored privilege code to 1.
                                                               d.clbPrivilegi.SetItemChecked(3, True)
                                                               d.btnSalva.PerformClick()
                                                               ' The stored code is read right after the first
                                                               ' save, before the user is deleted.
                                                               codice = Convert.ToString(Banco.Scalare("SELECT Code FROM UTENTI WHERE NomeUtente = 'testutente'"))
                                                               d.btnNuovo.PerformClick()
                                                               d.txtNomeUtente.Text = "testutente"
                                                               d.txtPassword.Text = "altra"
                                                               ' A second new user with the same user name must be
                                                               ' refused; this gives the first expected message.
                                                               d.btnSalva.PerformClick()
                                                               AvvioTests.SelezionaRiga(d.dgUtenti, "NomeUtente", "testutente")
                                                               ' MostraUtente is private; it loads the selected row
                                                               ' so that Elimina acts on that user.
                                                               d.GetType().GetMethod("MostraUtente", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d, {d.dgUtenti.CurrentRow})
                                                               ' Yes answers the deletion confirmation, the second
                                                               ' expected message.
                                                               d.btnElimina.PerformClick()
                                                               dopoElimina = Banco.Conta("UTENTI", "NomeUtente = 'testutente'")
                                                               d.btnEsci.PerformClick()
                                                           End Sub)
                AvvioTests.Premi("MnuGestUtenti_Click")
                Assert.Equal({"Il nome utente testutente è già usato da un altro utente.", "Eliminare l'utente testutente?"}, r.Messaggi)
            End Using
            ' 40 characters with only the fourth set: "0001" followed by 36 zeros, from the single
            ' privilege ticked at index 3.
            Assert.Equal("0001" & New String("0"c, 36), codice)
            ' This checks privilege 4 for user 1, the connected user.
            Assert.True(ObveVik.Mod_SQL_UTENTI.verificaPrivilegi(4, 1))
            Assert.Equal(0, dopoElimina)

            ' The user is inserted again directly with a note, to check that notes are stored by
            ' insert and by update.
            ObveVik.Mod_SQL_UTENTI.SQL_INSERT_InUTENTI("TEST AVVIO UTENTE", "testutente", "pw", False, "0001", "nota")
            Dim id = CInt(Banco.Scalare("SELECT IDUtente FROM UTENTI WHERE NomeUtente = 'testutente'"))
            Assert.Equal("nota", Convert.ToString(Banco.Scalare("SELECT Note FROM UTENTI WHERE IDUtente = " & id)))
            ObveVik.Mod_SQL_UTENTI.SQL_UPDATE_InUTENTI("TEST AVVIO UTENTE", "testutente", "pw", False, "0001", id, False, "altra nota")
            Assert.Equal("altra nota", Convert.ToString(Banco.Scalare("SELECT Note FROM UTENTI WHERE IDUtente = " & id)))
            Using r As New RispostaAiMessaggi(DialogResult.OK)
                ' The code "0001" has 4 characters, so function 30 lies past its end: the check
                ' returns False and shows the refusal message.
                Assert.False(ObveVik.Mod_SQL_UTENTI.verificaPrivilegi(30, id))
                Assert.Equal({"Utente non abilitato per questa funzione!"}, r.Messaggi)
            End Using
        Finally
            ' Every row with the test user name is deleted, whichever step failed.
            Banco.Esegui("DELETE FROM UTENTI WHERE NomeUtente = 'testutente'")
            AvvioTests.ChiudiPannello()
        End Try
    End Sub

    ''' <summary>The branch-sync credentials typed in the window are saved and read back.</summary>
    <Fact>
    Public Sub CredenzialiSincronizzazione_SalvateERilette()
        ' The config keys holding the branch-sync credentials, read before the test and written
        ' back in Finally.
        Dim campi = {"dbname", "dbhost", "user", "pass", "URLServiceWeb"}
        Dim prima = campi.Select(Function(c) ObveVik.Mod_CreaFileConfig._LoginSQL(c)).ToArray()
        Try
            Using r As New RispostaAiMessaggi(DialogResult.OK),
                  a As New AzioneSuFinestre("frmCredSQL", Sub(f)
                                                              Dim d = CType(f, ObveVik.frmCredSQL)
                                                              d.txtDbName.Text = "SedeTest"
                                                              d.txtDbHost.Text = "127.0.0.1"
                                                              d.txtUser.Text = "utente sede"
                                                              d.txtPass.Text = "parola"
                                                              d.txtURLServiceWeb.Text = "http://127.0.0.1:8085/WSSincrEmpty/Service1.asmx"
                                                              d.btnSalva.PerformClick()
                                                          End Sub)
                AvvioTests.Premi("MnuCredenzialiSQL_Click")
                Assert.Equal({"Credenziali salvate."}, r.Messaggi)
            End Using
            ' Each key must read back the value typed in the window, in the same order as campi.
            Assert.Equal({"SedeTest", "127.0.0.1", "utente sede", "parola", "http://127.0.0.1:8085/WSSincrEmpty/Service1.asmx"},
                         campi.Select(Function(c) ObveVik.Mod_CreaFileConfig._LoginSQL(c)).ToArray())
        Finally
            For i = 0 To campi.Length - 1
                ' Each key gets back its value from before the test.
                ObveVik.Mod_CreaFileConfig._Agg_LoginSQL(campi(i), prima(i))
            Next
            AvvioTests.ChiudiPannello()
        End Try
    End Sub

    ''' <summary>
    ''' Under Mono a closed window left to the finalizer lays out its owner on the finalizer thread
    ''' (Dispose(False), Owner = Nothing, RemoveOwnedForm), where measuring text can fail; the
    ''' program's config (legacyUnhandledExceptionPolicy) keeps the process alive. The windows run in
    ''' a child test run, which loads ObveVik.exe with its config: an exception there ends only the child.
    ''' </summary>
    <Fact>
    Public Sub Finalizzatore_EccezioneDiUnaFinestraNonChiudeIlProgramma()
        ' Set only in the child process started below; there the windows are opened and closed,
        ' and the test passes if the process survives.
        If Environment.GetEnvironmentVariable("OBVEVIK_FINALIZZATORE") = "1" Then
            ' The windows' thread is kept so the Layout handler can detect a layout run from
            ' another thread.
            Dim ui = Threading.Thread.CurrentThread
            Dim apri = Sub()
                           ' The vehicle models list opens a new model (Nuovo: Owner = Me); both are closed and left to the finalizer.
                           Dim elenco As New ObveVik.DlgModelli_Veicoli
                           ' Any layout outside the windows' thread, such as one run by the
                           ' finalizer, throws; this makes the failure certain instead of
                           ' depending on text measurement.
                           AddHandler elenco.Layout, Sub()
                                                         If Threading.Thread.CurrentThread IsNot ui Then Throw New InvalidOperationException("misura del testo fuori dal thread delle finestre")
                                                     End Sub
                           ' After 200 ms, once the modal dialog is running, Nuovo opens the
                           ' new-model window and Esci closes the list.
                           Dim nuovo As New Timer With {.Interval = 200, .Enabled = True}
                           AddHandler nuovo.Tick, Sub()
                                                      nuovo.Stop()
                                                      elenco.btnNuovo.PerformClick()
                                                      elenco.btnEsci.PerformClick()
                                                  End Sub
                           ' A second timer closes any open new-model windows, so no window stays
                           ' open.
                           Dim chiudi As New Timer With {.Interval = 200, .Enabled = True}
                           AddHandler chiudi.Tick, Sub()
                                                       For Each f In Application.OpenForms.OfType(Of ObveVik.InsVeicoliModelli)().ToList()
                                                           f.Close()
                                                       Next
                                                   End Sub
                           ' ShowDialog runs the message loop that makes both timers fire; it
                           ' returns when Esci closes the list.
                           elenco.ShowDialog()
                           nuovo.Dispose()
                           chiudi.Dispose()
                       End Sub
            apri()
            ' Three rounds of collection and finalization let the windows left without Dispose be
            ' finalized within the child process.
            For i = 1 To 3
                GC.Collect()
                GC.WaitForPendingFinalizers()
            Next
            Return
        End If
        ' The child run loads only this method, without shadow copies and without parallel runs,
        ' from the test assembly's folder.
        Dim avvio As New ProcessStartInfo("mono", "xunit.console.exe ObveVik.Tests.dll -noshadow -parallel none -method ObveVik.Tests.SistemaTests.Finalizzatore_EccezioneDiUnaFinestraNonChiudeIlProgramma") With {
            .WorkingDirectory = Path.GetDirectoryName(GetType(SistemaTests).Assembly.Location), .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        avvio.EnvironmentVariables("OBVEVIK_FINALIZZATORE") = "1"
        Using figlio = Process.Start(avvio)
            ' Standard error is read asynchronously while standard output is read to its end, so a
            ' full pipe on either side cannot block the child.
            Dim errori = figlio.StandardError.ReadToEndAsync()
            Dim uscita = figlio.StandardOutput.ReadToEnd()
            figlio.WaitForExit()
            ' The child must exit with 0 and report one test with no errors or failures; its
            ' output and errors form the assertion message.
            Assert.True(figlio.ExitCode = 0 AndAlso uscita.Contains("Total: 1, Errors: 0, Failed: 0"), uscita & errori.Result)
        End Using
    End Sub

    ''' <summary>
    ''' The error log keeps two errors logged within the same second, each in its own file.
    ''' </summary>
    <Fact>
    Public Sub RegistroErrori_DueErroriNelloStessoSecondoRestanoEntrambi()
        ' The error folder sits beside the application.
        Dim errori = Path.Combine(My.Application.Info.DirectoryPath, "CartellaErrori")
        ' Waiting until no more than 700 ms of the current second have passed leaves at least 300
        ' ms, e.g. from 12:00:00.650 to 12:00:01, for both errors to be logged within the same
        ' second.
        While Now.Millisecond > 700
            Threading.Thread.Sleep(50)
        End While
        ' One second is subtracted from the start so that files stamped at a coarser time
        ' resolution still count as written by this test.
        Dim prima = Now.AddSeconds(-1)
        ObveVik.ModuloLog.LogErrore(New Exception("TEST ERRORE UNO"))
        ObveVik.ModuloLog.LogErrore(New Exception("TEST ERRORE DUE"))
        ' Files written since then are read, and each of the two errors must appear in one of
        ' them.
        Dim testi = Directory.GetFiles(errori).Where(Function(fl) File.GetLastWriteTime(fl) >= prima).Select(Function(fl) File.ReadAllText(fl)).ToList()
        Assert.Contains(testi, Function(t) t.Contains("TEST ERRORE UNO"))
        Assert.Contains(testi, Function(t) t.Contains("TEST ERRORE DUE"))
    End Sub

End Class
