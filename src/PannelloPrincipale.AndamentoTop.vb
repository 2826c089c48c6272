Imports ObveVik.VariabiliGlobali
Imports System.Management
Imports System.IO
Imports System.Math
Imports System.Convert
Imports System.Linq
Imports System.Threading
Imports System.Data.SqlClient
Imports ClosedXML
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws only the combined income and expense chart, using whichever year mode is selected;
    ''' the income-only and expense-only radios are handled by the mode handlers instead.
    ''' </summary>
    Private Sub ChekEntrateUscite_Click(sender As Object, e As EventArgs) Handles ChekEntrateUscite.Click
        If ChekPerAnno.Checked Then
            Me.Cursor = Cursors.WaitCursor
            Call GraficoEntrateUscite(cmbPerAnno.Text)
            Me.Cursor = Cursors.Default
        ElseIf ChekDaAnno_ad_Anno.Checked Then
            'MAGGIORI CONTROLLI
            If cmbAdAnno.Text <> "" Then
                ' The two texts are compared as strings; for four-digit years this matches numeric
                ' order, e.g. "2022" > "2020" stops here with a warning before any chart is drawn.
                If cmbDaAnno.Text > cmbAdAnno.Text Then
                    MessageBox.Show("L'anno di partenza non può essere superiore all'anno finale.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                ElseIf cmbDaAnno.Text = cmbAdAnno.Text Then
                    MessageBox.Show("Scegliere un anno diverso dall'altro.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If
            ' This block repeats the range check keyed on the start year, so a reversed or equal
            ' pair always returns before drawing, whichever combo was filled first.
            If cmbDaAnno.Text <> "" AndAlso cmbAdAnno.Text <> "" Then
                If cmbDaAnno.Text > cmbAdAnno.Text Then
                    MessageBox.Show("L'anno finale non può essere inferiore all'anno di partenza.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                ElseIf cmbDaAnno.Text = cmbAdAnno.Text Then
                    MessageBox.Show("Scegliere un anno diverso dall'altro.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If
            'ESEGUE LA RICERCA
            If cmbDaAnno.Text = "" Or cmbAdAnno.Text = "" Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' Both combo texts are passed as strings; the range chart needs both ends, so the
            ' guard above returns silently when either is empty.
            Call GraficoEntrateUsciteDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Selecting single-year mode locks the range combos and redraws immediately for cmbPerAnno,
    ''' dispatching on the income, expense or combined radio; its text is passed unvalidated.
    ''' </summary>
    Private Sub ChekPerAnno_Click(sender As Object, e As EventArgs) Handles ChekPerAnno.Click
        'abilita combo PerAnno disabilità DaAnno ad Anno
        cmbPerAnno.Enabled = True
        cmbDaAnno.Enabled = False
        cmbAdAnno.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If ChekEntrate.Checked = True Then
            Call GraficoEntrateCrediti(cmbPerAnno.Text)
        ElseIf ChekUscite.Checked = True Then
            Call GraficoUsciteDebiti(cmbPerAnno.Text)
        ElseIf ChekEntrateUscite.Checked Then
            Call GraficoEntrateUscite(cmbPerAnno.Text)
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same range rules as the combined-chart handler, but here the chart drawn depends on which of
    ''' the three type radios is checked.
    ''' </summary>
    Private Sub ChekDaAnno_ad_Anno_Click(sender As Object, e As EventArgs) Handles ChekDaAnno_ad_Anno.Click
        'abilita combo DaAnno ad Anno e disabilita Per Anno
        cmbPerAnno.Enabled = False
        cmbDaAnno.Enabled = True
        cmbAdAnno.Enabled = True
        '-----------------------------------------------------------------------------------------
        'MAGGIORI CONTROLLI
        If cmbAdAnno.Text <> "" Then
            If cmbDaAnno.Text > cmbAdAnno.Text Then
                MessageBox.Show("L'anno di partenza non può essere superiore all'anno finale.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            ElseIf cmbDaAnno.Text = cmbAdAnno.Text Then
                MessageBox.Show("Scegliere un anno diverso dall'altro.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        If cmbDaAnno.Text <> "" Then
            If cmbDaAnno.Text > cmbAdAnno.Text Then
                MessageBox.Show("L'anno finale non può essere inferiore all'anno di partenza.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            ElseIf cmbDaAnno.Text = cmbAdAnno.Text Then
                MessageBox.Show("Scegliere un anno diverso dall'altro.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        If cmbDaAnno.Text = "" Or cmbAdAnno.Text = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If ChekEntrate.Checked = True Then
            Call GraficoEntrateCreditiDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
        ElseIf ChekUscite.Checked = True Then
            Call GraficoUsciteDebitiDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
        ElseIf ChekEntrateUscite.Checked Then
            Call GraficoEntrateUsciteDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
        End If
        Me.Cursor = Cursors.Default
    End Sub
#Region "ANDAMENTO TOP 3"
    ''' <summary>
    ''' Clearing and disabling cmbAnno1 matters less than opzAnno1 being unchecked: every grid query
    ''' applies the year filter only when opzAnno1 is checked.
    ''' </summary>
    Private Sub opzAdOggi_Click(sender As Object, e As EventArgs) Handles opzAdOggi.Click
        cmbAnno1.Text = Nothing
        cmbAnno1.Enabled = False
        'SCRIVE FOCUS SU FILE.INI
        _Agg_StatoCampoTesto("UltimoFocusAndamento", "PannelloPrincipale", "opzAdOggi")
        If BitAvviaAndamento = True Then
            Call AvviaAndamento()
        End If
    End Sub
    ''' <summary>
    ''' Defaults the filter to the current year, so switching to the year filter shows this year's
    ''' figures at once.
    ''' </summary>
    Private Sub opzAnno1_Click(sender As Object, e As EventArgs) Handles opzAnno1.Click
        cmbAnno1.Enabled = True
        cmbAnno1.Text = (DataNow.Year)
        'SCRIVE FOCUS SU FILE.INI
        _Agg_StatoCampoTesto("UltimoFocusAndamento", "PannelloPrincipale", "opzAnno1")
        If BitAvviaAndamento = True Then
            Call AvviaAndamento()
        End If
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks an item from the list, so setting
    ''' cmbAnno1.Text in opzAnno1_Click does not trigger a second refresh.
    ''' </summary>
    Private Sub cmbAnno1_TextChanged(sender As Object, e As EventArgs) Handles cmbAnno1.SelectionChangeCommitted
        If BitAvviaAndamento = True Then
            Call AvviaAndamento()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Top 5 and Top 10 handlers, this one rebuilds the grids without checking
    ''' BitAvviaAndamento.
    ''' </summary>
    Private Sub ckTop3_Click(sender As Object, e As EventArgs) Handles ckTop3.Click
        'SCRIVE FOCUS SU FILE.INI
        _Agg_StatoCampoTesto("UltimoFocusTop", "PannelloPrincipale", "ckTop3")
        Call AvviaAndamento()
    End Sub
    Private Sub ckTop5_Click(sender As Object, e As EventArgs) Handles ckTop5.Click
        'SCRIVE FOCUS SU FILE.INI
        _Agg_StatoCampoTesto("UltimoFocusTop", "PannelloPrincipale", "ckTop5")
        If BitAvviaAndamento = True Then
            Call AvviaAndamento()
        End If
    End Sub

    Private Sub Top10_Click(sender As Object, e As EventArgs) Handles ckTop10.Click
        'SCRIVE FOCUS SU FILE.INI
        _Agg_StatoCampoTesto("UltimoFocusTop", "PannelloPrincipale", "ckTop10")
        If BitAvviaAndamento = True Then
            Call AvviaAndamento()
        End If
    End Sub
    ''' <summary>
    ''' Each call starts a new background thread and overwrites thAndamento; earlier threads are not
    ''' joined, so rapid clicks can queue several reloads.
    ''' </summary>
    Sub AvviaAndamento()
        thAndamento = New Thread(AddressOf WorkAndamento)
        thAndamento.Start()
    End Sub
    ''' <summary>
    ''' The worker waits 500 ms, then uses Invoke to run _ThrAndamento on the UI thread, because the
    ''' grids and labels may only be touched there; Invoke blocks this thread until the reload ends.
    ''' If InvokeRequired is False nothing runs; the reload reports its own errors, and any other
    ''' exception raised by Invoke is swallowed here.
    ''' </summary>
    Sub WorkAndamento()
        Dim Deleg1 As New _Andamento(AddressOf _ThrAndamento)
        Threading.Thread.Sleep(500)
        If Me.InvokeRequired Then
            Try
                Me.Invoke(Deleg1)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Runs on the UI thread and rebuilds all five panels in sequence, keeping the wait cursor and
    ''' Attendere up throughout; the three ranking grids each rewrite the same three labels with the
    ''' same values, so their order does not matter.
    ''' </summary>
    Sub _ThrAndamento()
        Me.Cursor = Cursors.WaitCursor

        Attendere.Show()
        Try
            Call PopolaGridTopArticoli()
            Call PopolaGridTopClienti()
            Call PopolaGridTopFornitori()

            Call PopolaGridDebiti()
            Call PopolaGridCrediti()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Attendere.Close()
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        Attendere.Close()

        ' Forces a collection, waits for pending finalizers, then collects again, so that objects
        ' released by those finalizers are reclaimed too; SuppressFinalize(Me) removes this form
        ' from finalization.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.SuppressFinalize(Me)
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Fills the best-selling articles grid from the detail rows, summing quantity and both amounts
    ''' per article.
    ''' </summary>
    Sub PopolaGridTopArticoli()
        'comuni
        colTotaleImponibile.DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecQta, _TipoValuta)
        colTotImponibileRicavo.DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecQta, _TipoValuta)
        '---------------------------------------------------------------------------------------------------------------
        Dim sql As String
        Dim sqlHaving As String
        Dim SqlGroupHaving As String
        Dim AnnoFiltro As Integer
        ' The year filter is applied only when opzAnno1 is checked and cmbAnno1 parses as an
        ' integer, so only digits reach the SQL; otherwise both fragments stay Nothing,
        ' concatenate as empty, and every year is summed together.
        If opzAnno1.Checked = True AndAlso Integer.TryParse(cmbAnno1.Text, AnnoFiltro) Then
            ' With 2023 the tail becomes "GROUP BY CodiceArticolo, Descrizione, IDarticolo
            ' ,AnnoDocumento HAVING (AnnoDocumento = 2023)", which keeps one group per article for
            ' that year.
            sqlHaving = " HAVING (AnnoDocumento = " & AnnoFiltro & ") "
            SqlGroupHaving = ",AnnoDocumento "
        End If
        '-------------------------------------------------------------------------
        'change data
        '-------------------------------------------------------------------------
        Dim passo As String
        ' passo is the row count for TOP and the labels, taken from whichever of the three radios
        ' is checked.
        If ckTop3.Checked = True Then
            passo = "3"
        ElseIf ckTop5.Checked = True Then
            passo = "5"
        ElseIf ckTop10.Checked = True Then
            passo = "10"
        End If
        lblTopArt.Text = "Top " + passo + " Articoli più venduti"
        lblTotClienti.Text = "Top " + passo + " Clienti"
        lblTotFornitori.Text = "Top " + passo + " Fornitori"
        '-------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------
        'PER AREA ARTICOLI
        sql = " SELECT TOP (" & passo & ") CodiceArticolo, Descrizione, SUM(Quantità) AS Quantità, SUM(TotaleImponibile) AS TotaleImponibile, " &
            "SUM(TotImponibileRicavo) AS TotImponibileRicavo, IDarticolo  " &
            "FROM TabDocumenti_Dettaglio  " &
            "WHERE  (IDTipoDocumento IN (2, 8)) AND (IDarticolo <> 0)  " &
            "GROUP BY CodiceArticolo, Descrizione, IDarticolo " & SqlGroupHaving & sqlHaving &
            " ORDER BY Quantità DESC"
        '-------------------------------------------------------------------------
        Dim dt As New DataTable
        ' AutoGenerateColumns is turned off so the grid keeps its designer columns and binds them
        ' by DataPropertyName to the query's aliases.
        dt = cl._DataTable(sql)
        dgTopArticoli.AutoGenerateColumns = False
        dgTopArticoli.DataSource = dt
    End Sub
    ''' <summary>
    ''' Ranks customers by summed taxable amount over their documents, also showing summed revenue;
    ''' the year and TOP handling match PopolaGridTopArticoli.
    ''' </summary>
    Sub PopolaGridTopClienti()
        'comuni
        colImponibile.DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecQta, _TipoValuta)
        colTotaleRicavo.DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecQta, _TipoValuta)
        '---------------------------------------------------------------------------------------------------------------
        Dim sql As String
        Dim sqlHaving As String
        Dim SqlGroupHaving As String
        Dim AnnoFiltro As Integer
        If opzAnno1.Checked = True AndAlso Integer.TryParse(cmbAnno1.Text, AnnoFiltro) Then
            sqlHaving = " HAVING (AnnoDocumento = " & AnnoFiltro & ") "
            SqlGroupHaving = ",AnnoDocumento "
        End If
        '-------------------------------------------------------------------------
        'change data
        '-------------------------------------------------------------------------
        Dim passo As String
        If ckTop3.Checked = True Then
            passo = "3"
        ElseIf ckTop5.Checked = True Then
            passo = "5"
        ElseIf ckTop10.Checked = True Then
            passo = "10"
        End If
        lblTopArt.Text = "Top " + passo + " Articoli più venduti"
        lblTotClienti.Text = "Top " + passo + " Clienti"
        lblTotFornitori.Text = "Top " + passo + " Fornitori"
        '-------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------
        'PER AREA ANAGRAFICA
        sql = " SELECT  TOP (" & passo & ") RagSociale_Nominativo, SUM(TotaleImponibile) AS TotaleImponibile, " &
            "SUM(TotaleRicavo) AS TotaleRicavo  " &
            "FROM TabDocumenti  " &
            "WHERE  (TipoDocumento = 2) OR (TipoDocumento = 8)  " &
            "GROUP BY RagSociale_Nominativo, IDAnagrafica  " & SqlGroupHaving & sqlHaving &
            " ORDER BY TotaleImponibile DESC"
        '-------------------------------------------------------------------------
        Dim dt As New DataTable
        dt = cl._DataTable(sql)
        dgTopClienti.AutoGenerateColumns = False
        dgTopClienti.DataSource = dt
    End Sub
    ''' <summary>
    ''' Ranks suppliers by summed taxable amount on documents of type 10, with the same year filter
    ''' and TOP count as the other rankings.
    ''' </summary>
    Sub PopolaGridTopFornitori()
        'comuni
        col_ImponibileAcquistato.DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecQta, _TipoValuta)
        '---------------------------------------------------------------------------------------------------------------
        Dim sql As String
        Dim sqlHaving As String
        Dim SqlGroupHaving As String
        Dim AnnoFiltro As Integer
        If opzAnno1.Checked = True AndAlso Integer.TryParse(cmbAnno1.Text, AnnoFiltro) Then
            sqlHaving = " HAVING (AnnoDocumento = " & AnnoFiltro & ") "
            SqlGroupHaving = ",AnnoDocumento "
        End If
        '-------------------------------------------------------------------------
        'change data
        '-------------------------------------------------------------------------
        Dim passo As String
        If ckTop3.Checked = True Then
            passo = "3"
        ElseIf ckTop5.Checked = True Then
            passo = "5"
        ElseIf ckTop10.Checked = True Then
            passo = "10"
        End If
        lblTopArt.Text = "Top " + passo + " Articoli più venduti"
        lblTotClienti.Text = "Top " + passo + " Clienti"
        lblTotFornitori.Text = "Top " + passo + " Fornitori"
        '-------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------
        'PER AREA ACQUISTI
        sql = " SELECT  TOP (" & passo & ") RagSociale_Nominativo, SUM(TotaleImponibile) AS TotaleImponibile " _
                & " FROM TabDocumenti " _
                & " WHERE TipoDocumento = 10  " _
                & " GROUP BY RagSociale_Nominativo, IDAnagrafica  " & SqlGroupHaving & sqlHaving _
                & " ORDER BY TotaleImponibile DESC"
        '-------------------------------------------------------------------------
        Dim dt As New DataTable
        dt = cl._DataTable(sql)
        dgTopFornitori.AutoGenerateColumns = False
        dgTopFornitori.DataSource = dt
    End Sub
    ''' <summary>
    ''' Fills the customer credit grid and the total-credits label from unpaid documents, optionally
    ''' restricted to one year.
    ''' </summary>
    Sub PopolaGridCrediti()
        'comuni
        colTotAvere.DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecQta, _TipoValuta)
        '---------------------------------------------------------------------------------------------------------------
        Dim sql As String
        Dim sqlHaving As String
        Dim SqlGroupHaving As String
        Dim SqlGroupHaving1 As String
        Dim AnnoFiltro As Integer
        If opzAnno1.Checked = True AndAlso Integer.TryParse(cmbAnno1.Text, AnnoFiltro) Then
            ' This fragment starts with AND because it is appended to the HAVING that already
            ' excludes blank names in the subqueries below.
            sqlHaving = " AND (AnnoDocumento = " & AnnoFiltro & ") "
            SqlGroupHaving = ", AnnoDocumento "
            ' For the total query only: with a year the sum is grouped to that single year, and
            ' without one the query has no GROUP BY and sums every unpaid matching document.
            SqlGroupHaving1 = " GROUP BY AnnoDocumento HAVING(AnnoDocumento = " & AnnoFiltro & ") "
        End If
        '-------------------------------------------------------------------------
        'Totali
        '-------------------------------------------------------------------------
        Dim sqlToT As String = "SELECT TOP (100) SUM(TotaleSaldoResiduo) AS TotaleSaldoResiduo " _
                & "FROM TabDocumenti WHERE (Pagato = 0) AND (TipoDocumento IN (2, 8, 9, 13)) " & SqlGroupHaving1 &
                " ORDER BY TotaleSaldoResiduo DESC"
        ' The total covers types 2, 8, 9 and 13, a different set from the per-customer grid below,
        ' so the label need not equal the sum of the grid rows.
        Dim Crediti As Decimal = cl._sqlScalar_dec(sqlToT)
        lblTotCrediti.Text = "Totale Crediti: " + Format(Crediti, RicavaFormattazioneNumeri(2, _TipoValuta))
        '-------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------
        'PER CREDITI
        sql = " SELECT TOP (100) PERCENT AA.RagSociale_Nominativo, ISNULL(AA.TotaleSaldoResiduoPositivo, 0) " &
            "- ISNULL(BB.TotaleSaldoResiduoNegativo, 0) AS TotaleSaldoResiduo  " &
            "FROM (SELECT RagSociale_Nominativo, IDAnagrafica, SUM(TotaleSaldoResiduo) AS TotaleSaldoResiduoPositivo  " &
                 "FROM TabDocumenti  " &
                 "WHERE (Pagato = 0) AND (TipoDocumento IN (2, 8, 9))  " &
                 "GROUP BY RagSociale_Nominativo, IDAnagrafica " & SqlGroupHaving & " HAVING (LEN(RagSociale_Nominativo) <> 0) " & sqlHaving & " ) AS AA LEFT OUTER JOIN  " &
                 "(SELECT RagSociale_Nominativo, IDAnagrafica, SUM(TotaleSaldoResiduo) AS TotaleSaldoResiduoNegativo  " &
                 "FROM TabDocumenti AS TabDocumenti_1  " &
                 "WHERE (Pagato = 0) AND (TipoDocumento = 12)  " &
                 "GROUP BY RagSociale_Nominativo, IDAnagrafica " & SqlGroupHaving & " HAVING (LEN(RagSociale_Nominativo) <> 0) " & sqlHaving & " ) AS BB ON AA.IDAnagrafica = BB.IDAnagrafica  " &
                 "ORDER BY TotaleSaldoResiduo DESC"
        '-------------------------------------------------------------------------
        Dim dt As New DataTable
        dt = cl._DataTable(sql)
        dgTotCrediti.AutoGenerateColumns = False
        dgTotCrediti.DataSource = dt
    End Sub
    ''' <summary>
    ''' Mirror of PopolaGridCrediti for suppliers, where the total uses types 3, 10 and 12 and the
    ''' grid nets types 10 and 3 against type 13.
    ''' </summary>
    Sub PopolaGridDebiti()
        'comuni
        colTotDare.DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecQta, _TipoValuta)
        '---------------------------------------------------------------------------------------------------------------
        Dim sql As String
        Dim sqlHaving As String
        Dim SqlGroupHaving As String
        Dim SqlGroupHaving1 As String
        Dim AnnoFiltro As Integer
        If opzAnno1.Checked = True AndAlso Integer.TryParse(cmbAnno1.Text, AnnoFiltro) Then
            sqlHaving = " AND (AnnoDocumento = " & AnnoFiltro & ") "
            SqlGroupHaving = ", AnnoDocumento "
            SqlGroupHaving1 = " GROUP BY AnnoDocumento HAVING(AnnoDocumento = " & AnnoFiltro & ") "
        End If
        '-------------------------------------------------------------------------
        'Totali
        '-------------------------------------------------------------------------
        Dim sqlToT As String = "SELECT TOP (100) PERCENT SUM(TotaleSaldoResiduo) AS TotaleSaldoResiduo " _
                & "FROM TabDocumenti WHERE (Pagato = 0) AND (TipoDocumento IN (3,10,12)) " & SqlGroupHaving1 &
                " ORDER BY TotaleSaldoResiduo DESC"
        ' With the year filter the scalar query returns the single group for that year; without
        ' it, one sum over all unpaid documents of these types.
        Dim Debiti As Decimal = cl._sqlScalar_dec(sqlToT)
        lblTotDebiti.Text = "Totale Debiti: " + Format(Debiti, RicavaFormattazioneNumeri(2, _TipoValuta))

        '-------------------------------------------------------------------------
        'PER DEBITI
        sql = " SELECT TOP (100) PERCENT AA.RagSociale_Nominativo, ISNULL(AA.TotaleSaldoResiduoPositivo, 0) " &
            "- ISNULL(BB.TotaleSaldoResiduoNegativo, 0) AS TotaleSaldoResiduo  " &
            "FROM (SELECT RagSociale_Nominativo, IDAnagrafica, SUM(TotaleSaldoResiduo) AS TotaleSaldoResiduoPositivo  " &
                 "FROM TabDocumenti  " &
                 "WHERE (Pagato = 0) AND (TipoDocumento IN (10,3))  " &
                 "GROUP BY RagSociale_Nominativo, IDAnagrafica " & SqlGroupHaving & " HAVING (LEN(RagSociale_Nominativo) <> 0) " & sqlHaving & " ) AS AA LEFT OUTER JOIN  " &
                 "(SELECT RagSociale_Nominativo, IDAnagrafica, SUM(TotaleSaldoResiduo) AS TotaleSaldoResiduoNegativo  " &
                 "FROM TabDocumenti AS TabDocumenti_1  " &
                 "WHERE (Pagato = 0) AND (TipoDocumento = 13)  " &
                 "GROUP BY RagSociale_Nominativo, IDAnagrafica " & SqlGroupHaving & " HAVING (LEN(RagSociale_Nominativo) <> 0) " & sqlHaving & " ) AS BB ON AA.IDAnagrafica = BB.IDAnagrafica  " &
                 "ORDER BY TotaleSaldoResiduo DESC"
        '-------------------------------------------------------------------------
        Dim dt As New DataTable
        dt = cl._DataTable(sql)
        dgTotDebiti.AutoGenerateColumns = False
        dgTotDebiti.DataSource = dt
    End Sub
    Private Sub PBAndamentoArt_Click(sender As Object, e As EventArgs) Handles PBAndamentoArt.Click
        TabControl1.SelectedTab = TabPage_Andamento
    End Sub
    ''' <summary>
    ''' The sales-trend grid is loaded only on the first visit, while it still has no rows; later
    ''' visits keep the data already shown.
    ''' </summary>
    Private Sub PBAndamento_Click(sender As Object, e As EventArgs) Handles PBAndamento.Click
        TabControl1.SelectedTab = TabPage_FlussiArticoli
        If dgArticoliAndamentoVendita.RowCount = 0 Then
            InizializzaAndamentoPerAnnoVenditaArticoli()
        End If
    End Sub
    ''' <summary>
    ''' Rows whose AnnoDocumento is NULL or has fewer than four characters, such as 23, take the
    ''' year of their header document matched by IDDocumento. The articles ranking filters and
    ''' groups on the detail table's AnnoDocumento, so its year filter depends on this column being
    ''' filled.
    ''' </summary>
    Sub AggiornaValoriNulliAnno()
        'Inserisce Anno mancante dei documenti
        Dim strSql As String = "UPDATE TabDocumenti_Dettaglio SET [AnnoDocumento] = " &
                   "(SELECT AnnoDocumento " &
                   " FROM  TabDocumenti" &
                   " Where IDDocumento = TabDocumenti_Dettaglio.IDDocumento)  " &
               "WHERE TabDocumenti_Dettaglio.AnnoDocumento IS NULL OR LEN(TabDocumenti_Dettaglio.AnnoDocumento) < 4 "
        cl._sql_comando(strSql)
    End Sub
#End Region
End Class
