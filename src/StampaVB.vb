Imports Microsoft.Reporting.WinForms

''' <summary>
''' Previews an over-the-counter sale document and lets the user toggle VAT-inclusive prices and the
''' layout. Stampa_VB is the only loader: callers pass the document id, and the check box and
''' refresh button call it again with the stored id and refreshPrint set to 1. The first call takes
''' the layout from a saved setting, and later calls take it from the combo box.
''' </summary>
Public Class StampaVB


    Dim intIDDoc As Integer

    Private Sub StampaVB_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        DisposeMe()

    End Sub

    Private Sub StampaVB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()

    End Sub

    ''' <summary>
    ''' Forces a collection, waits for pending finalizers, removes this form from finalization, then
    ''' collects again to reclaim what the finalizers released.
    ''' </summary>
    Sub DisposeMe()
        ' pulisce le risorse
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.SuppressFinalize(Me) ' il distruttore ormai non serve
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Both handlers reload the preview for the stored document with the current check box state.
    ''' </summary>
    Private Sub opzStampaPrzIvati_CheckedChanged(sender As Object, e As EventArgs) Handles opzStampaPrzIvati.CheckedChanged

        Dim bitStampaPrzIvati As Boolean
        If opzStampaPrzIvati.Checked = False Then
            bitStampaPrzIvati = False
        Else
            bitStampaPrzIvati = True
        End If
        Dim intRefresh As Integer = 1 ' entro in refresh perchè devo aggiornare la stampa

        Stampa_VB(intIDDoc, bitStampaPrzIvati, intRefresh)

    End Sub
    Private Sub btnRefreshReport_Click(sender As Object, e As EventArgs) Handles btnRefreshReport.Click
        Dim bitStampaPrzIvati As Boolean
        If opzStampaPrzIvati.Checked = False Then
            bitStampaPrzIvati = False
        Else
            bitStampaPrzIvati = True
        End If
        Dim intRefresh As Integer = 1 ' entro in refresh perchè devo aggiornare la stampa

        Stampa_VB(intIDDoc, bitStampaPrzIvati, intRefresh)

    End Sub
    Sub Stampa_VB(ByVal intIDFattura As Integer, ByVal bitStampaPrzIvati As Boolean, Optional refreshPrint As Integer = 0)

        Dim readLayout As String
        ' A stored WithImage or GridOnly selects the matching combo entry; any other value leaves
        ' the combo unchanged and still goes to the report as it is.
        If refreshPrint = 0 Then
            readLayout = _VisStatoCampoTesto("LayoutPrintMode", "")
            If readLayout = "WithImage" Then
                cmbLayoutPrint.SelectedIndex = 0
            ElseIf readLayout = "GridOnly" Then
                cmbLayoutPrint.SelectedIndex = 1
            End If
        Else
            ' Index 0 gives WithImage; any other index, including -1 when nothing is selected,
            ' gives GridOnly.
            If cmbLayoutPrint.SelectedIndex = 0 Then
                readLayout = "WithImage"
            Else
                readLayout = "GridOnly"
            End If
        End If

        ' Must come before the check box is set, because a change of Checked raises
        ' CheckedChanged, which calls Stampa_VB again with this id. That inner call finds the box
        ' already matching, so it does not recurse, and this call then renders once more.
        intIDDoc = intIDFattura
        opzStampaPrzIvati.Checked = bitStampaPrzIvati

        Dim CmdParametriReportFatture As New Object
        CmdParametriReportFatture = New Object
        CmdParametriReportFatture = Parametri_StampaVBanco(intIDDoc, bitStampaPrzIvati)

        DTRigheDocumentoBindingSource.DataSource = DSDettaglioDoc(intIDDoc)
        DTRigheDocumentoBindingSource.DataMember = "TabDocumenti_Dettaglio"

        rptVenditaBanco.LocalReport.ReportEmbeddedResource = My.Application.Info.AssemblyName & ".StampaVenditaBanco.rdlc"
        rptVenditaBanco.LocalReport.EnableExternalImages = True

        ' recupero i parametri per la formattazione dei numeri
        CmdParametriReportFatture.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_FormattaPrezzo", RicavaFormattazioneNumeri(SQL_intNumDecPrz(), _TipoValuta)))
        CmdParametriReportFatture.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_FormattaTotali", RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta)))

        ' parametro per gestire il layout del report
        CmdParametriReportFatture.Add(New Microsoft.Reporting.WinForms.ReportParameter("par_LayoutMode", readLayout))

        rptVenditaBanco.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

        Dim repo As LocalReport
        repo = rptVenditaBanco.LocalReport
        repo.SetParameters(CmdParametriReportFatture)

        rptVenditaBanco.Visible = True

        rptVenditaBanco.RefreshReport()

    End Sub


End Class
