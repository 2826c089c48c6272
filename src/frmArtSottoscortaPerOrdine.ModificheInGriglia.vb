Imports Microsoft

Partial Public Class frmArtSottoscortaPerOrdine
    Inherits System.Windows.Forms.Form

    Public Sub ModificaFornitoreRifInDg(ByVal intIDFornitoreRIf As Integer,
                                        ByVal strFornitoreRif As String,
                                        ByVal numRiga As Integer)

        Dim IDArt As Object = dgDettagli("IDarticolo", numRiga).Value

        Dim i As Integer
        Dim numeroRipetizioniArticolo As Integer
        ' Counts every row holding this article, the edited row included. For example, the article
        ' in rows 0 and 3 gives 2, and any count above 1 means it repeats.
        While i <> dgDettagli.RowCount
            If dgDettagli("IDarticolo", i).Value = IDArt Then
                numeroRipetizioniArticolo += 1
            End If

            i += 1
        End While

        If numeroRipetizioniArticolo > 1 And ripetimessaggioStessoFornitore Then

            Dim rispoIpotesiSostDoc As DialogResult = MessageBox.Show("In questo ordine l'articolo è inserito più volte." & vbCrLf & "Si desidera associare lo stesso fornitore a tutti gli articoli?", "Associazione fornitore", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If rispoIpotesiSostDoc = DialogResult.Yes Then

                Dim j As Integer
                ' On Yes, every row of the article, numRiga included, gets the supplier, and id 0
                ' blanks the name. Exit Sub then skips the single-row update below.
                While j <> dgDettagli.RowCount
                    If dgDettagli("IDarticolo", j).Value = IDArt Then
                        If intIDFornitoreRIf = 0 Then
                            dgDettagli("NomeFornitoreRif", j).Value = ""
                        Else
                            dgDettagli("NomeFornitoreRif", j).Value = strFornitoreRif
                        End If
                        dgDettagli("IdFornRiferimento", j).Value = intIDFornitoreRIf
                    End If
                    j += 1
                End While
                Exit Sub
            Else
                Me.ripetimessaggioStessoFornitore = False
            End If
        End If

        ' This is reached when the article is unique, the flag is False or the user answered No.
        ' Supplier id 0 leaves the name empty but still stores 0 as the id.
        If intIDFornitoreRIf = 0 Then
            dgDettagli("NomeFornitoreRif", numRiga).Value = ""
        Else
            dgDettagli("NomeFornitoreRif", numRiga).Value = strFornitoreRif
        End If
        dgDettagli("IdFornRiferimento", numRiga).Value = intIDFornitoreRIf
    End Sub
    Public Sub ModificaMagazzinoInDg(ByVal intIDMag As Integer,
                                    ByVal Descriz As String,
                                    ByVal numRiga As Integer)

        ' Id 0 shows the generic label. In both cases the text ends with two spaces and (Apri...),
        ' and the id goes to the hidden colIDMagazzino column.
        If intIDMag = 0 Then
            dgDettagli("Magazzino", numRiga).Value = "Magazzino  (Apri...)"
        Else
            dgDettagli("Magazzino", numRiga).Value = Descriz & "  (Apri...)"
        End If
        dgDettagli("colIDMagazzino", numRiga).Value = intIDMag

        ' Stock depends on the row's variant, lot and supplier, so these cells are read back
        ' before the query. The article cell must hold a number because it goes through CInt.
        Dim tipoart As String = dgDettagli("IDTipologiaArt", numRiga).Value
        Dim strTaglia As String = dgDettagli("Taglia", numRiga).Value
        Dim strColore As String = dgDettagli("Colore", numRiga).Value
        Dim strSerialeLotto As String = dgDettagli("SerialeLotto", numRiga).Value
        Dim strDataScadLotto As String = dgDettagli("DataScadLotto", numRiga).Value
        Dim strDataProdLotto As String = dgDettagli("DataProdLotto", numRiga).Value
        Dim idfornrif As String = dgDettagli("IdFornRiferimento", numRiga).Value
        Dim IDarticolo As String = dgDettagli("IDarticolo", numRiga).Value
        ' Giacenza is recomputed for the chosen warehouse, so after this call the shown stock
        ' matches colIDMagazzino.
        dgDettagli("Giacenza", numRiga).Value = SQL_RicavaGiacenzaArticoloPerTipologiaArt(CInt(IDarticolo), intIDMag, tipoart, strTaglia, strColore, strSerialeLotto, strDataScadLotto, strDataProdLotto, idfornrif, 0)

    End Sub

    Public Sub ModificaCentriCostoInDg(ByVal intID As Integer,
                                       ByVal Descriz As String,
                                       ByVal numRiga As Integer)

        ' Same pattern as the warehouse: id 0 gives the generic label, otherwise the description
        ' plus (Apri...), with the id kept in IDCentroDiCosto.
        If intID = 0 Then
            dgDettagli("CentroDiCosto", numRiga).Value = "Centri di Costo  (Apri...)"
        Else
            dgDettagli("CentroDiCosto", numRiga).Value = Descriz & "  (Apri...)"
        End If
        dgDettagli("IDCentroDiCosto", numRiga).Value = intID
    End Sub

    ''' <summary>
    ''' Applies a past price. The net price fills both the unit and net columns, the three discounts
    ''' are copied, and the taxed price comes from CalcoloIVA using the unit price and the row's VAT
    ''' code.
    ''' </summary>
    Public Sub ModificaPrezzoDaStorico(ByVal przIvaEscl As Decimal, ByVal numRiga As Integer, ByVal sc1 As Decimal, ByVal sc2 As Decimal, ByVal sc3 As Decimal)
        dgDettagli("PrzUnit4dec", numRiga).Value = przIvaEscl
        dgDettagli("PrzIvaEscl", numRiga).Value = przIvaEscl
        dgDettagli("Sconto1", numRiga).Value = sc1
        dgDettagli("Sconto2", numRiga).Value = sc2
        dgDettagli("Sconto3", numRiga).Value = sc3
        Dim decPrzIvaIncl As Decimal
        Dim intIDCodIva As Integer = dgDettagli("IDCodIva", numRiga).Value
        decPrzIvaIncl = CalcoloIVA(dgDettagli("PrzUnit4dec", numRiga).Value, intIDCodIva)
        dgDettagli("PrzIvaIncl", numRiga).Value = decPrzIvaIncl

        ' CalcoliInDettagli receives only the row index, so everything it needs from this call
        ' must already be in the cells.
        CalcoliInDettagli(numRiga)
    End Sub
    Public Sub ModificaListiniInDg(ByVal intIDArt As Integer, ByVal int_Listino As Integer, ByVal numRiga As Integer)

        Dim przUnit As Decimal
        Dim decPrzIvaIncl As Decimal

        Dim dsListini As DataSet = SQL_TabListiniPrezzi(CStr(intIDArt), CStr(int_Listino))
        ' Each result row overwrites the same cells, so with several rows the last one wins. With
        ' no rows, the prices stay as they were while the list id and label still change.
        For i As Integer = 0 To (dsListini.Tables(0).Rows.Count() - 1)
            przUnit = dsListini.Tables(0).Rows(i).Item("Prezzo")
            decPrzIvaIncl = dsListini.Tables(0).Rows(i).Item("PrezzoIvato")
            dgDettagli("PrzUnit4dec", numRiga).Value = przUnit
            dgDettagli("PrzIvaEscl", numRiga).Value = przUnit
            dgDettagli("PrzIvaIncl", numRiga).Value = decPrzIvaIncl
        Next
        ' List 0 gets a plain label without the (Apri...) marker. Other ids show the name returned
        ' by RicavaNomeListino.
        If int_Listino = 0 Then
            dgDettagli("ModListino", numRiga).Value = "Nessun Listino"
        Else
            dgDettagli("ModListino", numRiga).Value = ModSQL_TabListiniDescrizione.RicavaNomeListino(int_Listino) & "  (Apri...)"
        End If
        dgDettagli("Listino", numRiga).Value = int_Listino

        'Calcoliamo la riga
        CalcoliInDettagli(numRiga)

        'arrotondiamo eventualmente il prezzo
        Dim prezzoCell As Decimal = dgDettagli("PrzIvaEscl", numRiga).Value
        ' Rounding happens after CalcoliInDettagli, so the row was calculated on the unrounded
        ' price. For example, 12.3456 with SQL_intNumDecPrz at 2 becomes the text 12.35 in the
        ' machine's number format, and the cell then holds that text.
        txtValoreCella.Text = FormatNumber(prezzoCell, SQL_intNumDecPrz, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        dgDettagli("PrzIvaEscl", numRiga).Value = txtValoreCella.Text
    End Sub
    ''' <summary>
    ''' Runs each time a cell enters edit mode. Quantity, package count and both price columns get
    ''' TextBox_KeyPress, the three discounts get TextBox_sconti_KeyPress, and other columns get no
    ''' filter. The cast holds because these are text box columns.
    ''' </summary>
    Private Sub dgDettagli_EditingContgdfrolShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgDettagli.EditingControlShowing

        Dim cellaAttiva As DataGridViewCell = dgDettagli.CurrentCell

        Dim x As Integer = cellaAttiva.ColumnIndex
        Dim y As Integer = cellaAttiva.RowIndex

        Dim tipoart As Integer = dgDettagli("IDTipologiaArt", y).Value
        Dim tbEdit As TextBox = TryCast(e.Control, TextBox)
        If tbEdit IsNot Nothing Then
            RemoveHandler tbEdit.KeyPress, AddressOf TextBox_KeyPress
            RemoveHandler tbEdit.KeyPress, AddressOf TextBox_sconti_KeyPress
        End If

        If x = FnumCol(dgDettagli, "Quantità") Or x = FnumCol(dgDettagli, "NumColli") Or x = FnumCol(dgDettagli, "PrzIvaEscl") Or x = FnumCol(dgDettagli, "PrzIvaIncl") Then

            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_KeyPress

        ElseIf x = FnumCol(dgDettagli, "Sconto1") Or x = FnumCol(dgDettagli, "Sconto2") Or x = FnumCol(dgDettagli, "Sconto3") Then
            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_sconti_KeyPress
        End If

    End Sub
    ''' <summary>
    ''' The grid reuses one edit TextBox across text box cells, so the current column is checked
    ''' again and keys typed in other columns pass unchanged.
    ''' </summary>
    Private Sub TextBox_sconti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Dim x As Integer = dgDettagli.CurrentCell.ColumnIndex
        If x = FnumCol(dgDettagli, "Quantità") Or x = FnumCol(dgDettagli, "NumColli") Or x = FnumCol(dgDettagli, "PrzIvaEscl") Or x = FnumCol(dgDettagli, "PrzIvaIncl") Or x = FnumCol(dgDettagli, "Sconto1") Or x = FnumCol(dgDettagli, "Sconto2") Or x = FnumCol(dgDettagli, "Sconto3") Then

            'dichiariamo un oggetto TextBox
            Dim TB As TextBox
            'valorizziamolo con quello che ci viene passato
            TB = CType(sender, TextBox)

            'riaggangiamo l'evento KeyPress
            AddHandler TB.KeyPress, AddressOf TextBox_sconti_KeyPress

            Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

            ' Below 48, only the control codes 3, 8, 22 and 24 (copy, backspace, paste, cut) and
            ' comma, minus and period survive. Everything above 57 is zeroed, so digits are the
            ' only other printable characters kept.
            If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And KeyAscii <> 44 And KeyAscii <> 45 _
                   And KeyAscii <> 46 And KeyAscii <> 3 And KeyAscii <> 22 Then
                KeyAscii = 0
            Else
                If KeyAscii > 57 Then
                    KeyAscii = 0
                End If
            End If

            ' A period is turned into a comma, so typing 3.5 enters 3,5. A comma is then zeroed if
            ' the text already has one, so 12,5 cannot get a second separator.
            If (e.KeyChar = ".") Then
                KeyAscii = 44
            End If
            If (KeyAscii = 44 And TB.Text.IndexOf(",") >= 0) Then
                KeyAscii = 0
            End If
            ' A minus is accepted only while the text has none, wherever the caret is.
            If (KeyAscii = 45 And TB.Text.IndexOf("-") >= 0) Then
                KeyAscii = 0
            End If
            ' Ctrl+V goes through only when the clipboard text passes IsNumeric, so pasting 12
            ' works while pasting abc is blocked.
            If KeyAscii = 22 Then
                If Not IsNumeric(My.Computer.Clipboard.GetText()) Then
                    KeyAscii = 0
                End If
            End If
            ' Writing character 0 back in place of the key is how every rejected key above is
            ' suppressed.
            e.KeyChar = Chr(KeyAscii)

            RemoveHandler TB.KeyPress, AddressOf TextBox_sconti_KeyPress
        End If

    End Sub
    ''' <summary>
    ''' Applies the same key rules as the discount filter, for quantity, package count and the two
    ''' price columns, and rechecks the column because the edit TextBox is shared.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim x As Integer = dgDettagli.CurrentCell.ColumnIndex
        If x = FnumCol(dgDettagli, "Quantità") Or x = FnumCol(dgDettagli, "NumColli") Or x = FnumCol(dgDettagli, "PrzIvaEscl") Or x = FnumCol(dgDettagli, "PrzIvaIncl") Or x = FnumCol(dgDettagli, "Sconto1") Or x = FnumCol(dgDettagli, "Sconto2") Or x = FnumCol(dgDettagli, "Sconto3") Then

            'dichiariamo un oggetto TextBox
            Dim TB As TextBox
            'valorizziamolo con quello che ci viene passato
            TB = CType(sender, TextBox)

            'riaggangiamo l'evento KeyPress
            AddHandler TB.KeyPress, AddressOf TextBox_KeyPress

            Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

            ' Keeps digits, comma, minus, period and the copy, cut, paste and backspace codes, and
            ' turns any other key into 0.
            If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And KeyAscii <> 44 And KeyAscii <> 45 _
                   And KeyAscii <> 46 And KeyAscii <> 3 And KeyAscii <> 22 Then
                KeyAscii = 0
            Else
                If KeyAscii > 57 Then
                    KeyAscii = 0
                End If
            End If

            ' A period becomes a comma, and a second comma or minus is zeroed, as in the discount
            ' filter.
            If (e.KeyChar = ".") Then
                KeyAscii = 44
            End If
            If (KeyAscii = 44 And TB.Text.IndexOf(",") >= 0) Then
                KeyAscii = 0
            End If
            If (KeyAscii = 45 And TB.Text.IndexOf("-") >= 0) Then
                KeyAscii = 0
            End If
            ' Paste is kept only when the clipboard holds numeric text.
            If KeyAscii = 22 Then
                If Not IsNumeric(My.Computer.Clipboard.GetText()) Then
                    KeyAscii = 0
                End If
            End If
            ' Rejected keys leave the handler as character 0.
            e.KeyChar = Chr(KeyAscii)

            RemoveHandler TB.KeyPress, AddressOf TextBox_KeyPress
        End If
    End Sub
End Class
