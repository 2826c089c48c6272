Partial Public Class Form_RegNCreditoForn
    Inherits Form

    ''' <summary>
    ''' Removes the included document under the current cell of dgDocInclusi, then deletes every row
    ''' of dgDettagli that came from it. It then clears the installments if no details remain, or
    ''' otherwise recalculates the totals and, while Registra is True, rebuilds the installment
    ''' collection.
    ''' </summary>
    Public Sub EliminaDocIncluso()
        Dim XX As Integer
        Dim IDRecDaEsc As Integer
        Dim X As Integer
        Dim TipoRecDaEsc As Integer

        ' With no included documents there is no current row to read, so the method stops before
        ' touching either grid.
        If dgDocInclusi.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim rowIndex = 0
        Dim colIndex = 0

        ' Only the row of the current cell matters; the column index is read but not used below.
        Dim CurrCell As DataGridViewCell = dgDocInclusi.CurrentCell

        colIndex = CurrCell.ColumnIndex
        rowIndex = CurrCell.RowIndex

        ' Full-row selection is needed so that marking a detail row as Selected puts it in
        ' SelectedRows, which the removal loop below walks.
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Column 1 holds the included document's ID and column 2 its type. A detail row is removed
        ' only when both match, so a document with the same ID but a different type keeps its
        ' rows.
        IDRecDaEsc = dgDocInclusi.Item(1, rowIndex).Value
        TipoRecDaEsc = dgDocInclusi.Item(2, rowIndex).Value
        dgDocInclusi.Rows.RemoveAt(rowIndex)

        ' The Do While...Loop form tests before the body, so an empty grid is not read. X then
        ' advances until it equals RowCount. For example, with 3 detail rows it checks rows 0, 1
        ' and 2.
        X = 0
        Do While X <> dgDettagli.RowCount
            If dgDettagli.Item("col_IDDocIncluso", X).Value = IDRecDaEsc And dgDettagli.Item("col_IDTipoDocIncluso", X).Value = TipoRecDaEsc Then
                dgDettagli.Rows.Item(X).Selected = True
            End If

            X += 1
        Loop

        ' Deletes each row marked in the scan above, by its current index.
        For Each riga As DataGridViewRow In dgDettagli.SelectedRows
            XX = riga.Index
            dgDettagli.Rows().RemoveAt(XX)
        Next riga


        ' Restores cell selection once the matching rows are gone, so the rest of the form sees
        ' the grid in its usual mode.
        dgDettagli.SelectionMode = DataGridViewSelectionMode.CellSelect

        ' With no details left there is nothing to pay in installments, so the installments grid
        ' is emptied as well.
        If dgDettagli.RowCount = 0 Then
            With dgRatePagamenti
                .Rows.Clear()
            End With
        End If

        ' Totals and installments are refreshed only while installments exist.
        ' InserisciRateInCollection runs only for a document not yet saved (Registra True).
        If dgRatePagamenti.RowCount <> 0 Then
            CalcoloTotali()
            If Registra = True Then
                InserisciRateInCollection()
            End If

        End If

    End Sub

    ''' <summary>
    ''' CalcoloTotali runs again after EliminaDocIncluso so the totals also refresh when the
    ''' installments grid was empty and that method skipped its own call.
    ''' </summary>
    Private Sub btnEscludiSelezionato_Click(sender As Object, e As EventArgs) Handles btnEscludiSelezionato.Click
        EliminaDocIncluso()
        CalcoloTotali()
    End Sub

    ''' <summary>
    ''' Saves a new credit note in a fixed order. It validates, reads the fields, asks for
    ''' confirmation, gets a new number, writes the document, reads back its ID, and then writes
    ''' details, payments, attachments and the settlement date. Last, it refreshes the owner lists
    ''' and switches the form to edit mode.
    ''' </summary>
    Public Sub Inserisci()

        Dim intIDFornitore As Integer
        Dim strNumeroDoc As String
        Dim strNumeroDocDB As String
        Dim intTipoPagamento As Integer
        Dim decRitAccontoSuImp As Decimal
        Dim decTotImponibile As Decimal
        Dim decTotIVA As Decimal
        Dim decTotDocumento As Decimal
        Dim intIDTipologiaSoggetto As Integer
        Dim intTipoContatto As Integer
        Dim strNumDoc As String
        Dim bitPagato As Boolean
        Dim sinPercRitenutaAcconto As Single
        Dim sinPercRitAccontoSuImp As Single
        Dim decTotNettoAPagare As Decimal
        Dim decDaSaldare As Decimal

        ' A note without detail rows is refused before any date or field is read.
        If dgDettagli.RowCount = 0 Then
            MessageBox.Show("Non sono presenti i dettagli del documento! Impossibile salvare!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The time part is dropped so that comparisons and the year taken below depend only on the
        ' calendar date.
        DataDocumento = dteDataRegDoc.Value.Date

        Dim datDataFattura As Date?
        datDataFattura = dteDataFattura.Value.Date

        ' The registration year, not the invoice year, drives the numbering requested later from
        ' SQL_NuovoNumeroDoc.
        intAnnoDocumento = DataDocumento.Year

        ' Either check can cancel the save before anything is written.
        If ConfermaCambioAnnoRegistrazione(DataDocumento) = False Then Exit Sub

        If DataSaldoValida() = False Then
            Exit Sub
        End If

        intIDFornitore = Convert.ToInt32(txtIDFornitore.Text)

        ImpostaRitAccTrue_False()

        ' Each empty text field becomes 0 instead of being passed to Convert, which would fail on
        ' empty text.
        If Len2(txtPercRitAcconto.Text) = 0 Then
            sinPercRitenutaAcconto = 0
        Else
            sinPercRitenutaAcconto = Convert.ToSingle(txtPercRitAcconto.Text)
        End If

        ' Unlike the other fields, an empty percentage on the taxable amount defaults to 100, not
        ' 0.
        If Len2(txtPercRitAccSuImp.Text) = 0 Then
            sinPercRitAccontoSuImp = 100
        Else
            sinPercRitAccontoSuImp = Convert.ToSingle(txtPercRitAccSuImp.Text)
        End If

        If Len2(txtNettoAPagare.Text) = 0 Then
            decTotNettoAPagare = 0
        Else
            decTotNettoAPagare = Convert.ToDecimal(txtNettoAPagare.Text)
        End If

        ' The payment type is taken from the combo's SelectedValue, and only when the combo shows
        ' some text; otherwise it is 0.
        If Len2(cmbPagamento.Text) = 0 Then
            intTipoPagamento = 0
        Else
            intTipoPagamento = Convert.ToInt32(cmbPagamento.SelectedValue)
        End If

        If Len2(txtTotIvato.Text) = 0 Then
            decTotDocumento = 0
        Else
            decTotDocumento = Convert.ToDecimal(txtTotIvato.Text)
        End If


        If Len2(txtTotImponibile.Text) = 0 Then
            decTotImponibile = 0
        Else
            decTotImponibile = Convert.ToDecimal(txtTotImponibile.Text)
        End If

        If Len2(txtTotIVA.Text) = 0 Then
            decTotIVA = 0
        Else
            decTotIVA = Convert.ToDecimal(txtTotIVA.Text)
        End If

        If Len2(txtAcconto.Text) = 0 Then
            decRitAccontoSuImp = Convert.ToDecimal(0)
        Else
            decRitAccontoSuImp = Convert.ToDecimal(txtAcconto.Text)
        End If

        If Len2(txtIDTipologiaSoggetto.Text) = 0 Then
            intIDTipologiaSoggetto = 0
        Else
            intIDTipologiaSoggetto = Convert.ToInt32(txtIDTipologiaSoggetto.Text)
        End If

        If Len2(txtTipoContatto.Text) = 0 Then
            intTipoContatto = 0
        Else
            intTipoContatto = Convert.ToInt32(txtTipoContatto.Text)
        End If

        ' An empty suffix stays Nothing. Trim(Nothing) gives "", so the DB number below is then
        ' just the number. For example, number 15 with suffix "/A" gives "15/A", and with no
        ' suffix it gives "15".
        If Len2(cmbNr2.Text) = 0 Then
            strNumeroDoc = Nothing
        Else
            strNumeroDoc = Trim(cmbNr2.Text)
        End If

        ' This value is only provisional; it is rebuilt after SQL_NuovoNumeroDoc assigns the real
        ' number.
        strNumeroDocDB = Trim(txtNumDoc.Text) & Trim(strNumeroDoc)

        strNumDoc = Trim(txtNumFatt.Text)
        decDaSaldare = Convert.ToDecimal(txtDaSaldare.Text)
        ' The note counts as paid exactly when the amount still to settle is zero, and the
        ' checkbox is updated to show that before saving.
        If decDaSaldare = 0 Then
            bitPagato = True
        Else
            bitPagato = False
        End If
        opzPagato.Checked = bitPagato



        ' When the insert limit for this document type is reached, the user gets a warning and a
        ' web page is opened, and nothing is saved. Any failure to launch the page is ignored.
        If LimiteMaxInserimentoSuperato(intTipoDocumento) = True Then
            MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbCrLf & "Per acquistare la versione completa contattare Studio Esempio " & vbCrLf & "email: info@studioesempio.example" & "sito web: http://www.studioesempio.example", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                System.Diagnostics.Process.Start("http://www.studioesempio.example")
            Catch ex As System.Exception
                Exit Try
            End Try
        Else
            If MessageBox.Show("Confermi la registrazione del Documento?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


                ' The whole save runs only when VerificaEsistNumDoc returns False; otherwise the
                ' method ends without writing.
                If VerificaEsistNumDoc() = False Then
                    Cursor = Cursors.WaitCursor
                    Attendere.Show()


                    Dim strIdentvClienteReg As String = ""
                    Dim strIncassato As String = ""
                    Dim decSpeseTrasporto As Decimal = 0
                    Dim strNumFattFornitore As String = ""
                    Dim intArrotondamentoInEuro As Integer = 0
                    Dim strRifNumFatt As String = ""
                    Dim decTotImpSalvato As Decimal = 0
                    Dim decTotValDelEvasoLordo As Decimal = 0
                    Dim strRitenuta As String = 0
                    Dim strStagionePerPrimaNotaCont As String = ""
                    Dim decTot_Conai_Sconto_Tassa As Decimal = 0
                    Dim decTot_Conai_Sconto_cod_cons_dif As Decimal = 0
                    Dim decRitAccontoSuImpChequeAgg As Decimal = CDec(txtRitAccontoSuImp.Text)
                    Dim decAccontoSuImp As Decimal = 0
                    Dim decRitAccontoSignComunicata As Decimal = 0
                    Dim decSaldato As Decimal = Convert.ToDecimal(txtSaldato.Text)
                    Dim strDataIncasso As String = ""
                    Dim strAnnotazioniNumerazione As String = Nothing
                    Dim intIDDocOrigine As Integer = 0

                    ' The net amount read from txtNettoAPagare is replaced by the document total
                    ' minus the withholding amount. For example, 122,00 − 20,00 gives 102,00.
                    decTotNettoAPagare = Convert.ToDouble(decTotDocumento) - CDbl(txtRitAccontoSuImp.Text)

                    ' The number is assigned just before the insert and shown in txtNumDoc, which
                    ' the insert and the final message then read.
                    txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNumeroDoc, intTipoDocumento)

                    strNumeroDocDB = Trim(txtNumDoc.Text) & Trim(strNumeroDoc)

                    ' The cash identifier is passed to the insert and used again to find the ID of
                    ' the record just written.
                    Dim strIdentificativoCassa As String = Trim(Mod_CreaFileConfig._IdentificativoCASSA())
                    Dim intIDCategoriaCliente As Integer = SQL_RecuperaIDCategoriaCliente(intIDFornitore)
                    Dim bitPercClienteInferioreTrent As Boolean = False
                    Dim bitClienteRegimeForfettario As Boolean = False
                    Dim intAliquotaIvaRegimeForfettario As Integer = 0
                    Dim strTargaPerFidoHTML As String = ""
                    Dim strCodTelaioPerFidoHTML As String = ""
                    Dim strCodModelloPerFidoHTML As String = ""
                    Dim strNumTipPerFidoHTML As String = ""
                    Dim strTipPerFidoHTML As String = ""
                    Dim strVersionePerFidoHTML As String = ""
                    Dim intIDPrevenPerFidoHTML As Integer = 0
                    Dim strNumVeicoloPerFidoHTML As String = ""
                    Dim strTargaTELAIOPerFidoHTML As String = ""
                    Dim strGruppoMarcaServizioPerFidoHTML As String = ""
                    Dim strServizioPerFidoHTML As String = ""
                    Dim strIdentvClienteDestinazioneMerce As String = ""
                    Dim strLibero1 As String = Trim(txtLibero1.Text)
                    Dim strLibero2 As String = Trim(txtLibero2.Text)
                    Dim strLibero3 As String = Trim(txtLibero3.Text)
                    Dim bitIsDocConvertito As Boolean = False
                    Dim intIDDocDaRinnovare As Integer = 0

                    DataPerDescrizione(datDataFattura)
                    DataPerDescrizione(DataDocumento)

                    Dim dteDataTermineManut As Date? = Nothing

                    ' The insert receives the supplier data, totals, withholding percentages and
                    ' amounts, settled and open balances, and the paid flag gathered above. The
                    ' address fields come from form-level strings.
                    SQL_RegistraNuovoDoc(intTipoDocumento, "", intIDFornitore, intTipoContatto, intIDTipologiaSoggetto, Trim(txtNomInModifica.Text), strIndirizzo, strCitta, strProvincia, strCAP, strNazione, strPiva,
                     strCF, strRagSoc2, strIndirizzo2, strCitta2, strProvincia2, strCAP2, strNazione2, intIDDocOrigine, Convert.ToInt32(Trim(txtNumDoc.Text)), strNumeroDoc, strNumeroDocDB, intAnnoDocumento, DataDocumento, cmbPagamento.Text, "", "", "", "", "", strIncassato, Convert.ToSingle(decSpeseTrasporto), decTotImponibile, decTotIVA, decTotDocumento, decTotNettoAPagare, strRitenuta, Trim(txtNotaDescrizione.Text), Nothing, strNumFattFornitore, intTipoPagamento, VariabiliGlobali.intIDUtenteConnesso,
                     intArrotondamentoInEuro, strRifNumFatt, decTotImpSalvato, decTotValDelEvasoLordo, strStagionePerPrimaNotaCont, decTot_Conai_Sconto_Tassa, decTot_Conai_Sconto_cod_cons_dif, sinPercRitenutaAcconto, sinPercRitAccontoSuImp, Convert.ToSingle(decRitAccontoSuImpChequeAgg), Convert.ToSingle(decAccontoSuImp), Convert.ToSingle(decRitAccontoSignComunicata), decSaldato, decDaSaldare, decRitAccontoSuImp, bitPagato, strNumDoc, datDataFattura, strDataIncasso, dteDataTermineManut, strIdentificativoCassa, strIdentvClienteReg, False,
                     intIDCategoriaCliente, bitPercClienteInferioreTrent, bitClienteRegimeForfettario, intAliquotaIvaRegimeForfettario, strTargaPerFidoHTML, strCodTelaioPerFidoHTML, strCodModelloPerFidoHTML, strNumTipPerFidoHTML, strTipPerFidoHTML, strVersionePerFidoHTML, intIDPrevenPerFidoHTML,
                     strNumVeicoloPerFidoHTML, strTargaTELAIOPerFidoHTML, strGruppoMarcaServizioPerFidoHTML, strServizioPerFidoHTML, strIdentvClienteDestinazioneMerce, 0, Nothing, Nothing, bitIsDocConvertito,
                     0, 0, opzInsPrzIvato.Checked, "", "", "", "", "", strLibero1, strLibero2, strLibero3, intIDDocDaRinnovare, "")

                    Dim ultimoIDDocRegistrato As Integer

                    ' The new ID must be read after the insert and before details, payments and
                    ' attachments are written, since all of them are keyed on it.
                    ultimoIDDocRegistrato = SQL_UltimoIDDocRegistrato(intTipoDocumento, strIdentificativoCassa)


                    txtIDFattura.Text = ultimoIDDocRegistrato


                    ' In web mode the numbering is also recorded through the remote service.
                    ' datDataFattura always has a value here because it was set from the date
                    ' picker.
                    If bitModalitàWeb = True Then
                        myServiceEvraLix.SQl_InsertInTabNumerazioneDoc(Convert.ToInt32(Trim(txtNumDoc.Text)), strNumeroDoc, strNumeroDocDB, DataDocumento, strNumDoc, datDataFattura.Value, intIDFornitore, strDataIncasso, strAnnotazioniNumerazione, intTipoDocumento, intAnnoDocumento)
                    End If


                    Dim strDesrDocumento As String

                    strDesrDocumento = DSFiltraDescrDocumento(intTipoDocumento)

                    Dim strDettNumFatt As String

                    ' Builds the description attached to each payment. For example: "<description>
                    ' N° 45 (<supplier>)  del <invoice date> - Reg. Doc. N. 12 effettuato il
                    ' <registration date>".
                    strDettNumFatt = strDesrDocumento & " N° " & Trim(txtNumFatt.Text) & " (" & Trim(txtNomInModifica.Text) & ")" & "  " & "del " & dteDataFattura.Text & " - Reg. Doc. N. " & txtNumDoc.Text & " effettuato il " & dteDataRegDoc.Text

                    ScriviNeiDettagli(ultimoIDDocRegistrato)

                    ScriviNeiPagamenti(ultimoIDDocRegistrato, strDettNumFatt)


                    ' Attachments listed in the grid are saved only after the document ID is
                    ' known.
                    LeggiFileAllegatiInDgERegistra()

                    Dim datDataSaldoNeiDoc1 As Date? = Nothing

                    Dim txtDataSaldoNeiDoc As String

                    txtDataSaldoNeiDoc = txtDataSaldoDoc.Text.Trim()

                    Dim strNumRegDoc As String

                    ' The masked-box placeholders "/  /" and "__/__/____" count as no date, so the
                    ' settlement date is saved as Nothing. Text that is neither empty nor a valid
                    ' date ends the method with an error message, before the settlement update and
                    ' the list refresh.
                    If txtDataSaldoNeiDoc <> "" AndAlso txtDataSaldoNeiDoc <> "/  /" AndAlso txtDataSaldoNeiDoc <> "__/__/____" Then
                        Dim dtDataSaldoDoc As DateTime
                        If DateTime.TryParse(txtDataSaldoNeiDoc, dtDataSaldoDoc) Then
                            datDataSaldoNeiDoc1 = dtDataSaldoDoc.Date
                        Else
                            MessageBox.Show("Data saldo documento non valida.", "Errore data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If

                    ' Writes the recomputed net total and the settlement date (or Nothing) onto
                    ' the saved document.
                    SQL_AggiornaDataSaldoTotNeiDoc(ultimoIDDocRegistrato, decTotNettoAPagare, datDataSaldoNeiDoc1)

                    ' The summary form is refreshed only when it is open and is this form's owner,
                    ' so the cast cannot fail.
                    If VerificaFormAperto("Form_RiepilogoSaldo") = True AndAlso TypeOf Owner Is Form_RiepilogoSaldo Then
                        CType(Owner, Form_RiepilogoSaldo).filtra()
                    End If

                    strNumRegDoc = Trim(txtNumDoc.Text)

                    ' Any error from this refresh is swallowed, for example when the open archive
                    ' is not the owner and the cast fails.
                    Try
                        If VerificaFormAperto("ArchivioDocumenti") = True Then
                            CType(Owner, ArchivioDocumenti).FiltraRecord()
                        End If
                    Catch ex As System.Exception
                    End Try

                    Cursor = Cursors.Default
                    Attendere.Close()

                    MessageBox.Show("Il documento è stato registrato con il numero: " & strNumRegDoc)

                    ' After a successful insert the form switches to edit mode, and the saved date
                    ' is kept as the original registration date.
                    Registra = False

                    btnRegistra.Text = "Modifica"

                    _dataRegistrazioneOriginale = DataDocumento.Date

                End If
            End If
        End If



    End Sub

    ''' <summary>
    ''' Rewrites an existing credit note identified by intIDDoc. It may first ask about
    ''' recalculating installments, then reads the fields the same way as Inserisci and updates the
    ''' header. Details, payments and accounting-journal rows are replaced by deleting and rewriting
    ''' them, and then the owner lists are refreshed.
    ''' </summary>
    Public Sub ModificaDoc(intIDDoc As Integer)

        Dim intIDFornitore As Integer
        Dim strNumeroDoc As String
        Dim strNumeroDocDB As String
        Dim intTipoPagamento As Integer
        Dim decRitAccontoSuImp As Decimal
        Dim decTotImponibile As Decimal
        Dim decTotIVA As Decimal
        Dim decTotDocumento As Decimal
        Dim intIDTipologiaSoggetto As Integer
        Dim intTipoContatto As Integer
        Dim strNumDoc As String
        Dim bitPagato As Boolean
        Dim sinPercRitenutaAcconto As Single
        Dim sinPercRitAccontoSuImp As Single
        Dim decTotNettoAPagare As Decimal
        Dim decDaSaldare As Decimal


        If dgDettagli.RowCount = 0 Then
            MessageBox.Show("Non sono presenti i dettagli del documento! Impossibile salvare!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Cleared first so that a choice left from an earlier save is not reused. If no dialog is
        ' shown, the field stays Nothing.
        _ChooseAggRate = Nothing

        ' A non-empty installment note opens the modal dialog, with this form as owner, before the
        ' save goes on.
        If lblNotaRate.Text <> Nothing Then
            Dim myForm As New frmMsgAggRate

            myForm.Owner = Me
            myForm.frmName = Me.Name

            myForm.ShowDialog()

        End If

        ' "AggRateSalvaDoc" rebuilds the installments and saves without asking.
        ' "NoAggRateSalvaDoc" saves without asking and leaves the installments alone. Nothing or
        ' empty asks for confirmation, unless the configuration for this document type allows
        ' saving without it. Any other value saves without asking.
        If _ChooseAggRate = "AggRateSalvaDoc" Then
            InserisciRateInCollectionDaPulsante(True)

        ElseIf _ChooseAggRate <> "NoAggRateSalvaDoc" AndAlso _ChooseAggRate = Nothing AndAlso Mod_CreaFileConfig._bitSalvaMOdificheDocNoConfirmAllaChiusura(intTipoDocumento) = False Then

            ' Answering anything but Yes leaves the document unchanged.
            If MessageBox.Show("Salvare eventuali modifiche apportate al documento?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        End If

        ' The same date, year, validity and field-reading rules as in Inserisci apply here, so
        ' that a new note and an edited one store identical values.
        DataDocumento = dteDataRegDoc.Value.Date

        Dim datDataFattura As Date?
        datDataFattura = dteDataFattura.Value.Date


        intAnnoDocumento = DataDocumento.Year

        If ConfermaCambioAnnoRegistrazione(DataDocumento) = False Then Exit Sub

        If DataSaldoValida() = False Then
            Exit Sub
        End If

        intIDFornitore = Convert.ToInt32(txtIDFornitore.Text)

        ImpostaRitAccTrue_False()

        If Len2(txtPercRitAcconto.Text) = 0 Then
            sinPercRitenutaAcconto = 0
        Else
            sinPercRitenutaAcconto = Convert.ToSingle(txtPercRitAcconto.Text)
        End If

        If Len2(txtPercRitAccSuImp.Text) = 0 Then
            sinPercRitAccontoSuImp = 100
        Else
            sinPercRitAccontoSuImp = Convert.ToSingle(txtPercRitAccSuImp.Text)
        End If

        If Len2(txtNettoAPagare.Text) = 0 Then
            decTotNettoAPagare = 0
        Else
            decTotNettoAPagare = Convert.ToDecimal(txtNettoAPagare.Text)
        End If

        If Len2(cmbPagamento.Text) = 0 Then
            intTipoPagamento = 0
        Else
            intTipoPagamento = Convert.ToInt32(cmbPagamento.SelectedValue)
        End If

        If Len2(txtTotIvato.Text) = 0 Then
            decTotDocumento = 0
        Else
            decTotDocumento = Convert.ToDecimal(txtTotIvato.Text)
        End If


        If Len2(txtTotImponibile.Text) = 0 Then
            decTotImponibile = 0
        Else
            decTotImponibile = Convert.ToDecimal(txtTotImponibile.Text)
        End If

        If Len2(txtTotIVA.Text) = 0 Then
            decTotIVA = 0
        Else
            decTotIVA = Convert.ToDecimal(txtTotIVA.Text)
        End If

        If Len2(txtAcconto.Text) = 0 Then
            decRitAccontoSuImp = Convert.ToDecimal(0)
        Else
            decRitAccontoSuImp = Convert.ToDecimal(txtAcconto.Text)
        End If

        If Len2(txtIDTipologiaSoggetto.Text) = 0 Then
            intIDTipologiaSoggetto = 0
        Else
            intIDTipologiaSoggetto = Convert.ToInt32(txtIDTipologiaSoggetto.Text)
        End If

        If Len2(txtTipoContatto.Text) = 0 Then
            intTipoContatto = 0
        Else
            intTipoContatto = Convert.ToInt32(txtTipoContatto.Text)
        End If

        If Len2(cmbNr2.Text) = 0 Then
            strNumeroDoc = Nothing
        Else
            strNumeroDoc = Trim(cmbNr2.Text)
        End If

        strNumeroDocDB = Trim(txtNumDoc.Text) & Trim(strNumeroDoc)

        strNumDoc = Trim(txtNumFatt.Text)

        ' As on insert, a zero amount to settle marks the note as paid.
        decDaSaldare = Convert.ToDecimal(txtDaSaldare.Text)
        If decDaSaldare = 0 Then
            bitPagato = True
        Else
            bitPagato = False
        End If
        opzPagato.Checked = bitPagato


        Dim strNomeCliente As String
        strNomeCliente = Trim(txtNomInModifica.Text)

        Dim decSpeseTrasporto As Decimal = 0
        Dim strNumFattFornitore As String = ""
        Dim strRifNumFatt As String = ""
        Dim decTotImpSalvato As Decimal = 0
        Dim decTotValDelEvasoLordo As Decimal = 0

        Dim strStagNr As String

        strStagNr = 0
        Dim strStagionePerPrimaNotaCont As String = ""
        Dim decTot_Conai_Sconto_Tassa As Decimal = 0
        Dim decTot_Conai_Sconto_cod_cons_dif As Decimal = 0
        Dim decRitAccontoSuImpChequeAgg As Decimal = CDec(txtRitAccontoSuImp.Text)
        Dim decAccontoSuImp As Decimal = 0
        Dim decRitAccontoSignComunicata As Decimal = 0
        Dim decTotSaldato As Decimal = Convert.ToDecimal(txtSaldato.Text)
        Dim intIDDocOrigine As Integer = 0

        ' As on insert, the net amount is recomputed as the document total minus the withholding
        ' amount, overriding txtNettoAPagare.
        decTotNettoAPagare = Convert.ToDouble(decTotDocumento) - CDbl(txtRitAccontoSuImp.Text)

        ' The wait cursor and the waiting form stay up for the whole database rewrite and are
        ' closed once the lists are refreshed.
        Cursor = Cursors.WaitCursor
        Attendere.Show()

        Dim strDesrDocumento As String = DSFiltraDescrDocumento(intTipoDocumento)
        ' The description is built from the current number, since an edit keeps the existing
        ' txtNumDoc value and requests no new number.
        Dim strDettNumFatt As String = strDesrDocumento & " N° " & Trim(txtNumFatt.Text) & " (" & Trim(txtNomInModifica.Text) & ")" & "  " & "del " & dteDataFattura.Text & " - Reg. Doc. N. " & txtNumDoc.Text & " effettuato il " & dteDataRegDoc.Text
        Dim strIdentificativoCassa As String = Trim(Mod_CreaFileConfig._IdentificativoCASSA())
        Dim intIDCategoriaCliente As Integer = SQL_RecuperaIDCategoriaCliente(intIDFornitore)
        Dim bitPercClienteInferioreTrent As Boolean = False
        Dim bitClienteRegimeForfettario As Boolean = False
        Dim intAliquotaIvaRegimeForfettario As Integer = 0
        Dim strTargaPerFidoHTML As String = ""
        Dim strCodTelaioPerFidoHTML As String = ""
        Dim strCodModelloPerFidoHTML As String = ""
        Dim strNumTipPerFidoHTML As String = ""
        Dim strTipPerFidoHTML As String = ""
        Dim strVersionePerFidoHTML As String = ""
        Dim intIDPrevenPerFidoHTML As Integer = 0
        Dim strNumVeicoloPerFidoHTML As String = ""
        Dim strTargaTELAIOPerFidoHTML As String = ""
        Dim strGruppoMarcaServizioPerFidoHTML As String = ""
        Dim strServizioPerFidoHTML As String = ""
        Dim strIdentvClienteDestinazioneMerce As String = ""
        Dim strLibero1 As String = Trim(txtLibero1.Text)
        Dim strLibero2 As String = Trim(txtLibero2.Text)
        Dim strLibero3 As String = Trim(txtLibero3.Text)
        Dim bitIsDocConvertito As Boolean = False
        Dim intIDDocDaRinnovare As Integer = 0

        DataPerDescrizione(datDataFattura)
        DataPerDescrizione(DataDocumento)

        Dim dteDataTermineManut As Date? = Nothing
        Dim dteDataConsegna As Date? = Nothing

        Dim strNumCordinate As String = ""

        ' Updates the header row of intIDDoc with the values gathered above; the number is reused
        ' from txtNumDoc.
        SQL_ModificaDoc(intIDDoc, intTipoDocumento, "", intIDFornitore, intTipoContatto, intIDTipologiaSoggetto, strNomeCliente, strIndirizzo,
                         strCitta, strProvincia, strCAP, strNazione, strPiva, strCF, strRagSoc2, strIndirizzo2, strCitta2, strProvincia2, strCAP2, strNazione2,
                         intIDDocOrigine, Convert.ToInt32(Trim(txtNumDoc.Text)), strNumeroDoc, strNumeroDocDB, intAnnoDocumento,
                         DataDocumento, cmbPagamento.Text, "", "", "", "", "", "", Convert.ToSingle(decSpeseTrasporto), decTotImponibile, decTotIVA, decTotDocumento, decTotNettoAPagare, "",
                         Trim(txtNotaDescrizione.Text), dteDataConsegna, strNumFattFornitore, intTipoPagamento, VariabiliGlobali.intIDUtenteConnesso, 0, strRifNumFatt, decTotImpSalvato, decTotValDelEvasoLordo, strStagionePerPrimaNotaCont, decTot_Conai_Sconto_Tassa, decTot_Conai_Sconto_cod_cons_dif, sinPercRitenutaAcconto, sinPercRitAccontoSuImp,
                         Convert.ToSingle(decRitAccontoSuImpChequeAgg), Convert.ToSingle(decAccontoSuImp), Convert.ToSingle(decRitAccontoSignComunicata), decTotSaldato, decDaSaldare, decRitAccontoSuImp,
                         bitPagato, strNumDoc, datDataFattura, strNumCordinate, dteDataTermineManut, strIdentificativoCassa, "", False,
                         intIDCategoriaCliente, bitPercClienteInferioreTrent, bitClienteRegimeForfettario, intAliquotaIvaRegimeForfettario, strTargaPerFidoHTML, strCodTelaioPerFidoHTML, strCodModelloPerFidoHTML,
                         strNumTipPerFidoHTML, strTipPerFidoHTML, strVersionePerFidoHTML, intIDPrevenPerFidoHTML, strNumVeicoloPerFidoHTML, strTargaTELAIOPerFidoHTML, strGruppoMarcaServizioPerFidoHTML, strServizioPerFidoHTML, strIdentvClienteDestinazioneMerce,
                         0, Nothing, Nothing, bitIsDocConvertito, 0, 0,
                         opzInsPrzIvato.Checked, "", "", "", "", "",
                         strLibero1, strLibero2, strLibero3, intIDDocDaRinnovare, "")

        'Ripristino i dettagli rimuovendoli
        SQL_DeleteInTabRegFatturaPagamenti_Dettaglio(intIDDoc)
        ' Details are written again under the same document ID after the delete, so the stored
        ' rows match the grid exactly.
        ScriviNeiDettagli(intIDDoc)

        ' The payment filter quotes both values. For example, ID 42 and type 7 give " AND
        ' IDDocumento = '42' AND TipoDocumento = '7'".
        SQL_EliminaPagamento(" AND IDDocumento = " & "'" & intIDDoc & "'" & " AND TipoDocumento = " & "'" & intTipoDocumento & "'")
        ' The journal entries for this document are removed too, so ScriviNeiPagamenti can rewrite
        ' payments and entries without duplicating them.
        SQL_DeleteInTabPrimaNotaCont(0, Nothing, intIDDoc, intTipoDocumento)
        ScriviNeiPagamenti(intIDDoc, strDettNumFatt)

        Dim datDataSaldoNeiDoc1 As Date? = Nothing

        Dim txtDataSaldoNeiDoc As String

        txtDataSaldoNeiDoc = txtDataSaldoDoc.Text.Trim()


        ' The same placeholder and parse rules as on insert apply to the settlement date.
        If txtDataSaldoNeiDoc <> "" AndAlso txtDataSaldoNeiDoc <> "/  /" AndAlso txtDataSaldoNeiDoc <> "__/__/____" Then
            Dim dtDataSaldoDoc As DateTime
            If DateTime.TryParse(txtDataSaldoNeiDoc, dtDataSaldoDoc) Then
                datDataSaldoNeiDoc1 = dtDataSaldoDoc.Date
            Else
                MessageBox.Show("Data saldo documento non valida.", "Errore data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        ' Stores the new net total and settlement date on the edited document.
        SQL_AggiornaDataSaldoTotNeiDoc(intIDDoc, decTotNettoAPagare, datDataSaldoNeiDoc1)


        ' Refreshes only the edited row in the archive; any failure, such as an owner of another
        ' type, is ignored.
        Try
            If VerificaFormAperto("ArchivioDocumenti") = True Then
                CType(Owner, ArchivioDocumenti).AggiornaRigaModificata()
            End If
        Catch ex As System.Exception
        End Try

        ' The owner is recognised by its Name, and only these two list forms are re-filtered.
        If Owner.Name = "SituazionePagamenti" Then
            CType(Owner, SituazionePagamenti).Filtra()
        ElseIf Owner.Name = "Form_RiepilogoSaldo" Then
            CType(Owner, Form_RiepilogoSaldo).filtra()

        End If

        Cursor = Cursors.Default
        Attendere.Close()

        MessageBox.Show("Il documento è stato modificato correttamente!")


        ' The form stays in edit mode, and the saved date becomes the new original registration
        ' date.
        Registra = False

        btnRegistra.Text = "Modifica"


        _dataRegistrazioneOriginale = DataDocumento.Date

    End Sub

    ''' <summary>
    ''' Limits the taxable-total box to digits, backspace, code 24 and a single decimal comma. A dot
    ''' is turned into a comma, and rejected keys are replaced by Chr(0).
    ''' </summary>
    Private Sub txtTotImponibile_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTotImponibile.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' Codes below 48 ('0') are refused except 24, backspace (8), dot and comma; codes above 57
        ' ('9') are refused.
        If (KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And e.KeyChar <> "." And e.KeyChar <> ",") Then
            KeyAscii = 0
        ElseIf KeyAscii > 57 Then
            KeyAscii = 0
        End If

        ' A dot becomes a comma, so "12" followed by "." gives "12,".
        If e.KeyChar = "." Then
            KeyAscii = 44
        End If

        ' A comma cannot be the first character, so an amount cannot start with its decimal
        ' separator.
        If (txtTotImponibile.TextLength = 0 And KeyAscii = 44) Then
            KeyAscii = 0
        End If

        ' A second comma is refused once one is present. For example, typing "," into "12,5" does
        ' nothing.
        If (KeyAscii = 44 And txtTotImponibile.Text.IndexOf(",") > 0) Then
            KeyAscii = 0
        End If

        ' The filtered code is written back, so the box receives either the original key, a comma,
        ' or Chr(0).
        e.KeyChar = Chr(KeyAscii)

    End Sub

    ''' <summary>
    ''' Applies the same digit and single-comma rules as the taxable box to the VAT total.
    ''' </summary>
    Private Sub txtTotIVA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTotIVA.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If (KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And e.KeyChar <> "." And e.KeyChar <> ",") Then
            KeyAscii = 0
        ElseIf KeyAscii > 57 Then
            KeyAscii = 0
        End If

        If e.KeyChar = "." Then
            KeyAscii = 44
        End If

        If (txtTotIVA.TextLength = 0 And KeyAscii = 44) Then
            KeyAscii = 0
        End If

        If (KeyAscii = 44 And txtTotIVA.Text.IndexOf(",") > 0) Then
            KeyAscii = 0
        End If

        e.KeyChar = Chr(KeyAscii)

    End Sub

    ''' <summary>
    ''' Applies the same digit and single-comma rules to the document total including VAT.
    ''' </summary>
    Private Sub txtTotIvato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTotIvato.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If (KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And e.KeyChar <> "." And e.KeyChar <> ",") Then
            KeyAscii = 0
        ElseIf KeyAscii > 57 Then
            KeyAscii = 0
        End If

        If e.KeyChar = "." Then
            KeyAscii = 44
        End If

        If (txtTotIvato.TextLength = 0 And KeyAscii = 44) Then
            KeyAscii = 0
        End If

        If (KeyAscii = 44 And txtTotIvato.Text.IndexOf(",") > 0) Then
            KeyAscii = 0
        End If

        e.KeyChar = Chr(KeyAscii)

    End Sub

End Class
