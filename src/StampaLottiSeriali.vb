Public Class StampaLottiSeriali

    ''' <summary>
    ''' Replaces the icon set by the designer with the one returned by IconaProgramma each time the
    ''' form loads.
    ''' </summary>
    Private Sub StampaLottiSeriali_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = IconaProgramma()
    End Sub

    ''' <summary>
    ''' Both viewers fill the form and share one binding source, so hiding one shows the other.
    ''' intTipologiaArt 2 picks the lots-and-expiry report, and any other value picks the serial
    ''' report. Either way, DescrLotto reaches the report as par_NomeLotto.
    ''' </summary>
    Public Sub StampaLottiESeriali(ByVal DSSituazLottiSeriali As DataSet, ByVal intTipologiaArt As Integer, ByVal DescrLotto As String)
        'imposta i parametri
        Dim ListOfParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
        ' Add a single string value.
        ListOfParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_NomeLotto", DescrLotto))

        If intTipologiaArt = 2 Then
            rptLottiEScadenza.Visible = True
            rptArtConSeriali.Visible = False
            ' The caller's DataSet must contain a table named ARTICOLI. The source is set before
            ' the member so that the member name is resolved against this dataset.
            DTLottiSerialiBindingSource.DataSource = DSSituazLottiSeriali
            DTLottiSerialiBindingSource.DataMember = "ARTICOLI"
            rptLottiEScadenza.LocalReport.SetParameters(ListOfParameters)
            Me.rptLottiEScadenza.RefreshReport()
        Else
            rptLottiEScadenza.Visible = False
            rptArtConSeriali.Visible = True
            DTLottiSerialiBindingSource.DataSource = DSSituazLottiSeriali
            DTLottiSerialiBindingSource.DataMember = "ARTICOLI"
            rptArtConSeriali.LocalReport.SetParameters(ListOfParameters)
            Me.rptArtConSeriali.RefreshReport()
        End If
    End Sub
End Class
