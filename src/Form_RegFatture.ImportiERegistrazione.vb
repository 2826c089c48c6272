Partial Public Class Form_RegFatture
    Inherits System.Windows.Forms.Form

    Private Sub txtImporto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporto.KeyPress
        ' Keeps digits (codes 48 to 57), codes 24 and 8, period, comma and minus; any other key is
        ' rewritten to code 0. Minus is allowed only here and in no other KeyPress filter in this
        ' form.
        Dim ks As Short = CShort(Asc(e.KeyChar))
        If (ks < 48) And (ks <> 24) And (ks <> 8) And (e.KeyChar <> ".") And (e.KeyChar <> ",") And (e.KeyChar <> "-") Then
            ks = 0
        ElseIf (ks > 57) Then  'controllo solo numeri che nn sia un lettera
            ks = 0
        End If
        'conversione PUNTO-->VIRGOLA
        If e.KeyChar = "." Then
            ks = Asc(",")
        End If
        'controllo inserimento virgola iniziale
        If txtImporto.SelectionStart = 0 And ks = 44 Then
            ks = 0
        End If
        'controllo inserimento virgola successiva
        If ks = 44 And txtImporto.Text.IndexOf(",") >= 0 Then
            ks = 0
        End If
        e.KeyChar = Chr(ks)
    End Sub


    ''' <summary>
    ''' An empty handler stops the grid from showing its own error dialog when a cell value can't be
    ''' committed.
    ''' </summary>
    Private Sub dgDettagli_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgDettagli.DataError
    End Sub


    Private Sub opzInsPrzIvato_CheckedChanged(sender As Object, e As EventArgs) Handles opzInsPrzIvato.CheckedChanged
        SelezionaIvatoNonIvato()
    End Sub

    ''' <summary>
    ''' When the grid has rows, every line is recalculated through CalcoliInDettagli under the new
    ''' VAT-inclusive setting; the label and column-3 header change only when the grid is empty. Any
    ''' exception ends the loop silently, leaving later rows unrecalculated.
    ''' </summary>
    Sub SelezionaIvatoNonIvato()
        Try
            If dgDettagli.RowCount > 0 Then
                Dim RecN As Integer
                Do While RecN <> dgDettagli.RowCount
                    Dim Prezzo As Decimal = Convert.ToDecimal(dgDettagli.Item(2, RecN).Value)
                    Dim intCodIva As Integer = Convert.ToInt32(dgDettagli.Item(Me.nCol_IDCodIva, RecN).Value)

                    CalcoliInDettagli(RecN)

                    RecN = RecN + 1
                Loop
            Else
                If opzInsPrzIvato.Checked = True Then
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

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        EliminaRiga()
    End Sub

    ''' <summary>
    ''' Deletion needs a current cell whose row is also selected; otherwise a self-closing warning
    ''' appears and nothing is removed.
    ''' </summary>
    Public Sub EliminaRiga()
        If dgDettagli.RowCount = 0 Then
            Return
        End If
        If dgDettagli.CurrentCell Is Nothing Then
            MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
            Exit Sub
        Else
            If dgDettagli.CurrentRow.Selected = False Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If
        End If

        If MessageBox.Show("Vuoi eliminare la riga selezionata?", My.Application.Info.Title,
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim RowIndex As Integer = dgDettagli.CurrentCell.RowIndex
            dgDettagli.Rows.RemoveAt(RowIndex)

            ' Totals are computed first, instalments are rebuilt only for a new invoice, and then
            ' totals are computed again.
            CalcoloTotali()

            If Registra = True Then
                InserisciRateInCollection()
            End If
            CalcoloTotali()

        End If

    End Sub


    ''' <summary>
    ''' Runs after any cell edit. It normalises the VAT-code and account-type cells to Integer,
    ''' recomputes the line when the amount column (index 3) was edited, then refreshes totals and,
    ''' for a new invoice, the instalments. Any exception skips the rest and is shown in a message
    ''' box.
    ''' </summary>
    Private Sub dgDettagli_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellEndEdit
        Try
            Dim cell As DataGridViewCell = dgDettagli.CurrentCell
            Dim IntCol As Integer = cell.ColumnIndex
            Dim RecN As Integer = cell.RowIndex
            ' CInt turns an empty (Nothing) cell into 0, so the write-back stores 0 rather than
            ' leaving the cell blank.
            Dim intCodIva As Integer = CInt(dgDettagli.Item(nCol_IDCodIva, RecN).Value)
            dgDettagli.Item(nCol_IDCodIva, RecN).Value = intCodIva

            Dim IntTipoConto As Integer = CInt(dgDettagli.Item(nCol_IDTipoConto, RecN).Value)
            dgDettagli.Item(nCol_IDTipoConto, RecN).Value = IntTipoConto

            If IntCol = 3 Then '''''''''''''''''''''''' importo

                Dim cImporto2dec As Decimal
                ' An empty cell, or one holding only the comma or minus the key filter lets
                ' through, counts as 0 in place of failing in CDec.
                If VerificaLunghezzaNulla.Len2(cell.Value) = 0 Then
                    cImporto2dec = 0
                ElseIf cell.Value.ToString = "," Or cell.Value.ToString = "-" Then
                    cImporto2dec = 0
                Else
                    cImporto2dec = CDec(dgDettagli.Item(3, RecN).Value)
                End If

                ' With VAT-inclusive entry, the four-decimal column holds the amount after
                ' scorporoIVA with that line's VAT code. Otherwise it holds the typed amount, so
                ' 15.5 is stored as 15.5000.
                If opzInsPrzIvato.Checked = True Then
                    dgDettagli.Item(nCol_Importo4Dec, RecN).Value = FormatNumber(scorporoIVA(cImporto2dec, intCodIva), 4)
                Else
                    dgDettagli.Item(nCol_Importo4Dec, RecN).Value = FormatNumber(cImporto2dec, 4)
                End If

                ' The visible amount is rounded to SQL_intNumDecPrz decimals, while the
                ' four-decimal column keeps the finer value.
                dgDettagli.Item("col_Importo", RecN).Value = FormatNumber(cImporto2dec, SQL_intNumDecPrz)

                '''''''''''''' CALCOLI
                CalcoliInDettagli(RecN)

            End If

            CalcoloTotali()
            If Registra = True Then
                InserisciRateInCollection()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub dgDettagli_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgDettagli.EditingControlShowing
        ' Only the amount column's editing TextBox gets the numeric key filter; txtDgModifica is
        ' cleared each time that editor opens.
        Dim tbEdit As TextBox = TryCast(e.Control, TextBox)
        If tbEdit IsNot Nothing Then
            RemoveHandler tbEdit.KeyPress, AddressOf TextBox_KeyPress
        End If
        If dgDettagli.CurrentCell.ColumnIndex = ncol_Importo Then
            Dim tb As TextBox = CType(e.Control, TextBox)
            AddHandler tb.KeyPress, AddressOf TextBox_KeyPress
            txtDgModifica.Text = Nothing
        End If
    End Sub

    Private Sub cmbPagamento_GotFocus(sender As Object, e As EventArgs) Handles cmbPagamento.GotFocus
        YellowColor(cmbPagamento)
    End Sub

    Private Sub cmbPagamento_LostFocus(sender As Object, e As EventArgs) Handles cmbPagamento.LostFocus
        WhiteColor(cmbPagamento)
    End Sub

    ''' <summary>
    ''' These txtAcconto handlers have no Handles clause, so they run only once attached with
    ''' AddHandler.
    ''' </summary>
    Private Sub txtAcconto_GotFocus(sender As Object, e As EventArgs)
        YellowColor(txtAcconto)
    End Sub

    ''' <summary>
    ''' An empty deposit clears the box. Any other text is parsed and rewritten with "{0:N}",
    ''' meaning group separators and two decimals in the current culture. The payment balance is
    ''' then recalculated in both cases.
    ''' </summary>
    Private Sub txtAcconto_LostFocus(sender As Object, e As EventArgs)
        WhiteColor(txtAcconto)
        Dim Acc As Decimal
        If VerificaLunghezzaNulla.Len2(txtAcconto.Text) = 0 Then
            Acc = 0
            txtAcconto.Text = Nothing
        Else
            Acc = Convert.ToDecimal(txtAcconto.Text)
            txtAcconto.Text = String.Format("{0:N}", Acc)
        End If
        RicalcolaSaldoPagamenti()
    End Sub

    Private Sub txtAcconto_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Same filter as txtImporto_KeyPress but without minus, so a deposit can't be typed as
        ' negative.
        Dim ks As Short = CShort(Asc(e.KeyChar))

        If (ks < 48) And (ks <> 24) And (ks <> 8) And (e.KeyChar <> ".") And (e.KeyChar <> ",") Then
            ks = 0
        ElseIf (ks > 57) Then  'controllo solo numeri che nn sia un lettera
            ks = 0
        End If

        'conversione PUNTO-->VIRGOLA
        If e.KeyChar = "." Then
            ks = Asc(",")
        End If

        'controllo inserimento virgola iniziale
        If txtAcconto.TextLength = 0 And ks = 44 Then
            ks = 0
        End If

        'controllo inserimento virgola successiva
        If ks = 44 And txtAcconto.Text.IndexOf(",") > 0 Then
            ks = 0
        End If

        e.KeyChar = Chr(ks)
    End Sub

    ''' <summary>
    ''' intElementoSel is reset to 0 and the current payment text is saved before the payment-method
    ''' form is shown. If intElementoSel is still 0 afterwards, the previous text is restored (or
    ''' cleared if it was empty). Otherwise that value becomes the combo's selection.
    ''' </summary>
    Private Sub btnPagamento_Click(sender As Object, e As EventArgs) Handles btnPagamento.Click
        Try
            intElementoSel = 0
            Dim Pagamento As String = cmbPagamento.Text
            visModPagamento(Me)
            PopolaModPagamenti()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If VerificaLunghezzaNulla.Len2(Pagamento) = 0 Then
                    cmbPagamento.Text = Nothing
                Else
                    cmbPagamento.Text = Pagamento
                End If
            Else
                cmbPagamento.SelectedValue = intElementoSel
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtAcconto_GotFocus1(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Builds default instalments only for a new invoice that already has a payment method and at
    ''' least one line; the balance is recalculated after the instalments are inserted.
    ''' </summary>
    Sub InserisciPagamentiPredefinitiAutom()
        If Registra = True Then
            If VerificaLunghezzaNulla.Len2(cmbPagamento.Text) = 0 Then
                Exit Sub
            End If
            If dgDettagli.RowCount = 0 Then
                Exit Sub
            End If

            InserisciRateInCollection()
            RicalcolaSaldoPagamenti()
        End If
    End Sub

    Private Sub txtPercRitAcconto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPercRitAcconto.KeyPress
        ' Percentage entry uses the same digit and comma filter as the deposit field, with no
        ' minus.
        Dim ks As Short = CShort(Asc(e.KeyChar))
        If (ks < 48) And (ks <> 24) And (ks <> 8) And (e.KeyChar <> ".") And (e.KeyChar <> ",") Then
            ks = 0
        ElseIf (ks > 57) Then  'controllo solo numeri che nn sia un lettera
            ks = 0
        End If

        'conversione PUNTO-->VIRGOLA
        If e.KeyChar = "." Then
            ks = Asc(",")
        End If

        'controllo inserimento virgola iniziale
        If txtPercRitAcconto.SelectionStart = 0 And ks = 44 Then
            ks = 0
        End If

        'controllo inserimento virgola successiva
        If ks = 44 And txtPercRitAcconto.Text.IndexOf(",") >= 0 Then
            ks = 0
        End If

        e.KeyChar = Chr(ks)
    End Sub


    ''' <summary>
    ''' Checks run in this order, each stopping the save: supplier chosen, payment types present,
    ''' invoice number filled, document number free, supplier invoice not already recorded. Only
    ''' then does Registra choose between inserting and updating.
    ''' </summary>
    Private Sub btnRegistra_Click(sender As Object, e As EventArgs) Handles btnRegistra.Click
        If VerificaLunghezzaNulla.Len2(txtIDFornitore.Text) = 0 Then
            MessageBox.Show("Inserire un Fornitore dall'elenco!",
                        "Campo Obbligatorio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtNomInModifica.Focus()
            Exit Sub
        End If

        If TipologiaPagamenti_Inserita() = False Then
            Exit Sub
        End If

        If VerificaLunghezzaNulla.Len2(txtNumFatt.Text) = 0 Then
            MessageBox.Show("Inserire il numero della Fattura da registrare!",
                        "Campo Obbligatorio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtNumFatt.Focus()
            Exit Sub
        End If

        ' The year must be set here because VerificaEsistNumDoc reads intAnnoDocumento.
        ' Convert.ToInt32 below requires txtNumDoc to hold an integer.
        DataDocumento = CDate(dteDataRegDoc.Text)
        intAnnoDocumento = DataDocumento.Year
        Dim IntNumDoc As Integer = Convert.ToInt32(txtNumDoc.Text)

        'nel caso in modifica deve tornare il valore da modificare
        Dim intIDFatt As Integer
        ' An empty ID becomes 0, which is what a new invoice carries; ModificaDoc receives the
        ' parsed ID when editing.
        If VerificaLunghezzaNulla.Len2(txtIDFattura.Text) = 0 Then
            intIDFatt = 0
        Else
            intIDFatt = Convert.ToInt32(txtIDFattura.Text)
        End If

        If VerificaEsistNumDoc() = True Then
            Return
        End If

        If SQL_VerifEsistFatturaFornitore(True) = True Then
            Return
        End If

        If Registra = True Then
            RegistraNuovoDoc()
        Else
            ModificaDoc(intIDFatt)
        End If
    End Sub

    ''' <summary>
    ''' Builds the full document number from the trimmed txtNumDoc text followed by the trimmed
    ''' cmbNr2 text, so "15" and "B" give "15B"; fase is Nothing and adds nothing. Returns True only
    ''' when the save must stop.
    ''' </summary>
    Public Function VerificaEsistNumDoc() As Boolean
        Dim intIDFatt As Integer
        If VerificaLunghezzaNulla.Len2(txtIDFattura.Text) = 0 Then
            intIDFatt = 0
        Else
            intIDFatt = Convert.ToInt32(txtIDFattura.Text)
        End If

        Dim NrDoc As String
        If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
            NrDoc = Nothing
        Else
            NrDoc = Trim(cmbNr2.Text)
        End If

        Dim fase As String = Nothing
        Dim NumeroDocumento As String = Trim(txtNumDoc.Text) & fase & Trim(NrDoc)

        ' For a new invoice, a clash is resolved silently. The date becomes today, the year is
        ' recomputed, a fresh number from SQL_NuovoNumeroDoc is written into txtNumDoc, and False
        ' lets the save continue with that number.
        If Registra = True Then
            If _VerificaNumerazioneEsistente(NumeroDocumento, 0, intTipoDocumento, True, intAnnoDocumento) > 0 Then
                DataDocumento = DataNow.Date
                intAnnoDocumento = DataDocumento.Year
                ' NrDoc is set to "" here, rather than Nothing as above, before being passed to
                ' SQL_NuovoNumeroDoc.
                If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
                    NrDoc = ""
                Else
                    NrDoc = Trim(cmbNr2.Text)
                End If
                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, NrDoc, intTipoDocumento)
                Return False
            End If
        Else
            ' When editing, the invoice's own ID and False are passed in place of 0 and True; a
            ' clash shows an error, moves focus to the number box and returns True to block the
            ' save.
            If _VerificaNumerazioneEsistente(NumeroDocumento, intIDFatt, intTipoDocumento, False, intAnnoDocumento) > 0 Then
                MessageBox.Show("Il Numero Documento " & Trim(txtNumDoc.Text) & Trim(cmbNr2.Text) & " è già esistente!" & vbCrLf & vbCrLf &
                                "È necessario assegnare un altro numero" & vbCrLf & "",
                                "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumDoc.Focus()
                Return True
            End If
        End If
        Return False
    End Function

    Private Sub txtTotImponibile_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTotImponibile.KeyPress
        ' Taxable-total entry uses the same digit and single-comma filter, with period converted
        ' to comma and no minus.
        Dim ks As Short = CShort(Asc(e.KeyChar))
        If (ks < 48) And (ks <> 24) And (ks <> 8) And (e.KeyChar <> ".") And (e.KeyChar <> ",") Then
            ks = 0
        ElseIf (ks > 57) Then  'controllo solo numeri che nn sia un lettera
            ks = 0
        End If

        'conversione PUNTO-->VIRGOLA
        If e.KeyChar = "." Then
            ks = Asc(",")
        End If

        'controllo inserimento virgola iniziale
        If txtTotImponibile.TextLength = 0 And ks = 44 Then
            ks = 0
        End If

        'controllo inserimento virgola successiva
        If ks = 44 And txtTotImponibile.Text.IndexOf(",") > 0 Then
            ks = 0
        End If

        e.KeyChar = Chr(ks)
    End Sub

    Private Sub txtTotIVA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTotIVA.KeyPress
        ' VAT-total entry uses the same filter as the taxable total.
        Dim ks As Short = CShort(Asc(e.KeyChar))
        If (ks < 48) And (ks <> 24) And (ks <> 8) And (e.KeyChar <> ".") And (e.KeyChar <> ",") Then
            ks = 0
        ElseIf (ks > 57) Then  'controllo solo numeri che nn sia un lettera
            ks = 0
        End If

        'conversione PUNTO-->VIRGOLA
        If e.KeyChar = "." Then
            ks = Asc(",")
        End If

        'controllo inserimento virgola iniziale
        If txtTotIVA.TextLength = 0 And ks = 44 Then
            ks = 0
        End If

        'controllo inserimento virgola successiva
        If ks = 44 And txtTotIVA.Text.IndexOf(",") > 0 Then
            ks = 0
        End If

        e.KeyChar = Chr(ks)
    End Sub

    Private Sub txtTotIvato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTotIvato.KeyPress
        ' VAT-inclusive total entry uses the same filter; a leading comma is refused as in the
        ' other boxes.
        Dim ks As Short = CShort(Asc(e.KeyChar))
        If (ks < 48) And (ks <> 24) And (ks <> 8) And (e.KeyChar <> ".") And (e.KeyChar <> ",") Then
            ks = 0
        ElseIf (ks > 57) Then  'controllo solo numeri che nn sia un lettera
            ks = 0
        End If

        'conversione PUNTO-->VIRGOLA
        If e.KeyChar = "." Then
            ks = Asc(",")
        End If

        'controllo inserimento virgola iniziale
        If txtTotIvato.TextLength = 0 And ks = 44 Then
            ks = 0
        End If

        'controllo inserimento virgola successiva
        If ks = 44 And txtTotIvato.Text.IndexOf(",") > 0 Then
            ks = 0
        End If

        e.KeyChar = Chr(ks)
    End Sub

    Private Sub txtRitAccontoSuImp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRitAccontoSuImp.KeyPress
        ' Entry for the amount withholding is applied to follows the same rules, so it can't be
        ' typed as negative.
        Dim ks As Short = CShort(Asc(e.KeyChar))
        If (ks < 48) And (ks <> 24) And (ks <> 8) And (e.KeyChar <> ".") And (e.KeyChar <> ",") Then
            ks = 0
        ElseIf (ks > 57) Then  'controllo solo numeri che nn sia un lettera
            ks = 0
        End If

        'conversione PUNTO-->VIRGOLA
        If e.KeyChar = "." Then
            ks = Asc(",")
        End If

        'controllo inserimento virgola iniziale
        If txtRitAccontoSuImp.TextLength = 0 And ks = 44 Then
            ks = 0
        End If

        'controllo inserimento virgola successiva
        If ks = 44 And txtRitAccontoSuImp.Text.IndexOf(",") > 0 Then
            ks = 0
        End If

        e.KeyChar = Chr(ks)
    End Sub

    Private Sub txtNettoAPagare_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNettoAPagare.KeyPress
        ' Net-payable entry follows the same rules; a period typed after an existing comma is
        ' converted and then refused.
        Dim ks As Short = CShort(Asc(e.KeyChar))
        If (ks < 48) And (ks <> 24) And (ks <> 8) And (e.KeyChar <> ".") And (e.KeyChar <> ",") Then
            ks = 0
        ElseIf (ks > 57) Then  'controllo solo numeri che nn sia un lettera
            ks = 0
        End If

        'conversione PUNTO-->VIRGOLA
        If e.KeyChar = "." Then
            ks = Asc(",")
        End If

        'controllo inserimento virgola iniziale
        If txtNettoAPagare.TextLength = 0 And ks = 44 Then
            ks = 0
        End If

        'controllo inserimento virgola successiva
        If ks = 44 And txtNettoAPagare.Text.IndexOf(",") > 0 Then
            ks = 0
        End If

        e.KeyChar = Chr(ks)
    End Sub

End Class
