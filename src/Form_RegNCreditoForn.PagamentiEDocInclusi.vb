Partial Public Class Form_RegNCreditoForn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Normalises the amount box when it loses focus: empty text, a lone comma or a lone minus all
    ''' become 0, and any other text is converted to Decimal (0 if it does not parse) and
    ''' redisplayed with SQL_intNumDecPrz decimals; e.g. with two decimals "12,5" is shown as
    ''' "12,50" under a comma-decimal culture.
    ''' </summary>
    Private Sub txtImporto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporto.LostFocus
        Dim PrNo As Decimal

        WhiteColor(Me.txtImporto)
        If InStr(Me.txtImporto.Text, ",") = 0 And Len(Me.txtImporto.Text) - InStrRev(Me.txtImporto.Text, ".") <> 3 Then Me.txtImporto.Text = Me.txtImporto.Text.Replace(".", ",")

        If Len2(Me.txtImporto.Text) <> 0 Then
            If Me.txtImporto.Text = "," Then
                PrNo = 0
            ElseIf Me.txtImporto.Text = "-" Then
                PrNo = 0
            Else
                ' String-to-Decimal conversion, 0 when the text does not parse; the KeyPress filter
                ' limits what reaches here to digits, one comma and minus signs.
                If Not Decimal.TryParse(Me.txtImporto.Text, PrNo) Then PrNo = 0
            End If
        Else
            PrNo = 0
        End If
        Me.txtImporto.Text = FormatNumber(PrNo, SQL_intNumDecPrz)
    End Sub

    Private Sub cmbIVA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbIVA.GotFocus
        YellowColor(Me.cmbIVA)
    End Sub

    Private Sub cmbIVA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbIVA.LostFocus
        WhiteColor(Me.cmbIVA)
    End Sub

    ''' <summary>
    ''' Returns False at the first failed check and shows a message: first a non-zero supplier ID
    ''' must be set, then a credit-note number is required, and on that failure the cursor goes to
    ''' the number box.
    ''' </summary>
    Function VerificaInserimentoFornitore() As Boolean
        If Len2(Me.txtIDFornitore.Text) = 0 OrElse Me.txtIDFornitore.Text = 0 Then
            MessageBox.Show("Selezionare un  Fornitore dall'Archivio!", "Nessun Nominativo selezionato", MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            Return False

        ElseIf Len2(Me.txtNumFatt.Text) = 0 Or Me.txtNumFatt.Text = Nothing Then
            MessageBox.Show("Inserire numero Nota di credito fornitore!", "Nessun numero inserito", MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            Me.txtNumFatt.Focus()
            Return False
        Else

            Return True

        End If


    End Function

    ''' <summary>
    ''' Keystroke filter for the amount box. Codes below 48, where the digits start, are replaced
    ''' with Chr(0) except 24, 8, '.', ',' and '-'. Codes above 57 are replaced as well. A '.' is
    ''' turned into ',' (44). E.g. typing "." after "12" inserts "12,".
    ''' </summary>
    Private Sub txtImporto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporto.KeyPress
        Dim CarDbc As Short = Asc(e.KeyChar)
        'CONTROLLO SULL'INSERIMENTO DEL PREZZO DEL SERVIZIO/PRODOTTO
        If CarDbc < 48 And Not CarDbc = 24 And Not CarDbc = 8 And e.KeyChar <> "." And e.KeyChar <> "," And e.KeyChar _
            <> "-" Then           'not esc-not canc-  punto-  solo numeri
            CarDbc = 0
        ElseIf CarDbc > 57 Then
            CarDbc = 0
        End If

        If e.KeyChar = "." Then
            CarDbc = 44
        End If
        ' A comma cannot be the first character, and a second comma is refused once one is already
        ' present.
        If Me.txtImporto.SelectionStart = 0 And CarDbc = 44 Then
            CarDbc = 0
        End If
        If CarDbc = 44 And Me.txtImporto.Text.IndexOf(",") >= 0 Then
            CarDbc = 0
        End If
        e.KeyChar = Chr(CarDbc)
    End Sub

    Private Sub dgDettagli_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgDettagli.DataError

    End Sub

    Private Sub opzInsPrzIvato_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opzInsPrzIvato.CheckedChanged

        SelezionaIvatoNonIvato()

    End Sub

    ''' <summary>
    ''' Applies the VAT-inclusive switch: when detail rows exist, each row is recomputed through
    ''' CalcoliInDettagli. Otherwise only the amount label and the header of column 3 are switched
    ''' between the inclusive and exclusive wording.
    ''' </summary>
    Sub SelezionaIvatoNonIvato()
        Dim i As Integer
        Dim Importo4Dec As Decimal
        Dim intIDCodIVa As Integer

        Try


            'Imposta correttamente il tipo di Checkbox ivato
            If Me.dgDettagli.RowCount > 0 Then
                For i = 0 To Me.dgDettagli.RowCount - 1
                    Importo4Dec = Me.dgDettagli.Item(nCol_Importo4Dec, i).Value
                    intIDCodIVa = Me.dgDettagli.Item(nCol_IDCodIva, i).Value
                    CalcoliInDettagli(i)
                Next

            Else
                If opzInsPrzIvato.Checked Then
                    lblImporto.Text = "Importo Ivato"
                    dgDettagli.Columns(3).HeaderText = "Importo ivato"
                Else
                    lblImporto.Text = "Importo iva escl"
                    dgDettagli.Columns(3).HeaderText = "Importo iva escl"
                End If
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Returns the VAT on a net amount, net * rate / 100, with the rate from SQL_RicavaAliqIva,
    ''' rounded to two decimals through FormatNumber and CDec. E.g. 10.05 at 22 gives 2.211,
    ''' returned as 2.21. With no As clause the result is typed Object.
    ''' </summary>
    Function CalcoloIVAApplicata(ByVal przNoIVA As Decimal, ByVal intIDCodiveIva As Integer)
        Dim PercIVA As Decimal

        PercIVA = SQL_RicavaAliqIva(intIDCodiveIva)
        CalcoloIVAApplicata = CDec(FormatNumber(((przNoIVA * PercIVA) / 100), 2))
        Exit Function

    End Function


    Private Sub btnElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElimina.Click
        EliminaRiga()
    End Sub

    ''' <summary>
    ''' Deletes the current detail row, but only after a confirmation, and only when a current cell
    ''' exists and its whole row is selected. A lone selected cell is refused with an auto-closing
    ''' notice.
    ''' </summary>
    Sub EliminaRiga()
        Dim n As Integer

        If Me.dgDettagli.RowCount = 0 Then
            Exit Sub
        End If

        If dgDettagli.CurrentCell Is Nothing Then
            MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
            Exit Sub
        End If

        If Not dgDettagli.CurrentRow.Selected Then
            MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
            Exit Sub
        End If

        If MessageBox.Show("Vuoi eliminare la riga selezionata?", My.Application.Info.Title, MessageBoxButtons.YesNo, _
            MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

            n = Me.dgDettagli.CurrentCell.RowIndex
            Me.dgDettagli.Rows.RemoveAt(n)
            ' Totals are recomputed before the instalment rebuild and again after it; the rebuild
            ' runs only while Registra is set.
            CalcoloTotali()
            If Registra Then InserisciRateInCollection()
            CalcoloTotali()

        End If

    End Sub

    ''' <summary>
    ''' After any detail cell edit, the VAT code and account type of the row are read as Integer and
    ''' written back, so those cells hold integer values. An edit of column 3 also recomputes the
    ''' stored amounts, and totals and instalments are refreshed for every edit.
    ''' </summary>
    Private Sub dgDettagli_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDettagli.CellEndEdit


        Dim PrzNO4Dec As Decimal
        Dim Riga As Integer
        Dim cella As DataGridViewCell
        Dim colonna As Integer
        Dim intCodIva As Integer
        Dim intIDTC As Integer


        Try

            cella = Me.dgDettagli.CurrentCell
            colonna = cella.ColumnIndex
            Riga = cella.RowIndex


            intCodIva = Me.dgDettagli.Item(nCol_IDCodIva, Riga).Value
            Me.dgDettagli.Item(nCol_IDCodIva, Riga).Value = intCodIva

            intIDTC = Me.dgDettagli.Item(nCol_IDTipoConto, Riga).Value
            Me.dgDettagli.Item(nCol_IDTipoConto, Riga).Value = intIDTC

            ' Column 3 is the entered amount. Empty, "," or "-" counts as 0. In VAT-inclusive mode
            ' the net is found by scorporoIVA and kept with 4 decimals. Otherwise the entered
            ' value itself is the net.
            If colonna = 3 Then
                Dim PrIvato As Decimal

                If Len2(CStr(cella.Value)) = 0 Then
                    PrIvato = 0
                ElseIf cella.Value.ToString = "," Or cella.Value.ToString = "-" Then
                    PrIvato = 0
                Else
                    PrIvato = Me.dgDettagli.Item(3, Riga).Value
                End If

                If opzInsPrzIvato.Checked Then
                    PrzNO4Dec = scorporoIVA(PrIvato, intCodIva)
                    Me.dgDettagli.Item(nCol_Importo4Dec, Riga).Value = FormatNumber(PrzNO4Dec, 4)
                Else
                    Me.dgDettagli.Item(nCol_Importo4Dec, Riga).Value = FormatNumber(PrIvato, 4)
                End If

                ' col_Importo keeps the amount as typed, rounded to SQL_intNumDecPrz decimals,
                ' while nCol_Importo4Dec keeps the 4-decimal net used by CalcoliInDettagli.
                Me.dgDettagli.Item("col_Importo", Riga).Value = FormatNumber(PrIvato, SQL_intNumDecPrz)

                CalcoliInDettagli(Riga)

            End If

            CalcoloTotali()
            If Registra Then InserisciRateInCollection()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' When the editing TextBox for the ncol_Importo column appears, TextBox_KeyPress is attached
    ''' to it so cell input gets a keystroke filter, and txtDgModifica is cleared. The cast assumes
    ''' the editing control is a TextBox.
    ''' </summary>
    Private Sub dgDettagli_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgDettagli.EditingControlShowing
        'Aggancio la funzione per la verifica inserimento importi alla textbox generata dalla cella
        If TypeOf e.Control Is TextBox Then RemoveHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_KeyPress
        If Me.dgDettagli.CurrentCell.ColumnIndex = ncol_Importo Then 'se è la cella "Prezzo ivato" la textbox visualizzata è quella che voglio gestire
            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_KeyPress
            Me.txtDgModifica.Text = Nothing
        End If
    End Sub

    Private Sub cmbPagamento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPagamento.GotFocus
        YellowColor(Me.cmbPagamento)
    End Sub

    Private Sub cmbPagamento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPagamento.LostFocus
        WhiteColor(Me.cmbPagamento)
    End Sub
    Private Sub txtAcconto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        YellowColor(Me.txtAcconto)
    End Sub

    ''' <summary>
    ''' Same keystroke filter as txtImporto_KeyPress, except that '-' is not accepted.
    ''' </summary>
    Private Sub txtAcconto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim CarDbc As Short = Asc(e.KeyChar)
        'CONTROLLO SULL'INSERIMENTO DEL PREZZO DEL SERVIZIO/PRODOTTO
        If CarDbc < 48 And Not CarDbc = 24 And Not CarDbc = 8 And e.KeyChar <> "." And e.KeyChar <> "," Then           'not esc-not canc-  punto-  solo numeri
            CarDbc = 0 'ascii 
        ElseIf CarDbc > 57 Then
            CarDbc = 0
        End If

        If e.KeyChar = "." Then
            CarDbc = 44
        End If
        If Me.txtAcconto.TextLength = 0 And CarDbc = 44 Then
            CarDbc = 0
        End If
        If CarDbc = 44 And Me.txtAcconto.Text.IndexOf(",") > 0 Then
            CarDbc = 0
        End If
        e.KeyChar = Chr(CarDbc)
    End Sub

    ''' <summary>
    ''' Opens the payment-method dialog and reloads the combo. intElementoSel is reset to 0 first,
    ''' so a non-zero value afterwards is taken as the chosen method ID. When nothing was chosen,
    ''' the text that was in the combo before is put back.
    ''' </summary>
    Private Sub btnPagamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPagamento.Click
        Dim Pag As String

        Try
            intElementoSel = 0
            Pag = Me.cmbPagamento.Text

            visModPagamento(Me)
            PopolaModPagamenti()

            If intElementoSel = False Or intElementoSel = 0 Then
                If Len2(Pag) = 0 Then
                    Me.cmbPagamento.Text = Nothing
                Else
                    Me.cmbPagamento.Text = Pag
                End If
            Else
                Me.cmbPagamento.SelectedValue = intElementoSel
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub dgRatePagamenti_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgRatePagamenti.DataError

    End Sub

    ''' <summary>
    ''' Rebuilds instalments from the selected payment method. This needs a method and at least one
    ''' detail row. If instalments already exist, Yes rebuilds everything, including advances and
    ''' paid instalments, and No keeps the paid ones. With no instalments, a full rebuild runs
    ''' without asking.
    ''' </summary>
    Private Sub btnInsModPagDaElenco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsModPagDaElenco.Click

        If Len2(cmbPagamento.Text) <> 0 Then
            If dgDettagli.RowCount <> 0 Then
                If dgRatePagamenti.RowCount <> 0 Then


                    Dim dlgRes As System.Windows.Forms.DialogResult = MessageBox.Show("Vuoi cancellare gli acconti e le rate saldate? " _
                                & Chr(13) & Chr(10) _
                                & Chr(13) & Chr(10) _
                                & "Si -> Cancella tutto" _
                                & Chr(13) & Chr(10) _
                                & "No -> Lascia le rate saldate", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Question)



                    If dlgRes = DialogResult.Yes Then

                        InserisciRateInCollectionDaPulsante(True)

                    ElseIf dlgRes = DialogResult.No Then

                        InserisciRateInCollectionDaPulsante(False)

                    End If

                Else

                    InserisciRateInCollectionDaPulsante(True)

                End If
            End If
        End If
    End Sub

    Private Sub btnEliminaPagamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminaPagamento.Click

        ' RowCount compared with Nothing compares it with 0, so an empty instalment grid exits
        ' here.
        If dgRatePagamenti.RowCount = Nothing Then
            Exit Sub
        End If


        If MessageBox.Show("Vuoi eliminare la riga selezionata?", My.Application.Info.Title, MessageBoxButtons.YesNo, _
                 MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then


            ' The instalment in the current cell's row is removed, then balances are recalculated
            ' from the remaining rows.
            Dim n As Integer = Me.dgRatePagamenti.CurrentCell.RowIndex

            Me.dgRatePagamenti.Rows.RemoveAt(n)

            RicalcolaSaldoPagamenti()

        End If
    End Sub

    ''' <summary>
    ''' With no instalments, balances are recalculated at once. Otherwise the user must confirm
    ''' first, and declining leaves the grid untouched.
    ''' </summary>
    Private Sub btnRicalcolaScadenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicalcolaScadenza.Click

        If dgRatePagamenti.RowCount = 0 Then
            RicalcolaSaldoPagamenti()
            Exit Sub
        End If

        If MessageBox.Show("Dopo l'inserimento aggiornare le rate " & Chr(13) & Chr(10) & _
                             "Vuoi proseguire?", "Conferma inserimento Acconto", MessageBoxButtons.YesNo, _
                             MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            RicalcolaSaldoPagamenti()
        Else
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Adds a single instalment by hand through a modal Form_Pagamento opened in insert mode. The
    ''' form is prefilled from this form's supplier, document number, date, payment method and
    ''' totals, and balances are recalculated once it closes. A supplier, a number and at least one
    ''' detail row are required.
    ''' </summary>
    Private Sub btnAggiungiPagamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungiPagamento.Click
        Dim intIDPagamento As Integer
        Dim intIDCliente As Integer
        Dim intTipoCliente As Integer
        Dim intIDFatt As Integer
        Dim strNominativoPag As String
        Dim dteDataRata As Date
        Dim dteDataSaldoRata As Date
        Dim valImportoRata As Decimal
        Dim valImportoScadenzaPag As Decimal
        Dim blnRataPagata As Boolean
        Dim intIDModPag As Integer
        Dim strAnnotazioni As String
        Dim dteDataRif As Date
        Dim blnPrimaNota As Boolean
        Dim blnManuale As Boolean
        Dim strNumDoc As String

        Dim strDocIncluso As String

        Dim dteDataSaldoDoc As String

        Dim strContoBanca As String

        Dim conto As Integer


        If VerificaInserimentoFornitore() = False Then
            Exit Sub
        End If

        If Me.dgDettagli.RowCount = 0 Then
            MessageBox.Show("Non sono presenti voci!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        Dim formNewPagamento As New Form_Pagamento
        formNewPagamento.Owner = Me

        formNewPagamento.PopolaTipoPagamentoFattPA()
        formNewPagamento.cmbTipoPagamento.Text = Nothing

        intIDPagamento = 0
        intIDCliente = Me.txtIDFornitore.Text
        intTipoCliente = 0

        strNominativoPag = Trim(txtNomInModifica.Text)
        dteDataRata = Nothing
        dteDataSaldoRata = Nothing
        valImportoRata = 0
        valImportoScadenzaPag = 0
        blnRataPagata = False
        strNumDoc = Trim(Me.txtNumDoc.Text)

        ' strContoBanca is read only when a payment method is chosen; without one, intIDModPag is
        ' 0 and the string stays Nothing.
        If Len2(cmbPagamento.Text) = 0 Then
            intIDModPag = 0
        Else
            intIDModPag = cmbPagamento.SelectedValue
            strContoBanca = SQL_AccreditoIn_InTabModalitaPagamento(intIDModPag)
        End If

        conto = cl.IDContoPerModalitàPag(intIDModPag, intTipoCliente)

        If Len2(Me.txtIDFattura.Text) = 0 Then
            intIDFatt = 0
        Else
            intIDFatt = Me.txtIDFattura.Text
        End If
        strAnnotazioni = "Fattura Forntitore N° " & Trim(Me.txtNumFatt.Text) & "- " & Me.dteDataFattura.Text

        dteDataRif = Me.dteDataFattura.Text

        ' "  /  /" is the empty masked date, treated as no settlement date, so dteSaldoDoc stays
        ' Nothing.
        If Me.txtDataSaldoDoc.Text = "  /  /" Then
            dteDataSaldoDoc = Nothing
        Else
            dteDataSaldoDoc = Trim(Me.txtDataSaldoDoc.Text)
        End If

        ' strDocIncluso is always empty here, so dteDocIncluso is always passed as Nothing.
        strDocIncluso = ""

        Dim dteSaldoDoc As Date? = Nothing
        If Not String.IsNullOrEmpty(dteDataSaldoDoc) Then dteSaldoDoc = CDate(dteDataSaldoDoc)
        Dim dteDocIncluso As Date? = Nothing
        If Not String.IsNullOrEmpty(strDocIncluso) Then dteDocIncluso = CDate(strDocIncluso)

        blnPrimaNota = True

        blnManuale = False

        ' CDec on txtTotImportoPagamento, txtSaldato and txtDaSaldare requires those boxes to hold
        ' numeric text.
        formNewPagamento.VisualizzaDati(intIDPagamento, intIDFatt, intTipoDocumento, strNominativoPag, strAnnotazioni, _
                                         dteDataRif, strNumDoc, dteDataRata, valImportoRata, intIDModPag, conto, _
                                         dteDataSaldoRata, strContoBanca, blnRataPagata, CDec(Me.txtTotImportoPagamento.Text), _
                                         "INSERIMENTO", CDec(Me.txtSaldato.Text), CDec(Me.txtDaSaldare.Text), intIDCliente, _
                                         valImportoScadenzaPag, blnPrimaNota, blnManuale, dteSaldoDoc, intTipoCliente, _
                                         "", Nothing, dteDocIncluso, False)

        formNewPagamento.txtImportoRata.ReadOnly = False

        formNewPagamento.btnConfermaPagato.Text = "Inserisci"

        ' The rate is precomputed and the amount box made editable before ShowDialog, so the
        ' dialog opens with a suggested amount the user can change.
        formNewPagamento.CalcolaRataInizialePerInserimento()

        formNewPagamento.ShowDialog()
        formNewPagamento.Dispose()

        RicalcolaSaldoPagamenti()
    End Sub

    Private Sub dgRatePagamenti_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgRatePagamenti.DoubleClick

        ApriFormGestPagamento()

    End Sub

    Private Sub btnModificaPagamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificaPagamento.Click

        ApriFormGestPagamento()

    End Sub

    ''' <summary>
    ''' Automatic instalment generation; it runs only while Registra is set, a payment method is
    ''' chosen and the detail grid has rows, and then rebuilds instalments and balances.
    ''' </summary>
    Sub InserisciPagamentiPredefinitiAutom()
        If Registra Then
            If Len2(cmbPagamento.Text) <> 0 Then
                If dgDettagli.RowCount <> 0 Then
                    InserisciRateInCollection()
                    RicalcolaSaldoPagamenti()
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same keystroke filter as txtAcconto_KeyPress, applied to the withholding-tax percentage.
    ''' </summary>
    Private Sub txtPercRitAcconto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPercRitAcconto.KeyPress
        Dim CarDbc As Short = Asc(e.KeyChar)
        'CONTROLLO SULL'INSERIMENTO DEL PREZZO DEL SERVIZIO/PRODOTTO
        If CarDbc < 48 And Not CarDbc = 24 And Not CarDbc = 8 And e.KeyChar <> "." And e.KeyChar <> "," Then           'not esc-not canc-  punto-  solo numeri
            CarDbc = 0 'ascii 
        ElseIf CarDbc > 57 Then
            CarDbc = 0
        End If

        If e.KeyChar = "." Then
            CarDbc = 44
        End If
        If Me.txtPercRitAcconto.SelectionStart = 0 And CarDbc = 44 Then
            CarDbc = 0
        End If
        If CarDbc = 44 And Me.txtPercRitAcconto.Text.IndexOf(",") >= 0 Then
            CarDbc = 0
        End If
        e.KeyChar = Chr(CarDbc)

    End Sub

    ''' <summary>
    ''' Opens the list of documents that can be referenced for this supplier; nothing happens until
    ''' a supplier ID is set.
    ''' </summary>
    Private Sub btnRifFattura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRifFattura.Click
        If Len2(Me.txtIDFornitore.Text) = 0 Then
            Exit Sub
        End If
        ApriElencoDocDaIncludere(Me, Me.txtIDFornitore.Text, intTipoDocumento, 3)
    End Sub

    ''' <summary>
    ''' Linear scan of dgDocInclusi for a row whose column 1 (document ID) and column 2 (document
    ''' type) match both arguments. It returns True on a match; otherwise the function ends without
    ''' a value and returns Nothing, its Object default.
    ''' </summary>
    Function VerificaInsDocInDoc(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer)
        Dim R As Integer

        Do Until R = Me.dgDocInclusi.RowCount
            If Me.dgDocInclusi.Item(1, R).Value = intIDDocIncluso And Me.dgDocInclusi.Item(2, R).Value = intIDTipoDocIncluso Then
                Return True
            End If
            R = R + 1
        Loop
    End Function

    ''' <summary>
    ''' Appends one reference row to dgDocInclusi, using the column layout that VerificaInsDocInDoc
    ''' and dgDocInclusi_CellClick read back (1 = document ID, 2 = type, 12 = delete button).
    ''' </summary>
    Sub InserisciRifDocIncluso(ByVal intIDRifDoc As Integer, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, _
                               ByVal strNominativo As String, ByVal strDescrDocIncluso As String, ByVal strNumDocIncluso As String, _
                               ByVal strDataDocIncluso As String, ByVal intIDCl As Integer, ByVal intIDForn As Integer, _
                               ByVal ImpIvatoDOc As Decimal, ByVal valAcconto As Decimal)

        Dim intIDFatt As Integer
        Dim intTipoDoc As Integer

        Dim N As Integer

        ' txtIDFattura must hold a number; its text is converted to Integer for column 9.
        intIDFatt = Me.txtIDFattura.Text
        intTipoDoc = intTipoDocumento

        N = Me.dgDocInclusi.RowCount
        Me.dgDocInclusi.Rows.Add()
        Me.dgDocInclusi.Item(0, N).Value = intIDRifDoc  'ID progressivo riferimento presente in tab documenti inclusi
        Me.dgDocInclusi.Item(1, N).Value = intIDDocIncluso  ' ID documento incluso 
        Me.dgDocInclusi.Item(2, N).Value = intIDTipoDocIncluso  '= tipo catalogo documenti
        Me.dgDocInclusi.Item(3, N).Value = strNominativo
        Me.dgDocInclusi.Item(4, N).Value = strDescrDocIncluso
        Me.dgDocInclusi.Item(5, N).Value = strNumDocIncluso
        Me.dgDocInclusi.Item(6, N).Value = strDataDocIncluso
        Me.dgDocInclusi.Item(7, N).Value = intIDCl ' ID Cliente
        Me.dgDocInclusi.Item(8, N).Value = intIDForn ' ID fornitore
        Me.dgDocInclusi.Item(9, N).Value = intIDFatt ' ID fattura
        Me.dgDocInclusi.Item(10, N).Value = intTipoDoc '= intTipoDocumento
        Me.dgDocInclusi.Item(11, N).Value = ImpIvatoDOc
        ' The advance box is overwritten, not added to, with the value formatted by "{0:N}", two
        ' decimals with group separators in the current culture.
        Me.txtAcconto.Text = String.Format("{0:N}", valAcconto)

    End Sub

    ''' <summary>
    ''' Handles clicks on dgDocInclusi; a click in column 12, the delete button, removes the
    ''' reference row and every detail row carrying the same document ID and type. The instalments
    ''' are then cleared if no details remain, totals are refreshed, and instalments are refreshed
    ''' if any exist. Errors are shown in a message box.
    ''' </summary>
    Private Sub dgDocInclusi_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDocInclusi.CellClick

        Dim Riga As Integer
        Dim cella As DataGridViewCell
        Dim Colonna As Integer

        Dim intIDDocIncluso As Integer
        Dim intTipoDocIncluso As Integer
        Dim i As Integer

        Try

            'Cliccando su una riga si ricavano gli ID del documento e tipo documento
            If Me.dgDocInclusi.Rows.Count = 0 Then Exit Sub

            cella = Me.dgDocInclusi.CurrentCell
            Colonna = cella.ColumnIndex
            Riga = cella.RowIndex

            ' Full-row selection is switched on temporarily so matching detail rows can be marked
            ' through Rows(i).Selected and removed via SelectedRows; cell selection is restored
            ' afterwards.
            Me.dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            If Colonna = 12 Then
                'Cliccando su "Elimina" elimina la riga selezionata
                If Me.dgDocInclusi.Rows(Riga).Cells("Elimina").Selected = True Then

                    intIDDocIncluso = Me.dgDocInclusi.Item(1, Riga).Value
                    intTipoDocIncluso = Me.dgDocInclusi.Item(2, Riga).Value


                    Me.dgDocInclusi.Rows.RemoveAt(Riga)

                    i = 0
                    Do Until i = Me.dgDettagli.RowCount
                        ' Matches col_IDDocIncluso and col_IDTipoDocIncluso, the same pair that
                        ' InsIntestazInDettagli and InsDettagliDocIncluso write, so header and
                        ' detail rows of the document are removed together.
                        If Me.dgDettagli.Item("col_IDDocIncluso", i).Value = intIDDocIncluso And Me.dgDettagli.Item("col_IDTipoDocIncluso", i).Value = intTipoDocIncluso Then
                            Me.dgDettagli.Rows(i).Selected = True
                        End If
                        i = i + 1
                    Loop

                    For Each rigaSel As DataGridViewRow In Me.dgDettagli.SelectedRows()
                        Me.dgDettagli.Rows.RemoveAt(rigaSel.Index)
                    Next rigaSel

                End If

            End If

            Me.dgDettagli.SelectionMode = DataGridViewSelectionMode.CellSelect

            If dgDettagli.RowCount = 0 Then
                dgRatePagamenti.Rows.Clear()
            End If

            CalcoloTotali()
            If Me.dgRatePagamenti.RowCount <> 0 Then
                If Registra Then InserisciRateInCollection()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Adds a description-only heading row for a referenced document, with zero amount, VAT code
    ''' and account type and no withholding. The row carries the document ID and type so
    ''' dgDocInclusi_CellClick removes it together with the document.
    ''' </summary>
    Sub InsIntestazInDettagli(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal strDescrizioneDocIncluso As String)

        Dim N As Integer

        N = Me.dgDettagli.RowCount
        Me.dgDettagli.Rows.Add()

        Me.dgDettagli.Item(1, N).Value = 0  ' ID Documento
        Me.dgDettagli.Item(nCol_Importo4Dec, N).Value = 0
        Me.dgDettagli.Item(nCol_IDCodIva, N).Value = 0
        Me.dgDettagli.Item(6, N).Value = Trim(strDescrizioneDocIncluso)
        Me.dgDettagli.Item(nCol_IDTipoConto, N).Value = 0
        Me.dgDettagli.Item(nCol_CalcRitAcconto, N).Value = False
        Me.dgDettagli.Item("col_IDDocIncluso", N).Value = intIDDocIncluso
        Me.dgDettagli.Item("col_IDTipoDocIncluso", N).Value = intIDTipoDocIncluso

    End Sub

    ''' <summary>
    ''' Copies the detail lines of a referenced document into dgDettagli. Each item of vis_Dettagli
    ''' is read through late binding (IDRiga, IDDocumento, Importo, IDCodiceIva, IDTipoCOnto,
    ''' Descrizione, CalcRitAcconto), tagged with the document ID and type, and then recomputed by
    ''' CalcoliInDettagli.
    ''' </summary>
    Sub InsDettagliDocIncluso(ByVal vis_Dettagli As Object, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal strDescrizioneDocIncluso As String)

        Dim intIDRiga As Integer
        Dim intIDRifDoc As Integer
        Dim ImpDettaglio As Decimal
        Dim intCodIva As Integer
        Dim intTipoConto As Integer
        Dim strDescrizione As String
        Dim N As Integer
        Dim blnCalcRitAcconto As Boolean

        N = 0

        For Each Riga In vis_Dettagli
            intIDRiga = Riga.IDRiga
            intIDRifDoc = Riga.IDDocumento
            ImpDettaglio = Riga.Importo
            intCodIva = Riga.IDCodiceIva
            intTipoConto = Riga.IDTipoCOnto
            strDescrizione = Riga.Descrizione
            blnCalcRitAcconto = Riga.CalcRitAcconto

            ' N is taken from RowCount before Rows.Add, so it is the index of the row being added.
            N = Me.dgDettagli.RowCount
            Me.dgDettagli.Rows.Add()

            Me.dgDettagli.Item(0, N).Value = intIDRiga ' ID linear in Documenti inclusi
            Me.dgDettagli.Item(1, N).Value = intIDRifDoc  ' ID Documento
            ' The imported amount goes straight into the 4-decimal net column; CalcoliInDettagli
            ' then derives the other amount cells of the row from it.
            Me.dgDettagli.Item(nCol_Importo4Dec, N).Value = ImpDettaglio
            Me.dgDettagli.Item(nCol_IDCodIva, N).Value = intCodIva
            Me.dgDettagli.Item(6, N).Value = Trim(strDescrizione)
            Me.dgDettagli.Item(nCol_IDTipoConto, N).Value = intTipoConto
            Me.dgDettagli.Item(nCol_CalcRitAcconto, N).Value = blnCalcRitAcconto
            Me.dgDettagli.Item("col_IDDocIncluso", N).Value = intIDDocIncluso
            Me.dgDettagli.Item("col_IDTipoDocIncluso", N).Value = intIDTipoDocIncluso
            CalcoliInDettagli(N)

            N = N + 1

        Next Riga
    End Sub



End Class
