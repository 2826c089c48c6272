Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Layout for an order to a supplier: no commissions tab, no due-date panels, no price list
    ''' choice and no customer items button. The stock movement option is hidden and also unchecked,
    ''' so it cannot stay on from the designer or an earlier setup.
    ''' </summary>
    Public Sub Impostazioni_OrdineAlFornitore()
        'tolgo la pagina delle provvigioni
        TabControl1.TabPages.Remove(TabPageProvvigioni)
        'nasconde pannelli scadenze
        panelScadenze.Visible = False
        panelInsScadenzeEPagamenti.Visible = False
        btnInsModPagDaElenco.Visible = False
        btnArticoliCLiente.Visible = False
        opzStampaSchedaTrasporto.Visible = False
        opzMovimentaMagazzino.Visible = False
        opzMovimentaMagazzino.Checked = False
        cmbListino.Visible = False
        lblListino.Visible = False

        ' Stored in the field first, then applied to the Giacenza column further down, using the
        ' supplier order value of vis_Giacenza.
        bitMostraGiacenza = _MostraColInOrdineAcq("vis_Giacenza")
        'setto visibilità colonne
        dgDettagli.Columns("QtaConsegnata").Visible = True
        dgDettagli.Columns("QtaDaConsegnare").Visible = True
        dgDettagli.Columns("CodArticolo").Visible = _MostraColInOrdineAcq("vis_CodArticolo")
        dgDettagli.Columns("categoria").Visible = _MostraColInOrdineAcq("vis_categoria")
        dgDettagli.Columns("NumColli").Visible = _MostraColInOrdineAcq("vis_NumColli")
        ' The colli button follows vis_NumColli as read by _MostraColInPrev, not the supplier
        ' order setting used for the column just above. With different settings, the column and
        ' its calculation button show independently of each other.
        If _MostraColInPrev("vis_NumColli") Then
            btnCalcolaNColli.Visible = True
        Else
            btnCalcolaNColli.Visible = False
        End If
        dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInOrdineAcq("vis_AliquotaIVA")
        ' ModListino is always hidden for supplier orders, in line with the price list combo
        ' hidden above.
        dgDettagli.Columns("ModListino").Visible = False
        dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInOrdineAcq("vis_colUbicazioneMag")
        dgDettagli.Columns("Sconto1").Visible = _MostraColInOrdineAcq("vis_Sconto1")
        dgDettagli.Columns("Sconto2").Visible = _MostraColInOrdineAcq("vis_Sconto2")
        dgDettagli.Columns("Sconto3").Visible = _MostraColInOrdineAcq("vis_Sconto3")
        dgDettagli.Columns("StoricoPrezzi").Visible = _MostraColInOrdineAcq("vis_StoricoPrezzi")
        dgDettagli.Columns("StoricoSconti").Visible = _MostraColInOrdineAcq("vis_StoricoSconti")
        ' The cost centre column needs two switches: the global CentriDiCosto flag in
        ' TAB_PARAMETRI and the per-type vis_CentroDiCosto setting. With the flag off, the
        ' per-type setting is not even read. Every method here repeats this pattern.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
            dgDettagli.Columns("CentroDiCosto").Visible = _MostraColInOrdineAcq("vis_CentroDiCosto")
        Else
            dgDettagli.Columns("CentroDiCosto").Visible = False
        End If
        dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInOrdineAcq("vis_TotaleImponibile")
        dgDettagli.Columns("TotaleImposta").Visible = _MostraColInOrdineAcq("vis_TotaleImposta")
        dgDettagli.Columns("Provv").Visible = _MostraColInOrdineAcq("vis_Provv")
        dgDettagli.Columns("prezzoAcquisto").Visible = _MostraColInOrdineAcq("vis_prezzoAcquisto")
        dgDettagli.Columns("Magazzino").Visible = _MostraColInOrdineAcq("vis_Magazzino")
        ' Size and colour appear only when ModuloTaglieEColori equals 1. Both columns read the
        ' single vis_TagliaColore setting, so they are always shown or hidden together.
        If ModuloTaglieEColori = 1 Then
            dgDettagli.Columns("Colore").Visible = _MostraColInOrdineAcq("vis_TagliaColore")
            dgDettagli.Columns("Taglia").Visible = _MostraColInOrdineAcq("vis_TagliaColore")
        Else
            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False
        End If
        ' ScaricaMagazzino is forced hidden for supplier orders, consistent with the stock
        ' movement option being off.
        dgDettagli.Columns("ScaricaMagazzino").Visible = False
        dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza
        ' The four lot and serial columns, NomeFornitoreRif included, depend on
        ' _GestLottiSeriali(). When it returns False, all four are hidden regardless of their own
        ' settings.
        If _GestLottiSeriali() Then
            dgDettagli.Columns("SerialeLotto").Visible = _MostraColInOrdineAcq("vis_SerialeLotto")
            dgDettagli.Columns("DataScadLotto").Visible = _MostraColInOrdineAcq("vis_DataScadLotto")
            dgDettagli.Columns("DataProdLotto").Visible = _MostraColInOrdineAcq("vis_DataProdLotto")
            dgDettagli.Columns("NomeFornitoreRif").Visible = _MostraColInOrdineAcq("vis_NomeFornitoreRif")
        Else
            dgDettagli.Columns("SerialeLotto").Visible = False
            dgDettagli.Columns("DataScadLotto").Visible = False
            dgDettagli.Columns("DataProdLotto").Visible = False
            dgDettagli.Columns("NomeFornitoreRif").Visible = False
        End If
        'Piè di pagina e note generiche
        cmbNotePieDiPagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagOrdineAcq FROM TAB_PARAMETRI")
        ' Footer and general notes come from the supplier order columns of TAB_PARAMETRI and
        ' replace any text already in the two boxes. Each document type reads its own pair of
        ' columns.
        txtNoteGeneriche.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenOrdineAcq FROM TAB_PARAMETRI")

        'Importi Automatici
        MnuIncludiFattura.Visible = False
        ' A supplier order offers inclusion only from a quote (MnuIncludiPrev) or an order
        ' (MnuIncludiOrdine). Invoice, proforma, DDT and supplier order sources are all hidden.
        MnuIncludiFatturaProforma.Visible = False
        MnuIncludiDDT.Visible = False
        MnuIncludiPrev.Visible = True
        MnuIncludiOrdine.Visible = True
        MnuIncludiOrdineAlFornitore.Visible = False

        ' The intervention sheet item is hidden for supplier orders.
        MnuSkIntervento.Visible = False
    End Sub

    ''' <summary>
    ''' Customer order layout: shows the customer order reference field and drops the shipping tab.
    ''' Like the supplier order, it hides the due-date panels and stock movement, but it leaves the
    ''' price list, the customer items button and the commissions tab as they are.
    ''' </summary>
    Public Sub Impostazioni_OrdineCliente()
        'MOSTRO CAMPO RIFERIMENTO ORDINE CLIENTE
        txtRifOrdineCliente.Visible = True
        lblRifOrdineCliente.Visible = True
        'tolgo la pagina delle spedizioni
        TabControl1.TabPages.Remove(TabPageSpedizioni)


        'nasconde pannelli scadenze
        panelScadenze.Visible = False
        ' Due-date panels and the payment list button are hidden for customer orders too, and
        ' stock movement is unchecked as well as hidden.
        panelInsScadenzeEPagamenti.Visible = False
        btnInsModPagDaElenco.Visible = False
        opzStampaSchedaTrasporto.Visible = False
        opzMovimentaMagazzino.Visible = False
        opzMovimentaMagazzino.Checked = False

        ' The VAT-inclusive price default comes from the customer order setting.
        ' SelezionaIvatoNonIvato runs right after, with the checkbox already holding that default.
        opzInsPrzIvato.Checked = _MostraPrzIvatiInOrdiniV()
        SelezionaIvatoNonIvato()

        ' Same field as for supplier orders, but fed from the customer order settings
        ' (_MostraColInOrdineV).
        bitMostraGiacenza = _MostraColInOrdineV("vis_Giacenza")
        'setto visibilità colonne
        dgDettagli.Columns("QtaConsegnata").Visible = True
        dgDettagli.Columns("QtaDaConsegnare").Visible = True
        dgDettagli.Columns("CodArticolo").Visible = _MostraColInOrdineV("vis_CodArticolo")
        dgDettagli.Columns("categoria").Visible = _MostraColInOrdineV("vis_categoria")
        dgDettagli.Columns("NumColli").Visible = _MostraColInOrdineV("vis_NumColli")
        If _MostraColInPrev("vis_NumColli") Then
            btnCalcolaNColli.Visible = True
        Else
            btnCalcolaNColli.Visible = False
        End If
        dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInOrdineV("vis_AliquotaIVA")
        ' Unlike the supplier order, ModListino here follows its own customer order setting
        ' instead of being forced hidden.
        dgDettagli.Columns("ModListino").Visible = _MostraColInOrdineV("vis_ModListino")
        dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInOrdineV("vis_colUbicazioneMag")
        dgDettagli.Columns("Sconto1").Visible = _MostraColInOrdineV("vis_Sconto1")
        dgDettagli.Columns("Sconto2").Visible = _MostraColInOrdineV("vis_Sconto2")
        dgDettagli.Columns("Sconto3").Visible = _MostraColInOrdineV("vis_Sconto3")
        dgDettagli.Columns("StoricoPrezzi").Visible = _MostraColInOrdineV("vis_StoricoPrezzi")
        dgDettagli.Columns("StoricoSconti").Visible = _MostraColInOrdineV("vis_StoricoSconti")

        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
            dgDettagli.Columns("CentroDiCosto").Visible = _MostraColInOrdineV("vis_CentroDiCosto")
        Else
            dgDettagli.Columns("CentroDiCosto").Visible = False
        End If

        dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInOrdineV("vis_TotaleImponibile")
        dgDettagli.Columns("TotaleImposta").Visible = _MostraColInOrdineV("vis_TotaleImposta")
        dgDettagli.Columns("Provv").Visible = _MostraColInOrdineV("vis_Provv")
        dgDettagli.Columns("prezzoAcquisto").Visible = _MostraColInOrdineV("vis_prezzoAcquisto")
        dgDettagli.Columns("Magazzino").Visible = _MostraColInOrdineV("vis_Magazzino")
        If ModuloTaglieEColori = 1 Then
            dgDettagli.Columns("Colore").Visible = _MostraColInOrdineV("vis_TagliaColore")
            dgDettagli.Columns("Taglia").Visible = _MostraColInOrdineV("vis_TagliaColore")
        Else
            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False
        End If
        ' ScaricaMagazzino stays hidden for customer orders, as it does for supplier orders.
        dgDettagli.Columns("ScaricaMagazzino").Visible = False
        dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza
        If _GestLottiSeriali() Then
            dgDettagli.Columns("SerialeLotto").Visible = _MostraColInOrdineV("vis_SerialeLotto")
            dgDettagli.Columns("DataScadLotto").Visible = _MostraColInOrdineV("vis_DataScadLotto")
            dgDettagli.Columns("DataProdLotto").Visible = _MostraColInOrdineV("vis_DataProdLotto")
            dgDettagli.Columns("NomeFornitoreRif").Visible = _MostraColInOrdineV("vis_NomeFornitoreRif")
        Else
            dgDettagli.Columns("SerialeLotto").Visible = False
            dgDettagli.Columns("DataScadLotto").Visible = False
            dgDettagli.Columns("DataProdLotto").Visible = False
            dgDettagli.Columns("NomeFornitoreRif").Visible = False
        End If
        'Piè di pagina e note generiche
        cmbNotePieDiPagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagOrdineVen FROM TAB_PARAMETRI")
        ' The general note comes from the sales order column (NotaStampaNotaGenOrdineVen), and the
        ' footer above it from NotaStampaPieDiPagOrdineVen.
        txtNoteGeneriche.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenOrdineVen FROM TAB_PARAMETRI")

        'INIZIO IMPOSTAZIONI INCLUDI DA
        MnuIncludiFattura.Visible = False
        ' Customer orders offer inclusion only from a quote. MnuIncludiOrdine is hidden here,
        ' unlike for supplier orders.
        MnuIncludiFatturaProforma.Visible = False
        MnuIncludiDDT.Visible = False
        MnuIncludiPrev.Visible = True
        MnuIncludiOrdine.Visible = False
        MnuIncludiOrdineAlFornitore.Visible = False
        MnuSkIntervento.Visible = False

    End Sub

    ''' <summary>
    ''' Credit note layout: removes the shipping tab and shows stock movement already checked. It
    ''' shows the invoice reference button and appends the electronic invoice tab. The due-date
    ''' panels and the payment list button are not touched, so they keep their current visibility.
    ''' </summary>
    Public Sub Impostazioni_NotaDiAccredito()
        'tolgo la pagina delle spedizioni
        TabControl1.TabPages.Remove(TabPageSpedizioni)


        opzStampaSchedaTrasporto.Visible = False
        opzMovimentaMagazzino.Visible = True
        opzMovimentaMagazzino.Checked = True
        ' Of the four setups, only this one shows btnRifFattura.
        btnRifFattura.Visible = True
        ' The VAT-inclusive default comes from the credit note setting, and SelezionaIvatoNonIvato
        ' then runs with that checkbox state.
        opzInsPrzIvato.Checked = _MostraPrzIvatiInNC()
        SelezionaIvatoNonIvato()

        ' PanelCostiERicavi is hidden only for credit notes among these setups.
        PanelCostiERicavi.Visible = False

        ' The stock column reads the invoice and credit note settings (_MostraColInFattureNC)
        ' instead of an order helper.
        bitMostraGiacenza = _MostraColInFattureNC("vis_Giacenza")

        ' QtaConsegnata and QtaDaConsegnare are not set for credit notes, so they keep whatever
        ' visibility they already had.
        dgDettagli.Columns("CodArticolo").Visible = _MostraColInFattureNC("vis_CodArticolo")
        dgDettagli.Columns("categoria").Visible = _MostraColInFattureNC("vis_categoria")
        dgDettagli.Columns("NumColli").Visible = _MostraColInFattureNC("vis_NumColli")
        ' As in the order setups, the colli button uses the quote value of vis_NumColli, not the
        ' credit note value used for the column.
        If _MostraColInPrev("vis_NumColli") Then
            btnCalcolaNColli.Visible = True
        Else
            btnCalcolaNColli.Visible = False
        End If
        dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInFattureNC("vis_colUbicazioneMag")

        dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInFattureNC("vis_AliquotaIVA")
        dgDettagli.Columns("ModListino").Visible = _MostraColInFattureNC("vis_ModListino")
        dgDettagli.Columns("Sconto1").Visible = _MostraColInFattureNC("vis_Sconto1")
        dgDettagli.Columns("Sconto2").Visible = _MostraColInFattureNC("vis_Sconto2")
        dgDettagli.Columns("Sconto3").Visible = _MostraColInFattureNC("vis_Sconto3")
        dgDettagli.Columns("StoricoPrezzi").Visible = _MostraColInFattureNC("vis_StoricoPrezzi")
        dgDettagli.Columns("StoricoSconti").Visible = _MostraColInFattureNC("vis_StoricoSconti")
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
            dgDettagli.Columns("CentroDiCosto").Visible = _MostraColInFattureNC("vis_CentroDiCosto")
        Else
            dgDettagli.Columns("CentroDiCosto").Visible = False
        End If
        dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInFattureNC("vis_TotaleImponibile")
        dgDettagli.Columns("TotaleImposta").Visible = _MostraColInFattureNC("vis_TotaleImposta")
        dgDettagli.Columns("Provv").Visible = _MostraColInFattureNC("vis_Provv")
        dgDettagli.Columns("prezzoAcquisto").Visible = _MostraColInFattureNC("vis_prezzoAcquisto")
        dgDettagli.Columns("Magazzino").Visible = _MostraColInFattureNC("vis_Magazzino")
        If ModuloTaglieEColori = 1 Then
            dgDettagli.Columns("Colore").Visible = _MostraColInFattureNC("vis_TagliaColore")
            dgDettagli.Columns("Taglia").Visible = _MostraColInFattureNC("vis_TagliaColore")
        Else
            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False
        End If
        dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza
        If _GestLottiSeriali() Then
            dgDettagli.Columns("SerialeLotto").Visible = _MostraColInFattureNC("vis_SerialeLotto")
            dgDettagli.Columns("DataScadLotto").Visible = _MostraColInFattureNC("vis_DataScadLotto")
            dgDettagli.Columns("DataProdLotto").Visible = _MostraColInFattureNC("vis_DataProdLotto")
            dgDettagli.Columns("NomeFornitoreRif").Visible = _MostraColInFattureNC("vis_NomeFornitoreRif")
        Else
            dgDettagli.Columns("SerialeLotto").Visible = False
            dgDettagli.Columns("DataScadLotto").Visible = False
            dgDettagli.Columns("DataProdLotto").Visible = False
            dgDettagli.Columns("NomeFornitoreRif").Visible = False
        End If
        dgDettagli.Columns("ScaricaMagazzino").Visible = True  'NON MODIFICABILE MA SISTEMO COME VUOLE.
        'Piè di pagina e note generiche
        cmbNotePieDiPagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagNC FROM TAB_PARAMETRI")
        ' Footer and general notes come from the NC columns of TAB_PARAMETRI.
        txtNoteGeneriche.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenNC FROM TAB_PARAMETRI")

        ' A credit note offers inclusion only from an invoice. Every other source is hidden,
        ' including the intervention sheet.
        MnuIncludiFattura.Visible = True
        MnuIncludiFatturaProforma.Visible = False
        MnuIncludiDDT.Visible = False
        MnuIncludiPrev.Visible = False
        MnuIncludiOrdine.Visible = False
        MnuIncludiOrdineAlFornitore.Visible = False
        MnuSkIntervento.Visible = False
        ' IvaPerCassa is read from AZIENDA for the current company (intIDAziendaCorrente). When it
        ' is set, the cash-VAT option is shown and preset to checked, and lblSplitPayment is shown
        ' with it. Otherwise both are hidden and the option is unchecked, so an earlier check does
        ' not carry over.
        If cl.sqlScalar_bit("SELECT IvaPerCassa FROM AZIENDA WHERE IDAzienda = " & intIDAziendaCorrente.ToString) = True Then
            opzIvaPerCassa.Visible = True
            opzIvaPerCassa.Checked = True

            lblSplitPayment.Visible = True
        Else
            opzIvaPerCassa.Visible = False
            opzIvaPerCassa.Checked = False
            lblSplitPayment.Visible = False
        End If

        ' The electronic invoice tab is appended after the pages already present. Of the four
        ' setups, only this one adds it and shows btnCampiFattElttr.
        TabControl1.TabPages.Add(TabFatturaElettronica)
        btnCampiFattElttr.Visible = True
    End Sub

    ''' <summary>
    ''' Return to supplier layout: hides the price list and the customer items button, brings back
    ''' the shipping tab, and shows the transport sheet and stock movement options. Unlike the
    ''' credit note, it never sets opzMovimentaMagazzino.Checked, so the option keeps its previous
    ''' state.
    ''' </summary>
    Public Sub Impostazioni_DocResoAFornitore()
        cmbListino.Visible = False
        lblListino.Visible = False
        btnArticoliCLiente.Visible = False

        'MOSTRO PAGINA SPEDIZIONI
        TabControl1.TabPages.Add(TabPageSpedizioni)
        'stati opzioni salvo e ricarico
        'SALVO E RICARICO STATO CHECKBOX
        opzCalcolaColliAut.Checked = _VisStatoCheckBox("opzCalcolaColliAut", Me.Name)
        'nasconde pannelli scadenze
        panelScadenze.Visible = False
        ' Just before this, opzCalcolaColliAut is restored from its saved state, keyed by the
        ' checkbox name and this form's Name, so the last choice made on this form comes back.
        panelInsScadenzeEPagamenti.Visible = False
        btnInsModPagDaElenco.Visible = False
        opzStampaSchedaTrasporto.Visible = True
        opzMovimentaMagazzino.Visible = True
        ' colTipoConto is hidden only for returns among these setups.
        dgDettagli.Columns("colTipoConto").Visible = False
        'visualizzazione dettagli
        opzInsPrzIvato.Checked = _MostraPrezziIvatiInDoc(14)  'NON E' PARAMETRIZZATO.
        SelezionaIvatoNonIvato()

        ' Columns read the return-to-supplier settings (_MostraColInDDTResoAFornitore).
        ' StoricoSconti, QtaConsegnata and QtaDaConsegnare are not set here and keep their current
        ' visibility.
        dgDettagli.Columns("CodArticolo").Visible = _MostraColInDDTResoAFornitore("vis_CodArticolo")
        dgDettagli.Columns("categoria").Visible = _MostraColInDDTResoAFornitore("vis_categoria")
        dgDettagli.Columns("NumColli").Visible = _MostraColInDDTResoAFornitore("vis_NumColli")
        ' The colli button follows the DDT value of vis_NumColli, not the return setting used for
        ' the column just above.
        If _MostraColInDDT("vis_NumColli") Then
            btnCalcolaNColli.Visible = True
        Else
            btnCalcolaNColli.Visible = False
        End If
        dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInDDTResoAFornitore("vis_AliquotaIVA")
        dgDettagli.Columns("ModListino").Visible = False
        dgDettagli.Columns("Sconto1").Visible = _MostraColInDDTResoAFornitore("vis_Sconto1")
        dgDettagli.Columns("Sconto2").Visible = _MostraColInDDTResoAFornitore("vis_Sconto2")
        dgDettagli.Columns("Sconto3").Visible = _MostraColInDDTResoAFornitore("vis_Sconto3")
        dgDettagli.Columns("StoricoPrezzi").Visible = _MostraColInDDTResoAFornitore("vis_StoricoPrezzi")
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
            dgDettagli.Columns("CentroDiCosto").Visible = _MostraColInDDTResoAFornitore("vis_CentroDiCosto")
        Else
            dgDettagli.Columns("CentroDiCosto").Visible = False
        End If
        dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInDDTResoAFornitore("vis_colUbicazioneMag")
        dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInDDTResoAFornitore("vis_TotaleImponibile")
        dgDettagli.Columns("TotaleImposta").Visible = _MostraColInDDTResoAFornitore("vis_TotaleImposta")
        dgDettagli.Columns("Provv").Visible = _MostraColInDDTResoAFornitore("vis_Provv")
        dgDettagli.Columns("prezzoAcquisto").Visible = _MostraColInDDTResoAFornitore("vis_prezzoAcquisto")
        dgDettagli.Columns("Magazzino").Visible = _MostraColInDDTResoAFornitore("vis_Magazzino")
        If ModuloTaglieEColori = 1 Then
            dgDettagli.Columns("Colore").Visible = _MostraColInDDTResoAFornitore("vis_TagliaColore")
            dgDettagli.Columns("Taglia").Visible = _MostraColInDDTResoAFornitore("vis_TagliaColore")
        Else
            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False
        End If
        ' Only in this setup does ScaricaMagazzino visibility come from its own setting instead of
        ' a fixed value.
        dgDettagli.Columns("ScaricaMagazzino").Visible = _MostraColInDDTResoAFornitore("vis_ScaricaMagazzino")
        ' The stock column reads the return-to-supplier value of vis_Giacenza.
        bitMostraGiacenza = _MostraColInDDTResoAFornitore("vis_Giacenza")
        dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza
        If _GestLottiSeriali() Then
            dgDettagli.Columns("SerialeLotto").Visible = _MostraColInDDTResoAFornitore("vis_SerialeLotto")
            dgDettagli.Columns("DataScadLotto").Visible = _MostraColInDDTResoAFornitore("vis_DataScadLotto")
            dgDettagli.Columns("DataProdLotto").Visible = _MostraColInDDTResoAFornitore("vis_DataProdLotto")
            dgDettagli.Columns("NomeFornitoreRif").Visible = _MostraColInDDTResoAFornitore("vis_NomeFornitoreRif")
        Else
            dgDettagli.Columns("SerialeLotto").Visible = False
            dgDettagli.Columns("DataScadLotto").Visible = False
            dgDettagli.Columns("DataProdLotto").Visible = False
            dgDettagli.Columns("NomeFornitoreRif").Visible = False
        End If
        'Piè di pagina e note generiche
        cmbNotePieDiPagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagDDT FROM TAB_PARAMETRI")
        ' Returns use the DDT note columns of TAB_PARAMETRI for both the footer and the general
        ' notes.
        txtNoteGeneriche.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenDDT FROM TAB_PARAMETRI")

        'INIZIO IMPOSTAZIONI INCLUDI DA
        MnuIncludiFattura.Visible = False
        ' Returns can include from a proforma invoice, a quote or an order. MnuSkIntervento is not
        ' set here, so the intervention item keeps its current visibility.
        MnuIncludiFatturaProforma.Visible = True
        MnuIncludiDDT.Visible = False
        MnuIncludiPrev.Visible = True
        MnuIncludiOrdine.Visible = True
        MnuIncludiOrdineAlFornitore.Visible = False
    End Sub


End Class
