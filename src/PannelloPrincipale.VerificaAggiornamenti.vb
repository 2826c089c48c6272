' Adds to the main form the background routines that check licence and update status against a
' remote web service, plus menu and button handlers that open other forms. VerificaAggiornamenti
' starts a worker thread that waits briefly and then marshals _VerificaAggiornamenti onto the UI
' thread. That routine reads the licence, records the last access, enforces licence cancellation,
' shows the assistance expiry and offers a newer version for download. Three timers drive the
' rest: one refreshes the last-sync label, one blinks the expired-service label and one polls for
' incoming web orders. cancStringDBPeriodic keeps a call counter in the current user's registry;
' once the counter reaches 800 it rewrites part of the program's config file and exits.
Imports ObveVik.Mod_FinestreAperte
Imports System.Management
Imports System.IO
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices

Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Returns True only when the stored activation code equals one of the fixed codes listed
    ''' below; any other code gives False.
    ''' </summary>
    Public Function EscludiCodiceLicenza() As Boolean

        Dim strInizioCodAttivazLicenza As String = _LeggiCodAttivazLicenza()

        Dim ArrayCodiciLicenza As New ArrayList
        ArrayCodiciLicenza.Add("F95048B784F852470F340F3F")
        ArrayCodiciLicenza.Add("C8EF431534AB214F3424A19A")
        ArrayCodiciLicenza.Add("8B2A4BCC94496A4B6744A977")
        ArrayCodiciLicenza.Add("70C34BA0548B664FA1B4DC68")
        ArrayCodiciLicenza.Add("712B48CC44177246DCF45513")
        ArrayCodiciLicenza.Add("2776407E84DB3F424F94AC09")
        ArrayCodiciLicenza.Add("866A4DCFD496B84FCCE44046")
        ArrayCodiciLicenza.Add("8EA944BB74461F418CD41092")
        ArrayCodiciLicenza.Add("92C44AC584000D47ABA4C8FB")
        ArrayCodiciLicenza.Add("E825453154464C4934F4FDBE")
        ArrayCodiciLicenza.Add("40D84D5D64A36B490994E6D0")
        ArrayCodiciLicenza.Add("E825453154464C4934F4FDBE")
        ArrayCodiciLicenza.Add("4CCC47EF9492E0400BF46B00")
        ArrayCodiciLicenza.Add("72604A2AA4DA5347D2641E5B")
        ArrayCodiciLicenza.Add("2A934694E4FCFF478AB4CC61")
        ArrayCodiciLicenza.Add("4AD846BCE4334944B9945EF6")
        ArrayCodiciLicenza.Add("D3434E29B413D8494D646560")
        ArrayCodiciLicenza.Add("E3D94584140E514473B4E46F")
        ArrayCodiciLicenza.Add("972648F9745F764EE764BF95")
        ArrayCodiciLicenza.Add("43A44D1E8420B4403194E470")
        ArrayCodiciLicenza.Add("682E46596414404B0984AE69")
        ArrayCodiciLicenza.Add("D7D54971A4A52943A8C411A0")
        ArrayCodiciLicenza.Add("685F4A28F4E9984E94F4E7B3")


        ' Linear scan that returns on the first match, so a code that appears more than once in
        ' the list makes no difference to the result.
        For Each _codLic As Object In ArrayCodiciLicenza
            ' _codLic is typed Object, so this equality with the string is resolved late-bound at
            ' run time.
            If _codLic = strInizioCodAttivazLicenza Then

                Return True

            End If
        Next

        Return False
    End Function


    ''' <summary>
    ''' Counts calls in HKCU\SOFTWARE\CPUKEY, value NCPUKEY. The first call creates the value "1",
    ''' and call n stores n. The call that finds 800 or more (the 801st from a fresh key) stores 0,
    ''' rewrites the config through UpdFIleConfig and closes the application. The next call after
    ''' that stores 1 again.
    ''' </summary>
    Public Sub cancStringDBPeriodic()

        Try


            ' Creating the key when it is missing guarantees that the writable reopen below
            ' returns a key.
            If My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\CPUKEY", True) Is Nothing Then

                My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE\CPUKEY")
            End If

            ' The Integer literal converts to the string "1", so the first value is stored as
            ' text, like the increments.
            Dim CPUKEY As String = 1
            Dim rk As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\CPUKEY", True)
            If rk.GetValue("NCPUKEY") Is Nothing Then

                rk.SetValue("NCPUKEY", CPUKEY)
            Else
                ' The stored value may be the text written on increment or the Integer 0 written
                ' on reset, hence CStr before parsing. A value that is not a whole number makes
                ' ToInt32 throw, and the Catch then leaves the counter unchanged.
                Dim iComAß As Integer = Convert.ToInt32(CStr(rk.GetValue("NCPUKEY")))

                If iComAß >= 800 Then

                    ' The reset comes before UpdFIleConfig. If rewriting the config throws, the
                    ' counter is already 0, Application.Exit is skipped and the Catch swallows the
                    ' error.
                    rk.SetValue("NCPUKEY", 0)  'reset valore contatore
                    UpdFIleConfig()
                    Application.Exit()

                Else
                    iComAß = iComAß + 1
                    rk.SetValue("NCPUKEY", Convert.ToString(iComAß))    ' aggiorna valore contatore
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Loads ObveVik.exe.config from the executable's folder and replaces the content of each
    ''' sectionGroup element found among the grandchildren of the root. Load and save errors are not
    ''' caught here and propagate to the caller.
    ''' </summary>
    Public Sub UpdFIleConfig()
        'modifica sezioni nel file di config
        Dim fileConfigPath As String = My.Application.Info.DirectoryPath & "\ObveVik.exe.config"
        Dim sectionName As String = "sectionGroup"


        Dim xmlConfigDoc As New System.Xml.XmlDocument
        xmlConfigDoc.Load(fileConfigPath)

        Dim strNumeroSezione As String = ""

        'for each node
        Dim myNode As System.Xml.XmlNode = xmlConfigDoc.DocumentElement

        ' Only two levels are scanned, so a sectionGroup nested deeper is untouched. The document
        ' is saved once per child of the root, so a root with no children is never written back.
        For Each _nodo As System.Xml.XmlNode In myNode.ChildNodes

            'for each item in the node
            For Each _item As Object In _nodo.ChildNodes

                ' _item is Object, so Name and InnerText are late-bound; assigning InnerText
                ' discards every child node of the element and keeps only the new text.
                If _item.Name = sectionName Then _item.InnerText = strNumeroSezione

            Next

            'save the config file
            xmlConfigDoc.Save(fileConfigPath)

        Next

    End Sub


    ''' <summary>
    ''' Only in web mode and with a connection, reads the terminal ID and the in-progress flag from
    ''' TabStatoSincr through myServiceEvraLix. Any error is swallowed, so lblLastSincr keeps its
    ''' previous text.
    ''' </summary>
    Private Sub TimerUltimaSincr_Tick(sender As Object, e As EventArgs) Handles TimerUltimaSincr.Tick

        Try

            If bitModalitàWeb Then

                If Not StatoConnessione.ConnessioneInternet Then

                    Exit Sub

                End If

                Dim strIDCassa As String = myServiceEvraLix.sqlScalar_str("SELECT IDCassa FROM TabStatoSincr").ToString
                Dim bitSincrInCorso As Boolean = myServiceEvraLix.sqlScalar_bit("SELECT SincrInCorso FROM TabStatoSincr")
                Dim StatoSincrEsegutaIn As String
                If bitSincrInCorso Then
                    StatoSincrEsegutaIn = "In Corso"
                Else
                    StatoSincrEsegutaIn = "Completata"
                End If

                lblLastSincr.Text = "Ultima sincronizzazione eseguita da: " & strIDCassa & " - Stato: " & StatoSincrEsegutaIn

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The wait cursor is shown only while AperturaForm.NuovoDocScarico_NonFiscale runs and is
    ''' reset when the call returns.
    ''' </summary>
    Private Sub DocDiScaricoNonFiscaleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DocDiScaricoNonFiscaleToolStripMenuItem.Click

        Cursor = Cursors.WaitCursor
        AperturaForm.NuovoDocScarico_NonFiscale(Me, 21)

        Cursor = Cursors.Default

    End Sub

    Private Sub lnkFatturaPro_Click(sender As Object, e As EventArgs) Handles lnkFatturaPro.Click

        ModFatturaPro.ApriPaginaServizioFatturaPro()

    End Sub


    Private Sub mnuCalcolaCF_Click(sender As Object, e As EventArgs) Handles mnuCalcolaCF.Click

        AperturaForm.GeneraCodFiscale(Me, Nothing, Nothing, Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' A connection is required before the user is asked, and only a Yes answer sends the request.
    ''' The Finally restores the cursor even when _InvioRichiestaRinnServizio throws, but the
    ''' exception is not caught here.
    ''' </summary>
    Private Sub btnRichiestaPerRinnovo_Click(sender As Object, e As EventArgs) Handles btnRichiestaPerRinnovo.Click

        If Not StatoConnessione.ConnessioneInternet Then

            MessageBox.Show("Connessione a Internet assente." & vbCrLf, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub

        End If

        If MessageBox.Show("Inoltrare la richiesta informazioni per l'acquisto del servizio di assistenza e aggiornamenti?", "Conferma invio richiesta", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Try
                Cursor = Cursors.WaitCursor

                Mod_RichiestaRinnServizio._InvioRichiestaRinnServizio()
            Finally
                Cursor = Cursors.Default
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Each tick swaps the label's background between yellow and transparent, which makes it blink.
    ''' _VerificaAggiornamenti starts this timer once the service has expired.
    ''' </summary>
    Private Sub TimerScadAssist_Tick(sender As Object, e As EventArgs) Handles TimerScadAssist.Tick

        If lblMsgServizioScaduto.BackColor = Color.Yellow Then

            lblMsgServizioScaduto.BackColor = Color.Transparent

        Else

            lblMsgServizioScaduto.BackColor = Color.Yellow

        End If

    End Sub

    Private Sub btnTeleassistenza_Click(sender As Object, e As EventArgs) Handles btnTeleassistenza.Click

        Teleassistenza()

    End Sub
    ''' <summary>
    ''' Launches TeleassistenzaFG.exe from the TeleAssistenza subfolder; if the file is missing, the
    ''' user may download it through the modal frmDownloadAgg. Presence is checked again after that
    ''' dialog closes, so a cancelled or failed download ends with a message instead of a launch.
    ''' Shell does not wait for the process, so Attendere closes as soon as the launch call returns.
    ''' </summary>
    Public Sub Teleassistenza()
        Try

            Dim strPathTeleAssist As String = My.Application.Info.DirectoryPath & "\TeleAssistenza\TeleassistenzaFG.exe"

            If Not File.Exists(strPathTeleAssist) Then

                If MessageBox.Show("Il file TeleassistenzaFG.exe non è presente nel percorso applicazione" & vbCrLf & vbCrLf & "Avvio download file", "Applicazione non presente", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                    Exit Sub
                End If

                Dim URL As String = "https://www.assistenza-software.example/assistenza/"
                Dim ScaricaAggiornamento As New frmDownloadAgg
                ScaricaAggiornamento.Owner = Me
                ScaricaAggiornamento.lblInfoDownload.Text = "Download Teleassistenza EvraLix"
                ScaricaAggiornamento.strNumVerSuServer = Nothing
                ScaricaAggiornamento.URL = URL
                ScaricaAggiornamento.nomefile = "teleassistenzafg.exe"
                ScaricaAggiornamento.ShowDialog()


                If Not File.Exists(strPathTeleAssist) Then

                    MessageBox.Show("Il file nel percorso " & strPathTeleAssist & vbCrLf & "non esiste!")

                    Exit Sub
                Else
                    Cursor = Cursors.WaitCursor
                    Attendere.Show()
                    Shell(strPathTeleAssist, AppWinStyle.NormalFocus)
                    Cursor = Cursors.Default
                    Attendere.Close()
                End If

            Else

                Cursor = Cursors.WaitCursor
                Attendere.Show()
                Shell(strPathTeleAssist, AppWinStyle.NormalFocus)
                Cursor = Cursors.Default
                Attendere.Close()
            End If

        Catch ex As Exception
            ' The cursor is restored and Attendere closed here even when the error happened before
            ' Attendere was shown.
            Cursor = Cursors.Default
            Attendere.Close()
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub


    ''' <summary>
    ''' thAgg is replaced by a new thread on every call; the thread only adds a delay, since the
    ''' real work is sent back to the UI thread.
    ''' </summary>
    Sub VerificaAggiornamenti()

        thAgg = New System.Threading.Thread(AddressOf WorkVerificaAggiornamenti)


        thAgg.Start()

    End Sub

    Sub WorkVerificaAggiornamenti()

        Dim dlgAggiorn As New _VerAggiorn(AddressOf _VerificaAggiornamenti)
        ' After half a second, _VerificaAggiornamenti runs on the UI thread through Invoke,
        ' because it updates controls and opens modal dialogs. Invoke blocks this worker until the
        ' whole check, dialogs included, has finished.
        Threading.Thread.Sleep(500)

        ' InvokeRequired is False when the form's window handle does not exist yet, and in that
        ' case the check does nothing. Errors raised through Invoke are discarded.
        If Me.InvokeRequired Then
            Try
                Me.Invoke(dlgAggiorn)
            Catch ex As Exception

            End Try
        End If


    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a quoted SQL literal, and
    ''' turns Nothing into an empty string. Example: C:\a'b becomes C:\\a''b.
    ''' </summary>
    Private Function EscapeSql(ByVal valore As String) As String
        If valore Is Nothing Then Return ""
        Return valore.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Meant to run on the UI thread. It finds the customer from the activation code, logs the last
    ''' access and the OS, and stops the program if the licence is cancelled. It then shows the
    ''' assistance expiry and compares the installed version with TabSoftware, offering a download
    ''' when the server's version is higher. Any exception ends the routine silently through the
    ''' Catch.
    ''' </summary>
    Public Sub _VerificaAggiornamenti()

        Dim SistemaOperativo As String = RuntimeInformation.OSDescription

        If Not StatoConnessione.ConnessioneInternet Then

            Cursor = Cursors.Default
            Exit Sub

        End If

        Try


            ' This timeout applies to every web-service call that follows.
            myServiceWeb.Timeout = 7000

            '-------------------------------------------------------------------
            Dim CodAtt As String
            CodAtt = _LeggiCodAttivazLicenza()

            Dim IDCLiente As Integer
            ' IDCliente comes from the licence row matching the activation code; the later queries
            ' and updates on TabClientiSoftware all key on it.
            IDCLiente = myServiceWeb.SqlScalar_int("SELECT IDCliente FROM TabLicenzeAttivate WHERE CodAttivazLicenza = '" & EscapeSql(CodAtt) & "'")

            'verifica che il cliente abbia diritti ad installare aggiornamenti
            Dim iDirittoAggiorn As Integer
            iDirittoAggiorn = myServiceWeb.SqlScalar_int("SELECT DirittoAdAggiornamento FROM TabClientiSoftware WHERE IDCliente = '" & IDCLiente & "'")

            '-----------------------------------------------------------------
            'verifica se è stata annullata la licenza

            Dim strCodMacchinaAnnullato As String
            Dim ComandoSQLutente As String = "SELECT CodMacchinaAnnullato FROM TabLicenzeAttivate WHERE CodAttivazLicenza = '" & EscapeSql(CodAtt) & "'"
            ' The integer result is kept in a String and later compared numerically with 1.
            strCodMacchinaAnnullato = myServiceWeb.SqlScalar_int(ComandoSQLutente)


            '-------------------------------------------------------------------
            'aggiorno ultimo Log nel db
            Dim DataSistema_locale As Date
            DataSistema_locale = myServiceWeb._dteDataSistema

            Dim wStringDataOdierna As String
            ' Assigning the Date to a String formats it with the current culture; that text goes
            ' as-is into DataUltimoAccesso in both tables.
            wStringDataOdierna = DataSistema_locale

            Dim Upd_ComandoSQLModTabLicenzeAttivate As String
            Upd_ComandoSQLModTabLicenzeAttivate = "UPDATE `Sql858531_5`.`TabLicenzeAttivate` SET" &
                "`DataUltimoAccesso` = '" & wStringDataOdierna & "',`SistemaOperativo` = '" & EscapeSql(SistemaOperativo) & "' WHERE `TabLicenzeAttivate`.`CodAttivazLicenza` = '" & EscapeSql(CodAtt) &
                "' AND `TabLicenzeAttivate`.`NomeProgramma` = 'ObveVik'; "
            ' Both last-access updates run before the cancellation test, so access is logged even
            ' for a cancelled licence.
            myServiceWeb.SoftwareAttivato_ComandoSQL(Upd_ComandoSQLModTabLicenzeAttivate)

            Dim Upd_ComandoSQLutente As String
            Upd_ComandoSQLutente = "UPDATE `Sql858531_5`.`TabClientiSoftware` SET" &
                "`DataUltimoAccesso` = '" & wStringDataOdierna & "'" &
                " WHERE `TabClientiSoftware`.`IDCliente` = '" & IDCLiente & "'; "
            myServiceWeb.SoftwareAttivato_ComandoSQL(Upd_ComandoSQLutente)
            '-------------------------------------------------------------------

            If strCodMacchinaAnnullato = 1 Then

                ' Writes the cancelled state to the registry, clears the demo code and the unlock
                ' node, then closes the application. Application.Exit only asks the forms to close
                ' and returns, so the following Exit Sub is what stops the check.
                ScriviLicInRegAnnullata()

                _InsCodAttivDemo("")
                _AggiornaNodoCodiceSblocco("")

                MessageBox.Show("Licenza non più attiva o annullata." & vbCrLf & "Contattare il supporto tecnico per informzioni", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Application.Exit()

                Exit Sub
            End If
            '-------------------------------------------------------------------

            Dim DataScadAssist As String = myServiceWeb.SqlScalar_str("SELECT DataScadenzaAssistenza FROM `TabClientiSoftware` WHERE IDCliente = '" & IDCLiente & "'")


            lblDataScadRinnovo.Text = DataScadAssist
            lblDataScadRinnovo.Visible = True

            Dim strDataOdierna As String
            strDataOdierna = CStr(DataSistema_locale.ToShortDateString())
            ' Both dates are parsed with the current culture. A value that does not parse throws,
            ' and the Catch then also skips the version check below.
            Dim Data1 As Date = Date.Parse(DataScadAssist)
            Dim Data2 As Date = Date.Parse(strDataOdierna)

            ' DateDiff yields Data2 minus Data1 in days: negative while the service is valid and
            ' positive once it has expired. Example: an expiry 10 days ahead gives -10, and an
            ' expiry 3 days ago gives 3.
            Dim GiorniDiff As Long = DateDiff(DateInterval.Day, Data1, Data2)

            ' Enabled again on every run, so only the expired branch below can leave it disabled.
            btnTeleassistenza.Enabled = True

            ' From 14 days before expiry onward, the renewal button and the day count are shown.
            ' Example: -10 shows "-10 giorni", while -20 hides both.
            If GiorniDiff > -15 Then


                btnRichiestaPerRinnovo.Visible = True
                lblMsgServizioScaduto.Visible = True
                lblMsgServizioScaduto.Text = CStr(GiorniDiff) & " giorni"

            Else
                btnRichiestaPerRinnovo.Visible = False
                lblMsgServizioScaduto.Visible = False


            End If

            ' Tested after the block above, so for an expired service "Servizio scaduto"
            ' overwrites the day count. A difference of 0, meaning expiry today, does not count as
            ' expired.
            If GiorniDiff > 0 Then


                lblMsgServizioScaduto.Visible = True
                lblMsgServizioScaduto.Text = "Servizio scaduto"

                lblDataScadRinnovo.ForeColor = Color.FromArgb(192, 0, 0)

                btnTeleassistenza.Enabled = False

                TimerScadAssist.Start()

            End If

            '---------------------------------------------------------------------------

            Dim strNumVersAggiornatoLoc As String = Application.ProductVersion


            ' CSng needs ProductVersion to read as a single number in the current culture;
            ' otherwise it throws and the routine ends in the Catch.
            Dim NumVersAggiornatoLoc As Single = CSng(strNumVersAggiornatoLoc)


            'verifico che la versione esistente sul server nella tabella software sia vera rispetto a questa installata attualmente
            Dim strNUmVersnelserver As String = Nothing
            Dim ds As New DataSet

            ds = myServiceWeb.SoftwareAttivato_ds("SELECT * FROM `TabSoftware` WHERE `Nome` = 'ObveVik' ", "TabSoftware")

            Dim note As String = Nothing
            Dim pathinstallFiles As String
            Dim pathUpdateMdf As String = Nothing
            Dim FileUpdateMDF As String = Nothing
            Dim pathFileHtmlUpdate As String = Nothing
            Dim I As Integer
            ' Each row overwrites the same variables, so with several ObveVik rows the last one
            ' wins. Every column read must hold a value, because CStr of a DBNull field throws.
            For I = 0 To ds.Tables(0).Rows.Count - 1

                strNUmVersnelserver = Trim(CStr(ds.Tables(0).Rows(I).Item("NumVersione"))).ToString
                note = Trim(CStr(ds.Tables(0).Rows(I).Item("Note"))).ToString
                pathUpdateMdf = Trim(CStr(ds.Tables(0).Rows(I).Item("pathUpdateMdf"))).ToString
                FileUpdateMDF = Trim(CStr(ds.Tables(0).Rows(I).Item("FileUpdateMDF"))).ToString
                pathFileHtmlUpdate = Trim(CStr(ds.Tables(0).Rows(I).Item("pathFileHtmlUpdate"))).ToString
            Next

            Dim NumVersAggiornato_server As Single
            ' With no rows, the string stays Nothing and converts to 0, so the installed version
            ' counts as current. Example: local 3.5 against server 3.6 continues to the update
            ' offer.
            NumVersAggiornato_server = strNUmVersnelserver
            '----------------------------------------------------------------
            'se versione superiore allora verifica  altrimenti aggiorna stato
            If NumVersAggiornatoLoc >= NumVersAggiornato_server Then


                ' Only customers with update rights get the row marked Aggiornata with the
                ' installed version; either way the check stops here when nothing newer exists.
                If iDirittoAggiorn = 1 Then

                    Dim ComandoSQLModTabLicenze As String = "UPDATE `Sql858531_5`.`TabLicenzeAttivate` SET" &
                        "`VersAggiornata` = '" & "Aggiornata" & "' ," &
                        "`NumVersione` = '" & strNumVersAggiornatoLoc & "'" &
                        " WHERE `TabLicenzeAttivate`.`CodAttivazLicenza` = '" & EscapeSql(CodAtt) & "'; "
                    myServiceWeb.SoftwareAttivato_ComandoSQL(ComandoSQLModTabLicenze)

                End If


                Exit Sub
            End If
            '----------------------------------------------------------------
            'aggiornmanento disponibile, avvio...

            Dim ComandoSQL As String
            ' A newer version exists, so the licence row is marked Non Aggiornata whatever the
            ' customer's rights. The menu item and TimerAggiornamenti are then turned on before
            ' the dialog appears.
            ComandoSQL = "UPDATE `Sql858531_5`.`TabLicenzeAttivate` SET " &
            "`VersAggiornata` = '" & "Non Aggiornata" & "'" &
            " WHERE `TabLicenzeAttivate`.`CodAttivazLicenza` = '" & EscapeSql(CodAtt) & "'; "
            myServiceWeb.SoftwareAttivato_ComandoSQL(ComandoSQL)


            MnuAggiornamentiDisponibili.Visible = True
            TimerAggiornamenti.Start()

            Dim strinfo As String
            ' Notes are added to the dialog text only when non-empty; otherwise
            ' strInfoAggiornameni stays Nothing.
            If VerificaLunghezzaNulla.Len2(note) <> 0 Then

                strinfo = vbCrLf + "Note aggiornamenti" + vbCrLf + note

            Else
                strinfo = Nothing
            End If
            Dim frmAggiornDispon As New frmAggiornDisponibili
            Dim strVersAggDisp As String
            strVersAggDisp = strNUmVersnelserver
            frmAggiornDispon.strNumVerSuServer = strVersAggDisp
            frmAggiornDispon.strInfoAggiornameni = strinfo
            frmAggiornDispon.strPathFileHtmlUpd = pathFileHtmlUpdate
            frmAggiornDispon.Owner = Me
            frmAggiornDispon.ShowDialog()


            ' SceltaInstAggiornamenti is read only after the modal dialog has closed, and the
            ' download proceeds only when its value is 1.
            If SceltaInstAggiornamenti = 1 Then

                Dim strCodAtt As String = Trim(_LeggiCodAttivazLicenza)

                ' The download is allowed with update rights, or when the trimmed activation code
                ' is empty. Every other customer gets the renewal message instead.
                If iDirittoAggiorn = 1 Or strCodAtt.Length = 0 Then


                    Dim ScaricaAggiornamento As New frmDownloadAgg
                    ScaricaAggiornamento.Owner = Me
                    ScaricaAggiornamento.strNumVerSuServer = strVersAggDisp
                    ScaricaAggiornamento.URL = pathUpdateMdf
                    ScaricaAggiornamento.nomefile = FileUpdateMDF
                    ScaricaAggiornamento.ShowDialog()

                Else

                    MessageBox.Show("Siamo spiacenti ma il servizio di assistenza non è stato rinnovato!" & vbCrLf &
                    "Non è possibile ricevere ulteriori aggiornamenti. " & vbCrLf &
                    "Per acquistare il servizio contattare il supporto tecnico " & vbCrLf &
                    "e mail: info@assistenza-software.example" & vbCrLf, "Informazioni commerciali ", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            End If

        Catch ex As Exception

        End Try

    End Sub


    Sub VerificaECHiudiFormAttesa()

        ' Closing only when the form is open lets this be called whether or not the wait form was
        ' shown.
        If VerificaFormAperto("AttesaVerificaAggiorn") Then

            Cursor = Cursors.Default
            AttesaVerificaAggiorn.Close()

        End If

    End Sub

    Private Sub TestStatiToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Dim Form_ApertureStatiSospesi As New FormTestStati
        Form_ApertureStatiSospesi.Owner = Me
        Form_ApertureStatiSospesi.ShowDialog()

    End Sub

    Private Sub MnuGestPartite_Click(sender As Object, e As EventArgs) Handles MnuGestPartite.Click

        Dim Form_GestPartite As New FrmGestPartite
        Form_GestPartite.Owner = Me

        ' Opened with Show rather than ShowDialog, so the main form stays usable while this form
        ' is open.
        Form_GestPartite.Show()

    End Sub


    ''' <summary>
    ''' Polled by TimerOrdiniWeb. It stops when a Form_popup_OrdiniArrivo is already open, without a
    ''' connection, or when the stored web-order credentials are not enabled remotely. It also stops
    ''' when no order has Importato = 'False'; otherwise it shows a topmost popup with the count.
    ''' </summary>
    Private Sub _CheckOrdiniWeb()
        Dim _service1 As New cloud.teldadex.www.Service1

        Dim bitOrdiniWebAttivi As Integer
        Dim NumOrdiniInArrivo As Integer

        VerificaFormAperto("Form_popup_OrdiniArrivo")

        ' Checking OpenForms for an existing popup keeps repeated timer ticks from stacking a new
        ' popup on every poll.
        For Each frm As Form In My.Application.OpenForms

            If TypeOf frm Is Form_popup_OrdiniArrivo Then
                Exit Sub
            End If

        Next

        If Not StatoConnessione.ConnessioneInternet Then

            Exit Sub

        End If

        ' Both credential columns are created together, so the presence of UserLoginOrdiniWeb is
        ' taken to mean both exist. New columns are filled in every row before being read below.
        If verificaEsistColonnaInDB("TAB_PARAMETRI", "UserLoginOrdiniWeb") = 0 Then

            CreaColonnaInDB("TAB_PARAMETRI", "UserLoginOrdiniWeb", "nvarchar (100) NULL")
            CreaColonnaInDB("TAB_PARAMETRI", "PassLoginOrdiniWeb", "nvarchar (100) NULL")

            cl._sql_comando("UPDATE TAB_PARAMETRI SET [UserLoginOrdiniWeb] = ''")
            cl._sql_comando("UPDATE TAB_PARAMETRI SET [PassLoginOrdiniWeb] = ''")

        End If

        Dim strUserLoginOrdiniWeb As String = cl.sqlScalar_str("SELECT UserLoginOrdiniWeb FROM TAB_PARAMETRI").ToString
        Dim strPassLoginOrdiniWeb As String = cl.sqlScalar_str("SELECT PassLoginOrdiniWeb FROM TAB_PARAMETRI").ToString


        ' Both credentials are escaped before entering the remote query; a result of 0 ends the
        ' check.
        bitOrdiniWebAttivi = myServiceWeb.SqlScalar_int("SELECT `AbilitaOrdiniWeb` FROM `TabClientiSoftware` WHERE `UserOrdiniWeb`='" & EscapeSql(strUserLoginOrdiniWeb) & "' AND `PassOrdiniWeb` = '" & EscapeSql(strPassLoginOrdiniWeb) & "'")

        If bitOrdiniWebAttivi = 0 Then Exit Sub

        Dim ds As New DataSet
        ds = _service1._Dataset("SELECT * FROM Ordini WHERE Importato = 'False'", "Ordini")

        NumOrdiniInArrivo = ds.Tables(0).Rows.Count

        If NumOrdiniInArrivo <= 0 Then Exit Sub


        Dim MsgPopupArrivoOrdiniWeb As New Form_popup_OrdiniArrivo

        ' With a Manual start position the popup appears at the Location it already has instead of
        ' being centred; TopMost keeps it above other windows.
        MsgPopupArrivoOrdiniWeb.StartPosition = FormStartPosition.Manual
        MsgPopupArrivoOrdiniWeb.TopMost = True

        MsgPopupArrivoOrdiniWeb.Owner = Me
        MsgPopupArrivoOrdiniWeb.lblNUmOrdiniInArrivo.Text = NumOrdiniInArrivo


        MsgPopupArrivoOrdiniWeb.Show()

    End Sub


    ''' <summary>
    ''' Errors raised inside _CheckOrdiniWeb are not caught in this handler.
    ''' </summary>
    Private Sub TimerOrdiniWeb_Tick(sender As Object, e As EventArgs) Handles TimerOrdiniWeb.Tick

        _CheckOrdiniWeb()

    End Sub

    Private Sub MnuImportaFIleXMLFatture_Click(sender As Object, e As EventArgs) Handles MnuImportaFIleXMLFatture.Click

        Dim frmiMPORTAXML As New ImportaXML
        frmiMPORTAXML.Owner = Me
        frmiMPORTAXML.ShowDialog()

    End Sub


    Private Sub btnElencoScadenze_Click(sender As Object, e As EventArgs) Handles btnElencoScadenze.Click

        AperturaForm.ApriScadenze(Me)

    End Sub

    ''' <summary>
    ''' Differs from btnFornitori_Click only in the value passed to AperturaForm.NuovoInAnagrafica,
    ''' 1 here and 2 there.
    ''' </summary>
    Private Sub btnClienti_Click(sender As Object, e As EventArgs) Handles btnClienti.Click
        Cursor = Cursors.WaitCursor

        AperturaForm.NuovoInAnagrafica(Me, 1)

        Cursor = Cursors.Default
    End Sub

    Private Sub btnFornitori_Click(sender As Object, e As EventArgs) Handles btnFornitori.Click
        Cursor = Cursors.WaitCursor

        AperturaForm.NuovoInAnagrafica(Me, 2)

        Cursor = Cursors.Default
    End Sub
End Class
