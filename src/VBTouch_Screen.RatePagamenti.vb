Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Windows.Forms

Partial Public Class VBTouch_Screen
    Inherits Form

    ''' <summary>
    ''' Writes one instalment into row numRiga of dgRatePagamenti and then refreshes the totals. An
    ''' index at or past the end appends one new row before filling it, while a smaller index
    ''' overwrites that existing row in place. Besides its parameters, it reads form-level state
    ''' (intIDFattura, intTipoDocumento, intIDCliente, DataDocumento, intIDAziendaCorrente and
    ''' several text boxes), so that state must already describe the current document.
    ''' </summary>
    Public Sub InserisciRateInDataGrid(ByVal numRiga As Integer, ByVal intIDmodPagamento As Integer,
                                       ByVal dataRata As Date, ByVal valImportoRata As Decimal, ByVal strDescrPagamento As String,
                                       ByVal strDescrizioneDocumento As String, ByVal valTotImportoDoc As Decimal, ByVal strAccreditoIn As String, ByVal intIDTipoConto As Integer)
        Try
            ' A negative index is ignored silently: no row is written and the totals are not
            ' recalculated.
            If numRiga < 0 Then Exit Sub

            ' Only one row is appended here. With numRiga equal to Rows.Count, the new row lands
            ' exactly at numRiga.
            If numRiga >= dgRatePagamenti.Rows.Count Then
                dgRatePagamenti.Rows.Add()
            End If

            Dim bitSaldato As Boolean = False
            Dim valImportoSaldato As Decimal = 0
            Dim valImportoResiduo As Decimal = 0
            ' The TipoPagamento text for this mode is stored trimmed in dgTipoPagamento.
            ' ApriFormGestPagamento later reads that column back as the payment description it
            ' passes to the form.
            Dim strTipoPag As String = SafeText(cl.sqlScalar_str("SELECT TipoPagamento FROM TabModalitaPagamento WHERE IDModPagamento = " & intIDmodPagamento)).Trim

            ' Modes flagged for immediate payment are recorded as already settled at insertion
            ' time.
            bitSaldato = SQL_PagamentoImmediato_InTabModalitaPagamento(intIDmodPagamento)

            ' Worked example: a 100 instalment with an immediate mode gives saldato 100, residuo 0
            ' and a payment date equal to the instalment date. Any other mode gives saldato 0,
            ' residuo 100 and no payment date. RicalcolaSaldoPagamenti sums these three values.
            If bitSaldato Then
                dgRatePagamenti.Item("dgDataPagamento", numRiga).Value = dataRata.Date
                valImportoSaldato = valImportoRata
            Else
                ' Leaving the payment date empty matters later: RicalcolaSaldoPagamenti fills the
                ' settle date only from rows that have a dgDataPagamento.
                dgRatePagamenti.Item("dgDataPagamento", numRiga).Value = Nothing
                valImportoSaldato = 0
            End If

            valImportoResiduo = valImportoRata - valImportoSaldato

            dgRatePagamenti.Item("dgIDDocumento", numRiga).Value = intIDFattura
            dgRatePagamenti.Item("dgIDModPagamento", numRiga).Value = intIDmodPagamento
            dgRatePagamenti.Item("dgDataRata", numRiga).Value = dataRata.Date
            dgRatePagamenti.Item("dgImportoRata", numRiga).Value = valImportoRata
            dgRatePagamenti.Item("dgDescrizionePagamento", numRiga).Value = SafeText(strDescrPagamento).Trim
            dgRatePagamenti.Item("dgSaldato", numRiga).Value = bitSaldato
            ' Rows written here are always incoming (Entrata True, Uscita False), so
            ' RicalcolaSaldoPagamenti adds them on the positive side.
            dgRatePagamenti.Item("dgEntrata", numRiga).Value = True
            dgRatePagamenti.Item("dgUscita", numRiga).Value = False
            dgRatePagamenti.Item("dgTipoDocumento", numRiga).Value = intTipoDocumento
            dgRatePagamenti.Item("dgDescrizioneDoc", numRiga).Value = SafeText(strDescrizioneDocumento).Trim
            ' The number is concatenated without separators in the order txtNumDoc, cmbNr2,
            ' txtNumerazAnno.
            dgRatePagamenti.Item("dgNumeroDocumento", numRiga).Value = SafeText(txtNumDoc.Text).Trim & Trim(cmbNr2.Text) & SafeText(txtNumerazAnno.Text).Trim
            dgRatePagamenti.Item("dgImportoDocumento", numRiga).Value = valTotImportoDoc
            dgRatePagamenti.Item("dgIDAnagrafica", numRiga).Value = intIDCliente
            ' Rows from this screen belong to the customer, so the supplier id is always 0.
            dgRatePagamenti.Item("dgIDFornitore", numRiga).Value = 0
            dgRatePagamenti.Item("dgRagSociale", numRiga).Value = SafeText(txtCliente.Text).Trim
            dgRatePagamenti.Item("dgDataFattura", numRiga).Value = DataDocumento.Date
            dgRatePagamenti.Item("dgAccreditoInConto", numRiga).Value = SafeText(strAccreditoIn).Trim
            dgRatePagamenti.Item("dgTipoConto", numRiga).Value = intIDTipoConto
            ' A freshly written row is never marked as blocked.
            dgRatePagamenti.Item("dgBloccato", numRiga).Value = False
            dgRatePagamenti.Item("dgImportoSaldato", numRiga).Value = valImportoSaldato
            dgRatePagamenti.Item("dgImportoResiduo", numRiga).Value = valImportoResiduo
            dgRatePagamenti.Item("dgTipoPagamento", numRiga).Value = strTipoPag

            ''Carica la BANCA associata alla riga in griglia pagamenti'''
            Dim intIDBancaAzienda As Integer = 0
            Dim intIDbancaNominativo As Integer = 0
            Dim strBancaAzienda As String = ""
            Dim strBancaNominativo As String = ""

            ' The company bank is resolved only when the credit target is "Banca", compared
            ' case-insensitively. Otherwise its id stays 0 and its description stays empty.
            If String.Equals(SafeText(strAccreditoIn).Trim, "Banca", StringComparison.OrdinalIgnoreCase) Then
                intIDBancaAzienda = DbInteger(txtIDBancaNs.Text)
                ' An id of 0 in txtIDBancaNs means no company bank is chosen, so the zero id and
                ' empty description are kept.
                If intIDBancaAzienda = 0 Then
                Else
                    ' Name and IBAN are read with two separate queries. The label becomes "name
                    ' iban : IBAN", or just the name when the IBAN is empty.
                    Dim strNomeBancaAzienda As String = SafeText(cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = " & intIDBancaAzienda)).Trim
                    Dim strIban As String = SafeText(cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = " & intIDBancaAzienda)).Trim
                    If strIban <> "" Then
                        strBancaAzienda = (strNomeBancaAzienda & " iban : " & strIban).Trim
                    Else
                        strBancaAzienda = strNomeBancaAzienda
                    End If
                End If
            End If

            ''Carica la BANCA dei dati del cliente þer sapere se deve impostare la banca richieder tramite btnCercaBanca'''

            Dim dsBanca As DataSet = SQL_DSTabBanche("WHERE IDAnagrafica = " & intIDCliente & " AND IDAzienda = " & intIDAziendaCorrente & " AND Predefinito = 1 ",
                                          "ORDER BY NomeBanca")
            ' The customer's default bank (Predefinito = 1) for the current company is loaded
            ' whatever the credit target is. If several rows qualify, the first by NomeBanca wins.
            If dsBanca IsNot Nothing Then
                If dsBanca.Tables.Count > 0 Then
                    ' With no default bank, the customer bank id stays 0 and its description stays
                    ' empty.
                    If dsBanca.Tables(0).Rows.Count > 0 Then
                        Dim r As DataRow = dsBanca.Tables(0).Rows(0)
                        intIDbancaNominativo = DbInteger(r("IDBanca"))
                        Dim strBanca As String = SafeText(r("NomeBanca")).Trim
                        Dim strIban As String = SafeText(r("IBAN")).Trim

                        If strIban <> "" Then
                            strBancaNominativo = (strBanca & " iban : " & strIban).Trim
                        Else
                            strBancaNominativo = strBanca
                        End If
                    End If
                End If
            End If

            ' All four bank columns are written together, after both lookups, so a row always
            ' carries both the company and the customer bank values.
            dgRatePagamenti.Item("dgIDBancaNominativo", numRiga).Value = intIDbancaNominativo
            dgRatePagamenti.Item("dgIDBancaAzienda", numRiga).Value = intIDBancaAzienda
            dgRatePagamenti.Item("dgDescrBancaAzienda", numRiga).Value = strBancaAzienda
            dgRatePagamenti.Item("dgDescrbancaNominativo", numRiga).Value = strBancaNominativo


            ' Totals are refreshed after every insert, so the summary boxes and the paid state
            ' follow the grid.
            RicalcolaSaldoPagamenti()

        Catch ex As Exception
            ' Failures are only reported. The row may already have been appended and partly filled
            ' when the error occurs.
            MessageBox.Show("Errore durante l'inserimento della rata nel dettaglio pagamenti." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore rate pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the current row after a Yes answer, then refreshes the totals.
    ''' </summary>
    Private Sub btnEliminaPagamento_Click(sender As Object, e As EventArgs)
        ' With an empty grid there is nothing to delete, so no confirmation is shown.
        If Me.dgRatePagamenti.RowCount = 0 Then Exit Sub

        If MessageBox.Show("Vuoi eliminare la riga selezionata?" & vbCrLf &
                       "Attenzione: i pagamenti verranno rigenerati in base alla modalità selezionata.",
                       My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            ' The row removed is the one holding the current cell, not necessarily a highlighted
            ' selection.
            Dim numriga As Integer = Me.dgRatePagamenti.CurrentCell.RowIndex
            Me.dgRatePagamenti.Rows.RemoveAt(numriga)
            RicalcolaSaldoPagamenti()
        End If
    End Sub
    ''' <summary>
    ''' Central recalculation that the other methods call after every change. It sums the grid,
    ''' writes the summary boxes, shows the mismatch note, and decides the paid state and settle
    ''' date of the document.
    ''' </summary>
    Public Sub RicalcolaSaldoPagamenti()
        Try
            Dim valSaldato As Decimal = 0
            Dim valResiduo As Decimal = 0
            Dim valImportoAcconto As Decimal = 0
            Dim valTotRate As Decimal = 0

            Dim valEntSaldato As Decimal = 0
            Dim valEntResiduo As Decimal = 0
            Dim valTotEnt As Decimal = 0
            Dim valUscSaldato As Decimal = 0
            Dim valUscResiduo As Decimal = 0
            Dim valTotUsc As Decimal = 0

            ' The document total is parsed from the label text and is the reference for the
            ' mismatch warning.
            Dim valTotImportoDoc As Decimal = DbDecimal(lblTotIvato.Text)


            Dim bitAcconto As Boolean
            Dim bitSaldato As Boolean
            Dim bitEntrata As Boolean

            For numRiga As Integer = 0 To dgRatePagamenti.RowCount - 1
                ' The placeholder new row has empty cells and is skipped.
                If dgRatePagamenti.Rows(numRiga).IsNewRow Then Continue For

                ' Down payments are counted by their settled amount, not their instalment amount,
                ' so an unpaid acconto adds 0. This sum ignores the Entrata and Uscita flags.
                bitAcconto = DbBoolean(dgRatePagamenti.Item("dgAcconto", numRiga).Value)
                bitSaldato = DbBoolean(dgRatePagamenti.Item("dgSaldato", numRiga).Value)
                bitEntrata = DbBoolean(dgRatePagamenti.Item("dgEntrata", numRiga).Value)
                Dim bitUscita As Boolean = DbBoolean(dgRatePagamenti.Item("dgUscita", numRiga).Value)

                If bitAcconto Then
                    valImportoAcconto += DbDecimal(dgRatePagamenti.Item("dgImportoSaldato", numRiga).Value)
                End If

                ' Worked example: incoming rows of 100 (settled, saldato 100) and 50 (unsettled,
                ' residuo 50) give paid 100, outstanding 50 and a rate total of 150. For a settled
                ' row only its saldato is summed; for an unsettled row only its residuo.
                If bitEntrata Then
                    If bitSaldato Then
                        valEntSaldato += DbDecimal(dgRatePagamenti.Item("dgImportoSaldato", numRiga).Value)
                    Else
                        valEntResiduo += DbDecimal(dgRatePagamenti.Item("dgImportoResiduo", numRiga).Value)
                    End If
                    valTotEnt += DbDecimal(dgRatePagamenti.Item("dgImportoRata", numRiga).Value)

                End If


                ' Outgoing rows are summed the same way and subtracted below. A row flagged both
                ' ways is counted on both sides and cancels out.
                If bitUscita Then
                    If bitSaldato Then
                        valUscSaldato += DbDecimal(dgRatePagamenti.Item("dgImportoSaldato", numRiga).Value)
                    Else
                        valUscResiduo += DbDecimal(dgRatePagamenti.Item("dgImportoResiduo", numRiga).Value)
                    End If
                    valTotUsc += DbDecimal(dgRatePagamenti.Item("dgImportoRata", numRiga).Value)
                End If

            Next

            ' Net figures are incoming minus outgoing. For example, incoming rates of 150 and
            ' outgoing of 20 give a rate total of 130.
            valSaldato = valEntSaldato - valUscSaldato
            valResiduo = valEntResiduo - valUscResiduo
            valTotRate = valTotEnt - valTotUsc

            ' Every summary box uses the decimal count from SQL_intNumDecTotDoc.
            Me.txtTotImportoRate.Text = FormatNumber(valTotRate, SQL_intNumDecTotDoc)
            Me.txtAcconto.Text = FormatNumber(valImportoAcconto, SQL_intNumDecTotDoc)
            Me.txtTotImportoPagamento.Text = FormatNumber(valTotImportoDoc, SQL_intNumDecTotDoc)

            Me.txtSaldato.Text = FormatNumber(valSaldato, SQL_intNumDecTotDoc)
            Me.txtDaSaldare.Text = FormatNumber(valResiduo, SQL_intNumDecTotDoc)

            'Messaggio di avviso automatico
            If valTotRate > valTotImportoDoc Then
                ' Excess case, shown in blue. Example: rates 1050 against a document total of 1000
                ' show "Eccedenza: 50".
                lblNotaRate.Visible = True
                lblNotaRate.Text = "Tot. rate è maggiore del Tot. del documento - Eccedenza: " &
                   FormatNumber(valTotRate - valTotImportoDoc, SQL_intNumDecTotDoc)
                lblNotaRate.ForeColor = Color.Blue
                txtTotImportoRate.ForeColor = Color.Blue
            ElseIf valTotRate < valTotImportoDoc Then
                ' Shortfall case, shown in red, with the missing amount (document total minus
                ' rates).
                lblNotaRate.Visible = True
                lblNotaRate.Text = "Tot. rate è inferiore al Tot. del documento - DIfferenza: " &
                   FormatNumber(valTotImportoDoc - valTotRate, SQL_intNumDecTotDoc)
                lblNotaRate.ForeColor = Color.Red
                txtTotImportoRate.ForeColor = Color.Red
            Else
                ' Exact match hides the note and resets the rate total colour to black.
                lblNotaRate.Text = Nothing
                lblNotaRate.Visible = False
                txtTotImportoRate.ForeColor = Color.Black
            End If


            ' With no rows at all, the paid state, colour and settle date are left as they were.
            If dgRatePagamenti.RowCount = 0 Then Exit Sub

            ' Any outstanding amount of zero or less counts as paid, including a negative one
            ' caused by outgoing rows.
            If valResiduo <= 0 Then
                opzDocSaldato.Checked = True
                panInfoPagDoc.BackColor = Color.LightGreen
                linkModDataSaldoDoc.Visible = True

                ' A settle date already present is kept. Only an empty one is filled in.
                If MaskedDateIsEmpty(txtDataSaldoDoc) Then
                    Dim dataMassimaRata As Date? = Nothing
                    ' Picks the latest payment date among the rows. Rows without a payment date
                    ' are ignored.
                    For Each r As DataGridViewRow In dgRatePagamenti.Rows
                        If r.IsNewRow Then Continue For
                        Dim dataPag As Date? = ToNullableDate(GetGridCellValue(r, "dgDataPagamento"))
                        If dataPag.HasValue Then
                            If Not dataMassimaRata.HasValue OrElse dataPag.Value > dataMassimaRata.Value Then
                                dataMassimaRata = dataPag.Value.Date
                            End If
                        End If
                    Next
                    ' If no row has a payment date, the document is switched back to unpaid even
                    ' though nothing is outstanding.
                    If Not dataMassimaRata.HasValue Then
                        opzDocSaldato.Checked = False
                        panInfoPagDoc.BackColor = Color.Salmon
                        linkModDataSaldoDoc.Visible = False
                        ' Writes the blank mask pattern so the date box shows as empty.
                        txtDataSaldoDoc.Text = "  /  /"
                    Else
                        ' The settle date is written as dd/MM/yyyy text.
                        txtDataSaldoDoc.Text = dataMassimaRata.Value.ToString("dd/MM/yyyy")
                    End If
                End If
            Else
                ' Something is still outstanding, so the unpaid look is restored and the settle
                ' date is cleared.
                opzDocSaldato.Checked = False
                panInfoPagDoc.BackColor = Color.Salmon
                linkModDataSaldoDoc.Visible = False
                txtDataSaldoDoc.Text = "  /  /"
            End If

        Catch ex As Exception
            ' Failures are only reported, so boxes written before the error keep their new values.
            MessageBox.Show("Errore durante il ricalcolo del saldo pagamenti." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore saldo pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Spreads whatever the document total still lacks evenly over the unsettled rows. If nothing
    ''' is left or no unsettled row exists, it deletes the unsettled rows instead, then refreshes
    ''' the totals. The label text is turned into a Decimal by implicit conversion, and there is no
    ''' Try block here.
    ''' </summary>
    Public Sub RIcalcolaRAteNonSaldate()
        Dim totSaldate As Decimal
        Dim totResiduo As Decimal
        Dim valImportoRata As Decimal
        Dim totFattura As Decimal = Me.lblTotIvato.Text
        Dim numRate As Integer = 0

        'Calcola totali rate saldate e conta le non saldate
        For i As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
            ' Rows whose dgSaldato is False count as unsettled. Settled rows add their full
            ' dgImportoRata, not dgImportoSaldato.
            If Me.dgRatePagamenti.Item("dgSaldato", i).Value = False Then
                numRate += 1
            Else
                valImportoRata = Me.dgRatePagamenti.Item("dgImportoRata", i).Value
                totSaldate += valImportoRata
            End If
        Next

        ' Worked example: total 1000, settled 300 and three unsettled rows give residuo 700, so
        ' each unsettled row gets 700 / 3 = 233.333… with no rounding applied here.
        totResiduo = totFattura - totSaldate

        ' A zero or negative residuo, or no unsettled rows, takes the removal branch.
        If totResiduo > 0 And numRate <> 0 Then
            'Suddividi residuo nelle rate da saldare
            Dim importoPerRata = totResiduo / numRate
            For i As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                If Me.dgRatePagamenti.Item("dgSaldato", i).Value = False Then
                    ' dgImportoRata is rewritten and dgImportoResiduo follows it. The other amount
                    ' columns of the row keep their previous values.
                    Me.dgRatePagamenti.Item("dgImportoRata", i).Value = importoPerRata
                    Me.dgRatePagamenti.Item("dgImportoResiduo", i).Value = importoPerRata - DbDecimal(Me.dgRatePagamenti.Item("dgImportoSaldato", i).Value)
                End If
            Next
        Else
            'Pagato in anticipo → Rimuovi le rate non saldate rimaste
            For i As Integer = Me.dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                ' The loop runs backwards, so removing a row never shifts the index of a row not
                ' yet visited.
                If Me.dgRatePagamenti.Item("dgSaldato", i).Value = False Then
                    Me.dgRatePagamenti.Rows.Remove(Me.dgRatePagamenti.Rows(i))
                End If
            Next
        End If

        ' The totals and paid state are refreshed from the redistributed or trimmed grid.
        RicalcolaSaldoPagamenti()
    End Sub
    ''' <summary>
    ''' Opens the insert dialog as a Scadenza, then refreshes the totals once it closes.
    ''' </summary>
    Private Sub btnAggiungiPagamento_Click(sender As Object, e As EventArgs)
        AggiungiAccontoEScadenza("Scadenza")
        RicalcolaSaldoPagamenti()
    End Sub
    ''' <summary>
    ''' Opens the insert dialog as an Acconto, then redistributes the remaining total over the
    ''' unsettled rows.
    ''' </summary>
    Private Sub btnAcconto_Click(sender As Object, e As EventArgs)
        AggiungiAccontoEScadenza("Acconto")
        RIcalcolaRAteNonSaldate()
    End Sub
    ''' <summary>
    ''' Validates the document and opens Form_Pagamento modally in insert mode, filled with the
    ''' document data and current totals. Any tipoPag other than "Scadenza" is handled as an
    ''' Acconto. This method does not refresh the totals itself; the button handlers do that
    ''' afterwards.
    ''' </summary>
    Public Sub AggiungiAccontoEScadenza(tipoPag As String)
        Try

            VerificaInserimentoCliente(Me.txtIDCliente.Text)
            ' A document without article rows is refused with a self-closing message.
            If dgDettagli.RowCount = 0 Then
                MessageBoxAutoClose.Show("Non sono presenti articoli!", "attenzione")
                Exit Sub
            End If

            ' With payment rows present, only an outstanding amount of exactly zero is refused. A
            ' negative outstanding amount passes this check.
            If dgRatePagamenti.RowCount > 0 AndAlso DbDecimal(txtDaSaldare.Text) = 0 Then
                MessageBoxAutoClose.Show("Il documento risulta già saldato!" & vbCrLf &
                                "Non è possibile aggiungere acconti o pagamenti" & vbCrLf & vbCrLf &
                                "Per ulteriori modifiche è necessario modificare " & vbCrLf &
                                "lo stato saldato dei pagamenti già inseriti.", "attenzione")
                Exit Sub
            End If

            Dim frmPagamenti As New Form_Pagamento
            frmPagamenti.Owner = Me
            frmPagamenti.PopolaTipoPagamentoFattPA()
            frmPagamenti.cmbTipoPagamento.Text = Nothing
            Dim bitAcconto As Boolean

            ' The payment-type combo in the form is enabled only for an Acconto.
            If tipoPag = "Scadenza" Then
                frmPagamenti.lblTipoPagamento.Text = "Scadenza"
                frmPagamenti.bitAcconto = False
                frmPagamenti.cmbTipoPagamento.Enabled = False
                bitAcconto = False
            Else
                frmPagamenti.lblTipoPagamento.Text = "Acconto"
                frmPagamenti.bitAcconto = True
                frmPagamenti.cmbTipoPagamento.Enabled = True
                bitAcconto = True
            End If

            Dim idFattura As Integer = DbInteger(txtIDFattura.Text)
            Dim idCliente As Integer = DbInteger(txtIDCliente.Text)
            Dim idFornitore As Integer = 0
            Dim ragSoc As String = SafeText(txtCliente.Text).Trim
            Dim numeroDoc2 As String = ""
            Dim accreditoIn As String = ""
            Dim dataDocInserimento As Date = DataDoc.Value.Date

            Dim dataSaldoDocInizio As Date? = Nothing

            ' An Acconto starts with the document date as its payment date. A Scadenza starts
            ' without one.
            If bitAcconto Then dataSaldoDocInizio = DataDoc.Value.Date

            ' The starting amount is 0. CalcolaRataInizialePerInserimento is called only after
            ' VisualizzaDati has received the totals.
            Dim importoRataInizio As Decimal = 0
            Dim importoSaldato As Decimal = 0
            Dim IdContoCorrispettivo As Integer = 0
            Dim bitEntrata As Boolean = True
            Dim bitUscita As Boolean = False

            Dim IDModPagamento As Integer
            ' The payment mode comes from the document's cmbPagamento, not from any grid row.
            IDModPagamento = DbInteger(cmbPagamento.SelectedValue)

            Dim IDbanca As Integer = DbInteger(txtIDBancaNs.Text)

            accreditoIn = SQL_AccreditoIn_InTabModalitaPagamento(IDModPagamento)

            IdContoCorrispettivo = cl.IDContoPerModalitàPag(IDModPagamento, IDbanca)  'Serve per il corrispettivo

            ' An empty second number part contributes nothing to the number strings.
            If Len2(cmbNr2.Text) = 0 Then
                numeroDoc2 = ""
            Else
                numeroDoc2 = Trim(cmbNr2.Text)
            End If

            ' Worked example: number "12", second part "A" and year text "Y" give numeroDoc1 "12A"
            ' and numDocCompl "12YA".
            Dim numeroDoc1 As String = Trim(txtNumDoc.Text & numeroDoc2)
            Dim annoDoc As String = Trim(txtNumerazAnno.Text)
            Dim numDocCompl As String = Trim(txtNumDoc.Text) & annoDoc & Trim(numeroDoc2)
            Dim dataFattura As Date = DataDoc.Value.Date

            ' strDescrizioneDocumento is a form-level field, so this assignment replaces its value
            ' for the rest of the screen.
            strDescrizioneDocumento = strNomeDocumento & " N° " & numDocCompl & " (" & Trim(txtCliente.Text) & ") - del " & dataFattura.ToString("dd/MM/yyyy")
            '-------------PASSA I DATI'-----------------------------------

            Dim dataSaldoDoc As Date? = ToNullableDate(txtDataSaldoDoc.Text)
            Dim dataVersAssegno As Nullable(Of Date) = Nothing
            Dim assegnoIncassato As Boolean = False

            ' Arguments are positional and must keep this order. The mode string "INSERIMENTO" and
            ' the current summary-box totals are passed, so those boxes should already be up to
            ' date.
            frmPagamenti.VisualizzaDati(idCliente, idFattura, intTipoDocumento, ragSoc, strDescrizioneDocumento, dataFattura, numeroDoc1,
                                        dataDocInserimento, importoRataInizio, IDModPagamento, IdContoCorrispettivo, dataSaldoDocInizio,
                                        accreditoIn, bitAcconto, DbDecimal(txtTotImportoPagamento.Text), "INSERIMENTO", DbDecimal(txtSaldato.Text), DbDecimal(txtDaSaldare.Text), idFornitore, importoSaldato, bitEntrata, bitUscita, dataSaldoDoc, IDbanca, "", Nothing, dataVersAssegno, assegnoIncassato)

            ' In insert mode the amount is editable and the confirm button is captioned
            ' "Inserisci".
            frmPagamenti.txtImportoRata.ReadOnly = False
            frmPagamenti.btnConfermaPagato.Text = "Inserisci"
            frmPagamenti.CalcolaRataInizialePerInserimento()
            ' Execution waits here until the modal dialog closes.
            frmPagamenti.ShowDialog()
            frmPagamenti.Dispose()

        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiunta di acconto/scadenza." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Double-clicking the grid opens the same edit dialog as the modify button.
    ''' </summary>
    Private Sub dgRatePagamenti_DoubleClick(sender As Object, e As EventArgs) Handles dgRatePagamenti.DoubleClick
        ApriFormGestPagamento()
    End Sub
    Private Sub btnModificaPagamento_Click(sender As Object, e As EventArgs)
        ApriFormGestPagamento()
    End Sub
    ''' <summary>
    ''' Opens Form_Pagamento in "MODIFICA" mode for the row holding the current cell. The form is
    ''' filled with that row's cell values and the current totals, and the totals are refreshed
    ''' after it closes.
    ''' </summary>
    Public Sub ApriFormGestPagamento()
        Try
            If dgRatePagamenti.RowCount = 0 Then Exit Sub
            If dgRatePagamenti.CurrentCell Is Nothing Then Exit Sub

            Dim numriga As Integer = dgRatePagamenti.CurrentCell.RowIndex
            ' Guards against a current cell whose row index falls outside the grid.
            If numriga < 0 OrElse numriga >= dgRatePagamenti.RowCount Then Exit Sub

            Dim frmPagamenti As New Form_Pagamento
            frmPagamenti.Owner = Me
            frmPagamenti.PopolaTipoPagamentoFattPA()
            frmPagamenti.cmbTipoPagamento.Text = Nothing
            ' The edited row index is handed to the form as text.
            frmPagamenti.txtNumRiga.Text = numriga.ToString

            Dim idCliente As Integer = DbInteger(txtIDCliente.Text)
            Dim idFornitore As Integer = 0
            Dim ragSoc As String = SafeText(txtCliente.Text).Trim
            Dim idFattura As Integer = DbInteger(txtIDFattura.Text)
            Dim idContoCorrispettivo As Integer = DbInteger(dgRatePagamenti.Item("dgTipoConto", numriga).Value)
            Dim strDescrPagamento As String = SafeText(dgRatePagamenti.Item("dgTipoPagamento", numriga).Value).Trim
            ' A missing or unreadable instalment date falls back to the document date.
            Dim dataRata As Date = If(ToNullableDate(dgRatePagamenti.Item("dgDataRata", numriga).Value).HasValue,
                          ToNullableDate(dgRatePagamenti.Item("dgDataRata", numriga).Value).Value, DataDoc.Value.Date)
            Dim importoRata As Decimal = DbDecimal(dgRatePagamenti.Item("dgImportoRata", numriga).Value)
            Dim IDModPagamento As Integer = DbInteger(dgRatePagamenti.Item("dgIDModPagamento", numriga).Value)
            Dim dataPagamento As Nullable(Of Date) = ToNullableDate(dgRatePagamenti.Item("dgDataPagamento", numriga).Value)
            Dim dataVersAssegno As Nullable(Of Date) = ToNullableDate(dgRatePagamenti.Item("ColDataVersAssegni", numriga).Value)
            Dim accreditoIn As String = SafeText(dgRatePagamenti.Item("dgAccreditoInConto", numriga).Value).Trim
            Dim bitSaldato As Boolean = DbBoolean(dgRatePagamenti.Item("dgSaldato", numriga).Value)
            Dim bitEntrata As Boolean = DbBoolean(dgRatePagamenti.Item("dgEntrata", numriga).Value)
            Dim bitUscita As Boolean = DbBoolean(dgRatePagamenti.Item("dgUscita", numriga).Value)
            Dim valImportoSaldato As Decimal = DbDecimal(dgRatePagamenti.Item("dgImportoSaldato", numriga).Value)
            Dim assegnoIncassato As Boolean = DbBoolean(dgRatePagamenti.Item("ColAssegnoIncassato", numriga).Value)
            Dim note As String = SafeText(dgRatePagamenti.Item("dgNote", numriga).Value)

            ' IDsaldato carries the row's company bank id only when the credit target is "Banca",
            ' and 0 otherwise.
            Dim IDsaldato As Integer = 0
            Dim bitAcconto As Boolean = DbBoolean(dgRatePagamenti.Item("dgAcconto", numriga).Value)
            frmPagamenti.bitAcconto = bitAcconto

            If bitAcconto = False Then
                frmPagamenti.lblTipoPagamento.Text = "Scadenza"
            Else
                frmPagamenti.lblTipoPagamento.Text = "Acconto"
            End If

            Dim numeroDoc2 As String = ""
            ' The number strings are built exactly as in AggiungiAccontoEScadenza.
            If Len2(cmbNr2.Text) = 0 Then
                numeroDoc2 = ""
            Else
                numeroDoc2 = Trim(cmbNr2.Text)
            End If

            Dim numeroDoc1 As String = Trim(txtNumDoc.Text & numeroDoc2)
            Dim annoDoc As String = Trim(txtNumerazAnno.Text)
            Dim numDocCompl As String = Trim(txtNumDoc.Text) & annoDoc & Trim(numeroDoc2)
            Dim dataFattura As Date = DataDoc.Value.Date

            strDescrizioneDocumento = strNomeDocumento & " N° " & numDocCompl & " (" & Trim(txtCliente.Text) & ") - del " & dataFattura.ToString("dd/MM/yyyy")

            Dim dataSaldoDoc As Nullable(Of Date) = ToNullableDate(txtDataSaldoDoc.Text)

            ' The comparison is case-insensitive, matching the one in InserisciRateInDataGrid.
            If String.Equals(accreditoIn, "Banca", StringComparison.OrdinalIgnoreCase) Then
                IDsaldato = DbInteger(dgRatePagamenti.Item("dgIDBancaAzienda", numriga).Value)
            End If

            frmPagamenti.VisualizzaDati(idCliente, idFattura, intTipoDocumento, ragSoc, strDescrizioneDocumento, dataFattura, numeroDoc1, dataRata, importoRata, IDModPagamento, idContoCorrispettivo, dataPagamento, accreditoIn, bitSaldato, DbDecimal(txtTotImportoPagamento.Text), "MODIFICA", DbDecimal(txtSaldato.Text), DbDecimal(txtDaSaldare.Text), idFornitore, valImportoSaldato, bitEntrata, bitUscita, dataSaldoDoc, IDsaldato, note, strDescrPagamento, dataVersAssegno, assegnoIncassato)

            frmPagamenti.btnConfermaPagato.Text = "Modifica"
            ' The edit dialog gets a light yellow background and a "Modifica" button.
            frmPagamenti.BackColor = Color.LightYellow
            frmPagamenti.ShowDialog()
            frmPagamenti.Dispose()
            ' Totals are recalculated after every close, whether or not anything was changed.
            RicalcolaSaldoPagamenti()
        Catch ex As Exception
            ' Failures are only reported, and the grid keeps its current rows.
            MessageBox.Show("Errore durante l'apertura della gestione pagamento." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
