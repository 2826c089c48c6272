Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form


    Private nCol_Importo As Integer
    Private ncol_ImportoIvato As Integer
    Private ncol_Giacenza As Integer

    ''' <summary>
    ''' Restricts the taxable-total box to a decimal number with a comma separator. Digits,
    ''' backspace (8), Ctrl+X (24), "." and "," pass; any other key is replaced by character zero,
    ''' which is how it is rejected. For example "a" (97) is above 57 and is dropped, and "." typed
    ''' after "12" becomes "12,".
    ''' </summary>
    Private Sub txtTotImponibile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotImponibile.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        ' "." (46) and "," (44) are below 48 but are let through here; the Else branch then only
        ' rejects codes above "9" (57).
        If keyAscii < 48 And keyAscii <> 24 And
            keyAscii <> 8 And e.KeyChar <> "." _
            And e.KeyChar <> "," Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        ' A typed point is turned into a comma, so both keys yield the same separator.
        If e.KeyChar = "." Then
            keyAscii = 44
        End If
        ' A separator cannot be the first character, so "," or "." in an empty box is dropped.
        If txtTotImponibile.TextLength = 0 And keyAscii = 44 Then
            keyAscii = 0
        End If
        ' Only one separator is allowed: with "12,5" already in the box, another "," or "." is
        ' rejected.
        If keyAscii = 44 And txtTotImponibile.Text.IndexOf(",") > 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub

    ''' <summary>
    ''' Same decimal key filter as the taxable-total box, applied to the VAT total box.
    ''' </summary>
    Private Sub txtTotIVA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotIVA.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And keyAscii <> 24 And
            keyAscii <> 8 And e.KeyChar <> "." _
            And e.KeyChar <> "," Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = 44
        End If
        If txtTotIVA.TextLength = 0 And keyAscii = 44 Then
            keyAscii = 0
        End If
        If keyAscii = 44 And txtTotIVA.Text.IndexOf(",") > 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub

    ''' <summary>
    ''' Same decimal key filter again, applied to the VAT-inclusive total box.
    ''' </summary>
    Private Sub txtTotIvato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotIvato.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And keyAscii <> 24 And
            keyAscii <> 8 And e.KeyChar <> "." _
            And e.KeyChar <> "," Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = 44
        End If
        If txtTotIvato.TextLength = 0 And keyAscii = 44 Then
            keyAscii = 0
        End If
        If keyAscii = 44 And txtTotIvato.Text.IndexOf(",") > 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub

    ''' <summary>
    ''' On closing with lines present, it either asks to save an unsaved document or, for an
    ''' existing one, may store changes silently. A new document goes through the number checks and
    ''' then RegistraNuovoDoc; any blocking check sets e.Cancel so the form stays open.
    ''' </summary>
    Private Sub Form_FattCaricoMagazzino_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' With an empty grid the form closes with no prompt and no saving, and this handler does
        ' not call Dispose.
        If dgDettagli.RowCount = 0 Then Exit Sub


        Dim result As DialogResult

        Dim intIDFatt As Integer
        ' An empty invoice id becomes 0; the value is only used by the modify path below.
        If Len2(txtIDFattura.Text) = 0 Then
            intIDFatt = 0
        Else
            intIDFatt = Convert.ToInt32(txtIDFattura.Text)
        End If

        ' Yes checks the number and then saves, No calls NuovoDocumento and lets the form close,
        ' and Cancel keeps the form open.
        If Registra = True Then
            result = MessageBox.Show("Attenzione documento non salvato " & vbNewLine & "Vuoi salvare il documento?", My.Application.Info.Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If result = DialogResult.Yes Then
                ' Without an invoice number nothing is saved; focus returns to the number box and
                ' the close is cancelled.
                If Len2(txtNumFatt.Text) = 0 Then
                    MessageBoxAutoClose.Show("Inserire il numero della Fattura da registrare!", "attenzione")
                    txtNumFatt.Focus()
                    e.Cancel = True
                    Exit Sub
                Else
                    ' When this check returns False the close is cancelled, so the form stays
                    ' open with the document unsaved.
                    If VerificaInserimentoFornitore() = False Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' A True result means the internal document number already exists, so the
                    ' close is cancelled with focus on that number.
                    If VerificaEsistNumDoc() = True Then
                        txtNumDoc.Focus()
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' A True result means this supplier invoice is already recorded; the close is
                    ' cancelled with focus on the invoice number.
                    If SQL_VerifEsistFatturaFornitore(True) = True Then
                        txtNumFatt.Focus()
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' All paths inside the Registra branch leave before the Dispose call at the
                    ' end of the handler.
                    RegistraNuovoDoc()
                    Exit Sub
                End If
            ElseIf result = DialogResult.No Then
                NuovoDocumento()
                Exit Sub
            ElseIf result = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If
        Else
            ' Existing document: changes are written without asking only when the setting for this
            ' document type returns True; otherwise they are not stored here.
            If _bitSalvaMOdificheDocNoConfirmAllaChiusura(intTipoDocumento) = True Then
                SQL_ModificaDocumento(intIDFatt)
            End If
        End If


        ' Reached only on the existing-document path, whether or not changes were written.
        Dispose()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Close()
    End Sub


    ''' <summary>
    ''' Returns True unless a lot- or serial-tracked line still has a placeholder, or a lot line has
    ''' a bad expiry date. It stops at the first failing row. There it shows the message, makes both
    ''' lot columns visible and selects the offending cell, so the user sees what to correct.
    ''' </summary>
    Public Function verificaInsDataScadenzaLotto() As Boolean

        verificaInsDataScadenzaLotto = True
        ' For types 4 to 7 the function returns True at once, so the loop below only runs for
        ' other types.
        If intTipoDocumento = 4 Or intTipoDocumento = 5 Or intTipoDocumento = 6 Or intTipoDocumento = 7 Then
            ' per i docm di produzione creo io il lotto ubicato nel magazzino di produzione quindi non lo faccio inserire, lo metto io qundi però il campo lotto
            ' gestisco come automatico
            Exit Function
        End If

        For num_riga As Integer = 0 To dgDettagli.RowCount - 1 'scorro tutto il contentuto del gr
            ' Only article types 2 (lot with expiry) and 3 (serial) are checked; every other row
            ' is skipped.
            If dgDettagli(nCol_IDTipologiaArt, num_riga).Value = 2 Or dgDettagli(nCol_IDTipologiaArt, num_riga).Value = 3 Then
                ' A row whose lot/serial cell is empty skips all checks, including the expiry
                ' date.
                If Len2(dgDettagli(nCol_SerialeLotto, num_riga).Value) <> 0 Then
                    ' "Lotto mancante" is the placeholder text that marks a lot still to be
                    ' entered, and it fails the check.
                    If dgDettagli(nCol_SerialeLotto, num_riga).Value.ToString = "Lotto mancante" Then

                        If intTipoDocumento = 4 Or intTipoDocumento = 5 Or intTipoDocumento = 6 Or intTipoDocumento = 7 Then
                            ' per i docm di produzione creo io il lotto ubicato nel magazzino di produzione quindi non lo faccio inserire, lo metto io qundi però il campo lotto
                            ' gestisco come automatico
                            verificaInsDataScadenzaLotto = True
                            Exit Function
                        Else
                            MessageBoxAutoClose.Show("Lotto non inserito", "errore")
                            dgDettagli.Columns("SerialeLotto").Visible = True
                            dgDettagli.Columns("DataScadLotto").Visible = True

                            dgDettagli("SerialeLotto", num_riga).Selected = True
                            verificaInsDataScadenzaLotto = False
                            Exit Function
                        End If
                    ElseIf dgDettagli(nCol_SerialeLotto, num_riga).Value.ToString = "Seriale mancante" Then
                        If intTipoDocumento = 4 Or intTipoDocumento = 5 Or intTipoDocumento = 6 Or intTipoDocumento = 7 Then
                            ' per i docm di produzione creo io il lotto ubicato nel magazzino di produzione quindi non lo faccio inserire, lo metto io qundi però il campo lotto
                            ' gestisco come automatico
                            verificaInsDataScadenzaLotto = True
                            Exit Function
                        Else
                            MessageBoxAutoClose.Show("Numero seriale non inserito", "errore")
                            dgDettagli.Columns("SerialeLotto").Visible = True
                            dgDettagli.Columns("DataScadLotto").Visible = True

                            dgDettagli("SerialeLotto", num_riga).Selected = True
                            verificaInsDataScadenzaLotto = False
                            Exit Function
                        End If
                    ElseIf dgDettagli(nCol_IDTipologiaArt, num_riga).Value = 2 Then
                        If ver_InserimentoData.VerificaInserimentoData(dgDettagli("DataScadLotto", num_riga).Value) = True Then
                        Else
                            MessageBoxAutoClose.Show("Data Scadenza Lotto errata", "errore")

                            dgDettagli.Columns("SerialeLotto").Visible = True
                            dgDettagli.Columns("DataScadLotto").Visible = True

                            dgDettagli("DataScadLotto", num_riga).Selected = True
                            verificaInsDataScadenzaLotto = False
                            Exit Function
                        End If
                    Else
                        ' The result only turns False on a failure, so rows that pass leave it
                        ' True.
                        verificaInsDataScadenzaLotto = True
                    End If
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Single-row check for the lot production date; only type 2 articles need one. Other types
    ''' always pass. On failure it shows a message but, unlike the expiry check below, selects no
    ''' cell.
    ''' </summary>
    Public Function verificaInsDataProduzioneLottoSuRiga(numRiga As Integer) As Boolean
        If Not IsDBNull(dgDettagli(nCol_IDTipologiaArt, numRiga).Value) AndAlso dgDettagli(nCol_IDTipologiaArt, numRiga).Value = 2 Then
            ' Validity is decided by ver_InserimentoData.VerificaInserimentoData on the raw cell
            ' value.
            If ver_InserimentoData.VerificaInserimentoData(dgDettagli(nCol_DataProdLotto, numRiga).Value) = True Then
                verificaInsDataProduzioneLottoSuRiga = True
            Else
                MessageBoxAutoClose.Show("Data Produzione Lotto errata", "errore")

                verificaInsDataProduzioneLottoSuRiga = False
            End If
        Else
            verificaInsDataProduzioneLottoSuRiga = True
        End If

    End Function

    ''' <summary>
    ''' Single-row check for the lot expiry date, for type 2 articles only. On failure it selects
    ''' the cell so the user lands on it.
    ''' </summary>
    Public Function verificaInsDataScadenzaLottoSuRiga(numRiga As Integer) As Boolean
        If Not IsDBNull(dgDettagli(nCol_IDTipologiaArt, numRiga).Value) AndAlso dgDettagli(nCol_IDTipologiaArt, numRiga).Value = 2 Then
            If ver_InserimentoData.VerificaInserimentoData(dgDettagli(ncol_DataScadLotto, numRiga).Value) = True Then
                verificaInsDataScadenzaLottoSuRiga = True
            Else
                MessageBoxAutoClose.Show("Data Scadenza Lotto errata", "errore")

                dgDettagli(ncol_DataScadLotto, numRiga).Selected = True
                verificaInsDataScadenzaLottoSuRiga = False
            End If
        Else
            verificaInsDataScadenzaLottoSuRiga = True
        End If

    End Function
    ''' <summary>
    ''' Sets, row by row, which lot and expiry cells may be edited, from the article type. Editable
    ''' cells are white and locked ones light gray. The rules match FormattaCellaLottiEScadenze,
    ''' which does the same for a single row.
    ''' </summary>
    Public Sub FormattaDGCelleLottiEScadenze()
        Dim idTipologiaArticolo As Integer
        For num_riga As Integer = 0 To dgDettagli.RowCount - 1
            idTipologiaArticolo = dgDettagli(nCol_IDTipologiaArt, num_riga).Value
            ' Type 2 allows both cells, type 3 only the serial (its expiry stays locked), and any
            ' other type locks both.
            If idTipologiaArticolo = 2 Then ' il prodotto si richede lotto e scadenza 
                dgDettagli.Rows(num_riga).Cells(nCol_SerialeLotto).Style.BackColor = Color.White
                dgDettagli.Rows(num_riga).Cells(nCol_SerialeLotto).ReadOnly = False
                dgDettagli.Rows(num_riga).Cells(ncol_DataScadLotto).Style.BackColor = Color.White
                dgDettagli.Rows(num_riga).Cells(ncol_DataScadLotto).ReadOnly = False
            ElseIf idTipologiaArticolo = 3 Then 'il prodotto che richiede il seriale non mette la scadenza
                dgDettagli.Rows(num_riga).Cells(nCol_SerialeLotto).Style.BackColor = Color.White
                dgDettagli.Rows(num_riga).Cells(nCol_SerialeLotto).ReadOnly = False
                dgDettagli.Rows(num_riga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
                dgDettagli.Rows(num_riga).Cells(ncol_DataScadLotto).ReadOnly = True
            Else 'se il prodotto non richiede seriale e scadenza tutto off
                dgDettagli.Rows(num_riga).Cells(nCol_SerialeLotto).Style.BackColor = Color.LightGray
                dgDettagli.Rows(num_riga).Cells(nCol_SerialeLotto).ReadOnly = True
                dgDettagli.Rows(num_riga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
                dgDettagli.Rows(num_riga).Cells(ncol_DataScadLotto).ReadOnly = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Single-row form of the lot/expiry formatting, taking the article type as a parameter instead
    ''' of reading it from the grid.
    ''' </summary>
    Public Sub FormattaCellaLottiEScadenze(numRiga As Integer, intIDTipologiaArt As Integer)
        If intIDTipologiaArt = 2 Then ' il prodotto si richede lotto e scadenza 
            dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).Style.BackColor = Color.White
            dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).ReadOnly = False
            dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.White
            dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = False
            ' Only here does a type 2 row get the "d" short-date format for its expiry cell; the
            ' whole-grid version leaves the format unchanged.
            dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.Format = "d" 'formatto per inserimento date
        ElseIf intIDTipologiaArt = 3 Then 'il prodotto che richiede il seriale non mette la scadenza
            dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).Style.BackColor = Color.White
            dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).ReadOnly = False
            dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
            dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True
        Else 'se il prodotto non richiede seriale e scadenza tutto off
            dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).Style.BackColor = Color.LightGray
            dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).ReadOnly = True
            dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
            dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True
        End If
    End Sub


    ''' <summary>
    ''' Locks the amount and total columns in every row, because CalcoliInDettagli overwrites them;
    ''' an edit typed there would be lost at the next recalculation.
    ''' </summary>
    Public Sub FormattaDGCelleImporto()

        For num_riga As Integer = 0 To dgDettagli.RowCount - 1
            dgDettagli.Rows(num_riga).Cells(nCol_Importo).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(num_riga).Cells(nCol_Importo).ReadOnly = True

            dgDettagli.Rows(num_riga).Cells(ncol_ImportoIvato).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(num_riga).Cells(ncol_ImportoIvato).ReadOnly = True

            dgDettagli.Rows(num_riga).Cells(nCol_TotImponibile).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(num_riga).Cells(nCol_TotImponibile).ReadOnly = True

            dgDettagli.Rows(num_riga).Cells(nCol_TotImposta).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(num_riga).Cells(nCol_TotImposta).ReadOnly = True
        Next
    End Sub

    ''' <summary>
    ''' Single-row version of FormattaDGCelleImporto, for a row that has just been filled.
    ''' </summary>
    Public Sub FormattaCellaPrezziEImporti(numRiga As Integer)
        dgDettagli.Rows(numRiga).Cells(nCol_Importo).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(nCol_Importo).ReadOnly = True

        dgDettagli.Rows(numRiga).Cells(ncol_ImportoIvato).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(ncol_ImportoIvato).ReadOnly = True

        dgDettagli.Rows(numRiga).Cells(nCol_TotImponibile).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(nCol_TotImponibile).ReadOnly = True

        dgDettagli.Rows(numRiga).Cells(nCol_TotImposta).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(nCol_TotImposta).ReadOnly = True
    End Sub

    ''' <summary>
    ''' Recomputes one row from quantity, three discounts, VAT code and price, and writes the
    ''' taxable amount, tax, amount and unit purchase prices back. It then refreshes invoice totals
    ''' and payments. Which price column is the source depends on opzInsPrzIvato, so the row must
    ''' have a VAT code and a numeric price in that column.
    ''' </summary>
    Public Sub CalcoliInDettagli(numRiga As Integer)
        Dim intIDarticolo As Integer
        Dim valImponibileRiga As Decimal
        Dim valImpostaRiga As Decimal
        Dim valImportoTotale As Decimal
        Dim przivaesclusoRiga As Decimal
        Dim valSc1 As Decimal
        Dim valSc2 As Decimal
        Dim valSc3 As Decimal
        Dim valQta As Decimal
        Dim intIDCodIva As Integer


        Dim przUnitAcquistoRiga As Decimal
        intIDarticolo = dgDettagli(nCol_IDarticolo, numRiga).Value
        ' The VAT code id is passed to SQL_RicavaAliqIva in CalcImpostaRiga to get the rate.
        intIDCodIva = Convert.ToInt32(dgDettagli(nCol_IDCodIva, numRiga).Value)

        ' An empty quantity becomes 0 and is written back to the cell. A lone "," or "-" (an
        ' unfinished entry) counts as 0 but is left in the cell.
        If Len2(dgDettagli(nCol_Quantità, numRiga).Value) <> 0 Then
            If dgDettagli(nCol_Quantità, numRiga).Value.ToString = "," Then
                valQta = 0
            ElseIf dgDettagli(nCol_Quantità, numRiga).Value.ToString = "-" Then
                valQta = 0
            Else
                valQta = CDec(dgDettagli(nCol_Quantità, numRiga).Value)
            End If
        Else
            valQta = 0
            dgDettagli(nCol_Quantità, numRiga).Value = valQta
        End If

        ' The three discounts follow the same rule as the quantity: empty becomes 0 and is stored,
        ' and a lone "," or "-" counts as 0.
        If Len2(dgDettagli(nCol_Sconto1, numRiga).Value) <> 0 Then
            If dgDettagli(nCol_Sconto1, numRiga).Value.ToString = "," Then
                valSc1 = 0
            ElseIf dgDettagli(nCol_Sconto1, numRiga).Value.ToString = "-" Then
                valSc1 = 0
            Else
                valSc1 = CDec(dgDettagli(nCol_Sconto1, numRiga).Value)
            End If
        Else
            valSc1 = 0
            dgDettagli(nCol_Sconto1, numRiga).Value = valSc1
        End If


        If Len2(dgDettagli(nCol_Sconto2, numRiga).Value) <> 0 Then
            If dgDettagli(nCol_Sconto2, numRiga).Value.ToString = "," Then
                valSc2 = 0
            ElseIf dgDettagli(nCol_Sconto2, numRiga).Value.ToString = "-" Then
                valSc2 = 0
            Else
                valSc2 = CDec(dgDettagli(nCol_Sconto2, numRiga).Value)
            End If
        Else
            valSc2 = 0
            dgDettagli(nCol_Sconto2, numRiga).Value = valSc2
        End If

        If Len2(dgDettagli(nCol_Sconto3, numRiga).Value) <> 0 Then
            If dgDettagli(nCol_Sconto3, numRiga).Value.ToString = "," Then
                valSc3 = 0
            ElseIf dgDettagli(nCol_Sconto3, numRiga).Value.ToString = "-" Then
                valSc3 = 0
            Else
                valSc3 = CDec(dgDettagli(nCol_Sconto3, numRiga).Value)
            End If
        Else
            valSc3 = 0
            dgDettagli(nCol_Sconto3, numRiga).Value = valSc3
        End If


        ' The net unit price is always read, even in VAT-inclusive mode, because the unit purchase
        ' price below is always built from it.
        przivaesclusoRiga = CDec(dgDettagli(ncol_PrzIvaEscl, numRiga).Value)

        ' Net mode example: price 100, qty 2, discounts 10 and 5, rate 22. The taxable amount is
        ' 100→90→85.5, ×2 = 171; tax is 171×22/100 = 37.62, so the total is 208.62.
        If opzInsPrzIvato.Checked = False Then 'compilo dal prezzo iva esclusa verso il prezzo ivato
            ' The four-decimal unit price column is only filled in net mode.
            dgDettagli(nCol_PrzUnit4dec, numRiga).Value = przivaesclusoRiga

            valImponibileRiga = CalcImportXQtaESconti(przivaesclusoRiga, valQta, valSc1, valSc2, valSc3, 0, 0)
            valImpostaRiga = CalcImpostaRiga(intIDCodIva, valImponibileRiga)
            valImportoTotale = CalcImportoTotaleRiga(valImponibileRiga, valImpostaRiga)

        Else ' se invece inserisco i prezzi ivati allora va a compilare dal prezzo ivato
            ' VAT-inclusive mode applies discounts and quantity to the gross price, then splits
            ' the result: scorporoIVA gives the taxable part and the tax is the remainder.
            Dim przivatoRiga As Decimal
            przivatoRiga = CDec(dgDettagli(ncol_PrzIvaIncl, numRiga).Value)
            valImportoTotale = CalcImportXQtaESconti(przivatoRiga, valQta, valSc1, valSc2, valSc3, 0, 0)

            'scorporo e ricavo l'imponibile e l'imposta
            valImponibileRiga = scorporoIVA(valImportoTotale, intIDCodIva)
            ' Taking the tax as a difference makes taxable plus tax always equal the gross total,
            ' so no rounding gap can appear between them.
            valImpostaRiga = System.Decimal.Subtract(valImportoTotale, valImponibileRiga)
        End If

        dgDettagli(nCol_TotImponibile, numRiga).Value = valImponibileRiga
        dgDettagli(nCol_TotImposta, numRiga).Value = valImpostaRiga


        ' Importo repeats the taxable amount and ImportoIvato holds the VAT-inclusive total;
        ' SelezionaIvatoNonIvato shows one or the other.
        dgDettagli(nCol_Importo, numRiga).Value = valImponibileRiga

        dgDettagli(ncol_ImportoIvato, numRiga).Value = valImportoTotale

        ' Unit purchase price is the net price after the three discounts with quantity 1: 100 with
        ' 10 and 5 gives 85.5, and with 22% VAT the inclusive one is 104.31.
        przUnitAcquistoRiga = CalcImportXQtaESconti(przivaesclusoRiga, 1, valSc1, valSc2, valSc3, 0, 0)
        dgDettagli("PrzUnitarioAcquisto", numRiga).Value = przUnitAcquistoRiga

        Dim impIvaAcquistoRiga As Decimal
        Dim impTotAcquistoRiga As Decimal
        impIvaAcquistoRiga = CalcImpostaRiga(intIDCodIva, przUnitAcquistoRiga)
        impTotAcquistoRiga = CalcImportoTotaleRiga(przUnitAcquistoRiga, impIvaAcquistoRiga)


        dgDettagli("PrzUnitarioAcquistoivato", numRiga).Value = impTotAcquistoRiga

        ' CalcoloTotali runs after this row's cells are written, so it sees the new values.
        CalcoloTotali()

        ' A new document goes to InserisciRateInCollection and a stored one to
        ' RicalcolaSaldoPagamenti.
        If Registra = True Then
            InserisciRateInCollection()
        Else
            RicalcolaSaldoPagamenti()
        End If


    End Sub

    ''' <summary>
    ''' Applies up to five percentage discounts in sequence, each on the price already reduced by
    ''' the ones before, then multiplies by the quantity. So 10% then 5% is a 14.5% overall cut, not
    ''' 15%. This form always passes 0 for the fourth and fifth.
    ''' </summary>
    Public Function CalcImportXQtaESconti(przUnitario As Decimal, qta As Decimal, valSc1 As Decimal, valsc2 As Decimal, valsc3 As Decimal, valsc4 As Decimal, valsc5 As Decimal) As Decimal
        Dim przunitarioScontato As Decimal = przUnitario - (przUnitario * valSc1 / 100)
        Dim valsc2scont As Decimal = przunitarioScontato - (przunitarioScontato * valsc2 / 100)
        Dim valsc3scont As Decimal = valsc2scont - (valsc2scont * valsc3 / 100)
        Dim valsc4scont As Decimal = valsc3scont - (valsc3scont * valsc4 / 100)
        Dim valsc5scont As Decimal = valsc4scont - (valsc4scont * valsc5 / 100)

        ' No rounding is done here; the full Decimal result goes to the caller. A zero quantity
        ' gives 0.
        Return qta * valsc5scont
    End Function

    ''' <summary>
    ''' Tax equals the amount times the rate from SQL_RicavaAliqIva divided by 100, with no
    ''' rounding: 171 at 22 gives 37.62.
    ''' </summary>
    Public Function CalcImpostaRiga(IntIDCodIva As Integer, valImponibileRiga As Decimal) As Decimal
        Dim impSelez As Decimal
        impSelez = valImponibileRiga
        Dim valIva As Decimal
        valIva = SQL_RicavaAliqIva(IntIDCodIva)
        CalcImpostaRiga = Convert.ToDecimal((impSelez * valIva) / 100)
    End Function

    ''' <summary>
    ''' Adds taxable amount and tax to give the VAT-inclusive total.
    ''' </summary>
    Public Function CalcImportoTotaleRiga(valImponibileRiga As Decimal, valImpostaRiga As Decimal) As Decimal
        CalcImportoTotaleRiga = System.Decimal.Add(valImponibileRiga, valImpostaRiga)
    End Function

    ''' <summary>
    ''' Changing the price-entry mode switches the source price column, so every row is recomputed
    ''' to match.
    ''' </summary>
    Private Sub opzInsPrzIvato_Click(sender As Object, e As System.EventArgs) Handles opzInsPrzIvato.Click

        Dim numRiga As Integer
        SelezionaIvatoNonIvato()

        For numRiga = 0 To dgDettagli.RowCount - 1
            CalcoliInDettagli(numRiga)
        Next
    End Sub

    ''' <summary>
    ''' Shows either the VAT-inclusive or the net price and amount columns, plus the matching entry
    ''' box and label, according to opzInsPrzIvato. It reformats the visible box to SQL_intNumDecPrz
    ''' decimals.
    ''' </summary>
    Public Sub SelezionaIvatoNonIvato()

        If opzInsPrzIvato.Checked = True Then
            dgDettagli.Columns(ncol_PrzIvaIncl).Visible = True
            dgDettagli.Columns(ncol_PrzIvaEscl).Visible = False

            dgDettagli.Columns(ncol_ImportoIvato).Visible = True
            dgDettagli.Columns(nCol_Importo).Visible = False

            dgDettagli.Columns("PrzUnitarioAcquistoivato").Visible = True
            dgDettagli.Columns("PrzUnitarioAcquisto").Visible = False

            lblPrezzo.Text = "Prezzo ivato"
            txtPrezzoIvato.Visible = True
            txtPrezzo.Visible = False

            Dim valIva As Decimal
            ' An empty price box counts as 0, so it shows a formatted zero rather than staying
            ' blank.
            If Len2(txtPrezzoIvato.Text) = 0 Then
                valIva = 0
            Else
                valIva = CDec(txtPrezzoIvato.Text)
            End If
            txtPrezzoIvato.Text = FormatNumber(valIva, SQL_intNumDecPrz)

        Else
            dgDettagli.Columns(ncol_PrzIvaIncl).Visible = False
            dgDettagli.Columns(ncol_PrzIvaEscl).Visible = True

            dgDettagli.Columns(ncol_ImportoIvato).Visible = False
            dgDettagli.Columns(nCol_Importo).Visible = True

            dgDettagli.Columns("PrzUnitarioAcquistoivato").Visible = False
            dgDettagli.Columns("PrzUnitarioAcquisto").Visible = True

            lblPrezzo.Text = "Prezzo"
            txtPrezzoIvato.Visible = False
            txtPrezzo.Visible = True

            Dim valIva As Decimal
            If Len2(txtPrezzo.Text) = 0 Then
                valIva = 0
            Else
                valIva = CDec(txtPrezzo.Text)
            End If
            txtPrezzo.Text = FormatNumber(valIva, SQL_intNumDecPrz)

        End If
    End Sub

    ''' <summary>
    ''' After an edit in the warehouse column, stores the warehouse id as an integer and fills the
    ''' stock cell for that article in that warehouse. The cell is taken from CurrentCell, not from
    ''' the event arguments.
    ''' </summary>
    Private Sub dgDettagli_CellValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDettagli.CellValidated
        If dgDettagli.Rows.Count = 0 Then Exit Sub
        Dim currentCell As DataGridViewCell = dgDettagli.CurrentCell

        Dim colIndex As Integer = currentCell.ColumnIndex
        Dim rowIndex As Integer = currentCell.RowIndex

        Dim intIDArticolo As Integer

        If colIndex = nCol_Magazzino Then
            Dim valIDmagazzino As Integer
            valIDmagazzino = CInt(dgDettagli("colIDMagazzino", rowIndex).Value)
            intIDArticolo = CInt(dgDettagli(nCol_IDarticolo, rowIndex).Value)
            dgDettagli("colIDMagazzino", rowIndex).Value = valIDmagazzino

            ' Stock comes from SQL_RicavaGiacenzaArticolo for the row's article and the selected
            ' warehouse.
            dgDettagli(ncol_Giacenza, rowIndex).Value = SQL_RicavaGiacenzaArticolo(intIDArticolo, valIDmagazzino)

        End If

    End Sub

    Private Sub dgDettagli_EditModeChanged(sender As Object, e As System.EventArgs) Handles dgDettagli.EditModeChanged
    End Sub

    Private Sub dgDettagli_RowHeaderCellChanged(sender As Object, e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgDettagli.RowHeaderCellChanged
    End Sub

    Private Sub dgDettagli_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDettagli.CellValueChanged

    End Sub

    ''' <summary>
    ''' Attaches a key filter to the grid's editing text box that depends on the column. Quantity
    ''' and the two price columns use TextBox_KeyPress, discounts use TextBox_sconti_KeyPress, and
    ''' the two lot date columns use MaskedtxtBox_KeyPress. CType assumes the editing control is a
    ''' TextBox.
    ''' </summary>
    Private Sub dgDettagli_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgDettagli.EditingControlShowing
        Dim colIndex As Integer

        colIndex = dgDettagli.CurrentCell.ColumnIndex

        Dim editBox As TextBox = TryCast(e.Control, TextBox)
        If editBox IsNot Nothing Then
            RemoveHandler editBox.KeyPress, AddressOf TextBox_KeyPress
            RemoveHandler editBox.KeyPress, AddressOf TextBox_sconti_KeyPress
            RemoveHandler editBox.KeyPress, AddressOf MaskedtxtBox_KeyPress
        End If

        If colIndex = nCol_Quantità Or colIndex = ncol_PrzIvaEscl Or colIndex = ncol_PrzIvaIncl Then

            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_KeyPress
            ' Clears txtDgModifica when a quantity or price edit starts.
            txtDgModifica.Text = vbNullString
        ElseIf colIndex = nCol_Sconto1 Or colIndex = nCol_Sconto2 Or colIndex = nCol_Sconto3 Then
            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_sconti_KeyPress
        End If

        ' Both lot date columns clear txtDataScadenza; MaskedtxtBox_KeyPress then copies the cell
        ' text into it on each key.
        If colIndex = ncol_DataScadLotto Then
            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf MaskedtxtBox_KeyPress
            txtDataScadenza.Text = ""
        End If
        If colIndex = nCol_DataProdLotto Then
            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf MaskedtxtBox_KeyPress
            txtDataScadenza.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Key filter for the lot expiry and production date cells: only digits, "/", backspace and
    ''' Ctrl+X are kept, and anything else becomes character zero. For example "a" or "-" is
    ''' dropped, while "1" and "/" in "12/" pass.
    ''' </summary>
    Private Sub MaskedtxtBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Dim currentCell As DataGridViewCell
        currentCell = dgDettagli.CurrentCell

        Dim colIndex As Integer
        Dim rowIndex As Integer

        ' Which column is being edited comes from the grid's current cell, since the sender is
        ' only the editing text box.
        colIndex = currentCell.ColumnIndex
        rowIndex = currentCell.RowIndex

        Dim txtBox As TextBox
        txtBox = DirectCast(sender, TextBox)
        AddHandler txtBox.KeyPress, AddressOf MaskedtxtBox_KeyPress

        Dim keyAscii As Short = CShort(Asc(e.KeyChar))

        If colIndex = ncol_DataScadLotto Then

            ' The box copy is made before this key is applied, so txtDataScadenza trails the cell
            ' by the key being typed.
            txtDataScadenza.Text = txtBox.Text
            If keyAscii < 48 And keyAscii <> 24 And
            keyAscii <> 8 And e.KeyChar <> "/" Then
                keyAscii = 0
            Else
                If keyAscii > 57 Then
                    keyAscii = 0
                End If
            End If
            e.KeyChar = Chr(keyAscii)
        End If
        ' The production date column uses the same key rule as the expiry column.
        If colIndex = nCol_DataProdLotto Then

            txtDataScadenza.Text = txtBox.Text
            If keyAscii < 48 And keyAscii <> 24 And
            keyAscii <> 8 And e.KeyChar <> "/" Then
                keyAscii = 0
            Else
                If keyAscii > 57 Then
                    keyAscii = 0
                End If
            End If
            e.KeyChar = Chr(keyAscii)
        End If

        RemoveHandler txtBox.KeyPress, AddressOf MaskedtxtBox_KeyPress

    End Sub
End Class
