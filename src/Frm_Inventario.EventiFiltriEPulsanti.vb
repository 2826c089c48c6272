Imports System.Threading

Partial Public Class Frm_Inventario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the filtered count with no decimals and the stock total with two decimals. The local
    ''' modalitaGiacenza is True for every mode other than MODALITA_GIACENZA_FISICA, so the three
    ''' value labels appear only when the inventory is being valued.
    ''' </summary>
    Private Sub AggiornaEtichetteTotali()
        lblTotFiltrati.Text = _totaleFiltratiInventario.ToString("N0")
        lblGiacenzaTot.Text = _totaleGiacenzaInventario.ToString("N2")

        ' Le etichette di valore vengono nascoste in modalita giacenza.
        Dim modalitaGiacenza = cmbTipoInventario.Text.Trim() <> MODALITA_GIACENZA_FISICA
        Label2.Visible = modalitaGiacenza
        lblLabelTotale.Visible = modalitaGiacenza
        lblTotale.Visible = modalitaGiacenza

        ' In physical stock mode the value text is blanked before returning, so the hidden label
        ' does not keep an amount from the previous mode.
        If Not modalitaGiacenza Then
            lblTotale.Text = String.Empty
            Return
        End If

        ' Accounting mode always shows the VAT-excluded total. AggiornaModalitaInventario unchecks
        ' and disables opzInsPrzIvato in this mode, so the checkbox cannot ask for the
        ' VAT-inclusive amount.
        If cmbTipoInventario.Text.Trim() = MODALITA_INVENTARIO_CONTABILE Then
            Label2.Text = "Valore contabile"
            lblLabelTotale.Text = "IVA esclusa"
            lblTotale.Text = _totaleValoreInventario.ToString("N2")
            Return
        End If

        ' Management mode is the only case where the VAT checkbox chooses between the
        ' VAT-inclusive and VAT-excluded totals.
        Label2.Text = "Valore gestionale"
        If opzInsPrzIvato.Checked Then
            lblLabelTotale.Text = "IVA inclusa"
            lblTotale.Text = _totaleValoreIvatoInventario.ToString("N2")
        Else
            lblLabelTotale.Text = "IVA esclusa"
            lblTotale.Text = _totaleValoreInventario.ToString("N2")
        End If
    End Sub

    ''' <summary>
    ''' Totals are not summed here. The first table of the dataset is handed to
    ''' AggiornaRiepilogoDaDataTable, and then the labels are refreshed. Errors are shown in a
    ''' message box and not rethrown, so the caller keeps running.
    ''' </summary>
    Private Sub SommaTotali(DSInventario As DataSet)
        Try
            ' La verita dei totali arriva dal riepilogo prodotto dal filtro.
            If DSInventario Is Nothing OrElse DSInventario.Tables.Count = 0 Then
                ' A missing dataset or an empty table collection passes Nothing instead of
                ' indexing Tables(0), which would throw on an empty collection.
                AggiornaRiepilogoDaDataTable(Nothing)
            Else
                AggiornaRiepilogoDaDataTable(DSInventario.Tables(0))
            End If

            AggiornaEtichetteTotali()
        Catch ex As Exception

            MessageBox.Show("Errore durante il calcolo dei totali dell'inventario." & ControlChars.NewLine &
                            ex.Message,
                            "Inventario di magazzino",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps digits and character code 8, the backspace key. Every other key is marked handled, so
    ''' the year combo receives only numeric typing.
    ''' </summary>
    Private Sub cmbAnno1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbAnno1.KeyPress
        If Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The end date matters only when the "up to date" option is checked, so changing the date
    ''' otherwise does not requery. bitAvviaFiltro blocks filtering during load and reset.
    ''' </summary>
    Private Sub dteDataFine_ValueChanged(sender As Object, e As EventArgs) Handles dteDataFine.ValueChanged
        If bitAvviaFiltro Then
            If opzFinoAllaData.Checked = True Then
                FiltraRecord(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the end date: a year change re-filters only when the "up to year" option is
    ''' active.
    ''' </summary>
    Private Sub cmbAnno1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnno1.SelectedIndexChanged
        If bitAvviaFiltro Then
            If opzFinoAllAnno.Checked = True Then
                FiltraRecord(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted is raised only by user selection. The SelectedIndex assignments in
    ''' Load therefore do not start a filter here.
    ''' </summary>
    Private Sub cmbMagazzino_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbMagazzino.SelectionChangeCommitted
        If bitAvviaFiltro Then
            FiltraRecord(False)
        End If
    End Sub

    ''' <summary>
    ''' Free-text fields go through the debounce timer, so typing a code runs one query after the
    ''' pause rather than one per keystroke.
    ''' </summary>
    Private Sub txtCodArticolo_TextChanged(sender As Object, e As EventArgs) Handles txtCodArticolo.TextChanged

        ProgrammaFiltroDebounce()
    End Sub

    Private Sub txtBarcode_TextChanged(sender As Object, e As EventArgs) Handles txtBarcode.TextChanged

        ProgrammaFiltroDebounce()
    End Sub

    Private Sub txtDescrizione_TextChanged(sender As Object, e As EventArgs) Handles txtDescrizione.TextChanged

        ProgrammaFiltroDebounce()
    End Sub

    ''' <summary>
    ''' Picking a category from the list filters immediately. Typed text is handled by the debounced
    ''' TextChanged handler below.
    ''' </summary>
    Private Sub cmbCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategoria.SelectedIndexChanged

        If bitAvviaFiltro Then
            FiltraRecord(False)
        End If
    End Sub

    ''' <summary>
    ''' The Focused check limits debouncing to text the user types. Text changed by code or by a
    ''' list selection, which already filters through SelectedIndexChanged, does not schedule a
    ''' second query.
    ''' </summary>
    Private Sub cmbCategoria_TextChanged(sender As Object, e As EventArgs) Handles cmbCategoria.TextChanged

        If bitAvviaFiltro AndAlso cmbCategoria.Focused Then
            ProgrammaFiltroDebounce()
        End If
    End Sub

    Private Sub cmbFornitore_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFornitore.SelectedIndexChanged

        If bitAvviaFiltro Then
            FiltraRecord(False)
        End If
    End Sub

    ''' <summary>
    ''' Same focus rule as the category combo, for the same reason.
    ''' </summary>
    Private Sub cmbFornitore_TextChanged(sender As Object, e As EventArgs) Handles cmbFornitore.TextChanged

        If bitAvviaFiltro AndAlso cmbFornitore.Focused Then
            ProgrammaFiltroDebounce()
        End If
    End Sub

    ''' <summary>
    ''' The stock condition is saved under this form's name before filtering. Load reads it back and
    ''' falls back to "&gt; 0" when nothing was saved.
    ''' </summary>
    Private Sub cmbFiltraGiacenza_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFiltraGiacenza.SelectedIndexChanged

        If bitAvviaFiltro Then
            Call _Agg_StatoCampoTesto("cmbFiltraGiacenza", Me.Name, cmbFiltraGiacenza.Text.Trim())
            FiltraRecord(False)
        End If
    End Sub

    ''' <summary>
    ''' Column visibility is updated even while bitAvviaFiltro is False, because it depends only on
    ''' the selected type and not on fresh data.
    ''' </summary>
    Private Sub cmbTipologiaArticolo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTipologiaArticolo.SelectionChangeCommitted
        ' Le colonne dettaglio varianti possono essere nascoste senza richiamare il filtro dati.
        AggiornaVisibilitaColonneVarianti()
        If bitAvviaFiltro Then
            FiltraRecord(False)
        End If
    End Sub

    ''' <summary>
    ''' Riavvia il temporizzatore che ritarda l'esecuzione del filtro sui campi di testo.
    ''' </summary>
    Private Sub ProgrammaFiltroDebounce()
        ' Stopping and then starting restarts the full interval. A burst of changes therefore
        ' produces a single Tick after the last one. Nothing is scheduled while bitAvviaFiltro is
        ' False.
        If bitAvviaFiltro Then
            _timerFiltroInventario.Stop()
            _timerFiltroInventario.Start()
        End If
    End Sub

    Private Sub _timerFiltroInventario_Tick(sender As Object, e As EventArgs) Handles _timerFiltroInventario.Tick
        ' The timer is stopped before filtering so it fires once per burst and not again on every
        ' interval.
        _timerFiltroInventario.Stop()
        FiltraRecord(False)
    End Sub

    Public Function ContaNumeroRecord() As Integer

        ' Counts every article of the current company with no filter applied. Load shows this
        ' figure in lblTotArticoli as the overall total.
        Return cl._sqlScalar_int($"SELECT COUNT(*) FROM ARTICOLI WHERE IDAzienda = {intIDAziendaCorrente}", Nothing)
    End Function

    Private Sub opzInsPrzIvato_CheckedChanged(sender As Object, e As EventArgs) Handles opzInsPrzIvato.CheckedChanged

        ' Only column and label visibility change. Both the VAT-inclusive and VAT-excluded columns
        ' are already in the grid, so no new query is run.
        SelezionaIvatoNonIvato()
    End Sub
    ''' <summary>
    ''' Gestisce il ridisegno delle colonne monetarie in base alle opzioni di visualizzazione inventario.
    ''' La giacenza resta sempre visibile perche non dipende dalla valorizzazione.
    ''' </summary>
    Private Sub SelezionaIvatoNonIvato()
        ' True for the valuation modes. In physical stock mode all four money columns are hidden,
        ' whatever the checkbox says.
        Dim modalitaValorizzazione = cmbTipoInventario.Text.Trim() <> MODALITA_GIACENZA_FISICA

        ' In valuation modes exactly one column of each pair is visible: the VAT-excluded one when
        ' the checkbox is clear, the VAT-inclusive one when it is checked.
        dgInventario.Columns(nCol_PrzAcqScontato).Visible = modalitaValorizzazione AndAlso Not opzInsPrzIvato.Checked
        dgInventario.Columns(nCol_PrzAcqScontatoIvato).Visible = modalitaValorizzazione AndAlso opzInsPrzIvato.Checked
        dgInventario.Columns(nCol_Valore_Totale).Visible = modalitaValorizzazione AndAlso Not opzInsPrzIvato.Checked
        dgInventario.Columns(nCol_Valore_TotaleIvato).Visible = modalitaValorizzazione AndAlso opzInsPrzIvato.Checked

        ' Totals labels are refreshed here as well, so the columns and the totals always show the
        ' same VAT choice.
        AggiornaEtichetteTotali()
    End Sub

    Private Sub cmbValorizzazione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbValorizzazione.SelectedIndexChanged

        ' _aggiornamentoModalitaInventarioInCorso is True while AggiornaModalitaInventario writes
        ' cmbValorizzazione.Text. This handler then skips the query, and the mode update runs its
        ' own single filter at the end.
        If bitAvviaFiltro AndAlso Not _aggiornamentoModalitaInventarioInCorso Then
            FiltraRecord(False)
        End If
    End Sub

    Private Sub cmbTipoInventario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoInventario.SelectedIndexChanged
        ' Evita cicli ricorsivi quando i controlli cambiano valore per configurazione automatica.
        If Not _aggiornamentoModalitaInventarioInCorso Then
            ' Passing bitAvviaFiltro means a mode set during Load (flag False) configures the
            ' controls without querying.
            AggiornaModalitaInventario(bitAvviaFiltro)
        End If
    End Sub

    Private Sub AggiornaModalitaInventario(Optional avviaFiltro As Boolean = True)
        Try
            ' The flag is set inside Try and cleared in Finally, so an exception cannot leave the
            ' valuation handler permanently blocked.
            _aggiornamentoModalitaInventarioInCorso = True

            Select Case cmbTipoInventario.Text.Trim()
                ' Physical stock shows quantities only, so valuation and VAT are switched off and
                ' the VAT box is forced clear.
                Case MODALITA_GIACENZA_FISICA
                    cmbValorizzazione.Enabled = False
                    opzInsPrzIvato.Checked = False
                    opzInsPrzIvato.Enabled = False
                    Label4.Enabled = False
                ' Accounting mode forces the average-cost criterion and VAT-excluded values, and
                ' the user cannot change either.
                Case MODALITA_INVENTARIO_CONTABILE
                    cmbValorizzazione.Enabled = False
                    cmbValorizzazione.Text = CRITERIO_COSTO_MEDIO
                    opzInsPrzIvato.Checked = False
                    opzInsPrzIvato.Enabled = False
                    Label4.Enabled = True
                ' Management mode re-enables both choices and defaults to last cost when the
                ' criterion is empty.
                Case Else
                    cmbValorizzazione.Enabled = True
                    opzInsPrzIvato.Enabled = True
                    Label4.Enabled = True

                    If Len2(cmbValorizzazione.Text) = 0 Then
                        cmbValorizzazione.Text = CRITERIO_ULTIMO_COSTO
                    End If
            End Select

            ' Called explicitly because setting opzInsPrzIvato.Checked raises CheckedChanged only
            ' when the value actually changes. Columns must follow the new mode even when the
            ' checkbox was already clear.
            SelezionaIvatoNonIvato()
        Finally
            _aggiornamentoModalitaInventarioInCorso = False
        End Try

        ' Runs after Finally, so the guard flag is already False when the filter starts.
        If avviaFiltro Then
            FiltraRecord(False)
        End If
    End Sub

    Private Sub AggiornaVisibilitaColonneVarianti()
        ' Nasconde solo le colonne non utili al tipo articolo selezionato.
        Dim mostraColonneVariante = cmbTipologiaArticolo.Text = "Articolo Con Lotti/Scadenze" OrElse cmbTipologiaArticolo.Text = "Articolo con Numero Seriale"
        Dim mostraColonneTaglieColori = cmbTipologiaArticolo.Text = "Articolo Taglie e Colori"

        dgInventario.Columns("SerialeLotto").Visible = mostraColonneVariante
        dgInventario.Columns("Scadenza").Visible = mostraColonneVariante
        dgInventario.Columns("Taglia").Visible = mostraColonneTaglieColori
        dgInventario.Columns("Colore").Visible = mostraColonneTaglieColori
    End Sub
    ''' <summary>
    ''' Relies on the radio button's Checked already being updated when Click fires. The year combo
    ''' is shown only for "up to year" and the date panel only for "up to date".
    ''' </summary>
    Private Sub ImpostaAspettoPeriodo(selezionata As RadioButton)
        ' Riporta tutti i radio pulsanti allo stato base prima di evidenziare quello scelto.
        For Each radio In {opzFinoAdOggi, opzFinoAlMeseScorso, opzFinoAllAnno, opzFinoAllaData}
            radio.BackColor = Color.Transparent
            radio.ForeColor = Color.Black
        Next

        selezionata.BackColor = Color.FromArgb(44, 149, 207)
        selezionata.ForeColor = Color.White

        cmbAnno1.Visible = opzFinoAllAnno.Checked
        cmbAnno1.Enabled = opzFinoAllAnno.Checked
        panDateRicerca.Visible = opzFinoAllaData.Checked
    End Sub

    ''' <summary>
    ''' Each period option writes its own keyword into txtFiltraPeriodo before filtering, so the
    ''' filter sees the new period.
    ''' </summary>
    Private Sub opzFinoAdOggi_Click(sender As Object, e As EventArgs) Handles opzFinoAdOggi.Click
        txtFiltraPeriodo.Text = "FiltraAdOggi"
        ImpostaAspettoPeriodo(opzFinoAdOggi)
        If bitAvviaFiltro Then FiltraRecord(False)
    End Sub

    Private Sub opzFinoAlMeseScorso_Click(sender As Object, e As EventArgs) Handles opzFinoAlMeseScorso.Click

        txtFiltraPeriodo.Text = "FiltraFinoAlMeseScorso"
        ImpostaAspettoPeriodo(opzFinoAlMeseScorso)
        If bitAvviaFiltro Then
            FiltraRecord(False)
        End If
    End Sub

    Private Sub opzFinoAllAnno_Click(sender As Object, e As EventArgs) Handles opzFinoAllAnno.Click

        txtFiltraPeriodo.Text = "FiltraFinoAllAnno"
        ImpostaAspettoPeriodo(opzFinoAllAnno)
        If bitAvviaFiltro Then
            FiltraRecord(False)
        End If
    End Sub

    Private Sub opzFinoAllaData_Click(sender As Object, e As EventArgs) Handles opzFinoAllaData.Click

        txtFiltraPeriodo.Text = "FiltraFinoAllaData"
        ImpostaAspettoPeriodo(opzFinoAllaData)
        If bitAvviaFiltro Then
            FiltraRecord(False)
        End If
    End Sub

    Private Sub chkAttivaPaginazione_Click(sender As Object, e As EventArgs) Handles chkAttivaPaginazione.Click

        ' Pagination is saved and the page is reset to 1 before querying. This runs even when
        ' bitAvviaFiltro is False.
        _Agg_StatoCheckBox("chkAttivaPaginazione", Me.Name, chkAttivaPaginazione.Checked)
        StatoPaginazioneDati(True)
        FiltraRecord(False)
    End Sub

    ''' <summary>
    ''' With pagination off the navigation panel is hidden and the page total is set to 1.
    ''' </summary>
    Private Sub StatoPaginazioneDati(Optional reimpostaPagina As Boolean = True)
        panScrollRecord.Visible = chkAttivaPaginazione.Checked

        If reimpostaPagina Then
            lblPageStart.Text = "1"
        End If

        If Not chkAttivaPaginazione.Checked Then
            lblTotRows.Text = "1"
        End If
    End Sub

    Private Sub CountRows(totaleRecord As Integer)
        ' Without pagination all rows count as one page, or zero pages when nothing matches. The
        ' navigation buttons rely on pageRows for their limits.
        If Not chkAttivaPaginazione.Checked Then
            pageRows = If(totaleRecord > 0, 1, 0)
            lblPageStart.Text = If(totaleRecord > 0, "1", "0")
            lblTotRows.Text = pageRows.ToString()
            Return
        End If

        ' Il totale pagine viene calcolato dai record del filtro e il caricamento resta delegato alla pagina.
        If totaleRecord <= 0 Then
            pageRows = 0
            lblPageStart.Text = "0"
            lblTotRows.Text = "0"
            Return
        End If

        ' Pages hold 100 rows. "/" yields a Double, so Ceiling rounds partial pages up: 250
        ' records give 2.5, which becomes 3 pages. Integer division would drop the last 50 rows.
        pageRows = CInt(Math.Ceiling(totaleRecord / INVENTARIO_RIGHE_PER_PAGINA))

        ' When a narrower filter shrinks the result, the current page is clamped. For example,
        ' page 5 with 250 records falls back to page 3.
        Dim paginaCorrente = RicavaPaginaCorrente()
        If paginaCorrente > pageRows Then
            paginaCorrente = pageRows
            lblPageStart.Text = paginaCorrente.ToString()
        End If

        lblTotRows.Text = pageRows.ToString()
    End Sub

    ''' <summary>
    ''' Paging and returning from dialogs call FiltraRecord(True); filter changes call it with
    ''' False.
    ''' </summary>
    Private Sub btnPrimo_Click(sender As Object, e As EventArgs) Handles btnPrimo.Click
        If pageRows > 0 Then
            lblPageStart.Text = "1"
            FiltraRecord(True)
        End If
    End Sub

    Private Sub btnPrecedente_Click(sender As Object, e As EventArgs) Handles btnPrecedente.Click
        Dim paginaCorrente = RicavaPaginaCorrente()
        ' Page 1 is the lower bound, so no query runs when already on the first page.
        If paginaCorrente > 1 Then
            lblPageStart.Text = (paginaCorrente - 1).ToString()
            FiltraRecord(True)
        End If
    End Sub

    Private Sub btnSuccessivo_Click(sender As Object, e As EventArgs) Handles btnSuccessivo.Click
        Dim paginaCorrente = RicavaPaginaCorrente()
        ' Stops at the last page computed by CountRows and does nothing when there are no pages.
        If pageRows > 0 AndAlso paginaCorrente < pageRows Then
            lblPageStart.Text = (paginaCorrente + 1).ToString()
            FiltraRecord(True)
        End If
    End Sub

    Private Sub btnUltimo_Click(sender As Object, e As EventArgs) Handles btnUltimo.Click
        If pageRows > 0 Then
            lblPageStart.Text = pageRows.ToString()
            FiltraRecord(True)
        End If
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

    Private Sub btnSpostaInMag_Click(sender As Object, e As EventArgs) Handles btnSpostaInMag.Click
        ' The dialog is modal, so the grid is reloaded only after the transfer window closes,
        ' showing the moved quantities.
        My.Forms.FormSpostaTraMagazzini.ShowDialog()
        FiltraRecord(True)
    End Sub

    Private Sub btnRettiGiacenza_Click(sender As Object, e As EventArgs) Handles btnRettiGiacenza.Click
        Try
            Dim idMagazzino = RicavaIDMagazzinoSelezionato()
            ' An ID of zero or less stands for the all-warehouses choice, for which a stock
            ' correction is refused.
            If idMagazzino <= 0 Then
                MessageBox.Show("La rettifica per tutti i magazzini non è possibile." & ControlChars.NewLine &
                                "Selezionare un magazzino di riferimento.",
                                "Attenzione",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
                Return
            End If

            If dgInventario.CurrentRow Is Nothing Then
                Return
            End If

            ' The article ID is read from the hidden IDArticolo cell of the current row. An ID of
            ' zero or less aborts without a message.
            Dim idArticolo = DbInteger(dgInventario.CurrentRow.Cells("IDArticolo").Value)
            If idArticolo <= 0 Then
                Return
            End If

            ' Reloading afterwards makes the grid show the corrected stock.
            AperturaForm.visRettificaQta(Me, idMagazzino, idArticolo)
            FiltraRecord(True)
        Catch ex As Exception

            MessageBox.Show("Errore durante l'apertura della rettifica di giacenza." & ControlChars.NewLine &
                            ex.Message,
                            "Rettifica giacenza",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btStampa_Click(sender As Object, e As EventArgs) Handles btStampa.Click
        ' Printing needs at least one filtered row and a stored full query. It receives that SQL,
        ' not the rows currently shown in the grid.
        If _totaleFiltratiInventario > 0 AndAlso Len2(_sqlInventarioCompleto) <> 0 Then
            Try
                Dim descrizioneValorizzazione As String
                ' The print caption follows the mode: physical stock by name, otherwise the cost
                ' criterion, with a VAT-inclusive wording when the checkbox is set.
                If cmbTipoInventario.Text = MODALITA_GIACENZA_FISICA Then
                    descrizioneValorizzazione = MODALITA_GIACENZA_FISICA
                ElseIf cmbValorizzazione.Text = CRITERIO_COSTO_MEDIO Then
                    descrizioneValorizzazione = If(opzInsPrzIvato.Checked, "Costo medio ponderato ivato", CRITERIO_COSTO_MEDIO)
                Else
                    descrizioneValorizzazione = If(opzInsPrzIvato.Checked, "Ultimo costo di acquisto ivato", CRITERIO_ULTIMO_COSTO)
                End If

                Dim frmStampa As New FrmStampaInventario()
                frmStampa.StampaFiltroInventario(_sqlInventarioCompleto, strPeriodoDiRiferimento, opzInsPrzIvato.Checked, descrizioneValorizzazione)
                frmStampa.Show()
            Catch ex As Exception

                MessageBox.Show("Errore durante la preparazione della stampa inventario." & ControlChars.NewLine &
                                ex.Message,
                                "Stampa inventario",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub dgInventario_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgInventario.CellContentClick
        ' A negative RowIndex is a header click and is ignored, as is any index beyond the current
        ' rows.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso e.RowIndex < dgInventario.Rows.Count Then
            Try
                Dim nomeColonna = dgInventario.Columns(e.ColumnIndex).Name
                Dim idArticolo = DbInteger(dgInventario.Rows(e.RowIndex).Cells("IDArticolo").Value)
                If idArticolo <= 0 Then
                    Return
                End If

                If nomeColonna = "colVisMovArticolo" Then
                    ' The article's existence is checked again because grid rows date from the
                    ' last filter and the article may have been deleted since.
                    If cl._sqlScalar_int($"SELECT COUNT(*) FROM ARTICOLI WHERE IDArticolo = {idArticolo}", Nothing) = 0 Then
                        MessageBox.Show("L'articolo selezionato non è più disponibile.",
                                        "Movimenti articolo",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                        Return
                    End If

                    ' Using disposes the movements window once its modal session ends.
                    Using frmMovimenti As New MovimPerMag(idArticolo, False)
                        frmMovimenti.Owner = Me
                        frmMovimenti.ShowDialog(Me)
                    End Using
                    Return
                End If

                If nomeColonna = "Descrizione" Then
                    If cl._sqlScalar_int($"SELECT COUNT(*) FROM ARTICOLI WHERE IDArticolo = {idArticolo}", Nothing) = 0 Then
                        MessageBoxAutoClose.Show("L'articolo non è più disponibile", "Attenzione")
                        Return
                    End If

                    ' The article form opens only for users who pass the privilege check.
                    ' Otherwise the click does nothing.
                    If Not verificaPrivilegi(3, intIDUtenteConnesso) Then
                        Return
                    End If

                    ' AttivaFiltroInCmb is 0 while PopolaComboBox fills the combos and is set to 1
                    ' only afterwards. The article is then loaded and edit mode applied before
                    ' showing.
                    Using frmArticoli As New Form_Articoli() With {
                        .Text = "Anagrafica Articoli - " & My.Application.Info.Title,
                        .Owner = Me,
                        .AttivaFiltroInCmb = 0
                    }
                        frmArticoli.PopolaComboBox()
                        frmArticoli.AttivaFiltroInCmb = 1
                        frmArticoli.ImpostazioniInizialiMagazzino(idArticolo)
                        frmArticoli.FIltraArticolo(idArticolo)
                        frmArticoli.MOdalitaMOdificaInDocumento()
                        frmArticoli.ShowDialog()
                    End Using
                End If
            Catch ex As Exception

                MessageBox.Show("Errore durante l'apertura del dettaglio selezionato." & ControlChars.NewLine &
                                ex.Message,
                                "Inventario di magazzino",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub LinkAnnulla_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkAnnulla.LinkClicked
        ' Filtering is suspended while PulisciCampi and the default "> 0" change many controls, so
        ' their handlers do not each query. One filter runs at the end.
        bitAvviaFiltro = False
        PulisciCampi()
        cmbFiltraGiacenza.Text = "> 0"
        bitAvviaFiltro = True
        FiltraRecord(False)
    End Sub

    Private Sub opzCheIniziaPerCodArt_Click(sender As Object, e As EventArgs) Handles opzCheIniziaPerCodArt.Click
        ' The match mode for the code matters only when a code is typed, so an empty box avoids a
        ' useless query.
        If bitAvviaFiltro AndAlso Len2(txtCodArticolo.Text) <> 0 Then
            FiltraRecord(False)
        End If
    End Sub

    Private Sub opzCheContieneCodArt_Click(sender As Object, e As EventArgs) Handles opzCheContieneCodArt.Click
        If bitAvviaFiltro AndAlso Len2(txtCodArticolo.Text) <> 0 Then
            FiltraRecord(False)
        End If
    End Sub

    Private Sub opzUgualeACodArt_Click(sender As Object, e As EventArgs) Handles opzUgualeACodArt.Click
        If bitAvviaFiltro AndAlso Len2(txtCodArticolo.Text) <> 0 Then
            FiltraRecord(False)
        End If
    End Sub

    Private Sub opzCheiniziaPerDescr_Click(sender As Object, e As EventArgs) Handles opzCheiniziaPerDescr.Click
        ' Same rule for the description match options.
        If bitAvviaFiltro AndAlso Len2(txtDescrizione.Text) <> 0 Then
            FiltraRecord(False)
        End If
    End Sub

    Private Sub opzCheContieneDescr_Click(sender As Object, e As EventArgs) Handles opzCheContieneDescr.Click
        If bitAvviaFiltro AndAlso Len2(txtDescrizione.Text) <> 0 Then
            FiltraRecord(False)
        End If
    End Sub

    Private Sub opzUgualeDescr_Click(sender As Object, e As EventArgs) Handles opzUgualeDescr.Click
        If bitAvviaFiltro AndAlso Len2(txtDescrizione.Text) <> 0 Then
            FiltraRecord(False)
        End If
    End Sub

    Private Sub Frm_Inventario_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Maximized state is restored from a saved setting. Variant columns are set here, once the
        ' grid and combos are in place after Load.
        If _VisStatoCheckBox("chkMaxInventario", "") Then
            WindowState = FormWindowState.Maximized
        End If
        AggiornaVisibilitaColonneVarianti()
    End Sub

    Private Sub Frm_Inventario_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Stopping and disposing the timer keeps a pending Tick from filtering a closed form.
        _timerFiltroInventario.Stop()
        _timerFiltroInventario.Dispose()
        ' Atomically changing _idRichiestaInventario means any request started before closing no
        ' longer holds the current value.
        Interlocked.Increment(_idRichiestaInventario)
    End Sub

    ''' <summary>
    ''' Runs with bitAvviaFiltro False, so setting combos, texts and checkboxes below starts no
    ''' filter.
    ''' </summary>
    Private Async Sub Frm_Inventario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bitAvviaFiltro = False
            Icon = CType(IconaProgramma(), Icon)

            ' Column indexes are cached by name. SelezionaIvatoNonIvato uses them to toggle the
            ' money columns.
            nCol_IDArticolo = FnumCol(dgInventario, "IDArticolo")
            nCol_IDcategorie = FnumCol(dgInventario, "IDcategorie")
            nCol_CodiceArticolo = FnumCol(dgInventario, "CodiceArticolo")
            nCol_categoria = FnumCol(dgInventario, "categoria")
            nCol_Descrizione = FnumCol(dgInventario, "Descrizione")
            nCol_UM = FnumCol(dgInventario, "UM")
            nCol_DataOperazione = FnumCol(dgInventario, "DataOperazione")
            nCol_Giacenza = FnumCol(dgInventario, "Giacenza")
            nCol_PrzAcqScontato = FnumCol(dgInventario, "PrzAcqScontato")
            nCol_PrzAcqScontatoIvato = FnumCol(dgInventario, "PrzAcqScontatoIvato")
            nCol_Valore_Totale = FnumCol(dgInventario, "Valore_Totale")
            nCol_Valore_TotaleIvato = FnumCol(dgInventario, "Valore_TotaleIvato")
            nCol_IDMagazzino = FnumCol(dgInventario, "IDMagazzino")

            opzInsPrzIvato.Checked = False
            PopolaCategorie()
            PopolacmbFornitore()
            PopolaSceltaMagazzini()
            PulisciCampi()

            ' Restores the saved stock condition, or "> 0" when none was stored.
            If Len2(_VisStatoCampoTesto("cmbFiltraGiacenza", Me.Name)) = 0 Then
                cmbFiltraGiacenza.Text = "> 0"
            Else
                cmbFiltraGiacenza.Text = _VisStatoCampoTesto("cmbFiltraGiacenza", Me.Name)
            End If

            ' Defaults: period up to today, management mode, last cost, pagination on starting at
            ' page 1.
            txtFiltraPeriodo.Text = "FiltraAdOggi"
            cmbTipoInventario.Text = MODALITA_VALORIZZAZIONE_GESTIONALE
            cmbValorizzazione.Text = CRITERIO_ULTIMO_COSTO
            chkAttivaPaginazione.Checked = True
            StatoPaginazioneDati(True)

            ' The default warehouse is matched by its exact name in the combo. When it is missing
            ' or not set, the first entry is used. These programmatic selections raise no
            ' SelectionChangeCommitted.
            Dim idMagazzinoPredef = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
            Dim nomeMagazzino As String
            Dim indiceMagazzino As Integer
            If idMagazzinoPredef > 0 Then
                nomeMagazzino = SQL_RicavaNomeMagazzino(idMagazzinoPredef)
                indiceMagazzino = cmbMagazzino.FindStringExact(nomeMagazzino)
                If indiceMagazzino >= 0 Then
                    cmbMagazzino.SelectedIndex = indiceMagazzino
                ElseIf cmbMagazzino.Items.Count > 0 Then
                    cmbMagazzino.SelectedIndex = 0
                End If
            ElseIf cmbMagazzino.Items.Count > 0 Then
                cmbMagazzino.SelectedIndex = 0
            End If

            lblTotArticoli.Text = ContaNumeroRecord().ToString("N0")

            ' The flag is enabled before the mode update, so its writes to cmbValorizzazione are
            ' held back only by the mode guard. AggiornaModalitaInventario(False) skips its own
            ' query, leaving one awaited filter.
            bitAvviaFiltro = True
            AggiornaModalitaInventario(False)
            Await FiltraRecordAsync(False)
        Catch ex As Exception

            MessageBox.Show("Errore durante l'apertura dell'inventario di magazzino." & ControlChars.NewLine &
                            ex.Message,
                            "Inventario di magazzino",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        Finally
            ' Finally restores the default cursor whether loading succeeded or failed.
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
