Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Form_RegFatture
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Double-clicking a payment row and pressing the edit button both open the same payment
    ''' editor, so the two entry points behave identically.
    ''' </summary>
    Private Sub dgRatePagamenti_DoubleClick(sender As Object, e As EventArgs) Handles dgRatePagamenti.DoubleClick
        ApriFormGestPagamento()
    End Sub

    Private Sub btnModificaPagamento_Click(sender As Object, e As EventArgs) Handles btnModificaPagamento.Click
        ApriFormGestPagamento()
    End Sub

    ''' <summary>
    ''' Keeps settled instalments unchanged and spreads what is still owed evenly over the unsettled
    ''' ones. For example, a VAT-inclusive total of 1000 with one settled row of 300 and two
    ''' unsettled rows leaves 700, so each unsettled row becomes 350. If the settled rows already
    ''' reach or exceed the total, or no row is unsettled, every unsettled row is removed instead.
    ''' Either way the balance is recalculated at the end.
    ''' </summary>
    Public Sub RIcalcolaRAteNonSaldate()
        Dim ImportoSaldato As Decimal
        Dim ImportoRataCorr As Decimal
        Dim ImportoDiInserire As Decimal
        Dim TotaleIvato As Decimal
        Dim Resto As Decimal
        Dim Contapagamenti As Integer
        ' The textbox text is converted implicitly to Decimal, so it must hold a number in the
        ' current culture's format or this line throws.
        TotaleIvato = txtTotIvato.Text

        'conto quanti pagamenti da saldare
        Contapagamenti = 0
        ' This first pass counts the unsettled rows and adds up the amounts of the settled ones,
        ' which are the only rows whose amount is taken as final.
        For I As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
            If dgRatePagamenti.Item("dgSaldato", I).Value = False Then
                Contapagamenti = Contapagamenti + 1
            Else
                ImportoRataCorr = dgRatePagamenti.Item("dgImportoRata", I).Value
                ImportoSaldato = ImportoSaldato + ImportoRataCorr
            End If
        Next

        ' Resto is what remains to be covered by unsettled instalments. Zero or a negative value
        ' sends control to the removal branch.
        Resto = TotaleIvato - ImportoSaldato 'resto da distribuire
        ' Checking that Contapagamenti is not zero prevents a division by zero when every row is
        ' already settled.
        If Resto > 0 And Contapagamenti <> 0 Then
            'distribuisco il resto
            ImportoDiInserire = Resto / Contapagamenti
            For I As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                If dgRatePagamenti.Item("dgSaldato", I).Value = False Then
                    dgRatePagamenti.Item("dgImportoRata", I).Value = ImportoDiInserire
                End If
            Next
        Else
            'tolgo le rate non saldate dalla griglia dei pagamenti perchè gli importi saldati sono già maggiori o uguali del totale da pagare
            For I As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                ' Rows are removed walking from the last index to the first, so removing a row
                ' never shifts the indices that are still to be visited.
                If dgRatePagamenti.Item("dgSaldato", I).Value = False Then
                    dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(I))
                End If
            Next
        End If
        ' The balance has to be recomputed after the amounts change or rows are removed, so that
        ' the displayed totals match the grid.
        RicalcolaSaldoPagamenti()

    End Sub

    Private Sub dgRatePagamenti_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgRatePagamenti.DataError

    End Sub

    ''' <summary>
    ''' Deletes the row holding the current cell after confirmation, then refreshes the payment
    ''' balance. An empty grid exits before CurrentCell is read.
    ''' </summary>
    Private Sub btnEliminaPagamento_Click(sender As Object, e As EventArgs) Handles btnEliminaPagamento.Click
        Dim RigaSel As Integer = -1
        If dgRatePagamenti.RowCount = 0 Then Exit Sub
        If MessageBox.Show("Vuoi eliminare la riga selezionata?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            RigaSel = dgRatePagamenti.CurrentCell.RowIndex
            dgRatePagamenti.Rows.RemoveAt(RigaSel)
            RicalcolaSaldoPagamenti()
        End If
    End Sub


    ''' <summary>
    ''' Regenerates the instalments from the chosen payment method. It needs both a payment method
    ''' and at least one invoice line. When payments already exist, the user chooses between
    ''' rebuilding everything (True) and keeping the settled rows while redistributing only the rest
    ''' (False). Closing the dialog without either answer changes nothing.
    ''' </summary>
    Private Sub btnInsModPagDaElenco_Click(sender As Object, e As EventArgs) Handles btnInsModPagDaElenco.Click
        If Len2(cmbPagamento.Text) = 0 Then Exit Sub
        If dgDettagli.RowCount = 0 Then Exit Sub
        'ripartisco l'importo fra le rate/acconti non saldati
        If dgRatePagamenti.RowCount <> 0 Then
            Dim result As DialogResult = MessageBox.Show("Vuoi cancellare gli acconti e le rate saldate? " & vbCrLf & vbCrLf &
                                                                          "Si -> Cancella tutto" & vbCrLf &
                                                                          "No -> Lascia le rate saldate", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = System.Windows.Forms.DialogResult.Yes Then
                InserisciRateInCollectionDaPulsante(True)
            ElseIf result = System.Windows.Forms.DialogResult.No Then
                'inserisco solo le rate non saldate dleela modalità di pagamento ripartendo l'importo fra le rate non saldate
                InserisciRateInCollectionDaPulsante(False)
            End If
        Else
            ' With no existing payment rows there is nothing settled to keep, so the full rebuild
            ' is used without asking.
            InserisciRateInCollectionDaPulsante(True)
        End If
    End Sub

    ''' <summary>
    ''' Returns False, after warning the user, when no payment method is chosen. It also returns
    ''' False when the first payment row has no payment-method ID and is not a down payment, meaning
    ''' the rows were not generated from a method. Only the first row is inspected.
    ''' </summary>
    Public Function TipologiaPagamenti_Inserita() As Boolean

        If Len2(cmbPagamento.Text) = 0 Then
            MessageBox.Show("Attenzione!! Non è stata scelta la modalità di pagamento!" & vbCrLf &
             "Selezionarla dal menù a tendina e rigenerare i pagamenti nella scheda: Scadenze Pagamenti", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If dgRatePagamenti.RowCount <> 0 Then
            ' Row 0 alone is checked, on the assumption that generated instalments all share the
            ' same method ID.
            If dgRatePagamenti.Item("dgIDModPagamento", 0).Value = 0 And dgRatePagamenti.Item("dgAcconto", 0).Value = False Then
                MessageBox.Show("Attenzione!! Non è stata scelta la modalità di pagamento!" & vbCrLf &
                "Selezionarla dal menù a tendina " & vbCrLf &
                "e rigenerare i pagamenti nella scheda: Scadenze Pagamenti.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        Return True


    End Function


#Region "Gestione FileAllegati"

    ''' <summary>
    ''' Rebuilds the attachment grid from TabFileAllegati for the given document, restricted to rows
    ''' whose NomeTabella is TabDocumenti. The grid is cleared first, so any unsaved grid-only rows
    ''' are discarded by a reload.
    ''' </summary>
    Public Sub Tab_FileAllegati(intIDDocumento As Integer)
        Dim ds As DataSet
        Dim i As Integer
        Dim intIDallegato As Integer
        Dim strCartellaOrig As String
        Dim strNomeFileOrig As String
        Dim NomeTabella As String
        Dim intIDTabella_PK As Integer
        Dim bitEsportaInFattPA As Boolean
        dgFileAllegati.Rows.Clear()
        Dim RigaCorr As Integer = 0

        ' carica i file allegati 
        ds = cl._DataSet("SELECT * FROM TabFileAllegati WHERE IDTabella = '" & intIDDocumento & "' AND NomeTabella = 'TabDocumenti'", "TabFileAllegati")

        For i = 0 To ds.Tables(0).Rows.Count - 1
            intIDallegato = ds.Tables(0).Rows(i).Item("IDallegato")
            strCartellaOrig = ds.Tables(0).Rows(i).Item("Percorso").ToString
            strNomeFileOrig = ds.Tables(0).Rows(i).Item("NomeFile").ToString
            NomeTabella = ds.Tables(0).Rows(i).Item("NomeTabella").ToString
            intIDTabella_PK = ds.Tables(0).Rows(i).Item("IDTabella")

            ' A NULL export flag is shown as unchecked rather than left empty, so the later
            ' Boolean reads of col_ExpInFattPA get a value.
            If ds.Tables(0).Rows(i).Item("EsportaInFattPA") Is DBNull.Value = True Then
                bitEsportaInFattPA = False
            Else
                bitEsportaInFattPA = ds.Tables(0).Rows(i).Item("EsportaInFattPA")
            End If

            ' The row count is read before Rows.Add, so it is the index of the row being added.
            RigaCorr = dgFileAllegati.RowCount
            dgFileAllegati.Rows.Add()
            dgFileAllegati.Item("col_IDallegato", RigaCorr).Value = intIDallegato
            dgFileAllegati.Item("col_Percorso", RigaCorr).Value = strCartellaOrig
            dgFileAllegati.Item("col_NomeFile", RigaCorr).Value = strNomeFileOrig
            dgFileAllegati.Item("col_NomeTabella", RigaCorr).Value = NomeTabella
            dgFileAllegati.Item("col_IDTabella", RigaCorr).Value = intIDTabella_PK
            dgFileAllegati.Item("col_ExpInFattPA", RigaCorr).Value = bitEsportaInFattPA
            RigaCorr = RigaCorr + 1
        Next
    End Sub

    ''' <summary>
    ''' A click on the export column toggles the PA-export flag. A click on any other column
    ''' previews the file. The preview area is reset to an empty browser first, so the previous file
    ''' does not stay visible when the new one cannot be shown.
    ''' </summary>
    Private Sub dgFileAllegati_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgFileAllegati.CellClick
        Try
            PictureBox1.Visible = False
            WebBrowser1.Visible = True
            WebBrowser1.Navigate("")
            If dgFileAllegati.RowCount = 0 Then Exit Sub
            Dim nColCorr As Integer = dgFileAllegati.CurrentCell.ColumnIndex
            Dim RigaSel As Integer

            Dim strPath As String
            Dim strNomeFileOrigine As String
            Dim strPathFileName As String
            Dim fnAllegato As Boolean
            Dim IDallegato As Integer

            Dim nCol As Integer = FnumCol(dgFileAllegati, "col_ExpInFattPA")

            'colonna dei pdf allegati
            fnAllegato = dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value
            IDallegato = dgFileAllegati.Item("col_IDallegato", e.RowIndex).Value

            ' The flag is written to the database immediately only when Registra is False.
            ' Otherwise the change lives in the grid until the rows are saved by
            ' LeggiFileAllegatiInDgERegistra, which reads col_ExpInFattPA.
            If nColCorr = nCol Then
                RigaSel = dgFileAllegati.CurrentRow.Index
                Try
                    If fnAllegato = False Then
                        If Registra = False Then cl.UpdateQuery("UPDATE TabFileAllegati SET [EsportaInFattPA] = 'True' WHERE IDallegato = '" & IDallegato & "'")
                        dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value = True
                    Else
                        If Registra = False Then cl.UpdateQuery("UPDATE TabFileAllegati SET [EsportaInFattPA] = 'False' WHERE IDallegato = '" & IDallegato & "'")
                        dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value = False
                    End If
                Catch exUpd As Exception
                    MessageBox.Show(exUpd.Message)
                End Try
            Else
                'seleziono riga del dg
                strPath = dgFileAllegati.Item("col_Percorso", e.RowIndex).Value
                strNomeFileOrigine = dgFileAllegati.Item("col_NomeFile", e.RowIndex).Value
                ' The full path is built as folder plus backslash plus file name, matching how
                ' Percorso and NomeFile are stored separately.
                strPathFileName = strPath & "\" & strNomeFileOrigine
                Dim strEstensione As String = RicavaEstensioneFileDaPATH_NomeFile(strPath & "\" & strNomeFileOrigine)
                ' The extension is normalised by dropping the dot and lowering case, so ".PDF" and
                ' "pdf" both match.
                strEstensione = strEstensione.Replace(".", "").ToLower
                ' Only pdf, txt, jpg, gif and png are sent to the embedded browser. Word files and
                ' every other type show the picture box instead of a preview.
                If strEstensione = "pdf" Or strEstensione = "txt" Or strEstensione = "jpg" Or strEstensione = "gif" Then
                    AnteprimaFIle(strPathFileName)
                ElseIf strEstensione = "png" Then
                    AnteprimaFIle(strPathFileName)
                ElseIf strEstensione = "docx" Or strEstensione = "doc" Then
                    PictureBox1.Visible = True
                    WebBrowser1.Visible = False
                    WebBrowser1.Navigate("about:blank")
                Else
                    PictureBox1.Visible = True
                    WebBrowser1.Visible = False
                    WebBrowser1.Navigate("about:blank")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Previews a file by navigating the embedded browser to its local path. If navigation throws,
    ''' it falls back to the picture box and an empty browser.
    ''' </summary>
    Sub AnteprimaFIle(strPathFileName As String)
        Try
            If strPathFileName.Length = 0 Then Exit Sub
            If dgFileAllegati.Rows.Count = 0 Then Exit Sub
            WebBrowser1.Navigate(strPathFileName)
        Catch ex As Exception
            PictureBox1.Visible = True
            WebBrowser1.Visible = False
            WebBrowser1.Navigate("")
        End Try
    End Sub


    ''' <summary>
    ''' Opens the attachment in the current row using the same folder-plus-name path that the
    ''' preview uses.
    ''' </summary>
    Private Sub btnApriAllegato_Click(sender As Object, e As EventArgs) Handles btnApriAllegato.Click
        If dgFileAllegati.Rows.Count = 0 Then Exit Sub
        Dim intRiga As Integer = dgFileAllegati.CurrentRow.Index
        Dim strPath As String = dgFileAllegati.Item("col_Percorso", intRiga).Value
        Dim strNomeFileOrigine As String = dgFileAllegati.Item("col_NomeFile", intRiga).Value
        Dim strPathFileName As String = strPath & "\" & strNomeFileOrigine
        ApriFileSelezionato(strPathFileName)
    End Sub

    ''' <summary>
    ''' Checks that the file exists before starting it, so a missing file gives its own message.
    ''' Process.Start launches the application associated with the file, and any failure there is
    ''' reported as a missing association.
    ''' </summary>
    Public Sub ApriFileSelezionato(strPathFile As String)
        Try
            If Not File.Exists(strPathFile) Then
                MessageBox.Show("Il file nel percorso " & strPathFile & vbCrLf &
                                "non esiste!")
                Exit Sub
            End If
            Process.Start(strPathFile)
        Catch ex As Exception
            MessageBox.Show("Nessuna applicazione associata al file specificato")
        End Try
    End Sub

    Private Sub btnInsAllegato_Click(sender As Object, e As EventArgs) Handles btnInsAllegato.Click
        SelezionaEInserisciAllegato()
    End Sub

    ''' <summary>
    ''' Lets the user pick a file and attach it to the invoice whose ID is in txtIDFattura. With
    ''' Registra False, the file is copied and the record is inserted at once, then the grid is
    ''' reloaded. Otherwise a grid-only row with ID 0 is added, to be saved later.
    ''' </summary>
    Sub SelezionaEInserisciAllegato()
        ' The invoice ID is taken from the textbox, so it must contain an integer even on the
        ' grid-only path.
        Dim intIDDocumento As Integer = Convert.ToInt32(txtIDFattura.Text)
        'carica il dialog per selezionare il file
        With OpenFileDialog1
            .FileName = ""
            .Filter = "All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "Seleziona File"
        End With

        Dim strCartellaOrig As String
        Dim strNomeFileOrig As String
        Dim pos As Integer
        Dim LeftToKeep As Integer
        Dim LenName As Integer

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Dim strPath As String = OpenFileDialog1.FileName
                strNomeFileOrig = OpenFileDialog1.SafeFileName 'solo il nome del file
                pos = strPath.Length
                LenName = strNomeFileOrig.Length
                LeftToKeep = pos - LenName
                ' Derives the folder by cutting the file name and its preceding backslash from the
                ' full path. For "C:\Doc\a.pdf" the length is 12, the name length is 5 and
                ' LeftToKeep is 7, so Remove(6, 6) leaves "C:\Doc".
                strCartellaOrig = OpenFileDialog1.FileName.Remove(LeftToKeep - 1, LenName + 1)
                If strPath = Nothing Then Exit Sub
            Catch ex As Exception
                Throw ex
            End Try

            Dim intRigaInserita As Integer
            Dim strTipoCopiaDocumenti As String
            Dim strCartellaDestinAllegato As String
            Dim pathDestinazione As String

            If Registra = False Then

                ' The copy mode decides where the file is archived: NoCopia stores the original
                ' folder, Locale copies into AllegatiDoc under the archive folder next to the
                ' executable, and Personalizzato copies into the folder returned by
                ' _pathAllegatoDocumenti.
                strTipoCopiaDocumenti = _tipologiaPathDocumenti() 'classe mod

                Select Case strTipoCopiaDocumenti
                    Case "NoCopia"
                        Sql_RegistraFileAllegato(strCartellaOrig, strNomeFileOrig, "TabDocumenti", intIDDocumento, False)

                    Case "Locale"
                        'crea cartella Allegato
                        strCartellaDestinAllegato = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
                        If Not System.IO.Directory.Exists(strCartellaDestinAllegato) Then System.IO.Directory.CreateDirectory(strCartellaDestinAllegato)

                        If Len2(strCartellaOrig) <> 0 Then
                            pathDestinazione = strCartellaDestinAllegato & "\" & strNomeFileOrig
                            ' An existing file of the same name in the destination is not
                            ' overwritten, and the new record simply points to it. The overwrite
                            ' flag on Copy is therefore only reached when the file is absent.
                            If Not File.Exists(pathDestinazione) Then
                                System.IO.File.Copy(strCartellaOrig & "\" & strNomeFileOrig, strCartellaDestinAllegato & "\" & strNomeFileOrig, True)
                            End If
                        End If
                        ' The record stores the destination folder, not the original one, so later
                        ' previews and opens read the archived copy.
                        Sql_RegistraFileAllegato(strCartellaDestinAllegato, strNomeFileOrig, "TabDocumenti", intIDDocumento, False)

                    Case "Personalizzato"
                        'usa la cartella personalizzata che è salvata nel db
                        Dim CartPersonalizzata As String = _pathAllegatoDocumenti()
                        If Not System.IO.Directory.Exists(CartPersonalizzata) Then System.IO.Directory.CreateDirectory(CartPersonalizzata)
                        If Len2(strCartellaOrig) <> 0 Then
                            pathDestinazione = CartPersonalizzata & "\" & strNomeFileOrig
                            If Not File.Exists(pathDestinazione) Then
                                System.IO.File.Copy(strCartellaOrig & "\" & strNomeFileOrig, CartPersonalizzata & "\" & strNomeFileOrig, True)
                            End If
                        End If
                        Sql_RegistraFileAllegato(CartPersonalizzata, strNomeFileOrig, "TabDocumenti", intIDDocumento, False)

                End Select

                ' After reloading, the last row is selected on the basis that the new record is
                ' returned last. Column 1 is used as the target cell.
                Tab_FileAllegati(intIDDocumento)
                intRigaInserita = dgFileAllegati.RowCount - 1
                dgFileAllegati.CurrentCell = dgFileAllegati(1, intRigaInserita)

            Else
                intRigaInserita = dgFileAllegati.RowCount
                dgFileAllegati.Rows.Add()
                ' IDallegato and IDTabella are set to 0 because the row has no database record
                ' yet. The real document ID is supplied when the rows are saved.
                dgFileAllegati.Item("col_IDallegato", intRigaInserita).Value = 0
                dgFileAllegati.Item("col_Percorso", intRigaInserita).Value = strCartellaOrig
                dgFileAllegati.Item("col_NomeFile", intRigaInserita).Value = strNomeFileOrig
                dgFileAllegati.Item("col_NomeTabella", intRigaInserita).Value = "TabDocumenti"
                dgFileAllegati.Item("col_IDTabella", intRigaInserita).Value = 0
                dgFileAllegati.Item("col_ExpInFattPA", intRigaInserita).Value = False
                intRigaInserita = intRigaInserita + 1
            End If

        End If

    End Sub

    Private Sub btnDelAllegato_Click(sender As Object, e As EventArgs) Handles btnDelAllegato.Click
        ELiminaAllegatoInTab()
        PictureBox1.Visible = False
        WebBrowser1.Visible = True
        WebBrowser1.Navigate("")
    End Sub
    ''' <summary>
    ''' Deletes the selected attachments after confirmation. With Registra False, each database
    ''' record is deleted by IDallegato and the grid is reloaded. Otherwise only the grid rows are
    ''' removed. Selected row indices are collected first so that the count decides between the
    ''' single and multiple confirmation messages.
    ''' </summary>
    Public Sub ELiminaAllegatoInTab()
        Try
            Dim RigaCorr As Integer
            If dgFileAllegati.RowCount = 0 Then Exit Sub
            Dim intIDDocumento As Integer = Convert.ToInt32(txtIDFattura.Text)

            Dim arrSelectedRows As New Microsoft.VisualBasic.Collection()
            arrSelectedRows.Clear()
            For Each dgSelectedRow As DataGridViewRow In dgFileAllegati.SelectedRows
                RigaCorr = dgSelectedRow.Index
                arrSelectedRows.Add(RigaCorr)
            Next

            Dim RecCount As Integer = arrSelectedRows.Count
            If RecCount = 0 Then Exit Sub
            Dim IDallegato As Integer
            If RecCount = 1 Then
                If MessageBox.Show("Confermi Eliminazione Allegato?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    If Registra = False Then
                        'elimina dal database gli allegati selezionati nella datagrid
                        IDallegato = dgFileAllegati.Item("col_IDallegato", RigaCorr).Value
                        cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & IDallegato & "'")
                        Tab_FileAllegati(intIDDocumento)
                    Else
                        dgFileAllegati.Rows.RemoveAt(RigaCorr)
                    End If
                Else
                    arrSelectedRows.Clear()
                    Exit Sub
                End If
            Else
                Dim MsgElimina As String = "Procedere con l'eliminazione delle " & arrSelectedRows.Count & " voci selezionate?"
                If MessageBox.Show(MsgElimina, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ' In grid-only mode the row objects are gathered first and removed afterwards.
                    ' Removing by index inside the loop would shift the indices of the rows still
                    ' to be handled.
                    Dim righeDaEliminare As New List(Of DataGridViewRow)
                    For Each rgNum As Object In arrSelectedRows
                        If Registra = False Then
                            'elimina dal database gli allegati selezionati nella datagrid
                            IDallegato = dgFileAllegati.Item("col_IDallegato", rgNum).Value
                            cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & IDallegato & "'")
                        Else
                            righeDaEliminare.Add(dgFileAllegati.Rows(rgNum))
                        End If
                    Next
                    For Each riga As DataGridViewRow In righeDaEliminare
                        dgFileAllegati.Rows.Remove(riga)
                    Next
                    ' In database mode the grid is rebuilt from the table instead of removing rows
                    ' one by one, so it reflects exactly what remains stored.
                    If Registra = False Then Tab_FileAllegati(intIDDocumento)
                Else
                    arrSelectedRows.Clear()
                    Exit Sub
                End If
            End If
            arrSelectedRows.Clear()
        Catch ex As System.Exception
            MessageBox.Show("Errore in: Sub btnElimina_Click" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the folder stored for the current row, where the shell shows it in a file window.
    ''' </summary>
    Private Sub btnVIsPercorso_Click(sender As Object, e As EventArgs) Handles btnVIsPercorso.Click
        Try
            If dgFileAllegati.RowCount = 0 Then Exit Sub
            Dim nColCorr As Integer = dgFileAllegati.CurrentCell.ColumnIndex
            Dim RigaSel As Integer = dgFileAllegati.CurrentRow.Index
            Process.Start(dgFileAllegati.Item("col_Percorso", RigaSel).Value.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Saves every attachment row in the grid for the invoice in txtIDFattura. For each row it
    ''' copies the file according to the copy mode, then inserts a record carrying the row's table
    ''' name and export flag. Finally it reloads the grid from the database, which replaces the
    ''' grid-only rows with their stored records and their real IDs.
    ''' </summary>
    Sub LeggiFileAllegatiInDgERegistra()
        Dim IDTabella As Integer
        Dim NomeTabella As String

        If dgFileAllegati.Rows.Count = 0 Then Exit Sub

        Dim NomeAzienda As String = cl.sqlScalar_str("SELECT PathCartellaAllegatiDoc FROM TAB_PARAMETRI").ToString

        Dim strTipoCopiaDocumenti As String
        Dim strCartellaDestinAllegato As String
        Dim pathDestinazione As String

        Dim strCartellaOrig As String
        Dim strNomeFileOrig As String
        Dim Percorso As String
        Dim Rx_fatturaPA As Boolean
        IDTabella = Convert.ToInt32(txtIDFattura.Text)

        Dim CC As Integer = 0
        ' The loop compares against RowCount on each pass and does not add or remove rows, so
        ' every row is visited exactly once.
        While CC <> dgFileAllegati.RowCount
            strCartellaOrig = dgFileAllegati.Item("col_Percorso", CC).Value.ToString
            strNomeFileOrig = dgFileAllegati.Item("col_NomeFile", CC).Value.ToString
            NomeTabella = dgFileAllegati.Item("col_NomeTabella", CC).Value.ToString
            Rx_fatturaPA = dgFileAllegati.Item("col_ExpInFattPA", CC).Value

            ' The copy mode is read again for every row, so all rows follow the same setting
            ' unless it changes during the loop.
            strTipoCopiaDocumenti = _tipologiaPathDocumenti()

            Select Case strTipoCopiaDocumenti

                Case "NoCopia"
                    Sql_RegistraFileAllegato(strCartellaOrig, strNomeFileOrig, NomeTabella, IDTabella, Rx_fatturaPA)

                Case "Locale"
                    'crea cartella Allegato
                    strCartellaDestinAllegato = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
                    If Not System.IO.Directory.Exists(strCartellaDestinAllegato) Then System.IO.Directory.CreateDirectory(strCartellaDestinAllegato)

                    If Len2(strCartellaOrig) <> 0 Then
                        pathDestinazione = strCartellaDestinAllegato & "\" & strNomeFileOrig
                        ' As with single inserts, a file already present in the archive under the
                        ' same name is reused rather than copied over.
                        If Not File.Exists(pathDestinazione) Then
                            System.IO.File.Copy(strCartellaOrig & "\" & strNomeFileOrig, strCartellaDestinAllegato & "\" & strNomeFileOrig, True)
                        End If
                    End If
                    Sql_RegistraFileAllegato(strCartellaDestinAllegato, strNomeFileOrig, NomeTabella, IDTabella, Rx_fatturaPA)

                Case "Personalizzato"
                    'usa la cartella personalizzata che è salvata nel db
                    Dim CartPersonalizzata As String = _pathAllegatoDocumenti()
                    If Not System.IO.Directory.Exists(CartPersonalizzata) Then System.IO.Directory.CreateDirectory(CartPersonalizzata)
                    If Len2(strCartellaOrig) <> 0 Then
                        pathDestinazione = CartPersonalizzata & "\" & strNomeFileOrig
                        If Not File.Exists(pathDestinazione) Then
                            System.IO.File.Copy(strCartellaOrig & "\" & strNomeFileOrig, CartPersonalizzata & "\" & strNomeFileOrig, True)
                        End If
                    End If
                    Sql_RegistraFileAllegato(CartPersonalizzata, strNomeFileOrig, NomeTabella, IDTabella, Rx_fatturaPA)
            End Select

            CC = CC + 1
        End While
        Tab_FileAllegati(IDTabella)

    End Sub


    ''' <summary>
    ''' Inserts one attachment record with a parameterised command, so paths and names containing
    ''' quotes are passed as values. The Using block disposes the connection even if ExecuteNonQuery
    ''' throws.
    ''' </summary>
    Sub Sql_RegistraFileAllegato(strPercorso As String, strNomeFileOrigine As String, NomeTabella As String, intIDDoc As Integer, bitRxpInFattPA As Boolean)
        Dim strSql As String = "INSERT INTO TabFileAllegati " &
                                "([Percorso], [NomeFile], [NomeTabella], [IDTabella], [EsportaInFattPA]) " &
                                "VALUES (@Percorso, @NomeFile, @NomeTabella, @IDTabella, @EsportaInFattPA) "

        Using connection As SqlConnection = New SqlConnection(strConnServer())
            Dim Command As SqlCommand = New SqlCommand(strSql, connection)
            Command.Parameters.AddWithValue("@Percorso", strPercorso)
            Command.Parameters.AddWithValue("@NomeFile", strNomeFileOrigine)
            Command.Parameters.AddWithValue("@NomeTabella", NomeTabella)
            Command.Parameters.AddWithValue("@IDTabella", intIDDoc)
            Command.Parameters.AddWithValue("@EsportaInFattPA", bitRxpInFattPA)
            connection.Open()
            Dim rowAff As Integer = Command.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", rowAff)
            connection.Close()
        End Using
    End Sub


    ''' <summary>
    ''' Opens the path-setting dialog for the AllegatiDoc folder modally, with this form as owner.
    ''' </summary>
    Private Sub lnk_visPathPredefinito_Click(sender As Object, e As EventArgs) Handles lnk_visPathPredefinito.Click
        Dim frmPath As New FormAggPath
        frmPath.Owner = Me 'per poter popolare il form chiamante successivamente
        frmPath.NomeCartella = "AllegatiDoc"
        frmPath.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the archive folder for the current copy mode, creating it if needed. Locale resolves
    ''' to AllegatiDoc under the archive folder next to the executable, and Personalizzato resolves
    ''' to the path stored in TAB_PARAMETRI. Errors are shown as a message.
    ''' </summary>
    Private Sub lnk_ApriCartellaPredef_Click(sender As Object, e As EventArgs) Handles lnk_ApriCartellaPredef.Click
        Try
            Dim pathD As String
            Dim tipoPath As String = _tipologiaPathDocumenti()

            Select Case tipoPath
                Case "Locale"
                    pathD = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
                Case "Personalizzato"
                    pathD = cl.sqlScalar_str("SELECT PathCartellaAllegatiDoc FROM TAB_PARAMETRI").ToString
                Case "NoCopia"
                    Exit Sub
            End Select

            If Not System.IO.Directory.Exists(pathD) Then
                System.IO.Directory.CreateDirectory(pathD)
            End If
            Process.Start(pathD)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Clearing the text empties the cost-centre selection shown on the invoice.
    ''' </summary>
    Private Sub lnkcancellaCentriCosto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkcancellaCentriCosto.LinkClicked
        cmbCentriDiCosto.Text = Nothing
    End Sub

    ''' <summary>
    ''' Resets intElementoSel to 0 before showing the cost-centre dialog, which has this form as
    ''' owner. After the dialog the combo is repopulated. If intElementoSel is still 0, the text
    ''' typed before repopulating is restored, or cleared if it was empty. Otherwise the entry with
    ''' that ID is selected by value.
    ''' </summary>
    Private Sub btnCentriDiCosto_Click(sender As Object, e As EventArgs) Handles btnCentriDiCosto.Click
        Try
            intElementoSel = 0
            Dim frm As New DlgCentriDiCosto
            frm.Owner = Me
            frm.ShowDialog()
            'se ha selezionato un centro di costo da elenco popola la combo o il link
            Dim StrDescriz As String
            ' The text is captured before PopolaCentroDiCosto, because repopulating the combo can
            ' replace what it shows.
            StrDescriz = cmbCentriDiCosto.Text
            PopolaCentroDiCosto()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(StrDescriz) = 0 Then
                    cmbCentriDiCosto.Text = Nothing
                Else
                    cmbCentriDiCosto.Text = StrDescriz
                End If
            Else
                cmbCentriDiCosto.SelectedValue = intElementoSel
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking the VAT rate, account type or cost centre cell of an invoice line opens the
    ''' matching editor. The row index and this form are passed so the editor can address that line.
    ''' The row's background is reset to white before the editor opens.
    ''' </summary>
    Private Sub dgDettagli_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellDoubleClick

        Try
            If dgDettagli.Rows.Count = 0 Then Exit Sub

            Dim IDcodIva As Integer
            Dim CurrentCell As DataGridViewCell = dgDettagli.CurrentCell
            Dim nColCorr As Integer = CurrentCell.ColumnIndex
            Dim RigaCorr As Integer = CurrentCell.RowIndex

            'Registra codici iva
            If nColCorr = nCol_AliquotaIVA Then
                If dgDettagli.Rows(RigaCorr).Cells("AliquotaIVA").Selected = True Then
                    IDcodIva = dgDettagli.Item(nCol_IDCodIva, RigaCorr).Value
                    dgDettagli.Rows(RigaCorr).DefaultCellStyle.BackColor = Color.White
                    ' A line without a VAT code ID and with no prompt in the cell is left alone; a
                    ' line showing the prompt to choose a rate opens the dialog, so it can get one.
                    If IDcodIva <> 0 OrElse Len2(dgDettagli.Item(nCol_AliquotaIVA, RigaCorr).Value) <> 0 Then
                        Dim frm5 As frmModAliquote = New frmModAliquote
                        frm5.Owner = Me
                        frm5.Inizializza(Me, IDcodIva, RigaCorr)
                        frm5.ShowDialog()
                    Else
                        Exit Sub
                    End If
                End If
            End If

            'Registra tipologia conto
            If nColCorr = ncol_TipoConto Then
                If dgDettagli.Rows(RigaCorr).Cells("colTipoConto").Selected = True Then
                    Dim IDTipoConto As Integer = dgDettagli.Rows(RigaCorr).Cells(nCol_IDTipoConto).Value
                    dgDettagli.Rows(RigaCorr).DefaultCellStyle.BackColor = Color.White
                    ' The account-type dialog opens for a line that has an account-type ID or shows
                    ' the prompt to choose one, so it can get one. It is preset to the "Costo" type
                    ' and shows its choose button.
                    If IDTipoConto <> 0 OrElse Len2(dgDettagli.Item(ncol_TipoConto, RigaCorr).Value) <> 0 Then
                        'visualizza dlg
                        Dim FrmDlgTipoConto As New DlgTipoConto
                        FrmDlgTipoConto.Owner = Me
                        FrmDlgTipoConto.VisualizzaDati(Nothing) ' carica la DGV e combo
                        FrmDlgTipoConto.Text = My.Application.Info.Title & " - Contabilità - Tipologia Conto"
                        FrmDlgTipoConto.btnScegli.Visible = True
                        FrmDlgTipoConto.FormChiamante = Me
                        FrmDlgTipoConto.numRIgaDgFormChiamante = RigaCorr
                        FrmDlgTipoConto.cmbTipologia.Text = "Costo"
                        FrmDlgTipoConto.ShowDialog()
                    Else
                        Exit Sub
                    End If
                End If
            End If

            'Registra centro di costo
            If nColCorr = ncol_CentroDiCosto Then
                If dgDettagli.Rows(RigaCorr).Cells("CentroDiCosto").Selected = True Then
                    Dim IDcentroDiCosto As Integer = dgDettagli.Rows(RigaCorr).Cells(ncol_IDCentroDiCosto).Value
                    dgDettagli.Rows(RigaCorr).DefaultCellStyle.BackColor = Color.White
                    ' Unlike the other two cases, the cost-centre editor opens even when the
                    ' line's ID is 0, so a centre can be assigned for the first time.
                    Dim frm7 As frmModCntCosto = New frmModCntCosto
                    frm7.Owner = Me
                    frm7.Inizializza(Me, IDcentroDiCosto, RigaCorr)
                    frm7.ShowDialog()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes a cost centre into an invoice line: the visible cell gets the description with an
    ''' "(Apri...)" suffix, and the hidden ID column gets the ID. An ID of 0 shows the generic label
    ''' "Centri di Costo  (Apri...)" instead of a description. For example, ID 5 with "Officina"
    ''' shows "Officina  (Apri...)".
    ''' </summary>
    Sub ModificaCentriCostoInDg(intID As Integer, Descriz As String, numRiga As Integer)
        If intID = 0 Then
            dgDettagli.Item(ncol_CentroDiCosto, numRiga).Value = "Centri di Costo  (Apri...)"
        Else
            dgDettagli.Item(ncol_CentroDiCosto, numRiga).Value = Descriz & "  (Apri...)"
        End If

        dgDettagli.Item(ncol_IDCentroDiCosto, numRiga).Value = intID
    End Sub

End Class
