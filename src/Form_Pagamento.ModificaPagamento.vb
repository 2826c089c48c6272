Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports ObveVik.Form_Documenti

Partial Public Class Form_Pagamento
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes the instalment edited in this dialog back into one row of the owning form's
    ''' instalment grid. The row index comes from txtNumRiga, and the document type in txtIDTipoDoc
    ''' decides which form class Me.Owner is cast to. Every branch writes the same values in nearly
    ''' the same order: payment mode, date, amount, direction, settled status, paid and residual
    ''' amounts, bank data, notes, payment type and cheque fields. For deposits marked as settled,
    ''' it also shifts the owner's deposit and paid totals by the change in amount. Nothing is
    ''' written if the cheque date or the amount cannot be read.
    ''' </summary>
    Sub Modificapagamento()

        Try

            ' All branches overwrite this row of dgRatePagamenti; an index outside the grid makes
            ' the DataGridView indexer throw, which the outer handler reports.
            Dim intRow As Integer = DbInteger(txtNumRiga.Text)
            Dim bitSaldato As Boolean
            Dim txtDataRata As Nullable(Of Date)

            ' For a deposit (bitAcconto) the instalment date is the payment date itself; for any
            ' other instalment it is the due date.
            If bitAcconto Then
                txtDataRata = DataDaDateTimePicker(dteDataPagamento)
            Else
                txtDataRata = DataDaDateTimePicker(dteDataScadenza)
            End If

            ' Converted once here so every branch puts the same cell value into dgDataRata.
            Dim valDataRata As Object = ValoreDataGridDaNullable(txtDataRata)

            ' Always read, but written to dgDataPagamento only when the instalment is marked as
            ' settled; otherwise that cell is cleared.
            Dim txtDataPagamento As Object = ValoreDataGridDaNullable(DataDaDateTimePicker(dteDataPagamento))
            Dim valImportoRata As Decimal
            Dim valImportoPagato As Decimal
            Dim valImportoResiduo As Decimal
            ' These IDs are parsed from text boxes; only the bank ID is used, and only when the
            ' money goes to "Banca".
            Dim intIDcontoCorrente As Integer = DbInteger(txtIDConto.Text)
            Dim intIDTipoDoc As Integer = DbInteger(txtIDTipoDoc.Text)
            Dim intIDBancaNs As Integer = DbInteger(txtIDBancaNs.Text)
            ' Both cheque values start empty or False, so a payment without a cheque writes an
            ' empty deposit date and False into the cheque columns.
            Dim txtDataVersamentoAssegni As Nullable(Of Date) = Nothing
            Dim bitAssegnoIncassato As Boolean = False

            ' A False result ends the method before any grid cell or total is changed; this method
            ' shows no message of its own in that case.
            If Not TryLeggiDataVersamentoAssegno(txtDataVersamentoAssegni) Then
                Return
            End If

            ' The cashed flag is read only for cheque payments, so a ticked checkbox on any other
            ' payment type is stored as False.
            If PagamentoConAssegno() Then
                bitAssegnoIncassato = chkAssegnoIncassato.Checked
            End If

            Dim valDataVersamentoAssegni As Object = ValoreDataGridDaNullable(txtDataVersamentoAssegni)

            Try
                ' An empty amount field counts as 0 rather than a parse error.
                If Len2(txtImportoRataPagato.Text) = 0 Then
                    valImportoPagato = 0
                Else
                    valImportoPagato = DbDecimal(txtImportoRataPagato.Text)
                End If
                ' The instalment amount is taken from the paid-amount field, so both start equal;
                ' only the unsettled branch later sets the paid amount back to 0.
                valImportoRata = valImportoPagato
            Catch ex As Exception
                ' The message appears, the method exits, and the owner's grid and totals stay as
                ' they were.
                MessageBox.Show("Importo Rata non corretto", "Attenzione")
                Exit Sub
            End Try

            ' The income and expense options are copied as they stand into dgEntrata and dgUscita.
            Dim bitEntrata As Boolean = opzEntrata.Checked
            Dim bitUscita As Boolean = opzUscita.Checked


            ' Document types 2, 12 and 7 use Form_Documenti. A type not listed in any branch
            ' writes nothing and shows nothing. An owner of another class makes the implicit cast
            ' throw, and the outer handler reports it.
            If intIDTipoDoc = 2 Or intIDTipoDoc = 12 Or intIDTipoDoc = 7 Then

                ' QUI SI VA NEL DETTAGLIO PAGAMENTI E SI VA A LAVORARE ALLA E A RICHIAMARE LA RIGA SPECIFICA IN BASE AL NUMERO DI RIGA

                Dim frmRiferimento As Form_Documenti = Me.Owner

                ' These six cells are written before the settled check, so they change even when
                ' the instalment stays open.
                frmRiferimento.dgRatePagamenti("dgIDModPagamento", intRow).Value = intIDmodPagamento
                frmRiferimento.dgRatePagamenti("dgDataRata", intRow).Value = valDataRata
                frmRiferimento.dgRatePagamenti("dgImportoRata", intRow).Value = valImportoRata
                frmRiferimento.dgRatePagamenti("dgDescrizionePagamento", intRow).Value = Trim$(txtModPagamento.Text)
                frmRiferimento.dgRatePagamenti("dgEntrata", intRow).Value = bitEntrata
                frmRiferimento.dgRatePagamenti("dgUscita", intRow).Value = bitUscita

                ' Settled means fully paid here: the paid amount equals the instalment amount, so
                ' the residual written below is 0.
                If opzRataSaldata.Checked = True Then
                    bitSaldato = True

                    frmRiferimento.dgRatePagamenti("dgDataPagamento", intRow).Value = txtDataPagamento
                    If bitAcconto Then

                        ' The deposit total moves by the new paid amount minus the value in
                        ' txtImportoRata. For example, with txtAcconto 100, txtImportoRata 50 and
                        ' 80 entered, it becomes 100 + (80 − 50) = 130, formatted with
                        ' SQL_intNumDecTotDoc decimals.
                        frmRiferimento.txtAcconto.Text = FormatNumber(DbDecimal(frmRiferimento.txtAcconto.Text) + (valImportoPagato - DbDecimal(txtImportoRata.Text)), SQL_intNumDecTotDoc)
                        ' The paid total moves by the same difference, so both totals stay in
                        ' step. An unsettled deposit leaves both totals untouched.
                        frmRiferimento.txtSaldato.Text = FormatNumber(DbDecimal(frmRiferimento.txtSaldato.Text) + (valImportoPagato - DbDecimal(txtImportoRata.Text)), SQL_intNumDecTotDoc)

                    End If

                Else
                    bitSaldato = False
                    ' Clearing the payment date marks the row as open.
                    frmRiferimento.dgRatePagamenti("dgDataPagamento", intRow).Value = Nothing
                    ' dgImportoRata has already received the entered amount, so the reset changes
                    ' only the paid and residual cells. With 80 entered, the row gets instalment
                    ' 80, paid 0, residual 80.
                    valImportoPagato = 0
                End If

                ' With 80 entered and settled, the row gets 80 − 80 = 0. Unsettled, it gets 80 − 0
                ' = 80.
                valImportoResiduo = valImportoRata - valImportoPagato
                ' dgAcconto is written only in the two Form_Documenti branches; the other owner
                ' forms do not get this cell.
                frmRiferimento.dgRatePagamenti("dgAcconto", intRow).Value = bitAcconto
                frmRiferimento.dgRatePagamenti("dgSaldato", intRow).Value = bitSaldato
                frmRiferimento.dgRatePagamenti("dgAccreditoInConto", intRow).Value = Trim$(cmbAccreditoIn.Text)
                frmRiferimento.dgRatePagamenti("dgTipoConto", intRow).Value = intIDcontoCorrente
                ' Every save clears the blocked flag on the row, whatever it held before.
                frmRiferimento.dgRatePagamenti("dgBloccato", intRow).Value = False
                frmRiferimento.dgRatePagamenti("dgImportoSaldato", intRow).Value = valImportoPagato
                frmRiferimento.dgRatePagamenti("dgImportoResiduo", intRow).Value = valImportoResiduo

                ' Only the exact text "Banca" stores the company bank. Any other destination
                ' clears the bank ID to 0 and the description to an empty string.
                If cmbAccreditoIn.Text = "Banca" Then
                    frmRiferimento.dgRatePagamenti("dgIDBancaAzienda", intRow).Value = intIDBancaNs

                    ' The description is the bank name and the IBAN label text joined by one
                    ' space.
                    frmRiferimento.dgRatePagamenti("dgDescrBancaAzienda", intRow).Value = Trim$(txtBancaAzienda.Text) & " " & Trim$(lblValIban.Text)
                Else
                    frmRiferimento.dgRatePagamenti("dgIDBancaAzienda", intRow).Value = 0
                    frmRiferimento.dgRatePagamenti("dgDescrBancaAzienda", intRow).Value = ""
                End If

                ' The counterpart bank ID and description are written whatever the money
                ' destination is.
                frmRiferimento.dgRatePagamenti("dgIDBancaNominativo", intRow).Value = intIDBancaNominativo

                frmRiferimento.dgRatePagamenti("dgDescrbancaNominativo", intRow).Value = Trim$(txtBancaRif.Text)

                frmRiferimento.dgRatePagamenti("dgNote", intRow).Value = Trim$(txtNotePagamento.Text)
                frmRiferimento.dgRatePagamenti("dgTipoPagamento", intRow).Value = Trim$(cmbTipoPagamento.Text)
                ' Cheque deposit date and cashed flag, as prepared before the branch.
                frmRiferimento.dgRatePagamenti("ColDataVersAssegni", intRow).Value = valDataVersamentoAssegni
                frmRiferimento.dgRatePagamenti("ColAssegnoIncassato", intRow).Value = bitAssegnoIncassato

                ' Repaints the grid so the edited row shows its new values at once.
                frmRiferimento.dgRatePagamenti.Refresh()

            ElseIf intIDTipoDoc = 3 Then

                ' Purchase-invoice style owner for type 3: same values as above, without
                ' dgAcconto; the two bank groups are written in the other order, which gives the
                ' same result.
                Dim frmRiferimento As Form_RegFatture = Me.Owner

                frmRiferimento.dgRatePagamenti("dgIDModPagamento", intRow).Value = intIDmodPagamento
                frmRiferimento.dgRatePagamenti("dgDataRata", intRow).Value = valDataRata
                frmRiferimento.dgRatePagamenti("dgImportoRata", intRow).Value = valImportoRata
                frmRiferimento.dgRatePagamenti("dgDescrizionePagamento", intRow).Value = Trim$(txtModPagamento.Text)
                frmRiferimento.dgRatePagamenti("dgEntrata", intRow).Value = bitEntrata
                frmRiferimento.dgRatePagamenti("dgUscita", intRow).Value = bitUscita

                If opzRataSaldata.Checked = True Then
                    bitSaldato = True

                    frmRiferimento.dgRatePagamenti("dgDataPagamento", intRow).Value = txtDataPagamento
                    If bitAcconto Then

                        ' Same difference-based shift of the owner's deposit and paid totals as in
                        ' the first branch.
                        frmRiferimento.txtAcconto.Text = FormatNumber(DbDecimal(frmRiferimento.txtAcconto.Text) + (valImportoPagato - DbDecimal(txtImportoRata.Text)), SQL_intNumDecTotDoc)
                        frmRiferimento.txtSaldato.Text = FormatNumber(DbDecimal(frmRiferimento.txtSaldato.Text) + (valImportoPagato - DbDecimal(txtImportoRata.Text)), SQL_intNumDecTotDoc)

                    End If

                Else

                    bitSaldato = False
                    frmRiferimento.dgRatePagamenti("dgDataPagamento", intRow).Value = Nothing
                    ' Paid amount reset, so the residual equals the full instalment.
                    valImportoPagato = 0

                End If

                ' Residual is 0 when settled and the whole instalment otherwise.
                valImportoResiduo = valImportoRata - valImportoPagato

                frmRiferimento.dgRatePagamenti("dgSaldato", intRow).Value = bitSaldato
                frmRiferimento.dgRatePagamenti("dgAccreditoInConto", intRow).Value = Trim$(cmbAccreditoIn.Text)

                frmRiferimento.dgRatePagamenti("dgTipoConto", intRow).Value = intIDcontoCorrente
                frmRiferimento.dgRatePagamenti("dgBloccato", intRow).Value = False
                frmRiferimento.dgRatePagamenti("dgImportoSaldato", intRow).Value = valImportoPagato
                frmRiferimento.dgRatePagamenti("dgImportoResiduo", intRow).Value = valImportoResiduo

                frmRiferimento.dgRatePagamenti("dgIDBancaNominativo", intRow).Value = intIDBancaNominativo
                frmRiferimento.dgRatePagamenti("dgDescrbancaNominativo", intRow).Value = Trim$(txtBancaRif.Text)

                If cmbAccreditoIn.Text = "Banca" Then
                    frmRiferimento.dgRatePagamenti("dgIDBancaAzienda", intRow).Value = intIDBancaNs

                    frmRiferimento.dgRatePagamenti("dgDescrBancaAzienda", intRow).Value = Trim$(txtBancaAzienda.Text) & " " & Trim$(lblValIban.Text)
                Else
                    frmRiferimento.dgRatePagamenti("dgIDBancaAzienda", intRow).Value = 0
                    frmRiferimento.dgRatePagamenti("dgDescrBancaAzienda", intRow).Value = ""
                End If

                frmRiferimento.dgRatePagamenti("dgNote", intRow).Value = Trim$(txtNotePagamento.Text)
                frmRiferimento.dgRatePagamenti("dgTipoPagamento", intRow).Value = Trim$(cmbTipoPagamento.Text)
                frmRiferimento.dgRatePagamenti("ColDataVersAssegni", intRow).Value = valDataVersamentoAssegni
                frmRiferimento.dgRatePagamenti("ColAssegnoIncassato", intRow).Value = bitAssegnoIncassato

                frmRiferimento.dgRatePagamenti.Refresh()


            ElseIf intIDTipoDoc = 13 Then

                ' Type 13 is cast to Form_RegNCreditoForn and gets the same cells as type 3.
                Dim frmRiferimento As Form_RegNCreditoForn = Me.Owner

                frmRiferimento.dgRatePagamenti("dgIDModPagamento", intRow).Value = intIDmodPagamento
                frmRiferimento.dgRatePagamenti("dgDataRata", intRow).Value = valDataRata
                frmRiferimento.dgRatePagamenti("dgImportoRata", intRow).Value = valImportoRata
                frmRiferimento.dgRatePagamenti("dgDescrizionePagamento", intRow).Value = Trim$(txtModPagamento.Text)
                frmRiferimento.dgRatePagamenti("dgEntrata", intRow).Value = bitEntrata
                frmRiferimento.dgRatePagamenti("dgUscita", intRow).Value = bitUscita

                If opzRataSaldata.Checked = True Then
                    bitSaldato = True

                    frmRiferimento.dgRatePagamenti("dgDataPagamento", intRow).Value = txtDataPagamento
                    If bitAcconto Then

                        ' Same adjustment: each total gains the entered amount minus
                        ' txtImportoRata, which is negative when the amount was lowered.
                        frmRiferimento.txtAcconto.Text = FormatNumber(DbDecimal(frmRiferimento.txtAcconto.Text) + (valImportoPagato - DbDecimal(txtImportoRata.Text)), SQL_intNumDecTotDoc)
                        frmRiferimento.txtSaldato.Text = FormatNumber(DbDecimal(frmRiferimento.txtSaldato.Text) + (valImportoPagato - DbDecimal(txtImportoRata.Text)), SQL_intNumDecTotDoc)

                    End If

                Else
                    bitSaldato = False
                    frmRiferimento.dgRatePagamenti("dgDataPagamento", intRow).Value = Nothing
                    valImportoPagato = 0
                End If

                ' Computed after the reset above, which keeps the residual consistent with the
                ' paid cell.
                valImportoResiduo = valImportoRata - valImportoPagato

                frmRiferimento.dgRatePagamenti("dgSaldato", intRow).Value = bitSaldato
                frmRiferimento.dgRatePagamenti("dgAccreditoInConto", intRow).Value = Trim$(cmbAccreditoIn.Text)

                frmRiferimento.dgRatePagamenti("dgTipoConto", intRow).Value = intIDcontoCorrente
                frmRiferimento.dgRatePagamenti("dgBloccato", intRow).Value = False
                frmRiferimento.dgRatePagamenti("dgImportoSaldato", intRow).Value = valImportoPagato
                frmRiferimento.dgRatePagamenti("dgImportoResiduo", intRow).Value = valImportoResiduo
                If cmbAccreditoIn.Text = "Banca" Then
                    frmRiferimento.dgRatePagamenti("dgIDBancaAzienda", intRow).Value = intIDBancaNs

                    frmRiferimento.dgRatePagamenti("dgDescrBancaAzienda", intRow).Value = Trim$(txtBancaAzienda.Text) & " " & Trim$(lblValIban.Text)
                Else
                    frmRiferimento.dgRatePagamenti("dgIDBancaAzienda", intRow).Value = 0
                    frmRiferimento.dgRatePagamenti("dgDescrBancaAzienda", intRow).Value = ""
                End If

                frmRiferimento.dgRatePagamenti("dgIDBancaNominativo", intRow).Value = intIDBancaNominativo
                frmRiferimento.dgRatePagamenti("dgDescrbancaNominativo", intRow).Value = Trim$(txtBancaRif.Text)
                frmRiferimento.dgRatePagamenti("dgNote", intRow).Value = Trim$(txtNotePagamento.Text)
                frmRiferimento.dgRatePagamenti("dgTipoPagamento", intRow).Value = Trim$(cmbTipoPagamento.Text)
                frmRiferimento.dgRatePagamenti("ColDataVersAssegni", intRow).Value = valDataVersamentoAssegni
                frmRiferimento.dgRatePagamenti("ColAssegnoIncassato", intRow).Value = bitAssegnoIncassato

                ' Repaint after all cells of the row are set.
                frmRiferimento.dgRatePagamenti.Refresh()


            ElseIf intIDTipoDoc = 8 Then

                ' verifico il Boolean VBTouch_Screen è true quando la definizine del pagamento viene richiamata dalla maschera di Touch_screen
                ' Quella gestione prevede che il codice pagamento sia inserito sullo stesso DataGrid dei pagamenti, perciò quella parte va
                ' gestita in modo differente.
                ' In tutti gli altri caso il pagamento va inserito in RatePagamenti.

                If Me.Owner.Name = "VBTouch_Screen" Then

                    ' The choice depends on the owner's Name string, not its class. A differently
                    ' named touch form falls to the Form_Documenti branch, and a missing owner
                    ' makes the Name read throw into the outer handler.
                    Dim frmRiferimento As VBTouch_Screen = Me.Owner


                    frmRiferimento.dgRatePagamenti("dgIDModPagamento", intRow).Value = intIDmodPagamento
                    frmRiferimento.dgRatePagamenti("dgDataRata", intRow).Value = valDataRata
                    frmRiferimento.dgRatePagamenti("dgImportoRata", intRow).Value = valImportoRata
                    frmRiferimento.dgRatePagamenti("dgDescrizionePagamento", intRow).Value = Trim$(txtModPagamento.Text)
                    frmRiferimento.dgRatePagamenti("dgEntrata", intRow).Value = bitEntrata
                    frmRiferimento.dgRatePagamenti("dgUscita", intRow).Value = bitUscita

                    If opzRataSaldata.Checked = True Then
                        bitSaldato = True

                        frmRiferimento.dgRatePagamenti("dgDataPagamento", intRow).Value = txtDataPagamento
                        If bitAcconto Then

                            ' Same total adjustment on the touch form's own deposit and paid
                            ' boxes.
                            frmRiferimento.txtAcconto.Text = FormatNumber(DbDecimal(frmRiferimento.txtAcconto.Text) + (valImportoPagato - DbDecimal(txtImportoRata.Text)), SQL_intNumDecTotDoc)
                            frmRiferimento.txtSaldato.Text = FormatNumber(DbDecimal(frmRiferimento.txtSaldato.Text) + (valImportoPagato - DbDecimal(txtImportoRata.Text)), SQL_intNumDecTotDoc)

                        End If

                    Else

                        bitSaldato = False
                        frmRiferimento.dgRatePagamenti("dgDataPagamento", intRow).Value = Nothing
                        ' The unsettled path gives paid 0 and residual equal to the instalment, as
                        ' in the other branches.
                        valImportoPagato = 0

                    End If

                    valImportoResiduo = valImportoRata - valImportoPagato

                    ' This branch does not write dgAcconto.
                    frmRiferimento.dgRatePagamenti("dgSaldato", intRow).Value = bitSaldato
                    frmRiferimento.dgRatePagamenti("dgAccreditoInConto", intRow).Value = Trim$(cmbAccreditoIn.Text)

                    frmRiferimento.dgRatePagamenti("dgTipoConto", intRow).Value = intIDcontoCorrente
                    frmRiferimento.dgRatePagamenti("dgBloccato", intRow).Value = False
                    frmRiferimento.dgRatePagamenti("dgImportoSaldato", intRow).Value = valImportoPagato
                    frmRiferimento.dgRatePagamenti("dgImportoResiduo", intRow).Value = valImportoResiduo
                    If cmbAccreditoIn.Text = "Banca" Then
                        frmRiferimento.dgRatePagamenti("dgIDBancaAzienda", intRow).Value = intIDBancaNs

                        frmRiferimento.dgRatePagamenti("dgDescrBancaAzienda", intRow).Value = Trim$(txtBancaAzienda.Text) & " " & Trim$(lblValIban.Text)
                    Else
                        frmRiferimento.dgRatePagamenti("dgIDBancaAzienda", intRow).Value = 0
                        frmRiferimento.dgRatePagamenti("dgDescrBancaAzienda", intRow).Value = ""
                    End If

                    frmRiferimento.dgRatePagamenti("dgIDBancaNominativo", intRow).Value = intIDBancaNominativo
                    frmRiferimento.dgRatePagamenti("dgDescrbancaNominativo", intRow).Value = Trim$(txtBancaRif.Text)
                    frmRiferimento.dgRatePagamenti("dgNote", intRow).Value = Trim$(txtNotePagamento.Text)
                    frmRiferimento.dgRatePagamenti("dgTipoPagamento", intRow).Value = Trim$(cmbTipoPagamento.Text)
                    frmRiferimento.dgRatePagamenti("ColDataVersAssegni", intRow).Value = valDataVersamentoAssegni
                    frmRiferimento.dgRatePagamenti("ColAssegnoIncassato", intRow).Value = bitAssegnoIncassato
                    frmRiferimento.dgRatePagamenti.Refresh()

                Else

                    ' Type 8 opened from any owner not named VBTouch_Screen is handled as
                    ' Form_Documenti, including the dgAcconto cell.
                    Dim frmRiferimento As Form_Documenti = Me.Owner


                    frmRiferimento.dgRatePagamenti("dgIDModPagamento", intRow).Value = intIDmodPagamento
                    frmRiferimento.dgRatePagamenti("dgDataRata", intRow).Value = valDataRata
                    frmRiferimento.dgRatePagamenti("dgImportoRata", intRow).Value = valImportoRata
                    frmRiferimento.dgRatePagamenti("dgDescrizionePagamento", intRow).Value = Trim$(txtModPagamento.Text)
                    frmRiferimento.dgRatePagamenti("dgEntrata", intRow).Value = bitEntrata
                    frmRiferimento.dgRatePagamenti("dgUscita", intRow).Value = bitUscita

                    If opzRataSaldata.Checked = True Then
                        bitSaldato = True

                        frmRiferimento.dgRatePagamenti("dgDataPagamento", intRow).Value = txtDataPagamento
                        If bitAcconto Then

                            ' Deposit total adjusted by the entered amount minus txtImportoRata.
                            frmRiferimento.txtAcconto.Text = FormatNumber(DbDecimal(frmRiferimento.txtAcconto.Text) + (valImportoPagato - DbDecimal(txtImportoRata.Text)), SQL_intNumDecTotDoc)
                            frmRiferimento.txtSaldato.Text = FormatNumber(DbDecimal(frmRiferimento.txtSaldato.Text) + (valImportoPagato - DbDecimal(txtImportoRata.Text)), SQL_intNumDecTotDoc)

                        End If

                    Else

                        bitSaldato = False
                        frmRiferimento.dgRatePagamenti("dgDataPagamento", intRow).Value = Nothing
                        valImportoPagato = 0

                    End If

                    valImportoResiduo = valImportoRata - valImportoPagato
                    ' The deposit flag is stored on the row, as in the 2/12/7 branch.
                    frmRiferimento.dgRatePagamenti("dgAcconto", intRow).Value = bitAcconto
                    frmRiferimento.dgRatePagamenti("dgSaldato", intRow).Value = bitSaldato
                    frmRiferimento.dgRatePagamenti("dgAccreditoInConto", intRow).Value = Trim$(cmbAccreditoIn.Text)

                    frmRiferimento.dgRatePagamenti("dgTipoConto", intRow).Value = intIDcontoCorrente
                    frmRiferimento.dgRatePagamenti("dgBloccato", intRow).Value = False
                    frmRiferimento.dgRatePagamenti("dgImportoSaldato", intRow).Value = valImportoPagato
                    frmRiferimento.dgRatePagamenti("dgImportoResiduo", intRow).Value = valImportoResiduo
                    If cmbAccreditoIn.Text = "Banca" Then
                        frmRiferimento.dgRatePagamenti("dgIDBancaAzienda", intRow).Value = intIDBancaNs

                        frmRiferimento.dgRatePagamenti("dgDescrBancaAzienda", intRow).Value = Trim$(txtBancaAzienda.Text) & " " & Trim$(lblValIban.Text)
                    Else
                        frmRiferimento.dgRatePagamenti("dgIDBancaAzienda", intRow).Value = 0
                        frmRiferimento.dgRatePagamenti("dgDescrBancaAzienda", intRow).Value = ""
                    End If

                    frmRiferimento.dgRatePagamenti("dgIDBancaNominativo", intRow).Value = intIDBancaNominativo
                    frmRiferimento.dgRatePagamenti("dgDescrbancaNominativo", intRow).Value = Trim$(txtBancaRif.Text)
                    frmRiferimento.dgRatePagamenti("dgNote", intRow).Value = Trim$(txtNotePagamento.Text)
                    frmRiferimento.dgRatePagamenti("dgTipoPagamento", intRow).Value = Trim$(cmbTipoPagamento.Text)
                    frmRiferimento.dgRatePagamenti("ColDataVersAssegni", intRow).Value = valDataVersamentoAssegni
                    frmRiferimento.dgRatePagamenti("ColAssegnoIncassato", intRow).Value = bitAssegnoIncassato
                    frmRiferimento.dgRatePagamenti.Refresh()

                End If

            ElseIf intIDTipoDoc = 10 Or intIDTipoDoc = 14 Then

                ' Types 10 and 14 use Form_FattCaricoMagazzino and get the same cells as type 3,
                ' without dgAcconto.
                Dim frmRiferimento As Form_FattCaricoMagazzino = Me.Owner

                frmRiferimento.dgRatePagamenti("dgIDModPagamento", intRow).Value = intIDmodPagamento
                frmRiferimento.dgRatePagamenti("dgDataRata", intRow).Value = valDataRata
                frmRiferimento.dgRatePagamenti("dgImportoRata", intRow).Value = valImportoRata
                frmRiferimento.dgRatePagamenti("dgDescrizionePagamento", intRow).Value = Trim$(txtModPagamento.Text)
                frmRiferimento.dgRatePagamenti("dgEntrata", intRow).Value = bitEntrata
                frmRiferimento.dgRatePagamenti("dgUscita", intRow).Value = bitUscita

                If opzRataSaldata.Checked = True Then
                    bitSaldato = True

                    frmRiferimento.dgRatePagamenti("dgDataPagamento", intRow).Value = txtDataPagamento
                    If bitAcconto Then

                        ' Both totals shift by the same difference; for example, 200 entered over
                        ' a txtImportoRata of 250 lowers each total by 50.
                        frmRiferimento.txtAcconto.Text = FormatNumber(DbDecimal(frmRiferimento.txtAcconto.Text) + (valImportoPagato - DbDecimal(txtImportoRata.Text)), SQL_intNumDecTotDoc)
                        frmRiferimento.txtSaldato.Text = FormatNumber(DbDecimal(frmRiferimento.txtSaldato.Text) + (valImportoPagato - DbDecimal(txtImportoRata.Text)), SQL_intNumDecTotDoc)

                    End If

                Else

                    bitSaldato = False
                    frmRiferimento.dgRatePagamenti("dgDataPagamento", intRow).Value = Nothing
                    valImportoPagato = 0

                End If


                ' 0 when settled, the full instalment when open.
                valImportoResiduo = valImportoRata - valImportoPagato

                frmRiferimento.dgRatePagamenti("dgSaldato", intRow).Value = bitSaldato
                frmRiferimento.dgRatePagamenti("dgAccreditoInConto", intRow).Value = Trim$(cmbAccreditoIn.Text)

                frmRiferimento.dgRatePagamenti("dgTipoConto", intRow).Value = intIDcontoCorrente
                frmRiferimento.dgRatePagamenti("dgBloccato", intRow).Value = False
                frmRiferimento.dgRatePagamenti("dgImportoSaldato", intRow).Value = valImportoPagato
                frmRiferimento.dgRatePagamenti("dgImportoResiduo", intRow).Value = valImportoResiduo

                frmRiferimento.dgRatePagamenti("dgIDBancaNominativo", intRow).Value = intIDBancaNominativo
                frmRiferimento.dgRatePagamenti("dgDescrbancaNominativo", intRow).Value = Trim$(txtBancaRif.Text)

                If cmbAccreditoIn.Text = "Banca" Then
                    frmRiferimento.dgRatePagamenti("dgIDBancaAzienda", intRow).Value = intIDBancaNs

                    ' Same joined bank name and IBAN text as in the other branches.
                    frmRiferimento.dgRatePagamenti("dgDescrBancaAzienda", intRow).Value = Trim(txtBancaAzienda.Text) & " " & Trim(lblValIban.Text)
                Else
                    frmRiferimento.dgRatePagamenti("dgIDBancaAzienda", intRow).Value = 0
                    frmRiferimento.dgRatePagamenti("dgDescrBancaAzienda", intRow).Value = ""
                End If

                frmRiferimento.dgRatePagamenti("dgNote", intRow).Value = Trim$(txtNotePagamento.Text)
                frmRiferimento.dgRatePagamenti("dgTipoPagamento", intRow).Value = Trim$(cmbTipoPagamento.Text)
                frmRiferimento.dgRatePagamenti("ColDataVersAssegni", intRow).Value = valDataVersamentoAssegni
                frmRiferimento.dgRatePagamenti("ColAssegnoIncassato", intRow).Value = bitAssegnoIncassato
                ' Final repaint of the grid for this owner type.
                frmRiferimento.dgRatePagamenti.Refresh()

            End If

        Catch ex As Exception
            ' Any exception after writing has started leaves the cells and totals already set in
            ' place. Only the message tells the user that the save stopped partway.
            MessageBox.Show("Errore durante la modifica del pagamento:" & vbCrLf &
                            ex.Message,
                            "Errore pagamento",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try

    End Sub


End Class
