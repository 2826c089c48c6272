Imports Saraff.Twain
Imports System.Web
Imports System.Management
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Zen.Barcode
Imports DocumentFormat.OpenXml.Drawing.Charts
Imports DocumentFormat.OpenXml.Wordprocessing
Imports System.Web.Services
Imports System.IO.Ports
Imports Newtonsoft.Json

Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    Sub ultimoFocusSelezionato()

        Dim strSTatoCampoTesto As String = _VisStatoCampoTesto("UltimoFocus", "PannelloPrincipale")
        Dim PanelBtSinistro As String = _VisStatoCampoTesto("UltimoFocus", "PanelBtSinistro")

        ' The side menu's open state is restored by clicking btnOpenMenu, so the menu goes through
        ' the same code as a user click. Any stored value other than the exact text "True" leaves
        ' the menu closed.
        If PanelBtSinistro = "True" Then ' SE IL PANNELLO DI SINISTRA ERA APERTO 
            btnOpenMenu.PerformClick()
        End If

        ' The saved view name picks the tab to show. In each branch, PanelBTnPanel keeps its
        ' vertical position and moves horizontally under the panel for that view. An empty or
        ' unknown name falls to the final Else, which shows the dashboard just like "Dashboard".
        If strSTatoCampoTesto = "Dashboard" Then
            PanelBTnPanel.Visible = True
            TabControl1.SelectedTab = TabPage_Desk
            PanelBTnPanel.Location = New Point(PanelDash.Location.X, PanelBTnPanel.Location.Y)
            LeggiColorePulsanti("TabPage_Desk")
        ElseIf strSTatoCampoTesto = "Andamento" Then
            PanelBTnPanel.Visible = True
            TabControl1.SelectedTab = TabPage_Andamento
            ' The trend view always reopens filtered on the current year alone, with the
            ' year-range controls turned off, whatever filter was in use before. Only the
            ' comparison option and the top-N choice are read back from storage.
            cmbPerAnno.Text = DataNow.Year
            ChekPerAnno.Checked = True
            cmbPerAnno.Enabled = True
            ChekDaAnno_ad_Anno.Checked = False
            cmbDaAnno.Enabled = False
            cmbAdAnno.Enabled = False

            PanelBTnPanel.Location = New Point(PanelAndamento.Location.X, PanelBTnPanel.Location.Y)
            Dim strUltimoFocusAndamento As String = _VisStatoCampoTesto("UltimoFocusAndamento", "PannelloPrincipale")
            Dim strUtimoTop As String = _VisStatoCampoTesto("UltimoFocusTop", "PannelloPrincipale")
            ' BitAvviaAndamento stays False while the option controls are set. It becomes True
            ' only just before the explicit AvviaAndamento call, so the trend runs once, with
            ' every restored option in place.
            BitAvviaAndamento = False
            ' Only "opzAdOggi" and "opzAnno1" are recognised. "opzAdOggi" clears and disables
            ' cmbAnno1. "opzAnno1" enables it and fills it with the current year. Any other value
            ' leaves both options as the designer set them.
            If strUltimoFocusAndamento = "opzAdOggi" Then
                cmbAnno1.Text = Nothing
                cmbAnno1.Enabled = False
                opzAdOggi.Checked = True
            ElseIf strUltimoFocusAndamento = "opzAnno1" Then
                cmbAnno1.Enabled = True
                cmbAnno1.Text = DataNow.Year
                opzAnno1.Checked = True
            End If

            ' A missing or unmatched top-N value checks none of ckTop3, ckTop5 or ckTop10, so
            ' their designer state is kept.
            If strUtimoTop = "ckTop3" Then
                ckTop3.Checked = True
            ElseIf strUtimoTop = "ckTop5" Then
                ckTop5.Checked = True
            ElseIf strUtimoTop = "ckTop10" Then
                ckTop10.Checked = True
            End If


            BitAvviaAndamento = True
            AvviaAndamento()

        ElseIf strSTatoCampoTesto = "Preferiti" Then
            TabControl1.SelectedTab = TabPage_Preferiti
            ' The favourites tab builds its buttons with CreaPulsantiPannello before the button
            ' strip is moved and shown. The other branches call LeggiColorePulsanti instead.
            CreaPulsantiPannello()
            PanelBTnPanel.Location = New Point(PanelPreferiti.Location.X, PanelBTnPanel.Location.Y)
            PanelBTnPanel.Visible = True
        Else
            PanelBTnPanel.Visible = True
            TabControl1.SelectedTab = TabPage_Desk
            PanelBTnPanel.Location = New Point(PanelDash.Location.X, PanelBTnPanel.Location.Y)
            LeggiColorePulsanti("TabPage_Desk")
        End If

        ' These widths are set after every branch, so the button panels get the same fixed sizes
        ' whichever view was restored.
        panelTastiRicambi.Width = 800
        panelTastiDocClienti.Width = 900
        panelTastiDocFornitori.Width = 900
        panelTastiPagamenti.Width = 900
        panelTastiDocContabilità.Width = 900
        panelTastiTabelle.Width = 900
        panelTastiUtilità.Width = 900

    End Sub

    ''' <summary>
    ''' Returns True only when the query runs and AZIENDA holds at least one row. A count of 0, an
    ''' unreachable server or a missing table all give False, because any exception is caught and
    ''' turned into False.
    ''' </summary>
    Function VerificaStringaDICOnnessione() As Boolean
        Try
            Dim _Count As Integer
            Dim strSQL As String = "SELECT COUNT(*) FROM AZIENDA "
            _Count = cl._sqlScalar_intAllDB(strSQL)
            If _Count >= 1 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs a scalar query on its own connection built from strStringaConn and returns the value as
    ''' trimmed text. A NULL or missing result gives "". For example, a stored value of "  ABC " is
    ''' returned as "ABC".
    ''' </summary>
    Public Function sqlScalar_str(ByVal sql As String, ByVal strStringaConn As String) As String
        Using connection As New SqlConnection(strStringaConn)
            Dim command As New SqlCommand(sql, connection)
            Try
                connection.Open()
                ' The null checks and the returned value each come from their own ExecuteScalar
                ' call, so the SQL runs once for every call made here.
                If command.ExecuteScalar Is DBNull.Value OrElse command.ExecuteScalar Is Nothing Then
                    sqlScalar_str = ""
                Else
                    sqlScalar_str = Trim(command.ExecuteScalar.ToString())
                End If
                connection.Close()
                Return sqlScalar_str
            Catch ex As System.Exception
                ' On any error the connection is closed, a garbage collection is forced and the
                ' application is asked to exit. The function then ends without setting a return
                ' value.
                connection.Close()
                GC.Collect()
                GC.WaitForPendingFinalizers()
                Application.Exit()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Integer counterpart of sqlScalar_str, with the same connection handling and the same
    ''' exit-on-error behaviour. An empty result gives 0. Any other result goes through VB's
    ''' implicit conversion of the scalar to Integer.
    ''' </summary>
    Public Function sqlScalar_int(ByVal sql As String, ByVal strStringaConn As String) As Integer
        Using connection As New SqlConnection(strStringaConn)
            Dim command As New SqlCommand(sql, connection)
            Try
                connection.Open()
                If command.ExecuteScalar Is Nothing OrElse command.ExecuteScalar Is DBNull.Value Then
                    sqlScalar_int = 0
                Else
                    sqlScalar_int = command.ExecuteScalar
                End If
                connection.Close()
                Return sqlScalar_int
            Catch ex As System.Exception
                connection.Close()
                GC.Collect()
                GC.WaitForPendingFinalizers()
                Application.Exit()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Writes into the AZIENDA row whose IDAzienda matches. NomeArchivio gets the archive name, and
    ''' PathDB gets the same connection string that is used to open the connection here.
    ''' </summary>
    Sub AggiornaPAthENomeDbInTabAzienda(ByVal strNomeArchivioPrincipale As String, intIDAziendaCorr As Integer, strConnBelbeRel As String)
        Using myConn4 As New SqlConnection(strConnBelbeRel)
            myConn4.Open()
            Dim strSQL4 As String = "UPDATE AZIENDA " & _
                     "  SET [PathDB] =  @PathDB," & _
                     "[NomeArchivio] =  @NomeArchivio" & _
                     " WHERE IDAzienda = @IDAzienda"
            Using myCmd4 As New SqlCommand(strSQL4, myConn4)
                ' Null strings are sent as "" rather than as NULL, so both columns always get a value. The
                ' values go in as parameters, never joined into the SQL text.
                myCmd4.Parameters.AddWithValue("@PathDB", If(strConnBelbeRel, ""))
                myCmd4.Parameters.AddWithValue("@NomeArchivio", If(strNomeArchivioPrincipale, ""))
                myCmd4.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorr)
                myCmd4.ExecuteNonQuery()
            End Using
            myConn4.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The main window is maximised every time it gets focus, so any size the user set is lost on
    ''' the next activation.
    ''' </summary>
    Private Sub PannelloPrincipale_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Fade-in: each tick adds 0.1 to the opacity. Starting from 0, about ten ticks reach full
    ''' opacity, and the timer then stops itself.
    ''' </summary>
    Private Sub TimerDissolvenza_Tick(sender As System.Object, e As System.EventArgs) Handles TimerDissolvenza.Tick
        Opacity += 0.1
        If Opacity = 1 Then TimerDissolvenza.Stop()
    End Sub

    ''' <summary>
    ''' Startup sequence. It waits for the database, brings the schema up to date, restores the last
    ''' view and picks the company. It then runs the login, shows company and archive, starts the
    ''' licence, sync and web-order timers, offers a backup and finally loads the summaries. A
    ''' failed login or a close request from the archive dialog ends the sequence early.
    ''' </summary>
    Sub AvviaPannello()
        ' The schema changes below need a reachable database, so this wait comes first. The
        ' connection string comes from DB_connessione, and 30 is the limit passed to the wait.
        AttendiDatabaseProntoPannello(DB_connessione.GetConnectionString(), 30)

        ' When the Consegnato column is added, every existing detail row gets 0. Old rows are
        ' therefore never NULL in that column.
        If verificaEsistColonnaInDB("TabDocumenti_Dettaglio", "Consegnato") = 0 Then
            CreaColonnaInDB("TabDocumenti_Dettaglio", "Consegnato", "bit NULL")
            cl._sql_comando("Update [TabDocumenti_Dettaglio]  SET [Consegnato] = '0'")
        End If

        ' Each call brings a column to the given type and size. These run on every start, not only
        ' when a column is missing.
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

        ' The last view is restored before the company is chosen and before any login, so the
        ' dashboard is filled before those dialogs appear.
        ultimoFocusSelezionato()
        ServizioSincronizzazione()
        Try
            ' In multi-company mode the archive dialog picks the company, and its OK button is
            ' relabelled to close the application. chiudiProgramma is set to 1 before the dialog
            ' opens. If the dialog leaves it at 2, the form is disposed and the application exits.
            If AttivaMultiAzienda = 1 Then
                MnuGestioneMultiazienda.Enabled = True
                Dim dlg As New FrmSelezionaArchiviDB
                dlg.Owner = Me
                chiudiProgramma = 1
                dlg.btn_OK.Text = "Chiudi" & vbNewLine & "Applicazione"
                dlg._tooltipBtntastoOK("Chiudi Applicazione")
                dlg.ShowDialog()
                If chiudiProgramma = 2 Then
                    Me.Dispose()
                    Application.Exit()
                    Exit Sub
                End If
            Else
                MnuGestioneMultiazienda.Enabled = False
                ' In single-company mode the company is the one with the lowest IDAzienda, and the
                ' archive folder is always "Configurazione". An empty AZIENDA table is handled
                ' further down by the new-company prompt.
                intIDAziendaCorrente = cl._sqlScalar_intAllDB("SELECT MIN(IDAzienda) FROM AZIENDA")
                strCartellaArchivio = "Configurazione"
            End If

            ' Each missing column is created and then set to "" on all existing rows, so the code
            ' that reads it meets text rather than NULL.
            If verificaEsistColonnaInDB("TAB_PARAMETRI", "API_KEY_FATTPRO") = 0 Then
                CreaColonnaInDB("TAB_PARAMETRI", "API_KEY_FATTPRO", "nvarchar (200)")
                cl._sql_comando("UPDATE TAB_PARAMETRI SET [API_KEY_FATTPRO] = ''")
            End If

            If verificaEsistColonnaInDB("TabNumerazioneSec", "TipoNumerazione") = 0 Then
                CreaColonnaInDB("TabNumerazioneSec", "TipoNumerazione", "nvarchar (200)")
                cl._sql_comando("UPDATE TabNumerazioneSec SET [TipoNumerazione] = ''")
            End If

            If verificaEsistColonnaInDB("TabVeicolo_Tipo", "CodTipo") = 0 Then
                CreaColonnaInDB("TabVeicolo_Tipo", "CodTipo", "nvarchar (50)")
                cl._sql_comando("UPDATE TabVeicolo_Tipo SET [CodTipo] = ''")
            End If

            ' The job-sheet status table is created only when it is absent, then seeded with four
            ' default statuses flagged is_default. Because creation and seeding happen together, a
            ' table that already exists is never re-seeded, so the rows are not duplicated.
            If verificaEsistTabellaInDB("TabVeicoli_StatoSchedaLavoro") = 0 Then
                Dim sqlDati As String
                sqlDati = "SET ANSI_NULLS ON " & _
                             "SET QUOTED_IDENTIFIER ON " & _
                             "CREATE TABLE TabVeicoli_StatoSchedaLavoro " & _
                             "( [ID] [int] IDENTITY(1,1) NOT NULL, " & _
                             "[Descrizione] [nvarchar](200) NULL, " & _
                             "[is_default] bit NULL, " & _
                             "CONSTRAINT [PK_TabVeicoli_StatoSchedaLavoro] PRIMARY KEY CLUSTERED  " & _
                             "( [ID] ASC )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] " & _
                             ") ON [PRIMARY]"
                Dim dsDati As New DataSet
                ' The CREATE TABLE script is run through cl._DataSet. The four INSERTs below
                ' depend on it having created the table first.
                cl._DataSet(sqlDati, "Information_SCHEMA.tables")
                cl._sql_comando("INSERT INTO [TabVeicoli_StatoSchedaLavoro] ([Descrizione], [is_default]) VALUES (N'Aperta', 'True');")
                cl._sql_comando("INSERT INTO [TabVeicoli_StatoSchedaLavoro] ([Descrizione], [is_default]) VALUES (N'Chiusa', 'True');")
                cl._sql_comando("INSERT INTO [TabVeicoli_StatoSchedaLavoro] ([Descrizione], [is_default]) VALUES (N'Da Fatturare', 'True');")
                cl._sql_comando("INSERT INTO [TabVeicoli_StatoSchedaLavoro] ([Descrizione], [is_default]) VALUES (N'Fatturata', 'True');")
            End If

            ' The updates window appears only when AvviaAggiornamentoTabelle reports True for the
            ' server connection. The next line closes any instance of it that is still open.
            If AvviaAggiornamentoTabelle(DB_connessione.strConnServer) = True Then
                Dim nuovoAggiornamento As New FormAggiornamenti
                nuovoAggiornamento.Owner = Me
                nuovoAggiornamento.ShowDialog()
            End If

            If VerificaFormAperto("FormAggiornamenti") = True Then FormAggiornamenti.Close()


            ' Missing accounting structures are detected by the absence of PianoConti_B. When that
            ' table is missing, Update_Contabilità runs behind a wait cursor and the Attendere
            ' window.
            If verificaEsistTabellaInDB("PianoConti_B") = 0 Then 'NEL CASO DI UN UPDATE DA UNA SUCCESSIVA AGGIUNGO QUELLE DATE ALLE STRUTTURE DI CONTABILITA SE NON ESISTONO
                Me.Cursor = Cursors.WaitCursor
                Attendere.Show()
                Dim svp As New ClScrittureContabili
                svp.Update_Contabilità()
                Me.Cursor = Cursors.Default
                Attendere.Close()
            End If

            ' With no company stored, the settings form opens in new-company mode and must be
            ' completed before the archive and company labels below are filled.
            If SQL_ContaNumRecord_AZIENDA() = 0 Then
                MessageBox.Show("Inserisci i tui Dati.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim frm_Impostazioni As New Form_Impostazioni
                frm_Impostazioni.NuovaAzienda()
                frm_Impostazioni.btnSalva.Text = "Registra Nuova Azienda"
                frm_Impostazioni.ShowDialog()
            End If


            ' Login is checked only in single-company mode, and only when at least one user
            ' exists. With logins disabled, the session runs as "Utente Generico", with
            ' administrator rights and user ID 1.
            If AttivaMultiAzienda = 0 Then
                If SQL_ContaNumRecord_UTENTI(Nothing) <> 0 Then
                    If SQL_VerificaLoginAttivo() = True Then ''SE SONO ABILITATI GLI UTENTI AVVIO PANNELLO DI LOGIN
                        visLogin(Me)
                        lblUtentecorrente.Visible = True
                        lblUtentecorrente.Text = "Utente corrente " & strUtenteCorrente
                        ' Without a successful login the method returns here. Labels, timers,
                        ' update checks and summaries are then never started, and the window stays
                        ' in its partial startup state.
                        If LoginOK = False Then ' SE NON HO FATTO IL LOGIN ESCO DAL PANNELLO PRINCIPALE
                            Exit Sub
                        End If
                    Else
                        amministratore = True
                        intIDUtenteConnesso = 1
                        strUtenteCorrente = "Utente Generico"
                        If bitModalitàWeb = True Then
                            ' In web mode the privilege code of the user with ID 1 is read from
                            ' UTENTI.
                            Dim strSQL As String = "SELECT Code FROM UTENTI WHERE IDUtente = '" & intIDUtenteConnesso & "'"
                            _strCodePrivilegiWeb = cl.sqlScalar_str(strSQL)
                        End If
                    End If

                End If

            End If

            ' Both labels come from the company and archive chosen above, so they depend on the
            ' multi-company dialog or the lowest-ID fallback having set intIDAziendaCorrente.
            lblNomeArchivio.Visible = True
            lblNomeArchivio.Text = "Archivio: " & _NomeArchivioCorrente()
            lblAziendaCorrente.Visible = True
            lblAziendaCorrente.Text = "Azienda: " & SQL_NOmeAziendaCorrente(intIDAziendaCorrente)

            Me.Text = TitoloFormPannello(Nothing)

            ' Updates are looked for only when a licence activation code is present.
            If Len2(_LeggiCodAttivazLicenza) Then VerificaAggiornamenti()

            ' These timers start once startup gets this far. A failed login or an earlier
            ' exception leaves them stopped.
            TimerVerificaLicenza.Start()
            TimerUltimaSincr.Start()
            NewAggiornamento()

            _CheckOrdiniWeb()
            TimerOrdiniWeb.Start()

            ' The startup backup is offered only in web mode, only when AZIENDA stores a default
            ' backup path for the 'AMDatabase' archive, and only when the backup-at-start setting
            ' is "True". Even then, the user must confirm it.
            If bitModalitàWeb = True Then
                Dim PathFIleBackupPredef As String = cl.sqlScalar_str_AMDatabase("SELECT PathFIleBackupPredef FROM AZIENDA WHERE NomeArchivio = 'AMDatabase'")
                If Len2(PathFIleBackupPredef) Then
                    If _BackupAutomatico("EseguiBackupAvvio", "") = "True" Then

                        Dim strNomeArchivio As String = "AMDatabase"

                        Dim risposta As Integer
                        Dim str As String
                        str = "Durante la procedura di backup qualsiasi operazione " & _
                              "di scrittura e lettura sul database sarà " & _
                              "impedita a eventuali client collegati." & vbNewLine & vbNewLine & vbNewLine & _
                              "Eseguire la procedura di backup?"
                        risposta = MessageBox.Show(str, "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                        ' Declining skips the backup. Accepting runs frmWaiting modally, so
                        ' startup waits for the backup to finish.
                        If risposta = vbYes Then
                            Dim dlg As New frmWaiting
                            dlg.Owner = Me
                            dlg.strNomeArchivio = strNomeArchivio
                            dlg.strPathBackup = PathFIleBackupPredef
                            dlg.ShowDialog()
                        End If

                    End If
                End If

            End If

            'chkSincEsecuzAvvio
            If _VisStatoCheckBox("chkSincEsecuzAvvio", "") = True Then
                ' Synchronisation at startup needs both the saved checkbox setting and a working
                ' internet connection. If either is missing, it is skipped without a message.
                If ConnessioneInternet() = True Then
                    ApriSIncronizzazione(Me)
                End If
            End If

            ' The open-document summary, the due dates and the navigation run last, after the
            ' company and user are settled.
            RiepilogoDocAperti()
            VisualizzaScadenze()
            Navigate()

        Catch ex As System.Exception
            ' Any exception in the startup sequence restores the cursor and closes the wait
            ' window, then shows the error and closes the application.
            Me.Cursor = Cursors.Default
            Attendere.Close()
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Dispose()
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the new-features window and the activity-log intro window, each at the coordinates
    ''' saved for this form. Each one is shown only while its saved checkbox flag for this form is
    ''' False.
    ''' </summary>
    Sub NewAggiornamento()
        Dim stato As Boolean

        stato = False
        If _VisStatoCheckBox("NewUpdateForm", Me.Name) = stato Then
            Dim strXForm As String = Recuperacoordinate(Me, "X")
            Dim strYForm As String = Recuperacoordinate(Me, "Y")
            Dim CorrCloud As New NewUpdate
            CorrCloud.StartPosition = FormStartPosition.Manual
            CorrCloud.Location = New Point((strXForm), (strYForm))
            CorrCloud.ShowDialog()
            stato = True
            ' Saving True here makes the new-features window a one-time display.
            _Agg_StatoCheckBox("NewUpdateForm", Me.Name, stato)
        End If

        stato = False
        If _VisStatoCheckBox("IntroLogAttività", Me.Name) = stato Then
            Dim strXForm As String = Recuperacoordinate(Me, "X")
            Dim strYForm As String = Recuperacoordinate(Me, "Y")
            Dim CorrCloud As New IntroLogAttività
            CorrCloud.StartPosition = FormStartPosition.Manual
            CorrCloud.Location = New Point((strXForm), (strYForm))
            CorrCloud.ShowDialog()
            stato = True
        End If
    End Sub

    ''' <summary>
    ''' Registry dialogs opened from the menu hide their OK or selection button and run modally.
    ''' Their title is the application title plus the registry name.
    ''' </summary>
    Private Sub ClientiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientiToolStripMenuItem.Click
        Dim dlg As New DlgAspettoBeni
        dlg.Text = My.Application.Info.Title & " - Aspetto dei Colli"
        dlg.btnOK.Visible = False
        dlg.ShowDialog()
    End Sub
    Private Sub CategorieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategorieToolStripMenuItem.Click
        Dim dlg As New DlgCategoriaArticoli
        dlg.Text = My.Application.Info.Title & " - Categoria Articoli"
        dlg.btnOK.Visible = False
        dlg.ShowDialog()
    End Sub
    Private Sub CausaleTrasportoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CausaleTrasportoToolStripMenuItem.Click
        Dim dlg As New DlgCausaleTrasporto
        dlg.Text = My.Application.Info.Title & " - Causale Trasporto"
        dlg.btnOK.Visible = False
        dlg.ShowDialog()
    End Sub
    Private Sub PagamentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PagamentoToolStripMenuItem.Click
        Dim dlg As New Elenco_ModPagamento
        dlg.Owner = Me
        dlg.Text = My.Application.Info.Title & " - Modalità di Pagamento"
        dlg.btnSeleziona.Visible = False
        dlg.ShowDialog()
    End Sub
    Private Sub UnitàDiMisuraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnitàDiMisuraToolStripMenuItem.Click
        Dim dlg As New DlgUnitàMisura
        dlg.Text = My.Application.Info.Title & " - Unità di Misura"
        dlg.btnOK.Visible = False
        dlg.ShowDialog()
    End Sub
    Private Sub CodiciIVAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiciIVAToolStripMenuItem.Click
        Dim dlg As New DlgCodiciIva
        dlg.Owner = Me
        dlg.Text = My.Application.Info.Title & " - Codici IVA"
        dlg.btnOK.Visible = False
        dlg.ShowDialog()
    End Sub
    Private Sub TrasportoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrasportoToolStripMenuItem.Click
        ApriVettore(Me, Nothing)
    End Sub
    Private Sub TipoDEstinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoDEstinazione.Click
        Dim dlg As New Form_TipoDestinazione
        dlg.Text = My.Application.Info.Title & " - Tipo Destinazione"
        dlg.btnOK.Visible = False
        dlg.ShowDialog()
    End Sub
    Private Sub PortoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortoToolStripMenuItem.Click
        Dim dlg As New DlgPorto
        dlg.Text = My.Application.Info.Title & " - Porto"
        dlg.btnOK.Visible = False
        dlg.ShowDialog()
    End Sub
    Private Sub SpedizioneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpedizioneToolStripMenuItem.Click
        Dim dlg As New DlgSpedizioneAMezzo
        dlg.Text = My.Application.Info.Title & " - Spedizione a Mezzo"
        dlg.btnOK.Visible = False
        dlg.ShowDialog()
    End Sub
    Private Sub StatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatiToolStripMenuItem.Click
        Dim dlg As New DlgCodiciStati
        dlg.Text = My.Application.Info.Title & " - Elenco Stati-Codici ISO"
        dlg.btnOK.Visible = False
        dlg.ShowDialog()
    End Sub
    Private Sub MagazziniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MagazziniToolStripMenuItem.Click
        Dim dlg As New ElencoMagazzini
        dlg.Text = My.Application.Info.Title & " - Elenco Magazzini"
        dlg.btnOK.Visible = False
        dlg.ShowDialog()
    End Sub
    Private Sub ListiniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListiniToolStripMenuItem.Click
        Dim dlg As New DlgDescrizioneListini
        dlg.Text = My.Application.Info.Title & " - Descrizione Listini"
        dlg.btnOK.Visible = False
        dlg.ShowDialog()
    End Sub
    ''' <summary>
    ''' The caller is set and the data loaded before the dialog is shown. btnScegli is hidden
    ''' because no choice is returned to this window.
    ''' </summary>
    Private Sub MnuTipoConto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CorrCloud As New DlgTipoConto
        CorrCloud.FormChiamante = Me
        CorrCloud.VisualizzaDati(Nothing)
        CorrCloud.Text = My.Application.Info.Title & " - Contabilità - Tipologia Conto"
        CorrCloud.btnScegli.Visible = False
        CorrCloud.ShowDialog()
    End Sub
    Public Sub DisattivaElementiVersioneEasy()

    End Sub
    Private Sub MnuAttivaSoftware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAttivaSoftware.Click
        Dim strCodAtt As String = ""

        ' When the demo label is visible, its text is passed to the activation form as the
        ' starting code. Otherwise an empty string is passed.
        If lblDemo.Visible = True Then
            strCodAtt = lblDemo.Text
        End If

        Dim dlg As New Form_AttivaLicenzaAcquistata(strCodAtt)
        dlg.Owner = Me
        dlg.ShowDialog()
    End Sub
    Private Sub MnuELencoClienti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuELencoClienti.Click
        visElencoNominativi(Me, 0, 0)
    End Sub
    Private Sub StampaArticoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuStampaListiniPrezzi.Click
        StampaListino.ShowDialog()
    End Sub
    Private Sub MnuElencoArticoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuElencoArticoli.Click
        Me.Cursor = Cursors.WaitCursor
        visElencoArticoli(Me)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub MnuGestUtenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGestioneUtenti.Click
        Me.Cursor = Cursors.WaitCursor
        visUtenti()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub MnuAnagraficaAgenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAnagraficaAgenti.Click
        Me.Cursor = Cursors.WaitCursor
        NuovoAgenteInAnagrafica(Me)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub MnuElencoProvvigioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuElencoProvvigioni.Click
        Me.Cursor = Cursors.WaitCursor
        VisElencoProvvigioni()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub MnuRegFattPagAlFornitore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuRegFattPagAlFornitore.Click
        Me.Cursor = Cursors.WaitCursor

        NuovaFatturaFornitore(Me)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub PagamentiPersonalizzatiCL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPromemoria.Click
        visPromemoriaConti(Me, 0, 0)
    End Sub
    Private Sub MnuArtInEsaurimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuArtInEsaurimento.Click
        Me.Cursor = Cursors.WaitCursor
        visArticoliInEsaurimento()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub MnuDocSpostamentoMerce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDocSpostamentoMerce.Click
        ApriDocSpostamentoMagazzino(Me, 0, True)
    End Sub
    Private Sub MnuInvioEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuInvioEmail.Click
        visInviaEmail(Me)
    End Sub

    Sub VisElementiConsentitiPerIDUtente()

    End Sub
    Private Sub MnuNotaAccreditoDaFornitore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuNotaAccreditoDaFornitore.Click
        NuovaRegNotaAccFornitore(Me)
    End Sub
    Private Sub OrigineDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrigineDatabaseToolStripMenuItem.Click
        PathStrConnessione.ShowDialog()
    End Sub

    Private Sub MnuSituazioneLottiScadenze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSituazioneLottiScadenze.Click
        ' This window opens modeless with this form as owner, so the main window stays usable
        ' while it is open.
        Dim dlg As New Form_SituazioneLottiSeriali
        dlg.Owner = Me
        dlg.Show()
    End Sub

    Private Sub Mnu_Statistiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Statistiche.Click
        Dim dlg As New FrmStatisticheArticoli
        dlg.ShowDialog()
    End Sub

    ''' <summary>
    ''' The four invoice-generation handlers differ only in the last argument passed to
    ''' GeneraFatturaDaDoc.
    ''' </summary>
    Private Sub MnuGeneraFattDaDDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGeneraFattDaDDT.Click
        GeneraFatturaDaDoc(Me, 0, 2, 1)
    End Sub
    Private Sub MnuGeneraFattDaPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGeneraFattDaPrev.Click
        GeneraFatturaDaDoc(Me, 0, 2, 6)
    End Sub
    Private Sub MnuGeneraFattDaSkIntervento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGeneraFattDaSkIntervento.Click
        GeneraFatturaDaDoc(Me, 0, 2, 16)
    End Sub
    Private Sub MnuGeneraFattDaOrdine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGeneraFattDaOrdine.Click
        GeneraFatturaDaDoc(Me, 0, 2, 5)
    End Sub

    Private Sub SampaEtichetteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SampaEtichetteToolStripMenuItem.Click
        Dim dlg As New StampaEtichettePOS
        dlg.Owner = Me
        dlg.ShowDialog()
    End Sub

    Private Sub ImportaDatiInExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportaDatiInExcelToolStripMenuItem.Click
        Dim dlg As New ImportaInAnagrafica
        dlg.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns the SQL Server database ID for the given name, using the server-level connection
    ''' string strConnServer rather than a database connection.
    ''' </summary>
    Function IDDatabaseCorrente(strNomedb As String) As Integer
        Dim command As String
        Dim myConn As SqlConnection
        Dim myCmd As SqlCommand
        command = "SELECT DB_ID(@NomeDb) AS [Database ID];"
        myConn = New SqlConnection(strConnServer)
        myCmd = New SqlCommand(command, myConn)
        ' A null name is sent as "". DB_ID returns NULL for a name that matches no database.
        myCmd.Parameters.AddWithValue("@NomeDb", If(strNomedb, ""))
        myConn.Open()
        ' As in sqlScalar_int, the check and the returned value come from two separate
        ' ExecuteScalar calls.
        If IsDBNull(myCmd.ExecuteScalar) OrElse myCmd.ExecuteScalar = Nothing Then
            IDDatabaseCorrente = 0
        Else
            IDDatabaseCorrente = myCmd.ExecuteScalar
        End If
        myConn.Close()
        Return IDDatabaseCorrente
    End Function

    ''' <summary>
    ''' Lists every database on the server from sys.databases. It then looks up each ID through
    ''' IDDatabaseCorrente, which opens its own connection for every database.
    ''' </summary>
    Sub ElencoDBSuServer()
        Dim command As String
        Dim strNomeDBson As String
        Dim intIDDBSon As Integer
        Dim dataAdapter As SqlDataAdapter
        Dim dspubs As New DataSet
        Dim myConn As SqlConnection
        Dim i As Integer
        command = "SELECT name FROM sys.databases;"
        myConn = New SqlConnection(strConnServer)
        dataAdapter = New SqlDataAdapter(command, myConn)
        myConn.Open()
        dataAdapter.Fill(dspubs, "sys.databases")
        myConn.Close()
        For i = 0 To (dspubs.Tables(0).Rows.Count - 1)
            strNomeDBson = dspubs.Tables(0).Rows(i)("name")
            ' One message box appears per database, so a server with many databases needs one
            ' click for each before the method returns.
            intIDDBSon = IDDatabaseCorrente(strNomeDBson)
            MessageBox.Show(strNomeDBson & vbNewLine & "ID: " & intIDDBSon)
        Next


    End Sub

End Class
