Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

#Region "Grafici"

    ''' <summary>
    ''' Builds the income-versus-open-credits chart for one year: for each month it runs two scalar
    ''' queries, one summing Entrate in the ledger and one summing unpaid installments in the
    ''' payment schedule, and appends one point to each series, so twelve months cost 24 queries.
    ''' Points are added in month order, so point index n in either series is month n+1 and the two
    ''' bars of a month line up.
    ''' </summary>
    Sub GraficoEntrateCrediti(ByVal Anno As String)
        Dim Mese, DataInizioMese, DataFineMese, sqlTotMese As String
        Dim TotMese_Entrate As Decimal
        Dim TotMese_Crediti As Decimal
        Dim sqlCrediti As String
        ' The AddXY calls below look series up by the names Entrate and Crediti, so those series
        ' must exist once this call returns.
        If Anno = "" Then Exit Sub
        PulisciGraficoEntrateCrediti()

        Chart1.ChartAreas(0).AxisX.Interval = 1 ' (1 = ogni 1 barra, 2 = ogni 2 barre, ecc.)
        ' The Y-axis label format is rebuilt from SQL_intNumDecTotDoc() and _TipoValuta on every
        ' draw, because ChartAreas(0) is not replaced when the series are rebuilt and keeps
        ' whatever format was set last.
        Chart1.ChartAreas(0).AxisY.LabelStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta)

        For mm As Integer = 1 To 12

            ' Implicit Integer-to-String conversion gives the month number with no leading zero,
            ' e.g. 4 for April, which is spliced into both the DATEPART filter and the date text
            ' handed to CDate.
            Mese = mm
            ' Last day of the month as text, e.g. Anno 2024 with mm 2 gives 29 and Anno 2023 with
            ' mm 2 gives 28; it bounds both the ledger day filter and the end date of the credits
            ' range.
            DataFineMese = DateTime.DaysInMonth(Convert.ToInt32(Anno), mm)
            ' Holds the month's display name from MonthName, which follows the current culture; it
            ' becomes the X category label of both bars of the month.
            DataInizioMese = MonthName(mm)

            'ENTRATE

            sqlTotMese = ""
            ' The day bounds run from 1 to the month's last day, so they admit every day and the
            ' filter comes down to month and year; the numbers are quoted, and SQL Server converts
            ' them to compare with the integer DATEPART results. Rows with TipoDocumento 7 are
            ' left out of the total.
            sqlTotMese = sqlTotMese & " SELECT SUM(Entrate) AS Expr1 " & _
                                      " FROM TabPrimaNotaContabile " & _
                                      " WHERE (DATEPART(DAY, TabPrimaNotaContabile.Data) <= '" & DataFineMese & "') AND " & _
                                      " (DATEPART(MONTH, TabPrimaNotaContabile.Data) = '" & Mese & "') AND (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & Anno & "') AND " & _
                                      " (DATEPART(DAY, TabPrimaNotaContabile.Data) >= '1') AND " & _
                                      " (DATEPART(MONTH, TabPrimaNotaContabile.Data) = '" & Mese & "') AND (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & Anno & "') AND (TabPrimaNotaContabile.TipoDocumento <> 7)"

            ' One round trip per series per month; the Decimal returned is the month's total
            ' plotted as the Entrate bar.
            TotMese_Entrate = VariabiliGlobali.cl._sqlScalar_dec(sqlTotMese)
            Chart1.Series("Entrate").Points.AddXY(DataInizioMese, TotMese_Entrate)

            'CREDITI

            sqlCrediti = ""
            ' Sums ImportoRata of installments with Saldato = 0 whose due date falls in the month,
            ' for document types 2, 8, 9 and 13. AND binds tighter than OR in SQL, so each of the
            ' four lines is a complete condition with its own date range. The INNER JOIN counts
            ' only installments whose IDDocumento matches a row in TabDocumenti. The bounds are
            ' day/month/year text parsed by CDate under the current culture: read day first, Anno
            ' 2023 with mm 4 gives 1/4/2023 and 30/4/2023, before FormattaDataISO turns them into
            ' query text.
            sqlCrediti = sqlCrediti & " SELECT SUM(TabPagamenti.ImportoRata) AS Somma" & _
                        " FROM TabPagamenti INNER JOIN  " & _
                        " TabDocumenti ON TabPagamenti.IDDocumento = TabDocumenti.IDDocumento " & _
                        " WHERE (TabPagamenti.TipoDocumento = 2) AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1" & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate(DataFineMese & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.Saldato = 0)" & _
                        " Or  (TabPagamenti.TipoDocumento = 8) AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1" & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate(DataFineMese & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.Saldato = 0)" & _
                        " Or  (TabPagamenti.TipoDocumento = 9)  AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1" & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate(DataFineMese & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.Saldato = 0)" & _
                        " Or  (TabPagamenti.TipoDocumento = 13) AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1" & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate(DataFineMese & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.Saldato = 0)"


            TotMese_Crediti = VariabiliGlobali.cl._sqlScalar_dec(sqlCrediti)
            Chart1.Series("Crediti").Points.AddXY(DataInizioMese, TotMese_Crediti)

        Next


        ' Invalidate only marks the control for repainting; the paint runs once the UI thread is
        ' back in its message loop, after all 24 points are in.
        Chart1.Invalidate()

    End Sub


    ''' <summary>
    ''' Year-by-year variant of the income-versus-credits chart: one pair of bars per year from
    ''' AnnoInizio to AnnoFine inclusive, with the integer year as X value. If AnnoInizio is greater
    ''' than AnnoFine the loop never runs and no points are added.
    ''' </summary>
    Sub GraficoEntrateCreditiDaAnno_A_Anno(ByVal AnnoInizio As String, ByVal AnnoFine As String)
        Dim Mese, DataInizioMese, DataFineMese, sqlTotMese As String
        Dim TotMese_Entrate As Decimal
        Dim TotMese_Crediti As Decimal
        Dim sqlCrediti As String
        PulisciGraficoEntrateCrediti()

        Chart1.ChartAreas(0).AxisX.Interval = 1 ' (1 = ogni 1 barra, 2 = ogni 2 barre, ecc.)
        Chart1.ChartAreas(0).AxisY.LabelStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta)

        Dim iii As Integer
        ' VB evaluates both loop bounds once, before the first pass, so non-numeric text throws
        ' before any query runs.
        For iii = Convert.ToInt32(AnnoInizio) To Convert.ToInt32(AnnoFine)

            'ENTRATE

            sqlTotMese = ""
            ' Whole-year ledger filter: every row dated in year iii except TipoDocumento 7, e.g.
            ' iii = 2022 sums all Entrate recorded in 2022.
            sqlTotMese = sqlTotMese & " SELECT SUM(Entrate) AS Expr1 " & _
                                      " FROM TabPrimaNotaContabile " & _
                                      " WHERE (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & iii & "') AND" & _
                                      " (TabPrimaNotaContabile.TipoDocumento <> 7)"

            TotMese_Entrate = VariabiliGlobali.cl._sqlScalar_dec(sqlTotMese)
            Chart1.Series("Entrate").Points.AddXY(iii, TotMese_Entrate)

            'CREDITI

            sqlCrediti = ""
            ' Same four unpaid document types as the monthly chart, but the due-date range is the
            ' whole year. The bounds 1/1 and 31/12 are parsed by CDate under the current culture;
            ' read day first they give 1 January and 31 December of iii.
            sqlCrediti = sqlCrediti & " SELECT SUM(TabPagamenti.ImportoRata) AS Somma " & _
                        " FROM TabPagamenti INNER JOIN  " & _
                        " TabDocumenti ON TabPagamenti.IDDocumento = TabDocumenti.IDDocumento " & _
                        " WHERE (TabPagamenti.TipoDocumento = 2) AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1/1/" & CStr(iii))) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate("31/12/" & CStr(iii))) & "') AND (TabPagamenti.Saldato = 0)" & _
                        " Or  (TabPagamenti.TipoDocumento = 8) AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1/1/" & CStr(iii))) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate("31/12/" & CStr(iii))) & "') AND (TabPagamenti.Saldato = 0)" & _
                        " Or  (TabPagamenti.TipoDocumento = 9)  AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1/1/" & CStr(iii))) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate("31/12/" & CStr(iii))) & "') AND (TabPagamenti.Saldato = 0)" & _
                        " Or  (TabPagamenti.TipoDocumento = 13) AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1/1/" & CStr(iii))) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate("31/12/" & CStr(iii))) & "') AND (TabPagamenti.Saldato = 0)"

            TotMese_Crediti = VariabiliGlobali.cl._sqlScalar_dec(sqlCrediti)
            Chart1.Series("Crediti").Points.AddXY(iii, TotMese_Crediti)

            ' Called on every pass, but the paint only happens after the method returns to the
            ' message loop, so the finished chart appears at once rather than one year at a time.
            Chart1.Invalidate()

        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the series for the expenses-versus-debts chart: removes every existing series, then
    ''' adds Uscite in red and Debiti in a light orange, both tied by name to ChartArea1 and
    ''' Legend1. No ChartType is set, so the library's default applies, and the Emboss drawing style
    ''' is a custom property read by column and bar series. The Grafico methods for this chart reach
    ''' the series only through the names set here.
    ''' </summary>
    Sub PulisciGraficoUsciteDebiti()

        ' Clearing first means switching from another chart kind leaves no stale series or points
        ' behind, and the later Series(...) lookups see only Uscite and Debiti.
        Chart1.Series.Clear()

        Dim Serie1 As New Series()
        Dim Serie2 As New Series()
        Dim ChartArea1 As New ChartArea()

        Serie1.ChartArea = "ChartArea1"
        Serie1.Color = Drawing.Color.Red   'linee
        Serie1.Legend = "Legend1"
        Serie1.Name = "Uscite"
        Serie1.CustomProperties = "DrawingStyle=Emboss"
        Serie1.SmartLabelStyle.IsMarkerOverlappingAllowed = True
        Serie1.SmartLabelStyle.IsOverlappedHidden = False
        Serie1.SmartLabelStyle.MaxMovingDistance = 50
        Serie1.YValueType = DataVisualization.Charting.ChartValueType.Double

        Serie2.ChartArea = "ChartArea1"
        Serie2.Color = Drawing.Color.FromArgb(255, 192, 128)          'linee
        Serie2.Legend = "Legend1"
        Serie2.Name = "Debiti"
        Serie2.CustomProperties = "DrawingStyle=Emboss"

        ' The black two-pixel border is applied to Uscite only, as are the smart-label settings
        ' above; Debiti gets only a label border width.
        Serie1.BorderColor = Drawing.Color.Black
        Serie1.BorderWidth = 2
        Serie2.LabelBorderWidth = 2

        Chart1.Series.Add(Serie1)
        Chart1.Series.Add(Serie2)

        Chart1.DataBind()
        ' Update and Refresh force an immediate repaint, so the emptied chart shows before the
        ' per-month queries start.
        Chart1.Update()
        Chart1.Refresh()

        ' Drops the axis values the chart calculated for the previous data, so the scale is
        ' recalculated from the new points; the callers set AxisX.Interval and the Y format only
        ' after this returns.
        Chart1.ResetAutoValues()

    End Sub


    ''' <summary>
    ''' Builds the expenses-versus-open-debts chart for one year, month by month: ledger Uscite
    ''' against the sum of unpaid installments of document types 12, 10 and 3 due in that month. It
    ''' switches to the wait cursor itself but never restores it; ChekUscite_Click resets it to
    ''' Default after the call.
    ''' </summary>
    Sub GraficoUsciteDebiti(ByVal Anno As String)
        Dim sqlUscite As String
        Dim Mese, DataInizioMese, DataFineMese, sqlTotMese As String
        Dim TotMese_Uscite As Decimal

        Dim TotMese_Debiti As Decimal
        Dim sqlDebiti As String

        If Anno = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        PulisciGraficoUsciteDebiti()

        Chart1.ChartAreas(0).AxisX.Interval = 1 ' (1 = ogni 1 barra, 2 = ogni 2 barre, ecc.)
        Chart1.ChartAreas(0).AxisY.LabelStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta)

        For mm As Integer = 1 To 12

            Mese = mm
            DataFineMese = DateTime.DaysInMonth(Convert.ToInt32(Anno), mm)
            DataInizioMese = MonthName(mm)

            'USCITE

            sqlTotMese = ""
            ' Same month filter as the income query but summing Uscite: the day range admits every
            ' day of the month, so rows are picked by month, year and a TipoDocumento other than
            ' 7.
            sqlTotMese = sqlTotMese & " SELECT SUM(Uscite) AS Expr1 " & _
                                      " FROM TabPrimaNotaContabile " & _
                                      " WHERE (DATEPART(DAY, TabPrimaNotaContabile.Data) <= '" & DataFineMese & "') AND " & _
                                      " (DATEPART(MONTH, TabPrimaNotaContabile.Data) = '" & Mese & "') AND (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & Anno & "') AND " & _
                                      " (DATEPART(DAY, TabPrimaNotaContabile.Data) >= '1') AND " & _
                                      " (DATEPART(MONTH, TabPrimaNotaContabile.Data) = '" & Mese & "') AND (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & Anno & "') AND (TabPrimaNotaContabile.TipoDocumento <> 7)"

            TotMese_Uscite = VariabiliGlobali.cl._sqlScalar_dec(sqlTotMese)
            Chart1.Series("Uscite").Points.AddXY(DataInizioMese, TotMese_Uscite)

            'DEBITI

            sqlDebiti = ""
            ' Three OR'ed conditions, each complete with its own due-date range and Saldato = 0,
            ' for types 12, 10 and 3. The bounds are the month's first and last day parsed from
            ' day/month/year text by CDate, e.g. 1/2/2024 to 29/2/2024 for February 2024 under a
            ' day-first culture. The trailing empty string adds nothing to the query.
            sqlDebiti = sqlDebiti & " SELECT SUM(TabPagamenti.ImportoRata) AS Somma " & _
                        " FROM TabPagamenti INNER JOIN  " & _
                        " TabDocumenti ON TabPagamenti.IDDocumento = TabDocumenti.IDDocumento " & _
                        " WHERE (TabPagamenti.TipoDocumento = 12) AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1" & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate(DataFineMese & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.Saldato = 0)" & _
                        " Or  (TabPagamenti.TipoDocumento = 10) AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1" & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate(DataFineMese & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.Saldato = 0)" & _
                        " Or  (TabPagamenti.TipoDocumento = 3)  AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1" & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate(DataFineMese & "/" & Mese & "/" & Anno)) & "') AND (TabPagamenti.Saldato = 0) " & _
                        ""



            TotMese_Debiti = VariabiliGlobali.cl._sqlScalar_dec(sqlDebiti)
            Chart1.Series("Debiti").Points.AddXY(DataInizioMese, TotMese_Debiti)

        Next

        Chart1.Invalidate()

    End Sub


    ''' <summary>
    ''' Year-range variant of the expenses-versus-debts chart, one pair of bars per year with the
    ''' integer year on X. Unlike the monthly version it leaves the cursor alone; ChekUscite_Click
    ''' sets and restores it around the call.
    ''' </summary>
    Sub GraficoUsciteDebitiDaAnno_A_Anno(ByVal AnnoInizio As String, ByVal AnnoFine As String)
        Dim sqlUscite As String
        Dim Mese, DataInizioMese, DataFineMese, sqlTotMese As String
        Dim TotMese_Uscite As Decimal

        Dim TotMese_Debiti As Decimal
        Dim sqlDebiti As String

        PulisciGraficoUsciteDebiti()

        Chart1.ChartAreas(0).AxisX.Interval = 1 ' (1 = ogni 1 barra, 2 = ogni 2 barre, ecc.)
        Chart1.ChartAreas(0).AxisY.LabelStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta)

        Dim iii As Integer
        For iii = Convert.ToInt32(AnnoInizio) To Convert.ToInt32(AnnoFine)

            'USCITE

            sqlTotMese = ""
            ' Sums Uscite for the whole of year iii, leaving out TipoDocumento 7, the same filter
            ' the yearly income totals use.
            sqlTotMese = sqlTotMese & " SELECT SUM(Uscite) AS Expr1 " & _
                                      " FROM TabPrimaNotaContabile " & _
                                      " WHERE (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & iii & "') AND" & _
                                      " (TabPrimaNotaContabile.TipoDocumento <> 7)"

            TotMese_Uscite = VariabiliGlobali.cl._sqlScalar_dec(sqlTotMese)
            Chart1.Series("Uscite").Points.AddXY(iii, TotMese_Uscite)

            'DEBITI

            sqlDebiti = ""
            ' Open debts for year iii: unpaid installments of types 12, 10 and 3 due from 1/1 to
            ' 31/12, the literals read day first by CDate under the current culture.
            sqlDebiti = sqlDebiti & " SELECT SUM(TabPagamenti.ImportoRata) AS Somma " & _
                        " FROM TabPagamenti INNER JOIN  " & _
                        " TabDocumenti ON TabPagamenti.IDDocumento = TabDocumenti.IDDocumento " & _
                        " WHERE (TabPagamenti.TipoDocumento = 12) AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1/1/" & CStr(iii))) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate("31/12/" & CStr(iii))) & "') AND (TabPagamenti.Saldato = 0)" & _
                        " Or  (TabPagamenti.TipoDocumento = 10) AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1/1/" & CStr(iii))) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate("31/12/" & CStr(iii))) & "') AND (TabPagamenti.Saldato = 0)" & _
                        " Or  (TabPagamenti.TipoDocumento = 3)  AND (TabPagamenti.DataScadenzaRata >= '" & FormattaDataISO(CDate("1/1/" & CStr(iii))) & "') AND (TabPagamenti.DataScadenzaRata <= '" & FormattaDataISO(CDate("31/12/" & CStr(iii))) & "') AND (TabPagamenti.Saldato = 0) " & _
                        ""

            TotMese_Debiti = VariabiliGlobali.cl._sqlScalar_dec(sqlDebiti)
            Chart1.Series("Debiti").Points.AddXY(iii, TotMese_Debiti)

            Chart1.Invalidate()

        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the series for the income-versus-expenses chart the same way as
    ''' PulisciGraficoUsciteDebiti, but with Entrate in green as the first series and Uscite in red
    ''' as the second; GraficoEntrateUscite and its range variant look these two names up after
    ''' calling it.
    ''' </summary>
    Sub PulisciGraficoEntrateUscite()

        Chart1.Series.Clear()

        Dim Serie1 As New Series()
        Dim Serie2 As New Series()
        Dim ChartArea1 As New ChartArea()

        Serie1.ChartArea = "ChartArea1"
        Serie1.Color = Drawing.Color.FromArgb(0, 192, 0)  'linee
        Serie1.Legend = "Legend1"
        Serie1.Name = "Entrate"
        Serie1.CustomProperties = "DrawingStyle=Emboss"
        Serie1.SmartLabelStyle.IsMarkerOverlappingAllowed = True
        Serie1.SmartLabelStyle.IsOverlappedHidden = False
        Serie1.SmartLabelStyle.MaxMovingDistance = 50
        Serie1.YValueType = DataVisualization.Charting.ChartValueType.Double

        Serie2.ChartArea = "ChartArea1"
        Serie2.Color = Drawing.Color.Red  'linee
        Serie2.Legend = "Legend1"
        Serie2.Name = "Uscite"
        Serie2.CustomProperties = "DrawingStyle=Emboss"

        Serie1.BorderColor = Drawing.Color.Black
        Serie1.BorderWidth = 2
        Serie2.LabelBorderWidth = 2

        Chart1.Series.Add(Serie1)
        Chart1.Series.Add(Serie2)

        Chart1.DataBind()
        Chart1.Update()
        Chart1.Refresh()

        Chart1.ResetAutoValues()

    End Sub

    ''' <summary>
    ''' Builds the income-versus-expenses chart for one year from the ledger alone: for each month
    ''' two queries with identical filters, one summing Entrate and one Uscite, so both bars of a
    ''' month cover the same set of rows. No payment-schedule table is read here.
    ''' </summary>
    Sub GraficoEntrateUscite(ByVal Anno As String)
        Dim sqlEntrate As String
        Dim Mese, DataInizioMese, DataFineMese, sqlTotMese As String
        Dim TotMese_Entrate, TotMese_Uscite As Decimal

        If Anno = "" Then Exit Sub
        PulisciGraficoEntrateUscite()

        Chart1.ChartAreas(0).AxisX.Interval = 1 ' (1 = ogni 1 barra, 2 = ogni 2 barre, ecc.)
        Chart1.ChartAreas(0).AxisY.LabelStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta)

        For mm As Integer = 1 To 12

            Mese = mm
            DataFineMese = DateTime.DaysInMonth(Convert.ToInt32(Anno), mm)
            DataInizioMese = MonthName(mm)

            'ENTRATE

            sqlTotMese = ""
            ' Month filter as in the other monthly charts: day 1 to the month's last day admits
            ' the whole month, with TipoDocumento 7 excluded.
            sqlTotMese = sqlTotMese & " SELECT SUM(Entrate) AS Expr1 " & _
                                      " FROM TabPrimaNotaContabile " & _
                                      " WHERE (DATEPART(DAY, TabPrimaNotaContabile.Data) <= '" & DataFineMese & "') AND " & _
                                      " (DATEPART(MONTH, TabPrimaNotaContabile.Data) = '" & Mese & "') AND (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & Anno & "') AND " & _
                                      " (DATEPART(DAY, TabPrimaNotaContabile.Data) >= '1') AND " & _
                                      " (DATEPART(MONTH, TabPrimaNotaContabile.Data) = '" & Mese & "') AND (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & Anno & "') AND (TabPrimaNotaContabile.TipoDocumento <> 7)"

            TotMese_Entrate = VariabiliGlobali.cl._sqlScalar_dec(sqlTotMese)
            Chart1.Series("Entrate").Points.AddXY(DataInizioMese, TotMese_Entrate)

            'USCITE

            sqlTotMese = ""
            ' sqlTotMese is reused only after the income total has been read and plotted, so
            ' overwriting it here leaves the Entrate point unchanged.
            sqlTotMese = sqlTotMese & " SELECT SUM(Uscite) AS Expr1 " & _
                                      " FROM TabPrimaNotaContabile " & _
                                      " WHERE (DATEPART(DAY, TabPrimaNotaContabile.Data) <= '" & DataFineMese & "') AND " & _
                                      " (DATEPART(MONTH, TabPrimaNotaContabile.Data) = '" & Mese & "') AND (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & Anno & "') AND " & _
                                      " (DATEPART(DAY, TabPrimaNotaContabile.Data) >= '1') AND " & _
                                      " (DATEPART(MONTH, TabPrimaNotaContabile.Data) = '" & Mese & "') AND (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & Anno & "') AND (TabPrimaNotaContabile.TipoDocumento <> 7)"

            TotMese_Uscite = VariabiliGlobali.cl._sqlScalar_dec(sqlTotMese)
            Chart1.Series("Uscite").Points.AddXY(DataInizioMese, TotMese_Uscite)

        Next

        Chart1.Invalidate()


    End Sub

    ''' <summary>
    ''' Year-by-year income versus expenses for AnnoInizio to AnnoFine inclusive; each year gets two
    ''' whole-year ledger sums with the same filter, with the integer year on X. A start year above
    ''' the end year adds no points.
    ''' </summary>
    Sub GraficoEntrateUsciteDaAnno_A_Anno(ByVal AnnoInizio As String, ByVal AnnoFine As String)
        Dim sqlEntrate As String
        Dim sqlTotMese As String
        Dim TotMese_Entrate, TotMese_Uscite As Decimal

        PulisciGraficoEntrateUscite()

        Chart1.ChartAreas(0).AxisX.Interval = 1 ' (1 = ogni 1 barra, 2 = ogni 2 barre, ecc.)
        Chart1.ChartAreas(0).AxisY.LabelStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta)

        Dim iii As Integer
        For iii = Convert.ToInt32(AnnoInizio) To Convert.ToInt32(AnnoFine)

            'ENTRATE

            sqlTotMese = ""
            sqlTotMese = sqlTotMese & " SELECT SUM(Entrate) AS Expr1 " & _
                                      " FROM TabPrimaNotaContabile " & _
                                      " WHERE (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & iii & "') AND" & _
                                      " (TabPrimaNotaContabile.TipoDocumento <> 7)"

            TotMese_Entrate = VariabiliGlobali.cl._sqlScalar_dec(sqlTotMese)
            Chart1.Series("Entrate").Points.AddXY(iii, TotMese_Entrate)


            'USCITE

            sqlTotMese = ""
            ' Identical filter to the Entrate query above; only the summed column changes.
            sqlTotMese = sqlTotMese & " SELECT SUM(Uscite) AS Expr1 " & _
                                      " FROM TabPrimaNotaContabile " & _
                                      " WHERE (DATEPART(YEAR, TabPrimaNotaContabile.Data) = '" & iii & "') AND" & _
                                      " (TabPrimaNotaContabile.TipoDocumento <> 7)"

            TotMese_Uscite = VariabiliGlobali.cl._sqlScalar_dec(sqlTotMese)
            Chart1.Series("Uscite").Points.AddXY(iii, TotMese_Uscite)

            Chart1.Invalidate()

        Next

    End Sub

