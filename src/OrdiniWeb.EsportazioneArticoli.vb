Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Text

Partial Class OrdiniWeb
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shows the error text in lblMsg and leaves lblStatus4 unchanged on failure; only a download
    ''' that completed without error marks it "Completato!".
    ''' </summary>
    Private Sub W4_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles W4.DownloadFileCompleted
        If e.Error IsNot Nothing Then
            lblMsg.Text = "Si è verificato un errore: " & e.Error.Message
            Return
        End If

        lblStatus4.Text = "Completato!"
    End Sub

    ''' <summary>
    ''' Same pattern as the W4 handler, reporting on lblStatus5.
    ''' </summary>
    Private Sub W5_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles W5.DownloadFileCompleted
        If e.Error IsNot Nothing Then
            lblMsg.Text = "Si è verificato un errore: " & e.Error.Message
            Return
        End If
        lblStatus5.Text = "Completato!"
    End Sub

    ''' <summary>
    ''' Writes one TabFileAllegati row that links a saved file to a document: the folder and the
    ''' file name are stored in separate columns, the owning table is always TabDocumenti, and the
    ''' electronic-invoice export flag is always off.
    ''' </summary>
    Public Sub Sql_RegistraFileAllegato(intIDDoc As Integer, strPercorso As String, strNomeFileOrigine As String)

        Dim b_EsportaInFattPA As Boolean
        b_EsportaInFattPA = False
        Dim strSQL As String
        strSQL = "INSERT INTO TabFileAllegati ([Percorso], [NomeFile], [NomeTabella], [IDTabella], [EsportaInFattPA]) " & _
                 "VALUES (@Percorso, @NomeFile, @NomeTabella, @IDTabella, @EsportaInFattPA) "

        Using cn1 As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            Dim cmd1 As New SqlClient.SqlCommand(strSQL, cn1)
            cmd1.Parameters.Add("@Percorso", SqlDbType.NVarChar).Value = SafeText(strPercorso)
            cmd1.Parameters.Add("@NomeFile", SqlDbType.NVarChar).Value = SafeText(strNomeFileOrigine)
            cmd1.Parameters.Add("@NomeTabella", SqlDbType.NVarChar).Value = "TabDocumenti"
            cmd1.Parameters.Add("@IDTabella", SqlDbType.Int).Value = intIDDoc
            cmd1.Parameters.Add("@EsportaInFattPA", SqlDbType.Bit).Value = b_EsportaInFattPA
            cn1.Open()
            ' ExecuteNonQuery returns the number of inserted rows, which is only written to the
            ' console and not checked.
            Dim rowsAffected As Integer = cmd1.ExecuteNonQuery()
            'Using la query per linea di comando per ritornare lo stato
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            cn1.Close()

        End Using
    End Sub


    ''' <summary>
    ''' Runs on the UI thread for each ReportProgress call of the import worker.
    ''' </summary>
    Private Sub thread_import_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles thread_import.ProgressChanged

        Try
            lblAvanzamento.Visible = True
            ProgressBar1.Visible = True
            lblCompletato.Visible = False

            ProgressBar1.Minimum = 0
            ' Math.Max keeps the maximum at 1 or above even when there are no orders to import.
            ProgressBar1.Maximum = Math.Max(_totOrdiniDaImportare, 1)
            ' The worker reports a zero-based index, so 1 is added: with 12 orders the last report
            ' is 11 and the bar shows 12 / 12; Math.Min stops the value from exceeding the
            ' maximum.
            ProgressBar1.Value = Math.Min(e.ProgressPercentage + 1, ProgressBar1.Maximum)
            lblAvanzamento.Text = "Stato importazione: " & CStr(ProgressBar1.Value) & " / " & CStr(_totOrdiniDaImportare)
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento dell'avanzamento importazione." & vbCrLf & ex.Message, "Ordini web", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub thread_import_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles thread_import.RunWorkerCompleted
        ' Reset before the branches, so the flag and the button caption are restored on
        ' cancellation, on error and on success alike.
        _ImportInCorso = False
        btnImport.Text = "Importa Ordini"

        If e.Cancelled Then
            MessageBox.Show("Importazione ordini annullata.", "Ordini web", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        If e.Error IsNot Nothing Then
            MessageBox.Show("Errore durante l'importazione degli ordini web." & vbCrLf & e.Error.Message, "Ordini web", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The order list is reloaded after an error as well as after success, but not after a
            ' cancellation.
            PopolaOrdini()
            Return
        End If

        lblCompletato.Visible = True
        lblAvanzamento.Visible = True
        ProgressBar1.Visible = True
        ' The worker's result is its summary text; an empty result falls back to a generic
        ' completion message.
        Dim strEsito As String = SafeText(e.Result)
        If Len2(strEsito) = 0 Then
            strEsito = "Importazione completata."
        End If

        lblCompletato.Text = strEsito
        PopolaOrdini()

        ' The summary gets an "Errori:" section only when some orders failed, so the warning box
        ' appears only then.
        If strEsito.IndexOf("Errori:", StringComparison.OrdinalIgnoreCase) >= 0 Then
            MessageBox.Show(strEsito, "Importazione ordini web", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs)
        PopolaOrdini()
    End Sub

    Private Sub opzOrdiniNonEvasi_Click(sender As Object, e As EventArgs) Handles opzOrdiniNonEvasi.Click, opzTutti.Click
        PopolaOrdini()
    End Sub

    ''' <summary>
    ''' Downloads one attachment of a web order into the local attachments folder and records it
    ''' against the document intIDDoc.
    ''' </summary>
    Public Sub ImportaAllegatiWeb(nomefile As String, strCodUtente As String, strNUmDOc As String, intIDDoc As Integer)

        Try
            ' The document number may be empty, but if given it must be a single valid folder
            ' name; the file name must always be valid. For example "..\a.pdf" or "a/b.pdf" fails,
            ' so the file cannot land outside the document's folder.
            If (Len2(strNUmDOc) > 0 AndAlso Not NomeSegmentoPercorsoValido(strNUmDOc)) OrElse Not NomeSegmentoPercorsoValido(nomefile) Then
                Throw New ArgumentException("Nome file allegato o numero documento non valido: " & strNUmDOc & " / " & nomefile)
            End If

            Dim strPercorsoDocumentoAllegato1 As String = _pathAllegati
            ' With an empty document number the folder is the attachments root followed by a
            ' trailing backslash.
            strPercorsoDocumentoAllegato1 &= "\" & strNUmDOc
            If Not System.IO.Directory.Exists(strPercorsoDocumentoAllegato1) Then System.IO.Directory.CreateDirectory(strPercorsoDocumentoAllegato1)


            ' Plain concatenation, so _UrlWebApp must end with a slash: for user "C1", document
            ' "15" and file "a.pdf" the source becomes _UrlWebApp &
            ' "public/AllegatiWeb/C1/15/a.pdf".
            Dim sourceFolder As String = _UrlWebApp & "public/AllegatiWeb/" & strCodUtente & "/" & strNUmDOc

            Dim strDestinazionefile As String = Path.Combine(strPercorsoDocumentoAllegato1, nomefile)

            ' Each call uses its own client and waits for the file to arrive, so the registration
            ' below runs only after the download has finished.
            Using wc As New WebClient
                wc.Credentials = New NetworkCredential
                wc.DownloadFile(New Uri(sourceFolder & "/" & nomefile), strDestinazionefile)
            End Using

            Sql_RegistraFileAllegato(intIDDoc, strPercorsoDocumentoAllegato1, nomefile)

        Catch ex As Exception
            ' Validation, folder and database errors are shown in a message box and not rethrown,
            ' so the caller continues with the next attachment.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' True only for a non-empty name that is not "." or ".." and has no character that is invalid
    ''' in a file name. Path separators are among those characters, so the name is always a single
    ''' path segment.
    ''' </summary>
    Private Shared Function NomeSegmentoPercorsoValido(nome As String) As Boolean
        If String.IsNullOrEmpty(nome) Then Return False
        If nome = "." OrElse nome = ".." Then Return False
        Return nome.IndexOfAny(Path.GetInvalidFileNameChars()) < 0
    End Function




    Private Sub lnkWebAppUtenti_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkWebAppUtenti.LinkClicked
        If Not ConnessioneInternet() Then
            MessageBox.Show("Connessione a Internet assente." & vbCrLf, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Process.Start with a URL opens it in the default browser; it is reached only when
            ' ConnessioneInternet returns True.
            Process.Start(_UrlWebApp)
        End If
    End Sub

    Private Sub chkAbilitaModInRIga_CheckedChanged(sender As Object, e As EventArgs) Handles chkAbilitaModInRIga.CheckedChanged
        ' Checked makes the delivery-time column editable and highlights it; Unchecked locks it
        ' again. The indeterminate state changes nothing.
        If chkAbilitaModInRIga.CheckState = CheckState.Checked Then
            chkAbilitaModInRIga.BackColor = Color.GreenYellow
            dgArticolo.Columns("colTempConsegnaOrdWeb").ReadOnly = False
            ' EditOnEnter is set here but not reset on uncheck; the column's ReadOnly flag is what
            ' stops further edits.
            dgArticolo.EditMode = DataGridViewEditMode.EditOnEnter
            dgArticolo.Columns("colTempConsegnaOrdWeb").DefaultCellStyle.ForeColor = Color.Red
            dgArticolo.Columns("colTempConsegnaOrdWeb").DefaultCellStyle.BackColor = Color.Aquamarine
        ElseIf chkAbilitaModInRIga.CheckState = CheckState.Unchecked Then
            chkAbilitaModInRIga.BackColor = Color.Transparent
            dgArticolo.Columns("colTempConsegnaOrdWeb").ReadOnly = True
            dgArticolo.Columns("colTempConsegnaOrdWeb").DefaultCellStyle.ForeColor = Color.Black
            dgArticolo.Columns("colTempConsegnaOrdWeb").DefaultCellStyle.BackColor = Color.WhiteSmoke
        End If
    End Sub

    ''' <summary>
    ''' Saves a delivery-time edit to ARTICOLI as soon as the cell is left, one row at a time; the
    ''' web shop only gets the new value at the next sync.
    ''' </summary>
    Private Sub dgArticolo_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgArticolo.CellEndEdit
        Try
            ' Ignores header cells (negative indexes), an empty grid and edits in any other
            ' column.
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse dgArticolo.RowCount = 0 Then Exit Sub
            If Not dgArticolo.Columns(e.ColumnIndex).Name = "colTempConsegnaOrdWeb" Then Exit Sub

            Dim intIDArticolo As Integer = DbInteger(GetGridCellValue(dgArticolo.Rows(e.RowIndex), "IDArticolo"))
            Dim strTempoConsegna As String = SafeText(GetGridCellValue(dgArticolo.Rows(e.RowIndex), "colTempConsegnaOrdWeb"))
            ' Rows without a positive article ID are not written.
            If intIDArticolo <= 0 Then Exit Sub

            AggiornaTempoConsegnaOrdWebLocale(intIDArticolo, strTempoConsegna)
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento dei tempi di consegna articolo." & vbCrLf & ex.Message, "Ordini web - articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the category dialog for the IDs of the selected articles, showing the Attendere form
    ''' while it runs.
    ''' </summary>
    Private Sub btnAggiornaCategProdotti_Click(sender As Object, e As EventArgs) Handles btnAggiornaCategProdotti.Click
        If dgArticolo.Rows.Count = 0 Then Exit Sub

        Dim objSelectedArticoli As Collection
        Dim dgr As DataGridViewRow

        Try
            Me.Cursor = Cursors.WaitCursor
            Attendere.Show()
            objSelectedArticoli = New Collection
            objSelectedArticoli.Clear()
            ' SelectedRows gives the rows in selection order; with no row selected, an empty
            ' collection goes to the dialog.
            For Each dgr In Me.dgArticolo.SelectedRows
                Dim intIDSelected As Integer = CInt(dgr.Cells("IDArticolo").Value)
                objSelectedArticoli.Add(intIDSelected)
            Next

            Dim f As New frmAggCateg
            f.Owner = Me
            f.CollElemSelezionati = objSelectedArticoli
            ' ShowDialog blocks until the dialog closes, so the wait cursor and Attendere stay up
            ' for as long as the dialog is open.
            f.ShowDialog()

            Me.Cursor = Cursors.Default
            Attendere.Close()
        Catch ex As Exception
            ' Attendere is closed only if it is actually open, since the error may have come
            ' before Show.
            If VerificaFormAperto("Attendere") Then
                Me.Cursor = Cursors.Default
                Attendere.Close()
            End If
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The same button starts a sync or, while one is running, asks to cancel it.
    ''' </summary>
    Private Sub btnAvviaSincr_Click(sender As Object, e As EventArgs) Handles btnAvviaSincr.Click
        Try
            If thread_export.IsBusy Then
                ' A cancel request only sets CancellationPending; the worker stops before its next
                ' article, and the completed handler then reports the cancellation.
                If thread_export.WorkerSupportsCancellation Then thread_export.CancelAsync()
                Exit Sub
            End If

            _syncSelezionati = chkSincrSelezionati.Checked
            _listinoSelezionato = DbInteger(cmbListino.SelectedValue)
            If _listinoSelezionato <= 0 Then
                MessageBox.Show("Selezionare un listino valido prima di avviare la sincronizzazione.", "Ordini web - articoli", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The article list is built here on the UI thread because in "selected" mode it reads
            ' grid rows; the worker then only uses the finished list passed as its argument.
            Dim lstArticoli As List(Of DatiArticoloWebSync) = PreparaArticoliDaSincronizzare(_syncSelezionati)
            If lstArticoli.Count = 0 Then
                MessageBox.Show("Nessun articolo da sincronizzare.", "Ordini web - articoli", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            _TotArticoloDaSincronizzare = lstArticoli.Count
            _messaggioErroreExport = ""

            lblCompletatoExp.Visible = False
            lblAvanzamntoExp.Visible = False
            prgBarExport.Visible = False
            lblCompletatoExp.Text = ""
            lblAvanzamntoExp.Text = ""
            prgBarExport.Minimum = 0
            ' Same minimum-of-1 rule as the import progress bar, so an empty run never gives a
            ' maximum of 0.
            prgBarExport.Maximum = Math.Max(_TotArticoloDaSincronizzare, 1)
            prgBarExport.Value = 0

            thread_export.RunWorkerAsync(lstArticoli)
        Catch ex As Exception
            MessageBox.Show("Errore durante l'avvio della sincronizzazione articoli web." & vbCrLf & ex.Message, "Ordini web - articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread: it syncs the articles one by one, collects per-article errors
    ''' without stopping, and returns a summary text as e.Result.
    ''' </summary>
    Private Sub thread_export_DoWork(sender As Object, e As DoWorkEventArgs) Handles thread_export.DoWork
        Dim lstErrori As New List(Of String)
        Dim intArticoliElaborati As Integer = 0

        Try
            Dim lstArticoli As List(Of DatiArticoloWebSync) = TryCast(e.Argument, List(Of DatiArticoloWebSync))
            ' A missing or wrong-typed argument becomes an empty list, giving a summary of "0 /
            ' 0".
            If lstArticoli Is Nothing Then lstArticoli = New List(Of DatiArticoloWebSync)
            _TotArticoloDaSincronizzare = lstArticoli.Count

            For kk As Integer = 0 To lstArticoli.Count - 1
                ' Cancellation is checked before each article, so the one in progress always
                ' finishes; setting e.Cancel makes RunWorkerCompleted see Cancelled.
                If thread_export.CancellationPending Then
                    e.Cancel = True
                    Exit For
                End If

                Dim InfoArticolo As DatiArticoloWebSync = lstArticoli(kk)
                Try
                    SincronizzaArticoloWeb(InfoArticolo)
                    intArticoliElaborati += 1
                Catch ex As Exception
                    ' A failing article is logged with its code and the loop carries on, so one
                    ' bad article does not stop the others.
                    lstErrori.Add("Articolo " & InfoArticolo.CodiceArticolo & ": " & ex.Message)
                Finally
                    ' Reported in Finally, so the bar advances for failed articles too; kk is the
                    ' zero-based index that the progress handler turns into a count.
                    thread_export.ReportProgress(kk)
                End Try
            Next

            Dim sb As New StringBuilder
            sb.Append("Esportazione prodotti completata. Sincronizzati: ")
            sb.Append(intArticoliElaborati)
            sb.Append(" / ")
            sb.Append(_TotArticoloDaSincronizzare)
            ' The "Errori:" heading is added only when some article failed; the completed handler
            ' looks for that text to decide whether to show the details.
            If lstErrori.Count > 0 Then
                sb.AppendLine()
                sb.AppendLine("Errori:")
                For Each strErrore As String In lstErrori
                    sb.AppendLine("- " & strErrore)
                Next
            End If
            e.Result = sb.ToString
        Catch ex As Exception
            ' Only failures outside the per-article handling reach here; the wrapped exception
            ' arrives as e.Error in RunWorkerCompleted.
            Throw New ApplicationException("Errore generale durante la sincronizzazione articoli web: " & ex.Message, ex)
        End Try


    End Sub


    Private Sub thread_export_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles thread_export.ProgressChanged
        Try

            lblAvanzamntoExp.Visible = True
            prgBarExport.Visible = True
            prgBarExport.Minimum = 0
            ' The maximum is set again on each report because the worker may have changed the
            ' total after the bar was set up.
            prgBarExport.Maximum = Math.Max(_TotArticoloDaSincronizzare, 1)
            lblCompletatoExp.Visible = False
            ' Example: 8 articles, index 7 reported, so the bar shows 8 / 8.
            prgBarExport.Value = Math.Min(e.ProgressPercentage + 1, prgBarExport.Maximum)
            lblAvanzamntoExp.Text = "Stato trasferimento: " & CStr(prgBarExport.Value) & " / " & CStr(_TotArticoloDaSincronizzare)

        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento dell'avanzamento esportazione." & vbCrLf & ex.Message, "Ordini web - articoli", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub thread_export_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles thread_export.RunWorkerCompleted

        If e.Cancelled Then
            MessageBox.Show("Operazione annullata", "Ordini web - articoli", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If e.Error IsNot Nothing Then
            MessageBox.Show("Errore durante la sincronizzazione articoli web." & vbCrLf & e.Error.Message, "Ordini web - articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        lblCompletatoExp.Visible = True
        lblAvanzamntoExp.Visible = True
        prgBarExport.Visible = True
        Dim strEsito As String = SafeText(e.Result)
        If Len2(strEsito) = 0 Then
            strEsito = "Esportazione prodotti completata."
        End If

        ' The label always shows the fixed completion text; the detailed summary, with counts and
        ' errors, appears only in the warning box below.
        lblCompletatoExp.Text = "Esportazione prodotti completata!"

        If strEsito.IndexOf("Errori:", StringComparison.OrdinalIgnoreCase) >= 0 Then
            MessageBox.Show(strEsito, "Sincronizzazione articoli web", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Loads the ANAGRAFICA record with the given customer code and maps it into a
    ''' DatiClienteOrdineWeb; returns Nothing when no row matches.
    ''' </summary>
    Private Function RecuperaClienteOrdineWeb(codCliente As String) As DatiClienteOrdineWeb
        Dim ds As New DataSet
        Dim rSel As DataRow

        Using cn As New SqlConnection(DB_connessione.strConnServer)
            Using da As New SqlDataAdapter("SELECT TOP 1 * FROM ANAGRAFICA WHERE Codice = @Codice", cn)
                ' A Nothing code is sent as an empty string so the parameter always has a value.
                da.SelectCommand.Parameters.Add("@Codice", SqlDbType.NVarChar).Value = If(codCliente, "")
                da.Fill(ds, "ANAGRAFICA")
            End Using
        End Using
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
            Return Nothing
        End If

        rSel = ds.Tables(0).Rows(0)
        Return New DatiClienteOrdineWeb() With {
            .IDCliente = DbInteger(rSel("IDAnagrafica")),
            .IDTipoContatto = DbInteger(rSel("TipoContatto")),
            .IDTipologiaNominativo = DbInteger(rSel("IDTipologia")),
            .RagioneSociale = SafeText(rSel("DescrizioneNominativo")),
            .Indirizzo = SafeText(rSel("Indirizzo")),
            .Citta = SafeText(rSel("Città")),
            .Provincia = SafeText(rSel("Provincia")),
            .Cap = SafeText(rSel("Cap")),
            .Nazione = SafeText(rSel("Nazione")),
            .Piva = SafeText(rSel("Piva")),
            .CodiceFiscale = SafeText(rSel("CodiceFiscale"))
        }

    End Function

    ''' <summary>
    ''' Tells whether a web order already exists locally as a type-5 document flagged as a web
    ''' order; non-positive IDs return False without a query.
    ''' </summary>
    Private Function EsisteOrdineWebLocale(idOrdineWeb As Integer) As Boolean
        If idOrdineWeb <= 0 Then Return False

        Dim strSql As String =
            "SELECT COUNT(*) FROM TabDocumenti " &
            "WHERE TipoDocumento = 5" &
            " AND ISNULL(OrdineWeb, 0) = 1 " &
            " AND IDOrdineWeb = " & idOrdineWeb
        Return VariabiliGlobali.cl._sqlScalar_int(strSql, Nothing) > 0
    End Function


    ''' <summary>
    ''' Sends, through cloud._sqlCommand, an UPDATE that sets Importato = 1 on the Ordini row of
    ''' this web order; non-positive IDs are skipped.
    ''' </summary>
    Private Sub MarcaOrdineWebComeImportato(idOrdineWeb As Integer)
        If idOrdineWeb <= 0 Then Exit Sub
        cloud._sqlCommand("UPDATE Ordini SET Importato = 1 WHERE IDOrdine = " & idOrdineWeb)
    End Sub

    Private Sub AggiornaTempoConsegnaOrdWebLocale(idArticolo As Integer, tempoConsegna As String)
        Using cn As New SqlConnection(DB_connessione.strConnServer)
            Using cmd As New SqlCommand("UPDATE ARTICOLI SET TempConsegnaOrdWeb = @TempConsegnaOrdWeb WHERE IDArticolo = @IDArticolo", cn)
                ' The parameter size is 50, so longer text is cut to 50 characters when sent.
                cmd.Parameters.Add("@TempConsegnaOrdWeb", SqlDbType.NVarChar, 50).Value = SafeText(tempoConsegna)
                cmd.Parameters.Add("@IDArticolo", SqlDbType.Int).Value = idArticolo
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Builds the sync list from the selected grid rows or, otherwise, from every ARTICOLI row
    ''' flagged ArticoloWebOrdini; rows that the builders reject are left out.
    ''' </summary>
    Private Function PreparaArticoliDaSincronizzare(soloSelezionati As Boolean) As List(Of DatiArticoloWebSync)

        Dim ris As New List(Of DatiArticoloWebSync)
        If soloSelezionati Then
            For Each dr As DataGridViewRow In dgArticolo.SelectedRows
                Dim InfoArticolo As DatiArticoloWebSync = CreaDatiArticoloDaRigaGriglia(dr)
                If InfoArticolo IsNot Nothing Then ris.Add(InfoArticolo)
            Next
        Else

            Dim ds As New DataSet
            ' ISNULL treats a NULL flag as 0, so only articles explicitly marked for web orders
            ' are included.
            ds = VariabiliGlobali.cl._DataSet("SELECT * FROM ARTICOLI WHERE ISNULL(ArticoloWebOrdini, 0) = 1", "ARTICOLI")
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                Dim InfoArticolo As DatiArticoloWebSync = CreaDatiArticoloDaDataRow(ds.Tables(0).Rows(i))
                If InfoArticolo IsNot Nothing Then ris.Add(InfoArticolo)
            Next

        End If
        Return ris
    End Function

    ''' <summary>
    ''' Reads an article from the grid's own column names (col_ prefixes, IDcategorie); it must fill
    ''' the same fields as CreaDatiArticoloDaDataRow so both sync modes send the same data.
    ''' </summary>
    Private Function CreaDatiArticoloDaRigaGriglia(dr As DataGridViewRow) As DatiArticoloWebSync
        If dr Is Nothing Then Return Nothing

        Dim res As New DatiArticoloWebSync
        res.IDArticolo = DbInteger(GetGridCellValue(dr, "IDArticolo"))
        res.IDCategoria = DbInteger(GetGridCellValue(dr, "IDcategorie"))
        res.CodiceArticolo = SafeText(GetGridCellValue(dr, "col_CodiceArticolo")).Trim
        res.Descrizione = SafeText(GetGridCellValue(dr, "col_Descrizione"))
        res.UM = SafeText(GetGridCellValue(dr, "UM"))
        res.Sconto = DbDecimal(GetGridCellValue(dr, "col_Sc1Art"))
        res.QtaDisponibile = DbDecimal(GetGridCellValue(dr, "QtàDisponibile"))
        res.AliquotaIva = DbDecimal(GetGridCellValue(dr, "col_AliqIva"))
        res.TempConsegnaOrdWeb = SafeText(GetGridCellValue(dr, "colTempConsegnaOrdWeb"))

        ' The code is trimmed first, so a code made only of spaces is rejected just like an empty
        ' one or a non-positive ID.
        If res.IDArticolo <= 0 OrElse Len2(res.CodiceArticolo) = 0 Then Return Nothing
        Return res
    End Function

    ''' <summary>
    ''' Reads the same fields straight from the ARTICOLI columns, with the same rejection rule as
    ''' the grid version.
    ''' </summary>
    Private Function CreaDatiArticoloDaDataRow(r As DataRow) As DatiArticoloWebSync
        If r Is Nothing Then Return Nothing

        Dim res As New DatiArticoloWebSync
        res.IDArticolo = DbInteger(r("IDArticolo"))
        res.IDCategoria = DbInteger(r("IDcategorie"))
        res.CodiceArticolo = SafeText(r("CodiceArticolo")).Trim
        res.Descrizione = SafeText(r("Descrizione"))
        res.UM = SafeText(r("UM"))
        res.Sconto = DbDecimal(r("Sc1Art"))
        res.QtaDisponibile = DbDecimal(r("QtàDisponibile"))
        res.AliquotaIva = DbDecimal(r("AliquotaIva"))
        res.TempConsegnaOrdWeb = SafeText(r("TempConsegnaOrdWeb"))

        If res.IDArticolo <= 0 OrElse Len2(res.CodiceArticolo) = 0 Then Return Nothing
        Return res
    End Function


End Class
