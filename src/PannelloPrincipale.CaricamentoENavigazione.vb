Imports ObveVik.VariabiliGlobali
Imports ObveVik.ModuloFunzioniVarie
Imports ObveVik.ModuloFunzioniVarie2
Imports ObveVik.Mod_ServizioWeb
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports System.Runtime.CompilerServices
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Configuration
Imports System.Reflection
Imports System.Linq

Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    ' Dichiarazione di myServiceWeb come campo
    Private ReadOnly myServiceWeb As MyServiceWeb = GetServiceWeb()

    ' ===================================================================
    '   Procedura di controllo esistenza di connessione SQL
    ' ===================================================================
    Public Function _TestConnection() As Boolean
        ' Opens one connection with the current connection string and closes it at once; any
        ' exception, including one from a malformed string, gives False instead of propagating.
        Try
            Using cnn As New System.Data.SqlClient.SqlConnection(DB_connessione.GetConnectionString)
                cnn.Open()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Declared without a type, so this auto-property holds an Object.
    ''' </summary>
    Private Property lblTime

    ''' <summary>
    ''' Field initializers such as myServiceWeb and the colour renderers run before this body.
    ''' InitializeComponent comes first so the designer controls exist. All steps share one Try, so
    ''' a failure in any step skips every step after it; the error is logged and shown, but the form
    ''' is still created.
    ''' </summary>
    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' *********************************************************
            ' *** eseguo eventuali migrazioni ai dati client-server ***
            ' *********************************************************
            DatabaseMigrator.RunMigrationIfNeeded()
            ' *********************************************************
            Me.Icon = IconaProgramma()
            Me.Text = TitoloFormPannello(Nothing)
            ' ****************************
            ' *** Pulsanti Colore Menù ***
            ' ****************************
            strCartellaArchivio = "Configurazione"
            ' The configuration file steps run after the archive folder name is set, and before
            ' the user settings are checked and synchronised.
            ConvertCfgToXml()
            VerificaEsistenzaFileConfig()
            ControllaImpostazioniUtente()
            SettingsManager.SincronizzaSettings()    ' <<<<<<<<<<<<< qui chiami Settings.vb
        Catch ex As Exception
            LogErrore(ex)
            MessageBox.Show(ex.Message,
                            "Sub New",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ' Definizione dei renderer
    ReadOnly Lime As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(142, 188, 0)))
    ''' <summary>
    ''' One renderer per colour, each wrapping a MyColorTable built from a single RGB value; all of
    ''' them, from Lime above to Brown below, are created once with the form and kept for its
    ''' lifetime.
    ''' </summary>
    ReadOnly Green As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(0, 177, 89)))
    ReadOnly DarkGreen As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(30, 113, 69)))
    ReadOnly Pink As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(231, 113, 189)))
    ReadOnly Magenta As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(255, 0, 148)))
    ReadOnly LightPurple As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(159, 0, 167)))
    ReadOnly Purple As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(124, 65, 153)))
    ReadOnly DarkPurple As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(96, 60, 186)))
    ReadOnly Darken As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(29, 29, 29)))
    ReadOnly Silver As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(85, 85, 85)))
    ReadOnly Teal As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(0, 170, 173)))
    ReadOnly Blue As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(0, 174, 219)))
    ReadOnly DarkBlue As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(43, 87, 151)))
    ReadOnly Yellow As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(255, 196, 37)))
    ReadOnly Orange As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(243, 119, 53)))
    ReadOnly DarkOrange As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(218, 83, 44)))
    ReadOnly Red As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(209, 17, 65)))
    ReadOnly DarkRed As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(185, 29, 71)))
    ReadOnly Brown As New ToolStripProfessionalRenderer(New MyColorTable(Color.FromArgb(165, 81, 0)))


    Dim isDragging As Boolean = False
    Dim AttivaMultiAzienda As Integer = 1
    'Multi Thread
    Dim up As updateProgress = New updateProgress(AddressOf UpdateValue)
    ''' <summary>
    ''' Both delegates, up and closeThread, are bound to this instance's UpdateValue and EndThread
    ''' when the form is created.
    ''' </summary>
    Dim closeThread As closeMe = New closeMe(AddressOf EndThread)
    ''' <summary>
    ''' An untyped ArrayList, so its items come back as Object and must be cast when read.
    ''' </summary>
    Dim NewArrayAnnoTrend As New ArrayList

    ' =====================================================
    ' Metodo stub per completare Settings.vb
    ' =====================================================
    Public Function OttieniPercorsoUserConfig() As String
        ' With PerUserRoamingAndLocal, FilePath is the path of the local per-user configuration
        ' file; the path is returned whether or not that file exists yet.
        Return System.Configuration.ConfigurationManager.OpenExeConfiguration(
            System.Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal
        ).FilePath
    End Function

    Private Sub ControllaImpostazioniUtente()
        ' UpgradeRequired works as a one-time flag: once the defaults are filled it is set to
        ' False and saved, so later starts skip this block until the flag reads True again.
        If My.Settings.UpgradeRequired Then
            InizializzaImpostazioniUtente()
            My.Settings.UpgradeRequired = False
            My.Settings.Save()
        End If
    End Sub

    Private Sub InizializzaImpostazioniUtente()
        ' Records whether any default was applied, so Save runs only when something changed.
        Dim aggiornamenti As Boolean = False
        ' Keys must match My.Settings property names exactly; the string values are converted to
        ' each property's own type when applied, so "20" becomes the number 20 for an Integer
        ' setting and "False" becomes a Boolean.
        Dim valoriDefault As New Dictionary(Of String, String) From {
        {"panSchedaIntervento", "20"},
        {"panDatiVeicolo", "20"},
        {"panVociLibere", "20"},
        {"panCausaleTrasporto", "20"},
        {"PanCentroDiCosto", "20"},
        {"panStatoPagamento", "20"},
        {"panUtentePostazione", "20"},
        {"panStatoFileXML", "20"},
        {"panDataProduzLotto", "20"},
        {"timeoutHttp", "4000"},
        {"paginazioneArchivioDoc", "False"},
        {"UpgradeRequired", "True"}
    }

        For Each kvp As KeyValuePair(Of String, String) In valoriDefault
            Dim nomeImpostazione = kvp.Key
            Dim valoreDefault = kvp.Value

            ' Finds the setting by name through reflection; a name with no matching property is
            ' skipped without error.
            Dim propInfo = My.Settings.GetType().GetProperty(nomeImpostazione)
            If propInfo IsNot Nothing Then
                Dim valoreCorrente = propInfo.GetValue(My.Settings)?.ToString()

                ' Only a null or empty text value counts as missing, so a numeric setting at 0 or
                ' a Boolean at False reads as "0" or "False" and keeps its value. UpgradeRequired,
                ' which always holds a Boolean, is therefore never changed by this loop.
                If String.IsNullOrEmpty(valoreCorrente) Then
                    ' Convert.ChangeType throws if the string cannot become the property type; the
                    ' exception reaches the constructor's handler and skips the steps that follow
                    ' there.
                    propInfo.SetValue(My.Settings, Convert.ChangeType(valoreDefault, propInfo.PropertyType))
                    aggiornamenti = True
                End If
            End If
        Next

        If aggiornamenti Then
            My.Settings.Save()
        End If
    End Sub

    Private Sub PannelloPrincipale_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ConfigUpdater.Verifica_AggiornaServizio()

        mnuCambiaColore.RenderMode = ToolStripRenderMode.ManagerRenderMode

        'hides the TabPage Header
        TabControl1.Appearance = TabAppearance.FlatButtons
        ' With fixed sizing, flat-button appearance and an item size of 0 by 1 pixel, the tab
        ' headers take no visible space, so pages change only through SelectedTab in the handlers
        ' below.
        TabControl1.ItemSize = New Size(0, 1)
        TabControl1.SizeMode = TabSizeMode.Fixed

        lblVersione.Text = "Versione: " & Application.ProductVersion

        Dim osDescription As String = RuntimeInformation.OSDescription
        lblVersioneSO.Text = $"OS: {osDescription}"

        ' *** lettura data scandenza licenza
        If EscludiCodiceLicenza() = False Then
            ' The licence check runs only when EscludiCodiceLicenza returns False.
            cancStringDBPeriodic()
        End If

        ' PrevInstance returns False when another process with this program's name is running in
        ' the same Windows session.
        If PrevInstance() = False Then

            If MessageBox.Show("Applicazione già aperta.",
                       My.Application.Info.Title,
                       MessageBoxButtons.OK,
                       MessageBoxIcon.Information) = DialogResult.OK Then
                Dim p As Process()
                ' After the message is confirmed, processes named ObveVik other than this one are
                ' fetched again on each pass and the first one is killed. A 300 ms pause gives it
                ' time to exit, and the loop repeats until the list comes back empty.
                Do
                    p = Process.GetProcessesByName("ObveVik").Where(Function(x) x.Id <> Process.GetCurrentProcess().Id).ToArray()
                    If p.Length > 0 Then
                        p(0).Kill()
                        Threading.Thread.Sleep(300)
                    End If
                Loop While p.Length > 0
            End If
        End If

        ' The form stays hidden while the modal loader and the database wait run, and is made
        ' visible again after them.
        If Me.Visible = True Then : Me.Visible = False
        End If

        Me.Icon = IconaProgramma()

        ' Rebuilds the current time from its hour, minute and second, so ora holds only a time of
        ' day to the whole second; at 9:05:07 the string "9:5:7" is built, and CDate reads it as
        ' 09:05:07.
        ora = CDate(Hour(CDate(TimeOfDay.ToString)) & ":" & Minute(CDate(TimeOfDay.ToString)) & ":" & Second(CDate(TimeOfDay.ToString)))

        ' *** LOADER
        Dim fFrm As New Avvio()
        fFrm.Loadfrm()

        ' *** LOADER con LABEL
        fFrm.CreateTime()
        ' ShowDialog blocks this handler until the loader closes; the database wait begins only
        ' after that.
        fFrm.ShowDialog()
        ' *** LOADER
        ' Attendere la connessione al database aperto
        AttendiDatabaseProntoPannello(DB_connessione.GetConnectionString, 30)

        ' *******************************************************
        '   Verifica dell'esistenza di connessione al DATABASE
        ' *******************************************************
        If Me.Visible = False Then : Me.Visible = True
        End If

        WindowState = FormWindowState.Maximized

        DB_connessione.GetConnectionString()

        ' *******************************************
        If My.Application.TestConnessioneSqlCorrente(True) = False Then
            ' When the connection test still fails after the wait, PathStrConnessione is shown
            ' modally, pending finalizers are flushed, the application is asked to exit, and the
            ' rest of Load is skipped.
            PathStrConnessione.ShowDialog()
            ' *** SVUOTO LA MEMORIA
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Application.Exit()
            Exit Sub
        End If
        ' *******************************************

        If ModuloTaglieEColori = 1 Then
            ' The sizes and colours menus follow ModuloTaglieEColori: 1 enables both, and any
            ' other value disables them.
            MnuTaglie.Enabled = True
            MnuColori.Enabled = True
        Else
            MnuTaglie.Enabled = False
            MnuColori.Enabled = False
        End If

        ' The lot and serial number menus are enabled only when _GestLottiSeriali returns True.
        If _GestLottiSeriali() = False Then
            MnuSituazioneLottiScadenze.Enabled = False
            MnuTraceLottiSeriali.Enabled = False
        Else
            MnuSituazioneLottiScadenze.Enabled = True
            MnuTraceLottiSeriali.Enabled = True
        End If

        ' *** Verifica TIPO LICENZA
        VerificaTipoLicenzaAttiva()

        ' **** MI DICE SE SUL COMPUTER IMPOSTATO e QUALE SERVIZIO DI FATTURAZIONE ELETTRONICA SIA ATTIVO
        If _TipoServizioFattProAttivo() <> "" Then

            ' The link is only ever made visible here, when _TipoServizioFattProAttivo returns a
            ' non-empty name; otherwise it keeps its designer visibility.
            lnkFatturaPro.Visible = True
        End If

    End Sub

    Private Sub AttendiDatabaseProntoPannello(connectionString As String, timeoutSecondi As Integer)
        ' Despite its name, timeout holds the start time. The loop ends on the first successful
        ' query or once timeoutSecondi seconds have passed since that start.
        Dim timeout As DateTime = DateTime.Now

        While True
            Try
                ' An open connection alone is not taken as ready; the SELECT 1 must also succeed
                ' before the loop exits.
                Using cnn As New SqlConnection(connectionString)
                    cnn.Open()
                    Using cmd As New SqlCommand("SELECT 1", cnn)
                        cmd.ExecuteScalar() ' <- azione minima per verificare la connessione
                    End Using
                End Using
                Exit While
            Catch
                ' A failed attempt waits one second before retrying, so a 30 second limit with
                ' fast failures allows about 30 attempts; a slow Open adds its own time to each
                ' pass.
                Thread.Sleep(1000)
            End Try

            If (DateTime.Now - timeout).TotalSeconds >= timeoutSecondi Then
                ' Reaching the limit ends the wait without signalling anything; the connection
                ' test in Load after this call handles a database that is still unreachable.
                Exit While
            End If
        End While
    End Sub

    Private Sub PB_PanPrincipale_Click(sender As Object, e As EventArgs) Handles LBL_PanPrincipale.Click, PanelDash.Click, PB_PanPrincipale2.Click

        PanelBTnPanel.Visible = True

        TabControl1.SelectedTab = TabPage_Desk
        ' PanelBTnPanel moves sideways to sit under the clicked entry and keeps its vertical
        ' position; the same pattern is used for the trend and favourites entries.
        PanelBTnPanel.Location = New Point(PanelDash.Location.X, PanelBTnPanel.Location.Y)
        ' *** Memorizzo l'ultimo focus del form -> UltimoFocus -> PannelloPrincipale -> ??? ***
        _Agg_StatoCampoTesto("UltimoFocus", "PannelloPrincipale", "Dashboard")
        LeggiColorePulsanti("TabPage_Desk")

    End Sub

    Private Sub PB_Andamento_Click(sender As Object, e As EventArgs) Handles LBL_Andamento.Click, PanelAndamento.Click, PB_Andamento2.Click

        PanelBTnPanel.Visible = True

        TabControl1.SelectedTab = TabPage_Andamento

        ' The trend filters are reset on every visit: single-year mode on the current year, with
        ' the from-year and to-year boxes disabled.
        cmbPerAnno.Text = DataNow.Year

        ChekPerAnno.Checked = True
        cmbPerAnno.Enabled = True

        ChekDaAnno_ad_Anno.Checked = False
        cmbDaAnno.Enabled = False

        cmbAdAnno.Enabled = False

        PanelBTnPanel.Location = New Point(PanelAndamento.Location.X, PanelBTnPanel.Location.Y)
        ' *** Memorizzo l'ultimo focus del form -> UltimoFocus -> PannelloPrincipale -> ??? ***
        _Agg_StatoCampoTesto("UltimoFocus", "PannelloPrincipale", "Andamento")

        ' BitAvviaAndamento is set before AvviaAndamento is called.
        BitAvviaAndamento = True
        AvviaAndamento()

    End Sub

    Private Sub PB_Preferiti_Click(sender As Object, e As EventArgs) Handles LBL_Preferiti.Click, PanelPreferiti.Click, PB_Preferiti2.Click

        ' Favourite buttons are rebuilt on every visit, before PanelBTnPanel is moved and shown;
        ' unlike the other entries, this page does not reload button colours.
        TabControl1.SelectedTab = TabPage_Preferiti

        ' *** PULSANTI PREFERITI (SPOSTATI da INIZIALIZEDMENU)
        CreaPulsantiPannello()

        PanelBTnPanel.Location = New Point(PanelPreferiti.Location.X, PanelBTnPanel.Location.Y)

        PanelBTnPanel.Visible = True

        ' *** Memorizzo l'ultimo focus del form -> UltimoFocus -> PannelloPrincipale -> ??? ***
        _Agg_StatoCampoTesto("UltimoFocus", "PannelloPrincipale", "Preferiti")

    End Sub

    Private Sub MetroTile_Veicoli_Click(sender As Object, e As EventArgs) Handles MetroTile_Veicoli.Click

        ' Each section tile selects its page, reloads that page's button colours by passing the
        ' tab page name to LeggiColorePulsanti, and hides PanelBTnPanel. The tiles below repeat
        ' this pattern.
        TabControl1.SelectedTab = TabPage_Veicoli
        ' *** CARICO PULSANTI SEZIONE
        LeggiColorePulsanti("TabPage_Veicoli")
        ' **********************
        PanelBTnPanel.Visible = False

    End Sub

    Private Sub MetroTile_Anagrafiche_Click(sender As Object, e As EventArgs) Handles MetroTile_Anagrafiche.Click

        TabControl1.SelectedTab = TabPage_Anagrafiche
        ' *** CARICO PULSANTI SEZIONE
        LeggiColorePulsanti("TabPage_Anagrafiche")
        ' **********************
        PanelBTnPanel.Visible = False

    End Sub

    Private Sub MetroTile_DocVendita_Click(sender As Object, e As EventArgs) Handles MetroTile_DocVendita.Click
        TabControl1.SelectedTab = TabPage_DocVendita
        ' *** CARICO PULSANTI SEZIONE
        LeggiColorePulsanti("TabPage_DocVendita")
        ' **********************
        PanelBTnPanel.Visible = False
    End Sub

    Private Sub MetroTile_Contabilità_Click(sender As Object, e As EventArgs) Handles MetroTile_Contabilità.Click
        TabControl1.SelectedTab = TabPage_Contabilità
        ' *** CARICO PULSANTI SEZIONE
        LeggiColorePulsanti("TabPage_Contabilità")
        ' **********************
        PanelBTnPanel.Visible = False
    End Sub

    Private Sub MetroTile_WebService_Click(sender As Object, e As EventArgs) Handles MetroTile_WebService.Click

        TabControl1.SelectedTab = TabPage_WebService
        ' *** CARICO PULSANTI SEZIONE
        LeggiColorePulsanti("TabPage_WebService")
        ' **********************
        PanelBTnPanel.Visible = False

    End Sub

    Private Sub MetroTile_Magazzino_Click(sender As Object, e As EventArgs) Handles MetroTile_Magazzino.Click
        TabControl1.SelectedTab = TabPage_Magazzino
        ' *** CARICO PULSANTI SEZIONE
        LeggiColorePulsanti("TabPage_Magazzino")
        ' **********************
        PanelBTnPanel.Visible = False
    End Sub

    Private Sub MetroTile_DocFornitore_Click(sender As Object, e As EventArgs) Handles MetroTile_DocFornitore.Click
        TabControl1.SelectedTab = TabPage_DocFornitore
        ' *** CARICO PULSANTI SEZIONE
        LeggiColorePulsanti("TabPage_DocFornitore")
        ' **********************
        PanelBTnPanel.Visible = False
    End Sub

    Private Sub MetroTile_Pagamenti_Click(sender As Object, e As EventArgs) Handles MetroTile_Pagamenti.Click
        TabControl1.SelectedTab = TabPage_Pagamenti
        ' *** CARICO PULSANTI SEZIONE
        LeggiColorePulsanti("TabPage_Pagamenti")
        ' **********************
        PanelBTnPanel.Visible = False
    End Sub

    Private Sub MetroTile_Utilità_Click(sender As Object, e As EventArgs) Handles MetroTile_Utilità.Click
        TabControl1.SelectedTab = TabPage_Utilità
        ' *** CARICO PULSANTI SEZIONE
        LeggiColorePulsanti("TabPage_Utilità")
        ' **********************
        PanelBTnPanel.Visible = False
    End Sub

    '   *** VERIFICA PRECEDENTE ISTANZA APERTA   ***

    ' ========================================================================
    '                    Controlla che l'istanza in corso non sia
    '                    l'unica attiva sulla sessione Windows.
    '                    Se è così, ritorna "False"
    ' ========================================================================
    Shared Function PrevInstance() As Boolean

        ' Only processes with the same name (compared without regard to case) and the same session
        ' id count as another instance. The current process is skipped by its Id, and processes in
        ' other sessions, such as other users' logons, are ignored.
        Dim Processi As Process()
        'Processo corrente
        Dim CurProc As Process = Process.GetCurrentProcess()
        'Enumarazione dei processi Windows

        Dim iProc As Process

        ' The list is scanned until the first match, which returns False at once; with no match
        ' the function returns True.
        Processi = Process.GetProcesses()

        For Each iProc In Processi
            Try
            'Se l'ID del processo corrente non è uguale a quello dell'iProc, allora...
            If (CurProc.Id <> iProc.Id) Then
                'Se il nome del processo è uguale...
                If (CurProc.ProcessName.ToUpper().Equals(iProc.ProcessName.ToUpper())) Then
                    'Se la sessione è uguale...
                    If (CurProc.SessionId.ToString().ToUpper().Equals(iProc.SessionId.ToString().ToUpper())) Then
                        'Esiste già un'istanza (nella stessa sessione windows)
                        Return False
                    End If
                End If
            End If
            Catch ex As InvalidOperationException
                ' Mono reads name and session only now: a process ended after the list was taken is no other instance.
            End Try

        Next iProc
        Return True

    End Function
End Class
