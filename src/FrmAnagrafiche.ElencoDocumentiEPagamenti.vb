' Fills four grids for the contact in intIDAnagrafica: its documents, its payment instalments, its
' declarations of intent and its stock movements. Each Filtra method builds a WHERE fragment of "
' AND ..." conditions from the on-screen filters, queries, and rebinds its grid. Each one does
' nothing while bitCaricamentoInCorso is set, and it empties its grid when the contact ID is 0.
' Click handlers restyle their option group through EvidenziaOpzioni and then rerun the matching
' Filtra method. Grid double clicks open a document through ApriDocumento by ID and type code.
Partial Public Class FrmAnagrafiche
    Inherits System.Windows.Forms.Form

    'periodo scelto con "Per Date" nelle scadenze e nell'elenco documenti
    Dim dataInizioPagamenti, dataFinePagamenti As Date
    ''' <summary>
    ''' Same for the documents grid. It is read on every later refresh while opzEDCercaPerDate stays
    ''' checked, so the range persists until a new one is confirmed.
    ''' </summary>
    Dim dataInizioDocumenti, dataFineDocumenti As Date

    ''' <summary>
    ''' Evidenzia l'opzione scelta di un gruppo di filtri (azzurro con testo bianco) e riporta le altre
    ''' allo stile normale.
    ''' </summary>
    Sub EvidenziaOpzioni(ByVal ParamArray opzioni() As RadioButton)
        ' Every button passed is restyled, so callers must pass the whole group. A button left out
        ' would keep its old colours after the choice moves elsewhere.
        For Each opz As RadioButton In opzioni
            If opz.Checked Then
                opz.BackColor = coloreOpzioneSelezionata
                opz.ForeColor = Color.White
            Else
                opz.BackColor = Color.Transparent
                opz.ForeColor = Color.Black
            End If
        Next
    End Sub

    ''' <summary>
    ''' Chiede un intervallo di date con FiltraIntervalloDate; False se l'utente annulla.
    ''' </summary>
    Function ChiediIntervalloDate(ByRef dataDa As Date, ByRef dataA As Date) As Boolean
        Dim frmDate As New FiltraIntervalloDate
        frmDate.Owner = Me
        ' On cancel it returns before writing, so the ByRef dates keep whatever range they held
        ' before.
        If frmDate.ShowDialog() <> DialogResult.OK Then Return False
        ' The range is taken from DataInizio and DataFine after the dialog closes, not from the
        ' dialog instance.
        dataDa = DataInizio
        dataA = DataFine
        Return True
    End Function

    ''' <summary>
    ''' Apre il documento con la finestra adatta al suo tipo.
    ''' </summary>
    Sub ApriDocumento(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)
        ' An ID of 0 is rejected with a message before the cursor changes or any window opens.
        If intIDDoc = 0 Then
            MessageBoxAutoClose.Show("Selezionare un documento!", "attenzione")
            Exit Sub
        End If

        ' The Finally block puts the default cursor back even if an opener throws.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Type 2 also passes the result of SQL_RicavaTipoFatt for this document. Any code not
            ' listed here, such as 1, 5, 6, 7, 9, 12 or 14, goes to the sales opener with Nothing
            ' as the last argument.
            Select Case intIDTipoDoc
                Case 2
                    ApriDocumentoDiVendita(Me, intIDDoc, intIDTipoDoc, SQL_RicavaTipoFatt(intIDDoc))
                Case 3
                    ApriFatturaFornitore(Me, intIDDoc)
                Case 8
                    ApriVenditaBanco(Me, intIDDoc)
                Case 10
                    ApriRegFattCarico(Me, intIDDoc, intIDTipoDoc)
                Case 11
                    ApriDDTDaFornitore(Me, intIDDoc)
                Case 13
                    ApriRegNotaAccFornitore(Me, intIDDoc)
                Case 15
                    ApriMovCaricoNonFiscale(Me, intIDDoc, intIDTipoDoc)
                Case 16
                    ApriSkIntervento(Me, intIDDoc, intIDTipoDoc)
                Case 17
                    ApriResoDaCliente(Me, intIDDoc, intIDTipoDoc)
                Case 20
                    ApriDocSpostamentoMagazzino(Me, intIDDoc, False)
                Case 21
                    ApriDocScarico_NonFiscale(Me, intIDDoc, intIDTipoDoc)
                Case Else
                    ApriDocumentoDiVendita(Me, intIDDoc, intIDTipoDoc, Nothing)
            End Select
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#Region "ELENCO DOCUMENTI"

    ''' <summary>
    ''' Documenti del nominativo (TabDocumenti) dei tipi spuntati, nel periodo scelto.
    ''' </summary>
    Public Sub FiltraDocumenti()
        ' The early exit keeps the grid from being rebuilt while the form is still being
        ' populated.
        If bitCaricamentoInCorso Then Exit Sub
        dgElencoDoc.AutoGenerateColumns = False
        If intIDAnagrafica = 0 Then
            dgElencoDoc.DataSource = Nothing
            txtNumFatt.Text = Nothing
            Exit Sub
        End If

        ' Codes are gathered as strings for an IN list. For example, with DDT and sales invoice
        ' checked, the result is "TipoDocumento IN (1,2)".
        Dim tipi As New List(Of String)
        If chkDDT.Checked Then tipi.Add("1")
        If chkFattVendita.Checked Then tipi.Add("2")
        If chkFiltraFattFornitore.Checked Then tipi.Add("3")
        If chkFiltraOrdineAcq.Checked Then tipi.Add("4")
        If chkOrdineVendita.Checked Then tipi.Add("5")
        If chkPreventivo.Checked Then tipi.Add("6")
        If chkFattProforma.Checked Then tipi.Add("7")
        If chkVenditaBanco.Checked Then tipi.Add("8")
        If chkRicFiscale.Checked Then tipi.Add("9")
        ' In a single-line If, both statements after Then are conditional, so this one box adds
        ' types 10 and 15 together.
        If chkFiltraDocCaricoMag.Checked Then tipi.Add("10") : tipi.Add("15")
        If chkFiltraDDTAcquisto.Checked Then tipi.Add("11")
        If chkNotaDiCredito.Checked Then tipi.Add("12")
        If chkFiltraNotaAccreditoForn.Checked Then tipi.Add("13")
        If chkResoAlFornitore.Checked Then tipi.Add("14")
        If chkSkIntervento.Checked Then tipi.Add("16")
        If chkDocScaricoNonFIscale.Checked Then tipi.Add("21")

        ' With nothing checked the grid is emptied and the count shows 0, instead of running a
        ' query with an empty IN ().
        If tipi.Count = 0 Then
            dgElencoDoc.DataSource = Nothing
            txtNumFatt.Text = 0
            Exit Sub
        End If

        Dim sb As New System.Text.StringBuilder
        sb.Append(" AND IDAnagrafica = '" & intIDAnagrafica & "'")
        sb.Append(" AND TipoDocumento IN (" & String.Join(",", tipi) & ")")

        ' The label is hidden first and shown again only for the custom range, so it never shows a
        ' stale range.
        lblDate.Visible = False
        ' Day, month and year are each compared with DATEPART against giornoCorr, intMeseCorr and
        ' intAnnoCorr. opzEDFinoAdOggi matches no branch, so it adds no date condition.
        If opzEDGiornoCorr.Checked Then
            sb.Append(" AND DATEPART(DAY, DataDocumento) = '" & giornoCorr & "' AND DATEPART(month, DataDocumento) = '" & intMeseCorr & "' AND DATEPART(YEAR, DataDocumento) = '" & intAnnoCorr & "'")
        ElseIf opzEDMeseCorrente.Checked Then
            sb.Append(" AND DATEPART(month, DataDocumento) = '" & intMeseCorr & "' AND DATEPART(YEAR, DataDocumento) = '" & intAnnoCorr & "'")
        ElseIf opzEDCercaPerDate.Checked Then
            ' Both bounds are inclusive and sent as ISO strings. The label shows the same range as
            ' dd/MM/yyyy.
            sb.Append(" AND DataDocumento >= '" & FormattaDataISO(dataInizioDocumenti) & "' AND DataDocumento <= '" & FormattaDataISO(dataFineDocumenti) & "'")
            lblDate.Text = "dal " & dataInizioDocumenti.ToString("dd/MM/yyyy") & vbNewLine & "al " & dataFineDocumenti.ToString("dd/MM/yyyy")
            lblDate.Visible = True
        End If

        ' "IDDocumento > 0" gives every appended condition a leading AND to attach to. Rows come
        ' newest first, and ties on date are ordered by the higher ID.
        Dim ds As DataSet = cl._DataSet("SELECT IDDocumento, IDAnagrafica, DescrizioneDoc, DataDocumento, AnnoDocumento, TipoDocumento, TotaleImponibile, TotaleIVA, TotaleIvato " &
                                        "FROM TabDocumenti WHERE IDDocumento > 0 " & sb.ToString & " ORDER BY DataDocumento DESC, IDDocumento DESC", "TabDocumenti")
        dgElencoDoc.DataSource = ds.Tables("TabDocumenti")
        txtNumFatt.Text = ds.Tables("TabDocumenti").Rows.Count
    End Sub

    Private Sub chkTipiDocumento_Click(sender As Object, e As EventArgs) Handles chkDDT.Click, chkFattVendita.Click, chkFiltraFattFornitore.Click, chkFiltraOrdineAcq.Click,
            chkOrdineVendita.Click, chkPreventivo.Click, chkFattProforma.Click, chkVenditaBanco.Click, chkRicFiscale.Click, chkFiltraDocCaricoMag.Click,
            chkFiltraDDTAcquisto.Click, chkNotaDiCredito.Click, chkFiltraNotaAccreditoForn.Click, chkResoAlFornitore.Click, chkSkIntervento.Click, chkDocScaricoNonFIscale.Click
        FiltraDocumenti()
    End Sub

    Private Sub lnkSelTuttiiDoc_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSelTuttiiDoc.LinkClicked
        ' Setting Checked in code does not raise Click, so the sixteen boxes trigger just the
        ' single refresh that follows.
        For Each chk As CheckBox In New CheckBox() {chkDDT, chkFattVendita, chkFiltraFattFornitore, chkFiltraOrdineAcq, chkOrdineVendita, chkPreventivo,
                chkFattProforma, chkVenditaBanco, chkRicFiscale, chkFiltraDocCaricoMag, chkFiltraDDTAcquisto, chkNotaDiCredito, chkFiltraNotaAccreditoForn,
                chkResoAlFornitore, chkSkIntervento, chkDocScaricoNonFIscale}
            chk.Checked = True
        Next
        FiltraDocumenti()
    End Sub

    Private Sub opzPeriodoDocumenti_Click(sender As Object, e As EventArgs) Handles opzEDGiornoCorr.Click, opzEDMeseCorrente.Click, opzEDFinoAdOggi.Click, opzEDCercaPerDate.Click
        ' Only the custom range option opens the dialog. On cancel the selection falls back to
        ' opzEDFinoAdOggi, so the highlighted option matches the unfiltered query.
        If sender Is opzEDCercaPerDate Then
            If ChiediIntervalloDate(dataInizioDocumenti, dataFineDocumenti) = False Then
                opzEDFinoAdOggi.Checked = True
            End If
        End If
        EvidenziaOpzioni(opzEDGiornoCorr, opzEDMeseCorrente, opzEDFinoAdOggi, opzEDCercaPerDate)
        FiltraDocumenti()
    End Sub

    Private Sub dgElencoDoc_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgElencoDoc.CellDoubleClick
        ' A negative row index is the header row.
        If e.RowIndex < 0 Or dgElencoDoc.RowCount = 0 Then Exit Sub
        ' The type code comes from the DataGridViewTextBoxColumn11 cell of the same row. The list
        ' is reloaded after ApriDocumento returns.
        ApriDocumento(DbInteger(dgElencoDoc.Item(IDDocumento.Index, e.RowIndex).Value), DbInteger(dgElencoDoc.Item(DataGridViewTextBoxColumn11.Index, e.RowIndex).Value))
        FiltraDocumenti()
    End Sub

#End Region

#Region "SCADENZE PAGAMENTI"

    ''' <summary>
    ''' Rate di pagamento del nominativo (TabPagamenti) filtrate per stato e periodo; i totali sono
    ''' quelli complessivi del nominativo.
    ''' </summary>
    Public Sub FiltraPagamenti()
        If bitCaricamentoInCorso Then Exit Sub
        dgPagamenti.AutoGenerateColumns = False
        If intIDAnagrafica = 0 Then
            dgPagamenti.DataSource = Nothing
            txtSaldato.Text = Nothing
            txtDaSaldare.Text = Nothing
            Exit Sub
        End If

        Dim sb As New System.Text.StringBuilder
        sb.Append(" AND IDAnagrafica = '" & intIDAnagrafica & "'")
        ' opzSaldateENonSaldate adds no condition, so both paid and unpaid instalments are listed.
        If opzDaSaldare.Checked Then sb.Append(" AND Saldato = 0")
        If opzSaldate.Checked Then sb.Append(" AND Saldato = 1")
        ' The one stored range is applied either to the due date or to the invoice date.
        ' opzAdOggiPag adds no date condition.
        If opzDateScadenzaPag.Checked Then
            sb.Append(" AND DataScadenzaRata >= '" & FormattaDataISO(dataInizioPagamenti) & "' AND DataScadenzaRata <= '" & FormattaDataISO(dataFinePagamenti) & "'")
        ElseIf opzDatePag.Checked Then
            sb.Append(" AND DataFattura >= '" & FormattaDataISO(dataInizioPagamenti) & "' AND DataFattura <= '" & FormattaDataISO(dataFinePagamenti) & "'")
        End If

        ' Rows are ordered by DataScadenzaRata.
        Dim ds As DataSet = SQL_DSTabPagamenti(sb.ToString, "DataScadenzaRata")
        ' When the query returns Nothing, the grid and totals keep their previous contents.
        If ds Is Nothing Then Exit Sub
        dgPagamenti.DataSource = ds.Tables("TabPagamenti")

        ' Totals come from separate per-contact queries, not from the filtered rows, so they do
        ' not change with the status or date filters.
        txtSaldato.Text = FormatNumber(SQL_SommaTotDocSaldatoPerIDAnagrafica(intIDAnagrafica), 2)
        txtDaSaldare.Text = FormatNumber(SQL_SommaTotDocResiduoPerIDAnagrafica(intIDAnagrafica), 2)
    End Sub

    Private Sub opzStatoPagamento_Click(sender As Object, e As EventArgs) Handles opzSaldateENonSaldate.Click, opzDaSaldare.Click, opzSaldate.Click
        EvidenziaOpzioni(opzSaldateENonSaldate, opzDaSaldare, opzSaldate)
        FiltraPagamenti()
    End Sub

    Private Sub opzPeriodoPagamenti_Click(sender As Object, e As EventArgs) Handles opzDateScadenzaPag.Click, opzAdOggiPag.Click, opzDatePag.Click
        ' Both date options open the dialog on every click, including a click on the option
        ' already selected. A cancel falls back to opzAdOggiPag.
        If sender IsNot opzAdOggiPag Then
            If ChiediIntervalloDate(dataInizioPagamenti, dataFinePagamenti) = False Then
                opzAdOggiPag.Checked = True
            End If
        End If
        EvidenziaOpzioni(opzDateScadenzaPag, opzAdOggiPag, opzDatePag)
        FiltraPagamenti()
    End Sub

    Private Sub dgPagamenti_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgPagamenti.CellContentClick
        ' Only a click on the content of the description column opens the document. Clicks
        ' elsewhere in the row are ignored.
        If e.RowIndex < 0 Or e.ColumnIndex <> DescrizioneDoc__.Index Then Exit Sub
        ApriDocumento(DbInteger(dgPagamenti.Item(IDDocumento__.Index, e.RowIndex).Value), DbInteger(dgPagamenti.Item(TipoDocumento___.Index, e.RowIndex).Value))
        FiltraPagamenti()
    End Sub

#End Region

#Region "DICHIARAZIONI DI INTENTO"

    Public Sub FiltraDichiarazioni()
        If bitCaricamentoInCorso Then Exit Sub
        dgDichiarazioni.AutoGenerateColumns = False
        If intIDAnagrafica = 0 Then
            dgDichiarazioni.DataSource = Nothing
            Exit Sub
        End If
        ' Every declaration of the contact is listed, with no other condition.
        Dim ds As DataSet = SQL_DS_DichiarazioneIntento(" AND IDAnagrafica = '" & intIDAnagrafica & "' ")
        dgDichiarazioni.DataSource = ds.Tables("TabDichiarazioneIntento")
    End Sub

    Private Sub cmbTipoValidita_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoValidita.SelectedIndexChanged
        'il plafond serve solo per la dichiarazione valida fino a un importo
        lblPlafond.Visible = (cmbTipoValidita.SelectedIndex = 1)
        txtPlafond.Visible = (cmbTipoValidita.SelectedIndex = 1)
    End Sub

    Private Sub dteDataRicevuta_ValueChanged(sender As Object, e As EventArgs) Handles dteDataRicevuta.ValueChanged
        ' The chosen date is copied into the masked text box, which is what the insert validates
        ' and saves.
        txtDataRicevuta.Text = dteDataRicevuta.Value.ToString("dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Registra la dichiarazione di intento ricevuta: il numero di protocollo si compone di
    ''' protocollo e progressivo separati da "-".
    ''' </summary>
    Private Sub btnInsDichiarazione_Click(sender As Object, e As EventArgs) Handles btnInsDichiarazione.Click, lblInsDichiarazione.Click
        ' Insertion is refused while Registra is True or the contact has no ID yet.
        If Registra = True Or intIDAnagrafica = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il nominativo!", "attenzione")
            Exit Sub
        End If
        If Len2(txtProtocollo.Text) = 0 Or Len2(txtProgressivoProtocollo.Text) = 0 Then
            MessageBoxAutoClose.Show("Inserire il numero di protocollo e il progressivo!", "attenzione")
            txtProtocollo.Focus()
            Exit Sub
        End If
        If Len2(txtAnnoCompetenza.Text) = 0 Then
            MessageBoxAutoClose.Show("Inserire l'anno di competenza!", "attenzione")
            txtAnnoCompetenza.Focus()
            Exit Sub
        End If
        ' The date must both fill the mask and parse as a date.
        If txtDataRicevuta.MaskCompleted = False OrElse IsDate(txtDataRicevuta.Text) = False Then
            MessageBoxAutoClose.Show("Inserire la data di ricevuta!", "attenzione")
            txtDataRicevuta.Focus()
            Exit Sub
        End If
        If cmbTipoValidita.SelectedIndex < 0 Then
            MessageBoxAutoClose.Show("Selezionare il tipo di validità!", "attenzione")
            cmbTipoValidita.Focus()
            Exit Sub
        End If

        ' The plafond stays 0 unless validity index 1 is chosen, so a hidden leftover amount is
        ' never saved.
        Dim valPlafond As Decimal = 0
        If cmbTipoValidita.SelectedIndex = 1 Then valPlafond = DbDecimal(txtPlafond.Text)

        ' Protocol "123" and progressive "4" are trimmed and saved as "123-4". Validity is saved
        ' as the combo text and the date as the text in the box.
        SQL_INSERTInTabDichiarazioneIntento(intIDAnagrafica, Trim(txtAnnoCompetenza.Text), Trim(txtProtocollo.Text) & "-" & Trim(txtProgressivoProtocollo.Text),
                                            cmbTipoValidita.Text, txtDataRicevuta.Text, valPlafond)

        ' Fields are cleared only after a successful call, so failed validation leaves the user's
        ' input in place.
        txtProtocollo.Text = Nothing
        txtProgressivoProtocollo.Text = Nothing
        txtAnnoCompetenza.Text = Nothing
        txtDataRicevuta.Text = ""
        txtPlafond.Text = Nothing
        FiltraDichiarazioni()
    End Sub

    Private Sub dgDichiarazioni_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDichiarazioni.CellClick
        ' Only the delete column reacts, and only after a Yes answer.
        If e.RowIndex < 0 Or e.ColumnIndex <> colElimina.Index Then Exit Sub
        If MessageBox.Show("Confermi l'eliminazione della dichiarazione di intento?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        SQL_DeleteDichiarazioni(DbInteger(dgDichiarazioni.Item(colID.Index, e.RowIndex).Value))
        FiltraDichiarazioni()
    End Sub

    ''' <summary>
    ''' Doppio clic sulla data revoca: la data si aggiorna (vuota per togliere la revoca).
    ''' </summary>
    Private Sub dgDichiarazioni_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDichiarazioni.CellDoubleClick
        If e.RowIndex < 0 Or e.ColumnIndex <> colDataRevoca.Index Then Exit Sub
        ' The prompt is prefilled with today's date from DataNow.
        Dim strData As String = InputBox("Data revoca (gg/mm/aaaa)", My.Application.Info.Title, DataNow.ToString("dd/MM/yyyy"))
        ' An empty answer passes the check and is written as the revocation date. Cancel in
        ' InputBox also yields an empty string.
        If Len2(strData) <> 0 AndAlso IsDate(strData) = False Then
            MessageBoxAutoClose.Show("Data non valida!", "attenzione")
            Exit Sub
        End If
        SQL_UPDATE_DataRevoca(DbInteger(dgDichiarazioni.Item(colID.Index, e.RowIndex).Value), strData)
        FiltraDichiarazioni()
    End Sub

