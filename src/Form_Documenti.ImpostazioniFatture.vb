Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Configures the document form for one kind of document at a time: each Impostazioni_
    ''' procedure is called for pro forma invoices, invoices, tax receipts or quotes and shows or
    ''' hides tabs, panels, options, detail-grid columns and "include from" menu items. Every
    ''' procedure follows the same order: tabs and payment panels, the warehouse-movement option,
    ''' the VAT-inclusive price flag followed by SelezionaIvatoNonIvato, bitMostraGiacenza, the grid
    ''' columns read from that kind's saved "vis_" settings, the global module gates (cost centres,
    ''' sizes and colours, lots and serials), the default footer and general notes from
    ''' TAB_PARAMETRI, and finally the include menus. Impostazioni_Fattura also branches on
    ''' strTipoFatt and fills strNomeDocumento, so strTipoFatt must already hold a code before it
    ''' runs. The fields bitMostraGiacenza and strNomeDocumento keep the values set here for the
    ''' rest of the form.
    ''' </summary>
    Dim bitMostraGiacenza As Boolean ' usata per sapere se è stata selezionata la visualizzazione della giacenza (true=selezionata altrimenti false)
    Dim strNomeDocumento As String 'Usata in imposta destinazione per sapere quale nome documento inserire nelle cartelle e sotto cartelle
    ''' <summary>
    ''' Document code read by Impostazioni_Fattura, which recognises only "FIMM", "FNDA", "FACC" and
    ''' "FPRO"; the procedures below never assign it, so it must be set before that procedure is
    ''' called.
    ''' </summary>
    Dim strTipoFatt As String

    ''' <summary>
    ''' Added to TabControl1 by the "FIMM", "FNDA" and "FACC" branches; none of the procedures shown
    ''' removes it.
    ''' </summary>
    Friend WithEvents TabFatturaElettronica As System.Windows.Forms.TabPage


    ''' <summary>
    ''' Pro forma setup: it hides shipping, due dates and payment entry, turns warehouse movement
    ''' off, applies the pro forma column settings and lets rows be included only from quotes,
    ''' orders and intervention sheets.
    ''' </summary>
    Sub Impostazioni_FatturaProforma()

        'Nascondo il tab delle spedizioni 
        TabControl1.TabPages.Remove(TabPageSpedizioni)

        'Nascondo le informazioni relative alle scadenze ed ai pagamenti
        panelScadenze.Visible = False
        panelInsScadenzeEPagamenti.Visible = False
        btnInsModPagDaElenco.Visible = False

        TabControl1.TabPages.Remove(TabPageSpedizioni)

        'Deseleziono il movimente magazzino per default per le fatture proforma, cosi facendo so che ho la griglia giacenza vuota 
        'Se decido di togliere la spunta lo faccio dopo la selezione della variabile bitMostraGiacenza col bottone visualizza giacenza
        opzMovimentaMagazzino.Visible = False
        ' With movement unchecked and the option hidden, the user cannot turn on stock movement
        ' for this document from the form.
        opzMovimentaMagazzino.Checked = False

        'Seleziono lo stato del prezzo ivato o non ivato e visualizzo l'etichetta prezzo ivato se serve
        opzInsPrzIvato.Checked = _MostraPrzIvatiInFattureV()
        ' The checkbox is set before SelezionaIvatoNonIvato runs so that anything it reads from
        ' opzInsPrzIvato sees the saved value; pro forma invoices use the same VAT-inclusive
        ' setting as invoices, _MostraPrzIvatiInFattureV.
        SelezionaIvatoNonIvato()

        'Seleziono la visualizzazione della giacenza
        bitMostraGiacenza = _MostraColInFattProforma("vis_Giacenza")

        'Visualizzo le colonne selezionate in configurazione form
        dgDettagli.Columns("CodArticolo").Visible = _MostraColInFattProforma("vis_CodArticolo")
        ' Every column below takes its visibility from the pro forma settings keyed by "vis_" plus
        ' a name; bitMostraGiacenza, read just above, drives the Giacenza column further down and
        ' keeps its value in the field after this procedure ends.
        dgDettagli.Columns("categoria").Visible = _MostraColInFattProforma("vis_categoria")
        dgDettagli.Columns("NumColli").Visible = _MostraColInFattProforma("vis_NumColli")
        ' The calculate-packages link follows the same flag as the NumColli column, so, for
        ' example, vis_NumColli = True shows both and False hides both.
        If _MostraColInFattProforma("vis_NumColli") = True Then
            btnCalcolaNColli.Visible = True
        Else
            btnCalcolaNColli.Visible = False
        End If

        dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInFattProforma("vis_colUbicazioneMag")
        dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInFattProforma("vis_AliquotaIVA")
        dgDettagli.Columns("ModListino").Visible = _MostraColInFattProforma("vis_ModListino")
        dgDettagli.Columns("Sconto1").Visible = _MostraColInFattProforma("vis_Sconto1")
        dgDettagli.Columns("Sconto2").Visible = _MostraColInFattProforma("vis_Sconto2")
        dgDettagli.Columns("Sconto3").Visible = _MostraColInFattProforma("vis_Sconto3")
        dgDettagli.Columns("StoricoPrezzi").Visible = _MostraColInFattProforma("vis_StoricoPrezzi")
        dgDettagli.Columns("StoricoSconti").Visible = _MostraColInFattProforma("vis_StoricoSconti")
        ' The company-wide cost-centre parameter overrides the form setting: with CentriDiCosto
        ' False the column is hidden even when vis_CentroDiCosto is True.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
            dgDettagli.Columns("CentroDiCosto").Visible = _MostraColInFattProforma("vis_CentroDiCosto")
        Else
            'Se non attivo la gestione Centri di costo, lo nascondo a prescindere
            dgDettagli.Columns("CentroDiCosto").Visible = False
        End If
        dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInFattProforma("vis_TotaleImponibile")
        dgDettagli.Columns("TotaleImposta").Visible = _MostraColInFattProforma("vis_TotaleImposta")
        dgDettagli.Columns("Provv").Visible = _MostraColInFattProforma("vis_Provv")
        dgDettagli.Columns("prezzoAcquisto").Visible = _MostraColInFattProforma("vis_prezzoAcquisto")
        dgDettagli.Columns("Magazzino").Visible = _MostraColInFattProforma("vis_Magazzino")
        ' Only a value of exactly 1 enables sizes and colours; both columns share the single
        ' vis_TagliaColore flag, so they are always shown or hidden together.
        If ModuloTaglieEColori = 1 Then
            dgDettagli.Columns("Colore").Visible = _MostraColInFattProforma("vis_TagliaColore")
            dgDettagli.Columns("Taglia").Visible = _MostraColInFattProforma("vis_TagliaColore")
        Else
            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False
        End If
        dgDettagli.Columns("ScaricaMagazzino").Visible = _MostraColInFattProforma("vis_ScaricaMagazzino")

        ''Visualizzo la colonna giacenza in base alla selezione fatta tramite il bottone visualizza giacenza 
        dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza
        ' Lot and serial columns depend on lot management being active; when it is off all four
        ' are hidden whatever their saved flags say.
        If _GestLottiSeriali() Then
            dgDettagli.Columns("SerialeLotto").Visible = _MostraColInFattProforma("vis_SerialeLotto")
            dgDettagli.Columns("DataScadLotto").Visible = _MostraColInFattProforma("vis_DataScadLotto")
            dgDettagli.Columns("DataProdLotto").Visible = _MostraColInFattProforma("vis_DataProdLotto")
            dgDettagli.Columns("NomeFornitoreRif").Visible = _MostraColInFattProforma("vis_NomeFornitoreRif")
        Else
            dgDettagli.Columns("SerialeLotto").Visible = False
            dgDettagli.Columns("DataScadLotto").Visible = False
            dgDettagli.Columns("DataProdLotto").Visible = False
            dgDettagli.Columns("NomeFornitoreRif").Visible = False
        End If

        'visualizzo in primis la nota predefinita in anagrafica azienda, nota impostabile in configurazione tipi di pagamento
        cmbNotePieDiPagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagFattProf FROM TAB_PARAMETRI")
        ' Both notes replace whatever text the boxes held; each document kind reads its own pair
        ' of TAB_PARAMETRI columns, here the ones ending in FattProf.
        txtNoteGeneriche.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenFattProf FROM TAB_PARAMETRI")

        'nascondo le opzioni inserisci riga se prelevati daINCLUDI
        MnuIncludiFattura.Visible = False
        ' A pro forma invoice can take rows only from quotes, orders and intervention sheets; the
        ' invoice, pro forma, delivery note and supplier order entries are hidden.
        MnuIncludiFatturaProforma.Visible = False
        MnuIncludiDDT.Visible = False
        MnuIncludiPrev.Visible = True
        MnuIncludiOrdine.Visible = True
        MnuIncludiOrdineAlFornitore.Visible = False
        MnuSkIntervento.Visible = True

    End Sub


    ''' <summary>
    ''' Invoice setup: the strTipoFatt branch handles what differs by invoice code, then a shared
    ''' section applies the invoice column settings, notes, include menus, lot production date and
    ''' cash-accounting VAT options, and always shows btnGeneraOrdineSottoscorta; a code outside the
    ''' four runs only the shared section and leaves tabs and strNomeDocumento as they were.
    ''' </summary>
    Sub Impostazioni_Fattura()


        ' "FIMM" and "FNDA" set up the form in the same way and differ only in the document name
        ' stored in strNomeDocumento.
        If strTipoFatt = "FIMM" Then

            strNomeDocumento = "Fattura Immediata"

            'Nascondo il tab delle spedizioni 
            TabControl1.TabPages.Remove(TabPageSpedizioni)

            'Nascondo il check box stampa scheda trasporto non valido per fattura immediata
            opzStampaSchedaTrasporto.Visible = False
            ' The ScaricaMagazzino visibility set in each branch is later replaced by the
            ' vis_ScaricaMagazzino setting in the shared section.
            dgDettagli.Columns("ScaricaMagazzino").Visible = True

            'Aggiungo il tab della fatturazione elettronica che per le fatture diverse da accompagnatorie è sempre visibile
            TabControl1.TabPages.Add(TabFatturaElettronica)
            ' The button that opens the electronic invoice fields is shown together with its tab;
            ' the "FPRO" branch touches neither.
            btnCampiFattElttr.Visible = True

        ElseIf strTipoFatt = "FNDA" Then

            strNomeDocumento = "Fattura Nota di Addebito"

            'Nascondo il tab delle spedizioni 
            TabControl1.TabPages.Remove(TabPageSpedizioni)

            'Nascondo il check box stampa scheda trasporto non valido per fattura Nota di Addebito
            opzStampaSchedaTrasporto.Visible = False
            dgDettagli.Columns("ScaricaMagazzino").Visible = True

            'Aggiungo il tab della fatturazione elettronica che per le fatture diverse da accompagnatorie è sempre visibile
            TabControl1.TabPages.Add(TabFatturaElettronica)
            btnCampiFattElttr.Visible = True

        ElseIf strTipoFatt = "FACC" Then

            ' The accompanying invoice is the only code that shows both the shipping tab and the
            ' transport sheet print option.
            strNomeDocumento = "Fattura Accompagnatoria"

            'visualizzo il tab Spedizioni
            TabControl1.TabPages.Add(TabPageSpedizioni)
            ' Restores the saved state of the automatic package count checkbox, looked up by the
            ' checkbox name and this form's Name.
            opzCalcolaColliAut.Checked = _VisStatoCheckBox("opzCalcolaColliAut", Me.Name)
            opzStampaSchedaTrasporto.Visible = True
            dgDettagli.Columns("ScaricaMagazzino").Visible = True

            'Aggiungo il tab della fatturazione elettronica
            TabControl1.TabPages.Add(TabFatturaElettronica)
            btnCampiFattElttr.Visible = True


        ElseIf strTipoFatt = "FPRO" Then

            'visualizzo il tab Spedizioni
            TabControl1.TabPages.Add(TabPageSpedizioni)
            ' "FPRO" does not set strNomeDocumento, so the field keeps whatever value it held
            ' before this call.
            opzCalcolaColliAut.Checked = _VisStatoCheckBox("opzCalcolaColliAut", Me.Name)
            opzStampaSchedaTrasporto.Visible = False
            'Deseleziono il movimente magazzino per default per le fatture proforma, cosi facendo so che ho la griglia giacenza vuota 
            'Se decido di togliere la spunta lo faccio dopo la selezione della variabile bitMostraGiacenza col bottone visualizza giacenza
            opzMovimentaMagazzino.Visible = False
            ' As in Impostazioni_FatturaProforma, movement is unchecked and hidden so that this
            ' code cannot move stock from the form.
            opzMovimentaMagazzino.Checked = False
            dgDettagli.Columns("ScaricaMagazzino").Visible = False

        End If



        'Seleziono lo stato del prezzo ivato o non ivato e visualizzo l'etichetta prezzo ivato se serve
        opzInsPrzIvato.Checked = _MostraPrzIvatiInFattureV()
        ' The VAT-inclusive flag comes from the invoice setting for every strTipoFatt code, "FPRO"
        ' included.
        SelezionaIvatoNonIvato()

        'Seleziono la visualizzazione della giacenza
        bitMostraGiacenza = _MostraColInFattureV("vis_Giacenza")

        'Visualizzo le colonne selezionate in configurazione form
        dgDettagli.Columns("CodArticolo").Visible = _MostraColInFattureV("vis_CodArticolo")
        dgDettagli.Columns("categoria").Visible = _MostraColInFattureV("vis_categoria")
        dgDettagli.Columns("NumColli").Visible = _MostraColInFattureV("vis_NumColli")
        ' The settings function is queried a second time for the same key to drive the
        ' calculate-packages link, so the link and the NumColli column always match.
        If _MostraColInFattureV("vis_NumColli") = True Then
            btnCalcolaNColli.Visible = True
        Else
            btnCalcolaNColli.Visible = False
        End If

        dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInFattureV("vis_AliquotaIVA")
        dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInFattureV("vis_colUbicazioneMag")
        dgDettagli.Columns("ModListino").Visible = _MostraColInFattureV("vis_ModListino")
        dgDettagli.Columns("Sconto1").Visible = _MostraColInFattureV("vis_Sconto1")
        dgDettagli.Columns("Sconto2").Visible = _MostraColInFattureV("vis_Sconto2")
        dgDettagli.Columns("Sconto3").Visible = _MostraColInFattureV("vis_Sconto3")
        dgDettagli.Columns("StoricoPrezzi").Visible = _MostraColInFattureV("vis_StoricoPrezzi")
        dgDettagli.Columns("StoricoSconti").Visible = _MostraColInFattureV("vis_StoricoSconti")
        ' Same cost-centre gate as the other procedures: the global parameter must be on before
        ' the invoice setting is even considered.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
            dgDettagli.Columns("CentroDiCosto").Visible = _MostraColInFattureV("vis_CentroDiCosto")
        Else
            'Se non attivo la gestione Centri di costo, lo nascondo a prescindere
            dgDettagli.Columns("CentroDiCosto").Visible = False
        End If
        dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInFattureV("vis_TotaleImponibile")
        dgDettagli.Columns("TotaleImposta").Visible = _MostraColInFattureV("vis_TotaleImposta")
        dgDettagli.Columns("Provv").Visible = _MostraColInFattureV("vis_Provv")
        dgDettagli.Columns("prezzoAcquisto").Visible = _MostraColInFattureV("vis_prezzoAcquisto")
        dgDettagli.Columns("Magazzino").Visible = _MostraColInFattureV("vis_Magazzino")
        If ModuloTaglieEColori = 1 Then
            dgDettagli.Columns("Colore").Visible = _MostraColInFattureV("vis_TagliaColore")
            dgDettagli.Columns("Taglia").Visible = _MostraColInFattureV("vis_TagliaColore")
        Else
            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False
        End If
        ' Runs after the strTipoFatt branch, so this saved setting is the ScaricaMagazzino
        ' visibility that remains for every invoice code.
        dgDettagli.Columns("ScaricaMagazzino").Visible = _MostraColInFattureV("vis_ScaricaMagazzino")

        ''Visualizzo la colonna giacenza in base alla selezione fatta tramite il bottone visualizza giacenza 
        dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza
        ' Protocol number and receipt date columns are set only in this procedure; the other
        ' document kinds leave their visibility as it was.
        dgDettagli.Columns("colNumProtocollo").Visible = _MostraColInFattureV("vis_colNumProtocollo")
        dgDettagli.Columns("colDataRicevuta").Visible = _MostraColInFattureV("vis_colDataRicevuta")
        If _GestLottiSeriali() Then
            dgDettagli.Columns("SerialeLotto").Visible = _MostraColInFattureV("vis_SerialeLotto")
            dgDettagli.Columns("DataScadLotto").Visible = _MostraColInFattureV("vis_DataScadLotto")
            dgDettagli.Columns("DataProdLotto").Visible = _MostraColInFattureV("vis_DataProdLotto")
            dgDettagli.Columns("NomeFornitoreRif").Visible = _MostraColInFattureV("vis_NomeFornitoreRif")
        Else
            dgDettagli.Columns("SerialeLotto").Visible = False
            dgDettagli.Columns("DataScadLotto").Visible = False
            dgDettagli.Columns("DataProdLotto").Visible = False
            dgDettagli.Columns("NomeFornitoreRif").Visible = False
        End If

        'visualizzo in primis la nota predefinita in anagrafica azienda, nota impostabile in configurazione tipi di pagamento
        cmbNotePieDiPagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagFatt FROM TAB_PARAMETRI")
        ' Footer and general notes for invoices come from the TAB_PARAMETRI columns ending in
        ' Fatt, shared by all strTipoFatt codes.
        txtNoteGeneriche.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenFatt FROM TAB_PARAMETRI")

        'nascondo le opzioni inserisci riga se prelevati daINCLUDI
        'la fattura non può essere richiamata da include
        MnuIncludiFattura.Visible = False
        ' An invoice can include rows from pro forma invoices, delivery notes, quotes, orders and
        ' intervention sheets, but not from another invoice or a supplier order.
        MnuIncludiFatturaProforma.Visible = True
        MnuIncludiDDT.Visible = True
        MnuIncludiPrev.Visible = True
        MnuIncludiOrdine.Visible = True
        MnuIncludiOrdineAlFornitore.Visible = False
        MnuSkIntervento.Visible = True

        ' aanabile o disabilita opzioni in base ai parametri
        If _DataProdLottoUgualeADataDoc() = True Then
            ' The option appears only when the parameter is on, and then it is checked, because
            ' the second call returns the same True; when the parameter is off it is hidden and
            ' unchecked.
            opzDataProduzLotto.Visible = True
            opzDataProduzLotto.Checked = _DataProdLottoUgualeADataDoc()
        Else
            opzDataProduzLotto.Visible = False
            opzDataProduzLotto.Checked = False
        End If
        ' visualizza flag all'IVA in cassa se il paramtro è attivo
        If cl.sqlScalar_bit("SELECT IvaPerCassa FROM AZIENDA WHERE IDAzienda = " & intIDAziendaCorrente.ToString) = True Then
            ' The company record is picked by intIDAziendaCorrente joined into the SQL text, for
            ' example 3 gives "WHERE IDAzienda = 3"; when cash-accounting VAT is on, the option is
            ' shown already checked, otherwise it is hidden and cleared.
            opzIvaPerCassa.Visible = True
            opzIvaPerCassa.Checked = True
        Else
            opzIvaPerCassa.Visible = False
            opzIvaPerCassa.Checked = False
        End If

        'Visualizzo il bottone Genera ordine sottoscorta
        btnGeneraOrdineSottoscorta.Visible = True
    End Sub

    ''' <summary>
    ''' Tax receipt setup: shipping is removed, warehouse movement is visible and checked by
    ''' default, and columns, prices and notes come from the tax receipt settings; payment panels
    ''' and the transport print option are left untouched.
    ''' </summary>
    Sub Impostazioni_RicevutaFiscale()

        'Nascondo il tab delle spedizioni 
        TabControl1.TabPages.Remove(TabPageSpedizioni)

        'Selezioni il movimento magazzino per default per le ricevute fiscali in quanto il carico scarico viene gestito come default direi che va bene
        opzMovimentaMagazzino.Visible = True
        ' Unlike pro forma invoices and quotes, receipts move stock by default and the user can
        ' still clear the option.
        opzMovimentaMagazzino.Checked = True

        'Seleziono lo stato del prezzo ivato o non ivato e visualizzo l'etichetta prezzo ivato se serve
        opzInsPrzIvato.Checked = _MostraPrzIvatiInRicFisc()
        ' Receipts have their own VAT-inclusive setting, _MostraPrzIvatiInRicFisc, separate from
        ' the one used for invoices.
        SelezionaIvatoNonIvato()

        'Seleziono la visualizzazione della giacenza
        bitMostraGiacenza = _MostraColInRicFIscale("vis_Giacenza")

        'Visualizzo le colonne selezionate in configurazione form
        dgDettagli.Columns("CodArticolo").Visible = _MostraColInRicFIscale("vis_CodArticolo")
        dgDettagli.Columns("categoria").Visible = _MostraColInRicFIscale("vis_categoria")
        dgDettagli.Columns("NumColli").Visible = _MostraColInRicFIscale("vis_NumColli")
        ' As elsewhere, the calculate-packages link is tied to the NumColli setting, here read
        ' from the receipt configuration.
        If _MostraColInRicFIscale("vis_NumColli") = True Then
            btnCalcolaNColli.Visible = True
        Else
            btnCalcolaNColli.Visible = False
        End If

        dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInRicFIscale("vis_colUbicazioneMag")
        dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInRicFIscale("vis_AliquotaIVA")
        dgDettagli.Columns("ModListino").Visible = _MostraColInRicFIscale("vis_ModListino")
        dgDettagli.Columns("Sconto1").Visible = _MostraColInRicFIscale("vis_Sconto1")
        dgDettagli.Columns("Sconto2").Visible = _MostraColInRicFIscale("vis_Sconto2")
        dgDettagli.Columns("Sconto3").Visible = _MostraColInRicFIscale("vis_Sconto3")
        dgDettagli.Columns("StoricoPrezzi").Visible = _MostraColInRicFIscale("vis_StoricoPrezzi")
        dgDettagli.Columns("StoricoSconti").Visible = _MostraColInRicFIscale("vis_StoricoSconti")
        ' Cost centres stay hidden for receipts too unless the global CentriDiCosto parameter is
        ' on.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
            dgDettagli.Columns("CentroDiCosto").Visible = _MostraColInRicFIscale("vis_CentroDiCosto")
        Else
            'Se non attivo la gestione Centri di costo, lo nascondo a prescindere
            dgDettagli.Columns("CentroDiCosto").Visible = False
        End If
        dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInRicFIscale("vis_TotaleImponibile")
        dgDettagli.Columns("TotaleImposta").Visible = _MostraColInRicFIscale("vis_TotaleImposta")
        dgDettagli.Columns("Provv").Visible = _MostraColInRicFIscale("vis_Provv")
        dgDettagli.Columns("prezzoAcquisto").Visible = _MostraColInRicFIscale("vis_prezzoAcquisto")
        dgDettagli.Columns("Magazzino").Visible = _MostraColInRicFIscale("vis_Magazzino")
        If ModuloTaglieEColori = 1 Then
            dgDettagli.Columns("Colore").Visible = _MostraColInRicFIscale("vis_TagliaColore")
            dgDettagli.Columns("Taglia").Visible = _MostraColInRicFIscale("vis_TagliaColore")
        Else
            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False
        End If
        ' Receipts take ScaricaMagazzino from their saved setting, while quotes always hide this
        ' column.
        dgDettagli.Columns("ScaricaMagazzino").Visible = _MostraColInRicFIscale("vis_ScaricaMagazzino")

        ''Visualizzo la colonna giacenza in base alla selezione fatta tramite il bottone visualizza giacenza 
        dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza
        If _GestLottiSeriali() Then
            dgDettagli.Columns("SerialeLotto").Visible = _MostraColInRicFIscale("vis_SerialeLotto")
            dgDettagli.Columns("DataScadLotto").Visible = _MostraColInRicFIscale("vis_DataScadLotto")
            dgDettagli.Columns("DataProdLotto").Visible = _MostraColInRicFIscale("vis_DataProdLotto")
            dgDettagli.Columns("NomeFornitoreRif").Visible = _MostraColInRicFIscale("vis_NomeFornitoreRif")
        Else
            dgDettagli.Columns("SerialeLotto").Visible = False
            dgDettagli.Columns("DataScadLotto").Visible = False
            dgDettagli.Columns("DataProdLotto").Visible = False
            dgDettagli.Columns("NomeFornitoreRif").Visible = False
        End If

        'visualizzo in primis la nota predefinita in anagrafica azienda, nota impostabile in configurazione tipi di pagamento
        cmbNotePieDiPagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagRF FROM TAB_PARAMETRI")
        ' Receipt notes come from the TAB_PARAMETRI columns ending in RF.
        txtNoteGeneriche.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenRF FROM TAB_PARAMETRI")

        'nascondo le opzioni inserisci riga se prelevati daINCLUDI
        MnuIncludiFattura.Visible = False
        ' Receipts can include rows from delivery notes, quotes, orders and intervention sheets,
        ' but not from invoices, pro forma invoices or supplier orders.
        MnuIncludiFatturaProforma.Visible = False
        MnuIncludiDDT.Visible = True
        MnuIncludiPrev.Visible = True
        MnuIncludiOrdine.Visible = True
        MnuIncludiOrdineAlFornitore.Visible = False
        MnuSkIntervento.Visible = True
    End Sub

    ''' <summary>
    ''' Quote setup: it hides shipping, payment panels, the transport print option and warehouse
    ''' movement, applies the quote column settings, always hides the ScaricaMagazzino column and
    ''' allows rows from quotes, orders and intervention sheets.
    ''' </summary>
    Sub Impostazioni_Preventivo()

        'Nascondo il tab delle spedizioni 
        TabControl1.TabPages.Remove(TabPageSpedizioni)

        'Nascondo le informazioni relative alle scadenze ed ai pagamenti
        panelScadenze.Visible = False
        panelInsScadenzeEPagamenti.Visible = False
        btnInsModPagDaElenco.Visible = False

        'Nsacondo il check box stampa scheda trasporto non valido per la stampa delle offerte 
        opzStampaSchedaTrasporto.Visible = False

        'Deseleziono il movimente magazzino per default per il preventivo, cosi facendo so che ho la griglia giacenza vuota 
        'Se decido di togliere la spunta lo faccio dopo la selezione della variabile bitMostraGiacenza col bottone visualizza giacenza
        opzMovimentaMagazzino.Visible = False
        ' Movement is unchecked and hidden for quotes, as it is for pro forma invoices.
        opzMovimentaMagazzino.Checked = False

        'Seleziono lo stato del prezzo ivato o non ivato e visualizzo l'etichetta prezzo ivato se serve
        opzInsPrzIvato.Checked = _MostraPrzIvatiInPREV()
        ' Quotes use their own VAT-inclusive setting, _MostraPrzIvatiInPREV, before
        ' SelezionaIvatoNonIvato runs.
        SelezionaIvatoNonIvato()

        'Seleziono la visualizzazione della giacenza
        bitMostraGiacenza = _MostraColInPrev("vis_Giacenza")

        'Visualizzo le colonne selezionate in configurazione form
        dgDettagli.Columns("CodArticolo").Visible = _MostraColInPrev("vis_CodArticolo")
        dgDettagli.Columns("categoria").Visible = _MostraColInPrev("vis_categoria")
        dgDettagli.Columns("NumColli").Visible = _MostraColInPrev("vis_NumColli")
        If _MostraColInPrev("vis_NumColli") = True Then
            btnCalcolaNColli.Visible = True
        Else
            btnCalcolaNColli.Visible = False
        End If
        dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInPrev("vis_colUbicazioneMag")
        dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInPrev("vis_AliquotaIVA")
        dgDettagli.Columns("ModListino").Visible = _MostraColInPrev("vis_ModListino")
        dgDettagli.Columns("Sconto1").Visible = _MostraColInPrev("vis_Sconto1")
        dgDettagli.Columns("Sconto2").Visible = _MostraColInPrev("vis_Sconto2")
        dgDettagli.Columns("Sconto3").Visible = _MostraColInPrev("vis_Sconto3")
        dgDettagli.Columns("StoricoPrezzi").Visible = _MostraColInPrev("vis_StoricoPrezzi")
        dgDettagli.Columns("StoricoSconti").Visible = _MostraColInPrev("vis_StoricoSconti")
        ' The global cost-centre parameter is checked before the quote setting, as in the other
        ' procedures.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
            dgDettagli.Columns("CentroDiCosto").Visible = _MostraColInPrev("vis_CentroDiCosto")
        Else
            'Se non attivo la gestione Centri di costo, lo nascondo a prescindere
            dgDettagli.Columns("CentroDiCosto").Visible = False
        End If
        dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInPrev("vis_TotaleImponibile")
        dgDettagli.Columns("TotaleImposta").Visible = _MostraColInPrev("vis_TotaleImposta")
        dgDettagli.Columns("Provv").Visible = _MostraColInPrev("vis_Provv")
        dgDettagli.Columns("prezzoAcquisto").Visible = _MostraColInPrev("vis_prezzoAcquisto")
        dgDettagli.Columns("Magazzino").Visible = _MostraColInPrev("vis_Magazzino")
        ' Sizes and colours need the module value 1 and are driven together by the quote
        ' vis_TagliaColore flag.
        If ModuloTaglieEColori = 1 Then
            dgDettagli.Columns("Colore").Visible = _MostraColInPrev("vis_TagliaColore")
            dgDettagli.Columns("Taglia").Visible = _MostraColInPrev("vis_TagliaColore")
        Else
            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False
        End If
        'Non visualizzo il check box nella griglia 
        dgDettagli.Columns("ScaricaMagazzino").Visible = False

        ''Visualizzo la colonna giacenza in base alla selezione fatta tramite il bottone visualizza giacenza 
        dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza
        ' By this point ScaricaMagazzino has been hidden whatever vis_ScaricaMagazzino says,
        ' because a quote never offers a per-row stock unload.
        If _GestLottiSeriali() Then
            dgDettagli.Columns("SerialeLotto").Visible = _MostraColInPrev("vis_SerialeLotto")
            dgDettagli.Columns("DataScadLotto").Visible = _MostraColInPrev("vis_DataScadLotto")
            dgDettagli.Columns("DataProdLotto").Visible = _MostraColInPrev("vis_DataProdLotto")
            dgDettagli.Columns("NomeFornitoreRif").Visible = _MostraColInPrev("vis_NomeFornitoreRif")
        Else
            dgDettagli.Columns("SerialeLotto").Visible = False
            dgDettagli.Columns("DataScadLotto").Visible = False
            dgDettagli.Columns("DataProdLotto").Visible = False
            dgDettagli.Columns("NomeFornitoreRif").Visible = False
        End If

        'visualizzo in primis la nota predefinita in anagrafica azienda, nota impostabile in configurazione tipi di pagamento
        cmbNotePieDiPagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagPrev FROM TAB_PARAMETRI")
        ' Quote notes come from the TAB_PARAMETRI columns ending in Prev and overwrite any text
        ' already in the boxes.
        txtNoteGeneriche.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenPrev FROM TAB_PARAMETRI")

        'nascondo le opzioni inserisci riga se prelevati daINCLUDI
        MnuIncludiFattura.Visible = False
        ' Quotes can include rows from other quotes, orders and intervention sheets only.
        MnuIncludiFatturaProforma.Visible = False
        MnuIncludiDDT.Visible = False
        MnuIncludiPrev.Visible = True
        MnuIncludiOrdine.Visible = True
        MnuIncludiOrdineAlFornitore.Visible = False
        MnuSkIntervento.Visible = True
    End Sub


End Class
