Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports ClosedXML.Excel
Imports System.Windows

Partial Public Class frmArtSottoscortaPerOrdine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes one document's totals from its detail rows in TabDocumenti_Dettaglio and writes
    ''' them back to TabDocumenti. The per-row taxable amounts and VAT are accumulated in one pass
    ''' over a data reader. They are then rounded or not according to the document type's
    ''' DocConPrzIvati flag, and stored through a single parameterised UPDATE. Any exception in the
    ''' method is shown in a message box, and the stored totals stay as they were.
    ''' </summary>
    Public Sub CalcoloTotaliDoc(ByVal intIDDoc As Integer)
        Dim decTotIVA As Decimal
        Dim decTotImponibile As Decimal
        Dim decTotDocumento As Decimal
        Dim decTotIvato As Decimal
        Dim decTotSconto As Decimal
        Dim decImponibile As Decimal
        Dim decImporto As Decimal
        Dim decTotComp As Decimal
        Dim decTotQtaCB As Decimal
        Dim decListinoNetto As Decimal
        Dim decListinoIvato As Decimal
        Dim decIVA As Decimal
        Dim decTotInteroCompenso As Decimal
        Dim decProvv As Decimal
        Dim decQtaProv As Decimal
        Dim decTotBolloRecAnt As Decimal
        Dim decTotBolloFatt As Decimal
        Dim decTotDaScOmaggio As Decimal
        Dim decNumOre As Decimal
        Dim decNumOreFatt As Decimal
        Dim decScontoInChiaro As Decimal
        Dim decPrzUnit4Dec As Decimal
        Dim decTotalePrzLst_senzaArrotondamento As Decimal
        Dim decTotalePrzAcq_senzaArrotondamento As Decimal
        Dim blnFlagRicAnt As Boolean
        Dim decTotInteroBolloRicAnt As Decimal
        Dim intCodIva As Integer
        Dim intTipoConto As Integer
        Dim blnTipiDocConPrezziIvati As Boolean
        Dim decTotMarginePercentuale As Decimal
        Dim decTotMarginePercentuale_2 As Decimal

        Dim decTotProvvVal_2 As Decimal
        Dim decTotProvvPerc_2 As Decimal
        Dim decTotQtaReale As Decimal
        Dim decQtaReale As Decimal
        Dim intIDTipologiaArticolo As Integer
        Dim decQta As Decimal
        Dim decTot_TotalePrzAcq_senzaArrotondamento As Decimal
        Dim decImportoPrev As Decimal
        Dim decNumOreLavDoc As Decimal
        Dim decQtaServ As Decimal

        Dim decQtaCompenso As Decimal
        Dim strMyQuery As String
        Dim cmd3 As SqlClient.SqlCommand
        Try
            'controllo se i tipi doc di questo intIDDoc hanno i prezzi ivati
            blnTipiDocConPrezziIvati = cl.sqlScalar_bit("SELECT DocConPrzIvati FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")

            ' Only these six columns are read; TotaleImponibile is taken as already discounted per
            ' row, so no discount is reapplied to rows here.
            strMyQuery = "SELECT IDCodiceIva, IDTipoConto, PrezzoAcquisto, Quantità, TotaleImponibile,IDTipologiaArticolo " &
                            "FROM TabDocumenti_Dettaglio WHERE IDDocumento = '" & intIDDoc & "'"

            Dim dr As SqlClient.SqlDataReader
            dr = cl._command_for_SqlDataReader(strMyQuery).
                ExecuteReader(CommandBehavior.CloseConnection)

            While dr.Read
                ' A null VAT code becomes 0 and is still passed to SQL_RicavaAliqIva and
                ' CalcoloIVA for that row.
                If dr("IDCodiceIva") Is DBNull.Value Then
                    intCodIva = 0
                Else
                    intCodIva = dr("IDCodiceIva")
                End If

                ' A null account type becomes 0, which excludes the row from the purchase-cost and
                ' margin sums below.
                If dr("IDTipoConto") Is DBNull.Value Then
                    intTipoConto = 0
                Else
                    intTipoConto = dr("IDTipoConto")
                End If

                'carichi oscuri in bianco
                If intTipoConto <> 0 Then
                    ' For a row with an account type, purchase cost is PrezzoAcquisto times
                    ' Quantità and its sale value is TotaleImponibile. For example, price 10,
                    ' quantity 3 and taxable 36 add 30 to the cost sum and 36 to decTotProvvVal_2.
                    decProvv = dr("PrezzoAcquisto")
                    decQta = dr("Quantità")
                    decTot_TotalePrzAcq_senzaArrotondamento = dr("TotaleImponibile")


                    decTotalePrzAcq_senzaArrotondamento = decTotalePrzAcq_senzaArrotondamento + (decProvv * decQta)
                    decTotProvvVal_2 = decTotProvvVal_2 + decTot_TotalePrzAcq_senzaArrotondamento
                End If

                ' Every row contributes its TotaleImponibile to the taxable total, whatever its
                ' account type.
                decImponibile = dr("TotaleImponibile")
                decListinoNetto = decImponibile

                ' The rate is applied as a percentage, so the row's VAT amount is taxable times
                ' rate over 100. For example, 100 at a rate of 22 gives 22, even though the
                ' variable is named decListinoIvato.
                decIVA = SQL_RicavaAliqIva(intCodIva)
                decListinoIvato = (decListinoNetto * decIVA) / 100

                ' decIVA is reused here for the result of CalcoloIVA. In the grid editor that same
                ' function fills the VAT-inclusive price column, and the sum built here becomes
                ' the gross total for documents with VAT-inclusive prices.
                decIVA = CalcoloIVA(decImponibile, intCodIva)
                decTotIvato = decTotIvato + decIVA

                decTotImponibile = decTotImponibile + decListinoNetto
                decTotIVA = decTotIVA + decListinoIvato


                If dr("IDTipologiaArticolo") Is DBNull.Value Then
                    intIDTipologiaArticolo = 0
                Else
                    intIDTipologiaArticolo = dr("IDTipologiaArticolo")
                End If

                ' Article types 5 and 99 count zero toward the real quantity; every other type,
                ' including a null type read as 0, adds its Quantità.
                If intIDTipologiaArticolo <> 5 And intIDTipologiaArticolo <> 99 Then
                    decQtaReale = dr("Quantità")
                Else
                    decQtaReale = 0
                End If

                decTotQtaReale = decTotQtaReale + decQtaReale
            End While
            dr.Close()

            decTotProvvVal_2 = decTotProvvVal_2
            ' Margin equals the sale value minus the purchase cost over the account-typed rows.
            ' With the example above, 36 − 30 = 6, and the percentage is 6 / 36 × 100 ≈ 16.67.
            decTotSconto = decTotProvvVal_2 - decTotalePrzAcq_senzaArrotondamento

            ' The guard avoids a division by zero when no account-typed row has a taxable amount.
            If decTotProvvVal_2 <> 0 Then
                decTotMarginePercentuale = ((decTotSconto) / (decTotProvvVal_2)) * 100
            End If

            ' decScontoInChiaro keeps its default of zero in this method, so the totals pass
            ' through unchanged. A non-zero value would cut both totals by that percentage, for
            ' example 10 on 200 giving 180.
            If decScontoInChiaro = 0 Then
                decTotIVA = decTotIVA
                decTotImponibile = decTotImponibile
            Else
                decTotIVA = decTotIVA - (decTotIVA * (decScontoInChiaro / 100))
                decTotImponibile = decTotImponibile - (decTotImponibile * (decScontoInChiaro / 100))
            End If


            'verifichiamo se il tipo documento ha i prezzi ivati
            If blnTipiDocConPrezziIvati = False Then
                ' FormatNumber returns a string rounded to SQL_intNumDecTotDoc decimals, converted
                ' back to Decimal on assignment. Rounding before the sum makes the gross equal the
                ' two stored parts, for example 122.456 and 26.94 at two decimals give 122.46 +
                ' 26.94 = 149.40.
                decTotImponibile = FormatNumber(decTotImponibile, SQL_intNumDecTotDoc)
                decTotIVA = FormatNumber(decTotIVA, SQL_intNumDecTotDoc)
                decTotDocumento = decTotImponibile + decTotIVA
            Else
                ' With VAT-inclusive prices the gross comes from the unrounded sum of per-row
                ' CalcoloIVA results. It may therefore differ by cents from the rounded taxable
                ' plus the rounded VAT stored beside it.
                decTotDocumento = decTotIvato
                'lo sconto va calcolato sul TOTALE documento,
                'non sul totale iva esclusa ...

                decTotDocumento = decTotDocumento - ((decTotDocumento * decScontoInChiaro) / 100)
                decTotImponibile = FormatNumber(decTotImponibile, SQL_intNumDecTotDoc)
                decTotIVA = FormatNumber(decTotIVA, SQL_intNumDecTotDoc)

            End If

            ' The totals travel as parameters. TotaleIvato and NettoAPagare both receive the same
            ' gross value, so the net to pay never differs from the gross here.
            strMyQuery = "UPDATE TabDocumenti SET" &
                                       "[TotaleImponibile] = @TotaleImponibile " &
                                       ",[TotaleIVA] = @TotaleIVA " &
                                       ",[TotaleIvato] = @TotaleIvato " &
                                       ",[NettoAPagare] = @NettoAPagare" &
                                    " WHERE IDDocumento = '" & intIDDoc & "'"

            ' The command comes from cl, and its connection is opened and closed explicitly around
            ' the single ExecuteNonQuery.
            cmd3 = cl._command_for_SqlCommand(strMyQuery)

            cmd3.Parameters.AddWithValue("@TotaleImponibile", decTotImponibile)
            cmd3.Parameters.AddWithValue("@TotaleIVA", decTotIVA)
            cmd3.Parameters.AddWithValue("@TotaleIvato", decTotDocumento)
            cmd3.Parameters.AddWithValue("@NettoAPagare", decTotDocumento)


                cmd3.Connection.Open()
                cmd3.ExecuteNonQuery()
                cmd3.Connection.Close()


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the taxable amount of a row by applying three percentage discounts in cascade, each
    ''' one on the price left by the previous one, then multiplying by the quantity. For example,
    ''' price 100 with discounts 10, 5 and 2 gives 90, 85.5 and 83.79, not 83, and quantity 3 gives
    ''' 251.37.
    ''' </summary>
    Public Function CalcImponibileRiga(ByVal przUnitario As Decimal, ByVal qta As Decimal, ByVal valSc1 As Decimal, ByVal valsc2 As Decimal, ByVal valsc3 As Decimal) As Decimal
        Dim decImponibileScontoUno As Decimal
        Dim decImponibileScontoDue As Decimal
        Dim decImponibileScontoTre As Decimal
        Dim decImponibileRiga As Decimal
        Dim decTotaleImponibile As Decimal

        ' Only the unit price is rounded, to SQL_intNumDecPrz decimals, with Math.Round's default
        ' midpoint-to-even rule (1.125 at two decimals becomes 1.12). The discounted and
        ' multiplied result is returned unrounded.
        przUnitario = Math.Round(przUnitario, SQL_intNumDecPrz())
        'Effettuo i calcoli in quanto i Totali non devono tornare!
        decImponibileScontoUno = przUnitario - (przUnitario * valSc1) / 100
        decImponibileScontoDue = decImponibileScontoUno - (decImponibileScontoUno * valsc2) / 100
        decImponibileScontoTre = decImponibileScontoDue - (decImponibileScontoDue * valsc3) / 100
        decImponibileRiga = decImponibileScontoTre
        ' A zero or negative quantity passes straight through, giving a zero or negative row
        ' amount.
        decTotaleImponibile = qta * decImponibileRiga

        Return decTotaleImponibile
    End Function
    ''' <summary>
    ''' Both print options route to the same routine, so changing either one re-evaluates the state
    ''' of the no-preview option.
    ''' </summary>
    Private Sub opzMostraAnteprimaOrdine_Click(sender As Object, e As EventArgs) Handles opzMostraAnteprimaOrdine.Click
        IMpostaStampaAnteprima()
    End Sub

    Private Sub opzStampaOrdineSenzaAnteprima_Click(sender As Object, e As EventArgs) Handles opzStampaOrdineSenzaAnteprima.Click
        IMpostaStampaAnteprima()
    End Sub
    ''' <summary>
    ''' When the preview option is checked, _Agg_StatoCheckBox is called for
    ''' opzStampaOrdineSenzaAnteprima with False, otherwise with True. The no-preview option's state
    ''' therefore always follows the preview option's Checked value.
    ''' </summary>
    Public Sub IMpostaStampaAnteprima()
        If opzMostraAnteprimaOrdine.Checked Then
            Call _Agg_StatoCheckBox("opzStampaOrdineSenzaAnteprima", "", False)
        Else
            Call _Agg_StatoCheckBox("opzStampaOrdineSenzaAnteprima", "", True)
        End If
    End Sub

    ''' <summary>
    ''' Totals only the grid rows ticked in Col_SelezionaInDg, using each row's stored
    ''' TotaleImponibile, TotaleImposta and Quantità rather than recomputing them. It fills the
    ''' taxable, VAT, gross, net-to-pay boxes and the quantity label; an exception anywhere leaves
    ''' the boxes as they were.
    ''' </summary>
    Public Sub CalcoloTotali()
        Dim decTotIVA As Decimal
        Dim decTotImponibile As Decimal
        Dim decTotDocumento As Decimal
        Dim decTotSconto As Decimal
        Dim decImponibile As Decimal
        Dim decImporto As Decimal
        Dim decTotComp As Decimal
        Dim decTotQtaCB As Single
        Dim decListinoNetto As Decimal
        Dim decListinoIvato As Decimal
        Dim decIVA As Decimal
        Dim decTotInteroCompenso As Decimal
        Dim decProvv As Decimal
        Dim decQtaProv As Decimal
        Dim decTotBolloRecAnt As Decimal
        Dim decTotBolloFatt As Decimal
        Dim decTotDaScOmaggio As Decimal
        Dim decNumOre As Decimal
        Dim decNumOreFatt As Decimal
        Dim decScontoInChiaro As Decimal
        Dim decPrzUnit4Dec As Decimal
        Dim intLoop As Integer
        Dim decTotalePrzLst_senzaArrotondamento As Decimal
        Dim decTotalePrzAcq_senzaArrotondamento As Decimal
        Dim blnFlagRicAnt As Boolean
        Dim decTotInteroBolloRicAnt As Decimal
        Dim intCodIva As Integer
        Dim intTipoConto As Integer
        Dim blnTipiDocConPrezziIvati As Boolean
        Dim decTotMarginePercentuale As Decimal
        Dim decTotMarginePercentuale_2 As Decimal
        Dim decTotProvvVal_2 As Decimal
        Dim decImportoPrev As Decimal
        Dim decTotQtaReale As Decimal
        Dim decNumOreLavDoc As Decimal
        Dim decTotProvvPerc_2 As Decimal
        Dim decQta As Single
        Dim decTot_TotalePrzAcq_senzaArrotondamento As Decimal

        Dim decQtaServ As Decimal
        Dim decQtaCompenso As Decimal
        Try
            ' Stamp duty and gift-discount values are fixed at zero, so decTotInteroBolloRicAnt is
            ' zero and the additions after the loop add nothing.
            decTotBolloRecAnt = 0
            decTotDaScOmaggio = 0
            decTotInteroBolloRicAnt = Convert.ToDecimal((decTotBolloRecAnt * decTotDaScOmaggio) / 100)
            decScontoInChiaro = 0
            intLoop = 0
            ' The loop walks every row by index up to RowCount and reads cells by column name, so
            ' renaming a column breaks the totals.
            While intLoop <> dgDettagli.RowCount

                If dgDettagli.Item("Col_SelezionaInDg", intLoop).Value IsNot DBNull.Value AndAlso dgDettagli.Item("Col_SelezionaInDg", intLoop).Value = True Then
                    decPrzUnit4Dec = dgDettagli.Item("prezzoAcquisto", intLoop).Value


                    decImponibile = dgDettagli.Item("TotaleImponibile", intLoop).Value
                    decIVA = dgDettagli.Item("TotaleImposta", intLoop).Value
                    ' Quantità goes into a Single, so the quantity total is summed in binary
                    ' floating point and only rounded when it is formatted for the label.
                    decQta = dgDettagli.Item("Quantità", intLoop).Value

                    decTotImponibile = decTotImponibile + decImponibile
                    decTotIVA = decTotIVA + decIVA
                    decTotQtaCB = decTotQtaCB + decQta
                End If

                intLoop = intLoop + 1
            End While

            ' With decScontoInChiaro fixed at zero, the first branch always runs here.
            If decScontoInChiaro = 0 Then
                decTotIVA = decTotIVA + decTotInteroBolloRicAnt
                decTotImponibile = decTotImponibile + decTotBolloRecAnt
            Else
                decTotIVA = (decTotIVA - (decTotIVA * (decScontoInChiaro / 100))) + decTotInteroBolloRicAnt
                decTotImponibile = (decTotImponibile - (decTotImponibile * (decScontoInChiaro / 100))) + decTotBolloRecAnt
            End If

            txtTotImponibile.Text = FormatNumber(decTotImponibile, SQL_intNumDecTotDoc)
            txtTotIVA.Text = FormatNumber(decTotIVA, SQL_intNumDecTotDoc)
            ' The gross is rebuilt from the already rounded text-box values, so it always equals
            ' the displayed taxable plus the displayed VAT. For example, 100.004 and 22.0009 at
            ' two decimals show 100.00 and 22.00, giving 122.00.
            decTotDocumento = Convert.ToDecimal(txtTotImponibile.Text) + Convert.ToDecimal(txtTotIVA.Text)
            txtTotIvato.Text = FormatNumber(decTotDocumento, SQL_intNumDecTotDoc)

            Dim decNetto_A_Pagare As Decimal
            ' No deduction is applied, so the net to pay shown equals the gross.
            decNetto_A_Pagare = decTotDocumento


            txtNettoAPagare.Text = FormatNumber(decNetto_A_Pagare, SQL_intNumDecTotDoc)
            ' The quantity uses its own decimal setting, SQL_intNumDecQta, separate from the one
            ' used for the money totals.
            lblTotQta.Text = "Tot. Qtà: " & _
                             FormatNumber(decTotQtaCB, SQL_intNumDecQta)

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Lets the user refresh the footer after edits that do not trigger CalcoloTotali themselves.
    ''' </summary>
    Private Sub btnRicalcola_Click(sender As Object, e As EventArgs) Handles btnRicalcola.Click
        CalcoloTotali()
    End Sub

    ''' <summary>
    ''' The tick box is toggled here in code rather than by the grid's own check-box editing, and
    ''' the totals are refreshed at once so the footer always matches the current selection.
    ''' </summary>
    Private Sub dgDettagli_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellClick
        ' An empty grid has no current row, so the handler exits before reading CurrentRow; a
        ' header click changes no row either.
        If dgDettagli.Rows.Count = 0 OrElse e.RowIndex < 0 Then Exit Sub
        Dim intCodiceIVA As Integer
        Dim intRigaCorrente As Integer
        Dim intColonnaCorrente As Integer
        Dim strSerialeLotto As String
        Dim intTipoArticolo As Integer
        Dim blnLottiMulti As Boolean
        Dim intAttributo As Integer
        Dim intListino As Integer
        Dim intIndexCol As Integer

        ' The row and column come from the current cell, not from the event arguments.
        intRigaCorrente = Me.dgDettagli.CurrentRow.Index
        intColonnaCorrente = Me.dgDettagli.CurrentCell.ColumnIndex

        Dim intIDArticolo As Integer


        If dgDettagli.Rows(intRigaCorrente).Cells("Col_SelezionaInDg").ColumnIndex = intColonnaCorrente Then
            Dim blnSelezionato As Boolean
            ' A DBNull tick value counts as unticked, so the first click on a fresh row selects
            ' it.
            If dgDettagli.Item("Col_SelezionaInDg", intRigaCorrente).Value Is DBNull.Value OrElse dgDettagli.Item("Col_SelezionaInDg", intRigaCorrente).Value = False Then
                blnSelezionato = True
                dgDettagli.Item("Col_SelezionaInDg", intRigaCorrente).Value = blnSelezionato
            Else
                blnSelezionato = False
                dgDettagli.Item("Col_SelezionaInDg", intRigaCorrente).Value = blnSelezionato


            End If
            CalcoloTotali()
        End If

    End Sub


    ''' <summary>
    ''' A double-click on one of the editable lookup columns opens the matching modal dialog. Each
    ''' dialog receives this form and the row index, and the row's back colour is reset to white
    ''' first. Any exception is shown in a message box.
    ''' </summary>
    Private Sub dgDettagli_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellDoubleClick
        Try
            If dgDettagli.Rows.Count = 0 Then Exit Sub
            Dim intCodiceIVA As Integer
            Dim intRigaCorrente As Integer
            Dim intColonnaCorrente As Integer
            Dim strSerialeLotto As String
            Dim intTipoArticolo As Integer
            Dim blnLottiMulti As Boolean
            Dim intAttributo As Integer
            Dim intListino As Integer
            Dim intIndexCol As Integer

            Dim mycella As DataGridViewCell = dgDettagli.CurrentCell
            intColonnaCorrente = mycella.ColumnIndex
            intRigaCorrente = mycella.RowIndex

            Dim intIDArticolo As Integer
            Dim intIDCodiceIVA As Integer
            Dim intIndexColStoricoSconti As Integer
            Dim intIndexCol_ModArticolo As Integer

            ' FnumCol results are compared with the current cell's ColumnIndex throughout, so each
            ' branch below fires only for its own column.
            intIndexColStoricoSconti = FnumCol(dgDettagli, "StoricoSconti")
            intIndexCol_ModArticolo = FnumCol(dgDettagli, "col_ModArticolo")


            ' IDTipologiaArt is read for every double-click; an empty cell fails the Integer
            ' conversion, so the error message shows and no dialog opens.
            intTipoArticolo = dgDettagli.Item("IDTipologiaArt", intRigaCorrente).Value
            If intColonnaCorrente = FnumCol(dgDettagli, "ModListino") Then
                ' The Selected test requires the double-clicked cell to still be selected before
                ' the dialog opens.
                If dgDettagli.Rows(intRigaCorrente).Cells("ModListino").Selected = True Then
                    intIDArticolo = dgDettagli.Item("IDarticolo", intRigaCorrente).Value
                    intIDCodiceIVA = dgDettagli.Item("IDCodIva", intRigaCorrente).Value

                    dgDettagli.Rows(intRigaCorrente).DefaultCellStyle.BackColor = System.Drawing.Color.White
                    ' A row with no article (ID 0) gets no price-list dialog.
                    If intIDArticolo <> 0 Then
                        Dim myForm As New frmModListini
                        myForm.Owner = Me
                        myForm.Inizializza(Me, intIDArticolo, intIDCodiceIVA, intRigaCorrente)
                        myForm.ShowDialog()
                    Else
                        Exit Sub
                    End If
                End If
            End If

            ' The VAT dialog opens for any row, article or not, starting from the row's current
            ' VAT code.
            If intColonnaCorrente = FnumCol(dgDettagli, "AliquotaIVA") Then
                If dgDettagli.Rows(intRigaCorrente).Cells("AliquotaIVA").Selected = True Then

                    Dim intIDAliqIva As Integer = dgDettagli.Item("IDCodIva", intRigaCorrente).Value

                    dgDettagli.Rows(intRigaCorrente).DefaultCellStyle.BackColor = System.Drawing.Color.White

                    Dim myForm As New frmModAliquote
                    myForm.Owner = Me
                    myForm.Inizializza(Me, intIDAliqIva, intRigaCorrente)

                    myForm.ShowDialog()

                End If
            End If

            If intColonnaCorrente = FnumCol(dgDettagli, "CentroDiCosto") Then
                If dgDettagli.Rows(intRigaCorrente).Cells("CentroDiCosto").Selected = True Then

                    Dim intIDCentroDiCosto As Integer = dgDettagli.Rows(intRigaCorrente).Cells("IDCentroDiCosto").Value
                    intIDArticolo = dgDettagli.Rows(intRigaCorrente).Cells("IDarticolo").Value
                    intTipoArticolo = dgDettagli.Rows(intRigaCorrente).Cells("IDTipologiaArt").Value

                    dgDettagli.Rows(intRigaCorrente).DefaultCellStyle.BackColor = System.Drawing.Color.White
                    ' Type 99 rows never get the cost-centre dialog, although the row colour is
                    ' still reset.
                    If intTipoArticolo = 99 Then
                        Exit Sub
                    Else
                        Dim myForm As New frmModCntCosto
                        myForm.Owner = Me
                        myForm.Inizializza(Me, intIDCentroDiCosto, intRigaCorrente)

                        myForm.ShowDialog()
                    End If

                End If
            End If

            If intColonnaCorrente = FnumCol(dgDettagli, "colTipoConto") Then
                If dgDettagli.Rows(intRigaCorrente).Cells("colTipoConto").Selected = True Then

                    Dim intIDTipoConto As Integer = dgDettagli.Rows(intRigaCorrente).Cells("IDTipoConto").Value
                    dgDettagli.Rows(intRigaCorrente).DefaultCellStyle.BackColor = System.Drawing.Color.White


                    ' A row with no account type and no prompt in the cell (a heading row) gets no
                    ' dialog; a row showing the prompt opens it, so it can get one. DlgTipoConto is
                    ' configured through its properties rather than Inizializza, with the choose
                    ' button shown, this form and the row set as caller, and the category preset
                    ' to "Ricavo".
                    If intIDTipoConto = 0 AndAlso Len2(dgDettagli.Item("colTipoConto", intRigaCorrente).Value) = 0 Then
                        Exit Sub
                    Else
                        Dim myForm As New DlgTipoConto
                        myForm.Owner = Me
                        myForm.VisualizzaDati(Nothing)
                        myForm.Text = My.Application.Info.Title & " - Contabilità - Tipologia Conto"
                        myForm.btnScegli.Visible = True
                        myForm.FormChiamante = Me
                        myForm.numRIgaDgFormChiamante = intRigaCorrente

                        myForm.cmbTipologia.Text = "Ricavo"
                        myForm.ShowDialog()
                    End If

                End If
            End If

            If intColonnaCorrente = FnumCol(dgDettagli, "Magazzino") Then
                If dgDettagli.Rows(intRigaCorrente).Cells("Magazzino").Selected = True Then

                    Dim intIDMagazzino As Integer = dgDettagli.Item("colIDMagazzino", intRigaCorrente).Value
                    intIDArticolo = dgDettagli.Rows(intRigaCorrente).Cells("IDarticolo").Value

                    dgDettagli.Rows(intRigaCorrente).DefaultCellStyle.BackColor = System.Drawing.Color.White

                    ' The warehouse dialog needs an article; rows with article ID 0 are skipped.
                    If intIDArticolo = 0 Then
                        Exit Sub
                    Else
                        Dim myForm As New frmModMagazzini
                        myForm.Owner = Me
                        myForm.Inizializza(Me, intIDMagazzino, intRigaCorrente)

                        myForm.ShowDialog()
                    End If

                End If
            End If

            If intColonnaCorrente = FnumCol(dgDettagli, "NomeFornitoreRif") Then
                If dgDettagli.Rows(intRigaCorrente).Cells("NomeFornitoreRif").Selected = True Then

                    intIDArticolo = dgDettagli.Rows(intRigaCorrente).Cells("IDarticolo").Value
                    intTipoArticolo = dgDettagli.Rows(intRigaCorrente).Cells("IDTipologiaArt").Value
                    dgDettagli.Rows(intRigaCorrente).DefaultCellStyle.BackColor = System.Drawing.Color.White

                    ' Rows with an article open the reference-supplier dialog only for article
                    ' types 0 or 4. Rows without an article go to the services dialog only when
                    ' their type is 5.
                    If intIDArticolo <> 0 Then

                        If intTipoArticolo = 0 Or intTipoArticolo = 4 Then
                            Dim myForm As New frmModFornRif
                            myForm.Owner = Me
                            myForm.Inizializza(Me, intIDArticolo, intRigaCorrente)

                            myForm.ShowDialog()
                        End If
                    Else
                        If intTipoArticolo = 5 Then


                            If DBNull.Value.Equals(dgDettagli.Item("IdFornRiferimento", intRigaCorrente).Value) Or Len2(dgDettagli.Item("IdFornRiferimento", intRigaCorrente).Value) = 0 Then
                                Dim IdFornRiferimento As Integer
                                Dim NomeFornitoreRif As String
                            Else
                                Dim IdFornRiferimento As Integer = dgDettagli.Item("IdFornRiferimento", intRigaCorrente).Value
                                Dim NomeFornitoreRif As String = Trim(dgDettagli.Item("NomeFornitoreRif", intRigaCorrente).Value)
                            End If

                            If DBNull.Value.Equals(dgDettagli.Item("col_ImportoCompenso", intRigaCorrente).Value) Or Len2(dgDettagli.Item("col_ImportoCompenso", intRigaCorrente).Value) = 0 Then
                                Dim decImpCompenso As Decimal
                            Else
                                Dim decImpCompenso As Decimal = dgDettagli.Item("col_ImportoCompenso", intRigaCorrente).Value
                            End If

                            ' The services dialog is seeded from the row's cells, with the
                            ' unrounded PrzUnit4dec value as its amount and the row index in
                            ' _numRIga.
                            Dim decPrz As Decimal = dgDettagli.Item("PrzUnit4dec", intRigaCorrente).Value

                            Dim mymodServ As New frmModServizi
                            mymodServ.Owner = Me
                            mymodServ._numRIga = intRigaCorrente
                            mymodServ.strDescrizione = dgDettagli.Item("Descrizione", intRigaCorrente).Value
                            mymodServ.strUM = dgDettagli.Item("UnitàM", intRigaCorrente).Value
                            mymodServ.intIDTipoCOnto = dgDettagli.Item("IDTipoConto", intRigaCorrente).Value
                            mymodServ.intIDCOdIva = dgDettagli.Item("IDCodIva", intRigaCorrente).Value
                            mymodServ.valImporto = decPrz
                            mymodServ.ShowDialog()

                        End If
                    End If
                End If
            End If
            'fine gestione colonne vendita
        Catch ex As Exception
            ' The message box shows only the exception text, with no indication of which column
            ' failed.
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Normalises the value just typed into an editable column and, for quantity, prices and the
    ''' three discounts, calls CalcoliInDettagli to recompute that row. Empty input, or a lone ","
    ''' or "-", is taken as 0 so half-typed numbers never reach CDec. Errors are caught silently.
    ''' </summary>
    Private Sub dgDettagli_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellEndEdit
        Try
            Dim mycella As DataGridViewCell = dgDettagli.CurrentCell
            Dim intColonnaCorrente As Integer = mycella.ColumnIndex
            Dim intRigaCorrente As Integer = mycella.RowIndex
            Dim strDescrizioneArticolo As String
            Dim intIVA As Integer
            Dim decPrzAcquisto As Decimal
            Dim decPrzListino As Decimal
            Dim decPrzUnit4Dec As Decimal

            'magazzino
            Dim intIDMagazzinoOld As Integer
            Dim intIDMagazzinoAgg As Integer
            Dim decQtaDoc As Decimal
            Dim decQtaDocAgg As Decimal

            Dim decProvv As Decimal
            Dim decProvvAgg As Decimal

            Dim decScVendita1 As Decimal
            Dim decScVendita1Agg As Decimal
            Dim decScVendita2 As Decimal
            Dim decScVendita2Agg As Decimal
            Dim decScVendita3 As Decimal
            Dim decScVendita3Agg As Decimal

            Dim decScAcquisto1 As Decimal
            Dim decScAcquisto1Agg As Decimal
            Dim decScAcquisto2 As Decimal
            Dim decScAcquisto2Agg As Decimal
            Dim decScAcquisto3 As Decimal
            Dim decScAcquisto3Agg As Decimal
            Dim intCodiceIvavalido As Integer
            Dim intCodiceIva As Integer
            Dim intCodiceIvaOld As Integer
            Dim intIDMagazzino As Integer
            Dim intIDMagazzinoNEW As Integer
            Dim intLoop As Integer
            Dim intLoop2 As Integer

            Dim intListino As Integer
            Dim intListinoOLD As Integer
            Dim intListinoAgg As Integer

            Dim intCentroCosto As Integer
            Dim intCentroCostoOld As Integer
            Dim intCentroCostoAgg As Integer

            Dim intTipoConto As Integer
            Dim intTipoContoOld As Integer
            Dim intTipoContoAgg As Integer

            Dim intMagazzino As Integer

            Dim intCodArticolo As Integer
            Dim strB, strSerialeLotto As String
            Dim intQta As Integer
            Dim blnLottiMulti As Boolean
            Dim intTipoArticolo As Integer
            Dim intAttributo As Integer
            Dim intIDRigaOS As Integer
            Dim intIDDocumento As Integer

            Dim intIVAOLD As Integer
            Dim intIDMagAttuale, intCodArtMag As Integer
            Dim decQtaDocOld As Decimal
            Dim decQtaDocMag As Decimal
            'Calcola subito il subtotale di riga

            Dim decQta As Decimal
            Dim decSc1 As Decimal
            Dim decSc2 As Decimal
            Dim decSc3 As Decimal
            Dim decPrZIvaEscl As Decimal
            Dim decPrzIVAIncl As Decimal
            Dim decProvvigione As Decimal
            Dim decScIn As Decimal
            Dim decPrzUnit As Decimal



            ' Each ID cell is read into an Integer and written back, so its value is stored as an
            ' Integer; an empty cell fails the conversion and ends the handler before any
            ' recalculation.
            intIVA = dgDettagli.Item("IDCodIva", intRigaCorrente).Value
            dgDettagli.Item("IDCodIva", intRigaCorrente).Value = intIVA

            ' VAT code 0 puts a prompt in the rate column; otherwise the description from
            ' SQL_RicavaDescrIva is shown with a hint that a double-click opens the dialog.
            If intIVA = 0 Then
                dgDettagli.Item("AliquotaIVA", intRigaCorrente).Value = "Selezionare Aliquota"
            Else
                dgDettagli.Item("AliquotaIVA", intRigaCorrente).Value = SQL_RicavaDescrIva(intIVA).ToString & "  (Apri...)"

            End If
            intIDMagazzino = dgDettagli.Item("colIDMagazzino", intRigaCorrente).Value
            dgDettagli.Item("colIDMagazzino", intRigaCorrente).Value = intIDMagazzino

            intListino = dgDettagli.Item("Listino", intRigaCorrente).Value
            dgDettagli.Item("Listino", intRigaCorrente).Value = intListino


            intTipoConto = dgDettagli.Item("IDTipoConto", intRigaCorrente).Value
            dgDettagli.Item("IDTipoConto", intRigaCorrente).Value = intTipoConto
            If intColonnaCorrente = FnumCol(dgDettagli, "Quantità") Then

                If Len2(mycella.Value) = 0 Then
                    decQta = 0
                ElseIf mycella.Value.ToString = "," Or mycella.Value.ToString = "-" Then
                    decQta = 0
                Else
                    decQta = CDec(dgDettagli.Item("Quantità", intRigaCorrente).Value)
                End If
                ' The quantity is written back as text, and CalcoliInDettagli then recomputes the
                ' row from the grid.
                dgDettagli.Item("Quantità", intRigaCorrente).Value = Convert.ToString(decQta)
                CalcoliInDettagli(intRigaCorrente)

            ElseIf intColonnaCorrente = FnumCol(dgDettagli, "PrzIvaEscl") Then
                If Len2(mycella.Value) = 0 Then
                    decPrzUnit = 0
                ElseIf mycella.Value.ToString = "," Or mycella.Value.ToString = "-" Then
                    decPrzUnit = 0
                Else
                    decPrzUnit = CDec(dgDettagli.Item("PrzIvaEscl", intRigaCorrente).Value)
                End If
                ' PrzUnit4dec keeps the full typed net price, and the VAT-inclusive price is
                ' derived from it with CalcoloIVA, so the two price columns stay consistent.
                dgDettagli.Item("PrzUnit4dec", intRigaCorrente).Value = decPrzUnit
                decPrzUnit4Dec = dgDettagli.Item("PrzUnit4dec", intRigaCorrente).Value

                dgDettagli.Item("PrzIvaIncl", intRigaCorrente).Value = CalcoloIVA(decPrzUnit4Dec, intIVA)
                dgDettagli.Item("PrzIvaEscl", intRigaCorrente).Value = decPrzUnit

                CalcoliInDettagli(intRigaCorrente)


            ElseIf intColonnaCorrente = FnumCol(dgDettagli, "PrzIvaIncl") Then
                If Len2(mycella.Value) = 0 Then
                    decPrzIVAIncl = 0
                ElseIf mycella.Value.ToString = "," Or mycella.Value.ToString = "-" Then
                    decPrzIVAIncl = 0
                Else
                    decPrzIVAIncl = CDec(dgDettagli.Item("PrzIvaIncl", intRigaCorrente).Value)
                End If
                ' The reverse path strips VAT with scorporoIVA. PrzUnit4dec keeps the
                ' full-precision net value, while PrzIvaEscl shows it rounded to SQL_intNumDecPrz
                ' decimals.
                Dim decPrzScorporato As Decimal = scorporoIVA(decPrzIVAIncl, intIVA)
                dgDettagli.Item("PrzUnit4dec", intRigaCorrente).Value = decPrzScorporato
                dgDettagli.Item("PrzIvaEscl", intRigaCorrente).Value = FormatNumber(decPrzScorporato, SQL_intNumDecPrz)
                dgDettagli.Item("PrzIvaIncl", intRigaCorrente).Value = decPrzIVAIncl

                CalcoliInDettagli(intRigaCorrente)

            ElseIf intColonnaCorrente = FnumCol(dgDettagli, "Provv") Then
                If Len2(mycella.Value) = 0 Then
                    decProvvigione = 0
                ElseIf mycella.Value.ToString = "," Or mycella.Value.ToString = "-" Then
                    decProvvigione = 0
                Else
                    decProvvigione = CDec(dgDettagli.Item("Provv", intRigaCorrente).Value)
                End If
                ' Commission is only normalised and reselected; it does not trigger
                ' CalcoliInDettagli, so the row totals do not change here.
                dgDettagli.Item("Provv", intRigaCorrente).Value = decProvvigione
                dgDettagli("Provv", intRigaCorrente).Selected = True
            ElseIf intColonnaCorrente = FnumCol(dgDettagli, "Sconto1") Then
                If Len2(mycella.Value) = 0 Then
                    decScVendita1Agg = 0
                ElseIf mycella.Value.ToString = "," Or mycella.Value.ToString = "-" Then
                    decScVendita1Agg = 0
                Else
                    decScVendita1Agg = CDec(dgDettagli.Item("Sconto1", intRigaCorrente).Value)
                End If
                dgDettagli.Item("Sconto1", intRigaCorrente).Value = decScVendita1Agg
                CalcoliInDettagli(intRigaCorrente)
            ElseIf intColonnaCorrente = FnumCol(dgDettagli, "Sconto2") Then
                If Len2(mycella.Value) = 0 Then
                    decScVendita2Agg = 0
                ElseIf mycella.Value.ToString = "," Or mycella.Value.ToString = "-" Then
                    decScVendita2Agg = 0
                Else
                    decScVendita2Agg = CDec(dgDettagli.Item("Sconto2", intRigaCorrente).Value)
                End If
                dgDettagli.Item("Sconto2", intRigaCorrente).Value = decScVendita2Agg
                CalcoliInDettagli(intRigaCorrente)
            ElseIf intColonnaCorrente = FnumCol(dgDettagli, "Sconto3") Then
                If Len2(mycella.Value) = 0 Then
                    decScVendita3Agg = 0
                ElseIf mycella.Value.ToString = "," Or mycella.Value.ToString = "-" Then
                    decScVendita3Agg = 0
                Else
                    decScVendita3Agg = CDec(dgDettagli.Item("Sconto3", intRigaCorrente).Value)
                End If
                dgDettagli.Item("Sconto3", intRigaCorrente).Value = decScVendita3Agg
                CalcoliInDettagli(intRigaCorrente)

            End If

            If intColonnaCorrente = FnumCol(dgDettagli, "DataScadLotto") Then
                ' The lot expiry dialog opens only when verificaInsDataScadenzaLottoSuRiga returns
                ' False for the row. It receives the article, type, document type, warehouse read
                ' above and the lot serial.
                If verificaInsDataScadenzaLottoSuRiga(intRigaCorrente) = False Then
                    intCodArticolo = dgDettagli.Item("IDarticolo", intRigaCorrente).Value
                    strSerialeLotto = dgDettagli.Item("SerialeLotto", intRigaCorrente).Value
                    intTipoArticolo = dgDettagli.Item("IDTipologiaArt", intRigaCorrente).Value

                    visInsDataScadLotto(Me, intCodArticolo, intTipoArticolo, intTipoDocumento, intIDMagazzino, strSerialeLotto, intRigaCorrente, "DataScadenza")

                End If
            End If

            Dim decTotInteroCompenso As Decimal
            Dim decQtaCompenso As Decimal
            ' Runs only when the selection column is visible and the edited row is ticked. It then
            ' adds up ImportoIvato and Quantità over all ticked rows, with intLoop2 starting from
            ' its default of zero.
            If dgDettagli.Columns("Col_SelezionaInDg").Visible = True Then

                If dgDettagli.Item("Col_SelezionaInDg", intRigaCorrente).Value = True Then
                    While intLoop2 <> dgDettagli.RowCount
                        Dim decImportoRiga As Decimal = dgDettagli.Item("ImportoIvato", intLoop2).Value
                        Dim decQta2 As Decimal = dgDettagli.Item("Quantità", intLoop2).Value
                        If dgDettagli.Item("Col_SelezionaInDg", intLoop2).Value = True Then
                            decTotInteroCompenso = decTotInteroCompenso + decImportoRiga
                            decQtaCompenso = decQtaCompenso + decQta2
                        End If

                        intLoop2 = intLoop2 + 1
                    End While

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub


End Class
