Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Reporting.WinForms
Imports ClosedXML.Excel

Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form


#Region "Procedure Dettaglio"

#Region "Eventi proprietà di griglia"

    ''' <summary>
    ''' Mirrors the cell that just became current into txtValoreCella. Quantity and discounts are
    ''' shown as Single; prices are rounded to SQL_intNumDecPrz decimals. On any other column
    ''' txtValoreCella keeps its previous text. txtDgModifica is cleared on every entry.
    ''' </summary>
    Private Sub dgDettagli_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellEnter
        Try
            ' With no rows there is no current cell to read, so the handler stops early.
            If dgDettagli.Rows.Count = 0 Then Exit Sub
            txtDgModifica.Text = Nothing
            With dgDettagli.CurrentCell
                Dim intColonna = .ColumnIndex
                Dim intRiga = .RowIndex

                If intColonna = nCol_Quantità Or intColonna = nCol_Sconto1 Or intColonna = nCol_Sconto2 Or intColonna = nCol_Sconto3 Then
                    Dim sngValoreCella = CSng(dgDettagli(intColonna, intRiga).Value)
                    txtValoreCella.Text = sngValoreCella
                ElseIf intColonna = ncol_PrzIvaEscl Then
                    Dim decValoreCella = CDec(dgDettagli(ncol_PrzIvaEscl, intRiga).Value)
                    ' For example, 12.5 with SQL_intNumDecPrz = 4 is shown as 12.5000, with
                    ' separators from the current culture.
                    txtValoreCella.Text = FormatNumber(decValoreCella, SQL_intNumDecPrz)
                ElseIf intColonna = ncol_PrzIvaIncl Then
                    Dim decValoreCella = CDec(dgDettagli(ncol_PrzIvaIncl, intRiga).Value)
                    txtValoreCella.Text = FormatNumber((decValoreCella), SQL_intNumDecPrz)
                End If

            End With

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Normalises the value just committed in the edited column, keeps the three price columns in
    ''' step, and recomputes the row through CalcoliInDettagli. nCol_PrzUnit4dec holds the unrounded
    ''' net unit price that the VAT and row calculations read. ncol_PrzIvaEscl and ncol_PrzIvaIncl
    ''' are the two price columns the user edits. A change to a price or discount on a row with an
    ''' article ticks colCheckListino. An edit of the expiry-date column can open the lot expiry
    ''' dialog. Any exception ends the handler with no message.
    ''' </summary>
    Private Sub dgDettagli_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellEndEdit
        Try
            With dgDettagli.CurrentCell
                Dim intColonna = .ColumnIndex
                Dim intRiga = .RowIndex
                ' The VAT code and account-type IDs are read as Integer and written back, so these
                ' cells hold Integers. If either cell cannot be converted, the handler stops
                ' before any recalculation.
                Dim int_IDCodIva = CInt(dgDettagli.Item(nCol_IDCodIva, intRiga).Value)
                dgDettagli.Item(nCol_IDCodIva, intRiga).Value = int_IDCodIva
                ' Read by column name; it is only passed to the expiry-date dialog further down.
                Dim IDMagazzino = CInt(dgDettagli("colIDMagazzino", intRiga).Value)
                Dim int_IDTipoConto = CInt(dgDettagli.Item(nCol_IDTipoConto, intRiga).Value)
                dgDettagli.Item(nCol_IDTipoConto, intRiga).Value = int_IDTipoConto

                If intColonna = nCol_Quantità Then
                    Dim sngquantità As Single
                    ' A blank cell, or a lone "," or "-" left from unfinished typing, becomes 0.
                    ' The row calculations then always get a number; for example, typing only "-"
                    ' gives quantity 0.
                    If Len2(.Value) = 0 Then
                        sngquantità = 0.0
                    ElseIf .Value.ToString = "," Or .Value.ToString = "-" Then
                        sngquantità = 0.0
                    Else
                        ' Converted implicitly from the cell value to Single.
                        sngquantità = dgDettagli(nCol_Quantità, intRiga).Value
                    End If
                    ' The normalised value is written back, so the cell never keeps "," or "-"
                    ' after editing.
                    dgDettagli(nCol_Quantità, intRiga).Value = sngquantità
                    CalcoliInDettagli(intRiga)
                ElseIf intColonna = ncol_PrzIvaEscl Then
                    Dim curImportoUnitSingl As Decimal
                    If Len2(.Value) = 0 Then
                        curImportoUnitSingl = CDec(0)
                    ElseIf .Value.ToString = "," Or .Value.ToString = "-" Then
                        curImportoUnitSingl = CDec(0)
                    Else
                        curImportoUnitSingl = CDec(dgDettagli(ncol_PrzIvaEscl, intRiga).Value)
                    End If
                    ' The typed net price goes unrounded into nCol_PrzUnit4dec, which is the
                    ' source for the VAT-inclusive price below.
                    dgDettagli(nCol_PrzUnit4dec, intRiga).Value = curImportoUnitSingl

                    Dim curImportoUnitario = CDec(dgDettagli(nCol_PrzUnit4dec, intRiga).Value)
                    Dim sngSc1 = CSng(dgDettagli(nCol_Sconto1, intRiga).Value)
                    Dim sngSc2 = CSng(dgDettagli(nCol_Sconto2, intRiga).Value)
                    Dim sngSc3 = CSng(dgDettagli(nCol_Sconto3, intRiga).Value)

                    ' Called with quantity 1 and the three discounts read back from the row.
                    CalcImportXQtaESconti(curImportoUnitario, 1, sngSc1, sngSc2, sngSc3)
                    ' The VAT-inclusive price is derived from the net price and the row's VAT
                    ' code, so editing one price column updates the other.
                    dgDettagli(ncol_PrzIvaIncl, intRiga).Value = CalcoloIVA(curImportoUnitario, int_IDCodIva)
                    ' The excluded-VAT column is rewritten with the normalised number that was
                    ' typed.
                    dgDettagli(ncol_PrzIvaEscl, intRiga).Value = curImportoUnitSingl
                    CalcoliInDettagli(intRiga)
                    Dim int_IDarticolo As Integer = dgDettagli(nCol_IDarticolo, intRiga).Value
                    ' Only rows whose article ID is not 0 get the price-list flag.
                    If int_IDarticolo <> 0 Then
                        dgDettagli("colCheckListino", intRiga).Value = True
                    End If

                ElseIf intColonna = ncol_PrzIvaIncl Then
                    ' The reverse direction: the user typed the VAT-inclusive price, and the net
                    ' price is derived from it.
                    Dim curImportoIvaTot As Decimal
                    If Len2(.Value) = 0 Then
                        curImportoIvaTot = CDec(0)
                    ElseIf .Value.ToString = "," Or .Value.ToString = "-" Then
                        curImportoIvaTot = CDec(0)
                    Else
                        curImportoIvaTot = CDec(dgDettagli(ncol_PrzIvaIncl, intRiga).Value)
                    End If
                    ' scorporoIVA gives the VAT-excluded amount for the row's VAT code. That
                    ' amount becomes the unrounded net price used by later calculations.
                    Dim curScorporoIvaTot As Decimal = scorporoIVA(curImportoIvaTot, int_IDCodIva)
                    dgDettagli(nCol_PrzUnit4dec, intRiga).Value = curScorporoIvaTot
                    ' Only the displayed excluded-VAT price is rounded to SQL_intNumDecPrz
                    ' decimals, and it is stored as the formatted text.
                    dgDettagli(ncol_PrzIvaEscl, intRiga).Value = FormatNumber(curScorporoIvaTot, SQL_intNumDecPrz)
                    dgDettagli(ncol_PrzIvaIncl, intRiga).Value = curImportoIvaTot
                    ' Here the row is recalculated before the discount call; in the excluded-VAT
                    ' branch the order is reversed.
                    CalcoliInDettagli(intRiga)

                    Dim curImportoUnitario = CDec(dgDettagli(nCol_PrzUnit4dec, intRiga).Value)
                    Dim sngSc1 = CSng(dgDettagli(nCol_Sconto1, intRiga).Value)
                    Dim sngSc2 = CSng(dgDettagli(nCol_Sconto2, intRiga).Value)
                    Dim sngSc3 = CSng(dgDettagli(nCol_Sconto3, intRiga).Value)

                    CalcImportXQtaESconti(curImportoUnitario, 1, sngSc1, sngSc2, sngSc3)

                    Dim int_IDarticolo As Integer = dgDettagli(nCol_IDarticolo, intRiga).Value
                    If int_IDarticolo <> 0 Then
                        dgDettagli("colCheckListino", intRiga).Value = True
                    End If

                ElseIf intColonna = nCol_Sconto1 Then
                    ' Each discount branch follows the same pattern. The cell is normalised and
                    ' stored, the row is recalculated, and the net price and all three discounts
                    ' are read back for CalcImportXQtaESconti.
                    Dim sngSc1 As Single
                    If Len2(.Value) = 0 Then
                        sngSc1 = CSng(0)
                    ElseIf .Value.ToString = "," Or .Value.ToString = "-" Then
                        sngSc1 = CSng(0)
                    Else
                        sngSc1 = CSng(dgDettagli(nCol_Sconto1, intRiga).Value)
                    End If
                    dgDettagli(nCol_Sconto1, intRiga).Value = sngSc1
                    CalcoliInDettagli(intRiga)

                    Dim curImportoUnitario = CDec(dgDettagli(nCol_PrzUnit4dec, intRiga).Value)
                    ' Read back from the cell so that the value used is exactly what the cell
                    ' holds after conversion.
                    sngSc1 = CSng(dgDettagli(nCol_Sconto1, intRiga).Value)
                    Dim sngSc2 = CSng(dgDettagli(nCol_Sconto2, intRiga).Value)
                    Dim sngSc3 = CSng(dgDettagli(nCol_Sconto3, intRiga).Value)
                    CalcImportXQtaESconti(curImportoUnitario, 1, sngSc1, sngSc2, sngSc3)

                    Dim int_IDarticolo As Integer = dgDettagli(nCol_IDarticolo, intRiga).Value
                    If int_IDarticolo <> 0 Then
                        dgDettagli("colCheckListino", intRiga).Value = True
                    End If

                ElseIf intColonna = nCol_Sconto2 Then
                    Dim sngSc2 As Single
                    If Len2(.Value) = 0 Then
                        sngSc2 = CSng(0)
                    ElseIf .Value.ToString = "," Or .Value.ToString = "-" Then
                        sngSc2 = CSng(0)
                    Else
                        sngSc2 = CSng(dgDettagli(nCol_Sconto2, intRiga).Value)
                    End If
                    dgDettagli(nCol_Sconto2, intRiga).Value = sngSc2
                    CalcoliInDettagli(intRiga)

                    Dim curImportoUnitario = CDec(dgDettagli(nCol_PrzUnit4dec, intRiga).Value)
                    Dim sngSc1 = CSng(dgDettagli(nCol_Sconto1, intRiga).Value)
                    sngSc2 = CSng(dgDettagli(nCol_Sconto2, intRiga).Value)
                    Dim sngSc3 = CSng(dgDettagli(nCol_Sconto3, intRiga).Value)
                    CalcImportXQtaESconti(curImportoUnitario, 1, sngSc1, sngSc2, sngSc3)

                    Dim int_IDarticolo As Integer = dgDettagli(nCol_IDarticolo, intRiga).Value
                    If int_IDarticolo <> 0 Then
                        dgDettagli("colCheckListino", intRiga).Value = True
                    End If

                ElseIf intColonna = nCol_Sconto3 Then
                    Dim sngSc3 As Single
                    If Len2(.Value) = 0 Then
                        sngSc3 = CSng(0)
                    ElseIf .Value.ToString = "," Or .Value.ToString = "-" Then
                        sngSc3 = CSng(0)
                    Else
                        sngSc3 = CSng(dgDettagli(nCol_Sconto3, intRiga).Value)
                    End If
                    dgDettagli(nCol_Sconto3, intRiga).Value = sngSc3
                    CalcoliInDettagli(intRiga)
                    Dim curImportoUnitario = CDec(dgDettagli(nCol_PrzUnit4dec, intRiga).Value)
                    Dim sngSc1 = CSng(dgDettagli(nCol_Sconto1, intRiga).Value)
                    Dim sngSc2 = CSng(dgDettagli(nCol_Sconto2, intRiga).Value)
                    sngSc3 = CSng(dgDettagli(nCol_Sconto3, intRiga).Value)
                    CalcImportXQtaESconti(curImportoUnitario, 1, sngSc1, sngSc2, sngSc3)

                    Dim int_IDarticolo As Integer = dgDettagli(nCol_IDarticolo, intRiga).Value
                    If int_IDarticolo <> 0 Then
                        dgDettagli("colCheckListino", intRiga).Value = True
                    End If

                End If

                ' A separate If rather than part of the chain above, so it runs only for the
                ' expiry-date column.
                If intColonna = ncol_DataScadLotto Then
                    ' When verificaInsDataScadenzaLottoSuRiga returns False, the row's article,
                    ' article type, document type, warehouse, lot or serial, row index and the
                    ' field name "DataScadenza" are handed to visInsDataScadLotto.
                    If verificaInsDataScadenzaLottoSuRiga(intRiga) = False Then
                        Dim int_IDarticolo As Integer = dgDettagli(nCol_IDarticolo, intRiga).Value
                        Dim strSerialeLotto As String = dgDettagli(nCol_SerialeLotto, intRiga).Value
                        Dim IDTipologiaArt As Integer = dgDettagli(nCol_IDTipologiaArt, intRiga).Value
                        AperturaForm.visInsDataScadLotto(Me, int_IDarticolo, IDTipologiaArt, intTipoDocumento, IDMagazzino, strSerialeLotto, intRiga, "DataScadenza")
                    End If
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the document totals on demand.
    ''' </summary>
    Private Sub btnRicalcola_Click(sender As Object, e As EventArgs)
        CalcoloTotali()
    End Sub


    ''' <summary>
    ''' Sums all grid rows into taxable amount, VAT, VAT-inclusive total and quantity. It then
    ''' applies the document discount percentage from txtScontoTot to goods only. Expenses from
    ''' txtImportoSpese are added afterwards with their own VAT rate from txtAliqIvaSpesa. Rounding
    ''' to SQL_intNumDecTotDoc happens once, at the end, not per row. opzInsPrzIvato picks which
    ''' figure drives the grand total.
    ''' </summary>
    Public Sub CalcoloTotali()
        Dim curImponibile, curIVA As Decimal
        Dim curTotaleDoc As Decimal
        Dim curImportoSpese As Decimal
        Dim curAliquotaIVA_Spese As Decimal
        ' Blank text boxes count as 0, so the totals can always be computed.
        If Len2(txtImportoSpese.Text) = 0 Then
            curImportoSpese = CDec(0)
        Else
            curImportoSpese = DbDecimal(txtImportoSpese.Text)
        End If
        If Len2(txtAliqIvaSpesa.Text) = 0 Then
            curAliquotaIVA_Spese = CDec(0)
        Else
            curAliquotaIVA_Spese = DbDecimal(txtAliqIvaSpesa.Text)
        End If

        Dim curSpeseIVATotDoc As Decimal
        ' Example: expenses 10 at rate 22 give expense VAT 2.2.
        curSpeseIVATotDoc = DbDecimal(curImportoSpese * curAliquotaIVA_Spese / 100)
        Dim curTotaleImponibile As Decimal
        Dim curTotaleIVA As Decimal
        Dim curSconto As Decimal
        If Len2(txtScontoTot.Text) = 0 Then
            curSconto = CDec(0)
        Else
            curSconto = DbDecimal(txtScontoTot.Text)
        End If
        Dim sngImportoIvaTot As Decimal
        Dim sngImponibile As Decimal
        Dim sngIva As Decimal
        Dim sngIvaTot As Decimal
        Dim sngQuantità As Single
        Dim sngTotQta As Single

        For i = 0 To dgDettagli.RowCount - 1 Step 1
            Dim int_IDCodIva As Integer
            ' A DBNull VAT code becomes 0 and is passed to SQL_RicavaAliqIva as such.
            If Not IsDBNull(dgDettagli.Item("IDCodIva", i).Value) Then
                int_IDCodIva = dgDettagli.Item("IDCodIva", i).Value
            Else
                int_IDCodIva = 0
            End If
            If Len2(dgDettagli.Item(nCol_TotImponibile, i).Value) <> 0 Then
                sngImponibile = dgDettagli.Item(nCol_TotImponibile, i).Value
            Else
                sngImponibile = 0
            End If
            curImponibile = sngImponibile
            Dim curAliquotaIVA As Decimal = SQL_RicavaAliqIva(int_IDCodIva)
            ' Per-row VAT is unrounded. For example, a taxable amount of 100 at rate 22 gives 22.
            sngIva = sngImponibile * curAliquotaIVA / 100
            curIVA = sngIva
            ' The VAT-inclusive row amount only feeds curTotaleDoc, which is used only when
            ' opzInsPrzIvato is checked.
            If Len2(dgDettagli.Item("ImportoIvato", i).Value) <> 0 Then
                sngImportoIvaTot = dgDettagli.Item("ImportoIvato", i).Value
                sngIvaTot = 0
            Else
                sngIvaTot = 0
                sngImportoIvaTot = 0
            End If
            curTotaleDoc += sngImportoIvaTot
            Dim int_IDTipologiaArt As Integer = dgDettagli.Item("IDTipologiaArt", i).Value
            ' Rows of these two types add 0 to the total quantity but still add their amounts.
            If int_IDTipologiaArt <> 5 And int_IDTipologiaArt <> 99 Then  'Cespiti
                sngQuantità = dgDettagli.Item("Quantità", i).Value
            Else
                sngQuantità = 0
            End If
            curTotaleImponibile += sngImponibile
            curTotaleIVA += sngIva
            sngTotQta += sngQuantità

        Next

        ' The discount touches goods only; expenses and their VAT are added after it. Example:
        ' taxable 200, VAT 44, discount 10, expenses 10 at 22. That gives taxable 180 + 10 = 190
        ' and VAT 39.6 + 2.2 = 41.8.
        If curSconto = 0 Then
            curTotaleIVA += curSpeseIVATotDoc
            curTotaleImponibile += curImportoSpese
        Else
            curTotaleIVA = curTotaleIVA - (curTotaleIVA * (curSconto / 100)) + curSpeseIVATotDoc
            curTotaleImponibile = curTotaleImponibile - (curTotaleImponibile * (curSconto / 100)) + curImportoSpese
        End If

        ' Net-price mode: the grand total is the rounded taxable amount plus the rounded VAT.
        If Not opzInsPrzIvato.Checked Then
            ' The values are rounded through FormatNumber first, so the grand total equals the sum
            ' of the two boxes as displayed. Example: 190 + 41.8 gives 231.80 with two decimals.
            curTotaleImponibile = FormatNumber(curTotaleImponibile, SQL_intNumDecTotDoc)
            curTotaleIVA = FormatNumber(curTotaleIVA, SQL_intNumDecTotDoc)
            Dim curTOTDOC = curTotaleImponibile + curTotaleIVA
            txtTotImponibile.Text = FormatNumber(curTotaleImponibile, SQL_intNumDecTotDoc)
            txtTotIVA.Text = FormatNumber(curTotaleIVA, SQL_intNumDecTotDoc)
            txtTotIvato.Text = FormatNumber(curTOTDOC, SQL_intNumDecTotDoc)
        Else
            ' VAT-inclusive mode: the discount applies to the summed VAT-inclusive row amounts,
            ' then expense VAT and expenses are added. Example: rows 244, discount 10, expenses 10
            ' at 22 gives 244 − 24.4 + 2.2 + 10 = 231.8.
            curTotaleDoc = curTotaleDoc - (curTotaleDoc * curSconto / 100) + curSpeseIVATotDoc + curImportoSpese
            curTotaleImponibile = FormatNumber(curTotaleImponibile, SQL_intNumDecTotDoc)
            curTotaleIVA = FormatNumber(curTotaleIVA, SQL_intNumDecTotDoc)
            txtTotIvato.Text = FormatNumber(curTotaleDoc, SQL_intNumDecTotDoc)
            txtTotImponibile.Text = FormatNumber(curTotaleImponibile, SQL_intNumDecTotDoc)
            ' The VAT box shows total minus taxable, so the three boxes always add up in this
            ' mode. Any rounding difference falls on VAT.
            txtTotIVA.Text = FormatNumber(curTotaleDoc - curTotaleImponibile, SQL_intNumDecTotDoc)
        End If

        ' Total quantity is shown with SQL_intNumDecQta decimals.
        lblTotQta.Text = "Tot. Qtà: " & FormatNumber(sngTotQta, SQL_intNumDecQta)
        ' Called last, after every total box has been written.
        RicalcolaSaldoPagamenti()

    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog when a cell value
    ''' cannot be converted or committed.
    ''' </summary>
    Private Sub dgDettagli_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgDettagli.DataError

    End Sub

    ''' <summary>
    ''' The focus handlers for txtNumDDT and dteDataDDT highlight the control with YellowColor on
    ''' entry and restore it with WhiteColor on exit.
    ''' </summary>
    Private Sub txtNumDDT_GotFocus(sender As Object, e As EventArgs) Handles txtNumDDT.GotFocus
        YellowColor(txtNumDDT)
    End Sub

    Private Sub txtNumDDT_LostFocus(sender As Object, e As EventArgs) Handles txtNumDDT.LostFocus
        WhiteColor(txtNumDDT)
    End Sub

    Private Sub dteDataDDT_GotFocus(sender As Object, e As EventArgs) Handles dteDataDDT.GotFocus
        YellowColor(dteDataDDT)
    End Sub

    Private Sub dteDataDDT_LostFocus(sender As Object, e As EventArgs) Handles dteDataDDT.LostFocus
        WhiteColor(dteDataDDT)
    End Sub


    ''' <summary>
    ''' Applies a chosen VAT code to row numRiga. An ID of 0 shows "Scegliere Aliquota"; any other
    ''' ID shows the description with "  (Apri...)" after it. The ID is stored and the row is
    ''' recalculated.
    ''' </summary>
    Public Sub MOdificaAliquotaInDg(int_IDCodIva As Integer, DescrAliqIva As String, numRiga As Integer)

        If int_IDCodIva = 0 Then
            dgDettagli(nCol_AliquotaIVA, numRiga).Value = "Scegliere Aliquota"
        Else
            dgDettagli(nCol_AliquotaIVA, numRiga).Value = DescrAliqIva & "  (Apri...)"
        End If
        dgDettagli(nCol_IDCodIva, numRiga).Value = int_IDCodIva
        ' The net price in nCol_PrzUnit4dec stays fixed and the VAT-inclusive price follows the
        ' new code.
        Dim curImportoIva As Decimal = CalcoloIVA(dgDettagli(nCol_PrzUnit4dec, numRiga).Value, int_IDCodIva)
        dgDettagli(ncol_PrzIvaIncl, numRiga).Value = curImportoIva
        CalcoliInDettagli(numRiga)
    End Sub


    ''' <summary>
    ''' Runs for every cell the grid paints, including header cells. Besides colouring, it writes
    ''' into cell values: placeholders into empty SerialeLotto cells, and leading digits into
    ''' numbers typed as ",5". Any exception is ignored, so a bad cell simply keeps its default
    ''' look.
    ''' </summary>
    Private Sub dgDettagli_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgDettagli.CellFormatting
        Try
            Dim indexRow = e.RowIndex
            Dim indexColumn = e.ColumnIndex
            ' Header cells have row index −1, and indexing the grid with it would throw.
            If indexRow >= 0 Then ' <> riga di intestazione. Altrimenti genera errore

                Dim numRiga As Integer = e.RowIndex
                Dim dgvr As DataGridViewRow = dgDettagli.Rows(numRiga)
                Dim NomeColonna As String = dgDettagli.Columns(indexColumn).Name

                ' The Importo column is painted grey on every row.
                dgDettagli.Rows(numRiga).Cells("Importo").Style.BackColor = Color.Gainsboro

                ' The article ID is read but not used below; only the article type drives the
                ' formatting.
                Dim int_IDarticolo As Integer = dgDettagli(nCol_IDarticolo, numRiga).Value
                Dim IDTipologiaArt As Integer = dgDettagli(nCol_IDTipologiaArt, numRiga).Value
                Select Case IDTipologiaArt
                    Case 3
                        If NomeColonna = "SerialeLotto" Then
                            ' The placeholder is written into the cell value itself, so code
                            ' reading SerialeLotto sees that text. On later repaints the cell
                            ' matches the placeholder branch and stays red. Any other value is
                            ' drawn in black.
                            If IsDBNull(dgDettagli("SerialeLotto", numRiga).Value) Or Len2(dgDettagli("SerialeLotto", numRiga).Value) = 0 Then
                                dgDettagli("SerialeLotto", numRiga).Value = "Seriale mancante"
                                dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.ForeColor = Color.Red
                                dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                            ElseIf dgDettagli("SerialeLotto", numRiga).Value <> "Seriale mancante" Then
                                dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.ForeColor = Color.Black
                                dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                            ElseIf dgDettagli("SerialeLotto", numRiga).Value = "Seriale mancante" Then
                                dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.ForeColor = Color.Red
                                dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                            End If
                        End If
                    Case 2
                        If NomeColonna = "SerialeLotto" Then
                            If IsDBNull(dgDettagli("SerialeLotto", numRiga).Value) Or Len2(dgDettagli("SerialeLotto", numRiga).Value) = 0 Then
                                ' The same rule for rows of type 2, with the text "Lotto
                                ' mancante".
                                dgDettagli("SerialeLotto", numRiga).Value = "Lotto mancante"
                                dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.ForeColor = Color.Red
                                dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                            ElseIf dgDettagli("SerialeLotto", numRiga).Value <> "Lotto mancante" Then
                                dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.ForeColor = Color.Black
                                dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                            ElseIf dgDettagli("SerialeLotto", numRiga).Value = "Lotto mancante" Then
                                dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.ForeColor = Color.Red
                                dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                            End If
                        End If
                End Select


                If NomeColonna = "Quantità" Then
                    ' A value typed starting with the decimal comma, such as ",5", is rewritten
                    ' through FormatNumber with default decimals so that it gets a leading digit.
                    If Convert.ToString(dgDettagli(nCol_Quantità, numRiga).Value).ToString.StartsWith(",") = True Then
                        dgDettagli(nCol_Quantità, numRiga).Value = FormatNumber(dgDettagli("Quantità", numRiga).Value, -1)
                    End If
                End If
                If NomeColonna = "Sconto1" Then
                    If Convert.ToString(dgDettagli(nCol_Sconto1, numRiga).Value).ToString.StartsWith(",") = True Then
                        dgDettagli(nCol_Sconto1, numRiga).Value = FormatNumber(dgDettagli(nCol_Sconto1, numRiga).Value, -1)
                    End If
                End If
                If NomeColonna = "Sconto2" Then
                    If Convert.ToString(dgDettagli(nCol_Sconto2, numRiga).Value).ToString.StartsWith(",") = True Then
                        dgDettagli(nCol_Sconto2, numRiga).Value = FormatNumber(dgDettagli(nCol_Sconto2, numRiga).Value, -1)
                    End If
                End If
                If NomeColonna = "Sconto3" Then
                    If Convert.ToString(dgDettagli(nCol_Sconto3, numRiga).Value).ToString.StartsWith(",") = True Then
                        dgDettagli(nCol_Sconto3, numRiga).Value = FormatNumber(dgDettagli(nCol_Sconto3, numRiga).Value, -1)
                    End If
                End If

            Else
                ' For header cells, the grid is told that formatting is done and it applies no
                ' further formatting.
                e.FormattingApplied = True
            End If
        Catch ex As Exception

        End Try

    End Sub


#End Region

#End Region


End Class
