Imports Microsoft.Reporting.WinForms

Public Class StampaContratto

    ''' <summary>
    ''' Contract key read by the Load handler, so the caller must set it before the form is shown;
    ''' left at 0, the query matches whatever row has IDContratto 0.
    ''' </summary>
    Public intIDContratto As Integer

    Private WithEvents rptContrattoCompravendita As ReportViewer

    ''' <summary>
    ''' Builds the whole report in one pass: it fetches the contract row, turns its flags into text,
    ''' creates and docks the viewer, then adds company data and formatting as report parameters.
    ''' </summary>
    Private Sub StampaContratto_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DisposeMe()
        Icon = IconaProgramma()

        Dim strNameFileRPT As String = "rptContrattiVeicolo.rdlc"

        Dim objListParam As New List(Of ReportParameter)

        Dim sSQL As String
        sSQL = "SELECT * FROM TabContrattiCompravendita WHERE IDContratto = '" & intIDContratto & "'"

        Dim aDS As New DataSet
        aDS = cl._DataSet(sSQL, "TabContrattiCompravendita")

        Dim varInGaranzia As Boolean
        Dim varIncludiCliente As Boolean

        ' With several rows, each row adds its own title parameter and the last row's warranty
        ' flags win; with no rows, no title is added and both flags stay False, so the report
        ' shows "NO".
        For x As Integer = 0 To aDS.Tables(0).Rows.Count - 1
            Dim Sel As String = aDS.Tables(0).Rows(x).Item("TipoContratto").ToString()


            ' A contract type outside these four adds no par_TipoContratto at all.
            Select Case Sel
                Case "Vendita"
                    objListParam.Add(New ReportParameter("par_TipoContratto", "CONTRATTO DI VENDITA"))
                Case "Acquisto"
                    objListParam.Add(New ReportParameter("par_TipoContratto", "CONTRATTO DI ACQUISTO"))
                Case "Permuta"
                    objListParam.Add(New ReportParameter("par_TipoContratto", "CONTRATTO DI PERMUTA"))
                Case "Conto vendita"
                    objListParam.Add(New ReportParameter("par_TipoContratto", "CONTRATTO DI CONTO VENDITA"))
                Case Else
            End Select

            varInGaranzia = CBool(aDS.Tables(0).Rows(x).Item("InGaranzia"))
            varIncludiCliente = CBool(aDS.Tables(0).Rows(x).Item("ProlungaGaranzia"))

        Next

        Dim DaInGaranzia As String
        If varInGaranzia = True Then
            DaInGaranzia = "SI"
        Else
            DaInGaranzia = "NO"
        End If


        Dim DaCalcolaMargine As String
        If varIncludiCliente = True Then
            DaCalcolaMargine = "SI"
        Else
            DaCalcolaMargine = "NO"
        End If


        ' Points the designer binding source at the freshly loaded DataSet instead of DataSet1, so
        ' the report reads the rows fetched above.
        TabContrattiCompravenditaBindingSource.DataSource = aDS
        TabContrattiCompravenditaBindingSource.DataMember = "TabContrattiCompravendita"


        Dim rptSource As New ReportDataSource
        rptContrattoCompravendita = New ReportViewer
        rptContrattoCompravendita.Dock = DockStyle.Fill
        ' This name must match the dataset name declared inside the rdlc, or the local report
        ' cannot bind its data.
        rptSource.Name = "DsContrattiVeicolo"
        rptSource.Value = TabContrattiCompravenditaBindingSource
        rptContrattoCompravendita.LocalReport.DataSources.Add(rptSource)

        rptContrattoCompravendita.LocalReport.ReportEmbeddedResource = Nothing

        rptContrattoCompravendita.Location = New System.Drawing.Point(0, 0)
        rptContrattoCompravendita.Name = "rptFattura"
        rptContrattoCompravendita.Size = New System.Drawing.Size(782, 533)
        rptContrattoCompravendita.TabIndex = 2
        ' Resolves as assembly name plus file name; for an assembly called ObveVik this is
        ' "ObveVik.rptContrattiVeicolo.rdlc".
        rptContrattoCompravendita.LocalReport.ReportEmbeddedResource = My.Application.Info.AssemblyName & "." & strNameFileRPT

        ' Required so the local report may load the logo from the file path passed in
        ' par_PathFileLogo.
        rptContrattoCompravendita.LocalReport.EnableExternalImages = True
        rptContrattoCompravendita.SetDisplayMode(DisplayMode.PrintLayout)

        panReport.Controls.Add(rptContrattoCompravendita)


        Dim aDSAZIENDA As DataSet = ModSQL_TabAZIENDA.DSAziendaCorrente
        Dim strDenominazione As String
        Dim strPathLogo As String

        ' When several company rows exist, the last one sets the name and logo path.
        For x As Integer = 0 To aDSAZIENDA.Tables(0).Rows.Count - 1
            strDenominazione = Trim(aDSAZIENDA.Tables(0).Rows(x).Item("Denominazione"))


            ' The logo path comes from RecuperPathLogo for "Locale" and from the row's
            ' PathFileLogo column for "NoCopia"; any other value leaves it unassigned.
            If _tipologiaPathLogo() = "Locale" Then
                strPathLogo = RecuperPathLogo()

            ElseIf _tipologiaPathLogo() = "NoCopia" Then
                If Convert.ToString(aDSAZIENDA.Tables(0).Rows(x).Item("PathFileLogo")).Trim() Is Nothing Then
                    strPathLogo = ""
                Else
                    strPathLogo = Convert.ToString(aDSAZIENDA.Tables(0).Rows(x).Item("PathFileLogo")).Trim()
                End If
            End If

        Next

        Dim DatiAzienda As String = RecuperaDatiAzienda(intIDAziendaCorrente, 0)
        objListParam.Add(New ReportParameter("par_DatiAzienda", Trim(DatiAzienda)))
        objListParam.Add(New ReportParameter("par_Denominazione", Trim(strDenominazione)))
        objListParam.Add(New ReportParameter("par_PathFileLogo", strPathLogo))

        Dim strRicavaFormattazioneNumeroIVA As String
        ' The number format for totals is derived from the configured document decimals and the
        ' currency type.
        strRicavaFormattazioneNumeroIVA = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta)

        objListParam.Add(New ReportParameter("par_FormattaTotali", strRicavaFormattazioneNumeroIVA))
        objListParam.Add(New ReportParameter("par_InGaranzia", DaInGaranzia))
        objListParam.Add(New ReportParameter("par_ProlungaGaranzia", DaCalcolaMargine))

        ' Must follow the assignment of ReportEmbeddedResource, because parameters are checked
        ' against the loaded report definition.
        rptContrattoCompravendita.LocalReport.SetParameters(objListParam)

        '' aggiorna report
        rptContrattoCompravendita.RefreshReport()

        DisposeMe()

    End Sub

    ''' <summary>
    ''' Forces a full garbage collection, waits for pending finalizers and then stops this form's
    ''' own finalizer from running; Load calls it both before and after building the report.
    ''' </summary>
    Sub DisposeMe()

        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.SuppressFinalize(Me)

    End Sub

End Class
