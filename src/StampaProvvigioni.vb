Imports Microsoft.Reporting.WinForms

''' <summary>
''' Anteprima di stampa dell'elenco provvigioni: FiltraStampaProvv riceve il DataSet che
''' Form_ElencoProvvigioni mostra (tabella ElencoProvvigioni, con i suoi filtri) e lo passa al report
''' come origine dati "DSProvvigioni", con il periodo e i totali come parametri.
''' </summary>
Public Class StampaProvvigioni

    Private Sub StampaProvvigioni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        rptProvvigioni.RefreshReport()
    End Sub

    Public Sub FiltraStampaProvv(ByVal ds As DataSet)
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(ds)
        ' Nel report le colonne utili, con i nomi dell'elenco.
        Dim dv As New DataView(dt) With {.Sort = "Agente, DataDoc"}
        Dim colonne As String() = {"Agente", "Cliente", "Documento", "DataDoc", "TotImpDoc", "TotDocIvato", "PercProvvigioneAgente", "TotProvvigione", "ProvvLiquidata", "DataLiquidazione"}
        Dim dtStampa As DataTable = dv.ToTable("ElencoProvvigioni", False, colonne.Where(Function(c) dt.Columns.Contains(c)).ToArray())

        Dim decTotDoc As Decimal = dt.AsEnumerable().Sum(Function(r) DbDecimal(r("TotDocIvato")))
        Dim decTotProvv As Decimal = dt.AsEnumerable().Sum(Function(r) DbDecimal(r("TotProvvigione")))
        Dim decLiquidate As Decimal = dt.AsEnumerable().Where(Function(r) DbBoolean(r("ProvvLiquidata"))).Sum(Function(r) DbDecimal(r("TotProvvigione")))

        ProvvigioniBindingSource.DataSource = dtStampa
        rptProvvigioni.LocalReport.DataSources.Clear()
        rptProvvigioni.LocalReport.DataSources.Add(New ReportDataSource("DSProvvigioni", ProvvigioniBindingSource))
        rptProvvigioni.LocalReport.ReportEmbeddedResource = My.Application.Info.AssemblyName & ".rptProvvigioni.rdlc"
        rptProvvigioni.LocalReport.SetParameters(New List(Of ReportParameter) From {
            New ReportParameter("Titolo", "Elenco provvigioni agenti"),
            New ReportParameter("TotaleDocumenti", TestoImporto(decTotDoc)),
            New ReportParameter("TotaleProvvigioni", TestoImporto(decTotProvv)),
            New ReportParameter("ProvvigioniLiquidate", TestoImporto(decLiquidate)),
            New ReportParameter("ProvvigioniDaLiquidare", TestoImporto(decTotProvv - decLiquidate))})
        rptProvvigioni.SetDisplayMode(DisplayMode.PrintLayout)
        rptProvvigioni.ZoomMode = ZoomMode.Percent
        rptProvvigioni.ZoomPercent = 100
        rptProvvigioni.RefreshReport()
    End Sub

End Class
