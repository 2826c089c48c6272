' Builds per-article sales statistics for the current company over the chosen dates.
' CalcolaStatistiche runs one grouped SQL query over "Ricavo" movements, optionally narrowed by
' category and search text, giving one row per article. In code it then adds average price, cost
' and margin to each row and sums the totals shown in lblTotali. The grid binds to a DataView
' sorted by the choice in cmbOrdinaPer. Load sets the defaults and runs the first calculation, and
' btnFiltra reruns it under a wait cursor.
Imports System.Text

''' <summary>
''' Statistiche di vendita per articolo nel periodo: dai movimenti di vendita (scarichi con
''' tipologia "Ricavo") e dai resi dei clienti (carichi "Ricavo"), numero di vendite, quantità
''' venduta e resa, fatturato netto, prezzo medio, costo (al costo medio ponderato dei
''' carichi dell'articolo, come nell'inventario), margine e data dell'ultima vendita.
''' </summary>
Public Class FrmStatisticheArticoli

    Private Sub FrmStatisticheArticoli_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        ' The default period runs from January 1 of the current year to today.
        dteDal.Value = New Date(Date.Today.Year, 1, 1)
        dteAl.Value = Date.Today

        PopolaCmbConTutti(cmbCategoria, SQL_DSTabCATEGORIE(Nothing).Tables("CATEGORIE"), "categoria", "IDcategorie", "Tutte le categorie")

        cmbOrdinaPer.Items.AddRange(New Object() {"Fatturato", "Quantità venduta", "Margine", "Descrizione"})
        cmbOrdinaPer.SelectedIndex = 0

        CalcolaStatistiche()
    End Sub

    Sub CalcolaStatistiche()
        Dim intIDCateg As Integer = DbInteger(cmbCategoria.SelectedValue)
        Dim strVendita As String = "M.TipologiaConto = 'Ricavo' AND M.TipoMovimento = 'SCARICO'"
        Dim strReso As String = "M.TipologiaConto = 'Ricavo' AND M.TipoMovimento = 'CARICO'"

        Dim sb As New StringBuilder
        ' CostoMedio is a correlated subquery over all of the article's cost or asset loads,
        ' whatever their date: total value divided by total loaded quantity. For example, 10 units
        ' for 50 and 5 units for 40 give 90 / 15 = 6. NULLIF makes a zero quantity yield NULL,
        ' which ISNULL reports as 0.
        sb.Append("SELECT A.IDArticolo, A.CodiceArticolo, A.Descrizione, C.categoria, ISNULL((SELECT SUM(ISNULL(MC.ImportoTotale, 0)) / NULLIF(SUM(ISNULL(MC.Caricato, 0)), 0) FROM MovimentazioneArticoli MC " &
                  "WHERE MC.IDArticolo = A.IDArticolo AND MC.TipoMovimento = 'CARICO' AND MC.TipologiaConto IN (N'Costo', N'Attività') AND ISNULL(MC.Caricato, 0) > 0), 0) AS CostoMedio, ")
        sb.Append("SUM(CASE WHEN " & strVendita & " THEN 1 ELSE 0 END) AS NumVendite, ")
        sb.Append("SUM(CASE WHEN " & strVendita & " THEN ISNULL(M.Scaricato, 0) ELSE 0 END) AS QtaVenduta, ")
        sb.Append("SUM(CASE WHEN " & strReso & " THEN ISNULL(M.Caricato, 0) ELSE 0 END) AS QtaResa, ")
        ' Fatturato is sales minus returns: 500 sold and 80 returned give 420.
        sb.Append("SUM(CASE WHEN " & strVendita & " THEN ISNULL(M.ImportoTotale, 0) ELSE 0 END) - SUM(CASE WHEN " & strReso & " THEN ISNULL(M.ImportoTotale, 0) ELSE 0 END) AS Fatturato, ")
        sb.Append("MAX(CASE WHEN " & strVendita & " THEN M.DataOperazione END) AS UltimaVendita ")
        sb.Append("FROM MovimentazioneArticoli M INNER JOIN ARTICOLI A ON A.IDArticolo = M.IDArticolo LEFT JOIN CATEGORIE C ON C.IDcategorie = A.IDcategorie ")
        sb.Append("WHERE M.TipologiaConto = 'Ricavo' AND M.IDAzienda = '" & intIDAziendaCorrente & "'")
        ' The upper bound is the day after dteAl, taken as exclusive, so movements at any time on
        ' the last day are counted. For example, Al = 31 March becomes < 1 April.
        sb.Append(" AND M.DataOperazione >= '" & FormattaDataISO(dteDal.Value.Date) & "' AND M.DataOperazione < '" & FormattaDataISO(dteAl.Value.Date.AddDays(1)) & "'")
        If intIDCateg <> 0 Then sb.Append(" AND A.IDcategorie = '" & intIDCateg & "'")
        If Len2(txtCerca.Text) <> 0 Then
            Dim strCerca As String = Apici(Trim(txtCerca.Text))
            sb.Append(" AND (A.Descrizione LIKE '%" & strCerca & "%' OR A.CodiceArticolo LIKE '" & strCerca & "%')")
        End If
        ' The inner join means articles with no "Ricavo" movement in the period produce no row.
        sb.Append(" GROUP BY A.IDArticolo, A.CodiceArticolo, A.Descrizione, C.categoria")

        Dim dt As DataTable = cl._DataSet(sb.ToString, "Statistiche").Tables(0)
        dt.Columns.Add("PrezzoMedio", GetType(Decimal))
        dt.Columns.Add("Costo", GetType(Decimal))
        dt.Columns.Add("Margine", GetType(Decimal))

        Dim decTotFatturato, decTotCosto, decTotQta As Decimal
        For Each r As DataRow In dt.Rows
            ' Cost uses the quantity net of returns: 12 sold, 2 returned and CostoMedio 6 give 10
            ' × 6 = 60.
            Dim decQtaNetta As Decimal = DbDecimal(r("QtaVenduta")) - DbDecimal(r("QtaResa"))
            Dim decFatturato As Decimal = DbDecimal(r("Fatturato"))
            Dim decCosto As Decimal = Math.Round(decQtaNetta * DbDecimal(r("CostoMedio")), 2)
            ' The net Fatturato is divided by the gross sold quantity, so 420 / 12 = 35. Rows with
            ' returns only get 0 instead of dividing by zero.
            r("PrezzoMedio") = If(DbDecimal(r("QtaVenduta")) <> 0, Math.Round(DbDecimal(r("Fatturato")) / DbDecimal(r("QtaVenduta")), 2), 0D)
            r("Costo") = decCosto
            r("Margine") = decFatturato - decCosto
            decTotFatturato += decFatturato
            decTotCosto += decCosto
            decTotQta += decQtaNetta
        Next
        dt.AcceptChanges()

        Dim dv As New DataView(dt)
        ' Index 0, or -1 with no selection, falls to Fatturato descending.
        Select Case cmbOrdinaPer.SelectedIndex
            Case 1 : dv.Sort = "QtaVenduta DESC"
            Case 2 : dv.Sort = "Margine DESC"
            Case 3 : dv.Sort = "Descrizione"
            Case Else : dv.Sort = "Fatturato DESC"
        End Select
        dgStatistiche.DataSource = dv

        ' Quantity is formatted with SQL_intNumDecQta decimals, and amounts with two.
        lblTotali.Text = "Articoli: " & dt.Rows.Count & "   Qtà venduta netta: " & FormatNumber(decTotQta, SQL_intNumDecQta) &
                         "   Fatturato: " & FormatNumber(decTotFatturato, 2) & "   Costo: " & FormatNumber(decTotCosto, 2) &
                         "   Margine: " & FormatNumber(decTotFatturato - decTotCosto, 2)
    End Sub

    Private Sub btnFiltra_Click(sender As Object, e As EventArgs) Handles btnFiltra.Click
        Cursor = Cursors.WaitCursor
        Try
            CalcolaStatistiche()
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
