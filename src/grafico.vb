Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Public Class grafico

    Dim lista() As String

    Private Sub Grafico_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Call impostaChart()

        Call ConvLinee_Data_TabPlanning()

    End Sub

    ''' <summary>
    ''' Only copies gestioneAziendaAperta_Estesa into _Subtitle, and the Load handler runs it before
    ''' the data load.
    ''' </summary>
    Sub impostaChart()

        _Subtitle = gestioneAziendaAperta_Estesa
    End Sub

    Private Sub ConvLinee_Data_TabPlanning()


        Dim varsql As String

        ' Counts rows per document date where RiferimentoFattura is neither null nor empty,
        ' limited to the document type held in miaOpzioneRicercaDoc and ordered by date.
        varsql = "select dbo.FormatoData(datadoc) as datadoc, COUNT(dbo.ArticoliInseriti_no_linkFatture.IDRowDOC) AS TotServDaFare
                  FROM       dbo.ArticoliInseriti_no_linkFatture 
                  WHERE      (RiferimentoFattura IS NOT NULL) AND (NOT (LEN(RiferimentoFattura) = 0)) And idTipoDoc=" & miaOpzioneRicercaDoc & "
                  GROUP BY datadoc order by datadoc"


        ' The table must be filled first, because both charts below take datadoc as X and
        ' TotServDaFare as Y from it.
        verificaDatatable(DTPlanning_serv_x_Data_ID, varsql)

        grafico_Lineare(grafico_annuale1, DTPlanning_serv_x_Data_ID, "datadoc", "TotServDaFare")

        grafico_a_torta(grafico_annuale2, DTPlanning_serv_x_Data_ID, "datadoc", "TotServDaFare")

    End Sub

End Class
