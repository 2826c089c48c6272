Imports System.IO
Imports System.Text
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports Microsoft.Reporting.WinForms
Imports System
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing
Imports System.Math
Imports System.Data

''' <summary>
''' Prints one or more stored documents through local report templates without showing a preview. A
''' caller first passes the document type, the selected document ids, a lot-date flag and a type
''' code to Inizializzaoform, which fills the printer list and shows only the options that apply.
''' The print button then calls Run once per id. Run picks a template and its parameters from the
''' type and settings, renders every page to an EMF file through Export and CreateStream, and Print
''' sends those pages to the chosen printer one per PrintPage event. The page streams and the page
''' index are fields shared by these steps, so for each document the order must be: render, reset
''' the index, print, then close the streams; after that the document row is flagged as printed.
''' </summary>
Public Class SelStampante
    ''' <summary>
    ''' Index of the next page stream PrintPage will draw; Run resets it to zero before each print
    ''' job.
    ''' </summary>
    Private m_currentPageIndex As Integer
    ''' <summary>
    ''' One stream per rendered page, in page order, filled by CreateStream during a render and
    ''' released by Dispose; PrintPage reads from it and Print checks its count.
    ''' </summary>
    Private m_streams As IList(Of Stream)
    ''' <summary>
    ''' False when the last Print call found no printer with the given name.
    ''' </summary>
    Private m_stampaInviata As Boolean
    ''' <summary>
    ''' Folder where rendered page files are written; CreateStream creates it when it is missing.
    ''' </summary>
    Public pathCartellaReport As String = My.Application.Info.DirectoryPath & "\Report"

    ''' <summary>
    ''' Ids of the documents to print, set by Inizializzaoform; btnStampa_Click converts each item
    ''' to an unsigned 32-bit value before using it.
    ''' </summary>
    Private CollectionDocSelect As New Collection
    ''' <summary>
    ''' Numeric document type that decides the visible options, the detail data bound to the report
    ''' and the template chosen in Run.
    ''' </summary>
    Private intTipoDocumento As Integer
    ''' <summary>
    ''' Passed unchanged to the parameter builders in Run.
    ''' </summary>
    Private intDataProdLottoUgualeDataDoc As Integer
    ''' <summary>
    ''' Template file name for the current Run; being a field, it keeps the previous document's
    ''' value whenever no branch in Run assigns it.
    ''' </summary>
    Private NomeFIleReport As String
    ''' <summary>
    ''' Type code; the value "DocOrdineLavoro" hides the price and payment options and selects the
    ''' work order branch of type 16 in Run.
    ''' </summary>
    Private _strCodTipoDoc As String

    Private Sub SelStampante_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Replaces the designer icon with the program-wide icon each time the form loads.
        Me.Icon = VariabiliGlobali.IconaProgramma
    End Sub

    ''' <summary>
    ''' Must be called before the form is used: it stores the selection and type that
    ''' btnStampa_Click and Run read, and configures the controls. The header and VAT-total options
    ''' start hidden and unchecked, and only types 5 and 6 can show them.
    ''' </summary>
    Public Sub Inizializzaoform(intTipODoc As Integer, CollDocSelct As Collection, _intDataProdLottoUgualeDataDoc As Integer, strCodTipoDoc As String)

        intDataProdLottoUgualeDataDoc = _intDataProdLottoUgualeDataDoc
        _strCodTipoDoc = strCodTipoDoc

        CollectionDocSelect = CollDocSelct
        intTipoDocumento = intTipODoc

        opzNascondiIntestazioneAzienda.Visible = False
        opzNascondiTotaliIvati.Visible = False
        opzNascondiIntestazioneAzienda.Checked = False
        opzNascondiTotaliIvati.Checked = False

        ' Work orders print neither VAT-inclusive prices nor invoice payments, so those options
        ' are hidden.
        If _strCodTipoDoc = "DocOrdineLavoro" Then
            opzPrezziIvati.Visible = False
            opzStampaPagamentiAggiornati.Visible = False
            opzStampaPagPrimaRegistrazione.Visible = False
        End If

        'add the local printers
        Dim oDoc As System.Drawing.Printing.PrintDocument
        Dim StampPredefinita As String

        ' A new PrintDocument starts out on the system default printer, so its printer name is the
        ' default one.
        oDoc = New System.Drawing.Printing.PrintDocument
        StampPredefinita = oDoc.PrinterSettings.PrinterName

        txtStampPredef.Text = StampPredefinita
        Dim PrinterName As String
        ' Selecting the default inside the loop raises SelectedIndexChanged, which copies the same
        ' name into txtStampPredef; if the default is not among the installed printers, no item is
        ' selected and the text box keeps the default name.
        For Each PrinterName In Drawing.Printing.PrinterSettings.InstalledPrinters
            cmbStampanti.Items.Add(PrinterName)
            If PrinterName = StampPredefinita Then cmbStampanti.SelectedIndex = cmbStampanti.Items.IndexOf(PrinterName)
        Next

        ' The layout combo is used only for types 1 and 14 and stays hidden for all others.
        Me.cmbTipoDiReport.Items.Clear()
        Me.cmbTipoDiReport.Visible = False
        lblTipoReport.Visible = False

        Select Case intTipoDocumento

            Case 1, 14
                Me.cmbTipoDiReport.Visible = True
                lblTipoReport.Visible = True

                Me.cmbTipoDiReport.Items.Clear()
                cmbTipoDiReport.Items.Add("DDT Classico senza Prezzi")
                cmbTipoDiReport.Items.Add("DDT con Prezzi")
                ' The combo is a drop-down list, so setting Text to an existing item selects it;
                ' Run compares this text with the two item strings to choose the template.
                Me.cmbTipoDiReport.Text = "DDT Classico senza Prezzi"

            Case 5

                ' Both options appear when either setting is on, and each checkbox mirrors its own
                ' setting. For example, a header setting of True and a totals setting of False
                ' shows both boxes with only the header box checked.
                If _MostrabitVisIntestazioneAziendaInOrdiniV() = True Or _MostraTotIvatiInOrdiniV() = True Then
                    Me.opzNascondiIntestazioneAzienda.Visible = True
                    Me.opzNascondiTotaliIvati.Visible = True
                    opzNascondiIntestazioneAzienda.Checked = _MostrabitVisIntestazioneAziendaInOrdiniV()
                    opzNascondiTotaliIvati.Checked = _MostraTotIvatiInOrdiniV()
                Else
                    Me.opzNascondiIntestazioneAzienda.Visible = False
                    Me.opzNascondiTotaliIvati.Visible = False
                    opzNascondiIntestazioneAzienda.Checked = False
                    opzNascondiTotaliIvati.Checked = False
                End If

            ' These types need no extra options.
            Case 2, 3, 4, 7, 8, 9, 10, 11, 12, 13

            Case 6 ' Preventivio
                If _MostrabitVisIntestazioneAziendaInPrev() = True Or _MostraTotIvatiInStampaPrev() = True Then
                    Me.opzNascondiIntestazioneAzienda.Visible = True
                    Me.opzNascondiTotaliIvati.Visible = True
                    opzNascondiIntestazioneAzienda.Checked = _MostrabitVisIntestazioneAziendaInPrev()
                    opzNascondiTotaliIvati.Checked = _MostraTotIvatiInStampaPrev()
                Else
                    Me.opzNascondiIntestazioneAzienda.Visible = False
                    Me.opzNascondiTotaliIvati.Visible = False
                    opzNascondiIntestazioneAzienda.Checked = False
                    opzNascondiTotaliIvati.Checked = False
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Callback passed to LocalReport.Render, called once per rendered page. Each page becomes a
    ''' file named from the name and extension the renderer supplies. FileMode.Create overwrites a
    ''' file left by an earlier job, and the stream stays open in m_streams for printing.
    ''' </summary>
    Private Function CreateStream(ByVal name As String, ByVal fileNameExtension As String, ByVal encoding As System.Text.Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As System.IO.Stream
        If Not Directory.Exists(pathCartellaReport) Then
            Directory.CreateDirectory(pathCartellaReport)
        End If
        Dim stream As Stream
        stream = New FileStream(pathCartellaReport & "\" & name & "." & fileNameExtension, FileMode.Create)
        m_streams.Add(stream)
        Return stream
    End Function

    ' Export the given report as an EMF (Enhanced Metafile) file.
    Private Sub Export(ByVal report As LocalReport)
        ' EMF output gives one vector page per stream, which PrintPage can load as a Metafile;
        ' page size and margins are fixed here in inches.
        Dim deviceInfo As String = _
        "<DeviceInfo>" & _
        "  <OutputFormat>EMF</OutputFormat>" & _
        "  <PageWidth>8.27in</PageWidth>" & _
        "  <PageHeight>11.69in</PageHeight>" & _
        "  <MarginTop>0.19in</MarginTop>" & _
        "  <MarginLeft>0.01in</MarginLeft>" & _
        "  <MarginRight>0.01in</MarginRight>" & _
        "  <MarginBottom>0.19in</MarginBottom>" & _
        "</DeviceInfo>"
        Dim warnings() As Warning = Nothing
        ' A new list is made for each render, so pages of a previous document are never mixed in;
        ' Run closes the previous list's streams through Dispose before the next document gets
        ' here.
        m_streams = New List(Of Stream)

        ' The "Image" renderer calls CreateStream for each page, so after this call m_streams
        ' holds the pages in order.
        report.Render("Image", deviceInfo, AddressOf CreateStream, warnings)
        ' Writing leaves each stream at its end; rewinding lets Metafile read each page from the
        ' start.
        For Each stream As Stream In m_streams
            stream.Position = 0
        Next
    End Sub

    ' Handler for PrintPageEvents
    Private Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        ' Draws the page at m_currentPageIndex scaled to the full page bounds, then advances the
        ' index. With three streams, HasMorePages is True after pages one and two and False after
        ' the third, which ends the job.
        Dim pageImage As New Metafile(m_streams(m_currentPageIndex))
        ev.Graphics.DrawImage(pageImage, ev.PageBounds)
        pageImage.Dispose()
        m_currentPageIndex += 1
        ev.HasMorePages = (m_currentPageIndex < m_streams.Count)
    End Sub

    ''' <summary>
    ''' Sends the rendered pages to the printer named in txtStampPredef with the requested copy
    ''' count; an unknown printer name shows a warning and prints nothing.
    ''' </summary>
    Private Sub Print()
        m_stampaInviata = True
        Dim printDoc As New Drawing.Printing.PrintDocument
        Dim printerName As String
        ' printerName first gets the system default but is replaced by the text box value below,
        ' so the text box always decides the printer.
        printerName = printDoc.PrinterSettings.PrinterName
        If Not ((m_streams Is Nothing) Or (m_streams.Count = 0)) Then
            Dim printDocum As New System.Drawing.Printing.PrintDocument
            printerName = Trim(txtStampPredef.Text)
            printDocum.PrinterSettings.PrinterName = printerName

            If Not printDocum.PrinterSettings.IsValid Then
                MessageBox.Show(String.Format("Stampante non trovata ""{0}"".", printerName), "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                m_stampaInviata = False
                Exit Sub
            End If
            AddHandler printDocum.PrintPage, AddressOf PrintPage

            Dim numCopie As Integer
            ' A blank or empty copies field means one copy; Len2 ignores spaces, so a field
            ' holding only spaces also counts as empty.
            If Len2(txtNumPag.Text) = 0 Then
                numCopie = 1
            Else
                ' The KeyPress handler limits typed characters to digits and backspace.
                numCopie = CInt(txtNumPag.Text)
            End If
            printDocum.PrinterSettings.Copies = CShort(numCopie)

            ' Print the report. 
            printDocum.Print()

        End If
    End Sub

    ' Free the resources used by the report.
    Public Overloads Sub Dispose()
        ' Declared Overloads with no parameters, so a call to Dispose() inside this class runs
        ' this method and closes the page streams, not the form. It does nothing when no render
        ' has happened.
        If m_streams IsNot Nothing Then
            For Each stream As Stream In m_streams
                stream.Close()
            Next
            ' Setting the list to Nothing marks that no pages are pending.
            m_streams = Nothing
        End If
    End Sub

    Private Sub btnStampa_Click(sender As System.Object, e As System.EventArgs) Handles btnStampa.Click
        Dim objElem As Integer

        ' With an empty selection the button does nothing.
        If CollectionDocSelect.Count <> 0 Then
            If CollectionDocSelect.Count = 1 Then
                ' A single document gets a simple confirmation; answering No clears the selection,
                ' so later clicks on this form do nothing.
                If MessageBox.Show("Stampa Documento corrente?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    For Each objVoce As Object In CollectionDocSelect
                        ' Each item goes through an unsigned 32-bit conversion before it becomes
                        ' the Integer id passed to Run.
                        objElem = CInt(Convert.ToUInt32(objVoce))
                        Run(objElem)
                    Next

                Else
                    CollectionDocSelect.Clear()
                    Exit Sub
                End If

            Else

                If MessageBox.Show("Procedere con la stampa delle " & CollectionDocSelect.Count & " voci selezionate?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' When several documents are selected they are reordered first and printed in
                    ' that order; each Run prints and flags one document.
                    OrdinaCollection(CollectionDocSelect) 'riordinare per data e numero doc

                    For Each objVoce As Object In CollectionDocSelect
                        objElem = CInt(Convert.ToUInt32(objVoce))
                        Run(objElem)
                    Next

                Else
                    ' Declining clears the selection, so a second click finds nothing to print.
                    CollectionDocSelect.Clear()
                End If

            End If

        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStampanti.SelectedIndexChanged
        ' Ignores an empty or all-space selection so the printer text box is not blanked.
        If Len2(Me.cmbStampanti.Text) = 0 Then Exit Sub
        txtStampPredef.Text = Trim$(cmbStampanti.Text)
    End Sub

    ''' <summary>
    ''' Counts the characters that are not spaces and is used as a blank test: " 12 " gives 2, "   "
    ''' gives 0, and an empty string gives 0 because the loop runs from 0 to -1.
    ''' </summary>
    Function Len2(ByVal str As String) As Long
        Dim tmp As Long = 0
        For i As Long = 0 To Len(str) - 1
            If Mid$(str, i + 1, 1) <> " " Then tmp += 1
        Next i

        Return tmp
    End Function

    ''' <summary>
    ''' Restores the system default printer in both the text box and the combo.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim oDoc As System.Drawing.Printing.PrintDocument
        Dim StampPredefinita As String

        oDoc = New System.Drawing.Printing.PrintDocument
        StampPredefinita = oDoc.PrinterSettings.PrinterName
        txtStampPredef.Text = StampPredefinita
        cmbStampanti.Text = StampPredefinita
    End Sub

    Private Sub txtNumPag_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumPag.KeyPress
        ' Only characters that IsNumeric accepts and backspace (code 8) reach the text box; every
        ' other key is marked handled and discarded.
        If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = 8 Then e.Handled = True
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click

        Me.Close()

    End Sub

#Region "Stampa report DDT"

    ''' <summary>
    ''' Recreated on every Run and added hidden to the form's controls; the previous viewer is
    ''' removed from the form and disposed first.
    ''' </summary>
    Private WithEvents rptFattura As ReportViewer

    ''' <summary>
    ''' Returns the first table of the dataset DSDettaglioDoc builds for the document; Run adds it
    ''' as the "TabDocumenti_Dettaglio" report data source.
    ''' </summary>
    Private Function DT_DettagliDoc(intIDDoc As Integer) As DataTable
        Dim CDett As New DataSet
        CDett = DSDettaglioDoc(intIDDoc)
        Return CDett.Tables(0)
    End Function

    ''' <summary>
    ''' Prints one document: binds its detail rows, picks the template file and parameters from
    ''' intTipoDocumento and the settings, renders, prints, releases the page streams and flags the
    ''' row as printed. It is called once per selected id.
    ''' </summary>
    Public Sub Run(intIDDoc As Integer)

        Dim RDSDettagliDoc As New ReportDataSource
        Dim NumeroFatt As String
        Dim DataFatt As String

        ' The viewer is created only to host a LocalReport; it stays invisible.
        If rptFattura IsNot Nothing Then
            Me.Controls.Remove(rptFattura)
            rptFattura.Dispose()
        End If
        rptFattura = New ReportViewer
        rptFattura.DocumentMapWidth = 15
        RDSDettagliDoc.Name = "DSDettaglioDoc" ' Name of the report dataset in our .RDLC file
        RDSDettagliDoc.Value = DTRigheDocumentoBindingSource

        rptFattura.LocalReport.DataSources.Add(RDSDettagliDoc)
        rptFattura.LocalReport.ReportEmbeddedResource = Nothing
        rptFattura.Location = New System.Drawing.Point(163, 5)
        rptFattura.Name = "rptFattura"
        rptFattura.Size = New System.Drawing.Size(24, 17)
        rptFattura.TabIndex = 707
        rptFattura.Visible = False
        Me.Controls.Add(rptFattura)

        Dim ReportDDT As New Microsoft.Reporting.WinForms.LocalReport
        Dim objParam As New List(Of ReportParameter)
        Dim intTipoUltVoce As Boolean
        Dim strSQLTipoFatt As String

        ' The VAT-inclusive price choice is passed as the second flag to every parameter builder
        ' below.
        intTipoUltVoce = opzPrezziIvati.Checked

        ' Invoice type code; the type 2 block below compares it with "FIMM", "FNDA" and "FACC",
        ' and the builders receive it as well.
        strSQLTipoFatt = SQL_RicavaTipoFatt(intIDDoc)

        Select Case intTipoDocumento
            ' Types 13 and 3 bind the payment detail rows, ordered by IDRiga, instead of the
            ' document rows.
            Case 13, 3
                'aggiunto x nomi banche e iban su pagamenti
                DTRigheDocumentoBindingSource.DataSource = cl._DataSet("SELECT * FROM  TabRegFatturaPagamenti_Dettaglio " _
                                        & "WHERE IDDocumento = '" & intIDDoc & "' ORDER BY IDRiga", "TabRegFatturaPagamenti_Dettaglio")

                DTRigheDocumentoBindingSource.DataMember = "TabRegFatturaPagamenti_Dettaglio"

            Case Else
                DTRigheDocumentoBindingSource.DataSource = DSDettaglioDoc(intIDDoc)
                DTRigheDocumentoBindingSource.DataMember = "TabDocumenti_Dettaglio"

        End Select

        Dim ModelloReportDaStamp As String
        ' The model name is compared below with "Modello1", "Modello2", "Modello4" and "Modello5".
        ModelloReportDaStamp = _ModelloReport() 'verifica che tipo di report deve stampare

        Select Case intTipoDocumento
            Case 1, 14 ' DDT in uscita

                ' When the transport sheet is enabled for this document, the layout combo alone
                ' picks between the two transport templates and the model is not consulted.
                If SQL_VerificaStampaSKTrasportoAbilitata(intIDDoc) Then
                    objParam = Parametri_StampaDDTVendita_SkTrasporto(intIDDoc, intTipoUltVoce, intDataProdLottoUgualeDataDoc)

                    ' If the combo text matches neither item, no name is assigned and the previous
                    ' one stays.
                    If cmbTipoDiReport.Text = "DDT Classico senza Prezzi" Then
                        NomeFIleReport = "DDT_ClassicoSkTr.rdlc"
                    ElseIf cmbTipoDiReport.Text = "DDT con Prezzi" Then
                        NomeFIleReport = "DDT_ConPrezziSkTr.rdlc"
                    End If
                Else

                    objParam = Parametri_StampaDDTVendita(intIDDoc, intTipoUltVoce, intDataProdLottoUgualeDataDoc, ModelloReportDaStamp)

                    If Me.cmbTipoDiReport.Text = "DDT Classico senza Prezzi" Then

                        ' Model 4 templates are used only when the model is "Modello4" and its
                        ' print setting is on; "Modello4" with the setting off falls to the last
                        ' branch and gives DDT_Classico.rdlc or DDT_ClassicoNCol.rdlc.
                        If ModelloReportDaStamp = "Modello4" And (_StampaDDTMod4() = True) Then

                            'Prima se è modello4 stampa lo stesso report del modello originale.
                            If _MostraColInDDT("vis_NumColli") = True Then
                                NomeFIleReport = "DDT_Classico4NCol.rdlc"
                            Else
                                NomeFIleReport = "DDT_Classico4.rdlc"
                            End If

                        ElseIf ModelloReportDaStamp = "Modello5" Then

                            '"REPORT DDT/FATTURA IMMEDIATA ACCOMPAGNATORIA - 
                            'CON IMMAGINE CORNICE - COLLI/TRASPORTO A UNITA' GRANDI"
                            NomeFIleReport = "DDTFattImmAccUG.rdlc"
                            ' The shared DDT and invoice template receives both flags, set here
                            ' for the DDT case.
                            objParam.Add(New ReportParameter("par_Doc_DDT", True))
                            objParam.Add(New ReportParameter("par_Doc_FATT", False))

                        Else
                            ' The "vis_NumColli" column setting switches to the NCol variant of
                            ' the template.
                            If _MostraColInDDT("vis_NumColli") = True Then
                                NomeFIleReport = "DDT_ClassicoNCol.rdlc"
                            Else
                                NomeFIleReport = "DDT_Classico.rdlc"
                            End If


                        End If

                    ElseIf Me.cmbTipoDiReport.Text = "DDT con Prezzi" Then

                        If ModelloReportDaStamp = "Modello4" And (_StampaDDTMod4() = True) Then

                            'Prima se è modello4 stampa lo stesso report del modello originale.

                            If _MostraColInDDT("vis_NumColli") = True Then
                                NomeFIleReport = "DDT_ConPrezzi4NCol.rdlc"
                            Else
                                NomeFIleReport = "DDT_ConPrezzi4.rdlc"
                            End If

                        ElseIf ModelloReportDaStamp = "Modello5" Then

                            '"REPORT DDT/FATTURA IMMEDIATA ACCOMPAGNATORIA - 
                            'CON IMMAGINE CORNICE - COLLI/TRASPORTO A UNITA' GRANDI"
                            NomeFIleReport = "DDTFattImmAccUG.rdlc"
                            objParam.Add(New ReportParameter("par_Doc_DDT", True))
                            objParam.Add(New ReportParameter("par_Doc_FATT", False))

                        Else
                            If _MostraColInDDT("vis_NumColli") = True Then

                                NomeFIleReport = "DDT_ConPrezziNCol.rdlc"
                            Else

                                NomeFIleReport = "DDT_ConPrezzi.rdlc"
                            End If
                        End If

                    End If 'fine if per DDT classico o con prezzi


                End If

            Case 4 ' ordini in uscita

                ' Supplier and customer orders share the same pair of templates; only the
                ' parameter builder differs.
                If ModelloReportDaStamp = "Modello4" And (_StampaOrdiniMod4() = True) Then

                    NomeFIleReport = "Ordine4.rdlc"

                Else

                    NomeFIleReport = "Ordine.rdlc"

                End If

                objParam = Parametri_StampaOrdineAlFornitore(intIDDoc, intTipoUltVoce, ModelloReportDaStamp)

            Case 5 ' ordini clienti

                If ModelloReportDaStamp = "Modello4" And (_StampaOrdiniMod4() = True) Then

                    NomeFIleReport = "Ordine4.rdlc"

                Else

                    NomeFIleReport = "Ordine.rdlc"
                End If

                ' Customer orders pass the two hide options chosen in the dialog.
                objParam = Parametri_StampaOrdineCliente(intIDDoc, intTipoUltVoce, opzNascondiIntestazioneAzienda.Checked, opzNascondiTotaliIvati.Checked, ModelloReportDaStamp)

            Case 6 'preventivi

                If ModelloReportDaStamp = "Modello4" And (_StampaPreventiviMod4() = True) Then

                    NomeFIleReport = "Preventivo4.rdlc"

                Else

                    NomeFIleReport = "Preventivo.rdlc"

                End If

                objParam = Parametri_StampaPreventivoVendita(intIDDoc, intTipoUltVoce, opzNascondiIntestazioneAzienda.Checked,
                                                     opzNascondiTotaliIvati.Checked, ModelloReportDaStamp)

            Case 7 ' fattura immediata
                NomeFIleReport = "FattImmediata.rdlc"
                ModelloReportDaStamp = Nothing 'cosi non cerca le funzioni dei modelli 4
                objParam = Parametri_StampaFattura(intIDDoc, strSQLTipoFatt, intTipoUltVoce, intDataProdLottoUgualeDataDoc, ModelloReportDaStamp, _
                                                   opzStampaPagamentiAggiornati.Checked)

            Case 9 'ricevuta fiscale'

                ' The settings are checked in order: double copy wins over the pre-printed sheet,
                ' and with both off the plain template is used.
                If (_VisStatoCheckBox("chkRicFiascaleDoppiaCopia", "") = True) Then
                    NomeFIleReport = "RicFiscale_2.rdlc"
                ElseIf (_VisStatoCheckBox("chkStampaRicFiscaleSuFoglPrestamp", "") = True) Then
                    NomeFIleReport = "RicFiscale_PrSt.rdlc"
                Else
                    NomeFIleReport = "RicFiscale.rdlc"
                End If

                ModelloReportDaStamp = Nothing 'cosi non cerca le funzioni dei modelli 4
                objParam = Parametri_StampaFattura(intIDDoc, strSQLTipoFatt, intTipoUltVoce, intDataProdLottoUgualeDataDoc, ModelloReportDaStamp,
                                                      opzStampaPagamentiAggiornati.Checked)

            Case 16 'ORDINE LAVORO O INTERVENTO OFFICINA

                If _strCodTipoDoc = "DocOrdineLavoro" Then 'ordine lavoro

                    ' A report type setting named "Ixvitor" switches to its own work order
                    ' template.
                    If _StampaTipoReport("Ixvitor") Then
                        NomeFIleReport = "rpt_OrdineLavoro_Ixvitor.rdlc"

                    Else
                        NomeFIleReport = "rpt_OrdineLavoro.rdlc"

                    End If

                    objParam = Parametri_StampaIntervento(intIDDoc, intTipoUltVoce)

                    Dim strDescrizioneLavori As String
                    Dim strSegnalazioni As String
                    Dim strListaDanni As String
                    Dim strSpesaPreventivo As String

                    ' Four text fields of the document row are read with one query each and added
                    ' as parameters after the builder's list.
                    strDescrizioneLavori = cl.sqlScalar_str("SELECT DescrizioneLavori FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                    strSegnalazioni = cl.sqlScalar_str("SELECT Segnalazioni FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                    strListaDanni = cl.sqlScalar_str("SELECT ListaDanni FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                    strSpesaPreventivo = cl.sqlScalar_str("SELECT SpesaPreventivo FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")

                    objParam.Add(New ReportParameter("par_DescrizioneLavori", strDescrizioneLavori))
                    objParam.Add(New ReportParameter("par_Segnalazioni", strSegnalazioni))
                    objParam.Add(New ReportParameter("par_ListaDanni", strListaDanni))
                    objParam.Add(New ReportParameter("par_SpesaPreventivo", strSpesaPreventivo))

                Else 'raffredaore intervento officina

                    ' Intervention sheets use the priced template only when the price display
                    ' setting is on.
                    If _VisStatoCheckBox("opzVisPrezziInskinterventi", "") Then
                        NomeFIleReport = "rpt_SkIntervento.rdlc"
                    Else
                        NomeFIleReport = "rpt_SkIntervento_noprz.rdlc"
                    End If

                    objParam = Parametri_StampaIntervento(intIDDoc, intTipoUltVoce)

                End If


            Case 12 'nota di credito cliente

                NomeFIleReport = "NotaDiCredito.rdlc"

                objParam = Parametri_StampaFattura(intIDDoc, strSQLTipoFatt, intTipoUltVoce, intDataProdLottoUgualeDataDoc,
                                                      ModelloReportDaStamp, opzStampaPagamentiAggiornati.Checked)

            Case 3, 13 ' Reg Nota di credito forn
                NomeFIleReport = "rptRegNCreditoForn.rdlc"
                'cercare se ci sono estremi numerici e data fatt fornitore
                objParam = Parametri_StampaFattura(intIDDoc, strSQLTipoFatt, intTipoUltVoce, intDataProdLottoUgualeDataDoc,
                                                   ModelloReportDaStamp, opzStampaPagamentiAggiornati.Checked)


                Dim STRsqlDataFatt As String
                Dim CurrDate As Date

                STRsqlDataFatt = cl.sqlScalar_str("SELECT DataFattFornitore FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                ' The stored text is parsed to a date and cut to its date part; assigning it to
                ' the String DataFatt gives the date without a time.
                CurrDate = Convert.ToDateTime(STRsqlDataFatt)
                DataFatt = CurrDate.Date

                NumeroFatt = cl.sqlScalar_str("SELECT NumFattFornitore FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")

                objParam.Add(New ReportParameter("par_DataFattura", DataFatt))
                objParam.Add(New ReportParameter("par_NumFattura", NumeroFatt))

            Case 8 ' fattura in banco

                NomeFIleReport = "StampaVenditaBanco.rdlc"
                objParam = Parametri_StampaVBanco(intIDDoc, intTipoUltVoce)

            Case 10, 11, 15, 17, 21 ' fattura ordine acq o altro
                NomeFIleReport = "RP_AcquistoReso.rdlc"
                ModelloReportDaStamp = Nothing 'cosi non cerca le funzioni dei modelli 4
                'cercare se ci sono estremi numerici e data fatt fornitore
                objParam = Parametri_StampaFattura(intIDDoc, strSQLTipoFatt, intTipoUltVoce, intDataProdLottoUgualeDataDoc,
                                                   ModelloReportDaStamp, opzStampaPagamentiAggiornati.Checked)

                ' The reference date and number come from different columns by type: 10 uses the
                ' supplier invoice fields, 11 the DDT fields, 15 and 21 the supplier date with the
                ' document number, and 17 the document's own date and number.
                If intTipoDocumento = 10 Then
                    DataFatt = cl.sqlScalar_str("SELECT DataFattFornitore FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                    NumeroFatt = cl.sqlScalar_str("SELECT NumFattFornitore FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                ElseIf intTipoDocumento = 11 Then
                    DataFatt = cl.sqlScalar_str("SELECT DataDDT FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                    NumeroFatt = cl.sqlScalar_str("SELECT NumDDT FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                ElseIf intTipoDocumento = 15 Or intTipoDocumento = 21 Then
                    DataFatt = cl.sqlScalar_str("SELECT DataFattFornitore FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                    NumeroFatt = cl.sqlScalar_str("SELECT NumeroDocumento FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                ElseIf intTipoDocumento = 17 Then
                    DataFatt = cl.sqlScalar_str("SELECT DataDocumento FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                    NumeroFatt = cl.sqlScalar_str("SELECT NumeroDocumento FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                End If
                objParam.Add(New ReportParameter("par_DataFattura", DataFatt))
                objParam.Add(New ReportParameter("par_NumFattura", NumeroFatt))

            Case Else
                ' Types not listed, including 2, build their parameters here; type 2 gets its file
                ' name in the block below, and the others keep the previous NomeFIleReport.
                If SQL_VerificaStampaSKTrasportoAbilitata(intIDDoc) Then
                    objParam = Parametri_StampaFACC_SkTrasporto(intIDDoc, strSQLTipoFatt, intTipoUltVoce, intDataProdLottoUgualeDataDoc)
                Else
                    objParam = Parametri_StampaFattura(intIDDoc, strSQLTipoFatt, intTipoUltVoce, intDataProdLottoUgualeDataDoc,
                                                   ModelloReportDaStamp,
                                                   opzStampaPagamentiAggiornati.Checked)
                End If

        End Select

        ' Type 2 chooses its template after the parameters: the pre-printed sheet setting wins,
        ' then the model and invoice type decide. For example, "Modello1" with "FACC" and the
        ' transport sheet enabled gives FattAccomp_SKTrasp.rdlc. Any model other than 4 uses the
        ' default files; any other invoice type assigns nothing.
        If intTipoDocumento = 2 Then
            If _VisStatoCheckBox("chkStampaRicFiscaleSuFoglPrestamp", "") Then
                NomeFIleReport = "FattImmediata_PrSt.rdlc"
            Else
                If ModelloReportDaStamp <> "Modello4" Then
                    If strSQLTipoFatt = "FIMM" Or strSQLTipoFatt = "FNDA" Then

                        If _MostraColInFattureV("vis_NumColli") = True Then
                            NomeFIleReport = "FattImmediataNC.rdlc"
                        Else
                            NomeFIleReport = "FattImmediata.rdlc"
                        End If

                    ElseIf strSQLTipoFatt = "FACC" Then
                        If SQL_VerificaStampaSKTrasportoAbilitata(intIDDoc) Then
                            NomeFIleReport = "FattAccomp_SKTrasp.rdlc"

                        ElseIf _MostraColInFattureV("vis_NumColli") = True Then
                            NomeFIleReport = "FattAccompNC.rdlc"
                        Else
                            NomeFIleReport = "FattAccomp.rdlc"
                        End If
                    End If
                ElseIf ModelloReportDaStamp = "Modello4" Then

                    If strSQLTipoFatt = "FIMM" Or strSQLTipoFatt = "FNDA" Then

                        If _MostraColInFattureV("vis_NumColli") = True Then
                            NomeFIleReport = "FattImmediata4NC.rdlc"
                        Else
                            NomeFIleReport = "FattImmediata4.rdlc"
                        End If

                    ElseIf strSQLTipoFatt = "FACC" Then

                        If SQL_VerificaStampaSKTrasportoAbilitata(intIDDoc) Then
                            NomeFIleReport = "FattAccomp_SKTrasp.rdlc"
                        ElseIf _MostraColInFattureV("vis_NumColli") = True Then
                            NomeFIleReport = "FattAccomp4NC.rdlc"
                        Else
                            NomeFIleReport = "FattAccomp4.rdlc"
                        End If
                    End If
                End If
            End If
        End If

        ' The "OLD" report setting prefixes every chosen file with "old_", so the test below
        ' checks both forms of the double-copy name.
        If _StampaTipoReport("OLD") = True AndAlso Not (NomeFIleReport & "").StartsWith("old_") Then NomeFIleReport = "old_" & NomeFIleReport

        If NomeFIleReport = "RicFiscale_2.rdlc" Or NomeFIleReport = "old_RicFiscale_2.rdlc" Then
            Dim dcSumEsenteIva As Decimal
            ' Totals the taxable amount of the rows with zero tax, formatted with the
            ' document-total decimals and currency; only the double-copy receipt templates get
            ' this parameter.
            dcSumEsenteIva = cl._sqlScalar_dec("SELECT SUM(TotaleImponibile) AS SumEsenteIva FROM TabDocumenti_Dettaglio " _
                                                            & "WHERE (TotaleImposta = 0) AND (IDDocumento ='" & intIDDoc & "')")
            objParam.Add(New ReportParameter("par_SumEsenteIva", Format(dcSumEsenteIva, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))))
        End If

        ' Every template receives the price and total format strings built from the configured
        ' decimal counts and currency.
        objParam.Add(New ReportParameter("par_FormattaPrezzo", RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta)))
        objParam.Add(New ReportParameter("par_FormattaTotali", RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta)))

        ' Templates are embedded resources named as the assembly name plus the file name, so a new
        ' .rdlc must be embedded under exactly that name.
        rptFattura.LocalReport.ReportEmbeddedResource = My.Application.Info.AssemblyName & "." & NomeFIleReport

        ' Lets templates show images referenced from outside the assembly.
        rptFattura.LocalReport.EnableExternalImages = True
        rptFattura.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        rptFattura.Dock = DockStyle.Fill

        RDSDettagliDoc.Name = "DSDettaglioDoc"   ' Name of the report dataset in our .RDLC file
        RDSDettagliDoc.Value = DTRigheDocumentoBindingSource
        rptFattura.LocalReport.DataSources.Add(RDSDettagliDoc)

        rptFattura.Name = "rptFattura"

        ' Parameters are set only after the template is chosen, because they must match the
        ' parameters the template declares.
        rptFattura.LocalReport.SetParameters(objParam)

        ReportDDT = rptFattura.LocalReport

        With ReportDDT

            ' A second data source, named "TabDocumenti_Dettaglio", gives the template the
            ' document's detail table whatever DTRigheDocumentoBindingSource holds.
            .DataSources.Add(New ReportDataSource("TabDocumenti_Dettaglio", DT_DettagliDoc(intIDDoc)))

            rptFattura.RefreshReport()
            .Refresh()
            Try
                ' Types 2 and 9 use the zero-margin export when the pre-printed sheet setting is on;
                ' every other case uses the standard margins.
                If intTipoDocumento = 2 Or intTipoDocumento = 9 Then
                    If _VisStatoCheckBox("chkStampaRicFiscaleSuFoglPrestamp", "") = True Then
                        ExportSuFoglPrestamp(ReportDDT)
                    Else
                        Export(ReportDDT)
                    End If
                Else
                    Export(ReportDDT)
                End If

                ' Resetting the index makes PrintPage start from the first stream of this document.
                m_currentPageIndex = 0
                Print()
            Finally
                ' Calls the parameterless overload above, closing this document's page files before
                ' the next Run renders again.
                Dispose()
            End Try

        End With

        'setto come gia stampato il documento selezionato
        Dim boollkstampato As Boolean
        boollkstampato = True
        ' Runs after Print returns, unless Print found no such printer; the Boolean is joined into
        ' the text "True".
        If m_stampaInviata Then cl._sql_comando("UPDATE TabDocumenti SET [DocStampato] = '" & boollkstampato & "' WHERE IDDocumento = '" & intIDDoc & "'")

    End Sub

    ''' <summary>
    ''' Same as Export but with every margin at zero, so the template content is placed from the
    ''' sheet edges for pre-printed forms.
    ''' </summary>
    Private Sub ExportSuFoglPrestamp(ByVal report As LocalReport)
        Dim deviceInfo As String = _
        "<DeviceInfo>" & _
        "  <OutputFormat>EMF</OutputFormat>" & _
        "  <PageWidth>8.27in</PageWidth>" & _
        "  <PageHeight>11.69in</PageHeight>" & _
        "  <MarginTop>0in</MarginTop>" & _
        "  <MarginLeft>0in</MarginLeft>" & _
        "  <MarginRight>0in</MarginRight>" & _
        "  <MarginBottom>0in</MarginBottom>" & _
        "</DeviceInfo>"
        Dim warnings() As Warning = Nothing
        m_streams = New List(Of Stream)

        report.Render("Image", deviceInfo, AddressOf CreateStream, warnings)
        For Each stream As Stream In m_streams
            stream.Position = 0
        Next
    End Sub

#End Region


End Class
