Imports Microsoft.Reporting.WinForms

''' <summary>
''' Previews the ledger of open items for customers and suppliers. The viewer, binding source and
''' embedded report come from InitializeComponent. StampaProspetto points that binding source at the
''' caller's BindingSource, registers it under the name DTGestPartite, and re-renders the report at
''' 100% zoom in print layout.
''' </summary>
Public Class StampaGestPartite

    Private Sub StampaGestPartite_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' On load, the report is rendered from whatever the binding source holds at that moment.
        rpt_GestPartite.RefreshReport()
    End Sub
    Public Sub StampaProspetto(ByVal BS As BindingSource)
        Dim RDS As New ReportDataSource()
        Dim NomeFIleReport As String = "rptGestPartite.rdlc"
        ' The caller's list is bound here, so later changes to it show up on the next refresh.
        DTGestPartiteBindingSource.DataSource = BS
        ' The report definition looks up its dataset by this name.
        RDS.Name = "DTGestPartite"
        RDS.Value = Me.DTGestPartiteBindingSource
        Me.rpt_GestPartite.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        Me.rpt_GestPartite.ZoomPercent = 100
        Me.rpt_GestPartite.LocalReport.ReportEmbeddedResource = My.Application.Info.AssemblyName & "." & NomeFIleReport
        Me.rpt_GestPartite.LocalReport.EnableExternalImages = True
        Me.rpt_GestPartite.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.rpt_GestPartite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rpt_GestPartite.LocalReport.DataSources.Add(RDS)
        Me.rpt_GestPartite.Name = "rpt_GestPartite"
        Me.rpt_GestPartite.RefreshReport()
        DisposeMe()

    End Sub
    Public Sub DisposeMe()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.SuppressFinalize(Me)
        GC.Collect()
    End Sub

End Class
