Partial Public Class Form_Movimenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires once per timer start, because the timer is stopped before the filter runs.
    ''' </summary>
    Private Sub filtroTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        filtroTimer.Stop()
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' The order matters. The warehouse combo must be filled before any SelectedIndex = 0, and
    ''' PulisciCampi sets that index again. Column visibility and formatting are applied before the
    ''' first FiltraRecord, and the first filtering happens before bitAvviaFiltro turns on totals
    ''' recalculation.
    ''' </summary>
    Private Sub Form_Movimenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = VariabiliGlobali.IconaProgramma

        filtroTimer = New Timer
        ' Imposto il delay a 400ms
        filtroTimer.Interval = 400
        ' Assegno l'evento 
        AddHandler filtroTimer.Tick, AddressOf filtroTimer_Tick

        ' Set before any control event can reach SelezionaIvatoNonIvato, so no totals are summed
        ' on a dataset that has not been filtered yet.
        bitAvviaFiltro = False

        PopolaSceltaMagazzini()
        ' Index 0 is always the "Tutti i Magazzini" entry, because PopolaSceltaMagazzini adds it
        ' before the warehouse names.
        cmbMagazzino.SelectedIndex = 0

        cmbOrdinaPer.SelectedIndex = 0

        PopolaCategorie()

        PulisciCampi()

        ' Assigning False raises CheckedChanged only if the box was checked. The explicit call
        ' below applies the net-price column layout in either case.
        opzInsPrzIvato.Checked = False
        SelezionaIvatoNonIvato()

        FormattaDgDettagli()

        LeggiParametriAltezzaMenuRicerca()

        ' The lot/serial search panel is shown only when the configuration enables lot and serial
        ' management.
        If Not Mod_CreaFileConfig._GestLottiSeriali() Then
            pan_LottoSeriale.Visible = False
        Else
            pan_LottoSeriale.Visible = True
        End If

        If Not bitModalitàWeb Then
            btnApriElCasse.Visible = False
        Else
            btnApriElCasse.Visible = True
        End If

        '** Pagination
        chkAttivaPaginazione.Checked = Mod_CreaFileConfig._VisStatoCheckBox("chkAttivaPaginazione", Name)

        ' Applies the pagination state that was just restored from the saved checkbox setting,
        ' before the first data load.
        StatoPaginazioneDati()

        ' First load of the grid; the later period and date handlers call FiltraRecord again
        ' whenever the criteria change.
        FiltraRecord()

        bitAvviaFiltro = True
    End Sub

    ''' <summary>
    ''' Re-reads the font name and size stored under this form's Name, so each form keeps its own
    ''' grid font settings.
    ''' </summary>
    Public Sub ImpostaFontEDimensioniInDg()
        ' Imposta il font della DataGridView utilizzando i valori aggiornati
        dgMovimenti.RowsDefaultCellStyle.Font = New Drawing.Font(_NomeFontInDGrid(Me.Name), CSng(_DimFontInDGrid(Me.Name)), FontStyle.Regular)
    End Sub

    Private Sub lnkDimCarattere_Click(sender As Object, e As EventArgs) Handles lnkDimCarattere.Click
        Dim form As New frmCarattereInDg
        ' Passa il form corrente come owner
        form.Owner = Me
        ' Modal, so the settings the dialog saved are in place when the next line reapplies the
        ' font.
        form.ShowDialog()

        ImpostaFontEDimensioniInDg()
    End Sub

    ''' <summary>
    ''' A single style instance is shared by all six price columns, so any change to StileColonne
    ''' affects all of them. The decimal count comes from SQL_intNumDecPrz: with 2 the format is
    ''' "N2", and 12.5 shows as 12.50 with the culture's group separator. DBNull cells show "0".
    ''' </summary>
    Public Sub FormattaDgDettagli()
        Dim StileColonne As New DataGridViewCellStyle

        dgMovimenti.RowsDefaultCellStyle.Font = New Drawing.Font(_NomeFontInDGrid(Me.Name), CSng(_DimFontInDGrid(Me.Name)), FontStyle.Regular)

        StileColonne.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
        StileColonne.NullValue = "0"
        StileColonne.Alignment = DataGridViewContentAlignment.MiddleRight

        PrezzoUnitario.DefaultCellStyle = StileColonne
        PrzUnitarioIvato.DefaultCellStyle = StileColonne
        ImportoTotale.DefaultCellStyle = StileColonne
        ImportoTotIvato.DefaultCellStyle = StileColonne
        col_PrzAcqScontato.DefaultCellStyle = StileColonne
        col_PrzAcqScontatoIvato.DefaultCellStyle = StileColonne
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the search fields to their defaults. The year goes back to the current year and the
    ''' warehouse to "Tutti i Magazzini", which requires the warehouse combo to be filled already.
    ''' </summary>
    Public Sub PulisciCampi()
        txtCercaXNominativo.Text = Nothing
        txtIDAnagr.Text = Nothing

        txtCodArticolo.Text = Nothing
        txtDescrizione.Text = Nothing
        txtLottoSeriale.Text = Nothing

        ' The integer year becomes the combo text; this also keeps cmbAnno1_TextChanged from
        ' seeing an empty value.
        cmbAnno1.Text = DataNow.Year
        cmbCategoria.Text = Nothing
        cmbMagazzino.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The items are cleared first so repeated calls do not duplicate warehouses. The fixed "all
    ''' warehouses" item stays at index 0, so real warehouse names start at index 1.
    ''' </summary>
    Public Sub PopolaSceltaMagazzini()
        Dim DSMagazzini As DataSet
        Dim strValMag As String

        cmbMagazzino.Items.Clear()

        cmbMagazzino.Items.Add("Tutti i Magazzini")

        DSMagazzini = SQL_DSTabMagazzini(Nothing)

        For i As Integer = 0 To DSMagazzini.Tables(0).Rows.Count - 1
            ' Takes the "Magazzino" column value as display text; the combo stores names only, not
            ' IDs.
            strValMag = DSMagazzini.Tables(0).Rows(i)("Magazzino")
            cmbMagazzino.Items.Add(strValMag)
        Next
    End Sub

    ''' <summary>
    ''' Binds rather than copies: the combo shows the "categoria" column and its SelectedValue
    ''' returns "IDcategorie" from the "CATEGORIE" table.
    ''' </summary>
    Public Sub PopolaCategorie()
        Dim DSCategorie As DataSet
        Dim TabCategorie As DataTable

        DSCategorie = SQL_DSTabCATEGORIE(Nothing)
        TabCategorie = DSCategorie.Tables("CATEGORIE")
        cmbCategoria.DataSource = TabCategorie
        cmbCategoria.DisplayMember = "categoria"
        cmbCategoria.ValueMember = "IDcategorie"
    End Sub

    ''' <summary>
    ''' All period handlers follow one pattern. The chosen option is highlighted blue with white
    ''' text and every other option is reset to transparent with black text. The panel is 90 pixels
    ''' high when the date pickers are hidden and 150 when they are shown. The year combo is enabled
    ''' only for the year option, and the grid is refiltered immediately.
    ''' </summary>
    Private Sub opzGiornoCorr_Click(sender As Object, e As EventArgs) Handles opzGiornoCorr.Click
        panPeriodo.Size = New Size(278, 90)

        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.FromArgb(44, 149, 207)
        opzGiornoCorr.ForeColor = Color.White

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black

        cmbAnno1.Enabled = False

        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black

        opzFinoAllaData.BackColor = Color.Transparent
        opzFinoAllaData.ForeColor = Color.Black

        panDateRicerca.Visible = False
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Current-month period; same layout as the current-day option, with no date pickers and the
    ''' year combo disabled.
    ''' </summary>
    Private Sub opzMeseCorrente_Click(sender As Object, e As EventArgs) Handles opzMeseCorrente.Click
        panPeriodo.Size = New Size(278, 90)

        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.FromArgb(44, 149, 207)
        opzMeseCorrente.ForeColor = Color.White

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black

        cmbAnno1.Enabled = False

        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black

        opzFinoAllaData.BackColor = Color.Transparent
        opzFinoAllaData.ForeColor = Color.Black

        panDateRicerca.Visible = False
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Same compact layout as the other fixed periods; only the highlighted option differs.
    ''' </summary>
    Private Sub opzAdOggi_Click(sender As Object, e As EventArgs) Handles opzAdOggi.Click
        panPeriodo.Size = New Size(278, 90)

        opzAdOggi.BackColor = Color.FromArgb(44, 149, 207)
        opzAdOggi.ForeColor = Color.White

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black

        cmbAnno1.Enabled = False

        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black

        opzFinoAllaData.BackColor = Color.Transparent
        opzFinoAllaData.ForeColor = Color.Black

        panDateRicerca.Visible = False
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' The only period option that enables cmbAnno1, so the year typed there is editable only while
    ''' this option is selected.
    ''' </summary>
    Private Sub opzAnno_Click(sender As Object, e As EventArgs) Handles opzAnno.Click
        panPeriodo.Size = New Size(278, 90)

        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        opzAnno.BackColor = Color.FromArgb(44, 149, 207)
        opzAnno.ForeColor = Color.White

        cmbAnno1.Enabled = True

        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black

        opzFinoAllaData.BackColor = Color.Transparent
        opzFinoAllaData.ForeColor = Color.Black

        panDateRicerca.Visible = False
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Date-range option: the panel grows to 150 pixels and both the start label and start picker
    ''' are shown. This is needed because opzFinoAllaData hides them.
    ''' </summary>
    Private Sub opzDate_Click(sender As Object, e As EventArgs) Handles opzDate.Click
        panPeriodo.Size = New Size(278, 150)
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        eticDataInizio.Visible = True
        dteDataInizio.Visible = True

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black

        cmbAnno1.Enabled = False

        opzDate.BackColor = Color.FromArgb(44, 149, 207)
        opzDate.ForeColor = Color.White

        opzFinoAllaData.BackColor = Color.Transparent
        opzFinoAllaData.ForeColor = Color.Black

        panDateRicerca.Visible = True
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' "Up to date" option: it shows the date panel but hides the start label and picker, so only
    ''' the end date remains visible. Switching back to opzDate shows them again.
    ''' </summary>
    Private Sub opzFinoAllaData_Click(sender As Object, e As EventArgs) Handles opzFinoAllaData.Click
        panPeriodo.Size = New Size(278, 150)
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black

        cmbAnno1.Enabled = False

        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black

        opzFinoAllaData.BackColor = Color.FromArgb(44, 149, 207)
        opzFinoAllaData.ForeColor = Color.White
        eticDataInizio.Visible = False
        dteDataInizio.Visible = False
        panDateRicerca.Visible = True
        FiltraRecord()
    End Sub


    ''' <summary>
    ''' Keeps the year from being empty by putting the current year back. Setting Text raises this
    ''' event again, but the second time the length is non-zero, so it stops.
    ''' </summary>
    Private Sub cmbAnno1_TextChanged(sender As Object, e As EventArgs) Handles cmbAnno1.TextChanged
        If Len2(cmbAnno1.Text) = 0 Then cmbAnno1.Text = DataNow.Year
    End Sub

    ''' <summary>
    ''' Typed keys are limited to digits and Backspace (character code 8); every other key is
    ''' swallowed by setting Handled.
    ''' </summary>
    Private Sub cmbAnno1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbAnno1.KeyPress
        If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Each change to either date refilters at once rather than through filtroTimer.
    ''' </summary>
    Private Sub dteDataInizio_ValueChanged(sender As Object, e As EventArgs) Handles dteDataInizio.ValueChanged
        FiltraRecord()
    End Sub

    Private Sub dteDataFine_ValueChanged(sender As Object, e As EventArgs) Handles dteDataFine.ValueChanged
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Focus highlighting, repeated for each search box: yellow while editing, white on leaving.
    ''' </summary>
    Private Sub txtCodArticolo_GotFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.GotFocus
        YellowColor(txtCodArticolo)
    End Sub

    Private Sub txtCodArticolo_LostFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.LostFocus
        WhiteColor(txtCodArticolo)
    End Sub

    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizione.GotFocus
        YellowColor(txtDescrizione)
    End Sub

    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizione.LostFocus
        WhiteColor(txtDescrizione)
    End Sub

    Private Sub txtLottoSeriale_GotFocus(sender As Object, e As EventArgs)
        YellowColor(txtLottoSeriale)
    End Sub

    Private Sub txtLottoSeriale_LostFocus(sender As Object, e As EventArgs)
        WhiteColor(txtLottoSeriale)
    End Sub


    ''' <summary>
    ''' Builds the print totals from what the labels show, so the report matches the screen. With an
    ''' empty grid nothing is printed.
    ''' </summary>
    Private Sub btStampa_Click(sender As Object, e As EventArgs) Handles btStampa.Click
        If dgMovimenti.RowCount = 0 Then Exit Sub

        Dim f As New ObveVik.StampaMovimenti

        Dim d_QtaCaricoAcquisti As Decimal
        Dim d_QtaScaricoVenduto As Decimal

        Dim d_QtaCaricoSpostMag As Decimal
        Dim d_QtaScaricoSpostMag As Decimal

        Dim d_QtaCaricoRettifica As Decimal
        Dim d_QtaScaricoRettifica As Decimal

        Dim d_TotaleVenduto As Decimal
        Dim d_TotaleCosto As Decimal

        Dim d_TotIvatoVenduto As Decimal
        Dim d_TotIvatoCosto As Decimal

        ' The labels must hold numeric text: VB converts String to Decimal using the current
        ' culture, and non-numeric text throws InvalidCastException.
        d_QtaCaricoAcquisti = lblQtaCaricataAcquistata.Text
        d_QtaScaricoVenduto = lblQtaScaricataVenduta.Text

        d_QtaCaricoSpostMag = lblQtaCaricataPerSpostamento.Text
        d_QtaScaricoSpostMag = lblQtaScaricataPerSpostamento.Text

        d_QtaCaricoRettifica = lblQtaCaricataPerRettifica.Text
        d_QtaScaricoRettifica = lblQtaScaricataPerRettifica.Text

        ' The labels hold gross or net totals depending on the VAT option, so only one pair of
        ' parameters is filled and the other is zero. For example, with VAT checked and
        ' lblTotaleVenduto showing 122, d_TotIvatoVenduto is 122 and d_TotaleVenduto is 0.
        If opzInsPrzIvato.Checked Then
            d_TotaleVenduto = 0
            d_TotaleCosto = 0
            d_TotIvatoVenduto = lblTotaleVenduto.Text
            d_TotIvatoCosto = lblTotaleCosto.Text
        Else
            d_TotaleVenduto = lblTotaleVenduto.Text
            d_TotaleCosto = lblTotaleCosto.Text
            d_TotIvatoVenduto = 0
            d_TotIvatoCosto = 0
        End If

        f.StampaMovimentiMagazzino(DSFiltraMovimenti,
                                   opzInsPrzIvato.Checked,
                                   d_QtaCaricoAcquisti,
                                   d_QtaScaricoVenduto,
                                   d_QtaCaricoSpostMag,
                                   d_QtaScaricoSpostMag,
                                   d_QtaCaricoRettifica,
                                   d_QtaScaricoRettifica,
                                   d_TotaleVenduto,
                                   d_TotaleCosto,
                                   d_TotIvatoVenduto,
                                   d_TotIvatoCosto,
                                   opzVisualizzaNotaInStampa.Checked)
        ' The report form is shown modally after it has been given the dataset and totals.
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Nothing happens with an empty grid, so Elimina always runs with at least one row present.
    ''' </summary>
    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If dgMovimenti.RowCount = 0 Then Exit Sub

        Elimina()
    End Sub

    ''' <summary>
    ''' Deletion flow. The user confirms first, then ConsentiEliminazione may ask a second time for
    ''' movements linked to documents. Each selected row is deleted by its ID. After all the
    ''' deletes, stock levels and average cost are recalculated once, and only then is the grid
    ''' reloaded.
    ''' </summary>
    Public Sub Elimina()
        Dim indiceRiga As Integer
        Dim qtaVoci As Integer = 0
        qtaVoci = dgMovimenti.SelectedRows.Count

        Dim flusso As String
        Dim i As Integer

        If qtaVoci = 1 Then
            flusso = "Eliminare il movimento corrente?"
        Else
            ' Trim turns the count into text, so for 3 rows the question reads "...delle 3 voci
            ' selezionate?".
            flusso = "Procedere con l'eliminazione delle " & Trim(qtaVoci) & " voci selezionate?"
        End If

        If (MessageBox.Show(flusso, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)) = Windows.Forms.DialogResult.Yes Then
            ' If the user declines the document warning, the method leaves before any row is
            ' deleted or the progress bar appears.
            If Not ConsentiEliminazione() Then Exit Sub

            ProgressBar1.Visible = True   ' passo al ProgressBar la qtà totale delle righe e resetto il valore
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = ProgressBar1.Minimum
            ' Maximum equals the number of selected rows, so the bar is full exactly after the
            ' last delete.
            ProgressBar1.Maximum = qtaVoci
            i = 0

            For Each r As DataGridViewRow In dgMovimenti.SelectedRows
                ' The movement ID is read from cell 0, so the ID column must stay first in the
                ' grid. ConsentiEliminazione relies on the same position.
                indiceRiga = r.Cells(0).Value ' passo il valore I della prima cella della riga i-ma
                ' Each call opens its own connection. A failed delete shows its message and the
                ' loop moves on to the next row.
                SQL_EliminaMovimentiSelezionati(indiceRiga)
                i = i + 1
                ProgressBar1.Value = i
            Next

            ' dopo aver eliminato i l.i ,devo aggiornare il costo medio e la giacenza
            SQL_AggiornaGiacenzaECostoMedio()

            ' Reloads only after the stock and average-cost update, so the grid no longer lists
            ' the deleted movements.
            FiltraRecord()
            MessageBox.Show("Operazione conclusa!")

            ProgressBar1.Visible = False ' al termine della funzione

        End If
    End Sub

    ''' <summary>
    ''' Deletes one movement by its integer ID, with a separate connection opened and closed for
    ''' this single statement. Errors are caught here and reported in a message box, so the caller
    ''' is never stopped by an exception.
    ''' </summary>
    Sub SQL_EliminaMovimentiSelezionati(ByVal intIDMOv As Integer)
        Try
            Dim strIDUtente As String
            strIDUtente = intIDUtenteConnesso

            Dim strSQLquery As String
            Dim sqlDC As SqlClient.SqlCommand

            'apro una connessione 
            Using sqlDbConn As New SqlClient.SqlConnection(strConnServer)
            sqlDbConn.Open()

            ' The ID is an Integer formatted into the statement, so the text always holds a plain
            ' number.
            strSQLquery = String.Format("DELETE FROM MovimentazioneArticoli WHERE IDMovArticoli = {0} ", intIDMOv)

            sqlDC = New SqlClient.SqlCommand(strSQLquery, sqlDbConn)
            sqlDC.ExecuteNonQuery()

            'chiudo la connessione
            sqlDbConn.Close()
            End Using
        Catch ex As Exception
            ' The message names the routine that failed and appends the exception text.
            MessageBox.Show("Errore nelle sub : SQL_EliminaMovimento(" & vbCrLf &
                            ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' For each selected row, the movement is reloaded by ID to get its IDDocumento and IDTipoDoc.
    ''' A zero document ID means the movement has no linked document and may be deleted. Otherwise
    ''' SQL_verificaEsistenzaDoc decides. When a linked document blocks the deletion, the user can
    ''' still choose to continue.
    ''' </summary>
    Function ConsentiEliminazione() As Boolean
        Dim DSVerificaEliminazione As DataSet
        Dim IDMovArticoli As Integer = 0
        Dim intIDDocumento As Integer
        Dim intIDTipoDoc As Integer
        Dim bitConsenti As Boolean

        For Each r As DataGridViewRow In dgMovimenti.SelectedRows
            IDMovArticoli = r.Cells(0).Value
            ' The filter is passed as an extra " AND ..." fragment together with a sort clause;
            ' for a given ID this normally returns the single matching movement.
            DSVerificaEliminazione = SQL_DSMovimentazioneArticoli(" AND IDMovArticoli = '" & Trim(IDMovArticoli) & "'", "Order By IDMovArticoli DESC")
            For i As Integer = 0 To DSVerificaEliminazione.Tables(0).Rows.Count - 1
                intIDDocumento = DSVerificaEliminazione.Tables(0).Rows(i)("IDDocumento")
                intIDTipoDoc = DSVerificaEliminazione.Tables(0).Rows(i)("IDTipoDoc")
            Next
            ' Zero means the movement was entered without a document, so no document check is
            ' made.
            If intIDDocumento <> 0 Then
                If SQL_verificaEsistenzaDoc(intIDDocumento, intIDTipoDoc) = True Then
                    bitConsenti = False
                    Exit For
                Else
                    bitConsenti = True
                End If
            Else
                bitConsenti = True
            End If
        Next


        ' The warning lets the user override: Yes allows the deletion anyway, No clears
        ' CollectionMovimenti and refuses.
        If bitConsenti = False Then
            If MessageBox.Show("Esistono dei Documenti associati ai movimenti selezionati! " & vbNewLine &
                           "Vuoi proseguire comunque? ", "Attenzione: ",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

                ConsentiEliminazione = True
            Else
                CollectionMovimenti.Clear()
                ConsentiEliminazione = False
            End If
        Else
            ConsentiEliminazione = True
        End If
    End Function

    ''' <summary>
    ''' After the stock-in entry routine returns, the grid is refiltered so a new movement appears.
    ''' </summary>
    Private Sub BtmCarico_Click(sender As Object, e As EventArgs) Handles BtmCarico.Click
        visCarico(Me, 0, 0, 0, 1)
        FiltraRecord()
    End Sub


    ''' <summary>
    ''' Same as stock-in: the grid is refiltered once visSCarica returns.
    ''' </summary>
    Private Sub btnScarico_Click(sender As Object, e As EventArgs) Handles btnScarico.Click
        visSCarica(Me, 0, 0, 0, 1)
        FiltraRecord()
    End Sub


    Private Sub btnSpostaInMag_Click(sender As Object, e As EventArgs) Handles btnSpostaInMag.Click
        ' ShowDialog blocks, so the refilter runs only after the warehouse transfer dialog closes.
        FormSpostaTraMagazzini.ShowDialog()
        FiltraRecord()
    End Sub

    Private Sub opzInsPrzIvato_CheckedChanged(sender As Object, e As EventArgs) Handles opzInsPrzIvato.CheckedChanged
        SelezionaIvatoNonIvato()
    End Sub

    ''' <summary>
    ''' Swaps the gross and net price and amount columns by column name. Totals are recalculated on
    ''' the current DSFiltraMovimenti only once Load has finished.
    ''' </summary>
    Public Sub SelezionaIvatoNonIvato()
        If opzInsPrzIvato.Checked Then
            dgMovimenti.Columns("PrzUnitarioIvato").Visible = True
            dgMovimenti.Columns("ImportoTotIvato").Visible = True
            dgMovimenti.Columns("PrezzoUnitario").Visible = False
            dgMovimenti.Columns("ImportoTotale").Visible = False
        Else
            dgMovimenti.Columns("PrezzoUnitario").Visible = True
            dgMovimenti.Columns("ImportoTotale").Visible = True
            dgMovimenti.Columns("PrzUnitarioIvato").Visible = False
            dgMovimenti.Columns("ImportoTotIvato").Visible = False
        End If

        ' During Load, bitAvviaFiltro is False, so SommaTotali is skipped until the first
        ' FiltraRecord has run.
        If bitAvviaFiltro Then SommaTotali(DSFiltraMovimenti)
    End Sub

    Private Sub txtBarcode_GotFocus(sender As Object, e As EventArgs) Handles txtBarcode.GotFocus
        YellowColor(txtBarcode)
    End Sub

    Private Sub txtBarcode_LostFocus(sender As Object, e As EventArgs) Handles txtBarcode.LostFocus
        WhiteColor(txtBarcode)
    End Sub

End Class
