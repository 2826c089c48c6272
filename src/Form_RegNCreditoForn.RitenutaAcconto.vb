Partial Public Class Form_RegNCreditoForn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Double-clicking a detail row opens the picker for that row's VAT rate or account type,
    ''' depending on which column was clicked. Other columns and an empty grid do nothing. Any
    ''' exception is reported with a plain message box.
    ''' </summary>
    Private Sub dgDettagli_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellDoubleClick
        Try
            If dgDettagli.Rows.Count = 0 Then Exit Sub
            Dim CellSelezionata As DataGridViewCell
            CellSelezionata = dgDettagli.CurrentCell
            Dim intNumColonna As Integer
            intNumColonna = CellSelezionata.ColumnIndex '   <------ numero della colonna dg
            Dim intNumRiga As Integer
            intNumRiga = CellSelezionata.RowIndex 'and so on... with row

            Dim intIDCodiceIva As Integer
            Dim intTipoConto As Integer

            ' The two column tests are independent, but a cell has only one column index, so a
            ' double-click opens at most one dialog.
            If intNumColonna = nCol_AliquotaIVA Then

                ' The cell must also be selected, so a double-click that leaves the cell
                ' unselected opens nothing.
                If dgDettagli.Rows(intNumRiga).Cells("AliquotaIVA").Selected = True Then
                    intIDCodiceIva = dgDettagli.Item(nCol_IDCodIva, intNumRiga).Value
                    ' Setting the row's back colour to white clears any highlight the row had
                    ' before the user acts on it.
                    dgDettagli.Rows(intNumRiga).DefaultCellStyle.BackColor = Color.White
                    ' A row whose VAT code is 0 and whose cell shows no prompt (the heading row of
                    ' an included document) gets no rate dialog. A row showing the prompt to
                    ' choose a rate opens it, so it can get one.
                    If intIDCodiceIva = 0 AndAlso Len2(dgDettagli.Item(nCol_AliquotaIVA, intNumRiga).Value) = 0 Then
                        Exit Sub
                    End If

                    Dim dlgAliquote = New frmModAliquote       'form contenente le aliquote iva
                    dlgAliquote.Owner = Me

                    ' The dialog receives this form, the current code and the row index.
                    ' MOdificaAliquotaInDg takes the same kind of values (code, description, row)
                    ' to write a choice into the grid.
                    dlgAliquote.Inizializza(Me, intIDCodiceIva, intNumRiga)

                    ' The dialog is modal, so execution resumes here only after it closes.
                    dlgAliquote.ShowDialog()
                End If
            End If


            If intNumColonna = ncol_TipoConto Then

                If dgDettagli.Rows(intNumRiga).Cells("colTipoConto").Selected = True Then
                    intTipoConto = dgDettagli.Rows(intNumRiga).Cells(nCol_IDTipoConto).Value
                    dgDettagli.Rows(intNumRiga).DefaultCellStyle.BackColor = Color.White
                    ' As in the VAT case, a row with no account type and no prompt in the cell (the
                    ' heading row of an included document) gets no picker; a row showing the prompt
                    ' opens it, so it can get one.
                    If intTipoConto <> 0 OrElse Len2(dgDettagli.Item(ncol_TipoConto, intNumRiga).Value) <> 0 Then

                        Dim dlgCods = New DlgTipoConto
                        dlgCods.Owner = Me
                        dlgCods.VisualizzaDati(Nothing)
                        dlgCods.Text = My.Application.Info.Title & " - Contabilità - Tipologia Conto"
                        dlgCods.btnScegli.Visible = True
                        ' FormChiamante and numRIgaDgFormChiamante tell the dialog which form and
                        ' which grid row asked. They match the ID, description and row parameters
                        ' of ModificaTipoContoInDg.
                        dlgCods.FormChiamante = Me       'la uso per sapere quale form interroga il dlg
                        dlgCods.numRIgaDgFormChiamante = intNumRiga
                        dlgCods.cmbTipologia.Text = "Costo"
                        dlgCods.ShowDialog()

                    End If

                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Writes a VAT code into one row. The visible cell shows the description followed by an
    ''' "(Apri...)" hint, or a prompt when the code is 0. The hidden column keeps the numeric code,
    ''' and CalcoliInDettagli then recomputes that row. numRiga must be a valid row index.
    ''' </summary>
    Public Sub MOdificaAliquotaInDg(ByVal int_IDCodIva As Integer, ByVal DescrAliqIva As String, ByVal numRiga As Integer)
        Dim decPrezzoVendita As Decimal
        Dim decAliquota As Decimal

        If int_IDCodIva = 0 Then ' se non c'è una Aliquota
            dgDettagli.Item(nCol_AliquotaIVA, numRiga).Value = "Scegliere Aliquota"
        Else ' se c'è una aliquota i.v.a
            dgDettagli.Item(nCol_AliquotaIVA, numRiga).Value = DescrAliqIva & "  (Apri...)"

        End If

        ' The code is stored before the recalculation below, so the row already carries it when
        ' CalcoliInDettagli runs.
        dgDettagli.Item(nCol_IDCodIva, numRiga).Value = int_IDCodIva
        '--------
        decPrezzoVendita = Convert.ToDecimal(dgDettagli.Item(nCol_Importo4Dec, numRiga).Value)

        decAliquota = Mod_TabCodiciIva.SQL_RicavaAliqIva(int_IDCodIva)

        '-----------------------------------CALCOLI E SOMMATORIE RIGA Dettaglio--------------------------------
        Call CalcoliInDettagli(numRiga)
        '-----------------------------------------------------------------------------------------------------

    End Sub
    ''' <param name="intID">Id tipo conto</param>
    ''' <param name="Descriz">Descrizione tipo conto</param>
    ''' <param name="numRiga">num Riga su dg. dettagli</param>
    Public Sub ModificaTipoContoInDg(ByVal intID As Integer, ByVal Descriz As String, ByVal numRiga As Integer)
        ' ID 0 means no account type. The cell then shows a generic prompt instead of a
        ' description, and the hidden ID column is still overwritten with 0.
        If intID = 0 Then
            dgDettagli.Item(ncol_TipoConto, numRiga).Value = "Tipo di Conto  (Apri...)"
        Else
            dgDettagli.Item(ncol_TipoConto, numRiga).Value = Descriz & "  (Apri...)"
        End If

        dgDettagli.Item(nCol_IDTipoConto, numRiga).Value = intID

    End Sub


    ''' <summary>
    ''' A new withholding percentage recomputes the withholding, the net to pay and the payment
    ''' balance. Nothing is recomputed until a payment method is set and the grid has at least one
    ''' row.
    ''' </summary>
    Private Sub txtPercRitAcconto_TextChanged(sender As Object, e As EventArgs) Handles txtPercRitAcconto.TextChanged
        If Len2(cmbPagamento.Text) = 0 Then Exit Sub
        If dgDettagli.RowCount = 0 Then Exit Sub

        ' The text values are converted implicitly to Single. CalcolaRitAcconto uses only the
        ' second one, because it rebuilds the taxable base from the flagged rows.
        CalcolaRitAcconto(txtTotImponibile.Text, txtTotIvato.Text)
        RicalcolaSaldoPagamenti()

        'inserisce la nuova ritenuta nella rata
        If Registra = True Then InserisciRateInCollection()
    End Sub

    ''' <summary>
    ''' The reminder appears only when the option ends up checked. The withholding applies only to
    ''' rows ticked in the Rit.Acconto column, so the user still has to tick them.
    ''' </summary>
    Private Sub opzRitenutaAcconto_Click(sender As Object, e As EventArgs) Handles opzRitenutaAcconto.Click
        If opzRitenutaAcconto.Checked Then
            MessageBox.Show("Specificare per quali righe si desidera applicare la ritenuta d'acconto.  " & vbCrLf & vbCrLf &
                            "Attivare/Disattivare attraverso il flag sulle righe del documento (colonna Rit.Acconto).", "Attenzione",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    ''' <summary>
    ''' Rebuilds the withholding panel and totals for the new state. When Registra is True it also
    ''' regenerates the installments, so they follow the new net amount.
    ''' </summary>
    Private Sub opzRitenutaAcconto_CheckedChanged(sender As Object, e As EventArgs) Handles opzRitenutaAcconto.CheckedChanged
        Call VerificaRitAccontoSelezionata()
        'inserisce la nuova ritenuta nella rata
        If Registra = True Then InserisciRateInCollection()
    End Sub
    ''' <summary>
    ''' Shows or hides the withholding controls to match opzRitenutaAcconto and loads the
    ''' percentages. Convert.ToInt32 at the top runs in both branches, so txtIDFattura must hold an
    ''' integer even when the option is being cleared.
    ''' </summary>
    Public Sub VerificaRitAccontoSelezionata()
        Dim id_Doc As Integer = Convert.ToInt32(txtIDFattura.Text)

        If opzRitenutaAcconto.Checked Then
            opzRitenutaAcconto.BackColor = Color.Lavender
            dgDettagli.Columns(nCol_CalcRitAcconto).Visible = True
            txtPercRitAcconto.Enabled = True
            txtPercRitAccSuImp.Enabled = True
            lblRitAccontoSuImpon.Enabled = True
            txtRitAccontoSuImp.Enabled = True
            lblNettoAPagare.Enabled = True
            '------prende il valore standard della ritenuta d'acconto-----------------
            If Registra = True Then
                Dim PercRitAcc As Single = cl._sqlScalar_dbl("SELECT PercRitAcconto FROM TAB_PARAMETRI")
                txtPercRitAcconto.Text = PercRitAcc
                txtPercRitAccSuImp.Text = String.Format("{0:N}", "100")
            Else

                Dim dt As DataSet = MosSQL_tabelle.SQL_DSTabDocumenti(id_Doc)
                Dim percSuImponRitAcc As Single
                Dim percRitAcconto As Single
                ' Each pass overwrites both values, so with several rows the last row wins. A
                ' DBNull base falls back to 100, meaning the whole flagged amount. With zero rows
                ' both values stay 0.
                For i = 0 To dt.Tables(0).Rows.Count - 1
                    If dt.Tables(0).Rows(i).Item("percSuImponRitAcc") Is DBNull.Value Then
                        percSuImponRitAcc = 100
                    Else
                        percSuImponRitAcc = dt.Tables(0).Rows(i).Item("percSuImponRitAcc")
                    End If
                    percRitAcconto = dt.Tables(0).Rows(i).Item("percRitAcconto")
                Next

                txtPercRitAccSuImp.Text = String.Format("{0:N}", percSuImponRitAcc)

                ' A saved rate of 0 is treated as unset, so the default from TAB_PARAMETRI is
                ' shown instead.
                If percRitAcconto = 0 Then
                    Dim PercRitAcc As Single = cl._sqlScalar_dbl("SELECT PercRitAcconto FROM TAB_PARAMETRI")
                    txtPercRitAcconto.Text = PercRitAcc
                Else
                    Dim PercRitAcc As Single
                    Dim dt2 As DataSet = MosSQL_tabelle.SQL_DSTabDocumenti(id_Doc)
                    For i = 0 To dt2.Tables(0).Rows.Count - 1
                        PercRitAcc = dt.Tables(0).Rows(i).Item("percRitAcconto")
                    Next
                    txtPercRitAcconto.Text = PercRitAcc
                End If
            End If
            '-----------------------------------------------------
            Call CalcolaRitAcconto(txtTotImponibile.Text, txtTotIvato.Text)
            RicalcolaSaldoPagamenti()
        Else
            ' Clearing the option hides the flag column, empties both percentages and sets the
            ' withholding to zero. Emptying the text boxes fires their TextChanged handlers, but
            ' CalcolaRitAcconto does nothing while the option is unchecked.
            dgDettagli.Columns(nCol_CalcRitAcconto).Visible = False
            opzRitenutaAcconto.BackColor = Color.Transparent
            txtPercRitAcconto.Enabled = False
            txtPercRitAcconto.Text = Nothing
            txtPercRitAccSuImp.Enabled = False
            txtPercRitAccSuImp.Text = Nothing
            lblRitAccontoSuImpon.Text = "Rit.Acconto (%) su Tot Impon."
            lblRitAccontoSuImpon.Enabled = False
            txtRitAccontoSuImp.Enabled = False
            lblNettoAPagare.Enabled = False
            txtNettoAPagare.Enabled = False
            txtRitAccontoSuImp.Text = FormatNumber(0, SQL_intNumDecTotDoc)

            Dim decRitAcconto As Decimal
            Dim decTotaleDocumento As Decimal
            ' With no withholding, the net to pay equals the VAT-inclusive total, and empty text
            ' counts as 0. Example: a total of 1830 minus a withholding of 0 gives 1830, formatted
            ' with SQL_intNumDecTotDoc decimals.
            If Len2(txtRitAccontoSuImp.Text) = 0 Then
                decRitAcconto = 0
            Else
                decRitAcconto = txtRitAccontoSuImp.Text
            End If
            If Len2(txtTotIvato.Text) = 0 Then
                decTotaleDocumento = 0
            Else
                decTotaleDocumento = txtTotIvato.Text
            End If
            Dim decNettoPagare As Decimal = decTotaleDocumento - decRitAcconto

            txtNettoAPagare.Text = FormatNumber(decNettoPagare, SQL_intNumDecTotDoc)
            Call RicalcolaSaldoPagamenti()
        End If

    End Sub

    Private Sub dgDettagli_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellClick

    End Sub
    ''' <summary>
    ''' Unlike the txtPercRitAcconto handler, this one recomputes only the withholding and the
    ''' installments. It has no guard on rows or payment method and does not call
    ''' RicalcolaSaldoPagamenti.
    ''' </summary>
    Private Sub txtPercRitAccSuImp_TextChanged(sender As Object, e As EventArgs) Handles txtPercRitAccSuImp.TextChanged
        Call CalcolaRitAcconto(txtTotImponibile.Text, txtTotIvato.Text)
        'inserisce la nuova ritenuta nella rata
        If Registra = True Then InserisciRateInCollection()
    End Sub

    ''' <summary>
    ''' Scans every row for a ticked withholding flag. If none is ticked, the option is switched off
    ''' and the panel reset, so the option never stays on with nothing to apply to. An empty grid
    ''' counts as no flags. If the option was checked, clearing it also raises CheckedChanged, which
    ''' reruns VerificaRitAccontoSelezionata.
    ''' </summary>
    Public Sub ImpostaRitAccTrue_False()
        Dim nr As Integer = 0
        Dim intVerificaSelezCheckBox As Integer = 0

        While nr <> dgDettagli.RowCount

            If dgDettagli.Item(nCol_CalcRitAcconto, nr).Value = True Then
                intVerificaSelezCheckBox = 1
            End If
            nr = nr + 1
        End While

        If intVerificaSelezCheckBox = 0 Then
            opzRitenutaAcconto.Checked = False
            dgDettagli.Columns(nCol_CalcRitAcconto).Visible = False
            opzRitenutaAcconto.BackColor = Color.Transparent
            txtPercRitAcconto.Enabled = False
            txtPercRitAcconto.Text = Nothing
            txtPercRitAccSuImp.Enabled = False
            txtPercRitAccSuImp.Text = Nothing
            lblRitAccontoSuImpon.Text = "Rit.Acconto (%) su Tot Impon."
            lblRitAccontoSuImpon.Enabled = False
            txtRitAccontoSuImp.Enabled = False
            lblNettoAPagare.Enabled = False
            txtNettoAPagare.Enabled = False

            txtRitAccontoSuImp.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        End If

    End Sub

    ''' <summary>
    ''' Filters keys in the base-percentage box. Digits, backspace, comma, period and code 24 pass;
    ''' every other key is replaced by character code 0. A period becomes a comma, and a second
    ''' comma is refused. Example: typing 5, 0, ., 5, . gives "50,5".
    ''' </summary>
    Private Sub txtPercRitAccSuImp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPercRitAccSuImp.KeyPress
        Dim NumLettura As Short
        'Asc" restituisce un valore di tipo Integer che rappresenta il codice carattere corrispondente al primo carattere 
        '  della stringa. Esempio: KeyAscii = Asc(Mid(sKeyAscii, 1))
        ' Chr restituisce una Stringa contenente il carattere associato al codice carattere specificato
        ' 8 è il canc, 44 sarebbe la virgola, 46 il punto, 48 - 57 i numeri.
        NumLettura = Asc(e.KeyChar)
        ' Codes below 48 pass only if they are listed here. Codes above 57 never pass, which
        ' excludes letters.
        If NumLettura < 48 And NumLettura <> 24 And NumLettura <> 8 And NumLettura <> 44 And NumLettura <> 46 Then
            NumLettura = 0
        Else
            If NumLettura > 57 Then
                NumLettura = 0
            End If
        End If
        If e.KeyChar = "." Then
            NumLettura = 44
        End If
        If NumLettura = 44 And txtPercRitAccSuImp.Text.IndexOf(",") >= 0 Then
            NumLettura = 0
        End If
        e.KeyChar = Chr(NumLettura)
    End Sub
    Private Sub txtPercRitAccSuImp_GotFocus(sender As Object, e As EventArgs) Handles txtPercRitAccSuImp.GotFocus
        YellowColor(txtPercRitAccSuImp)
    End Sub
    ''' <summary>
    ''' On leaving the box, empty text becomes 0 and the value is rewritten with two decimals. That
    ''' assignment fires TextChanged, which recomputes the withholding from the normalised value.
    ''' </summary>
    Private Sub txtPercRitAccSuImp_LostFocus(sender As Object, e As EventArgs) Handles txtPercRitAccSuImp.LostFocus
        WhiteColor(txtPercRitAccSuImp)

        Dim PercRitAcc As Single

        If Len2(txtPercRitAccSuImp.Text) = 0 Then
            PercRitAcc = 0
        Else
            PercRitAcc = Convert.ToSingle(txtPercRitAccSuImp.Text)
        End If
        txtPercRitAccSuImp.Text = FormatNumber(PercRitAcc, 2)

    End Sub

    ''' <summary>
    ''' Computes the withholding only while the option is checked. The taxable base is rebuilt from
    ''' the ticked rows, ignoring the TotImporto passed in. Net to pay is TotIvato minus the
    ''' withholding. Example: flagged rows of 1000 and 500 give 1500; a 100% base at a 20% rate
    ''' gives 1500 × 1 × 0.20 = 300; with TotIvato 1830 the net is 1530.
    ''' </summary>
    Public Sub CalcolaRitAcconto(ByVal TotImporto As Single, ByVal TotIvato As Single)
        If opzRitenutaAcconto.Checked = True Then

            ' TotImporto is ByVal, so resetting it here does not change the caller's value.
            TotImporto = 0
            Dim nr As Integer
            Dim RitAcconto As Single = 0
            Dim ImportoConRit As Single = 0
            'SOMMO GLI IMPORTI DELLE VOCI SELEZIONATE NEL CHECHBOX DELLA COLONNA
            Dim PercRitAcc As Single

            If Len2(txtPercRitAcconto.Text) = 0 Then
                PercRitAcc = 0
            Else
                PercRitAcc = Convert.ToSingle(txtPercRitAcconto.Text)
            End If
            '----------------------------------------------------------------------
            While nr <> dgDettagli.RowCount
                ' Each row's amount is read from column index 7 by position, so reordering the
                ' grid's columns changes what is summed.
                Dim ImpDg As Single = dgDettagli.Item(7, nr).Value
                If dgDettagli.Item(nCol_CalcRitAcconto, nr).Value = True Then
                    TotImporto = TotImporto + ImpDg
                End If
                nr = nr + 1
            End While
            '------------------------------------------------------------------------------
            Dim percSuImponRitAcc As String
            Dim PercImporto As Single
            If Len2(txtPercRitAccSuImp.Text) = 0 Then
                PercImporto = 0
            Else
                PercImporto = Convert.ToSingle(txtPercRitAccSuImp.Text)
            End If
            ' Both percentages are divided by 100. An empty field counts as 0 and produces no
            ' withholding.
            RitAcconto = TotImporto * (PercImporto / 100) * (PercRitAcc / 100)

            txtRitAccontoSuImp.Text = FormatNumber(RitAcconto, 2)


            '----------------------------------------------------------------------------------------------
            ImportoConRit = TotIvato - RitAcconto
            Dim decNettoPagare = FormatNumber(ImportoConRit, 2)
            txtNettoAPagare.Text = decNettoPagare

            Dim decTotSuRit = FormatNumber(TotImporto, 2)

            ' The label shows the rate, the base percentage and the flagged total. Example: rate
            ' 20, base 100 and total 1500 read "Rit.Acconto (20%)", then "sul 100 % di" followed
            ' by 1500 with two decimals.
            percSuImponRitAcc = "Rit.Acconto (" & txtPercRitAcconto.Text & "%)" & vbCrLf &
                                "sul " & PercImporto & " % di " & decTotSuRit
            lblRitAccontoSuImpon.Text = percSuImponRitAcc
        End If
    End Sub
    ''' <summary>
    ''' Shows the row count, e.g. "N.voci: 3". The RowsAdded and RowsRemoved handlers keep it
    ''' current.
    ''' </summary>
    Public Sub TotRigheInDatagrid()
        Dim NumeroTotRighe As String = "N.voci: " & dgDettagli.RowCount
        lblNumRighe.Text = NumeroTotRighe
    End Sub

    Private Sub dgDettagli_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles dgDettagli.RowsAdded
        TotRigheInDatagrid()
    End Sub

    Private Sub dgDettagli_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgDettagli.RowsRemoved
        TotRigheInDatagrid()
    End Sub

    ''' <summary>
    ''' Every edit of the number re-runs SQL_VerifEsistFatturaFornitore. When a matching document
    ''' exists, the label turns dark red with yellow text. dteDataFattura_ValueChanged repeats the
    ''' same check when the date changes.
    ''' </summary>
    Private Sub txtNumFatt_TextChanged(sender As Object, e As EventArgs) Handles txtNumFatt.TextChanged
        Dim Verifica As Boolean = SQL_VerifEsistFatturaFornitore(False)
        If Verifica = True Then
            lblNumNotaAcc.Text = "N° Esistente!"
            lblNumNotaAcc.BackColor = Color.DarkRed
            lblNumNotaAcc.ForeColor = Color.Yellow
        Else
            lblNumNotaAcc.Text = "Num. Nota Acc."

            lblNumNotaAcc.BackColor = Color.Transparent
            lblNumNotaAcc.ForeColor = Color.White
        End If
    End Sub

    Private Sub dteDataFattura_ValueChanged(sender As Object, e As EventArgs) Handles dteDataFattura.ValueChanged
        Dim Verifica As Boolean = SQL_VerifEsistFatturaFornitore(False)
        If Verifica = True Then
            lblNumNotaAcc.Text = "N° Esistente!"
            lblNumNotaAcc.BackColor = Color.DarkRed
            lblNumNotaAcc.ForeColor = Color.Yellow
        Else
            lblNumNotaAcc.Text = "Num. Nota Acc."
            lblNumNotaAcc.BackColor = Color.Transparent
            lblNumNotaAcc.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' The row move and delete buttons act on the details grid, so they are visible only while its
    ''' tab is selected.
    ''' </summary>
    Private Sub TabSchede_Click(sender As Object, e As EventArgs) Handles TabSchede.Click
        Dim NomeTab As String
        NomeTab = Me.TabSchede.SelectedTab.Name

        Select Case NomeTab
            Case "TabDettagliDocumento"
                btnSpostaRigaSu.Visible = True
                btnSpostaRigaGiù.Visible = True
                btnElimina.Visible = True

            Case Else
                btnSpostaRigaSu.Visible = False
                btnSpostaRigaGiù.Visible = False
                btnElimina.Visible = False

        End Select

    End Sub
    Private Sub dteDataFattura_Validated(sender As Object, e As EventArgs) Handles dteDataFattura.Validated
        'modifica la rata
        If Registra = True Then InserisciRateInCollection()
    End Sub
    ''' <summary>
    ''' This handler has no Handles clause, so it runs only for text boxes attached with AddHandler.
    ''' It acts only while the current grid cell is in the ncol_Importo column. It applies the same
    ''' filter as txtPercRitAccSuImp_KeyPress and also lets one minus sign through. Example: typing
    ''' "-12.5" gives "-12,5".
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        '8 è il canc, 44 sarebbe la virgola, 48 - 57 i numeri.
        If dgDettagli.CurrentCell.ColumnIndex = ncol_Importo Then
            Dim txb As System.Windows.Forms.TextBox = sender
            AddHandler txb.KeyPress, AddressOf TextBox_KeyPress
            Dim NumLettura As Short
            NumLettura = Asc(e.KeyChar)
            If NumLettura < 48 And NumLettura <> 24 And NumLettura <> 8 And NumLettura <> 44 And NumLettura <> 45 And NumLettura <> 46 Then
                NumLettura = 0
            Else
                If NumLettura > 57 Then NumLettura = 0
            End If
            If e.KeyChar = "." Then NumLettura = 44
            If NumLettura = 44 And txb.Text.IndexOf(",") >= 0 Then NumLettura = 0
            If NumLettura = 45 And txb.Text.IndexOf("-") >= 0 Then NumLettura = 0
            e.KeyChar = Chr(NumLettura)
            RemoveHandler txb.KeyPress, AddressOf TextBox_KeyPress
        End If
    End Sub

    ''' <summary>
    ''' When opened, dlgAnagrafica is placed at the screen coordinates of txtNomInModifica. Closing
    ''' it whenever the form moves keeps it from being left away from the box. dlgPianoConti is
    ''' closed as well.
    ''' </summary>
    Private Sub Form_RegNCreditoForn_Move(sender As Object, e As EventArgs) Handles Me.Move
        If VerificaFormAperto("dlgAnagrafica") = True Then
            Call ChiusuraForm_PerNome("dlgAnagrafica")
        End If
        If VerificaFormAperto("dlgPianoConti") = True Then
            Call ChiusuraForm_PerNome("dlgPianoConti")
        End If
    End Sub
    '---------------------------------------RICERCA NOMINATIVO---------------------------------------
    Private Sub txtNomInModifica_GotFocus(sender As Object, e As EventArgs) Handles txtNomInModifica.GotFocus
        YellowColor(txtNomInModifica)
    End Sub

    Private Sub txtNomInModifica_LostFocus(sender As Object, e As EventArgs) Handles txtNomInModifica.LostFocus
        WhiteColor(txtNomInModifica)
    End Sub
    ''' <summary>
    ''' Backspace (key code 8) clears the whole supplier, not one character: the name, the ID text,
    ''' intIDFornitore, and the filter via FiltraDatiFornitore(0). Down arrow (key code 40) opens
    ''' the search seeded with the current text.
    ''' </summary>
    Private Sub txtNomInModifica_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNomInModifica.KeyDown
        Select Case e.KeyCode
            Case Is = 8  'tasto backspace
                txtNomInModifica.Text = Nothing
                txtIDFornitore.Text = Nothing
                intIDFornitore = 0
                Call FiltraDatiFornitore(0)
            Case Is = 40   'Cursore giù
                If Len2(txtNomInModifica.Text) = 0 Then
                    ApriDLgRicerca(Nothing)
                Else
                    ApriDLgRicerca(txtNomInModifica.Text)
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Any other typed character opens the search seeded with that character, so typing starts a
    ''' lookup. Enter opens it empty. Backspace is excluded because KeyDown already cleared the
    ''' supplier, and space is ignored.
    ''' </summary>
    Private Sub txtCercaXNominativo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNomInModifica.KeyPress
        'generazione singolo carattere
        If e.KeyChar <> Convert.ToChar(Keys.Back) AndAlso e.KeyChar <> Convert.ToChar(Keys.Space) Then
            If e.KeyChar = Convert.ToChar(Keys.Enter) Then
                ApriDLgRicerca(Nothing)
            Else
                ApriDLgRicerca(e.KeyChar)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the search only when no dlgAnagrafica is already open, so keystrokes while it is
    ''' showing create no extra copies. intElementoSel is reset to 0 first.
    ''' </summary>
    Public Sub ApriDLgRicerca(ByVal strCarattere As String)

        'permette l'apertura del form solo se è chiuso
        If VerificaFormAperto("dlgAnagrafica") = False Then
            intElementoSel = 0
            VisualizzaFormDlgAnagrafica(strCarattere)
        End If

    End Sub
    Private Sub btnApriDlgAnagrafica_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagrafica.Click
        ApriDLgRicerca(Nothing)
    End Sub

    ''' <summary>
    ''' Places the search dialog at txtNomInModifica's coordinates, as wide as the box and 300
    ''' pixels high. The typed text is put in the search box with the caret at its end, so further
    ''' typing continues there. Show is modeless, so this method returns at once and the form stays
    ''' usable.
    ''' </summary>
    Public Sub VisualizzaFormDlgAnagrafica(ByVal strCarattere As String)
        Dim dlgCerca As New dlgAnagrafica

        dlgCerca.txtCercaXRagSociale.Text = strCarattere
        dlgCerca.txtCercaXRagSociale.SelectionStart = dlgCerca.txtCercaXRagSociale.Text.Length

        Dim posX As String

        posX = Recuperacoordinate_Oggetto(txtNomInModifica, "X")


        Dim posY As String
        posY = Recuperacoordinate_Oggetto(txtNomInModifica, "Y")

        Dim largForm As Integer = txtNomInModifica.Width
        dlgCerca.ClientSize = New Size(largForm, 300)

        dlgCerca.Owner = Me
        ' posX and posY are strings, converted implicitly to the Integer coordinates of Point.
        dlgCerca.Location = New Point(posX, posY)

        dlgCerca.Visualizza(Me, intTipoDocumento, 2, "Rag Sociale")
        dlgCerca.Show()
    End Sub
    '------------------------------------------------------------------------------------------------

    '-------------DISPLAY FORM
    Private Sub Form_RegFatture_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        txtNomInModifica.Focus()  'focus su Rag. Sociale Fornitore
    End Sub


    ''' <summary>
    ''' The apostrophe is the only key blocked in the number field; it is replaced by character code
    ''' 0.
    ''' </summary>
    Private Sub txtNumFatt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumFatt.KeyPress
        'Asc" restituisce un valore di tipo Integer che rappresenta il codice carattere corrispondente al primo carattere 
        '  della stringa. Esempio: KeyAscii = Asc(Mid(sKeyAscii, 1))
        ' Chr restituisce una Stringa contenente il carattere associato al codice carattere specificato

        Dim NumLettura As Short
        NumLettura = Asc(e.KeyChar)
        If e.KeyChar = "'" Then
            NumLettura = 0
        End If

        e.KeyChar = Chr(NumLettura)
    End Sub

    ''' <summary>
    ''' Handles clicks on three columns of the current row. The withholding column toggles the flag
    ''' and refreshes the option and totals. The reversal column opens the supplier's invoices to
    ''' reverse against. The reference column opens the linked document.
    ''' </summary>
    Private Sub dgDettagli_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellContentClick

        If dgDettagli.Rows.Count = 0 Then Exit Sub
        Dim intRiga As Integer
        intRiga = dgDettagli.CurrentRow.Index '<----- prende il n° della riga

        Dim numColonnaSelezionata As Integer 'numero colonna della cella selezionata
        numColonnaSelezionata = dgDettagli.CurrentCell.ColumnIndex


        Dim IndiceColonnaDaVerificare As Integer
        IndiceColonnaDaVerificare = dgDettagli.Rows(intRiga).Cells("CalcRitAcconto").ColumnIndex
        '----------------------------------------COLONNA SELEZIONA PER RIT. ACCONTO------------
        If IndiceColonnaDaVerificare = numColonnaSelezionata Then
            ' The flag is flipped here, so the new value is already in the cell when
            ' ImpostaRitAccTrue_False and CalcoloTotali read the flags.
            If dgDettagli.Item("CalcRitAcconto", intRiga).Value = False Then
                dgDettagli.Item("CalcRitAcconto", intRiga).Value = True
            Else
                dgDettagli.Item("CalcRitAcconto", intRiga).Value = False
            End If

            Call ImpostaRitAccTrue_False()

            Call CalcoloTotali()
        End If
        '-----------------------------------------------------------------------------------------

        '----------------------------------------COLONNA STORNA NOTA------------
        Dim IndiceColonnaStornaInNota As Integer
        IndiceColonnaStornaInNota = dgDettagli.Rows(intRiga).Cells("colStornaInFattura").ColumnIndex

        ' The reversal form receives a description made of strDescrizioneDoc, " N° ", the note
        ' number, the supplier name in brackets and the date. It also gets the note ID, the net to
        ' pay as the amount, and the row index. Convert.ToDecimal needs txtNettoAPagare to hold a
        ' number.
        If IndiceColonnaStornaInNota = numColonnaSelezionata Then
            Dim dataNota = dteDataFattura.Text
            Dim strNumNota = Trim(txtNumFatt.Text)


            Dim strDescr = strDescrizioneDoc & " N° " & strNumNota & " (" & Trim(txtNomInModifica.Text) & ")  - " & dataNota
            Dim importoNota As Decimal = Convert.ToDecimal(txtNettoAPagare.Text)
            importoNota = importoNota


            'Apre FORM contenete le fatture del fornitore
            '         Ap.Cons 1  Corr.Fatt 2  Nota Credito 3
            AperturaForm.ApriFormStornaInFatturaForn(Me, txtIDFornitore.Text, Trim(txtNomInModifica.Text), strDescr, txtIDFattura.Text, importoNota, dteDataFattura.Text, intRiga)

        End If
        '-----------------------------------------------------------------------
        '----------------------------------------COLONNA RIFERIMENTO-----------
        Dim colonna As Integer
        colonna = dgDettagli.Rows(intRiga).Cells("colRifFattura").ColumnIndex

        If colonna = numColonnaSelezionata Then
            ' The linked document opens according to its type ID: 3 goes to ApriFatturaFornitore
            ' and 10 to ApriRegFattCarico. Any other type does nothing.
            Dim idDoc As Integer = dgDettagli.Item("col_IDDocIncluso", intRiga).Value
            Dim idTipo As Integer = dgDettagli.Item("col_IDTipoDocIncluso", intRiga).Value

            Select Case idTipo
                Case 3
                    Call AperturaForm.ApriFatturaFornitore(Me, idDoc)
                Case 10
                    Call AperturaForm.ApriRegFattCarico(Me, idDoc, idTipo)
            End Select
            '-----------------------------------------------------------------------
        End If
    End Sub
    Private Sub txtLibero1_GotFocus(sender As Object, e As EventArgs) Handles txtLibero1.GotFocus
        YellowColor(txtLibero1)
    End Sub
    Private Sub txtLibero1_LostFocus(sender As Object, e As EventArgs) Handles txtLibero1.LostFocus
        WhiteColor(txtLibero1)
    End Sub
    Private Sub txtLibero2_GotFocus(sender As Object, e As EventArgs) Handles txtLibero2.GotFocus
        YellowColor(txtLibero2)
    End Sub

    Private Sub txtLibero2_LostFocus(sender As Object, e As EventArgs) Handles txtLibero2.LostFocus
        WhiteColor(txtLibero2)
    End Sub
    Private Sub txtLibero3_GotFocus(sender As Object, e As EventArgs) Handles txtLibero3.GotFocus
        YellowColor(txtLibero3)
    End Sub

    Private Sub txtLibero3_LostFocus(sender As Object, e As EventArgs) Handles txtLibero3.LostFocus
        WhiteColor(txtLibero3)
    End Sub
    Private Sub del_Libero1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero1.LinkClicked
        txtLibero1.Clear()
    End Sub

    Private Sub del_Libero2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero2.LinkClicked
        txtLibero2.Clear()
    End Sub

    Private Sub del_Libero3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero3.LinkClicked
        txtLibero3.Clear()
    End Sub

    ''' <summary>
    ''' The three btnLibero handlers share one flow. Each resets intElementoSel and opens the modal
    ''' voice list for field 1, 2 or 3. If nothing was picked, the previous trimmed text is kept;
    ''' otherwise the picked item's Descrizione is loaded from TabVociLibere. Exceptions are shown
    ''' in a message box.
    ''' </summary>
    Private Sub btnLibero1_Click(sender As Object, e As EventArgs) Handles btnLibero1.Click
        Try
            intElementoSel = 0
            Dim strClienteInVisualizzazione As String
            strClienteInVisualizzazione = Trim(txtLibero1.Text)

            ApriDlgVociLibere(1)

            ' For an Integer, Nothing equals 0, so both tests mean that no item was chosen.
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(strClienteInVisualizzazione) = 0 Then
                    txtLibero1.Text = Nothing
                Else
                    txtLibero1.Text = strClienteInVisualizzazione
                End If
            Else
                Dim strModalita As String
                strModalita = cl.sqlScalar_str("SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'")
                txtLibero1.Text = Trim(strModalita)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as btnLibero1_Click, applied to txtLibero2 with voice type 2.
    ''' </summary>
    Private Sub btnLibero2_Click(sender As Object, e As EventArgs) Handles btnLibero2.Click
        Try
            intElementoSel = 0
            Dim strClienteInVisualizzazione As String
            strClienteInVisualizzazione = Trim(txtLibero2.Text)

            ApriDlgVociLibere(2)

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(strClienteInVisualizzazione) = 0 Then
                    txtLibero2.Text = Nothing
                Else
                    txtLibero2.Text = strClienteInVisualizzazione
                End If
            Else
                Dim strModalita As String
                strModalita = cl.sqlScalar_str("SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'")
                txtLibero2.Text = Trim(strModalita)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as btnLibero1_Click, applied to txtLibero3 with voice type 3.
    ''' </summary>
    Private Sub btnLibero3_Click(sender As Object, e As EventArgs) Handles btnLibero3.Click
        Try
            intElementoSel = 0
            Dim strClienteInVisualizzazione As String
            strClienteInVisualizzazione = Trim(txtLibero3.Text)

            ApriDlgVociLibere(3)

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(strClienteInVisualizzazione) = 0 Then
                    txtLibero3.Text = Nothing
                Else
                    txtLibero3.Text = strClienteInVisualizzazione
                End If
            Else
                Dim strModalita As String
                strModalita = cl.sqlScalar_str("SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'")
                txtLibero3.Text = Trim(strModalita)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' tipoVoce selects which of the three lists the dialog shows. ShowDialog blocks, so callers
    ''' read intElementoSel only after the dialog closes.
    ''' </summary>
    Private Sub ApriDlgVociLibere(ByVal tipoVoce As Integer)
        Dim dlgVoci = New DlgVociLibere
        dlgVoci.Owner = Me
        dlgVoci._TipoVoce = tipoVoce
        dlgVoci.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the scanner dialog for this document. Attachments go to the folder given by
    ''' _pathcartellaNominativo for the supplier ID, which is 0 when no supplier is set. They are
    ''' linked to row intIDFattura of TabDocumenti, taken from the field rather than from
    ''' txtIDFattura.
    ''' </summary>
    Private Sub btnAcquisisci_Click(sender As Object, e As EventArgs) Handles btnAcquisisci.Click
        Dim id As Integer

        If Len2(Me.txtIDFornitore.Text) = 0 Then
            id = 0
        Else
            id = txtIDFornitore.Text
        End If

        Dim strCartellaNomin As String = _pathcartellaNominativo(id)

        Dim dlg = New frmScansiona
        dlg.Owner = Me
        dlg._NomeFormPadre = Me.Name
        dlg._strCartellaCLiente = strCartellaNomin
        dlg._intIDTabella = intIDFattura
        dlg._NomeTabella = "TabDocumenti"
        dlg.ShowDialog()

    End Sub

End Class
