Imports System.Data.SqlClient
Imports System.Text
Partial Public Class Form_RegNCreditoForn
    Inherits System.Windows.Forms.Form

    ' Ricalcola i totali di controllo del piano pagamenti e visualizza lo stato di saldo del documento.
    Public Sub RicalcolaSaldoPagamenti()
        Try
            ' Inizializza variabili locali
            Dim DBTotAccontoRata As Decimal = 0D
            Dim DBTotSaldatoEffettivoEntrata As Decimal = 0D
            Dim DBTotDaSaldareEntrata As Decimal = 0D
            Dim DBTotImportoCalcolatoEntrata As Decimal = 0D
            Dim DBTotSaldatoEffettivoUscita As Decimal = 0D
            Dim DBTotDaSaldareUscita As Decimal = 0D
            Dim DBTotImportoCalcolatoUscita As Decimal = 0D
            Dim DBTotSaldatoTotale As Decimal = 0D
            Dim DBTotDaSaldareTotale As Decimal = 0D
            Dim DBTotImportoCalcolatoTotale As Decimal = 0D

            ' The document total is read back from the net box that CalcoloTotali fills, so this
            ' figure is only as current as the last CalcoloTotali run.
            Dim DBTotImportoDoc As Decimal = DbDecimal(Me.txtNettoAPagare.Text)

            ' Calcolo i totali di controllo del piano pagamenti
            For Each riga As DataGridViewRow In Me.dgRatePagamenti.Rows

                ' Skips the grid's blank new-entry row so that its empty cells never count towards
                ' any total.
                If riga Is Nothing OrElse riga.IsNewRow Then
                    Continue For
                End If

                Dim DBOpzAcconto As Boolean = DbBoolean(GetGridCellValue(riga, "dgAcconto"))
                Dim DBOpzSaldata As Boolean = DbBoolean(GetGridCellValue(riga, "dgSaldato"))
                Dim DBOpzEntrata As Boolean = DbBoolean(GetGridCellValue(riga, "dgEntrata"))
                Dim DBOpzUscita As Boolean = DbBoolean(GetGridCellValue(riga, "dgUscita"))

                Dim dbImpoSaldatoRiga As Decimal = DbDecimal(GetGridCellValue(riga, "dgImportoSaldato"))
                Dim dbImpoResidRiga As Decimal = DbDecimal(GetGridCellValue(riga, "dgImportoResiduo"))
                Dim dbImpoCalcRiga As Decimal = DbDecimal(GetGridCellValue(riga, "dgImportoRata"))

                ' Down payments are summed from the paid amount of flagged rows whatever their
                ' direction, so this figure is counted separately from the incoming and outgoing
                ' totals below.
                If DBOpzAcconto = True Then
                    DBTotAccontoRata = DBTotAccontoRata + dbImpoSaldatoRiga
                End If

                ' Incoming rows add their paid amount if settled, otherwise their residual, and
                ' always add their scheduled amount; outgoing rows below do the same into their
                ' own totals.
                If DBOpzEntrata = True Then
                    If DBOpzSaldata = True Then
                        DBTotSaldatoEffettivoEntrata = DBTotSaldatoEffettivoEntrata + dbImpoSaldatoRiga
                    Else
                        DBTotDaSaldareEntrata = DBTotDaSaldareEntrata + dbImpoResidRiga
                    End If

                    DBTotImportoCalcolatoEntrata = DBTotImportoCalcolatoEntrata + dbImpoCalcRiga
                End If

                If DBOpzUscita = True Then
                    If DBOpzSaldata = True Then
                        DBTotSaldatoEffettivoUscita = DBTotSaldatoEffettivoUscita + dbImpoSaldatoRiga
                    Else
                        DBTotDaSaldareUscita = DBTotDaSaldareUscita + dbImpoResidRiga
                    End If

                    DBTotImportoCalcolatoUscita = DBTotImportoCalcolatoUscita + dbImpoCalcRiga
                End If

            Next

            ' Calcolo totale saldato
            DBTotSaldatoTotale = DBTotSaldatoEffettivoEntrata - DBTotSaldatoEffettivoUscita
            ' Outgoing payments reduce what counts as paid. Example: net 1000, incoming settled
            ' 600, outgoing settled 100 gives paid 500 and outstanding 1000 - 500 = 500.
            DBTotDaSaldareTotale = DBTotImportoDoc - DBTotSaldatoTotale

            ' The schedule total is also net of outgoing rows, so incoming rates of 1000 plus an
            ' outgoing rate of 50 show 950 against the document.
            DBTotImportoCalcolatoTotale = DBTotImportoCalcolatoEntrata - DBTotImportoCalcolatoUscita

            ' Visualizza i totali di controllo del piano pagamenti
            Me.txtAcconto.Text = FormatNumber(DBTotAccontoRata, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            Me.txtTotImportoPagamento.Text = FormatNumber(DBTotImportoDoc, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            Me.txtSaldato.Text = FormatNumber(DBTotSaldatoTotale, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            Me.txtDaSaldare.Text = FormatNumber(DBTotDaSaldareTotale, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            Me.txtTotImportoRate.Text = FormatNumber(DBTotImportoCalcolatoTotale, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            ' Controlla la coerenza tra Pagamento computato e documento
            If DBTotImportoCalcolatoTotale > DBTotImportoDoc Then
                lblNotaRate.Visible = True
                lblNotaRate.Text = "Tot. rate è maggiore del Tot. del documento" _
                & vbCrLf & "Eccedenza: " & FormatNumber(DBTotImportoCalcolatoTotale - DBTotImportoDoc, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                lblNotaRate.ForeColor = Color.Blue
                Me.txtTotImportoRate.ForeColor = Color.Blue
            ElseIf DBTotImportoCalcolatoTotale < DBTotImportoDoc Then
                lblNotaRate.Visible = True
                lblNotaRate.Text = "Tot. rate è inferiore al Tot. del documento" _
                    & vbCrLf & "Differenza: " & FormatNumber(DBTotImportoDoc - DBTotImportoCalcolatoTotale, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                lblNotaRate.ForeColor = Color.Red
                Me.txtTotImportoRate.ForeColor = Color.Red
            Else
                lblNotaRate.Text = ""
                lblNotaRate.Visible = False
                Me.txtTotImportoRate.ForeColor = Color.Black
            End If

            ' With an empty schedule the paid checkbox, panel colour and settlement date keep
            ' whatever they showed before.
            If Me.dgRatePagamenti.RowCount <> 0 Then ' se non ci sono righe dell'elenco rate non da aggiornare lo stato del saldo doc.

                ' Stato di saldo documento
                If DBTotDaSaldareTotale <= 0D Then
                    Me.opzDocSaldato.Checked = True
                    Me.panInfoPagDoc.BackColor = Color.LightGreen
                    Me.linkModDataSaldoDoc.Visible = True
                    ' A settlement date already typed in is kept; only an empty mask is filled in
                    ' automatically.
                    If MaskedDateIsEmpty(txtDataSaldoDoc) Then
                        ' Start value for the search; rows dated on or before this day never win,
                        ' and rows without a readable date are ignored.
                        Dim ultimaDataSaldo As Date = New Date(1900, 1, 1)
                        Dim dataTrovata As Boolean = False

                        For Each riga As DataGridViewRow In dgRatePagamenti.Rows
                            If riga Is Nothing OrElse riga.IsNewRow Then
                                Continue For
                            End If

                            Dim dataRata As Date?
                            dataRata = ToNullableDate(GetGridCellValue(riga, "dgDataPagamento"))
                            If dataRata IsNot Nothing AndAlso dataRata.Value.Date > ultimaDataSaldo Then
                                ultimaDataSaldo = dataRata.Value.Date
                                dataTrovata = True
                            End If
                        Next

                        ' The latest instalment date becomes the settlement date. If no row has a
                        ' usable date, the document is shown as unpaid again even though the
                        ' balance is zero.
                        If dataTrovata = True Then
                            Me.txtDataSaldoDoc.Text = ultimaDataSaldo.ToString("dd/MM/yyyy")
                        Else
                            Me.opzDocSaldato.Checked = False
                            Me.panInfoPagDoc.BackColor = Color.Salmon
                            Me.linkModDataSaldoDoc.Visible = False
                            ' Resets the masked box to its separators only, which is the state
                            ' MaskedDateIsEmpty checks for.
                            Me.txtDataSaldoDoc.Text = "  /  /"
                        End If
                    End If
                Else
                    Me.opzDocSaldato.Checked = False
                    Me.panInfoPagDoc.BackColor = Color.Salmon
                    Me.linkModDataSaldoDoc.Visible = False
                    Me.txtDataSaldoDoc.Text = "  /  /"
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Errore durante il ricalcolo del saldo pagamenti." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Rigenera le rate pagamento partendo dal pulsante Rigenera Rate.
    Public Sub InserisciRateInCollectionDaPulsante(ByVal scelta As Boolean)
        Try
            ' Inizializza variabili locali
            Dim rsTabRatePagamenti As DataSet

            Dim DBNettoToPagare As Decimal
            Dim DBTotSaldato As Decimal
            Dim DBImportoDaComputare As Decimal

            Dim DBIDModPagamento As Integer

            Dim DBAccreditoIn As String
            Dim DBDescrizionePagamento As String
            Dim DBOpzGiorniAdd As Boolean
            Dim DBGiorniAdd As Integer

            Dim DBImportoRata As Decimal

            Dim DBIDConto As Integer

            Dim DBDescrDocumento As String
            Dim DBNoteRata As String

            ' Controllo e cancella la collection scadenze
            If scelta = True Then
                ' True regenerates from scratch: every row goes, and below the amount already paid
                ' is taken as zero.
                Me.dgRatePagamenti.Rows.Clear()
            Else
                ' Cancella le righe esistenti non contrassegnate come saldate 
                For iRow As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                    Dim DBSaldata As Boolean
                    DBSaldata = DbBoolean(dgRatePagamenti.Item("dgSaldato", iRow).Value)

                    If DBSaldata = False Then
                        dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(iRow))
                    End If
                Next
            End If
            Me.ScadenzePagamenti.Clear()

            ' Imposta gli importi di riferimento
            DBNettoToPagare = DbDecimal(Me.txtNettoAPagare.Text)
            ' When settled rows are kept, only the part not yet paid is rescheduled. txtSaldato
            ' holds the value from the last RicalcolaSaldoPagamenti call, made before those rows
            ' were filtered.
            DBTotSaldato = If(scelta, 0D, DbDecimal(Me.txtSaldato.Text))

            ' Imposta l'importo da computare
            DBImportoDaComputare = DbDecimal(Me.txtTotImportoPagamento.Text)

            If Me.opzRitenutaAcconto.Checked = True Then
                ' With withholding tax on, the net-to-pay box is used directly instead of the
                ' mirrored total.
                DBImportoDaComputare = DBNettoToPagare
            End If

            ' Example: net 1000 with 300 already settled and scelta False leaves 700 to spread
            ' over new rates. A zero or negative result schedules nothing and only refreshes the
            ' balances.
            DBImportoDaComputare = DBImportoDaComputare - DBTotSaldato
            If DBImportoDaComputare <= 0 Then
                ' Ricalcola saldi ed esce se non c'è più nulla da pagare in caso di accrediti superiori al computato
                ' rispetto al Totale del Documento, oppure quando saldano del tutto la fattura prima della scadenza delle rate.
                Call RicalcolaSaldoPagamenti()
                Exit Sub
            End If

            ' Controlla la selezione del tipo di pagamento 
            If Me.cmbPagamento.SelectedValue Is Nothing OrElse Me.cmbPagamento.SelectedValue Is DBNull.Value OrElse TypeOf Me.cmbPagamento.SelectedValue Is DataRowView Then
                MessageBox.Show("Selezionare una modalità di pagamento valida.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            DBIDModPagamento = DbInteger(Me.cmbPagamento.SelectedValue)

            ' Pulisce le singole razioni di pagamento
            If DBIDModPagamento = 0 Then
                ' Leaves without adding rows. Any unsettled rows removed above stay removed.
                Exit Sub
            End If

            ' These defaults apply when the payment mode row cannot be found: no account label, no
            ' description and no extra days after month end.
            DBAccreditoIn = ""
            DBDescrizionePagamento = ""
            DBOpzGiorniAdd = False
            DBGiorniAdd = 0

            ' Apre Tabella Modalita di Pagamento
            rsTabRatePagamenti = ModSQL_TabModalitaPagamento.SQL_DSTabModalitaPagamento("WHERE IDModPagamento = " & DBIDModPagamento)

            If rsTabRatePagamenti IsNot Nothing AndAlso rsTabRatePagamenti.Tables.Count > 0 AndAlso rsTabRatePagamenti.Tables(0).Rows.Count > 0 Then
                With rsTabRatePagamenti.Tables(0).Rows(0)
                    ' Imposta i dati dal DB
                    DBAccreditoIn = SafeText(.Item("AccreditoIn")).Trim
                    DBDescrizionePagamento = SafeText(.Item("descrizione")).Trim
                    DBOpzGiorniAdd = DbBoolean(.Item("opzGiorniAdd"))
                    DBGiorniAdd = DbInteger(.Item("nGiorniAdd"))
                End With
            End If

            ' Imposta la data del documento
            Me.DataDocumento = Me.dteDataFattura.Value.Date

            ' Ricava le informazioni su Conto pagamento
            DBIDConto = IDContoPerModalitàPag(DBIDModPagamento)

            ' Visualizza le informazioni sulla nota nella rata
            DBDescrDocumento = ModSQL_AggDocumenti.DSFiltraDescrDocumento(Me.intTipoDocumento)
            ' Each instalment note is built from the document type description, the supplier
            ' number and name, the invoice date, the registration number and the registration
            ' date.
            DBNoteRata = DBDescrDocumento & " N° " & SafeText(Me.txtNumFatt.Text).Trim _
                         & " (" & SafeText(Me.txtNomInModifica.Text).Trim _
                         & ") del " & Me.dteDataFattura.Value.ToString("dd/MM/yyyy") _
                         & " Reg. Doc. N. " & SafeText(Me.txtNumDoc.Text).Trim _
                         & " effettuato il " & Me.dteDataRegDoc.Value.ToString("dd/MM/yyyy")

            ' The number of rate definitions for the mode decides the layout: none means a single
            ' payment, otherwise one grid row per definition.
            Dim DBNumeroRate As Integer = cl._sqlScalar_int("SELECT COUNT(*) FROM TabRatePagamenti WHERE IDModPagamento = " & DBIDModPagamento, Nothing)

            ' Aggiorna Collection 
            ' Se tipo di pagamento non è rateizzato
            If DBNumeroRate = 0 Then

                ' The index is taken before Rows.Add, so it points at the row that is about to be
                ' appended and filled.
                Dim iIndiceDataGrid As Integer = Me.dgRatePagamenti.Rows.Count

                Me.dgRatePagamenti.Rows.Add()
                ' A non-instalment mode puts the whole amount on one row, due on the document
                ' date.
                InserisciRateInDataGrid(iIndiceDataGrid, DBIDModPagamento, Me.DataDocumento, DBImportoDaComputare, DBDescrizionePagamento, DBNoteRata, DBImportoDaComputare, DBAccreditoIn, DBIDConto)

                Exit Sub
                ' Se tipo di pagamento è rateizzato
            Else

                ' Legge informazioni rate
                Dim DBNumItemsRate As Integer = DBNumeroRate
                ' Even share of the amount; the else branch guarantees that the divisor is at
                ' least 1.
                Dim DBImportoRate As Decimal = DBImportoDaComputare / DBNumItemsRate
                Dim DBNumItemsRateagg As Integer = 0

                Dim myItemsRatePagamento As String = "SELECT * FROM TabRatePagamenti WHERE IDModPagamento = " & DBIDModPagamento

                Using cmdItemsRatePagamento As SqlCommand = cl._command_for_SqlDataReader(myItemsRatePagamento)
                    ' CloseConnection ties the connection's life to the reader, so closing or
                    ' disposing the reader also releases the connection.
                    Using rsTabItemsRatePagamenti As SqlDataReader = cmdItemsRatePagamento.ExecuteReader(CommandBehavior.CloseConnection)

                        Do While rsTabItemsRatePagamenti.Read

                            ' A running 1-based position, passed to CalcolaUltimaRata along with
                            ' the total count, the even share and the full amount.
                            DBNumItemsRateagg = DBNumItemsRateagg + 1

                            Dim DBOpzPagFineMese As Boolean = DbBoolean(ReaderValue(rsTabItemsRatePagamenti, "PagFineMese"))
                            Dim DBGGScadenzaRata As Integer = DbInteger(ReaderValue(rsTabItemsRatePagamenti, "nGiorniScad"))
                            Dim DBDataRata As Date

                            ' Due days are converted to months at 30 days each. When Intero
                            ' returns True (for example, 60 days gives 2), the date moves by
                            ' calendar months; otherwise (for example, 45 days gives 1.5) it moves
                            ' by the raw days.
                            Dim DBNumRicMesi As Decimal = CDec(DBGGScadenzaRata) / CDec(30)

                            If Intero(DBNumRicMesi) = True Then
                                DBDataRata = DataDocumento.AddMonths(DbInteger(DBNumRicMesi))
                            Else
                                DBDataRata = DataDocumento.AddDays(DBGGScadenzaRata)
                            End If

                            If DBOpzPagFineMese = True Then
                                ' Month-end terms move the date to the last day of its month (for
                                ' example, the 15th of a month plus 30 days gives the 15th of the
                                ' next month, then its last day). The optional extra days from the
                                ' payment mode are added only after that step.
                                DBDataRata = New Date(DBDataRata.Year, DBDataRata.Month, Date.DaysInMonth(DBDataRata.Year, DBDataRata.Month))
                                If DBOpzGiorniAdd = True Then
                                    DBDataRata = DBDataRata.AddDays(DBGiorniAdd)
                                End If
                            End If

                            Dim iIndiceDataGrid As Integer = Me.dgRatePagamenti.Rows.Count

                            Me.dgRatePagamenti.Rows.Add()

                            ' The amount for this row comes from CalcolaUltimaRata, while
                            ' InserisciRateInDataGrid receives both this row amount and the full
                            ' amount being scheduled.
                            DBImportoRata = CalcolaUltimaRata(DBNumItemsRate, DBNumItemsRateagg, DBImportoRate, DBImportoDaComputare)
                            InserisciRateInDataGrid(iIndiceDataGrid, DBIDModPagamento, DBDataRata, DBImportoRata, DBDescrizionePagamento, DBNoteRata, DBImportoDaComputare, DBAccreditoIn, DBIDConto)

                        Loop

                        rsTabItemsRatePagamenti.Close()

                    End Using

                End Using

            End If

        Catch ex As Exception
            MessageBox.Show("Errore durante la rigenerazione delle rate da pulsante." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore rate", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Controlla se una fattura esiste in tabella documenti.
    Public Function SQL_VerifEsistFatturaFornitore( _
                                                ByVal VisMsgBox As Boolean) As Boolean

        Try
            ' LEGGE le variabili dalle textbox
            Dim DBCodFattura As Integer = DbInteger(Me.txtIDFattura.Text)
            Dim DBCodAnaInModifica As Integer = DbInteger(Me.txtIDFornitore.Text)
            Dim DBNumeroFattura As String = SafeText(Me.txtNumFatt.Text).Trim
            Dim DBDataFattura As Date? = ToNullableDate(Me.dteDataFattura.Value)

            ' Se mancano numero, data o fornitore non esegue il controllo
            If DBNumeroFattura = "" OrElse DBDataFattura Is Nothing OrElse DBCodAnaInModifica = 0 Then Return False

            Dim sql As New StringBuilder()
            sql.Append("SELECT COUNT(*) FROM TabDocumenti ")
            sql.Append("WHERE NumFattFornitore = @NumFattFornitore ")
            ' The half-open range from midnight to the next midnight matches any stored time on
            ' the same invoice day.
            sql.Append("AND DataFattFornitore >= @DataInizio ")
            sql.Append("AND DataFattFornitore < @DataFine ")
            sql.Append("AND IDAnagrafica = @IDAnagrafica ")
            sql.Append("AND TipoDocumento = @TipoDocumento ")

            ' When editing a saved document, its own record is excluded so that it does not count
            ' as its own duplicate.
            If DBCodFattura > 0 Then
                sql.Append("AND IDDocumento <> @IDDocumento ")
            End If

            Using cn As New SqlConnection(strConnServer())
                Using cmd As New SqlCommand(sql.ToString(), cn)

                    cmd.Parameters.AddWithValue("@NumFattFornitore", DBNumeroFattura)
                    cmd.Parameters.AddWithValue("@DataInizio", DBDataFattura.Value.Date)
                    cmd.Parameters.AddWithValue("@DataFine", DBDataFattura.Value.Date.AddDays(1))
                    cmd.Parameters.AddWithValue("@IDAnagrafica", DBCodAnaInModifica)
                    ' The match is also limited to the form's document type, so the same supplier
                    ' number under another type is not reported.
                    cmd.Parameters.AddWithValue("@TipoDocumento", intTipoDocumento)

                    If DBCodFattura > 0 Then
                        cmd.Parameters.AddWithValue("@IDDocumento", DBCodFattura)
                    End If

                    cn.Open()

                    ' Any count above zero is a duplicate. The warning is optional, but focus
                    ' always returns to the number box so it can be corrected.
                    If DbInteger(cmd.ExecuteScalar()) > 0 Then
                        If VisMsgBox Then
                            MessageBox.Show("La Fattura N° " & DBNumeroFattura _
                                            & " Data : " & DBDataFattura.Value.ToString("dd/MM/yyyy") _
                                            & " del Fornitore: " & SafeText(Me.txtNomInModifica.Text).Trim _
                                            & " già risulta registrata!" & vbCrLf & vbCrLf _
                                            & "E' necessario assegnare un altro numero", "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If

                        Me.txtNumFatt.Focus()

                        Return True
                    End If

                End Using

            End Using

            Return False

        Catch ex As Exception
            MessageBox.Show("Errore durante la verifica esistenza fattura fornitore." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore verifica documento", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A database error shows its message and then reports no duplicate, so callers treat a
            ' failed check as if it had passed.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the document totals from the detail grid, writes them formatted to the total boxes,
    ''' and finishes by recalculating the payment balances against the new net amount.
    ''' </summary>
    Public Sub CalcoloTotali()
        Try
            ' Inizializza variabili locali
            Dim DBTotIVA As Decimal = 0D
            Dim DBTotImponibile As Decimal = 0D
            Dim DBTotIvato As Decimal = 0D
            Dim DBRitAcconto As Decimal = 0D
            Dim DBNettoAPagare As Decimal = 0D


            ' Calcolo i totali accodo con i totali delle righe
            For Each riga As DataGridViewRow In Me.dgDettagli.Rows
                If riga IsNot Nothing AndAlso Not riga.IsNewRow Then
                    ' Columns are read by position: index 7 holds the line taxable amount and
                    ' index 8 the line tax, so reordering grid columns changes these totals.
                    DBTotImponibile += DbDecimal(riga.Cells(7).Value)  ' Totale Imponibile
                    DBTotIVA += DbDecimal(riga.Cells(8).Value)  ' Totale Iva
                End If
            Next

            ' Example: taxable 1000 and tax 220 give 1220 gross.
            DBTotIvato = DBTotImponibile + DBTotIVA

            ' Visualizza i totali
            txtTotImponibile.Text = FormatNumber(DBTotImponibile, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            txtTotIVA.Text = FormatNumber(DBTotIVA, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            txtTotIvato.Text = FormatNumber(DBTotIvato, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            'Calcola e visualizza il netto a pagare
            DBRitAcconto = DbDecimal(Me.txtRitAccontoSuImp.Text)
            ' The net uses the withholding already shown in txtRitAccontoSuImp; with 200 there,
            ' 1220 gross gives 1020 net.
            DBNettoAPagare = DBTotIvato - DBRitAcconto

            txtNettoAPagare.Text = FormatNumber(DBNettoAPagare, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            If opzRitenutaAcconto.Checked Then
                ' CalcolaRitAcconto runs only after the net box has been written, and receives the
                ' totals as Single values.
                CalcolaRitAcconto(Convert.ToSingle(DBTotImponibile), Convert.ToSingle(DBTotIvato))
            End If

            ' Runs last so that the balance and rate checks compare against the net amount just
            ' written.
            Call RicalcolaSaldoPagamenti()

        Catch ex As Exception
            MessageBox.Show("Errore durante il calcolo dei totali documento." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore calcolo totali", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
