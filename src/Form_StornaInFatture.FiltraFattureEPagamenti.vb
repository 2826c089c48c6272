Partial Public Class Form_StornaInFatture
    Inherits Form

    ''' <summary>
    ''' Lists one customer's documents, excluding the credit-note type 12, and lets the user offset
    ''' a document's unpaid balance against a credit note or record a payment or a due instalment on
    ''' it. The filter options and date pickers all lead to FIltraFatture, which rebuilds the
    ''' document grid. Entering a grid row (dgDoc_RowEnter) loads that document's totals, the
    ''' customer's default bank and its instalments, and fills the shared fields intIDNominativo and
    ''' intIDTipoDocFattura. btnEseguiOperazione then reads those text boxes and fields and calls
    ''' InserisciPagamento once or twice. RicalcolaResiduoDaStornare finally refreshes the amount
    ''' still available on the credit note.
    ''' </summary>
    Private Sub opzMeseCorrente_Click(sender As Object, e As EventArgs) Handles opzMeseCorrente.Click
        ' Each option handler follows the same pattern: it paints the chosen option blue with
        ' white text and resets the other three, enables the year combo only for opzAnno and the
        ' date panel only for opzDate, then reloads the grid.
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black
        opzMeseCorrente.BackColor = Color.FromArgb(44, 149, 207)
        opzMeseCorrente.ForeColor = Color.White
        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Enabled = False
        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black
        panDateRicerca.Enabled = False
        FIltraFatture()
    End Sub


    ''' <summary>
    ''' FIltraFatture adds no date clause when opzAdOggi is checked, so this option lists every
    ''' document of the customer.
    ''' </summary>
    Private Sub opzAdOggi_Click(sender As Object, e As EventArgs) Handles opzAdOggi.Click
        opzAdOggi.BackColor = Color.FromArgb(44, 149, 207)
        opzAdOggi.ForeColor = Color.White
        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black
        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Enabled = False
        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black
        panDateRicerca.Enabled = False
        FIltraFatture()
    End Sub

    ''' <summary>
    ''' FIltraFatture filters by the year in cmbAnno1. An empty combo becomes year 0, which matches
    ''' no document.
    ''' </summary>
    Private Sub opzAnno_Click(sender As Object, e As EventArgs) Handles opzAnno.Click
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black
        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black
        opzAnno.BackColor = Color.FromArgb(44, 149, 207)
        opzAnno.ForeColor = Color.White
        cmbAnno1.Enabled = True
        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black
        panDateRicerca.Enabled = False
        FIltraFatture()

    End Sub

    ''' <summary>
    ''' FIltraFatture filters on the range stored in the shared DataInizio/DataFine fields, which
    ''' are refreshed from the pickers.
    ''' </summary>
    Private Sub opzDate_Click(sender As Object, e As EventArgs) Handles opzDate.Click
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black
        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black
        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Enabled = False
        opzDate.BackColor = Color.FromArgb(44, 149, 207)
        opzDate.ForeColor = Color.White
        panDateRicerca.Enabled = True
        FIltraFatture()
    End Sub

    Private Sub dteDataInizio_ValueChanged(sender As Object, e As EventArgs) Handles dteDataInizio.ValueChanged
        Call SelezionaRicercaDate()
    End Sub
    Private Sub dteDataFine_ValueChanged(sender As Object, e As EventArgs) Handles dteDataFine.ValueChanged
        Call SelezionaRicercaDate()
    End Sub
    ''' <summary>
    ''' Copies both picker texts into the shared DataInizio/DataFine fields and reloads the grid. It
    ''' exits only when both are Nothing, so changing either date reloads the list even when a
    ''' non-date option is active; the range itself is applied only under opzDate.
    ''' </summary>
    Sub SelezionaRicercaDate()
        DataInizio = dteDataInizio.Text
        DataFine = dteDataFine.Text
        If DataInizio = Nothing And DataFine = Nothing Then
            Exit Sub
        Else
            FIltraFatture()
        End If
    End Sub

    ''' <summary>
    ''' Builds a SELECT on TabDocumenti for the customer in txtIDCliente and binds the result to
    ''' dgDoc. The clauses are appended to a StringBuilder after the fixed customer and type filter.
    ''' </summary>
    Public Sub FIltraFatture()
        Dim strTippFiltro As String
        Dim strNomeCliente As String = Trim(txtCerceXNumDoc.Text)
        Dim intGiorno As Integer = DataNow.Day
        Dim intMese As Integer = DataNow.Month
        Dim intAnno As Integer = DataNow.Year
        ' An empty customer box yields IDAnagrafica 0.
        Dim intIDCliente As Integer = If(Len2(txtIDCliente.Text) <> 0, Convert.ToInt32(txtIDCliente.Text), 0)
        Dim strNumDoc As String
        If Len2(txtNumDoc.Text) <> 0 Then
            strNumDoc = Trim(txtNumDoc.Text)
        Else
            strNumDoc = Nothing
        End If
        ' The range is re-read from the pickers here because the option handlers call this method
        ' directly, without going through SelezionaRicercaDate.
        If panDateRicerca.Visible = True Then
            DataInizio = dteDataInizio.Text
            DataFine = dteDataFine.Text
        End If
        ' The checks run in order, so if several options were checked the last match wins, with
        ' opzAdOggi last. When no option is checked, strTippFiltro stays Nothing and no date
        ' clause is added.
        If opzMeseCorrente.Checked = True Then
            strTippFiltro = "MeseCorr"
        End If
        If opzAnno.Checked = True Then
            strTippFiltro = "PerAnno"
        End If
        If opzDate.Checked = True Then
            strTippFiltro = "PerDate"
        End If
        If opzAdOggi.Checked = True Then
            strTippFiltro = Nothing
        End If
        Dim intAnno1 As Integer = 0
        If Len2(cmbAnno1.Text) <> 0 Then Integer.TryParse(cmbAnno1.Text, intAnno1)
        Dim intWhereRic As New System.Text.StringBuilder
        Select Case strTippFiltro
            Case "MeseCorr"
                ' The current month uses DataNow's month and year. For example, month 3 of year Y
                ' adds "DATEPART(month, DataDocumento) = '3' AND DATEPART(YEAR, DataDocumento) =
                ' 'Y'".
                intWhereRic.Append(" AND DATEPART(month, DataDocumento) = '" & intMese & "' AND DATEPART(YEAR, DataDocumento) = '" & intAnno & "'")
            Case "PerAnno"
                intWhereRic.Append(" AND DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & intAnno1 & "'")
            Case "PerDate"
                intWhereRic.Append(" AND DataDocumento >= '" & FormattaDataISO(DataInizio) & "' AND DataDocumento <= '" & FormattaDataISO(DataFine) & "'")
        End Select
        ' This is a prefix match on Numerazione: typing "FT1" keeps "FT1", "FT12" and "FT100".
        If Len2(txtCerceXNumDoc.Text) <> 0 Then
            intWhereRic.Append(" AND Numerazione LIKE '" & Trim(Apici(txtCerceXNumDoc.Text)) & "%'")
        End If

        ' Type 12 is excluded because it is the type under which the credit-note entries are
        ' written in btnEseguiOperazione.
        Dim strSQL_DOC As String = "SELECT * FROM TabDocumenti WHERE IDAnagrafica = '" & intIDCliente & "' AND TipoDOcumento <> 12 " & intWhereRic.ToString.Substring(0) & " ORDER BY DataDocumento "

        Dim cn As New SqlClient.SqlConnection(strConnServer)
        Dim da As New SqlClient.SqlDataAdapter(strSQL_DOC, cn)
        Dim ds As New DataSet
        cn.Open()
        da.Fill(ds, "TabDocumenti")
        cn.Close()
        dgDoc.AutoGenerateColumns = False
        dgDoc.DataSource = ds
        dgDoc.DataMember = "TabDocumenti"
        ' With no rows, RowEnter never fires to replace the instalment grid, so that grid is
        ' cleared here so it does not keep the previous document's instalments.
        If dgDoc.RowCount = 0 Then
            dgRatePagamenti.DataSource = Nothing
        End If
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub Form_StornaInFatture_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        Call SelezionaDefaultOpzStorno()
    End Sub

    Private Sub cmbAccreditoIn_GotFocus(sender As Object, e As EventArgs) Handles cmbAccreditoIn.GotFocus
        Call YellowColor(cmbAccreditoIn)
    End Sub
    Private Sub cmbAccreditoIn_LostFocus(sender As Object, e As EventArgs) Handles cmbAccreditoIn.LostFocus
        Call WhiteColor(cmbAccreditoIn)
    End Sub

    ''' <summary>
    ''' Choosing Banca fills the company's default bank. Any other value only blanks the combo text
    ''' and leaves txtIDBancaNs as it was. InserisciPagamento ignores txtIDBancaNs unless the method
    ''' is Banca.
    ''' </summary>
    Private Sub cmbAccreditoIn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAccreditoIn.SelectedIndexChanged
        If cmbAccreditoIn.Text = "Banca" Then
            Call BancaPredefinitaAzienda()

        ElseIf cmbAccreditoIn.Text = "Cassa" Then
            cmbNsBanca.Text = Nothing

        Else
            cmbNsBanca.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' IDAnagrafica 0 is the same filter BancaPredefinitaAzienda uses for the company's own banks.
    ''' BancaPredefinitaClienteFornitore passes the customer ID instead.
    ''' </summary>
    Public Sub PopolaBancaNsAzienda()
        Dim intIDAnagrafica As Integer = 0
        Dim dsBanca As DataSet
        dsBanca = SQL_DSTabBanche("WHERE IDAnagrafica = '" & intIDAnagrafica & "' AND IDAzienda = '" & intIDAziendaCorrente & "' ", "Order by NomeBanca")
        cmbNsBanca.DataSource = dsBanca.Tables("TabBanche")
        cmbNsBanca.DisplayMember = "NomeBanca"
        cmbNsBanca.ValueMember = "IDBanca"
    End Sub

    ''' <summary>
    ''' ValueMember is IDModPagamento, which InserisciPagamento reads through SelectedValue to store
    ''' the payment method ID and look up its TipoPagamento.
    ''' </summary>
    Public Sub PopolaModPagamenti()
        Dim dsPagamenti As DataSet
        dsPagamenti = SQL_DSTabModalitaPagamento(Nothing)
        cmbPagamento.DataSource = dsPagamenti.Tables("TabModalitaPagamento")
        cmbPagamento.DisplayMember = "descrizione"
        cmbPagamento.ValueMember = "IDModPagamento"
    End Sub

    ''' <summary>
    ''' The document ID is read from column 0 of the entered row, and the full record is then
    ''' reloaded through SQL_DSTabDocumenti.
    ''' </summary>
    Private Sub dgDoc_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgDoc.RowEnter
        If dgDoc.RowCount = 0 Then
            Exit Sub
        End If
        'Apre doc selezionato
        Dim intIDDoc As Integer = dgDoc.Item(0, e.RowIndex).Value
        Dim DSDatiDoc As DataSet = SQL_DSTabDocumenti(intIDDoc)
        'Imposta totali fattura
        Dim decTotImportoDoc As Decimal
        ' The loop expects one row. With several rows, the last one's values stay in the boxes and
        ' in the shared fields.
        For i As Integer = 0 To DSDatiDoc.Tables(0).Rows.Count - 1
            Dim intIDCliente As Integer = DSDatiDoc.Tables(0).Rows(i)("IDAnagrafica")
            ' intIDNominativo and intIDTipoDocFattura are form-level state. btnEseguiOperazione
            ' reuses intIDTipoDocFattura when it deletes and inserts instalments for this invoice.
            intIDNominativo = DSDatiDoc.Tables(0).Rows(i)("IDAnagrafica")
            txtIDDoc.Text = DSDatiDoc.Tables(0).Rows(i)("IDDocumento")
            txtNumDoc.Text = DSDatiDoc.Tables(0).Rows(i)("Numerazione").ToString
            txtDataDoc.Text = DSDatiDoc.Tables(0).Rows(i)("DataDocumento")
            txtDescrizioneDOc.Text = DSDatiDoc.Tables(0).Rows(i)("DescrizioneDoc").ToString
            decTotImportoDoc = DSDatiDoc.Tables(0).Rows(i)("NettoAPagare")
            intIDTipoDocFattura = DSDatiDoc.Tables(0).Rows(i)("TipoDocumento")
        Next i
        txtIDTipoDoc.Text = intIDTipoDocFattura

        txtImportoDoc.Text = FormatNumber(decTotImportoDoc, SQL_intNumDecTotDoc)
        Dim decTotSaldato As Decimal = SQL_SommaImportoSaldato(intIDDoc)
        ' The residual is the net amount to pay minus what SQL_SommaImportoSaldato returns for the
        ' document. For example, 1000 net with 400 settled shows 600, which btnEseguiOperazione
        ' later compares with the amount entered.
        Dim decSaldoResiduo As Decimal = decTotImportoDoc - decTotSaldato
        txtTotSaldato.Text = FormatNumber(decTotSaldato, SQL_intNumDecTotDoc)
        txtSaldoResiduo.Text = FormatNumber(decSaldoResiduo, SQL_intNumDecTotDoc)
        lblNominativoBancaRif.Text = "Cliente"
        strTipoNominativo = "Cliente"
        ' This fills txtIDBancaNominativo and txtBancaRif, which InserisciPagamento copies into
        ' every new payment.
        Call BancaPredefinitaClienteFornitore(intIDNominativo, Trim(lblNominativoBancaRif.Text)) 'Imposta il conto banca e cliente/fornitore
        Call FiltraPagamenti(intIDTipoDocFattura, intIDDoc)
    End Sub

    Public Sub FiltraPagamenti(intTipoDoc As Integer, intIDDoc As Integer)
        ' The instalments are matched on both document ID and document type, because invoices and
        ' credit notes share TabPagamenti.
        Dim dsPagamenti As DataSet = SQL_DSTabPagamenti("AND IDDocumento = '" & intIDDoc & "' AND TipoDocumento = '" & intTipoDoc & "'", "IDPagamento")
        dgRatePagamenti.AutoGenerateColumns = False
        dgRatePagamenti.DataSource = dsPagamenti
        dgRatePagamenti.DataMember = "TabPagamenti"
    End Sub

    ''' <summary>
    ''' Remembers the grid row index and the payment ID of the entered instalment in hidden text
    ''' boxes.
    ''' </summary>
    Private Sub dgRatePagamenti_RowEnter(sender As Object, e As DataGridViewCellEventArgs)
        If dgRatePagamenti.RowCount = 0 Then
            Exit Sub
        End If
        Dim intIDPagamento As Integer = dgRatePagamenti.Item(0, e.RowIndex).Value
        txtIDRiga.Text = e.RowIndex
        txtIDPagamento.Text = intIDPagamento
    End Sub

    ''' <summary>
    ''' Both txtIDDoc and txtIDNotaAccredito must hold integers, because Convert.ToInt32 throws on
    ''' empty text.
    ''' </summary>
    Private Sub btnEseguiOperazione_Click(sender As Object, e As EventArgs) Handles btnEseguiOperazione.Click
        If dgDoc.RowCount <> 0 Then
            Dim intIDDOc As Integer = Convert.ToInt32(txtIDDoc.Text)
            Dim intIDNotaAcc As Integer = Convert.ToInt32(txtIDNotaAccredito.Text)
            Dim decImportoSaldato As Decimal = SQL_SommaImportoSaldato(intIDDOc)
            Dim decimalSaldoResiduo As Decimal = CDec(txtSaldoResiduo.Text)
            Dim decImportoOperazione As Decimal = Convert.ToDecimal(txtImportoOperazione.Text)
            ' An amount above the residual needs confirmation. For example, 700 against a residual
            ' of 600 prompts the user, and answering No aborts before anything is written.
            If decImportoOperazione <= decimalSaldoResiduo Then
                'Continua
            Else
                If MessageBox.Show("L'importo :" & decImportoOperazione & " è superiore al saldo residuo : " & decimalSaldoResiduo & vbCrLf _
                               & "vuoi proseguire comunque? ", "Conferma Operazione" &
                                   My.Application.Info.Title, MessageBoxButtons.YesNo,
                                  MessageBoxIcon.Question) = DialogResult.No Then
                    Exit Sub
                End If
            End If

            'Storna
            Dim price As String
            ' Storno path: every unpaid instalment of the invoice is deleted first, so the offset
            ' replaces the open schedule instead of adding to it.
            If opzStorno.Checked = True Then
                If MessageBox.Show("Vuoi effettuare lo storno dell'importo " & decimalSaldoResiduo & " non saldato della " & txtDescrizioneDOc.Text & vbCrLf _
                                & "con l'importo di euro " & decImportoOperazione & " della Nota Di Accredito?", "Conferma Operazione" &
                                  My.Application.Info.Title, MessageBoxButtons.YesNo,
                                 MessageBoxIcon.Question) = DialogResult.Yes Then

                    Dim bitSaldato As Boolean = False 'elimina solo i se non saldati
                    SQL_EliminaPagamento($"AND IDDocumento = '{intIDDOc}' AND TipoDocumento = '{intIDTipoDocFattura}' AND Saldato= '{bitSaldato}'")
                    FiltraPagamenti(intIDTipoDocFattura, intIDDOc)

                    'Registra pagamento nella fattura
                    price = "Fuori Cassa\Storno Fattura"
                    ' The invoice receives a settled incoming entry for the positive amount.
                    InserisciPagamento(True, False, True, decImportoOperazione, price, intIDDOc, intIDTipoDocFattura)
                    'Registra pagamento nella nota di accredito
                    price = "Fuori Cassa\Storno Fattura"
                    ' The credit note (type 12) receives a settled outgoing entry for the same
                    ' amount negated. For example, offsetting 150 writes +150 on the invoice and
                    ' -150 on the note.
                    InserisciPagamento(False, True, True, decImportoOperazione * -1, price, intIDNotaAcc, 12)
                    'Aggiorna informazioni acconto aprendo form da Documenti o da PianiRatePagamenti
                    If VerificaFormAperto("Form_Documenti") = True Then
                        Dim form_doc As Form_Documenti = Me.Owner
                        form_doc.FiltraPagamentiCliente(intIDNotaAcc, 12)
                        form_doc.RicalcolaSaldoPagamenti()
                    Else
                        Call RicalcolaResiduoDaStornare(intIDNotaAcc)
                        Exit Sub
                    End If
                End If
            ElseIf opzPagamento.Checked = True Then
                price = cmbAccreditoIn.Text
                InserisciPagamento(True, False, True, decImportoOperazione, price, intIDDOc, intIDTipoDocFattura)
            ElseIf opzScadenza.Checked = True Then
                price = cmbAccreditoIn.Text
                InserisciPagamento(True, False, False, decImportoOperazione, price, intIDDOc, intIDTipoDocFattura)
            End If
            'Ricalcola l'importo da stornare e imposta il nuovo importo da inserire
            Call RicalcolaResiduoDaStornare(intIDNotaAcc)

        End If
    End Sub

    ''' <summary>
    ''' Recomputes what the credit note can still offset. Its payments' ImportoSaldato values are
    ''' negative (see btnEseguiOperazione), so their sum is negated. For example, a note total of
    ''' 300 with entries of -100 and -50 gives 300 - 150 = 150, written to txtImportoOperazione.
    ''' </summary>
    Public Sub RicalcolaResiduoDaStornare(intIDNotaAcc As Integer)
        'INSERIMENTO STORNO
        Dim decTotImpNC As Decimal = Convert.ToDecimal(txtTotImpNC.Text)

        Dim decImportoSaldato As Decimal
        Dim decImportoResiduo As Decimal
        Dim decTotalImportoSaldato As Decimal
        Dim decTotalImportoRaziduo As Decimal
        Dim strLetturaRate = "AND IDDocumento = '" & intIDNotaAcc & "' AND TipoDocumento = 12 "
        Dim ds As DataSet = SQL_DSTabPagamenti(strLetturaRate, Nothing)
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            decImportoSaldato = ds.Tables(0).Rows(i)("ImportoSaldato")
            decImportoResiduo = ds.Tables(0).Rows(i)("ImportoResiduo")
            decTotalImportoSaldato += decImportoSaldato
            decTotalImportoRaziduo += decImportoResiduo
        Next i
        decTotalImportoSaldato *= -1
        decImportoResiduo = decTotImpNC - decTotalImportoSaldato
        txtImportoOperazione.Text = FormatNumber(decImportoResiduo, SQL_intNumDecTotDoc)

    End Sub

    ''' <summary>
    ''' Writes one payment row for a document through SQL_RegistraPagamenti. For a non-credit-note
    ''' document it may also add a cash-journal line, then refreshes the grid and totals. The
    ''' document's paid total is updated for every document type.
    ''' </summary>
    Public Sub InserisciPagamento(bitImpEntrata As Boolean, bitImpUscita As Boolean, bitSaldato As Boolean, valImportoRataSaldato As Decimal, strAccreditoIn As String, intIDDOc As Integer, intTipoDoc As Integer)

        Dim strRateImportoDoc As Decimal = CDec(txtImportoDoc.Text)
        Dim intIDBanca As Integer = If(Len2(txtIDBancaNs.Text) = 0, 0, Convert.ToInt32(txtIDBancaNs.Text))
        Dim intIDBancaNominativo As Integer = If(Len2(txtIDBancaNominativo.Text) = 0, 0, Convert.ToInt32(txtIDBancaNominativo.Text))
        Dim intIDCliente As Integer = If(Len2(txtIDCliente.Text) = 0, 0, Convert.ToInt32(txtIDCliente.Text))
        Dim bitAbbuono As Boolean = False
        Dim intNumGGValImporto As Integer
        Dim strDataScadenzaValImporto As String
        Dim valImportoRata As Decimal
        Dim valScontoRataSaldato As Decimal
        Dim intIDModPagamento As Integer
        Dim strModPagamento As String
        Dim strDataValImporto As String
        Dim strTipoPagamento As String

        intNumGGValImporto = 0
        ' valImportoRata keeps the full amount in every case. For an unsettled instalment, the
        ' settled amount and value date are blanked, so a due instalment of 200 is stored with
        ' amount 200 and settled 0.
        valImportoRata = valImportoRataSaldato
        If bitSaldato = True Then
            strDataValImporto = dteDataPagamento.Text
        ElseIf bitSaldato = False Then
            strDataValImporto = Nothing
            valImportoRataSaldato = Nothing
        End If
        ' With no payment method selected, ID 0 and "Non definito" are stored. Otherwise
        ' TipoPagamento is looked up by the selected ID.
        If Len2(cmbPagamento.Text) = 0 Then
            intIDModPagamento = 0
            strModPagamento = ""
            strTipoPagamento = "Non definito"
        Else
            intIDModPagamento = Convert.ToInt32(cmbPagamento.SelectedValue)
            strModPagamento = cmbPagamento.Text
            strTipoPagamento = cl.sqlScalar_str("SELECT TipoPagamento FROM TabModalitaPagamento WHERE IDModPagamento ='" & intIDModPagamento & "'")
        End If
        strDataScadenzaValImporto = dteDataScadenza.Text
        ' The combo is set to the passed method so the Banca/Cassa test below follows the caller's
        ' choice rather than what the user last picked.
        cmbAccreditoIn.Text = strAccreditoIn
        Dim strBancaRif As String = Trim(txtBancaRif.Text)
        Dim strAccreditoSuNS_Banca As String
        If cmbAccreditoIn.Text = "Banca" Then
            ' For Banca, an empty txtIDBancaNs (the company has no default bank) gives bank ID 0,
            ' as at the top of the method.
            intIDBanca = If(Len2(txtIDBancaNs.Text) = 0, 0, Convert.ToInt32(txtIDBancaNs.Text))
            strAccreditoSuNS_Banca = Trim(txtdescrBancaNs.Text)
        ElseIf cmbAccreditoIn.Text = "Cassa" Then
            intIDBanca = 0
            strAccreditoSuNS_Banca = ""
        Else
            intIDBanca = 0
            strAccreditoSuNS_Banca = ""
        End If
        Dim strMovimentoEntrataUscita As String
        If bitImpEntrata = True Then
            strMovimentoEntrataUscita = "Entrata"
        Else
            strMovimentoEntrataUscita = "Uscita"
        End If
        Dim strNumDoc As String = Trim(txtNumDoc.Text)
        ' The payment is written on the window's customer (and its contact type), as its
        ' cash-journal line below.
        Dim intRifRiparazione As Integer = intIDCliente
        Dim intIDTipoRifDOc As Integer = 0
        intIDTipoRifDOc = SQL_RicavaTipoContatto(intRifRiparazione)
        ' The last payment ID is read before and after the insert. A difference shows that a row
        ' was actually added.
        Dim intPrecIDPagamRegistrato As Integer = SQL_UltimoIDPagamRegistrato(intTipoDoc, intIDDOc)
        Dim bitDescrizioneLibera As Boolean = False
        Dim strDescrizioneImproprio As String = ""
        Dim strDescrizioneLibera As String = ""
        Dim bitAttivaContoCorrente As Boolean = False
        Dim bitCancellato As Boolean = False
        Call SQL_RegistraPagamenti(intIDModPagamento, strModPagamento, strDataScadenzaValImporto, valImportoRata, bitSaldato, bitImpEntrata, bitImpUscita, intTipoDoc, Trim(txtDescrizioneDOc.Text), intIDDOc, strNumDoc, txtDataDoc.Text, strRateImportoDoc, intRifRiparazione, Trim(txtCliente.Text), strAccreditoIn, strDataValImporto, valScontoRataSaldato, valImportoRataSaldato, intNumGGValImporto, bitAbbuono, intIDBanca, intIDBancaNominativo, strAccreditoSuNS_Banca, strBancaRif, intIDTipoRifDOc, bitDescrizioneLibera, strDescrizioneImproprio, strTipoPagamento, bitCancellato, strDescrizioneLibera, bitAttivaContoCorrente, False)
        Dim intIDRata As Integer = SQL_UltimoIDPagamRegistrato(intTipoDoc, intIDDOc)
        'TabPrimaNota
        If intTipoDoc <> 12 Then
            ' A cash-journal line is written only for settled payments on non-credit-note
            ' documents, and never for offset entries.
            If strAccreditoIn <> "Fuori Cassa\Storno Fattura" Then
                If bitSaldato = True Then
                    Dim intNumRata = 0
                    SQL_RegistraPrimaNOtaContabile(strMovimentoEntrataUscita, strDataScadenzaValImporto, Trim(txtDescrizioneDOc.Text), Convert.ToDecimal(txtImportoDoc.Text), strModPagamento, intIDUtenteConnesso, intIDBanca, Trim(txtdescrBancaNs.Text), intAnnoDocumento, intIDDOc, strAccreditoIn, intIDRata, intTipoDoc, intIDCliente, Trim(txtCliente.Text), intNumGGValImporto, valImportoRataSaldato, strTipoPagamento, strDescrizioneImproprio, intNumRata, 0, 0, bitCancellato)
                End If
            End If
            FiltraPagamenti(intTipoDoc, intIDDOc)

            'Verifica e imposta ultimo id inserito
            If intIDRata <> intPrecIDPagamRegistrato Then
                ' The grid was just reloaded, so the last row is taken as the new payment and
                ' selected with the cursor on column 3.
                Dim intIndex As Integer = dgRatePagamenti.Rows.Count - 1
                dgRatePagamenti.Rows(intIndex).Selected = True
                dgRatePagamenti.CurrentCell = dgRatePagamenti.Item(3, intIndex)
            End If

            'Ricalcolo totali
            Dim decTotSaldato As Decimal = SQL_SommaImportoSaldato(intIDDOc)
            ' The residual is recomputed from the amount in txtImportoDoc, so the invoice's totals
            ' reflect the payment just added.
            Dim decSaldoResiduo As Decimal = strRateImportoDoc - decTotSaldato
            txtTotSaldato.Text = FormatNumber(decTotSaldato, SQL_intNumDecTotDoc)
            txtSaldoResiduo.Text = FormatNumber(decSaldoResiduo, SQL_intNumDecTotDoc)
        End If

        Call SQL_AggiornaTotaleSaldatoNeiDoc(intTipoDoc, intIDDOc, If(intTipoDoc = 12, Convert.ToDecimal(txtTotImpNC.Text), strRateImportoDoc))
    End Sub

    ''' <summary>
    ''' Finds the company's bank flagged as default (IDAnagrafica 0), selects it in cmbNsBanca and
    ''' fills txtIDBancaNs and txtdescrBancaNs. bitPredefinito is a String, so the filter compares
    ''' Predefinito with 'True', which SQL Server converts to bit 1.
    ''' </summary>
    Public Sub BancaPredefinitaAzienda()
        Dim bitPredefinito As String
        bitPredefinito = True
        Dim dsBanca As DataSet
        Dim intIDAnagrafica As Integer = 0
        dsBanca = SQL_DSTabBanche("WHERE IDAnagrafica = '" & intIDAnagrafica & "' AND IDAzienda = '" & intIDAziendaCorrente & "' AND Predefinito = '" & bitPredefinito & "' ", "Order by NomeBanca")
        ' With several default banks, the last in NomeBanca order wins. With none, the boxes are
        ' left untouched.
        For i As Integer = 0 To dsBanca.Tables(0).Rows.Count - 1
            Dim intIDArticolo As Integer
            Dim strDescr1 As String
            Dim strDescr2 As String
            If dsBanca.Tables(0).Rows(i)("IDBanca") Is System.DBNull.Value Then
                intIDArticolo = 0
                intIDArticolo = Nothing
                txtIDBancaNs.Text = intIDArticolo
            Else
                intIDArticolo = dsBanca.Tables(0).Rows(i)("IDBanca")
                cmbNsBanca.SelectedValue = intIDArticolo
                txtIDBancaNs.Text = intIDArticolo
            End If
            If dsBanca.Tables(0).Rows(i)("NomeBanca") Is System.DBNull.Value OrElse dsBanca.Tables(0).Rows(i)("NomeBanca") = "" Then
                strDescr1 = ""
            Else
                strDescr1 = dsBanca.Tables(0).Rows(i)("NomeBanca")
            End If
            If dsBanca.Tables(0).Rows(i)("IBAN") Is System.DBNull.Value OrElse dsBanca.Tables(0).Rows(i)("IBAN") = "" Then
                strDescr2 = ""
            Else
                strDescr2 = " iban : " & dsBanca.Tables(0).Rows(i)("IBAN")
            End If
            ' The description is the name followed by " iban : " and the IBAN. An empty IBAN
            ' leaves just the name.
            Dim strDescrBancaRif As String = strDescr1 & strDescr2
            txtdescrBancaNs.Text = strDescr1 & strDescr2
            txtIDBancaNs.Text = intIDArticolo
        Next i
    End Sub

    ''' <summary>
    ''' Same lookup as BancaPredefinitaAzienda but for the given customer's default bank. It sets
    ''' the shared intIDBancaNominativo field and fills txtIDBancaNominativo and txtBancaRif, which
    ''' InserisciPagamento stores on each payment.
    ''' </summary>
    Public Sub BancaPredefinitaClienteFornitore(intIDNominativo As Integer, strTipoNominativo As String)
        Dim bitPredefinito As String
        bitPredefinito = True

        Dim dsBanca As DataSet
        dsBanca = SQL_DSTabBanche("WHERE IDAnagrafica = '" & intIDNominativo & "' AND IDAzienda = '" & intIDAziendaCorrente & "' AND Predefinito = '" & bitPredefinito & "' ", "Order by NomeBanca")
        ' As with the company bank, the last matching row wins, and no matching row leaves the
        ' boxes unchanged.
        For i As Integer = 0 To dsBanca.Tables(0).Rows.Count - 1
            Dim strDescr1 As String
            Dim strDescr2 As String
            If dsBanca.Tables(0).Rows(i)("IDBanca") Is System.DBNull.Value Then
                intIDBancaNominativo = 0
            Else
                intIDBancaNominativo = dsBanca.Tables(0).Rows(i)("IDBanca")
            End If
            If dsBanca.Tables(0).Rows(i)("NomeBanca") Is System.DBNull.Value OrElse dsBanca.Tables(0).Rows(i)("NomeBanca") = "" Then
                strDescr1 = ""
            Else
                strDescr1 = dsBanca.Tables(0).Rows(i)("NomeBanca")
            End If
            If dsBanca.Tables(0).Rows(i)("IBAN") Is System.DBNull.Value OrElse dsBanca.Tables(0).Rows(i)("IBAN") = "" Then
                strDescr2 = ""
            Else
                strDescr2 = " iban : " & dsBanca.Tables(0).Rows(i)("IBAN")
            End If
            txtIDBancaNominativo.Text = intIDBancaNominativo
            txtBancaRif.Text = "" & strDescr1 & strDescr2 & ""
        Next i
    End Sub


End Class
