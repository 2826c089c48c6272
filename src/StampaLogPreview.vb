Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient

Public Class StampaLogPreview
    ''' <summary>
    ''' Must be assigned before the form is shown, because Load binds it at once; the report reads
    ''' its table "Tab_LogAttività" through the "DsLog" data source.
    ''' </summary>
    Public ds As DataSet
#Region "Main"
    Private Sub StampaLogPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        PreviewStampa()
    End Sub
    Private Sub StampaLogPreview_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the form and its viewer as soon as it closes, so the same instance cannot be
        ' shown again.
        MyBase.Dispose()
    End Sub


#End Region
#Region "Funzioni"
    Private Sub PreviewStampa()
        Dim parameters As New List(Of ReportParameter)()
        Dim NomeReport As String
        'carico il report
        NomeReport = "StampaLog.rdlc"
        ' Points the binding source from the designer at ds, so "DsLog" now yields real rows.
        GestLogAttivitàBindingSource.DataSource = ds
        GestLogAttivitàBindingSource.DataMember = "Tab_LogAttività"
        ' The list is empty, so no report parameters are set.
        ReportViewer1.LocalReport.SetParameters(parameters)
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.ZoomMode = ZoomMode.Percent
        ReportViewer1.ZoomPercent = 110
        ReportViewer1.PrinterSettings.DefaultPageSettings.Landscape = True

        ReportViewer1.LocalReport.ReportEmbeddedResource = My.Application.Info.AssemblyName & "." & NomeReport
        ' Renders only after binding and settings above are applied.
        ReportViewer1.RefreshReport()
    End Sub
#End Region

End Class
