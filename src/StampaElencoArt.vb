Imports Microsoft.Reporting.WinForms

Public Class StampaElencoArt
    Private Sub StampaElencoArt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'report
        Icon = IconaProgramma()
        ' Renders the report when the form loads; dh refreshes it again once the data and totals
        ' are bound.
        rptElencoArticoli.RefreshReport()
    End Sub

    ''' <summary>
    ''' The totals arrive as preformatted strings and are passed to the report unchanged as
    ''' parameters, while the dataset's ARTICOLI table feeds the report's DataSet1 source through
    ''' ARTICOLIBindingSource.
    ''' </summary>
    Public Sub dh(espStampaArt As DataSet,
                  ByVal valTotQtaDisponibile As String,
                  ByVal TotValoreUnitario As String,
                  ByVal TotValoreTotale As String)
        Try
            'REPORT
            Dim rptDatasources As New List(Of ReportParameter)()
            rptDatasources.Add(New ReportParameter("parTotQtaDisponibile", valTotQtaDisponibile))
            rptDatasources.Add(New ReportParameter("parTotValoreUnitario", TotValoreUnitario))
            rptDatasources.Add(New ReportParameter("parTotValoreTotale", TotValoreTotale))

            ARTICOLIBindingSource.DataSource = espStampaArt
            ' The DataMember is set again after the DataSource so the binding resolves the
            ' ARTICOLI table of this dataset.
            ARTICOLIBindingSource.DataMember = "ARTICOLI"
            rptElencoArticoli.LocalReport.SetParameters(rptDatasources)

            'report
            rptElencoArticoli.RefreshReport()
        Catch ex As Exception
            ' The exception is not rethrown, and Finally repeats this cleanup, so the
            ' VerificaFormAperto check keeps Attendere from being closed twice.
            If VerificaFormAperto("Attendere") = True Then
                Attendere.Close()
            End If
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally also runs on success, so Attendere is always closed and the cursor reset
            ' once the report is refreshed.
            If VerificaFormAperto("Attendere") = True Then
                Attendere.Close()
            End If
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
