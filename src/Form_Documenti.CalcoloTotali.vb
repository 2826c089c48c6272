Imports System.Resources
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ' Variabili numero di colonna Datagrid dgDettagli

    ''' <summary>
    ''' Recomputes every document total from the grid rows and the expense, discount and withholding
    ''' boxes, then writes the results to the totals controls. Any exception, such as non-numeric
    ''' text in an input box or a null IDTipologiaArt cell, ends the method in the empty Catch, so
    ''' controls not yet written keep their previous values.
    ''' </summary>
    Public Sub CalcoloTotali()
        Try
            Dim TotSpeseAliquotaIva As Decimal
            Dim SpeseAliquota As Decimal
            Dim SpeseImporto As Decimal
            Dim IvatoRiga As Decimal
            Dim TotImponibileRiga As Decimal
            Dim TotCostoMerce As Decimal
            Dim TotImponibiliIvati As Decimal
            Dim TotImponibili, TotImposte, TotDocumento As Decimal
            Dim TotRicavo, TotPercRIcavo As Decimal
            Dim sngScontoTot, sngNettoAPagare, intRitAccontoSuImp As Decimal
            Dim TotQta As Single
            Dim x As Single
            Dim ID_CodIva, IDTipoConto As Integer
            Dim prezzoAcquisto As Decimal
            Dim AliquotaIva As Decimal
            Dim totImpBC As Decimal
            Dim totImposta As Decimal
            Dim TotVenduto As Decimal

            ' Empty expense text counts as zero; otherwise the text must parse as a decimal in the
            ' current culture.
            If Len2(txtImportoSpese.Text) = 0 Then
                SpeseImporto = 0
            Else
                SpeseImporto = Convert.ToDecimal(txtImportoSpese.Text)
            End If

            If Len2(txtAliqIvaSpesa.Text) = 0 Then
                SpeseAliquota = 0
            Else
                SpeseAliquota = Convert.ToDecimal(txtAliqIvaSpesa.Text)
            End If
            ' VAT on the expenses, e.g. 50 at 22 gives 50 * 22 / 100 = 11.
            TotSpeseAliquotaIva = SpeseImporto * SpeseAliquota / 100 'imposta

            If Len2(txtScontoTot.Text) = 0 Then
                sngScontoTot = 0
            Else
                ' Global discount as a percentage; it is applied only after the row loop.
                sngScontoTot = Convert.ToSingle(txtScontoTot.Text)
            End If


            ' Single pass over all grid rows that accumulates imponibile, computed VAT,
            ' VAT-inclusive amounts, cost, sold amount and quantity.
            For nome_campo = 0 To dgDettagli.RowCount - 1

                ' cerco se esiste l'aliquota iva per la riga corrente
                If IsDBNull(dgDettagli("IDCodIva", nome_campo).Value) = False Then
                    ID_CodIva = dgDettagli("IDCodIva", nome_campo).Value
                Else
                    ID_CodIva = 0
                End If

                ' cerco se esiste il costo per la riga corrente
                If IsDBNull(dgDettagli(nCol_IDTipoConto, nome_campo).Value) = False Then
                    IDTipoConto = dgDettagli(nCol_IDTipoConto, nome_campo).Value
                Else
                    IDTipoConto = 0
                End If

                ' Only rows with a nonzero IDTipoConto add to cost and sold amount, so the margin
                ' figures cover just those rows plus the expenses.
                If IDTipoConto <> 0 Then
                    If IsDBNull(dgDettagli(nCol_prezzoAcquisto, nome_campo).Value) = False Then
                        prezzoAcquisto = dgDettagli(nCol_prezzoAcquisto, nome_campo).Value
                    Else
                        prezzoAcquisto = 0
                    End If
                    Dim qtaCorr As Decimal
                    If IsDBNull(dgDettagli("Quantità", nome_campo).Value) = False Then
                        qtaCorr = dgDettagli("Quantità", nome_campo).Value
                    Else
                        qtaCorr = 0
                    End If
                    ' Cost is purchase price times quantity, e.g. 4 units at 12.50 add 50.00.
                    TotCostoMerce = TotCostoMerce + (prezzoAcquisto * qtaCorr)
                    ' Sold amount uses the row imponibile, before the global discount.
                    TotVenduto = CDec(TotVenduto + dgDettagli(nCol_TotImponibile, nome_campo).Value)
                End If

                ' cerco se esiste l'importo x la riga corrente
                If Len2(dgDettagli(nCol_TotImponibile, nome_campo).Value) Then
                    TotImponibileRiga = dgDettagli(nCol_TotImponibile, nome_campo).Value
                Else
                    TotImponibileRiga = 0
                End If

                totImpBC = TotImponibileRiga

                ' The value SQL_RicavaAliqIva returns for the row's code is used as a percentage.
                AliquotaIva = SQL_RicavaAliqIva(ID_CodIva)

                ' Row VAT is computed here, not read from the grid: 100.00 at 22 gives 22.00, left
                ' unrounded until the totals step.
                totImposta = (totImpBC * AliquotaIva) / 100

                ' cerco se esiste l'importo IVATO x la riga corrente
                If Len2(dgDettagli("ImportoIvato", nome_campo).Value) Then
                    IvatoRiga = dgDettagli("ImportoIvato", nome_campo).Value
                Else
                    IvatoRiga = 0
                End If

                ' This sum is used only in the price-including-VAT mode.
                TotImponibiliIvati = TotImponibiliIvati + IvatoRiga

                TotImponibili = TotImponibili + totImpBC
                TotImposte = TotImposte + totImposta


                ' Rows of types 5 and 99 are left out of the quantity total; every other row adds
                ' its Quantità.
                Dim tipoArt As Integer = dgDettagli("IDTipologiaArt", nome_campo).Value
                If tipoArt <> 5 And tipoArt <> 99 Then
                    x = dgDettagli("Quantità", nome_campo).Value
                Else
                    x = 0
                End If

                TotQta = TotQta + x

            Next

            ' Expenses count as sold with no cost. Example: sold 1000 and cost 700 give ricavo 300
            ' and 300 / 1000 * 100 = 30%.
            TotVenduto = TotVenduto + CDec(SpeseImporto)
            TotRicavo = TotVenduto - TotCostoMerce
            ' Avoids dividing by zero when nothing was sold.
            If TotVenduto <> 0 Then
                TotPercRIcavo = (TotRicavo / TotVenduto) * 100
            Else
                TotPercRIcavo = 0
            End If
            txtTotVenduto.Text = FormatNumber(TotVenduto, SQL_intNumDecTotDoc)
            txtTotCosto.Text = FormatNumber(TotCostoMerce, SQL_intNumDecTotDoc)
            txtTotRicavo.Text = FormatNumber(TotRicavo, SQL_intNumDecTotDoc)
            txtTotPercRIcavo.Text = FormatNumber(CDec(TotPercRIcavo), 2) & "%"


            ' The discount reduces the summed row imponibile and VAT but not the expenses or their
            ' VAT, which are added afterwards. Example with 10%: VAT 220 becomes 220 - 22 + 11 =
            ' 209.
            If sngScontoTot = 0 Then
                TotImposte = TotImposte + TotSpeseAliquotaIva
                TotImponibili = TotImponibili + SpeseImporto
            Else
                TotImposte = TotImposte - (TotImposte * (sngScontoTot / 100)) + TotSpeseAliquotaIva
                TotImponibili = TotImponibili - (TotImponibili * (sngScontoTot / 100)) + SpeseImporto
            End If

            ' VAT-excluded mode: the document total is imponibile plus VAT.
            If opzInsPrzIvato.Checked = False Then

                ' FormatNumber returns text that is converted back into Decimal, which rounds each
                ' part to SQL_intNumDecTotDoc decimals before they are added.
                TotImponibili = FormatNumber(TotImponibili, SQL_intNumDecTotDoc)
                TotImposte = FormatNumber(TotImposte, SQL_intNumDecTotDoc)

                TotDocumento = TotImponibili + TotImposte

                txtTotImponibile.Text = FormatNumber(TotImponibili, SQL_intNumDecTotDoc)
                txtTotIVA.Text = FormatNumber(TotImposte, SQL_intNumDecTotDoc)
                txtTotIvato.Text = FormatNumber(TotDocumento, SQL_intNumDecTotDoc)

            Else

                ' VAT-included mode starts from the ImportoIvato sum. Example: 1220 with 10%
                ' discount and expenses 50 at 22% gives 1220 - 122 + 11 + 50 = 1159.
                TotDocumento = TotImponibiliIvati

                TotDocumento = TotDocumento - ((TotDocumento * sngScontoTot) / 100) + TotSpeseAliquotaIva + SpeseImporto

                TotImponibili = FormatNumber(TotImponibili, SQL_intNumDecTotDoc)
                TotImposte = FormatNumber(TotImposte, SQL_intNumDecTotDoc)

                txtTotIvato.Text = FormatNumber(TotDocumento, SQL_intNumDecTotDoc)

                txtTotImponibile.Text = FormatNumber(TotImponibili, SQL_intNumDecTotDoc)
                ' Here the shown VAT is total minus imponibile rather than the summed row VAT, so
                ' the three boxes agree with each other.
                txtTotIVA.Text = FormatNumber(TotDocumento - TotImponibili, SQL_intNumDecTotDoc)

            End If

            ' Quantity uses SQL_intNumDecQta decimals, unlike the monetary totals.
            lblTotQta.Text = "Tot. Qtà: " & FormatNumber(TotQta, SQL_intNumDecQta)

            ' Withholding amount; empty text counts as zero, other text is converted implicitly to
            ' Decimal.
            If Len2(txtRitAccontoSuImp.Text) = 0 Then
                intRitAccontoSuImp = 0
            Else
                intRitAccontoSuImp = txtRitAccontoSuImp.Text
            End If

            ' With suspended VAT the VAT is also removed from what is due: total 1220, withholding
            ' 200 and VAT 220 give 1220 - 200 - 220 = 800. In price-including-VAT mode the amount
            ' removed is the summed row VAT, which can differ from the VAT box.
            If opzIvaSospesa.Checked = True Then
                sngNettoAPagare = TotDocumento - intRitAccontoSuImp

                sngNettoAPagare = sngNettoAPagare - TotImposte

                txtNettoAPagare.Text = FormatNumber(sngNettoAPagare, SQL_intNumDecTotDoc)
            Else
                sngNettoAPagare = TotDocumento - intRitAccontoSuImp

                txtNettoAPagare.Text = FormatNumber(sngNettoAPagare, SQL_intNumDecTotDoc)
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub del_noteFattV_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_noteFattV.LinkClicked
        Me.txtNoteGeneriche.Clear()
    End Sub

    Private Sub del_piePagFattv_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_piePagFattv.LinkClicked
        Me.cmbNotePieDiPagina.Clear()
    End Sub

    ''' <summary>
    ''' Returns False at the first row of type 2 or 3 whose lot cell holds a missing-value
    ''' placeholder, or whose type-2 expiry date fails VerificaInserimentoData. It then shows a
    ''' message, makes the lot columns visible and selects the offending cell. Rows with an empty
    ''' lot cell pass.
    ''' </summary>
    Public Function verificaInsDataScadenzaLotto() As Boolean

        ' Document types 4 to 7 pass without any row being checked.
        If intTipoDocumento = 4 Or intTipoDocumento = 5 Or intTipoDocumento = 6 Or intTipoDocumento = 7 Then
            Return True
        End If

        For n_Riga = 0 To Me.dgDettagli.RowCount - 1

            If dgDettagli(ncol_IDTipologiaArt, n_Riga).Value = 2 Or dgDettagli(ncol_IDTipologiaArt, n_Riga).Value = 3 Then
                ' Articolo
                If Len2(dgDettagli(ncol_SerialeLotto, n_Riga).Value) Then
                    ' The placeholder texts mark a row whose lot or serial number has not been
                    ' entered; the comparison is exact, case included.
                    If dgDettagli(ncol_SerialeLotto, n_Riga).Value.ToString = "Lotto mancante" Then
                        If intTipoDocumento = 4 Or intTipoDocumento = 5 Or intTipoDocumento = 6 Or intTipoDocumento = 7 Then
                            Return True
                        Else
                            MessageBoxAutoClose.Show("Lotto non inserito.", "attenzione")

                            ' Both lot columns are made visible so the cell selected next can be
                            ' seen.
                            Me.dgDettagli.Columns("SerialeLotto").Visible = True
                            Me.dgDettagli.Columns("DataScadLotto").Visible = True

                            Me.dgDettagli("SerialeLotto", n_Riga).Selected = True

                            Return False
                        End If

                    ElseIf dgDettagli(ncol_SerialeLotto, n_Riga).Value.ToString = "Seriale mancante" Then
                        If intTipoDocumento = 4 Or intTipoDocumento = 5 Or intTipoDocumento = 6 Or intTipoDocumento = 7 Then
                            Return True
                        Else
                            MessageBoxAutoClose.Show("Numero seriale non inserito.", "attenzione")

                            Me.dgDettagli.Columns("SerialeLotto").Visible = True
                            Me.dgDettagli.Columns("DataScadLotto").Visible = True

                            Me.dgDettagli("SerialeLotto", n_Riga).Selected = True

                            Return False
                        End If

                    Else
                        ' Only type 2 rows need an expiry date; a type 3 row passes once a real
                        ' value is present.
                        If dgDettagli(ncol_IDTipologiaArt, n_Riga).Value = 2 Then    ' lotto

                            If ver_InserimentoData.VerificaInserimentoData(dgDettagli(ncol_DataScadLotto, n_Riga).Value) = False Then

                                MessageBoxAutoClose.Show("Data Scadenza Lotto errata.", "attenzione")

                                Me.dgDettagli.Columns("SerialeLotto").Visible = True
                                Me.dgDettagli.Columns("DataScadLotto").Visible = True

                                Me.dgDettagli(ncol_DataScadLotto, n_Riga).Selected = True

                                Return False

                            End If
                        End If

                    End If  ' fine lotto 
                End If  ' cella vuota
            End If  ' fine articolo

        Next

        Return True ' è andato tutto bene

    End Function

    ''' <summary>
    ''' Unlocks the lot cells that apply to each row's article type: type 2 gets editable lot and
    ''' expiry, type 3 gets an editable lot only, and every other type has both locked and grey. A
    ''' null type cell throws here, because this method has no Try.
    ''' </summary>
    Public Sub FormattaDGCelleLottiEScadenze()

        For n_Riga = 0 To Me.dgDettagli.RowCount - 1

            Dim intIDTipologiaArt As Integer
            intIDTipologiaArt = dgDettagli(ncol_IDTipologiaArt, n_Riga).Value

            If intIDTipologiaArt = 2 Then ' lotto

                Me.dgDettagli.Rows(n_Riga).Cells(ncol_SerialeLotto).Style.BackColor = System.Drawing.Color.White
                Me.dgDettagli.Rows(n_Riga).Cells(ncol_SerialeLotto).ReadOnly = False

                Me.dgDettagli.Rows(n_Riga).Cells(ncol_DataScadLotto).Style.BackColor = System.Drawing.Color.White
                Me.dgDettagli.Rows(n_Riga).Cells(ncol_DataScadLotto).ReadOnly = False

            ElseIf intIDTipologiaArt = 3 Then

                Me.dgDettagli.Rows(n_Riga).Cells(ncol_SerialeLotto).Style.BackColor = System.Drawing.Color.White
                Me.dgDettagli.Rows(n_Riga).Cells(ncol_SerialeLotto).ReadOnly = False

                Me.dgDettagli.Rows(n_Riga).Cells(ncol_DataScadLotto).Style.BackColor = System.Drawing.Color.LightGray
                Me.dgDettagli.Rows(n_Riga).Cells(ncol_DataScadLotto).ReadOnly = True

            Else

                Me.dgDettagli.Rows(n_Riga).Cells(ncol_SerialeLotto).Style.BackColor = System.Drawing.Color.LightGray
                Me.dgDettagli.Rows(n_Riga).Cells(ncol_SerialeLotto).ReadOnly = True

                Me.dgDettagli.Rows(n_Riga).Cells(ncol_DataScadLotto).Style.BackColor = System.Drawing.Color.LightGray
                Me.dgDettagli.Rows(n_Riga).Cells(ncol_DataScadLotto).ReadOnly = True

            End If

        Next

    End Sub

    ''' <summary>
    ''' Locks the six computed amount and purchase-price columns on every row and shades them
    ''' Gainsboro; FormattaCellaPrezziEImporti does the same for a single row.
    ''' </summary>
    Public Sub FormattaDGCelleImporto()

        For n_Riga = 0 To Me.dgDettagli.RowCount - 1

            Me.dgDettagli.Rows(n_Riga).Cells(nCol_Importo).Style.BackColor = System.Drawing.Color.Gainsboro
            Me.dgDettagli.Rows(n_Riga).Cells(nCol_Importo).ReadOnly = True

            Me.dgDettagli.Rows(n_Riga).Cells(ncol_ImportoIvato).Style.BackColor = System.Drawing.Color.Gainsboro
            Me.dgDettagli.Rows(n_Riga).Cells(ncol_ImportoIvato).ReadOnly = True

            Me.dgDettagli.Rows(n_Riga).Cells(nCol_prezzoAcquisto).Style.BackColor = System.Drawing.Color.Gainsboro
            Me.dgDettagli.Rows(n_Riga).Cells(nCol_prezzoAcquisto).ReadOnly = True

            Me.dgDettagli.Rows(n_Riga).Cells(ncol_przAcquistoIvato).Style.BackColor = System.Drawing.Color.Gainsboro
            Me.dgDettagli.Rows(n_Riga).Cells(ncol_przAcquistoIvato).ReadOnly = True

            Me.dgDettagli.Rows(n_Riga).Cells(nCol_TotImponibile).Style.BackColor = System.Drawing.Color.Gainsboro
            Me.dgDettagli.Rows(n_Riga).Cells(nCol_TotImponibile).ReadOnly = True

            Me.dgDettagli.Rows(n_Riga).Cells(nCol_TotImposta).Style.BackColor = System.Drawing.Color.Gainsboro
            Me.dgDettagli.Rows(n_Riga).Cells(nCol_TotImposta).ReadOnly = True

        Next

    End Sub

    ''' <summary>
    ''' numRiga must be a valid row index, or the Rows indexer throws.
    ''' </summary>
    Public Sub FormattaCellaPrezziEImporti(numRiga As Integer)

        Me.dgDettagli.Rows(numRiga).Cells(nCol_Importo).Style.BackColor = System.Drawing.Color.Gainsboro
        Me.dgDettagli.Rows(numRiga).Cells(nCol_Importo).ReadOnly = True

        Me.dgDettagli.Rows(numRiga).Cells(ncol_ImportoIvato).Style.BackColor = System.Drawing.Color.Gainsboro
        Me.dgDettagli.Rows(numRiga).Cells(ncol_ImportoIvato).ReadOnly = True

        Me.dgDettagli.Rows(numRiga).Cells(nCol_prezzoAcquisto).Style.BackColor = System.Drawing.Color.Gainsboro
        Me.dgDettagli.Rows(numRiga).Cells(nCol_prezzoAcquisto).ReadOnly = True

        Me.dgDettagli.Rows(numRiga).Cells(ncol_przAcquistoIvato).Style.BackColor = System.Drawing.Color.Gainsboro
        Me.dgDettagli.Rows(numRiga).Cells(ncol_przAcquistoIvato).ReadOnly = True

        Me.dgDettagli.Rows(numRiga).Cells(nCol_TotImponibile).Style.BackColor = System.Drawing.Color.Gainsboro
        Me.dgDettagli.Rows(numRiga).Cells(nCol_TotImponibile).ReadOnly = True

        Me.dgDettagli.Rows(numRiga).Cells(nCol_TotImposta).Style.BackColor = System.Drawing.Color.Gainsboro
        Me.dgDettagli.Rows(numRiga).Cells(nCol_TotImposta).ReadOnly = True

    End Sub

    ''' <summary>
    ''' Unlike FormattaDGCelleLottiEScadenze, this locks every lot cell of the row. LightYellow
    ''' marks the cells that apply to the type, production date included, and LightGray marks those
    ''' that do not.
    ''' </summary>
    Public Sub FormattaCellaLottiEScadenze(numRiga As Integer, intIDTipologiaArt As Integer)

        If intIDTipologiaArt = 2 Then ' lotto

            Me.dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).Style.BackColor = System.Drawing.Color.LightYellow
            Me.dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).ReadOnly = True

            Me.dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = System.Drawing.Color.LightYellow
            Me.dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True

            Me.dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).Style.BackColor = System.Drawing.Color.LightYellow
            Me.dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).ReadOnly = True

        ElseIf intIDTipologiaArt = 3 Then

            Me.dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).Style.BackColor = System.Drawing.Color.LightYellow
            Me.dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).ReadOnly = True

            Me.dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = System.Drawing.Color.LightGray
            Me.dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True

            Me.dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).Style.BackColor = System.Drawing.Color.LightYellow
            Me.dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).ReadOnly = True

        Else

            Me.dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).Style.BackColor = System.Drawing.Color.LightGray
            Me.dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).ReadOnly = True

            Me.dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = System.Drawing.Color.LightGray
            Me.dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True

            Me.dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).Style.BackColor = System.Drawing.Color.LightGray
            Me.dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).ReadOnly = True

        End If

    End Sub

    Private Sub dgDettagli_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellValidated

    End Sub

    Private Sub dgDettagli_EditModeChanged(sender As Object, e As EventArgs) Handles dgDettagli.EditModeChanged

    End Sub

    Private Sub dgDettagli_RowHeaderCellChanged(sender As Object, e As DataGridViewRowEventArgs) Handles dgDettagli.RowHeaderCellChanged

    End Sub

    Private Sub dgDettagli_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellValueChanged

    End Sub

    ''' <summary>
    ''' Attaches a keystroke filter to the editing TextBox of numeric columns: quantity, packages
    ''' and prices use TextBox_KeyPress, and discounts use TextBox_sconti_KeyPress. Other columns
    ''' get no filter.
    ''' </summary>
    Private Sub dgDettagli_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgDettagli.EditingControlShowing

        Dim col As Integer

        col = Me.dgDettagli.CurrentCell.ColumnIndex

        ' The grid reuses one editing TextBox, so the filters attached for an earlier cell are
        ' removed first and at most one stays attached.
        Dim tbEdit As TextBox = TryCast(e.Control, TextBox)
        If tbEdit IsNot Nothing Then
            RemoveHandler tbEdit.KeyPress, AddressOf TextBox_KeyPress
            RemoveHandler tbEdit.KeyPress, AddressOf TextBox_sconti_KeyPress
        End If

        If col = Me.nCol_Quantità Or col = Me.ncol_NumColli Or col = Me.nCol_PrzIvaEscl Or col = Me.ncol_PrzIvaIncl Then
            AddHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf TextBox_KeyPress

        ElseIf col = Me.nCol_Sconto1 Or col = Me.nCol_Sconto2 Or col = Me.nCol_Sconto3 Then
            AddHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf TextBox_sconti_KeyPress
        End If

    End Sub

    ''' <summary>
    ''' Filters keys typed into a numeric or discount cell. Digits, backspace, control code 24, one
    ''' comma and one minus are kept, a period becomes a comma, and every other key is replaced with
    ''' Chr(0).
    ''' </summary>
    Private Sub TextBox_sconti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Dim col As Integer
        col = Me.dgDettagli.CurrentCell.ColumnIndex

        If col = Me.nCol_Quantità Or col = Me.ncol_NumColli Or col = Me.nCol_PrzIvaEscl Or col = Me.ncol_PrzIvaIncl Or
            col = Me.nCol_Sconto1 Or col = Me.nCol_Sconto2 Or col = Me.nCol_Sconto3 Then

            With CType(sender, TextBox)

                AddHandler DirectCast(sender, TextBox).KeyPress, AddressOf TextBox_sconti_KeyPress
                Dim i As Short = Asc(e.KeyChar)

                ' Codes 48 to 57 are the digits; below them only 8 (backspace), 24, 44 (comma), 45
                ' (minus) and 46 (period) survive.
                If i < 48 And i <> 24 And i <> 8 And i <> 44 And i <> 45 And i <> 46 Then
                    i = 0
                ElseIf i > 57 Then
                    i = 0
                End If

                ' A period is rewritten to a comma, so the decimal separator is always entered as
                ' a comma: typing 12.5 yields 12,5.
                If e.KeyChar = "." Then i = 44

                ' The whole text is checked, not the caret position, so a '.' or ',' typed into
                ' 12,5 becomes Chr(0), and a minus is refused once any minus is present.
                If i = 44 And .Text.IndexOf(",") >= 0 Then i = 0

                If i = 45 And .Text.IndexOf("-") >= 0 Then i = 0

                e.KeyChar = Chr(i)

                RemoveHandler DirectCast(sender, TextBox).KeyPress, AddressOf TextBox_sconti_KeyPress

            End With

        End If

    End Sub

    ''' <summary>
    ''' Single-row version of the expiry check. It returns False only for a type 2 row whose expiry
    ''' date fails VerificaInserimentoData, after it shows a message and selects the date cell;
    ''' every other row returns True.
    ''' </summary>
    Public Function verificaInsDataScadenzaLottoSuRiga(numRiga As Integer) As Boolean
        If Not IsDBNull(dgDettagli(ncol_IDTipologiaArt, numRiga).Value) AndAlso dgDettagli(ncol_IDTipologiaArt, numRiga).Value = 2 Then ' lotto

            If Not IsDBNull(dgDettagli(ncol_IDTipologiaArt, numRiga).Value) Then

                If ver_InserimentoData.VerificaInserimentoData(Me.dgDettagli(ncol_DataScadLotto, numRiga).Value) = False Then

                    MessageBoxAutoClose.Show("Data Scadenza Lotto errata.", "attenzione")

                    Me.dgDettagli.Columns("SerialeLotto").Visible = True
                    Me.dgDettagli.Columns("DataScadLotto").Visible = True

                    Me.dgDettagli(ncol_DataScadLotto, numRiga).Selected = True

                    Return False
                Else
                    Return True
                End If

            End If

            Return True

        End If

        Return True

    End Function

    ''' <summary>
    ''' Returning without setting anything suppresses the grid's default data-error dialog, so
    ''' invalid cell values raise no message.
    ''' </summary>
    Private Sub dgDettagli_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgDettagli.DataError
        Return
    End Sub

    ''' <summary>
    ''' Copies the entered cell's value into txtValoreCella: quantity, discount and package columns
    ''' as a plain number, and prices formatted to SQL_intNumDecPrz decimals. Other columns leave
    ''' the box unchanged.
    ''' </summary>
    Private Sub dgDettagli_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellEnter

        Try

            ' With no rows the method stops before it reads CurrentCell.
            If dgDettagli.Rows.Count = 0 Then Exit Sub

            Dim cellaCorrente As DataGridViewCell
            Dim col As Integer
            Dim row As Integer

            cellaCorrente = dgDettagli.CurrentCell

            col = cellaCorrente.ColumnIndex
            row = cellaCorrente.RowIndex

            If col = nCol_Quantità Or
               col = Me.nCol_Sconto1 Or
               col = Me.nCol_Sconto2 Or
               col = Me.nCol_Sconto3 Or
               col = Me.ncol_NumColli Then

                Dim qta As Single
                ' A null cell fails the Single conversion, and the Catch then clears
                ' txtValoreCella.
                qta = dgDettagli(col, row).Value
                Me.txtValoreCella.Text = qta

            ElseIf col = nCol_PrzIvaEscl Then
                Dim prz As Decimal
                prz = dgDettagli(nCol_PrzIvaEscl, row).Value
                Me.txtValoreCella.Text = FormatNumber(prz, ModSQL_TabParametri.SQL_intNumDecPrz)

            ElseIf col = ncol_PrzIvaIncl Then
                Dim prz As Decimal
                prz = dgDettagli(Me.ncol_PrzIvaIncl, row).Value
                Me.txtValoreCella.Text = FormatNumber(prz, ModSQL_TabParametri.SQL_intNumDecPrz)

            End If

        Catch ex As Exception
            Me.txtValoreCella.Text = ""
        End Try

    End Sub

End Class
