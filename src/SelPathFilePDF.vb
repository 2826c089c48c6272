Imports System.Data.SqlClient
Imports System.Data
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.ComponentModel
''' <summary>
''' Export form for selected documents. ValorizzaVariabili must run first: it stores the document
''' type, the selected ids and the print options, and picks the subfolder. btnConferma then renders
''' each document through a fresh ReportViewer into a PDF and records every written path in
''' CollectionAllegatiEmail. Finally it either opens the output folder or hands the files to
''' frmInviaEmail, in one batch or one batch per customer.
''' </summary>
Public Class SelPathFilePDF
    ''' <summary>
    ''' Viewer shared by all StampaPDF methods. The confirm loops assign a new instance before each
    ''' document, and each StampaPDF method disposes it at the end, so calling a StampaPDF method on
    ''' its own requires rptFattura to have been assigned a live viewer first.
    ''' </summary>
    Private WithEvents rptFattura As ReportViewer
    ''' <summary>
    ''' Not read by this form; it is only copied to frmInviaEmail._bitUnicoNominativo when the mail
    ''' form is opened.
    ''' </summary>
    Public _bitUnicoNominativo As Boolean
    ''' <summary>
    ''' When True, the written PDFs are attached to an frmInviaEmail dialog once rendering ends.
    ''' When False, a count message is shown and the output folder is opened in the shell instead.
    ''' </summary>
    Public bitInviaEmailDopoPdf As Boolean
    ''' <summary>
    ''' When True, ConfermaInvio skips the two lookups that fetch the customer's e-mail address. The
    ''' flag is also copied to frmInviaEmail in both confirm paths.
    ''' </summary>
    Public bitInviaEmailAlCommercialista As Boolean
    ''' <summary>
    ''' Decides the workflow in btnConferma_Click: with no tables ConfermaInvio runs. Otherwise
    ''' Conferma_InviaPerOgniDestinatario reads a "TabClienti" table with an IDAnagrafica column and
    ''' a "TabDocumenti" table with IDAnagrafica and IDDocumento columns.
    ''' </summary>
    Public _DSElencoDocInvioMultiplo As New DataSet
    ''' <summary>
    ''' Full paths of the PDFs produced in the current batch, in creation order. Each StampaPDF
    ''' method appends one entry. It is cleared after each mail or folder step so that the next
    ''' customer's batch does not carry earlier attachments.
    ''' </summary>
    Dim CollectionAllegatiEmail As New Collection
    ''' <summary>
    ''' Set to True by any StampaPDF method whose file write throws, and reset only by
    ''' btnConferma_Click. The confirm methods check it after rendering and, when it is set, drop
    ''' the attachments and close without mailing.
    ''' </summary>
    Dim CreazionePdfInError As Boolean 'timbro x vedere se ci sono errori nella creazione dei pdf
    ''' <summary>
    ''' Forces a full garbage collection and waits for pending finalizers. It is called before every
    ''' document and before the form closes. SuppressFinalize(Me) only takes this form off the
    ''' finalization queue; it neither closes nor disposes it.
    ''' </summary>
    Public Sub DisposeMe()
        System.GC.Collect()
        System.GC.WaitForPendingFinalizers()
        System.GC.SuppressFinalize(Me)
    End Sub

    '******************************************************************************************************************************************
    Dim intTipoDocumento As Integer 'nome pdf specifico a documento
    ''' <summary>
    ''' ConfermaInvio overwrites this with each selected id, so after its loop it holds the last
    ''' one, and that id drives the customer lookup. The per-customer path never updates it, so
    ''' there frmInviaEmail receives the id given to ValorizzaVariabili.
    ''' </summary>
    Dim intIDDocAttivo As Integer 'nome pdf specifico a documento
    ''' <summary>
    ''' Invoice subtype code. ConfermaInvio refreshes it per document for types 2 and 8 and clears
    ''' it for type 9. StampaPDFFatture reads this field, not its TipoFattura argument, to choose
    ''' the template and the file prefix; for example "FACC" gives "FatturaAcc N".
    ''' </summary>
    Dim strTipoFattura As String 'tipo fattura da stamapare
    ''' <summary>
    ''' Stored by ValorizzaVariabili. The DDT layout actually rendered comes from the
    ''' cmbTipoDiReport text that the confirm loops pass to StampaPDFDDT.
    ''' </summary>
    Dim strTipoDDT As String '<- per stampa solo a voce

    Dim strTipoPreventivo As String  '< es. Corpo o A corpo ivato
    ''' <summary>
    ''' Base output folder, read from _PathFilePDF on load or chosen in btnSalvaPathPDF. The confirm
    ''' methods append strCartellDoc to it in place, so the StampaPDF methods write straight into
    ''' it; for example "C:\Pdf" plus "\Fatture" becomes "C:\Pdf\Fatture".
    ''' </summary>
    Dim strPercorsoDefaultPdf As String
    ''' <summary>
    ''' Subfolder for the current type, set by ValorizzaVariabili. It stays Nothing for type codes
    ''' with no Case there, such as 8, and appending Nothing leaves the base folder unchanged, so
    ''' those PDFs land in the base folder.
    ''' </summary>
    Dim strCartellDoc As String
    Dim strDenominazioneAzienda As String
    Dim strDescrizioneSpese As String
    Dim strDestinatario As String
    Dim strDestinazione As String

    'variabilidi testa cliente
    Dim strSocietà As String
    Dim strIndirizzo1 As String
    Dim strCap1 As String
    Dim strCittà1 As String
    Dim strProvincia1 As String
    Dim strCF As String
    Dim strPiva As String
    Dim strNazione As String

    'variabilide destinatario
    Dim strSocietà2 As String
    Dim strIndirizzo2 As String
    Dim strCap2 As String
    Dim strCittà2 As String
    Dim strProvincia2 As String
    Dim strNazione2 As String

    'valiabili per stampa dati ato
    Dim strDatiAzienda As String
    Dim strIndirizzoAzienda As String
    Dim strCittàAzienda As String
    Dim strProvAzienda As String
    Dim strCapAzienda As String
    Dim strPivaAzienda As String
    Dim strTelefonoAzienda As String
    Dim strTelefonoAzienda2 As String
    Dim strFaxAzienda As String
    Dim strIndirizzoSede1 As String
    Dim strCapSede1 As String
    Dim strCittàSede1 As String
    Dim strProvSede1 As String
    Dim strIndirizzoSede2 As String
    Dim strCapSede2 As String
    Dim strCittàSede2 As String
    Dim strProvSede2 As String
    Dim strNumCCIA As String
    Dim strSitoWeb As String
    Dim strEmail As String

    Dim strImponibile As String
    Dim strImposta As String
    Dim strAliqiva As String
    Dim strDescrizIVA As String


    Dim strScadenze As String
    Dim strSconto As String
    Dim strNumeroDocumento As String
    Dim strPercRitAcconto As String
    Dim strRitAcconto As String
    Dim strNettoAPagare As String
    Dim strMsgRitAcconto As String
    'variabili per dettaglio documento
    Dim strCausaleTrasporto As String
    Dim strSpedizioneMezzo As String
    Dim strVettore As String
    Dim strPorto As String
    Dim strColliAspetto As String
    Dim strPeso As String
    Dim strColliNum As String
    'variabile per ora e data del trasporto
    Dim strDataTrasporto As String
    Dim strOraTrasporto As String

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''''''varibili x salvatagio dati in Pdf per campiu non presenti in ddt e automatici in modello quali azienda etc..'''''''''''''''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Dim valAliqIVASpese As Decimal '<- usata per spese accessorie di trasporto in ddt
    Dim valImportoSpese As Decimal '<- usata per spese accessorie di trasporto in ddt
    Dim strDescrizioneSpesa As String  '<- usata per spese accessorie di trasporto in ddt
    Dim strPrezzoSpesa As String  '<- usata per spese accessorie di trasporto in ddt
    Dim strAliqIvaSpesa As String  '<- usata per spese accessorie di trasporto in ddt
    Dim strNoteGeneriche As String
    Dim strNotePieDiPagina As String
    Dim strModalitàPagamento As String
    'variabili per totali 
    Dim strTotIVA As String
    Dim strTotImponibile As String
    Dim strTotIVato As String
    Dim strAliquotaIVA As String

    '******************************************************************************************************************************************
    'documenti selezionati nella tabella documenti
    'bit per stampare i prezzi0 o a corpo 
    Dim DataDoc As Date
    ''' <summary>
    ''' VAT-inclusive price flag from ValorizzaVariabili. It is passed unchanged to every StampaPDF
    ''' method and on to their parameter builders.
    ''' </summary>
    Dim bitStampaPrzIvati As Boolean
    '*************************************************************************************************************************
    '*************************************************************************************************************************
    '*************************************************************************************************************************
    'per stampare piu documenti contemporaneamente
    Dim CollectionDocSelect As New Collection

    Public pathCartellaReport As String = My.Application.Info.DirectoryPath + "\Report"
    Dim FileReportFattAccSkTr As String = "\FattAccomp_SKTrasp.rdlc"
    Dim FileReportFattAcc As String
    Dim FileReportFattImm As String

    ''' <summary>
    ''' Clears the shared Percorso_Nome_PDF and loads the saved base folder. If none is saved, the
    ''' text box stays empty and Conferma stops at the "Inserire il percorso!" prompt until a folder
    ''' is picked with btnSalvaPathPDF.
    ''' </summary>
    Private Sub SelPathFilePDF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        Percorso_Nome_PDF = Nothing
        ' The text box shows the base folder plus strCartellDoc, so the subfolder appears only if
        ' ValorizzaVariabili ran before the form loaded.
        strPercorsoDefaultPdf = Trim(_PathFilePDF())
        'quando carico il programma, leggo i path e me li salvo nelle variabili
        If Len2(strPercorsoDefaultPdf) = 0 Then Exit Sub
            txtPercorsoPDF.Text = strPercorsoDefaultPdf & strCartellDoc

    End Sub


    '*************************************************************************************************************************
    'X VARITIVIE SALVATAGGIO PER CREAZIONE DI SPECIFICI PDF
    '*************************************************************************************************************************

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        ' Forces a collection and closes the form without creating any file.
        System.GC.Collect()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Single-batch export used when _DSElencoDocInvioMultiplo has no tables. It creates the target
    ''' folder, renders every id in CollectionDocSelect through the type-specific method, then
    ''' either mails all files together or opens the folder, and closes the form on every path
    ''' except an empty selection or a failed privilege check.
    ''' </summary>
    Public Sub ConfermaInvio()
        Try
            ' Only the visible text is checked; the files are written to strPercorsoDefaultPdf,
            ' which the text box mirrors.
            If Len2(txtPercorsoPDF.Text) = 0 Then
                MessageBox.Show("Inserire il percorso!")
                Exit Sub
            End If

            '2019 Creo cartella dove si archiviano le stampe
            If IO.Directory.Exists(strPercorsoDefaultPdf & strCartellDoc) = False Then
                IO.Directory.CreateDirectory(strPercorsoDefaultPdf & strCartellDoc)
                strPercorsoDefaultPdf = strPercorsoDefaultPdf & strCartellDoc
            Else
                strPercorsoDefaultPdf = strPercorsoDefaultPdf & strCartellDoc
            End If


            ' With an empty selection the method returns here, after the folder exists, leaving
            ' the form open.
            If CollectionDocSelect.Count = 0 Then Exit Sub
            'preparo la variabile per scorrere in multi selezione i pdf
            ProgressBar1.Visible = True
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = ProgressBar1.Minimum
            ProgressBar1.Maximum = CollectionDocSelect.Count

            Dim cont As Integer = 0
            Dim numcont As Integer = 0
            For Each DocAttivo In CollectionDocSelect
                ' Collects garbage before each document; by this point the previous document's
                ' viewer has already been disposed by its StampaPDF method.
                DisposeMe()
                numcont = numcont + 1
                lblContaEmail.Visible = True
                ' Label text for the running count, e.g. "PDF 2 di 5" while the second of five ids
                ' is prepared.
                lblContaEmail.Text = "Preparazione in corso... PDF " & numcont & " di " & CollectionDocSelect.Count

                ' Stored in the field so that, after the loop, it holds the last processed id for
                ' the recipient lookup.
                intIDDocAttivo = Convert.ToInt32(DocAttivo)
                ' A new viewer is needed for every document because each StampaPDF method ends by
                ' calling Dispose on rptFattura.
                rptFattura = New ReportViewer 'reinizializzo il report
                ' Dispatch on the type code set by ValorizzaVariabili. A code with no Case here
                ' writes no file and adds no attachment, yet the progress bar still advances.
                Select Case intTipoDocumento
                    Case 1, 14
                        ' Types 1 and 14 are the only ones whose layout combo is filled, so its
                        ' text selects the priced or unpriced DDT template.
                        StampaPDFDDT(intIDDocAttivo, intTipoDocumento, Trim(cmbTipoDiReport.Text), bitStampaPrzIvati, _intDataProdLottoUgualeDataDoc)
                    Case 2, 8
                        ' The subtype is read per document, so a selection mixing immediate and
                        ' accompanying invoices gets the matching template for each one.
                        strTipoFattura = SQL_RicavaTipoFatt(intIDDocAttivo)
                        StampaPDFFatture(intIDDocAttivo, intTipoDocumento, strTipoFattura, bitStampaPrzIvati, _intDataProdLottoUgualeDataDoc)
                    Case 9

                        'funzione speciale x stampa vendita al banco
                        strTipoFattura = Nothing
                        StampaPDFFatture(intIDDocAttivo, intTipoDocumento, strTipoFattura, bitStampaPrzIvati, _intDataProdLottoUgualeDataDoc)
                    Case 7

                        ' Type 7 keeps whatever strTipoFattura already holds, from
                        ' ValorizzaVariabili or an earlier document. StampaPDFFatture then uses
                        ' FattImmediata.rdlc and the prefix "Fattura_Proforma N", unless that
                        ' subtype overrides the prefix.
                        StampaPDFFatture(intIDDocAttivo, intTipoDocumento, strTipoFattura, bitStampaPrzIvati, _intDataProdLottoUgualeDataDoc)
                    Case 4
                        StampaPDFOrdineAcquisto(intIDDocAttivo, intTipoDocumento, bitStampaPrzIvati)
                    Case 5
                        StampaPDFOrdineVendita(intIDDocAttivo, intTipoDocumento, bitStampaPrzIvati)
                    Case 6
                        'Selezione formato preventivo 
                        'Stampa Preventivo
                        StampaPDFPreventivo(intIDDocAttivo, intTipoDocumento, Trim(cmbTipoDiReport.Text), bitStampaPrzIvati)
                    Case 12
                        StampaPDFNoteAccredito(intIDDocAttivo, intTipoDocumento, bitStampaPrzIvati)
                    Case 16
                        StampaPDFInterventoTecnico(intIDDocAttivo, intTipoDocumento, bitStampaPrzIvati)

                End Select
                cont = cont + 1
                ProgressBar1.Value = cont

            Next
            ' If any write failed, the run ends here: the attachment list is dropped, no mail or
            ' folder is opened and the form closes. PDFs already written stay on disk.
            If CreazionePdfInError = True Then : CollectionAllegatiEmail.Clear() : DisposeMe() : Me.Close() : Exit Sub : End If 'Inserito per bloccare invio pdf nel caso di errore nella sua creazione
            If bitInviaEmailDopoPdf = True Then
                Dim destinatario As String
                ' Two scalar queries resolve document to IDAnagrafica and IDAnagrafica to Email,
                ' using the last processed id, so every attachment in the batch is addressed to
                ' that document's customer.
                If bitInviaEmailAlCommercialista = False Then
                    Dim intIDAnagrafica As Integer = cl._sqlScalar_int("select IDAnagrafica from TabDocumenti WHERE IDDocumento = '" & intIDDocAttivo & "'", Nothing)
                    destinatario = cl.sqlScalar_str("select Email from ANAGRAFICA WHERE IDAnagrafica = '" & intIDAnagrafica & "'")
                End If


                ' On a failed privilege check for code 25 the method returns without showing the
                ' mail form, clearing the attachments or closing the form; the PDFs stay on disk.
                If verificaPrivilegi(25, intIDUtenteConnesso) = False Then Exit Sub
                Dim FrmInvioEmail As New frmInviaEmail
                FrmInvioEmail.Owner = Me
                FrmInvioEmail.txtDestinatario.Text = destinatario
                ' The subject is the same fixed text for every document type.
                FrmInvioEmail.txtOggetto.Text = "Invio in allegato .PDF Fattura N.... "
                FrmInvioEmail.bitInviaEmailAlCommercialista = bitInviaEmailAlCommercialista
                FrmInvioEmail.intIDDocAttivo = intIDDocAttivo
                FrmInvioEmail._bitUnicoNominativo = _bitUnicoNominativo
                'Passo i files tramite collection
                For Each file In CollectionAllegatiEmail
                    FrmInvioEmail.AllegaFIle(file, file)
                Next
                ' ShowDialog blocks until the mail form is closed, and only then are the
                ' attachments cleared and this form closed.
                FrmInvioEmail.ShowDialog()
            Else
                ' The count is the number of selected ids, including any whose type had no
                ' matching Case.
                MessageBox.Show("N° " & CollectionDocSelect.Count & " Documenti Pdf Creati in " + vbNewLine + strPercorsoDefaultPdf)
                '2019
                If IO.Directory.Exists(strPercorsoDefaultPdf) = False Then
                    IO.Directory.CreateDirectory(strPercorsoDefaultPdf)
                End If
                ' Starting a folder path opens it in the Windows shell.
                System.Diagnostics.Process.Start(strPercorsoDefaultPdf)

            End If
            ' The list is emptied before closing, so a form instance reused later does not resend
            ' these files.
            CollectionAllegatiEmail.Clear()
            DisposeMe()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message + "MEMORIA INSUFFICIENTE", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DisposeMe()
            Me.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Per-customer export. For each IDAnagrafica in "TabClienti" it renders that customer's
    ''' documents from "TabDocumenti", then mails them to the customer's address or opens the
    ''' folder, and clears the attachments before moving to the next customer. It closes the form
    ''' after the last customer.
    ''' </summary>
    Public Sub Conferma_InviaPerOgniDestinatario()
        Try
            If Len2(txtPercorsoPDF.Text) = 0 Then
                MessageBox.Show("Inserire il percorso!")
                Exit Sub
            End If
            '2019 Creo cartella dove si archiviano le stampe
            If IO.Directory.Exists(strPercorsoDefaultPdf & strCartellDoc) = False Then
                IO.Directory.CreateDirectory(strPercorsoDefaultPdf & strCartellDoc)
                strPercorsoDefaultPdf = strPercorsoDefaultPdf & strCartellDoc
            Else
                strPercorsoDefaultPdf = strPercorsoDefaultPdf & strCartellDoc
            End If

            'preparo la variabile per scorrere in multi selezione i pdf
            ProgressBar1.Visible = True
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = ProgressBar1.Minimum
            ' Progress here counts customers, not documents: 2 customers with 5 documents between
            ' them give a Maximum of 2.
            ProgressBar1.Maximum = _DSElencoDocInvioMultiplo.Tables("TabClienti").Rows.Count
            'Prendo i diversi Id anagrafica da file _DSElencoDocInvioMultiplo
            Dim cont As Integer = 0
            Dim numcont As Integer = 0
            Dim dt As DataTable = _DSElencoDocInvioMultiplo.Tables("TabClienti")
            For Each dr As DataRow In dt.Rows
                DisposeMe()
                numcont = numcont + 1
                lblContaEmail.Visible = True
                lblContaEmail.Text = "Preparazione in corso... E-mail " & numcont & " di " & dt.Rows.Count
                'ottengo id Anagrafica
                Dim id_anagrafica As Integer = CInt(dr("IDAnagrafica").ToString())
                'SELEZIONO I DOCUMENTI CON STESSO ID ANAGRAFICA 
                Dim drr As DataRow() = _DSElencoDocInvioMultiplo.Tables("TabDocumenti").Select("IDAnagrafica  = '" & id_anagrafica & "'")
                'Per ogni riga trovata entriamo nel documento e creiamo il Pdf
                For j As Integer = 0 To drr.Count - 1
                    ' The document id is kept local, so the field intIDDocAttivo is not changed in
                    ' this path.
                    Dim intIDDocCorrente As Integer = CInt(drr(j)("IDDocumento").ToString())
                    ' A fresh viewer is created for each document, because every StampaPDF method
                    ' disposes rptFattura when it finishes.
                    rptFattura = New ReportViewer 'reinizializzo il report
                    ' Same dispatch table as ConfermaInvio, applied to one customer's documents at
                    ' a time.
                    Select Case intTipoDocumento
                        Case 1, 14
                            StampaPDFDDT(intIDDocCorrente, intTipoDocumento, Trim(cmbTipoDiReport.Text), bitStampaPrzIvati, _intDataProdLottoUgualeDataDoc)
                        Case 2, 8
                            ' The subtype is refreshed per document, as in ConfermaInvio.
                            strTipoFattura = SQL_RicavaTipoFatt(intIDDocCorrente)
                            StampaPDFFatture(intIDDocCorrente, intTipoDocumento, strTipoFattura, bitStampaPrzIvati, _intDataProdLottoUgualeDataDoc)
                        Case 9
                            'funzione speciale x stampa vendita al banco
                            strTipoFattura = Nothing
                            StampaPDFFatture(intIDDocCorrente, intTipoDocumento, strTipoFattura, bitStampaPrzIvati, _intDataProdLottoUgualeDataDoc)
                        Case 7
                            StampaPDFFatture(intIDDocCorrente, intTipoDocumento, strTipoFattura, bitStampaPrzIvati, _intDataProdLottoUgualeDataDoc)
                        Case 4
                            StampaPDFOrdineAcquisto(intIDDocCorrente, intTipoDocumento, bitStampaPrzIvati)
                        Case 5
                            StampaPDFOrdineVendita(intIDDocCorrente, intTipoDocumento, bitStampaPrzIvati)
                        Case 6
                            'Selezione formato preventivo 
                            'Stampa Preventivo
                            StampaPDFPreventivo(intIDDocCorrente, intTipoDocumento, Trim(cmbTipoDiReport.Text), bitStampaPrzIvati)
                        Case 12
                            StampaPDFNoteAccredito(intIDDocCorrente, intTipoDocumento, bitStampaPrzIvati)
                        Case 16
                            StampaPDFInterventoTecnico(intIDDocCorrente, intTipoDocumento, bitStampaPrzIvati)
                    End Select
                Next
                'Inserito per bloccare invio pdf nel caso di errore nella sua creazione
                If CreazionePdfInError = True Then : CollectionAllegatiEmail.Clear() : DisposeMe() : Me.Close() : Exit Sub : End If
                If bitInviaEmailDopoPdf = True Then
                    '25/07/2023
                    'Ottengo email di id_anagrafica
                    Dim email_destinatario As String = cl.sqlScalar_str("select Email from ANAGRAFICA WHERE IDAnagrafica = '" & id_anagrafica & "'")

                    ' A failed privilege check returns in the middle of the run, skipping the
                    ' remaining customers and leaving the form open.
                    If verificaPrivilegi(25, intIDUtenteConnesso) = False Then Exit Sub
                    Dim FrmInvioEmail As New frmInviaEmail
                    FrmInvioEmail.Owner = Me
                    FrmInvioEmail.txtDestinatario.Text = email_destinatario
                    FrmInvioEmail.txtOggetto.Text = "Invio in allegato .PDF Fattura N.... "
                    FrmInvioEmail.bitInviaEmailAlCommercialista = bitInviaEmailAlCommercialista
                    ' This passes the field value set by ValorizzaVariabili, not the id of the
                    ' documents just rendered.
                    FrmInvioEmail.intIDDocAttivo = intIDDocAttivo
                    FrmInvioEmail._bitUnicoNominativo = _bitUnicoNominativo
                    'Passo i files tramite collection
                    For Each file In CollectionAllegatiEmail
                        FrmInvioEmail.AllegaFIle(file, file)
                    Next
                    ' The dialog is modal, so each customer's mail form must be closed before the
                    ' next customer's PDFs are rendered.
                    FrmInvioEmail.ShowDialog()
                    FrmInvioEmail.Dispose()
                Else
                    ' This branch runs once per customer, so the message and the folder window
                    ' appear once for each of them.
                    MessageBox.Show("N° " & drr.Count & " Documenti Pdf Creati in " + vbNewLine + strPercorsoDefaultPdf)
                    '2019
                    If IO.Directory.Exists(strPercorsoDefaultPdf) = False Then
                        IO.Directory.CreateDirectory(strPercorsoDefaultPdf)
                    End If
                    System.Diagnostics.Process.Start(strPercorsoDefaultPdf)
                End If
                'Svuoto la Collection degli allegati (prerequisito per non accodare gli allegati sul prossimo giro rispetto a quello corrente)
                CollectionAllegatiEmail.Clear()
                ' The bar advances once per customer, after that customer's mail or folder step.
                cont = cont + 1
                ProgressBar1.Value = cont
            Next
            ' Reached only when every customer has been handled without an error or a privilege
            ' refusal.
            DisposeMe()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message + "MEMORIA INSUFFICIENTE", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DisposeMe()
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The error flag is reset on every confirmation, so a failure in an earlier attempt does not
    ''' block a new one.
    ''' </summary>
    Private Sub btnConferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click
        CreazionePdfInError = False
        Dim strPercorsoBasePdf As String = strPercorsoDefaultPdf
        ' With no tables in _DSElencoDocInvioMultiplo the single-batch path runs; otherwise the
        ' per-customer path runs.
        If _DSElencoDocInvioMultiplo.Tables.Count = 0 Then
            ConfermaInvio()
        Else
            Conferma_InviaPerOgniDestinatario()
        End If
        strPercorsoDefaultPdf = strPercorsoBasePdf
    End Sub
    ''' <summary>
    ''' Setup the caller must run before showing the form. It stores the type, id, subtype, price
    ''' flag and selection, hides the layout combo, and then chooses the subfolder and the combo
    ''' items for the type.
    ''' </summary>
    Public Sub ValorizzaVariabili(intTipODoc As Integer, intIDDoc As Integer, TipoFattura As String, TipoDDt As String, TipoPreventivo As String, StampaPrzIvati As Boolean, CollDocSelct As Collection, intDataProdLottoUgualeDataDoc As Integer)
        ' Stored in the field declared at the end of the class and forwarded to the DDT and
        ' invoice parameter builders.
        _intDataProdLottoUgualeDataDoc = intDataProdLottoUgualeDataDoc
        ' OrdinaCollection runs on the caller's collection before that collection becomes
        ' CollectionDocSelect.
        OrdinaCollection(CollDocSelct)
        intTipoDocumento = intTipODoc
        intIDDocAttivo = intIDDoc
        strTipoFattura = TipoFattura
        strTipoDDT = TipoDDt
        strTipoPreventivo = TipoPreventivo
        bitStampaPrzIvati = StampaPrzIvati
        ' The combo is emptied and hidden for every type; only the DDT case shows and refills it.
        cmbTipoDiReport.Items.Clear()
        cmbTipoDiReport.Visible = False
        lblTipoReport.Visible = False

        ' The caller's Collection object itself is stored, not a copy, so later changes by the
        ' caller show up here.
        CollectionDocSelect = CollDocSelct
        'scritta N° file selezionati
        lblNFileSelez.Text = "N° File selezionati " & CollectionDocSelect.Count
        ' Singular or plural wording depending on how many ids are selected.
        If CollectionDocSelect.Count > 1 Then
            lblMsgNFile.Text = "I file verrano salvati nel seguente percorso "
        Else
            lblMsgNFile.Text = "Il file verrà salvato nel seguente percorso "
        End If
        ' Maps the type code to its subfolder. Codes with no Case, such as 8, keep the previous
        ' strCartellDoc, which is Nothing on a fresh form.
        Select Case intTipoDocumento
            Case 1, 14 'ddt
                strCartellDoc = "\DDT"
                cmbTipoDiReport.Visible = True
                lblTipoReport.Visible = True
                cmbTipoDiReport.Items.Clear()
                cmbTipoDiReport.Items.Add("DDT Classico senza Prezzi")
                cmbTipoDiReport.Items.Add("DDT con Prezzi")
                ' The default text matches the string StampaPDFDDT compares against, so the layout
                ' without prices is used unless the user picks the other item.
                cmbTipoDiReport.Text = "DDT Classico senza Prezzi"
            Case 2
                strCartellDoc = "\Fatture"

            Case 4
                strCartellDoc = "\OrdiniDiAcquisto"
            Case 5
                strCartellDoc = "\OrdiniDiVendita"
            Case 6
                strCartellDoc = "\Preventivi"
            Case 7
                strCartellDoc = "\FatturaProforma"
            Case 9
                strCartellDoc = "\RicevutaFiscale"
            Case 12
                strCartellDoc = "\NoteDiAccredito"
            Case 16
                strCartellDoc = "\InterventiTecnici"
        End Select
    End Sub

    ''' <summary>
    ''' Renders one DDT. It binds the document rows, reads the number and date for the file name,
    ''' picks a transport-sheet, Modello4 or standard template, adds the number format parameters,
    ''' renders to PDF bytes and writes the file, then disposes the viewer and records the path as
    ''' an attachment.
    ''' </summary>
    Public Sub StampaPDFDDT(intIDDoc As Integer, intIDTipoDOc As Integer, strTipoDDT As String, bitStampaPrzIvati As Boolean, intDataProdLottoUgualeDataDoc As Integer)
        Dim numDocumentoDaStampare As String
        Dim DataDocDaStampare As String
        Dim nomedocumento As String
        '************************
        'Parametri che si dovranno prelevare dal db
        Dim parameters As Object = New Object()
        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim extension As String = Nothing
        Dim streams As String() = Nothing
        Dim warnings As Warning() = Nothing

        Dim bytes As Byte()


        ' The designer binding source is repointed at this document's rows; the report data source
        ' created later wraps the same object, so it must be set before rendering.
        DTRigheDocumentoBindingSource.DataSource = DSDettaglioDoc(intIDDoc) 'DettaglioDocumento
        DTRigheDocumentoBindingSource.DataMember = "TabDocumenti_Dettaglio"


        ' The header row is read only to build the file name.
        Dim DsTabDoc As DataSet = DSTabDocumenti(intIDDoc) 'Tabdocumenti
        '*******************************************************************************************************
        'Setto Valori x nome file da salvare
        Dim ParametroNumDoc As Single
        ' If the query returns several rows the last one wins. If it returns none, the number and
        ' date stay Nothing and the file is named "DocDiTrasporto N - del .pdf".
        For i As Integer = 0 To DsTabDoc.Tables(0).Rows.Count - 1
            If DsTabDoc.Tables(0).Rows(i).Item("percRitAcconto") IsNot DBNull.Value Then ParametroNumDoc = DsTabDoc.Tables(0).Rows(i).Item("percRitAcconto")

            ' Slashes are not allowed in Windows file names, so they are replaced: a number "12/A"
            ' becomes "12_A".
            numDocumentoDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("Numerazione"), "/", "_")

            ' The date value is converted to text before the replacement, using the current
            ' culture, so a date shown with slashes is written with underscores instead.
            DataDocDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("DataDocumento"), "/", "_")

        Next

        nomedocumento = Replace(DSFiltraDescrDocumento(intIDTipoDOc), "/", "_")
        '********************************************************************************************************************
        Dim report As ReportDataSource = New ReportDataSource()
        ' Model code from the settings; here it only matters for choosing between the Modello4 and
        ' standard DDT templates.
        Dim ModelloReport As String = _ModelloReport()
        'NEL CASO IN CUI ABBIAMO LO SKTRASPORTO CARICO IL FILE .rdlc del tipo corretto
        'altrimenti carico il file di default e senza sktrasporto
        If SQL_VerificaStampaSKTrasportoAbilitata(intIDDoc) = True Then
            'carica parametri e report skTrasporto
            parameters = Parametri_StampaDDTVendita_SkTrasporto(intIDDoc, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc)
            If strTipoDDT = "DDT Classico senza Prezzi" Then
                rptFattura.LocalReport.ReportEmbeddedResource = "ObveVik.DDT_ClassicoSkTr.rdlc"
            Else
                rptFattura.LocalReport.ReportEmbeddedResource = "ObveVik.DDT_ConPrezziSkTr.rdlc"
            End If
        Else
            parameters = Parametri_StampaDDTVendita(intIDDoc, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc, ModelloReport)
            ' And evaluates both sides, so _StampaDDTMod4 is called even when the model is not
            ' Modello4.
            If ModelloReport = "Modello4" And _StampaDDTMod4() = True Then
                Dim PathFileLogoPiePagina As String = Trim(_pathFileLogoPiePagina())
                ' Only the Modello4 templates receive the footer logo path; EnableExternalImages
                ' lets the report load that image from disk.
                parameters.Add(New ReportParameter("par_PathLogoPiePagina", PathFileLogoPiePagina))
                If strTipoDDT = "DDT Classico senza Prezzi" Then
                    rptFattura.LocalReport.ReportEmbeddedResource = "ObveVik.DDT_Classico4.rdlc"
                Else
                    rptFattura.LocalReport.ReportEmbeddedResource = "ObveVik.DDT_ConPrezzi4.rdlc"
                End If

            Else
                If strTipoDDT = "DDT Classico senza Prezzi" Then
                    rptFattura.LocalReport.ReportEmbeddedResource = "ObveVik.DDT_Classico.rdlc"
                Else
                    rptFattura.LocalReport.ReportEmbeddedResource = "ObveVik.DDT_ConPrezzi.rdlc"
                End If

            End If
        End If
        rptFattura.Dock = DockStyle.Fill
        ' The ReportViewer matches data sources to the template's dataset by name, so every
        ' template used here must declare a dataset called "DSDettaglioDoc".
        report.Name = "DSDettaglioDoc"
        report.Value = DTRigheDocumentoBindingSource
        rptFattura.LocalReport.DataSources.Add(report)
        rptFattura.Name = "rptFattura"

        'Formattazione prezzi con i decimali da SQL_intNumDecTotDoc
        parameters.Add(New ReportParameter("par_FormattaPrezzo", RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta)))
        parameters.Add(New ReportParameter("par_FormattaTotali", RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta)))

        rptFattura.LocalReport.EnableExternalImages = True
        ' SetParameters rejects parameters the chosen template does not declare; that exception is
        ' not caught here and ends the whole run in the caller's Catch.
        rptFattura.LocalReport.SetParameters(parameters)
        ' Rendering happens in memory; nothing is written to disk until WriteAllBytes.
        bytes = rptFattura.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streams, warnings)


        ' Only the write is guarded. A locked or open file shows a warning, sets
        ' CreazionePdfInError, and lets the loop continue with the next document.
        Try
            ' Two DDTs with the same number and date map to the same name, so the later one
            ' overwrites the earlier file.
            System.IO.File.WriteAllBytes(strPercorsoDefaultPdf & "\DocDiTrasporto N " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf", bytes)
        Catch ex As Exception
            MessageBox.Show("Il PDF " & numDocumentoDaStampare & " non è stato creato, probabilmente il file è già aperto." & vbNewLine & "Chiudere il documento e riprovare.", "Attenzione!", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            CreazionePdfInError = True
        End Try
        ' After this clean-up the viewer is disposed, which is why the callers create a new one
        ' for each document.
        rptFattura.RefreshReport()
        rptFattura.Clear()
        rptFattura.Dispose()
        'Add allegato
        Percorso_Nome_PDF = strPercorsoDefaultPdf & "\DocDiTrasporto N " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf"
        CollectionAllegatiEmail.Add(Percorso_Nome_PDF)
    End Sub

    ''' <summary>
    ''' Renders invoices, receipts, counter sales and proformas. Parameters and template are chosen
    ''' in successive passes, with later passes overriding earlier ones: first by special type or
    ''' transport sheet, then for type 16, then per type and model, then the "old_" prefix. The file
    ''' prefix comes from the type and then from strTipoFattura.
    ''' </summary>
    Public Sub StampaPDFFatture(intIDDoc As Integer, intIDTipoDOc As Integer, TipoFattura As String, bitStampaPrzIvati As Boolean, intDataProdLottoUgualeDataDoc As Integer)
        Dim numDocumentoDaStampare As String
        Dim DataDocDaStampare As String
        Dim nomedocumento As String
        Dim ReportDaCaricare As String

        '************************
        'Parametri che si dovranno prelevare dal db
        Dim parameters As Object = New Object()
        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim extension As String = Nothing
        Dim streams As String() = Nothing
        Dim warnings As Warning() = Nothing

        Dim bytes As Byte()


        ' Types 3 and 13 read their rows from TabRegFatturaPagamenti_Dettaglio ordered by IDRiga;
        ' every other type uses the standard document rows.
        If intIDTipoDOc = 13 Or intIDTipoDOc = 3 Then
            DTRigheDocumentoBindingSource.DataSource = cl._DataSet("SELECT * FROM  TabRegFatturaPagamenti_Dettaglio WHERE IDDocumento = '" & intIDDoc & "' ORDER BY IDRiga", "TabRegFatturaPagamenti_Dettaglio")
            DTRigheDocumentoBindingSource.DataMember = "TabRegFatturaPagamenti_Dettaglio"
        Else
            DTRigheDocumentoBindingSource.DataSource = DSDettaglioDoc(intIDDoc) 'DettaglioDocumento
            DTRigheDocumentoBindingSource.DataMember = "TabDocumenti_Dettaglio"
        End If


        Dim DsTabDoc As DataSet = DSTabDocumenti(intIDDoc) 'Tabdocumenti
        '*******************************************************************************************************
        'Setto Valori x nome file da salvare

        For i As Integer = 0 To DsTabDoc.Tables(0).Rows.Count - 1

            numDocumentoDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("Numerazione"), "/", "_")
            DataDocDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("DataDocumento"), "/", "_")

        Next

        Dim report As ReportDataSource = New ReportDataSource()
        Dim ModelloReport As String = _ModelloReport()

        '****************************************************************************************************************************
        'parte x selezione report in base al/ai testi che e/sono contenuto nel report
        'selezione report rdlc x file di stampo ed a questo riferito, elimino quindi 
        If intIDTipoDOc = 9 Then
            If _VisStatoCheckBox("chkRicFiascaleDoppiaCopia", "") Then
                ReportDaCaricare = "RicFiscale_2.rdlc"
            Else
                'VARIANTE CARICO MODELLO FOGLIO PRESTAMPATO
                If _VisStatoCheckBox("chkStampaRicFiscaleSuFoglPrestamp", "") Then
                    ReportDaCaricare = "RicFiscale_PrSt.rdlc"
                Else
                    ReportDaCaricare = "RicFiscale.rdlc"
                End If
            End If
            nomedocumento = "Ric.Fiscale N"
            ' The receipt builder gets no model code, and the prefix "Ric.Fiscale N" survives
            ' because ConfermaInvio has cleared strTipoFattura for type 9.
            ModelloReport = Nothing
            ' The checked radio button decides whether the builder prints the updated payments or
            ' those of the first registration.
            parameters = Parametri_StampaFattura(intIDDoc, strTipoFattura, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc, ModelloReport, opzStampaPagamentiAggiornati.Checked)
        ElseIf intIDTipoDOc = 13 Or intIDTipoDOc = 3 Then
            ReportDaCaricare = "rptRegNCreditoForn.rdlc"
            parameters = Parametri_StampaFattura(intIDDoc, strTipoFattura, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc, ModelloReport, opzStampaPagamentiAggiornati.Checked)

            '25/10/2023
            'Modificata modalità visualizzazione data e numero fattura fornitore per note di credito ricevute
            Dim DataFatt As Date = Convert.ToDateTime(cl.sqlScalar_str("SELECT DataFattFornitore FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'"))
            ' Assigning a Date to a String uses the Visual Basic conversion, which leaves out a
            ' midnight time, so only the date appears.
            Dim str_DataFornit As String = DataFatt.Date
            Dim str_NumDoc As String = cl.sqlScalar_str("SELECT NumFattFornitore FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            parameters.Add(New ReportParameter("par_DataFattura", str_DataFornit))
            parameters.Add(New ReportParameter("par_NumFattura", str_NumDoc))
        ElseIf SQL_VerificaStampaSKTrasportoAbilitata(intIDDoc) = True Then
            'carica parametri e report skTrasporto SOLTANTO NEL CASO DI FATTURE DIFFERITE ACCOMPAGNATORIA
            parameters = Parametri_StampaFACC_SkTrasporto(intIDDoc, strTipoFattura, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc)
        Else
            parameters = Parametri_StampaFattura(intIDDoc, strTipoFattura, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc, ModelloReport, opzStampaPagamentiAggiornati.Checked)
        End If

        ' Type 16 replaces both the template and the parameters built in the first pass.
        If intIDTipoDOc = 16 Then
            'INTERVENTI TECNICI
            If _VisStatoCheckBox("opzVisPrezziInskinterventi", "") Then
                ReportDaCaricare = "rpt_SkIntervento.rdlc"
            Else
                ReportDaCaricare = "rpt_SkIntervento_noprz.rdlc"
            End If
            parameters = Parametri_StampaIntervento(intIDDoc, bitStampaPrzIvati)

        End If


        'la variabile report da caricare viene caticata in base al tipo di documento che stiamo gestendo
        If intIDTipoDOc = 7 Then
            ReportDaCaricare = "FattImmediata.rdlc"
            nomedocumento = "Fattura_Proforma N"
        ElseIf intIDTipoDOc = 2 Then
            ' The pre-printed-sheet setting takes priority over the model for type 2.
            If _VisStatoCheckBox("chkStampaRicFiscaleSuFoglPrestamp", "") Then
                'parte x modalita stampa prestampata senza sFondo
                ReportDaCaricare = "FattImmediata_PrSt.rdlc"
            Else
                'mostra modello vec o mod 4 senza considerare più/ vecchio rdlc
                If ModelloReport <> "Modello4" Then
                    If strTipoFattura = "FIMM" Or strTipoFattura = "FNDA" Then
                        If _MostraColInFattureV("vis_NumColli") Then
                            ReportDaCaricare = "FattImmediataNC.rdlc"

                        Else
                            ReportDaCaricare = "FattImmediata.rdlc"
                        End If
                    ElseIf strTipoFattura = "FACC" Then
                        ' FACC documents with the transport sheet enabled use the same template on
                        ' both models.
                        If SQL_VerificaStampaSKTrasportoAbilitata(intIDDoc) = True Then
                            'carica parametri e report skTrasporto SOLTANTO NEL CASO DI FATTURE DIFFERITE ACCOMPAGNATORIA
                            ReportDaCaricare = "FattAccomp_SKTrasp.rdlc"
                        Else
                            If _MostraColInFattureV("vis_NumColli") Then
                                ReportDaCaricare = "FattAccompNC.rdlc"

                            Else
                                ReportDaCaricare = "FattAccomp.rdlc"
                            End If
                        End If
                    End If
                ElseIf ModelloReport = "Modello4" Then
                    If strTipoFattura = "FIMM" Or strTipoFattura = "FNDA" Then
                        If _MostraColInFattureV("vis_NumColli") Then
                            ReportDaCaricare = "FattImmediata4NC.rdlc"
                        Else
                            ReportDaCaricare = "FattImmediata4.rdlc"
                        End If
                    ElseIf strTipoFattura = "FACC" Then
                        If SQL_VerificaStampaSKTrasportoAbilitata(intIDDoc) = True Then
                            'carica parametri e report skTrasporto SOLTANTO NEL CASO DI FATTURE DIFFERITE ACCOMPAGNATORIA
                            ReportDaCaricare = "FattAccomp_SKTrasp.rdlc"
                        Else
                            If _MostraColInFattureV("vis_NumColli") Then
                                ReportDaCaricare = "FattAccomp4NC.rdlc"
                            Else
                                ReportDaCaricare = "FattAccomp4.rdlc"
                            End If
                        End If
                    End If
                End If
            End If
        ElseIf intIDTipoDOc = 8 Then 'qua e un doc di vendita a banco
            '11/10/2023
            'modificato nome file per stamapre senza il report con il messaggio sottostante
            '2^ Report Personalizzato
            ReportDaCaricare = "StampaVenditaBanco.rdlc"
            nomedocumento = "Vendita a Banco N"
            parameters = Parametri_StampaVBanco(intIDDoc, bitStampaPrzIvati)
        End If

        ' The "OLD" setting prefixes whatever template was chosen, e.g. "FattImmediata.rdlc"
        ' becomes "old_FattImmediata.rdlc", so an embedded "old_" variant must exist for each
        ' template reached.
        If _StampaTipoReport("OLD") = True Then ReportDaCaricare = "old_" & ReportDaCaricare

        ' The embedded resource name is the fixed namespace prefix followed by the template file
        ' name.
        rptFattura.LocalReport.ReportEmbeddedResource = "ObveVik." & ReportDaCaricare
        ' The subtype replaces the type-based prefix. For example, type 7 with strTipoFattura
        ' "FACC" is saved as "FatturaAcc N ...". For type 2 with any other subtype, nomedocumento
        ' stays Nothing and the file name starts with a space.
        If strTipoFattura = "FIMM" Then
            nomedocumento = "FatturaImm N"
        ElseIf strTipoFattura = "FACC" Then
            nomedocumento = "FatturaAcc N"
        ElseIf strTipoFattura = "FNDA" Then
            nomedocumento = "FatturaNotaAddebito"
        End If
        rptFattura.Dock = DockStyle.Fill
        report.Name = "DSDettaglioDoc"
        report.Value = DTRigheDocumentoBindingSource
        rptFattura.LocalReport.DataSources.Add(report)
        rptFattura.Name = "rptFattura"
        rptFattura.LocalReport.EnableExternalImages = True
        ' Only the duplicate-copy receipt gets par_SumEsenteIva. It is the sum of TotaleImponibile
        ' over the rows with zero tax, formatted like the totals: rows of 100 and 50 at zero tax
        ' plus a taxed row of 200 give 150.
        If ReportDaCaricare = "RicFiscale_2.rdlc" Then
            'par_SumEsenteIva
            Dim TotEsente As Decimal
            TotEsente = cl._sqlScalar_dec("SELECT SUM(TotaleImponibile) AS SumEsenteIva FROM TabDocumenti_Dettaglio WHERE (TotaleImposta = 0) AND (IDDocumento ='" & intIDDoc & "')")
            parameters.Add(New ReportParameter("par_SumEsenteIva", Format(TotEsente, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta()))))
        End If
        'Formattazione prezzi con i decimali da SQL_intNumDecTotDoc
        parameters.Add(New ReportParameter("par_FormattaPrezzo", RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta)))
        parameters.Add(New ReportParameter("par_FormattaTotali", RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta)))

        rptFattura.LocalReport.SetParameters(parameters)
        bytes = rptFattura.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streams, warnings)


        Try
            ' File name = prefix, number, "- del " and date. For example, "FatturaImm N", "7_B"
            ' and a date become "FatturaImm N 7_B- del <date>.pdf"; the same number and date
            ' overwrite an existing file.
            System.IO.File.WriteAllBytes(strPercorsoDefaultPdf & "\" & nomedocumento & " " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf", bytes)
        Catch ex As Exception
            MessageBox.Show("Il PDF " & numDocumentoDaStampare & " non è stato creato, probabilmente il file è già aperto." & vbNewLine & "Chiudere il documento e riprovare.", "Attenzione!", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            CreazionePdfInError = True
        End Try
        rptFattura.RefreshReport()
        rptFattura.Clear()
        rptFattura.Dispose()
        'Add allegato
        Percorso_Nome_PDF = strPercorsoDefaultPdf & "\" & nomedocumento & " " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf"
        CollectionAllegatiEmail.Add(Percorso_Nome_PDF)
    End Sub

    '******************************************
    '7.3 Stampa PDF Preventivo
    Public Sub StampaPDFPreventivo(intIDDoc As Integer, intIDTipoDOc As Integer, TipoPreventivo As String, bitStampaPrzIvati As Boolean)
        Dim Descrizione_Tipo_Documento = "Preventivo N"
        Dim numDocumentoDaStampare As String
        Dim DataDocDaStampare As String

        Dim ModelloReport As String = _ModelloReport()
        Dim ReportDaCaricare As String
        ' And evaluates both operands, so _StampaPreventiviMod4 is called even for other models.
        If ModelloReport = "Modello4" And _StampaPreventiviMod4() = True Then
            ReportDaCaricare = "Preventivo4.rdlc" 'se false lo stampo in stile vecchio
        Else
            ReportDaCaricare = "Preventivo.rdlc"
        End If


        '************************
        Dim parameters As Object = New Object()
        ' Parameters are built before the data source is bound; the builder receives the id
        ' directly and does not depend on the binding source.
        parameters = Parametri_StampaPreventivoVendita(intIDDoc, bitStampaPrzIvati, _MostrabitVisIntestazioneAziendaInPrev(), _MostraTotIvatiInStampaPrev(), ModelloReport)
        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim extension As String = Nothing
        Dim streams As String() = Nothing
        Dim warnings As Warning() = Nothing

        Dim bytes As Byte()


        DTRigheDocumentoBindingSource.DataSource = DSDettaglioDoc(intIDDoc)
        DTRigheDocumentoBindingSource.DataMember = "TabDocumenti_Dettaglio"

        'Tabdocumenti
        Dim DsTabDoc As DataSet = DSTabDocumenti(intIDDoc)
        '*******************************************************************************************************
        'Setto Valori x nome file da salvare
        Dim ParametroNumDoc As Single
        ' Same naming rule as the other methods: the last header row supplies the number and date,
        ' with slashes turned into underscores.
        For i As Integer = 0 To DsTabDoc.Tables(0).Rows.Count - 1
            If DsTabDoc.Tables(0).Rows(i).Item("percRitAcconto") IsNot DBNull.Value Then ParametroNumDoc = DsTabDoc.Tables(0).Rows(i).Item("percRitAcconto")

            numDocumentoDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("Numerazione"), "/", "_")

            DataDocDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("DataDocumento"), "/", "_")

        Next


        Dim report As ReportDataSource = New ReportDataSource()

        rptFattura.LocalReport.ReportEmbeddedResource = "ObveVik." & ReportDaCaricare
        rptFattura.Dock = DockStyle.Fill
        report.Name = "DSDettaglioDoc"
        report.Value = DTRigheDocumentoBindingSource
        rptFattura.LocalReport.DataSources.Add(report)
        rptFattura.Name = "rptFattura"
        rptFattura.LocalReport.EnableExternalImages = True
        'Formattazione prezzi con i decimali da SQL_intNumDecTotDoc
        parameters.Add(New ReportParameter("par_FormattaPrezzo", RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta)))
        parameters.Add(New ReportParameter("par_FormattaTotali", RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta)))


        rptFattura.LocalReport.SetParameters(parameters)
        bytes = rptFattura.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streams, warnings)


        Try
            ' Two quotes with the same number and date overwrite each other in the folder.
            System.IO.File.WriteAllBytes(strPercorsoDefaultPdf & "\" & Descrizione_Tipo_Documento & " " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf", bytes)
        Catch ex As Exception
            MessageBox.Show("Il PDF " & numDocumentoDaStampare & " non è stato creato, probabilmente il file è già aperto." & vbNewLine & "Chiudere il documento e riprovare.", "Attenzione!", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            CreazionePdfInError = True
        End Try

        rptFattura.RefreshReport()
        rptFattura.Clear()
        rptFattura.Dispose()
        'Add allegato
        Percorso_Nome_PDF = strPercorsoDefaultPdf & "\" & Descrizione_Tipo_Documento & " " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf"
        CollectionAllegatiEmail.Add(Percorso_Nome_PDF)
    End Sub

    '******************************************
    '7.3 Stampa PDF Ordine Vendita
    Public Sub StampaPDFOrdineVendita(intIDDoc As Integer, intIDTipoDOc As Integer, bitStampaPrzIvati As Boolean)
        Dim Descrizione_Tipo_Documento = "Ordine di Vendita N"
        Dim numDocumentoDaStampare As String
        Dim DataDocDaStampare As String
        Dim ModelloReport As String = _ModelloReport()
        Dim ReportDaCaricare As String
        If ModelloReport = "Modello4" And _StampaOrdiniMod4() = True Then
            ReportDaCaricare = "Ordine4.rdlc" 'se false lo stampo in stile vecchio
        Else
            ReportDaCaricare = "Ordine.rdlc"
        End If

        '************************
        Dim parameters As Object = New Object()
        ' The customer-order builder is called with both display flags fixed to False.
        parameters = Parametri_StampaOrdineCliente(intIDDoc, bitStampaPrzIvati, False, False, ModelloReport)
        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim extension As String = Nothing
        Dim streams As String() = Nothing
        Dim warnings As Warning() = Nothing

        Dim bytes As Byte()


        DTRigheDocumentoBindingSource.DataSource = DSDettaglioDoc(intIDDoc)
        DTRigheDocumentoBindingSource.DataMember = "TabDocumenti_Dettaglio"

        Dim DsTabDoc As DataSet = DSTabDocumenti(intIDDoc)
        '*******************************************************************************************************
        'Setto Valori x nome file da salvare
        Dim ParametroNumDoc As Single
        For i As Integer = 0 To DsTabDoc.Tables(0).Rows.Count - 1
            If DsTabDoc.Tables(0).Rows(i).Item("percRitAcconto") IsNot DBNull.Value Then ParametroNumDoc = DsTabDoc.Tables(0).Rows(i).Item("percRitAcconto")

            numDocumentoDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("Numerazione"), "/", "_")

            DataDocDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("DataDocumento"), "/", "_")

        Next


        Dim report As ReportDataSource = New ReportDataSource()

        ' The same template names as purchase orders are used, so the two differ only in their
        ' parameters and file prefix.
        rptFattura.LocalReport.ReportEmbeddedResource = "ObveVik." & ReportDaCaricare
        rptFattura.Dock = DockStyle.Fill
        report.Name = "DSDettaglioDoc"
        report.Value = DTRigheDocumentoBindingSource
        rptFattura.LocalReport.DataSources.Add(report)
        rptFattura.Name = "rptFattura"
        rptFattura.LocalReport.EnableExternalImages = True
        'Formattazione prezzi con i decimali da SQL_intNumDecTotDoc
        parameters.Add(New ReportParameter("par_FormattaPrezzo", RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta)))
        parameters.Add(New ReportParameter("par_FormattaTotali", RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta)))

        rptFattura.LocalReport.SetParameters(parameters)
        bytes = rptFattura.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streams, warnings)


        Try
            System.IO.File.WriteAllBytes(strPercorsoDefaultPdf & "\" & Descrizione_Tipo_Documento & " " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf", bytes)
        Catch ex As Exception
            MessageBox.Show("Il PDF " & numDocumentoDaStampare & " non è stato creato, probabilmente il file è già aperto." & vbNewLine & "Chiudere il documento e riprovare.", "Attenzione!", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            CreazionePdfInError = True
        End Try

        rptFattura.RefreshReport()
        rptFattura.Clear()
        rptFattura.Dispose()
        'Add allegato
        Percorso_Nome_PDF = strPercorsoDefaultPdf & "\" & Descrizione_Tipo_Documento & " " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf"
        CollectionAllegatiEmail.Add(Percorso_Nome_PDF)
    End Sub

    '******************************************
    '7.3 Stampa PDF Ordine Acquisto
    Public Sub StampaPDFOrdineAcquisto(intIDDoc As Integer, intIDTipoDOc As Integer, bitStampaPrzIvati As Boolean)
        Dim Descrizione_Tipo_Documento = "Ordine di Acquisto N"
        Dim numDocumentoDaStampare As String
        Dim DataDocDaStampare As String
        Dim ModelloReport As String = _ModelloReport()
        Dim ReportDaCaricare As String
        If ModelloReport = "Modello4" And _StampaOrdiniMod4() = True Then
            ReportDaCaricare = "Ordine4.rdlc" 'se false lo stampo in stile vecchio
        Else
            ReportDaCaricare = "Ordine.rdlc"
        End If

        '************************
        Dim parameters As Object = New Object()
        ' Only the id, the price flag and the model code are passed to this builder.
        parameters = Parametri_StampaOrdineAlFornitore(intIDDoc, bitStampaPrzIvati, ModelloReport)
        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim extension As String = Nothing
        Dim streams As String() = Nothing
        Dim warnings As Warning() = Nothing

        Dim bytes As Byte()


        DTRigheDocumentoBindingSource.DataSource = DSDettaglioDoc(intIDDoc)
        DTRigheDocumentoBindingSource.DataMember = "TabDocumenti_Dettaglio"

        Dim DsTabDoc As DataSet = DSTabDocumenti(intIDDoc)
        '*******************************************************************************************************
        'Setto Valori x nome file da salvare
        Dim ParametroNumDoc As Single
        For i As Integer = 0 To DsTabDoc.Tables(0).Rows.Count - 1
            If DsTabDoc.Tables(0).Rows(i).Item("percRitAcconto") IsNot DBNull.Value Then ParametroNumDoc = DsTabDoc.Tables(0).Rows(i).Item("percRitAcconto")

            numDocumentoDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("Numerazione"), "/", "_")

            DataDocDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("DataDocumento"), "/", "_")

        Next


        Dim report As ReportDataSource = New ReportDataSource()

        rptFattura.LocalReport.ReportEmbeddedResource = "ObveVik." & ReportDaCaricare
        rptFattura.Dock = DockStyle.Fill
        report.Name = "DSDettaglioDoc"
        report.Value = DTRigheDocumentoBindingSource
        rptFattura.LocalReport.DataSources.Add(report)
        rptFattura.Name = "rptFattura"
        rptFattura.LocalReport.EnableExternalImages = True
        'Formattazione prezzi con i decimali da SQL_intNumDecTotDoc
        parameters.Add(New ReportParameter("par_FormattaPrezzo", RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta)))
        parameters.Add(New ReportParameter("par_FormattaTotali", RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta)))

        rptFattura.LocalReport.SetParameters(parameters)
        bytes = rptFattura.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streams, warnings)


        Try
            System.IO.File.WriteAllBytes(strPercorsoDefaultPdf & "\" & Descrizione_Tipo_Documento & " " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf", bytes)
        Catch ex As Exception
            MessageBox.Show("Il PDF " & numDocumentoDaStampare & " non è stato creato, probabilmente il file è già aperto." & vbNewLine & "Chiudere il documento e riprovare.", "Attenzione!", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            CreazionePdfInError = True
        End Try

        rptFattura.RefreshReport()
        rptFattura.Clear()
        rptFattura.Dispose()
        'Add allegato
        Percorso_Nome_PDF = strPercorsoDefaultPdf & "\" & Descrizione_Tipo_Documento & " " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf"
        CollectionAllegatiEmail.Add(Percorso_Nome_PDF)
    End Sub

    ''' <summary>
    ''' Renders a credit note with the single template NotaDiCredito.rdlc, whatever the model
    ''' setting, and saves it with the prefix "Nota di Credito N".
    ''' </summary>
    Public Sub StampaPDFNoteAccredito(intIDDoc As Integer, intIDTipoDOc As Integer, bitStampaPrzIvati As Boolean)

        Dim Descrizione_Tipo_Documento = "Nota di Credito N"
        Dim numDocumentoDaStampare As String
        Dim DataDocDaStampare As String

        Dim ReportDaCaricare As String = "NotaDiCredito.rdlc"

        '************************
        Dim parameters As Object = New Object()
        ' The credit-note builder receives only the id and the VAT-inclusive price flag.
        parameters = Parametri_StampaNotaDiCredito(intIDDoc, bitStampaPrzIvati)
        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim extension As String = Nothing
        Dim streams As String() = Nothing
        Dim warnings As Warning() = Nothing

        Dim bytes As Byte()

        DTRigheDocumentoBindingSource.DataSource = DSDettaglioDoc(intIDDoc)
        DTRigheDocumentoBindingSource.DataMember = "TabDocumenti_Dettaglio"

        Dim DsTabDoc As DataSet = DSTabDocumenti(intIDDoc)
        '*******************************************************************************************************
        'Setto Valori x nome file da salvare
        Dim ParametroNumDoc As Single
        For i As Integer = 0 To DsTabDoc.Tables(0).Rows.Count - 1
            If DsTabDoc.Tables(0).Rows(i).Item("percRitAcconto") IsNot DBNull.Value Then ParametroNumDoc = DsTabDoc.Tables(0).Rows(i).Item("percRitAcconto")

            numDocumentoDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("Numerazione"), "/", "_")

            DataDocDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("DataDocumento"), "/", "_")

        Next


        Dim report As ReportDataSource = New ReportDataSource()

        rptFattura.LocalReport.ReportEmbeddedResource = "ObveVik." & ReportDaCaricare
        rptFattura.Dock = DockStyle.Fill
        report.Name = "DSDettaglioDoc"
        report.Value = DTRigheDocumentoBindingSource
        rptFattura.LocalReport.DataSources.Add(report)
        rptFattura.Name = "rptFattura"
        rptFattura.LocalReport.EnableExternalImages = True
        'Formattazione prezzi con i decimali da SQL_intNumDecTotDoc
        parameters.Add(New ReportParameter("par_FormattaPrezzo", RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta)))
        parameters.Add(New ReportParameter("par_FormattaTotali", RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta)))


        rptFattura.LocalReport.SetParameters(parameters)
        bytes = rptFattura.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streams, warnings)


        Try
            System.IO.File.WriteAllBytes(strPercorsoDefaultPdf & "\" & Descrizione_Tipo_Documento & " " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf", bytes)
        Catch ex As Exception
            MessageBox.Show("Il PDF " & numDocumentoDaStampare & " non è stato creato, probabilmente il file è già aperto." & vbNewLine & "Chiudere il documento e riprovare.", "Attenzione!", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            CreazionePdfInError = True
        End Try

        rptFattura.RefreshReport()
        rptFattura.Clear()
        rptFattura.Dispose()
        'Add allegato
        Percorso_Nome_PDF = strPercorsoDefaultPdf & "\" & Descrizione_Tipo_Documento & " " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf"
        CollectionAllegatiEmail.Add(Percorso_Nome_PDF)
    End Sub

    ''' <summary>
    ''' Renders a service report. The checkbox setting "opzVisPrezziInskinterventi" selects the
    ''' template with prices or the one without, and the file is saved with the prefix "Intervento
    ''' Tecnico N".
    ''' </summary>
    Public Sub StampaPDFInterventoTecnico(intIDDoc As Integer, intIDTipoDOc As Integer, bitStampaPrzIvati As Boolean)
        Dim Descrizione_Tipo_Documento = "Intervento Tecnico N"
        Dim numDocumentoDaStampare As String
        Dim DataDocDaStampare As String

        Dim ReportDaCaricare As String
        'INTERVENTI TECNICI
        If _VisStatoCheckBox("opzVisPrezziInskinterventi", "") Then
            ReportDaCaricare = "rpt_SkIntervento.rdlc"
        Else
            ReportDaCaricare = "rpt_SkIntervento_noprz.rdlc"
        End If
        '************************
        Dim parameters As Object = New Object()
        ' The intervention builder is the same one StampaPDFFatture uses for type 16.
        parameters = Parametri_StampaIntervento(intIDDoc, bitStampaPrzIvati)
        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim extension As String = Nothing
        Dim streams As String() = Nothing
        Dim warnings As Warning() = Nothing

        Dim bytes As Byte()

        DTRigheDocumentoBindingSource.DataSource = DSDettaglioDoc(intIDDoc)
        DTRigheDocumentoBindingSource.DataMember = "TabDocumenti_Dettaglio"

        Dim DsTabDoc As DataSet = DSTabDocumenti(intIDDoc)
        '*******************************************************************************************************
        'Setto Valori x nome file da salvare
        Dim ParametroNumDoc As Single
        For i As Integer = 0 To DsTabDoc.Tables(0).Rows.Count - 1
            If DsTabDoc.Tables(0).Rows(i).Item("percRitAcconto") IsNot DBNull.Value Then ParametroNumDoc = DsTabDoc.Tables(0).Rows(i).Item("percRitAcconto")

            numDocumentoDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("Numerazione"), "/", "_")

            DataDocDaStampare = Replace(DsTabDoc.Tables(0).Rows(i).Item("DataDocumento"), "/", "_")

        Next


        Dim report As ReportDataSource = New ReportDataSource()

        rptFattura.LocalReport.ReportEmbeddedResource = "ObveVik." & ReportDaCaricare
        rptFattura.Dock = DockStyle.Fill
        report.Name = "DSDettaglioDoc"
        report.Value = DTRigheDocumentoBindingSource
        rptFattura.LocalReport.DataSources.Add(report)
        rptFattura.Name = "rptFattura"
        rptFattura.LocalReport.EnableExternalImages = True
        'Formattazione prezzi con i decimali da SQL_intNumDecTotDoc
        parameters.Add(New ReportParameter("par_FormattaPrezzo", RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta)))
        parameters.Add(New ReportParameter("par_FormattaTotali", RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta)))

        rptFattura.LocalReport.SetParameters(parameters)
        bytes = rptFattura.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streams, warnings)


        Try
            ' The file name follows the same pattern as the other documents, so repeated numbers
            ' and dates overwrite earlier files.
            System.IO.File.WriteAllBytes(strPercorsoDefaultPdf & "\" & Descrizione_Tipo_Documento & " " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf", bytes)
        Catch ex As Exception
            MessageBox.Show("Il PDF " & numDocumentoDaStampare & " non è stato creato, probabilmente il file è già aperto." & vbNewLine & "Chiudere il documento e riprovare.", "Attenzione!", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            CreazionePdfInError = True
        End Try

        rptFattura.RefreshReport()
        rptFattura.Clear()
        rptFattura.Dispose()
        'Add allegato
        Percorso_Nome_PDF = strPercorsoDefaultPdf & "\" & Descrizione_Tipo_Documento & " " & numDocumentoDaStampare & "- del " & DataDocDaStampare & ".pdf"
        CollectionAllegatiEmail.Add(Percorso_Nome_PDF)
    End Sub


    ''' <summary>
    ''' Saves the base folder as the default path, without the type subfolder that the text box
    ''' shows, for example "C:\Pdf" rather than "C:\Pdf\Preventivi".
    ''' </summary>
    Private Sub linkPath_Predef_Pdf_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkPath_Predef_Pdf.LinkClicked
        '2019 modificato path per Pdf
        _AggiornaPath_PDF(Trim(strPercorsoDefaultPdf))
    End Sub

    ''' <summary>
    ''' Lets the user pick a new base folder for this run only; it becomes the default only if the
    ''' link is clicked afterwards.
    ''' </summary>
    Private Sub btnSalvaPathPDF_Click(sender As Object, e As EventArgs) Handles btnSalvaPathPDF.Click
        Dim Percorso As New FolderBrowserDialog
        Percorso.Description = "Imposta il percorso dei file PDF in: "
        If Percorso.ShowDialog = DialogResult.OK Then
            ' Replaces the base folder. The subfolder is still appended by the confirm methods, so
            ' picking "D:\Out" for invoices writes to "D:\Out\Fatture".
            strPercorsoDefaultPdf = Percorso.SelectedPath
            txtPercorsoPDF.Text = strPercorsoDefaultPdf & strCartellDoc
        End If
    End Sub


    ''' <summary>
    ''' Value passed to ValorizzaVariabili and forwarded unchanged to the DDT, invoice and
    ''' transport-sheet parameter builders.
    ''' </summary>
    Dim _intDataProdLottoUgualeDataDoc As Integer

End Class
