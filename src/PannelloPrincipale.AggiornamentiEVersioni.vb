' Handles the main window's update checks, edition-specific enabling of menus and buttons, and
' license revocation checks. The update path starts in MnuCercaAggiornamento_Click, which compares
' the local product version with the version stored on the server and calls VerificaAggiornamenti
' only when the server's is higher; RegistraRIchiestaSuServer and InvioEmailRichiestaAggiornamenti
' record an update request through a web-service SQL command and an email. btnCambiaVersione_Click
' reapplies the enable/disable helpers in a fixed order: first re-enable, then disable according
' to the chosen edition letter. VerificaLicDM_Wb and ErrSoftLic read revocation flags online
' through myServiceWeb and copy them into HKCU registry values, so that later offline starts can
' still refuse to run. Several handlers share the Attendere wait form and the form's Cursor, and
' restore both on error.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Web.Services.Protocols
Imports System.Windows.Forms.DataVisualization.Charting
Imports ClosedXML.Excel
Imports ClosedXML
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.CompilerServices
Imports Microsoft.Win32

Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Inserts one row into the remote assistance-request table through the web-service SQL
    ''' command, with IDRichiesta NULL so the server assigns it. Each string value has single quotes
    ''' doubled, so A'B is written as 'A''B' inside the literal.
    ''' </summary>
    Sub RegistraRIchiestaSuServer(intIDCliente As Integer, strRagSociale As String, strCodAttivazLicenza As String, strNumVersioneCorrente As String, strNumVersioneSuServer As String)
        Try

            Dim strMessaggio As String

            ' strMessaggio starts unassigned, and VB string concatenation treats Nothing as empty,
            ' so the first append produces just the installed-version line.
            strMessaggio = strMessaggio & "- Versione programma installata: " & strNumVersioneCorrente & vbNewLine
            strMessaggio = strMessaggio & "- Versione programma da installare: " & strNumVersioneSuServer & vbNewLine

            Dim strSql As String
            ' Written into the AggEseguito column; this method always writes 0.
            Dim intAggEseguito As Integer = 0

            strSql = "INSERT INTO `Sql858531_5`.`TabRichiestaAssistenza` (`IDRichiesta`, `IDCliente`, `RagSociale`, `TipoRichiesta`, `Messaggio`, `CodiceSbloccoLicenza`, `NumVersioneOld`, `AggEseguito`) " &
            " VALUES (NULL, " & intIDCliente & ",'" & Replace(strRagSociale, "'", "''") & "', 'RichiestaAggiornamento', '" & Replace(strMessaggio, "'", "''") & "', '" & Replace(strCodAttivazLicenza, "'", "''") & "', '" & Replace(strNumVersioneCorrente, "'", "''") & "', " & intAggEseguito & ");"

            myServiceWeb.SoftwareAttivato_ComandoSQL(strSql)

        Catch ex As Exception
            ' On error the method cleans up only when the wait form is open: it resets the cursor,
            ' closes the form and shows the message. Otherwise the exception is dropped silently.
            ' Both branches leave the method.
            If VerificaFormAperto("Attendere") = True Then
                Cursor = Cursors.Default
                Attendere.Close()
                MessageBox.Show(ex.Message)
                Return

            Else
                Exit Sub
            End If
        End Try

    End Sub

    Sub InvioEmailRichiestaAggiornamenti(strNumVersioneSuServer As String)
        Try

            Dim myStream As System.IO.Stream

            ' Both license codes and the running product version go into the email body, so the
            ' recipient can match the request to a specific installation.
            Dim strCodAttivaz As String = ModuloAttivaLicenza._LeggiCodAttivazLicenza
            Dim strCodAttivDemo As String = ModuloAttivaLicenza._LeggiCodAttivazioneDemo()
            Dim strVersionePgm As String = System.Windows.Forms.Application.ProductVersion.ToString

            Dim strMsg As String
            Dim strOggettoEmail As String

            Dim NomeAzienda As String
            Dim AzieTel1 As String
            Dim AzieTel2 As String
            Dim AzieEmail As String
            Dim strSqlAzi As String
            Dim dts As New DataSet

            Dim ParIva As String
            Dim CodFisc As String

            ' Reads the current company's row. The loop keeps the values of the last row returned.
            ' If no row comes back, the fields stay Nothing, and Trim and & turn them into empty
            ' text in the message.
            strSqlAzi = "SELECT * FROM AZIENDA WHERE IDAzienda = '" & intIDAziendaCorrente & "' ORDER BY IDAzienda"
            dts = cl._DataSet(strSqlAzi, "AZIENDA")

            For i As Integer = 0 To dts.Tables(0).Rows.Count - 1
                NomeAzienda = dts.Tables(0).Rows(i).Item("Denominazione").ToString
                AzieTel1 = dts.Tables(0).Rows(i).Item("Telefono1").ToString
                AzieTel2 = dts.Tables(0).Rows(i).Item("Telefono2").ToString
                AzieEmail = dts.Tables(0).Rows(i).Item("Email").ToString
                ParIva = dts.Tables(0).Rows(i).Item("PartitaIVA").ToString
                CodFisc = dts.Tables(0).Rows(i).Item("CodiceFiscale").ToString
            Next

            ' The subject carries the server-side version passed in by the caller, while the body
            ' also holds the locally installed version for comparison.
            strOggettoEmail = "File Aggiornamento scaricato della versione " & strNumVersioneSuServer & " per: Evralix Azienda "

            ' strMsg starts as Nothing, and &= treats it as empty, so the body begins with this
            ' header line.
            strMsg &= "Download File Aggiornamenti ObveVik  " & vbNewLine & " " & vbNewLine
            strMsg &= "Dati personali e codice licenza: " & vbNewLine
            strMsg &= "- Versione programma installata: " & strVersionePgm & vbNewLine
            strMsg &= "- Versione programma da installare: " & strNumVersioneSuServer & vbNewLine
            strMsg &= "- Codice Licenza Demo (CodIdentificativoMacchina): " & strCodAttivDemo & vbNewLine
            strMsg &= "- Codice Licenza Attivata: " & strCodAttivaz & vbNewLine
            strMsg &= "- Nominativo: " & Trim(NomeAzienda) & vbNewLine
            strMsg &= "- Partita Iva : " & Trim(ParIva) & vbNewLine
            strMsg &= "- Cod fiscale : " & Trim(CodFisc) & vbNewLine
            ' The company name appears twice in the body, once before and once after the tax
            ' identifiers.
            strMsg &= "- Nominativo: " & Trim(NomeAzienda) & vbNewLine
            strMsg &= "- Telefono 1: " & AzieTel1 & vbNewLine
            strMsg &= "- Telefono 2: " & AzieTel2 & vbNewLine
            strMsg &= "- E - mail: " & Trim(AzieEmail)


            ' Sends the built subject and body with an empty third argument and Nothing as the
            ' fourth. Any exception raised directly by this call falls into the Catch below.
            _InviaEmailAsync(strOggettoEmail, strMsg, "", Nothing)


        Catch ex As Exception
            If VerificaFormAperto("Attendere") = True Then
                Cursor = Cursors.Default
                Attendere.Close()
                MessageBox.Show(ex.Message)
                Return

            Else
                Exit Sub
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Each tick toggles the updates menu icon between yellow and white, using Tag as the current
    ''' state. Any Tag other than "white", including Nothing, switches the icon to white, so the
    ''' blink settles into a two-state cycle.
    ''' </summary>
    Private Sub TimerAggiornamenti_Tick(sender As Object, e As EventArgs) Handles TimerAggiornamenti.Tick
        If MnuAggiornamentiDisponibili.Tag = "white" = True Then
            MnuAggiornamentiDisponibili.Image = My.Resources.w10_downloads_32_yellowpx
            MnuAggiornamentiDisponibili.Tag = "yellow"
        Else
            MnuAggiornamentiDisponibili.Image = My.Resources.w10_downloads_32Whitepx
            MnuAggiornamentiDisponibili.Tag = "white"
        End If
    End Sub

    Private Sub MnuCercaAggiornamento_Click(sender As Object, e As EventArgs) Handles MnuCercaAggiornamento.Click
        If ConnessioneInternet() = False Then
            MessageBox.Show("Connessione a Internet assente." & vbNewLine, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim pswVersioneAgg As String = System.Windows.Forms.Application.ProductVersion
        Dim pswVersioneAggConvert = Convert.ToInt32(pswVersioneAgg.Replace(".", ""))

        Dim PswVerSuServer As Integer
        Dim NumVersione As String

        Dim ds As New DataSet
        ' Reads the server's software row. If several rows match the name, the NumVersione of the
        ' last one is used.
        ds = myServiceWeb.SoftwareAttivato_ds("SELECT * FROM `TabSoftware` WHERE `Nome` = 'ObveVik' ", "TabSoftware")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            NumVersione = Trim(ds.Tables(0).Rows(i).Item("NumVersione")).ToString
        Next
        NumVersione = NumVersione.Replace(".", "")
        PswVerSuServer = Convert.ToInt32(NumVersione)
        Dim VerWebService As String

        ' The web-service version text is only shown in the "up to date" message below.
        VerWebService = myServiceWeb.InfoServizioWeb()

        If pswVersioneAggConvert >= PswVerSuServer Then
            MessageBox.Show("Aggiornamenti non necessari." & vbNewLine & "La versione " & Application.ProductVersion & " installata è l'ultima rilasciata." & vbNewLine & vbNewLine & "ver. WebService: " & VerWebService, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Reached only when the server number is strictly higher. Afterwards the blinking timer is
        ' stopped, leaving the icon in whichever color it last had.
        VerificaAggiornamenti()

        TimerAggiornamenti.Stop()
    End Sub

    ''' <summary>
    ''' Shows a wait cursor while the return-from-customer form is opened through AperturaForm.
    ''' </summary>
    Private Sub MnuDocResoDalCliente_Click(sender As Object, e As EventArgs) Handles MnuDocResoDalCliente.Click
        Me.Cursor = Cursors.WaitCursor

        AperturaForm.NuovoResoDaCliente(Me, 17)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GuidaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuidaToolStripMenuItem.Click
        ManualeWeb(Me, "GuidaFgAutofficina")
    End Sub


    ''' <summary>
    ''' Re-runs VerificaLicenzaAnnullata on every tick, so revocation is checked again at the
    ''' timer's interval.
    ''' </summary>
    Private Sub TimerVerificaLicenza_Tick(sender As Object, e As EventArgs) Handles TimerVerificaLicenza.Tick
        VerificaLicenzaAnnullata()
    End Sub


    ''' <summary>
    ''' After the edition dialog closes, everything the Full and Smart helpers cover is enabled
    ''' first, then disabled by edition letter. This order lets a switch from a smaller to a larger
    ''' edition restore items. "l" runs both hide helpers and "s" only the Smart one; "f" and "e"
    ''' leave those items on and differ only in the touch counter menu, statistics and planning.
    ''' </summary>
    Private Sub btnCambiaVersione_Click(sender As Object, e As EventArgs) Handles btnCambiaVersione.Click
        Dim frmModVers As Valuta_Versioni = New Valuta_Versioni()
        frmModVers.Owner = Me
        frmModVers.ShowDialog()

        VisualizzaPulsantiEMenuPerFull()
        VisualizzaPulsantiEMenuPerSmart()

        If VersioneDemoSceltaAvvio = "l" Then
            NascondiPulsantiEMenuPerSmart()
            NascondiPulsantiEMenuPerLight()
            MnuVBancoModTouch.Enabled = False
            Mnu_Statistiche.Enabled = False
            btnPlanning.Enabled = False
            ModuloTaglieEColori = 0
        ElseIf VersioneDemoSceltaAvvio = "s" Then
            NascondiPulsantiEMenuPerSmart()
            MnuVBancoModTouch.Enabled = False
            Mnu_Statistiche.Enabled = False
            btnPlanning.Enabled = False
            ModuloTaglieEColori = 0
        ElseIf VersioneDemoSceltaAvvio = "f" Then
            MnuVBancoModTouch.Enabled = False
            Mnu_Statistiche.Enabled = False
            btnPlanning.Enabled = False
        ElseIf VersioneDemoSceltaAvvio = "e" Then
            MnuVBancoModTouch.Enabled = True
            Mnu_Statistiche.Enabled = True
            btnPlanning.Enabled = True
        End If

        ' VisualizzaPulsantiEMenuPerFull set AttivaMultiAzienda to 1 and both hide helpers set it
        ' back to 0. As a result, this block runs for "f", "e" or any unmatched letter, but not
        ' for "l" or "s".
        If AttivaMultiAzienda = 1 Then
            MnuGestioneMultiazienda.Enabled = True
            Dim frmSelArchiviDB As FrmSelezionaArchiviDB = New FrmSelezionaArchiviDB()
            frmSelArchiviDB.Owner = Me
            ' chiudiProgramma is set to 1 before the archive dialog opens. If the dialog leaves it
            ' at 2 (its OK button is relabelled to close the application), the form is disposed
            ' and the program exits.
            chiudiProgramma = 1
            frmSelArchiviDB.btn_OK.Text = "Chiudi" & vbNewLine &
            "Applicazione"
            frmSelArchiviDB._tooltipBtntastoOK("Chiudi Applicazione")
            Call frmSelArchiviDB.ShowDialog()
            If chiudiProgramma = 2 Then
                Me.Dispose()
                Application.Exit()
                Exit Sub
            End If
        End If

        ' Runs only when the program did not exit above.
        VisualizzaScadenze()

    End Sub

    ''' <summary>
    ''' Besides enabling the Full-edition items, this sets AttivaMultiAzienda to 1, which
    ''' btnCambiaVersione_Click later reads to decide whether to show the archive selection.
    ''' </summary>
    Sub VisualizzaPulsantiEMenuPerFull()
        AttivaMultiAzienda = 1
        MnuGestioneMultiazienda.Enabled = True
        MnuSituazioneLottiScadenze.Enabled = True
        MnuTraceLottiSeriali.Enabled = True
        MnuGiroconto.Enabled = True
        MnuRegPrimaNotaCorrispettivi.Enabled = True
        btnGestioneUtenti.Enabled = True
        MnuAnagraficaAgenti.Enabled = True
        MnuElencoProvvigioni.Enabled = True
        ' The tab page is found by the index of the page object in TabPages, so this works
        ' wherever the page sits in the tab order.
        TabControl1.TabPages(Me.TabControl1.TabPages.IndexOf(Me.TabPage_Pagamenti)).Enabled = True
        MetroTile_Pagamenti.Enabled = True
        btnElencoScadenze.Enabled = True
        TabControl1.TabPages(Me.TabControl1.TabPages.IndexOf(Me.TabPage_Contabilità)).Enabled = True
        MetroTile_Contabilità.Enabled = True
        MnuInvioEmail.Enabled = True
        SampaEtichetteToolStripMenuItem.Enabled = True
        MnuPromemoria.Enabled = True
        MnuEsportaPerDATEV.Enabled = True
        MnuArtInEsaurimento.Enabled = True
        MnuDocSpostamentoMerce.Enabled = True
    End Sub

    ''' <summary>
    ''' Disables the items that VisualizzaPulsantiEMenuPerFull enables, plus the size and colour
    ''' menus, and zeroes both module flags. The caller enables again only what
    ''' VisualizzaPulsantiEMenuPerFull and VisualizzaPulsantiEMenuPerSmart cover.
    ''' </summary>
    Sub NascondiPulsantiEMenuPerSmart()
        ModuloTaglieEColori = 0
        AttivaMultiAzienda = 0
        MnuGestioneMultiazienda.Enabled = False
        MnuSituazioneLottiScadenze.Enabled = False
        MnuTraceLottiSeriali.Enabled = False
        MnuTaglie.Enabled = False
        MnuColori.Enabled = False
        MnuGiroconto.Enabled = False
        MnuRegPrimaNotaCorrispettivi.Enabled = False
        btnGestioneUtenti.Enabled = False
        MnuAnagraficaAgenti.Enabled = False
        MnuElencoProvvigioni.Enabled = False
        TabControl1.TabPages(Me.TabControl1.TabPages.IndexOf(Me.TabPage_Pagamenti)).Enabled = False
        MetroTile_Pagamenti.Enabled = False
        btnElencoScadenze.Enabled = False
        TabControl1.TabPages(Me.TabControl1.TabPages.IndexOf(Me.TabPage_Contabilità)).Enabled = False
        MetroTile_Contabilità.Enabled = False
        MnuInvioEmail.Enabled = False
        SampaEtichetteToolStripMenuItem.Enabled = False
        MnuPromemoria.Enabled = False
        MnuEsportaPerDATEV.Enabled = False
        MnuArtInEsaurimento.Enabled = False
        MnuDocSpostamentoMerce.Enabled = False
        MnuTraceLottiSeriali.Enabled = False
    End Sub

    ''' <summary>
    ''' Disables a different set from the Smart helper: suppliers, purchasing, inventory, movements
    ''' and returns. For the "l" edition it runs after the Smart helper, so both sets end up
    ''' disabled.
    ''' </summary>
    Sub NascondiPulsantiEMenuPerLight()
        ModuloTaglieEColori = 0
        AttivaMultiAzienda = 0
        MnuGestioneMultiazienda.Enabled = False
        btnGestioneUtenti.Enabled = False
        btnFornitori.Enabled = False
        SampaEtichetteToolStripMenuItem.Enabled = False
        MnuNotaAccreditoDaFornitore.Enabled = False
        MnuDocResoAFornitore.Enabled = False
        MnuDocResoDalCliente.Enabled = False
        panelTastiRicambi.Enabled = False
        MnuArtInEsaurimento.Enabled = False
        btnInventario.Enabled = False
        Mnu_Statistiche.Enabled = False
        btnElencoMovimenti.Enabled = False
        TabControl1.TabPages(Me.TabControl1.TabPages.IndexOf(Me.TabPage_Pagamenti)).Enabled = False
        MetroTile_Pagamenti.Enabled = False
        btnElencoScadenze.Enabled = False
        btnDDTAcqDaFornitore.Enabled = False
        btnRegFattCaricoMag.Enabled = False
        MnuRegFattPagAlFornitore.Enabled = False
        btnOrdiniAcqAlFornitore.Enabled = False
    End Sub

    ''' <summary>
    ''' Re-enables the supplier and purchase items that the Light helper disables, plus planning and
    ''' inventory. It also disables the touch counter menu, which btnCambiaVersione_Click turns back
    ''' on only for "e".
    ''' </summary>
    Sub VisualizzaPulsantiEMenuPerSmart()
        btnFornitori.Enabled = True
        SampaEtichetteToolStripMenuItem.Enabled = True
        MnuNotaAccreditoDaFornitore.Enabled = True
        MnuRegFattPagAlFornitore.Enabled = True
        MnuDocResoAFornitore.Enabled = True
        btnRegFattCaricoMag.Enabled = True
        btnDDTAcqDaFornitore.Enabled = True
        MnuRegFattPagAlFornitore.Enabled = True
        btnPlanning.Enabled = True
        btnInventario.Enabled = True
        MnuVBancoModTouch.Enabled = False
        btnGestioneUtenti.Enabled = True

    End Sub

    ''' <summary>
    ''' Offline, it trusts the IDLicD value left by a previous online check: 1 clears the demo
    ''' activation code and exits. Online, it reads DemoAttivata for this machine's newest
    ''' registration. A value of 0 writes IDLicD=1, clears the demo code and unlock node, and exits;
    ''' any other value writes IDLicD=0 so later offline starts pass. When no registration matches,
    ''' the registry is left unchanged.
    ''' </summary>
    Sub VerificaLicDM_Wb()
        If ConnessioneInternet() = False Then
            Cursor = Cursors.Default
            'GESTIONE LICENZE DISINSTALLATE / ANNULLATE VERSIONI DEMO SENZA CONNESSIONE WEB
            If My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\sysCodeLicWin", True) IsNot Nothing = True Then
                Dim strPercorsoReg As String = "SOFTWARE\sysCodeLicWin"
                Dim ValoreIDLicD As String

                ' A key without IDLicD yields Nothing, and Convert.ToInt32 of a null string
                ' returns 0, so the check passes.
                ValoreIDLicD = My.Computer.Registry.CurrentUser.OpenSubKey(strPercorsoReg, True).GetValue("IDLicD")

                If Convert.ToInt32(ValoreIDLicD) = 1 Then
                    MessageBox.Show("Licenza non più attiva o annullata." & vbNewLine & "Contattare il supporto tecnico per informazioni contattare :" & vbNewLine & vbNewLine &
                            "e-mail: assistenza@software.example" & vbNewLine, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    'init licenza per disinstallalloe annullata senza connessione internet
                    _InsCodAttivDemo("")
                    Application.Exit()
                    Exit Sub
                End If

            End If

        Else

            'CONTROLLO SE LICENZA E' ANNULLATA MENTRE UTILIZZO PROGRAMMA CON CONNESSIONE INTERNET

            Try
                Cursor = Cursors.WaitCursor
                ' Sets a 7000 ms timeout. Any failure, including a timeout, reaches the Catch,
                ' which only restores the cursor, so the program keeps running.
                myServiceWeb.Timeout = 7000

                Dim StrSql As String
                ' The machine code is _F applied to the trimmed _FVolumeHD result with 8. It must
                ' equal the server's CodIdentifMacchinaDemo column for the lookup to match.
                Dim CodIdentifMacchinaDemo As String = _F(Trim(_FVolumeHD()), 8, Nothing)
                Dim IDCliente As Integer

                StrSql = "SELECT MAX(ID) FROM tabanagrafica WHERE `CodIdentifMacchinaDemo` = '" & Replace(CodIdentifMacchinaDemo, "'", "''") & "'"
                ' MAX(ID) picks the highest-numbered registration when the same machine code
                ' appears more than once.
                IDCliente = myServiceWeb.SqlScalar_int(StrSql)

                If IDCliente <> 0 Then
                    Dim strSqlDemoAttivata As String = "SELECT `DemoAttivata` FROM `tabanagrafica` WHERE `ID` = '" & IDCliente & "'"
                    Dim DemoAttivata As Double = myServiceWeb.SqlScalar_int(strSqlDemoAttivata)
                    If DemoAttivata = 0 Then
                        ScriviLicInRegDemoAnnullata()
                        _InsCodAttivDemo("")
                        _AggiornaNodoCodiceSblocco("")

                        MessageBox.Show("Licenza non più attiva o annullata." & vbNewLine &
                                                     "Contattare il supporto tecnico per informazioni" & vbNewLine &
                                                     "Email: assistenza@software.example", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)


                        Application.Exit()
                        Exit Sub
                    Else
                        Dim strPercorsoReg As String = "SOFTWARE\sysCodeLicWin"

                        ' OpenSubKey returns Nothing for a missing key, so the key is created
                        ' first to let SetValue below succeed.
                        If My.Computer.Registry.CurrentUser.OpenSubKey(strPercorsoReg, True) Is Nothing Then
                            My.Computer.Registry.CurrentUser.CreateSubKey(strPercorsoReg)
                        End If

                        My.Computer.Registry.CurrentUser.OpenSubKey(strPercorsoReg, True).SetValue("IDLicD", 0)
                        Cursor = Cursors.Default
                    End If
                Else
                    Cursor = Cursors.Default


                End If
                Cursor = Cursors.Default

            Catch ex As Exception
                Cursor = Cursors.Default
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes IDLic=1, which is a different value from the IDLicD value read by the offline branch
    ''' of VerificaLicDM_Wb. The key is created first when it is missing, because OpenSubKey would
    ''' return Nothing.
    ''' </summary>
    Sub ScriviLicInRegAnnullata()
        'SCRIVI LICENZA ANNULLATA IN REGISTRO DI WINDOWS
        Dim strPercorsoReg As String = "SOFTWARE\sysCodeLicWin"

        If My.Computer.Registry.CurrentUser.OpenSubKey(strPercorsoReg, True) Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(strPercorsoReg)
        End If

        My.Computer.Registry.CurrentUser.OpenSubKey(strPercorsoReg, True).SetValue("IDLic", 1)

    End Sub

    ''' <summary>
    ''' Writes IDLicD=1, the value that the offline branch of VerificaLicDM_Wb reads to refuse
    ''' startup.
    ''' </summary>
    Sub ScriviLicInRegDemoAnnullata()
        'SCRIVI LICENZA DEMO ANNULLATA IN REGISTRO DI WINDOWS
        Dim strPercorsoReg As String = "SOFTWARE\sysCodeLicWin"

        If My.Computer.Registry.CurrentUser.OpenSubKey(strPercorsoReg, True) Is Nothing Then
            My.Computer.Registry.CurrentUser.CreateSubKey(strPercorsoReg)
        End If

        My.Computer.Registry.CurrentUser.OpenSubKey(strPercorsoReg, True).SetValue("IDLicD", 1)

    End Sub

    ''' <summary>
    ''' Checks the remote ServizioSincrTraSedi flag for this activation code; 0 only shows the
    ''' purchase information. Otherwise it loads the stored SQL credentials and verifies them. On
    ''' failure it opens the credentials form and then exits the program. On success it passes the
    ''' credentials to myServiceEvraLix and verifies again before opening the synchronization form.
    ''' </summary>
    Private Sub btnSincronizzaTraSedi_Click(sender As Object, e As EventArgs) Handles btnSincronizzaTraSedi.Click
        If ConnessioneInternet() = False Then
            MessageBox.Show("Connessione a Internet assente." & vbNewLine, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        myServiceWeb.Timeout = 7000

        Dim CodAttivazLicenza As String = _LeggiCodAttivazLicenza()
        Dim StrSql As String

        'Controllo se il servizio di Sincronizzazione tra Sedi è acquistato
        StrSql = "SELECT ServizioSincrTraSedi FROM TabLicenzeAttivate WHERE CodAttivazLicenza = '" & Replace(CodAttivazLicenza, "'", "''") & "'"
        Dim ServizioSincrTraSediAttivato As Double = myServiceWeb.SqlScalar_int(StrSql)
        If ServizioSincrTraSediAttivato = 0 Then
            MessageBox.Show("Per informazioni sull'acquisto del modulo per la gestione dei dati tra sedi distaccate, contattare il supporto tecnico." & vbNewLine & "Per ulteriori informazioni: " & vbNewLine & "info@software.example", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            'SE SERVIZIO SINCRONIZZA TRA SEDI E' ATTIVATO, SI PROCEDE

            '***************** RECUPERO DATI DI ACCESSO AL DATABASE SQL SERVER **********************

            Dim dbName As String = _LoginSQL("dbname")
            Dim dbHost As String = _LoginSQL("dbhost")
            Dim dbUser As String = _LoginSQL("user")
            Dim dbPass As String = _LoginSQL("pass")

            Dim PswCheck As Boolean = VerificaCredenzialiServizioSql()

            If PswCheck = False Then
                MessageBox.Show("Credenziali non corrette", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                AperturaForm.ApriFormCredenziali(Me, False)

                Application.Exit()
                Return
            Else
                myServiceEvraLix._LoginSQL(dbName, dbHost, dbUser, dbPass)
            End If

            ' The second check runs after _LoginSQL, so the synchronization form opens only if the
            ' credentials still verify with the login applied.
            If VerificaCredenzialiServizioSql() = True Then

                AperturaForm.ApriSIncronizzazione(Me)

            End If

        End If
    End Sub

    Private Sub MnuCredenzialiSQL_Click(sender As Object, e As EventArgs) Handles MnuCredenzialiSQL.Click
        AperturaForm.ApriFormCredenziali(Me, True)

    End Sub

    ''' <summary>
    ''' Starts the external UpdatePShop.exe from the program folder without waiting for it (Wait is
    ''' False), so the wait form closes right after launch. When the executable is missing, an
    ''' information dialog is shown instead.
    ''' </summary>
    Private Sub btnInvioSuPrestashop_Click(sender As Object, e As EventArgs) Handles btnInvioSuPrestashop.Click
        Try

            Dim PathFilePrestashop As String = My.Application.Info.DirectoryPath & "\UpdatePShop.exe"

            If File.Exists(PathFilePrestashop) = False Then
                Dim frmInfo As frmInfoPrestashop = New frmInfoPrestashop()
                frmInfo.Owner = Me
                Call frmInfo.ShowDialog()
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor

            Attendere.Show()

            Shell(PathFilePrestashop, AppWinStyle.NormalFocus, False)

            Cursor = Cursors.Default
            Attendere.Close()

        Catch ex As Exception
            If VerificaFormAperto("Attendere") = True Then
                Cursor = Cursors.Default
                Attendere.Close()
            End If
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The form is shown non-modally, so the cursor resets as soon as it appears rather than when
    ''' it closes.
    ''' </summary>
    Private Sub btnOrdiniWeb_Click(sender As Object, e As EventArgs) Handles btnOrdiniWeb.Click
        Cursor = Cursors.WaitCursor

        Dim FrmOrdiniWeb As OrdiniWeb = New OrdiniWeb
        FrmOrdiniWeb.Owner = Me
        Call FrmOrdiniWeb.Show()

        Cursor = Cursors.Default
    End Sub

    'CONTROLLO ERRORE LICENZE
    Sub ErrSoftLic()

        ' Offline, on first use it creates the key and initializes IDCodeErrLic to 0; a stored 1
        ' stops the program. Online, it reads ErrSoft for this license, stores it in the same
        ' registry value for later offline starts, and on 1 shows the server-provided message and
        ' exits. Any exception is shown and execution continues.
        Try
            If ConnessioneInternet() = False Then
                Cursor = Cursors.Default

                'GESTIONE ANNULLO LICENZE PER ERRORI SOFTWARE - SENZA CONN INTERNET
                If My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\sysCodeErrLic", True) Is Nothing Then
                    My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE\sysCodeErrLic")
                End If

                Dim ChiaveSystAnnL As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\sysCodeErrLic", True)

                If ChiaveSystAnnL.GetValue("IDCodeErrLic") Is Nothing = True Then
                    ChiaveSystAnnL.SetValue("IDCodeErrLic", 0)
                Else
                    If Convert.ToInt32(ChiaveSystAnnL.GetValue("IDCodeErrLic")) = 1 Then
                        'programma annullato per errore licenza licenza senza connessione internet
                        MessageBox.Show("Mancano alcuni file necessari al funzionamento del programma, probabilmente sono stati cancellati da antivirus o saftware di pulizia." & vbNewLine & "Contattare il supporto tecnico:" & vbNewLine & vbNewLine &
                    "e-mail: assistenza@software.example" & vbNewLine, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Application.Exit()
                        Exit Sub
                    End If
                End If

            Else

                'GESTIONE ANNULLO LICENZE PER ERRORI SOFTWARE - CON CONN INTERNET
                If My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\sysCodeErrLic", True) Is Nothing Then
                    My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE\sysCodeErrLic")
                End If

                Dim cogCodLic As String = Trim(_LeggiCodAttivazLicenza())
                Dim strSql As String

                Dim PswCodeErrLic As String

                strSql = "SELECT ErrSoft FROM TabLicenzeAttivate WHERE CodAttivazLicenza  = '" & Replace(cogCodLic, "'", "''") & "'"
                ' The integer result is stored in a String and written to the registry as text.
                ' Convert.ToInt32 later parses it back, so "1" compares equal to 1, both here and
                ' in the offline branch.
                PswCodeErrLic = myServiceWeb.SqlScalar_int(strSql)

                My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\sysCodeErrLic", True).SetValue("IDCodeErrLic", PswCodeErrLic)

                If Convert.ToInt32(PswCodeErrLic) = 1 Then
                    Dim msg As String = String.Empty

                    Dim ds As New DataSet
                    ds = myServiceWeb.SoftwareAttivato_ds("SELECT * FROM `TabSoftware` WHERE `Nome` = 'ObveVik' ", "TabSoftware")
                    For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                        ' The message text comes from the software row's MsgCliente column,
                        ' normalized; when several rows match, the last one is used.
                        msg = NormalizeString(ds.Tables(0).Rows(i).Item("MsgCliente").ToString)
                    Next

                    MessageBox.Show(msg & vbNewLine & "Contattare il supporto tecnico:" & vbNewLine & vbNewLine &
          "e-mail: assistenza@software.example" & vbNewLine & "", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Application.Exit()
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub


End Class
