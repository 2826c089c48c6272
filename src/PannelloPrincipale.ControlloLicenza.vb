Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Deployment.Application
Imports ClosedXML.Excel
Imports Saraff.Twain
Imports Newtonsoft.Json

Imports System.IO


Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    'funzione per controllare presenza file licenza e codice prodotto
    Public Function ControllaLicenzaAcquistata() As Boolean
        'RICERCA FILE DI LICENZA
        If System.IO.File.Exists(LicenzaXmlFile) = False Then
            MessageBox.Show("File licenza non presente!" & vbCrLf & "Contattare l'assistenza", "",
             MessageBoxButtons.OK, MessageBoxIcon.Information)
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Application.Exit()
            Return False
        End If

        'CONTROLLO SE IL VALORE DEL CODICE DI ATTIVAZIONE E' CORRETTO
        If Len2(_LeggiCodAttivazLicenza()) = 0 Then
            Return False
        Else
            VerificaLicenzaAnnullata()
            Call ErrSoftLic() 'verifica licensa annullata e gestione status checkBox errore lettore badge

            MnuAcquistaSoftware.Visible = False
            ' The code is read again and trimmed, so surrounding spaces in the stored value do not
            ' stop it matching one of the edition constants in the Select Case below.
            Dim cod As String = Trim(_LeggiCodAttivazLicenza)

            lblNomeVersioneSelezionata.Visible = False
            btnCambiaVersione.Visible = False
            MnuAcquistaSoftware.Visible = False

            ' Every purchased code starts with ModuloTaglieEColori set to 1, before the edition is
            ' known; no branch below resets it.
            ModuloTaglieEColori = 1
            Call _GenCod()


            btnCambiaVersione.Visible = False
            panScadAggiornamenti.Visible = True

            ' The accounting buttons are disabled for every purchased code; only the
            ' VersioneEnterpriseConVB_SV_PL_CA branch turns them back on.
            btnLibroContabile.Enabled = False
            btnBilancio.Enabled = False

            ' Only an exact match with one of the listed constants unlocks a purchased edition;
            ' any other non-empty code falls to Case Else.
            Select Case cod
                Case VersioneFullSenzaModuli, VersioneFullConModuloVB, VersioneFullConModuloSV, VersioneFullConModuloPL,
                     VersioneFullConModuloVB_SV, VersioneFullConModuloVB_PL, VersioneFullConModuloSV_PL,
                     VersioneEnterpriseConVB_SV_PL, VersioneEnterpriseConVB_SV_PL_CA

                    ' Each branch only disables the module buttons that are not in the code, and
                    ' the rest keep whatever state they already had; for example,
                    ' VersioneFullConModuloVB_PL disables only Mnu_Statistiche, so
                    ' MnuVBancoModTouch and btnPlanning are left unchanged. btnPlanning is set to
                    ' True only in the PL-only branch.
                    If cod = VersioneFullSenzaModuli Then
                        verDemoLimitIns = False
                        MnuVBancoModTouch.Enabled = False
                        Mnu_Statistiche.Enabled = False
                        btnPlanning.Enabled = False

                    ElseIf cod = VersioneFullConModuloVB Then
                        verDemoLimitIns = False
                        Mnu_Statistiche.Enabled = False
                        btnPlanning.Enabled = False

                    ElseIf cod = VersioneFullConModuloSV Then
                        verDemoLimitIns = False
                        MnuVBancoModTouch.Enabled = False
                        btnPlanning.Enabled = False

                    ElseIf cod = VersioneFullConModuloPL Then
                        verDemoLimitIns = False
                        MnuVBancoModTouch.Enabled = False
                        Mnu_Statistiche.Enabled = False
                        btnPlanning.Enabled = True

                    ElseIf cod = VersioneFullConModuloVB_SV Then
                        verDemoLimitIns = False
                        btnPlanning.Enabled = False

                    ElseIf cod = VersioneFullConModuloVB_PL Then
                        verDemoLimitIns = False
                        Mnu_Statistiche.Enabled = False

                    ElseIf cod = VersioneFullConModuloSV_PL Then
                        verDemoLimitIns = False
                        MnuVBancoModTouch.Enabled = False

                    ElseIf cod = VersioneEnterpriseConVB_SV_PL Then
                        verDemoLimitIns = False

                    ElseIf cod = VersioneEnterpriseConVB_SV_PL_CA Then
                        ' Only this code sets _AttivazioneContabilità to 1 and enables the ledger
                        ' and balance buttons, undoing the disabling done above.
                        verDemoLimitIns = False
                        _AttivazioneContabilità = 1
                        btnLibroContabile.Enabled = True
                        btnBilancio.Enabled = True

                    End If

                    ' True makes VerificaTipoLicenzaAttiva call ImpostaModalitaCompleta.
                    Return True

                Case VersioneSmartSenzaModuli, VersioneSmartConModuloVB, VersioneSmartConModuloSV, VersioneSmartConModuloPL,
                     VersioneSmartConModuloVB_SV, VersioneSmartConModuloVB_PL, VersioneSmartConModuloSV_PL, VersioneSmartConModuloVB_SV_PL

                    ' Smart branches follow the same module pattern as Full, and they also disable
                    ' the accounting tab and tile and call NascondiPulsantiEMenuPerSmart.
                    If cod = VersioneSmartSenzaModuli Then
                        verDemoLimitIns = False
                        MnuVBancoModTouch.Enabled = False
                        Mnu_Statistiche.Enabled = False
                        btnPlanning.Enabled = False
                        ' IndexOf returns -1 if TabPage_Contabilità is not in TabControl1, and
                        ' Item(-1) then throws, so the tab has to stay in this control for these
                        ' lines to work.
                        TabControl1.TabPages.Item(TabControl1.TabPages.IndexOf(TabPage_Contabilità)).Enabled = False
                        MetroTile_Contabilità.Enabled = False
                        NascondiPulsantiEMenuPerSmart()

                    ElseIf cod = VersioneSmartConModuloVB Then
                        verDemoLimitIns = False
                        Mnu_Statistiche.Enabled = False
                        btnPlanning.Enabled = False
                        TabControl1.TabPages.Item(TabControl1.TabPages.IndexOf(TabPage_Contabilità)).Enabled = False
                        MetroTile_Contabilità.Enabled = False
                        NascondiPulsantiEMenuPerSmart()

                    ElseIf cod = VersioneSmartConModuloSV Then
                        verDemoLimitIns = False
                        MnuVBancoModTouch.Enabled = False
                        btnPlanning.Enabled = False
                        TabControl1.TabPages.Item(TabControl1.TabPages.IndexOf(TabPage_Contabilità)).Enabled = False
                        MetroTile_Contabilità.Enabled = False
                        NascondiPulsantiEMenuPerSmart()

                    ElseIf cod = VersioneSmartConModuloPL Then
                        verDemoLimitIns = False
                        MnuVBancoModTouch.Enabled = False
                        Mnu_Statistiche.Enabled = False
                        btnPlanning.Enabled = True
                        TabControl1.TabPages.Item(TabControl1.TabPages.IndexOf(TabPage_Contabilità)).Enabled = False
                        MetroTile_Contabilità.Enabled = False
                        NascondiPulsantiEMenuPerSmart()

                    ElseIf cod = VersioneSmartConModuloVB_SV Then
                        verDemoLimitIns = False
                        btnPlanning.Enabled = False
                        TabControl1.TabPages.Item(TabControl1.TabPages.IndexOf(TabPage_Contabilità)).Enabled = False
                        MetroTile_Contabilità.Enabled = False
                        NascondiPulsantiEMenuPerSmart()

                    ElseIf cod = VersioneSmartConModuloVB_PL Then
                        verDemoLimitIns = False
                        Mnu_Statistiche.Enabled = False
                        TabControl1.TabPages.Item(TabControl1.TabPages.IndexOf(TabPage_Contabilità)).Enabled = False
                        MetroTile_Contabilità.Enabled = False
                        NascondiPulsantiEMenuPerSmart()

                    ElseIf cod = VersioneSmartConModuloSV_PL Then
                        verDemoLimitIns = False
                        MnuVBancoModTouch.Enabled = False
                        TabControl1.TabPages.Item(TabControl1.TabPages.IndexOf(TabPage_Contabilità)).Enabled = False
                        MetroTile_Contabilità.Enabled = False
                        NascondiPulsantiEMenuPerSmart()

                    ElseIf cod = VersioneSmartConModuloVB_SV_PL Then
                        verDemoLimitIns = False
                        TabControl1.TabPages.Item(TabControl1.TabPages.IndexOf(TabPage_Contabilità)).Enabled = False
                        MetroTile_Contabilità.Enabled = False
                        NascondiPulsantiEMenuPerSmart()

                    End If
                    Return True

                Case Else
                    ' For an unrecognised code the updates panel is hidden again, since it was
                    ' made visible above before the code was checked.
                    panScadAggiornamenti.Visible = False
                    MessageBox.Show("ATTENZIONE" & vbCrLf & "il codice di licenza registrato non è valido." & vbCrLf & vbCrLf &
                    "Per acquistare la versione, potete contattarci ai seguenti recapiti:" & vbCrLf & vbCrLf &
                    "E_Mail: info@assistenza.example" & vbCrLf,
                    My.Application.Info.Title)


                    ' The demo label text is passed only while that label is visible; otherwise
                    ' the activation form gets an empty string.
                    Dim lblText = ""
                    If lblDemo.Visible = True Then
                        lblText = Me.lblDemo.Text
                    End If
                    Dim form As Form = New Form_AttivaLicenzaAcquistata(lblText)
                    form.Owner = Me
                    form.ShowDialog()
                    ' After the activation dialog closes, False still routes the caller to the
                    ' demo path, whatever was done in that dialog.
                    Return False

            End Select

        End If

    End Function

    ''' <summary>
    ''' Entry point for the licence decision: a recognised purchased code starts the full panel, and
    ''' any other result, including a missing licence file or an empty code, goes to the demo
    ''' checks.
    ''' </summary>
    Public Sub VerificaTipoLicenzaAttiva()
        If ControllaLicenzaAcquistata() = True Then
            ImpostaModalitaCompleta()
        Else
            ImpostaModalitaDemo()
        End If
    End Sub

    Private Sub ImpostaModalitaCompleta()
        ' Logica per avviare l'applicazione in modalità completa
        AvviaPannello()
    End Sub

    Private Sub ImpostaModalitaDemo()

        ' The lowest IDAzienda in AZIENDA becomes the current company before the demo is checked,
        ' so the demo works on the first company record.
        intIDAziendaCorrente = cl._sqlScalar_int("SELECT MIN(IDAzienda) AS UltimoID FROM AZIENDA", Nothing)

        Dim demoManager As New DemoLicenseManager()
        Dim daysLeft As Integer = 0
        Dim errorMessage As String = ""

        ' IsDemoValid fills daysLeft and errorMessage through its arguments; on success, daysLeft
        ' is shown both in the window title and on the yellow demo label.
        If demoManager.IsDemoValid(daysLeft, errorMessage) Then
            Me.Text = "ObveVik - Versione demo - Giorni residui: " + daysLeft.ToString()
            lblDemo.Text = "Versione Demo attiva" & vbCrLf & "Giorni residui: " + daysLeft.ToString()
            panScadAggiornamenti.Visible = False
            lblDemo.BackColor = Color.FromArgb(255, 255, 128)
            lblDemo.ForeColor = Color.Red
            lblDemo.TextAlign = ContentAlignment.MiddleCenter
            lblDemo.Visible = True
            MnuAcquistaSoftware.Visible = True


            ' In demo mode the connected user is fixed to ID 1 before the start counter and the
            ' edition choice run.
            intIDUtenteConnesso = 1
            VerificaLicenzaDemoAttivata()

            ' Return skips the failure message and the exit below, which run only when the demo is
            ' not valid.
            Return
        End If
        ' FileVuoto returns False both for a missing file and for a file with content, so the
        ' warning appears in both of those cases; only an existing file of zero bytes suppresses
        ' it.
        If FileVuoto(LicenzaDemoFile) = False Then

            MessageBox.Show("La demo non è valida o è scaduta." & Environment.NewLine & errorMessage, "Demo",
                             MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        visFormAttivLicenza()
        Application.Exit()


    End Sub

    ''' <summary>
    ''' True only when the file exists and is 0 bytes long; a missing path gives False, not True.
    ''' </summary>
    Public Function FileVuoto(ByVal percorso As String) As Boolean
        If Not File.Exists(percorso) Then Return False

        Dim info As New FileInfo(percorso)
        Return info.Length = 0
    End Function

    'legge da registro di windows modalità di avvio licenza demo
    Public Sub VerificaLicenzaDemoAttivata() 'LEGGI NUMERI DI VOLTE CHE IL PROGRAMMA VIENE AVVIATO IN VERSIONE DEMO

        Try
            ' The subkey under HKEY_CURRENT_USER is created on first use, so the OpenSubKey call
            ' just below finds it.
            If (My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\convertMp3001", True) Is Nothing) Then
                My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE\convertMp3001")
            End If
            Dim i As Integer
            Dim v As String = CStr(1)

            Dim SubRKey As String = "SOFTWARE\convertMp3001"         ' lettura registro di windows
            Dim sk1 As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(SubRKey, True)


            ' On the first demo start Nconv is only created with "1"; the edition dialog, the
            ' visible controls and the increment all happen only on later starts.
            If sk1.GetValue("Nconv") Is Nothing Then
                sk1.SetValue("Nconv", v)


            Else
                ' The stored value is parsed as an integer; a non-numeric value throws here, and
                ' the empty Catch at the end then skips the rest of this Sub, so no edition is
                ' applied.
                i = Convert.ToInt32(CStr(sk1.GetValue("Nconv")))

                ' The limit is 150 starts: a stored "149" passes, the edition dialog runs and
                ' "150" is written back; on the next start, 150 >= 150 shows the limit message and
                ' the application exits.
                If i >= 150 Then    'NUMERO AVVII IN DEMO
                    MessageBox.Show("ATTENZIONE" & vbCrLf & "Il programma ha raggiunto il limite massimo di utilizzo per la versione Demo" & vbCrLf & vbCrLf &
                    "Per ottenere un nuovo codice o per ricevere informazioni sull'acquisto:" & vbCrLf & vbCrLf &
                    "Inviare una email all'indirizzo: info@assistenza.example" & vbCrLf &
                    "Grazie per aver provato la Versione Demo di EvraLix", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    visFormAttivLicenza()
                    Application.Exit()

                Else
                    'scelta modalità avvio
                    Dim form5 As Form = New Valuta_Versioni
                    form5.Owner = Me
                    ' ShowDialog blocks until the edition dialog closes, so
                    ' VersioneDemoSceltaAvvio is read only after the user has chosen.
                    form5.ShowDialog()

                    lblNomeVersioneSelezionata.Visible = True
                    btnCambiaVersione.Visible = True
                    MnuAcquistaSoftware.Visible = True

                    ' The accounting buttons are disabled for every demo choice; only the "e"
                    ' branch enables them again.
                    btnLibroContabile.Enabled = False
                    btnBilancio.Enabled = False
                    ' Any value other than "s", "f" or "e" leaves the module buttons and
                    ' ModuloTaglieEColori unchanged, but the counter is still incremented below.
                    If VersioneDemoSceltaAvvio = "s" Then
                        ModuloTaglieEColori = 0
                        NascondiPulsantiEMenuPerSmart()
                        MnuVBancoModTouch.Enabled = False
                        Mnu_Statistiche.Enabled = False
                        btnPlanning.Enabled = False


                    ElseIf VersioneDemoSceltaAvvio = "f" Then
                        ModuloTaglieEColori = 1
                        MnuVBancoModTouch.Enabled = False
                        Mnu_Statistiche.Enabled = False
                        btnPlanning.Enabled = False

                    ElseIf VersioneDemoSceltaAvvio = "e" Then
                        MnuVBancoModTouch.Enabled = True
                        Mnu_Statistiche.Enabled = True
                        btnPlanning.Enabled = True
                        ModuloTaglieEColori = 1

                        _AttivazioneContabilità = 1
                        btnLibroContabile.Enabled = True
                        btnBilancio.Enabled = True
                    End If

                    ' The counter is stored back as a string, matching the CStr conversion used
                    ' when it is read.
                    i = i + 1
                    sk1.SetValue("Nconv", Convert.ToString(i))
                    lblDemo.Visible = True
                End If
            End If
            '---- FINE LEGGI NUMERI DI VOLTE CHE IL PROGRAMMA VIENE AVVIATO IN VERSIONE DEMO
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Colour table that returns the colour given to its constructor for MenuItemSelected; every
    ''' other colour comes from ProfessionalColorTable.
    ''' </summary>
    Public Class MyColorTable
        Inherits ProfessionalColorTable

        Private menuItemSelectedColor As Color

        Public Sub New(ByVal color As Color)
            Me.menuItemSelectedColor = color
        End Sub

        Public Overrides ReadOnly Property MenuItemSelected As Color
            Get
                Return Me.menuItemSelectedColor
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delegate types for parameterless Subs, plus updateProgress for a Sub that takes one Integer,
    ''' so matching methods of this form can be held and invoked through them.
    ''' </summary>
    Private Delegate Sub TrendVenditaArticoli()
    Public Delegate Sub _Andamento()
    Public Delegate Sub _DelNavigate()
    Public Delegate Sub _DelRiepilogo()
    Public Delegate Sub _DelScadenze()
    Public Delegate Sub _VerAggiorn()
    Private Delegate Sub closeMe()
    Private Delegate Sub updateProgress(ByVal val As Integer)

End Class
