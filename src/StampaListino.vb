' Prints a price list for one selected list: loading the form fills the list combo with enabled
' lists and the category combo with an "all" entry. The preview button builds a SQL query from the
' chosen filters, loads it into a table and passes it with four header parameters to CaricaReport
' for rptListino.
Imports System.Text

''' <summary>
''' Stampa di un listino prezzi: gli articoli con il loro prezzo nel listino scelto
''' (TabListiniPrezzi), netto o ivato, filtrabili per categoria e descrizione, ordinati per
''' categoria e descrizione.
''' </summary>
Public Class StampaListino

    Private Sub StampaListino_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()

        cmbListino.DataSource = cl._DataSet("SELECT IDListino, Descrizione FROM TabListiniDescrizione WHERE ISNULL(abilitato, 0) = 1 ORDER BY IDListino", "TabListiniDescrizione").Tables(0)
        cmbListino.DisplayMember = "Descrizione"
        cmbListino.ValueMember = "IDListino"

        PopolaCmbConTutti(cmbCategoria, SQL_DSTabCATEGORIE(Nothing).Tables("CATEGORIE"), "categoria", "IDcategorie", "Tutte le categorie")
    End Sub

    Private Sub btnAnteprima_Click(sender As Object, e As EventArgs) Handles btnAnteprima.Click
        ' A value of 0 stops the preview before any query runs.
        Dim intIDListino As Integer = DbInteger(cmbListino.SelectedValue)
        If intIDListino = 0 Then
            MessageBoxAutoClose.Show("Selezionare il listino", "Attenzione")
            Exit Sub
        End If
        ' Category 0 means no category filter, and the report header then shows "Tutte".
        Dim intIDCateg As Integer = DbInteger(cmbCategoria.SelectedValue)
        Dim strPrezzo As String = If(chkPrezziIvati.Checked, "L.PrezzoIvato", "L.Prezzo")

        Dim sb As New StringBuilder
        sb.Append("SELECT A.CodiceArticolo AS Codice, A.Descrizione, A.UM, C.categoria AS Categoria, ISNULL(" & strPrezzo & ", 0) AS Prezzo ")
        ' The list id sits in the join condition rather than the WHERE, so articles with no price
        ' row in that list still appear, priced 0 through ISNULL.
        sb.Append("FROM ARTICOLI A LEFT JOIN TabListiniPrezzi L ON L.IDArticolo = A.IDArticolo AND L.IDListino = '" & intIDListino & "' ")
        sb.Append("LEFT JOIN CATEGORIE C ON C.IDcategorie = A.IDcategorie WHERE A.IDArticolo > 0")
        ' With this box checked, both missing price rows and explicit zero prices are dropped.
        If chkSoloConPrezzo.Checked Then sb.Append(" AND ISNULL(" & strPrezzo & ", 0) <> 0")
        If intIDCateg <> 0 Then sb.Append(" AND A.IDcategorie = '" & intIDCateg & "'")
        ' The trimmed text goes through Apici before entering the quoted LIKE pattern, which
        ' matches anywhere in the description.
        If Len2(txtCerca.Text) <> 0 Then sb.Append(" AND A.Descrizione LIKE '%" & Apici(Trim(txtCerca.Text)) & "%'")
        sb.Append(" ORDER BY C.categoria, A.Descrizione")

        Cursor = Cursors.WaitCursor
        ' Finally restores the default cursor even when the query or report loading throws.
        Try
            Dim dt As DataTable = cl._DataSet(sb.ToString, "Listino").Tables(0)
            Dim parametri As New List(Of Microsoft.Reporting.WinForms.ReportParameter) From {
                New Microsoft.Reporting.WinForms.ReportParameter("par_Listino", cmbListino.Text),
                New Microsoft.Reporting.WinForms.ReportParameter("par_Categoria", If(intIDCateg = 0, "Tutte", cmbCategoria.Text)),
                New Microsoft.Reporting.WinForms.ReportParameter("par_Prezzi", If(chkPrezziIvati.Checked, "IVA inclusa", "IVA esclusa")),
                New Microsoft.Reporting.WinForms.ReportParameter("par_Data", Date.Today.ToString("dd/MM/yyyy"))}
            CaricaReport(rptListino, "rptListinoPrezzi", "DSListino", dt, parametri)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
