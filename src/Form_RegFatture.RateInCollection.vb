Partial Public Class Form_RegFatture
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Genera le rate di pagamento e le inserisce nella griglia delle rate
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InserisciRateInCollection()
        ' Any exception in the steps below is shown in a message box and not rethrown, so the
        ' caller carries on. The grid may then hold only the rows kept or added before the
        ' failure.
        Try
            'Se non devo registrare esco
            If Registra = False Then Exit Sub
            ' Rows are scanned from the last index down to 0, because removing a row shifts the
            ' indexes of the rows after it. Rows flagged dgAcconto (down payments) stay; every
            ' other instalment is rebuilt below.
            Dim k As Integer
            'Eliminazitutto delle rate non acconto
            For k = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                If DbBoolean(dgRatePagamenti.Item("dgAcconto", k).Value) = False Then
                    dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(k))
                End If
            Next

            ' The ScadenzePagamenti collection is emptied before regeneration. This also happens
            ' when the method exits on the next check because no payment mode is selected.
            ScadenzePagamenti.Clear()

            Dim intIDModPag As Integer = DbInteger(cmbPagamento.SelectedValue)
            ' With no payment mode selected, the grid keeps only the down-payment rows and no new
            ' instalment is created.
            If intIDModPag = 0 Then Exit Sub

            ' The amount to spread is the payment total minus the down payment. When the
            ' withholding option is checked, the net to pay replaces the payment total. Example:
            ' net 1000, down payment 200, option checked gives 800 to split.
            Dim decNett As Decimal = DbDecimal(txtNettoAPagare.Text)
            Dim decAcc As Decimal = DbDecimal(txtAcconto.Text)
            Dim decImportoPagato As Decimal = DbDecimal(txtTotImportoPagamento.Text)
            If opzRitenutaAcconto.Checked = True Then
                decImportoPagato = decNett
            End If
            decImportoPagato = decImportoPagato - decAcc

            Dim strNumCCInModPagamento As String = ""
            Dim strDescrPagamento As String = ""
            Dim intIncremGiorni As Integer = 0
            Dim boolGiorniAdd As Boolean = False

            ' Only the first matching payment-mode row is read. If none is found, the account text
            ' and description stay empty and no extra days are added after the end of month.
            Dim dsMod As DataSet = SQL_DSTabModalitaPagamento($"WHERE IDModPagamento = {intIDModPag}")
            If dsMod IsNot Nothing AndAlso dsMod.Tables.Count > 0 AndAlso dsMod.Tables(0).Rows.Count > 0 Then
                With dsMod.Tables(0).Rows(0)
                    strNumCCInModPagamento = SafeText(.Item("AccreditoIn")).Trim
                    strDescrPagamento = SafeText(.Item("descrizione")).Trim
                    boolGiorniAdd = DbBoolean(.Item("opzGiorniAdd"))
                    intIncremGiorni = DbInteger(.Item("nGiorniAdd"))
                End With
            End If

            ' DataDocumento is a form-level value set here from the invoice date. Every due date
            ' below is counted from it.
            DataDocumento = dteDataFattura.Value.Date

            Dim intIDContoPerModPag As Integer = IDContoPerModalitàPag(intIDModPag)
            Dim strDescrizioneDoc As String = DSFiltraDescrDocumento(intTipoDocumento)
            ' Builds the text handed to each instalment row. It reads as: "Reg. " + document
            ' description + " N° " + invoice number + " (" + name + ") del " + invoice date + "
            ' Reg. Doc. N. " + registration number + " effettuato il " + registration date. Both
            ' dates are formatted dd/MM/yyyy.
            Dim strDescrRegPagam As String = "Reg. " &
                strDescrizioneDoc & " N° " & txtNumFatt.Text.Trim &
                " (" & txtNomInModifica.Text.Trim & ")" &
                " del " &
                dteDataFattura.Value.ToString("dd/MM/yyyy") &
                " Reg. Doc. N. " & txtNumDoc.Text &
                " effettuato il " & dteDataRegDoc.Value.ToString("dd/MM/yyyy")

            ' CONTROLLO SE CI SONO RATE CON STESSO ID
            Dim intNRate As Integer = VariabiliGlobali.cl._sqlScalar_int($"SELECT COUNT(*) FROM TabRatePagamenti WHERE IDModPagamento = {intIDModPag}", Nothing)
            ' A payment mode with no rows in TabRatePagamenti produces one instalment for the
            ' whole amount, due on the document date.
            If intNRate = 0 Then
                ' The row count is read before Rows.Add and passed to InserisciRateInDataGrid as
                ' the row to fill.
                Dim intcont As Integer = dgRatePagamenti.Rows.Count
                dgRatePagamenti.Rows.Add()
                InserisciRateInDataGrid(intcont, intIDModPag, DataDocumento.Date, decImportoPagato, strDescrPagamento,
                                        strDescrRegPagam, decImportoPagato, strNumCCInModPagamento, intIDContoPerModPag)
            Else
                ' PER ADESSSO METTO DELLE RATE UGUALI RIPARTITE
                Dim nrate As Integer = intNRate
                ' DisponibilitàIniziale and nrate do not change inside the loop, so every pass
                ' computes the same equal share. Example: 800 over 3 rows gives 266.666… as a
                ' Decimal. CalcolaUltimaRata then receives that share, the 1-based instalment
                ' number and the total, and decides the amount actually stored.
                Dim DisponibilitàIniziale As Decimal = decImportoPagato
                Dim RataMensile1 As Decimal
                Dim rata As Integer = 0

                Dim strcomando As String = $"SELECT * FROM TabRatePagamenti WHERE IDModPagamento = {intIDModPag}"
                Dim strcomando1 As SqlClient.SqlCommand = VariabiliGlobali.cl._command_for_SqlDataReader(strcomando)
                Dim TRP As SqlClient.SqlDataReader = Nothing

                Try
                    ' CloseConnection ties the connection's lifetime to the reader. The Close in
                    ' the Finally block therefore also releases the connection, even when a row
                    ' fails midway.
                    TRP = strcomando1.ExecuteReader(CommandBehavior.CloseConnection)
                    Do While TRP.Read

                        ' One grid row is added per TabRatePagamenti row, in the order the reader
                        ' returns them. No ORDER BY is given.
                        RataMensile1 = (DisponibilitàIniziale / nrate)

                        ' calcolo l'ultima rata secondo il metodo di arrotondamento richiesto
                        Dim FineMese As Boolean = DbBoolean(ReaderValue(TRP, "PagFineMese"))
                        Dim GiorniScad As Integer = DbInteger(ReaderValue(TRP, "nGiorniScad"))
                        Dim DataScadenza As Date
                        ' The due days are divided by 30. When Intero accepts the result, the date
                        ' moves by whole calendar months instead of days. Example: 60 days gives
                        ' 2, so the 10th lands on the 10th two months later, and AddMonths clamps
                        ' the 31st to the last day of a shorter month. 45 days gives 1.5, so
                        ' exactly 45 days are added.
                        Dim diviso As Decimal = (CDec(GiorniScad) / 30)
                        Dim interno As Boolean = Intero(diviso)
                        If interno = True Then
                            DataScadenza = DataDocumento.AddMonths(diviso)
                        Else
                            DataScadenza = DataDocumento.AddDays(GiorniScad)
                        End If

                        ' rata counts the instalments from 1, so CalcolaUltimaRata can recognise
                        ' the last one by comparing it with nrate.
                        rata = rata + 1

                        Dim decRataArr As Decimal = CalcolaUltimaRata(nrate, rata, RataMensile1, DisponibilitàIniziale)


                        ' End of month moves the due date to the last day of its own month. Only
                        ' then are the payment mode's extra days added. Example: a date in the
                        ' middle of a 30-day month becomes the 30th, and with nGiorniAdd = 10 it
                        ' becomes the 10th of the following month.
                        If FineMese = True Then
                            DataScadenza = New Date(DataScadenza.Year, DataScadenza.Month, Date.DaysInMonth(DataScadenza.Year, DataScadenza.Month))
                            If boolGiorniAdd Then
                                DataScadenza = DataScadenza.AddDays(intIncremGiorni)
                            End If
                        End If

                        ' Each generated instalment also receives the full amount to pay,
                        ' decImportoPagato, next to its own share decRataArr.
                        Dim intCont As Integer = dgRatePagamenti.Rows.Count
                        dgRatePagamenti.Rows.Add()
                        InserisciRateInDataGrid(intCont, intIDModPag, DataScadenza.Date, decRataArr, strDescrPagamento,
                                                strDescrRegPagam, decImportoPagato, strNumCCInModPagamento, intIDContoPerModPag)
                    Loop
                Finally
                    If TRP IsNot Nothing Then TRP.Close()
                End Try
            End If
        Catch ex As Exception
            ' The error text in the message box is the exception message only; nothing is logged.
            MessageBox.Show(
                "Errore durante la generazione delle rate di pagamento." & vbCrLf &
                "Dettaglio errore: " & ex.Message,
                "Errore rate pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Calcola il saldo dei pagamenti 
    ''' versato fra Acconto, saldato e rate da saldare
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RicalcolaSaldoPagamenti()
        ' Rebuilds all payment totals from the grid rows alone, so it must run after any row is
        ' added, removed or edited. Errors are shown in a message box and not rethrown.
        Try
            Dim decSaldato As Decimal = 0
            Dim decDaSaldare As Decimal = 0
            Dim decAcconto As Decimal = 0
            Dim decTotale As Decimal = 0

            Dim decTotaleEntrate As Decimal = 0
            Dim decSaldoEntrate As Decimal = 0
            Dim decResiduoEntrate As Decimal = 0

            Dim decTotaleUscite As Decimal = 0
            Dim decSaldoUscite As Decimal = 0
            Dim decResiduoUscite As Decimal = 0

            ' The document amount compared with the instalments is the net to pay. This value is
            ' also written back into the payment-total box further down.
            Dim decImporto As Decimal = DbDecimal(txtNettoAPagare.Text)

            For Each row As DataGridViewRow In dgRatePagamenti.Rows
                ' The placeholder row that the grid shows for user entry is skipped, along with
                ' any missing row.
                If row Is Nothing OrElse row.IsNewRow Then Continue For

                Dim isAcconto As Boolean = DbBoolean(GetGridCellValue(row, "dgAcconto"))
                Dim isSaldato As Boolean = DbBoolean(GetGridCellValue(row, "dgSaldato"))
                Dim isEntrata As Boolean = DbBoolean(GetGridCellValue(row, "dgEntrata"))
                Dim isUscita As Boolean = DbBoolean(GetGridCellValue(row, "dgUscita"))

                Dim decImpScad As Decimal = DbDecimal(GetGridCellValue(row, "dgImportoSaldato"))
                Dim decImpDaSaldare As Decimal = DbDecimal(GetGridCellValue(row, "dgImportoResiduo"))
                Dim decImpRata As Decimal = DbDecimal(GetGridCellValue(row, "dgImportoRata"))

                ' A down-payment row adds its settled amount to the down-payment total. It still
                ' counts under Entrata or Uscita below, according to its own flags.
                If isAcconto Then
                    decAcconto += decImpScad
                End If

                ' Settled rows add their settled amount, unsettled rows add their residual, and
                ' every row adds its full instalment amount to the total. A row flagged both
                ' Entrata and Uscita counts in both sums; a row flagged neither counts only as a
                ' down payment.
                If isEntrata Then
                    If isSaldato Then
                        decSaldoEntrate += decImpScad
                    Else
                        decResiduoEntrate += decImpDaSaldare
                    End If
                    decTotaleEntrate += decImpRata
                End If

                If isUscita Then
                    If isSaldato Then
                        decSaldoUscite += decImpScad
                    Else
                        decResiduoUscite += decImpDaSaldare
                    End If
                    decTotaleUscite += decImpRata
                End If
            Next

            ' Calcolo dei totali da visualizzare
            decSaldato = decSaldoUscite - decSaldoEntrate
            ' Outgoing minus incoming: for a document paid out, settled outgoing 600 and incoming
            ' 0 give a settled total of 600.
            decDaSaldare = decResiduoUscite - decResiduoEntrate
            decTotale = decTotaleUscite - decTotaleEntrate

            txtTotImportoRate.Text = FormatNumber(decTotale, SQL_intNumDecTotDoc)
            ' The outstanding amount shown is the net to pay minus the settled total. It replaces
            ' the figure computed two lines up. Example: net 1000 and settled 600 give 400.
            decDaSaldare = decImporto - decSaldato

            ' AGGIORNO I CONTROLLI GRAFICI
            txtAcconto.Text = FormatNumber(decAcconto, SQL_intNumDecTotDoc)
            txtTotImportoPagamento.Text = FormatNumber(decImporto, SQL_intNumDecTotDoc)
            txtSaldato.Text = FormatNumber(decSaldato, SQL_intNumDecTotDoc)
            txtDaSaldare.Text = FormatNumber(decDaSaldare, SQL_intNumDecTotDoc)

            ' Instalments summing to 1050 on a document of 1000 show "Eccedenza: 50" in blue.
            ' Instalments of 950 show "Differenza: 50" in red. An exact match hides the note and
            ' restores black text.
            If decTotale > decImporto Then
                lblNotaRate.Visible = True
                lblNotaRate.Text = "Tot. rate è maggiore del Tot. del documento" & vbCrLf &
                    "Eccedenza: " & FormatNumber(decTotale - decImporto, SQL_intNumDecTotDoc)

                lblNotaRate.ForeColor = Color.Blue
                txtTotImportoRate.ForeColor = Color.Blue
            ElseIf decTotale < decImporto Then
                lblNotaRate.Visible = True
                lblNotaRate.Text = "Tot. rate è inferiore al Tot. del documento" & vbCrLf &
                    "Differenza: " & FormatNumber(decImporto - decTotale, SQL_intNumDecTotDoc)
                lblNotaRate.ForeColor = Color.Red
                txtTotImportoRate.ForeColor = Color.Red
            Else
                lblNotaRate.Text = ""
                lblNotaRate.Visible = False
                txtTotImportoRate.ForeColor = Color.Black
            End If

            ' With an empty grid the settled flag, panel colour and settle date are left as they
            ' were.
            If dgRatePagamenti.RowCount <> 0 Then

                ' An outstanding amount of zero or less marks the document settled. Overpayment
                ' also counts as settled.
                If decDaSaldare <= 0 Then
                    opzDocSaldato.Checked = True
                    panInfoPagDoc.BackColor = Color.LightGreen
                    linkModDataSaldoDoc.Visible = True

                    ' A settle date already entered is never overwritten. Otherwise the latest
                    ' payment date among the rows is used. Dates on or before 1 January 1900 are
                    ' ignored.
                    If MaskedDateIsEmpty(txtDataSaldoDoc) Then
                        Dim maxDate As Date = New Date(1900, 1, 1)
                        Dim hasValidDate As Boolean = False

                        For Each row As DataGridViewRow In dgRatePagamenti.Rows
                            If row Is Nothing OrElse row.IsNewRow Then Continue For

                            Dim dataScad As Nullable(Of Date) = ToNullableDate(GetGridCellValue(row, "dgDataPagamento"))

                            If dataScad.HasValue Then
                                If dataScad.Value.Date > maxDate Then
                                    maxDate = dataScad.Value.Date
                                    hasValidDate = True
                                End If
                            End If
                        Next

                        ' If no row has a usable payment date, the document goes back to unsettled
                        ' even though nothing is outstanding. A settled document must carry a
                        ' settle date.
                        If Not hasValidDate Then
                            opzDocSaldato.Checked = False
                            panInfoPagDoc.BackColor = Color.Salmon
                            linkModDataSaldoDoc.Visible = False
                            txtDataSaldoDoc.Text = "  /  /"
                        Else
                            txtDataSaldoDoc.Text = maxDate.ToString("dd/MM/yyyy")
                        End If
                    End If
                Else
                    ' Se da saldare maggiore di 0 allora documento non saldato
                    opzDocSaldato.Checked = False
                    panInfoPagDoc.BackColor = Color.Salmon
                    linkModDataSaldoDoc.Visible = False
                    txtDataSaldoDoc.Text = "  /  /"
                End If

            End If

            'RICALCOLO PER LE NC
            RicalcoloSaldoPagamentiNC()

        Catch ex As Exception
            MessageBox.Show(
            "Errore durante il ricalcolo del saldo pagamenti." & vbCrLf &
            "Dettaglio errore: " & ex.Message,
            "Errore pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Rigenera le rate di pagamento e le inserisce nella griglia delle rate
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InserisciRateInCollectionDaPulsante(scelta As Boolean)
        ' Any error is shown in a message box and not rethrown.
        Try
            'Se scelta svuota la griglia, altrimenti elimina solo le rate non saldate
            If scelta Then
                ' scelta = True rebuilds everything from scratch. False keeps the settled rows and
                ' spreads only what is still unpaid.
                dgRatePagamenti.Rows.Clear()
            Else
                Dim k As Integer
                'Elimina le rate non saldate
                For k = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                    If DbBoolean(dgRatePagamenti.Item("dgSaldato", k).Value) = False Then
                        dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(k))
                    End If
                Next
            End If


            ' The down payment kept by the other generator plays no part here. Only the settled
            ' amount shown is deducted, and only when the settled rows were kept.
            ScadenzePagamenti.Clear()

            Dim intIDModPag As Integer = DbInteger(cmbPagamento.SelectedValue)
            If intIDModPag = 0 Then Exit Sub

            Dim decNett As Decimal = DbDecimal(txtNettoAPagare.Text)
            ' Example: payment total 1000, settled 400 and scelta = False leave 600 to split. With
            ' scelta = True the full 1000 is split, because every row was removed.
            Dim decAcc As Decimal = If(scelta,
                decimal.Zero,
                DbDecimal(txtSaldato.Text))
            Dim decImportoPagato As Decimal = DbDecimal(txtTotImportoPagamento.Text)
            If opzRitenutaAcconto.Checked = True Then
                decImportoPagato = decNett
            End If
            decImportoPagato = decImportoPagato - decAcc

            Dim strNumCCInModPagamento As String = ""
            Dim strDescrPagamento As String = ""
            Dim intIncremGiorni As Integer = 0
            Dim boolGiorniAdd As Boolean = False

            ' Payment-mode settings are read as in InserisciRateInCollection. A missing row leaves
            ' empty texts and no extra days.
            Dim dsMod As DataSet = SQL_DSTabModalitaPagamento($"WHERE IDModPagamento = {intIDModPag}")
            If dsMod IsNot Nothing AndAlso dsMod.Tables.Count > 0 AndAlso dsMod.Tables(0).Rows.Count > 0 Then
                With dsMod.Tables(0).Rows(0)
                    strNumCCInModPagamento = SafeText(.Item("AccreditoIn")).Trim
                    strDescrPagamento = SafeText(.Item("descrizione")).Trim
                    boolGiorniAdd = DbBoolean(.Item("opzGiorniAdd"))
                    intIncremGiorni = DbInteger(.Item("nGiorniAdd"))
                End With
            End If

            DataDocumento = dteDataFattura.Value.Date

            Dim intIDContoPerModPag As Integer = IDContoPerModalitàPag(intIDModPag)
            Dim strDescrizioneDoc As String = DSFiltraDescrDocumento(intTipoDocumento)
            Dim strDescrRegPagam As String = "Reg. " &
                strDescrizioneDoc & " N° " & txtNumFatt.Text.Trim &
                " (" & txtNomInModifica.Text.Trim & ")" &
                " del " &
                dteDataFattura.Value.ToString("dd/MM/yyyy") &
                " Reg. Doc. N. " & txtNumDoc.Text &
                " effettuato il " & dteDataRegDoc.Value.ToString("dd/MM/yyyy")

            ' CONTROLLO SE CI SONO RATE CON STESSO ID
            Dim intNRate As Integer = VariabiliGlobali.cl._sqlScalar_int($"SELECT COUNT(*) FROM TabRatePagamenti WHERE IDModPagamento = {intIDModPag}", Nothing)
            ' With no instalment rows for the mode, a single row for the whole remaining amount is
            ' dated on the document date.
            If intNRate = 0 Then
                Dim intcont As Integer = dgRatePagamenti.Rows.Count
                dgRatePagamenti.Rows.Add()
                InserisciRateInDataGrid(intcont, intIDModPag, DataDocumento.Date, decImportoPagato, strDescrPagamento,
                                        strDescrRegPagam, decImportoPagato, strNumCCInModPagamento, intIDContoPerModPag)
            Else
                ' PER ADESSSO METTO DELLE RATE UGUALI RIPARTITE
                Dim nrate As Integer = intNRate
                Dim DisponibilitàIniziale As Decimal = decImportoPagato
                Dim RataMensile1 As Decimal
                Dim rata As Integer = 0

                Dim strcomando As String = $"SELECT * FROM TabRatePagamenti WHERE IDModPagamento = {intIDModPag}"
                Dim strcomando1 As SqlClient.SqlCommand = VariabiliGlobali.cl._command_for_SqlDataReader(strcomando)
                Dim TRP As SqlClient.SqlDataReader = Nothing

                Try
                    ' Closing the reader in the Finally block also closes its connection, because
                    ' of CloseConnection.
                    TRP = strcomando1.ExecuteReader(CommandBehavior.CloseConnection)
                    Do While TRP.Read

                        RataMensile1 = (DisponibilitàIniziale / nrate)

                        Dim FineMese As Boolean = DbBoolean(ReaderValue(TRP, "PagFineMese"))
                        Dim GiorniScad As Integer = DbInteger(ReaderValue(TRP, "nGiorniScad"))
                        Dim DataScadenza As Date
                        ' Due dates follow the same rules as in InserisciRateInCollection. Days
                        ' that divide into whole 30-day units become calendar months; other values
                        ' become plain days; end of month and extra days come last.
                        Dim diviso As Decimal = (CDec(GiorniScad) / 30)
                        Dim interno As Boolean = Intero(diviso)

                        If interno = True Then
                            DataScadenza = DataDocumento.AddMonths(diviso)
                        Else
                            DataScadenza = DataDocumento.AddDays(GiorniScad)
                        End If

                        rata = rata + 1

                        Dim decRataArr As Decimal = CalcolaUltimaRata(nrate, rata, RataMensile1, DisponibilitàIniziale)

                        If FineMese = True Then
                            DataScadenza = New Date(DataScadenza.Year, DataScadenza.Month, Date.DaysInMonth(DataScadenza.Year, DataScadenza.Month))
                            If boolGiorniAdd Then
                                DataScadenza = DataScadenza.AddDays(intIncremGiorni)
                            End If
                        End If

                        ' The row count read before Rows.Add is the index passed for filling.
                        Dim intCont As Integer = dgRatePagamenti.Rows.Count
                        dgRatePagamenti.Rows.Add()
                        InserisciRateInDataGrid(intCont, intIDModPag, DataScadenza.Date, decRataArr, strDescrPagamento,
                                                strDescrRegPagam, decImportoPagato, strNumCCInModPagamento, intIDContoPerModPag)
                    Loop
                Finally
                    If TRP IsNot Nothing Then TRP.Close()
                End Try
            End If
        Catch ex As Exception
            MessageBox.Show(
                "Errore durante la rigenerazione delle rate di pagamento." & vbCrLf &
                "Dettaglio errore: " & ex.Message,
                "Errore rate pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Funzione che registra tutti i pagamenti effettuati
    ''' o saldati nel Datagrid row per row le scrive nel DB 
    ''' e registra in prima nota le rate saldate
    ''' </summary>
    ''' <param name="intIDDoc"></param>
    ''' <param name="strDescrDoc"></param>
    ''' <remarks></remarks>
    Public Sub ScriviNeiPagamenti(intIDDoc As Integer, strDescrDoc As String)
        ' Writes every grid row to the payments table, then posts settled rows to the cash book.
        ' An exception stops the loop; rows already written stay written, and the error is only
        ' shown.
        Try
            Dim decTotImportoDoc As Decimal = DbDecimal(txtTotImportoPagamento.Text)
            ' The contact ID is read from txtIDFornitore and also decides the contact type passed
            ' with every payment.
            Dim intIDContatto As Integer = DbInteger(txtIDFornitore.Text)
            Dim strNDocCollegato As String = txtNumFatt.Text.Trim
            Dim intTipoContatto As Integer = SQL_RicavaTipoContatto(intIDContatto)
            Dim dtDatadocumentoCollegato As Nullable(Of Date) = dteDataFattura.Value.Date

            ' Rows are processed in grid order. Each payment is written before the last ID is read
            ' back, so the cash-book entry can refer to it.
            For i As Integer = 0 To dgRatePagamenti.RowCount - 1
                Dim dgRow As DataGridViewRow = dgRatePagamenti.Rows(i)

                If dgRow Is Nothing OrElse dgRow.IsNewRow Then Continue For

                Dim iIDModPag As Integer = DbInteger(GetGridCellValue(dgRow, "dgIDModPagamento"))
                Dim decImporto As Decimal = DbDecimal(GetGridCellValue(dgRow, "dgImportoRata"))
                Dim strDescrizionePag As String = SafeText(GetGridCellValue(dgRow, "dgDescrizionePagamento"))

                Dim saldato As Boolean = DbBoolean(GetGridCellValue(dgRow, "dgSaldato"))
                Dim Entrata As Boolean = DbBoolean(GetGridCellValue(dgRow, "dgEntrata"))
                Dim Uscita As Boolean = DbBoolean(GetGridCellValue(dgRow, "dgUscita"))

                ' The form-level intTipoDocumento is overwritten with each row's value. After the
                ' loop it holds the last row's type, which other code reading it will see.
                intTipoDocumento = DbInteger(GetGridCellValue(dgRow, "dgTipoDocumento"))
                Dim strDescrContoAccreditoInPre As String = SafeText(GetGridCellValue(dgRow, "dgAccreditoInConto"))
                Dim intTipoContoRow As Integer = DbInteger(GetGridCellValue(dgRow, "dgTipoConto"))
                Dim boolBloccato As Boolean = DbBoolean(GetGridCellValue(dgRow, "dgBloccato"))

                Dim decSaldatoRata As Decimal = DbDecimal(GetGridCellValue(dgRow, "dgImportoSaldato"))
                ' The residual is recomputed from the row's amounts rather than read from the
                ' grid. Example: instalment 500 with 200 settled stores 300.
                Dim decImportoResiduo As Decimal = decImporto - decSaldatoRata

                Dim IDBancaNominativo As Integer = DbInteger(GetGridCellValue(dgRow, "dgIDBancaNominativo"))
                Dim IDBanca As Integer = DbInteger(GetGridCellValue(dgRow, "dgIDBancaAzienda"))
                Dim strDescrBancaAzienda As String = SafeText(GetGridCellValue(dgRow, "dgDescrBancaAzienda"))
                Dim strDescrBancaNominativo As String = SafeText(GetGridCellValue(dgRow, "dgDescrbancaNominativo"))

                Dim dtDatapagamento As Nullable(Of Date) = ToNullableDate(GetGridCellValue(dgRow, "dgDataPagamento"))
                Dim dtDatapagamentoPrevisto As Nullable(Of Date) = ToNullableDate(GetGridCellValue(dgRow, "dgDataRata"))
                Dim dtDataCambioPagamento As Nullable(Of Date) = ToNullableDate(GetGridCellValue(dgRow, "ColDataVersAssegni"))

                ' A row without a due date stops the whole save at that row with a warning. Rows
                ' before it are already in the database; rows after it are not written.
                If Not dtDatapagamentoPrevisto.HasValue Then
                    MessageBox.Show("La rata alla riga " & (i + 1).ToString() & " non ha una data di scadenza valida.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                Dim Acconto As Boolean = DbBoolean(GetGridCellValue(dgRow, "dgAcconto"))
                Dim strNota As String = SafeText(GetGridCellValue(dgRow, "dgNote"))
                Dim strPagAcc As String = If(Acconto, "Acconto ", "")
                Dim strTipoPagamento As String = SafeText(GetGridCellValue(dgRow, "dgTipoPagamento")).Trim
                ' An empty payment type is stored as "Non definito".
                If Len2(strTipoPagamento) = 0 Then strTipoPagamento = "Non definito"

                Dim strStatoAssegno As Boolean = DbBoolean(GetGridCellValue(dgRow, "ColAssegnoIncassato"))
                Dim strStatoSconfino As Boolean = False

                'AGGIORNA I PAGAMENTI IN TabPagamenti
                SQL_RegistraPagamenti(
                    iIDModPag, strDescrizionePag, dtDatapagamentoPrevisto.Value.Date, decImporto, saldato,
                    Entrata, Uscita, intTipoDocumento, strDescrDoc, intIDDoc, strNDocCollegato, dtDatadocumentoCollegato, decTotImportoDoc, intIDContatto,
                    txtNomInModifica.Text.Trim, strDescrContoAccreditoInPre, dtDatapagamento, decImportoResiduo,
                    decSaldatoRata, intTipoContoRow, boolBloccato, IDBanca, IDBancaNominativo, strDescrBancaAzienda,
                    strDescrBancaNominativo, intTipoContatto, Acconto, strNota, strTipoPagamento, strStatoSconfino, dtDataCambioPagamento, strStatoAssegno, False)

                ' The last payment ID registered for this document type and ID links the cash-book
                ' entry to the row just written. This relies on the write above having completed
                ' first.
                Dim IDUltimoPagamento As Integer = SQL_UltimoIDPagamRegistrato(intTipoDocumento, intIDDoc)

                ' SCRIVI IN PRIMA NOTA SOLO SE LA RATA È SALDATA
                If saldato Then

                    ' Cash-book entries from payments carry no VAT code, taxable amount or VAT.
                    Dim intCodIva As Integer = 0
                    Dim dblImponibile, decIVA As Decimal
                    dblImponibile = decimal.Zero
                    decIVA = decimal.Zero

                    Dim strNotaPrimaNota As String

                    ' SCRIVI IN PRIMA NOTA
                    If Uscita Then
                        ' The note reads "Pagamento - " or "Incasso - ", then "Acconto " for down
                        ' payments, the document description, number and invoice date. The posted
                        ' movement amount is the row's settled amount, while the document total is
                        ' passed separately.
                        strNotaPrimaNota = "Pagamento - " & strPagAcc & strDescrizioneDoc & " N° " & strNDocCollegato & " del " & dteDataFattura.Value.ToString("dd/MM/yyyy")
                        SQL_RegistraPrimaNOtaContabile(
                            "Uscita", dtDatapagamento, strNotaPrimaNota, decTotImportoDoc, strDescrizionePag, VariabiliGlobali.intIDUtenteConnesso, IDBanca,
                            strDescrBancaAzienda, intAnnoDocumento, intIDDoc, strDescrContoAccreditoInPre, IDUltimoPagamento, intTipoDocumento, intIDContatto,
                            txtNomInModifica.Text.Trim, intTipoContoRow, decSaldatoRata, strTipoPagamento,
                            strNota, intCodIva, dblImponibile, decIVA, strStatoSconfino)
                    Else ' Entrata
                        ' Any settled row not flagged Uscita is posted as Entrata, including rows
                        ' that carry neither flag.
                        strNotaPrimaNota = "Incasso - " & strPagAcc & strDescrizioneDoc & " N° " & strNDocCollegato & " del " & dteDataFattura.Value.ToString("dd/MM/yyyy")
                        SQL_RegistraPrimaNOtaContabile(
                            "Entrata", dtDatapagamento, strNotaPrimaNota, decTotImportoDoc, strDescrizionePag, VariabiliGlobali.intIDUtenteConnesso, IDBanca,
                            strDescrBancaAzienda, intAnnoDocumento, intIDDoc, strDescrContoAccreditoInPre, IDUltimoPagamento, intTipoDocumento, intIDContatto,
                            txtNomInModifica.Text.Trim, intTipoContoRow, decSaldatoRata, strTipoPagamento,
                            strNota, intCodIva, dblImponibile, decIVA, strStatoSconfino)
                    End If

                End If

            Next
        Catch ex As Exception
            ' The message reports only the exception text. Earlier rows and cash-book entries are
            ' not undone.
            MessageBox.Show(
                "Errore durante la registrazione dei pagamenti." & vbCrLf &
                "Dettaglio errore: " & ex.Message,
                "Errore pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
