Imports Zen.Barcode
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Data.SqlClient

Imports Microsoft.Reporting.WinForms
Imports ClosedXML.Excel
Imports Newtonsoft

Partial Public Class ArchivioDocumenti
    Inherits System.Windows.Forms.Form



    '###########################################################


#Region "Sub Varie"

    Public Sub ApriTipoArchivio(intIDTipoDoc As Integer)

        ' Filtering stays off while the form is being set up. The period handlers below run
        ' FiltraRecord only when bitAvviaFiltro is True, and this method never sets it back to
        ' True.
        bitAvviaFiltro = False

        ' The brand list is filled and then its text is blanked, so no brand is preselected as a
        ' filter.
        Call PopolaMarche()
        cmbMarca.Text = vbNullString

        ' The lookup combos are filled before the document type is chosen, because
        ' SelezionaTipoDoc and the filters depend on cmbTipoDoc already holding its values.
        Call PopolaCmbCausale()
        Call PopolaUtenti()
        Call PopolacmbTipoDocumenti()
        Call PopolaVociStatoSchedaIntervento()
        cmbStatoSchedaIntervento.SelectedIndex = 0
        ' The cost-centre panel appears only when the TAB_PARAMETRI row for the current company
        ' has CentriDiCosto set. Its combo is filled only in that case.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI WHERE IDAzienda ='" & intIDAziendaCorrente & "'") = True Then
            PanCentroDiCosto.Visible = True
            Call PopolaCentroDiCosto()
        Else
            PanCentroDiCosto.Visible = False

        End If
        ' The "new document" menu reads DSTipoDocumenti, so those rows must already be loaded when
        ' this runs.
        Call IMpostaMenuContext()


        ' SelezionaTipoDoc reads the type back from cmbTipoDoc.SelectedValue. The combo's
        ' selection, not this parameter, therefore decides the final layout.
        intTipoDocumento = intIDTipoDoc
        cmbTipoDoc.SelectedValue = intTipoDocumento

        Call SelezionaTipoDoc()

        ' SelezionaTipoDoc blanks txtPostazioneVendita for every type except 5, so the till
        ' identifier is written again after that call.
        txtPostazioneVendita.Text = Trim(_IdentificativoCASSA)

        ' The sort order saved for this form is restored. When nothing was saved (length 0), the
        ' first entry of cmbOrdinaPer is used.
        If Len2(_VisStatoCampoTesto("cmbOrdinaPer", Me.Name)) = 0 Then
            cmbOrdinaPer.SelectedIndex = 0
        Else
            cmbOrdinaPer.Text = _VisStatoCampoTesto("cmbOrdinaPer", Me.Name)
        End If


        ' Setting Checked in code does not raise the Click handlers. The "current day" highlight
        ' and the hidden year, month and date-range controls are therefore set by hand below, as
        ' opzGiornoCorr_Click would do.
        opzGiornoCorr.Checked = True


        ' The name, document number and cost-centre filters start empty every time an archive type
        ' is opened.
        txtCercaXNominativo.Text = vbNullString
        txtNumDoc.Text = vbNullString
        cmbCentriDiCosto.Text = vbNullString


        ' The year combo starts on the current year. It stays hidden until the year period option
        ' is chosen.
        cmbAnno1.Text = DataNow.Year


        opzGiornoCorr.BackColor = Color.FromArgb(44, 149, 207)
        opzGiornoCorr.ForeColor = Color.White
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black
        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black
        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Visible = False
        cmbFiltraMese.Visible = False
        ' The month filter starts on its first entry, which is the state the year option shows
        ' when it is first selected.
        cmbFiltraMese.SelectedIndex = 0
        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black
        panDateRicerca.Visible = False

        opzGiornoCorr.Focus()
        cmbOperatore.Text = vbNullString
        txtPostazioneVendita.Text = Trim(_IdentificativoCASSA)


        ' The lot production-date panel is visible, with its box checked, only when
        ' _DataProdLottoUgualeADataDoc returns True. Otherwise it is hidden and unchecked.
        If _DataProdLottoUgualeADataDoc() = True Then
            panDataProduzLotto.Visible = True
            chkDataProdLottoUgualeDataDoc.Checked = _DataProdLottoUgualeADataDoc()
        Else
            panDataProduzLotto.Visible = False
            chkDataProdLottoUgualeDataDoc.Checked = False
        End If


    End Sub

    ''' <summary>
    ''' Builds the items of ContextMenuNuovo: fixed sales entries, then receipts and credit notes
    ''' only if their rows in DSTipoDocumenti are enabled, then purchase, work-sheet and non-fiscal
    ''' entries. Items are added without clearing the menu first.
    ''' </summary>
    Public Sub IMpostaMenuContext()

        ContextMenuNuovo.Items.Add("Documento di Trasporto")
        ContextMenuNuovo.Items.Add("Fattura Immediata")
        ContextMenuNuovo.Items.Add("Fattura Accompagnatoria")
        ContextMenuNuovo.Items.Add("Fattura Proforma")

        ContextMenuNuovo.Items.Add("Preventivo di Vendita")
        ContextMenuNuovo.Items.Add("Ordine di Acquisto al Fornitore")
        ContextMenuNuovo.Items.Add("Vendita a Banco")

        ' Only two descriptions are checked against the type table. "Ricevuta Fiscale" and "Nota
        ' di Accredito" are added only when their Abilitato column is True. Any other row is
        ' ignored here.
        For x = 0 To DSTipoDocumenti.Tables(0).Rows.Count - 1
            ' strDescrizioneDoc is a shared field. It is overwritten here and again at the end of
            ' SelezionaTipoDoc, which runs later in ApriTipoArchivio.
            strDescrizioneDoc = DSTipoDocumenti.Tables(0).Rows(x).Item("Descrizione")
            If strDescrizioneDoc = "Ricevuta Fiscale" Then
                If DSTipoDocumenti.Tables(0).Rows(x).Item("Abilitato") = True Then
                    ContextMenuNuovo.Items.Add("Ricevuta Fiscale")
                End If
            ElseIf strDescrizioneDoc = "Nota di Accredito" Then
                If DSTipoDocumenti.Tables(0).Rows(x).Item("Abilitato") = True Then
                    ContextMenuNuovo.Items.Add("Nota di Accredito")
                End If
            End If
        Next

        ' These entries are always added after the optional ones, so the menu order depends on
        ' which optional types are enabled.
        ContextMenuNuovo.Items.Add("Ordine di Vendita Cliente")
        ContextMenuNuovo.Items.Add("Reg. Fatt. da Fornitore")
        ContextMenuNuovo.Items.Add("Reg. Fatt. da Fornitore (Carico Magazzino)")
        ContextMenuNuovo.Items.Add("Reg. D.D.T. Acquisto da Fornitore")
        ContextMenuNuovo.Items.Add("Reg. Nota di Accredito da Fornitore")

        ContextMenuNuovo.Items.Add("Reg. Scheda Intervento")

        ContextMenuNuovo.Items.Add("Doc. Carico Non Fiscale")
        ContextMenuNuovo.Items.Add("Doc. Reso al Fornitore / D.D.T. Emesso")
        ContextMenuNuovo.Items.Add("Doc. Reso da Cliente / D.D.T. Ricevuto")

    End Sub

    ''' <summary>
    ''' Adapts the grid columns, buttons, panels and labels to the selected document type. It first
    ''' hides or disables everything type-specific, then the Select Case turns back on only what
    ''' that type uses. Finally it sets the window title.
    ''' </summary>
    Public Sub SelezionaTipoDoc()

        intTipoDocumento = cmbTipoDoc.SelectedValue

        ' Reset block: every optional column, button and panel goes back to hidden or disabled,
        ' and the search boxes are cleared. Each case then starts from the same baseline whatever
        ' type was shown before.
        lblRifDoc.Text = "N° Doc. Fornitore"

        Col_RifOrdine.Visible = False

        CodDocumento.Visible = False
        xmlInviato.Visible = False
        XMLGenerato.Visible = False

        colDocStampato.Visible = False

        colXMLConsegnato.Visible = False
        col_status_Desc.Visible = False
        col_Targa.Visible = False
        Col_Telaio.Visible = False
        colKmPercorsi.Visible = False
        NumDDT.Visible = False
        DataDDT.Visible = False
        NumFattFornitore.Visible = False
        DataFattFornitore.Visible = False
        Ora.Visible = False
        ScontrinoEmesso.Visible = False
        IDCassa.Visible = False
        Pagato.Visible = False
        Acconto.Visible = False
        TotaleSaldato.Visible = False
        TotaleSaldoResiduo.Visible = False
        Contante.Visible = False
        Resto.Visible = False
        lnkReimpostaStatoXML.Visible = False
        lnkSelezionaTutto.Visible = False

        opzFiltraOrdiniNonEvasi.Visible = False
        opzDataFattFornitore.Visible = False
        panStatoPagamento.Visible = False
        panSchedaIntervento.Visible = False
        panCausaleTrasporto.Visible = False
        opzVisDocGenerati.Visible = False

        pan_Costi_Ricavi.Visible = False
        ' btnAnteprimaStampa and panUtentePostazione are not reset here. Every listed case enables
        ' the preview button. panUtentePostazione, once shown by type 8 or 5, stays visible when
        ' another type is chosen.
        txtNumDocRicevuto.Enabled = False
        txtNumDoc.Enabled = False
        btnGeneraFattAcq.Enabled = False
        btnGeneraDDT.Enabled = False
        btnFattPA.Enabled = False
        btnAggStatoInvio.Enabled = False

        btnGeneraSkedaIntervento.Enabled = False
        btnGeneraFatt.Enabled = False
        btnReportPdf.Enabled = False
        btnInviaMail.Enabled = False

        btnGeneraNotaDiCredito.Enabled = False


        txtNumDocRicevuto.Clear()
        txtNumDoc.Clear()

        cmbCausale.Text = Nothing


        txtPostazioneVendita.Text = vbNullString

        ' The date and number headers go back to document wording. The registered purchase types
        ' 3, 10, 11 and 13 replace this with registration wording.
        DataDocumento.HeaderText = "Data Doc."
        Numerazione.HeaderText = "N. Doc."
        opzDate.Text = "Data Documento"


        ' Resets the work-sheet status filter to its first entry. Type 16 then overrides it with
        ' "*Tutte*".
        cmbStatoSchedaIntervento.SelectedIndex = 0
        ' Each case lists the extra columns, panels and actions for one numeric type id. Ids
        ' without a case keep the reset layout.
        Select Case intTipoDocumento

            ' Types 1 and 14 share transport-document options. Only type 1 shows the cost/revenue
            ' panel, so type 14 keeps it hidden.
            Case 1, 14  'Doc Trasporto

                If intTipoDocumento = 14 Then
                    pan_Costi_Ricavi.Visible = False
                Else
                    If pan_Costi_Ricavi.Visible = False Then pan_Costi_Ricavi.Visible = True
                End If

                opzVisDocGenerati.Visible = True

                panCausaleTrasporto.Visible = True
                btnAnteprimaStampa.Enabled = True

                btnGeneraFatt.Enabled = True


                btnReportPdf.Enabled = True
                btnInviaMail.Enabled = True
                txtNumDoc.Enabled = True
            ' Type 2 shows vehicle columns, electronic-invoice status columns and payment columns.
            ' It enables credit-note generation and disables the generate-DDT and generate-invoice
            ' actions.
            Case 2  'Fatture
                col_Targa.Visible = True
                Col_Telaio.Visible = True
                colKmPercorsi.Visible = True

                xmlInviato.Visible = True
                XMLGenerato.Visible = True
                colDocStampato.Visible = True
                colXMLConsegnato.Visible = True
                CodDocumento.Visible = True


                Pagato.Visible = True
                Acconto.Visible = True
                TotaleSaldato.Visible = True
                TotaleSaldoResiduo.Visible = True

                ' The delivery-status description column is shown only when the active service
                ' tier string is exactly "PremiumPlus".
                If _TipoServizioFattProAttivo() = "PremiumPlus" Then
                    col_status_Desc.Visible = True
                Else
                    col_status_Desc.Visible = False
                End If

                txtNumDoc.Enabled = True
                btnAnteprimaStampa.Enabled = True
                btnGeneraDDT.Enabled = False
                btnGeneraFatt.Enabled = False
                btnGeneraFattAcq.Enabled = False
                btnReportPdf.Enabled = True

                btnInviaMail.Enabled = True
                btnGeneraNotaDiCredito.Enabled = True
                panCausaleTrasporto.Visible = True

                lnkReimpostaStatoXML.Visible = True
                lnkSelezionaTutto.Visible = True

                panStatoPagamento.Visible = True

                If pan_Costi_Ricavi.Visible = False Then pan_Costi_Ricavi.Visible = True

                ' VB's And evaluates both sides, so DisabilitaPerSmart is always called. The
                ' electronic-invoice send and status-update buttons are enabled only when the
                ' module flag is 1 and DisabilitaPerSmart returns False.
                If ModuloFatturaElettronica = 1 And DisabilitaPerSmart() = False Then
                    btnFattPA.Enabled = True
                    btnAggStatoInvio.Enabled = True
                Else
                    btnFattPA.Enabled = False
                    btnAggStatoInvio.Enabled = False
                End If

            ' Type 4 allows generating a purchase invoice. It turns on the unfulfilled-orders
            ' filter and checks it, so the list starts with open orders only.
            Case 4 'ordine a Fornitore
                txtNumDoc.Enabled = True
                btnReportPdf.Enabled = True
                btnInviaMail.Enabled = True
                btnAnteprimaStampa.Enabled = True
                btnGeneraFattAcq.Enabled = True
                opzFiltraOrdiniNonEvasi.Visible = True
                opzFiltraOrdiniNonEvasi.Checked = True

            ' Type 6 can generate a work sheet, a DDT or an invoice, and it offers the "generated
            ' documents" option.
            Case 6  'schede intervento
                col_Targa.Visible = True
                Col_Telaio.Visible = True
                colKmPercorsi.Visible = True


                btnGeneraSkedaIntervento.Enabled = True
                txtNumDoc.Enabled = True
                btnReportPdf.Enabled = True
                btnInviaMail.Enabled = True
                btnAnteprimaStampa.Enabled = True
                btnGeneraDDT.Enabled = True
                btnGeneraFatt.Enabled = True

                If pan_Costi_Ricavi.Visible = False Then pan_Costi_Ricavi.Visible = True
                opzVisDocGenerati.Visible = True


            ' Type 7 shares type 6's columns and DDT/invoice generation, but it cannot create a
            ' work sheet.
            Case 7  'preventivi e ordini
                col_Targa.Visible = True
                Col_Telaio.Visible = True
                colKmPercorsi.Visible = True
                If pan_Costi_Ricavi.Visible = False Then pan_Costi_Ricavi.Visible = True
                opzVisDocGenerati.Visible = True
                txtNumDoc.Enabled = True
                btnReportPdf.Enabled = True
                btnInviaMail.Enabled = True
                btnAnteprimaStampa.Enabled = True
                btnGeneraDDT.Enabled = True
                btnGeneraFatt.Enabled = True

            ' Type 8 adds time, receipt-issued, till, payment, cash and change columns. It shows
            ' the user/station panel.
            Case 8  'Scontrini
                col_Targa.Visible = True
                Col_Telaio.Visible = True
                colKmPercorsi.Visible = True
                Ora.Visible = True
                ScontrinoEmesso.Visible = True
                IDCassa.Visible = True
                Pagato.Visible = True
                Acconto.Visible = True
                TotaleSaldato.Visible = True
                TotaleSaldoResiduo.Visible = True

                Contante.Visible = True
                Resto.Visible = True
                If pan_Costi_Ricavi.Visible = False Then pan_Costi_Ricavi.Visible = True
                panStatoPagamento.Visible = True
                panUtentePostazione.Visible = True
                txtNumDoc.Enabled = True
                btnAnteprimaStampa.Enabled = True
                btnGeneraFatt.Enabled = True
                btnGeneraDDT.Enabled = True


            ' Type 12 mirrors type 2's electronic-invoice columns and buttons, but it has no
            ' payment columns and no generation actions.
            Case 12  'Ricevute Fiscali
                col_Targa.Visible = True
                Col_Telaio.Visible = True
                colKmPercorsi.Visible = True
                xmlInviato.Visible = True
                XMLGenerato.Visible = True

                colXMLConsegnato.Visible = True


                If _TipoServizioFattProAttivo() = "PremiumPlus" Then
                    col_status_Desc.Visible = True
                Else
                    col_status_Desc.Visible = False
                End If

                lnkReimpostaStatoXML.Visible = True
                lnkSelezionaTutto.Visible = True
                If ModuloFatturaElettronica = 1 And DisabilitaPerSmart() = False Then
                    btnFattPA.Enabled = True
                    btnAggStatoInvio.Enabled = True

                Else
                    btnFattPA.Enabled = False
                    btnAggStatoInvio.Enabled = False
                End If

                txtNumDoc.Enabled = True
                btnReportPdf.Enabled = True
                btnInviaMail.Enabled = True
                btnAnteprimaStampa.Enabled = True

            ' Type 5 shows the order-reference column and relabels the reference field. It is the
            ' only case that refills the till identifier after the reset block cleared it.
            Case 5 'ordine Cliente

                col_Targa.Visible = True
                Col_Telaio.Visible = True
                colKmPercorsi.Visible = True
                Col_RifOrdine.Visible = True

                If pan_Costi_Ricavi.Visible = False Then pan_Costi_Ricavi.Visible = True
                panUtentePostazione.Visible = True

                ' The generated-documents option stays hidden for type 5, although the work-sheet,
                ' DDT and invoice actions are enabled.
                opzVisDocGenerati.Visible = False

                opzFiltraOrdiniNonEvasi.Visible = True
                opzFiltraOrdiniNonEvasi.Checked = True

                lblRifDoc.Text = "RIfer. Ordine"

                txtPostazioneVendita.Text = Trim(_IdentificativoCASSA)

                btnAnteprimaStampa.Enabled = True
                btnInviaMail.Enabled = True
                btnReportPdf.Enabled = True
                txtNumDoc.Enabled = True
                btnGeneraSkedaIntervento.Enabled = True
                btnGeneraDDT.Enabled = True
                btnGeneraFatt.Enabled = True

            ' Types 3, 10, 11 and 13 are registered documents. They enable txtNumDocRicevuto
            ' instead of txtNumDoc for searching, and relabel the date and number columns as
            ' registration data.
            Case 3
                NumFattFornitore.Visible = True
                DataFattFornitore.Visible = True
                Pagato.Visible = True
                Acconto.Visible = True
                TotaleSaldato.Visible = True
                TotaleSaldoResiduo.Visible = True
                btnAnteprimaStampa.Enabled = True
                txtNumDocRicevuto.Enabled = True
                panStatoPagamento.Visible = True
                ' Type 3 offers the supplier-invoice-date period option next to the registration
                ' date range.
                opzDataFattFornitore.Visible = True
                DataDocumento.HeaderText = "Data Reg."
                Numerazione.HeaderText = "N. Reg."
                opzDate.Text = "Data Reg. Doc."
            ' Type 10 shows the same columns and options as type 3.
            Case 10
                NumFattFornitore.Visible = True
                DataFattFornitore.Visible = True
                Pagato.Visible = True
                Acconto.Visible = True
                TotaleSaldato.Visible = True
                TotaleSaldoResiduo.Visible = True
                opzDataFattFornitore.Visible = True
                panStatoPagamento.Visible = True
                txtNumDocRicevuto.Enabled = True
                btnAnteprimaStampa.Enabled = True
                DataDocumento.HeaderText = "Data Reg."
                Numerazione.HeaderText = "N. Reg."
                opzDate.Text = "Data Reg. Doc."
            ' Type 11 shows DDT number and date instead of supplier invoice fields. It can
            ' generate a purchase invoice and has no payment columns.
            Case 11
                NumDDT.Visible = True
                DataDDT.Visible = True
                opzVisDocGenerati.Visible = True
                opzDataFattFornitore.Visible = True
                txtNumDocRicevuto.Enabled = True
                btnAnteprimaStampa.Enabled = True
                btnGeneraFattAcq.Enabled = True
                DataDocumento.HeaderText = "Data Reg."
                Numerazione.HeaderText = "N. Reg."
                opzDate.Text = "Data Reg. Doc."
            ' Type 13 matches type 10, except that the supplier-invoice-date period option stays
            ' hidden.
            Case 13


                NumFattFornitore.Visible = True
                DataFattFornitore.Visible = True
                Pagato.Visible = True
                Acconto.Visible = True
                TotaleSaldato.Visible = True
                TotaleSaldoResiduo.Visible = True

                panStatoPagamento.Visible = True
                txtNumDocRicevuto.Enabled = True
                btnAnteprimaStampa.Enabled = True
                DataDocumento.HeaderText = "Data Reg."
                Numerazione.HeaderText = "N. Reg."
                opzDate.Text = "Data Reg. Doc."
            ' Types 15 and 21 only enable number search, preview and the payment-status panel.
            Case 15, 21
                txtNumDoc.Enabled = True
                btnAnteprimaStampa.Enabled = True
                panStatoPagamento.Visible = True

            ' Type 9 shows vehicle and payment columns with print, PDF and email actions. It has
            ' no generation buttons.
            Case 9
                col_Targa.Visible = True
                Col_Telaio.Visible = True
                colKmPercorsi.Visible = True
                Pagato.Visible = True
                Acconto.Visible = True
                TotaleSaldato.Visible = True
                TotaleSaldoResiduo.Visible = True
                panStatoPagamento.Visible = True
                If pan_Costi_Ricavi.Visible = False Then pan_Costi_Ricavi.Visible = True

                btnInviaMail.Enabled = True
                btnAnteprimaStampa.Enabled = True
                txtNumDoc.Enabled = True
                btnReportPdf.Enabled = True
            ' Type 16 is the only type that shows the work-sheet status panel. Its filter is set
            ' to "*Tutte*", so sheets of every status are listed.
            Case 16
                col_Targa.Visible = True
                Col_Telaio.Visible = True
                colKmPercorsi.Visible = True
                pan_Costi_Ricavi.Visible = True
                opzVisDocGenerati.Visible = True

                panSchedaIntervento.Visible = True
                cmbStatoSchedaIntervento.Text = "*Tutte*"
                txtNumDoc.Enabled = True
                btnReportPdf.Enabled = True
                btnInviaMail.Enabled = True
                btnAnteprimaStampa.Enabled = True
                btnGeneraFatt.Enabled = True

            ' Type 17 enables only number search and preview.
            Case 17

                txtNumDoc.Enabled = True
                btnAnteprimaStampa.Enabled = True


        End Select

        ' The title combines the description of the selected type with the current calendar year.
        ' The year does not follow the chosen period filter.
        strDescrizioneDoc = DSFiltraDescrDocumento(intTipoDocumento)
        Me.Text = "Archivio Documenti " & strDescrizioneDoc & " - Anno:" & Convert.ToInt32(DataNow.Year)

    End Sub

    ''' <summary>
    ''' On close, the main panel's summary of open documents is refreshed if that panel is open. The
    ''' export and selection collections are emptied, and the form settings are saved.
    ''' </summary>
    Private Sub ArchivioDocumenti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        If VerificaFormAperto("PannelloPrincipale") = True Then
            CType(Owner, PannelloPrincipale).RiepilogoDocAperti()
        End If
        CollectionDocDaEsportare.Clear()
        CollectionDocSelect.Clear()

        EsportaSettings()

    End Sub

    ''' <summary>
    ''' Setting DialogResult to Cancel tells a caller that showed this form as a dialog that nothing
    ''' was chosen. Close then ends the form.
    ''' </summary>
    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region


