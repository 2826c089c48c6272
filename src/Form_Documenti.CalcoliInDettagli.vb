Imports System.Windows.Forms
Imports System.Drawing.Printing

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the user leaves an edited detail cell. It first rewrites the row's VAT, price-list
    ''' and account-type ids as Integers and refreshes the VAT description. It then cleans the value
    ''' of the edited column, writes it back as a number and calls CalcoliInDettagli to recompute
    ''' the row and the document totals. Price edits keep PrzUnit4dec, PrzIvaEscl and PrzIvaIncl
    ''' consistent with each other.
    ''' </summary>
    Private Sub dgDettagli_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDettagli.CellEndEdit
        ' Any exception in the handler is caught and shown to the user. A value that cannot be
        ' converted stops the remaining steps of this edit with a message, and cells written before
        ' that point keep their new values.
        Try
            ' Row and column come from the grid's CurrentCell, not from e. Every later branch
            ' tests nCol against the column index fields.
            Dim currentCell As DataGridViewCell = dgDettagli.CurrentCell
            Dim nCol As Integer = currentCell.ColumnIndex
            Dim nRow As Integer = currentCell.RowIndex
            Dim dblQta As Decimal
            Dim dblPrzUnit4dec As Decimal
            Dim dblPrzIvaIncl As Decimal
            Dim dblSconto1 As Decimal
            Dim dblSconto2 As Decimal
            Dim dblSconto3 As Decimal

            Dim IntIDCodIva As Integer
            ' CInt turns a Nothing cell into 0. Writing the result back makes the cell hold an
            ' Integer from now on, so later numeric reads of it convert cleanly.
            IntIDCodIva = CInt(dgDettagli.Item(nCol_IDCodIva, nRow).Value)
            dgDettagli.Item(nCol_IDCodIva, nRow).Value = IntIDCodIva

            ' A rate id of 0 means no rate has been chosen, so the rate column shows a prompt
            ' instead of a description. Any other id shows SQL_RicavaDescrIva's text followed by "
            ' (Apri...)".
            If IntIDCodIva = 0 Then
                dgDettagli.Item(nCol_AliquotaIVA, nRow).Value = "Selezionare Aliquota"
            Else
                dgDettagli.Item(nCol_AliquotaIVA, nRow).Value = SQL_RicavaDescrIva(IntIDCodIva).ToString & "  (" & "Apri..." & ")"

            End If

            ' Read by column name and used only by the lot-expiry step at the end of the handler.
            Dim codMagazzino As Integer = CInt(dgDettagli.Item("colIDMagazzino", nRow).Value)

            'correggo il listino
            Dim intListino As Integer = CInt(dgDettagli.Item(nCol_Listino, nRow).Value)
            ' Written back as an Integer, like the VAT id above.
            dgDettagli.Item(nCol_Listino, nRow).Value = intListino

            ' correggo il tipoconto
            Dim IntTipoConto As Integer = CInt(dgDettagli.Item(nCol_IDTipoConto, nRow).Value)
            ' Written back as an Integer. CalcoliInDettagli reads this id to decide whether a
            ' margin is computed.
            dgDettagli.Item(nCol_IDTipoConto, nRow).Value = IntTipoConto

            ' Quantity edit. An empty cell, a lone "," or a lone "-" counts as 0. Those are
            ' partial entries that the implicit conversion to Decimal would reject. Any other
            ' value is converted implicitly from the cell's Object to Decimal.
            If nCol = nCol_Quantità Then
                'correggo la quantità
                If VerificaLunghezzaNulla.Len2(currentCell.Value) = 0 Then
                    dblQta = 0
                Else
                    If currentCell.Value.ToString = "," Or currentCell.Value.ToString = "-" Then
                        dblQta = 0
                    Else
                        dblQta = dgDettagli.Item(nCol_Quantità, nRow).Value
                    End If
                End If
                ' Storing the Decimal replaces the typed text, so later reads of the quantity see
                ' a number.
                dgDettagli.Item(nCol_Quantità, nRow).Value = dblQta
                ' Recomputes this row, then the document totals and the payment instalments.
                CalcoliInDettagli(nRow)
            ElseIf nCol = ncol_NumColli Then
                ' Dots are turned into commas, so "2.5" becomes "2,5" and matches the other
                ' numeric entries. A lone "." therefore also ends up as ",".
                If Not VerificaLunghezzaNulla.Len2(currentCell.Value) = 0 Then
                    currentCell.Value = currentCell.Value.ToString.Replace(".", ",")
                    If currentCell.Value = "," Then
                    Else
                        Dim dBl As Single
                        dBl = dgDettagli.Item(ncol_NumColli, nRow).Value
                    End If
                End If
                ' Called after every package-count edit, including an empty one.
                CalcNumColli()

            ElseIf nCol = nCol_PrzIvaEscl Then
                'correggo il prezzo senza iva
                If VerificaLunghezzaNulla.Len2(currentCell.Value) = 0 Then
                    ' Empty, "," and "-" give a net price of 0, as with the quantity.
                    dblPrzUnit4dec = 0
                Else
                    If currentCell.Value.ToString = "," Or currentCell.Value.ToString = "-" Then
                        dblPrzUnit4dec = 0
                    Else
                        dblPrzUnit4dec = dgDettagli.Item(nCol_PrzIvaEscl, nRow).Value
                    End If
                End If
                ' The cleaned net price goes first into PrzUnit4dec, the full-precision price
                ' column. It is then read back from that cell, so the gross price is derived from
                ' exactly what PrzUnit4dec now holds.
                dgDettagli.Item(nCol_PrzUnit4dec, nRow).Value = dblPrzUnit4dec

                'aggiorno come prima colonna il prezzo 4 decimali
                dblPrzUnit4dec = dgDettagli.Item(nCol_PrzUnit4dec, nRow).Value
                ' The VAT-inclusive price is recomputed from the net price and the row's rate id
                ' through CalcoloIVA.
                dgDettagli.Item(ncol_PrzIvaIncl, nRow).Value = CalcoloIVA(dblPrzUnit4dec, IntIDCodIva)

                'riporto comunque indietro il valore del prezzo senza iva se questo fosse
                'stato modificato
                dgDettagli.Item(nCol_PrzIvaEscl, nRow).Value = dblPrzUnit4dec

                ' The net price cell was written back with the cleaned value before this call, so
                ' the recompute reads a number, not the raw entry.
                CalcoliInDettagli(nRow)



            ElseIf nCol = ncol_PrzIvaIncl Then
                'RISCHIO DI INCASINARE TUTTO SE MI TOCCA ANCHE QUELLA COLONNA
                If VerificaLunghezzaNulla.Len2(currentCell.Value) = 0 Then
                    ' Reverse of the net branch. The user typed a VAT-inclusive price, and empty,
                    ' "," or "-" count as 0.
                    dblPrzIvaIncl = 0
                Else
                    If currentCell.Value.ToString = "," Or currentCell.Value.ToString = "-" Then
                        dblPrzIvaIncl = 0
                    Else
                        dblPrzIvaIncl = dgDettagli.Item(ncol_PrzIvaIncl, nRow).Value
                    End If
                End If

                ' scorporoIVA removes VAT from the entered gross price using the row's rate id.
                ' Despite its name, prezzoIvato holds the resulting net price.
                Dim prezzoIvato As Decimal = scorporoIVA(dblPrzIvaIncl, IntIDCodIva)
                ' PrzUnit4dec keeps the unrounded net value.
                dgDettagli.Item(nCol_PrzUnit4dec, nRow).Value = prezzoIvato
                ' The visible net column gets FormatNumber's text, rounded to SQL_intNumDecPrz
                ' decimals. The net column and PrzUnit4dec can therefore differ in their last
                ' digits.
                dgDettagli.Item(nCol_PrzIvaEscl, nRow).Value = FormatNumber(prezzoIvato, SQL_intNumDecPrz)
                'riporto comunque indietro il valore del prezzo ivato se fosse
                'stato modificato
                dgDettagli.Item(ncol_PrzIvaIncl, nRow).Value = dblPrzIvaIncl
                ' In VAT-inclusive mode the recompute starts from the gross price written back
                ' just above.
                CalcoliInDettagli(nRow)
            ElseIf nCol = nCol_Sconto1 Then
                'correggo lo sconto 1
                If VerificaLunghezzaNulla.Len2(currentCell.Value) = 0 Then
                    dblSconto1 = 0
                Else
                    If currentCell.Value.ToString = "," Or currentCell.Value.ToString = "-" Then
                        dblSconto1 = 0
                    Else
                        dblSconto1 = dgDettagli.Item(nCol_Sconto1, nRow).Value
                    End If
                End If
                ' The three discount columns follow the same clean-and-write-back pattern.
                ' CalcoliInDettagli applies them in cascade, not as a sum.
                dgDettagli.Item(nCol_Sconto1, nRow).Value = dblSconto1
                CalcoliInDettagli(nRow)


            ElseIf nCol = nCol_Sconto2 Then
                'correggo lo sconto 2
                If VerificaLunghezzaNulla.Len2(currentCell.Value) = 0 Then
                    dblSconto2 = 0
                Else
                    If currentCell.Value.ToString = "," Or currentCell.Value.ToString = "-" Then
                        dblSconto2 = 0
                    Else
                        dblSconto2 = dgDettagli.Item(nCol_Sconto2, nRow).Value
                    End If
                End If
                dgDettagli.Item(nCol_Sconto2, nRow).Value = dblSconto2
                CalcoliInDettagli(nRow)

            ElseIf nCol = nCol_Sconto3 Then
                'correggo lo sconto 3
                If VerificaLunghezzaNulla.Len2(currentCell.Value) = 0 Then
                    dblSconto3 = 0
                Else
                    If currentCell.Value.ToString = "," Or currentCell.Value.ToString = "-" Then
                        dblSconto3 = 0
                    Else
                        dblSconto3 = dgDettagli.Item(nCol_Sconto3, nRow).Value
                    End If
                End If
                dgDettagli.Item(nCol_Sconto3, nRow).Value = dblSconto3
                CalcoliInDettagli(nRow)

            End If

            ' This check sits outside the If chain above, so it runs after an edit to the
            ' lot-expiry column whatever happened before.
            If nCol = ncol_DataScadLotto Then
                ' When verificaInsDataScadenzaLottoSuRiga returns False, the lot-expiry form
                ' opens. It receives the article, article type, document type, warehouse, lot
                ' serial and row index, so its result can be tied to this row.
                If Not verificaInsDataScadenzaLottoSuRiga(nRow) Then
                    Dim pIDArt As Integer = dgDettagli.Item(nCol_IDarticolo, nRow).Value
                    Dim pIDTipoArt As Integer = dgDettagli.Item(ncol_IDTipologiaArt, nRow).Value
                    Dim pSerialeLotto As String = dgDettagli.Item(ncol_SerialeLotto, nRow).Value
                    AperturaForm.visInsDataScadLotto(Me, pIDArt, pIDTipoArt, intTipoDocumento, codMagazzino, pSerialeLotto, nRow, "DataScadenza")

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes one detail row. It cleans quantity and discounts, then works out net amount, VAT
    ''' and gross for the active price mode and writes them to the total columns. It updates the
    ''' quantity still to deliver on DDTs and supplier orders, and the margin over purchase cost for
    ''' rows with an account type. Finally it refreshes the document totals and the payments. It is
    ''' called after each cell edit and, for every row, when the price mode is switched.
    ''' </summary>
    Sub CalcoliInDettagli(ByVal numRiga As Integer)
        'serve ad effettuare i calcoli a livello di ogni riga
        '----------------------------------------------------
        Dim IntIDArticolo As Integer
        Dim IntIDCodIva As Integer

        Dim dblQta As Decimal
        Dim dblPrezzoSenzaIva As Decimal
        Dim dblSconto1 As Decimal
        Dim dblSconto2 As Decimal
        Dim dblSconto3 As Decimal


        IntIDArticolo = dgDettagli.Item(nCol_IDarticolo, numRiga).Value
        IntIDCodIva = Convert.ToInt32(dgDettagli.Item(nCol_IDCodIva, numRiga).Value)
        ' An empty quantity becomes 0 and 0 is written to the cell. A lone "," or "-" is read as 0
        ' but left in the cell unchanged.
        If VerificaLunghezzaNulla.Len2(dgDettagli.Item(nCol_Quantità, numRiga).Value) <> 0 Then
            If dgDettagli.Item(nCol_Quantità, numRiga).Value.ToString = "," Then
                dblQta = 0
            ElseIf dgDettagli.Item(nCol_Quantità, numRiga).Value.ToString = "-" Then
                dblQta = 0
            Else
                dblQta = dgDettagli.Item(nCol_Quantità, numRiga).Value
            End If
        Else
            dblQta = 0
            dgDettagli.Item(nCol_Quantità, numRiga).Value = dblQta
        End If

        ' Discounts are cleaned the same way. An empty discount is stored as 0, so the margin
        ' calculation below reads a number.
        If VerificaLunghezzaNulla.Len2(dgDettagli.Item(nCol_Sconto1, numRiga).Value) <> 0 Then
            If dgDettagli.Item(nCol_Sconto1, numRiga).Value.ToString = "," Then
                dblSconto1 = 0
            ElseIf dgDettagli.Item(nCol_Sconto1, numRiga).Value.ToString = "-" Then
                dblSconto1 = 0
            Else
                dblSconto1 = dgDettagli.Item(nCol_Sconto1, numRiga).Value
            End If
        Else
            dblSconto1 = 0
            dgDettagli.Item(nCol_Sconto1, numRiga).Value = dblSconto1
        End If

        If VerificaLunghezzaNulla.Len2(dgDettagli.Item(nCol_Sconto2, numRiga).Value) <> 0 Then
            If dgDettagli.Item(nCol_Sconto2, numRiga).Value.ToString = "," Then
                dblSconto2 = 0
            ElseIf dgDettagli.Item(nCol_Sconto2, numRiga).Value.ToString = "-" Then
                dblSconto2 = 0
            Else
                dblSconto2 = dgDettagli.Item(nCol_Sconto2, numRiga).Value
            End If
        Else
            dblSconto2 = 0
            dgDettagli.Item(nCol_Sconto2, numRiga).Value = dblSconto2
        End If

        If VerificaLunghezzaNulla.Len2(dgDettagli.Item(nCol_Sconto3, numRiga).Value) <> 0 Then
            If dgDettagli.Item(nCol_Sconto3, numRiga).Value.ToString = "," Then
                dblSconto3 = 0
            ElseIf dgDettagli.Item(nCol_Sconto3, numRiga).Value.ToString = "-" Then
                dblSconto3 = 0
            Else
                dblSconto3 = dgDettagli.Item(nCol_Sconto3, numRiga).Value
            End If
        Else
            dblSconto3 = 0
            dgDettagli.Item(nCol_Sconto3, numRiga).Value = dblSconto3
        End If

        'ATTENZIONE....
        dblPrezzoSenzaIva = dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value
        ' The net price is read from the visible net column. After a gross-price edit that cell
        ' holds FormatNumber's rounded text, which is converted back to Decimal here.
        Dim ImportoXRiga, ImpostaXRiga, ImportoTotaleredditoXRiga As Decimal

        ' Net mode. Discounts apply to the net unit price and VAT is added afterwards. Example:
        ' price 100, quantity 2, discounts 10, 5 and 0 give 100, then 90, then 85.5, then 85.5.
        ' The line total is 171. With a rate of 22 from SQL_RicavaAliqIva, VAT is 171 × 22 / 100 =
        ' 37.62, and the gross total is 208.62.
        If Not opzInsPrzIvato.Checked Then
            'IMPONIBILE DELLA RIGA
            dgDettagli.Item(nCol_PrzUnit4dec, numRiga).Value = dblPrezzoSenzaIva
            ImportoXRiga = CalcImportXQtaESconti(dblPrezzoSenzaIva, dblQta, dblSconto1, dblSconto2, dblSconto3, 0, 0)
            'IMPOSTA DELLA RIGA
            ImpostaXRiga = CalcImpostaRiga(IntIDCodIva, ImportoXRiga)
            'IMPONIBILE + IMPOSTA
            ImportoTotaleredditoXRiga = CalcImportoTotaleRiga(ImportoXRiga, ImpostaXRiga)

        Else

            ' VAT-inclusive mode. Quantity and discounts apply to the gross unit price. VAT is
            ' then stripped from the line total, and the tax is taken as the difference, so net
            ' plus tax always equals the gross total exactly. Example: gross 122, quantity 1,
            ' discount 10 give a gross total of 109.8 before scorporoIVA.
            Dim importoIvato As Decimal = dgDettagli.Item(ncol_PrzIvaIncl, numRiga).Value
            ImportoTotaleredditoXRiga = CalcImportXQtaESconti(importoIvato, dblQta, dblSconto1, dblSconto2, dblSconto3, 0, 0)
            ImportoXRiga = scorporoIVA(ImportoTotaleredditoXRiga, IntIDCodIva)
            ImpostaXRiga = ImportoTotaleredditoXRiga - ImportoXRiga


        End If

        ' TotImponibile and Importo both receive the net line amount, and ImportoIvato receives
        ' the gross total. SelezionaIvatoNonIvato decides which of Importo and ImportoIvato is
        ' visible.
        dgDettagli.Item(nCol_TotImponibile, numRiga).Value = ImportoXRiga
        dgDettagli.Item(nCol_TotImposta, numRiga).Value = ImpostaXRiga
        dgDettagli.Item(nCol_Importo, numRiga).Value = ImportoXRiga
        dgDettagli.Item(ncol_ImportoIvato, numRiga).Value = ImportoTotaleredditoXRiga


        'Gestione della quantità da consegnare (solo per ordini e ddt)
        '-----------------------------------------------------------
        If intTipoDocumento = enumTipoDocumento.DDT Or intTipoDocumento = enumTipoDocumento.ordine_fornitore Then
            Dim SngQtaConsegn As Single = dgDettagli.Item(ncol_QtaConsegnata, numRiga).Value
            Dim sngQtaDaConsegnare As Single = dblQta - SngQtaConsegn
            dgDettagli.Item(ncol_QtaDaConsegnare, numRiga).Value = sngQtaDaConsegnare
        End If

        ' The margin step re-reads the net price from its cell and takes the discounts already
        ' read, so a lone "," or "-" still left in a discount cell counts as 0 here too.
        Dim prezzoNetto As Decimal = dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value
        Dim sconto1 As Decimal = dblSconto1
        Dim sconto2 As Decimal = dblSconto2
        Dim sconto3 As Decimal = dblSconto3

        'potrebbe essere anche qualcos'altro
        Dim IntTipoConto As Integer
        ' A DBNull account type counts as 0.
        If Not IsDBNull(dgDettagli.Item(nCol_IDTipoConto, numRiga).Value) Then
            IntTipoConto = dgDettagli.Item(nCol_IDTipoConto, numRiga).Value
        Else
            IntTipoConto = 0
        End If

        ' Only rows with a non-zero account type get a margin. For the others, TotImponibileRicavo
        ' keeps whatever it held.
        If Not IntTipoConto = 0 Then
            'non è un conto

            'applico sul risultato l'eventuale scconto

            Dim prezzoAcquisto As Decimal
            If Not IsDBNull(dgDettagli.Item("prezzoAcquisto", numRiga).Value) Then
                prezzoAcquisto = dgDettagli.Item("prezzoAcquisto", numRiga).Value
            Else
                prezzoAcquisto = 0
            End If
            ' The purchase cost is multiplied by the quantity but never discounted. Example: net
            ' 100, quantity 2, discounts 10 and 5 give 171 of sales. A purchase price of 60 costs
            ' 120, so the margin is 51, written as text with SQL_intNumDecPrz decimals.
            Dim costoDellaMerce As Decimal = prezzoAcquisto * dblQta
            Dim costo As Decimal = CalcImportXQtaESconti(prezzoNetto, dblQta, sconto1, sconto2, sconto3, 0, 0) - costoDellaMerce
            dgDettagli.Item("TotImponibileRicavo", numRiga).Value = FormatNumber(costo, SQL_intNumDecPrz)
        End If
        ' The document totals run after this row's cells are final, so they include the new
        ' values. Registra then decides between rebuilding the instalment collection and only
        ' recomputing the payment balance.
        CalcoloTotali()

        If Registra Then
            InserisciRateInCollection(False, False)
        Else
            RicalcolaSaldoPagamenti()
        End If

    End Sub

    ''' <summary>
    ''' Applies up to five percentage discounts in cascade, each to the price already reduced by the
    ''' previous one, then multiplies by the quantity. Discounts of 10 and 10 leave 81% of the
    ''' price, not 80%. A 0 discount leaves the price unchanged, so callers here pass 0 for the last
    ''' two slots. A discount of 100 gives zero, and a negative discount raises the price.
    ''' </summary>
    Public Function CalcImportXQtaESconti(ByVal przUnitario As Decimal, _
                                         ByVal qta As Decimal, _
                                         ByVal valSc1 As Decimal, _
                                         ByVal valsc2 As Decimal, _
                                         ByVal valsc3 As Decimal, _
                                         ByVal valsc4 As Decimal, _
                                         ByVal valsc5 As Decimal) As Decimal


        'applico lo sconto
        '------------------
        Dim PrzUnitScontato1, PrzUnitScontato2, PrzUnitScontato3, PrzUnitScontato4, PrzUnitScontato5 As Decimal
        PrzUnitScontato1 = przUnitario - ((przUnitario * valSc1) / 100)
        PrzUnitScontato2 = PrzUnitScontato1 - ((PrzUnitScontato1 * valsc2 / 100))
        PrzUnitScontato3 = PrzUnitScontato2 - ((PrzUnitScontato2 * valsc3 / 100))
        PrzUnitScontato4 = PrzUnitScontato3 - ((PrzUnitScontato3 * valsc4 / 100))
        PrzUnitScontato5 = PrzUnitScontato4 - ((PrzUnitScontato4 * valsc5 / 100))

        ' No rounding is applied. The result keeps full Decimal precision, and rounding happens
        ' only where FormatNumber is used.
        CalcImportXQtaESconti = qta * PrzUnitScontato5

    End Function

    ''' <summary>
    ''' VAT on a net line amount. SQL_RicavaAliqIva returns the rate as a percentage, and the tax is
    ''' amount × rate / 100, unrounded. Example: 171 at a rate of 22 gives 37.62.
    ''' </summary>
    Public Function CalcImpostaRiga(ByVal IntIDCodIva As Integer, ByVal valImponibileRiga As Decimal) As Decimal

        'Applichiamo l'iva della riga
        '---------------------------------
        Dim dblValIvaRiga As Decimal

        valImponibileRiga = valImponibileRiga
        dblValIvaRiga = SQL_RicavaAliqIva(IntIDCodIva)

        CalcImpostaRiga = (valImponibileRiga * dblValIvaRiga) / 100

    End Function

    ''' <summary>
    ''' Gross line total in net mode: the net amount plus the tax from CalcImpostaRiga.
    ''' </summary>
    Public Function CalcImportoTotaleRiga(ByVal valImponibileRiga As Decimal, ByVal valImpostaRiga As Decimal) As Decimal

        'provvedo a sommare le varie colonne
        '------------------------------------
        CalcImportoTotaleRiga = valImponibileRiga + valImpostaRiga

    End Function

    ''' <summary>
    ''' The columns are switched first, then every row is recomputed. The line totals then come from
    ''' the price column of the newly selected mode.
    ''' </summary>
    Private Sub opzInsPrzIvato_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opzInsPrzIvato.Click
        'inserimento nel pannello centrale alto del prezzo SENZA iva o IVATO (A seconda della modalità selezionata sul form)

        SelezionaIvatoNonIvato()
        For ij As Integer = 0 To dgDettagli.RowCount - 1
            CalcoliInDettagli(ij)
        Next

    End Sub

    ''' <summary>
    ''' Shows either the VAT-inclusive or the net set of price and amount columns, with the matching
    ''' price entry box and label. The purchase-price pair is swapped only when at least one of the
    ''' two is already visible, so a grid that hides both keeps them hidden. The entry box that
    ''' becomes visible is reformatted: empty text becomes 0, shown with SQL_intNumDecPrz decimals.
    ''' </summary>
    Public Sub SelezionaIvatoNonIvato()

        Dim przUnitario As Decimal
        If opzInsPrzIvato.Checked Then
            dgDettagli.Columns.Item(ncol_PrzIvaIncl).Visible = True
            dgDettagli.Columns.Item(nCol_PrzIvaEscl).Visible = False

            dgDettagli.Columns.Item(ncol_ImportoIvato).Visible = True
            dgDettagli.Columns.Item(nCol_Importo).Visible = False

            If Not (dgDettagli.Columns.Item(ncol_przAcquistoIvato).Visible = False And dgDettagli.Columns.Item(nCol_prezzoAcquisto).Visible = False) Then
                dgDettagli.Columns.Item(ncol_przAcquistoIvato).Visible = True
                dgDettagli.Columns.Item(nCol_prezzoAcquisto).Visible = False
            End If

            lblPrezzo.Text = "Prezzo ivato"
            txtPrezzoIvato.Visible = True
            txtPrezzo.Visible = False
            If VerificaLunghezzaNulla.Len2(txtPrezzoIvato.Text) = 0 Then
                przUnitario = 0
            Else
                ' The box text is converted implicitly to Decimal. Text that does not convert
                ' raises an exception to the caller, because this method has no Try.
                przUnitario = txtPrezzoIvato.Text
            End If

            txtPrezzoIvato.Text = FormatNumber(przUnitario, SQL_intNumDecPrz)

        Else
            dgDettagli.Columns.Item(ncol_PrzIvaIncl).Visible = False
            dgDettagli.Columns.Item(nCol_PrzIvaEscl).Visible = True

            dgDettagli.Columns.Item(ncol_ImportoIvato).Visible = False
            dgDettagli.Columns.Item(nCol_Importo).Visible = True

            If Not (dgDettagli.Columns.Item(ncol_przAcquistoIvato).Visible = False And dgDettagli.Columns.Item(nCol_prezzoAcquisto).Visible = False) Then
                dgDettagli.Columns.Item(ncol_przAcquistoIvato).Visible = False
                dgDettagli.Columns.Item(nCol_prezzoAcquisto).Visible = True
            End If

            lblPrezzo.Text = "Prezzo"
            txtPrezzoIvato.Visible = False
            txtPrezzo.Visible = True
            If VerificaLunghezzaNulla.Len2(txtPrezzo.Text) = 0 Then
                przUnitario = 0
            Else
                przUnitario = txtPrezzo.Text
            End If
            ' Example: "12,5" with SQL_intNumDecPrz = 2 is shown again as 12.50 in the current
            ' culture's number format.
            txtPrezzo.Text = FormatNumber(przUnitario, SQL_intNumDecPrz)

        End If

    End Sub

    Private Sub opzStampaSchedaTrasporto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opzStampaSchedaTrasporto.Click
        'permette di abilitare o disabilitare le opzioni relative alle schede di trasporto
        AbilitaDisabilitaSkrasporti()
    End Sub

    ''' <summary>
    ''' The transport-sheet panel and its report notice label are shown together while the checkbox
    ''' is ticked and hidden together otherwise.
    ''' </summary>
    Public Sub AbilitaDisabilitaSkrasporti()

        If opzStampaSchedaTrasporto.Checked Then
            lblAvvisoTipoReport.Visible = True
            panSkTrasporto.Visible = True

        Else
            lblAvvisoTipoReport.Visible = False
            panSkTrasporto.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the carrier picker and copies the chosen carrier into the transport fields. The
    ''' selection comes back only through intElementoSel, so it is reset to 0 before the picker
    ''' opens, and an earlier choice cannot be taken for a new one. The current field texts are
    ''' saved first.
    ''' </summary>
    Private Sub btnVettore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVettore.Click

        Try
            intElementoSel = 0
            Dim varVettore As String = Trim(txtVettore.Text)
            Dim varIndirizzoCommittente As String = Trim(txtIndirizzoVettore.Text)
            Dim varComuneVettore As String = Trim(txtComuneVettore.Text)
            Dim varCapVettore As String = Trim(txtCapVettore.Text)
            Dim varProvinciaVettore As String = Trim(txtProvinciaVettore.Text)
            Dim varTelVettore As String = Trim(txtTelVettore.Text)
            Dim varPivaVettore As String = Trim(txtPivaVettore.Text)
            AperturaForm.ApriVettore(Me, Nothing)
            ' A 0 means nothing was chosen. The saved texts are put back, so the fields end up as
            ' they were before the picker opened.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                txtVettore.Text = varVettore
                txtIndirizzoVettore.Text = varIndirizzoCommittente
                txtComuneVettore.Text = varComuneVettore
                txtCapVettore.Text = varCapVettore
                txtProvinciaVettore.Text = varProvinciaVettore
                txtTelVettore.Text = varTelVettore
                txtPivaVettore.Text = varPivaVettore
                Exit Sub
            End If

            ' Each row of the carrier dataset overwrites all seven fields, so with several rows
            ' the last one wins, and with none the fields keep their current text. A DBNull column
            ' is written as empty text; any other error is shown to the user.
            Dim DscAna As DataSet = SQL_DSAnagraficaVettore(intElementoSel, enumTipologiaAnagrafica.vettore)
            Dim intRighe As Integer = DscAna.Tables(0).Rows.Count - 1

            For k As Integer = 0 To intRighe
                txtVettore.Text = DscAna.Tables(0).Rows(k).Item("DescrizioneNominativo").ToString
                txtIndirizzoVettore.Text = DscAna.Tables(0).Rows(k).Item("Indirizzo").ToString
                txtComuneVettore.Text = DscAna.Tables(0).Rows(k).Item("Città").ToString
                txtCapVettore.Text = DscAna.Tables(0).Rows(k).Item("Cap").ToString
                txtProvinciaVettore.Text = DscAna.Tables(0).Rows(k).Item("Provincia").ToString
                txtTelVettore.Text = DscAna.Tables(0).Rows(k).Item("Telefono").ToString
                txtPivaVettore.Text = DscAna.Tables(0).Rows(k).Item("Piva").ToString
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Same copy as in btnVettore_Click, but for a carrier id already known and without the picker.
    ''' A DBNull column is written as empty text. There is no Try here, so a missing table raises
    ''' an exception to the caller.
    ''' </summary>
    Public Sub CaricaDatiVettore(ByVal intIDVettore As Integer)

        Dim DscAna As DataSet = SQL_DSAnagraficaVettore(intIDVettore, enumTipologiaAnagrafica.vettore)
        Dim intRighe As Integer = DscAna.Tables(0).Rows.Count - 1


        For k As Integer = 0 To intRighe
            txtVettore.Text = DscAna.Tables(0).Rows(k).Item("DescrizioneNominativo").ToString
            txtIndirizzoVettore.Text = DscAna.Tables(0).Rows(k).Item("Indirizzo").ToString
            txtComuneVettore.Text = DscAna.Tables(0).Rows(k).Item("Città").ToString
            txtCapVettore.Text = DscAna.Tables(0).Rows(k).Item("Cap").ToString
            txtProvinciaVettore.Text = DscAna.Tables(0).Rows(k).Item("Provincia").ToString
            txtTelVettore.Text = DscAna.Tables(0).Rows(k).Item("Telefono").ToString
            txtPivaVettore.Text = DscAna.Tables(0).Rows(k).Item("Piva").ToString
        Next

    End Sub

    ''' <summary>
    ''' Every transport text box uses the same pair of handlers: YellowColor on entry and AliceBlue
    ''' on leaving. This covers the carrier, principal and loader boxes, so the focused box stands
    ''' out.
    ''' </summary>
    Private Sub txtVettore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVettore.GotFocus
        YellowColor(txtVettore)
    End Sub

    Private Sub txtVettore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVettore.LostFocus
        txtVettore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtIndirizzoVettore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoVettore.GotFocus
        YellowColor(txtIndirizzoVettore)
    End Sub

    Private Sub txtIndirizzoVettore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoVettore.LostFocus
        txtIndirizzoVettore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtComuneVettore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComuneVettore.GotFocus
        YellowColor(txtComuneVettore)
    End Sub

    Private Sub txtComuneVettore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComuneVettore.LostFocus
        txtComuneVettore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtCapVettore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCapVettore.GotFocus
        YellowColor(txtCapVettore)
    End Sub

    Private Sub txtCapVettore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCapVettore.LostFocus
        txtCapVettore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtProvinciaVettore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvinciaVettore.GotFocus
        YellowColor(txtProvinciaVettore)
    End Sub

    Private Sub txtProvinciaVettore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvinciaVettore.LostFocus
        txtProvinciaVettore.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtPivaVettore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPivaVettore.GotFocus
        YellowColor(txtPivaVettore)
    End Sub

    Private Sub txtPivaVettore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPivaVettore.LostFocus
        txtPivaVettore.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtTelVettore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelVettore.GotFocus
        YellowColor(txtTelVettore)
    End Sub

    Private Sub txtTelVettore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelVettore.LostFocus
        txtTelVettore.BackColor = Color.AliceBlue
    End Sub
    '******* Committente
    Private Sub txtRagSocCommittente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSocCommittente.GotFocus
        ' The principal's boxes repeat the carrier's highlight pair.
        YellowColor(txtRagSocCommittente)
    End Sub

    Private Sub txtRagSocCommittente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSocCommittente.LostFocus
        txtRagSocCommittente.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtIndirizzoCommittente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoCommittente.GotFocus
        YellowColor(txtIndirizzoCommittente)
    End Sub

    Private Sub txtIndirizzoCommittente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoCommittente.LostFocus
        txtIndirizzoCommittente.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtCOmuneCommittente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOmuneCommittente.GotFocus
        YellowColor(txtCOmuneCommittente)
    End Sub

    Private Sub txtCOmuneCommittente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOmuneCommittente.LostFocus
        txtCOmuneCommittente.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtCapCommittente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCapCommittente.GotFocus
        YellowColor(txtCapCommittente)
    End Sub

    Private Sub txtCapCommittente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCapCommittente.LostFocus
        txtCapCommittente.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtProvCommittente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvCommittente.GotFocus
        YellowColor(txtProvCommittente)
    End Sub

    Private Sub txtProvCommittente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvCommittente.LostFocus
        txtProvCommittente.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtPivaCommittente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPivaCommittente.GotFocus
        YellowColor(txtPivaCommittente)
    End Sub

    Private Sub txtPivaCommittente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPivaCommittente.LostFocus
        txtPivaCommittente.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtTelCommittente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelCommittente.GotFocus
        YellowColor(txtTelCommittente)
    End Sub

    Private Sub txtTelCommittente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelCommittente.LostFocus
        txtTelCommittente.BackColor = Color.AliceBlue
    End Sub

    '******* Caricatore
    Private Sub txtRagSocCaricatore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSocCaricatore.GotFocus
        ' The loader's boxes use the same highlight on entry and reset to AliceBlue on leaving.
        YellowColor(txtRagSocCaricatore)
    End Sub

    Private Sub txtRagSocCaricatore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSocCaricatore.LostFocus
        txtRagSocCaricatore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtIndirizzoCaricatore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoCaricatore.GotFocus
        YellowColor(txtIndirizzoCaricatore)
    End Sub

    Private Sub txtIndirizzoCaricatore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoCaricatore.LostFocus
        txtIndirizzoCaricatore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtComuneCaricatore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComuneCaricatore.GotFocus
        YellowColor(txtComuneCaricatore)
    End Sub

    Private Sub txtComuneCaricatore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComuneCaricatore.LostFocus
        txtComuneCaricatore.BackColor = Color.AliceBlue
    End Sub

    ''' <summary>
    ''' The loader's postcode box is highlighted on entry through YellowColor, like the other
    ''' transport boxes.
    ''' </summary>
    Private Sub txtCapCaricatore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCapCaricatore.GotFocus
        YellowColor(txtCapCaricatore)
    End Sub


End Class
