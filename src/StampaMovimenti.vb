''' <summary>
''' Renders the warehouse movement report from a dataset the caller has already filtered, with
''' quantity and amount totals computed by the caller and passed in. StampaMovimentiMagazzino picks
''' the report variant with or without notes and points the form's binding source at the caller's
''' "MovimentazioneArticoli" table. It then loads that report, sets parameters and refreshes,
''' keeping the Attendere form and a wait cursor up meanwhile. Any exception ends the call after the
''' wait form is closed and the cursor restored.
''' </summary>
Public Class StampaMovimenti
    Private Sub StampaMovimenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Public Sub StampaMovimentiMagazzino(DSFiltraMovimenti As DataSet, PrzIvati As Boolean, valQtaCaricataAcquistata As Decimal,
                                        valQtaScaricataVenduta As Decimal,
                                       valQtaCaricataPerSpostamento As Decimal, valQtaScaricataPerSpostamento As Decimal, valQtaCaricataPerRettifica As Decimal,
                                       valQtaScaricataPerRettifica As Decimal, valImpTotVenduto As Decimal, valImpTotAcquistato As Decimal,
                                       valImpTotVendutoIvato As Decimal, valImpTotAcquistatoIvato As Decimal, bitStampaNota As Boolean)
        Try

            Me.Cursor = Cursors.WaitCursor
            Attendere.Show()

            Dim NomeReport As String 'percorso file RDLC
            Dim rd As New Microsoft.Reporting.WinForms.ReportDataSource

            ' Quantities go in as plain numbers converted to text. Amounts are preformatted here
            ' with two decimals in the currency format from RicavaFormattazioneNumeri, so the
            ' report prints those strings as given.
            Dim ListParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_QtaCaricataAcquistata", valQtaCaricataAcquistata))
            ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_QtaScaricataVenduta", valQtaScaricataVenduta))
            ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_QtaCaricataPerSpostamento", valQtaCaricataPerSpostamento))
            ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_QtaScaricataPerSpostamento", valQtaScaricataPerSpostamento))
            ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_QtaCaricataPerRettifica", valQtaCaricataPerRettifica))
            ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_QtaScaricataPerRettifica", valQtaScaricataPerRettifica))
            ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_ImpTotVenduto", Format(valImpTotVenduto, RicavaFormattazioneNumeri(2, _TipoValuta))))
            ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_ImpTotAcquistato", Format(valImpTotAcquistato, RicavaFormattazioneNumeri(2, _TipoValuta))))

            ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_ImpTotVendutoIvato", Format(valImpTotVendutoIvato, RicavaFormattazioneNumeri(2, _TipoValuta))))
            ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_ImpTotAcquistatoIvato", Format(valImpTotAcquistatoIvato, RicavaFormattazioneNumeri(2, _TipoValuta))))


            ' These are format strings for the report's own columns: prices use SQL_intNumDecPrz
            ' decimals, while totals use a fixed two.
            ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_FormattaPrezzo", RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta())))
            ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_FormattaTotali", RicavaFormattazioneNumeri(2, _TipoValuta())))
            ListParam.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_PrzIvati", PrzIvati))

            ' With bitStampaNota True the resource becomes "ObveVik.rptMovimenti2.rdlc". Otherwise
            ' it is rptMovimenti1, the same one the designer loads.
            If bitStampaNota = True Then
                NomeReport = "rptMovimenti2.rdlc"
            Else
                NomeReport = "rptMovimenti1.rdlc"
            End If

            MovimentazioneArticoliBindingSource.DataSource = DSFiltraMovimenti
            MovimentazioneArticoliBindingSource.DataMember = "MovimentazioneArticoli"

            ' The definition must be loaded before SetParameters below, because parameters are
            ' matched against the names the loaded report declares.
            Me.rptStampMovimenti.LocalReport.ReportEmbeddedResource = "ObveVik." & NomeReport
            Me.rptStampMovimenti.LocalReport.EnableExternalImages = True
            Me.rptStampMovimenti.PrinterSettings.DefaultPageSettings.Landscape = True

            Me.rptStampMovimenti.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            rptStampMovimenti.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            rptStampMovimenti.ZoomPercent = 100
            Me.rptStampMovimenti.Dock = DockStyle.Fill
            Me.rptStampMovimenti.Name = "MovimentazioneArticoli"

            ' rd is bound to the same binding source as the designer's "DSMovimenti" source, so
            ' both read the caller's table.
            rd.Value = Me.MovimentazioneArticoliBindingSource
            Me.rptStampMovimenti.LocalReport.DataSources.Add(rd)
            Me.rptStampMovimenti.Name = "rptStampMovimenti"

            Me.rptStampMovimenti.LocalReport.SetParameters(ListParam)
            Me.rptStampMovimenti.RefreshReport()

            Me.Cursor = Cursors.Default
            Attendere.Close()

        Catch ex As Exception
            ' The wait form is closed only if VerificaFormAperto reports it open, then the cursor
            ' is restored. The exception is not rethrown.
            If VerificaFormAperto("Attendere") = True Then Attendere.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
End Class
