Imports Microsoft.Reporting.WinForms

''' <summary>
''' Shows a landscape print preview of vehicles for sale. AnteprimaStampa takes the caller's DataSet
''' and points the binding source at its TabVeicoli_SchedaCliente table. It then creates a new
''' ReportViewer on each call, gives it that binding source as its data, loads the embedded report
''' and docks the viewer in panReport, which fills the form. Closing the form disposes it.
''' </summary>
Public Class StampaVeicoliVendita
    Private WithEvents rptStampaVeicoliVendita As ReportViewer
    Dim NomeFIleReport As String = "rtpVeicoliInVendita.rdlc"
    Private Sub StampaVeicoliVendita_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub
    Public Sub AnteprimaStampa(ds As DataSet)
        'prefill
        Me.TabVeicoli_SchedaClienteBindingSource.DataSource = ds
        Me.TabVeicoli_SchedaClienteBindingSource.DataMember = "TabVeicoli_SchedaCliente"
        Dim rds As New ReportDataSource()
        rptStampaVeicoliVendita = New ReportViewer
        rptStampaVeicoliVendita.Dock = DockStyle.Fill
        ' This name must match the dataset name inside the report definition, or the report cannot
        ' find its rows.
        rds.Name = "DSTabVeicoli_SchedaCliente"
        rds.Value = Me.TabVeicoli_SchedaClienteBindingSource
        rptStampaVeicoliVendita.LocalReport.DataSources.Add(rds)
        rptStampaVeicoliVendita.LocalReport.ReportEmbeddedResource = Nothing
        rptStampaVeicoliVendita.Location = New System.Drawing.Point(0, 0)
        rptStampaVeicoliVendita.Name = "rptFattura"
        rptStampaVeicoliVendita.Size = New System.Drawing.Size(782, 533)
        rptStampaVeicoliVendita.TabIndex = 2
        ' For an assembly named A, this resolves to "A.rtpVeicoliInVendita.rdlc".
        rptStampaVeicoliVendita.LocalReport.ReportEmbeddedResource = My.Application.Info.AssemblyName & "." & NomeFIleReport
        rptStampaVeicoliVendita.LocalReport.EnableExternalImages = True
        rptStampaVeicoliVendita.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        ' The viewer is created in code, so it only appears once it is added to the panel.
        Me.panReport.Controls.Add(rptStampaVeicoliVendita)
        ' Landscape applies to pages printed from this viewer.
        rptStampaVeicoliVendita.PrinterSettings.DefaultPageSettings.Landscape = True
        rptStampaVeicoliVendita.LocalReport.ReportEmbeddedResource = My.Application.Info.AssemblyName & "." & NomeFIleReport
        Me.rptStampaVeicoliVendita.RefreshReport()
        'end prefill
        DisposeMe()
    End Sub
    ''' <summary>
    ''' A disposed form cannot be shown again, so each preview needs a new instance.
    ''' </summary>
    Private Sub StampaVeicoliVendita_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dispose()
    End Sub
    Public Sub DisposeMe()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.SuppressFinalize(Me)
    End Sub
End Class
