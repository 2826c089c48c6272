Partial Public Class Frm_Inventario
    Inherits System.Windows.Forms.Form

    Private Async Function FiltraRecordAsync(Optional ByVal mantieniPaginaCorrente As Boolean = False) As Task
        ' Each call takes a new request number, and later checks compare it with the field so that
        ' only the newest request updates the form.
        Dim idRichiesta As Integer = Threading.Interlocked.Increment(_idRichiestaInventario)

        Try

            ' The page resets to 1 unless the caller asks to keep the current page.
            If Not mantieniPaginaCorrente Then
                lblPageStart.Text = "1"
            End If
            _dataRiferimentoInventario = RicavaDataRiferimentoInventario()
            AggiornaIntestazioniValorizzazione()
            Dim sqlCount As String = CostruisciQueryInventario(True)
            Dim sqlCompleta As String = CostruisciQueryInventario(False)
            _sqlInventarioCompleto = sqlCompleta
            strStringaSQL = sqlCompleta

            Cursor = Cursors.WaitCursor
            Await CaricaInventarioAsync(sqlCount, idRichiesta)

        Catch ex As Exception
            ' Errors from a request that a newer one has replaced are not shown.
            If idRichiesta = _idRichiestaInventario Then
                MessageBox.Show("Errore durante la preparazione o il caricamento dell'inventario." & vbCrLf & ex.Message, "Inventario di magazzino", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            ' Only the newest request restores the cursor, so an older request that finishes late
            ' leaves the newer one's wait cursor in place.
            If idRichiesta = _idRichiestaInventario Then
                Cursor = Cursors.Default
            End If
        End Try
    End Function

    Private Async Function CaricaInventarioAsync(ByVal sql As String, ByVal idRichiesta As Integer) As Task

        Dim dt As DataTable

        dgInventario.AutoGenerateColumns = False
        ' The query runs on the thread pool, and execution resumes on the UI thread.
        dt = Await Task.Run(Function() VariabiliGlobali.cl._DataTable(sql))

        ' Results are dropped if a newer request has started or the form has closed.
        If idRichiesta <> _idRichiestaInventario OrElse IsDisposed Then Exit Function
        ' A null result is treated as an empty table.
        If dt Is Nothing Then dt = New DataTable

        ' If paging is on and a page after the first comes back empty, the page goes back to 1 and
        ' FiltraRecord runs again instead of showing an empty grid.
        If dt.Rows.Count = 0 AndAlso chkAttivaPaginazione.Checked AndAlso RicavaPaginaCorrente() > 1 Then
            lblPageStart.Text = "1"
            FiltraRecord(False)
            Exit Function
        End If
        dgInventario.DataSource = dt
        Dim ds As New DataSet
        ds.Tables.Add(dt)
        DSFiltraInventario = ds
        AggiornaRiepilogoDaDataTable(dt)
        CountRows(_totaleFiltratiInventario)
        AggiornaEtichetteTotali()
    End Function


End Class
