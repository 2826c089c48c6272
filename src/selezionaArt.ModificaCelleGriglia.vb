Imports System.Xml

Partial Public Class selezionaArt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for each cell as it is painted and picks a rule from the column's Name. Selection
    ''' colours the whole row, the six edit columns are coloured by sign, and the three stock
    ''' columns get fixed colours and a decimal format. Any exception, such as a value that won't
    ''' convert to Decimal, is swallowed by the empty Catch, so that cell keeps its default style.
    ''' </summary>
    Private Sub dgArticolo_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgArticolo.CellFormatting
        ' qui metto a sfondo giallo le righe della colonna _SELEZIONA se hanno inserito un valore in QTA o NUOVOPREZZO
        Dim valore As Boolean = True
        Try
            '--- evidenzio le righe in base al valore della colonna seleziona
            Dim intRiga As Integer = e.RowIndex
            Dim dataGrid As DataGridView = CType(sender, DataGridView)
            ' The row's DefaultCellStyle is set as well as e.CellStyle. The row style carries the
            ' background to the other cells of the row, and e.CellStyle makes this cell show it in
            ' the current paint.
            If dataGrid.Columns(e.ColumnIndex).Name = "_seleziona" Then
                ' A DBNull selection value changes nothing, so the row keeps whatever background
                ' it last had.
                If Not TypeOf e.Value Is System.DBNull Then
                    ' CBool turns the value into True or False. The inner test against valore,
                    ' which is always True, repeats the Case condition.
                    Select Case CBool(e.Value)
                        Case True
                            If CBool(e.Value) = valore Then
                                ' cando valore = true
                                dgArticolo.Rows(intRiga).DefaultCellStyle.BackColor = System.Drawing.Color.Yellow
                                e.CellStyle.BackColor = System.Drawing.Color.Yellow
                            End If
                        Case Else
                            'quando valore = false
                            dgArticolo.Rows(intRiga).DefaultCellStyle.BackColor = System.Drawing.Color.White
                            e.CellStyle.BackColor = System.Drawing.Color.White
                    End Select
                End If
            End If
            '---------------------------------
            '--- evidenzio i valori dello sconto in verde 
            If dataGrid.Columns(e.ColumnIndex).Name = "_Qtà" Or
               dataGrid.Columns(e.ColumnIndex).Name = "_PrzImp" Or
               dataGrid.Columns(e.ColumnIndex).Name = "_PrzIvato" Or
               dataGrid.Columns(e.ColumnIndex).Name = "_Sc1" Or
               dataGrid.Columns(e.ColumnIndex).Name = "_Sc2" Or
               dataGrid.Columns(e.ColumnIndex).Name = "_Sc3" Then

                ' e.Value goes through VB's implicit conversion to Decimal. Text that can't be
                ' converted throws and ends in the Catch, leaving the cell uncoloured.
                If Not TypeOf e.Value Is System.DBNull Then
                    Dim decValore As Decimal
                    decValore = e.Value
                    ' Colour by sign: for example -5 is red and 2.5 is light green. Zero is
                    ' blanked by setting e.Value to Nothing and shown on light cyan. This changes
                    ' only the display; the cell's stored value stays 0.
                    If decValore < 0 Then
                        e.CellStyle.BackColor = Color.Red
                    ElseIf decValore > 0 Then
                        e.CellStyle.BackColor = Color.LightGreen
                    ElseIf decValore = 0 Then
                        e.Value = Nothing
                        e.CellStyle.BackColor = Color.LightCyan
                    Else
                        e.CellStyle.BackColor = Color.LightCyan
                    End If
                End If
            End If
            '-------------------------------------
            '------ formatto la colonna della quantità disponibile
            If dataGrid.Columns(e.ColumnIndex).Name = "QtàDisponibile" Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.BackColor = SystemColors.ControlLight
                ' The decimal count is held as a string and appended to "N". A result of 2 gives
                ' "N2", so 1234.5 is shown with group separators and two decimals in the current
                ' culture.
                Dim intNumDecQta As String = ModSQL_TabParametri.SQL_intNumDecQta()
                e.CellStyle.Format = "N" & intNumDecQta
            End If
            '------
            '------ formatto la colonna della quantità minima
            If dataGrid.Columns(e.ColumnIndex).Name = "qtaminima" Then
                ' Same display rule as the available-quantity column, with a different fore
                ' colour.
                e.CellStyle.ForeColor = Color.FromArgb(44, 149, 207)
                e.CellStyle.BackColor = SystemColors.ControlLight
                Dim intNumDecQta As String = ModSQL_TabParametri.SQL_intNumDecQta()
                e.CellStyle.Format = "N" & intNumDecQta
            End If
            '------
            '------ formatto la colonna della quantità ordinata
            If dataGrid.Columns(e.ColumnIndex).Name = "col_QtàOrdinata" Then
                ' Same display rule for the ordered quantity, in green.
                e.CellStyle.ForeColor = Color.Green
                e.CellStyle.BackColor = SystemColors.ControlLight
                Dim intNumDecQta As String = ModSQL_TabParametri.SQL_intNumDecQta()
                e.CellStyle.Format = "N" & intNumDecQta
            End If
            '------
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies Checked into valore and saves it under the check box's own name and the form key
    ''' "selezionaArt".
    ''' </summary>
    Private Sub chkChiudiDopoInserimento_Click(sender As Object, e As EventArgs) Handles chkChiudiDopoInserimento.Click
        ' mi salvo la posizione della checkbox nel file di config
        Dim valore As Boolean
        If chkChiudiDopoInserimento.Checked = True Then
            valore = True
        Else
            valore = False
        End If
        _Agg_StatoCheckBox("chkChiudiDopoInserimento", "selezionaArt", valore)
    End Sub

    ''' <summary>
    ''' Saves the just-edited cell to ARTICOLI. Each block below tests whether the edited column is
    ''' its own, converts the cell to Decimal, writes it with a dot decimal separator, reformats the
    ''' cell and, for non-zero values, selects the row in both grid and table. Blocks for different
    ''' columns never run on the same edit, but _Sc1 is tested by two blocks, and both run on one
    ''' _Sc1 edit.
    ''' </summary>
    Private Sub dgArticolo_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgArticolo.CellEndEdit
        ' Works from CurrentCell rather than from e, so it relies on the current cell still being
        ' the one just edited.
        Dim objCell As DataGridViewCell = dgArticolo.CurrentCell
        Dim intColonna As Integer = objCell.ColumnIndex '------ colonna corrente
        Dim intRiga = objCell.RowIndex '--------- riga corrente
        ' Key for every UPDATE below. The cell is converted to Integer implicitly, so it must hold
        ' a number.
        Dim intIDArticolo As Integer = dgArticolo.Item("IDArticolo", intRiga).Value

        ' prima di fare qualsiasi cosa verifico se la riga è selezionata
        Dim rigaSelezionata As Boolean
        ' A row whose _Sc1 cell is DBNull counts as unselected whatever _seleziona holds;
        ' otherwise _seleziona decides. The flag is read once here, before any block sets
        ' _seleziona.
        If IsDBNull(dgArticolo.Item("_Sc1", intRiga).Value) Then
            rigaSelezionata = False '----------> INSERITO PER EVITARE CONTROLLO RIGHE EDITABILI PER CANCELLAZIONE DA GRID
        Else
            rigaSelezionata = CBool(dgArticolo.Item("_seleziona", intRiga).Value)
        End If

        '-----  colonna SC1 -------
        If dgArticolo.Rows(intRiga).Cells("_Sc1").ColumnIndex = intColonna Then
            If IsDBNull(dgArticolo.Item("_Sc1", intRiga).Value) Then
                '------ non faccio niente
            Else
                Dim strSC1 As Decimal = dgArticolo.Item("_Sc1", intRiga).Value

                ' A zero discount does nothing in this block and leaves the cell untouched. The
                ' later _Sc1 block is the one that writes 0 to the table.
                If strSC1 = 0 Then
                Else
                    ' scrive il valore in formato america
                    Dim strSC1_AMERICA = Convert.ToString(strSC1)
                    ' Example: 12,5 under a comma-decimal culture becomes "12,5" from
                    ' Convert.ToString, then "12.5" after Replace, and the UPDATE stores it quoted
                    ' as '12.5'. Under a dot-decimal culture the text passes through unchanged.
                    Dim strsc1_a = strSC1_AMERICA.ToString.Replace(",", ".")
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsSc1 & "] = '" & strsc1_a & "' WHERE IDArticolo ='" & intIDArticolo & "'")
                    ' scrive il valore dello sconto nella colonna sc1 in formato italia
                    dgArticolo.Item("_Sc1", intRiga).Value = FormatNumber(strSC1, 2)

                    ' Only an unselected row is changed, so an edit never clears a selection. The
                    ' grid cell and the Col_seleziona column are set together, keeping the two in
                    ' step.
                    If rigaSelezionata = False Then '------ se rigaSelezionata è = false allora O inserito un QTA/PREZZO NUOVO,QUINDI lo considero anche se il campo è vuoto e automaticamente attivo il campo cmbQta sul datagrid
                        dgArticolo.Item("_seleziona", intRiga).Value = True
                        cl._sql_comando("UPDATE ARTICOLI SET " & Col_seleziona & " = 'True' WHERE IDArticolo = '" & intIDArticolo & "'")
                    End If
                End If
            End If
        End If
        '---- fine colonna SC1 ------

        '-----  colonna Quantità -------
        If dgArticolo.Rows(intRiga).Cells("_Qtà").ColumnIndex = intColonna Then
            If IsDBNull(dgArticolo.Item("_Qtà", intRiga).Value) Then
                '------ non faccio niente
            Else
                Dim strQta As Decimal = dgArticolo.Item("_Qtà", intRiga).Value

                ' A non-zero quantity is written and selects the row. Zero is written as 0 but
                ' leaves _seleziona alone, so a row that was selected stays selected with quantity
                ' 0.
                If strQta <> 0 Then
                    Dim strQTA_AMERICA = Convert.ToString(strQta)
                    Dim strQTA_a = strQTA_AMERICA.ToString.Replace(",", ".")

                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsQtà & "] = '" & strQTA_a & "' WHERE IDArticolo ='" & intIDArticolo & "'")

                    If rigaSelezionata = False Then '------ se rigaSelezionata è = false allora O inserito un QTA/PREZZO NUOVO,QUINDI lo considero anche se il campo è vuoto e automaticamente attivo il campo cmbQta sul datagrid
                        dgArticolo.Item("_seleziona", intRiga).Value = True
                        cl._sql_comando("UPDATE ARTICOLI SET " & Col_seleziona & " = 'True' WHERE IDArticolo = '" & intIDArticolo & "'")
                    End If

                ElseIf strQta = 0 Then
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsQtà & "] = '" & 0 & "' WHERE IDArticolo ='" & intIDArticolo & "'")
                End If
            End If
        End If
        '---- fine colonna QUANTITA ------

        '-----  colonna Prezzo -------
        If dgArticolo.Rows(intRiga).Cells("_PrzImp").ColumnIndex = intColonna Then
            If IsDBNull(dgArticolo.Item("_PrzImp", intRiga).Value) Then
                '------ non faccio niente
            Else
                ' sostituisco il carattere . con , per evitare errori con i campi di tipo intero o decimale
                objCell.Value = objCell.Value.ToString.Replace(".", ",")
                ' Before this point every dot in the cell text was turned into a comma, matching
                ' the TextBox_KeyPress rule. A cell holding only "," is taken as zero; anything
                ' else is converted to Decimal implicitly in the current culture.
                Dim strPrzImp As Decimal
                If objCell.Value.ToString = "," Then
                    strPrzImp = 0
                Else
                    strPrzImp = dgArticolo.Item("_PrzImp", intRiga).Value
                End If

                ' For a non-zero net price, the cell is reformatted with SQL_intNumDecPrz decimals
                ' and the VAT-inclusive price comes from CalcoloIVA using the row's IDCodiceIva.
                ' Both prices are shown and written to ARTICOLI, and the row is selected. Setting
                ' _PrzIvato in code doesn't start an edit, so the VAT-inclusive block below
                ' doesn't run for this edit.
                If Not strPrzImp = 0 Then 'ERA CAMBIATO A 0
                    ' aggiorno il datagrid
                    dgArticolo.Item("_PrzImp", intRiga).Value = FormatNumber(strPrzImp, ModSQL_TabParametri.SQL_intNumDecPrz())
                    ' determino l'iva inserita in riga
                    Dim intIvaRiga As Integer = dgArticolo.Item("IDCodiceIva", intRiga).Value

                    ' calcolo il nuovo importo ivato
                    Dim prezzoNuovoIvato As Decimal = Modulo_IvaPredefinita.CalcoloIVA(strPrzImp, intIvaRiga)
                    ' aggiorno il datagrid
                    dgArticolo.Item("_PrzIvato", intRiga).Value = FormatNumber(prezzoNuovoIvato, ModSQL_TabParametri.SQL_intNumDecPrz())
                    ' scrivo il prezzo imponibile nuovo in formato americano
                    Dim strPrzIvato As String = Convert.ToString(strPrzImp)
                    ' strPrzIvato holds the net price text here, and it is written to
                    ' Col_InsPrzImp.
                    Dim strPrzIvato_A = strPrzIvato.ToString.Replace(",", ".")
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsPrzImp & "] = '" & strPrzIvato_A & "' WHERE IDArticolo ='" & intIDArticolo & "'")
                    ' scrivo il prezzo ivato nuovo in formato americano
                    Dim strPrzImpVecchio_A = Convert.ToString(prezzoNuovoIvato)
                    ' strPrzImpVecchio_A holds the VAT-inclusive price computed above, and it is
                    ' written to Col_InsPrzIvato.
                    strPrzImpVecchio_A = strPrzImpVecchio_A.ToString.Replace(",", ".")
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsPrzIvato & "] = '" & strPrzImpVecchio_A & "' WHERE IDArticolo ='" & intIDArticolo & "'")

                    If rigaSelezionata = False Then '------ se rigaSelezionata è = false allora O inserito un QTA/PREZZO NUOVO,QUINDI lo considero anche se il campo è vuoto e automaticamente attivo il campo cmbQta sul datagrid
                        dgArticolo.Item("_seleziona", intRiga).Value = True
                        cl._sql_comando("UPDATE ARTICOLI SET " & Col_seleziona & " = 'True' WHERE IDArticolo = '" & intIDArticolo & "'")
                    End If

                ElseIf strPrzImp = 0 Then '-----PREZZO UGUALE A 0
                    ' aggiorno il datagrid
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsPrzImp & "] = '" & 0 & "' WHERE IDArticolo ='" & intIDArticolo & "'")
                    ' For a zero net price, both price columns in ARTICOLI become 0 and the
                    ' VAT-inclusive cell is zeroed, while the selection is left as it was.
                    dgArticolo.Item("_PrzIvato", intRiga).Value = 0
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsPrzIvato & "] = '" & 0 & "' WHERE IDArticolo ='" & intIDArticolo & "'")
                End If
            End If
        End If
        '---- fine colonna PREZZO ------

        '-----  colonna Prezzo IVATO -------
        If dgArticolo.Rows(intRiga).Cells("_PrzIvato").ColumnIndex = intColonna Then
            If IsDBNull(dgArticolo.Item("_PrzIvato", intRiga).Value) Then
                '------ non faccio niente
            Else
                ' This block mirrors the net-price block in the other direction: the typed
                ' VAT-inclusive price is the input, and the net price is derived from it.
                Dim strPrzIvato_nuovo As Decimal
                '  sostituisco il carattere . con , per evitare errori con i campi di tipo intero o decimale
                objCell.Value = objCell.Value.ToString.Replace(".", ",")
                If objCell.Value.ToString = "," Then
                    strPrzIvato_nuovo = 0
                Else
                    strPrzIvato_nuovo = dgArticolo.Item("_PrzIvato", intRiga).Value
                End If

                ' For a non-zero value, scorporoIVA takes the row's VAT out of the typed price.
                ' The result is shown in _PrzImp with SQL_intNumDecPrz decimals, both prices go to
                ' ARTICOLI, and the row is selected.
                If Not strPrzIvato_nuovo = 0 Then 'ERA CAMBIATO A 0
                    ' aggiorno il datagrid
                    dgArticolo.Item("_PrzIvato", intRiga).Value = FormatNumber(strPrzIvato_nuovo, ModSQL_TabParametri.SQL_intNumDecPrz())
                    ' determino l'iva 
                    Dim intIvaRiga As Integer = dgArticolo.Item("IDCodiceIva", intRiga).Value

                    ' calcolo il prezzo scorporato
                    Dim prezzoNuovoScorporato As Decimal = Modulo_IvaPredefinita.scorporoIVA(strPrzIvato_nuovo, intIvaRiga)
                    ' aggiorno il datagrid col prezzo scorporato
                    dgArticolo.Item("_PrzImp", intRiga).Value = FormatNumber(prezzoNuovoScorporato, ModSQL_TabParametri.SQL_intNumDecPrz())
                    ' scrivo il prezzo nuovo IVATO IN FORMATO AMERICANO
                    Dim strPrzIvatoA = Convert.ToString(strPrzIvato_nuovo)
                    Dim strPrzIvato_A = strPrzIvatoA.ToString.Replace(",", ".")
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsPrzIvato & "] = '" & strPrzIvato_A & "' WHERE IDArticolo ='" & intIDArticolo & "'")
                    ' scrivo il PREZZO ANCORA DA IVARE NELLA COLONNA DEL PREZZO PREDEFINITO
                    Dim StrPrzImpA = Convert.ToString(prezzoNuovoScorporato)
                    Dim strPrzImp_A = StrPrzImpA.ToString.Replace(",", ".")
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsPrzImp & "] = '" & strPrzImp_A & "' WHERE IDArticolo ='" & intIDArticolo & "'")

                    If rigaSelezionata = False Then '------ se rigaSelezionata è = false allora O inserito un QTA/PREZZO NUOVO,QUINDI lo considero anche se il campo è vuoto e automaticamente attivo il campo cmbQta sul datagrid
                        dgArticolo.Item("_seleziona", intRiga).Value = True
                        cl._sql_comando("UPDATE ARTICOLI SET " & Col_seleziona & " = 'True' WHERE IDArticolo = '" & intIDArticolo & "'")
                    End If

                ElseIf strPrzIvato_nuovo = 0 Then '-----PREZZO UGUALE A 0
                    ' aggiorno il datagrid
                    dgArticolo.Item("_PrzImp", intRiga).Value = 0
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsPrzImp & "] = '" & 0 & "' WHERE IDArticolo ='" & intIDArticolo & "'")
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsPrzIvato & "] = '" & 0 & "' WHERE IDArticolo ='" & intIDArticolo & "'")

                End If
            End If
        End If
        '---- fine colonna PREZZO IVATO------

        '----- colonna sconto 1 ----------
        If dgArticolo.Rows(intRiga).Cells("_Sc1").ColumnIndex = intColonna Then
            If IsDBNull(dgArticolo.Item("_Sc1", intRiga).Value) Then
                '------ non faccio niente
            Else
                ' sc2 holds the _Sc1 value.
                Dim sc2 As Decimal = dgArticolo.Item("_Sc1", intRiga).Value

                If sc2 <> 0 Then
                    Dim stsc2Un = Convert.ToString(sc2)
                    Dim sc2Usa = stsc2Un.ToString.Replace(",", ".")
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsSc1 & "] = '" & sc2Usa & "' WHERE IDArticolo ='" & intIDArticolo & "'")
                    dgArticolo.Item("_Sc1", intRiga).Value = FormatNumber(sc2, 2)

                    If rigaSelezionata = False Then '------ se rigaSelezionata è = false allora O inserito un QTA/PREZZO NUOVO,QUINDI lo considero anche se il campo è vuoto e automaticamente attivo il campo cmbQta sul datagrid
                        dgArticolo.Item("_seleziona", intRiga).Value = True
                        cl._sql_comando("UPDATE ARTICOLI SET " & Col_seleziona & " = 'True' WHERE IDArticolo = '" & intIDArticolo & "'")
                    End If

                ElseIf sc2 = 0 Then
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsSc1 & "] = '" & 0 & "' WHERE IDArticolo ='" & intIDArticolo & "'")
                End If
            End If
        End If
        '----- fine colonna sconto 1 ----------

        '----- colonna sconto 2 ----------
        If dgArticolo.Rows(intRiga).Cells("_Sc2").ColumnIndex = intColonna Then
            If IsDBNull(dgArticolo.Item("_Sc2", intRiga).Value) Then
                '------ non faccio niente
            Else
                ' sc1 holds the _Sc2 value. A non-zero discount is written to Col_InsSc2, shown
                ' with two decimals and selects the row; zero is written as 0 with the selection
                ' untouched.
                Dim sc1 As Decimal = dgArticolo.Item("_Sc2", intRiga).Value
                If sc1 <> 0 Then

                    Dim stsc1Un = Convert.ToString(sc1)
                    Dim sc1Usa = stsc1Un.ToString.Replace(",", ".")
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsSc2 & "] = '" & sc1Usa & "' WHERE IDArticolo ='" & intIDArticolo & "'")
                    dgArticolo.Item("_Sc2", intRiga).Value = FormatNumber(sc1, 2)

                    If rigaSelezionata = False Then '------ se rigaSelezionata è = false allora O inserito un QTA/PREZZO NUOVO,QUINDI lo considero anche se il campo è vuoto e automaticamente attivo il campo cmbQta sul datagrid
                        dgArticolo.Item("_seleziona", intRiga).Value = True
                        cl._sql_comando("UPDATE ARTICOLI SET " & Col_seleziona & " = 'True' WHERE IDArticolo = '" & intIDArticolo & "'")
                    End If

                ElseIf sc1 = 0 Then
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsSc2 & "] = '" & 0 & "' WHERE IDArticolo ='" & intIDArticolo & "'")
                End If
            End If
        End If
        '----- fine colonna sconto 2 ----------

        '----- colonna sconto 3 ----------
        If dgArticolo.Rows(intRiga).Cells("_Sc3").ColumnIndex = intColonna Then
            If IsDBNull(dgArticolo.Item("_Sc3", intRiga).Value) Then
                '------ non faccio niente
            Else
                ' The third discount follows the same rule, writing to Col_InsSc3.
                Dim sc3 As Decimal = dgArticolo.Item("_Sc3", intRiga).Value
                If sc3 <> 0 Then

                    Dim stsc13Un = Convert.ToString(sc3)
                    Dim sc3Usa = stsc13Un.ToString.Replace(",", ".")
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsSc3 & "] = '" & sc3Usa & "' WHERE IDArticolo ='" & intIDArticolo & "'")
                    dgArticolo.Item("_Sc3", intRiga).Value = FormatNumber(sc3, 2)
                    If rigaSelezionata = False Then '------ se rigaSelezionata è = false allora O inserito un QTA/PREZZO NUOVO,QUINDI lo considero anche se il campo è vuoto e automaticamente attivo il campo cmbQta sul datagrid
                        dgArticolo.Item("_seleziona", intRiga).Value = True
                        cl._sql_comando("UPDATE ARTICOLI SET " & Col_seleziona & " = 'True' WHERE IDArticolo = '" & intIDArticolo & "'")
                    End If
                ElseIf sc3 = 0 Then
                    cl._sql_comando("UPDATE ARTICOLI SET [" & Col_InsSc3 & "] = '" & 0 & "' WHERE IDArticolo ='" & intIDArticolo & "'")
                End If
            End If
        End If
        '----- fine colonna sconto 3 ----------

    End Sub

    ''' <summary>
    ''' Runs when the grid shows an editing control. For the six editable numeric columns it
    ''' attaches TextBox_KeyPress to that control; other columns get no key filter. The cast holds
    ''' because these are text box columns, whose editing control derives from TextBox.
    ''' </summary>
    Private Sub dgArticolo_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgArticolo.EditingControlShowing
        Dim intColonna As Integer = dgArticolo.CurrentCell.ColumnIndex '------ colonna corrente
        Dim tbEdit As TextBox = TryCast(e.Control, TextBox)
        If tbEdit IsNot Nothing Then RemoveHandler tbEdit.KeyPress, AddressOf TextBox_KeyPress

        If intColonna = dgArticolo.Rows(numriga).Cells("_Qtà").ColumnIndex Or
            intColonna = dgArticolo.Rows(numriga).Cells("_PrzImp").ColumnIndex Or
            intColonna = dgArticolo.Rows(numriga).Cells("_PrzIvato").ColumnIndex Or
            intColonna = dgArticolo.Rows(numriga).Cells("_Sc1").ColumnIndex Or
            intColonna = dgArticolo.Rows(numriga).Cells("_Sc2").ColumnIndex Or
            intColonna = dgArticolo.Rows(numriga).Cells("_Sc3").ColumnIndex Then

            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_KeyPress
        End If
    End Sub

    ''' <summary>
    ''' Filters keys typed into the editing TextBox so only a signed decimal number with a comma
    ''' separator can be entered.
    ''' </summary>
    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim TB = CType(sender, TextBox)
        ' This AddHandler and the RemoveHandler at the end pair up, leaving TB's handler list as
        ' it was when the call began.
        AddHandler TB.KeyPress, AddressOf TextBox_KeyPress
        ' Asc gives the character code. Digits 48 to 57 pass, as do 8 (backspace), 24, 44 (comma),
        ' 45 (minus) and 46 (dot). Any other code below 48, and every code above 57, becomes 0.
        Dim KeyChar As Short = Asc(e.KeyChar)
        If KeyChar < 48 And KeyChar <> 24 And KeyChar <> 8 And KeyChar <> 44 And KeyChar <> 45 And KeyChar <> 46 Then KeyChar = 0 Else If KeyChar > 57 Then KeyChar = 0
        ' A dot is turned into a comma, so typing 1.5 gives 1,5.
        If e.KeyChar = "." Then KeyChar = 44
        ' A second comma or minus is refused when the text before this key already holds one. For
        ' example, a dot typed into "1,5" becomes a comma here and is then blocked.
        If KeyChar = 44 And TB.Text.IndexOf(",") >= 0 Then KeyChar = 0
        If KeyChar = 45 And TB.Text.IndexOf("-") >= 0 Then KeyChar = 0
        ' Blocked keys are replaced by Chr(0) instead of the typed character.
        e.KeyChar = Chr(KeyChar)
        RemoveHandler TB.KeyPress, AddressOf TextBox_KeyPress
    End Sub

    ''' <summary>
    ''' Because a handler is attached, even an empty one, the grid doesn't show its default error
    ''' dialog. Values that fail to convert are dropped without a message.
    ''' </summary>
    Private Sub dgArticolo_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgArticolo.DataError

    End Sub

    Private Sub txtDescrizione_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescrizione.Enter
        ' Each search box saves its own name under "UltimoFocus" when it gets focus, so the
        ' configuration holds the last box entered.
        _Agg_StatoCampoTesto("UltimoFocus", "selezionaArt", "txtDescrizione")
    End Sub

    Private Sub txtCodArticolo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodArticolo.Enter
        _Agg_StatoCampoTesto("UltimoFocus", "selezionaArt", "txtCodArticolo")
    End Sub

    Private Sub txtCodArticoloSost_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodArticoloSost.Enter
        _Agg_StatoCampoTesto("UltimoFocus", "selezionaArt", "txtCodArticoloSost")
    End Sub

    Private Sub txtCodMultiplo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodMultiplo.Enter
        _Agg_StatoCampoTesto("UltimoFocus", "selezionaArt", "txtCodMultiplo")
    End Sub

    Private Sub txtBarcode_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarcode.Enter
        _Agg_StatoCampoTesto("UltimoFocus", "selezionaArt", "txtBarcode")
    End Sub

    '---------------------------
    Private Sub opzUgualeACodArt_Click(sender As Object, e As EventArgs) Handles opzUgualeACodArt.Click
        ' Refilters only while bitAvviaFiltro is True. The chosen option's name is saved under
        ' "opzFiltroPredefinito" either way.
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
        ' salvo nel file di configurazione l'opzione di filtro selezionata
        _Agg_StatoCampoTesto("opzFiltroPredefinito", "selezionaArt", "opzUgualeACodArt")
    End Sub

    ''' <summary>
    ''' Same pattern as the handler above, saving "opzCheContengono" as the default filter option.
    ''' </summary>
    Private Sub opzCheContengono_Click(sender As Object, e As EventArgs) Handles opzCheContengono.Click
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
        ' salvo nel file di configurazione l'opzione di filtro selezionata
        _Agg_StatoCampoTesto("opzFiltroPredefinito", "selezionaArt", "opzCheContengono")
    End Sub

    ''' <summary>
    ''' Same pattern, saving "opzCheInizianoPer".
    ''' </summary>
    Private Sub opzCheInizianoPer_Click(sender As Object, e As EventArgs) Handles opzCheInizianoPer.Click
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
        ' salvo nel file di configurazione l'opzione di filtro selezionata
        _Agg_StatoCampoTesto("opzFiltroPredefinito", "selezionaArt", "opzCheInizianoPer")
    End Sub

    ''' <summary>
    ''' Copies Checked into valore and saves it under the check box's name, as
    ''' chkChiudiDopoInserimento_Click does.
    ''' </summary>
    Private Sub cbkPulisciCaselleDopoInserimento_Click(sender As Object, e As EventArgs) Handles cbkPulisciCaselleDopoInserimento.Click
        Dim valore As Boolean
        If cbkPulisciCaselleDopoInserimento.Checked = True Then
            valore = True
        Else
            valore = False
        End If
        _Agg_StatoCheckBox("cbkPulisciCaselleDopoInserimento", "selezionaArt", valore)
    End Sub

    ''' <summary>
    ''' Both the selection change and each text change of cmbMarcaVeicolo refilter. Typing a brand
    ''' therefore runs FiltraRecord once per keystroke while bitAvviaFiltro is True.
    ''' </summary>
    Private Sub cmbMarca_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMarcaVeicolo.SelectedIndexChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    Private Sub cmbMarca_TextChanged(sender As Object, e As EventArgs) Handles cmbMarcaVeicolo.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub

    ''' <summary>
    ''' cmbMarcaArticolo follows the same rule: selection and text changes both refilter.
    ''' </summary>
    Private Sub cmbMarcaArticolo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMarcaArticolo.SelectedIndexChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    Private Sub cmbMarcaArticolo_TextChanged(sender As Object, e As EventArgs) Handles cmbMarcaArticolo.TextChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    ''' <summary>
    ''' Saves every grid column's layout for this document type into Colonne.xml, then opens the
    ''' ColonneDg window with the names of the columns it must not let the user change.
    ''' </summary>
    Private Sub LinkColonne_Click(sender As Object, e As EventArgs) Handles LinkColonne.Click
        Dim strListino As String
        Dim strListinoIvato As String
        Dim strNomeDatagrid = "dgArticolo"
        ' For document types 10, 11 and 14, the two list-price columns join the locked list. For
        ' any other type, strListino and strListinoIvato stay Nothing and enter the array as
        ' Nothing entries.
        If intTipoDocAttivo = 10 Or intTipoDocAttivo = 11 Or intTipoDocAttivo = 14 Then
            strListino = "PrezzoListino"
            strListinoIvato = "PrezzoListinoIvato"
        End If
        ' NOMI COLONNE NON MODIFICABILI
        Dim ColonneNonModificabili() As String = {"IDcategorie", "IDCodiceIva", "selezionato", "_seleziona", strListino, strListinoIvato}
        '----------------

        ' verifica presenza directory
        VerificaEsistDirectoryConfigurazione()
        ' verifica presenza file Colonne.xml
        If Not System.IO.File.Exists(pathCartellaConfig & "\Colonne.xml") Then
            ' prepara XML
            Dim xmlW As New XmlTextWriter(pathCartellaConfig & "\" & "Colonne.xml", System.Text.Encoding.UTF8)
            ' A missing Colonne.xml is created with only an empty ColonneDg root, so the Load
            ' calls below find a document with that root.
            xmlW.WriteStartDocument(True)
            xmlW.Formatting = Formatting.Indented
            xmlW.Indentation = 2
            xmlW.WriteStartElement("ColonneDg")
            xmlW.WriteEndElement()

            xmlW.WriteEndDocument()
            xmlW.Close()
        End If

        '------
        For i = 0 To dgArticolo.ColumnCount - 1
            ' prendo il nome della colonna
            Dim strNomeColonna As String = dgArticolo.Columns(i).Name
            ' The on-screen position (DisplayIndex), not the column's index in the collection, is
            ' what goes into Index.
            Dim intIndiceColonna As Integer = dgArticolo.Columns(i).DisplayIndex
            Dim strHeaderText As String = dgArticolo.Columns(i).HeaderText
            Dim intWidth As Integer = dgArticolo.Columns(i).Width
            Dim bitVisible As Boolean = dgArticolo.Columns(i).Visible

            '-------- se il nome della colonna non esiste nel file di configurazione creo il nodo
            ' carica il file xml
            Dim xmlDoc As XmlDocument = New XmlDocument()
            ' The file is reloaded for each column, so the node saved for the previous column is
            ' seen by this query.
            xmlDoc.Load(pathCartellaConfig & "\" & "Colonne.xml")
            ' cerco il nodo con IDTipoDoc e nome della colonna
            Dim xmlNode As XmlNodeList = xmlDoc.SelectNodes("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & intTipoDocAttivo & "' and @Col='" & strNomeColonna & "']")
            ' Only missing nodes are created. A column that already has a node for this IDTipoDoc
            ' keeps its stored Name, Index, HeaderText, Width and Visible, so later grid changes
            ' aren't written here. Example: type 10 and column _Qtà query
            ' /ColonneDg/dgArticolo[@IDTipoDoc='10' and @Col='_Qtà'].
            If xmlNode.Count = 0 Then
                ' se il  nodo non esiste lo creo
                Dim xdoc As XmlDocument = New XmlDocument()
                xdoc.Load(pathCartellaConfig & "\" & "Colonne.xml")
                Dim newElem As XmlNode = xdoc.CreateNode(XmlNodeType.Element, strNomeDatagrid, Nothing)

                Dim xIDTipoDoc As XmlAttribute = xdoc.CreateAttribute("IDTipoDoc")
                ' The Integer is converted to attribute text implicitly. Visible below is stored
                ' as VB's Boolean text, True or False.
                xIDTipoDoc.Value = intTipoDocAttivo
                newElem.Attributes.Append(xIDTipoDoc)
                Dim xCol As XmlAttribute = xdoc.CreateAttribute("Col")
                xCol.Value = strNomeColonna
                newElem.Attributes.Append(xCol)

                ' The element is appended to the root here and again below. Appending a node that
                ' is already in the tree moves it, so the file ends with one node per column.
                xdoc.DocumentElement.AppendChild(newElem)

                Dim NomeCol As XmlNode = xdoc.CreateElement("Name")
                NomeCol.InnerText = strNomeColonna
                Dim IndiceCol As XmlNode = xdoc.CreateElement("Index")
                IndiceCol.InnerText = intIndiceColonna
                Dim HeaderTextCol As XmlNode = xdoc.CreateElement("HeaderText")
                HeaderTextCol.InnerText = strHeaderText
                Dim WidthCol As XmlNode = xdoc.CreateElement("Width")
                WidthCol.InnerText = intWidth
                Dim VisibleCol As XmlNode = xdoc.CreateElement("Visible")
                VisibleCol.InnerText = bitVisible
                newElem.AppendChild(NomeCol)
                newElem.AppendChild(IndiceCol)
                newElem.AppendChild(HeaderTextCol)
                newElem.AppendChild(WidthCol)
                newElem.AppendChild(VisibleCol)

                xdoc.DocumentElement.AppendChild(newElem)

                ' Each new node is saved at once, before the next column's reload.
                xdoc.Save(pathCartellaConfig & "\" & "Colonne.xml")
            End If
            '--------------
        Next
        '-------
        ' apre la maschera
        If intTipoDocAttivo <> Nothing Then
            ' Nothing compared with an Integer means 0, so type 0 skips the dialog after its nodes
            ' were already written above. Otherwise ColonneDg opens modally, owned by this form,
            ' filled with the locked column names.
            Dim colonne As New ColonneDg With {
                .IdTipoDocumento = intTipoDocAttivo,
                .strNomeDatagrid = strNomeDatagrid
            }
            colonne.PopolaDg(ColonneNonModificabili)
            colonne.Owner = Me
            colonne.ShowDialog()
        Else
            Exit Sub
        End If
        '------
    End Sub

End Class
