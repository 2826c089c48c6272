Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters keystrokes in the editing TextBox, but only while the current cell is a quantity,
    ''' price or discount column. Digits, backspace, comma, minus and codes 24 and Keys.Delete pass.
    ''' A "." becomes a comma. A second comma or a second minus is turned into a null character, and
    ''' any other key is treated the same way.
    ''' </summary>
    Private Sub TextBox_sconti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim IndoveSono As Int32 = dgDettagli.CurrentCell.ColumnIndex
        If IndoveSono = nCol_Quantità _
            Or IndoveSono = ncol_PrzIvaEscl _
            Or IndoveSono = ncol_PrzIvaIncl _
            Or IndoveSono = nCol_Sconto1 _
            Or IndoveSono = nCol_Sconto2 _
            Or IndoveSono = nCol_Sconto3 Then
            ' stringiamo su controllo inserimento
            Dim TxtB As TextBox = CType(sender, TextBox)
            AddHandler TxtB.KeyPress, AddressOf TextBox_sconti_KeyPress
            Dim KeyCode As Short = CShort(Asc(e.KeyChar))
            ' Codes below the digits are rejected unless they are one of the listed exceptions,
            ' and anything above the digit range is rejected too. A blocked key becomes 0 here and
            ' is written back as Chr(0).
            If KeyCode < Keys.D0 And KeyCode <> 24 And KeyCode <> Keys.Back And KeyCode <> 44 And KeyCode <> 45 And KeyCode <> Keys.Delete Then
                ' Not a valid number. Ignore it.
                KeyCode = 0
            Else
                If KeyCode > Keys.D9 Then
                    ' Not a valid number. Ignore it.
                    KeyCode = 0
                End If
            End If
            ' The dot is mapped to the comma after the range check, so typing "." counts as a
            ' decimal separator and the one-separator rule below also applies to it.
            If e.KeyChar = "." Then
                KeyCode = 44
            End If
            ' Looks for an existing comma in the box. For example, with "12,5" already typed,
            ' another comma or dot is dropped.
            If KeyCode = 44 And TxtB.Text.IndexOf(",") >= 0 Then
                ' Permette solo un punto dercimale.
                KeyCode = 0
            End If
            If KeyCode = 45 And TxtB.Text.IndexOf("-") >= 0 Then
                KeyCode = 0
            End If
            e.KeyChar = Chr(KeyCode)
            RemoveHandler TxtB.KeyPress, AddressOf TextBox_sconti_KeyPress
        End If
    End Sub

    ''' <summary>
    ''' Runs after a detail cell is committed. It normalises the edited value, keeps the
    ''' price-with-VAT and price-without-VAT columns in step, recalculates the row through
    ''' CalcoliInDettagli, and marks the price-list check for real articles. For lot columns it
    ''' opens the date dialog when the row check fails. Any exception stops the remaining steps
    ''' and is shown in a message.
    ''' </summary>
    Private Sub dgDettagli_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDettagli.CellEndEdit
        Try
            Dim cell As DataGridViewCell = dgDettagli.CurrentCell
            Dim n_col As Int32 = cell.ColumnIndex
            Dim n_rig As Int32 = cell.RowIndex
            Dim decPrzUnit4dec As Decimal
            Dim decPrzIvaIncl As Decimal
            Dim decPrz4decPrimoCP As Decimal
            Dim decQuant6decCP As Decimal
            Dim decSconto1 As Decimal
            Dim decSconto2 As Decimal
            Dim decSconto3 As Decimal
            Dim intIDCodIva As Int32
            Dim Articolo As Int32
            Dim IDMagazzino As Int32
            Dim intIDTipocConto As Int32
            ' The VAT code and account-type IDs are read with CInt and written back, so these
            ' cells hold Int32 values before the price functions use intIDCodIva.
            intIDCodIva = CInt(dgDettagli.Item(nCol_IDCodIva, n_rig).Value)
            dgDettagli.Item(nCol_IDCodIva, n_rig).Value = intIDCodIva
            IDMagazzino = CInt(dgDettagli.Item("colIDMagazzino", n_rig).Value)
            intIDTipocConto = CInt(dgDettagli.Item(nCol_IDTipoConto, n_rig).Value)
            dgDettagli.Item(nCol_IDTipoConto, n_rig).Value = intIDTipocConto
            ' Each edit branch turns an empty cell or a lone "," or "-" into 0 before converting,
            ' because those partial entries cannot be read by CDec. For example, a quantity left
            ' as "-" is stored as 0 and the row is then recalculated.
            If n_col = nCol_Quantità Then
                If VerificaLunghezzaNulla.Len2(CStr(cell.Value)) = 0 Then
                    decQuant6decCP = 0
                Else
                    If cell.Value.ToString = "," Or cell.Value.ToString = "-" Then
                        decQuant6decCP = 0
                    Else
                        decQuant6decCP = CDec(dgDettagli.Item(nCol_Quantità, n_rig).Value)
                    End If
                End If
                dgDettagli.Item(nCol_Quantità, n_rig).Value = decQuant6decCP
                ' ricalcoli in dettaggli
                CalcoliInDettagli(n_rig)
            ElseIf n_col = ncol_PrzIvaEscl Then
                If VerificaLunghezzaNulla.Len2(CStr(cell.Value)) = 0 Then
                    decPrz4decPrimoCP = 0
                Else
                    If cell.Value.ToString = "," Or cell.Value.ToString = "-" Then
                        decPrz4decPrimoCP = 0
                    Else
                        decPrz4decPrimoCP = CDec(dgDettagli.Item(ncol_PrzIvaEscl, n_rig).Value)
                    End If
                End If
                ' A price typed without VAT is copied into the unrounded unit-price column first,
                ' because CalcoloIVA below and CalcoliInDettagli read the price from there.
                dgDettagli.Item(nCol_PrzUnit4dec, n_rig).Value = decPrz4decPrimoCP
                decPrzUnit4dec = CDec(dgDettagli.Item(nCol_PrzUnit4dec, n_rig).Value)
                decSconto1 = CDec(dgDettagli.Item(nCol_Sconto1, n_rig).Value)
                decSconto2 = CDec(dgDettagli.Item(nCol_Sconto2, n_rig).Value)
                decSconto3 = CDec(dgDettagli.Item(nCol_Sconto3, n_rig).Value)
                ' calcoliamo l importo
                CalcImportXQtaESconti(decPrzUnit4dec, 1, decSconto1, decSconto2, decSconto3, 0, 0)
                ' popolo il prezzo ivato
                dgDettagli.Item(ncol_PrzIvaIncl, n_rig).Value = CalcoloIVA(decPrzUnit4dec, intIDCodIva)
                dgDettagli.Item(ncol_PrzIvaEscl, n_rig).Value = decPrz4decPrimoCP
                CalcoliInDettagli(n_rig)
                Articolo = CInt(dgDettagli.Item(nCol_IDarticolo, n_rig).Value)
                ' Only rows with a non-zero article ID get colCheckListino set, so free-text lines
                ' never get the price-list check.
                If Articolo <> 0 Then
                    dgDettagli.Item("colCheckListino", n_rig).Value = True
                End If
            ElseIf n_col = ncol_PrzIvaIncl Then
                If VerificaLunghezzaNulla.Len2(CStr(cell.Value)) = 0 Then
                    decPrzIvaIncl = 0
                Else
                    If cell.Value.ToString = "," Or cell.Value.ToString = "-" Then
                        decPrzIvaIncl = 0
                    Else
                        decPrzIvaIncl = CDec(dgDettagli.Item(ncol_PrzIvaIncl, n_rig).Value)
                    End If
                End If
                ' Going the other way, VAT is removed from the typed gross price. The
                ' full-precision result goes into the unit-price column, and the visible net-price
                ' column gets it formatted with SQL_intNumDecPrz decimals.
                Dim decSCorpoIva As Decimal = scorporoIVA(decPrzIvaIncl, intIDCodIva)
                dgDettagli.Item(nCol_PrzUnit4dec, n_rig).Value = decSCorpoIva
                dgDettagli.Item(ncol_PrzIvaEscl, n_rig).Value = FormatNumber(decSCorpoIva, SQL_intNumDecPrz())
                dgDettagli.Item(ncol_PrzIvaIncl, n_rig).Value = decPrzIvaIncl
                CalcoliInDettagli(n_rig)
                ' The unit price and discounts are read back only after CalcoliInDettagli, so the
                ' amount is computed on the values the row holds after recalculation.
                decPrzUnit4dec = CDec(dgDettagli.Item(nCol_PrzUnit4dec, n_rig).Value)
                decSconto1 = CDec(dgDettagli.Item(nCol_Sconto1, n_rig).Value)
                decSconto2 = CDec(dgDettagli.Item(nCol_Sconto2, n_rig).Value)
                decSconto3 = CDec(dgDettagli.Item(nCol_Sconto3, n_rig).Value)
                ' calcoliamo l importo
                CalcImportXQtaESconti(decPrzUnit4dec, 1, decSconto1, decSconto2, decSconto3, 0, 0)
                Articolo = CInt(dgDettagli.Item(nCol_IDarticolo, n_rig).Value)
                If Articolo <> 0 Then
                    dgDettagli.Item("colCheckListino", n_rig).Value = True
                End If
            ElseIf n_col = nCol_Sconto1 Then
                If VerificaLunghezzaNulla.Len2(CStr(cell.Value)) = 0 Then
                    decSconto1 = 0
                Else
                    If cell.Value.ToString = "," Or cell.Value.ToString = "-" Then
                        decSconto1 = 0
                    Else
                        decSconto1 = CDec(dgDettagli.Item(nCol_Sconto1, n_rig).Value)
                    End If
                End If
                ' The discount is stored as a Decimal, so a blank or partial entry becomes 0,
                ' before the row is recalculated. The same pattern is repeated for Sconto2 and
                ' Sconto3.
                dgDettagli.Item(nCol_Sconto1, n_rig).Value = decSconto1
                CalcoliInDettagli(n_rig)
                decPrzUnit4dec = CDec(dgDettagli.Item(nCol_PrzUnit4dec, n_rig).Value)
                decSconto1 = CDec(dgDettagli.Item(nCol_Sconto1, n_rig).Value)
                decSconto2 = CDec(dgDettagli.Item(nCol_Sconto2, n_rig).Value)
                decSconto3 = CDec(dgDettagli.Item(nCol_Sconto3, n_rig).Value)
                ' calcoliamo l importo
                CalcImportXQtaESconti(decPrzUnit4dec, 1, decSconto1, decSconto2, decSconto3, 0, 0)
                Articolo = CInt(dgDettagli.Item(nCol_IDarticolo, n_rig).Value)
                If Articolo <> 0 Then
                    dgDettagli.Item("colCheckListino", n_rig).Value = True
                End If
            ElseIf n_col = nCol_Sconto2 Then
                If VerificaLunghezzaNulla.Len2(CStr(cell.Value)) = 0 Then
                    decSconto2 = 0
                Else
                    If cell.Value.ToString = "," Or cell.Value.ToString = "-" Then
                        decSconto2 = 0
                    Else
                        decSconto2 = CDec(dgDettagli.Item(nCol_Sconto2, n_rig).Value)
                    End If
                End If
                dgDettagli.Item(nCol_Sconto2, n_rig).Value = decSconto2
                CalcoliInDettagli(n_rig)
                decPrzUnit4dec = CDec(dgDettagli.Item(nCol_PrzUnit4dec, n_rig).Value)
                decSconto1 = CDec(dgDettagli.Item(nCol_Sconto1, n_rig).Value)
                decSconto2 = CDec(dgDettagli.Item(nCol_Sconto2, n_rig).Value)
                decSconto3 = CDec(dgDettagli.Item(nCol_Sconto3, n_rig).Value)
                ' calcoliamo l importo
                CalcImportXQtaESconti(decPrzUnit4dec, 1, decSconto1, decSconto2, decSconto3, 0, 0)
                Articolo = CInt(dgDettagli.Item(nCol_IDarticolo, n_rig).Value)
                If Articolo <> 0 Then
                    dgDettagli.Item("colCheckListino", n_rig).Value = True
                End If
            ElseIf n_col = nCol_Sconto3 Then
                If VerificaLunghezzaNulla.Len2(CStr(cell.Value)) = 0 Then
                    decSconto3 = 0
                Else
                    If cell.Value.ToString = "," Or cell.Value.ToString = "-" Then
                        decSconto3 = 0
                    Else
                        decSconto3 = CDec(dgDettagli.Item(nCol_Sconto3, n_rig).Value)
                    End If
                End If
                dgDettagli.Item(nCol_Sconto3, n_rig).Value = decSconto3
                CalcoliInDettagli(n_rig)
                decPrzUnit4dec = CDec(dgDettagli.Item(nCol_PrzUnit4dec, n_rig).Value)
                decSconto1 = CDec(dgDettagli.Item(nCol_Sconto1, n_rig).Value)
                decSconto2 = CDec(dgDettagli.Item(nCol_Sconto2, n_rig).Value)
                decSconto3 = CDec(dgDettagli.Item(nCol_Sconto3, n_rig).Value)
                ' calcoliamo l importo
                CalcImportXQtaESconti(decPrzUnit4dec, 1, decSconto1, decSconto2, decSconto3, 0, 0)
                Articolo = CInt(dgDettagli.Item(nCol_IDarticolo, n_rig).Value)
                If Articolo <> 0 Then
                    dgDettagli.Item("colCheckListino", n_rig).Value = True
                End If
            End If
            ' qui verifichiamo l'icona sottostante della datascad. lotto
            If n_col = ncol_DataScadLotto Then
                If Not verificaInsDataScadenzaLottoSuRiga(n_rig) Then
                    Dim IDArticolo As Integer = CInt(dgDettagli.Item(nCol_IDarticolo, n_rig).Value)
                    Dim SerialeLotto As String = CStr(dgDettagli.Item(nCol_SerialeLotto, n_rig).Value)
                    Dim TipoArticolo As Int32 = CInt(dgDettagli.Item(nCol_IDTipologiaArt, n_rig).Value)
                    visInsDataScadLotto(Me, IDArticolo, TipoArticolo, intTipoDocumento, IDMagazzino, SerialeLotto, n_rig, "DataScadenza")
                End If
            End If
            ' The production-date check, unlike the expiry check, is skipped when the cell is
            ' empty, so a lot may have no production date.
            If n_col = nCol_DataProdLotto Then
                If VerificaLunghezzaNulla.Len2(CStr(dgDettagli.Item(nCol_DataProdLotto, n_rig).Value)) <> 0 Then
                    If Not verificaInsDataProduzioneLottoSuRiga(n_rig) Then
                        Dim IDArticolo As Integer = CInt(dgDettagli.Item(nCol_IDarticolo, n_rig).Value)
                        Dim SerialeLotto As String = CStr(dgDettagli.Item(nCol_SerialeLotto, n_rig).Value)
                        Dim TipoArticolo As Int32 = CInt(dgDettagli.Item(nCol_IDTipologiaArt, n_rig).Value)
                        visInsDataScadLotto(Me, IDArticolo, TipoArticolo, intTipoDocumento, IDMagazzino, SerialeLotto, n_rig, "DataProduzione")
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the newly entered cell into txtValoreCella: numeric edit columns as plain numbers,
    ''' price columns with the configured decimal count. An empty grid exits at once, and errors are
    ''' ignored.
    ''' </summary>
    Private Sub dgDettagli_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDettagli.CellEnter
        Try
            If dgDettagli.Rows.Count = 0 Then
                Exit Sub
            End If
            txtDgModifica.Text = Nothing
            Dim cell As DataGridViewCell = dgDettagli.CurrentCell
            Dim n_col As Int32 = cell.ColumnIndex
            Dim n_rig As Int32 = cell.RowIndex
            If n_col = nCol_Quantità _
                Or n_col = nCol_Sconto1 _
                Or n_col = nCol_Sconto2 _
                Or n_col = nCol_Sconto3 Then
                ' Quantities and discounts go through Single, so the shown text uses Single
                ' precision rather than the Decimal held in the cell.
                Dim Valore As Single = CSng(dgDettagli.Item(n_col, n_rig).Value)
                txtValoreCella.Text = CStr(Valore)
            ElseIf n_col = ncol_PrzIvaEscl Then
                Dim prezzo As Decimal = CDec(dgDettagli.Item(ncol_PrzIvaEscl, n_rig).Value)
                txtValoreCella.Text = FormatNumber(prezzo, SQL_intNumDecPrz())
            ElseIf n_col = ncol_PrzIvaIncl Then
                Dim prezzo As Decimal = CDec(dgDettagli.Item(ncol_PrzIvaIncl, n_rig).Value)
                txtValoreCella.Text = FormatNumber(prezzo, SQL_intNumDecPrz())
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError with an empty body stops the DataGridView from showing its default error
    ''' dialog when a cell value cannot be converted or committed.
    ''' </summary>
    Private Sub dgDettagli_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgDettagli.DataError
    End Sub

    Private Sub lnkCancellaDataSaldo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCancellaDataSaldo.LinkClicked
        ' Clearing the masked box brings it back to its empty mask, which the edit link below
        ' reads as no payment date.
        txtDataSaldoDoc.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the payment-date dialog for the invoice in txtIDFattura as a modal owned child. It
    ''' passes the current date, or Nothing when the mask is empty, so the dialog can start blank.
    ''' </summary>
    Private Sub linkModDataSaldoDoc_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkModDataSaldoDoc.LinkClicked

        Dim ID_Fatt_Vendita As Int32
        Dim FrmM_DtSDoc As New FrmAggDataSaldoDoc
        Dim DataDaPassare As String
        ID_Fatt_Vendita = CInt(txtIDFattura.Text)
        FrmM_DtSDoc.Owner = Me
        If txtDataSaldoDoc.Text = "  /  /" Then
            DataDaPassare = Nothing
        Else
            DataDaPassare = Trim(txtDataSaldoDoc.Text)
        End If

        FrmM_DtSDoc.Inizializza(Me, ID_Fatt_Vendita, DataDaPassare)
        FrmM_DtSDoc.ShowDialog()
        FrmM_DtSDoc.Dispose()
    End Sub

    Private Sub txtNumDoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumDoc.TextChanged
    End Sub

    Private Sub Mnu_IncludiFattCaricoMag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_IncludiFattCaricoMag.Click
        ' Documents can be included only once a supplier is set. VerificaInserimentoFornitore
        ' gates this, and the supplier ID and document type are then passed to the list along with
        ' the constant 10.
        If VerificaInserimentoFornitore() = False Then
            Exit Sub
        End If
        ApriElencoDocDaIncludere(Me, CInt(txtIDFornitore.Text), intTipoDocumento, 10)
    End Sub

    Private Sub dteDataFattura_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dteDataFattura.GotFocus
        ' Colours the date picker yellow while it has focus; LostFocus sets it back to white.
        YellowColor(dteDataFattura)
    End Sub

    Private Sub dteDataFattura_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dteDataFattura.LostFocus
        WhiteColor(dteDataFattura)
    End Sub

    ''' <summary>
    ''' Called from outside the form to set a row's cost centre. ID 0 shows the generic "Centri di
    ''' Costo" label; any other ID shows its description, with the "(Apri...)" suffix in both cases.
    ''' The ID is stored in the hidden column.
    ''' </summary>
    Public Sub ModificaCentriCostoInDg(ByVal intID As Int32, ByVal Descriz As String, ByVal numRiga As Int32)
        If intID = 0 Then
            dgDettagli.Item(ncol_CentroDiCosto, numRiga).Value = "Centri di Costo  (Apri...)"
        Else
            dgDettagli.Item(ncol_CentroDiCosto, numRiga).Value = Descriz & "  (Apri...)"
        End If
        dgDettagli.Item(ncol_IDCentroDiCosto, numRiga).Value = intID
    End Sub

    ''' <summary>
    ''' Sets a row's VAT code and label, then recomputes the price with VAT from the unrounded unit
    ''' price using the new code. CalcoliInDettagli then rebuilds the row totals, so a changed rate
    ''' carries through to the amounts. Code 0 shows the "Scegliere Aliquota" prompt.
    ''' </summary>
    Public Sub MOdificaAliquotaInDg(ByVal int_IDCodIva As Int32, ByVal DescrAliqIva As String, ByVal numRiga As Int32)
        If int_IDCodIva = 0 Then
            dgDettagli.Item(nCol_AliquotaIVA, numRiga).Value = "Scegliere Aliquota"
        Else
            dgDettagli.Item(nCol_AliquotaIVA, numRiga).Value = DescrAliqIva & "  (Apri...)"
        End If
        dgDettagli.Item(nCol_IDCodIva, numRiga).Value = int_IDCodIva
        Dim newIVA As Decimal = CalcoloIVA(CDec(dgDettagli.Item(nCol_PrzUnit4dec, numRiga).Value), int_IDCodIva)
        dgDettagli.Item(ncol_PrzIvaIncl, numRiga).Value = newIVA
        ' ricalcoli in dettaggli
        CalcoliInDettagli(numRiga)
    End Sub

    ''' <summary>
    ''' Styles each cell as it is painted. The Importo cell gets a grey background. For
    ''' serial-tracked (type 3) and lot-tracked (type 2) articles, an empty SerialeLotto cell is
    ''' filled with a red "missing" placeholder. Numeric cells whose text starts with a comma are
    ''' rewritten with FormatNumber. Header rows are skipped.
    ''' </summary>
    Private Sub dgDettagli_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgDettagli.CellFormatting
        Try
            Dim row_index As Int32 = e.RowIndex
            Dim col_index As Int32 = e.ColumnIndex
            ' A negative row index is a header cell, so formatting is marked as applied and
            ' nothing else runs.
            If row_index < 0 Then
                e.FormattingApplied = True
                Exit Sub
            End If
            ' Get info about rows and cells
            Dim dgvRow As DataGridViewRow = dgDettagli.Rows(row_index)
            Dim nomecell As String = dgDettagli.Columns(col_index).Name
            dgDettagli.Rows(row_index).Cells("Importo").Style.BackColor = Color.Gainsboro
            Dim Articolo As Int32 = CInt(dgDettagli.Item(nCol_IDarticolo, row_index).Value)
            Dim TipoArticolo As Int32 = CInt(dgDettagli.Item(nCol_IDTipologiaArt, row_index).Value)
            ' Type 3 articles need a serial, and type 2 articles need a lot. For any other type
            ' the SerialeLotto cell is left unstyled.
            If TipoArticolo = 3 Then
                If nomecell = "SerialeLotto" Then
                    ' The empty value is replaced by the placeholder text itself, so on later
                    ' paints the cell is no longer empty. The placeholder is then told apart from
                    ' a real serial only by comparing it with "Seriale mancante", which keeps it
                    ' red.
                    If IsDBNull(dgDettagli.Item("SerialeLotto", row_index).Value) Or VerificaLunghezzaNulla.Len2(CStr(dgDettagli.Item("SerialeLotto", row_index).Value)) = 0 Then
                        dgDettagli.Item("SerialeLotto", row_index).Value = "Seriale mancante"
                        dgDettagli.Rows(row_index).Cells("SerialeLotto").Style.ForeColor = Color.Red
                        dgDettagli.Rows(row_index).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                    Else
                        ' A real serial is shown in black; the light-yellow background marks the
                        ' cell as a serial/lot field whether or not it is filled.
                        If dgDettagli.Item("SerialeLotto", row_index).Value <> "Seriale mancante" Then
                            dgDettagli.Rows(row_index).Cells("SerialeLotto").Style.ForeColor = Color.Black
                            dgDettagli.Rows(row_index).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                        Else
                            If dgDettagli.Item("SerialeLotto", row_index).Value = "Seriale mancante" Then
                                dgDettagli.Rows(row_index).Cells("SerialeLotto").Style.ForeColor = Color.Red
                                dgDettagli.Rows(row_index).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                            End If
                        End If
                    End If

                End If
            ElseIf TipoArticolo = 2 Then
                If nomecell = "SerialeLotto" Then
                    If IsDBNull(dgDettagli.Item("SerialeLotto", row_index).Value) Or VerificaLunghezzaNulla.Len2(CStr(dgDettagli.Item("SerialeLotto", row_index).Value)) = 0 Then
                        dgDettagli.Item("SerialeLotto", row_index).Value = "Lotto mancante"
                        dgDettagli.Rows(row_index).Cells("SerialeLotto").Style.ForeColor = Color.Red
                        dgDettagli.Rows(row_index).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                    Else
                        If dgDettagli.Item("SerialeLotto", row_index).Value <> "Lotto mancante" Then
                            dgDettagli.Rows(row_index).Cells("SerialeLotto").Style.ForeColor = Color.Black
                            dgDettagli.Rows(row_index).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                        Else
                            If dgDettagli.Item("SerialeLotto", row_index).Value = "Lotto mancante" Then
                                dgDettagli.Rows(row_index).Cells("SerialeLotto").Style.ForeColor = Color.Red
                                dgDettagli.Rows(row_index).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                            End If
                        End If
                    End If
                End If
            End If

            ' A value that starts with the decimal comma, such as ",5", is rewritten through
            ' FormatNumber, which adds the leading zero and uses the regional default number of
            ' decimals.
            If nomecell = "Quantità" Then
                If Convert.ToString(dgDettagli.Item(nCol_Quantità, row_index).Value).ToString.StartsWith(",") Then
                    dgDettagli.Item(nCol_Quantità, row_index).Value = FormatNumber(dgDettagli.Item("Quantità", row_index).Value)
                End If
            End If
            If nomecell = "Sconto1" Then
                If Convert.ToString(dgDettagli.Item(nCol_Sconto1, row_index).Value).ToString.StartsWith(",") Then
                    dgDettagli.Item(nCol_Sconto1, row_index).Value = FormatNumber(dgDettagli.Item(nCol_Sconto1, row_index).Value)
                End If
            End If
            If nomecell = "Sconto2" Then
                If Convert.ToString(dgDettagli.Item(nCol_Sconto2, row_index).Value).ToString.StartsWith(",") Then
                    dgDettagli.Item(nCol_Sconto2, row_index).Value = FormatNumber(dgDettagli.Item(nCol_Sconto2, row_index).Value)
                End If
            End If
            If nomecell = "Sconto3" Then
                If Convert.ToString(dgDettagli.Item(nCol_Sconto3, row_index).Value).ToString.StartsWith(",") Then
                    dgDettagli.Item(nCol_Sconto3, row_index).Value = FormatNumber(dgDettagli.Item(nCol_Sconto3, row_index).Value)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the anagraphic editor for the current party: the customer editor when intTipoDocumento
    ''' is 17, the supplier editor otherwise. With no supplier chosen, it warns and stops. After
    ''' editing, it either reloads the supplier data (when Registra is True) or starts or stops the
    ''' blinking warning, depending on whether the stored details differ from those in the document.
    ''' </summary>
    Private Sub lnkAggiornaDatiIntestatario_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAggiornaDatiIntestatario.LinkClicked
        If VerificaLunghezzaNulla.Len2(txtIDFornitore.Text) = 0 Or txtIDFornitore.Text = "0" Then
            MessageBoxAutoClose.Show("Selezionare un Nominativo dall'Archivio!", "attenzione")
            Exit Sub
        End If
        Dim IDFornitoreTrovato As Int32 = CInt(txtIDFornitore.Text)
        If intTipoDocumento = 17 Then
            ModificaClienteInDocumento(Me, IDFornitoreTrovato)
        Else
            ModificaFornitoreInDocumento(Me, IDFornitoreTrovato)
        End If
        Dim NomeInModifica As String = Trim(txtNomInModifica.Text)
        If Registra Then
            If IDFornitoreTrovato = Nothing Or IDFornitoreTrovato = 0 Then
                If VerificaLunghezzaNulla.Len2(NomeInModifica) = 0 Then
                    txtNomInModifica.Text = Nothing
                Else
                    txtNomInModifica.Text = NomeInModifica
                End If
            Else
                txtIDFornitore.Text = CStr(IDFornitoreTrovato)
                FiltraDatiFornitore(IDFornitoreTrovato)
            End If
        Else
            ' When the details changed, the panel is shown and Timer1 started so the link blinks.
            ' When they did not, both are turned off, which also ends any blinking left from
            ' before.
            If DatiAnagraficaModificati(IDFornitoreTrovato) Then
                pan_AggiornaDatiAnagrafici.Visible = True
                Timer1.Start()
            Else
                pan_AggiornaDatiAnagrafici.Visible = False
                Timer1.Stop()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blink phase for the anagraphic-update link; each Tick flips it to choose the link colour.
    ''' </summary>
    Private du As Boolean

    ''' <summary>
    ''' Each tick resets the interval to 500 ms and flips du, so after the first tick the link
    ''' alternates between red and blue twice a second until Timer1.Stop is called.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Interval = 500
        Timer1.Enabled = True
        Timer1.Start()
        du = Not du
        If du Then
            lnk_AggiornaDatiAnagrafica.LinkColor = Color.Red
        Else
            lnk_AggiornaDatiAnagrafica.LinkColor = Color.Blue
        End If
    End Sub

End Class
