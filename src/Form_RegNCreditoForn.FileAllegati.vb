Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Form_RegNCreditoForn
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Filters keys so the box takes only digits, one decimal comma, backspace and code 24, and
    ''' turns a dot into a comma. A rejected key is replaced by character code 0 instead of the
    ''' typed one.
    ''' </summary>
    Private Sub txtRitAccontoSuImp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRitAccontoSuImp.KeyPress
        Dim asciinumber As Short
        asciinumber = Asc(e.KeyChar)
        ' Codes below 48 are rejected unless they are 24, backspace (8), dot or comma. Codes above
        ' 57 are rejected as well, so apart from those exceptions only '0' to '9' get through.
        If (asciinumber < 48) And asciinumber <> 24 And asciinumber <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            asciinumber = 0
        ElseIf asciinumber > 57 Then
            asciinumber = 0
        Else
        End If
        ' A dot is turned into a comma, so typing "12.5" yields "12,5".
        If (e.KeyChar = ".") Then
            asciinumber = 44
        End If
        ' A leading separator is dropped: in an empty box both "." and "," are blocked.
        If (Me.txtRitAccontoSuImp.TextLength = 0 And asciinumber = 44) Then
            asciinumber = 0
        End If
        ' Allows only one comma: with "12,5" in the box, IndexOf returns 2, so a further "." or
        ' "," is blocked.
        If (asciinumber = 44 And Me.txtRitAccontoSuImp.Text.IndexOf(",") > 0) Then
            asciinumber = 0
        End If
        e.KeyChar = Chr(asciinumber)
    End Sub

    ''' <summary>
    ''' Same filter as txtRitAccontoSuImp, applied to the net amount box; the two handlers must be
    ''' kept in step.
    ''' </summary>
    Private Sub txtNettoAPagare_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNettoAPagare.KeyPress
        Dim asciinumber As Short
        asciinumber = Asc(e.KeyChar)
        If (asciinumber < 48) And asciinumber <> 24 And asciinumber <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            asciinumber = 0
        ElseIf asciinumber > 57 Then
            asciinumber = 0
        Else
        End If
        If (e.KeyChar = ".") Then
            asciinumber = 44
        End If
        If (Me.txtNettoAPagare.TextLength = 0 And asciinumber = 44) Then
            asciinumber = 0
        End If
        If (asciinumber = 44 And Me.txtNettoAPagare.Text.IndexOf(",") > 0) Then
            asciinumber = 0
        End If
        e.KeyChar = Chr(asciinumber)
    End Sub

    Private Sub lnkCancellaDataSaldo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCancellaDataSaldo.LinkClicked
        Me.txtDataSaldoDoc.Text = ""
    End Sub

    Private Sub linkModDataSaldoDoc_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkModDataSaldoDoc.LinkClicked
        Dim frm As New FrmAggDataSaldoDoc
        Dim intIDDocumento As Integer
        Dim strDataSaldoDoc As String

        ' Implicit conversion: the ID box must hold a whole number, or this line throws.
        intIDDocumento = Me.txtIDFattura.Text
        frm.Owner = Me
        ' When the text is exactly "  /  /", with separators but no digits, the dialog receives
        ' Nothing instead of the bare separators.
        If Me.txtDataSaldoDoc.Text = "  /  /" Then
            strDataSaldoDoc = Nothing
        Else
            strDataSaldoDoc = Trim(Me.txtDataSaldoDoc.Text)
        End If

        ' The dialog receives this form, the document ID and the current settlement date, and is
        ' shown modally with this form as owner.
        frm.Inizializza(Me, intIDDocumento, strDataSaldoDoc)
        frm.ShowDialog()
    End Sub

    Private Sub dteDataRegDoc_Validated(sender As Object, e As EventArgs) Handles dteDataRegDoc.Validated
        Dim dataDocumento As DateTime
        Dim strSerieDoc As String

        dataDocumento = dteDataRegDoc.Value
        ' The year drives numbering: moving the date into another year gives a number from that
        ' year's sequence.
        intAnnoDocumento = dataDocumento.Year
        If Registra = True Then
            ' An empty series combo gives "" as the series; otherwise the text is trimmed, so " A
            ' " and "A" request the same series.
            If Len2(Me.cmbNr2.Text) = 0 Then
                strSerieDoc = ""
            Else
                strSerieDoc = Trim(Me.cmbNr2.Text)
            End If
            ' Replaces any hand-typed number each time the date is validated while Registra is
            ' True.
            Me.txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strSerieDoc, intTipoDocumento)
        End If
        ' Installments are rebuilt after the renumbering, and only while Registra is True.
        If Registra = True Then
            InserisciRateInCollection()
        End If
    End Sub

    ''' <summary>
    ''' Returns False with a warning when no payment mode is chosen in the combo or the first
    ''' installment lacks one. Otherwise it returns True, including when there are no installments
    ''' at all.
    ''' </summary>
    Public Function TipologiaPagamenti_Inserita() As Boolean
        Dim intNumRate As Integer

        If Len2(cmbPagamento.Text) = 0 Then
            MessageBox.Show("Attenzione!! Non è stata scelta la modalità di pagamento!" & vbNewLine & "Selezionarla dal menù a tendina e rigenerare i pagamenti nella scheda: Scadenze Pagamenti", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        ' With no installment rows there is nothing to check beyond the combo.
        intNumRate = dgRatePagamenti.RowCount
        If intNumRate = 0 Then
            Return True
        End If
        ' Only row 0 is checked, and a mode ID of 0 fails only when dgAcconto is False: ID 0 with
        ' Acconto False returns False, while ID 0 with Acconto True passes.
        If dgRatePagamenti.Item("dgIDModPagamento", 0).Value = 0 And dgRatePagamenti.Item("dgAcconto", 0).Value = False Then
            MessageBox.Show("Attenzione!! Non è stata scelta la modalità di pagamento!" & vbNewLine & "Selezionarla dal menù a tendina " & vbNewLine & "e rigenerare i pagamenti nella scheda: Scadenze Pagamenti.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the attachment grid from the TabFileAllegati rows of one document (NomeTabella
    ''' 'TabDocumenti'). It discards whatever the grid held before, including rows not yet written.
    ''' </summary>
    Public Sub Tab_FileAllegati(ByVal intIDDocumento As Integer)
        Dim rowIndex As Integer
        Dim ds As New DataSet
        Dim numRecord As Integer
        Dim intIDallegato As Integer
        Dim strPercorso, strNomeFile, strNomeTabella As String
        Dim intIDTabella As Integer
        Dim bitEsportaFatturaPA As Boolean

        Me.dgFileAllegati.Rows.Clear()
        rowIndex = 0
        ds = cl._DataSet("SELECT * FROM TabFileAllegati WHERE IDTabella = '" & intIDDocumento & "' AND NomeTabella = 'TabDocumenti'", "TabFileAllegati")
        ' The upper bound is the count minus one, so zero records give the range 0 to -1 and the
        ' loop body never runs.
        numRecord = ds.Tables(0).Rows.Count - 1
        For n As Integer = 0 To numRecord
            'carica tutti gli eventuali file allegati ad uno specifico documento
            intIDallegato = ds.Tables(0).Rows(n).Item("IDallegato")
            strPercorso = ds.Tables(0).Rows(n).Item("Percorso").ToString
            strNomeFile = ds.Tables(0).Rows(n).Item("NomeFile").ToString
            strNomeTabella = ds.Tables(0).Rows(n).Item("NomeTabella").ToString
            intIDTabella = ds.Tables(0).Rows(n).Item("IDTabella")
            ' A NULL export flag is shown as unchecked.
            If ds.Tables(0).Rows(n).Item("EsportaInFattPA") Is System.DBNull.Value Then
                bitEsportaFatturaPA = False
            Else
                bitEsportaFatturaPA = ds.Tables(0).Rows(n).Item("EsportaInFattPA")
            End If

            ' RowCount taken before Add is the index the new row receives: with 3 rows present,
            ' the new row is index 3.
            rowIndex = Me.dgFileAllegati.RowCount
            Me.dgFileAllegati.Rows.Add()
            Me.dgFileAllegati.Item("col_IDallegato", rowIndex).Value = intIDallegato
            Me.dgFileAllegati.Item("col_Percorso", rowIndex).Value = strPercorso
            Me.dgFileAllegati.Item("col_NomeFile", rowIndex).Value = strNomeFile
            Me.dgFileAllegati.Item("col_NomeTabella", rowIndex).Value = strNomeTabella
            Me.dgFileAllegati.Item("col_IDTabella", rowIndex).Value = intIDTabella
            Me.dgFileAllegati.Item("col_ExpInFattPA", rowIndex).Value = bitEsportaFatturaPA
            rowIndex += 1
        Next
    End Sub

    ''' <summary>
    ''' A click in the export column toggles that row's flag, and a click anywhere else previews the
    ''' file. Any exception ends the handler silently, including header clicks, where e.RowIndex is
    ''' -1 and the cell lookup throws.
    ''' </summary>
    Private Sub dgFileAllegati_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgFileAllegati.CellClick
        Try
            Dim i As Integer
            Dim intIDimmagine As Integer
            Dim deleteRow As Integer
            Dim strNomeFile As String
            Dim strPathFileName As String
            Dim col_Index As Integer
            Dim strEstensione As String
            Dim colExpFattPA As Integer
            Dim bitEsportaFatturaPA As Boolean

            ' Every click first resets the preview: the browser is shown and emptied, and the
            ' picture box is hidden.
            Me.PictureBox1.Visible = False
            Me.WebBrowser1.Visible = True
            Me.WebBrowser1.Navigate("")

            If Me.dgFileAllegati.RowCount = 0 Then Exit Sub
            col_Index = Me.dgFileAllegati.CurrentCell.ColumnIndex

            colExpFattPA = FnumCol(Me.dgFileAllegati, "col_ExpInFattPA")

            bitEsportaFatturaPA = Me.dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value
            intIDimmagine = Me.dgFileAllegati.Item("col_IDallegato", e.RowIndex).Value

            ' The flag is flipped by code from the value read above. The table row is updated only
            ' when Registra is False, since pending rows have no IDallegato yet.
            If col_Index = colExpFattPA Then
                deleteRow = Me.dgFileAllegati.CurrentRow.Index
                Try
                    If bitEsportaFatturaPA = False Then
                        If Registra = False Then cl.UpdateQuery("UPDATE TabFileAllegati SET [EsportaInFattPA] = 'True' WHERE IDallegato = '" & intIDimmagine & "'")
                        Me.dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value = True
                    Else
                        If Registra = False Then cl.UpdateQuery("UPDATE TabFileAllegati SET [EsportaInFattPA] = 'False' WHERE IDallegato = '" & intIDimmagine & "'")
                        Me.dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value = False
                    End If
                Catch exUpd As Exception
                    MessageBox.Show(exUpd.Message)
                End Try
            Else
                Dim pathFile As String = Me.dgFileAllegati.Item("col_Percorso", e.RowIndex).Value
                strNomeFile = Me.dgFileAllegati.Item("col_NomeFile", e.RowIndex).Value
                strPathFileName = pathFile & "\" & strNomeFile
                ' The extension is reduced to lower-case text without the dot, so "Scan.PDF"
                ' becomes "pdf".
                strEstensione = RicavaEstensioneFileDaPATH_NomeFile(pathFile & "\" & strNomeFile)
                strEstensione = strEstensione.Replace(".", "")
                strEstensione = strEstensione.ToLower

                ' pdf, txt, jpg, gif and png files are shown by navigating the WebBrowser to the
                ' file path. Every other extension, Word files included, hides the browser and
                ' shows the picture box instead.
                If strEstensione = "pdf" Or strEstensione = "txt" Or strEstensione = "jpg" Or strEstensione = "gif" Then
                    AnteprimaFIle(strPathFileName)
                ElseIf strEstensione = "png" Then
                    AnteprimaFIle(strPathFileName)
                ElseIf strEstensione = "docx" Or strEstensione = "doc" Then
                    Me.PictureBox1.Visible = True
                    Me.WebBrowser1.Visible = False
                    Me.WebBrowser1.Navigate("about:blank")
                Else
                    Me.PictureBox1.Visible = True
                    Me.WebBrowser1.Visible = False
                    Me.WebBrowser1.Navigate("about:blank")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Navigates the browser to a local file path. Nothing happens for an empty path or an empty
    ''' grid, and a failed navigation switches the display to the picture box.
    ''' </summary>
    Sub AnteprimaFIle(ByVal strPathFileName As String)
        Try
            If strPathFileName.Length = 0 Then Exit Sub
            If Me.dgFileAllegati.Rows.Count = 0 Then Exit Sub
            Me.WebBrowser1.Navigate(strPathFileName)
        Catch ex As Exception
            Me.PictureBox1.Visible = True
            Me.WebBrowser1.Visible = False
            Me.WebBrowser1.Navigate("")
        End Try
    End Sub


    Private Sub btnApriAllegato_Click(sender As Object, e As EventArgs) Handles btnApriAllegato.Click
        Dim strNomeFile As String
        Dim strPathFileName As String
        Dim rowIndex As Integer
        Dim pathFile As String

        If Me.dgFileAllegati.Rows.Count = 0 Then Exit Sub
        ' Acts on the current row, not on the selected rows.
        rowIndex = Me.dgFileAllegati.CurrentRow.Index
        pathFile = Me.dgFileAllegati.Item("col_Percorso", rowIndex).Value
        strNomeFile = Me.dgFileAllegati.Item("col_NomeFile", rowIndex).Value
        ' Folder and name are joined with a backslash, because the folder is stored without a
        ' trailing separator.
        strPathFileName = pathFile & "\" & strNomeFile
        ApriFileSelezionato(strPathFileName)
    End Sub

    ''' <summary>
    ''' Process.Start on a file path opens the file with the program registered for its type. Every
    ''' exception, whatever its cause, is reported as a missing association.
    ''' </summary>
    Public Sub ApriFileSelezionato(ByVal strPathFile As String)
        Try
            If File.Exists(strPathFile) Then
                System.Diagnostics.Process.Start(strPathFile)
            Else
                MessageBox.Show("Il file nel percorso " & strPathFile & vbNewLine & "non esiste!")
            End If
        Catch ex As Exception
            MessageBox.Show("Nessuna applicazione associata al file specificato")
        End Try
    End Sub

    Private Sub btnInsAllegato_Click(sender As Object, e As EventArgs) Handles btnInsAllegato.Click
        SelezionaEInserisciAllegato()
    End Sub

    ''' <summary>
    ''' Lets the user pick one file and attaches it to the document whose ID is in txtIDFattura. The
    ''' file is either copied and registered at once or held in the grid until the document is
    ''' saved.
    ''' </summary>
    Public Sub SelezionaEInserisciAllegato()
        Dim intIDDoc As Integer
        Dim bitEsportaFatturaPA As Boolean = False

        ' The ID is read before the dialog opens, so the box must already hold a whole number.
        intIDDoc = Convert.ToInt32(Me.txtIDFattura.Text)
        With Me.OpenFileDialog1
            .FileName = ""
            .Filter = "All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "Seleziona File"
        End With

        If Me.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim strNomeFile As String
            Dim strPathFile As String
            Dim length As Integer
            Dim length2 As Integer

            Try
                Dim strPathFileName As String = Me.OpenFileDialog1.FileName
                strNomeFile = Me.OpenFileDialog1.SafeFileName
                ' The folder is the full path minus the name and its separator. For example,
                ' "C:\Doc\a.pdf" (12 chars) with "a.pdf" (5) gives num 7, and Remove(6, 6) leaves
                ' "C:\Doc".
                Dim num As Integer = (strPathFileName.Length - strNomeFile.Length)
                strPathFile = OpenFileDialog1.FileName.Remove(num - 1, ((strNomeFile.Length) + 1))
                If strPathFileName = Nothing Then Exit Sub
            Catch ex As Exception
                Throw ex
            End Try

            If Registra = False Then
                'inserisce il path dell'allegato in TabFileAllegati e nella cartella AllegatiDoc
                Dim tipologiaPathImmagini As String = _tipologiaPathDocumenti()
                ' The configured storage type decides where the file lives. "NoCopia" keeps it in
                ' place, "Locale" copies it under the program folder, and "Personalizzato" copies
                ' it to the folder from _pathAllegatoDocumenti; any other value registers nothing.
                Select Case tipologiaPathImmagini
                    Case "NoCopia"
                        'salva il file dove si trova
                        Call Sql_RegistraFileAllegato(strPathFile, strNomeFile, "TabDocumenti", intIDDoc, bitEsportaFatturaPA)

                    Case "Locale"
                        Dim pathCartellaAllegati As String = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
                        If Not System.IO.Directory.Exists(pathCartellaAllegati) Then
                            System.IO.Directory.CreateDirectory(pathCartellaAllegati)
                        End If
                        If Len2(strPathFile) <> 0 Then
                            ' A file of the same name already in the target folder is kept rather
                            ' than overwritten, and the new record points to it.
                            If File.Exists(pathCartellaAllegati & "\" & strNomeFile) = False Then
                                File.Copy(strPathFile & "\" & strNomeFile, pathCartellaAllegati & "\" & strNomeFile, True)
                            End If
                        End If
                        Call Sql_RegistraFileAllegato(pathCartellaAllegati, strNomeFile, "TabDocumenti", intIDDoc, bitEsportaFatturaPA)

                    Case "Personalizzato"
                        Dim pathCartellaAllegati As String = _pathAllegatoDocumenti()
                        If Not Directory.Exists(pathCartellaAllegati) Then
                            System.IO.Directory.CreateDirectory(pathCartellaAllegati)
                        End If
                        If Len2(strPathFile) <> 0 Then
                            If File.Exists(pathCartellaAllegati & "\" & strNomeFile) = False Then
                                File.Copy(strPathFile & "\" & strNomeFile, pathCartellaAllegati & "\" & strNomeFile, True)
                            End If
                        End If
                        Call Sql_RegistraFileAllegato(pathCartellaAllegati, strNomeFile, "TabDocumenti", intIDDoc, bitEsportaFatturaPA)

                End Select
                ' Reloads so the grid shows the stored record with its IDallegato, then moves the
                ' current cell to column 1 of the last row.
                Call Tab_FileAllegati(intIDDoc)
                ' Seleziona la cella che è stata inserita
                Dim rowIndex As Integer = Me.dgFileAllegati.RowCount - 1
                Me.dgFileAllegati.CurrentCell = Me.dgFileAllegati.Item(1, rowIndex)
            Else
                'scrive solo sulla dgv
                Dim num_KeyNew As Integer = Me.dgFileAllegati.RowCount
                Me.dgFileAllegati.Rows.Add()
                Me.dgFileAllegati.Item("col_IDallegato", num_KeyNew).Value = 0
                Me.dgFileAllegati.Item("col_Percorso", num_KeyNew).Value = strPathFile
                Me.dgFileAllegati.Item("col_NomeFile", num_KeyNew).Value = strNomeFile
                Me.dgFileAllegati.Item("col_NomeTabella", num_KeyNew).Value = "TabDocumenti"
                Me.dgFileAllegati.Item("col_IDTabella", num_KeyNew).Value = 0
                Me.dgFileAllegati.Item("col_ExpInFattPA", num_KeyNew).Value = bitEsportaFatturaPA
                num_KeyNew += 1
            End If
        End If
    End Sub

    Private Sub btnDelAllegato_Click(sender As Object, e As EventArgs) Handles btnDelAllegato.Click
        ' After the delete, the preview is reset to an empty browser.
        ELiminaAllegatoInTab()
        Me.PictureBox1.Visible = False
        Me.WebBrowser1.Visible = True
        Me.WebBrowser1.Navigate("")
    End Sub

    ''' <summary>
    ''' Deletes the selected attachment rows after confirmation. When Registra is False they are
    ''' deleted from TabFileAllegati and the grid is reloaded; when True they are removed from the
    ''' grid only. Files on disk are never removed here.
    ''' </summary>
    Public Sub ELiminaAllegatoInTab()
        Dim strSQL As String
        Dim rowIndex As Integer
        Dim intIDimmagine As Integer
        Dim intIDDoc As Integer

        Try
            If Me.dgFileAllegati.RowCount = 0 Then Exit Sub

            intIDDoc = Convert.ToInt32(Me.txtIDFattura.Text)
            Dim ElencoSelRow As Collection = New Collection
            ElencoSelRow.Clear()
            ' Selected row indices are collected first; with a single selection, rowIndex keeps
            ' that one index for the branch below.
            For Each row As DataGridViewRow In Me.dgFileAllegati.SelectedRows
                rowIndex = row.Index
                ElencoSelRow.Add(rowIndex)
            Next
            If ElencoSelRow.Count = 0 Then Exit Sub

            ' A single selection gets a short question, while several get one that states how many
            ' rows will go.
            If ElencoSelRow.Count = 1 Then
                If MessageBox.Show("Confermi Eliminazione Allegato?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    If Registra = False Then
                        intIDimmagine = Me.dgFileAllegati.Item("col_IDallegato", rowIndex).Value
                        cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & intIDimmagine & "'")
                        Call Tab_FileAllegati(intIDDoc)
                    Else
                        Me.dgFileAllegati.Rows.RemoveAt(rowIndex)
                    End If
                Else
                    ElencoSelRow.Clear()
                    Exit Sub
                End If
            Else
                Dim message As String = "Procedere con l'eliminazione delle " & ElencoSelRow.Count & " voci selezionate?"
                If MessageBox.Show(message, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    ElencoSelRow.Clear()
                    Exit Sub
                Else
                    ' Each confirmed index is handled in turn, either by a table delete plus
                    ' reload or by removal from the grid.
                    Dim righeSel As New System.Collections.Generic.List(Of DataGridViewRow)
                    For Each itm As Object In ElencoSelRow
                        righeSel.Add(Me.dgFileAllegati.Rows(CInt(itm)))
                    Next
                    For Each riga As DataGridViewRow In righeSel
                        If Registra = False Then
                            intIDimmagine = riga.Cells("col_IDallegato").Value
                            cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & intIDimmagine & "'")
                        Else
                            Me.dgFileAllegati.Rows.Remove(riga)
                        End If
                    Next
                    If Registra = False Then Call Tab_FileAllegati(intIDDoc)
                End If
            End If
            ElencoSelRow.Clear()
            Exit Sub
        Catch ex As Exception
            ' Any failure is shown with the exception's message.
            MessageBox.Show("Errore in: Sub btnElimina_Click" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the current row's folder through the shell; failures such as a missing folder are
    ''' shown as a message.
    ''' </summary>
    Private Sub btnVIsPercorso_Click(sender As Object, e As EventArgs) Handles btnVIsPercorso.Click
        Try
            Dim i As Integer
            Dim col_Index As Integer
            Dim selIndex As Integer

            If Me.dgFileAllegati.RowCount = 0 Then Exit Sub

            col_Index = Me.dgFileAllegati.CurrentCell.ColumnIndex
            selIndex = Me.dgFileAllegati.CurrentRow.Index

            System.Diagnostics.Process.Start(Me.dgFileAllegati.Item("col_Percorso", selIndex).Value.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Writes every grid row to TabFileAllegati under the document ID now in txtIDFattura, copying
    ''' files first when the storage type requires it. It then reloads the grid from the table, so
    ''' it must run after the document has its ID.
    ''' </summary>
    Public Sub LeggiFileAllegatiInDgERegistra()
        Dim rowIndex As Integer
        Dim tableName As String
        Dim strPercorso As String
        Dim strNomeFile As String
        Dim strNomeTabella As String
        Dim intIDTabella As Integer
        Dim bitExpInFattPA As Boolean
        Dim tipologiaPathImmagini As String

        If Me.dgFileAllegati.Rows.Count = 0 Then Exit Sub

        Dim lastPath = cl.sqlScalar_str("SELECT PathCartellaAllegatiDoc FROM TAB_PARAMETRI").ToString()
        ' Every row gets this ID, replacing the IDTabella of 0 held by pending rows.
        intIDTabella = Convert.ToInt32(Me.txtIDFattura.Text)
        rowIndex = 0

        ' The loop stops when rowIndex reaches RowCount; an empty grid has already returned above.
        Do Until rowIndex = Me.dgFileAllegati.RowCount
            strPercorso = Me.dgFileAllegati.Item("col_Percorso", rowIndex).Value.ToString
            strNomeFile = Me.dgFileAllegati.Item("col_NomeFile", rowIndex).Value.ToString
            strNomeTabella = Me.dgFileAllegati.Item("col_NomeTabella", rowIndex).Value.ToString
            bitExpInFattPA = Me.dgFileAllegati.Item("col_ExpInFattPA", rowIndex).Value

            ' The storage type is read again for each row, so in one pass all rows follow the same
            ' type and folder rules.
            tipologiaPathImmagini = _tipologiaPathDocumenti()
            Select Case tipologiaPathImmagini
                Case "NoCopia"
                    'non esegue la copia e aggiorna il path
                    Call Sql_RegistraFileAllegato(strPercorso, strNomeFile, strNomeTabella, intIDTabella, bitExpInFattPA)
                Case "Locale"
                    Dim pathCartellaAllegati As String = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
                    If Not System.IO.Directory.Exists(pathCartellaAllegati) Then
                        System.IO.Directory.CreateDirectory(pathCartellaAllegati)
                    End If
                    If Len2(strPercorso) <> 0 Then
                        If File.Exists(pathCartellaAllegati & "\" & strNomeFile) = False Then
                            File.Copy(strPercorso & "\" & strNomeFile, pathCartellaAllegati & "\" & strNomeFile, True)
                        End If
                    End If
                    Call Sql_RegistraFileAllegato(pathCartellaAllegati, strNomeFile, strNomeTabella, intIDTabella, bitExpInFattPA)

                Case "Personalizzato"
                    Dim pathCartellaAllegati As String = _pathAllegatoDocumenti()
                    If Not Directory.Exists(pathCartellaAllegati) Then
                        System.IO.Directory.CreateDirectory(pathCartellaAllegati)
                    End If
                    If Len2(strPercorso) <> 0 Then
                        If File.Exists(pathCartellaAllegati & "\" & strNomeFile) = False Then
                            File.Copy(strPercorso & "\" & strNomeFile, pathCartellaAllegati & "\" & strNomeFile, True)
                        End If
                    End If
                    Call Sql_RegistraFileAllegato(pathCartellaAllegati, strNomeFile, strNomeTabella, intIDTabella, bitExpInFattPA)

            End Select
            rowIndex += 1
        Loop
        ' The reload replaces the grid rows with the stored records, giving each one its
        ' IDallegato.
        Call Tab_FileAllegati(intIDTabella)
    End Sub


    ''' <summary>
    ''' Inserts one TabFileAllegati record using parameters, so quotes or other characters in the
    ''' path or name reach the table unchanged.
    ''' </summary>
    Public Sub Sql_RegistraFileAllegato(ByVal strPercorso As String, ByVal strNomeFileOrigine As String, _
                                  ByVal NomeTabella As String, ByVal intIDDoc As Integer, ByVal bitRxpInFattPA As Boolean)

        Dim sSql As String

        sSql = "INSERT INTO TabFileAllegati " _
                & "([Percorso], [NomeFile], [NomeTabella], [IDTabella], [EsportaInFattPA]) VALUES " _
                & "(@Percorso, @NomeFile, @NomeTabella, @IDTabella, @EsportaInFattPA) "

        ' The Using block closes and disposes the connection even if ExecuteNonQuery throws; the
        ' exception then passes to the caller.
        Using Conn As SqlConnection = New SqlConnection(strConnServer())
            Dim Cmd As New SqlCommand(sSql, Conn)

            ' AddWithValue takes the SQL type from the .NET value, here String, Integer and
            ' Boolean.
            Cmd.Parameters.AddWithValue("@Percorso", strPercorso)
            Cmd.Parameters.AddWithValue("@NomeFile", strNomeFileOrigine)
            Cmd.Parameters.AddWithValue("@NomeTabella", NomeTabella)
            Cmd.Parameters.AddWithValue("@IDTabella", intIDDoc)
            Cmd.Parameters.AddWithValue("@EsportaInFattPA", bitRxpInFattPA)

            Conn.Open()
            Dim rowsAffected As Integer = Cmd.ExecuteNonQuery()
            ' The count of inserted rows, 1 on success, goes only to the console.
            System.Console.WriteLine("RowsAffected: {0}", rowsAffected)
            Conn.Close()
        End Using
    End Sub

    Private Sub lnk_visPathPredefinito_Click(sender As Object, e As EventArgs) Handles lnk_visPathPredefinito.Click
        ' The dialog receives the folder name "AllegatiDoc", the same subfolder used for local
        ' copies.
        Dim frm As New FormAggPath
        Dim strNomeCartella = "AllegatiDoc"
        frm.Owner = Me
        frm.NomeCartella = strNomeCartella
        frm.ShowDialog()
    End Sub

    Private Sub lnk_ApriCartellaPredef_Click(sender As Object, e As EventArgs) Handles lnk_ApriCartellaPredef.Click
        Dim strPath As String
        Try
            ' Only "Locale" and "Personalizzato" produce a path; "NoCopia" has no folder to open.
            Select Case _tipologiaPathDocumenti()
                Case "Locale"
                    strPath = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
                Case "Personalizzato"
                    ' Read from TAB_PARAMETRI here, whereas copies use the folder from
                    ' _pathAllegatoDocumenti.
                    strPath = cl.sqlScalar_str("SELECT PathCartellaAllegatiDoc FROM TAB_PARAMETRI").ToString()
                Case "NoCopia"
                    Exit Sub
            End Select
            ' A missing folder is created, so it can be opened before any attachment exists.
            If Not System.IO.Directory.Exists(strPath) Then
                System.IO.Directory.CreateDirectory(strPath)
            End If

            System.Diagnostics.Process.Start(strPath)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the current row of dgDettagli up one place by removing the row object and inserting it
    ''' again. For example, current row 3 goes to index 2 and the old row 2 becomes 3; the top row
    ''' is never moved.
    ''' </summary>
    Private Sub btnSpostaRigaSu_Click(sender As Object, e As EventArgs) Handles btnSpostaRigaSu.Click
        If Me.dgDettagli.Rows.Count = 0 Then Exit Sub
        If Me.dgDettagli.SelectedCells.Count = 0 Then
            Dim msg As String = "Selezionare la riga da spostare"
            MessageBox.Show(msg, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim cellIndex As Integer
        Dim int As Integer
        cellIndex = Me.dgDettagli.CurrentCell.RowIndex
        If cellIndex > 0 Then
            ' FullRowSelect lets the whole moved row be highlighted, then its Descrizione cell is
            ' selected, and RowHeaderSelect is set again afterwards.
            Me.dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Dim row As DataGridViewRow = Me.dgDettagli.Rows(cellIndex)
            Me.dgDettagli.Rows.Remove(row)
            Me.dgDettagli.Rows.Insert(cellIndex - 1, row)
            Me.dgDettagli.Rows(cellIndex - 1).Selected = True
            Me.dgDettagli.Item(Me.dgDettagli.Columns("Descrizione").Index, cellIndex - 1).Selected = True
            Me.dgDettagli.CurrentCell = Me.dgDettagli.Item(Me.dgDettagli.CurrentCell.ColumnIndex, cellIndex - 1)
            cellIndex -= 1
            Me.dgDettagli.Refresh()
            Me.dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            Me.dgDettagli.CurrentRow.Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the move up: the row at index i goes to i + 1, and the last row is never moved.
    ''' </summary>
    Private Sub btnSpostaRigaGiù_Click(sender As Object, e As EventArgs) Handles btnSpostaRigaGiù.Click
        If Me.dgDettagli.Rows.Count = 0 Then Exit Sub
        If Me.dgDettagli.SelectedCells.Count = 0 Then
            Dim msg As String = "Selezionare la riga da spostare"
            MessageBox.Show(msg, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim cellIndex As Integer
        Dim int As Integer
        cellIndex = Me.dgDettagli.CurrentCell.RowIndex
        ' The last index is the count minus one: with 5 rows, row 4 stays where it is.
        If cellIndex < Me.dgDettagli.Rows.Count - 1 Then
            Me.dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Dim row As DataGridViewRow = Me.dgDettagli.Rows(cellIndex)
            Me.dgDettagli.Rows.Remove(row)
            Me.dgDettagli.Rows.Insert(cellIndex + 1, row)
            Me.dgDettagli.Rows(cellIndex + 1).Selected = True
            Me.dgDettagli.Item(Me.dgDettagli.Columns("Descrizione").Index, cellIndex + 1).Selected = True
            Me.dgDettagli.CurrentCell = Me.dgDettagli.Item(Me.dgDettagli.CurrentCell.ColumnIndex, cellIndex + 1)
            cellIndex += 1
            Me.dgDettagli.Refresh()
            Me.dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            Me.dgDettagli.CurrentRow.Selected = True
        End If
    End Sub
End Class
