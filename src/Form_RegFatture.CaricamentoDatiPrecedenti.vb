Imports System.Data.SqlClient

Partial Public Class Form_RegFatture
    Inherits System.Windows.Forms.Form

#Region "Buttons"

    ''' <summary>
    ''' Handles row deletion on dgDettagli in place of the grid's own delete. It cancels the
    ''' built-in removal, checks the selection, asks for confirmation, removes the row itself, then
    ''' recomputes totals and the payment schedule or balance. Every exception is caught and
    ''' discarded without a message.
    ''' </summary>
    Private Sub dgDettagli_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles dgDettagli.UserDeletingRow
        Try
            ' An empty grid has nothing to delete, so the handler leaves before touching
            ' CurrentCell.
            If Me.dgDettagli.RowCount = 0 Then
                Exit Sub
            End If

            ' Evita eliminazione “automatica” del DataGridView
            e.Cancel = True

            ' Verifica che ci sia una cella corrente selezionata
            If Me.dgDettagli.CurrentCell Is Nothing Then
                ' Reached when the grid has no current cell; the message closes by itself and
                ' nothing is removed.
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If

            ' The row removed later is the one holding the current cell, captured here after the
            ' event is cancelled.
            Dim idx As Integer = Me.dgDettagli.CurrentCell.RowIndex

            ' Verifica se la riga è selezionata (equivalente a Row.Selected)
            If Not Me.dgDettagli.CurrentRow.Selected Then
                ' The current row must also be selected. A row whose cell is current but is not
                ' selected is not deleted.
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If

            ' Chiedo conferma eliminazione riga
            Dim s As String = "Vuoi eliminare la riga selezionata?"
            ' Any answer other than Yes leaves the grid unchanged. Because the built-in delete was
            ' already cancelled, the row stays.
            Dim r As DialogResult = System.Windows.Forms.MessageBox.Show(s, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If r = DialogResult.Yes Then
                ' Removal goes through Rows.RemoveAt with the index captured above, because the
                ' grid's own delete was cancelled.
                Me.dgDettagli.Rows.RemoveAt(idx)
                ' Removing the last detail line also clears every installment, so the check below
                ' then takes the branch without installments.
                If Me.dgDettagli.RowCount = 0 Then
                    Me.dgRatePagamenti.Rows.Clear()
                End If

                ' When installments exist, totals are recomputed first, so the installment or
                ' balance step below works on the new totals.
                If dgRatePagamenti.RowCount <> 0 Then
                    '-- Ricalcolo totali dei dettaglio
                    CalcoloTotali()

                    ' A document in registration mode rebuilds its installment collection. A
                    ' loaded document (Registra False) only recalculates its payment balance.
                    If Registra = True Then
                        InserisciRateInCollection()
                    Else
                        RicalcolaSaldoPagamenti()
                    End If

                Else
                    ' Nessuna rata da aggiornare: calcolo base e aggiorno solo il residuo

                    '-- Ricalcolo totali dei dettaglio
                    CalcoloTotali()
                    ' With no installments, only totals and the remaining balance are refreshed,
                    ' in that order.
                    RicalcolaSaldoPagamenti()
                    '-- fine
                End If
            End If
        Catch ex As Exception
            '-- Nessun messaggio!!, è ok cosi
        End Try
    End Sub


    ''' <summary>
    ''' Opens the print preview only for a saved document. The document ID in txtIDFattura must be
    ''' non-zero, and the stored TotaleImponibile must equal the taxable total on screen.
    ''' </summary>
    Private Sub btnAnteprimaStampa_Click(sender As Object, e As EventArgs) Handles btnAnteprimaStampa.Click
        Dim intIDDoc As Integer
        intIDDoc = Convert.ToInt32(Me.txtIDFattura.Text)
        If intIDDoc = 0 Then
            MessageBox.Show("Registrare prima il documento!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            '--- se sono stati aggiunti  o tolti articoli bisogna prima ricalcolare il doc e mostrarlo a video  -  BisognaMod
            Dim Totale As Decimal
            ' The stored taxable total is compared with the text box. For example, 100.00 stored
            ' against 120.00 shown after adding a line stops the preview until the document is
            ' saved. An exception in this check is caught and the preview then goes ahead.
            Dim strSql As String = "Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'"
            Totale = cl._sqlScalar_dec(strSql)
            If Totale <> Convert.ToDecimal(Me.txtTotImponibile.Text) Then
                MessageBox.Show("Modificare prima il documento!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        ' Reached when the ID is non-zero and the totals match, or when the comparison threw.
        AnteprimaStampaFattura(intIDDoc)
    End Sub

    ''' <summary>
    ''' Builds the printout for a purchase document. The customer ID is always 0 here, and the
    ''' VAT-inclusive price flag and the document type come from this form. The dialog is shown
    ''' modally, so this call returns only after the preview is closed.
    ''' </summary>
    Public Sub AnteprimaStampaFattura(ByVal intIDDoc As Integer)
        Dim intIDCliente As Integer
        intIDCliente = 0
        Dim frmStampaDoc As New StampaDoc
        frmStampaDoc.StampaDocumento(intIDDoc, "", opzInsPrzIvato.Checked, intIDCliente, intTipoDocumento, Nothing, True, 0)
        frmStampaDoc.ShowDialog()
        frmStampaDoc.Dispose()
    End Sub

    ''' <summary>
    ''' Opens DlgTipoConto filtered to cost accounts. The chosen ID comes back through
    ''' VariabiliGlobali.intElementoSel, which is reset to 0 first, so 0 after the dialog closes
    ''' means nothing was picked. Exceptions are caught without a message.
    ''' </summary>
    Private Sub btnApriElenco_Click(sender As Object, e As EventArgs) Handles btnApriElenco.Click
        Try
            VariabiliGlobali.intElementoSel = 0
            Dim frmTpConto As New DlgTipoConto
            frmTpConto.Owner = Me
            frmTpConto.VisualizzaDati("Costo")
            frmTpConto.Text = My.Application.Info.Title & " - Contabilità - Tipologia Conto"
            frmTpConto.btnScegli.Visible = True
            frmTpConto.FormChiamante = Me
            ' The row index -1 is passed to the dialog. The result here is written to the header
            ' account boxes, not to a dgDettagli row.
            frmTpConto.numRIgaDgFormChiamante = -1
            frmTpConto.cmbTipologia.Text = "Costo"
            frmTpConto.ShowDialog()
            ' Comparing an Integer with Nothing in VB compares it with 0, so both halves of this
            ' test mean a non-zero selection.
            If VariabiliGlobali.intElementoSel <> Nothing Or VariabiliGlobali.intElementoSel <> 0 Then
                Me.txtIDConto.Text = VariabiliGlobali.intElementoSel
                ' The description of the chosen account is read from Tab_TipoConto and also copied
                ' into the line description. Focus then moves to the amount so the user can type
                ' the value next.
                Me.txtDescrizioneConto.Text = cl.sqlScalar_str("SELECT Descrizione FROM  Tab_TipoConto WHERE IDTipoConto = '" & VariabiliGlobali.intElementoSel & "'")
                txtDescrizione.Text = txtDescrizioneConto.Text
                txtImporto.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Opens the account search with no initial filter text.
    ''' </summary>
    Private Sub btnApriDlgConti_Click(sender As Object, e As EventArgs) Handles btnApriDlgConti.Click
        ApriDLgRicercaTipoConto(Nothing)
    End Sub

    ''' <summary>
    ''' Does nothing while a dlgPianoConti form is already open, so repeated keystrokes cannot stack
    ''' dialogs. Otherwise it resets the shared selection to 0 and shows the search.
    ''' </summary>
    Public Sub ApriDLgRicercaTipoConto(strCarattere As String)
        If VerificaFormAperto("dlgPianoConti") = False Then '['' se già aperto NON lo può ririchiamare perchè ha tutto il form disabilitato
            VariabiliGlobali.intElementoSel = 0
            VisualizzaFormDlgConti(strCarattere)
        End If
    End Sub
    ''' <summary>
    ''' Shows dlgPianoConti modelessly, anchored on txtDescrizioneConto. It has the text box's width
    ''' and a height of 300, and its filter box is prefilled with the passed text and the cursor at
    ''' the end.
    ''' </summary>
    Public Sub VisualizzaFormDlgConti(strCarattere As String)
        ' apre il form dlgPianoConti nel punto esatto dove si trova il testo del conto
        Dim frmDlgPianoConti As New dlgPianoConti
        ' imposto il passaggio del carattere
        frmDlgPianoConti.txtCercaXDescr.Text = strCarattere
        ' sposto in fondo il cursore per digitare di seguito le lettere o premere il tast canc
        frmDlgPianoConti.txtCercaXDescr.SelectionStart = frmDlgPianoConti.txtCercaXDescr.Text.Length

        ' Recuperacoordinate_Oggetto returns the coordinates as strings; they are converted with
        ' CInt when the location is set.
        Dim Xcord, YCord As String
        Xcord = Recuperacoordinate_Oggetto(txtDescrizioneConto, "X")
        YCord = Recuperacoordinate_Oggetto(txtDescrizioneConto, "Y")
        ' dimensiono il form
        Dim lw As Integer = txtDescrizioneConto.Width
        frmDlgPianoConti.ClientSize = New System.Drawing.Size(lw, 300)
        frmDlgPianoConti.Owner = Me
        frmDlgPianoConti.Location =
                New System.Drawing.Point(CInt(Xcord), CInt(YCord))

        ' The dialog receives this form through Visualizza(Me). Show is modeless, so this method
        ' returns at once and any choice is handed back later through that reference.
        frmDlgPianoConti.Visualizza(Me)
        frmDlgPianoConti.Show()
    End Sub

#End Region

#Region "caption"

    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizioneConto.GotFocus
        ' ------------------------------------------------------------
        ' EVENTO:   GotFocus
        ' OGGETTO:  txtDescrizioneConto
        ' SCOPO:    Colora di giallo sfondo e testo nero della TextBox in fase di ingresso, indicando l'attivazione
        ' ------------------------------------------------------------
        YellowColor(Me.txtDescrizioneConto)
    End Sub

    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizioneConto.LostFocus
        ' ------------------------------------------------------------
        ' EVENTO:   LostFocus
        ' OGGETTO:  txtDescrizioneConto
        ' SCOPO:    Colora di Bianco sfondo e testo nero della TextBox in fase di uscita
        ' ------------------------------------------------------------
        WhiteColor(txtDescrizioneConto)
    End Sub

    ''' <summary>
    ''' Backspace clears the account description and its ID together, so no ID is left behind for a
    ''' description that was erased. Down arrow opens the search, filtered by the current text when
    ''' there is any.
    ''' </summary>
    Private Sub txtDescrizione_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescrizioneConto.KeyDown
        Select Case e.KeyCode
            Case Keys.Back
                '--da formIsert
                txtDescrizioneConto.Text = Nothing
                txtIDConto.Text = Nothing

            Case Keys.Down
                ' An empty description opens the search unfiltered; otherwise the typed text
                ' becomes the initial filter.
                If VerificaLunghezzaNulla.Len2(Me.txtDescrizioneConto.Text) = 0 Then
                    ApriDLgRicercaTipoConto(Nothing)

                Else
                    ApriDLgRicercaTipoConto(txtDescrizioneConto.Text)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Any other typed character opens the search seeded with that single character. Backspace and
    ''' Space are excluded: Backspace is already handled in KeyDown.
    ''' </summary>
    Private Sub txtDescrizione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescrizioneConto.KeyPress
        If e.KeyChar <> Convert.ToChar(Keys.Back) AndAlso e.KeyChar <> Convert.ToChar(Keys.Space) Then
            ApriDLgRicercaTipoConto(e.KeyChar)
        End If
    End Sub

    ''' <summary>
    ''' Maps a payment method to the account it credits. The AccreditoIn column value "Banca" gives
    ''' idContoBancaPredefinito and "Cassa" gives idContoCassaPredefinito. Any other value returns
    ''' 0.
    ''' </summary>
    Private Function IDContoPerModalitàPag(intModPag As Integer) As Integer
        Try
            Dim s As String = cl.sqlScalar_str("SELECT AccreditoIn FROM TabModalitaPagamento WHERE IDModPagamento='" & intModPag & "'")
            Select Case s
                Case "Banca"
                    IDContoPerModalitàPag = cl.idContoBancaPredefinito
                Case "Cassa"
                    IDContoPerModalitàPag = cl.idContoCassaPredefinito
                Case Else
                    IDContoPerModalitàPag = 0
            End Select

        Catch ex As Exception
            ' On any query error the message is shown and the function returns 0, the same as an
            ' unknown method.
            System.Windows.Forms.MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            IDContoPerModalitàPag = 0
        End Try
    End Function

#End Region

#Region "Caricamento Dati Precedenti"

    ''' <summary>
    ''' Loads a saved purchase document into the form. It reads the header row from TabDocumenti,
    ''' fills the totals, withholding, payment and cost-centre controls, then adds the detail lines
    ''' to dgDettagli. Finally it loads attachments, linked credit-note payments and supplier
    ''' payments, and recomputes totals. The form switches to edit mode before the ID is checked.
    ''' </summary>
    Public Sub SQLVIsualizzaDocumento(intIDFattura As Integer, bitDuplicazioneDoc As Boolean)
        '-----------------------------------------------------------------------------------------------
        '-- carica i dett. del documento prec. memorizzato nella tabella TabDocumenti
        '-----------------------------------------------------------------------------------------------
        Dim ds As DataSet

        Try
            Me.btnRegistra.Text = "Modifica"
            Registra = False
            ' An ID of 0 or less leaves at once, but the button caption and Registra have already
            ' been switched to edit mode.
            If intIDFattura <= 0 Then
                ' qui nel caso di duplica deve essere <=0
                Exit Sub
            End If

            ' The integer ID is formatted straight into the statement text.
            Dim sql As String = String.Format("SELECT * FROM TabDocumenti " &
                                              "WHERE IDDocumento = {0}", intIDFattura)

            ''Apertura tabella documenti
            ds = New DataSet()
            Using cnn As New SqlConnection(strConnServer)
                Using da As New SqlDataAdapter(sql, cnn)

                    da.Fill(ds, "TabDocumenti")
                End Using
            End Using
            ' An empty result shows a notice and leaves the header and grid untouched.
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("Documento non trovato.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The ID is written back to txtIDFattura, which the print preview later reads and
            ' requires to be non-zero.
            Me.txtIDFattura.Text = intIDFattura.ToString

            ' Every returned row writes the same controls, so if several rows match, the last one
            ' wins.
            For Each dr As DataRow In ds.Tables(0).Rows
                intIDFornitore = DbInteger(dr("IDAnagrafica"))
                If intIDFornitore = 0 Then
                    Me.txtNomInModifica.Text = ""
                Else
                    Me.txtNomInModifica.Text = SafeText(dr("RagSociale_Nominativo")).Trim
                End If

                Me.txtIDFornitore.Text = intIDFornitore.ToString

                ' The supplier's own data is filtered before the rest of the header is filled.
                FiltraDatiFornitore(intIDFornitore)
                Me.txtNumDoc.Text = SafeText(dr("NumeroDocumento")).Trim

                Me.txtNumFatt.Text = SafeText(dr("NumFattFornitore")).Trim

                ' A null DataDocumento leaves the registration picker and the stored date and year
                ' as they were.
                Dim dtData1 = ToNullableDate(dr("DataDocumento"))
                If dtData1.HasValue Then
                    dteDataRegDoc.Value = dtData1.Value.Date

                    _dataRegistrazioneOriginale = dtData1.Value.Date
                    DataDocumento = dtData1.Value.Date
                    intAnnoDocumento = dtData1.Value.Year
                End If

                ' A null supplier-invoice date leaves dteDataFattura unchanged.
                Dim dtData2 = ToNullableDate(dr("DataFattFornitore"))
                If dtData2.HasValue Then
                    dteDataFattura.Value = dtData2.Value.Date
                End If
                '-- Tipologia del conto di costo
                Me.txtDescrizioneConto.Text = ""
                Me.txtIDConto.Text = ""

                Me.txtNotaDescrizione.Text = SafeText(dr("NoteGeneriche"))

                ' All totals are shown with SQL_intNumDecTotDoc decimal places and the default
                ' grouping and sign settings.
                Me.txtTotIvato.Text = FormatNumber(DbDecimal(dr("TotaleIvato")),
                                                   SQL_intNumDecTotDoc,
                                                   TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Me.txtTotImponibile.Text = FormatNumber(DbDecimal(dr("TotaleImponibile")),
                                                        SQL_intNumDecTotDoc,
                                                        TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Me.txtTotIVA.Text = FormatNumber(DbDecimal(dr("TotaleIva")),
                                                 SQL_intNumDecTotDoc,
                                                 TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                Me.txtNettoAPagare.Text = FormatNumber(DbDecimal(dr("NettoAPagare")),
                                                       SQL_intNumDecTotDoc,
                                                       TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                ' A withholding percentage of 0 turns withholding off. The related controls are
                ' disabled, the amount shows 0 and the share of the taxable base defaults to
                ' "100". Any other value ticks the option and shows the stored withholding, net
                ' amount and share.
                If DbDecimal(dr("percRitAcconto")) = 0 Then
                    'Ritenuta Acconto
                    Me.opzRitenutaAcconto.Checked = False
                    Me.opzRitenutaAcconto.BackColor = Color.Transparent
                    Me.txtPercRitAcconto.Enabled = False
                    Me.txtPercRitAccSuImp.Enabled = False
                    Me.lblRitAccontoSuImpon.Text = "Rit.Acconto (%) su Tot Impon."
                    Me.txtPercRitAcconto.Text = ""
                    Me.lblRitAccontoSuImpon.Enabled = False
                    Me.txtRitAccontoSuImp.Text = FormatNumber(0D,
                                                              SQL_intNumDecTotDoc,
                                                              TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    Me.txtRitAccontoSuImp.Enabled = False

                    Me.txtPercRitAccSuImp.Text = "100"

                    Me.lblNettoAPagare.Enabled = False
                    Me.txtNettoAPagare.Enabled = False
                Else
                    'Ritenuta Acconto
                    Me.opzRitenutaAcconto.BackColor = Color.Lavender

                    Me.opzRitenutaAcconto.Checked = True
                    Me.txtRitAccontoSuImp.Text = FormatNumber(DbDecimal(dr("RitAcconto")), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    Me.txtNettoAPagare.Text = FormatNumber(DbDecimal(dr("NettoAPagare")), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                    Me.txtPercRitAccSuImp.Text = SafeText(dr("percSuImponRitAcc"))
                End If
                Me.txtAcconto.Text = FormatNumber(DbDecimal(dr("Acconto")),
                                                  SQL_intNumDecTotDoc,
                                                  TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                Me.txtSaldato.Text = FormatNumber(DbDecimal(dr("TotaleSaldato")),
                                                  SQL_intNumDecTotDoc,
                                                  TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Me.txtDaSaldare.Text = FormatNumber(DbDecimal(dr("TotaleSaldoResiduo")),
                                                    SQL_intNumDecTotDoc,
                                                    TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                ' The payment total is the net amount payable, that is, after any withholding.
                Me.txtTotImportoPagamento.Text = FormatNumber(DbDecimal(dr("NettoAPagare")),
                                                              SQL_intNumDecTotDoc,
                                                              TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                '-- a saldo documento
                Dim Pagato As Boolean = DbBoolean(dr("Pagato"))
                Dim dtDataSaldo = ToNullableDate(dr("DataSaldoDoc"))

                ' Pagato only drives the checkbox, the green or salmon panel and the link to
                ' change the settlement date. The settlement date below is shown whether or not
                ' the document is paid.
                If Pagato = True Then
                    Me.opzDocSaldato.Checked = True
                    Me.panInfoPagDoc.BackColor = Color.LightGreen
                    Me.linkModDataSaldoDoc.Visible = True

                Else
                    Me.opzDocSaldato.Checked = False
                    Me.panInfoPagDoc.BackColor = Color.Salmon
                    Me.linkModDataSaldoDoc.Visible = False
                End If
                If dtDataSaldo.HasValue Then
                    Me.txtDataSaldoDoc.Text = dtDataSaldo.Value.ToString("dd/MM/yyyy")
                Else
                    ' The mask's blank pattern is shown when no settlement date is stored.
                    Me.txtDataSaldoDoc.Text = "  /  /"
                End If

                '--- Modalità  di Pagamento
                Dim intIDModAcc = DbInteger(dr("IDModPagamento"))
                ' An ID of 0 clears the combo text. Otherwise SelectedValue selects the item whose
                ' value matches the ID.
                If intIDModAcc = 0 Then
                    Me.cmbPagamento.Text = ""
                Else
                    Me.cmbPagamento.SelectedValue = intIDModAcc
                End If
                '-- fine

                Me.opzPagato.Checked = Pagato

                Dim intIDCentroDiCosto = DbInteger(dr("IDCentroDiCosto"))
                ' The document's own cost centre, separate from the per-line cost centres loaded
                ' below.
                If intIDCentroDiCosto = 0 Then
                    Me.cmbCentriDiCosto.Text = ""
                Else
                    Me.cmbCentriDiCosto.SelectedValue = intIDCentroDiCosto
                End If

                Me.txtLibero1.Text = SafeText(dr("Libero1"))
                Me.txtLibero2.Text = SafeText(dr("Libero2"))
                Me.txtLibero3.Text = SafeText(dr("Libero3"))

                ' Uso il campo DocConPrzIvati letto dal DB
                Me.opzInsPrzIvato.Checked = DbBoolean(dr("DocConPrzIvati"))
                ' Runs after the VAT-inclusive flag is set, so it acts on the flag read from the
                ' database.
                SelezionaIvatoNonIvato()

            Next

            '-- carica il dettaglio memorizzato della fattura in questione nella tabella TabRegFatturaPagamenti_Dettaglio
            ds = SQL_DSTabRegFatturaPagamenti_Dettaglio(CStr(intIDFattura))
            ' Each stored detail line is appended after any rows already in the grid, because the
            ' grid is not cleared here.
            If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
                For Each r As DataRow In ds.Tables(0).Rows
                    Dim IDRiga = DbInteger(r("IDRiga"))
                    Dim Importo = DbDecimal(r("Importo"))
                    Dim intIDCodiceIva = DbInteger(r("IDCodiceIva"))
                    Dim intTipoCOnto = DbInteger(r("IDTipoCOnto"))
                    Dim Descrizione = SafeText(r("Descrizione")).Trim
                    Dim CalcRitAcconto = DbBoolean(r("CalcRitAcconto"))
                    Dim intIDCentroRiga = DbInteger(r("IDCentroDicosto"))
                    ' RowCount is read before Add, so idx is the index of the row being added.
                    Dim idx As Integer = dgDettagli.RowCount
                    dgDettagli.Rows.Add()

                    Me.dgDettagli.Item(0, idx).Value = IDRiga
                    ' Column 1 receives the ID of the document being loaded.
                    Me.dgDettagli.Item(1, idx).Value = intIDFattura
                    Me.dgDettagli.Item(2, idx).Value = Importo
                    Me.dgDettagli.Item(6, idx).Value = Descrizione
                    Me.dgDettagli.Item(nCol_CalcRitAcconto, idx).Value = CalcRitAcconto

                    ' Colonna Aliquota IVA (ID + descrizione)
                    Me.dgDettagli.Item(nCol_IDCodIva, idx).Value = intIDCodiceIva
                    ' A code of 0 shows a prompt in place of a description. Every lookup text cell
                    ' ends in "  (Apri...)".
                    If intIDCodiceIva = 0 Then
                        Me.dgDettagli.Item(nCol_AliquotaIVA, idx).Value = "Selezionare Aliquota  (Apri...)"
                    Else
                        Me.dgDettagli.Item(nCol_AliquotaIVA, idx).Value = SQL_RicavaDescrIva(intIDCodiceIva).ToString & "  (Apri...)"
                    End If

                    ' Colonna Tipo Conto (ID + descrizione)
                    Me.dgDettagli.Item(nCol_IDTipoConto, idx).Value = intTipoCOnto
                    If intTipoCOnto = 0 Then
                        Me.dgDettagli.Item(ncol_TipoConto, idx).Value = "Tipo di Conto  (Apri...)"
                    Else
                        ' The account description is looked up by ID and trimmed before the suffix
                        ' is appended.
                        Dim Conto As String = VariabiliGlobali.cl.sqlScalar_str(
                            String.Format("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = {0}", intTipoCOnto)).Trim
                        Me.dgDettagli.Item(ncol_TipoConto, idx).Value = Conto & "  (Apri...)"
                    End If
                    ' Colonna Centro di Costo (ID + descrizione)
                    Me.dgDettagli.Item(ncol_IDCentroDiCosto, idx).Value = intIDCentroRiga

                    If intIDCentroRiga = 0 Then
                        Me.dgDettagli.Item(ncol_CentroDiCosto, idx).Value = "Centri di Costo  (Apri...)"
                    Else
                        ' The line's cost-centre description comes from TabRifCodici by ID.
                        Dim CentroDicosto As String = VariabiliGlobali.cl.sqlScalar_str(
                            String.Format("SELECT Descrizione FROM TabRifCodici WHERE ID = {0}", intIDCentroRiga)).Trim
                        Me.dgDettagli.Item(ncol_CentroDiCosto, idx).Value = CentroDicosto & "  (Apri...)"
                    End If

                    ' Runs only after all cells of the row are set, so the line calculation sees
                    ' the loaded amount, VAT code and withholding flag.
                    CalcoliInDettagli(idx)
                Next
            End If
            ' Attachments are listed only when the document is opened for editing, not when it is
            ' being duplicated.
            If bitDuplicazioneDoc = False Then
                ' visuaizza i file associati al documento
                Tab_FileAllegati(intIDFattura)
            End If

            ' Looks for a document that has this one as an included line (IDDocIncluso). A
            ' positive result is the invoice this credit note derives from; its description and
            ' payments are then shown.
            Dim idFatturaDiRif = VariabiliGlobali.cl._sqlScalar_int($"SELECT IDDocumento FROM TabRegFatturaPagamenti_Dettaglio WHERE IDDocIncluso = {intIDFattura}", Nothing)
            If idFatturaDiRif > 0 Then
                ' Mostra la Fattura di derivazione per Nota Accredito
                Dim X As String = VariabiliGlobali.cl.sqlScalar_str($"SELECT DescrizioneDoc FROM TabDocumenti WHERE IDDocumento = {idFatturaDiRif}")
                Me.lblAccredito.Text = "Dati pagamento: " & X

                Dim dtPagamentiFatturaRif As DataTable = VariabiliGlobali.cl._DataTable(
                    $"SELECT * FROM TabPagamenti WHERE IDDocumento = {idFatturaDiRif}")
                dtPagamentiFatturaRif.TableName = "TabPagamenti"
                ' With AutoGenerateColumns off, only the designer columns appear, each bound
                ' through its DataPropertyName.
                dbPagNotaAccredito.AutoGenerateColumns = False
                dbPagNotaAccredito.DataSource = dtPagamentiFatturaRif

            Else
                Me.lblAccredito.Text = "Dati pagamento:"
                ' Clears the binding so payments shown for a previously loaded document do not
                ' remain.
                dbPagNotaAccredito.DataSource = Nothing

            End If
            ' Supplier payments are loaded before the final total calculation.
            Call FiltraPagamentiFornitore(intIDFattura, intTipoDocumento)

            ' Runs last, after every detail line has been added and calculated.
            CalcoloTotali()


        Catch ex As Exception
            ' Any failure shows the error text. Controls filled before the failure keep their
            ' values.
            MessageBox.Show("Errore durante la visualizzazione del documento." & vbCrLf &
                "Dettaglio errore: " & ex.Message,
                "Errore documento", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub


#End Region


End Class
