''' <summary>
''' Stampa della distinta di produzione di un articolo assemblato: per ogni componente
''' (ARTICOLI_PROD, come restituiti da SQL_DistintaProduzione) quantità richiesta, disponibile, da
''' ordinare, prezzo e importo, con i totali e i costi passati dalla scheda articolo.
''' </summary>
Public Class Form_StampaDistinta

    Private Sub Form_StampaDistinta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
    End Sub

    ''' <summary>
    ''' The totals and costs come from the caller as they are. Only the component rows are rebuilt
    ''' here, from the first table of DSDistinta.
    ''' </summary>
    Public Sub StampaDistintaProduzione(ByVal DSDistinta As DataSet, ByVal intIDArticolo As Integer, ByVal strDescrizione As String, ByVal intQtaDaProdurre As Integer,
                                        ByVal decTotCostiAggiuntivi As Decimal, ByVal decTotCostiArticoli As Decimal, ByVal decTotImportoNC As Decimal,
                                        ByVal sngQtaDaOrdinare As Single, ByVal sngQtaDisponibile As Single, ByVal sngQtaRichiesta As Single)
        Dim dt As New DataTable("Distinta")
        dt.Columns.Add("Codice", GetType(String))
        dt.Columns.Add("Componente", GetType(String))
        dt.Columns.Add("Qtà richiesta", GetType(Decimal))
        dt.Columns.Add("Qtà disponibile", GetType(Decimal))
        dt.Columns.Add("Qtà da ordinare", GetType(Decimal))
        dt.Columns.Add("Prezzo", GetType(Decimal))
        dt.Columns.Add("Importo", GetType(Decimal))

        ' A missing or empty dataset still produces the report, with no rows but with all
        ' parameters filled.
        If DSDistinta IsNot Nothing AndAlso DSDistinta.Tables.Count > 0 Then
            For Each r As DataRow In DSDistinta.Tables(0).Rows
                Dim decRichiesta As Decimal = DbDecimal(r("QtaRichiesta"))
                Dim decPrezzo As Decimal = DbDecimal(r("PrezzoFornitore"))
                ' A negative quantity to order is shown as 0. The amount is rounded with
                ' Math.Round's default to-even rule, so 3 × 1.255 = 3.765 becomes 3.76.
                dt.Rows.Add(SafeText(r("CodArticoloProd")), SafeText(r("DescrizioneProd")), decRichiesta, DbDecimal(r("QtàDisponibile")),
                            Math.Max(0D, DbDecimal(r("QtaDaOrdinare"))), decPrezzo, Math.Round(decRichiesta * decPrezzo, 2))
            Next
        End If

        ' Money parameters use the currency format with 2 decimals, while quantity totals use
        ' SQL_intNumDecQta decimals.
        Dim strFormato As String = RicavaFormattazioneNumeri(2, _TipoValuta())
        Dim parametri As New List(Of Microsoft.Reporting.WinForms.ReportParameter) From {
            New Microsoft.Reporting.WinForms.ReportParameter("par_Articolo", Trim(cl.sqlScalar_str("SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'")) & " - " & strDescrizione),
            New Microsoft.Reporting.WinForms.ReportParameter("par_QtaDaProdurre", CStr(intQtaDaProdurre)),
            New Microsoft.Reporting.WinForms.ReportParameter("par_TotCostiArticoli", Format(decTotCostiArticoli, strFormato)),
            New Microsoft.Reporting.WinForms.ReportParameter("par_TotCostiAggiuntivi", Format(decTotCostiAggiuntivi, strFormato)),
            New Microsoft.Reporting.WinForms.ReportParameter("par_TotImportoNC", Format(decTotImportoNC, strFormato)),
            New Microsoft.Reporting.WinForms.ReportParameter("par_TotQtaRichiesta", FormatNumber(sngQtaRichiesta, SQL_intNumDecQta)),
            New Microsoft.Reporting.WinForms.ReportParameter("par_TotQtaDisponibile", FormatNumber(sngQtaDisponibile, SQL_intNumDecQta)),
            New Microsoft.Reporting.WinForms.ReportParameter("par_TotQtaDaOrdinare", FormatNumber(sngQtaDaOrdinare, SQL_intNumDecQta))}

        ' The name "DSDistinta" must match the dataset name defined in the report for dt to be
        ' bound to it.
        CaricaReport(rptDistinta, "rptDistintaProduzione", "DSDistinta", dt, parametri)
    End Sub

End Class
