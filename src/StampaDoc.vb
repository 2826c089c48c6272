Imports Microsoft.Reporting.WinForms
''' <summary>
''' Builds and shows the print preview of one document. StampaDocumento copies its arguments into
''' the form's fields, binds the detail rows, picks an embedded .rdlc file from the document type,
''' the customer model and saved settings, fills a parameter list and hosts a new ReportViewer in
''' one of two panels. The hide-columns checkbox and the refresh button dispose the current viewer
''' and call StampaDocumento again with the stored fields, so StampaDocumento must have run once
''' before either control is used. Customer orders (type 5) use the option bar panel with layout and
''' column choices, every other type uses panReport, and every call ends by marking the document as
''' printed.
''' </summary>
Public Class StampaDoc

    ''' <summary>
    ''' Recreated on every StampaDocumento call; the handlers dispose the previous instance first,
    ''' and disposing a WinForms control also removes it from its parent panel, so only one viewer
    ''' is shown at a time.
    ''' </summary>
    Private WithEvents rptFattura As ReportViewer
    ''' <summary>
    ''' This field and the five after it, plus bitStampaPagamentiAggiornati, hold the arguments of
    ''' the last StampaDocumento call so the checkbox and refresh handlers can rebuild the same
    ''' preview without the caller.
    ''' </summary>
    Dim intIDDoc As Integer
    Dim strCodTipoDoc As String
    Dim bitStampaPrzIvati As Boolean
    Dim intDataProdLottoUgualeDataDoc As Integer
    Dim intIDTipoDOc As Integer
    Dim strTipoDDT As String
    Dim EseguiFiltro As Integer
    ''' <summary>
    ''' This and bitNascondiTotIvati are recomputed from settings only in the customer order (5) and
    ''' quote (6) branches, and only those branches pass them on; other types leave them untouched.
    ''' </summary>
    Dim bitNascondiIntestazioneAzienda As Boolean
    Dim bitNascondiTotIvati As Boolean
    Dim bitStampaPagamentiAggiornati As Boolean

    Private Sub StampaDoc_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub


    ''' <summary>
    ''' DisposeMe runs before the icon is set; it does not close or dispose the form.
    ''' </summary>
    Private Sub StampaDoc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DisposeMe()
        Me.Icon = IconaProgramma()
    End Sub

    ''' <summary>
    ''' Forces a blocking full garbage collection and waits for pending finalizers, so it pauses the
    ''' UI thread; it runs on load and again after every preview is built. SuppressFinalize(Me)
    ''' takes this form off the finalization queue.
    ''' </summary>
    Public Sub DisposeMe()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The setting is saved before the rebuild because the type 5 branch reads the same
    ''' "chkHiddenColOrdV" setting to choose Ordine2.rdlc; rebuilding first would still show the old
    ''' layout.
    ''' </summary>
    Private Sub chkHiddenColOrdV_Click(sender As Object, e As EventArgs) Handles chkHiddenColOrdV.Click
        Dim chkHideCol As Boolean
        If chkHiddenColOrdV.Checked = True Then
            chkHideCol = True
        Else
            chkHideCol = False
        End If
        _Agg_StatoCheckBox("chkHiddenColOrdV", "", chkHideCol)
        Me.rptFattura.Dispose()
        StampaDocumento(intIDDoc, strCodTipoDoc, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc, intIDTipoDOc, strTipoDDT, bitStampaPagamentiAggiornati)
    End Sub

    ''' <summary>
    ''' Passing 1 as refreshPrint makes StampaDocumento take the layout from the combo instead of
    ''' the saved "LayoutPrintMode" setting, so a combo change only shows up when this button is
    ''' clicked.
    ''' </summary>
    Private Sub btnRefreshReport_Click(sender As Object, e As EventArgs) Handles btnRefreshReport.Click
        Me.rptFattura.Dispose()
        Dim refreshReport = 1
        StampaDocumento(intIDDoc, strCodTipoDoc, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc, intIDTipoDOc, strTipoDDT, bitStampaPagamentiAggiornati, refreshReport)
    End Sub

    ''' <summary>
    ''' refreshPrint is 0 for a first display from the caller and nonzero for a rebuild; every other
    ''' argument is stored in the form's fields and reused by the handlers.
    ''' </summary>
    Public Sub StampaDocumento(_intIDDoc As Integer, _strCodTipoDoc As String,
                               _bitStampaPrzIvati As Boolean, _intDataProdLottoUgualeDataDoc As Integer, _intIDTipoDOc As Integer, _strTipoDDT As String,
                               _bitStampaPagamentiAggiornati As Boolean, Optional refreshPrint As Int32 = 0)
        Dim strModelloDocumentoCliente As String
        Dim strChiParamFileRpt As String
        Dim rptDs As ReportDataSource
        Dim strNomeFileRpt As String
        Dim reportParameters As New List(Of ReportParameter)

        Dim strLayoutMode As String

        ' On first display the saved layout is read and the combo is synced to it; a saved value
        ' other than "WithImage" or "GridOnly" leaves the combo as it is and is still sent
        ' unchanged in par_LayoutMode. On refresh, index 0 gives "WithImage" and any other index,
        ' including -1 with nothing selected, gives "GridOnly".
        If refreshPrint = 0 Then
            strLayoutMode = _VisStatoCampoTesto("LayoutPrintMode", "")
            If strLayoutMode = "WithImage" Then
                cmbLayoutPrint.SelectedIndex = 0
            ElseIf strLayoutMode = "GridOnly" Then
                cmbLayoutPrint.SelectedIndex = 1
            End If
        Else
            If cmbLayoutPrint.SelectedIndex = 0 Then
                strLayoutMode = "WithImage"
            Else
                strLayoutMode = "GridOnly"
            End If
        End If
        ' Stored before anything else because the code below reads the fields, not the arguments.
        intIDDoc = _intIDDoc
        strCodTipoDoc = _strCodTipoDoc
        bitStampaPrzIvati = _bitStampaPrzIvati
        intDataProdLottoUgualeDataDoc = _intDataProdLottoUgualeDataDoc
        intIDTipoDOc = _intIDTipoDOc
        strTipoDDT = _strTipoDDT
        bitStampaPagamentiAggiornati = _bitStampaPagamentiAggiornati
        ' Setting Checked from code raises CheckedChanged but not Click, so loading the saved
        ' state here does not trigger another rebuild through chkHiddenColOrdV_Click.
        If intIDTipoDOc = 5 Then 'STAMPA ORDINE AL CLIENTE (INCLUSI ORDINI ESTERNI)
            panReport.Visible = False
            panOrdiniVenditaTop.Visible = True
            panOrdiniVenditaBody.Visible = True
            chkHiddenColOrdV.Checked = _VisStatoCheckBox("chkHiddenColOrdV", "")
        Else
            panReport.Visible = True
            panOrdiniVenditaTop.Visible = False
            panOrdiniVenditaBody.Visible = False
        End If

        ' Types 13 and 3 bind payment detail rows ordered by IDRiga; every other type binds
        ' document detail rows. Either way the report receives them under the single data source
        ' name "DSDettaglioDoc" set further down.
        Select Case intIDTipoDOc
            Case 13, 3
                DTRigheDocumentoBindingSource.DataSource = cl._DataSet("SELECT * FROM  TabRegFatturaPagamenti_Dettaglio WHERE IDDocumento = '" & intIDDoc & "' ORDER BY IDRiga", "TabRegFatturaPagamenti_Dettaglio")
                DTRigheDocumentoBindingSource.DataMember = "TabRegFatturaPagamenti_Dettaglio"
            Case Else
                DTRigheDocumentoBindingSource.DataSource = DSDettaglioDoc(intIDDoc)
                DTRigheDocumentoBindingSource.DataMember = "TabDocumenti_Dettaglio"
        End Select

        ' The model string is compared below against "Modello1", "Modello2", "Modello4" and
        ' "Modello5"; any other value falls through to the default file names.
        strModelloDocumentoCliente = _ModelloReport()

        rptDs = New ReportDataSource

        ' Types 1 and 14 are delivery notes. With the transport sheet enabled only the two
        ' strTipoDDT values checked below pick a file. Otherwise the file depends on strTipoDDT,
        ' the model and whether the packages column is shown; for example "DDT con Prezzi" with
        ' "Modello4", _StampaDDTMod4 True and vis_NumColli shown gives DDT_ConPrezzi4NCol.rdlc.
        ' VB's And does not short-circuit, so _StampaDDTMod4() runs even when the model is not
        ' "Modello4".
        If intIDTipoDOc = 1 Or intIDTipoDOc = 14 Then
            'DDT con scheda di trasporto
            If SQL_VerificaStampaSKTrasportoAbilitata(intIDDoc) = True Then
                'Creo la lista di parametri
                reportParameters = Parametri_StampaDDTVendita_SkTrasporto(intIDDoc, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc)

                If strTipoDDT = "DDT Classico senza Prezzi" Then
                    strNomeFileRpt = "DDT_ClassicoSkTr.rdlc"
                ElseIf strTipoDDT = "DDT con Prezzi" Then
                    strNomeFileRpt = "DDT_ConPrezziSkTr.rdlc"
                End If
            Else
                'Creo la lista di parametri
                reportParameters = Parametri_StampaDDTVendita(intIDDoc, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc, strModelloDocumentoCliente)

                If strTipoDDT = "DDT Classico senza Prezzi" Then
                    If strModelloDocumentoCliente = "Modello4" And _StampaDDTMod4() = True Then
                        If _MostraColInDDT("vis_NumColli") Then
                            strNomeFileRpt = "DDT_Classico4NCol.rdlc"
                        Else
                            strNomeFileRpt = "DDT_Classico4.rdlc"
                        End If
                    ElseIf strModelloDocumentoCliente = "Modello5" Then
                        ' "Modello5" uses the same file for both delivery note kinds, and the two
                        ' flags added here are the only difference from other uses of that file.
                        strNomeFileRpt = "DDTFattImmAccUG.rdlc"
                        reportParameters.Add(New ReportParameter("par_Doc_DDT", True))
                        reportParameters.Add(New ReportParameter("par_Doc_FATT", False))
                    Else
                        If _MostraColInDDT("vis_NumColli") Then
                            strNomeFileRpt = "DDT_ClassicoNCol.rdlc"
                        Else
                            strNomeFileRpt = "DDT_Classico.rdlc"
                        End If
                    End If
                ElseIf strTipoDDT = "DDT con Prezzi" Then
                    If strModelloDocumentoCliente = "Modello4" And _StampaDDTMod4() = True Then
                        If _MostraColInDDT("vis_NumColli") Then
                            strNomeFileRpt = "DDT_ConPrezzi4NCol.rdlc"
                        Else
                            strNomeFileRpt = "DDT_ConPrezzi4.rdlc"
                        End If
                    Else
                        If strModelloDocumentoCliente = "Modello5" Then
                            strNomeFileRpt = "DDTFattImmAccUG.rdlc"
                            reportParameters.Add(New ReportParameter("par_Doc_DDT", True))
                            reportParameters.Add(New ReportParameter("par_Doc_FATT", False))
                        Else
                            If _MostraColInDDT("vis_NumColli") Then
                                strNomeFileRpt = "DDT_ConPrezziNCol.rdlc"
                            Else
                                strNomeFileRpt = "DDT_ConPrezzi.rdlc"
                            End If
                        End If
                    End If
                ElseIf strTipoDDT = "DDT_Classico_senza_Prezzi_statoConsegna" Then
                    If _MostraColInDDT("vis_NumColli") Then
                        strNomeFileRpt = "DDT_ClassicoNCol_mod2.rdlc"
                    Else
                        strNomeFileRpt = "DDT_Classico_mod2.rdlc"
                    End If

                End If
            End If
        ElseIf intIDTipoDOc = 4 Then 'Ordine al fornitore
            ' The "4" layout needs both the "Modello4" model and the _StampaOrdiniMod4 setting;
            ' either one alone gives Ordine.rdlc.
            If strModelloDocumentoCliente = "Modello4" And _StampaOrdiniMod4() = True Then
                strNomeFileRpt = "Ordine4.rdlc"
            Else
                strNomeFileRpt = "Ordine.rdlc"
            End If
            'Creo la lista di parametri
            reportParameters = Parametri_StampaOrdineAlFornitore(intIDDoc, bitStampaPrzIvati, strModelloDocumentoCliente)
        ElseIf intIDTipoDOc = 5 Then 'Ordine al cliente
            ' The saved hide-prices setting takes priority over the model: when it is on,
            ' Ordine2.rdlc is used whatever the model is.
            If _VisStatoCheckBox("chkHiddenColOrdV", "") = True Then
                strNomeFileRpt = "Ordine2.rdlc"
            Else
                If strModelloDocumentoCliente = "Modello4" And _StampaOrdiniMod4() = True Then
                    strNomeFileRpt = "Ordine4.rdlc"
                Else
                    strNomeFileRpt = "Ordine.rdlc"
                End If
            End If
            ' Both flags copy the setting values directly and are passed to
            ' Parametri_StampaOrdineCliente together with the model.
            If _MostrabitVisIntestazioneAziendaInOrdiniV() = True Then
                bitNascondiIntestazioneAzienda = True
            Else
                bitNascondiIntestazioneAzienda = False
            End If

            If _MostraTotIvatiInOrdiniV() = True Then
                bitNascondiTotIvati = True
            Else
                bitNascondiTotIvati = False
            End If
            'Creo la lista di parametri
            reportParameters = Parametri_StampaOrdineCliente(intIDDoc, bitStampaPrzIvati, bitNascondiIntestazioneAzienda, bitNascondiTotIvati, strModelloDocumentoCliente)
        ElseIf intIDTipoDOc = 6 Then 'PREVENTIVO CLIENTE
            ' Same rule as orders: "Preventivo4.rdlc" needs both "Modello4" and the
            ' _StampaPreventiviMod4 setting.
            If strModelloDocumentoCliente = "Modello4" And _StampaPreventiviMod4() = True Then
                strNomeFileRpt = "Preventivo4.rdlc"
            Else
                strNomeFileRpt = "Preventivo.rdlc"
            End If
            If _MostrabitVisIntestazioneAziendaInPrev() = True Then
                bitNascondiIntestazioneAzienda = True
            Else
                bitNascondiIntestazioneAzienda = False
            End If

            If _MostraTotIvatiInStampaPrev() = True Then
                bitNascondiTotIvati = True
            Else
                bitNascondiTotIvati = False
            End If
            'Creo la lista di parametri
            reportParameters = Parametri_StampaPreventivoVendita(intIDDoc, bitStampaPrzIvati, bitNascondiIntestazioneAzienda, bitNascondiTotIvati, strModelloDocumentoCliente)
        ElseIf intIDTipoDOc = 7 Then 'FATTURA IMMEDIATA
            ' Immediate invoices pass Nothing where credit notes and the final branch pass the
            ' customer model to Parametri_StampaFattura.
            strNomeFileRpt = "FattImmediata.rdlc"
            strChiParamFileRpt = Nothing
            'Creo la lista di parametri
            reportParameters = Parametri_StampaFattura(intIDDoc, strCodTipoDoc, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc,
                                                            strChiParamFileRpt, bitStampaPagamentiAggiornati)
        ElseIf intIDTipoDOc = 9 Then 'RICEVUTA FISCALE
            ' The double-copy setting is checked first, so when both settings are on,
            ' RicFiscale_2.rdlc wins over the pre-printed paper layout.
            If _VisStatoCheckBox("chkRicFiascaleDoppiaCopia", "") = True Then
                strNomeFileRpt = "RicFiscale_2.rdlc"
            ElseIf _VisStatoCheckBox("chkStampaRicFiscaleSuFoglPrestamp", "") = True Then
                strNomeFileRpt = "RicFiscale_PrSt.rdlc"
            Else
                strNomeFileRpt = "RicFiscale.rdlc"
            End If
            strChiParamFileRpt = Nothing
            'Creo la lista di parametri
            reportParameters = Parametri_StampaFattura(intIDDoc, strCodTipoDoc, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc,
                                                            strChiParamFileRpt, bitStampaPagamentiAggiornati)
        ElseIf intIDTipoDOc = 16 Then 'Scheda Interventi
            ' Type 16 covers both work orders ("DocOrdineLavoro") and intervention sheets. Work
            ' orders add four text fields from TabDocumenti, each read by its own query, as extra
            ' report parameters.
            If strCodTipoDoc = "DocOrdineLavoro" Then
                If _StampaTipoReport("Ixvitor") = True Then
                    strNomeFileRpt = "rpt_OrdineLavoro_Ixvitor.rdlc"
                Else
                    strNomeFileRpt = "rpt_OrdineLavoro.rdlc"
                End If
                'Creo la lista di parametri
                reportParameters = Parametri_StampaIntervento(intIDDoc, bitStampaPrzIvati)
                Dim strDescrizLavoro = cl.sqlScalar_str("SELECT DescrizioneLavori FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                Dim strSegnalazioni = cl.sqlScalar_str("SELECT Segnalazioni FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                Dim strListaDanni = cl.sqlScalar_str("SELECT ListaDanni FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                Dim strSpesaPreventivo = cl.sqlScalar_str("SELECT SpesaPreventivo FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                reportParameters.Add(New ReportParameter("par_DescrizioneLavori", strDescrizLavoro))
                reportParameters.Add(New ReportParameter("par_Segnalazioni", strSegnalazioni))
                reportParameters.Add(New ReportParameter("par_ListaDanni", strListaDanni))
                reportParameters.Add(New ReportParameter("par_SpesaPreventivo", strSpesaPreventivo))
            Else
                ' Intervention sheets choose between the priced and unpriced layouts from the
                ' saved "opzVisPrezziInskinterventi" setting.
                If _VisStatoCheckBox("opzVisPrezziInskinterventi", "") = True Then
                    strNomeFileRpt = "rpt_SkIntervento.rdlc"
                Else
                    strNomeFileRpt = "rpt_SkIntervento_noprz.rdlc"
                End If
                'Creo la lista di parametri
                reportParameters = Parametri_StampaIntervento(intIDDoc, bitStampaPrzIvati)
            End If
        ElseIf intIDTipoDOc = 12 Then 'NOTA DI CREDITO VENDITA
            strNomeFileRpt = "NotaDiCredito.rdlc"
            'Creo la lista di parametri
            reportParameters = Parametri_StampaFattura(intIDDoc, strCodTipoDoc, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc,
                                                            strModelloDocumentoCliente, bitStampaPagamentiAggiornati)
        ElseIf intIDTipoDOc = 13 Or intIDTipoDOc = 3 Then 'NOTA DI Credito Fornitore
            ' These types bind payment detail rows above. The supplier invoice date is converted
            ' to DateTime and cut to its date before being stored as a string, so the parameter
            ' carries no time of day.
            strNomeFileRpt = "rptRegNCreditoForn.rdlc"
            'Creo la lista di parametri
            reportParameters = Parametri_StampaFattura(intIDDoc, strCodTipoDoc, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc,
                                                            strModelloDocumentoCliente, bitStampaPagamentiAggiornati)
            Dim strDataFatturaFornitore As String = Convert.ToDateTime(cl.sqlScalar_str("SELECT DataFattFornitore FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")).Date
            Dim strNumFatturaFornitore = cl.sqlScalar_str("SELECT NumFattFornitore FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            reportParameters.Add(New ReportParameter("par_DataFattura", strDataFatturaFornitore))
            reportParameters.Add(New ReportParameter("par_NumFattura", strNumFatturaFornitore))

        ElseIf intIDTipoDOc = 10 Or intIDTipoDOc = 11 Or intIDTipoDOc = 15 Or intIDTipoDOc = 17 Or intIDTipoDOc = 21 Then 'Fattura ACQUISTO
            ' All these purchase types share one layout and differ only in where the date and
            ' number come from: type 10 uses the supplier invoice fields, 11 the DDT fields, 15
            ' and 21 the supplier date with the document number, and 17 the document's own date
            ' and number.
            strNomeFileRpt = "RP_AcquistoReso.rdlc"
            strChiParamFileRpt = Nothing
            'Creo la lista di parametri
            reportParameters = Parametri_StampaFattura(intIDDoc, strCodTipoDoc, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc,
                                                            strChiParamFileRpt, bitStampaPagamentiAggiornati)

            Dim strDataFatturaFornitore, strNumFatturaFornitore As String
            If intIDTipoDOc = 10 Then
                strDataFatturaFornitore = cl.sqlScalar_str("SELECT DataFattFornitore FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                strNumFatturaFornitore = cl.sqlScalar_str("SELECT NumFattFornitore FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            ElseIf intIDTipoDOc = 11 Then
                strDataFatturaFornitore = cl.sqlScalar_str("SELECT DataDDT FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                strNumFatturaFornitore = cl.sqlScalar_str("SELECT NumDDT FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            ElseIf intIDTipoDOc = 15 Or intIDTipoDOc = 21 Then 'BOLLA RESO
                strDataFatturaFornitore = cl.sqlScalar_str("SELECT DataFattFornitore FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                strNumFatturaFornitore = cl.sqlScalar_str("SELECT NumeroDocumento FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            ElseIf intIDTipoDOc = 17 Then 'DDT CONTO LAVORO
                strDataFatturaFornitore = cl.sqlScalar_str("SELECT DataDocumento FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
                strNumFatturaFornitore = cl.sqlScalar_str("SELECT NumeroDocumento FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            End If
            reportParameters.Add(New ReportParameter("par_DataFattura", strDataFatturaFornitore))
            reportParameters.Add(New ReportParameter("par_NumFattura", strNumFatturaFornitore))
        Else
            'FATTURA ACCOMPAGNATORIA
            If SQL_VerificaStampaSKTrasportoAbilitata(intIDDoc) = True Then
                'Creo la lista di parametri
                reportParameters = Parametri_StampaFACC_SkTrasporto(intIDDoc, strCodTipoDoc, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc)
            Else
                'Creo la lista di parametri
                reportParameters = Parametri_StampaFattura(intIDDoc, strCodTipoDoc, bitStampaPrzIvati, intDataProdLottoUgualeDataDoc,
                                                            strModelloDocumentoCliente, bitStampaPagamentiAggiornati)
            End If
        End If
        ' Type 2 reaches the final Else branch above, which fills only the parameters, so its file
        ' is chosen here. The pre-printed paper setting overrides the model; otherwise "Modello4"
        ' has its own files and every other model uses the default ones. For example "Modello2", code
        ' "FACC", transport sheet off and packages column shown gives FattAccompNC.rdlc.
        If intIDTipoDOc = 2 Then 'Vendita immediata
            If _VisStatoCheckBox("chkStampaRicFiscaleSuFoglPrestamp", "") = True Then 'Vendita immediata
                strNomeFileRpt = "FattImmediata_PrSt.rdlc"
            Else
                If strModelloDocumentoCliente <> "Modello4" Then
                    If strCodTipoDoc = "FIMM" Or strCodTipoDoc = "FNDA" Then
                        If _MostraColInFattureV("vis_NumColli") Then
                            strNomeFileRpt = "FattImmediataNC.rdlc"
                        Else
                            strNomeFileRpt = "FattImmediata.rdlc"
                        End If
                    ElseIf strCodTipoDoc = "FACC" Then
                        If SQL_VerificaStampaSKTrasportoAbilitata(intIDDoc) = True Then
                            strNomeFileRpt = "FattAccomp_SKTrasp.rdlc"
                        Else
                            If _MostraColInFattureV("vis_NumColli") Then
                                strNomeFileRpt = "FattAccompNC.rdlc"
                            Else
                                strNomeFileRpt = "FattAccomp.rdlc"
                            End If
                        End If
                    End If
                ElseIf strModelloDocumentoCliente = "Modello4" Then
                    If strCodTipoDoc = "FIMM" Or strCodTipoDoc = "FNDA" Then
                        If _MostraColInFattureV("vis_NumColli") Then
                            strNomeFileRpt = "FattImmediata4NC.rdlc"
                        Else
                            strNomeFileRpt = "FattImmediata4.rdlc"
                        End If
                    ElseIf strCodTipoDoc = "FACC" Then
                        If SQL_VerificaStampaSKTrasportoAbilitata(intIDDoc) = True Then
                            strNomeFileRpt = "FattAccomp_SKTrasp.rdlc"
                        Else
                            If _MostraColInFattureV("vis_NumColli") Then
                                strNomeFileRpt = "FattAccomp4NC.rdlc"
                            Else
                                strNomeFileRpt = "FattAccomp4.rdlc"
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Applied after every branch so it prefixes whatever file was chosen, turning
        ' "Ordine.rdlc" into "old_Ordine.rdlc"; any name selection added later must come before
        ' this.
        If _StampaTipoReport("OLD") Then
            strNomeFileRpt = "old_" & strNomeFileRpt
        End If
        ' Added for every document type, although the layout combo is only visible for customer
        ' orders.
        reportParameters.Add(New ReportParameter("par_LayoutMode", strLayoutMode))

        rptFattura = New ReportViewer
        rptFattura.Dock = DockStyle.Fill

        ' This name must match the dataset name declared in the .rdlc, or the report finds no
        ' rows.
        rptDs.Name = "DSDettaglioDoc"
        rptDs.Value = DTRigheDocumentoBindingSource
        rptFattura.LocalReport.DataSources.Add(rptDs)

        rptFattura.LocalReport.ReportEmbeddedResource = Nothing

        rptFattura.Location = New Point(0, 0)
        rptFattura.Name = "rptFattura"
        rptFattura.Size = New Size(782, 533)
        rptFattura.TabIndex = 2
        ' The file is loaded as an embedded resource named assembly name, a dot, then the file
        ' name, so each .rdlc must be embedded under exactly that name.
        rptFattura.LocalReport.ReportEmbeddedResource = My.Application.Info.AssemblyName & "." & strNomeFileRpt

        ' Lets the report show images referenced by external path or URL instead of only embedded
        ' ones.
        rptFattura.LocalReport.EnableExternalImages = True

        rptFattura.SetDisplayMode(DisplayMode.PrintLayout)

        ' Customer orders place the viewer in the body panel under the option bar so the checkbox,
        ' combo and refresh button stay visible above it.
        If intIDTipoDOc = 5 Then 'ORDINE AL CLIENTE
            panReport.Visible = False
            panOrdiniVenditaBody.Visible = True
            panOrdiniVenditaBody.Controls.Add(rptFattura)
            rptFattura.RefreshReport()
        Else
            panReport.Controls.Add(rptFattura)
            rptFattura.RefreshReport()
        End If

        ' Only the double-copy receipt gets the total taxable amount of rows with zero tax; for
        ' rows of 100 and 50 with TotaleImposta 0 it sends 150, formatted with the document total
        ' decimals. It is added before SetParameters below, so it reaches the report.
        If strNomeFileRpt = "RicFiscale_2.rdlc" Then
            Dim Sum_Esente_Iva = cl._sqlScalar_dec("SELECT SUM(TotaleImponibile) AS SumEsenteIva FROM TabDocumenti_Dettaglio WHERE (TotaleImposta = 0) AND (IDDocumento ='" & intIDDoc & "')")
            reportParameters.Add(New ReportParameter("par_SumEsenteIva", Format(Sum_Esente_Iva, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))))
        End If

        ' Prices and totals use separate format strings built from their own decimal counts and
        ' the currency.
        Dim strFormatBasic = RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta)
        reportParameters.Add(New ReportParameter("par_FormattaPrezzo", strFormatBasic))

        Dim strFormatBasicTot = RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta)
        reportParameters.Add(New ReportParameter("par_FormattaTotali", strFormatBasicTot))

        ' The parameter list is applied only here, after the first refresh, and this second
        ' RefreshReport renders with it; every parameter must be added before this line.
        rptFattura.LocalReport.SetParameters(reportParameters)
        rptFattura.RefreshReport()

        DisposeMe()

        'Aggiorno status doc in Tabella documenti per indicare che è stato stampato 
        Dim bitDocStampato = True
        ' Runs at the end of every call, including rebuilds from the checkbox and the refresh
        ' button, setting DocStampato to the string "True" that VB produces from the Boolean.
        cl._sql_comando("UPDATE TabDocumenti SET [DocStampato] = '" & bitDocStampato & "' WHERE IDDocumento = '" & intIDDoc & "'")
    End Sub

End Class
