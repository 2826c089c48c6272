Imports ObveVik.ModSQL_ANAGRAFICA
Imports ObveVik.ModSQL_TabModalitaPagamento
Imports ObveVik.ModSQL_TabParametri

Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the document totals by summing every grid row, then applies the customer discount
    ''' from lblScontoTot. Rows with a nonzero IDTipoConto also feed cost (decTotAcq) and revenue
    ''' (decTotRic), which give the margin figures. The display branch depends on opzInsPrzIvato. In
    ''' VAT-excluded mode, the full total is taxable amount plus VAT. In VAT-included mode, it is
    ''' the discounted sum of the rows' ImportoIvato. RicalcolaSaldoPagamenti runs last, so the
    ''' payment balance always sees the new totals.
    ''' </summary>
    Public Sub CalcoloTotali()

        Dim decTotImponibile As Decimal
        Dim decTotIVA As Decimal
        Dim decTotPieno As Decimal

        decTotImponibile = 0
        decTotIVA = 0
        decTotPieno = 0

        Dim decTotIva10 As Decimal
        Dim decTotImp10 As Decimal
        Dim decTotAcq As Decimal
        Dim decTotRic As Decimal
        Dim decPerc As Decimal
        Dim decSconto As Decimal
        Dim sngQta As Single
        Dim intNumPezzi As Single
        Dim decQta As Decimal
        Dim decTotQta As Decimal

        ' The discount label holds the customer percentage written by FiltraDatiCliente; an empty
        ' label means no discount.
        If Len2(lblScontoTot.Text) = 0 Then
            decSconto = 0
        Else
            decSconto = Convert.ToSingle(lblScontoTot.Text)
        End If

        Dim decTotImpIvato As Decimal
        decTotImpIvato = 0
        decTotImp10 = 0

        intNumPezzi = 0
        decTotQta = 0

        ' One pass over all rows collects taxable, VAT, VAT-included, quantity and cost/revenue
        ' sums together.
        For i = 0 To dgDettagli.RowCount - 1
            ' The quantity read as Single feeds only the piece counter shown in lblNumPezzi; the
            ' Decimal read further down feeds the quantity total.
            sngQta = CSng(dgDettagli.Item(nCol_Quantità, i).Value)
            Dim intIDTipoConto As Integer
            Dim intCodiceIVA As Integer
            Dim decTotRigaImp As Decimal
            Dim decAliqIva As Decimal
            Dim decIva As Decimal
            Dim decPrzAcquisto As Decimal


            If Not IsDBNull(dgDettagli.Item(nCol_IDTipoConto, i).Value) Then
                intIDTipoConto = dgDettagli.Item(nCol_IDTipoConto, i).Value
            Else
                intIDTipoConto = 0
            End If
            If Not IsDBNull(dgDettagli.Item(nCol_IDTipoConto, i).Value) Then
                intIDTipoConto = dgDettagli.Item(nCol_IDTipoConto, i).Value
            Else
                intIDTipoConto = 0
            End If

            ' Only rows with an account type count toward cost and revenue. Rows with a null or
            ' zero IDTipoConto still add to taxable, VAT and quantity.
            If intIDTipoConto <> 0 Then

                If Not IsDBNull(dgDettagli.Item(nCol_prezzoAcquisto, i).Value) Then
                    decPrzAcquisto = dgDettagli.Item(nCol_prezzoAcquisto, i).Value
                Else
                    decPrzAcquisto = 0
                End If

                Dim decQQ As Decimal
                If Not IsDBNull(dgDettagli.Item("Quantità", i).Value) Then
                    decQQ = dgDettagli.Item("Quantità", i).Value
                Else
                    decQQ = 0
                End If
                ' Cost is purchase price times quantity, e.g. 12.50 × 4 = 50.00; a null price or
                ' quantity contributes zero.
                decTotAcq = decTotAcq + (decPrzAcquisto * decQQ)
                decTotRic = decTotRic + dgDettagli.Item(nCol_TotImponibile, i).Value
            End If
            If Not IsDBNull(dgDettagli.Item("IDCodIva", i).Value) Then
                intCodiceIVA = dgDettagli.Item("IDCodIva", i).Value
            Else
                intCodiceIVA = 0
            End If
            decTotRigaImp = dgDettagli.Item(nCol_TotImponibile, i).Value
            ' VAT is computed per row from the row's taxable amount and the rate looked up for its
            ' VAT code, e.g. 100.00 at 22 gives 22.00, then summed.
            decAliqIva = Mod_TabCodiciIva.SQL_RicavaAliqIva(intCodiceIVA)
            decIva = decTotRigaImp * decAliqIva / 100
            ' The VAT-included amounts are summed separately because the VAT-included display mode
            ' takes its full total from them rather than from taxable plus VAT.
            decTotIva10 = decTotIva10 + dgDettagli.Item("ImportoIvato", i).Value

            decQta = dgDettagli.Item("Quantità", i).Value

            decTotImponibile = decTotImponibile + decTotRigaImp
            decTotIVA = decTotIVA + decIva
            decTotQta = decTotQta + decQta
            intNumPezzi += sngQta
        Next

        Dim decTotUltimaColonna As Decimal
        ' Margin is revenue minus cost, and the percentage is on revenue. For example, revenue 200
        ' and cost 150 give 50 and 25%; zero revenue yields 0% instead of a division by zero.
        decTotUltimaColonna = decTotRic - decTotAcq
        If decTotRic <> 0 Then
            decPerc = decTotUltimaColonna / decTotRic * 100
        Else
            decPerc = 0
        End If
        txtTotCosto.Text = FormatNumber(decTotAcq, SQL_intNumDecTotDoc())
        txtTotRicavo.Text = FormatNumber(decTotUltimaColonna, SQL_intNumDecTotDoc())
        txtTotVenduto.Text = FormatNumber(decTotRic, SQL_intNumDecTotDoc())
        txtTotPercRIcavo.Text = FormatNumber(decPerc, 2) & "%"
        ' Both taxable and VAT are reduced by the same percentage. For example, taxable 100 and
        ' VAT 22 with a 10% discount become 90 and 19.80.
        If decSconto = 0 Then
            decTotIVA = decTotIVA + decTotImpIvato
            decTotImponibile = decTotImponibile + decTotImp10
        Else
            decTotIVA = decTotIVA - (decTotIVA * (decSconto / 100)) + decTotImpIvato
            decTotImponibile = decTotImponibile - (decTotImponibile * (decSconto / 100)) + decTotImp10
        End If

        ' In VAT-excluded mode each part is rounded to the document decimals through FormatNumber
        ' before being added, so the full total equals the sum of the two figures shown.
        If opzInsPrzIvato.Checked = False Then
            decTotImponibile = FormatNumber(decTotImponibile, SQL_intNumDecTotDoc())
            decTotIVA = FormatNumber(decTotIVA, SQL_intNumDecTotDoc())
            decTotPieno = decTotImponibile + decTotIVA
            txtTotImponibile.Text = FormatNumber(decTotImponibile, SQL_intNumDecTotDoc())
            txtTotIVA.Text = FormatNumber(decTotIVA, SQL_intNumDecTotDoc())
            lblTotIvato.Text = FormatNumber(decTotPieno, SQL_intNumDecTotDoc())
        Else
            ' In VAT-included mode the discount is applied to the summed VAT-included amounts. The
            ' shown VAT is then the difference from the taxable amount. For example, 122 with a
            ' 10% discount gives 109.80; with taxable 90, VAT is shown as 19.80.
            decTotPieno = decTotIva10
            decTotPieno = decTotPieno - (decTotPieno * decSconto / 100) + decTotImpIvato + decTotImp10
            decTotImponibile = FormatNumber(decTotImponibile, SQL_intNumDecTotDoc())
            decTotIVA = FormatNumber(decTotIVA, SQL_intNumDecTotDoc())
            lblTotIvato.Text = FormatNumber(decTotPieno, SQL_intNumDecTotDoc())
            txtTotImponibile.Text = FormatNumber(decTotImponibile, SQL_intNumDecTotDoc())
            txtTotIVA.Text = FormatNumber(decTotPieno - decTotImponibile, SQL_intNumDecTotDoc())
        End If
        lblNumRighe.Text = "Tot. Qtà: " & FormatNumber(decTotQta, SQL_intNumDecQta())
        lblNumPezzi.Text = intNumPezzi
        RicalcolaSaldoPagamenti()
    End Sub
    ''' <summary>
    ''' Entering a row shows its description on the display. Focus goes back to the barcode box
    ''' unless grid editing is enabled, so scans keep landing there.
    ''' </summary>
    Private Sub dgDettagli_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.RowEnter
        If dgDettagli.RowCount <> 0 Then
            ScriviDescrizioneDisplay(e.RowIndex)
            If chkAbilitaScritturaInDg.Checked = False Then
                txtBarcode.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the text is not an acceptable number. That is the case when it has any
    ''' character other than a digit, comma or period, or more than one comma. For example, "12,5"
    ''' passes, while "12a" and "1,2,3" fail.
    ''' </summary>
    Public Function VerificaCaratteriErratiInDatagrid(ByVal valoreCella As String) As Boolean
        Dim strCarattere As String = Nothing
        Dim lngNumCaratteriErrati As Integer
        For ii = 0 To valoreCella.Length - 1
            strCarattere = valoreCella(ii)
            If strCarattere <> "," And strCarattere <> "." Then
                If Not Char.IsNumber(strCarattere) Then
                    lngNumCaratteriErrati = lngNumCaratteriErrati + 1
                End If
            End If
        Next
        ' An empty value, or one consisting of a single period or comma, is counted as an error
        ' here.
        If valoreCella.Length = 0 Or valoreCella = "." Or valoreCella = "," Then
            lngNumCaratteriErrati = lngNumCaratteriErrati + 1
        End If
        If valoreCella.Length > 0 Then
            If ContaCarattereInStringa(valoreCella, ",") > 1 Then
                lngNumCaratteriErrati = lngNumCaratteriErrati + 1
            End If

        End If
        If Not lngNumCaratteriErrati = 0 Then
            Return True
        End If
        Return False
    End Function
    Private Sub cmbListino_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbListino.GotFocus
        YellowColor(cmbListino)
    End Sub
    ''' <summary>
    ''' Leaving the price list combo returns focus to the barcode box so scanning can continue
    ''' without a tap.
    ''' </summary>
    Private Sub cmbListino_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbListino.LostFocus
        WhiteColor(cmbListino)
        txtBarcode.Focus()
    End Sub

    Private Sub txtNumDoc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        YellowColor(txtNumDoc)
    End Sub
    Private Sub txtNumDoc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        txtNumDoc.BackColor = Color.GhostWhite
    End Sub
    Private Sub txtNoteGeneriche_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoteGeneriche.GotFocus
        YellowColor(txtNoteGeneriche)
    End Sub
    Private Sub txtNoteGeneriche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoteGeneriche.LostFocus
        WhiteColor(txtNoteGeneriche)
    End Sub
    Private Sub cmbNotePieDiPagina_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNotePieDiPagina.GotFocus
        YellowColor(cmbNotePieDiPagina)
    End Sub
    Private Sub cmbNotePieDiPagina_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNotePieDiPagina.LostFocus
        WhiteColor(cmbNotePieDiPagina)
    End Sub
    Private Sub cmbPagamento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPagamento.GotFocus
        YellowColor(cmbPagamento)
    End Sub
    Private Sub cmbPagamento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPagamento.LostFocus
        WhiteColor(cmbPagamento)
    End Sub
    ''' <summary>
    ''' Opens the customer picker. If it leaves intElementoSel at zero, no customer was chosen and
    ''' the typed name is kept; otherwise the customer's data, default payments and ID are loaded.
    ''' Any exception is reported and the customer fields are cleared, which also skips the final
    ''' focus move.
    ''' </summary>
    Private Sub btnClienti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClienti.Click
        Try
            ' Reset before opening the picker so a stale selection from an earlier call cannot be
            ' mistaken for a new choice.
            intElementoSel = 0
            visElencoNominativiPerDoc(Me, intTipoDocumento, 1)

            Dim str As String = Trim(Me.txtCliente.Text)

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(str) = 0 Then

                    Me.txtCliente.Text = Nothing

                Else
                    Me.txtCliente.Text = str
                End If
            Else

                ' Customer data is loaded first so the payment mode and discount are in place
                ' before default payments are inserted. The form-level customer ID is set last.
                FiltraDatiCliente(intElementoSel)

                InserisciPagamentiPredefinitiAutom()
                intIDCliente = intElementoSel

            End If
            txtBarcode.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            PulisciCampiCliente()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the customer record by ID and copies name, price list, payment mode, discount and
    ''' registry fields into the form. The loop writes the fields once per returned row, so with
    ''' several rows the last one wins.
    ''' </summary>
    Public Sub FiltraDatiCliente(ByVal intIDCl As Integer)
        Dim sFiltro As String
        sFiltro = " AND IDAnagrafica = '" & intIDCl & "'"
        Dim dsAnag As DataSet
        dsAnag = SQL_DSAnagrafica(sFiltro)
        Me.txtIDCliente.Text = intIDCl
        For Each riga As System.Data.DataRow In dsAnag.Tables(0).Rows
            Dim strDescrizione As String
            If riga("DescrizioneNominativo") Is DBNull.Value Then
                strDescrizione = ""
            Else
                strDescrizione = Trim(riga("DescrizioneNominativo"))
            End If
            Me.txtCliente.Text = Trim(strDescrizione)
            Dim intCodIva As Integer
            If Not riga("IDCodiceIVA") Is DBNull.Value Then
                intCodIva = riga("IDCodiceIVA")
            End If
            Dim intListino As Integer
            ' A missing or zero price list falls back to list 1.
            If riga("Listino") Is DBNull.Value OrElse riga("Listino") = 0 Then
                intListino = 1
            Else
                intListino = riga("Listino")
            End If

            Me.cmbListino.SelectedValue = intListino
            Dim intIDModPagamento As Integer
            ' With no payment mode on the customer, the modes flagged as default are used. If
            ' several are flagged, the last row read is the one left selected; if none are, the ID
            ' stays 0.
            If riga("IDModPagamento") Is DBNull.Value OrElse riga("IDModPagamento") = 0 Then
                intIDModPagamento = 0

                Dim bitPredef As Boolean = True
                Dim dsModPag As DataSet = SQL_DSTabModalitaPagamento(" WHERE Predefinito = " & "'" & bitPredef & "'")
                For Each rigaModPag As System.Data.DataRow In dsModPag.Tables(0).Rows
                    If rigaModPag("IDModPagamento") Is DBNull.Value Then
                        intIDModPagamento = 0
                    Else
                        intIDModPagamento = rigaModPag("IDModPagamento")
                    End If
                    Me.cmbPagamento.SelectedValue = intIDModPagamento
                Next
                dsModPag = Nothing
            Else
                intIDModPagamento = riga("IDModPagamento")
                Me.cmbPagamento.SelectedValue = intIDModPagamento
            End If
            ' The bank is chosen after the payment mode so it matches the mode just set, including
            ' the fallback case.
            SelezionaBancaAssociataModalità(intIDModPagamento)
            ' The discount is stored as formatted text, which CalcoloTotali later converts back to
            ' a number.
            Me.lblScontoTot.Text = FormatNumber(riga("Sconto"), SQL_intNumDecTotDoc())
            Me.txtIDTipologiaSoggetto.Text = riga("IDTipologia").ToString

            Me.txtTipoContatto.Text = riga("TipoContatto").ToString
            Me.txtRagSoc_D.Text = strDescrizione
            Me.txtIndirizzo_D.Text = riga("Indirizzo").ToString()
            Me.txtCittà_D.Text = riga("Città").ToString()
            Me.txtProvincia_D.Text = riga("Provincia").ToString()
            Me.txtCap_D.Text = riga("Cap").ToString()
            Me.cmbNazione_D.Text = riga("Nazione").ToString()
            Me.txtPIVA_D.Text = riga("Piva").ToString()
            Me.txtCF_D.Text = riga("CodiceFiscale").ToString()
            Dim intIDDestPred As Integer
            intIDDestPred = If(IsDBNull(riga("IDDestinazionePred")), 0, CInt(riga("IDDestinazionePred")))
        Next
    End Sub
    Private Sub del_noteFattV_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles del_noteFattV.LinkClicked
        txtNoteGeneriche.Clear()
        txtBarcode.Focus()
    End Sub
    Private Sub del_piePagFattv_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles del_piePagFattv.LinkClicked
        cmbNotePieDiPagina.Clear()
        txtBarcode.Focus()
    End Sub
    ''' <summary>
    ''' A new document needs confirmation only when Registra is True and the grid already has rows.
    ''' Otherwise the current document is replaced at once.
    ''' </summary>
    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        txtBarcode.Focus()
        If Registra = True Then
            If dgDettagli.Rows.Count > 0 Then
                Select Case MessageBox.Show("Attenzione documento non salvato! Vuoi annullare il documento in corso?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Case Windows.Forms.DialogResult.Yes
                        NuovoDocumento()
                    Case Else
                        Exit Sub
                End Select
            Else
                NuovoDocumento()
            End If
        Else
            NuovoDocumento()
        End If
        txtBarcode.Focus()
    End Sub
    ''' <summary>
    ''' Selects the description cell of the given row and then marks the current row as selected, so
    ''' the row is highlighted as a whole.
    ''' </summary>
    Public Sub SelezionaRigaInserita(ByVal intIDIndice As Integer)
        ' .NET makes a cell selected in a single-selection grid the current one; Mono does not.
        dgDettagli.CurrentCell = dgDettagli.Item(nCol_Descrizione, intIDIndice)
        dgDettagli.Item(nCol_Descrizione, intIDIndice).Selected = True
        dgDettagli.CurrentRow.Selected = True
    End Sub
    ''' <summary>
    ''' Opens the article picker in return mode; bitArticoloReso is True only while the picker runs.
    ''' Afterwards, if the current grid row is flagged as a return, frmPraArtReso opens modally. It
    ''' is prefilled with that row's index, VAT code and three prices formatted to the price
    ''' decimals.
    ''' </summary>
    Private Sub btnResoArticoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResoArticoli.Click
        txtBarcode.Focus()

        ' The collection of chosen article IDs is emptied so the picker starts from no selection.
        CollectionArtInDoc.Clear()
        Dim intIDListino As Integer = Convert.ToInt32(cmbListino.SelectedValue)
        bitArticoloReso = True
        MessageBoxAutoClose.Show("Selezionare dalla lista articoli il prodotto reso dal Cliente", "info")
        visArtInSelArt(Me, intTipoDocumento, opzInsPrzIvato.Checked, intIDListino, Nothing, Nothing)
        bitArticoloReso = False

        If dgDettagli.RowCount <> 0 Then
            Dim intRiga As Integer
            intRiga = dgDettagli.CurrentRow.Index
            Dim bitReso As Boolean = dgDettagli.Item(ncol_reso, intRiga).Value
            If bitReso = True Then
                Dim frmPazArtReso As New frmPraArtReso
                frmPazArtReso.Owner = Me
                frmPazArtReso.numRiga = intRiga
                frmPazArtReso.intIDCOdIva = dgDettagli.Item(nCol_IDCodIva, intRiga).Value
                frmPazArtReso.txtPrzAcq4Dec.Text = FormatNumber(dgDettagli.Item(nCol_PrzUnit4dec, intRiga).Value, SQL_intNumDecPrz())
                frmPazArtReso.txtPrezzoVendita.Text = FormatNumber(dgDettagli.Item(nCol_PrzIvaEscl, intRiga).Value, SQL_intNumDecPrz())
                frmPazArtReso.txtPrzVenditaIVATO.Text = FormatNumber(dgDettagli.Item(ncol_PrzIvaIncl, intRiga).Value, SQL_intNumDecPrz())
                frmPazArtReso.txtPrzVenditaIVATO.Focus()
                frmPazArtReso.ShowDialog()
                frmPazArtReso.Dispose()
            End If
        End If
        txtBarcode.Focus()
    End Sub
    Private Sub btnArticoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArticoli.Click
        InserisciArticoli()
        txtBarcode.Focus()
    End Sub
    ''' <summary>
    ''' Opens the article picker with the current price list and the VAT-included price option,
    ''' starting from an empty ID collection.
    ''' </summary>
    Public Sub InserisciArticoli()
        CollectionArtInDoc.Clear()
        Dim intIDListino As Integer = Convert.ToInt32(cmbListino.SelectedValue)
        visArtInSelArt(Me, intTipoDocumento, opzInsPrzIvato.Checked, intIDListino, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Stores the article in the form-level intIDArticolo and inserts it through
    ''' VerificaTipologiaArt; a zero ID does nothing.
    ''' </summary>
    Public Sub InsArticoloSelezionato(ByVal QtaInsArticolo As Single, ByVal intIDMag As Integer, ByVal intIDArt As Integer)
        intIDArticolo = intIDArt

        If intIDArticolo = 0 Or intIDArticolo = Nothing Then
            Exit Sub
        End If
        VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo, False, 0)
    End Sub
    ''' <summary>
    ''' With an empty CollectionArtInDoc, only intIDArt is inserted. Otherwise every ID in the
    ''' collection is inserted with the same quantity and warehouse, and intIDArt serves only for
    ''' the zero check. For example, a collection {5, 9} gives two insertions.
    ''' </summary>
    Public Sub AggiornaDataGrid(ByVal QtaInsArticolo As Single, ByVal intIDMag As Integer, ByVal intIDArt As Integer)
        Dim strInt As Integer

        intIDArticolo = intIDArt
        If intIDArticolo = 0 Or intIDArticolo = Nothing Then
            Exit Sub
        End If

        If CollectionArtInDoc.Count = 0 Then
            VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo, False, 0)
        Else
            For Each strInt In CollectionArtInDoc
                intIDArticolo = strInt
                VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo, False, 0)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Removes the current row and brings totals and payment instalments up to date with it.
    ''' </summary>
    Public Sub EliminaRiga()
        If dgDettagli.RowCount <> 0 Then

            Dim intIDIndice As Integer
            intIDIndice = dgDettagli.CurrentCell.RowIndex
            dgDettagli.Item(nCol_Descrizione, intIDIndice).Selected = True
            dgDettagli.CurrentRow.Selected = True
            If dgDettagli.CurrentCell Is Nothing Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            Else
                If dgDettagli.CurrentRow.Selected = False Then
                    MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                    Exit Sub
                End If
            End If
            ' The row index was read before the selection calls, so it is the row removed.
            dgDettagli.Rows.RemoveAt(intIDIndice)

            ' With no rows left the instalments are cleared before totals are recomputed, leaving
            ' an empty document with no payment schedule.
            If dgDettagli.RowCount = 0 Then
                dgRatePagamenti.Rows.Clear()
                CalcoloTotali()
            Else
                If dgRatePagamenti.RowCount <> 0 Then
                    ' Totals are recomputed before the instalments are rebuilt because the
                    ' instalment collection is derived from the new totals.
                    CalcoloTotali()
                    If Registra = True Then
                        InserisciRateInCollection()
                    End If
                End If
                CalcoloTotali()
            End If
        End If
    End Sub
    Private Sub LinkAnnulla_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            intIDCliente = 0

            Me.txtCliente.Text = Nothing
            PulisciCampiCliente()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clears only the customer ID and name. Price list, payment mode and discount loaded by
    ''' FiltraDatiCliente stay as they are.
    ''' </summary>
    Public Sub PulisciCampiCliente()
        Me.txtIDCliente.Text = Nothing
        Me.txtCliente.Text = Nothing
        intIDCliente = 0
    End Sub
    ''' <summary>
    ''' Opens free-entry of articles for the current customer. It passes the invoice ID, or 0 when
    ''' there is none, and the year taken from the document date.
    ''' </summary>
    Private Sub btnInsManuale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsManuale.Click
        VerificaInserimentoCliente(txtIDCliente.Text)
        ' This local intIDCliente hides the form-level field of the same name, so the form's field
        ' is not changed here.
        Dim intIDCliente As Integer = Convert.ToInt32(txtIDCliente.Text)
        Dim intIDConto As Integer

        If Len2(txtIDFattura.Text) = 0 Then
            intIDConto = 0
        Else
            intIDConto = Convert.ToInt32(txtIDFattura.Text)
        End If
        DataDocumento = DataDoc.Text
        intAnnoDocumento = DataDocumento.Year
        AperturaForm.InsLiberoArticoli(Me, intIDConto, intTipoDocumento, "Ricavo", intIDCliente, intAnnoDocumento)
        txtBarcode.Focus()
    End Sub
    ''' <summary>
    ''' Returns True only when custom barcode reading is enabled, the code is longer than eight
    ''' characters and its first eight characters match one of the two listed prefixes.
    ''' </summary>
    Public Function VerBarcodeRepartoSalumeria(ByVal strBarcode As String) As Boolean
        If _VerAttivazLetturaBarcodePersonRep() = True Then
            Dim intLungBarcode As Integer
            intLungBarcode = strBarcode.Length
            If intLungBarcode > 8 Then
                Dim bitLunEAN As Boolean

                Dim strIniBarcode As String
                strIniBarcode = strBarcode.Substring(0, 8)
                If intLungBarcode = 13 Then
                    bitLunEAN = True
                Else
                    bitLunEAN = False
                End If

                ' This assignment replaces the length-13 result above, so only the prefix decides
                ' the return value.
                If strIniBarcode = "20000020" Or strIniBarcode = "21000470" Then
                    bitLunEAN = True
                Else
                    bitLunEAN = False
                End If
                Return bitLunEAN
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    Private Sub txtBarcode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarcode.GotFocus
        YellowColor(txtBarcode)
    End Sub

    Private Sub txtBarcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarcode.LostFocus
        WhiteColor(txtBarcode)
    End Sub
    ''' <summary>
    ''' Maps function and navigation keys to the touch buttons and grid movement. The mapping
    ''' applies only when checkClienteLibero is unchecked and the selected tab is neither the
    ''' customer data nor the notes tab, so typing in those tabs is left alone.
    ''' </summary>
    Private Sub VBTouch_ScreenKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If checkClienteLibero.Checked = False Then
            Select Case TabConfigurazione.SelectedTab.Name
                Case "TabPageDatiCliente"
                Case "TabPageNoteDoc"
                Case Else
                    Select Case e.KeyCode
                        ' Space and F6 are matched here so they fall into no other case and
                        ' trigger nothing.
                        Case Keys.Space, Keys.F6
                        Case Keys.F1
                            btnUltimaVendita.PerformClick()
                        Case Keys.F2
                            btnNuovo.PerformClick()
                        Case Keys.F3
                            btnRegistra.PerformClick()
                        Case Keys.F4
                            btnVenditeSospese.PerformClick()
                        Case Keys.F5
                            btnSubtotaleScontrino.PerformClick()
                        Case Keys.F7
                            'Temporaneamente il ricalcolo
                            CalcoloTotali()
                        ' Cancel and Delete empty the barcode box instead of acting on grid rows.
                        Case Keys.Cancel, Keys.Delete
                            Me.txtBarcode.Text = Nothing
                        Case Keys.F8
                            AnnotaArt()
                        ' Up and Down are passed to _up and _down rather than left to the focused
                        ' control.
                        Case Keys.Up
                            _up()
                        Case Keys.Down
                            _down()
                    End Select
            End Select
        End If
    End Sub
End Class
