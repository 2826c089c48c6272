Imports System.IO
Imports Microsoft.Reporting.WinForms

Public Class SePDF_Contratti

    Private WithEvents rptContrattoCompravendita As ReportViewer

    ''' <summary>
    ''' ID of the contract to export. The caller must set it before Conferma runs, because the query
    ''' selects the row by this value.
    ''' </summary>
    Public intIDContratto As Integer
    Private CreazionePdfInError As Boolean

    ''' <summary>
    ''' Holds the base folder. Conferma appends strCartellDoc to it in a local path, and the
    ''' write and Process.Start use that local path.
    ''' </summary>
    Private strPercorsoDefaultPdf As String
    Private strCartellDoc As String


    ''' <summary>
    ''' Forces a full collection and waits for pending finalizers. It neither closes nor disposes
    ''' the form.
    ''' </summary>
    Public Sub DisposeMe()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.SuppressFinalize(Me)
    End Sub


    Private Sub SePDF_Contratti_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = VariabiliGlobali.IconaProgramma()

        Percorso_Nome_PDF = Nothing
        ' Starts from the trimmed configured PDF path.
        strPercorsoDefaultPdf = Trim(_PathFilePDF())
        strCartellDoc = "\Contratti"

        ' The text box is filled only when a path is configured. Otherwise it stays empty, and
        ' Conferma stops at its first check.
        If Len2(strPercorsoDefaultPdf) <> 0 Then
            txtPercorsoPDF.Text = strPercorsoDefaultPdf & strCartellDoc
        End If

    End Sub


    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        GC.Collect()
        Me.Close()
    End Sub


    Private Sub btnModificaPathPDF_Click(sender As Object, e As EventArgs) Handles btnModificaPathPDF.Click

        Dim FolderBrowserDialog1 As New FolderBrowserDialog

        FolderBrowserDialog1.Description = "Imposta il percorso dei file PDF in: "

        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then

            strPercorsoDefaultPdf = FolderBrowserDialog1.SelectedPath
            txtPercorsoPDF.Text = strPercorsoDefaultPdf & strCartellDoc

        End If

    End Sub


    Private Sub btnConferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click

        ' Reset on every press. The Catch in Conferma sets it to True when the file cannot be
        ' written.
        CreazionePdfInError = False

        Conferma()

    End Sub


    Public Sub Conferma()

        '----------------------------------------------------------

        If Len2(txtPercorsoPDF.Text) = 0 Then
            ' Nothing is queried or rendered without a target path.
            MessageBox.Show("Inserire il percorso!")
            Exit Sub
        End If

        'Percorso Definitivo

        Dim strPercorsoPdf As String

        If Not System.IO.Directory.Exists(strPercorsoDefaultPdf & strCartellDoc) Then

            ' CreateDirectory also builds any missing parent folders. Both branches then append
            ' the subfolder, so the local path ends up holding the same full path either way.
            System.IO.Directory.CreateDirectory(strPercorsoDefaultPdf & strCartellDoc)
            strPercorsoPdf = strPercorsoDefaultPdf & strCartellDoc

        Else

            strPercorsoPdf = strPercorsoDefaultPdf & strCartellDoc

        End If

        '----------------------------------------------------------

        Dim CartellaReport As String = "rptContrattiVeicolo.rdlc" 'Nome file rdlc

        ' All report parameters are gathered here and handed to the report in one SetParameters
        ' call before rendering.
        Dim ListaDeiParametri As New List(Of ReportParameter)()

        '========================

        Dim SqlWhere As String = "SELECT * FROM TabContrattiCompravendita WHERE IDContratto = '" & intIDContratto & "'"

        Dim dscnt As New DataSet
        ' Loads the contract rows for intIDContratto. The same DataSet later feeds the report
        ' through the binding source.
        dscnt = cl._DataSet(SqlWhere, "TabContrattiCompravendita")

        '--------------------------------

        Dim NumeroContratto As String
        ' If no row matches, the strings stay Nothing and both flags stay False. The report then
        ' gets "NO" twice and no par_TipoContratto.
        Dim DataContratto As String
        Dim TipoContratto As String
        Dim InGaranzia As Boolean
        Dim StrInGaranzia As String
        Dim ProlungaGaranzia As Boolean
        Dim StrProlungaGaranzia As String

        ' Each row overwrites the values read from the row before it, so the last row decides the
        ' number, date, type and flags.
        For I = 0 To dscnt.Tables(0).Rows.Count - 1

            NumeroContratto = dscnt.Tables(0).Rows(I).Item("NumContratto").ToString
            TipoContratto = dscnt.Tables(0).Rows(I).Item("TipoContratto").ToString
            ' Slashes in the contract date become underscores so the date can be part of the PDF
            ' file name.
            DataContratto = Replace((dscnt.Tables(0).Rows(I).Item("DataStipulaContratto")), "/", "_")

            Select Case TipoContratto
                Case "Vendita"
                    ListaDeiParametri.Add(New ReportParameter("par_TipoContratto", "CONTRATTO DI VENDITA"))
                Case "Acquisto"
                    ListaDeiParametri.Add(New ReportParameter("par_TipoContratto", "CONTRATTO DI ACQUISTO"))
                Case "Permuta"
                    ListaDeiParametri.Add(New ReportParameter("par_TipoContratto", "CONTRATTO DI PERMUTA"))
                Case "Conto vendita"
                    ListaDeiParametri.Add(New ReportParameter("par_TipoContratto", "CONTRATTO DI CONTO VENDITA"))
            End Select

            InGaranzia = CBool(dscnt.Tables(0).Rows(I).Item("InGaranzia"))
            ProlungaGaranzia = CBool(dscnt.Tables(0).Rows(I).Item("ProlungaGaranzia"))

        Next


        If InGaranzia = True Then
            StrInGaranzia = "SI"
        Else
            StrInGaranzia = "NO"
        End If

        If ProlungaGaranzia = True Then
            StrProlungaGaranzia = "SI"
        Else
            StrProlungaGaranzia = "NO"
        End If


        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim fileNameExtension As String = Nothing
        Dim streams As String() = Nothing
        Dim warnings As Warning() = Nothing

        ' Rebinds the form's binding source to the freshly loaded DataSet, so the report reads
        ' only the rows of this contract.
        TabContrattiCompravenditaBindingSource.DataSource = dscnt
        TabContrattiCompravenditaBindingSource.DataMember = "TabContrattiCompravendita"

        Dim rds As New ReportDataSource()
        ' A new viewer is created on every call. It is never added to the form and serves only to
        ' render the PDF before it is disposed at the end.
        rptContrattoCompravendita = New Microsoft.Reporting.WinForms.ReportViewer
        rptContrattoCompravendita.Dock = DockStyle.Fill

        ' This name must match the dataset name declared inside the rdlc, or the report finds no
        ' data.
        rds.Name = "DsContrattiVeicolo"
        rds.Value = TabContrattiCompravenditaBindingSource
        rptContrattoCompravendita.LocalReport.DataSources.Add(rds)
        rptContrattoCompravendita.LocalReport.ReportEmbeddedResource = Nothing
        rptContrattoCompravendita.Location = New System.Drawing.Point(0, 0)
        rptContrattoCompravendita.Name = "rptFattura"
        rptContrattoCompravendita.Size = New System.Drawing.Size(782, 533)
        rptContrattoCompravendita.TabIndex = 2

        ' The report is loaded from the resources embedded in the assembly, for example "<assembly
        ' name>.rptContrattiVeicolo.rdlc".
        rptContrattoCompravendita.LocalReport.ReportEmbeddedResource = My.Application.Info.AssemblyName & "." & CartellaReport
        ' Needed so the report can show the logo from the file path passed in par_PathFileLogo.
        rptContrattoCompravendita.LocalReport.EnableExternalImages = True


        '-----------------------------------------------------------------------------
        '****** inserimento dell'anagrafe fissata nella tabella Azienda ***********

        Dim dsAzienda As DataSet
        dsAzienda = ModSQL_TabAZIENDA.DSAziendaCorrente()

        Dim Denominazione As String
        Dim PathFileLogo As String

        ' The company name and logo path come from the last row returned for the current company.
        For I = 0 To dsAzienda.Tables(0).Rows.Count - 1

            Denominazione = Trim(dsAzienda.Tables(0).Rows(I).Item("Denominazione"))

            ' The logo setting chooses the source of the logo path. "Locale" uses RecuperPathLogo,
            ' and "NoCopia" uses the path stored in the company row.
            If _tipologiaPathLogo() = "Locale" Then

                PathFileLogo = RecuperPathLogo()

            ElseIf _tipologiaPathLogo() = "NoCopia" Then

                If System.Convert.ToString(dsAzienda.Tables(0).Rows(I).Item("PathFileLogo")).Trim() Is Nothing Then

                    PathFileLogo = ""

                Else

                    PathFileLogo = System.Convert.ToString(dsAzienda.Tables(0).Rows(I).Item("PathFileLogo")).Trim

                End If

            End If

        Next

        '******************************************************************************

        Dim DatiAzienda As String

        DatiAzienda = ModuloFunzioniStampe.RecuperaDatiAzienda(intIDAziendaCorrente, 0)

        ListaDeiParametri.Add(New ReportParameter("par_DatiAzienda", Trim(DatiAzienda)))


        ListaDeiParametri.Add(New ReportParameter("par_Denominazione", Trim(Denominazione)))
        ListaDeiParametri.Add(New ReportParameter("par_PathFileLogo", PathFileLogo))
        ListaDeiParametri.Add(New ReportParameter("par_FormattaTotali", RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta())))

        ListaDeiParametri.Add(New ReportParameter("par_InGaranzia", StrInGaranzia))
        ListaDeiParametri.Add(New ReportParameter("par_ProlungaGaranzia", StrProlungaGaranzia))

        ' Parameters must be set before Render.
        rptContrattoCompravendita.LocalReport.SetParameters(ListaDeiParametri)

        Try
        ' Rendering runs outside the Try below, so a report error does not reach the "file already open"
        ' message below.
        Dim bytes As Byte() = rptContrattoCompravendita.LocalReport.Render("PDF", Nothing, mimeType, encoding, fileNameExtension, streams, warnings)

        ' The file name follows the pattern Contratto_<type>_Num<number>-del-<date>.pdf. Type
        ' "Permuta" with number 7, for example, gives Contratto_Permuta_Num7-del-<date with
        ' underscores>.pdf.
        Try
            'Esporta PDF
            System.IO.File.WriteAllBytes(strPercorsoPdf & "\" & "Contratto_" & TipoContratto & "_Num" & NumeroContratto & "-del-" & DataContratto & ".pdf", bytes)

            MessageBox.Show(" Il file pdf è stato Creato in " & ControlChars.NewLine &
                        strPercorsoPdf)

            If Not System.IO.Directory.Exists(strPercorsoPdf) Then
                System.IO.Directory.CreateDirectory(strPercorsoPdf)
            End If

            'Apre il percorso
            System.Diagnostics.Process.Start(strPercorsoPdf)

        Catch ex As Exception
            ' Every failure in this block shows the same message, whatever its cause.
            MessageBox.Show("Il PDF non è stato creato, probabilmente il file è già aperto." & vbNewLine &
                            "Chiudere il documento e riprovare.", "Attenzione!",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            CreazionePdfInError = True
        End Try


        'Pulizia documentalmente
        rptContrattoCompravendita.RefreshReport()
        Finally
        ' The viewer is cleared and disposed after every export, whether the write succeeded or
        ' failed.
        rptContrattoCompravendita.Clear()
        rptContrattoCompravendita.Dispose()
        End Try

    End Sub
End Class
