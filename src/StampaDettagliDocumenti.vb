Imports Microsoft.Reporting.WinForms

''' <summary>
''' Anteprima di stampa dei dettagli dei documenti dell'archivio: la tabella a sette colonne di
''' testo (Col0…Col6) preparata da ArchivioDocumenti.CreaDatasetDettagliDocumenti, con titoli,
''' totali e righe di ogni documento e il riepilogo degli articoli.
''' </summary>
Public Class StampaDettagliDocumenti

    Private Sub StampaDettagliDocumenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Public Sub StampaElenco(ByVal DsElenco As DataSet)
        Me.Text = "Dettagli Documenti"
        rptElenco.LocalReport.DataSources.Clear()
        rptElenco.LocalReport.DataSources.Add(New ReportDataSource("DSDettagliDocumenti", DsElenco.Tables(0)))
        rptElenco.SetDisplayMode(DisplayMode.PrintLayout)
        rptElenco.RefreshReport()
    End Sub

End Class