#End Region

#Region "STATISTICHE ARTICOLI"

    ''' <summary>
    ''' Movimenti di magazzino del nominativo nel periodo, filtrati per codice, descrizione e
    ''' categoria. Per un fornitore la quantità è quella caricata, per un cliente quella scaricata.
    ''' </summary>
    Public Sub FiltraVendite()
        If bitCaricamentoInCorso Then Exit Sub
        dgVendite.AutoGenerateColumns = False
        ' The custom date pickers are visible only while the date option is checked.
        panDateRicerca.Visible = opzFiltraXDateVendite.Checked
        If intIDAnagrafica = 0 Then
            dgVendite.DataSource = Nothing
            txtTotvenduto.Text = Nothing
            txtTotImpVend.Text = Nothing
            Exit Sub
        End If

        Dim strQta As String = "Scaricato"
        ' For contact type 2 the loaded quantity is shown, otherwise the unloaded one. The grid
        ' column and the total below both use the same field.
        If intIDTipoContatto = 2 Then strQta = "Caricato"
        Scaricato.DataPropertyName = strQta

        Dim sb As New System.Text.StringBuilder
        sb.Append(" AND IDAnagrafica = '" & intIDAnagrafica & "'")
        ' Code and description are substring matches on the trimmed text, passed through Apici
        ' before going into the LIKE pattern.
        If Len2(txtCodArticolo.Text) <> 0 Then sb.Append(" AND CodiceArticolo LIKE '%" & Apici(Trim(txtCodArticolo.Text)) & "%'")
        If Len2(txtDescrArticolo.Text) <> 0 Then sb.Append(" AND Descrizione LIKE '%" & Apici(Trim(txtDescrArticolo.Text)) & "%'")
        ' A category value of 0 adds no category condition.
        If ValoreCombo(cmbCategoria) <> 0 Then sb.Append(" AND IDcategorie = '" & ValoreCombo(cmbCategoria) & "'")

        ' If none of the three options is checked, no date condition is added.
        If opzGiornoCorrVendite.Checked Then
            sb.Append(" AND DATEPART(DAY, DataOperazione) = '" & giornoCorr & "' AND DATEPART(month, DataOperazione) = '" & intMeseCorr & "' AND DATEPART(YEAR, DataOperazione) = '" & intAnnoCorr & "'")
        ElseIf opzMeseCorrVendite.Checked Then
            sb.Append(" AND DATEPART(month, DataOperazione) = '" & intMeseCorr & "' AND DATEPART(YEAR, DataOperazione) = '" & intAnnoCorr & "'")
        ElseIf opzFiltraXDateVendite.Checked Then
            ' Only the date part of each picker is used, and both bounds are inclusive.
            sb.Append(" AND DataOperazione >= '" & FormattaDataISO(dteDataInizio.Value.Date) & "' AND DataOperazione <= '" & FormattaDataISO(dteDataFine.Value.Date) & "'")
        End If

        Dim ds As DataSet = SQL_DSMovimentazioneArticoli(sb.ToString, "ORDER BY DataOperazione DESC")
        ' The grid binds to the DataSet, with DataMember choosing the table inside it.
        dgVendite.DataSource = ds
        dgVendite.DataMember = "MovimentazioneArticoli"

        ' Unlike the payments grid, these totals are summed from the filtered rows themselves.
        Dim totQta As Decimal = 0
        Dim totImporto As Decimal = 0
        For Each riga As DataRow In ds.Tables("MovimentazioneArticoli").Rows
            totQta = totQta + DbDecimal(riga.Item(strQta))
            totImporto = totImporto + DbDecimal(riga.Item("ImportoTotale"))
        Next
        txtTotvenduto.Text = FormatNumber(totQta, 2)
        ' Quantity always uses 2 decimals, while the amount uses SQL_intNumDecTotDoc decimals.
        txtTotImpVend.Text = FormatNumber(totImporto, SQL_intNumDecTotDoc)
    End Sub

    Private Sub opzPeriodoVendite_Click(sender As Object, e As EventArgs) Handles opzGiornoCorrVendite.Click, opzMeseCorrVendite.Click, opzFiltraXDateVendite.Click
        EvidenziaOpzioni(opzGiornoCorrVendite, opzMeseCorrVendite, opzFiltraXDateVendite)
        FiltraVendite()
    End Sub

    ''' <summary>
    ''' Each keystroke in the code or description boxes reruns the query.
    ''' </summary>
    Private Sub FiltriVendite_Changed(sender As Object, e As EventArgs) Handles txtCodArticolo.TextChanged, txtDescrArticolo.TextChanged,
            cmbCategoria.SelectionChangeCommitted, dteDataInizio.ValueChanged, dteDataFine.ValueChanged
        FiltraVendite()
    End Sub

    Private Sub dgVendite_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgVendite.CellDoubleClick
        If e.RowIndex < 0 Or dgVendite.RowCount = 0 Then Exit Sub
        ' Unlike the other grids, this list is not reloaded after the document is opened.
        ApriDocumento(DbInteger(dgVendite.Item(IDDocumento_.Index, e.RowIndex).Value), DbInteger(dgVendite.Item(IDTipoDoc.Index, e.RowIndex).Value))
    End Sub

#End Region

End Class