#End Region

    ''' <summary>
    ''' Draws the income-versus-credits chart in whichever mode is selected. Single-year mode passes
    ''' cmbPerAnno.Text unchecked; range mode first validates the two combos and draws only when
    ''' both hold text and the start comes before the end. With neither radio button checked nothing
    ''' happens. The wait cursor is set before the drawing call and reset after it.
    ''' </summary>
    Private Sub ChekEntrate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChekEntrate.Click

        If ChekPerAnno.Checked = True Then

            Me.Cursor = Cursors.WaitCursor

            GraficoEntrateCrediti(cmbPerAnno.Text)

            Me.Cursor = Cursors.Default

        ElseIf ChekDaAnno_ad_Anno.Checked = True Then

            ' Year texts are compared as strings, which follows numeric order for years of equal
            ' length, e.g. 2019 < 2023. With both combos filled, this block already rejects a
            ' reversed or equal range.
            If cmbAdAnno.Text <> "" Then
                If cmbDaAnno.Text > cmbAdAnno.Text Then
                    MessageBox.Show("L'anno di partenza non può essere superiore all'anno finale." & "", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                If cmbDaAnno.Text = cmbAdAnno.Text Then
                    MessageBox.Show("Scegliere un anno diverso dall'altro." & "", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Else
            End If
            ' With both combos filled this is reached only when the first block passed, so its
            ' checks pass again.
            If cmbDaAnno.Text <> "" AndAlso cmbAdAnno.Text <> "" Then
                If cmbDaAnno.Text > cmbAdAnno.Text Then
                    MessageBox.Show("L'anno finale non può essere inferiore all'anno di partenza." & "", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                If cmbDaAnno.Text = cmbAdAnno.Text Then
                    MessageBox.Show("Scegliere un anno diverso dall'altro." & "", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Else
            End If

            ' With either combo empty, the checks above all pass silently
            ' and this branch draws nothing. Any range that reaches the drawing call spans at
            ' least two years, since equal years were rejected.
            If cmbDaAnno.Text = "" Or cmbAdAnno.Text = "" Then
            Else

                Me.Cursor = Cursors.WaitCursor

                GraficoEntrateCreditiDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)

                Me.Cursor = Cursors.Default

            End If
        End If

    End Sub

    ''' <summary>
    ''' Same mode choice and range validation as ChekEntrate_Click, drawing the
    ''' expenses-versus-debts chart instead. In single-year mode GraficoUsciteDebiti also sets the
    ''' wait cursor itself, and the Default reset after the call undoes both.
    ''' </summary>
    Private Sub ChekUscite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChekUscite.Click

        If ChekPerAnno.Checked = True Then

            Me.Cursor = Cursors.WaitCursor

            GraficoUsciteDebiti(cmbPerAnno.Text)

            Me.Cursor = Cursors.Default

        ElseIf ChekDaAnno_ad_Anno.Checked = True Then

            If cmbAdAnno.Text <> "" Then
                If cmbDaAnno.Text > cmbAdAnno.Text Then
                    MessageBox.Show("L'anno di partenza non può essere superiore all'anno finale." & "", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                If cmbDaAnno.Text = cmbAdAnno.Text Then
                    MessageBox.Show("Scegliere un anno diverso dall'altro." & "", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Else
            End If
            If cmbDaAnno.Text <> "" AndAlso cmbAdAnno.Text <> "" Then
                If cmbDaAnno.Text > cmbAdAnno.Text Then
                    MessageBox.Show("L'anno finale non può essere inferiore all'anno di partenza." & "", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                If cmbDaAnno.Text = cmbAdAnno.Text Then
                    MessageBox.Show("Scegliere un anno diverso dall'altro." & "", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Else
            End If

            ' Only a filled pair that passed both checks reaches the range chart; every other
            ' combination falls through without a message.
            If cmbDaAnno.Text = "" Or cmbAdAnno.Text = "" Then
            Else

                Me.Cursor = Cursors.WaitCursor

                GraficoUsciteDebitiDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)

                Me.Cursor = Cursors.Default

            End If
        End If

    End Sub


End Class
