' Copies the filtered document list into a new table that holds only the columns the report uses,
' then hands that table and seven parameters to the local report and shows it in print layout.
' StampaElenco is the one public entry point. Every total and count arrives from the caller
' already formatted as text.
Imports Microsoft.Reporting.WinForms

''' <summary>
''' Anteprima di stampa dell'elenco documenti dell'archivio: numero, data, nominativo e totali di
''' ogni documento filtrato, con il tipo di documento, il numero di record e i totali di costo,
''' ricavo e differenza come parametri del report.
''' </summary>
Public Class StampaElencoDocumenti

    Private Sub StampaElencoDocumenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Public Sub StampaElenco(ByVal DSElenco As DataSet, ByVal strTipoDoc As String, ByVal strTotRecord As String, ByVal strOrdinamento As String,
                            ByVal intTipoDocumento As Integer, ByVal strTotCosto As String, ByVal strTotRicavo As String, ByVal strTotDifferenza As String)
        Me.Text = "Elenco Documenti - " & strTipoDoc
        Dim dt As New DataTable("DSElencoDocumenti")
        Dim colonne As String() = {"Numerazione", "DataDocumento", "RagSociale_Nominativo", "TotaleImponibile", "TotaleIVA", "TotaleIvato", "StatoDocumento"}
        Dim origine As DataTable = DSElenco.Tables(0)
        For Each c As String In colonne
            ' Only columns present in the source are created, so a missing one is left out of the
            ' report. DataDocumento becomes a string column.
            If origine.Columns.Contains(c) Then dt.Columns.Add(c, If(c = "DataDocumento", GetType(String), origine.Columns(c).DataType))
        Next
        For Each r As DataRow In origine.Rows
            Dim nr As DataRow = dt.NewRow
            For Each c As DataColumn In dt.Columns
                ' Dates become short-date text in the current culture, which drops the time part.
                ' A null date stays DBNull, which the string column accepts.
                If c.ColumnName = "DataDocumento" AndAlso r(c.ColumnName) IsNot DBNull.Value Then
                    nr(c.ColumnName) = CDate(r(c.ColumnName)).ToShortDateString
                Else
                    nr(c.ColumnName) = r(c.ColumnName)
                End If
            Next
            dt.Rows.Add(nr)
        Next

        ' Clearing first keeps repeated calls from stacking data sources. The name must match the
        ' dataset name in the report definition.
        rptElenco.LocalReport.DataSources.Clear()
        rptElenco.LocalReport.DataSources.Add(New ReportDataSource("DSElencoDocumenti", dt))
        Dim parametri As New List(Of ReportParameter) From {
            New ReportParameter("par_TipoDocumento", strTipoDoc),
            New ReportParameter("par_TotRecord", strTotRecord),
            New ReportParameter("par_Ordinamento", If(strOrdinamento, "")),
            New ReportParameter("par_IDTipoDocumento", intTipoDocumento.ToString),
            New ReportParameter("par_TotCosto", strTotCosto),
            New ReportParameter("par_TotRicavo", strTotRicavo),
            New ReportParameter("par_TotDifferenza", strTotDifferenza)}
        ' Parameters are set before RefreshReport so the rendering uses them.
        rptElenco.LocalReport.SetParameters(parametri)
        rptElenco.SetDisplayMode(DisplayMode.PrintLayout)
        rptElenco.RefreshReport()
    End Sub

End Class
