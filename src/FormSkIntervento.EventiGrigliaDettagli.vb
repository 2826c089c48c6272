Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    Dim nCol_PrzIvaEscl As Integer
    Dim ncol_PrzIvaIncl As Integer
    Dim nCol_Importo As Integer
    Dim ncol_ImportoIvato As Integer
    Dim ncol_przAcquistoIvato As Integer

    Private Sub dgDettagli_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellValidated

    End Sub

    Private Sub dgDettagli_EditModeChanged(sender As Object, e As EventArgs) Handles dgDettagli.EditModeChanged

    End Sub

    Private Sub dgDettagli_RowHeaderCellChanged(sender As Object, e As DataGridViewRowEventArgs) Handles dgDettagli.RowHeaderCellChanged

    End Sub

    Private Sub dgDettagli_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellValueChanged

    End Sub

    ''' <summary>
    ''' Attaches a keystroke filter to the grid's editing text box: TextBox_KeyPress for quantity,
    ''' package count and both unit prices, and TextBox_sconti_KeyPress for the three discounts. The
    ''' cast assumes these columns edit through a TextBox.
    ''' </summary>
    Private Sub dgDettagli_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgDettagli.EditingControlShowing
        Dim numcol As Integer


        numcol = dgDettagli.CurrentCell.ColumnIndex
        Dim tbEdit As TextBox = TryCast(e.Control, TextBox)
        If tbEdit IsNot Nothing Then
            RemoveHandler tbEdit.KeyPress, AddressOf TextBox_KeyPress
            RemoveHandler tbEdit.KeyPress, AddressOf TextBox_sconti_KeyPress
        End If

        If numcol = nCol_Quantità Or numcol = ncol_NumColli Or numcol = nCol_PrzIvaEscl Or numcol = ncol_PrzIvaIncl Then
            Dim tb As TextBox = CType(e.Control, TextBox)
            AddHandler tb.KeyPress, AddressOf TextBox_KeyPress
        ElseIf numcol = nCol_Sconto1 Or numcol = nCol_Sconto2 Or numcol = nCol_Sconto3 Then
            Dim tb As TextBox = CType(e.Control, TextBox)
            AddHandler tb.KeyPress, AddressOf TextBox_sconti_KeyPress
        End If
    End Sub
    ''' <summary>
    ''' Lets through only digits, backspace (8), code 24, comma, minus and period. Each rejected key
    ''' is replaced by character 0 so the text box inserts nothing.
    ''' </summary>
    Private Sub TextBox_sconti_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        Dim numcol As Integer
        numcol = dgDettagli.CurrentCell.ColumnIndex

        If numcol = nCol_Quantità Or numcol = ncol_NumColli Or numcol = nCol_PrzIvaEscl Or numcol = ncol_PrzIvaIncl Or numcol = nCol_Sconto1 Or numcol = nCol_Sconto2 Or numcol = nCol_Sconto3 Then
            Dim tb As TextBox = CType(sender, TextBox)
            AddHandler tb.KeyPress, AddressOf TextBox_sconti_KeyPress

            Dim nAsc As Short
            nAsc = Asc(e.KeyChar)
            ' Codes below 48 (digit 0) that are not in the allowed list are cleared, as are codes
            ' above 57 (digit 9), so letters and other symbols never reach the cell.
            If nAsc < 48 And nAsc <> 24 And nAsc <> 8 And nAsc <> 44 And nAsc <> 45 And nAsc <> 46 Then
                nAsc = 0 ' codice per cancellare se non è intero
            ElseIf nAsc > 57 Then 'codice per cancellare se non è intero
                nAsc = 0
            End If
            ' A period is turned into a comma, so the decimal separator typed into the grid is
            ' always a comma. Example: typing "12." yields "12,".
            If e.KeyChar = "." Then
                nAsc = 44
            End If

            ' Allows only one decimal separator: with "12,5" already in the box, a further comma
            ' or period is dropped. The same rule below allows only one minus sign, but it does
            ' not check the sign's position.
            If nAsc = 44 And tb.Text.IndexOf(",") >= 0 Then nAsc = 0

            If nAsc = 45 And tb.Text.IndexOf("-") >= 0 Then nAsc = 0

            e.KeyChar = Chr(nAsc)
            RemoveHandler tb.KeyPress, AddressOf TextBox_sconti_KeyPress
        End If
    End Sub
    ''' <summary>
    ''' Checks every row in grid order and stops at the first problem. For lot items (type 2) and
    ''' serial items (type 3) that have a non-empty serial/lot cell, it rejects the placeholder
    ''' texts for a missing lot or serial. For lot items, it also rejects an expiry date that
    ''' VerificaInserimentoData refuses. Rows with an empty serial cell are not checked. Returns
    ''' True when no row fails.
    ''' </summary>
    Public Function verificaInsDataScadenzaLotto() As Boolean
        If intTipoDocumento = 4 Or intTipoDocumento = 5 Or intTipoDocumento = 6 Or intTipoDocumento = 7 Then
            Return True ' se ddtCliente o Richiesta non bisogna verificare la data di scadenza del lotto
        End If
        Dim nRiga As Integer
        For nRiga = 0 To dgDettagli.RowCount - 1

            If (dgDettagli.Item(ncol_IDTipologiaArt, nRiga).Value = 2 Or dgDettagli.Item(ncol_IDTipologiaArt, nRiga).Value = 3) AndAlso (VerificaLunghezzaNulla.Len2(dgDettagli.Item(ncol_SerialeLotto, nRiga).Value) <> 0) Then

                If dgDettagli.Item(ncol_SerialeLotto, nRiga).Value.ToString = "Lotto mancante" Then
                    If intTipoDocumento = 4 Or intTipoDocumento = 5 Or intTipoDocumento = 6 Or intTipoDocumento = 7 Then
                        Return True ' se ddtCliente o Richiesta non bisogna verificare la presenza del lotto
                    End If
                    ' On failure, makes the lot and expiry columns visible and selects the row's
                    ' expiry cell so the user sees where to act; the caller gets False.
                    MessageBoxAutoClose.Show("Lotto non inserito", "attenzione")
                    dgDettagli.Columns("SerialeLotto").Visible = True
                    dgDettagli.Columns("DataScadLotto").Visible = True
                    dgDettagli.Item(ncol_DataScadLotto, nRiga).Selected = True
                    Return False
                End If
                If dgDettagli.Item(ncol_SerialeLotto, nRiga).Value.ToString = "Seriale mancante" Then
                    If intTipoDocumento = 4 Or intTipoDocumento = 5 Or intTipoDocumento = 6 Or intTipoDocumento = 7 Then
                        Return True ' se ddtCliente o Richiesta non bisogna verificare la presenza del seriale
                    End If
                    MessageBoxAutoClose.Show("Numero seriale non inserito", "attenzione")
                    dgDettagli.Columns("SerialeLotto").Visible = True
                    dgDettagli.Columns("DataScadLotto").Visible = True
                    dgDettagli.Item(ncol_DataScadLotto, nRiga).Selected = True
                    Return False
                End If
                ' Only lot items need an expiry date; serial items (type 3) stop after the
                ' placeholder checks.
                If dgDettagli.Item(ncol_IDTipologiaArt, nRiga).Value = 2 Then
                    'verifica inserimento data scad.lotto
                    If Not (VerificaInserimentoData(dgDettagli.Item(ncol_DataScadLotto, nRiga).Value)) Then
                        MessageBoxAutoClose.Show("Data Scadenza Lotto errata", "attenzione")
                        dgDettagli.Columns("SerialeLotto").Visible = True
                        dgDettagli.Columns("DataScadLotto").Visible = True
                        dgDettagli.Item(ncol_DataScadLotto, nRiga).Selected = True
                        Return False
                    End If
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Sets editability of the lot and expiry cells on every row from the article type. Type 2
    ''' makes both editable on white. Type 3 makes only the serial editable and greys the expiry.
    ''' Any other type greys and locks both. The type cell is converted to Integer, so it must hold
    ''' a number.
    ''' </summary>
    Public Sub FormattaDGCelleLottiEScadenze()
        Dim nRiga As Integer = 0
        Dim nIDTipologiaArt As Integer
        Do Until nRiga = dgDettagli.RowCount
            nIDTipologiaArt = dgDettagli.Item(ncol_IDTipologiaArt, nRiga).Value
            Select Case nIDTipologiaArt
                Case 2
                    dgDettagli.Rows(nRiga).Cells(ncol_SerialeLotto).Style.BackColor = Color.White
                    dgDettagli.Rows(nRiga).Cells(ncol_SerialeLotto).ReadOnly = False
                    dgDettagli.Rows(nRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.White
                    dgDettagli.Rows(nRiga).Cells(ncol_DataScadLotto).ReadOnly = False
                Case 3
                    dgDettagli.Rows(nRiga).Cells(ncol_SerialeLotto).Style.BackColor = Color.White
                    dgDettagli.Rows(nRiga).Cells(ncol_SerialeLotto).ReadOnly = False
                    dgDettagli.Rows(nRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
                    dgDettagli.Rows(nRiga).Cells(ncol_DataScadLotto).ReadOnly = True
                Case Else
                    dgDettagli.Rows(nRiga).Cells(ncol_SerialeLotto).Style.BackColor = Color.LightGray
                    dgDettagli.Rows(nRiga).Cells(ncol_SerialeLotto).ReadOnly = True
                    dgDettagli.Rows(nRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
                    dgDettagli.Rows(nRiga).Cells(ncol_DataScadLotto).ReadOnly = True
            End Select
            nRiga = nRiga + 1
        Loop
    End Sub
    ''' <summary>
    ''' Locks and shades the six computed columns (amounts, purchase prices, taxable total, tax
    ''' total) on every row, so they only change through code. It must stay in step with
    ''' FormattaCellaPrezziEImporti, which does the same for a single row.
    ''' </summary>
    Public Sub FormattaDGCelleImporto()
        'determina le celle Importo, ImportoIvato, prezzoAcquisto, przAcquistoIvato, 
        Dim nRiga As Integer = 0
        Do Until nRiga = dgDettagli.RowCount
            dgDettagli.Rows(nRiga).Cells(nCol_Importo).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(nRiga).Cells(nCol_Importo).ReadOnly = True
            dgDettagli.Rows(nRiga).Cells(ncol_ImportoIvato).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(nRiga).Cells(ncol_ImportoIvato).ReadOnly = True
            dgDettagli.Rows(nRiga).Cells(nCol_prezzoAcquisto).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(nRiga).Cells(nCol_prezzoAcquisto).ReadOnly = True
            dgDettagli.Rows(nRiga).Cells(ncol_przAcquistoIvato).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(nRiga).Cells(ncol_przAcquistoIvato).ReadOnly = True
            dgDettagli.Rows(nRiga).Cells(nCol_TotImponibile).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(nRiga).Cells(nCol_TotImponibile).ReadOnly = True
            dgDettagli.Rows(nRiga).Cells(nCol_TotImposta).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(nRiga).Cells(nCol_TotImposta).ReadOnly = True
            nRiga = nRiga + 1
        Loop
    End Sub
    ''' <summary>
    ''' Single-row form of FormattaDGCelleImporto; numRiga must be a valid row index.
    ''' </summary>
    Public Sub FormattaCellaPrezziEImporti(ByVal numRiga As Integer)
        'determina le celle Importo, ImportoIvato, prezzoAcquisto, przAcquistoIvato, 
        dgDettagli.Rows(numRiga).Cells(nCol_Importo).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(nCol_Importo).ReadOnly = True
        dgDettagli.Rows(numRiga).Cells(ncol_ImportoIvato).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(ncol_ImportoIvato).ReadOnly = True
        dgDettagli.Rows(numRiga).Cells(nCol_prezzoAcquisto).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(nCol_prezzoAcquisto).ReadOnly = True
        dgDettagli.Rows(numRiga).Cells(ncol_przAcquistoIvato).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(ncol_przAcquistoIvato).ReadOnly = True
        dgDettagli.Rows(numRiga).Cells(nCol_TotImponibile).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(nCol_TotImponibile).ReadOnly = True
        dgDettagli.Rows(numRiga).Cells(nCol_TotImposta).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(nCol_TotImposta).ReadOnly = True
    End Sub
    ''' <summary>
    ''' Single-row shading that, unlike FormattaDGCelleLottiEScadenze, leaves all three cells
    ''' read-only for every type and also covers the production date. Types 2 and 3 get light yellow
    ''' on serial and production date. The expiry cell is yellow only for type 2 and grey for type
    ''' 3.
    ''' </summary>
    Public Sub FormattaCellaLottiEScadenze(ByVal numRiga As Integer, ByVal intIDTipologiaArt As Integer)

        Select Case intIDTipologiaArt
            Case 2
                dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).Style.BackColor = Color.LightYellow
                dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).ReadOnly = True
                dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightYellow
                dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True
                dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).Style.BackColor = Color.LightYellow
                dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).ReadOnly = True
            Case 3
                dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).Style.BackColor = Color.LightYellow
                dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).ReadOnly = True
                dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
                dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True
                dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).Style.BackColor = Color.LightYellow
                dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).ReadOnly = True
            Case Else
                dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).Style.BackColor = Color.LightGray
                dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).ReadOnly = True
                dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
                dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True
                dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).Style.BackColor = Color.LightGray
                dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).ReadOnly = True
        End Select
    End Sub

    ''' <summary>
    ''' Single-row expiry check used after editing the expiry cell: only type 2 rows are tested, and
    ''' any other type returns True. It ignores intTipoDocumento, so the document types exempted by
    ''' the whole-grid check are still checked here.
    ''' </summary>
    Public Function verificaInsDataScadenzaLottoSuRiga(ByVal numRiga As Integer) As Boolean

        If Not (IsDBNull(dgDettagli.Item(ncol_IDTipologiaArt, numRiga).Value)) Then
            If dgDettagli.Item(ncol_IDTipologiaArt, numRiga).Value = 2 Then
                'verifica inserimento data scad.lotto
                If Not (VerificaInserimentoData(dgDettagli.Item(ncol_DataScadLotto, numRiga).Value)) Then
                    MessageBoxAutoClose.Show("Data Scadenza Lotto errata", "attenzione")
                    dgDettagli.Columns("SerialeLotto").Visible = True
                    dgDettagli.Columns("DataScadLotto").Visible = True
                    dgDettagli.Item(ncol_DataScadLotto, numRiga).Selected = True
                    Return False
                Else '    'verifica inserimento data scad.lotto
                    Return True
                End If
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the DataGridView from showing its default
    ''' error dialog, so value conversion errors in the grid are dropped without notice.
    ''' </summary>
    Private Sub dgDettagli_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgDettagli.DataError

    End Sub

    ''' <summary>
    ''' Copies the entered cell's value into txtValoreCella. Quantity, discounts and package count
    ''' are shown as plain Single numbers. Unit prices are formatted to SQL_intNumDecPrz decimals.
    ''' Any conversion error, such as an empty or non-numeric cell, is swallowed, so entering a cell
    ''' never raises and the text box keeps its previous text.
    ''' </summary>
    Private Sub dgDettagli_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellEnter
        Try

            If dgDettagli.Rows.Count = 0 Then Exit Sub
            Dim dgDettagliCellaDettagli As DataGridViewCell
            Dim numcol As Integer
            Dim numRiga As Integer
            dgDettagliCellaDettagli = dgDettagli.CurrentCell
            numcol = dgDettagliCellaDettagli.ColumnIndex
            numRiga = dgDettagliCellaDettagli.RowIndex
            If numcol = nCol_Quantità Or numcol = nCol_Sconto1 Or numcol = nCol_Sconto2 Or numcol = nCol_Sconto3 Or numcol = ncol_NumColli Then
                Dim singlePercRidEv As Single
                singlePercRidEv = dgDettagli.Item(numcol, numRiga).Value
                txtValoreCella.Text = singlePercRidEv
            ElseIf numcol = nCol_PrzIvaEscl Then
                Dim decPrezzoUnitEv As Decimal
                decPrezzoUnitEv = dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value
                txtValoreCella.Text = FormatNumber(decPrezzoUnitEv, SQL_intNumDecPrz)
            ElseIf numcol = ncol_PrzIvaIncl Then
                Dim decPrezzoUnitEv As Decimal
                decPrezzoUnitEv = dgDettagli.Item(ncol_PrzIvaIncl, numRiga).Value
                txtValoreCella.Text = FormatNumber(decPrezzoUnitEv, SQL_intNumDecPrz)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works on CurrentCell rather than on e. It first rewrites the VAT code, price list and
    ''' account type as integers and refreshes the VAT rate text. It then normalises the edited
    ''' value and hands the row to CalcoliInDettagli or CalcNumColli. Editing the expiry cell
    ''' instead runs the single-row lot check.
    ''' </summary>
    Private Sub dgDettagli_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellEndEdit
        Dim dgDettagliCellaDettagli As DataGridViewCell

        Dim numcol As Integer
        Dim numRiga As Integer
        Dim nIDCodIva As Integer
        Dim decPrzIvaEscl As Decimal
        Dim decPrzIvaIncl As Decimal
        dgDettagliCellaDettagli = dgDettagli.CurrentCell
        numcol = dgDettagliCellaDettagli.ColumnIndex
        numRiga = dgDettagliCellaDettagli.RowIndex

        ''RIMETTE L'ALIQUOTA IVA LA CODICE IVA
        nIDCodIva = dgDettagli.Item(nCol_IDCodIva, numRiga).Value
        ' Writing the value back after converting it to Integer stores a whole number in the cell;
        ' the same is done for the price list and account type below.
        dgDettagli.Item(nCol_IDCodIva, numRiga).Value = nIDCodIva
        ' A zero VAT code shows a prompt to pick a rate. Otherwise the rate description from
        ' SQL_RicavaDescrIva is shown followed by "  (Apri...)".
        If nIDCodIva = 0 Then
            dgDettagli.Item(nCol_AliquotaIVA, numRiga).Value = "Selezionare Aliquota"
        Else
            dgDettagli.Item(nCol_AliquotaIVA, numRiga).Value = SQL_RicavaDescrIva(nIDCodIva).ToString + "  " + "(Apri...)"
        End If
        Dim nIDmagazzino As Integer
        ' Read here so it can be passed to the expiry date dialog at the end of this method.
        nIDmagazzino = dgDettagli.Item("colIDMagazzino", numRiga).Value
        Dim nListino As Integer
        nListino = dgDettagli.Item(nCol_Listino, numRiga).Value
        dgDettagli.Item(nCol_Listino, numRiga).Value = nListino
        Dim nIDTipoConto As Integer
        nIDTipoConto = dgDettagli.Item(nCol_IDTipoConto, numRiga).Value
        dgDettagli.Item(nCol_IDTipoConto, numRiga).Value = nIDTipoConto

        If numcol = nCol_Quantità Then
            Dim singleQuantità As Decimal
            ' An empty cell, or one holding only "," or "-" (which the keystroke filter allows),
            ' counts as 0 instead of failing the conversion. The same rule is applied to both
            ' prices and all three discounts below.
            If VerificaLunghezzaNulla.Len2(dgDettagliCellaDettagli.Value) = 0 Then
                singleQuantità = 0
            Else
                If dgDettagliCellaDettagli.Value.ToString = "," Or dgDettagliCellaDettagli.Value.ToString = "-" Then
                    singleQuantità = 0
                Else
                    singleQuantità = dgDettagli.Item(nCol_Quantità, numRiga).Value
                End If
            End If
            dgDettagli.Item(nCol_Quantità, numRiga).Value = singleQuantità

            ' The recalculation runs only after the cleaned value has been written back, so
            ' CalcoliInDettagli reads the normalised quantity.
            CalcoliInDettagli(numRiga)
        ElseIf numcol = ncol_NumColli Then
            If VerificaLunghezzaNulla.Len2(dgDettagliCellaDettagli.Value) <> 0 Then
                ' Any period in the package count becomes a comma. CalcNumColli then runs whatever
                ' the value, including empty.
                dgDettagliCellaDettagli.Value = dgDettagliCellaDettagli.Value.ToString.Replace(".", ",")
                If Not dgDettagliCellaDettagli.Value = "," Then
                    Dim singleNumColli As Single
                    singleNumColli = dgDettagli.Item(ncol_NumColli, numRiga).Value
                End If
            End If
            CalcNumColli()


        ElseIf numcol = nCol_PrzIvaEscl Then
            Dim decPrezzoUnitEv As Decimal
            If VerificaLunghezzaNulla.Len2(dgDettagliCellaDettagli.Value) = 0 Then
                decPrzIvaEscl = 0
            Else
                If dgDettagliCellaDettagli.Value.ToString = "," Or dgDettagliCellaDettagli.Value.ToString = "-" Then
                    decPrzIvaEscl = 0
                Else
                    decPrzIvaEscl = dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value
                End If
            End If
            ' The net price goes into PrzUnit4dec first. The VAT-inclusive price is then computed
            ' from that cell with CalcoloIVA and the row's VAT code, so the gross price always
            ' follows the stored net value.
            dgDettagli.Item(nCol_PrzUnit4dec, numRiga).Value = decPrzIvaEscl
            decPrezzoUnitEv = dgDettagli.Item(nCol_PrzUnit4dec, numRiga).Value
            dgDettagli.Item(ncol_PrzIvaIncl, numRiga).Value = CalcoloIVA(decPrezzoUnitEv, nIDCodIva)
            dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value = decPrzIvaEscl
            CalcoliInDettagli(numRiga)


        ElseIf numcol = ncol_PrzIvaIncl Then
            If VerificaLunghezzaNulla.Len2(dgDettagliCellaDettagli.Value) = 0 Then
                decPrzIvaIncl = 0
            Else
                If dgDettagliCellaDettagli.Value.ToString = "," Or dgDettagliCellaDettagli.Value.ToString = "-" Then
                    decPrzIvaIncl = 0
                Else
                    decPrzIvaIncl = dgDettagli.Item(ncol_PrzIvaIncl, numRiga).Value
                End If
            End If
            Dim decImportoUnitEv As Decimal
            ' Back-calculates the net price from the VAT-inclusive one. PrzUnit4dec keeps the full
            ' result, while PrzIvaEscl gets it rounded to SQL_intNumDecPrz decimals. Example: a
            ' result of 8.19672 with 2 decimals shows 8.20 but keeps 8.19672 for
            ' CalcoliInDettagli.
            decImportoUnitEv = scorporoIVA(decPrzIvaIncl, nIDCodIva)
            dgDettagli.Item(nCol_PrzUnit4dec, numRiga).Value = decImportoUnitEv
            dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value = FormatNumber(decImportoUnitEv, SQL_intNumDecPrz)
            dgDettagli.Item(ncol_PrzIvaIncl, numRiga).Value = decPrzIvaIncl

            CalcoliInDettagli(numRiga)

        ElseIf numcol = nCol_Sconto1 Then
            ' Each discount is cleaned the same way and stored back as a Decimal before the row is
            ' recalculated.
            Dim dblPercRidEv As Decimal

            If VerificaLunghezzaNulla.Len2(dgDettagliCellaDettagli.Value) = 0 Then
                dblPercRidEv = 0
            Else
                If dgDettagliCellaDettagli.Value.ToString = "," Or dgDettagliCellaDettagli.Value.ToString = "-" Then
                    dblPercRidEv = 0
                Else
                    dblPercRidEv = dgDettagli.Item(nCol_Sconto1, numRiga).Value
                End If
            End If
            dgDettagli.Item(nCol_Sconto1, numRiga).Value = dblPercRidEv
            CalcoliInDettagli(numRiga)

        ElseIf numcol = nCol_Sconto2 Then
            Dim dblPercRidEv As Decimal

            If VerificaLunghezzaNulla.Len2(dgDettagliCellaDettagli.Value) = 0 Then
                dblPercRidEv = 0
            Else
                If dgDettagliCellaDettagli.Value.ToString = "," Or dgDettagliCellaDettagli.Value.ToString = "-" Then
                    dblPercRidEv = 0
                Else
                    dblPercRidEv = dgDettagli.Item(nCol_Sconto2, numRiga).Value
                End If
            End If
            dgDettagli.Item(nCol_Sconto2, numRiga).Value = dblPercRidEv

            CalcoliInDettagli(numRiga)

        ElseIf numcol = nCol_Sconto3 Then
            Dim dblPercRidEv As Decimal
            If VerificaLunghezzaNulla.Len2(dgDettagliCellaDettagli.Value) = 0 Then
                dblPercRidEv = 0
            Else
                If dgDettagliCellaDettagli.Value.ToString = "," Or dgDettagliCellaDettagli.Value.ToString = "-" Then
                    dblPercRidEv = 0
                Else
                    dblPercRidEv = dgDettagli.Item(nCol_Sconto3, numRiga).Value
                End If
            End If
            dgDettagli.Item(nCol_Sconto3, numRiga).Value = dblPercRidEv


            CalcoliInDettagli(numRiga)

        End If
        ' Checked after the branches above, so it runs only for the expiry column. When the row's
        ' lot item fails the date check, visInsDataScadLotto is opened with the article, type,
        ' document type, warehouse, serial and row, so the date can be entered there.
        If numcol = ncol_DataScadLotto Then

            If Not (verificaInsDataScadenzaLottoSuRiga(numRiga)) Then
                Dim nIDArt As Integer = dgDettagli.Item(nCol_IDarticolo, numRiga).Value
                Dim nIDTipologiaArt As Integer
                Dim strseriale As String = dgDettagli.Item(ncol_SerialeLotto, numRiga).Value
                nIDTipologiaArt = dgDettagli.Item(ncol_IDTipologiaArt, numRiga).Value
                Call AperturaForm.visInsDataScadLotto(Me, nIDArt, nIDTipologiaArt, intTipoDocumento, nIDmagazzino, strseriale, numRiga, "DataScadenza")

            End If

        End If

    End Sub


End Class
