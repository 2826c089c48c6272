''' <summary>
''' Displays the warehouse inventory report in a Report Viewer that fills the form, with the report
''' definition loaded at construction. StampaFiltroInventario runs the caller's query, rebinds the
''' binding source behind the report's "DataSet1" source to the result, then sets the header
''' parameters and refreshes. StampaFiltroInventario_ only resets the period parameter and refreshes
''' on whatever data is already bound.
''' </summary>
Public Class FrmStampaInventario
    Private Sub FrmStampaInventario_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    ''' <summary>
    ''' Report parameters travel as text, so the Boolean becomes "True" or "False".
    ''' strValorizzazione reaches par_Costo unchanged, and par_bitMostraCostoEffettivo is always
    ''' True here.
    ''' </summary>
    Public Sub StampaFiltroInventario(sql As String, strPeriodoRiferimento As String _
                                      , bitStampaPrzIvati As Boolean, strValorizzazione As String)


        Dim ListParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

        ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_PeriodoRiferimento", "Periodo riferimento - " & strPeriodoRiferimento))
        ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_PrzIvati", bitStampaPrzIvati))
        ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_Costo", strValorizzazione))
        ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_bitMostraCostoEffettivo", True))

        Dim strDatiAziendali As String = ""
        Dim Denominazione As String = cl.sqlScalar_str("SELECT Denominazione FROM AZIENDA WHERE IDAzienda = '" & intIDAziendaCorrente & "'")
        Dim partitaIva As String = cl.sqlScalar_str("SELECT PartitaIVA FROM AZIENDA WHERE IDAzienda = '" & intIDAziendaCorrente & "'")
        ' When Len2 yields False, the company line is the name alone. Otherwise the VAT number is
        ' appended after " - P.iva: ".
        If Len2(partitaIva) Then partitaIva = " - P.iva: " & partitaIva

        strDatiAziendali = Denominazione & partitaIva

        ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_DatiAzienda", strDatiAziendali))

        'formattazione totali
        ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_FormattaTotali", RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())))

        Dim DataConnection As New SqlClient.SqlConnection(strConnServer)
        Dim QueryDataAdapter As New SqlClient.SqlDataAdapter(sql, DataConnection)


        Dim QueryDataSet As New DataSet 'pulisco il dataset
        DataConnection.Open()
        Try
            ' The table name must match the DataMember set next. Renaming one without the other leaves
            ' the report with no rows.
            QueryDataAdapter.Fill(QueryDataSet, "ARTICOLI")
        Finally
            DataConnection.Dispose()
        End Try

        DTableInventarioBindingSource.DataSource = QueryDataSet
        DTableInventarioBindingSource.DataMember = "ARTICOLI"

        ' Rebinding before SetParameters and a single RefreshReport lets one render show the new
        ' rows together with the new header values.
        Me.rptInventario.LocalReport.SetParameters(ListParam)
        Me.rptInventario.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.rptInventario.RefreshReport()

    End Sub


    Public Sub StampaFiltroInventario_(FiltraDati As Object, strPeriodoRiferimento As String _
                                       , Magazzino As String) 'RAGGRUPPAMENTO STAMPA DIVISA PER MAGAZZINO

        Dim ListParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
        ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_PeriodoRiferimento", "Periodo riferimento - " & strPeriodoRiferimento))

        ' Both paths set only the period parameter and refresh the data already bound. The
        ' "PerTipo" test merely returns early.
        If Magazzino = "PerTipo" Then

            Me.rptInventario.BringToFront()
            Me.rptInventario.SendToBack()

            Me.rptInventario.LocalReport.SetParameters(ListParam)

            Me.rptInventario.RefreshReport()
            Exit Sub
        End If

        'DIVISO PER MAGAZZINO


        Me.rptInventario.BringToFront()
        Me.rptInventario.SendToBack()


        Me.rptInventario.LocalReport.SetParameters(ListParam)


        Me.rptInventario.RefreshReport()

    End Sub


End Class
