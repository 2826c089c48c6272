Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

#Region "Load"


    ''' <summary>
    ''' Prepares the window: grid look and formats first, then the document-folder links, Smart-mode
    ''' trimming, the default warehouse, cost/revenue display and the electronic-invoice button. The
    ''' button test reads intTipoDocumento, which SelezionaTipoDoc assigns.
    ''' </summary>
    Private Sub Form_Documenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Me.Icon = CType(IconaProgramma(), Icon)


        Call SetUpDataGridView()

        insPrzManuale = False

        ' The folder mode is compared as an exact string. "NoCopia" hides both links, "Locale"
        ' relabels the path link and shows the open-folder link, and "Personalizzato" only shows
        ' the open-folder link. Any other value leaves the links as designed.
        If _tipologiaPathDocumenti() = "NoCopia" Then
            lnk_ApriCartellaPredef.Visible = False
            lnk_visPathPredefinito.Visible = False
        ElseIf _tipologiaPathDocumenti() = "Locale" Then
            lnk_visPathPredefinito.Text = "Visualizza percorso locale"
            lnk_ApriCartellaPredef.Visible = True
        ElseIf _tipologiaPathDocumenti() = "Personalizzato" Then
            lnk_ApriCartellaPredef.Visible = True
        End If

        ' In Smart mode the commission tab and the lot, supplier-reference and commission columns
        ' are hidden. SelezionaTipoDoc and Impostazioni_DDT set some of these same columns again,
        ' so whichever runs last decides their visibility.
        If DisabilitaPerSmart() Then
            TabControl1.TabPages.Remove(TabPageProvvigioni)
            dgDettagli.Columns("SerialeLotto").Visible = False
            dgDettagli.Columns("DataScadLotto").Visible = False
            dgDettagli.Columns("DataProdLotto").Visible = False
            dgDettagli.Columns("NomeFornitoreRif").Visible = False
            dgDettagli.Columns("Provv").Visible = False
        End If



        'imposta magazzino predefinito
        Dim intMagazzinoPredef As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)

        ' A stored default of 0 means none is set, and warehouse 1 is selected instead. A stored 3
        ' selects the combo item whose value is 3.
        If intMagazzinoPredef <> 0 Then
            cmbMagazzino.SelectedValue = intMagazzinoPredef
        Else
            cmbMagazzino.SelectedValue = 1
        End If

        ' The saved checkbox state is restored per form name before
        ' MostraNascondiTextEColonneCostiRIcavi runs, so that call sees the saved state.
        chkMostraCostiRicavi.Checked = _VisStatoCheckBox("chkMostraCostiRicavi", Me.Name)

        MostraNascondiTextEColonneCostiRIcavi()

        Select Case intTipoDocumento

            ' Only type 2 (set up by Impostazioni_Fattura) and type 12 (set up by
            ' Impostazioni_NotaDiAccredito) can enable the button. They do so only when the module
            ' flag equals 1 and Smart mode is off; every other type disables it.
            Case 2, 12
                If ModuloFatturaElettronica = 1 And DisabilitaPerSmart() = False Then
                    btnCReaFatturaPA.Enabled = True
                Else
                    btnCReaFatturaPA.Enabled = False
                End If
            Case Else
                btnCReaFatturaPA.Enabled = False
        End Select

    End Sub
#End Region


#Region "Impostazioni dataGridView"

    Private Sub SetUpDataGridView()

        ' Header height, single-row selection and colours are fixed here; the two colour values
        ' are read by key as ARGB integers.
        With dgDettagli

            .ColumnHeadersHeight = 30
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.RowHeaderSelect

            .RowsDefaultCellStyle.BackColor = Color.FromArgb(_BackColorDgDettagli("ColRIgheDgDettagli"))
            .BackgroundColor = Color.FromArgb(_BackColorDgDettagli("ColSfondoDGDettagli"))

            ' Each format is "N" followed by a decimal count from the settings. A count of 2 gives
            ' "N2", which shows 1234.5 with two decimals and group separators, e.g. 1,234.50 under
            ' an English culture.
            Quantità.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecQta)
            PrzIvaEscl.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
            PrzIvaIncl.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
            Importo.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
            ImportoIvato.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)

            ' Taxable totals use the document-total decimal count, while tax totals always show
            ' eight decimals whatever the settings.
            TotaleImponibile.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecTotDoc)
            TotaleImposta.DefaultCellStyle.Format = "N" & Convert.ToString(8)

            ' Importo and ImportoIvato end up with the document-total decimal count, since these
            ' assignments replace the price-decimal formats given to them above.
            Importo.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecTotDoc)

            ImportoIvato.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecTotDoc)

        End With

        ' When row auto-size is on, rows grow to fit wrapped text, measured only on the displayed
        ' cells.
        If _ReadAutoSizeRows() = True Then

            dgDettagli.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
            dgDettagli.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        End If


        AggiornaPosizioneColonne("dgDettagli")

    End Sub


#End Region


#Region "Selezione Tipo di documento"


    ''' <summary>
    ''' Fills the secondary numbering box, the next document number and the "/year" suffix for
    ''' electronic invoices. A numbering already stored for the current company is used directly.
    ''' Otherwise the user is asked whether to go on without one; if not, a numbering is picked in
    ''' dlsNumFatture and saved, so later calls take the direct path.
    ''' </summary>
    Public Sub VerificaNumerazPerFattPA()

        'verifica che in tab_parametri ci sia la numerazione secondaria impostata per la fatturazione elettronica
        Dim strNumFatturaPARisultBD As String = Trim(cl.sqlScalar_str("SELECT NumFattPA FROM TAB_PARAMETRI WHERE (IDAzienda = '" & intIDAziendaCorrente & "')"))

        ' Trim turns a blank stored value into an empty string, so whitespace counts as not set.
        If Len2(strNumFatturaPARisultBD) <> 0 Then

            ' The date goes to short-date text and back, and only its Year is kept. For a document
            ' dated in year N, N is passed to SQL_NuovoNumeroDoc together with the numbering and
            ' type, and the suffix reads "/N".
            Dim datadoc As Date = Convert.ToDateTime(DataDocumento.ToShortDateString)
            intAnnoDocumento = Convert.ToInt32(datadoc.Year)
            cmbNr2.Text = strNumFatturaPARisultBD
            txtNumDoc.Text = CStr(SQL_NuovoNumeroDoc(intAnnoDocumento, strNumFatturaPARisultBD, intTipoDocumento))

            txtNumerazAnno.Text = "/" & Convert.ToString(intAnnoDocumento)


        Else

            ' The flag is stored under an empty form name rather than this form's name. Once the
            ' user has agreed to go on without a numbering, later calls skip this whole branch and
            ' leave the number fields untouched.
            If _VisStatoCheckBox("NumSecPA_NOIMPOSTATA", "") = False Then

                If MessageBox.Show("Non è stata impostata una numerazione secondaria per la Fatturazione Elettronica." & vbNewLine _
                               & "Si desidera proseguire senza averla impostata?", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' Answering Yes records the choice and leaves without filling any number
                    ' field. Answering No falls through to the selection dialog.
                    _Agg_StatoCheckBox("NumSecPA_NOIMPOSTATA", "", True)

                    Exit Sub
                End If


                Dim frmDlsNumFatture As New dlsNumFatture With {
                    .Text = My.Application.Info.Title & " - Numerazione Secondaria"
                }

                frmDlsNumFatture.IMpostaNumePerFattPA()
                frmDlsNumFatture.ShowDialog()

                ' intElementoSel is read after the dialog closes. Zero means nothing was picked:
                ' the method stops and the flag keeps its earlier value.
                If intElementoSel = 0 Then
                    MessageBox.Show("Non è stata selezionata nessuna numerazione", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    ' A real choice clears the flag, so a later call that finds no stored
                    ' numbering asks the question again.
                    _Agg_StatoCheckBox("NumSecPA_NOIMPOSTATA", "", False)
                End If

                Dim datadoc As Date = Convert.ToDateTime(DataDocumento.ToShortDateString)
                intAnnoDocumento = Convert.ToInt32(datadoc.Year)
                ' The picked id is turned into its description, which is the text both shown and
                ' stored as the secondary numbering.
                Dim StrNumDocSecondaria As String = Trim(cl.sqlScalar_str("select Descrizione from TabNumerazioneSec where IDNumSec = '" & intElementoSel & "'").ToString)
                cmbNr2.Text = StrNumDocSecondaria

                ' Single quotes are doubled so the description fits inside the SQL literal. The
                ' UPDATE is filtered on IDAzienda, so the value is written only to the current
                ' company's row of TAB_PARAMETRI, the one the first query reads.
                cl._ExecuteNonQueryParam("UPDATE TAB_PARAMETRI SET [NumFattPA] = '" & Replace(Trim(StrNumDocSecondaria), "'", "''") & "' WHERE (IDAzienda = @IDAzienda)", New Dictionary(Of String, Object) From {{"@IDAzienda", intIDAziendaCorrente}})


                txtNumDoc.Text = CStr(SQL_NuovoNumeroDoc(intAnnoDocumento, StrNumDocSecondaria, intTipoDocumento))

                txtNumerazAnno.Text = "/" & Convert.ToString(intAnnoDocumento)

            End If

        End If

    End Sub


    ''' <summary>
    ''' Sets the document type and invoice subtype, then rebuilds the window for them in this order:
    ''' working columns in ARTICOLI, cached grid column indexes, the base set of hidden tabs and
    ''' controls, the type's Impostazioni_ routine, cost-centre controls, and finally all lookup
    ''' combos.
    ''' </summary>
    Sub SelezionaTipoDoc(intIDTipoDoc As Integer, str_TipoFatt As String)

        ' The seven column names take GetHddID's value as a suffix, so for a value X the select
        ' column is "_seleziona" followed by X.
        strCodHD = GetHddID()

        Col_seleziona = "_seleziona" & strCodHD
        Col_InsQtà = "_InsQtà" & strCodHD
        Col_InsPrzImp = "_InsPrzImp" & strCodHD
        Col_InsPrzIvato = "_InsPrzIvato" & strCodHD
        Col_InsSc1 = "_InsSc1" & strCodHD
        Col_InsSc2 = "_InsSc2" & strCodHD
        Col_InsSc3 = "_InsSc3" & strCodHD

        ' Only the select column is checked. When it is missing, all seven are created together,
        ' so its presence stands for the other six.
        If verificaEsistColonnaInDB("ARTICOLI", Col_seleziona) = 0 Then


            CreaColonnaInDB("ARTICOLI", Col_seleziona, "bit NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsQtà, "real NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsPrzImp, "decimal(18, 6) NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsPrzIvato, "decimal(18, 6) NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsSc1, "decimal(18, 3) NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsSc2, "decimal(18, 3) NULL")
            CreaColonnaInDB("ARTICOLI", Col_InsSc3, "decimal(18, 3) NULL")

        End If

        'assegna variabile per colonne 
        nCol_IDRiga = FnumCol(dgDettagli, "IDRiga")
        ' Each nCol_ field holds the index FnumCol returns for the named grid column.
        nCol_IDDocumento = FnumCol(dgDettagli, "IDDocumento")
        nCol_NumDoc = FnumCol(dgDettagli, "NumDoc")
        nCol_CodArticolo = FnumCol(dgDettagli, "CodArticolo")
        nCol_categoria = FnumCol(dgDettagli, "categoria")
        nCol_Descrizione = FnumCol(dgDettagli, "Descrizione")
        nCol_UnitàM = FnumCol(dgDettagli, "UnitàM")
        nCol_AliquotaIVA = FnumCol(dgDettagli, "AliquotaIVA")
        nCol_Quantità = FnumCol(dgDettagli, "Quantità")
        nCol_Listino = FnumCol(dgDettagli, "Listino")
        nCol_PrzUnit4dec = FnumCol(dgDettagli, "PrzUnit4dec")
        nCol_PrzIvaEscl = FnumCol(dgDettagli, "PrzIvaEscl")
        ncol_PrzIvaIncl = FnumCol(dgDettagli, "PrzIvaIncl")
        nCol_Sconto1 = FnumCol(dgDettagli, "Sconto1")
        nCol_Sconto2 = FnumCol(dgDettagli, "Sconto2")
        nCol_Sconto3 = FnumCol(dgDettagli, "Sconto3")
        nCol_TotImponibile = FnumCol(dgDettagli, "TotaleImponibile")
        nCol_TotImposta = FnumCol(dgDettagli, "TotaleImposta")
        nCol_IDarticolo = FnumCol(dgDettagli, "IDarticolo")
        nCol_IDCodIva = FnumCol(dgDettagli, "IDCodIva")
        nCol_Anno = FnumCol(dgDettagli, "Anno")
        nCol_IDCategorie = FnumCol(dgDettagli, "IDCategorie")
        nCol_Importo = FnumCol(dgDettagli, "Importo")
        ncol_ImportoIvato = FnumCol(dgDettagli, "ImportoIvato")
        nCol_Provv = FnumCol(dgDettagli, "Provv")
        nCol_percentRic = FnumCol(dgDettagli, "percentRic")
        nCol_prezzoAcquisto = FnumCol(dgDettagli, "prezzoAcquisto")
        ncol_przAcquistoIvato = FnumCol(dgDettagli, "przAcquistoIvato")
        nCol_CalcRitAcconto = FnumCol(dgDettagli, "CalcRitAcconto")
        nCol_Magazzino = FnumCol(dgDettagli, "Magazzino")
        nCol_IDTipoConto = FnumCol(dgDettagli, "IDTipoConto")
        ncol_TipoConto = FnumCol(dgDettagli, "colTipoConto")
        nCol_IDDocIncluso = FnumCol(dgDettagli, "IDDocIncluso")
        nCol_IDTipoDocIncluso = FnumCol(dgDettagli, "IDTipoDocIncluso")
        nCol_ScaricaMagazzino = FnumCol(dgDettagli, "ScaricaMagazzino")
        ncol_SerialeLotto = FnumCol(dgDettagli, "SerialeLotto")
        ncol_DataScadLotto = FnumCol(dgDettagli, "DataScadLotto")
        ncol_IDTipologiaArt = FnumCol(dgDettagli, "IDTipologiaArt")
        ncol_Giacenza = FnumCol(dgDettagli, "Giacenza")
        ncol_Taglia = FnumCol(dgDettagli, "Taglia")
        ncol_Colore = FnumCol(dgDettagli, "Colore")
        ncol_IDTaglia = FnumCol(dgDettagli, "IDTaglia")
        ncol_IDColore = FnumCol(dgDettagli, "IDColore")

        'nuova versione gestione Taglie colori
        If ModuloTaglieEColori = 1 Then

            ' The size and colour columns follow the module flag here; Impostazioni_DDT later
            ' narrows this to its own setting.
            dgDettagli.Columns("Colore").Visible = True
            dgDettagli.Columns("Taglia").Visible = True

        Else

            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False

        End If

        'gestione lotti seriali
        If _GestLottiSeriali() = False Then

            ' The lot columns follow the lot-management setting. The same test is repeated after
            ' the next index lookups and gives the same result.
            dgDettagli.Columns("SerialeLotto").Visible = False
            dgDettagli.Columns("DataScadLotto").Visible = False
            dgDettagli.Columns("DataProdLotto").Visible = False
            dgDettagli.Columns("NomeFornitoreRif").Visible = False

        Else

            dgDettagli.Columns("SerialeLotto").Visible = True
            dgDettagli.Columns("DataScadLotto").Visible = True
            dgDettagli.Columns("DataProdLotto").Visible = True
            dgDettagli.Columns("NomeFornitoreRif").Visible = True

        End If


        ncol_ModListino = FnumCol(dgDettagli, "ModListino")
        nCol_DataProdLotto = FnumCol(dgDettagli, "DataProdLotto")
        ncol_IdFornRif = FnumCol(dgDettagli, "IdFornRiferimento")
        ncol_NomeFornRif = FnumCol(dgDettagli, "NomeFornitoreRif")

        If _GestLottiSeriali() = False Then

            dgDettagli.Columns("SerialeLotto").Visible = False
            dgDettagli.Columns("DataScadLotto").Visible = False
            dgDettagli.Columns("DataProdLotto").Visible = False
            dgDettagli.Columns("NomeFornitoreRif").Visible = False


        Else

            dgDettagli.Columns("SerialeLotto").Visible = True
            dgDettagli.Columns("DataScadLotto").Visible = True
            dgDettagli.Columns("DataProdLotto").Visible = True
            dgDettagli.Columns("NomeFornitoreRif").Visible = True

        End If

        ncol_QtaConsegnata = FnumCol(dgDettagli, "QtaConsegnata")
        ncol_QtaDaConsegnare = FnumCol(dgDettagli, "QtaDaConsegnare")
        nCol_StoricoPrz = FnumCol(dgDettagli, "StoricoPrezzi")
        ncol_CentroDiCosto = FnumCol(dgDettagli, "CentroDiCosto")
        ncol_IDCentroDiCosto = FnumCol(dgDettagli, "IDCentroDiCosto")
        ncol_NumColli = FnumCol(dgDettagli, "NumColli")

        ' Both optional tabs and the e-invoice fields button are removed first, so every type
        ' starts from the same base. The type routine then adds back what it needs, as
        ' Impostazioni_DDT does with the shipping tab.
        TabControl1.TabPages.Remove(TabPageSpedizioni)
        TabControl1.TabPages.Remove(TabFatturaElettronica)


        btnCampiFattElttr.Visible = False



        intTipoDocumento = intIDTipoDoc
        strTipoFatt = str_TipoFatt

        ' For type 2 the subtype code picks the title from FIMM, FACC, FPRO or FNDA; any other
        ' code leaves strNomeDocumento as it was. Other types take their name from
        ' DSFiltraDescrDocumento.
        If intTipoDocumento = 2 Then

            If strTipoFatt = "FIMM" Then
                strNomeDocumento = "Fattura Immediata"
            ElseIf strTipoFatt = "FACC" Then
                strNomeDocumento = "Fattura Accompagnatoria"
            ElseIf strTipoFatt = "FPRO" Then
                strNomeDocumento = "Fattura Proforma"
            ElseIf strTipoFatt = "FNDA" Then
                strNomeDocumento = "Fattura Nota di Addebito"
            End If

        Else
            strNomeDocumento = DSFiltraDescrDocumento(intTipoDocumento)
        End If


        txtIDTipoDoc.Text = intTipoDocumento

        ' The title shows the current year from DataNow, not the document's year.
        Me.Text = My.Application.Info.Title & " - " & strNomeDocumento & " - " &
                     "Anno:" & Convert.ToInt32(DataNow.Year)

        ' The VAT options, split-payment label, instalment totals and plate column all start
        ' hidden, and the case below turns on what each type needs.
        opzIvaSospesa.Visible = False
        opzIvaPerCassa.Visible = False
        lblSplitPayment.Visible = False

        PanTotaliRate.Visible = False

        dgDettagli.Columns("colTarga").Visible = False



        Select Case intTipoDocumento

            Case 1 'Documento di trasporto

                Impostazioni_DDT()

            Case 2

                ' Instalment totals are shown only for types 2, 8 and 12.
                Impostazioni_Fattura()
                'abilita totali rata
                PanTotaliRate.Visible = True


            Case 7
                Impostazioni_FatturaProforma()

            Case 4

                Impostazioni_OrdineAlFornitore()

            Case 5

                Impostazioni_OrdineCliente()

            Case 6
                Impostazioni_Preventivo()

            Case 8
                Impostazioni_VenditaABanco()
                PanTotaliRate.Visible = True

            Case 12

                Impostazioni_NotaDiAccredito()
                PanTotaliRate.Visible = True

            Case 14

                Impostazioni_DocResoAFornitore()


            Case 9

                Impostazioni_RicevutaFiscale()

        End Select

        'gestione visualizzazione colonne CENTRO DI COSTO
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI WHERE IDAzienda = " & intIDAziendaCorrente.ToString) = True Then
            ' This block runs after the type routine and reads the flag for the current company.
            ' When cost centres are on, the column is made visible even if the type's setting hid
            ' it; when they are off, it is hidden.
            dgDettagli.Columns("CentroDiCosto").Visible = True
            btnCentriDiCosto.Visible = True
            cmbCentriDiCosto.Visible = True
            lnkcancellaCentriCosto.Visible = True
            lblCentriDiCosto.Visible = True

            PopolaCentroDiCosto()

        Else
            dgDettagli.Columns("CentroDiCosto").Visible = False
            btnCentriDiCosto.Visible = False
            cmbCentriDiCosto.Visible = False
            lnkcancellaCentriCosto.Visible = False
            lblCentriDiCosto.Visible = False
        End If

        ' bitAvviaFiltro stays False while all eight lookup combos are refilled and turns True
        ' only after the last one.
        bitAvviaFiltro = False

        Call PopolaModPagamenti()
        Call PopolaCmbListino()
        Call PopolaCmbMagazzino()
        Call PopolaCmbAMezzo()
        Call PopolaCmbCausale()
        Call PopolaCmbPorto()
        Call PopolaCmbAspetto()
        Call PopolaMarche()

        bitAvviaFiltro = True

    End Sub


#End Region


#Region "Impostazioni tipologie documento"

    ''' <summary>
    ''' Applies the delivery-note layout. It adds the shipping tab, hides the due-date and payment
    ''' panels and sets VAT-inclusive entry from its setting. Each grid column is shown according to
    ''' its own vis_ key read through _MostraColInDDT; then the default notes are loaded and the
    ''' includable documents are chosen.
    ''' </summary>
    Sub Impostazioni_DDT()

        TabControl1.TabPages.Add(TabPageSpedizioni)

        opzCalcolaColliAut.Checked = _VisStatoCheckBox("opzCalcolaColliAut", Me.Name)

        panelScadenze.Visible = False   'panScadenze non va visualizzato nel documento di trasporto
        panelInsScadenzeEPagamenti.Visible = False
        btnInsModPagDaElenco.Visible = False
        opzStampaSchedaTrasporto.Visible = True
        opzMovimentaMagazzino.Visible = True

        ' The VAT-inclusive option is set before SelezionaIvatoNonIvato runs, so that call sees
        ' the delivery-note setting.
        opzInsPrzIvato.Checked = _MostraPrzIvatiInDDT()

        Call SelezionaIvatoNonIvato()

        'legge le variabili dal file di configurazione e poi nasconde le colonne del datagrid

        bitMostraGiacenza = _MostraColInDDT("vis_Giacenza")

        ' The stock setting is kept in bitMostraGiacenza and applied to the Giacenza column
        ' further down.
        dgDettagli.Columns("CodArticolo").Visible = _MostraColInDDT("vis_CodArticolo")


        dgDettagli.Columns("categoria").Visible = _MostraColInDDT("vis_categoria")   'colonna categoria

        dgDettagli.Columns("NumColli").Visible = _MostraColInDDT("vis_NumColli")   'colonna NumeroColli

        ' The pack-count button follows the same setting as the NumColli column.
        If _MostraColInDDT("vis_NumColli") = True Then btnCalcolaNColli.Visible = True Else btnCalcolaNColli.Visible = False

        dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInDDT("vis_colUbicazioneMag")   'NomeUbicazione

        dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInDDT("vis_AliquotaIVA")    'colonna dell'aliquota iva
        dgDettagli.Columns("ModListino").Visible = _MostraColInDDT("vis_ModListino")

        dgDettagli.Columns("Sconto1").Visible = _MostraColInDDT("vis_Sconto1")
        dgDettagli.Columns("Sconto2").Visible = _MostraColInDDT("vis_Sconto2")
        dgDettagli.Columns("Sconto3").Visible = _MostraColInDDT("vis_Sconto3")

        dgDettagli.Columns("StoricoPrezzi").Visible = _MostraColInDDT("vis_StoricoPrezzi")
        dgDettagli.Columns("StoricoSconti").Visible = _MostraColInDDT("vis_StoricoSconti")

        'verifica If CentriDiCosto is True colonna visibile
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") = True Then
            ' Here the cost-centre flag is read without a company filter. SelezionaTipoDoc sets
            ' this column again afterwards with its own test.
            dgDettagli.Columns("CentroDiCosto").Visible = _MostraColInDDT("vis_CentroDiCosto")
        Else
            dgDettagli.Columns("CentroDiCosto").Visible = False
        End If

        dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInDDT("vis_TotaleImponibile")
        dgDettagli.Columns("TotaleImposta").Visible = _MostraColInDDT("vis_TotaleImposta")


        dgDettagli.Columns("Provv").Visible = _MostraColInDDT("vis_Provv")   'colonna provvigioni

        dgDettagli.Columns("prezzoAcquisto").Visible = _MostraColInDDT("vis_prezzoAcquisto")

        dgDettagli.Columns("Magazzino").Visible = _MostraColInDDT("vis_Magazzino")

        'nuova versione gestione Taglie colori
        If ModuloTaglieEColori = 1 Then

            ' With the module on, size and colour share one setting, so both columns appear or
            ' hide together.
            dgDettagli.Columns("Colore").Visible = _MostraColInDDT("vis_TagliaColore")
            dgDettagli.Columns("Taglia").Visible = _MostraColInDDT("vis_TagliaColore")

        Else

            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False

        End If


        dgDettagli.Columns("ScaricaMagazzino").Visible = _MostraColInDDT("vis_ScaricaMagazzino")


        dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza


        ' Outside Smart mode the commission and lot columns follow the delivery-note settings. In
        ' Smart mode they keep what earlier code set.
        If DisabilitaPerSmart() = False Then


            dgDettagli.Columns("Provv").Visible = _MostraColInDDT("vis_Provv")   'colonna provvigioni

            'gestori lotti
            If _GestLottiSeriali() = True Then

                dgDettagli.Columns("SerialeLotto").Visible = _MostraColInDDT("vis_SerialeLotto")
                dgDettagli.Columns("DataScadLotto").Visible = _MostraColInDDT("vis_DataScadLotto")
                dgDettagli.Columns("DataProdLotto").Visible = _MostraColInDDT("vis_DataProdLotto")
                dgDettagli.Columns("NomeFornitoreRif").Visible = _MostraColInDDT("vis_NomeFornitoreRif")

            Else

                dgDettagli.Columns("SerialeLotto").Visible = False
                dgDettagli.Columns("DataScadLotto").Visible = False
                dgDettagli.Columns("DataProdLotto").Visible = False
                dgDettagli.Columns("NomeFornitoreRif").Visible = False

            End If

        End If


        ' The default footer and general notes for delivery notes come from the parameter table
        ' each time this type is set, replacing any text already in these fields.
        cmbNotePieDiPagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagDDT FROM TAB_PARAMETRI")

        txtNoteGeneriche.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenDDT FROM TAB_PARAMETRI")

        'Menu

        MnuIncludiFattura.Visible = False
        ' From a delivery note, proforma invoices, quotes and orders can be included. Invoices,
        ' other delivery notes and supplier orders cannot, and the MnuSkIntervento entry is
        ' hidden.
        MnuIncludiFatturaProforma.Visible = True
        MnuIncludiDDT.Visible = False
        MnuIncludiPrev.Visible = True
        MnuIncludiOrdine.Visible = True
        MnuIncludiOrdineAlFornitore.Visible = False
        MnuSkIntervento.Visible = False

    End Sub

#End Region

End Class
