Imports Microsoft.Reporting.WinForms

''' <summary>
''' Shows a receipt preview for one document and sends it to the print dialog. StampaPos binds the
''' parameters and detail rows to the embedded POS report and starts rendering, and the
''' RenderingComplete handler then opens the print dialog.
''' </summary>
Public Class provaStampaPOS


    Dim intIDDoc As Integer
    Dim bitStampato As Boolean


    Private Sub provaStampaPOS_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close releases the viewer, binding source and data set straight away.
        Me.Dispose()

    End Sub

    Private Sub provaStampaPOS_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = IconaProgramma()
        Me.Icon = IconaProgramma()
    End Sub
    Sub StampaPos(ByVal intIDFattura As Integer, ByVal bitStampaPrzIvati As Boolean)

        intIDDoc = intIDFattura
        bitStampato = False
        Dim CmdParametriReportFatture As New Object
        CmdParametriReportFatture = New Object
        CmdParametriReportFatture = Parametri_StampaVBancoSuPOS(intIDDoc, bitStampaPrzIvati)

        DTRigheDocumentoBindingSource.DataSource = DSDettaglioDoc(intIDDoc)
        DTRigheDocumentoBindingSource.DataMember = "TabDocumenti_Dettaglio"

        ' The resource name starts with the assembly name, so the report file must be embedded
        ' under that root.
        rptStampaPOS.LocalReport.ReportEmbeddedResource = My.Application.Info.AssemblyName & ".rptStampaSuPOS.rdlc"
        rptStampaPOS.LocalReport.EnableExternalImages = True


        Dim repo As LocalReport
        repo = rptStampaPOS.LocalReport
        repo.SetParameters(CmdParametriReportFatture)
        rptStampaPOS.RefreshReport()
    End Sub


    ''' <summary>
    ''' Runs after each render; the first successful render of each StampaPos call opens the print
    ''' dialog, and exceptions from the dialog are caught and shown to the user.
    ''' </summary>
    Private Sub rptStampaPOS_RenderingComplete(sender As Object, e As RenderingCompleteEventArgs) Handles rptStampaPOS.RenderingComplete
        If e.Exception IsNot Nothing OrElse bitStampato Then Exit Sub
        bitStampato = True
        Try
            rptStampaPOS.PrintDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
