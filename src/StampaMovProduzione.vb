''' <summary>
''' Shows the movements of one assembled product. StampaMovimentiArtProdotto sets the product-name
''' parameter and rebinds the binding source behind the report's "dsMovimenti" source to the
''' caller's "MovimentazioneArticoli" table. It then refreshes the report.
''' </summary>
Public Class StampaMovProduzione

    Private Sub StampaMovProduzione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Public Sub StampaMovimentiArtProdotto(DSFiltraMovimenti As DataSet, strArtProdotto As String)


        Dim ListParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

        ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_NomeArtAssemblato", strArtProdotto))

        Me.rptStampMovimArtProdotto.Visible = True

        Me.rptStampMovimArtProdotto.LocalReport.SetParameters(ListParam)

        MovimentazioneArticoliBindingSource.DataSource = DSFiltraMovimenti
        MovimentazioneArticoliBindingSource.DataMember = "MovimentazioneArticoli"

        Me.rptStampMovimArtProdotto.RefreshReport()
    End Sub

End Class
