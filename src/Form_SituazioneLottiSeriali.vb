' Shows a searchable grid of lot and serial-number stock for the current company, rebuilding a
' grouped SQL query from the form's filters every time one changes. The Load handler fills the
' supplier and category combos, resets the fields, runs FiltraRecord once and only then opens the
' bitAvviaFiltro gate, so text and selection events fired during setup do not query early.
' FiltraRecord builds the query, binds the grid, keeps the DataSet for printing and hands it to
' SommaTotali for the totals. The option-button handlers recolour the choices, enable or blank the
' date fields and then refilter.
Imports System.Data.SqlClient
Public Class Form_SituazioneLottiSeriali

    ''' <summary>
    ''' Result of the last successful FiltraRecord; btnStampa_Click prints this set, so a print
    ''' shows what the grid last showed.
    ''' </summary>
    Dim DSSituazLottiSeriali As DataSet = New DataSet
    ''' <summary>
    ''' Overwritten from opzArtLottiEScadenze.Checked at the start of each FiltraRecord, so values
    ''' set elsewhere last only until the next filter run.
    ''' </summary>
    Dim bitVisLottiEScadenze As Boolean
    ''' <summary>
    ''' Gate for the text and selection handlers: False during Load so binding the combos and
    ''' clearing fields do not each fire a query, True afterwards.
    ''' </summary>
    Dim bitAvviaFiltro As Boolean
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' The trace button's enabled state follows the licence module flag and is set once here,
        ' before Load runs.
        If ModuloAttivaLicenza.DisabilitaPerSmart Then btnTrace.Enabled = False Else btnTrace.Enabled = True
    End Sub

    Private Sub Form_SituazioneLottiSeriali_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = VariabiliGlobali.IconaProgramma
        ' Must be False before the combos are bound, because setting DataSource raises
        ' SelectedIndexChanged and TextChanged.
        bitAvviaFiltro = False
        PopolaCategorie()
        PopolaFornitore()
        PulisciCampi()
        ' Leaves the two date fields disabled and the days field enabled, the same state
        ' opzInScadTra_Click sets.
        txtDataScadenza.Enabled = False
        dteDataScad.Enabled = False
        txtDataScadenzaFIssa.Enabled = False
        dteDataScadFissa.Enabled = False
        txtNumGGAllaScad.Enabled = True
        bitVisLottiEScadenze = True
        ' This single explicit call produces the first grid; the gate opens only after it.
        FiltraRecord()
        bitAvviaFiltro = True
    End Sub
    ''' <summary>
    ''' Resets the filter inputs; txtNumGGAllaScad gets 10, which FiltraRecord reads as the day
    ''' window when the in-expiry-between option is checked.
    ''' </summary>
    Public Sub PulisciCampi()
        txtDescrizione.Text = Nothing
        txtLottoSeriale.Text = Nothing
        cmbFornitore.Text = Nothing
        cmbCategoria.Text = Nothing
        txtNumGGAllaScad.Text = "10"
        txtDataScadenza.Clear()
        txtDataScadenzaFIssa.Clear()
    End Sub

    ''' <summary>
    ''' Binds categories so the combo shows the name while holding the id; FiltraRecord filters on
    ''' the displayed text, not the id.
    ''' </summary>
    Public Sub PopolaCategorie()
        Dim DS As DataSet = MosSQL_tabelle.SQL_DSTabCATEGORIE(Nothing)
        cmbCategoria.DataSource = DS.Tables("CATEGORIE")
        cmbCategoria.DisplayMember = "categoria"
        cmbCategoria.ValueMember = "IDcategorie"
    End Sub
    ''' <summary>
    ''' The Boolean is concatenated into the SQL as the text True and compared with bitFornitore;
    ''' disabled records are excluded and names come sorted.
    ''' </summary>
    Public Sub PopolaFornitore()
        Dim Fornitore As Boolean = True
        Dim DS As DataSet = VariabiliGlobali.cl._DataSet("Select DescrizioneNominativo, IDAnagrafica from ANAGRAFICA where bitFornitore = '" & Fornitore & "' AND bitDisabilita = 'false' Order by DescrizioneNominativo", "ANAGRAFICA")
        cmbFornitore.DataSource = DS.Tables("ANAGRAFICA")
        cmbFornitore.DisplayMember = "DescrizioneNominativo"
        cmbFornitore.ValueMember = "IDAnagrafica"
    End Sub

    Private Sub cmbFornitore_GotFocus(sender As Object, e As EventArgs) Handles cmbFornitore.GotFocus
        VariabiliGlobali.YellowColor(cmbFornitore)
    End Sub
    Private Sub cmbFornitore_LostFocus(sender As Object, e As EventArgs) Handles cmbFornitore.LostFocus
        VariabiliGlobali.WhiteColor(cmbFornitore)
    End Sub

    Private Sub cmbCategoria_GotFocus(sender As Object, e As EventArgs) Handles cmbCategoria.GotFocus
        VariabiliGlobali.YellowColor(cmbCategoria)
    End Sub
    Private Sub cmbCategoria_LostFocus(sender As Object, e As EventArgs) Handles cmbCategoria.LostFocus
        VariabiliGlobali.WhiteColor(cmbCategoria)
    End Sub

    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizione.GotFocus
        VariabiliGlobali.YellowColor(txtDescrizione)
    End Sub
    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizione.LostFocus
        VariabiliGlobali.WhiteColor(txtDescrizione)
    End Sub

    Private Sub txtLottoSeriale_GotFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.GotFocus
        VariabiliGlobali.YellowColor(txtLottoSeriale)
    End Sub
    Private Sub txtLottoSeriale_LostFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.LostFocus
        VariabiliGlobali.WhiteColor(txtLottoSeriale)
    End Sub

    ''' <summary>
    ''' Copies the picked date into the masked box as dd/MM/yyyy and refilters directly, without
    ''' checking bitAvviaFiltro.
    ''' </summary>
    Private Sub dteDataScad_ValueChanged(sender As Object, e As EventArgs) Handles dteDataScad.ValueChanged
        txtDataScadenza.Text = dteDataScad.Value.ToString("dd/MM/yyyy")
        txtDataScadenza.Focus()
        FiltraRecord()
    End Sub

    Private Sub txtDataScadenza_GotFocus(sender As Object, e As EventArgs) Handles txtDataScadenza.GotFocus
        VariabiliGlobali.YellowColor(txtDataScadenza)
    End Sub
    Private Sub txtDataScadenza_LostFocus(sender As Object, e As EventArgs) Handles txtDataScadenza.LostFocus
        VariabiliGlobali.WhiteColor(txtDataScadenza)
    End Sub

    Private Sub txtDataScadenzaFIssa_GotFocus(sender As Object, e As EventArgs) Handles txtDataScadenzaFIssa.GotFocus
        VariabiliGlobali.YellowColor(txtDataScadenzaFIssa)
    End Sub
    Private Sub txtDataScadenzaFIssa_LostFocus(sender As Object, e As EventArgs) Handles txtDataScadenzaFIssa.LostFocus
        VariabiliGlobali.WhiteColor(txtDataScadenzaFIssa)
    End Sub

    Private Sub txtDescrizione_TextChanged(sender As Object, e As EventArgs) Handles txtDescrizione.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub txtLottoSeriale_TextChanged(sender As Object, e As EventArgs) Handles txtLottoSeriale.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub cmbFornitore_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFornitore.SelectedIndexChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub cmbFornitore_TextChanged(sender As Object, e As EventArgs) Handles cmbFornitore.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub cmbCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategoria.SelectedIndexChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub cmbCategoria_TextChanged(sender As Object, e As EventArgs) Handles cmbCategoria.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    ''' <summary>
    ''' Refilters only once the typed text passes the date check, so a half-typed date does not run
    ''' a query.
    ''' </summary>
    Private Sub txtDataScadenza_TextChanged(sender As Object, e As EventArgs) Handles txtDataScadenza.TextChanged
        If bitAvviaFiltro = True Then
            If ver_InserimentoData.VerificaInserimentoData(txtDataScadenza.Text) = True Then
                FiltraRecord()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The 2 and 3 match tipoArticolo in FiltraRecord: lots with expiry versus serial numbers.
    ''' </summary>
    Private Sub btnStampa_Click(sender As Object, e As EventArgs) Handles btnStampa.Click
        Dim TipoArt As Integer
        If opzArtLottiEScadenze.Checked = True Then TipoArt = 2 Else TipoArt = 3
        Dim f As New StampaLottiSeriali
        f.StampaLottiESeriali(DSSituazLottiSeriali, TipoArt, Nothing)
        f.ShowDialog()
    End Sub
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns quietly on an empty mask; otherwise warns and puts focus back when the text is not a
    ''' valid date.
    ''' </summary>
    Public Sub VerificaInsScadenza()
        Try
            If MaskedDateIsEmpty(txtDataScadenza) Then Exit Sub
            If ToNullableDate(txtDataScadenza.Text) Is Nothing Then
                MessageBox.Show("Data Scadenza errata", "Errore di inserimento", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtDataScadenza.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante la verifica della data scadenza." & vbCrLf & ex.Message, "Situazione lotti/seriali", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Collects each active filter as a clause beginning with " AND", then appends them after the
    ''' query's HAVING conditions; on any exception it shows a message and leaves the grid as it
    ''' was.
    ''' </summary>
    Public Sub FiltraRecord()
        Try
            bitVisLottiEScadenze = opzArtLottiEScadenze.Checked
            Dim sbFiltri As System.Text.StringBuilder = New System.Text.StringBuilder
            Dim query As String = "", ordinePer As String = "", tipoArticolo As Integer = 0
            ' With the starts-with option the pattern is text%, otherwise %text%, so "abc" matches
            ' "abcd" in the first case and also "xabc" in the second.
            If SafeText(txtDescrizione.Text).Trim <> String.Empty Then
                If opzCheiniziaPerDescr.Checked = True Then
                    sbFiltri.Append(" AND ARTICOLI.Descrizione LIKE '" & Trim(Apici(txtDescrizione.Text)) & "%'")
                Else
                    sbFiltri.Append(" AND ARTICOLI.Descrizione LIKE '%" & Trim(Apici(txtDescrizione.Text)) & "%'")
                End If
            End If

            ' If neither the starts-with nor the equals option is checked, the lot text adds no
            ' condition.
            If SafeText(txtLottoSeriale.Text).Trim <> String.Empty Then
                If opzCheiniziaPer_SerialeLotto.Checked = True Then
                    sbFiltri.Append(" AND MovimentazioneArticoli.SerialeLotto LIKE '" & Trim(Apici(txtLottoSeriale.Text)) & "%'")
                ElseIf opzUgualeA_SerialeLotto.Checked = True Then
                    sbFiltri.Append(" AND MovimentazioneArticoli.SerialeLotto = '" & Trim(Apici(txtLottoSeriale.Text)) & "'")
                End If
            End If

            ' Prefix match of the displayed supplier name against ARTICOLI.UltimoFornitore.
            If Len2(cmbFornitore.Text) <> 0 Then
                sbFiltri.Append(" AND ARTICOLI.UltimoFornitore LIKE '" & Trim(Apici(cmbFornitore.Text)) & "%'")
            End If

            ' Prefix match of the displayed category name against the movement's categoria column.
            If Len2(cmbCategoria.Text) <> 0 Then
                sbFiltri.Append(" AND MovimentazioneArticoli.categoria LIKE '" & Trim(Apici(cmbCategoria.Text)) & "%'")
            End If


            ' Lot mode binds and shows the expiry column, sorts by expiry and applies the expiry
            ' options; serial mode below skips every expiry filter.
            If bitVisLottiEScadenze = True Then 'Visualizzazione LOTTI E SCADENZE
                'ORDINA PER SCADENZE
                dgSerialiLotti.Columns.Item("_SerialeLotto").HeaderText = "Lotto"
                dgSerialiLotti.Columns.Item("_Scadenza").Visible = True
                dgSerialiLotti.Columns.Item("_Scadenza").DataPropertyName = "Scadenza"
                tipoArticolo = 2
                ordinePer = " ORDER BY MovimentazioneArticoli.Scadenza"
                If opzConScadenzaEntroIl.Checked = True AndAlso Not MaskedDateIsEmpty(txtDataScadenza) Then 'FILTRO "che scadono fino a"
                    Dim dataScadenzaSel As Date? = ToNullableDate(txtDataScadenza.Text)
                    ' An unparsable date leaves the sub before querying, so the grid keeps its
                    ' previous rows.
                    If dataScadenzaSel Is Nothing Then Exit Sub
                    ' The range runs from today up to the end of the chosen day: the upper bound
                    ' is the next midnight, exclusive, so lots expiring at any time on the chosen
                    ' day are included.
                    sbFiltri.Append(" AND MovimentazioneArticoli.Scadenza >= " & SqlDateLiteral(VariabiliGlobali.DataNow.Date))
                    sbFiltri.Append(" AND MovimentazioneArticoli.Scadenza < " & SqlDateLiteral(dataScadenzaSel.Value.Date.AddDays(1)))
                End If

                If opzCheScadonoIl.Checked = True AndAlso Not MaskedDateIsEmpty(txtDataScadenzaFIssa) Then 'Prodotti che scadono il:
                    'Scarica gli articoli che è possibile utilizzare entro e non oltre la data scadenza FISSA scelta dall'utente
                    Dim dataScadenzaFissa As Date? = ToNullableDate(txtDataScadenzaFIssa.Text)
                    If dataScadenzaFissa Is Nothing Then Exit Sub
                    ' A half-open one-day range, [date, date+1), matches any expiry that falls on
                    ' that calendar day whatever its time part.
                    sbFiltri.Append(" AND MovimentazioneArticoli.Scadenza >= " & SqlDateLiteral(dataScadenzaFissa.Value.Date))
                    sbFiltri.Append(" AND MovimentazioneArticoli.Scadenza < " & SqlDateLiteral(dataScadenzaFissa.Value.Date.AddDays(1)))
                End If

                If opzInScadTra.Checked = True Then 'FILTRO "in scadenza tra: n° giorni prefissati (es.: 10)"
                    ' Example: with 10 days, dataFutura is today+10 and the upper bound is
                    ' today+11 exclusive, so lots expiring from today through the tenth day are
                    ' listed.
                    Dim intNumGGFiltrati As Integer = DbInteger(txtNumGGAllaScad.Text)
                    Dim dataOdierna As Date = VariabiliGlobali.DataNow.Date
                    Dim dataFutura As Date = dataOdierna.AddDays(intNumGGFiltrati)
                    sbFiltri.Append(" AND MovimentazioneArticoli.Scadenza >= " & SqlDateLiteral(dataOdierna))
                    sbFiltri.Append(" AND MovimentazioneArticoli.Scadenza < " & SqlDateLiteral(dataFutura.AddDays(1)))
                End If

                If opzScaduti.Checked = True Then 'FILTRO "Scaduti"
                    ' Expired means strictly before today's midnight, so lots expiring today are
                    ' not counted as expired.
                    sbFiltri.Append(" AND MovimentazioneArticoli.Scadenza < " & SqlDateLiteral(VariabiliGlobali.DataNow.Date))
                End If

            Else 'Visualizzazione NUMERI SERIALI
                dgSerialiLotti.Columns.Item("_SerialeLotto").HeaderText = "Num. Seriale"
                dgSerialiLotti.Columns.Item("_Scadenza").Visible = False
                ' Clearing the binding stops the hidden column from taking the Scadenza value in
                ' serial mode.
                dgSerialiLotti.Columns.Item("_Scadenza").DataPropertyName = Nothing
                tipoArticolo = 3
                ordinePer = ""
            End If

            ' Groups by article, lot, category, expiry, parent lot, production date and company,
            ' so each row is one lot with its net stock; because the user filters are appended
            ' inside HAVING, they may only refer to grouped columns or aggregates.
            query = "SELECT ARTICOLI.IDArticolo, ARTICOLI.UM, ARTICOLI.CodiceArticolo, ARTICOLI.Descrizione, ARTICOLI.UltimoFornitore, MovimentazioneArticoli.categoria, MovimentazioneArticoli.SerialeLotto, SUM(MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato) AS Giacenza, MIN(MovimentazioneArticoli.Scadenza) AS Scadenza, MIN(MovimentazioneArticoli.IDMovArticoli) AS IDMovArticoli, MovimentazioneArticoli.SerialeLottoPadre, MovimentazioneArticoli.DataProduzioneLotto, MovimentazioneArticoli.IDAzienda, SUM(MovimentazioneArticoli.Caricato) AS Caricato, SUM(MovimentazioneArticoli.Scaricato) AS Scaricato FROM MovimentazioneArticoli INNER JOIN  " &
                " ARTICOLI ON MovimentazioneArticoli.IDArticolo = ARTICOLI.IDArticolo " & _
                " GROUP BY ARTICOLI.CodiceArticolo, ARTICOLI.UM, ARTICOLI.Descrizione, MovimentazioneArticoli.SerialeLotto, MovimentazioneArticoli.categoria, ARTICOLI.IDArticolo, ARTICOLI.UltimoFornitore, " &
                " MovimentazioneArticoli.SerialeLottoPadre, ARTICOLI.IDTipologiaArticolo, MovimentazioneArticoli.Scadenza, MovimentazioneArticoli.DataProduzioneLotto, " &
                " MovimentazioneArticoli.IDAzienda" &
                " HAVING (MovimentazioneArticoli.SerialeLotto IS NOT NULL) AND (SUM(MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato) <> 0) AND " &
                "(ARTICOLI.IDTipologiaArticolo = " & tipoArticolo.ToString & ") AND (MovimentazioneArticoli.IDAzienda = " & intIDAziendaCorrente.ToString & ") " & sbFiltri.ToString & ordinePer

            Dim DS As DataSet = cl._DataSet(query, "ARTICOLI")
            ' Columns are predefined in the designer and bound through their DataPropertyName, so
            ' a new query column appears only if a grid column is mapped to it.
            dgSerialiLotti.AutoGenerateColumns = False
            dgSerialiLotti.DataSource = DS
            dgSerialiLotti.DataMember = "ARTICOLI"
            ' Stored before totals are computed, so printing uses the same set the totals were
            ' summed from.
            DSSituazLottiSeriali = DS
            SommaTotali(DSSituazLottiSeriali)
        Catch ex As Exception
            MessageBox.Show("Errore durante il filtro della situazione lotti/seriali." & vbCrLf & ex.Message, "Situazione lotti/seriali", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sums stock, loaded and unloaded over every row of the first table and shows them with the N
    ''' format, which uses the current culture's separators. Example: rows with Caricato 5 and 3
    ''' give 8 shown with the culture's default decimals.
    ''' </summary>
    Public Sub SommaTotali(ByVal DSSituazLottiSeriali As DataSet)
        Dim Caricato As Single
        Dim Scaricato As Single
        Dim Giacenza As Single
        Dim x As Integer

        For x = 0 To (DSSituazLottiSeriali.Tables(0).Rows.Count - 1)
            Giacenza = Giacenza + DSSituazLottiSeriali.Tables(0).Rows(x).Item("Giacenza")
            Caricato = Caricato + DSSituazLottiSeriali.Tables(0).Rows(x).Item("Caricato")
            Scaricato = Scaricato + DSSituazLottiSeriali.Tables(0).Rows(x).Item("Scaricato")
        Next
        txtTotcaricato.Text = String.Format("{0:N}", Caricato)
        txtTotScaricato.Text = String.Format("{0:N}", Scaricato)
        txtTotGiacenza.Text = String.Format("{0:N}", Giacenza)


    End Sub

    ''' <summary>
    ''' Restores lot mode: highlights this option, re-enables the expiry box and shows the expiry
    ''' and production-date columns before refiltering.
    ''' </summary>
    Private Sub opzArtLottiEScadenze_Click(sender As Object, e As EventArgs) Handles opzArtLottiEScadenze.Click
        BoxScadenzeLotti.Enabled = True
        opzArtNumSeriali.BackColor = Color.Transparent
        opzArtNumSeriali.ForeColor = Color.Black
        opzArtLottiEScadenze.BackColor = Color.FromArgb(44, 149, 207)
        opzArtLottiEScadenze.ForeColor = Color.White
        bitVisLottiEScadenze = True
        dgSerialiLotti.Columns.Item("_SerialeLotto").HeaderText = "Lotto"
        dgSerialiLotti.Columns.Item("_Scadenza").Visible = True

        dgSerialiLotti.Columns.Item("DataProdLotto_").Visible = True
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub

    ''' <summary>
    ''' Switches to serial mode: blanks both masked dates to their empty pattern and disables the
    ''' expiry box. The text changes raise TextChanged, but those handlers refilter only when the
    ''' date check passes.
    ''' </summary>
    Private Sub opzArtNumSeriali_Click(sender As Object, e As EventArgs) Handles opzArtNumSeriali.Click
        opzArtNumSeriali.BackColor = Color.FromArgb(44, 149, 207)
        opzArtNumSeriali.ForeColor = Color.White
        opzArtLottiEScadenze.BackColor = Color.Transparent
        opzArtLottiEScadenze.ForeColor = Color.Black
        txtDataScadenza.Enabled = False
        dteDataScad.Enabled = False
        txtDataScadenza.Text = "  /  /"
        txtDataScadenzaFIssa.Enabled = False
        dteDataScadFissa.Enabled = False
        txtDataScadenzaFIssa.Text = "  /  /"
        bitVisLottiEScadenze = False
        BoxScadenzeLotti.Enabled = False
        dgSerialiLotti.Columns.Item("_SerialeLotto").HeaderText = "Num. Seriale"
        dgSerialiLotti.Columns.Item("DataProdLotto_").Visible = False
        dgSerialiLotti.Columns.Item("_Scadenza").Visible = False
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub

    Private Sub txtNumGGAllaScad_GotFocus(sender As Object, e As EventArgs) Handles txtNumGGAllaScad.GotFocus
        VariabiliGlobali.YellowColor(txtNumGGAllaScad)
    End Sub
    Private Sub txtNumGGAllaScad_LostFocus(sender As Object, e As EventArgs) Handles txtNumGGAllaScad.LostFocus
        VariabiliGlobali.WhiteColor(txtNumGGAllaScad)
    End Sub
    ''' <summary>
    ''' The KeyPress handler below lets only digits and Backspace through, so typed input stays
    ''' numeric.
    ''' </summary>
    Private Sub txtNumGGAllaScad_TextChanged(sender As Object, e As EventArgs) Handles txtNumGGAllaScad.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub

    ''' <summary>
    ''' Each expiry option handler highlights its own button, resets the other four and enables only
    ''' the input that option reads.
    ''' </summary>
    Private Sub opzInScadTra_Click(sender As Object, e As EventArgs) Handles opzInScadTra.Click
        opzInScadTra.BackColor = Color.FromArgb(44, 149, 207)
        opzInScadTra.ForeColor = Color.White
        opzConScadenzaEntroIl.BackColor = Color.Transparent
        opzConScadenzaEntroIl.ForeColor = Color.Black
        opzScaduti.BackColor = Color.Transparent
        opzScaduti.ForeColor = Color.Black
        opzCheScadonoIl.BackColor = Color.Transparent
        opzCheScadonoIl.ForeColor = Color.Black
        opzNessunFiltroScad.BackColor = Color.Transparent
        opzNessunFiltroScad.ForeColor = Color.Black
        txtDataScadenza.Enabled = False
        dteDataScad.Enabled = False
        txtDataScadenza.Text = "  /  /"
        txtDataScadenzaFIssa.Enabled = False
        dteDataScadFissa.Enabled = False
        txtDataScadenzaFIssa.Text = "  /  /"
        txtNumGGAllaScad.Enabled = True
        txtNumGGAllaScad.Focus()

        ' Called without the gate, so it runs even when triggered during setup.
        FiltraRecord()
    End Sub

    Private Sub opzConScadenzaEntroIl_Click(sender As Object, e As EventArgs) Handles opzConScadenzaEntroIl.Click
        opzInScadTra.BackColor = Color.Transparent
        opzInScadTra.ForeColor = Color.Black
        opzConScadenzaEntroIl.BackColor = Color.FromArgb(44, 149, 207)
        opzConScadenzaEntroIl.ForeColor = Color.White
        opzCheScadonoIl.BackColor = Color.Transparent
        opzCheScadonoIl.ForeColor = Color.Black
        opzScaduti.BackColor = Color.Transparent
        opzScaduti.ForeColor = Color.Black
        opzNessunFiltroScad.BackColor = Color.Transparent
        opzNessunFiltroScad.ForeColor = Color.Black
        ' Clears the fixed-date field so it cannot add a second, conflicting range while this
        ' option is active.
        txtDataScadenzaFIssa.Text = "  /  /"
        dteDataScadFissa.Enabled = False
        txtDataScadenzaFIssa.Enabled = False
        dteDataScad.Enabled = True
        txtDataScadenza.Enabled = True
        txtDataScadenza.Focus()
        'FIltro per articoli in scadenza fino alla data selezionata
        FiltraRecord()
    End Sub
    Private Sub opzCheScadonoIl_Click(sender As Object, e As EventArgs) Handles opzCheScadonoIl.Click
        opzInScadTra.BackColor = Color.Transparent
        opzInScadTra.ForeColor = Color.Black
        opzConScadenzaEntroIl.BackColor = Color.Transparent
        opzConScadenzaEntroIl.ForeColor = Color.Black
        opzCheScadonoIl.BackColor = Color.FromArgb(44, 149, 207)
        opzCheScadonoIl.ForeColor = Color.White
        opzScaduti.BackColor = Color.Transparent
        opzScaduti.ForeColor = Color.Black
        opzNessunFiltroScad.BackColor = Color.Transparent
        opzNessunFiltroScad.ForeColor = Color.Black
        ' Clears the up-to date so only the fixed-day range applies.
        txtDataScadenza.Text = "  /  /"
        dteDataScad.Enabled = False
        txtDataScadenza.Enabled = False
        dteDataScadFissa.Enabled = True
        txtDataScadenzaFIssa.Enabled = True
        txtDataScadenzaFIssa.Focus()
        'FIltro per articoli in scadenza per la data selezionata
        FiltraRecord()
    End Sub

    Private Sub opzScaduti_Click(sender As Object, e As EventArgs) Handles opzScaduti.Click
        opzInScadTra.BackColor = Color.Transparent
        opzInScadTra.ForeColor = Color.Black
        opzConScadenzaEntroIl.BackColor = Color.Transparent
        opzConScadenzaEntroIl.ForeColor = Color.Black
        opzCheScadonoIl.BackColor = Color.Transparent
        opzCheScadonoIl.ForeColor = Color.Black
        opzScaduti.BackColor = Color.FromArgb(44, 149, 207)
        opzScaduti.ForeColor = Color.White
        opzNessunFiltroScad.BackColor = Color.Transparent
        opzNessunFiltroScad.ForeColor = Color.Black
        txtDataScadenza.Text = "  /  /"
        dteDataScad.Enabled = False
        txtDataScadenza.Enabled = False
        txtDataScadenzaFIssa.Text = "  /  /"
        dteDataScadFissa.Enabled = False
        txtDataScadenzaFIssa.Enabled = False
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' With no expiry option applied, lot mode lists all lots of the type with non-zero stock,
    ''' ordered by expiry.
    ''' </summary>
    Private Sub opzNessunFiltroScad_Click(sender As Object, e As EventArgs) Handles opzNessunFiltroScad.Click
        opzInScadTra.BackColor = Color.Transparent
        opzInScadTra.ForeColor = Color.Black
        opzConScadenzaEntroIl.BackColor = Color.Transparent
        opzConScadenzaEntroIl.ForeColor = Color.Black
        opzCheScadonoIl.BackColor = Color.Transparent
        opzCheScadonoIl.ForeColor = Color.Black
        opzScaduti.BackColor = Color.Transparent
        opzScaduti.ForeColor = Color.Black
        opzNessunFiltroScad.BackColor = Color.FromArgb(44, 149, 207)
        opzNessunFiltroScad.ForeColor = Color.White
        txtDataScadenza.Text = "  /  /"
        dteDataScad.Enabled = False
        txtDataScadenza.Enabled = False
        txtDataScadenzaFIssa.Text = "  /  /"
        dteDataScadFissa.Enabled = False
        txtDataScadenzaFIssa.Enabled = False
        FiltraRecord()
    End Sub
    Private Sub txtNumGGAllaScad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumGGAllaScad.KeyPress
        ' Backspace is compared by its character code with Keys.Back; every other non-digit key is
        ' swallowed.
        If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = Keys.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub opzCheiniziaPer_SerialeLotto_Click(sender As Object, e As EventArgs) Handles opzCheiniziaPer_SerialeLotto.Click
        FiltraRecord()
    End Sub
    Private Sub opzUgualeA_SerialeLotto_Click(sender As Object, e As EventArgs) Handles opzUgualeA_SerialeLotto.Click
        FiltraRecord()
    End Sub

    Private Sub opzMostraComponenti_Click(sender As Object, e As EventArgs)
        FiltraRecord()
    End Sub

    Private Sub opzMostraElemPadre_Click(sender As Object, e As EventArgs)
        FiltraRecord()
    End Sub

    Private Sub opzCheiniziaPerDescr_Click(sender As Object, e As EventArgs) Handles opzCheiniziaPerDescr.Click
        FiltraRecord()
    End Sub
    Private Sub opzCheContieneDescr_Click(sender As Object, e As EventArgs) Handles opzCheContieneDescr.Click
        FiltraRecord()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form1.Show()
    End Sub

    ''' <summary>
    ''' Opens the trace window modally with this form set as its owner.
    ''' </summary>
    Private Sub btnTrace_Click(sender As Object, e As EventArgs) Handles btnTrace.Click
        Dim f As New Form_TraceLottiSeriali
        f.Owner = Me
        f.ShowDialog()
    End Sub

    Private Sub dteDataScadFissa_ValueChanged(sender As Object, e As EventArgs) Handles dteDataScadFissa.ValueChanged
        ' Same pattern as dteDataScad_ValueChanged: the picked date goes into the masked box as
        ' dd/MM/yyyy, then the grid is refiltered.
        txtDataScadenzaFIssa.Text = dteDataScadFissa.Value.ToString("dd/MM/yyyy")
        txtDataScadenzaFIssa.Focus()
        FiltraRecord()
    End Sub
    ''' <summary>
    ''' Mirrors txtDataScadenza_TextChanged for the fixed-date field: refilters only after setup and
    ''' only on a date that passes the check.
    ''' </summary>
    Private Sub txtDataScadenzaFIssa_TextChanged(sender As Object, e As EventArgs) Handles txtDataScadenzaFIssa.TextChanged
        If bitAvviaFiltro = True Then
            If ver_InserimentoData.VerificaInserimentoData(txtDataScadenzaFIssa.Text) = True Then
                FiltraRecord()
            End If
        End If
    End Sub

    Private Sub chkGiacMagg_di_zero_Click(sender As Object, e As EventArgs)
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
End Class
