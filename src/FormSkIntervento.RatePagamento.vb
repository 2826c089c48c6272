Imports System.Data.SqlClient


Partial Public Class FormSkIntervento
    Inherits Form

    'DETTAGLIO PAGAMENTI
    Sub ApriFormGestPagamento()
        ' Exits quietly when the payments grid has no rows or no current cell. Otherwise it reads
        ' every value of the current instalment row, opens Form_Pagamento as a modal dialog in
        ' "MODIFICA" mode with those values, and recomputes the payment totals once the dialog
        ' closes.
        Try
            If dgRatePagamenti.RowCount = 0 Then Exit Sub
            If dgRatePagamenti.CurrentCell Is Nothing Then Exit Sub

            Dim nRiga As Integer = dgRatePagamenti.CurrentCell.RowIndex
            ' The current cell's row index is checked against the row count again before it is
            ' used to index Rows, so an out-of-range index ends the method instead of throwing.
            If nRiga < 0 OrElse nRiga >= dgRatePagamenti.Rows.Count Then Exit Sub

            Dim frmGen As New Form_Pagamento
            frmGen.Owner = Me
            ' The payment-type list is filled first; the combo's text is cleared right after, so
            ' the dialog opens with no entry shown.
            frmGen.PopolaTipoPagamentoFattPA()

            frmGen.cmbTipoPagamento.Text = Nothing
            ' The grid row index reaches the dialog only as text in txtNumRiga.
            frmGen.txtNumRiga.Text = nRiga.ToString()

            Dim intIDAnagrafica As Integer = DbInteger(Me.txtIDAnagrafica.Text)
            ' This stays 0 and fills its own argument of VisualizzaDati; the row's own payment
            ' mode travels separately as intIDModPagamento1.
            Dim intIDModPagamento As Integer = 0
            Dim strRagSociale As String = Trim(Me.txtNomInModifica.Text)
            Dim intIdDocumento As Integer = DbInteger(Me.txtIDDoc.Text)
            Dim dtmDataDocumento As DateTime = Me.DataDoc.Value.Date
            Dim strTipoPagamento As String = SafeText(dgRatePagamenti.Rows(nRiga).Cells("dgTipoPagamento").Value).Trim()
            ' If dgDataRata is empty or does not convert to a date, the instalment date falls back
            ' to the document date without its time part.
            Dim dtmDataRata As DateTime = If(ToNullableDate(dgRatePagamenti.Rows(nRiga).Cells("dgDataRata").Value).HasValue, ToNullableDate(dgRatePagamenti.Rows(nRiga).Cells("dgDataRata").Value).Value, Me.DataDoc.Value.Date)
            Dim dtmDataPagamento As Date? = ToNullableDate(dgRatePagamenti.Rows(nRiga).Cells("dgDataPagamento").Value)
            Dim dtmDataVersoFinanziaria As Date? = ToNullableDate(dgRatePagamenti.Rows(nRiga).Cells("ColDataVersAssegni").Value)

            Dim dtmDataSaldo As Date? = ToNullableDate(Me.txtDataSaldoDoc.Text)
            Dim valImportoRata As Decimal = DbDecimal(dgRatePagamenti.Rows(nRiga).Cells("dgImportoRata").Value)
            Dim valImportoSaldato As Decimal = DbDecimal(dgRatePagamenti.Rows(nRiga).Cells("dgImportoSaldato").Value)

            Dim intIDModPagamento1 As Integer = DbInteger(dgRatePagamenti.Rows(nRiga).Cells("dgIDModPagamento").Value)
            Dim intIDTipoConto As Integer = DbInteger(dgRatePagamenti.Rows(nRiga).Cells("dgTipoConto").Value)
            Dim strAccreditoIn As String = SafeText(dgRatePagamenti.Rows(nRiga).Cells("dgAccreditoInConto").Value).Trim()

            Dim bitSaldato As Boolean = DbBoolean(dgRatePagamenti.Rows(nRiga).Cells("dgSaldato").Value)
            Dim bitEntrata As Boolean = DbBoolean(dgRatePagamenti.Rows(nRiga).Cells("dgEntrata").Value)
            Dim bitUscita As Boolean = DbBoolean(dgRatePagamenti.Rows(nRiga).Cells("dgUscita").Value)
            Dim bitAssegnoIncassato As Boolean = DbBoolean(dgRatePagamenti.Rows(nRiga).Cells("ColAssegnoIncassato").Value)

            Dim strNoteRiga As String = SafeText(dgRatePagamenti.Rows(nRiga).Cells("dgNote").Value)

            ' The dgAcconto flag is passed to the dialog and also sets its label: True shows
            ' "Acconto", False shows "Scadenza".
            Dim bitRataAcconto As Boolean = DbBoolean(dgRatePagamenti.Rows(nRiga).Cells("dgAcconto").Value)
            frmGen.bitAcconto = bitRataAcconto
            If bitRataAcconto = False Then
                frmGen.lblTipoPagamento.Text = "Scadenza"
            Else
                frmGen.lblTipoPagamento.Text = "Acconto"
            End If

            Dim strNumeroDocumentoLng As String = ""
            If Len2(Me.cmbNr2.Text) > 0 Then
                strNumeroDocumentoLng = Trim(Me.cmbNr2.Text)
            End If

            ' The two numbers join the parts in different orders: with txtNumDoc "15",
            ' txtNumerazAnno "/A" and cmbNr2 "B", strNumFatt is "15B" and strNumeroDocumento is
            ' "15/AB".
            Dim strNumFatt As String = Trim(Me.txtNumDoc.Text + strNumeroDocumentoLng)
            Dim strNum As String = Trim(Me.txtNumerazAnno.Text)
            Dim strNumeroDocumento As String = Trim(Me.txtNumDoc.Text) + strNum + Trim(strNumeroDocumentoLng)
            ' The description is built as name, " N° ", number, the party's name in brackets, then
            ' " - del " and the document date as dd/MM/yyyy. It is stored in the form field, so
            ' other methods read the value last built here.
            Me.strDescrizioneDocumento = Me.strNomeDocumento + " N° " + strNumeroDocumento + " (" + Trim(Me.txtNomInModifica.Text) + ") - del " + Me.DataDoc.Value.ToString("dd/MM/yyyy")

            ' valoreDefault=0 se non bancario
            Dim intidbancaVerified As Integer = 0
            ' A company bank id is read from the row only when the credit target is "Banca",
            ' compared without regard to case; for any other target 0 is passed.
            If String.Equals(strAccreditoIn, "Banca", System.StringComparison.OrdinalIgnoreCase) Then
                intidbancaVerified = DbInteger(dgRatePagamenti.Rows(nRiga).Cells("dgIDBancaAzienda").Value)
            End If

            ' The document totals come from the text boxes txtTotImportoPagamento, txtSaldato and
            ' txtDaSaldare, converted with DbDecimal. The "MODIFICA" string selects the dialog's
            ' edit mode.
            frmGen.VisualizzaDati(intIDAnagrafica, intIdDocumento, Me.intTipoDocumento, strRagSociale, strDescrizioneDocumento,
                                   dtmDataDocumento, strNumFatt, dtmDataRata, valImportoRata, intIDModPagamento1, intIDTipoConto,
                                   dtmDataPagamento, strAccreditoIn, bitSaldato, DbDecimal(Me.txtTotImportoPagamento.Text), "MODIFICA",
                                   DbDecimal(Me.txtSaldato.Text), DbDecimal(Me.txtDaSaldare.Text), intIDModPagamento, valImportoSaldato,
                                   bitEntrata, bitUscita, dtmDataSaldo, intidbancaVerified, strNoteRiga, strTipoPagamento, dtmDataVersoFinanziaria,
                                   bitAssegnoIncassato)

            frmGen.btnConfermaPagato.Text = "Modifica"
            frmGen.BackColor = Color.LightYellow
            ' ShowDialog blocks until the dialog closes, so the recalculation below runs only
            ' afterwards, whether the user confirmed or cancelled.
            frmGen.ShowDialog()
            frmGen.Dispose()

            RicalcolaSaldoPagamenti()
        Catch ex As Exception
            ' Any exception while reading the row or opening the dialog is shown to the user and
            ' is not rethrown.
            MessageBox.Show("Errore durante l'apertura della gestione pagamento." & vbCrLf & "Dettaglio errore: " & ex.Message,
                            "Errore pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the instalment rows of dgRatePagamenti from the payment mode chosen in
    ''' cmbPagamento. With insDaPulsante True it clears all rows (scelta True) or only the unpaid
    ''' ones, and the amount due is txtTotImportoPagamento less what is already paid. With
    ''' insDaPulsante False it needs Registra and a chosen mode, keeps only deposit rows, and the
    ''' amount due is txtNettoAPagare less txtAcconto. It then adds either one row or one row per
    ''' schedule line.
    ''' </summary>
    Public Sub InserisciRateInCollection(scelta As Boolean, insDaPulsante As Boolean)
        Try
            Dim strDescrPagamento As String = ""
            Dim strDescrBancaNs As String = ""
            Dim nRate As Integer = 0
            Dim intIDmodPagamento As Integer = 0
            Dim intIDTipoConto As Integer = 0
            Dim valImportoSaldato As Decimal = 0D
            Dim valDaSaldare As Decimal = 0D
            Dim valTotImportoDoc As Decimal = DbDecimal(txtNettoAPagare.Text)
            Dim valSaldato As Decimal = 0D
            Dim valImportoRata As Decimal = 0D

            ' Only document types 2, 9, 7, 12 and 8 get instalments; for any other type the grid
            ' is left untouched.
            If intTipoDocumento <> 2 AndAlso intTipoDocumento <> 9 AndAlso intTipoDocumento <> 7 AndAlso intTipoDocumento <> 12 AndAlso intTipoDocumento <> 8 Then Exit Sub

            If insDaPulsante = True Then
                If scelta = True Then
                    dgRatePagamenti.Rows.Clear()
                Else
                    ' elimina solo le non saldate
                    For i As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                        If dgRatePagamenti.Rows(i).IsNewRow Then Continue For
                        If DbBoolean(dgRatePagamenti("dgSaldato", i).Value) = False Then
                            dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(i))
                        End If
                    Next
                End If
                ' Example: total 1000 and already paid 300 with scelta False leaves 700 due. With
                ' scelta True every row was cleared, so the paid amount counts as 0 and 1000 is
                ' due.
                valDaSaldare = DbDecimal(txtTotImportoPagamento.Text)
                If scelta = True Then
                    valSaldato = 0
                Else
                    valSaldato = DbDecimal(txtSaldato.Text)
                End If
                ' With the withholding option checked, the base becomes txtNettoAPagare instead of
                ' txtTotImportoPagamento, before the paid amount is taken off.
                If opzRitenutaAcconto.Checked = True Then
                    valDaSaldare = valTotImportoDoc
                End If
                valDaSaldare = valDaSaldare - valSaldato
                ' When nothing, or less than nothing, is left to pay, no rows are added. Only the
                ' totals are recomputed.
                If valDaSaldare <= 0 Then
                    RicalcolaSaldoPagamenti()
                    Exit Sub
                End If
            Else
                ' This path runs only while Registra is True and a payment mode text is present;
                ' otherwise the grid keeps its rows unchanged.
                If Registra = False Then Exit Sub
                If Len2(cmbPagamento.Text) = 0 Then Exit Sub

                ' elimina tutte le rate che non sono acconti
                For i As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                    If dgRatePagamenti.Rows(i).IsNewRow Then Continue For
                    If DbBoolean(dgRatePagamenti("dgAcconto", i).Value) = False Then
                        dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(i))
                    End If
                Next
                ' Example: net 1200 with a deposit of 200 in txtAcconto leaves 1000 to spread over
                ' the new instalments. The deposit rows kept above are not touched.
                valDaSaldare = DbDecimal(txtNettoAPagare.Text)
                valTotImportoDoc = DbDecimal(txtNettoAPagare.Text)
                valImportoSaldato = DbDecimal(txtAcconto.Text)
                If opzRitenutaAcconto.Checked = True Then
                    valDaSaldare = valTotImportoDoc
                End If
                valDaSaldare = valDaSaldare - valImportoSaldato
                If valDaSaldare <= 0 Then
                    RicalcolaSaldoPagamenti()
                    Exit Sub
                End If
            End If

            ' Leggo solo le colonne che mi occorrono
            intIDmodPagamento = DbInteger(cmbPagamento.SelectedValue)
            ' A SelectedValue that converts to 0 counts as no selection. The user is warned, focus
            ' goes back to the combo, and the grid stays as already trimmed above.
            If intIDmodPagamento = 0 Then
                MessageBox.Show("Selezionare una modalità di pagamento valida.", "Pagamento non valido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.cmbPagamento.Focus()
                Exit Sub
            End If

            Dim strAccreditoIn As String = ""
            Dim strDescrPagamento2 As String = ""
            Dim opzGiorniAdd As Boolean = False
            Dim nGiorniAdd As Integer = 0

            ' The payment mode's row supplies the credit target, the description and the optional
            ' extra days. If no row comes back, the method stops with a warning after the old rows
            ' have already been removed.
            Dim dsr As System.Data.DataSet = SQL_DSTabModalitaPagamento("WHERE IDModPagamento = " & intIDmodPagamento)
            If dsr Is Nothing OrElse dsr.Tables.Count = 0 OrElse dsr.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("La modalità di pagamento selezionata non è stata trovata.", "Modalità pagamento", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            With dsr.Tables(0)
                Dim row As DataRow = .Rows(0)

                ' Each column is read only if the result set has it; a missing column leaves the
                ' default of "", False or 0.
                If .Columns.Contains("IDBanca") Then
                    Dim intIDBanca As Integer = DbInteger(row("IDBanca"))
                End If
                If .Columns.Contains("AccreditoIn") Then
                    strAccreditoIn = SafeText(row("AccreditoIn")).Trim()
                End If
                If .Columns.Contains("descrizione") Then
                    strDescrPagamento2 = SafeText(row("descrizione")).Trim()
                End If
                If .Columns.Contains("opzGiorniAdd") Then
                    opzGiorniAdd = DbBoolean(row("opzGiorniAdd"))
                End If
                If .Columns.Contains("nGiorniAdd") Then
                    nGiorniAdd = DbInteger(row("nGiorniAdd"))
                End If
            End With

            ' DataDocumento must be set before any row is built. The due dates are computed from
            ' it here, and InserisciRateInDataGrid writes it into dgDataFattura.
            Me.DataDocumento = Me.DataDoc.Value.Date

            Dim intIDContoVend As Integer = cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)
            Dim intIDContoAcq As Integer = cl._sqlScalar_int("SELECT IDContoAcq FROM TAB_PARAMETRI", Nothing)

            ' definizione intIDTipoConto secondo il valore del TipoDocumento:
            Select Case intTipoDocumento
                Case 1, 2, 5, 6, 7, 8, 9
                    intIDTipoConto = intIDContoVend
                Case 3, 4, 10, 11, 12, 13, 14
                    intIDTipoConto = intIDContoAcq
            End Select

            ' InserisciRateInDataGrid reads this global for dgIDAnagrafica and for the customer's
            ' default bank, so it has to be set before the rows are added.
            VariabiliGlobali.intIDCliente = DbInteger(Me.txtIDAnagrafica.Text)
            Me.strDescrizioneDocumento = Me.strNomeDocumento & " N° " & Trim(Me.txtNumDoc.Text) & Trim(Me.txtNumerazAnno.Text) & Trim(Me.cmbNr2.Text) & " (" & Trim(Me.txtNomInModifica.Text) & ") - del " & Me.DataDocumento.ToString("dd/MM/yyyy")
            ' The number of rows in TabRatePagamenti for this mode decides between a single
            ' instalment and a schedule. This count is also the divisor used for each instalment's
            ' amount.
            nRate = cl._sqlScalar_int("SELECT COUNT(*) FROM TabRatePagamenti WHERE IDModPagamento = " & intIDmodPagamento, Nothing)

            ' A mode with no schedule lines gives one instalment for the whole amount due, dated
            ' on the document date.
            If nRate <= 0 Then
                ' NO RATEALE -> UNA RATA
                nRate = 1
                valImportoRata = valDaSaldare
                Dim varDataRata As Date = Me.DataDocumento.Date
                Dim numRiga As Integer = dgRatePagamenti.Rows.Count
                dgRatePagamenti.Rows.Add()
                ' The row index is taken from Rows.Count before Add. InserisciRateInDataGrid fills
                ' that row and adds one itself if the index lies past the end.
                InserisciRateInDataGrid(numRiga, intIDmodPagamento, varDataRata, valImportoRata, strDescrPagamento2,
                                                strDescrizioneDocumento, valDaSaldare, strAccreditoIn, intIDTipoConto)
            Else
                ' CALCOLA IL NUMERO DI RATE PER IL PIANO 
                valImportoRata = valDaSaldare / nRate
                Dim nTotRate As Integer = 0

                ' The order by days, then IDRata, makes the rows come out in due-date order, with
                ' ties kept in a fixed order.
                Dim strCRatePagamenti As String = "SELECT IDRata, nGiorniScad, IDModPagamento, PagFineMese " &
                    "FROM TabRatePagamenti " &
                    "WHERE IDModPagamento = " & intIDmodPagamento & " " &
                    "ORDER BY nGiorniScad, IDRata"

                Using cm As SqlCommand = cl._command_for_SqlDataReader(strCRatePagamenti)
                    ' CloseConnection makes disposing the reader also close the connection behind
                    ' the command.
                    Using dr As SqlDataReader = cm.ExecuteReader(CommandBehavior.CloseConnection)
                        While dr.Read()
                            Dim intGiorniScad As Integer = DbInteger(ReaderValue(dr, "nGiorniScad"))
                            Dim bitPagFineMese As Boolean = DbBoolean(ReaderValue(dr, "PagFineMese"))

                            ' Nella tabella gli scadenziari sono memorizzati in giorni.
                            ' Ogni mese vale 30 giorni.
                            Dim varDataRata As DateTime
                            ' Whole multiples of 30 count as calendar months: 60 days gives
                            ' AddMonths(2), while 45 gives AddDays(45) and 0 leaves the document
                            ' date. AddMonths clamps, so the 31st plus 30 days lands on the last
                            ' day of a shorter month.
                            If intGiorniScad > 0 AndAlso intGiorniScad Mod 30 = 0 Then
                                varDataRata = DataDocumento.AddMonths(intGiorniScad \ 30)
                            Else
                                varDataRata = DataDocumento.AddDays(intGiorniScad)
                            End If

                            ' For end-of-month lines the date moves to that month's last day, and
                            ' only then are the mode's extra days added. For example, 30 days at
                            ' end of month plus 10 extra days falls on the 10th of the month
                            ' after. Extra days are never applied to lines without PagFineMese.
                            If bitPagFineMese Then
                                varDataRata = New DateTime(varDataRata.Year, varDataRata.Month, DateTime.DaysInMonth(varDataRata.Year, varDataRata.Month))
                                If opzGiorniAdd AndAlso nGiorniAdd <> 0 Then
                                    varDataRata = varDataRata.AddDays(nGiorniAdd)
                                End If
                            End If

                            ' nTotRate counts from 1, so the first row passes 1 and the last
                            ' passes the number of schedule lines read.
                            nTotRate += 1
                            Dim valRataCorrente As Decimal = CalcolaUltimaRata(nRate, nTotRate, valImportoRata, valDaSaldare)

                            Dim numRiga As Integer = dgRatePagamenti.Rows.Count
                            dgRatePagamenti.Rows.Add()
                            InserisciRateInDataGrid(numRiga, intIDmodPagamento, varDataRata, valRataCorrente, strDescrPagamento2,
                                                    strDescrizioneDocumento, valDaSaldare, strAccreditoIn, intIDTipoConto)
                        End While
                    End Using
                End Using

            End If


        Catch ex As Exception
            MessageBox.Show("Errore durante la generazione delle rate di pagamento." & vbCrLf &
                            "Dettaglio errore: " & ex.Message,
                            "Errore rate pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Fills one grid row with an instalment, its paid state, the document data and both bank
    ''' references, then recomputes the totals. Its callers in this class pass the amount still due
    ''' in valTotImportoDoc, and that value goes into dgImportoDocumento.
    ''' </summary>
    Public Sub InserisciRateInDataGrid(numRiga As Integer, intIDmodPagamento As Integer, dataRata As Date,
                                       valImportoRata As Decimal, strDescrPagamento As String,
                                       strDescrizioneDocumento As String, valTotImportoDoc As Decimal,
                                       strAccreditoIn As String, intIDTipoConto As Integer)
        Try
            ' A negative index does nothing. An index at or past the end gets a new row added
            ' first.
            If numRiga < 0 Then Exit Sub
            If numRiga >= dgRatePagamenti.Rows.Count Then
                dgRatePagamenti.Rows.Add()
            End If

            ' When the mode counts as paid at once, the row is marked paid on its own due date
            ' with the full amount. For example, 500 becomes paid 500 and residual 0; otherwise
            ' paid 0 and residual 500.
            Dim bitSaldato As Boolean = SQL_PagamentoImmediato_InTabModalitaPagamento(intIDmodPagamento)
            Dim valImportoSaldato As Decimal = 0D
            Dim valDaSaldare As Decimal = 0D
            Dim bitEntrata As Boolean = False
            Dim bitUscita As Boolean = False

            ' tipo Documento
            Dim strTipoPagamento As String = SafeText(cl.sqlScalar_str("SELECT TipoPagamento FROM TabModalitaPagamento " &
                                                  "WHERE IDModPagamento = " & intIDmodPagamento)).Trim
            ' Types 2, 9 and 8 mark the row as income and type 12 as expense. Any other type, 7
            ' included, leaves both flags False.
            If Me.intTipoDocumento = 2 OrElse Me.intTipoDocumento = 9 OrElse Me.intTipoDocumento = 8 Then
                bitEntrata = True : bitUscita = False
            ElseIf Me.intTipoDocumento = 12 Then
                bitEntrata = False : bitUscita = True
            End If

            If bitSaldato = True Then
                dgRatePagamenti.Rows(numRiga).Cells("dgDataPagamento").Value = dataRata.Date
                valImportoSaldato = valImportoRata
            Else
                dgRatePagamenti.Rows(numRiga).Cells("dgDataPagamento").Value = Nothing
                valImportoSaldato = 0D
            End If

            valDaSaldare = valImportoRata - valImportoSaldato

            dgRatePagamenti.Rows(numRiga).Cells("dgIDDocumento").Value = Me.intIDDocumento
            dgRatePagamenti.Rows(numRiga).Cells("dgIDModPagamento").Value = intIDmodPagamento
            dgRatePagamenti.Rows(numRiga).Cells("dgDataRata").Value = dataRata.Date
            dgRatePagamenti.Rows(numRiga).Cells("dgImportoRata").Value = valImportoRata
            dgRatePagamenti.Rows(numRiga).Cells("dgDescrizionePagamento").Value = SafeText(strDescrPagamento).Trim()
            dgRatePagamenti.Rows(numRiga).Cells("dgTipoPagamento").Value = strTipoPagamento
            dgRatePagamenti.Rows(numRiga).Cells("dgSaldato").Value = bitSaldato
            dgRatePagamenti.Rows(numRiga).Cells("dgEntrata").Value = bitEntrata
            dgRatePagamenti.Rows(numRiga).Cells("dgUscita").Value = bitUscita
            dgRatePagamenti.Rows(numRiga).Cells("dgTipoDocumento").Value = Me.intTipoDocumento
            dgRatePagamenti.Rows(numRiga).Cells("dgDescrizioneDoc").Value = SafeText(strDescrizioneDocumento).Trim()
            dgRatePagamenti.Rows(numRiga).Cells("dgNumeroDocumento").Value = SafeText(Me.txtNumDoc.Text).Trim() & Trim(Me.cmbNr2.Text) & SafeText(Me.txtNumerazAnno.Text).Trim()
            dgRatePagamenti.Rows(numRiga).Cells("dgImportoDocumento").Value = valTotImportoDoc
            dgRatePagamenti.Rows(numRiga).Cells("dgIDAnagrafica").Value = VariabiliGlobali.intIDCliente
            ' The supplier id is always written as 0, and the party id goes into dgIDAnagrafica
            ' instead.
            dgRatePagamenti.Rows(numRiga).Cells("dgIDFornitore").Value = 0
            dgRatePagamenti.Rows(numRiga).Cells("dgRagSociale").Value = SafeText(Me.txtNomInModifica.Text).Trim()
            dgRatePagamenti.Rows(numRiga).Cells("dgDataFattura").Value = Me.DataDocumento.Date
            dgRatePagamenti.Rows(numRiga).Cells("dgAccreditoInConto").Value = SafeText(strAccreditoIn).Trim()
            dgRatePagamenti.Rows(numRiga).Cells("dgTipoConto").Value = intIDTipoConto
            ' Every new row starts unlocked.
            dgRatePagamenti.Rows(numRiga).Cells("dgBloccato").Value = False
            dgRatePagamenti.Rows(numRiga).Cells("dgImportoSaldato").Value = valImportoSaldato
            dgRatePagamenti.Rows(numRiga).Cells("dgImportoResiduo").Value = valDaSaldare

            Dim intIDBanca As Integer = 0
            Dim intidbancaVerified As Integer = 0
            Dim strDescrBancaNs As String = ""
            Dim strDescrbancaNominativo As String = ""

            ' valore di default = 0 se non bancario
            If String.Equals(SafeText(strAccreditoIn).Trim(), "Banca", System.StringComparison.OrdinalIgnoreCase) Then
                intIDBanca = DbInteger(txtIDBancaNs.Text)
                If intIDBanca <> 0 Then
                    Dim strInsBanca As String = SafeText(cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = " & intIDBanca)).Trim
                    Dim strIban As String = SafeText(cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = " & intIDBanca)).Trim
                    If strIban <> "" Then
                        strDescrBancaNs = (strInsBanca & " iban : " & strIban).Trim()
                    Else
                        strDescrBancaNs = strInsBanca
                    End If
                End If
            End If

            ' Independently of the credit target, the customer's default bank is looked up; if
            ' several match, the first by NomeBanca is taken. With none, the row gets id 0 and an
            ' empty description.
            Dim dsBanca As System.Data.DataSet = SQL_DSTabBanche("WHERE IDAnagrafica = " & VariabiliGlobali.intIDCliente & " AND Predefinito = 1 ", "ORDER BY NomeBanca")
            If dsBanca IsNot Nothing AndAlso dsBanca.Tables.Count > 0 AndAlso dsBanca.Tables(0).Rows.Count > 0 Then
                With dsBanca.Tables(0)
                    Dim rowB As DataRow = dsBanca.Tables(0).Rows(0)

                    If .Columns.Contains("IDBanca") Then
                        intidbancaVerified = DbInteger(rowB("IDBanca"))
                    End If

                    Dim strNomBanc As String = ""
                    Dim strIBan As String = ""

                    If .Columns.Contains("NomeBanca") Then
                        strNomBanc = SafeText(rowB("NomeBanca")).Trim()
                    End If
                    If .Columns.Contains("IBAN") Then
                        Dim s As String = SafeText(rowB("IBAN")).Trim()
                        If s <> "" Then
                            strIBan = " iban : " & s
                        End If
                    End If

                    strDescrbancaNominativo = (strNomBanc & strIBan).Trim()
                End With
            End If
            dgRatePagamenti.Rows(numRiga).Cells("dgIDBancaNominativo").Value = intidbancaVerified
            dgRatePagamenti.Rows(numRiga).Cells("dgIDBancaAzienda").Value = intIDBanca
            dgRatePagamenti.Rows(numRiga).Cells("dgDescrBancaAzienda").Value = strDescrBancaNs
            dgRatePagamenti.Rows(numRiga).Cells("dgDescrbancaNominativo").Value = strDescrbancaNominativo

            ' This runs once per added row, so a schedule of n lines recomputes the totals n
            ' times.
            RicalcolaSaldoPagamenti()
        Catch ex As Exception
            MessageBox.Show("Errore durante l'inserimento della rata nel dettaglio pagamenti." & vbCrLf &
                            "Dettaglio errore: " & ex.Message,
                            "Errore inserimento rata", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Checks that a party is set, that dgDettagli has lines and that txtDaSaldare is not zero. It
    ''' then opens Form_Pagamento in "INSERIMENTO" mode to add one new row. tipoPag "Scadenza" gives
    ''' a due date with the payment-type combo locked; any other value gives a deposit with the
    ''' combo enabled.
    ''' </summary>
    Sub AggiungiAccontoEScadenza(tipoPag As String)
        Try
            If VerificaInserimentoNominativo() = False Then Exit Sub

            If Me.dgDettagli.RowCount = 0 Then
                MessageBoxAutoClose.Show("Non sono presenti articoli!", "attenzione")
                Exit Sub
            End If

            ' Only an amount of exactly zero blocks the insert; a negative remaining amount still
            ' opens the dialog.
            If DbDecimal(Me.txtDaSaldare.Text) = 0 Then
                MessageBoxAutoClose.Show("Il documento risulta già saldato!" & vbCrLf &
                                         "Non è possibile aggiungere acconti o pagamenti" & vbCrLf & vbCrLf &
                                         "Per ulteriori modifiche è necessario modificare " & vbCrLf &
                                         "lo stato saldato dei pagamenti già inseriti.", "attenzione")
                Exit Sub
            End If

            Dim frmGen As New Form_Pagamento
            frmGen.Owner = Me
            frmGen.PopolaTipoPagamentoFattPA()

            frmGen.cmbTipoPagamento.Text = Nothing

            Dim bitAcconto As Boolean = False

            If tipoPag = "Scadenza" Then
                frmGen.lblTipoPagamento.Text = "Scadenza"
                frmGen.bitAcconto = False
                frmGen.cmbTipoPagamento.Enabled = False
                bitAcconto = False
            Else
                frmGen.lblTipoPagamento.Text = "Acconto"
                frmGen.bitAcconto = True
                frmGen.cmbTipoPagamento.Enabled = True
                bitAcconto = True
            End If

            Dim intIDAnagrafica As Integer = DbInteger(Me.txtIDAnagrafica.Text)
            Dim intIdDocumento As Integer = DbInteger(Me.txtIDDoc.Text)

            Dim intIDModPagamento As Integer = 0
            Dim strRagSociale As String = Trim(Me.txtNomInModifica.Text)
            Dim dtmDataDocumento As DateTime = Me.DataDoc.Value.Date
            ' A deposit starts dated on the document date, while a due date starts with no date.
            Dim dtmDataRata As Date? = If(bitAcconto, New Date?(Me.DataDoc.Value.Date), Nothing)
            Dim dtmDataVersoFinanziaria As Date? = Nothing
            Dim dtmDataSaldo As Date? = ToNullableDate(Me.txtDataSaldoDoc.Text)
            Dim valImportoRata As Decimal = 0D
            Dim valImportoSaldato As Decimal = 0D
            Dim intModPagamento As Integer = DbInteger(cmbPagamento.SelectedValue)
            ' Unlike InserisciRateInCollection, the account here is always the sales account,
            ' whatever the document type, and the row always starts as income.
            Dim intIDTipoConto As Integer = cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)

            Dim bitEntrata As Boolean = True
            Dim bitUscita As Boolean = False
            Dim bitSaldato As Boolean = False

            Dim intIDBancaAzienda As Integer = 0

            ' The credit target is taken from the mode currently chosen in cmbPagamento, which is
            ' also what the dialog receives as its payment mode.
            Dim strAccreditoInCASsa As String = SQL_AccreditoIn_InTabModalitaPagamento(intModPagamento)

            Dim strNumeroDocumentoLng As String = ""
            If Len2(Me.cmbNr2.Text) > 0 Then
                strNumeroDocumentoLng = Trim(Me.cmbNr2.Text)
            End If
            Dim strNumFatt As String = Trim(Me.txtNumDoc.Text + strNumeroDocumentoLng)
            Dim strNum As String = Trim(Me.txtNumerazAnno.Text)
            Dim strNumeroDocumento As String = Trim(Me.txtNumDoc.Text) + strNum + Trim(strNumeroDocumentoLng)
            Me.strDescrizioneDocumento = Me.strNomeDocumento + " N° " + strNumeroDocumento + " (" + Trim(Me.txtNomInModifica.Text) + ") - del " + Me.DataDoc.Value.ToString("dd/MM/yyyy")
            Dim intValidaDataRata As Date = Me.DataDoc.Value.Date

            ' Compared with the edit call, the same argument slots carry other values here. The
            ' document date goes where the edit passes dtmDataDocumento, dtmDataDocumento goes
            ' into the instalment-date slot, and the nullable start date into the payment-date
            ' slot. bitAcconto fills the paid slot and bitSaldato, always False, the last slot.
            frmGen.VisualizzaDati(intIDAnagrafica, intIdDocumento, Me.intTipoDocumento, strRagSociale, strDescrizioneDocumento,
                          intValidaDataRata, strNumFatt, dtmDataDocumento, valImportoRata, intModPagamento, intIDTipoConto,
                          dtmDataRata, strAccreditoInCASsa, bitAcconto, DbDecimal(Me.txtTotImportoPagamento.Text), "INSERIMENTO",
                          DbDecimal(Me.txtSaldato.Text), DbDecimal(Me.txtDaSaldare.Text), intIDModPagamento, valImportoSaldato,
                          bitEntrata, bitUscita, dtmDataSaldo, intIDBancaAzienda, "", Nothing, dtmDataVersoFinanziaria, bitSaldato)


            ' The amount is made editable before the dialog computes its starting instalment, and
            ' that calculation runs before ShowDialog so the dialog opens with it. Unlike
            ' ApriFormGestPagamento, no RicalcolaSaldoPagamenti call follows the dialog here.
            frmGen.txtImportoRata.ReadOnly = False

            frmGen.btnConfermaPagato.Text = "Inserisci"

            frmGen.CalcolaRataInizialePerInserimento()
            frmGen.ShowDialog()
            frmGen.Dispose()


        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiunta di acconto/scadenza." & vbCrLf &
                            "Dettaglio errore: " & ex.Message,
                            "Errore pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


End Class
