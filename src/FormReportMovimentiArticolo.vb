''' <summary>
''' Stampa dei movimenti di un articolo mostrati nella scheda articolo (elenco di
''' ReportMovimentoArticolo), con titolo, periodo, filtri e i totali di venduto e acquistato come
''' appaiono nella scheda.
''' </summary>
Public Class FormReportMovimentiArticolo

    ''' <summary>
    ''' Both fields are filled once in the constructor and only read at Load, so data and parameters
    ''' must come through New before the form is shown.
    ''' </summary>
    ReadOnly listaMovimenti As List(Of ReportMovimentoArticolo)
    ReadOnly parametri As List(Of Microsoft.Reporting.WinForms.ReportParameter)

    Public Sub New(ByVal lista As List(Of ReportMovimentoArticolo), ByVal strTitolo As String, ByVal strPeriodo As String, ByVal strFiltro As String,
                   ByVal strArticolo As String, ByVal strTotVenduto As String, ByVal strTotImportoVenduto As String,
                   ByVal strTotAcquistato As String, ByVal strTotImportoAcquistato As String)
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        ' A Nothing list is replaced by an empty one, so the report always receives a list.
        listaMovimenti = If(lista, New List(Of ReportMovimentoArticolo))
        Text = My.Application.Info.Title & " - " & strTitolo
        ' The totals arrive as ready-made strings and are passed through unchanged, so the report
        ' prints them exactly as the caller formatted them.
        parametri = New List(Of Microsoft.Reporting.WinForms.ReportParameter) From {
            New Microsoft.Reporting.WinForms.ReportParameter("par_Titolo", strTitolo),
            New Microsoft.Reporting.WinForms.ReportParameter("par_Articolo", strArticolo),
            New Microsoft.Reporting.WinForms.ReportParameter("par_Periodo", strPeriodo),
            New Microsoft.Reporting.WinForms.ReportParameter("par_Filtro", strFiltro),
            New Microsoft.Reporting.WinForms.ReportParameter("par_TotVenduto", strTotVenduto),
            New Microsoft.Reporting.WinForms.ReportParameter("par_TotImportoVenduto", strTotImportoVenduto),
            New Microsoft.Reporting.WinForms.ReportParameter("par_TotAcquistato", strTotAcquistato),
            New Microsoft.Reporting.WinForms.ReportParameter("par_TotImportoAcquistato", strTotImportoAcquistato)}
    End Sub

    Private Sub FormReportMovimentiArticolo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        ' The report is built at Load, after the constructor has set the list and parameters, by
        ' passing the report name, the data set name, the list and the parameters to CaricaReport.
        CaricaReport(rptMovimenti, "rptMovimentiArticolo", "DSMovimentiArticolo", listaMovimenti, parametri)
    End Sub

End Class