#Region "Filtra per periodo"
    ''' <summary>
    ''' Period option "up to today". Each period handler highlights its own button with the blue
    ''' fill and white text, returns the others to transparent and black, and hides the controls the
    ''' period does not use. The first four keep panPeriodo at height 90.
    ''' </summary>
    Private Sub opzAdOggi_Click(sender As Object, e As EventArgs) Handles opzAdOggi.Click

        panPeriodo.Size = New Size(290, 90)
        opzAdOggi.BackColor = Color.FromArgb(44, 149, 207)
        opzAdOggi.ForeColor = Color.White

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Visible = False


        cmbFiltraMese.Visible = False

        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black

        opzDataFattFornitore.BackColor = Color.Transparent
        opzDataFattFornitore.ForeColor = Color.Black

        panDateRicerca.Visible = False

        ' The trimmed caption of the clicked option is saved under "FiltraPer" for this form name,
        ' so the chosen period can be stored with the other saved settings.
        Dim strText As String = ""

        strText = Trim(opzAdOggi.Text)
        _Agg_StatoCampoTesto("FiltraPer", Me.Name, strText)

        ' Filtering runs only when bitAvviaFiltro is True. A click while the form is still being
        ' set up only changes the look.
        If bitAvviaFiltro = True Then Call FiltraRecord()

    End Sub

    ''' <summary>
    ''' Period option "current day". It is the same pattern as the other period handlers, with its
    ''' own highlight and saved caption.
    ''' </summary>
    Private Sub opzGiornoCorr_Click(sender As Object, e As EventArgs) Handles opzGiornoCorr.Click
        panPeriodo.Size = New Size(290, 90)
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.FromArgb(44, 149, 207)
        opzGiornoCorr.ForeColor = Color.White

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Visible = False

        cmbFiltraMese.Visible = False
        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black

        opzDataFattFornitore.BackColor = Color.Transparent
        opzDataFattFornitore.ForeColor = Color.Black

        panDateRicerca.Visible = False

        Dim strText As String = ""

        strText = Trim(opzGiornoCorr.Text)
        _Agg_StatoCampoTesto("FiltraPer", Me.Name, strText)

        If bitAvviaFiltro = True Then Call FiltraRecord()

    End Sub

    ''' <summary>
    ''' Period option "current month". It hides the year and month pickers, since the month comes
    ''' from the current date rather than from cmbFiltraMese.
    ''' </summary>
    Private Sub opzMeseCorrente_Click(sender As Object, e As EventArgs) Handles opzMeseCorrente.Click


        panPeriodo.Size = New Size(290, 90)
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.FromArgb(44, 149, 207)
        opzMeseCorrente.ForeColor = Color.White

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Visible = False

        cmbFiltraMese.Visible = False
        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black

        opzDataFattFornitore.BackColor = Color.Transparent
        opzDataFattFornitore.ForeColor = Color.Black

        panDateRicerca.Visible = False

        Dim strText As String = ""

        strText = Trim(opzMeseCorrente.Text)
        _Agg_StatoCampoTesto("FiltraPer", Me.Name, strText)

        If bitAvviaFiltro = True Then Call FiltraRecord()

    End Sub

    ''' <summary>
    ''' Period option "year". It is the only option that shows cmbAnno1 and cmbFiltraMese, so the
    ''' filter can use a chosen year and month.
    ''' </summary>
    Private Sub opzAnno_Click(sender As Object, e As EventArgs) Handles opzAnno.Click


        panPeriodo.Size = New Size(290, 90)
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        opzAnno.BackColor = Color.FromArgb(44, 149, 207)
        opzAnno.ForeColor = Color.White
        cmbAnno1.Visible = True

        cmbFiltraMese.Visible = True
        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black

        opzDataFattFornitore.BackColor = Color.Transparent
        opzDataFattFornitore.ForeColor = Color.Black

        panDateRicerca.Visible = False

        Dim strText As String = ""

        strText = Trim(opzAnno.Text)
        _Agg_StatoCampoTesto("FiltraPer", Me.Name, strText)

        If bitAvviaFiltro = True Then Call FiltraRecord()
    End Sub

    ''' <summary>
    ''' Date-range option on the document date. panPeriodo grows from 90 to 140 in height to make
    ''' room for panDateRicerca with the start and end pickers.
    ''' </summary>
    Private Sub opzDate_Click(sender As Object, e As EventArgs) Handles opzDate.Click


        panPeriodo.Size = New Size(290, 140)
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Visible = False


        cmbFiltraMese.Visible = False
        opzDate.BackColor = Color.FromArgb(44, 149, 207)
        opzDate.ForeColor = Color.White

        opzDataFattFornitore.BackColor = Color.Transparent
        opzDataFattFornitore.ForeColor = Color.Black

        panDateRicerca.Visible = True

        ' Unlike the four period options above, this handler does not save its caption under
        ' "FiltraPer". It calls FiltraRecord without checking bitAvviaFiltro.
        Call FiltraRecord()

    End Sub

    ''' <summary>
    ''' Date-range option on the supplier invoice date. Its layout matches opzDate_Click, and it too
    ''' filters at once without checking bitAvviaFiltro or saving the choice.
    ''' </summary>
    Private Sub opzDataFattFornitore_Click(sender As Object, e As EventArgs) Handles opzDataFattFornitore.Click

        panPeriodo.Size = New Size(290, 140)
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Visible = False


        cmbFiltraMese.Visible = False
        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black

        opzDataFattFornitore.BackColor = Color.FromArgb(44, 149, 207)
        opzDataFattFornitore.ForeColor = Color.White

        panDateRicerca.Visible = True

        Call FiltraRecord()

    End Sub

#End Region

    ''' <summary>
    ''' Every change of the start date re-runs the filter at once, including changes made from code.
    ''' This happens even while the range panel is hidden.
    ''' </summary>
    Private Sub dteDataInizio_ValueChanged(sender As Object, e As EventArgs) Handles dteDataInizio.ValueChanged
        Call FiltraRecord()
    End Sub

    ''' <summary>
    ''' The end-date picker re-runs the filter on each change, the same way as the start date.
    ''' </summary>
    Private Sub dteDataFine_ValueChanged(sender As Object, e As EventArgs) Handles dteDataFine.ValueChanged
        Call FiltraRecord()
    End Sub

#Region "Mouse wheel"
    Private Sub dgElenco_MouseWheel(sender As Object, e As MouseEventArgs) Handles dgElenco.MouseWheel


    End Sub


#End Region

End Class
