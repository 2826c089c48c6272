Partial Public Class FrmStatistiche


#Region "GRAFICI"

    ''' <summary>
    ''' Charts the 50 most recent readings that are not cancelled. Ordering by progr descending puts
    ''' the newest reading first in DTMisuraValuta_Data.
    ''' </summary>
    Sub gen_diff_temperature()

        Dim qq As String
        'LEGGE LE ULTIME 50 RILEVAZIONI
        qq = "select top 50 Misura,ValoreMisura FROM " & intestazione_nomeTabella_misuraValoreINminuti & " where annullato=0 order by progr DESC"

        Call verificaDatatable(DTMisuraValuta_Data, qq)

        Call grafico_Lineare(grafico_EventiInternet, DTMisuraValuta_Data, "Misura", "ValoreMisura")


    End Sub


#End Region


End Class
