Imports System.ComponentModel
Imports System.Data.SqlClient
Imports ObveVik.it.evralix.www

Partial Public Class ArchivioDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Client for the ASMX service, constructed once with each form instance.
    ''' </summary>
    Private myServiceWeb As New Service1
    ''' <summary>
    ''' Today's day, month and year are captured once when the form is created, so they keep those
    ''' values even if the form stays open past midnight.
    ''' </summary>
    Private giornoCorr As Integer = DataNow.Day
    Private intMeseCorr As Integer = DataNow.Month
    Private intAnnoCorr As Integer = DataNow.Year
    Private CollectionDocSelect As New Collection
    Private CollectionDocDaEsportare As New Collection

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Binds the document type combo to the enabled document types, so the combo shows Descrizione
    ''' and SelectedValue gives IDTipoDocumento.
    ''' </summary>
    Public Sub PopolacmbTipoDocumenti()
        Dim Sql8 As String = ""

        Sql8 = "SELECT Descrizione,IDTipoDocumento FROM TipoDocumento WHERE Abilitato = 'True' "

        Dim myDataSet As New DataSet
        myDataSet = cl._DataSet(Sql8, "TipoDocumento")


        cmbTipoDoc.DataSource = myDataSet.Tables("TipoDocumento")
        cmbTipoDoc.DisplayMember = "Descrizione"
        cmbTipoDoc.ValueMember = "IDTipoDocumento"

    End Sub

    ''' <summary>
    ''' Ensures the token and status columns exist, starts the background status refresh, sets
    ''' button access by mode, formats the amount columns, restores the saved period and paging
    ''' choices, and only then enables filtering.
    ''' </summary>
    Private Sub ArchivioDocumenti_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = CType(IconaProgramma(), Icon)

        'inseriamo il controllo anche qui il lavoro inizia dalla versione 1.9.1.5.c 12 aprile 2023
        If verificaEsistColonnaInDB("TabElencoFatturePA", "token") = 0 Then
            'ESEGUIAMO LE OPERAZIONI...

            'inseriamo le colonne per AP PLUS
            CreaColonnaInDB("TabElencoFatturePA", "token", "nvarchar(100) NULL")
            ' Each new column is filled with an empty string straight after it is created, so
            ' existing rows hold '' rather than NULL; the worker's query needs LEN(token) > 0, so
            ' these rows are skipped until a real token is written.
            cl._sql_comando("UPDATE TabElencoFatturePA SET [token] = ''")
            CreaColonnaInDB("TabElencoFatturePA", "status", "nvarchar(100) NULL")
            cl._sql_comando("UPDATE TabElencoFatturePA SET [status] = ''")
            CreaColonnaInDB("TabElencoFatturePA", "status_desc", "nvarchar(100) NULL")
            cl._sql_comando("UPDATE TabElencoFatturePA SET [status_desc] = ''")
        End If
        '****************************************************************************************


        If Not ThreadAggiornaStatoXML.IsBusy = True Then
            ' The worker starts only after the column check because its query reads the token
            ' column, which must already exist.
            ThreadAggiornaStatoXML.RunWorkerAsync()
        End If

        ' When DisabilitaPerSmart is True, the user and workstation panel is only disabled,
        ' keeping its designer visibility, and the electronic invoice button is disabled as well.
        If DisabilitaPerSmart() = False Then
            panUtentePostazione.Visible = True
        Else
            panUtentePostazione.Enabled = False
        End If

        If DisabilitaPerSmart() Then btnFattPA.Enabled = False

        ' The cash register, numbering table and sync reset buttons are shown only in web mode.
        If bitModalitàWeb = True Then
            btnApriElCasse.Visible = True
            btnTabNumerazione.Visible = True
            BntReimpostaPerSincronizzazione.Visible = True
        Else
            btnApriElCasse.Visible = False
            btnTabNumerazione.Visible = False
            BntReimpostaPerSincronizzazione.Visible = False
        End If

        ' Finally still runs if any step here throws, so the search panel height is read and
        ' filtering is switched on anyway.
        Try
            ' All twelve amount columns share one format built from the document-total decimals
            ' setting and the currency type; a column name not found in the grid would throw and
            ' skip the rest of the Try block.
            dgElenco.Columns("TotaleImponibile").DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())
            dgElenco.Columns("TotaleIVA").DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())
            dgElenco.Columns("TotaleIvato").DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())
            dgElenco.Columns("NettoAPagare").DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())
            dgElenco.Columns("TotaleCosto").DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())
            dgElenco.Columns("TotaleRicavo").DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())
            dgElenco.Columns("Contante").DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())
            dgElenco.Columns("Resto").DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())
            dgElenco.Columns("TotaleSaldato").DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())
            dgElenco.Columns("TotaleSaldoResiduo").DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())
            dgElenco.Columns("Acconto").DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())
            dgElenco.Columns("RitAcconto").DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())

            ' The saved period is stored as its label text; InvokeOnClick selects the matching
            ' radio button and runs its click handler while bitAvviaFiltro is still False. An
            ' empty or unmatched value leaves the designer's default option.
            Dim sFiltraPer As String
            sFiltraPer = _VisStatoCampoTesto("FiltraPer", Me.Name)
            If sFiltraPer = "Fino ad Oggi" Then
                InvokeOnClick(opzAdOggi, EventArgs.Empty)
            ElseIf sFiltraPer = "Mese corrente" Then
                InvokeOnClick(opzMeseCorrente, EventArgs.Empty)
            ElseIf sFiltraPer = "Per Anno" Then
                InvokeOnClick(opzAnno, EventArgs.Empty)
            ElseIf sFiltraPer = "Giorno corrente" Then
                InvokeOnClick(opzGiornoCorr, EventArgs.Empty)
            End If

            'PARTI PAGINAZIONE
            Dim bitPagina As Boolean
            ' The paging choice comes from user settings; assigning Checked can raise the
            ' checkbox's own change handler, which the inline note relies on for the first load.
            bitPagina = My.Settings.paginazioneArchivioDoc
            chkAttivaPaginazione.Checked = bitPagina 'qu setto per il caricamento iniziale, poi verrà lanciato l'evento della chiamata

            ' With paging off, StatoPaginazioneDati is called directly; with paging on, the page
            ' counter just starts at 1.
            If bitPagina = False Then
                StatoPaginazioneDati()
            Else
                lblPageStart.Text = "1"
            End If
            'PARTI PAGINAZIONE--------------------------------

        Catch ex As Exception
        Finally

            LeggiParametriAltezzaMenuRicerca()
            ' Set last so that the filter handlers react only to user edits made after the form is
            ' fully set up.
            bitAvviaFiltro = True
        End Try

    End Sub

    ''' <summary>
    ''' Manual status refresh, allowed only when the active service package is "PremiumPlus"; any
    ''' other value shows a notice and returns. Repeated clicks never start a second run, because
    ''' IsBusy is checked first.
    ''' </summary>
    Private Sub btnAggStatoInvio_Click(sender As Object, e As EventArgs) Handles btnAggStatoInvio.Click
        Dim strServizioAttivo As String
        strServizioAttivo = _TipoServizioFattProAttivo()
        If strServizioAttivo <> "PremiumPlus" Then
            MessageBox.Show("Il servizio di importazione diretta dalla piattaforma è disponibile solo attivando il pacchetto Premium Plus", "Informazione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If Not ThreadAggiornaStatoXML.IsBusy = True Then
            ThreadAggiornaStatoXML.RunWorkerAsync()
        End If


    End Sub

    ''' <summary>
    ''' Runs on a worker thread and touches no controls: for each invoice with a non-empty token it
    ''' calls "getStatus" on the service and writes the returned status and status_desc back to
    ''' TabElencoFatturePA.
    ''' </summary>
    Private Sub ThreadAggiornaStatoXML_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ThreadAggiornaStatoXML.DoWork
        Dim strSqlTokenEsistBlocco = "SELECT token FROM TabElencoFatturePA WHERE (LEN(token) > 0)"


        ' CloseConnection ties the connection to the reader, so closing the reader on either exit
        ' path also closes the connection.
        Dim myReader As SqlDataReader = cl._command_for_SqlDataReader(strSqlTokenEsistBlocco).ExecuteReader(CommandBehavior.CloseConnection)
        Try
        Dim strToken, strGuid, strApiKey As String
        strApiKey = _ApiKeyFattPro()
        ' Without an API key nothing is requested; the reader is closed before leaving so its
        ' connection is released.
        If strApiKey = "" Then
            myReader.Close()
            Exit Sub
        End If
        While myReader.Read()
            ' NULL tokens are already excluded by the query, because LEN(NULL) > 0 is never true;
            ' this check guards the Trim call a second time.
            If myReader("token") IsNot DBNull.Value Then
                strToken = Trim(myReader("token"))
                ' The service reply is handled as text: status and status_desc are pulled out by
                ' tag name and trimmed, so a tag missing from the reply yields whatever _RicavaTag
                ' returns for it.
                strGuid = ModFatturaPro._postXMLFattPro(strApiKey, Nothing, "getStatus", strToken)
                Dim strStatus As String = Trim(ModFatturaPro._RicavaTag(strGuid, "status"))
                Dim strStatusDesc As String = Trim(ModFatturaPro._RicavaTag(strGuid, "status_desc"))
                ' Single quotes are doubled so the values stay inside the SQL literals; for
                ' example, all'SDI is written as 'all''SDI'. Each of the two UPDATEs changes every
                ' row that shares the token.
                cl._sql_comando("UPDATE TabElencoFatturePA SET [status] = '" & Replace(strStatus, "'", "''") & "' WHERE token = '" & Replace(strToken, "'", "''") & "'")

                cl._sql_comando("UPDATE TabElencoFatturePA SET [status_desc] = '" & Replace(strStatusDesc, "'", "''") & "' WHERE token = '" & Replace(strToken, "'", "''") & "'")
            End If
        End While
        Finally
            myReader.Close()
        End Try

        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.SuppressFinalize(Me)

    End Sub

    ''' <summary>
    ''' Each of the four filter controls turns yellow when it gets focus and white again when it
    ''' loses focus.
    ''' </summary>
    Private Sub cmbMarca_GotFocus(sender As Object, e As EventArgs) Handles cmbMarca.GotFocus
        YellowColor(cmbMarca)
    End Sub

    Private Sub cmbMarca_LostFocus(sender As Object, e As EventArgs) Handles cmbMarca.LostFocus
        WhiteColor(cmbMarca)
    End Sub

    Private Sub txtModelloAuto_GotFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.GotFocus
        YellowColor(txtModelloAuto)
    End Sub

    Private Sub txtModelloAuto_LostFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.LostFocus
        WhiteColor(txtModelloAuto)
    End Sub

    Private Sub txtTarga_GotFocus(sender As Object, e As EventArgs) Handles txtTarga.GotFocus
        YellowColor(txtTarga)
    End Sub

    Private Sub txtTarga_LostFocus(sender As Object, e As EventArgs) Handles txtTarga.LostFocus
        WhiteColor(txtTarga)
    End Sub

    Private Sub txtTelaio_GotFocus(sender As Object, e As EventArgs) Handles txtTelaio.GotFocus
        YellowColor(txtTelaio)
    End Sub

    Private Sub txtTelaio_LostFocus(sender As Object, e As EventArgs) Handles txtTelaio.LostFocus
        WhiteColor(txtTelaio)
    End Sub

    ''' <summary>
    ''' Fills the make combo with every row of TabVeicoli_Marche sorted by Marca, so the combo shows
    ''' Marca and SelectedValue gives IDMarca.
    ''' </summary>
    Public Sub PopolaMarche()
        Dim Sql8 As String

        Sql8 = "SELECT * FROM TabVeicoli_Marche Order by Marca "


        Dim myDataSet As DataSet
        myDataSet = cl._DataSet(Sql8, "TabVeicoli_Marche")

        ' Binding a new source changes the combo's selection and text, which raises the make
        ' handlers below; they filter only if bitAvviaFiltro is already True.
        cmbMarca.DataSource = myDataSet.Tables("TabVeicoli_Marche")
        cmbMarca.DisplayMember = "Marca"
        cmbMarca.ValueMember = "IDMarca"

    End Sub

    ''' <summary>
    ''' Every keystroke in the model, plate or chassis field refilters the list at once through
    ''' FiltraRecord, but only after loading has finished.
    ''' </summary>
    Private Sub txtModelloAuto_TextChanged(sender As Object, e As EventArgs) Handles txtModelloAuto.TextChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    Private Sub txtTarga_TextChanged(sender As Object, e As EventArgs) Handles txtTarga.TextChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    Private Sub txtTelaio_TextChanged(sender As Object, e As EventArgs) Handles txtTelaio.TextChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    ''' <summary>
    ''' Selection changes and text changes both refilter, so picking an item from the list can run
    ''' FiltraRecord twice.
    ''' </summary>
    Private Sub cmbMarca_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMarca.SelectedIndexChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If

    End Sub

    Private Sub cmbMarca_TextChanged(sender As Object, e As EventArgs) Handles cmbMarca.TextChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the job card state list: "Mostra tutto" always sits at index 0, followed by every
    ''' Descrizione from TabVeicoli_StatoSchedaLavoro in the order the query returns them.
    ''' </summary>
    Public Sub PopolaVociStatoSchedaIntervento()
        cmbStatoSchedaIntervento.Items.Clear()
        cmbStatoSchedaIntervento.Items.Add("Mostra tutto")


        Dim Sql8 As String
        Sql8 = "SELECT ID, Descrizione FROM TabVeicoli_StatoSchedaLavoro "


        Dim myDataSet As DataSet
        myDataSet = cl._DataSet(Sql8, "TabVeicoli_StatoSchedaLavoro")

        Dim strVoce As String = ""

        ' Items are added as plain strings rather than bound, so the selected item is the
        ' description text itself; a NULL Descrizione would make CStr throw.
        For i As Integer = 0 To myDataSet.Tables(0).Rows.Count - 1
            strVoce = CStr(myDataSet.Tables(0).Rows(i)("Descrizione"))
            'si riflette anche sulle colonne dell'elenco doc
            cmbStatoSchedaIntervento.Items.Add(strVoce)
        Next

    End Sub
End Class
