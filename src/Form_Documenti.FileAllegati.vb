Imports System.IO
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Microsoft.VisualBasic.CompilerServices
Imports Zen.Barcode
Imports System.Data.SqlClient

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the attachment rows selected in dgFileAllegati after asking for confirmation. When
    ''' Registra is False, each row's IDallegato is deleted from TabFileAllegati and the grid is
    ''' reloaded through Tab_FileAllegati. When Registra is True, only the grid row is removed and
    ''' the database is not touched. Any exception, including a non-numeric txtIDDoc, ends in the
    ''' Catch and is shown in a message box.
    ''' </summary>
    Public Sub ELiminaAllegatoInTab()
        Try

            If dgFileAllegati.RowCount = 0 Then Exit Sub
            Dim intIDFileAlleg As Integer
            Dim intIDdocumento As Integer = Convert.ToInt32(txtIDDoc.Text)

            'creiamo una collection nella quale andremo a inserire le righe delle'articolo selezionato
            Dim SelectedCells As Collection = New Collection()
            ' t is declared outside the loop, so after the loop it still holds the index of the
            ' last selected row that was enumerated. The single-selection branch below reads that
            ' value as the row to delete.
            Dim t As Integer
            SelectedCells.Clear()
            For Each rigaSel As DataGridViewRow In dgFileAllegati.SelectedRows
                t = rigaSel.Index
                SelectedCells.Add(t)
            Next

            ' Rows that are not selected do not count, so a grid with rows but no row selection
            ' exits here without a prompt.
            If SelectedCells.Count = 0 Then
                Exit Sub
            End If

            ' With exactly one selected row, t is that row's index. Cancelling clears the
            ' collection and exits without changes.
            If SelectedCells.Count = 1 Then
                If MessageBox.Show("Confermi Eliminazione Allegato?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) =
                    Windows.Forms.DialogResult.Yes Then
                    If Registra = False Then
                        ' IDallegato is read from the col_IDallegato cell of the row being
                        ' deleted. The value is put into the query as a quoted literal.
                        intIDFileAlleg = dgFileAllegati.Item("col_IDallegato", t).Value
                        cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & intIDFileAlleg & "'")
                        Call Tab_FileAllegati()
                    Else
                        dgFileAllegati.Rows.RemoveAt(t)
                    End If
                Else
                    SelectedCells.Clear()
                    Exit Sub
                End If
            Else
                If MessageBox.Show("Procedere con l'eliminazione delle " & SelectedCells.Count & " voci selezionate?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) =
                Windows.Forms.DialogResult.Yes Then
                    ' The indexes were stored before any removal. The IDs are read from the grid
                    ' before any DELETE runs, grid rows are removed from the highest index down,
                    ' and in database mode the grid is reloaded once at the end.
                    Dim righeSel As New System.Collections.Generic.List(Of Integer)
                    For Each i As Object In SelectedCells
                        righeSel.Add(CInt(i))
                    Next
                    righeSel.Sort()
                    righeSel.Reverse()
                    Dim idAllegati As New System.Collections.Generic.List(Of Integer)
                    For Each i As Integer In righeSel
                        If Registra = False Then
                            idAllegati.Add(CInt(dgFileAllegati.Item("col_IDallegato", i).Value))
                        Else
                            dgFileAllegati.Rows.RemoveAt(i)
                        End If
                    Next
                    For Each intIDFileAlleg In idAllegati
                        cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & intIDFileAlleg & "'")
                    Next
                    If Registra = False Then Call Tab_FileAllegati()
                Else
                    SelectedCells.Clear()
                    Exit Sub
                End If
            End If

            SelectedCells.Clear()
            Exit Sub

        Catch ex As Exception
            MessageBox.Show("Errore in: Sub btnElimina_Click" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the col_Percorso value of the current row with Process.Start. On .NET Framework this
    ''' goes through the shell, so a folder opens in Explorer and a file opens in its associated
    ''' program. Errors such as an empty or missing path are shown in a message box.
    ''' </summary>
    Private Sub btnVIsPercorso_Click(sender As Object, e As EventArgs) Handles btnVIsPercorso.Click
        Try
            If dgFileAllegati.RowCount = 0 Then Exit Sub
            Dim col1 As Integer = dgFileAllegati.CurrentCell.ColumnIndex
            Dim row1 As Integer = dgFileAllegati.CurrentRow.Index

            Process.Start(dgFileAllegati.Item("col_Percorso", row1).Value.ToString)

            Exit Sub

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves every row of dgFileAllegati as a TabFileAllegati record for the document in txtIDDoc.
    ''' Mod_CreaFileConfig._tipologiaPathDocumenti decides where the file lives. "NoCopia" records
    ''' the original folder. "Locale" copies the file into AllegatiDoc under strCartellaArchivio
    ''' beside the executable. "Personalizzato" copies it into _pathAllegatoDocumenti. For any other
    ''' value, no row is saved. The grid is reloaded at the end.
    ''' </summary>
    Public Sub LeggiFileAllegatiInDgERegistra()
        If dgFileAllegati.Rows.Count <> 0 Then
            Dim StrPathGgenerale As String = cl.sqlScalar_str("SELECT PathCartellaAllegatiDoc FROM TAB_PARAMETRI").ToString
            Dim strPercorso, psthFileCompl, strNomeFile, NomeTabella As String
            Dim intIDDoc As Integer = Convert.ToInt32(txtIDDoc.Text)
            Dim bitExpInFattPA As Boolean
            Dim intcont As Integer = 0

            ' The loop runs from 0 to RowCount, but the exit on RowCount keeps it to valid
            ' indexes. With 3 rows it handles 0, 1 and 2, and leaves when it reaches 3.
            For intcont = 0 To dgFileAllegati.RowCount
                If intcont = dgFileAllegati.RowCount Then Exit For
                strPercorso = dgFileAllegati.Item("col_Percorso", intcont).Value.ToString
                strNomeFile = dgFileAllegati.Item("col_NomeFile", intcont).Value.ToString
                NomeTabella = dgFileAllegati.Item("col_NomeTabella", intcont).Value.ToString
                bitExpInFattPA = dgFileAllegati.Item("col_ExpInFattPA", intcont).Value

                Select Case Mod_CreaFileConfig._tipologiaPathDocumenti
                    Case "NoCopia"
                        Call Sql_RegistraFileAllegato(strPercorso, strNomeFile, NomeTabella, intIDDoc, bitExpInFattPA)
                    Case "Locale"
                        psthFileCompl = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
                        If Not Directory.Exists(psthFileCompl) Then Directory.CreateDirectory(psthFileCompl)
                        ' With an empty source path no copy is made, yet the record is still saved
                        ' with the destination folder. When the destination already holds a
                        ' different file with that name, the copy gets a free name, so the record
                        ' points at the chosen file.
                        If Len2(strPercorso) <> 0 Then
                            Dim strOrigine As String = strPercorso & "\" & strNomeFile
                            If File.Exists(psthFileCompl & "\" & strNomeFile) AndAlso Not String.Equals(IO.Path.GetFullPath(strOrigine), IO.Path.GetFullPath(psthFileCompl & "\" & strNomeFile), StringComparison.OrdinalIgnoreCase) Then strNomeFile = NomeFileLibero(psthFileCompl, strNomeFile)
                            If File.Exists(psthFileCompl & "\" & strNomeFile) = False Then File.Copy(strOrigine, psthFileCompl & "\" & strNomeFile, True)
                        End If
                        Call Sql_RegistraFileAllegato(psthFileCompl, strNomeFile, NomeTabella, intIDDoc, bitExpInFattPA)
                    Case "Personalizzato"
                        psthFileCompl = Mod_CreaFileConfig._pathAllegatoDocumenti
                        If Not Directory.Exists(psthFileCompl) Then Directory.CreateDirectory(psthFileCompl)
                        If Len2(strPercorso) <> 0 Then
                            Dim strOrigine As String = strPercorso & "\" & strNomeFile
                            If File.Exists(psthFileCompl & "\" & strNomeFile) AndAlso Not String.Equals(IO.Path.GetFullPath(strOrigine), IO.Path.GetFullPath(psthFileCompl & "\" & strNomeFile), StringComparison.OrdinalIgnoreCase) Then strNomeFile = NomeFileLibero(psthFileCompl, strNomeFile)
                            If File.Exists(psthFileCompl & "\" & strNomeFile) = False Then File.Copy(strOrigine, psthFileCompl & "\" & strNomeFile, True)
                        End If
                        Call Sql_RegistraFileAllegato(psthFileCompl, strNomeFile, NomeTabella, intIDDoc, bitExpInFattPA)
                End Select
            Next
            Tab_FileAllegati()
        End If
    End Sub

    ''' <summary>
    ''' Inserts a single TabFileAllegati record with parameters. IDTabella receives the document ID,
    ''' and NomeTabella is stored as passed. The Using block closes the connection even when
    ''' ExecuteNonQuery throws. The exception itself still reaches the caller.
    ''' </summary>
    Public Sub Sql_RegistraFileAllegato(ByVal strPercorso As String, ByVal strNomeFileOrigine As String,
                                        ByVal NomeTabella As String, ByVal intIDDoc As Integer, ByVal bitRxpInFattPA As Boolean)
        Dim strsql As String = "INSERT INTO TabFileAllegati ([Percorso], [NomeFile], [NomeTabella], [IDTabella], [EsportaInFattPA]) " &
                    "VALUES (@Percorso, @NomeFile, @NomeTabella, @IDTabella, @EsportaInFattPA) "

        Using connection As New SqlConnection(DB_connessione.strConnServer)
            Dim command As New SqlCommand(strsql, connection)
            command.Parameters.AddWithValue("@Percorso", strPercorso)
            command.Parameters.AddWithValue("@NomeFile", strNomeFileOrigine)
            command.Parameters.AddWithValue("@NomeTabella", NomeTabella)
            command.Parameters.AddWithValue("@IDTabella", intIDDoc)
            command.Parameters.AddWithValue("@EsportaInFattPA", bitRxpInFattPA)

            connection.Open()
            Dim rowsAffected As Integer = command.ExecuteNonQuery()
            ' The affected-row count only goes to the console. Callers get no result back.
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            connection.Close()
        End Using
    End Sub

    Private Sub lnk_visPathPredefinito_Click(sender As Object, e As System.EventArgs) Handles lnk_visPathPredefinito.Click
        ' Opens FormAggPath as a modal dialog owned by this form and passes the folder name
        ' AllegatiDoc.
        Dim fc As New FormAggPath With {.Owner = Me, .NomeCartella = "AllegatiDoc"}
        fc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the default attachments folder in the shell and creates it first if it is missing. The
    ''' "Locale" path matches the one the copy step uses. For "Personalizzato", the path is read
    ''' from PathCartellaAllegatiDoc in TAB_PARAMETRI, whereas the copy step uses
    ''' Mod_CreaFileConfig._pathAllegatoDocumenti.
    ''' </summary>
    Private Sub lnk_ApriCartellaPredef_Click(sender As System.Object, e As System.EventArgs) Handles lnk_ApriCartellaPredef.Click

        Try
            Dim strPath As String

            Select Case _tipologiaPathDocumenti()
                Case "Locale"
                    strPath = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
                Case "Personalizzato"
                    strPath = cl.sqlScalar_str("SELECT PathCartellaAllegatiDoc FROM TAB_PARAMETRI").ToString
            End Select

            ' For any other mode strPath stays Nothing. Directory.CreateDirectory then throws
            ' ArgumentNullException, which the Catch displays.
            If Directory.Exists(strPath) = False Then Directory.CreateDirectory(strPath)
            Process.Start(strPath)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks that a payment method is set before continuing. It returns False with a warning if
    ''' cmbPagamento is empty. With no instalment rows it returns True. Otherwise only the first
    ''' instalment is checked.
    ''' </summary>
    Public Function TipologiaPagamenti_Inserita() As Boolean
        If Len2(cmbPagamento.Text) = 0 Then
            MessageBox.Show("Attenzione!! Non è stata scelta la modalità di pagamento!" & vbNewLine &
                            "Selezionarla dal menù a tendina e rigenerare i pagamenti nella scheda: Scadenze Pagamenti", "",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        Else
            If dgRatePagamenti.RowCount = 0 Then
                Return True
            Else
                ' The first instalment fails the check only when its dgIDModPagamento is 0 and it
                ' is not an advance (dgAcconto False). Because this is And rather than AndAlso,
                ' both cells are always read.
                If dgRatePagamenti.Item("dgIDModPagamento", 0).Value = 0 And
                        dgRatePagamenti.Item("dgAcconto", 0).Value = False Then
                    MessageBox.Show("Attenzione!! Non è stata scelta la modalità di pagamento!" & vbNewLine &
                                    "Selezionarla dal menù a tendina " & vbNewLine &
                                    "e rigenerare i pagamenti nella scheda: Scadenze Pagamenti.", "",
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Moves the current detail row up by one position. The row object is removed and then inserted
    ''' again at index minus one, so its cell values travel with it. For example, the current row 3
    ''' becomes row 2, and row 2 moves down to 3. Row 0 exits unchanged.
    ''' </summary>
    Private Sub btnSpostaRigaSu_Click(sender As System.Object, e As System.EventArgs) Handles btnSpostaRigaSu.Click
        If dgDettagli.Rows.Count = 0 Then Exit Sub
        If dgDettagli.SelectedCells.Count = 0 Then
            MessageBox.Show("Selezionare la riga da spostare", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim intRigacorrente As Integer = dgDettagli.CurrentCell.RowIndex

        If intRigacorrente <= 0 Then Exit Sub

        ' The grid switches to FullRowSelect while the moved row and its Descrizione cell are
        ' selected, then goes back to RowHeaderSelect.
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Dim rigaCorrente As System.Windows.Forms.DataGridViewRow = dgDettagli.Rows(intRigacorrente)
        ' Remove fires RowsRemoved and Insert fires RowsAdded, and both handlers refresh the
        ' row-count label.
        dgDettagli.Rows.Remove(rigaCorrente)
        dgDettagli.Rows.Insert(intRigacorrente - 1, rigaCorrente)
        dgDettagli.Rows(intRigacorrente - 1).Selected = True
        dgDettagli(dgDettagli.Columns("Descrizione").Index, intRigacorrente - 1).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, intRigacorrente - 1)
        intRigacorrente = intRigacorrente - 1
        dgDettagli.Refresh()
        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        dgDettagli.CurrentRow.Selected = True
        Exit Sub
    End Sub

    ''' <summary>
    ''' Mirrors the move-up handler. The current row swaps with the one below it, for example row 1
    ''' of 4 goes to index 2. The last row is left in place.
    ''' </summary>
    Private Sub btnSpostaRigaGiù_Click(sender As System.Object, e As System.EventArgs) Handles btnSpostaRigaGiù.Click
        If dgDettagli.Rows.Count = 0 Then Exit Sub

        If dgDettagli.SelectedCells.Count = 0 Then
            MessageBoxAutoClose.Show("Selezionare la riga da spostare.", "attenzione")
            Exit Sub
        End If

        Dim intRigacorrente As Integer = dgDettagli.CurrentCell.RowIndex

        If intRigacorrente >= (dgDettagli.Rows.Count - 1) Then Exit Sub
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Dim rigaCorrente As System.Windows.Forms.DataGridViewRow = dgDettagli.Rows(intRigacorrente)
        dgDettagli.Rows.Remove(rigaCorrente)
        dgDettagli.Rows.Insert(intRigacorrente + 1, rigaCorrente)
        dgDettagli.Rows(intRigacorrente + 1).Selected = True
        dgDettagli(dgDettagli.Columns("Descrizione").Index, intRigacorrente + 1).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, intRigacorrente + 1)
        intRigacorrente = intRigacorrente + 1
        dgDettagli.Refresh()
        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        dgDettagli.CurrentRow.Selected = True
        Exit Sub
    End Sub

    ''' <summary>
    ''' Inserts an empty detail row just below the current row and marks it with tipology 99 in
    ''' column ncol_IDTipologiaArt. A customer must already be chosen, as checked by
    ''' VerificaInserimentoNominativo. An empty grid gets the row at index 0.
    ''' </summary>
    Private Sub btnInsRigaVuota_Click(sender As System.Object, e As System.EventArgs) Handles btnInsRigaVuota.Click
        If Not VerificaInserimentoNominativo() Then Exit Sub
        If dgDettagli.Rows.Count = 0 Then
            dgDettagli.Rows.Insert(0, New Object() {})
            dgDettagli.Item(ncol_IDTipologiaArt, 0).Value = 99
            Exit Sub
        End If

        Dim intRigaCorrDG As Integer
        ' With no cell selected, the current cell moves to the last row's Descrizione, so the new
        ' row is appended at the end.
        If dgDettagli.SelectedCells.Count = 0 Then
            Dim lastRow As Integer = dgDettagli.RowCount - 1
            dgDettagli.CurrentCell = dgDettagli("Descrizione", lastRow)
        End If

        intRigaCorrDG = Convert.ToInt32(dgDettagli.CurrentRow.Index)

        ' For example, current row 2 puts the new row at index 3. Focus then goes to that row's
        ' Descrizione so it can be typed into at once.
        dgDettagli.Rows.Insert(intRigaCorrDG + 1, New Object() {})
        dgDettagli.Item(ncol_IDTipologiaArt, intRigaCorrDG + 1).Value = 99
        dgDettagli.CurrentCell = dgDettagli("Descrizione", intRigaCorrDG + 1)
        dgDettagli.Rows(intRigaCorrDG + 1).Selected = True
    End Sub

    ''' <summary>
    ''' A click on the CalcRitAcconto column toggles that row's withholding flag and then recomputes
    ''' everything. ImpostaRitAccTrue_False runs first so that, if no row is flagged any more,
    ''' opzRitenutaAcconto is already unchecked. The totals are recomputed next. Withholding is
    ''' recalculated only while the option stays on. After that, payments are rebuilt through
    ''' InserisciRateInCollection when Registra is True, or rebalanced through
    ''' RicalcolaSaldoPagamenti otherwise.
    ''' </summary>
    Private Sub dgDettagli_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDettagli.CellClick
        If dgDettagli.Rows.Count = 0 OrElse e.RowIndex < 0 Then Exit Sub
        Dim rigacorr As Integer = dgDettagli.CurrentRow.Index
        Dim cellacorr As Integer = dgDettagli.CurrentCell.ColumnIndex
        If dgDettagli.Rows(rigacorr).Cells("CalcRitAcconto").ColumnIndex <> cellacorr Then Exit Sub
        ' A cell that was never set holds Nothing. Nothing compares equal to False, so the first
        ' click sets the cell to True.
        If dgDettagli("CalcRitAcconto", rigacorr).Value = False Then
            dgDettagli("CalcRitAcconto", rigacorr).Value = True
        Else
            dgDettagli("CalcRitAcconto", rigacorr).Value = False
        End If
        ImpostaRitAccTrue_False()
        CalcoloTotali()

        If opzRitenutaAcconto.Checked = True Then
            ' The taxable total passed here is replaced inside CalcolaRitAcconto by a sum over the
            ' flagged rows, so only the taxed total affects the result.
            CalcolaRitAcconto(txtTotImponibile.Text, txtTotIvato.Text)
            If Registra = True Then
                InserisciRateInCollection(False, False)
            Else
                RicalcolaSaldoPagamenti()
            End If
        Else
            RicalcolaSaldoPagamenti()
        End If
    End Sub

    ''' <summary>
    ''' Scans every detail row for a True CalcRitAcconto flag. Only when none is found does it turn
    ''' withholding off: it unchecks the option, hides the column, clears and disables the
    ''' percentage fields and the net-due fields, and sets the withholding amount to zero. It never
    ''' turns withholding on.
    ''' </summary>
    Public Sub ImpostaRitAccTrue_False()
        Dim i As Integer = 0
        Dim int As Integer = 0
        Do Until i = dgDettagli.RowCount
            If dgDettagli.Item(nCol_CalcRitAcconto, i).Value = True Then
                int = 1
            End If
            i = i + 1
        Loop
        If int = 0 Then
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
    ''' Filters keys typed into the percentage box. Digits, backspace (8), code 24, comma and period
    ''' pass through. Any other key is replaced with Chr(0).
    ''' </summary>
    Private Sub txtPercRitAccSuImp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPercRitAccSuImp.KeyPress
        Dim intKeyAscii As Short = Asc(e.KeyChar)

        If intKeyAscii < 48 And intKeyAscii <> 24 And intKeyAscii <> 8 And intKeyAscii <> 44 And intKeyAscii <> 46 Then
            intKeyAscii = 0
        Else
            If intKeyAscii > 57 Then intKeyAscii = 0
        End If

        ' A period is turned into a comma, so both keys enter the same decimal separator.
        If e.KeyChar = "." Then intKeyAscii = 44

        ' A second separator is rejected. For example, typing "." into "4,5" is mapped to a comma,
        ' finds the existing comma, and becomes Chr(0).
        If intKeyAscii = 44 And txtPercRitAccSuImp.Text.IndexOf(",") >= 0 Then intKeyAscii = 0
        e.KeyChar = Chr(intKeyAscii)
    End Sub

    ''' <summary>
    ''' On leaving the box, the background colour is reset and the text is formatted to two decimals
    ''' in the current culture. Empty text becomes 0. Text that Convert.ToSingle cannot parse throws
    ''' here, because there is no handler.
    ''' </summary>
    Private Sub txtPercRitAccSuImp_LostFocus(sender As Object, e As System.EventArgs) Handles txtPercRitAccSuImp.LostFocus
        WhiteColor(txtPercRitAccSuImp)
        Dim decvalore As Single
        If Len2(txtPercRitAccSuImp.Text) = 0 Then decvalore = 0 Else decvalore = Convert.ToSingle(txtPercRitAccSuImp.Text)
        txtPercRitAccSuImp.Text = FormatNumber(decvalore, 2)
    End Sub

    ''' <summary>
    ''' Computes the withholding tax and the net amount due, and does nothing while
    ''' opzRitenutaAcconto is unchecked. The TotImporto argument is reset to 0 and rebuilt from the
    ''' rows flagged CalcRitAcconto. That base is reduced to the txtPercRitAccSuImp share, and
    ''' txtPercRitAcconto is then applied to the result. Example: flagged rows of 1000 and 500 give
    ''' a base of 1500. At 50% the taxable share is 750, and at 20% the withholding is 150. With a
    ''' taxed total of 1830, the net due is 1680.
    ''' </summary>
    Public Sub CalcolaRitAcconto(TotImporto As Decimal, TotIvato As Decimal)
        If opzRitenutaAcconto.Checked = True Then
            Dim TotalePagamento As Decimal
            Dim TotRitAcc As Decimal
            TotImporto = 0

            Dim PercRitAcc As Decimal
            If Len2(txtPercRitAcconto.Text) = 0 Then
                PercRitAcc = 0
            Else
                PercRitAcc = Convert.ToDecimal(txtPercRitAcconto.Text)
            End If

            Dim i As Integer = 0
            Do Until i = dgDettagli.RowCount
                ' Each row's taxable amount is rounded to SQL_intNumDecTotDoc decimals through
                ' FormatNumber before it is added. The sum is therefore a total of already-rounded
                ' amounts.
                Dim ImportoArt As Decimal = FormatNumber(dgDettagli.Item(nCol_TotImponibile, i).Value, SQL_intNumDecTotDoc)
                If dgDettagli.Item(nCol_CalcRitAcconto, i).Value = True Then TotImporto = TotImporto + ImportoArt
                i = i + 1
            Loop
            Dim PercImportoRitAcc As Decimal
            If Len2(txtPercRitAccSuImp.Text) = 0 Then
                PercImportoRitAcc = 0
            Else
                PercImportoRitAcc = Convert.ToDecimal(txtPercRitAccSuImp.Text)
            End If
            Dim impTot As Decimal = TotImporto * (PercImportoRitAcc / 100)

            TotRitAcc = impTot * (PercRitAcc / 100)

            txtRitAccontoSuImp.Text = FormatNumber(TotRitAcc, SQL_intNumDecTotDoc)
            TotalePagamento = TotIvato - TotRitAcc
            txtNettoAPagare.Text = FormatNumber(TotalePagamento, SQL_intNumDecTotDoc)

            ' The label repeats the withholding percentage, the share percentage and the rounded
            ' base. For the example above it reads "Rit.Acconto (20%)", then "sul 50 % di
            ' 1.500,00" in a culture that uses a comma as the decimal separator.
            Dim strImp As String = Convert.ToString(FormatNumber(TotImporto, SQL_intNumDecTotDoc))
            Dim LblRit As String = "Rit.Acconto (" & txtPercRitAcconto.Text & "%)" _
                                   & vbNewLine & "sul " & PercImportoRitAcc _
                                   & " % di " & strImp
            lblRitAccontoSuImpon.Text = LblRit
        End If
    End Sub

    ''' <summary>
    ''' Opens the list of documents that can be included for the customer in txtIDAnagrafica,
    ''' passing the current document type and the main detail grid. A customer must be chosen first.
    ''' </summary>
    Private Sub MnuSkIntervento_Click(sender As Object, e As System.EventArgs) Handles MnuSkIntervento.Click
        If Not VerificaInserimentoNominativo() Then Exit Sub
        AperturaForm.ApriElencoDocDaIncludere(Me, CInt(Me.txtIDAnagrafica.Text), intTipoDocumento, DettaglioDocumenti.DettaglioPrincipale)
    End Sub

    ''' <summary>
    ''' Shows the number of detail rows. The RowsAdded and RowsRemoved handlers call it, so moves
    ''' and inserts keep the label current.
    ''' </summary>
    Public Sub TotRigheInDatagrid()
        lblNumRighe.Text = "N.voci: " & dgDettagli.RowCount
    End Sub

    Private Sub dgDettagli_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgDettagli.RowsAdded
        TotRigheInDatagrid()
    End Sub

    Private Sub dgDettagli_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgDettagli.RowsRemoved
        TotRigheInDatagrid()
    End Sub

    ''' <summary>
    ''' Toggles the "invoice issued" state, and the button image follows it. When the state is
    ''' turned on, the code looks for payments already stored in TabPagamentiPrimaRegistrazione. If
    ''' some exist and the user confirms, they are replaced and DocEmesso is set to True. If none
    ''' exist, the current instalments are written and DocEmesso is set to True. If the user
    ''' declines, the handler exits after the checkbox and image have already changed, and the
    ''' database is not touched. When the state is turned off, the instalments are written again and
    ''' DocEmesso is set to False.
    ''' </summary>
    Private Sub BtnFatturaEmessa_Click(sender As System.Object, e As System.EventArgs) Handles BtnFatturaEmessa.Click
        intIDDocumento = Convert.ToInt32(txtIDDoc.Text)
        If intIDDocumento = 0 Then Exit Sub
        If chkFattEmessa.Checked = False Then
            chkFattEmessa.Checked = True
            BtnFatturaEmessa.BackgroundImage = My.Resources.img_select1
            If cl._sqlScalar_int("SELECT COUNT(*) FROM TabPagamentiPrimaRegistrazione WHERE IDDocumento = '" & intIDDocumento & "'", Nothing) > 0 Then
                If MessageBox.Show("La fattura risulta già emessa con i relativi pagamenti." & vbNewLine &
                                   "Vuoi aggiornare i pagamenti registrati della fattura emessa?", "Attenzione",
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    If intIDDocumento <> 0 Then
                        Call AggiornaPagamentiFatturaEmessa(intIDDocumento)
                        Dim newValue As Boolean = True
                        ' The Boolean is turned into the text 'True' or 'False' inside the query.
                        ' SQL Server converts that text to a bit value.
                        cl.UpdateSql("UPDATE TabDocumenti SET [DocEmesso] = '" & newValue & "' WHERE IDDocumento ='" & intIDDocumento & "'", strConnServer)
                    End If
                Else
                    Exit Sub
                End If
            Else
                If intIDDocumento <> 0 Then
                    Call ScriviInTabPagamentiPrimaRegistrazione(intIDDocumento)
                    Dim newValue As Boolean = True
                    cl.UpdateSql("UPDATE TabDocumenti SET [DocEmesso] = '" & newValue & "' WHERE IDDocumento ='" & intIDDocumento & "'", strConnServer)
                End If
            End If
            opzStampaPagPrimaRegistrazione.Checked = True
            opzStampaPagamentiAggiornati.Visible = True
            opzStampaPagPrimaRegistrazione.Visible = True
        Else
            chkFattEmessa.Checked = False
            BtnFatturaEmessa.BackgroundImage = My.Resources.img_SelectFalse
            If intIDDocumento <> 0 Then
                If dgRatePagamenti.RowCount <> 0 Then cl.UpdateQuery("DELETE FROM TabPagamentiPrimaRegistrazione WHERE IDDocumento = '" & intIDDocumento & "'")
                Call ScriviInTabPagamentiPrimaRegistrazione(intIDDocumento)
                Dim newValue As Boolean = False
                cl.UpdateSql("UPDATE TabDocumenti SET [DocEmesso] = '" & newValue & "' WHERE IDDocumento ='" & intIDDocumento & "'", strConnServer)
                opzStampaPagamentiAggiornati.Visible = True
                opzStampaPagPrimaRegistrazione.Visible = True
                opzStampaPagamentiAggiornati.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the current checkbox state without toggling it. Each branch writes the checkbox state
    ''' to DocEmesso and shows both print options with "updated payments" selected. Only the checked
    ''' branch replaces the stored instalments first. An ID of 0 skips everything.
    ''' </summary>
    Public Sub FatturaEmessa()
        intIDDocumento = Convert.ToInt32(txtIDDoc.Text)
        If intIDDocumento = 0 Then Exit Sub
        If chkFattEmessa.Checked = False Then
            If intIDDocumento <> 0 Then
                Dim newValue As Boolean = False
                cl.UpdateSql("UPDATE TabDocumenti SET [DocEmesso] = '" & newValue & "' WHERE IDDocumento ='" & intIDDocumento & "'", strConnServer)
                opzStampaPagamentiAggiornati.Visible = True
                opzStampaPagPrimaRegistrazione.Visible = True
                opzStampaPagamentiAggiornati.Checked = True
                Exit Sub
            End If
        Else
            If intIDDocumento <> 0 Then
                If dgRatePagamenti.RowCount <> 0 Then cl.UpdateQuery("DELETE FROM TabPagamentiPrimaRegistrazione WHERE IDDocumento = '" & intIDDocumento & "'")
                Call ScriviInTabPagamentiPrimaRegistrazione(intIDDocumento)
                Dim newValue As Boolean = True
                cl.UpdateSql("UPDATE TabDocumenti SET [DocEmesso] = '" & newValue & "' WHERE IDDocumento ='" & intIDDocumento & "'", strConnServer)
                opzStampaPagamentiAggiornati.Visible = True
                opzStampaPagPrimaRegistrazione.Visible = True
                opzStampaPagamentiAggiornati.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the stored payments of a Fattura, FatturaDiff or Scontrino. The old rows are
    ''' deleted before the new ones are written, so no instalment is stored twice. Other document
    ''' types are left unchanged. With no instalment rows, the method exits before deleting, so the
    ''' stored payments are kept.
    ''' </summary>
    Public Sub AggiornaPagamentiFatturaEmessa(ByVal intIDDoc As Integer)
        If dgRatePagamenti.RowCount = 0 Then Exit Sub
        Select Case intTipoDocumento
            Case DocumentoFisc.Fattura, DocumentoFisc.FatturaDiff, DocumentoFisc.Scontrino
                'prima si cancellano i precedenti pagamenti salvati e poi si salvano quelli aggiornati
                cl.UpdateQuery("DELETE FROM TabPagamentiPrimaRegistrazione WHERE IDDocumento = '" & intIDDoc & "'")
                Call ScriviInTabPagamentiPrimaRegistrazione(intIDDoc)
                MessageBoxAutoClose.Show("Pagamenti aggiornati.", "info")
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Appends one payment record per row of dgRatePagamenti and deletes nothing first, so callers
    ''' that need a replacement must delete beforehand. Every record gets the same payment type,
    ''' taken from cmbPagamento.SelectedValue. The due date, amount and description come from each
    ''' row.
    ''' </summary>
    Public Sub ScriviInTabPagamentiPrimaRegistrazione(ByVal intIDDoc As Integer)
        If dgRatePagamenti.RowCount = 0 Then Exit Sub
        Dim strDataPagamento, strDescPag As String
        Dim intIDtipoPag As Integer = Convert.ToInt32(cmbPagamento.SelectedValue)
        Dim dimportodhf As Decimal
        Dim i As Integer = 0
        Do Until i = dgRatePagamenti.RowCount
            ' The due date is parsed to DateTime and then stored in a String, so it is passed on
            ' as text in the current culture's date format.
            strDataPagamento = Convert.ToDateTime(dgRatePagamenti.Item("dgDataRata", i).Value)
            dimportodhf = dgRatePagamenti.Item("dgImportoRata", i).Value
            strDescPag = Convert.ToString(dgRatePagamenti.Item("dgDescrizionePagamento", i).Value)
            If dgRatePagamenti.Item("dgDataPagamento", i).Value <> Nothing Then
                Dim ImmDataRat As String = dgRatePagamenti.Item("dgDataPagamento", i).Value
            End If
            ' The record is written whatever the dgDataPagamento cell holds. That cell's value is
            ' read into a local only.
            SQL_RegistraPagamentiStampaPrimaRegistrazione(intIDtipoPag, intIDDoc, strDescPag, strDataPagamento, dimportodhf)
            i = i + 1
        Loop
    End Sub

End Class
