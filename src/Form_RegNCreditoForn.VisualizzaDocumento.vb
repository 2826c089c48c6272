Imports ObveVik.ModSQLTabRegFatturaPagamenti
Imports ObveVik.mod_tabelle
Imports ObveVik.MosSQL_tabelle
Imports ObveVik.Mod_TabCodiciIva
Imports ObveVik.Mod_TabAnagrafica
Imports ObveVik.Mod_SqlDataHelper
Imports ClosedXML.Excel
Imports ObveVik.ModFatturazionePA

Partial Public Class Form_RegNCreditoForn
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------------------------
    'posizione colonne dataGrid

    ''' <summary>
    ''' Replaces the grid's own deletion with a confirmed one, then recomputes totals and payments
    ''' from the rows that remain.
    ''' </summary>
    Private Sub dgDettagli_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgDettagli.UserDeletingRow
        'gestisce l'eliminazione di una riga visualizzata nella datagrid
        '-------------------------------------------------------------------------------------------
        Try
            If dgDettagli.RowCount = 0 Then Exit Sub
            ' Cancelling first means the grid never removes the row by itself. The row goes only
            ' through RemoveAt below, after the user confirms.
            e.Cancel = True
            If dgDettagli.CurrentCell Is Nothing Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If
            Dim intRiga As Integer = dgDettagli.CurrentCell.RowIndex
            ' Having a current cell is not enough; the whole row must be selected, which blocks
            ' deletions started from a single cell.
            If Not dgDettagli.CurrentRow.Selected Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If
            If MessageBox.Show("Vuoi eliminare la riga selezionata?",
                               My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Removes the row at the index read before the prompt.
                dgDettagli.Rows.RemoveAt(intRiga)
                If dgDettagli.RowCount = 0 Then
                    'tolgo eventuali rate inserite
                    dgRatePagamenti.Rows.Clear()
                End If
                ' With installments present, totals are recomputed first so that the installments
                ' or balances are rebuilt from the new totals. A new document regenerates its
                ' installment collection, and a loaded one only recalculates its balances.
                If dgRatePagamenti.RowCount <> 0 Then
                    CalcoloTotali()
                    If Registra = True Then
                        InserisciRateInCollection() 'ripopola collevtion con le nuove rate
                    Else
                        RicalcolaSaldoPagamenti()
                    End If

                Else
                    ' With no installments left, only the totals and the paid and outstanding
                    ' balances need refreshing.
                    CalcoloTotali()
                    RicalcolaSaldoPagamenti()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Previews the document only when it is saved and unchanged on screen.
    ''' </summary>
    Private Sub btnAnteprimaStampa_Click(sender As Object, e As EventArgs) Handles btnAnteprimaStampa.Click

        Dim intIDDoc As Integer = Convert.ToInt32(txtIDFattura.Text)
        ' An ID of 0 means the note has never been saved, so there is nothing stored to print.
        If intIDDoc = 0 Then
            MessageBox.Show("Registrare prima il documento!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        Else

            Try
                Dim bitDocModificato As Boolean = False
                ' The stored taxable total serves as the change test. For example, 100.00 stored
                ' and 120.00 shown stops the preview. If the query or conversion throws, the Catch
                ' ignores it and the preview still opens.
                Dim dblTotImponibile As Decimal = cl._sqlScalar_dec("Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                If dblTotImponibile <> Convert.ToDecimal(txtTotImponibile.Text) Then bitDocModificato = True
                If bitDocModificato = True Then
                    MessageBox.Show("Modificare prima il documento!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub

                End If
            Catch ex As Exception
            End Try
        End If

        AnteprimaStampaFattura(intIDDoc)

    End Sub
    ''' <summary>
    ''' Builds a StampaDoc for the given document with no quote ID and with opzInsPrzIvato deciding
    ''' whether prices print with VAT, then shows it modally.
    ''' </summary>
    Public Sub AnteprimaStampaFattura(intIDDoc As Integer)

        Dim intIDPreventivo As Integer = 0
        Dim bitStampaPrzConIva As Boolean = opzInsPrzIvato.Checked

        Dim frmStampa As New StampaDoc
        frmStampa.StampaDocumento(intIDDoc, "", bitStampaPrzConIva, intIDPreventivo, intTipoDocumento, Nothing, True, 0)
        frmStampa.ShowDialog()
        frmStampa.Dispose()

    End Sub


    ''' <summary>
    ''' Opens the cost-account list. The dialog writes the chosen ID into intElementoSel, which was
    ''' reset to 0 beforehand so that closing without a choice leaves 0.
    ''' </summary>
    Private Sub btnApriElenco_Click(sender As Object, e As EventArgs) Handles btnApriElenco.Click
        Try
            intElementoSel = 0

            Dim dlg As New DlgTipoConto
            dlg.Owner = Me
            dlg.VisualizzaDati("Costo")
            dlg.Text = My.Application.Info.Title & " - Contabilità - Tipologia Conto"
            dlg.btnScegli.Visible = True
            dlg.FormChiamante = Me
            dlg.numRIgaDgFormChiamante = -1
            dlg.cmbTipologia.Text = "Costo"
            dlg.ShowDialog()

            ' For an Integer, Nothing equals 0, so both tests mean that nothing was chosen.
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                Exit Sub
            Else

                ' Fills the account ID and its description, reuses the description as the line
                ' text and moves focus to the amount for the next entry.
                txtIDConto.Text = intElementoSel
                txtDescrizioneConto.Text = cl.sqlScalar_str("SELECT Descrizione FROM  Tab_TipoConto WHERE IDTipoConto = '" & intElementoSel & "'")
                txtDescrizione.Text = txtDescrizioneConto.Text
                txtImporto.Focus()

            End If

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub btnApriDlgConti_Click(sender As Object, e As EventArgs) Handles btnApriDlgConti.Click

        ApriDLgRicercaTipoConto()


    End Sub
    ''' <summary>
    ''' Opens the search window only when no dlgPianoConti is already open, so repeated keystrokes
    ''' never stack windows. strCarattere seeds its search text.
    ''' </summary>
    Public Sub ApriDLgRicercaTipoConto(Optional ByVal strCarattere As String = Nothing)


        If VerificaFormAperto("dlgPianoConti") = False Then

            intElementoSel = 0

            VisualizzaFormDlgConti(strCarattere)

        End If

    End Sub
    ''' <summary>
    ''' Places the search window at the screen position of txtDescrizioneConto, 300 pixels high and
    ''' as wide as that box. It is shown modeless, so this form stays usable.
    ''' </summary>
    Public Sub VisualizzaFormDlgConti(strCarattere As String)

        Dim frmPianoConti As New dlgPianoConti
        frmPianoConti.txtCercaXDescr.Text = strCarattere
        ' Moves the caret to the end so that further typing extends the seed text instead of
        ' replacing it.
        frmPianoConti.txtCercaXDescr.SelectionStart = frmPianoConti.txtCercaXDescr.Text.Length
        Dim x As String = Recuperacoordinate_Oggetto(txtDescrizioneConto, "X")
        Dim y As String = Recuperacoordinate_Oggetto(txtDescrizioneConto, "Y")
        Dim mySize As Integer = txtDescrizioneConto.Width
        frmPianoConti.ClientSize = New Size(mySize, 300)

        frmPianoConti.Owner = Me

        frmPianoConti.Location = New Point(CInt(x), CInt(y))

        frmPianoConti.Visualizza(Me)

        frmPianoConti.Show()

    End Sub

    ''' <summary>
    ''' Despite its name, this handles txtDescrizioneConto and highlights it in yellow while it has
    ''' focus.
    ''' </summary>
    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizioneConto.GotFocus
        YellowColor(txtDescrizioneConto)

    End Sub

    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizioneConto.LostFocus
        WhiteColor(txtDescrizioneConto)

    End Sub

    ''' <summary>
    ''' Backspace clears the description and the ID together, so the ID never belongs to an account
    ''' whose text is gone. Down arrow opens the search, seeded with the current text when there is
    ''' any.
    ''' </summary>
    Private Sub txtDescrizione_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescrizioneConto.KeyDown
        Select Case e.KeyCode

            Case Keys.Back
                txtDescrizioneConto.Text = Nothing
                txtIDConto.Text = Nothing
            Case Keys.Down
                If Len2(txtDescrizioneConto.Text) = 0 Then
                    ApriDLgRicercaTipoConto()
                Else
                    ApriDLgRicercaTipoConto(txtDescrizioneConto.Text)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Any typed character other than backspace and space opens the search seeded with that
    ''' character. Backspace is already handled in KeyDown.
    ''' </summary>
    Private Sub txtDescrizione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescrizioneConto.KeyPress


        If e.KeyChar <> CChar(Chr(08)) Then
            If e.KeyChar <> CChar(" ") Then
                ApriDLgRicercaTipoConto(e.KeyChar)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Loads one document's header and detail lines, then payments and totals, and leaves the form
    ''' in edit mode. Any exception is shown to the user rather than propagated.
    ''' </summary>
    Public Sub VIsualizzaDocumento(ByVal intID As Integer, ByVal bitDuplicazioneDoc As Boolean)


        Try
            ' The form switches to edit mode before the ID is validated, so a rejected ID still
            ' leaves the button reading Modifica.
            btnRegistra.Text = "Modifica"

            Registra = False
            ' IDs of zero or less are refused before any query runs.
            If intID <= 0 Then
                MessageBox.Show("ID documento non valido.",
                                "Attenzione",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim ds As DataSet = SQL_DSTabDocumenti(intID)

            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("Documento non trovato.",
                                "Attenzione",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' ================================
            ' Testata documento
            ' ================================
            For Each dr As DataRow In ds.Tables(0).Rows

                ' Fornitore
                intIDFornitore = DbInteger(dr("IDAnagrafica"))
                txtIDFornitore.Text = intIDFornitore.ToString()
                ' Supplier details are loaded only for a nonzero supplier ID; 0 stands for a null
                ' IDAnagrafica.
                If intIDFornitore <> 0 Then
                    FiltraDatiFornitore(intIDFornitore)
                End If

                ' Identificativi
                txtIDFattura.Text = SafeText(dr("IDDocumento")).Trim()
                txtNumDoc.Text = SafeText(dr("NumeroDocumento")).Trim()
                txtNumFatt.Text = SafeText(dr("NumFattFornitore")).Trim()

                ' Data documento
                Dim dataDoc As Date? = ToNullableDate(dr("DataDocumento"))
                ' When the date is null, the registration date picker and the date fields keep
                ' their earlier values.
                If dataDoc.HasValue Then
                    dteDataRegDoc.Value = dataDoc.Value.Date
                    _dataRegistrazioneOriginale = dataDoc.Value.Date
                    DataDocumento = dataDoc.Value.Date
                    intAnnoDocumento = dataDoc.Value.Year
                End If

                ' Data fattura fornitore
                Dim dataFattFornit As Date? = ToNullableDate(dr("DataFattFornitore"))
                If dataFattFornit.HasValue Then
                    dteDataFattura.Value = dataFattFornit.Value.Date
                End If

                ' Totali e importi
                txtDescrizioneConto.Text = ""
                ' Cleared so that an account picked for an earlier document does not carry over.
                txtIDConto.Text = ""
                txtNotaDescrizione.Text = SafeText(dr("NoteGeneriche"))

                ' Numeri – uso DbDecimal prima di FormatNumber
                txtTotIvato.Text = FormatNumber(
                    DbDecimal(dr("TotaleIvato")), SQL_intNumDecTotDoc()
                )
                ' Every total uses the document decimal count from SQL_intNumDecTotDoc. For
                ' example, 1234.5 at 2 decimals shows as 1234.50 with the current culture's
                ' separators.
                txtTotImponibile.Text = FormatNumber(
                    DbDecimal(dr("TotaleImponibile")), SQL_intNumDecTotDoc()
                )
                txtTotIVA.Text = FormatNumber(
                    DbDecimal(dr("TotaleIva")), SQL_intNumDecTotDoc()
                )
                txtNettoAPagare.Text = FormatNumber(
                    DbDecimal(dr("NettoAPagare")), SQL_intNumDecTotDoc()
                )

                ' ===== Ritenuta d'acconto =====
                Dim perRitAcc As Decimal = DbDecimal(dr("percRitAcconto"))

                ' A zero percentage means no withholding tax. The related fields are disabled, the
                ' withheld amount is set to 0, the share of the taxable total is reset to 100 and
                ' the label goes back to its default text.
                If perRitAcc = 0 Then
                    opzRitenutaAcconto.Checked = False
                    opzRitenutaAcconto.BackColor = Color.Transparent

                    txtPercRitAcconto.Enabled = False
                    txtPercRitAccSuImp.Enabled = False
                    lblRitAccontoSuImpon.Text = "Rit.Acconto (%) su Tot Impon."
                    txtPercRitAcconto.Text = ""

                    lblRitAccontoSuImpon.Enabled = False
                    txtRitAccontoSuImp.Text = FormatNumber(0D, SQL_intNumDecTotDoc())
                    txtRitAccontoSuImp.Enabled = False
                    txtPercRitAccSuImp.Text = "100"

                    lblNettoAPagare.Enabled = False
                    txtNettoAPagare.Enabled = False
                Else
                    ' With a nonzero percentage, the withheld amount, the net payable and the
                    ' share of the taxable total it applies to are filled and the net-payable
                    ' fields are enabled.
                    opzRitenutaAcconto.BackColor = Color.Lavender
                    opzRitenutaAcconto.Checked = True

                    txtRitAccontoSuImp.Text = FormatNumber(
                        DbDecimal(dr("RitAcconto")), SQL_intNumDecTotDoc()
                    )
                    txtNettoAPagare.Text = FormatNumber(
                        DbDecimal(dr("NettoAPagare")), SQL_intNumDecTotDoc()
                    )
                    txtPercRitAccSuImp.Text = FormatNumber(
                        DbDecimal(dr("percSuImponRitAcc")), SQL_intNumDecTotDoc()
                    )

                    lblNettoAPagare.Enabled = True
                    txtNettoAPagare.Enabled = True
                End If

                ' Acconto / Saldato / Da Saldare / Totale Importato pagam
                txtAcconto.Text = FormatNumber(
                      DbDecimal(dr("Acconto")), SQL_intNumDecTotDoc())
                txtSaldato.Text = FormatNumber(
                    DbDecimal(dr("TotaleSaldato")), SQL_intNumDecTotDoc()
                )
                txtDaSaldare.Text = FormatNumber(
                    DbDecimal(dr("TotaleSaldoResiduo")), SQL_intNumDecTotDoc()
                )
                ' The payment total is the net payable, so withholding tax, when present, is
                ' excluded from what is paid.
                txtTotImportoPagamento.Text = FormatNumber(
                    DbDecimal(dr("NettoAPagare")), SQL_intNumDecTotDoc()
                )

                ' Note
                txtLibero1.Text = SafeText(dr("Libero1"))
                txtLibero2.Text = SafeText(dr("Libero2"))
                txtLibero3.Text = SafeText(dr("Libero3"))

                ' ===== Pagamenti / fatturato =====
                Dim docPagato As Boolean =
DbBoolean(dr("Pagato"))
                Dim DataPagam As Date? = ToNullableDate(dr("DataSaldoDoc"))

                ' The Pagato column drives opzDocSaldato, the panel colour (green when paid,
                ' salmon when not) and opzPagato further down.
                opzDocSaldato.Checked =
docPagato
                panInfoPagDoc.BackColor =
    If(docPagato, Color.LightGreen, Color.Salmon)



                ' The link for changing the payment date appears only on a paid document.
                linkModDataSaldoDoc.Visible =
docPagato

                If DataPagam.HasValue Then
                    txtDataSaldoDoc.Text =
    DataPagam.Value.ToString("dd/MM/yyyy")
                Else
                    ' When no payment date is stored, the empty mask pattern is restored.
                    txtDataSaldoDoc.Text =
    "  /  /"
                End If

                ' Modalità di pagamento
                If dr("IDModPagamento") Is DBNull.Value Then
                    cmbPagamento.Text = ""
                Else
                    ' Setting SelectedValue selects the payment-method item whose value matches
                    ' the stored ID. A null ID blanks the combo text instead.
                    cmbPagamento.SelectedValue =
        DbInteger(dr("IDModPagamento"))
                End If

                ' Flag documento pagato / doc scorporato
                opzPagato.Checked =
                    DbBoolean(dr("Pagato"))
                ' Set before SelezionaIvatoNonIvato is called, so that call sees this document's
                ' VAT-inclusive flag.
                opzInsPrzIvato.Checked =
                    DbBoolean(dr("DocConPrzIvati"))

                ' Seleziona ivato/non ivato
                SelezionaIvatoNonIvato()

            Next

            ' ================================
            ' Dettagli documento
            ' ================================
            dgDettagli.Rows.Clear()

            ' Detail lines are added to a grid emptied just before, so reloading never duplicates
            ' rows.
            Dim dsDet As DataSet = SQL_DSTabRegFatturaPagamenti_Dettaglio(intID)

            If dsDet IsNot Nothing AndAlso dsDet.Tables.Count > 0 Then
                For Each dr As DataRow In dsDet.Tables(0).Rows

                    Dim intIDRiga As Integer = DbInteger(dr("IDRiga"))
                    Dim dblImporto As Decimal = DbDecimal(dr("Importo"))
                    Dim intIDCodIva As Integer = DbInteger(dr("IDCodiceIva"))
                    Dim intIDTipoConto As Integer = DbInteger(dr("IDTipoCOnto"))
                    Dim strDescrizione As String = SafeText(dr("Descrizione")).Trim()
                    Dim bitCalcRitAcc As Boolean = DbBoolean(dr("CalcRitAcconto"))

                    Dim intIDDocIncluso As Integer = DbInteger(dr("IDDocIncluso"))
                    Dim intIDTipoDocIncluso As Integer = DbInteger(dr("IDTipoDocIncluso"))

                    ' The row count read before Add is used as the index of the row being added.
                    Dim nuovaRiga As Integer = dgDettagli.RowCount
                    dgDettagli.Rows.Add()

                    ' n.Riga
                    dgDettagli(0, nuovaRiga).Value = intIDRiga
                    ' n.Doc (IDDocumento in colonna 1)
                    dgDettagli(1, nuovaRiga).Value = intID

                    ' Importo
                    dgDettagli(nCol_Importo4Dec, nuovaRiga).Value = dblImporto
                    ' IDCodIva
                    dgDettagli(nCol_IDCodIva, nuovaRiga).Value = intIDCodIva
                    ' Descrizione (colonna 6)
                    dgDettagli(6, nuovaRiga).Value = strDescrizione
                    ' IDTipoConto
                    dgDettagli(nCol_IDTipoConto, nuovaRiga).Value = intIDTipoConto

                    ' CalcRitAcconto
                    dgDettagli(nCol_CalcRitAcconto, nuovaRiga).Value = bitCalcRitAcc

                    ' DocIncluso / TipoDocIncluso
                    dgDettagli("col_IDDocIncluso", nuovaRiga).Value = intIDDocIncluso
                    dgDettagli("col_IDTipoDocIncluso", nuovaRiga).Value = intIDTipoDocIncluso

                    ' Descrizione IVA + (Apri...)
                    If intIDCodIva = 0 Then
                        ' Each VAT and account cell ends with "(Apri...)". A zero ID shows a
                        ' prompt text in place of a description.
                        dgDettagli(nCol_AliquotaIVA, nuovaRiga).Value = "Selezionare Aliquota  (Apri...)"
                    Else
                        dgDettagli(nCol_AliquotaIVA, nuovaRiga).Value =
                            SafeText(SQL_RicavaDescrIva(intIDCodIva)).Trim() & "  (Apri...)"
                    End If

                    ' Descrizione tipo conto + (Apri...)
                    If intIDTipoConto = 0 Then
                        dgDettagli(ncol_TipoConto, nuovaRiga).Value = "Tipo di Conto  (Apri...)"
                    Else
                        Dim strDesctipoConto As String =
                            cl.sqlScalar_str(String.Format("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = {0}", intIDTipoConto)).Trim()
                        dgDettagli(ncol_TipoConto, nuovaRiga).Value = strDesctipoConto & "  (Apri...)"
                    End If

                    ' Riferimento fattura se è documento incluso
                    If intIDDocIncluso > 0 Then
                        ' A reference is built only for a line that carries another document. It
                        ' needs both that document's supplier number and its date, and otherwise
                        ' stays blank.
                        Dim numFattForn As String =
                            cl.sqlScalar_str(String.Format("SELECT NumFattFornitore FROM TabDocumenti WHERE IDDocumento = {0}", intIDDocIncluso)).Trim()

                        If numFattForn <> "" Then
                            Dim dataFattForn As Date? =
                                ToNullableDate(cl.sqlScalar_str(String.Format("SELECT DataFattFornitore FROM TabDocumenti WHERE IDDocumento = {0}", intIDDocIncluso)))

                            If dataFattForn.HasValue Then
                                dgDettagli("colRifFattura", nuovaRiga).Value =
                                    "Fattura Fornitore n° " & numFattForn &
                                    " del " & dataFattForn.Value.ToString("dd/MM/yyyy")
                            End If
                        End If
                    End If
                    ' Runs after every cell of the row is set, so the per-row calculations see the
                    ' complete line.
                    CalcoliInDettagli(nuovaRiga)
                Next
            End If

            Tab_FileAllegati(intID)

            ' ================================
            ' Pagamenti + totali
            ' ================================
            FiltraPagamentiFornitore(intID, intTipoDocumento)
            ' Totals are computed last, after all detail rows and payments are in place.
            CalcoloTotali()

        Catch ex As Exception
            MessageBox.Show(
    "Errore durante la visualizzazione del documento." & vbCrLf &
    "Dettaglio errore: " & ex.Message,
    "Errore documento",
    MessageBoxButtons.OK,
    MessageBoxIcon.Error)
        End Try

    End Sub

End Class
